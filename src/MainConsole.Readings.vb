Option Strict Off
Option Explicit On

Imports System.IO.File
Imports Microsoft.Win32
Imports System.Web
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class MainConsole
	Inherits System.Windows.Forms.Form
    
    Public Function ProcessByteString(ByRef TmpStr As String)
        StrLen = Len(TmpStr)
        For I = 1 To StrLen
            WMRData = Asc((Mid(TmpStr, I, 1)))
            If WMRData = 255 Then
                If ByteStr <> "" Then 'Disregard empty strings. Something was wrong w/data. Start again w/byte 255.
                    ' ByteStr holds three characters per byte, as in "0A ", so character 2 is the
                    ' low hex digit of the first byte after the 255. Each Case value is compared
                    ' as a string, so a digit from A to F selects no Case.
                    Select Case Mid(ByteStr, 2, 1)
                        Case 0  ' Anemometer Data
                            ' Lengths count three characters per byte: 27 is 9 bytes, 42 is 14, 21
                            ' is 7, 33 is 11 and 36 is 12. A frame of any other length is dropped
                            ' without updating its sensor.
                            If Len(ByteStr) = 27 Then
                                DebugWindow.Text = "Anemeter data ( " & ByteStr & ")"
                                UpdateDataSet.UpdateWindDataSet(ByteStr)    'Move Raw Data to WindDataSet
                                UpdateDataSet.UpdateWindArray()             'Append Array with WindDataSet values
                                ConvertDataSet.ConvertWindDataSet()         'Convert Data from WindDataSet
                                UpdateWindComponent.UpdateWindData()        'Move Converted Data to the Window
                                UpdateWindComponent.UpdateWindChart()       'Update WindChart with Current Data
                            End If
                        Case 1  ' Rain Data
                            If Len(ByteStr) = 42 Then
                                DebugWindow.Text = "Rain data ( " & ByteStr & ")"
                                UpdateDataSet.UpdateRainDataSet(ByteStr)        'Update RainDataSet with Raw Data String
                                ConvertDataSet.ConvertRainDataSet()             'Convert Data from RainDataSet
                                UpdateRainComponent.UpdateRainData()            'Place Converted Data in Form
                            End If
                        Case 2  ' 3-Set Output
                            DebugWindow.Text = "Extra data ( " & ByteStr & ")"
                            ' Character 5 is the low hex digit of the second byte. Only 1, 2 and 4
                            ' select a sensor, and any other value updates nothing.
                            Select Case Mid(ByteStr, 5, 1)
                                Case 1  ' Sensor 1, HT Sense
                                    UpdateDataSet.UpdateSensor1DataSet(ByteStr)                 'Update OutsideSensor1Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor1()               'Convert Data from OutsideSensor1Dataset
                                    UpdateOutsideSensor1Component.UpdateOutsideSensor1Data()    'Place Converted Data in Form
                                Case 2  ' Sensor 2, HT Sense
                                    UpdateDataSet.UpdateSensor2DataSet(ByteStr)                 'Update OutsideSensor2Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor2()               'Convert Data from OutsideSensor2Dataset
                                    UpdateOutsideSensor2Component.UpdateOutsideSensor2Data()    'Place Converted Data in Form
                                Case 4  ' Sensor 3, HT Sense
                                    UpdateDataSet.UpdateSensor3DataSet(ByteStr)                 'Update OutsideSensor3Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor3()               'Convert Data from OutsideSensor3Dataset
                                    UpdateOutsideSensor3Component.UpdateOutsideSensor3Data()    'Place Converted Data in Form
                            End Select
                        Case 3  ' Outside Data
                            If Len(ByteStr) = 21 Then
                                DebugWindow.Text = VB6.LoadResString(LangID + constOutsideData) & " ( " & ByteStr & ")"
                                UpdateDataSet.UpdateOutsideDataSet(ByteStr)         'Update OutsideDataSet with Raw Data String
                                ConvertDataSet.ConvertOutsideDataSet()              'Convert Data from OutsideDataSet
                                UpdateOutsideComponent.UpdateOutsideData()          'Place Converted Data in Form
                            End If
                        Case 4  ' HTC Output
                            DebugWindow.Text = "Extra data ( " & ByteStr & ")"
                            Select Case Mid(ByteStr, 5, 1)
                                Case 1  ' Sensor 1, HTC Sense
                                    UpdateDataSet.UpdateSensor1DataSet(ByteStr)                 'Update OutsideSensor1Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor1THC()            'Convert Data from OutsideSensor1Dataset
                                    UpdateOutsideSensor1Component.UpdateOutsideSensor1DataTHC() 'Place Converted Data in Form
                                Case 2  ' Sensor 2, HTC Sense
                                    UpdateDataSet.UpdateSensor2DataSet(ByteStr)                 'Update OutsideSensor2Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor2THC()            'Convert Data from OutsideSensor2Dataset
                                    UpdateOutsideSensor2Component.UpdateOutsideSensor2DataTHC() 'Place Converted Data in Form
                                Case 4  ' Sensor 3, HTC Sense
                                    UpdateDataSet.UpdateSensor3DataSet(ByteStr)                 'Update OutsideSensor3Dataset
                                    ConvertDataSet.ConvertOutsideDataSetSensor3THC()            'Convert Data from OutsideSensor3Dataset
                                    UpdateOutsideSensor3Component.UpdateOutsideSensor3DataTHC() 'Place Converted Data in Form
                            End Select
                        Case 5  ' Inside Data 918
                            If Len(ByteStr) = 33 Then
                                DebugWindow.Text = VB6.LoadResString(LangID + constInsideData) & " ( " & ByteStr & ")"
                                UpdateDataSet.UpdateInside918DataSet(ByteStr)
                                ConvertDataSet.ConvertInsideDataSet()
                                ConvertDataSet.UpdateBarometricData()                       'Add current barometer to datasets
                                UpdateInsideComponent.UpdateInsideData()                    'Place Converted Data in Form
                                UpdateInsideComponent.UpdateBaroCaptions()                  'Adjust snapshot of time/3hour data
                                UpdateInsideComponent.UpdateBaroTimeArrays()                'Adjust snapshot of time/3hour data
                                UpdateInsideComponent.UpdateForcast()                       'Update Forecast
                            End If
                        Case 6  ' Inside Data 968
                            If Len(ByteStr) = 36 Then
                                DebugWindow.Text = VB6.LoadResString(LangID + constInsideData) & " 968 ( " & ByteStr & ")"
                                UpdateDataSet.UpdateInside968DataSet(ByteStr)
                                ConvertDataSet.ConvertInsideDataSet()
                                ConvertDataSet.UpdateBarometricData()                       'Add current barometer to datasets
                                UpdateInsideComponent.UpdateInsideData()                    'Place Converted Data in Form
                                UpdateInsideComponent.UpdateBaroCaptions()                  'Adjust snapshot of time/3hour data
                                UpdateInsideComponent.UpdateBaroTimeArrays()                'Adjust snapshot of time/3hour data
                                UpdateInsideComponent.UpdateForcast()                       'Update Forecast
                            End If
                    End Select
                    ' This runs for every non-empty frame, including ones of unknown type or wrong
                    ' length. Alerts and the last-update time therefore advance even when no
                    ' reading changed.
                    EMailAlerts()                   'Determine if Alerts should be Sent
                    UpdateAlertComponent.UpdateAlertLabel()     'Check Status of Email Alert Settings
                    DefInstance.LastUpdateOn.Text = VB6.LoadResString(LangID + constLastupdateon) & Today & "  " & TimeOfDay    'Update the Time/Date of last data transfer from a WMR station
                    ' Clearing here makes the next 255 start a new frame. A 255 that follows
                    ' straight after finds ByteStr empty and is skipped.
                    ByteStr = ""
                End If
            Else    'Append all other bytes to "ByteStr"
                ' Hex gives a single digit for values below 16, so a zero is prefixed to keep
                ' three characters per byte. For example, 10 becomes "0A ".
                If Len(Hex(WMRData)) = 1 Then
                    ByteStr = ByteStr & "0" & Hex(WMRData) & " "
                Else
                    ByteStr = ByteStr & Hex(WMRData) & " "
                End If
            End If
        Next I
    End Function
	
	Public Function UpdateBaroChart(ByRef Baro As Single)
		
		Dim MaxBaro As Single
        Dim MinBaro As Single
        Dim VMax As MSChart20Lib.ValueScale
        For I = 0 To 4
            BaroarrData(I, 1) = BaroarrData(I + 1, 1)
            TimeBaroarrData(I) = TimeBaroarrData(I + 1)
        Next I
        BaroarrData(I, 1) = Baro
        ' Hour runs 0 to 23, and minutes and seconds are not padded, so 14:05:07 shows as "14:5:7
        ' PM".
        TimeBaroarrData(5) = Month(Today) & "/" & Microsoft.VisualBasic.DateAndTime.Day(Today) & "/" & Microsoft.VisualBasic.DateAndTime.Year(Today) & " " & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & " " & VB.Right(VB6.Format(TimeOfDay, "AMPM"), 2)
		
		'First, we want to find the largest and smallest Y-Values in our array, sow e can adjust te maximum and minimum of the chart accordingly, thus only using teh chart for the data the user wants.
		For I = 0 To 5
			' MaxBaro starts at 0, so this only finds the maximum while readings are above zero.
			If BaroarrData(I, 1) > MaxBaro Then MaxBaro = BaroarrData(I, 1)
		Next I
		' Seeding with a real value keeps MinBaro from staying at its default of 0.
		MinBaro = BaroarrData(5, 1) 'First set 'MinBaro' to one of the values in the array
		For I = 0 To 5
			If BaroarrData(I, 1) < MinBaro Then MinBaro = BaroarrData(I, 1)
		Next I
		
		VMax = MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
		VMax.Auto = False
		' The axis is padded one unit on each side of the data. For example, readings from 1010 to
		' 1013 give an axis of 1009 to 1014.
		VMax.Maximum = MaxBaro + 1
		VMax.Minimum = MinBaro - 1
		
		VMax = Nothing
		
		MSChart3.ChartData = VB6.CopyArray(BaroarrData)
	End Function
	
    Private Sub Refresh1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Refresh1.Click
        On Error Resume Next
        ' IsNothing only catches an unset URL. An empty string goes on to the browser, and errors
        ' from the control are ignored.
        If IsNothing(WebBrowserURL1) Then Exit Sub
        If AxWebBrowser1.LocationName = "http:///" Then
            AxWebBrowser1.Navigate(WebBrowserURL1)
        Else
            AxWebBrowser1.Refresh()
        End If
    End Sub
	
	Private Sub Refresh2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Refresh2.Click
        On Error Resume Next
        If IsNothing(WebBrowserURL2) Then Exit Sub
        If AxWebBrowser2.LocationName = "http:///" Then
            AxWebBrowser2.Navigate(WebBrowserURL2)
        Else
            AxWebBrowser2.Refresh()
        End If
    End Sub
	
    ''' <summary>
    ''' Opening this item's popup toggles it the same way a click does.
    ''' </summary>
    Public Sub SaveSessionMenu_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SaveSessionMenu.Popup
        SaveSessionMenu_Click(eventSender, eventArgs)
    End Sub

    Public Sub SaveSessionMenu_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SaveSessionMenu.Click
        If SaveSessionMenu.Checked Then
            SaveSessionMenu.Checked = False
            SaveSession = False
            ' The choice is stored with SaveSetting under the WeatherMachine key, so it holds
            ' across runs.
            SaveSetting("WeatherMachine", "Startup", "SaveSession", "off")
        Else
            SaveSessionMenu.Checked = True
            SaveSession = True
            SaveSetting("WeatherMachine", "Startup", "SaveSession", "on")
        End If
    End Sub

    Public Sub SetWebImage_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SetWebImage.Popup
        SetWebImage_Click(eventSender, eventArgs)
    End Sub

    Public Sub SetWebImage_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SetWebImage.Click
        WebDialog.DefInstance.Text1.Text = WebBrowserURL1
        WebDialog.DefInstance.Text2.Text = WebBrowserURL2
        WebDialog.DefInstance.Show()
    End Sub
	
    Public Sub ShowData_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ShowData.Popup
        ShowData_Click(eventSender, eventArgs)
    End Sub
	
    Public Sub ShowData_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ShowData.Click
        If ShowData.Checked Then
            ShowData.Checked = False
            DebugWindow.Visible = False
            SaveSetting("WeatherMachine", "Startup", "DebugWindow", "off")
        Else
            ShowData.Checked = True
            DebugWindow.Visible = True
            SaveSetting("WeatherMachine", "Startup", "DebugWindow", "on")
        End If
    End Sub
	
    Private Sub SwitchView1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SwitchView1.Click
        ' True means the frame is showing and this click brings up the browser. The flag flips on
        ' each click.
        If WebBrowserView1 = True Then
            Frame6.Visible = False
            AxWebBrowser1.Visible = True
            Refresh1.Visible = True
            ' With no URL set, the browser is shown without navigating and keeps whatever it last
            ' displayed.
            If WebBrowserURL1 = "" Then 'Check for Default Image.
            Else
                AxWebBrowser1.Navigate(WebBrowserURL1)
            End If
            WebBrowserView1 = False
            SwitchView1.Text = VB6.LoadResString(LangID + constChangetochart)
        Else
            AxWebBrowser1.Visible = False
            Frame6.Visible = True
            Refresh1.Visible = False
            WebBrowserView1 = True
            SwitchView1.Text = VB6.LoadResString(LangID + constChangetoimage)
        End If
    End Sub
	
    Private Sub SwitchView2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SwitchView2.Click
        If WebBrowserView2 = True Then
            AxWebBrowser2.Visible = True
            Frame7.Visible = False
            Refresh2.Visible = True
            If WebBrowserURL2 = "" Then 'Check for Default Image.
            Else
                AxWebBrowser2.Navigate(WebBrowserURL2)
            End If
            WebBrowserView2 = False
            SwitchView2.Text = VB6.LoadResString(LangID + constChangetochart)
        Else
            AxWebBrowser2.Visible = False
            Frame7.Visible = True
            Refresh2.Visible = False
            WebBrowserView2 = True
            SwitchView2.Text = VB6.LoadResString(LangID + constChangetoimage)
        End If
    End Sub
	
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim MaxTemp As Single
        Dim MinTemp As Single

        MaxTemp = -150
        MinTemp = 150

        If IsDBNull(LastTimeLogged(0)) Then LastTimeLogged(0) = Now
        ' DateDiff counts minute boundaries crossed, so "> 1" fires once two have passed. If the
        ' last write was at 10:00:59, the next one is at 10:02:00 or later.
        If DateDiff(Microsoft.VisualBasic.DateInterval.Minute, LastTimeLogged(0), Now) > 1 Then 'Have it so we update data file every minute
            LastTimeLogged(0) = Now
            WriteDataToFile()
            ' These settings are read on every tick, so a change takes effect without a restart.
            If GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "No" Then
                GetDataFromFTPSite() 'Get Weather Data if it comes from an FTP Site. If so then user need not enter it in directly
            End If
            If GetSetting("WeatherMachine", "FTPSession", "SaveData", "") = "Yes" Then
                SendDataToFTPSite()
            End If
        Else
            If IsDBNull(LastTimeLogged(0)) Then
                LastTimeLogged(0) = Now
            Else
            End If
        End If

        ' The temperature chart only advances when both temperatures are set and data is not taken
        ' from FTP. Or evaluates all three tests, including the registry read, on every tick.
        If IsNothing(InsideTempVal) Or IsNothing(OutsideTempVal) Or GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "No" Then
        Else
            UpdateTempChart.IncrementChartData()
            DefInstance.SendTempDataToChart()
        End If

        MoonPhase.MoonPhaseSubroutine()

    End Sub
	
	Public Function CreateNewDataFile()
		Dim TmpString As String
		Dim FileLogger As Object
		Dim FileSystem As Object
		Dim TmpMonth As String
		
		' TmpMonth holds the month number as text, and Int turns it back into 1 to 12.
		TmpMonth = Month(Today)
		Select Case Int(TmpMonth)
			Case 1
				FileName = "Jan" & Year(Today) & ".txt"
			Case 2
				FileName = "Feb" & Year(Today) & ".txt"
			Case 3
				FileName = "Mar" & Year(Today) & ".txt"
			Case 4
				FileName = "Apr" & Year(Today) & ".txt"
			Case 5
				FileName = "May" & Year(Today) & ".txt"
			Case 6
				FileName = "Jun" & Year(Today) & ".txt"
			Case 7
				FileName = "Jly" & Year(Today) & ".txt"
			Case 8
				FileName = "Aug" & Year(Today) & ".txt"
			Case 9
				FileName = "Sep" & Year(Today) & ".txt"
			Case 10
				FileName = "Oct" & Year(Today) & ".txt"
			Case 11
				FileName = "Nov" & Year(Today) & ".txt"
			Case 12
				FileName = "Dec" & Year(Today) & ".txt"
		End Select
		
		' The file name is relative, so it resolves against the current directory. The header is
		' written only when the file is new, and each new month or year gives a new name and so a
		' fresh file.
		If Dir(FileName, FileAttribute.Normal) = "" Then
			' Create the Output file.
			FileSystem = CreateObject("Scripting.FileSystemObject")
            FileLogger = FileSystem.CreateTextFile(FileName, True)
			
			' Write first line, including variables
			TmpString = "Date" & vbTab & vbTab & "Time" & vbTab & vbTab & "OutTmp" & vbTab & "OutDew" & vbTab & "OutHum" & vbTab & "Baro" & vbTab & "BarSea" & vbTab & "InTmp" & vbTab & "InDew" & vbTab & "InHum" & vbTab & "Forcst" & vbTab & "WndGst" & vbTab & "WndBer" & vbTab & "WndAve" & vbTab & "WndChl" & vbTab & "RainRT" & vbTab & "RainRD" & vbTab & "RainCur" & vbTab & "RainYes" & vbTab & "RainTot" & vbTab & "Tmp1" & vbTab & "Hum1" & vbTab & "Dew1" & vbTab & "Tmp2" & vbTab & "Hum2" & vbTab & "Dew2" & vbTab & "Tmp3" & vbTab & "Hum3" & vbTab & "Dew3" & vbTab
			FileLogger.WriteLine(TmpString)
			FileLogger.Close()
		End If
	End Function
End Class
