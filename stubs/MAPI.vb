' Stand-in for the MAPI ActiveX controls (AxMSMAPI.AxMAPISession and AxMAPIMessages), Windows' mail,
' which is not on this machine. Messages go through System.Net.Mail to the SMTP server named by the
' environment variable WEATHERMACHINE_SMTP (host:port, default localhost:25), from the user's address
' on this machine. An address that cannot be resolved, or a send that fails, raises an error.
Imports System.Net.Mail

Namespace AxMSMAPI

    Public Class AxMAPISession
        Inherits AxControl

        Public ReadOnly Property SessionID As Integer

        Public Sub New()
            Visible = False
        End Sub

        Public Sub SignOn()
            _SessionID = 1
        End Sub

        Public Sub SignOff()
            _SessionID = 0
        End Sub

    End Class

    Public Class AxMAPIMessages
        Inherits AxControl

        Public Property SessionID As Integer
        Public Property RecipAddress As String = ""
        Public Property AddressResolveUI As Boolean
        Public Property MsgSubject As String = ""
        Public Property MsgNoteText As String = ""
        Private Recipient As MailAddress

        Public Sub New()
            Visible = False
        End Sub

        Public Sub Compose()
            RecipAddress = ""
            MsgSubject = ""
            MsgNoteText = ""
            Recipient = Nothing
        End Sub

        Public Sub ResolveName()
            Try
                Recipient = New MailAddress(RecipAddress)
            Catch ex As FormatException
                Err.Raise(32014, , "Unknown recipient")
            End Try
        End Sub

        Public Sub Send(Optional ByVal vDialog As Object = False)
            If SessionID = 0 Then Err.Raise(32053, , "Invalid session")
            If Recipient Is Nothing Then ResolveName()
            Dim Server() As String = Split(If(Environment.GetEnvironmentVariable("WEATHERMACHINE_SMTP"), "localhost:25"), ":")
            Using Client As New SmtpClient(Server(0), If(Server.Length > 1, CInt(Server(1)), 25))
                Client.Send(New MailMessage(New MailAddress(Environment.UserName & "@" & Environment.MachineName), Recipient) With {.Subject = MsgSubject, .Body = MsgNoteText})
            End Using
        End Sub

    End Class

End Namespace
