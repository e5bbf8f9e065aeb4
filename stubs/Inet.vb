' Stand-in for the Internet Transfer ActiveX control (AxInetCtlsObjects.AxInet and the
' InetCtlsObjects constants), which is not on this machine. Execute's "Get remote local",
' "Put local remote" and "Close" go through the framework's FTP client to URL. The transfer ends
' before Execute returns: StateChanged then reports icResponseCompleted, or icError with ResponseCode
' and ResponseInfo, after which the failure is raised to the caller too.
Imports System.IO
Imports System.Net

Namespace InetCtlsObjects

    Public Enum ProtocolConstants
        icFTP = 2
    End Enum

    Public Enum StateConstants
        icNone = 0
        icResolvingHost = 1
        icHostResolved = 2
        icConnecting = 3
        icConnected = 4
        icRequesting = 5
        icRequestSent = 6
        icReceivingResponse = 7
        icResponseReceived = 8
        icDisconnecting = 9
        icDisconnected = 10
        icError = 11
        icResponseCompleted = 12
    End Enum

End Namespace

Namespace AxInetCtlsObjects

    Public Class DInetEvents_StateChangedEvent
        Public state As Short

        Public Sub New(ByVal state As Short)
            Me.state = state
        End Sub
    End Class

    Public Class AxInet
        Inherits AxControl

        Public Event StateChanged(ByVal sender As Object, ByVal e As DInetEvents_StateChangedEvent)

        Public Property Protocol As InetCtlsObjects.ProtocolConstants
        Public Property URL As String = ""
        Public Property UserName As String = ""
        Public Property Password As String = ""
        Public Property RequestTimeout As Integer = 60
        ''' <summary>
        ''' Nothing here sets StillExecuting, so it stays False; the real control reports True while
        ''' a request is under way.
        ''' </summary>
        Public ReadOnly Property StillExecuting As Boolean
        Public ReadOnly Property ResponseCode As Integer
        Public ReadOnly Property ResponseInfo As String = ""

        Public Sub New()
            Visible = False
        End Sub

        Public Sub Execute(Optional ByVal URL As Object = Nothing, Optional ByVal Operation As Object = Nothing, Optional ByVal InputData As Object = Nothing, Optional ByVal InputHdrs As Object = Nothing)
            If CStr(URL) <> "" Then Me.URL = CStr(URL)
            Dim Words() As String = Split(CStr(Operation), " ")
            ' Only GET and PUT reach the server here; the real control also carries out other FTP
            ' commands such as CD, DIR and DELETE.
            Select Case UCase(Words(0))
                Case "GET"
                    Transfer(WebRequestMethods.Ftp.DownloadFile, Words(1), Words(2))
                Case "PUT"
                    Transfer(WebRequestMethods.Ftp.UploadFile, Words(2), Words(1))
            End Select
        End Sub

        Private Sub Transfer(ByVal Method As String, ByVal Remote As String, ByVal Local As String)
            Try
                Dim Address As String = If(URL.Contains("://"), URL, "ftp://" & URL)
                Dim Request As FtpWebRequest = CType(WebRequest.Create(Address.TrimEnd("/"c) & "/" & Remote.TrimStart("/"c)), FtpWebRequest)
                Request.Method = Method
                Request.Credentials = New NetworkCredential(UserName, Password)
                Request.Timeout = RequestTimeout * 1000
                If Method = WebRequestMethods.Ftp.UploadFile Then
                    Dim Data() As Byte = File.ReadAllBytes(Local)
                    Using Upload As Stream = Request.GetRequestStream()
                        Upload.Write(Data, 0, Data.Length)
                    End Using
                    Request.GetResponse().Close()
                Else
                    Using Reply As WebResponse = Request.GetResponse(), Download As Stream = Reply.GetResponseStream(), Saved As FileStream = File.Create(Local)
                        Download.CopyTo(Saved)
                    End Using
                End If
            Catch ex As Exception
                Dim Failure As WebException = TryCast(ex, WebException)
                If Failure IsNot Nothing AndAlso TypeOf Failure.Response Is FtpWebResponse Then
                    _ResponseCode = 12003
                    _ResponseInfo = CType(Failure.Response, FtpWebResponse).StatusDescription
                ElseIf Failure IsNot Nothing AndAlso Failure.Status = WebExceptionStatus.NameResolutionFailure Then
                    _ResponseCode = 0
                    _ResponseInfo = ex.Message
                Else
                    _ResponseCode = 12029
                    _ResponseInfo = ex.Message
                End If
                ' Only this final state is raised here; the real control also reports the steps
                ' before it, such as icConnecting and icReceivingResponse.
                RaiseEvent StateChanged(Me, New DInetEvents_StateChangedEvent(InetCtlsObjects.StateConstants.icError))
                Throw
            End Try
            _ResponseCode = 0
            _ResponseInfo = ""
            RaiseEvent StateChanged(Me, New DInetEvents_StateChangedEvent(InetCtlsObjects.StateConstants.icResponseCompleted))
        End Sub

    End Class

End Namespace
