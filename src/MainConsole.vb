' Declares the main window's entry point, its construction and disposal, and the controls and
' state fields it holds. Main runs the application on the form that My.Forms.MainConsole supplies.
' The constructor stores the first qualifying instance in a shared default-instance field. A
' Graphics object for the form is created before the designer setup runs, and it is released only
' when Dispose is called with Disposing true.
Option Strict On
Option Explicit On 
Imports System.Math
Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Security
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Web.Mail
Imports Microsoft.Win32
Imports System.Timers

Partial Friend Class MainConsole
    Inherits System.Windows.Forms.Form
#Region " Constructor, Destructor "
    Friend Declare Function SetProcessDPIAware Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' The single-threaded apartment attribute is required because the form hosts ActiveX browser
    ''' and Inet controls, which are COM objects.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Windows.Forms.Application.Run(My.Forms.MainConsole)
    End Sub
    Sub New()
        MyBase.New()
        ' The Graphics kept in e belongs to this form, and Dispose releases it.
        e = CreateGraphics()
        ' Once a default instance is recorded, later instances leave it unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            ' While the shared initializing flag is set, the instance under construction becomes
            ' the default instance without the entry-point check.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' If the assembly has no entry point, EntryPoint is Nothing and reading
                ' DeclaringType throws; the empty Catch swallows this, so no default instance is
                ' recorded.
                Try
                    '   For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Win Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            ' e is released only on the explicit disposal path, not when Dispose runs with
            ' Disposing false.
            e.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MoonTimer As System.Windows.Forms.Timer
    Public WithEvents PlayBackTimer As System.Windows.Forms.Timer
    Public WithEvents FTPFrame As System.Windows.Forms.GroupBox
    Public WithEvents msPicture As System.Windows.Forms.PictureBox
    Public WithEvents MoonPicture As System.Windows.Forms.PictureBox
    Public WithEvents MoonPercentLabel As System.Windows.Forms.Label
    Public WithEvents MoonPhaseLabel As System.Windows.Forms.Label
    Public WithEvents MoonFrame As System.Windows.Forms.GroupBox
    Public WithEvents HumidexInside As System.Windows.Forms.Label
    Public WithEvents InsideHumidexLabel As System.Windows.Forms.Label
    Public WithEvents OutsideHumidexLabel As System.Windows.Forms.Label
    Public WithEvents HumidexOutside As System.Windows.Forms.Label
    Public WithEvents HumidexFrame As System.Windows.Forms.GroupBox
    Public MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents FTPStatus As System.Windows.Forms.Label
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents AxWebBrowser2 As AxSHDocVw.AxWebBrowser
    Friend WithEvents InetGet As AxInetCtlsObjects.AxInet
    Friend WithEvents InetSend As AxInetCtlsObjects.AxInet
    Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Filled by the constructor and then kept for the life of the process.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As MainConsole
    Private Shared m_InitializingDefInstance As Boolean
    Private FileName As String
    Private e As System.Drawing.Graphics
    Private ByteStr As String
    Private X As Short
    Private I As Short
    Public UseFarenheit As Boolean
    Public UseMPH As Boolean
    Public SaveSession As Boolean
    Private TestByte As String
    Private FullByte As String
    Private PlayBackPosition As Long
    Private StrLen As Integer
    Private WMRData As Byte
    Private InBuff As Object

End Class
