' Handles the console form's events: toggling high/low readouts for the inside, outside and three
' extra sensor displays, cycling which sensor frame is shown, opening dialogs from the menus,
' animating the moon picture, replaying a recorded byte file and receiving serial data. The
' playback timer and the serial OnComm handler both pass raw byte strings to ProcessByteString, so
' recorded and live data take the same path. The Load handler sets the state everything else
' relies on. It fills the arrays, reads registry settings and resource strings, and seeds the
' barometer chart. Depending on the GetDataFromWMR setting, it then either fetches data by FTP or
' opens the serial port. On close, the session is saved when SaveSession is set and the port is
' closed.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports MSChart20Lib
Partial Class MainConsole
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Creates the default form on first use and again after the previous one is disposed.
	''' m_InitializingDefInstance is True only while the constructor runs, so other code can tell
	''' construction apart from normal use. The setter stores any value as given, and later gets
	''' return it until it is disposed.
	''' </summary>
	Public Shared Property DefInstance() As MainConsole
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New MainConsole
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As MainConsole)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private Sub ChangeInsideLowHigh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChangeInsideLowHigh.Click
        Dim TempIsNull As Boolean
        ' Or evaluates all three tests. If the current, maximum or minimum value is Nothing, the
        ' label is left unchanged, so the toggle does nothing until readings exist.
        TempIsNull = (IsNothing(InsideTempVal)) Or (IsNothing(InsideMaxTempVal)) Or (IsNothing(InsideMinTempVal))
        If TempIsNull Then
            Exit Sub
        End If
        ' The label text itself holds the mode. It is compared with the high string for the
        ' current LangID, so text from another language, or an empty caption, counts as not high.
        TempIsNull = LabelInsideHighLow.Text = VB6.LoadResString(LangID + consthigh)
        If TempIsNull Then
            LabelInsideHighLow.Text = VB6.LoadResString(LangID + constLow)
            UpdateInsideMinMaxCaptions()
            Exit Sub
        End If
        ' Any text other than the high string, including the low string, switches the label to
        ' high, and the captions are then refreshed to match the new mode.
        LabelInsideHighLow.Text = VB6.LoadResString(LangID + consthigh)
        UpdateInsideMinMaxCaptions()
	End Sub
	Private Sub ChangeOutsideLowHigh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChangeOutsideLowHigh.Click
        Dim TempIsNull As Boolean
        ' Same toggle as the inside handler, using the outside values, label and caption routine.
        TempIsNull = (IsNothing(OutsideTempVal)) Or (IsNothing(OutsideMaxTempVal)) Or (IsNothing(OutsideMinTempVal))
        If TempIsNull Then
            Exit Sub
        End If
        TempIsNull = LabelOutsideHighLow.Text = VB6.LoadResString(LangID + consthigh)
        If TempIsNull Then
            LabelOutsideHighLow.Text = VB6.LoadResString(LangID + constLow)
            UpdateOutsideMinMaxCaptions()
            Exit Sub
        End If
        LabelOutsideHighLow.Text = VB6.LoadResString(LangID + consthigh)
        UpdateOutsideMinMaxCaptions()
	End Sub
	Private Sub Sens1HighLowButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sens1HighLowButton.Click
        Dim TempIsNull As Boolean
        ' Sensor 1 form of the same toggle; the sensor 2 and 3 handlers below differ only in the
        ' values, label and caption routine they use.
        TempIsNull = (IsNothing(OutsideTemp1Val)) Or (IsNothing(OutsideMaxTemp1Val)) Or (IsNothing(OutsideMinTemp1Val))
        If TempIsNull Then
            Exit Sub
        End If
        TempIsNull = Sens1HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        If TempIsNull Then
            Sens1HighLowLabel.Text = VB6.LoadResString(LangID + constLow)
            UpdateOutsideSensor1MinMaxCaptions()
            Exit Sub
        End If
        Sens1HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        UpdateOutsideSensor1MinMaxCaptions()
	End Sub
	Private Sub Sens2HighLowButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sens2HighLowButton.Click
        Dim TempIsNull As Boolean
        TempIsNull = (IsNothing(OutsideTemp2Val)) Or (IsNothing(OutsideMaxTemp2Val)) Or (IsNothing(OutsideMinTemp2Val))
        If TempIsNull Then
            Exit Sub
        End If
        TempIsNull = Sens2HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        If TempIsNull Then
            Sens2HighLowLabel.Text = VB6.LoadResString(LangID + constLow)
            UpdateOutsideSensor2MinMaxCaptions()
            Exit Sub
        End If
        Sens2HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        UpdateOutsideSensor2MinMaxCaptions()
	End Sub
	Private Sub Sens3HighLowButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sens3HighLowButton.Click
        Dim TempIsNull As Boolean
        TempIsNull = (IsNothing(OutsideTemp3Val)) Or (IsNothing(OutsideMaxTemp3Val)) Or (IsNothing(OutsideMinTemp3Val))
        If TempIsNull Then
            Exit Sub
        End If
        TempIsNull = Sens3HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        If TempIsNull Then
            Sens3HighLowLabel.Text = VB6.LoadResString(LangID + constLow)
            UpdateOutsideSensor3MinMaxCaptions()
            Exit Sub
        End If
        Sens3HighLowLabel.Text = VB6.LoadResString(LangID + consthigh)
        UpdateOutsideSensor3MinMaxCaptions()
	End Sub
	Private Sub ChangeSensorView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChangeSensorView.Click
		' ViewSensorFrame cycles 1→2→3→4→1. Each click hides the frame being shown and shows the
		' next one, in the order outside, sensor 1, sensor 2, sensor 3, then outside again. A
		' value outside 1 to 4 matches no case, so clicks would then change nothing.
		Select Case ViewSensorFrame
			Case 1
				OutsideFrame.Visible = False
				Sens1Frame.Visible = True
				ViewSensorFrame = 2
			Case 2
				Sens1Frame.Visible = False
				Sens2Frame.Visible = True
				ViewSensorFrame = 3
			Case 3
				Sens2Frame.Visible = False
				Sens3Frame.Visible = True
				ViewSensorFrame = 4
			Case 4
				Sens3Frame.Visible = False
				OutsideFrame.Visible = True
				ViewSensorFrame = 1
		End Select
    End Sub
    Public Sub EMailAlertMenu_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EMailAlertMenu.Popup
		' Opening the menu acts like clicking it, so the dialog appears on either event. The Popup
		' handlers of the other menus below follow the same pattern.
		EMailAlertMenu_Click(eventSender, eventArgs)
    End Sub
    Public Sub EMailAlertMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EMailAlertMenu.Click
		' Shows the shared default instance, so repeated clicks reuse one dialog instead of
		' creating new ones.
		EmailAlertDialog.DefInstance.Show()
	End Sub
	Private Sub MoonTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoonTimer.Tick
		' MoonCounter steps through resource bitmap IDs 101 to 129 and wraps back to the start.
		' For example, 129 plus 1 gives 130, which becomes 101.
		MoonCounter = MoonCounter + 1
		If MoonCounter > 129 Then
			MoonCounter = 101
        End If
        ' Frames change every 100 ms until the counter equals MoonStartCounter. There the picture
        ' holds for 3500 ms before the cycle continues, so the animation runs through all 29
        ' images and pauses on the start frame.
        If MoonStartCounter = MoonCounter Then
            DefInstance.MoonPicture.Image = VB6.LoadResPicture(MoonCounter, VB6.LoadResConstants.ResBitmap)
            MoonTimer.Interval = 3500
        Else
            MoonTimer.Interval = 100
            DefInstance.MoonPicture.Image = VB6.LoadResPicture(MoonCounter, VB6.LoadResConstants.ResBitmap)
        End If
	End Sub
    Public Sub PlayBackTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PlayBackTimer.Tick
        ' File number 3 must already be open when this timer is enabled. Once that file reaches
        ' its end, the handler closes it and disables the timer itself.
        If Not EOF(3) Then
            ' Reads one character per step. An empty read is replaced by Chr(0) because Asc raises
            ' an error on an empty string.
            TestByte = InputString(3, 1)
            PlayBackPosition = Loc(3)
            If TestByte = "" Then
                TestByte = Chr(0)
            End If
            ' A 255 read on its own is consumed and nothing is processed on that tick. Any other
            ' byte starts a record that is read until a 255 or end of file, and a closing 255 is
            ' kept as the last character of FullByte.
            If CByte(Asc(TestByte)) <> 255 Then
                FullByte = TestByte
                Do Until (CByte(Asc(TestByte)) = 255) Or (EOF(3))
                    TestByte = InputString(3, 1)
                    PlayBackPosition = Loc(3)
                    If TestByte = "" Then
                        TestByte = Chr(0)
                        FullByte = FullByte & TestByte
                    Else
                        FullByte = FullByte & TestByte
                    End If
                Loop
                ' One record is handled per tick. For example, the bytes A, B, 255 reach
                ' ProcessByteString as a single three-character string, just as serial input does.
                Call DefInstance.ProcessByteString(FullByte)
            End If
        Else
            FileClose(3)
            PlayBackTimer.Enabled = False
        End If
    End Sub
    Public Sub MenuAbout_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuAbout.Popup
      MenuAbout_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuAbout.Click
     AboutDialog.DefInstance.Show
