' Shows a dialog whose button and label text come from language-offset resource strings, with a
' shared default instance that is created on demand and recreated after disposal.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class AboutDialog
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As AboutDialog
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' While DefInstance is building the form, the new object becomes the default instance;
			' otherwise only the entry point's own form type claims it.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any failure reading the entry point is swallowed, leaving the default unset.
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

	Public Shared Property DefInstance() As AboutDialog
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor store the new form before it returns.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New AboutDialog()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As AboutDialog)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub

	Private Sub AboutDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Each resource ID is the language offset plus a fixed constant.
		Command1.Text = VB6.LoadResString(InitializeVars.LangID + constOK)
		' Four strings are joined with line feeds into the label.
		Label1.Text = VB6.LoadResString(InitializeVars.LangID + constWMR918968WeatherMachine) & vbLf & VB6.LoadResString(InitializeVars.LangID + constVersion2) & vbLf & VB6.LoadResString(InitializeVars.LangID + constFormoreinfo) & vbLf & VB6.LoadResString(InitializeVars.LangID + constURLLocation)
	End Sub
End Class
