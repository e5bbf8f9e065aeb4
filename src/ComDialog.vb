' Lets the user choose the serial port number used by the main console's MSComm1 control, reopen
' that port with fixed settings, and store the choice under the WeatherMachine/Startup registry
' settings. On load, the captions come from resource strings and the box shows the current port.
' OK closes the port, reconfigures it and reopens it, saves the number, then hides the shared
' default instance. Cancel closes the form. The shared default instance is created lazily and is
' rebuilt after disposal.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Compatibility = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Friend Class ComDialog
    Inherits System.Windows.Forms.Form
    Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
        Me.Close()
    End Sub

    Private Sub ComDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each resource id is LangID plus a fixed constant, so every language keeps its strings at
        ' one offset. For example, a LangID of 1000 plus a constant of 5 loads string 1005.
        DefInstance.Text = LoadResString(InitializeVars.LangID + constChangeCOMport)
        Label1.Text = LoadResString(InitializeVars.LangID + constResyncwithCOMport)
        Label2.Text = LoadResString(InitializeVars.LangID + constPleasenoteitsometimestakes30)
        OKButton.Text = LoadResString(InitializeVars.LangID + constOK)
        CancelDialogButton.Text = LoadResString(InitializeVars.LangID + constCancel)
        ComText.Text = CStr(MainConsole.DefInstance.MSComm1.CommPort)
    End Sub
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ' A port that is unavailable keeps the dialog open and is not stored; any other error
        ' resumes with the next statement.
        On Error GoTo L0
        'do a resync with the COM port
        Dim Temp As String
        ' The port is closed before its number and settings change. If it was already closed, the
        ' handler below resumes at the next statement.
        MainConsole.DefInstance.MSComm1.PortOpen = False
        With MainConsole.DefInstance.MSComm1
            ' Val reads leading digits only: "3" and "3x" give 3, while "COM3" gives 0. A value
            ' above the Short range raises an error that reaches the unexpected-error branch.
            .CommPort = CShort(Val(ComText.Text))
            ' A threshold of 1 raises receive events for each character, and SThreshold does the
            ' same for sending. The settings mean 9600 baud, no parity, 8 data bits and 1 stop
            ' bit.
            .RThreshold = 1
            .RTSEnable = True
            .Settings = "9600,n,8,1"
            .SThreshold = 1
            .PortOpen = True
        End With
        ' The number is saved in its Val form, so " 7" is stored as "7".
        SaveSetting("WeatherMachine", "Startup", "CommPort", CStr(Val(ComText.Text)))

        DefInstance.Hide()
        Exit Sub
L0:
        If Err.Number = 68 Then
            Temp = "The COM port number " & MainConsole.DefInstance.MSComm1.CommPort & " is unavailable."
            MsgBox(Temp, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Err.Number = &H1F42 Then
            Temp = "The COM port number " & MainConsole.DefInstance.MSComm1.CommPort & " is unavailable."
            MsgBox(Temp, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Err.Number = &H1F4C Then
            'already offline
            Resume Next
        Else
            Temp = "Unexpected error #" & Str(Err.Number)
            Temp = Temp & " occurred: " & Err.Description
            MsgBox(Temp, MsgBoxStyle.Critical)
            ' Execution resumes after the failing statement, so the port can still be saved and
            ' the dialog hidden.
            Resume Next
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        ' The first instance becomes the default when the DefInstance getter builds it or when
        ' this form is the entry type.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As ComDialog
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As ComDialog
        Get
            ' A disposed instance, for example after Cancel closes the form, is replaced with a
            ' new one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New ComDialog
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As ComDialog)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
End Class
