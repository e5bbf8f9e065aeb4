' Common part of the ActiveX control stand-ins in this folder: what the forms' designers set on any
' ActiveX control (OcxState, and BeginInit/EndInit through ISupportInitialize).
Imports System.ComponentModel

Public Class AxControl
    Inherits Control
    Implements ISupportInitialize

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

End Class
