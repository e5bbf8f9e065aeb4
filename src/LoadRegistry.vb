' Reads the program's settings from the per-user VB settings store under "WeatherMachine", writes
' defaults for any group found missing, and applies them to the main console, the language offset
' LangID and the unit label strings. LoadRegistrySettings checks each group by one key, seeds
' defaults, sets menu checks and window visibility, picks LangID and only then calls SetStandards,
' whose resource lookups depend on LangID. SaveFTPPassword and GetFTPPassword form a pair: the
' first stores a password encrypted with the Windows data protection API for the current user, the
' second reverses it.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module LoadRegistry

	Sub LoadRegistrySettings()

		Dim CF, MPH As Object
		Dim strLanguage As String

		' A missing CommPort marks a first run: the message is looked up with whatever LangID
		' holds before the language is read below, and the full Startup defaults are written.
		If GetSetting("WeatherMachine", "Startup", "CommPort", "") = "" Then
			Call MsgBox(VB6.LoadResString(LangID + constThisappearstobethefirsttime), MsgBoxStyle.Information)
			SaveSetting("WeatherMachine", "Startup", "CommPort", 1)
			SaveSetting("WeatherMachine", "Startup", "DebugWindow", "off")
			SaveSetting("WeatherMachine", "Startup", "UseFarenheit", "on")
			SaveSetting("WeatherMachine", "Startup", "UseMPH", "on")
			SaveSetting("WeatherMachine", "Startup", "SaveSession", "on")
			SaveSetting("WeatherMachine", "Startup", "WebBrowser1", "")
			SaveSetting("WeatherMachine", "Startup", "WebBrowser2", "")
			SaveSetting("WeatherMachine", "Startup", "Language", "English")
		End If

		' Later keys are checked one by one, so a Startup section that has CommPort but lacks
		' UseMPH or SaveSession still gets those defaults.
		If GetSetting("WeatherMachine", "Startup", "UseMPH", "") = "" Then
			SaveSetting("WeatherMachine", "Startup", "UseMPH", "on")
		End If

		If GetSetting("WeatherMachine", "Startup", "SaveSession", "") = "" Then
			SaveSetting("WeatherMachine", "Startup", "SaveSession", "on")
		End If

		' Only the exact value "on" turns the option on; under the default binary compare, "On" or
		' anything else turns it off.
		If GetSetting("WeatherMachine", "Startup", "SaveSession", "") = "on" Then
			MainConsole.DefInstance.SaveSessionMenu.Checked = True
			MainConsole.DefInstance.SaveSession = True
		Else
			MainConsole.DefInstance.SaveSessionMenu.Checked = False
			MainConsole.DefInstance.SaveSession = False
		End If

		If GetSetting("WeatherMachine", "Startup", "Language", "") = "" Then
			SaveSetting("WeatherMachine", "Startup", "Language", "English")
		End If

		strLanguage = GetSetting("WeatherMachine", "Startup", "Language", "")
		' LangID is an offset added to resource IDs: English 0, French 1000, German 2000, so with
		' French the mph label is read from constmph + 1000. Any other stored name leaves LangID
		' at its current value.
		If strLanguage = "English" Then
			LangID = 0
		ElseIf strLanguage = "French" Then
			LangID = 1000
		ElseIf strLanguage = "German" Then
			LangID = 2000
		End If

		' Each alert section is seeded only when its Once key is absent, so a Status already
		' stored is not overwritten here.
		If GetSetting("WeatherMachine", "EMailAlert1", "Once", "") = "" Then
			SaveSetting("WeatherMachine", "EMailAlert1", "Once", "True")
			SaveSetting("WeatherMachine", "EMailAlert1", "Status", "Off")
		End If

		If GetSetting("WeatherMachine", "EMailAlert2", "Once", "") = "" Then
			SaveSetting("WeatherMachine", "EMailAlert2", "Once", "True")
			SaveSetting("WeatherMachine", "EMailAlert2", "Status", "Off")
		End If

		If GetSetting("WeatherMachine", "EMailAlert3", "Once", "") = "" Then
			SaveSetting("WeatherMachine", "EMailAlert3", "Once", "True")
			SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Off")
		End If

		If GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "" Then
			SaveSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "Yes")
			SaveSetting("WeatherMachine", "FTPSession", "GetDataFTPLocation", "")
			SaveSetting("WeatherMachine", "FTPSession", "GetDataFTPDIRLocation", "")
			SaveSetting("WeatherMachine", "FTPSession", "GetDataUser", "")
			SaveSetting("WeatherMachine", "FTPSession", "GetDataPassword", "")
		End If

		If GetSetting("WeatherMachine", "FTPSession", "SaveData", "") = "" Then
			SaveSetting("WeatherMachine", "FTPSession", "SaveData", "No")
			SaveSetting("WeatherMachine", "FTPSession", "SaveDataFTPLocation", "")
			SaveSetting("WeatherMachine", "FTPSession", "SaveDataFTPDIRLocation", "")
			SaveSetting("WeatherMachine", "FTPSession", "SaveDataUser", "")
			SaveSetting("WeatherMachine", "FTPSession", "SaveDataPassword", "")
		End If

		If GetSetting("WeatherMachine", "SensorLocation", "SensorLocation", "") = "" Then
			SaveSetting("WeatherMachine", "SensorLocation", "SensorLocation", "")
		End If

		If GetSetting("WeatherMachine", "Startup", "DebugWindow", "") = "on" Then
			MainConsole.DefInstance.ShowData.Checked = True
			MainConsole.DefInstance.DebugWindow.Visible = True
		Else
			MainConsole.DefInstance.ShowData.Checked = False
			MainConsole.DefInstance.DebugWindow.Visible = False
		End If

		' An empty stored URL leaves WebBrowserURL1 as it was, which is Nothing after
		' InitializeVals.
		If GetSetting("WeatherMachine", "Startup", "WebBrowser1", "") = "" Then
		Else
			WebBrowserURL1 = GetSetting("WeatherMachine", "Startup", "WebBrowser1", "")
		End If
		If GetSetting("WeatherMachine", "Startup", "WebBrowser2", "") = "" Then
		Else
			WebBrowserURL2 = GetSetting("WeatherMachine", "Startup", "WebBrowser2", "")
		End If
		' The Conversion section is seeded only when Temperature is missing, so a section holding
		' Temperature but no Speed gets no Speed default here.
		If GetSetting("WeatherMachine", "Conversion", "Temperature", "") = "" Then
			SaveSetting("WeatherMachine", "Conversion", "Speed", "mph")
			SaveSetting("WeatherMachine", "Conversion", "Length", "inch")
			SaveSetting("WeatherMachine", "Conversion", "Pressure", "mb")
			SaveSetting("WeatherMachine", "Conversion", "Temperature", "Farenheit")
		End If

		' SetStandards must follow the language selection and the Conversion defaults, since it
		' reads both.
		Call SetStandards()

		' Any value but "off", including an empty one, counts as on.
		If GetSetting("WeatherMachine", "Startup", "UseFarenheit", "") = "off" Then
			CF = False
		Else
			CF = True
		End If
		If GetSetting("WeatherMachine", "Startup", "UseMPH", "") = "off" Then
			MPH = False
		Else
			MPH = True
		End If

	End Sub

	''' <summary>
	''' Maps each stored unit name to its label: temperature symbols are literal strings, the rest
	''' come from the resource table at LangID plus the unit's constant. A name matching none of the
	''' cases, such as an empty one, leaves that label unchanged.
	''' </summary>
	Sub SetStandards()

		Dim TempStandard, SpeedStandard, LengthStandard, PressureStandard As String

		TempStandard = GetSetting("WeatherMachine", "Conversion", "Temperature", "")
		If TempStandard = "Farenheit" Then
			TempStandardConstStr = "°F"
		ElseIf TempStandard = "Celcius" Then
			TempStandardConstStr = "°C"
		End If

		SpeedStandard = GetSetting("WeatherMachine", "Conversion", "Speed", "")
		If SpeedStandard = "mph" Then
			SpeedStandardConstStr = VB6.LoadResString(LangID + constmph)
		ElseIf SpeedStandard = "kph" Then
			SpeedStandardConstStr = VB6.LoadResString(LangID + constkph)
		ElseIf SpeedStandard = "m/s" Then
			SpeedStandardConstStr = VB6.LoadResString(LangID + constms)
		ElseIf SpeedStandard = "knots" Then
			SpeedStandardConstStr = VB6.LoadResString(LangID + constknots)
		End If

		LengthStandard = GetSetting("WeatherMachine", "Conversion", "Length", "")
		If LengthStandard = "mm" Then
			LengthStandardConst = VB6.LoadResString(constmm + LangID)
		ElseIf LengthStandard = "cm" Then
			LengthStandardConst = VB6.LoadResString(constcm + LangID)
		ElseIf LengthStandard = "inch" Then
			LengthStandardConst = VB6.LoadResString(constinch + LangID)
		End If

		PressureStandard = GetSetting("WeatherMachine", "Conversion", "Pressure", "")
		If PressureStandard = "mb" Then
			PressureStandardConstStr = VB6.LoadResString(LangID + constmb)
		ElseIf PressureStandard = "hPa" Then
			PressureStandardConstStr = VB6.LoadResString(LangID + consthPa)
		ElseIf PressureStandard = "inHg" Then
			PressureStandardConstStr = VB6.LoadResString(LangID + constinHg)
		ElseIf PressureStandard = "mmHg" Then
			PressureStandardConstStr = VB6.LoadResString(LangID + constmmHg)
		End If

	End Sub

	''' <summary>
	''' Stores an FTP password under Key, encrypted for the current user.
	''' </summary>
	Sub SaveFTPPassword(ByVal Key As String, ByVal Password As String)
		' Protect runs with no extra entropy under CurrentUser scope, so Unprotect succeeds only
		' for the same Windows user account; the bytes are Base64-encoded because the store holds
		' text.
		SaveSetting("WeatherMachine", "FTPSession", Key, Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(Password), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))
	End Sub

	''' <summary>
	''' Reads the FTP password that SaveFTPPassword stored under Key. An empty one, or one stored
	''' before in plain text, reads as it stands.
	''' </summary>
	Function GetFTPPassword(ByVal Key As String) As String
		Dim Stored As String = GetSetting("WeatherMachine", "FTPSession", Key, "")
		' Text that is not Base64 raises FormatException; Base64 that this user did not protect,
		' such as a plain password "abcd", raises CryptographicException; both cases return the
		' stored string unchanged.
		Try
			Return System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(Stored), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
		Catch ex As FormatException
			Return Stored
		Catch ex As System.Security.Cryptography.CryptographicException
			Return Stored
		End Try
	End Function

End Module
