' Form-level routines of the main console that log readings, feed the temperature chart, set
' localized captions and raise single-condition email alerts, all reading and writing shared
' values on InitializeVars. WriteDataToFile appends one tab-separated row per call to the file
' named by FileName and zeroes the five-minute gust once it has been written. SendTempDataToChart
' turns 200 rows of time and temperature data into chart rows and hands them to MSChart2.
' SingleORAlert picks a converted reading by event name and passes it to Compare with a threshold
' and operator. On a match it calls SingleOREMail, which opens a MAPI session, sends the message
' and signs off.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class MainConsole
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs CreateNewDataFile before GetFile, which needs FileName to name an existing file, then
    ''' writes exactly one line built from current InitializeVars values; no return value is
    ''' assigned, so callers get Nothing.
    ''' </summary>
    Function WriteDataToFile()
        ' This function writes all of the weather data to the proper file
        CreateNewDataFile()
        ' This is the file writing area
        Dim fs,  f
        Dim astr As Scripting.TextStream
        fs = CreateObject("Scripting.FileSystemObject")
		f = fs.GetFile(FileName)
		' ForAppending keeps earlier rows and adds this one at the end instead of overwriting the
		' file.
		astr = f.OpenAsTextStream(Scripting.IOMode.ForAppending)

        'Build the first string
        Dim FirstStr As String = CStr(Microsoft.VisualBasic.Today()) & vbTab & CStr(TimeOfDay) & vbTab
        Dim ForthStr As String
        Dim ThirdStr As String
        Dim FifthStr As String
        Dim SecondStr As String

        ' Only the minute is zero-padded: hour 9 with minute 5 gives "9:05", minute 30 gives
        ' "9:30"; the reset date follows as day/month/year.
        If (InitializeVars.RainResetMinuteVal < 10) Then
            SecondStr = InitializeVars.RainResetHourVal & ":0" & InitializeVars.RainResetMinuteVal & vbTab & InitializeVars.RainResetDayVal & "/" & InitializeVars.RainResetMonthVal & "/" & InitializeVars.RainResetYearVal & vbTab & InitializeVars.RainCurrentVal & vbTab & InitializeVars.RainYesterdayVal & vbTab & InitializeVars.RainTotalVal & vbTab
        Else
            SecondStr = InitializeVars.RainResetHourVal & ":" & InitializeVars.RainResetMinuteVal & vbTab & InitializeVars.RainResetDayVal & "/" & InitializeVars.RainResetMonthVal & "/" & InitializeVars.RainResetYearVal & vbTab & InitializeVars.RainCurrentVal & vbTab & InitializeVars.RainYesterdayVal & vbTab & InitializeVars.RainTotalVal & vbTab
        End If
        ' The row's column order is set at the WriteLine below: date, time, outside, inside, wind,
        ' rain, then secondary sensors, not the order these strings are named in; reordering that
        ' concatenation shifts the columns of every later row.
        ThirdStr = CStr(InitializeVars.OutsideTempVal) & vbTab & InitializeVars.OutsideDewVal & vbTab & CStr(InitializeVars.OutsideHumidVal) & vbTab & InitializeVars.BaroCurrentVal & vbTab & (InitializeVars.BaroSeaVal) & vbTab
        ForthStr = CStr(InitializeVars.InsideTempVal) & vbTab & InitializeVars.InsideDewVal & vbTab & CStr(InitializeVars.InsideHumVal) & vbTab & InitializeVars.ForcastStr & vbTab
        FifthStr = CStr(InitializeVars.WindMax5MinGust) & vbTab & (InitializeVars.WindBearingVal) & vbTab & CStr(InitializeVars.WindAveVal) & vbTab & InitializeVars.OutsideWindChillVal & vbTab
        ' Zeroed right after being copied into FifthStr, so the next row starts from zero rather
        ' than repeating this gust.
        InitializeVars.WindMax5MinGust = 0

        Dim Secondary_Sensor_String As String
        ' Each of sensors 1 to 3 gives temperature, humidity, dew in that order, unlike the main
        ' outside block, which puts dew before humidity.
        Secondary_Sensor_String = CStr(InitializeVars.OutsideTemp1Val) & vbTab & InitializeVars.OutsideHumid1Val & vbTab & InitializeVars.OutsideDew1Val & vbTab & CStr(InitializeVars.OutsideTemp2Val) & vbTab & (InitializeVars.OutsideHumid2Val) & vbTab & (InitializeVars.OutsideDew2Val) & vbTab & CStr(InitializeVars.OutsideTemp3Val) & vbTab & InitializeVars.OutsideHumid3Val & vbTab & InitializeVars.OutsideDew3Val & vbTab

        ' Every part ends with a tab, so each written line also ends with a trailing tab.
        astr.WriteLine(FirstStr & ThirdStr & ForthStr & FifthStr & SecondStr & Secondary_Sensor_String)

        astr.Close()
    End Function
    ''' <summary>
    ''' Fills rows 0 to 199 of TempChartArr: column 1 a time label, columns 2 and 3 two temperature
    ''' series from TemparrDataConvert. It then gives the whole table to MSChart2 at once.
    ''' </summary>
    Sub SendTempDataToChart()
        I = 0

        Do Until I >= 200
            'If there is no information in the timedate value
            'then leave the time label of the index blank
            If IsDBNull(InitializeVars.TimearrData(I, 1)) Then
                ' A null time gets a single-space label; the row's temperature values are still
                ' copied below.
                InitializeVars.TempChartArr(I, 1) = " "
            Else
                ' Twelve-hour Long Time strings lose their seconds: "3:45:12 PM" has length 10,
                ' Mid from 1 for 4 characters gives "3:45", the right 3 give " PM", so the label
                ' is "3:45 PM". Strings not ending in M keep their seconds.
                If (VB.Right(VB6.Format(InitializeVars.TimearrData(I, 1), "Long Time"), 1)) = "M" Then
                    InitializeVars.TempChartArr(I, 1) = VB.Mid((VB6.Format(InitializeVars.TimearrData(I, 1), "Long Time")), 1, Len(VB6.Format(InitializeVars.TimearrData(I, 1), "Long Time")) - 6) & VB.Right(VB6.Format(InitializeVars.TimearrData(I, 1), "Long Time"), 3)
                Else
                    InitializeVars.TempChartArr(I, 1) = VB6.Format(InitializeVars.TimearrData(I, 1), "Long Time")
                End If
            End If

            ' Columns 2 and 3 are filled whether or not the time was null.
            InitializeVars.TempChartArr(I, 2) = InitializeVars.TemparrDataConvert(I, 1)
            InitializeVars.TempChartArr(I, 3) = InitializeVars.TemparrDataConvert(I, 2)
            I += 1
        Loop
        DefInstance.MSChart2.ChartData = VB6.CopyArray(InitializeVars.TempChartArr)
    End Sub

    ''' <summary>
    ''' Each resource id is a base constant plus LangID, so every language's strings sit in a block
    ''' at that offset; calling this again after LangID changes relabels the form. Several controls
    ''' share one constant, such as the temperature caption used by the inside, outside and sensor
    ''' frames.
    ''' </summary>
    Sub LoadResourceStrings()
        'Load the text values from the resource string file according to language id
        OutsideFrame.Text = VB6.LoadResString(constOutsideData + InitializeVars.LangID)
        Frame2.Text = VB6.LoadResString(constInsideData + InitializeVars.LangID)
        Label4.Text = VB6.LoadResString(constTemperature + InitializeVars.LangID)
        Label6.Text = VB6.LoadResString(constDewPoint + InitializeVars.LangID)
        Label5.Text = VB6.LoadResString(constHumidity + InitializeVars.LangID)
        LabelOutsideHighLow.Text = VB6.LoadResString(consthigh + InitializeVars.LangID)

        Label14.Text = VB6.LoadResString(constTemperature + InitializeVars.LangID)
        Label16.Text = VB6.LoadResString(constDewPoint + InitializeVars.LangID)
        Label15.Text = VB6.LoadResString(constHumidity + InitializeVars.LangID)
        LabelInsideHighLow.Text = VB6.LoadResString(consthigh + InitializeVars.LangID)
        ' Both view switches get the same text whatever view is currently shown.
        SwitchView1.Text = VB6.LoadResString(constChangetoimage + InitializeVars.LangID)
        SwitchView2.Text = VB6.LoadResString(constChangetoimage + InitializeVars.LangID)
        Refresh1.Text = VB6.LoadResString(constRefresh + InitializeVars.LangID)

        Frame6.Text = VB6.LoadResString(constTemperaturessince + InitializeVars.LangID)
        Label18.Text = VB6.LoadResString(constinside + InitializeVars.LangID)
        Label19.Text = VB6.LoadResString(constoutside + InitializeVars.LangID)

        Frame8.Text = VB6.LoadResString(constBarometricpressuretrend + InitializeVars.LangID)
        Label8.Text = VB6.LoadResString(constCurrent + InitializeVars.LangID)
        Label9.Text = VB6.LoadResString(constSealevel + InitializeVars.LangID)
        Frame7.Text = VB6.LoadResString(constWindSpeedssince + InitializeVars.LangID)
        Label20.Text = VB6.LoadResString(constWindBearing + InitializeVars.LangID)
        Label23.Text = VB6.LoadResString(constGust + InitializeVars.LangID)

        Refresh2.Text = VB6.LoadResString(constRefresh + InitializeVars.LangID)
        RainFrame.Text = VB6.LoadResString(constRainSince + InitializeVars.LangID)
        Label10.Text = VB6.LoadResString(constCurrent + InitializeVars.LangID)
        Label12.Text = VB6.LoadResString(constYesterday + InitializeVars.LangID)
        TotalSince.Text = VB6.LoadResString(constTotalAmount + InitializeVars.LangID)
        Frame4.Text = VB6.LoadResString(constForcast + InitializeVars.LangID)

        Frame3.Text = VB6.LoadResString(constWindData + InitializeVars.LangID)
        Label1.Text = VB6.LoadResString(constWindBearing + InitializeVars.LangID)
        GustLabel.Text = VB6.LoadResString(constWindSpeedmph + InitializeVars.LangID)
        Label7.Text = VB6.LoadResString(constWindChill + InitializeVars.LangID)
        Label3.Text = VB6.LoadResString(constAveSpeed + InitializeVars.LangID)
        Label11.Text = VB6.LoadResString(constMaxGust + InitializeVars.LangID)
        LastUpdateOn.Text = VB6.LoadResString(constLastupdateon + InitializeVars.LangID)

        'Menu items

        MenuOptions.Text = VB6.LoadResString(constOptions + InitializeVars.LangID)
        MenuComPort.Text = VB6.LoadResString(constChangeCOMport + InitializeVars.LangID)
        MenuReset.Text = VB6.LoadResString(constResetData + InitializeVars.LangID)
        SetWebImage.Text = VB6.LoadResString(constSetupwebimage + InitializeVars.LangID)
        MenuFarenheit.Text = VB6.LoadResString(constSettemperatureandspeed + InitializeVars.LangID)
        SaveSessionMenu.Text = VB6.LoadResString(constSavesessiondata + InitializeVars.LangID)
        ShowData.Text = VB6.LoadResString(constShowbytedata + InitializeVars.LangID)
        MenuExit.Text = VB6.LoadResString(constExit + InitializeVars.LangID)
        MenuHelp.Text = VB6.LoadResString(constHelp + InitializeVars.LangID)
        MenuAbout.Text = VB6.LoadResString(constAbout + InitializeVars.LangID)

        ' The three sensor frames repeat the same four labels; only the frame caption constant
        ' differs.
        Sens1Frame.Text = VB6.LoadResString(constSensor1 + InitializeVars.LangID)
        Label25.Text = VB6.LoadResString(constTemperature + InitializeVars.LangID)
        Label27.Text = VB6.LoadResString(constDewPoint + InitializeVars.LangID)
        Label26.Text = VB6.LoadResString(constHumidity + InitializeVars.LangID)
        Sens1HighLowLabel.Text = VB6.LoadResString(consthigh + InitializeVars.LangID)

        Sens2Frame.Text = VB6.LoadResString(constSensor2 + InitializeVars.LangID)
        Label21.Text = VB6.LoadResString(constTemperature + InitializeVars.LangID)
        Label13.Text = VB6.LoadResString(constDewPoint + InitializeVars.LangID)
        Label17.Text = VB6.LoadResString(constHumidity + InitializeVars.LangID)
        Sens2HighLowLabel.Text = VB6.LoadResString(consthigh + InitializeVars.LangID)

        Sens3Frame.Text = VB6.LoadResString(constSensor3 + InitializeVars.LangID)
        Label31.Text = VB6.LoadResString(constTemperature + InitializeVars.LangID)
        Label33.Text = VB6.LoadResString(constDewPoint + InitializeVars.LangID)
        Label32.Text = VB6.LoadResString(constHumidity + InitializeVars.LangID)
        Sens3HighLowLabel.Text = VB6.LoadResString(consthigh + InitializeVars.LangID)
    End Sub

    ''' <summary>
    ''' Returns True when Compare accepts the reading against TmpVal2 with TmpOp, after the alert
    ''' mail is attempted; otherwise False, including for an event name no case matches.
    ''' </summary>
    Function SingleORAlert(ByRef Recipient As String, ByRef EventStr As String, ByRef TmpVal2 As String, ByRef TmpOp As String) As Boolean
        'pass the recipient to the function, and then a string that tells me what I am looping for
        'then build an object variable that will end up as the variable that I want to compare to
        'Then do a simple compare test in an if statement, and send an email if the test bears out.
        'This is hard coded versus the old way of building a custom string array and then parsing
        'the array for arguements.
        Dim FormatValue As Object
        ' Names must match exactly, spaces included: "Sensor1Temperature" has no space while the
        ' other sensor names do. "Wind Bearing" and "Wind Direction" read the same value, and
        ' "Wind Speed" reads the gust value.
        Select Case EventStr
            Case "Inside Temperature"
                FormatValue = InitializeVars.InsideTempValConvert
            Case "Inside Dew"
                FormatValue = InitializeVars.InsideDewValConvert
            Case "Inside Humidity"
                FormatValue = InitializeVars.InsideHumValConvert
            Case "Outside Temperature"
                FormatValue = InitializeVars.OutsideTempValConvert
            Case "Outside Dew"
                FormatValue = InitializeVars.OutsideDewValConvert
            Case "Outside Humidity"
                FormatValue = InitializeVars.OutsideHumidValConvert
            Case "Sensor1Temperature"
                FormatValue = InitializeVars.OutsideTemp1ValConvert
            Case "Sensor1 Dew"
                FormatValue = InitializeVars.OutsideDew1ValConvert
            Case "Sensor1 Humidity"
                FormatValue = InitializeVars.OutsideHumid1ValConvert
            Case "Sensor2 Temperature"
                FormatValue = InitializeVars.OutsideTemp2ValConvert
            Case "Sensor2 Dew"
                FormatValue = InitializeVars.OutsideDew2ValConvert
            Case "Sensor2 Humidity"
                FormatValue = InitializeVars.OutsideHumid2ValConvert
            Case "Sensor3 Temperature"
                FormatValue = InitializeVars.OutsideTemp3ValConvert
            Case "Sensor3 Dew"
                FormatValue = InitializeVars.OutsideDew3ValConvert
            Case "Sensor3 Humidity"
                FormatValue = InitializeVars.OutsideHumid3ValConvert
            Case "Barometric Pressure"
                FormatValue = InitializeVars.BaroCurrentValConvert
            Case "Sea level Pressure"
                FormatValue = InitializeVars.BaroSeaValConvert
            Case "Wind Bearing"
                FormatValue = InitializeVars.WindBearingValConvert
            Case "Wind Direction"
                FormatValue = InitializeVars.WindBearingValConvert
            Case "Wind Speed"
                FormatValue = InitializeVars.WindGustValConvert
            Case "Wind Chill"
                FormatValue = InitializeVars.OutsideWindChillValConvert
            Case "Average Wind Speed"
                FormatValue = InitializeVars.WindAveValConvert
            Case "Current Rain Rate"
                FormatValue = InitializeVars.RainCurrentValConvert
            Case "Total Rain"
                FormatValue = InitializeVars.RainTotalValConvert
        End Select

        ' An unmatched name leaves FormatValue as Nothing; this empty branch sends nothing and
        ' leaves the Boolean result at its default of False.
        If IsNothing(FormatValue) Then
        ElseIf Compare(CStr(FormatValue), (TmpVal2), TmpOp) Then
            ' The reading is turned into text with CStr, so Compare receives both sides as
            ' strings.
            SingleORAlert = SingleOREMail(Recipient, EventStr, CStr(FormatValue), TmpVal2, TmpOp)
            ' True is set after the mail call, so the condition is reported as met whatever
            ' SingleOREMail returned.
            SingleORAlert = True
            DebugWindow.Text = "Compare is true" & EventStr & "of" & CStr(FormatValue) & "is" & TmpOp & TmpVal2
        Else
            SingleORAlert = False
        End If
    End Function

    ''' <summary>
    ''' Sends one alert message through the MAPI session and message controls; it assigns no return
    ''' value, so it returns Nothing on success and on error.
    ''' </summary>
    Function SingleOREMail(ByRef Recipient As String, ByRef EventStr As String, ByRef CurrentVal As String, ByRef MeasureVal As String, ByRef Operand As String)
        'I am passing the current variables for the logic so its just sending the
        'Email as soon as it has exited the internal logic function
        On Error GoTo ErrorMsg
        ' SignOn must come first so SessionID holds the new session before it is copied to the
        ' message, and Compose starts a fresh message before the address and text are set.
        mpssession.SignOn()
        mpmMessage.SessionID = mpssession.SessionID
        mpmMessage.Compose()
        mpmMessage.RecipAddress = Recipient
        ' With AddressResolveUI False, ResolveName resolves the recipient without showing a
        ' dialog.
        mpmMessage.AddressResolveUI = False
        mpmMessage.ResolveName()
        mpmMessage.MsgSubject = VB6.LoadResString(constWeatherMachineEMailAlert + InitializeVars.LangID)
        ' The body holds a localized lead-in, date and time, a line feed, the event name, the
        ' localized "of" text, then current value, operator and threshold, such as "30 > 25".
        mpmMessage.MsgNoteText = VB6.LoadResString(constTheFollowingCondition + InitializeVars.LangID) & Today() & " " & TimeOfDay() & ": " & vbLf & EventStr & VB6.LoadResString(constof + InitializeVars.LangID) & CurrentVal & " " & Operand & " " & MeasureVal
        ' Send(False) sends without showing the message to the user.
        mpmMessage.Send(False)
        ' Each alert opens and closes its own session.
        mpssession.SignOff()
        Exit Function
ErrorMsg:
        DebugWindow.Text = VB6.LoadResString(constUnableSendMail + InitializeVars.LangID)
        ' Signs off only when a session ID was set, so an error after SignOn does not leave that
        ' session open, while a failure before a session exists skips SignOff.
        If mpssession.SessionID <> 0 Then mpssession.SignOff()
    End Function

End Class