End Sub

    '====================================================================================

  Public Sub MenuComPort_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuComPort.Popup
      MenuComPort_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuComPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuComPort.Click

      ComDialog.DefInstance.Show


End Sub

    '====================================================================================

  Public Sub MenuExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuExit.Popup
      MenuExit_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuExit.Click
     ' Any error raised while the form closes, including errors from its Closed handler, is
     ' ignored here.
     On Error Resume Next
     Me.Close
End Sub

    '====================================================================================

  Public Sub MenuFarenheit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFarenheit.Popup
      MenuFarenheit_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuFarenheit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFarenheit.Click
     MeasureStandard.defInstance.show
End Sub

    '====================================================================================

  Public Sub MenuFtpSession_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFtpSession.Popup
      MenuFtpSession_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuFtpSession_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFtpSession.Click
     FTPDialog.defInstance.show
End Sub

    '====================================================================================

  Public Sub MenuReset_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuReset.Popup
      MenuReset_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuReset.Click

      ResetDialog.DefInstance.Show

End Sub

    '====================================================================================

  Public Sub MenuSetLanguage_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuSetLanguage.Popup
      MenuSetLanguage_Click(eventSender, eventArgs)
End Sub

  Public Sub MenuSetLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuSetLanguage.Click
     SetLanguageDialog.DefInstance.Show
