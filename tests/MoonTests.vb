''' <summary>
''' The moon frame, from MoonPhase.
''' </summary>
Public Class MoonTests
    Inherits ConsoleTest

    <Fact>
    Public Sub MoonFrameShowsThePhaseForNowAndTheAnimationRestsOnIt()
        SaveSetting("WeatherMachine", "Startup", "SaveSession", "off")
        Dim Console As MainConsole = StartConsole()
        ' Percent through the cycle, rounded to two places. The lit share rises to 100 at 50 and
        ' falls back: 30 gives 60, and 80 gives 40.
        Dim Cycle As Double = Math.Round(MoonPhase.MoonPhasePercent(), 2)
        Dim Full As Double = If(Cycle <= 50, Cycle * 2, (100 - Cycle) * 2)
        Dim Names() As String = {"New Moon", "Waxing Crescent", "1st Quarter", "Waxing Gibbous", "Full Moon", "Waning Gibbous", "3rd Quarter", "Waning Crescent", "New Moon"}
        Assert.Equal(Math.Round(Full, 1) & "%", Console.MoonPercentLabel.Text)
        ' The name's index is the count of bounds the cycle has reached. For example, 25 passes
        ' 2.5 and 22.5, giving index 2, "1st Quarter", and 98 passes all eight, giving the last
        ' "New Moon".
        Assert.Equal(Names({2.5, 22.5, 27.5, 47.5, 52.5, 73.5, 77.5, 97.5}.Count(Function(Bound) Cycle >= Bound)), Console.MoonPhaseLabel.Text)
        ' Ticks the animation at most 30 times, stopping once its interval becomes 3500. At that
        ' point the counter must rest on its start value.
        For Frame As Integer = 1 To 30
            If Console.MoonTimer.Interval = 3500 Then Exit For
            Tick(Console.MoonTimer)
        Next
        Assert.Equal(InitializeVars.MoonStartCounter, InitializeVars.MoonCounter)
        ' Clearing the label and ticking Timer1 shows that the main timer writes the percentage
        ' again.
        Console.MoonPercentLabel.Text = ""
        Tick(Console.Timer1)
        Assert.Equal(Math.Round(Full, 1) & "%", Console.MoonPercentLabel.Text)
    End Sub

End Class
