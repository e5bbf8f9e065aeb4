' Backs a form for editing three numbered e-mail alerts, each stored as its own section
' (EMailAlert1 to EMailAlert3) in the VB settings store under "WeatherMachine". On load, the three
' combos are filled with the same event list, and each ReadEMailAlertN then copies its saved keys
' into the matching controls. OK writes every alert back through SaveEMailAlertN and then calls
' UpdateAlertComponent.UpdateAlertLabel. A Status key ("Empty", "On" or "Off") is shared with the
' rest of the program. TurnAlertsOn switches run-once alerts whose Status is "Off" back to "On"
' and recolours their controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class EmailAlertDialog
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As EmailAlertDialog
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates the shared instance, and creates a new one if the old form has been disposed,
	''' so callers always get a usable form.
	''' </summary>
	Public Shared Property DefInstance() As EmailAlertDialog
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New EmailAlertDialog()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As EmailAlertDialog)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	''' <summary>
	''' Closes without saving, so none of the edits reach the settings store.
	''' </summary>
	Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
		Me.Close()
	End Sub
	
	Private Sub Command1_Click()
		
	End Sub
	
	''' <summary>
	''' Order matters here: the combos are filled and the Equal options checked as defaults before
	''' the Read calls, so that stored values overwrite the defaults. Alert 1 is read before alert 2
	''' because loading And1 copies SendTo1 into SendTo2.
	''' </summary>
	Private Sub EmailAlertDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim StartEvnt As Short
		Dim EndEvnt As Short
		Dim Ctr As Short
		' Item 0 of each combo is set to a blank string. Choosing it leaves the combo text empty,
		' which the Save routines record as Status "Empty".
		VB6.SetItemString(Combo1, 0, "")
		VB6.SetItemString(Combo2, 0, "")
		VB6.SetItemString(Combo3, 0, "")
		' The button is only enabled when at least one alert is stored as "Off". Otherwise it
		' keeps its designer state.
		If GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "Off" Or GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "Off" Or GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "Off" Then
			TurnAlertsOn.Enabled = True
		End If
		
		' The range spans 24 resource ids offset by LangID. Because each Ctr is mapped to combo
		' index Ctr - StartEvnt + 1, the first string lands at index 1 and the last at index 24,
		' which keeps index 0 as the blank entry.
		StartEvnt = LangID + 1091
		EndEvnt = LangID + 1114
		For Ctr = StartEvnt To EndEvnt
			VB6.SetItemString(Combo1, Ctr - StartEvnt + 1, VB6.LoadResString(Ctr))
			VB6.SetItemString(Combo2, Ctr - StartEvnt + 1, VB6.LoadResString(Ctr))
			VB6.SetItemString(Combo3, Ctr - StartEvnt + 1, VB6.LoadResString(Ctr))
		Next Ctr
		
		' These are defaults only. A stored GLE of ">" or "<" replaces them in ReadEMailAlertN.
		EqualOption1.Checked = True
		EqualOption2.Checked = True
		EqualOption3.Checked = True
		ReadEMailAlert1()
		ReadEMailAlert2()
		ReadEMailAlert3()
	End Sub
	
	
	''' <summary>
	''' Saves all three alerts before UpdateAlertLabel is called, so the label code runs against the
	''' settings just written. The dialog then closes.
	''' </summary>
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Call SaveEMailAlert1()
		Call SaveEMailAlert2()
		Call SaveEMailAlert3()
		UpdateAlertComponent.UpdateAlertLabel()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Reacts only when the option becomes checked. Or2 shows alert 2's own recipient and frequency
	''' controls, and BackGroundFrame3 is shown as well.
	''' </summary>
	Private Sub Or2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Or2.CheckedChanged
		If eventSender.Checked Then
			SendTo2.Visible = True
			SendMailLabel2.Visible = True
			Once2.Visible = True
			Every2.Visible = True
			BackGroundFrame3.Visible = True
		End If
	End Sub
	
	''' <summary>
	''' Choosing And chains alert 1 to alert 2: alert 1's recipient and frequency controls are
	''' hidden and its address is copied into SendTo2. Because ReadEMailAlert1 sets And1.Checked,
	''' this handler also fires during load. ReadEMailAlert2 later replaces SendTo2 unless alert 2
	''' is empty.
	''' </summary>
	Private Sub And1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles And1.CheckedChanged
		If eventSender.Checked Then
			SendTo1.Visible = False
			SendMailLabel1.Visible = False
			Once1.Visible = False
			Every1.Visible = False
			BackgroundFrame2.Visible = True
			SendTo2.Text = SendTo1.Text
		End If
	End Sub
	
	''' <summary>
	''' Reverses the hiding done by And1 and keeps frame 2 visible.
	''' </summary>
	Private Sub Or1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Or1.CheckedChanged
		If eventSender.Checked Then
			SendTo1.Visible = True
			SendMailLabel1.Visible = True
			Once1.Visible = True
			Every1.Visible = True
			BackgroundFrame2.Visible = True
		End If
	End Sub
	
	''' <summary>
	''' Does the same as And1_CheckedChanged one slot later, hiding alert 2's send controls and
	''' copying SendTo2 into SendTo3.
	''' </summary>
	Private Sub And2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles And2.CheckedChanged
		If eventSender.Checked Then
			SendTo2.Visible = False
			SendMailLabel2.Visible = False
			Once2.Visible = False
			Every2.Visible = False
			BackGroundFrame3.Visible = True
			SendTo3.Text = SendTo2.Text
		End If
	End Sub
	
	''' <summary>
	''' An empty event choice marks the slot "Empty" and returns at once, leaving its other keys as
	''' they were. Otherwise Status changes only when it was "Empty": for example, "Off" stays "Off"
	''' and an unset Status stays unset, so editing an alert does not re-arm one that is switched
	''' off.
	''' </summary>
	Sub SaveEMailAlert1()
		If Combo1.Text = "" Then
			SaveSetting("WeatherMachine", "EMailAlert1", "Status", "Empty")
			Exit Sub
		End If
		If GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "Empty" Then
			SaveSetting("WeatherMachine", "EMailAlert1", "Status", "On")
		End If
		SaveSetting("WeatherMachine", "EMailAlert1", "Event", Combo1.Text)
		' The comparison is stored as a single character. Anything that is neither Greater nor
		' Less is saved as "=".
		If GreaterOption1.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert1", "GLE", ">")
		ElseIf LessOption1.Checked = True Then 
			SaveSetting("WeatherMachine", "EMailAlert1", "GLE", "<")
		Else
			SaveSetting("WeatherMachine", "EMailAlert1", "GLE", "=")
		End If
		SaveSetting("WeatherMachine", "EMailAlert1", "Value", Value1.Text)
		SaveSetting("WeatherMachine", "EMailAlert1", "SendTo", SendTo1.Text)
		' Stores the Boolean as the text "True" or "False", which the Read and TurnAlertsOn
		' routines later use directly as a condition.
		If Once1.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert1", "Once", "True")
		Else
			SaveSetting("WeatherMachine", "EMailAlert1", "Once", "False")
        End If
        ' Or is the fallback, so an alert with neither option checked is saved as "Or".
        If And1.Checked = True Then
            SaveSetting("WeatherMachine", "EMailAlert1", "AndOr", "And")
        Else
            SaveSetting("WeatherMachine", "EMailAlert1", "AndOr", "Or")
        End If
    End Sub
	
	''' <summary>
	''' Mirrors SaveEMailAlert1 for slot 2, including the rule that Status becomes "On" only when it
	''' was "Empty".
	''' </summary>
	Sub SaveEMailAlert2()
		If Combo2.Text = "" Then
			SaveSetting("WeatherMachine", "EMailAlert2", "Status", "Empty")
			Exit Sub
		End If
		If GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "Empty" Then
			SaveSetting("WeatherMachine", "EMailAlert2", "Status", "On")
		End If
		SaveSetting("WeatherMachine", "EMailAlert2", "Event", Combo2.Text)
		If GreaterOption2.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert2", "GLE", ">")
		ElseIf LessOption2.Checked = True Then 
			SaveSetting("WeatherMachine", "EMailAlert2", "GLE", "<")
		Else
			SaveSetting("WeatherMachine", "EMailAlert2", "GLE", "=")
		End If
		SaveSetting("WeatherMachine", "EMailAlert2", "Value", Value2.Text)
		SaveSetting("WeatherMachine", "EMailAlert2", "SendTo", SendTo2.Text)
		If Once2.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert2", "Once", "True")
		Else
			SaveSetting("WeatherMachine", "EMailAlert2", "Once", "False")
		End If
		If And2.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert2", "AndOr", "And")
		Else
			SaveSetting("WeatherMachine", "EMailAlert2", "AndOr", "Or")
		End If
	End Sub
	
	''' <summary>
	''' Follows the same steps for slot 3, but writes no AndOr key.
	''' </summary>
	Sub SaveEMailAlert3()
		If Combo3.Text = "" Then
			SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Empty")
			Exit Sub
		End If
		If GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "Empty" Then
			SaveSetting("WeatherMachine", "EMailAlert3", "Status", "On")
		End If
		SaveSetting("WeatherMachine", "EMailAlert3", "Event", Combo3.Text)
		If GreaterOption3.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert3", "GLE", ">")
		ElseIf LessOption3.Checked = True Then 
			SaveSetting("WeatherMachine", "EMailAlert3", "GLE", "<")
		Else
			SaveSetting("WeatherMachine", "EMailAlert3", "GLE", "=")
		End If
		SaveSetting("WeatherMachine", "EMailAlert3", "Value", Value3.Text)
		SaveSetting("WeatherMachine", "EMailAlert3", "SendTo", SendTo3.Text)
		If Once3.Checked = True Then
			SaveSetting("WeatherMachine", "EMailAlert3", "Once", "True")
		Else
			SaveSetting("WeatherMachine", "EMailAlert3", "Once", "False")
		End If
	End Sub
	
	''' <summary>
	''' Leaves the controls at their load-time defaults when no event is stored or the slot is
	''' marked "Empty".
	''' </summary>
	Sub ReadEMailAlert1()
		If GetSetting("WeatherMachine", "EMailAlert1", "Event", "") = "" Or GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "Empty" Then Exit Sub
		Combo1.Text = GetSetting("WeatherMachine", "EMailAlert1", "Event", "")
		' Any GLE value other than ">" or "<", including a missing one, selects Equal.
		If GetSetting("WeatherMachine", "EMailAlert1", "GLE", "") = ">" Then
			GreaterOption1.Checked = True
		ElseIf GetSetting("WeatherMachine", "EMailAlert1", "GLE", "") = "<" Then 
			LessOption1.Checked = True
		Else
			EqualOption1.Checked = True
		End If
		Value1.Text = GetSetting("WeatherMachine", "EMailAlert1", "Value", "")
		SendTo1.Text = GetSetting("WeatherMachine", "EMailAlert1", "SendTo", "")
		
		' The stored "True" or "False" text is converted to Boolean implicitly, which Option
		' Strict Off permits.
		If GetSetting("WeatherMachine", "EMailAlert1", "Once", "") Then
			Once1.Checked = True
			Every1.Checked = False
			' The "Off" colouring is only applied inside the run-once branch, so an alert set to
			' repeat is shown in its normal colours whatever its Status.
			If GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "Off" Then
				BackgroundFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Once1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Every1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				AndORFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				SendMailLabel1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				WhenLabel1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GLEFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GreaterOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				LessOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				EqualOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				OnceEveryFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				And1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Or1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
			End If
		Else
			Once1.Checked = False
			Every1.Checked = True
		End If
		' Setting And1 or Or1 here fires its CheckedChanged handler, which updates the visibility
		' of the alert 1 and 2 controls as described above.
		If GetSetting("WeatherMachine", "EMailAlert1", "AndOr", "") = "And" Then And1.Checked = True Else Or1.Checked = True
	End Sub
	
	''' <summary>
	''' Mirrors ReadEMailAlert1 for slot 2. Setting And2 or Or2 at the end fires its handler, which
	''' affects SendTo3 and BackGroundFrame3.
	''' </summary>
	Sub ReadEMailAlert2()
		If GetSetting("WeatherMachine", "EMailAlert2", "Event", "") = "" Or GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "Empty" Then Exit Sub
		Combo2.Text = GetSetting("WeatherMachine", "EMailAlert2", "Event", "")
		If GetSetting("WeatherMachine", "EMailAlert2", "GLE", "") = ">" Then
			GreaterOption2.Checked = True
		ElseIf GetSetting("WeatherMachine", "EMailAlert2", "GLE", "") = "<" Then 
			LessOption2.Checked = True
		Else
			EqualOption2.Checked = True
		End If
		Value2.Text = GetSetting("WeatherMachine", "EMailAlert2", "Value", "")
		SendTo2.Text = GetSetting("WeatherMachine", "EMailAlert2", "SendTo", "")
		If GetSetting("WeatherMachine", "EMailAlert2", "Once", "") Then
			Once2.Checked = True
			Every2.Checked = False
			If GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "Off" Then
				BackgroundFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Once2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Every2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				AndOrFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				SendMailLabel2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				WhenLabel2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GLEFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GreaterOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				LessOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				EqualOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				OnceEveryFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				And2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Or2.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
			End If
		Else
			Once2.Checked = False
			Every2.Checked = True
		End If
		If GetSetting("WeatherMachine", "EMailAlert2", "AndOr", "") = "And" Then And2.Checked = True Else Or2.Checked = True
	End Sub
	
	''' <summary>
	''' Mirrors the other Read routines for slot 3, but has no AndOr step and recolours no And/Or
	''' controls.
	''' </summary>
	Sub ReadEMailAlert3()
		If GetSetting("WeatherMachine", "EMailAlert3", "Event", "") = "" Or GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "Empty" Then Exit Sub
		Combo3.Text = GetSetting("WeatherMachine", "EMailAlert3", "Event", "")
		If GetSetting("WeatherMachine", "EMailAlert3", "GLE", "") = ">" Then
			GreaterOption3.Checked = True
		ElseIf GetSetting("WeatherMachine", "EMailAlert3", "GLE", "") = "<" Then 
			LessOption3.Checked = True
		Else
			EqualOption3.Checked = True
		End If
		Value3.Text = GetSetting("WeatherMachine", "EMailAlert3", "Value", "")
		SendTo3.Text = GetSetting("WeatherMachine", "EMailAlert3", "SendTo", "")
		If GetSetting("WeatherMachine", "EMailAlert3", "Once", "") Then
			Once3.Checked = True
			Every3.Checked = False
			If GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "Off" Then
				BackGroundFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Once3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				Every3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				SendMailLabel3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				WhenLabel3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GLEFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				GreaterOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				LessOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				EqualOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				OnceEveryFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
			End If
		Else
			Once3.Checked = False
			Every3.Checked = True
		End If
	End Sub
	
	''' <summary>
	''' Each slot is checked on its own. Only alerts that are both run-once and "Off" are switched
	''' back to "On", and their controls get the &amp;HC0FFFF colour in place of the &amp;HE0E0E0
	''' colour used for "Off". Repeating alerts and alerts with any other Status are left untouched.
	''' </summary>
	Private Sub TurnAlertsOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TurnAlertsOn.Click
		' Once defaults to "False", so a slot with no Once key is skipped. VB's And is not
		' short-circuiting, so both settings are always read.
		If GetSetting("WeatherMachine", "EMailAlert1", "Once", "False") And GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "Off" Then
			SaveSetting("WeatherMachine", "EMailAlert1", "Status", "On")
			BackgroundFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Once1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Every1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			AndORFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SendMailLabel1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			WhenLabel1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GLEFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GreaterOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			LessOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			EqualOption1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			OnceEveryFrame1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			And1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Or1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		End If
		If GetSetting("WeatherMachine", "EMailAlert2", "Once", "False") And GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "Off" Then
			SaveSetting("WeatherMachine", "EMailAlert2", "Status", "On")
			BackgroundFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Once2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Every2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			AndOrFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SendMailLabel2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			WhenLabel2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GLEFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GreaterOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			LessOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			EqualOption2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			OnceEveryFrame2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			And2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Or2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		End If
		' Recolours the same set of slot 3 controls that ReadEMailAlert3 greys out.
		If GetSetting("WeatherMachine", "EMailAlert3", "Once", "False") And GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "Off" Then
			SaveSetting("WeatherMachine", "EMailAlert3", "Status", "On")
			BackGroundFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Once3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			Every3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SendMailLabel3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			WhenLabel3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GLEFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			GreaterOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			LessOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			EqualOption3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			OnceEveryFrame3.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		End If
	End Sub
End Class
