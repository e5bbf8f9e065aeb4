Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A mail server on this machine for the tests: it takes every message and keeps each one's
''' envelope and text.
''' </summary>
Friend Class SmtpSink
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system pick a free port, which Address reports.
    ''' </summary>
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' Each entry holds the commands sent before DATA plus the body lines. The queue is concurrent
    ''' because the server thread writes it while the test reads it.
    ''' </summary>
    Friend ReadOnly Messages As New Concurrent.ConcurrentQueue(Of String)

    Friend Sub New()
        Listener.Start()
        ' The thread runs in the background, so a blocked accept never keeps the test process
        ' alive.
        Dim Server As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        Server.Start()
    End Sub

    Friend ReadOnly Property Address As String
        Get
            ' LocalEndpoint holds the chosen port only because the constructor already called
            ' Start.
            Return "127.0.0.1:" & CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Try
            Do
                ' Clients are served one at a time, and each connection closes before the next is
                ' accepted.
                Using Client As TcpClient = Listener.AcceptTcpClient(), Reader As New IO.StreamReader(Client.GetStream()), Writer As New IO.StreamWriter(Client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                    Dim Message As New Text.StringBuilder
                    Writer.WriteLine("220 localhost")
                    Dim Line As String = Reader.ReadLine()
                    ' A null line means the client closed the connection.
                    Do Until Line Is Nothing OrElse Line.ToUpperInvariant() = "QUIT"
                        If Line.ToUpperInvariant() = "DATA" Then
                            Writer.WriteLine("354 Go ahead")
                            Line = Reader.ReadLine()
                            ' The body runs up to the lone "." line, and lines are kept as sent.
                            Do Until Line = "."
                                Message.AppendLine(Line)
                                Line = Reader.ReadLine()
                            Loop
                            Messages.Enqueue(Message.ToString())
                            ' Clearing here makes a second message in the same session start with
                            ' only its own commands.
                            Message.Clear()
                        Else
                            ' Commands such as HELO, MAIL FROM and RCPT TO are kept, so the
                            ' envelope ends up in the message text.
                            Message.AppendLine(Line)
                        End If
                        Writer.WriteLine("250 OK")
                        Line = Reader.ReadLine()
                    Loop
                    Writer.WriteLine("221 Bye")
                End Using
            Loop
        Catch ex As Exception
            ' The sink was stopped.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener makes the blocked accept throw, which ends Serve through its
        ' catch.
        Listener.Stop()
    End Sub

End Class
