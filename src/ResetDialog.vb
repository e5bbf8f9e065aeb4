' A dialog that lets the user reset the inside and outside temperature extremes and the maximum
' wind gust. DefInstance lazily creates a shared default instance that serves as the form's global
' copy, and the constructor registers itself as that instance while the getter is building it. On
' load, the captions come from resource strings offset by LangID. OK resets each ticked item,
' clears the ticks and closes.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class ResetDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new form becomes the default only if none exists and either DefInstance is constructing it
    ''' or this class declares the assembly's entry point; any exception from that lookup, such as
    ''' an assembly with no entry point, is swallowed and the form stays unregistered.
    ''' </summary>
    Public Sub New()
        MyBase.New()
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
    Private Shared m_vb6FormDefInstance As ResetDialog
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As ResetDialog
        Get
            ' A default that has been disposed, for instance after the dialog was closed, is
            ' replaced by a fresh form, with the flag set so the constructor records it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New ResetDialog()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As ResetDialog)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region 

    Private Sub ResetDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        OKButton.Text = VB6.LoadResString(LangID + constOK)
        CancelDialogButton.Text = VB6.LoadResString(LangID + constCancel)
        ResetDialog.DefInstance.Text = VB6.LoadResString(LangID + constResetDataMenu)
        InsideTempCheck.Text = VB6.LoadResString(LangID + constResetinside)
        OutsideTempCheck.Text = VB6.LoadResString(LangID + constResetoutside)
        WindGustCheck.Text = VB6.LoadResString(LangID + constResetmaximumwindgust)
    End Sub
    Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
        Me.Close()

    End Sub
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        If InsideTempCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Setting both extremes to the current reading makes the minimum and maximum start
            ' again from this value.
            InsideMinTempVal = InsideTempVal
            InsideMaxTempVal = InsideTempVal
            ConvertInsideDataSet()
            UpdateInsideMinMaxCaptions()
        End If
        If OutsideTempCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            OutsideMinTempVal = OutsideTempVal
            OutsideMaxTempVal = OutsideTempVal
            ConvertOutsideDataSet()
            UpdateOutsideMinMaxCaptions()
        End If
        If WindGustCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            WindMaxGust = 0#
            MainConsole.DefInstance.MaxGust.Text = "--.- mph"
            WindMaxGustTimeDate = ""
            MainConsole.DefInstance.WindMaxGustTimeDateLabel.Text = ""
        End If

        ' Ticks are cleared before closing so that the dialog, if the same instance is shown
        ' again, starts with nothing selected.
        InsideTempCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        OutsideTempCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        WindGustCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.Close()

    End Sub
End Class
