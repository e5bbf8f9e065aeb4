Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports System.Security.AccessControl
Imports System.Security.Permissions

''' <summary>
''' Dialog that edits where weather data is read from (the device or an FTP location) and whether
''' and where it is also sent by FTP, persisting every choice as "WeatherMachine"/"FTPSession"
''' settings.
''' </summary>
Friend Class FTPDialog
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance, created lazily by DefInstance and replaced whenever the cached form
	''' has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As FTPDialog
	''' <summary>
	''' True only while DefInstance's getter is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As FTPDialog
		Get
			' A closed form is disposed, so reopening through DefInstance after Close builds a
			' fresh form whose Load rereads the stored settings.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New FTPDialog()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As FTPDialog)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Closes without calling SaveSetting, so stored settings change only through OKButton_Click.
	''' </summary>
	Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
		Me.Close()
	End Sub
	
	
	Private Sub FTPDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Masks both password boxes on screen only; the text itself is unchanged.
        GetDataFromPasswordTextBox.PasswordChar = "*"
        SendDataToPasswordTextBox.PasswordChar = "*"

        ' Only the exact string "Yes" selects the device. A missing key returns the default "", so
        ' a first run selects the FTP location with empty fields.
        If GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "Yes" Then
            WMRDeviceRadioBox.Checked = True
            FTPLocationRadioBox.Checked = False
            GetDataFromLocationTextBox.Enabled = False
            GetDataFromLocationTextBox.Text = ""
            GetDataFromDIRLocationTextBox.Enabled = False
            GetDataFromDIRLocationTextBox.Text = ""
            GetDataFromUserTextBox.Enabled = False
            GetDataFromUserTextBox.Text = ""
            GetDataFromPasswordTextBox.Enabled = False
            GetDataFromPasswordTextBox.Text = ""
        Else
            WMRDeviceRadioBox.Checked = False
            FTPLocationRadioBox.Checked = True
            GetDataFromLocationTextBox.Enabled = True
            GetDataFromLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataFTPLocation", "")
            GetDataFromDIRLocationTextBox.Enabled = True
            GetDataFromDIRLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataFTPDIRLocation", "")
            GetDataFromUserTextBox.Enabled = True
            GetDataFromUserTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataUser", "")
            GetDataFromPasswordTextBox.Enabled = True
            ' Passwords are read through GetFTPPassword rather than GetSetting, under the same key
            ' names that OKButton_Click passes to SaveFTPPassword.
            GetDataFromPasswordTextBox.Text = GetFTPPassword("GetDataPassword")
        End If
        If GetSetting("WeatherMachine", "FTPSession", "SaveData", "") = "Yes" Then
            ' Assigning CheckState raises CheckStateChanged when the state actually changes, so
            ' that handler may refill these boxes from the same settings.
            SaveDataToCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
            SendDataToLocationTextBox.Enabled = True
            SendDataToLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPLocation", "")
            SendDataToDIRLocationTextBox.Enabled = True
            SendDataToDIRLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPDIRLocation", "")
            SendDataToUserTextBox.Enabled = True
            SendDataToUserTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataUser", "")
            SendDataToPasswordTextBox.Enabled = True
            SendDataToPasswordTextBox.Text = GetFTPPassword("SaveDataPassword")
        Else
            SaveDataToCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            SendDataToLocationTextBox.Enabled = False
            SendDataToLocationTextBox.Text = ""
            SendDataToDIRLocationTextBox.Enabled = False
            SendDataToDIRLocationTextBox.Text = ""
            SendDataToUserTextBox.Enabled = False
            SendDataToUserTextBox.Text = ""
            SendDataToPasswordTextBox.Enabled = False
            SendDataToPasswordTextBox.Text = ""
        End If
    End Sub
	
	Private Sub FTPLocationRadioBox_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FTPLocationRadioBox.CheckedChanged
		
		' Option Strict Off allows this late-bound Checked read on an Object. The handler also
		' fires when the button is unchecked, and the guard makes that call a no-op.
		If eventSender.Checked Then
			' Unchecking the device button raises its CheckedChanged with Checked False, which its
			' own guard ignores, so the two handlers do not loop.
			WMRDeviceRadioBox.Checked = False
			FTPLocationRadioBox.Checked = True
			GetDataFromLocationTextBox.Enabled = True
			' Reloads the stored values, so anything typed before switching to the device and back
			' is replaced rather than kept.
			GetDataFromLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataFTPLocation", "")
            GetDataFromDIRLocationTextBox.Enabled = True
            GetDataFromDIRLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataFTPDIRLocation", "")
            GetDataFromUserTextBox.Enabled = True
			GetDataFromUserTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "GetDataUser", "")
			GetDataFromPasswordTextBox.Enabled = True
			GetDataFromPasswordTextBox.Text = GetFTPPassword("GetDataPassword")
		End If
		
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click

		' In device mode only the flag is written. The old FTP keys stay stored, which is why
		' switching back later shows the previous location again.
		If Not WMRDeviceRadioBox.Checked Then
			SaveSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "No")
            SaveSetting("WeatherMachine", "FTPSession", "GetDataFTPLocation", GetDataFromLocationTextBox.Text)
            SaveSetting("WeatherMachine", "FTPSession", "GetDataFTPDIRLocation", GetDataFromDIRLocationTextBox.Text)
			SaveSetting("WeatherMachine", "FTPSession", "GetDataUser", GetDataFromUserTextBox.Text)
			' Written by key name so that Load and the radio handler can read it back through
			' GetFTPPassword.
			SaveFTPPassword("GetDataPassword", GetDataFromPasswordTextBox.Text)
		Else
			SaveSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "Yes")
		End If
		
		' Mirrors the read path in Load: "Yes" plus the four send fields when checked, otherwise
		' only "No", keeping the earlier send location stored.
		If SaveDataToCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
			SaveSetting("WeatherMachine", "FTPSession", "SaveData", "Yes")
            SaveSetting("WeatherMachine", "FTPSession", "SaveDataFTPLocation", SendDataToLocationTextBox.Text)
            SaveSetting("WeatherMachine", "FTPSession", "SaveDataFTPDIRLocation", SendDataToDIRLocationTextBox.Text)
			SaveSetting("WeatherMachine", "FTPSession", "SaveDataUser", SendDataToUserTextBox.Text)
			SaveFTPPassword("SaveDataPassword", SendDataToPasswordTextBox.Text)
		Else
			SaveSetting("WeatherMachine", "FTPSession", "SaveData", "No")
		End If
		' Close runs only after every SaveSetting call has returned, so a failing write leaves the
		' dialog open.
		Me.Close()
	End Sub

	Private Sub SaveDataToCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveDataToCheckBox.CheckStateChanged
		
        ' Checking the box reloads the saved send settings rather than keeping what was typed.
        ' Unchecking and then rechecking therefore discards unsaved edits.
        If SaveDataToCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
            SendDataToLocationTextBox.Enabled = True
            SendDataToLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPLocation", "")
            SendDataToDIRLocationTextBox.Enabled = True
            SendDataToDIRLocationTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPDIRLocation", "")
            SendDataToUserTextBox.Enabled = True
            SendDataToUserTextBox.Text = GetSetting("WeatherMachine", "FTPSession", "SaveDataUser", "")
            SendDataToPasswordTextBox.Enabled = True
            SendDataToPasswordTextBox.Text = GetFTPPassword("SaveDataPassword")
        Else
            ' Cleared and disabled boxes are not read by OKButton_Click while the box is
            ' unchecked, so the empty text never overwrites stored values.
            SendDataToLocationTextBox.Enabled = False
            SendDataToLocationTextBox.Text = ""
            SendDataToDIRLocationTextBox.Enabled = False
            SendDataToDIRLocationTextBox.Text = ""
            SendDataToUserTextBox.Enabled = False
            SendDataToUserTextBox.Text = ""
            SendDataToPasswordTextBox.Enabled = False
            SendDataToPasswordTextBox.Text = ""
        End If

    End Sub

	Private Sub WMRDeviceRadioBox_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WMRDeviceRadioBox.CheckedChanged

        ' Triggered both by a user click and by Load setting Checked to True, so the same
        ' disabling runs twice when the form opens in device mode. Clearing the boxes here does
        ' not erase the stored FTP values.
        If eventSender.Checked Then
            WMRDeviceRadioBox.Checked = True
            FTPLocationRadioBox.Checked = False
            GetDataFromLocationTextBox.Enabled = False
            GetDataFromLocationTextBox.Text = ""
            GetDataFromDIRLocationTextBox.Enabled = False
            GetDataFromDIRLocationTextBox.Text = ""
            GetDataFromUserTextBox.Enabled = False
            GetDataFromUserTextBox.Text = ""
            GetDataFromPasswordTextBox.Enabled = False
            GetDataFromPasswordTextBox.Text = ""
        End If
    End Sub

   
End Class
