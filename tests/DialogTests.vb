''' <summary>
''' Each dialog as its menu opens it, and the work of its OK.
''' </summary>
Public Class DialogTests
    Inherits ConsoleTest

    <Fact>
    Public Sub AboutShowsTitleVersionAndAddress()
        ' The text is read through AboutDialog.DefInstance, the instance the menu showed. Its four
        ' lines are joined by vbLf.
        StartConsole().MenuAbout.PerformClick()
        Assert.Equal("WMR-918/968 Weather Machine" & vbLf & "Version 2b" & vbLf & "For more information please see:" & vbLf & "http://www.weather-author.example", AboutDialog.DefInstance.Label1.Text)
    End Sub

    <Fact>
    Public Sub ResetRestartsHighLowFromTheCurrentReadingAndClearsTheGust()
        Dim Console As MainConsole = StartConsole()
        ' A low outside frame, then the 70.7°F outside frame, then a wind frame that sets a gust.
        ' The last outside frame is the current reading the reset starts from.
        Console.ProcessByteString(Frame("03 00 05 81 65 14 00") & Frame(Outside) & Frame(Wind))
        Console.MenuReset.PerformClick()
        ' Only the outside temperature and wind gust boxes are ticked, so only those two extremes
        ' restart on OK.
        ResetDialog.DefInstance.OutsideTempCheck.Checked = True
        ResetDialog.DefInstance.WindGustCheck.Checked = True
        ResetDialog.DefInstance.OKButton.PerformClick()
        ' Values are held in Celsius. After the reset the low equals the current 21.5, which the
        ' low toggle shows as 70.7°F. The gust drops to 0, which the label shows as dashes.
        Assert.Equal(21.5, CDbl(InitializeVars.OutsideMinTempVal))
        Console.ChangeOutsideLowHigh.PerformClick()
        Assert.Equal("70.7°F", Console.OutsideHighLow.Text)
        Assert.Equal(0, InitializeVars.WindMaxGust)
        Assert.Equal("--.- mph", Console.MaxGust.Text)
    End Sub

    <Fact>
    Public Sub UnitsAreStoredAndEveryReadingIsConverted()
        Dim Console As MainConsole = StartConsole()
        ' One frame of each kind, so every label that gets converted has a value before the units
        ' change.
        Console.ProcessByteString(Frame(Wind) & Frame(Rain) & Frame(Outside) & Frame(Inside918))
        ' MenuFarenheit opens the units dialog. The choices reach the Conversion section only when
        ' OK is clicked.
        Console.MenuFarenheit.PerformClick()
        With MeasureStandard.DefInstance
            .Celcius.Checked = True
            .kph.Checked = True
            .mm.Checked = True
            .inHg.Checked = True
            .OKButton.PerformClick()
        End With
        ' Each unit is stored under its key as the name of the radio button chosen.
        Assert.Equal({"Celcius", "kph", "mm", "inHg"}, {"Temperature", "Speed", "Length", "Pressure"}.Select(Function(Key) GetSetting("WeatherMachine", "Conversion", Key)))
        Assert.Equal("21.5°C", Console.OutsideTemp.Text)
        Assert.Equal("23.5°C", Console.InsideTemp.Text)
        Assert.Equal("19.1kph", Console.GustSpeed.Text)
        Assert.Equal("12 mm/hr", Console.RainRate.Text)
        Assert.Equal("29.9inHg", Console.BaroPressure.Text)
        ' The chart's second Y axis is rescaled along with the labels, here to a maximum of 21.
        Assert.Equal(21, Console.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Maximum)
        Console.MenuFarenheit.PerformClick()
        ' Only the pressure unit changes the second time. The other three keep their stored
        ' choices.
        MeasureStandard.DefInstance.mmHg.Checked = True
        MeasureStandard.DefInstance.OKButton.PerformClick()
        Assert.Equal("759.8mmHg", Console.BaroPressure.Text)
        ' MSChart3's data array holds the value in mmHg too, so the chart data is converted, not
        ' only the label.
        Assert.Equal(759.8, CDbl(CType(Console.MSChart3.ChartData, Object(,))(24, 1)))
    End Sub

    <Fact>
    Public Sub LanguageIsStoredAndTheCaptionsChangeAtOnce()
        Dim Console As MainConsole = StartConsole()
        ' OK stores the language under Startup and relabels the open console at once. A second
        ' change to German replaces the French captions in turn.
        Console.MenuSetLanguage.PerformClick()
        SetLanguageDialog.DefInstance.FrenchRadio.Checked = True
        SetLanguageDialog.DefInstance.OKButton.PerformClick()
        Assert.Equal("French", GetSetting("WeatherMachine", "Startup", "Language"))
        Assert.Equal({"Données intérieures", "Aide", "Afficher l'image"}, {Console.Frame2.Text, Console.MenuHelp.Text, Console.SwitchView1.Text})
        Console.MenuSetLanguage.PerformClick()
        SetLanguageDialog.DefInstance.GermanRadio.Checked = True
        SetLanguageDialog.DefInstance.OKButton.PerformClick()
        Assert.Equal({"Innendaten", "Hilfe", "Zum Bild wechseln"}, {Console.Frame2.Text, Console.MenuHelp.Text, Console.SwitchView1.Text})
    End Sub

    <Fact>
    Public Sub FtpSettingsAreStoredWithTheFieldsTheChoiceEnables()
        StartConsole().MenuFtpSession.PerformClick()
        With FTPDialog.DefInstance
            Assert.False(.GetDataFromLocationTextBox.Enabled)
            Assert.False(.SendDataToLocationTextBox.Enabled)
            .FTPLocationRadioBox.Checked = True
            ' Click raises the check box's click as a user would. That, together with the FTP
            ' location choice, is what enables both the get and send fields.
            Click(.SaveDataToCheckBox)
            Assert.True(.GetDataFromLocationTextBox.Enabled)
            Assert.True(.SendDataToPasswordTextBox.Enabled)
            .GetDataFromLocationTextBox.Text = "127.0.0.1:2121"
            .GetDataFromDIRLocationTextBox.Text = "data/"
            .GetDataFromUserTextBox.Text = "weather"
            .SendDataToLocationTextBox.Text = "127.0.0.1:2121"
            .SendDataToPasswordTextBox.Text = "secret"
            .OKButton.PerformClick()
        End With
        ' With the FTP location chosen, GetDataFromWMR is stored as No, and the ticked box stores
        ' SaveData as Yes.
        Assert.Equal({"No", "127.0.0.1:2121", "data/", "weather", "Yes", "127.0.0.1:2121"},
                     {"GetDataFromWMR", "GetDataFTPLocation", "GetDataFTPDIRLocation", "GetDataUser", "SaveData", "SaveDataFTPLocation"}.Select(Function(Key) GetSetting("WeatherMachine", "FTPSession", Key)))
        ' The typed password is not kept as that text in the setting. Reopening the dialog still
        ' gives it back, while the get password, never typed, stays empty.
        Assert.DoesNotContain("secret", GetSetting("WeatherMachine", "FTPSession", "SaveDataPassword"))
        MainConsole.DefInstance.MenuFtpSession.PerformClick()
        Assert.Equal({"", "secret"}, {FTPDialog.DefInstance.GetDataFromPasswordTextBox.Text, FTPDialog.DefInstance.SendDataToPasswordTextBox.Text})
    End Sub

    <Fact>
    Public Sub AlertRulesAreStoredAndTheAlertLabelsFollow()
        Dim Console As MainConsole = StartConsole()
        Assert.Equal("Off", Console.AlertStatus.Text)
        Console.EMailAlertMenu.PerformClick()
        With EmailAlertDialog.DefInstance
            ' The event list offers 25 entries.
            Assert.Equal(25, .Combo1.Items.Count)
            .Combo1.Text = "Outside Temperature"
            .GreaterOption1.Checked = True
            .Value1.Text = "20"
            .SendTo1.Text = "me@localhost"
            ' And1 joins rule 1 to rule 2. Every2 makes rule 2 repeat, so its Once is stored
            ' False. Rule 3 gets no comparison and is stored with "=".
            .And1.Checked = True
            .Combo2.Text = "Inside Humidity"
            .LessOption2.Checked = True
            .Value2.Text = "50"
            .Every2.Checked = True
            .Or2.Checked = True
            .Combo3.Text = "Wind Speed"
            .Value3.Text = "3"
            .SendTo3.Text = "you@localhost"
            .TurnAlertsOn.PerformClick()
            .OKButton.PerformClick()
        End With
        Assert.Equal({"Outside Temperature", ">", "20", "me@localhost", "True", "And", "On"}, {"Event", "GLE", "Value", "SendTo", "Once", "AndOr", "Status"}.Select(Function(Key) GetSetting("WeatherMachine", "EMailAlert1", Key)))
        ' Rule 2 has no address of its own, but it is stored with rule 1's because the two are
        ' joined by And.
        Assert.Equal({"Inside Humidity", "<", "50", "me@localhost", "False", "Or"}, {"Event", "GLE", "Value", "SendTo", "Once", "AndOr"}.Select(Function(Key) GetSetting("WeatherMachine", "EMailAlert2", Key)))
        Assert.Equal({"Wind Speed", "=", "3", "you@localhost", "True", "On"}, {"Event", "GLE", "Value", "SendTo", "Once", "Status"}.Select(Function(Key) GetSetting("WeatherMachine", "EMailAlert3", Key)))
        Assert.Equal("On", Console.AlertStatus.Text)
        Console.EMailAlertMenu.PerformClick()
        ' Clearing rule 1's event and pressing OK keeps it empty when reopened. A second OK then
        ' stores the rule's Status as Empty.
        EmailAlertDialog.DefInstance.Combo1.Text = ""
        EmailAlertDialog.DefInstance.OKButton.PerformClick()
        Console.EMailAlertMenu.PerformClick()
        Assert.Equal("", EmailAlertDialog.DefInstance.Combo1.Text)
        EmailAlertDialog.DefInstance.OKButton.PerformClick()
        Assert.Equal("Empty", GetSetting("WeatherMachine", "EMailAlert1", "Status"))
    End Sub

    <Fact>
    Public Sub ComPortDialogShowsTheCurrentPort()
        ' The port setting, its file and its variable all change before StartConsole, so the
        ' console opens port 3 and the dialog shows that number.
        SaveSetting("WeatherMachine", "Startup", "CommPort", "3")
        IO.File.WriteAllBytes("com3", New Byte() {})
        Environment.SetEnvironmentVariable("WEATHERMACHINE_COM3", IO.Path.Combine(Folder, "com3"))
        StartConsole().MenuComPort.PerformClick()
        Assert.Equal("3", ComDialog.DefInstance.ComText.Text)
    End Sub

End Class
