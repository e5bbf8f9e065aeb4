' Adds a Label field to the form; WithEvents lets methods handle its events through Handles
' clauses.
Partial Class MainConsole
    Inherits System.Windows.Forms.Form

    Public WithEvents IlluminatedLabel As System.Windows.Forms.Label

End Class