End Sub


    '====================================================================================
    Private Loaded As Boolean

    ''' <summary>
    ''' Mono raises Load again each time it recreates the window, as a change of ShowInTaskbar
    ''' does, and brings the new window up restored. The console loads once, and a window that
    ''' left the taskbar on being minimized is minimized again.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Only the first Load runs the base OnLoad, which raises the Load event, so
        ' MainConsole_Load runs its setup once.
        If Not Loaded Then
            Loaded = True
            MyBase.OnLoad(e)
        ElseIf Not ShowInTaskbar Then
            ' BeginInvoke queues the minimize to run after the current message is handled, once
            ' the recreated window has come up restored.
            BeginInvoke(New MethodInvoker(Sub() WindowState = FormWindowState.Minimized))
        End If
    End Sub

    Private Sub MainConsole_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each time the form is minimized it leaves the taskbar, and that property change leads to
        ' the OnLoad branch above.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.ShowInTaskbar = False
        End If
    End Sub

	Private Sub MainConsole_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ErrorString As String
		' Arrays, values, registry settings and resource strings are set up before any chart or
		' label code below uses them. InitializeArrays is called again before the wind chart is
		' filled.
		Call InitializeArrays()
		Call InitializeVals()
		Call LoadRegistrySettings()
		Call LoadResourceStrings()
		Call CreateNewDataFile()
		If GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "Yes" Then
			Call UpdateAlertLabel()
		End If
		' Column 0 of the 25-row barometer table holds the hour labels from -24hr to 0hr, and
		' column 1 holds the readings.
		BaroarrDataConvert(0, 0) = "-24hr"
		BaroarrDataConvert(1, 0) = "-23hr"
		BaroarrDataConvert(2, 0) = "-22hr"
		BaroarrDataConvert(3, 0) = "-21hr"
		BaroarrDataConvert(4, 0) = "-20hr"
		BaroarrDataConvert(5, 0) = "-19hr"
		BaroarrDataConvert(6, 0) = "-18hr"
		BaroarrDataConvert(7, 0) = "-17hr"
		BaroarrDataConvert(8, 0) = "-16hr"
		BaroarrDataConvert(9, 0) = "-15hr"
		BaroarrDataConvert(10, 0) = "-14hr"
		BaroarrDataConvert(11, 0) = "-13hr"
		BaroarrDataConvert(12, 0) = "-12hr"
		BaroarrDataConvert(13, 0) = "-11hr"
		BaroarrDataConvert(14, 0) = "-10hr"
		BaroarrDataConvert(15, 0) = "-9hr"
		BaroarrDataConvert(16, 0) = "-8hr"
		BaroarrDataConvert(17, 0) = "-7hr"
		BaroarrDataConvert(18, 0) = "-6hr"
		BaroarrDataConvert(19, 0) = "-5hr"
		BaroarrDataConvert(20, 0) = "-4hr"
		BaroarrDataConvert(21, 0) = "-3hr"
		BaroarrDataConvert(22, 0) = "-2hr"
		BaroarrDataConvert(23, 0) = "-1hr"
		BaroarrDataConvert(24, 0) = "0hr"
		' Readings start as DBNull, so the chart shows empty points instead of zeros until data
		' arrives. The newest slot, 24, is stamped with the current time.
		For I = 0 To 24
			BaroarrData(I, 1) = System.DBNull.Value
			BaroarrDataConvert(I, 1) = System.DBNull.Value
		Next I
		TimeBaroarrData(24) = Now
		With MSChart3
			.ChartData = VB6.CopyArray(BaroarrDataConvert)
		End With
		With MSChart3.Plot.Backdrop.Frame
			.Style = 0
		End With
		DebugWindow.Text = ""
		ErrorString = ""
		ByteStr = ""
		DefInstance.Text = VB6.LoadResString(LangID + constWMR918968WeatherMachine)
		X = 0
		PlayBackTimer.Enabled = False
		Timer1.Enabled = True
		' 65535 ms is about 65.5 seconds between Timer1 ticks.
		Timer1.Interval = 65535
		Call InitializeArrays()
		Call UpdateWindComponent.SendWindDataToChart()
        ' The X axes of all three charts get no tick marks and fixed horizontal labels aligned to
        ' the bottom.
        With MSChart1.Plot.Axis(VtChAxisId.VtChAxisIdX).Tick
            .Style = VtChAxisTickStyle.VtChAxisTickStyleNone
        End With
		With MSChart1.Plot.Axis(VtChAxisId.VtChAxisIdX).Labels.Item(1)
			.Auto = False
            .TextLayout.Orientation = VtOrientation.VtOrientationHorizontal
            .TextLayout.HorzAlignment = VtHorizontalAlignment.VtHorizontalAlignmentFill
            .TextLayout.VertAlignment = VtVerticalAlignment.VtVerticalAlignmentBottom
		End With
        With MSChart2.Plot.Axis(VtChAxisId.VtChAxisIdX).Tick
            .Style = VtChAxisTickStyle.VtChAxisTickStyleNone
        End With
		With MSChart2.Plot.Axis(VtChAxisId.VtChAxisIdX).Labels.Item(1)
			.Auto = False
            .TextLayout.Orientation = VtOrientation.VtOrientationHorizontal
            .TextLayout.HorzAlignment = VtHorizontalAlignment.VtHorizontalAlignmentFill
            .TextLayout.VertAlignment = VtVerticalAlignment.VtVerticalAlignmentBottom
		End With
        With MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdX).Tick
            .Style = VtChAxisTickStyle.VtChAxisTickStyleNone
        End With
		With MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdX).Labels.Item(1)
			.Auto = False
            .TextLayout.Orientation = VtOrientation.VtOrientationHorizontal
            .TextLayout.HorzAlignment = VtHorizontalAlignment.VtHorizontalAlignmentFill
            .TextLayout.VertAlignment = VtVerticalAlignment.VtVerticalAlignmentBottom
		End With
		Call SendTempDataToChart()
		' The three chart walls get a solid fill of RGB 255, 255, 232.
		With MSChart1.Plot
            .Wall.Brush.Style = VtBrushStyle.VtBrushStyleSolid
			.Wall.Brush.FillColor.Set(255, 255, 232)
		End With
		With MSChart2.Plot
            .Wall.Brush.Style = VtBrushStyle.VtBrushStyleSolid
			.Wall.Brush.FillColor.Set(255, 255, 232)
		End With
		With MSChart3.Plot
            .Wall.Brush.Style = VtBrushStyle.VtBrushStyleSolid
			.Wall.Brush.FillColor.Set(255, 255, 232)
		End With
		' Barometer column 1 is cleared again after the other charts are filled, and MSChart3 is
		' reloaded, so it starts with no readings.
		For I = 0 To 24
			BaroarrDataConvert(I, 1) = System.DBNull.Value
		Next I
		With MSChart3
			.ChartData = VB6.CopyArray(BaroarrDataConvert)
		End With
		With MSChart3.Plot.Backdrop.Frame
			.Style = 0
		End With
		Call UpdateWindComponent.UpdateWindSpeedLabelPicture()
		' When GetDataFromWMR is Yes, a saved session reloads save.txt, and otherwise
		' MoonPhaseSubroutine runs. With any other setting, neither runs.
		If SaveSession And GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "Yes" Then
			Call LoadLastSession("save.txt")
		End If
        If (SaveSession = False) And (GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "Yes") Then
            Call MoonPhase.MoonPhaseSubroutine()
        End If
        ' A command line of "min" in any letter case starts the console minimized and off the
        ' taskbar. It leaves the taskbar before it is shown: Mono recreates the window for that
        ' (OnLoad then minimizes the new one), and a window recreated once minimized may come up
        ' restored.
        If UCase(Command()) = "MIN" Then
            Me.ShowInTaskbar = False
            Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        End If

        ' The moon animation starts with 100 ms steps, and MoonTimer_Tick lengthens the interval
        ' on the start frame.
        MoonTimer.Enabled = True
        MoonTimer.Interval = 100
        ' Only the exact value "No" fetches data from FTP. Any other value, including an empty
        ' setting, takes the serial branch.
        If GetSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "") = "No" Then
            Call GetDataFromFTPSite()
        Else
            ' Errors are routed to the handler only from this point on, so only the serial setup
            ' and the humidex updates after it reach it.
            On Error GoTo Exception_Handler
            With MSComm1
                ' The port number comes from the registry, and Val gives 0 for an empty or
                ' non-numeric setting. The port runs at 9600 baud, no parity, 8 data bits, 1 stop
                ' bit. An RThreshold of 1 raises a receive event as soon as any character arrives,
                ' and PortOpen is set last, after the settings.
                .CommPort = Val(GetSetting("WeatherMachine", "Startup", "CommPort", ""))
                .RThreshold = 1
                .RTSEnable = True
                .Settings = ("9600,n,8,1")
                .SThreshold = 1
                .PortOpen = True
            End With
        End If
        Call UpdateInsideHumidex()
        Call UpdateOutsideHumidex()
        Exit Sub

