Option Strict Off
Option Explicit On
Module UpdateAlertComponent
	
	'--------------------------------------------------------------------------------
	' WeatherMachine_Main_form_UpdateAlertComponent:40
	'--------------------------------------------------------------------------------
	
	Public Sub UpdateAlertLabel()

		' This fills the console's alert status and last-sent labels from the three EMailAlert
		' keys. A LastFired value that CDate cannot read as a date raises an error.
		Dim dtmEMailAlert1 As Date
		Dim dtmEMailAlert2 As Date
		Dim dtmEMailAlert3 As Date
		Dim dtmMinimumEMailAlert1and2 As Date
		Dim lngJustNowCheck As Long
        ' This sentinel stands for no LastFired value on alert 1 or alert 2. It reads as 1 January
        ' whichever way day and month are taken, so any alert time after 1950 wins the comparison
        ' with it.
        Dim daNoEMailAlertsHaveEverFired As Date
		
		If GetSetting("WeatherMachine", "EMailAlert1", "Status", "") = "On" Or GetSetting("WeatherMachine", "EMailAlert2", "Status", "") = "On" Or GetSetting("WeatherMachine", "EMailAlert3", "Status", "") = "On" Then
			' An alert with Status exactly "On" turns the label on. A missing key reads as "" and
			' counts as off.
			MainConsole.DefInstance.AlertStatus.Text = "On"
		Else
			MainConsole.DefInstance.AlertStatus.Text = "Off"
		End If
		
		'find the first to be trigured since tah't 's when we need to fire up the
		' find first e-mail alert that is going to go off again after it's been
		'here I find out when the next alert the next temp alerte will occur

        daNoEMailAlertsHaveEverFired = "1/1/1950 12:00:00 PM"

        'Get the lowest time of any of them from the registry
        If GetSetting("WeatherMachine", "EMailAlert1", "LastFired", "") = "" Then
            If GetSetting("WeatherMachine", "EMailAlert2", "LastFired", "") = "" Then
                ' Neither alert 1 nor alert 2 has fired.
                dtmMinimumEMailAlert1and2 = daNoEMailAlertsHaveEverFired
            Else
                dtmMinimumEMailAlert1and2 = CDate(GetSetting("WeatherMachine", "EMailAlert2", "LastFired", ""))
            End If
        ElseIf GetSetting("WeatherMachine", "EMailAlert2", "LastFired", "") = "" Then
            dtmMinimumEMailAlert1and2 = CDate(GetSetting("WeatherMachine", "EMailAlert1", "LastFired", ""))
        Else
            'No problem since we know there are values in each of these fields
            dtmEMailAlert1 = CDate(GetSetting("WeatherMachine", "EMailAlert1", "LastFired", ""))
            dtmEMailAlert2 = CDate(GetSetting("WeatherMachine", "EMailAlert2", "LastFired", ""))
            ' DateDiff gives alert 2 minus alert 1 in seconds, so a negative result keeps alert 1,
            ' the later of the two. For example, alert 1 at 10:00 and alert 2 at 09:00 gives
            ' -3600, and 10:00 is kept.
            lngJustNowCheck = DateDiff(Microsoft.VisualBasic.DateInterval.Second, dtmEMailAlert1, dtmEMailAlert2)
            If lngJustNowCheck < 0 Then
                dtmMinimumEMailAlert1and2 = dtmEMailAlert1
            Else
                dtmMinimumEMailAlert1and2 = dtmEMailAlert2
            End If
        End If

        'The minimum of the two times duplicated
        If GetSetting("WeatherMachine", "EMailAlert3", "LastFired", "") = "" Then
            ' A value still equal to the sentinel means no alert has fired, so the label is
            ' cleared instead of showing 1950.
            If DateDiff(Microsoft.VisualBasic.DateInterval.Second, dtmMinimumEMailAlert1and2, daNoEMailAlertsHaveEverFired) = 0 Then
                MainConsole.DefInstance.AlertLastSent.Text = ""
            Else
                ' The Date becomes text in the current culture's format.
                MainConsole.DefInstance.AlertLastSent.Text = dtmMinimumEMailAlert1and2
            End If
        Else
            dtmEMailAlert3 = CDate(GetSetting("WeatherMachine", "EMailAlert3", "LastFired", ""))
            ' The same later-of-two rule applies with alert 3. If alerts 1 and 2 never fired, the
            ' sentinel loses and alert 3's time is shown.
            lngJustNowCheck = DateDiff(Microsoft.VisualBasic.DateInterval.Second, dtmMinimumEMailAlert1and2, dtmEMailAlert3)
            If lngJustNowCheck < 0 Then
                MainConsole.DefInstance.AlertLastSent.Text = dtmMinimumEMailAlert1and2
            Else
                MainConsole.DefInstance.AlertLastSent.Text = dtmEMailAlert3
            End If
        End If

    End Sub
End Module
