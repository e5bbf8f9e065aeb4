' Stand-in for the MSComm ActiveX control (AxMSCommLib.AxMSComm and the MSCommLib constants), which
' is not on this machine. Port n is the device in the environment variable WEATHERMACHINE_COM<n>, else
' /dev/ttyS<n-1>. The device is read as a file (raw, at the speed in Settings, set with stty), and
' OnComm is raised on the UI thread while bytes wait. Failures raise the control's error numbers.
Imports System.IO
Imports System.Threading

Namespace MSCommLib

    Public Enum CommEventConstants
        comEventBreak = 1001
        comEventCTSTO = 1002
        comEventDSRTO = 1003
        comEventFrame = 1004
        comEventOverrun = 1006
        comEventCDTO = 1007
        comEventRxOver = 1008
        comEventRxParity = 1009
        comEventTxFull = 1010
        comEventDCB = 1011
    End Enum

    Public Enum OnCommConstants
        comEvSend = 1
        comEvReceive = 2
        comEvCTS = 3
        comEvDSR = 4
        comEvCD = 5
        comEvRing = 6
        comEvEOF = 7
    End Enum

End Namespace

Namespace AxMSCommLib

    Public Class AxMSComm
        Inherits AxControl

        Public Event OnComm As EventHandler

        Public Property Settings As String = "9600,n,8,1"
        Public Property RThreshold As Short
        ''' <summary>
        ''' SThreshold and RTSEnable are only stored: no comEvSend is raised and no RTS line is
        ''' driven, unlike the real control.
        ''' </summary>
        Public Property SThreshold As Short
        Public Property RTSEnable As Boolean
        Public ReadOnly Property CommEvent As Short

        Private Port As FileStream
        Private Number As Short = 1
        Private ReadOnly Received As New Text.StringBuilder
        Private WithEvents Poll As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New()
            Visible = False
        End Sub

        Public Property CommPort As Short
            Get
                Return Number
            End Get
            Set(ByVal Value As Short)
                If Port IsNot Nothing Then Err.Raise(8005, , "Port already open")
                Number = Value
            End Set
        End Property

        Public Property PortOpen As Boolean
            Get
                Return Port IsNot Nothing
            End Get
            Set(ByVal Value As Boolean)
                If Value AndAlso Port IsNot Nothing Then Err.Raise(8005, , "Port already open")
                If Not Value AndAlso Port Is Nothing Then Err.Raise(8012, , "The device is not open")
                If Value Then
                    Open()
                Else
                    Poll.Enabled = False
                    SyncLock Received
                        Port.Dispose()
                        Port = Nothing
                        Received.Length = 0
                    End SyncLock
                End If
            End Set
        End Property

        Private Sub Open()
            Dim Device As String = Environment.GetEnvironmentVariable("WEATHERMACHINE_COM" & Number)
            If String.IsNullOrEmpty(Device) Then Device = "/dev/ttyS" & (Number - 1)
            If Number < 1 OrElse Not File.Exists(Device) Then Err.Raise(8002, , "Invalid port number")
            Dim Stream As FileStream = Nothing
            Try
                ' Only the speed from Settings is applied; the parity, data bits and stop bits
                ' that the real control also sets from that string are ignored.
                Dim Stty As New ProcessStartInfo("stty", "-F " & Device & " " & Split(Settings, ",")(0) & " raw -echo") With {.UseShellExecute = False, .RedirectStandardError = True}
                Process.Start(Stty).WaitForExit()
                Stream = New FileStream(Device, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
            Catch ex As Exception
                Err.Raise(68, , "Device unavailable")
            End Try
            Port = Stream
            Dim Reader As New Thread(Sub() Receive(Stream)) With {.IsBackground = True}
            Reader.Start()
            Poll.Enabled = True
        End Sub

        ' Runs on its own thread: each byte read becomes one character of the input buffer.
        Private Sub Receive(ByVal Stream As FileStream)
            Dim Buffer(255) As Byte
            Try
                Do
                    Dim Count As Integer = Stream.Read(Buffer, 0, Buffer.Length)
                    If Count <= 0 Then Exit Do
                    SyncLock Received
                        If Stream IsNot Port Then Exit Do
                        For I As Integer = 0 To Count - 1
                            Received.Append(Chr(Buffer(I)))
                        Next
                    End SyncLock
                Loop
            Catch ex As Exception
                ' The port was closed.
            End Try
        End Sub

        Public ReadOnly Property InBufferCount As Short
            Get
                If Port Is Nothing Then Err.Raise(8012, , "The device is not open")
                SyncLock Received
                    Return CShort(Math.Min(Received.Length, Short.MaxValue))
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property Input As String
            Get
                If Port Is Nothing Then Err.Raise(8012, , "The device is not open")
                SyncLock Received
                    Input = Received.ToString()
                    Received.Length = 0
                End SyncLock
            End Get
        End Property

        Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
            If RThreshold > 0 AndAlso InBufferCount >= RThreshold Then
                ' comEvReceive is the only CommEvent set here; the real control also reports
                ' errors and line changes, such as comEventBreak and comEvCTS, through it.
                _CommEvent = MSCommLib.OnCommConstants.comEvReceive
                RaiseEvent OnComm(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Port IsNot Nothing Then PortOpen = False
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