Exception_Handler:
        ' Errors 68 and 8002 both show the port number with the unavailable text, and 8005 shows
        ' it with the already-open text. Resume Next continues after the failed statement, so
        ' startup goes on to the humidex updates.
        If Err.Number = 68 Then
            ErrorString = VB6.LoadResString(LangID + constTheCOMportnumber) & MSComm1.CommPort & VB6.LoadResString(LangID + constisunavailable)
            MsgBox(ErrorString, MsgBoxStyle.Exclamation)
            Resume Next
        End If
        If Err.Number = 8002 Then
            ErrorString = VB6.LoadResString(LangID + constTheCOMportnumber) & MSComm1.CommPort & VB6.LoadResString(LangID + constisunavailable)
            MsgBox(ErrorString, MsgBoxStyle.Exclamation)
            Resume Next
        End If
        If Err.Number = 8005 Then
            ErrorString = VB6.LoadResString(LangID + constTheCOMportnumber) & MSComm1.CommPort & VB6.LoadResString(LangID + constisalreadyopen)
            MsgBox(ErrorString, MsgBoxStyle.Exclamation)
            Resume Next
        End If
        ' Any other error shows its number and description.
        ErrorString = "Unexpected error #" & Err.Number
        ErrorString = ErrorString & " occurred: " & Err.Description
        MsgBox(ErrorString, MsgBoxStyle.Critical)
        ' Resume Next skips the failed statement after the message, as for the errors above.
        Resume Next
	End Sub
	Private Sub MainConsole_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed

        ' Errors are ignored, so the port is still closed when SaveData fails, and closing a port
        ' that was never opened shows no message.
        On Error Resume Next

        If SaveSession = True Then
            Call SaveData()
        End If
        MSComm1.PortOpen = False
	End Sub
	Private Sub MSComm1_OnComm(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MSComm1.OnComm

        Dim BSTR As String = ""
        ' StrLen and WMRData are reset on every comm event, before the event type is checked.
        StrLen = 0
        WMRData = 0

        ' Only the receive and EOF events do anything. The others are matched and then ignored.
        Select Case MSComm1.CommEvent
            Case MSCommLib.CommEventConstants.comEventBreak

            Case MSCommLib.CommEventConstants.comEventCDTO

            Case MSCommLib.CommEventConstants.comEventCTSTO

            Case MSCommLib.CommEventConstants.comEventDSRTO

            Case MSCommLib.CommEventConstants.comEventFrame

            Case MSCommLib.CommEventConstants.comEventOverrun

            Case MSCommLib.CommEventConstants.comEventRxOver

            Case MSCommLib.CommEventConstants.comEventRxParity

            Case MSCommLib.CommEventConstants.comEventTxFull

            Case MSCommLib.CommEventConstants.comEventDCB

            Case MSCommLib.OnCommConstants.comEvCD

            Case MSCommLib.OnCommConstants.comEvCTS

            Case MSCommLib.OnCommConstants.comEvDSR

            Case MSCommLib.OnCommConstants.comEvRing

            Case MSCommLib.OnCommConstants.comEvReceive

                ' Reads until the input buffer is empty and passes each read string to
                ' ProcessByteString, the same routine used by playback.
                Do Until MSComm1.InBufferCount = 0
                    BSTR = MSComm1.Input
                    Call ProcessByteString(BSTR)
                Loop

                ' InBuff gets one more read after the loop has emptied the buffer, and that read
                ' is not passed to ProcessByteString.
                InBuff = MSComm1.Input

            Case MSCommLib.OnCommConstants.comEvSend

            Case MSCommLib.OnCommConstants.comEvEOF
                MsgBox("EOF character received!")


        End Select

    End Sub
End Class
