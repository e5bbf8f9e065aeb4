' Shows a language picker whose captions come from the resource table. Each caption's id is its
' English id offset by the shared LangID. On load, the dialog marks the language saved in the
' "WeatherMachine/Startup/Language" setting. OK saves the chosen language, sets LangID to 0, 1000
' or 2000, and asks the main console to reload its strings. The shared DefInstance gives a single
' reusable default form.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class SetLanguageDialog
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' Only the first instance can become the default. It does so either when DefInstance is
		' building it (flag set) or when this form's type declares the program's entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the entry-point lookup is swallowed, and the form then simply
				' stays non-default.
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
	Private Shared m_vb6FormDefInstance As SetLanguageDialog
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As SetLanguageDialog
		Get
			' A closed form is disposed, so the default is rebuilt here. The flag is raised only
			' around the constructor call so that New registers the instance itself.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New SetLanguageDialog()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As SetLanguageDialog)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Resource ids are the English id plus LangID, so the German OK text is 1065 + 2000 = 3065.
	''' </summary>
	Private Sub SetLanguageDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim strNewLanguage As String

		'Form Buttons
		OKButton.Text = VB6.LoadResString(constOK + LangID)
		CancelDialogButton.Text = VB6.LoadResString(constCancel + LangID)

		'Form Controls
		EnglishRadio.Text = VB6.LoadResString(constEnglishRadio + LangID)
		GermanRadio.Text = VB6.LoadResString(constGermanRadio + LangID)
		FrenchRadio.Text = VB6.LoadResString(constFrenchRadio + LangID)

		' An empty or unrecognised stored value matches no case, so the radio buttons keep their
		' designer state.
		strNewLanguage = GetSetting("WeatherMachine", "Startup", "Language", "")
		Select Case strNewLanguage
			Case "English"
				EnglishRadio.Checked = True
				FrenchRadio.Checked = False
				GermanRadio.Checked = False
			Case "French"
				EnglishRadio.Checked = False
				FrenchRadio.Checked = True
				GermanRadio.Checked = False
			Case "German"
				EnglishRadio.Checked = False
				FrenchRadio.Checked = False
				GermanRadio.Checked = True
		End Select
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		' The first checked radio wins. If none is checked, nothing is saved and LangID is
		' unchanged, but the console still reloads its strings.
		Select Case True
			Case EnglishRadio.Checked
				SaveSetting("WeatherMachine", "Startup", "Language", "English")
				LangID = 0
			Case FrenchRadio.Checked
				SaveSetting("WeatherMachine", "Startup", "Language", "French")
				LangID = 1000
			Case GermanRadio.Checked
				SaveSetting("WeatherMachine", "Startup", "Language", "German")
				LangID = 2000
		End Select
		' This runs after LangID changes so that the main console reads its captions with the new
		' offset.
		MainConsole.DefInstance.LoadResourceStrings()
		Me.Close()
	End Sub
End Class
