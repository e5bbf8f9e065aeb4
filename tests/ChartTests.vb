''' <summary>
''' What the console hands its three charts.
''' </summary>
Public Class ChartTests
    Inherits ConsoleTest

    <Fact>
    Public Sub WindChartAdvancesWithEachWindFrame()
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame(Wind) & Frame("00 00 90 00 08 27 00 08 00"))
        Dim Rows As Object(,) = CType(Console.MSChart1.ChartData, Object(,))
        ' Each wind frame moves the rows up by one, so the first frame's 11.9 at 245 ends in row
        ' 198 and the second's 17.9 at 90 in row 199, speeds in column 2 and directions in column
        ' 3.
        Assert.Equal({11.9!, 245.0!, 17.9!, 90.0!}, {Rows(198, 2), Rows(198, 3), Rows(199, 2), Rows(199, 3)}.Select(Function(Value) CSng(Value)))
        ' Row 197 is still empty because only two frames have arrived.
        Assert.True(IsDBNull(Rows(197, 2)))
        With Console.MSChart1.Plot
            ' The ranges are fixed: 0 to 360 on Y for the directions and 0 to 20 on Y2 for the
            ' speeds.
            Assert.Equal({0.0, 360.0, 0.0, 20.0}, {.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Minimum, .Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Maximum, .Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Minimum, .Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Maximum})
        End With
        Assert.StartsWith("Wind Speeds since ", Console.Frame7.Text)
    End Sub

    <Fact>
    Public Sub PressureChartTakesTheBarometerOnceAnHour()
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame(Inside918) & Frame("05 00 35 02 40 09 DD C0 00 80 00"))
        Dim Rows As Object(,) = CType(Console.MSChart3.ChartData, Object(,))
        Assert.Equal(1013.0, CDbl(Rows(24, 1)))
        Assert.True(IsDBNull(Rows(23, 1)))
        ' Dating the newest barometer entry an hour back makes the next reading start a new hour,
        ' so the rows shift: 1013 moves to row 23, labelled -1hr, and 1016 fills row 24.
        InitializeVars.TimeBaroarrData(24) = Now.AddHours(-1)
        Console.ProcessByteString(Frame("05 00 35 02 40 09 DD C0 00 80 00"))
        Rows = CType(Console.MSChart3.ChartData, Object(,))
        Assert.Equal({"-1hr", "0hr"}, {Rows(23, 0), Rows(24, 0)})
        Assert.Equal({1013.0, 1016.0}, {CDbl(Rows(23, 1)), CDbl(Rows(24, 1))})
        With Console.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
            ' 1012 to 1017 is one below the lowest reading, 1013, and one above the highest, 1016.
            Assert.Equal({1012.0, 1017.0}, {.Minimum, .Maximum})
        End With
    End Sub

    <Fact>
    Public Sub TemperatureChartAdvancesOnTheTimer()
        Dim Console As MainConsole = StartConsole()
        Tick(Console.Timer1)
        ' A tick before any temperature frame leaves the newest row empty.
        Assert.True(IsDBNull(CType(Console.MSChart2.ChartData, Object(,))(199, 2)))
        Console.ProcessByteString(Frame("03 00 62 80 65 14 00") & Frame(Inside918))
        Tick(Console.Timer1)
        Dim Rows As Object(,) = CType(Console.MSChart2.ChartData, Object(,))
        Assert.Equal({74.3, 20.8}, {CDbl(Rows(199, 2)), CDbl(Rows(199, 3))})
        Assert.Equal("Temperatures since " & CStr(InitializeVars.TimearrData(199, 1)), Console.Frame6.Text)
        With Console.MSChart2.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
            Assert.Equal({20.0, 76.0}, {.Minimum, .Maximum})
        End With
    End Sub

    <Fact>
    Public Sub UnitsDialogScalesTheTemperatureAxisToBothColumns()
        Dim Console As MainConsole = StartConsole()
        ' Plot.Axis keeps one Axis per id, so this is the ValueScale the dialog later changes, and
        ' the asserts read its current values.
        Dim Scale As MSChart20Lib.ValueScale = Console.MSChart2.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
        Console.MenuFarenheit.PerformClick()
        MeasureStandard.DefInstance.OKButton.PerformClick()
        ' With no data yet, confirming the dialog leaves the axis automatic.
        Assert.True(Scale.Auto)
        Console.ProcessByteString(Frame(Outside) & Frame("05 00 50 01 40 09 DA C0 00 80 00"))
        Tick(Console.Timer1)
        Console.MenuFarenheit.PerformClick()
        MeasureStandard.DefInstance.OKButton.PerformClick()
        ' Once both temperature columns hold values, the dialog fixes the range at 58 to 72 to
        ' cover them.
        Assert.Equal({58.0, 72.0}, {Scale.Minimum, Scale.Maximum})
    End Sub

End Class
