''' <summary>
''' Live readings from the station through the serial port stand-in.
''' </summary>
Public Class SerialTests
    Inherits ConsoleTest

    <Fact>
    Public Sub EveryFrameTypeReachesItsLabelsThroughThePort()
        ' One frame of each kind the console reads, ending with the inside frame. The test waits
        ' for that last frame through the debug text.
        IO.File.WriteAllBytes("com1", Bytes(Frame(Wind) & Frame(Rain) & Frame(Outside) & Frame("02 01 82 01 55 08 00") & Frame("02 02 34 81 70 00 00") &
                             Frame("02 04 90 00 40 02 00") & Frame("04 01 75 01 00 00 00") & Frame("06 00 00 02 40 09 9D 21 50 05 06 00") & Frame(Inside918)))
        Dim Console As MainConsole = StartConsole()
        ' The port is read through the message loop, so the test pumps until the debug window
        ' names the inside frame.
        PumpUntil(Function() Console.DebugWindow.Text.StartsWith("Inside data ("))
        Assert.Equal({"245°", "SW", "11.9mph", "6mph", "Gentle breeze", "46.4°F"}, {Console.GustDirection.Text, Console.CompassDirection.Text, Console.GustSpeed.Text, Console.AverageSpeed.Text, Console.BeaufortLabel.Text, Console.WindChill.Text})
        Assert.Equal({"0.47 in/hr", "5.28 in", "2.2 in"}, {Console.RainRate.Text, Console.RainTotal.Text, Console.RainYesterday.Text})
        Assert.Equal({"70.7°F", "57.2°F", "65%", "25 - No discomfort"}, {Console.OutsideTemp.Text, Console.OutsideDew.Text, Console.OutsideHumidity.Text, Console.HumidexOutside.Text})
        Assert.Equal({"63.5°F", "55%", "7.9°F", "70%", "48.2°F", "40%"}, {Console.Sens1Temp.Text, Console.Sens1Hum.Text, Console.Sens2Temp.Text, Console.Sens2Hum.Text, Console.Sens3Temp.Text, Console.Sens3Hum.Text})
        Assert.Equal({"74.3°F", "40%", "1013mb", "1018mb"}, {Console.InsideTemp.Text, Console.InsideHumidity.Text, Console.BaroPressure.Text, Console.SeaLevelPressure.Text})
        ' The toggle switches the inside label from High to the low, 68°F.
        Console.ChangeInsideLowHigh.PerformClick()
        Assert.Equal("68°F", Console.InsideHighLow.Text)
        Assert.Equal("Inside data ( 05 00 35 02 40 09 DA C0 00 80 00 )", Console.DebugWindow.Text)
        ' Today is concatenated in the current culture's short date form, the form the label is
        ' expected to use.
        Assert.StartsWith("Last update on: " & Today, Console.LastUpdateOn.Text)
        Assert.Equal("Off", Console.AlertStatus.Text)
    End Sub

    <Fact>
    Public Sub FrameOfTheWrongLengthOrOfAnotherTypeChangesNoReading()
        Dim Console As MainConsole = StartConsole()
        ' The outside frame has one byte too many and the wind frame one too few. Both are
        ' dropped, leaving OutsideTempVal Nothing and WindGustVal 0.
        Console.ProcessByteString(Frame(Outside & " 00") & Frame("00 00 45 32 05 27 00 08"))
        Assert.Null(InitializeVars.OutsideTempVal)
        Assert.Equal(0, InitializeVars.WindGustVal)
        Assert.Equal("", Console.OutsideTemp.Text)
        ' Three frames of unknown kinds are skipped without harming what follows, so only the
        ' valid outside frame at the end shows.
        Console.ProcessByteString(Frame("0A 00 45 32 05 27 00 08 00") & Frame("02 0C 82 01 55 08 00") & Frame("04 0A 75 01 00 00 00") & Frame(Outside))
        Assert.Equal({"70.7°F", "", ""}, {Console.OutsideTemp.Text, Console.Sens1Temp.Text, Console.GustSpeed.Text})
    End Sub

    <Fact>
    Public Sub DayFirstLocaleReadsTheRainResetDayAndTimesTheBarometer()
        Dim Console As MainConsole = StartConsole()
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under fr-FR the day comes first. The rain reset date is shown day first, and the
        ' barometer time read back with CDate falls within the last minute. Finally restores the
        ' old culture for later tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            Console.ProcessByteString(Frame(Rain) & Frame(Inside918) & Frame(Inside918))
            Assert.EndsWith(" 15/12/2026", Console.RainFrame.Text)
            Assert.InRange(CDate(InitializeVars.TimeBaroarrData(24)), Now.AddMinutes(-1), Now)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub ComPortDialogReopensThePortOrSaysItIsUnavailable()
        ' Port 2 has a file holding an outside frame and a variable pointing at it. Port 7 has
        ' neither, which the second OK relies on.
        IO.File.WriteAllBytes("com2", Bytes(Frame(Outside)))
        Environment.SetEnvironmentVariable("WEATHERMACHINE_COM2", IO.Path.Combine(Folder, "com2"))
        Dim Console As MainConsole = StartConsole()
        Console.MenuComPort.PerformClick()
        ComDialog.DefInstance.ComText.Text = "2"
        ComDialog.DefInstance.OKButton.PerformClick()
        ' Pumps until the reading arrives from the reopened port.
        PumpUntil(Function() Console.OutsideTemp.Text <> "")
        Assert.Equal("70.7°F", Console.OutsideTemp.Text)
        Assert.Equal("2", GetSetting("WeatherMachine", "Startup", "CommPort"))
        Console.MenuComPort.PerformClick()
        ComDialog.DefInstance.ComText.Text = "7"
        Assert.Equal("The COM port number 7 is unavailable.", MessageOf(Sub() ComDialog.DefInstance.OKButton.PerformClick()))
    End Sub

    <Fact>
    Public Sub MissingPortAtStartGivesItsMessage()
        SaveSetting("WeatherMachine", "Startup", "CommPort", "7")
        ' MessageOf closes the box, so StartConsole can return and the message text can be
        ' compared.
        Assert.Equal("The COM port number 7 is unavailable.", MessageOf(Sub() StartConsole()))
    End Sub

    <Fact>
    Public Sub UnexpectedPortErrorAtStartIsShownOnceAndTheStartGoesOn()
        ' Port 40000 makes the start fail with error #6 and shows one box. The timer restores port
        ' 1 after a second, so the retried start succeeds.
        SaveSetting("WeatherMachine", "Startup", "CommPort", "40000")
        ' A start that tries the port number again gets a good one after a second.
        Using Mend As New Timer With {.Interval = 1000, .Enabled = True}
            AddHandler Mend.Tick, Sub() SaveSetting("WeatherMachine", "Startup", "CommPort", "1")
            Assert.Equal("Unexpected error #6 occurred: Arithmetic operation resulted in an overflow.", MessageOf(Sub() StartConsole()))
        End Using
        ' The console in DefInstance finished its start with no frame read, so the inside humidex
        ' shows its zero value.
        Assert.Equal("0 - No discomfort", MainConsole.DefInstance.HumidexInside.Text)
    End Sub

End Class
