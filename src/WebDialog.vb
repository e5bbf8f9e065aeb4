' Dialog form that collects two web addresses, stores them in user settings, and points the main
' console's two browser controls at them. DefInstance gives a shared default instance, created on
' demand and recreated after disposal. The constructor registers itself as that default when
' DefInstance is building it, or when the form is the application's entry type. Load fills
' captions from resource strings chosen by language ID.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class WebDialog

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As WebDialog
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As WebDialog
		Get
			' A disposed form is replaced, so reopening after Close yields a fresh dialog.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag tells the constructor to register the new instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New WebDialog()
				m_InitializingDefInstance = False
			End If
			Return m_vb6FormDefInstance
		End Get
		Set(ByVal Value As WebDialog)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' EntryPoint is Nothing in an assembly without one; the empty Catch absorbs
					' that error.
					If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click

		Me.Close()

	End Sub

	Private Sub WebDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Load and configure form and controls
		' OK and Cancel Buttons
		Me.OKButton.Text = LoadResString(InitializeVars.LangID + constOK)
		Me.CancelDialogButton.Text = LoadResString(InitializeVars.LangID + constCancel)
		Me.Label1.Text = LoadResString(InitializeVars.LangID + constWebaddressleftimage)
		Me.Label2.Text = LoadResString(InitializeVars.LangID + constWebaddressrightimage)
		DefInstance.Text = LoadResString(InitializeVars.LangID + constSetupwebimage)

	End Sub

	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click

		InitializeVars.WebBrowserURL1 = Me.Text1.Text
		InitializeVars.WebBrowserURL2 = Me.Text2.Text

		' Empty addresses are saved too, clearing any earlier stored value.
		SaveSetting("WeatherMachine", "Startup", "WebBrowser1", InitializeVars.WebBrowserURL1)
		SaveSetting("WeatherMachine", "Startup", "WebBrowser2", InitializeVars.WebBrowserURL2)

		' An empty box skips navigation, leaving that browser on its current page.
		If Me.Text1.Text = "" Then
		Else
			MainConsole.DefInstance.AxWebBrowser1.Navigate(Me.Text1.Text)
		End If
		If Me.Text2.Text = "" Then
		Else
			MainConsole.DefInstance.AxWebBrowser2.Navigate(Me.Text2.Text)
		End If

		Me.Close()

	End Sub
End Class
