' Estimates where the current moment falls in the lunar cycle and shows it on the main console.
' MoonPhasePercent turns the time since a fixed reference moment into a position from 0 to 100
' across one synodic month. MoonPhaseSubroutine folds that position into a 0–100 figure that rises
' to the midpoint and falls after it, and picks a phase name; it writes both to MainConsole
' labels. One of the two counter functions bands the same figure into
' InitializeVars.MoonStartCounter.
Option Strict Off
Option Explicit On
Module MoonPhase

    ''' <summary>
    ''' Counts whole seconds from the reference moment to now in UTC and divides by the month length
    ''' in milliseconds to get elapsed months, keeping the fractional part as a percentage: 1.25
    ''' months gives 125, which the loop brings to 25. Abs folds a moment before the reference onto
    ''' the positive side. A result of exactly 100 is kept, because the loop only runs above 100.
    ''' </summary>
    Public Function MoonPhasePercent() As Double
        Dim nowMilliseconds As Double
        Dim millisecondsPerDay As Long
        Dim phasepercent As Double
        Dim synodicMonth As Object = 29.53058867
        millisecondsPerDay = 86400000
        ' DateDiff counts whole seconds, so the millisecond value below is always a multiple of
        ' 1000.
        nowMilliseconds = DateDiff(Microsoft.VisualBasic.DateInterval.Second, #11/18/1998 10:42:26 PM#, Date.UtcNow)
        nowMilliseconds = nowMilliseconds * 1000.0#

        phasepercent = Math.Abs(nowMilliseconds / (synodicMonth * millisecondsPerDay))
        phasepercent = phasepercent * 100
        While phasepercent > 100
            phasepercent = phasepercent - 100
        End While

        Return phasepercent
    End Function
    ''' <summary>
    ''' The position is rounded to two decimals, so each value lands in one of the name bands below,
    ''' which step by hundredths with no gaps; anything above 97.49 falls to the final New Moon
    ''' branch.
    ''' </summary>
    Function MoonPhaseSubroutine()
        Dim MoonPercentInt As Double
        Dim MoonPercent As Double = Math.Round(MoonPhasePercent(), 2)
        Dim LabelMoonPhase As String

        ' The figure doubles the position in the first half and mirrors it in the second: 30 and
        ' 70 both give 60, the first sent to the waxing counter and the second to the waning one,
        ' and 50 gives 100.
        If MoonPercent <= 50 Then
            MoonPercentInt = MoonPercent * 2
            CalculateMoonCounterWaxing(MoonPercentInt)
        Else
            MoonPercentInt = (100 - MoonPercent) * 2
            CalculateMoonCounterWaning(MoonPercentInt)
        End If


        If (MoonPercent >= 0 And MoonPercent <= 2.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "New Moon"
            LabelMoonPhase = "New Moon"


        ElseIf (MoonPercent >= 2.5 And MoonPercent <= 22.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "Waxing Crescent"
            LabelMoonPhase = "Waxing crescent"


        ElseIf (MoonPercent >= 22.5 And MoonPercent <= 27.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "1st Quarter"
            LabelMoonPhase = "1st Quarter moon"


        ElseIf (MoonPercent >= 27.5 And MoonPercent <= 47.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "Waxing Gibbous"
            LabelMoonPhase = "Waxing Gibbous"

        ElseIf (MoonPercent >= 47.5 And MoonPercent <= 52.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "Full Moon"
            LabelMoonPhase = "Full Moon"


        ElseIf (MoonPercent >= 52.5 And MoonPercent <= 73.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "Waning Gibbous"
            LabelMoonPhase = "Waning Gibbous"


        ElseIf (MoonPercent >= 73.5 And MoonPercent <= 77.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "3rd Quarter"
            LabelMoonPhase = "3rd Quarter moon"


        ElseIf (MoonPercent >= 77.5 And MoonPercent <= 97.49) Then
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "Waning Crescent"
            LabelMoonPhase = "Waning crescent"

        Else
            MainConsole.DefInstance.MoonPhaseLabel.Text() = "New Moon"
            LabelMoonPhase = "New Moon"
        End If
        ' Shows the doubled figure, not the position, so a position of 25 reads as "50%".
        MainConsole.DefInstance.MoonPercentLabel.Text() = CStr(Math.Round(MoonPercentInt, 1)) & "%"

    End Function

    ''' <summary>
    ''' Maps the rising figure to counters 101 through 115 in bands about seven wide, so 60 falls in
    ''' 57 to 63.9 and stores 110; a value outside 0 to 100 matches no case and leaves the counter
    ''' unchanged.
    ''' </summary>
    Function CalculateMoonCounterWaxing(ByVal PercentFull As Double)

        ' Rounded to one decimal, so a value between two bands, such as 2.94, falls in one.
        Select Case Math.Round(PercentFull, 1)

            Case 0 To 2.9
                InitializeVars.MoonStartCounter = 101

            Case 3 To 7.9
                InitializeVars.MoonStartCounter = 102

            Case 8 To 14.9
                InitializeVars.MoonStartCounter = 103

            Case 15 To 21.9
                InitializeVars.MoonStartCounter = 104

            Case 22 To 28.9
                InitializeVars.MoonStartCounter = 105

            Case 29 To 35.9
                InitializeVars.MoonStartCounter = 106

            Case 36 To 42.9
                InitializeVars.MoonStartCounter = 107

            Case 43 To 49.9
                InitializeVars.MoonStartCounter = 108

            Case 50 To 56.9
                InitializeVars.MoonStartCounter = 109

            Case 57 To 63.9
                InitializeVars.MoonStartCounter = 110

            Case 64 To 70.9
                InitializeVars.MoonStartCounter = 111

            Case 71 To 77.9
                InitializeVars.MoonStartCounter = 112

            Case 78 To 84.9
                InitializeVars.MoonStartCounter = 113

            Case 85 To 91.9
                InitializeVars.MoonStartCounter = 114

            Case 92 To 100
                InitializeVars.MoonStartCounter = 115

        End Select
    End Function

    ''' <summary>
    ''' Mirrors the waxing table in reverse, from 129 down to 115, so 60 stores 120; both tables
    ''' give 115 for 92 to 100, which here means just past full.
    ''' </summary>
    Function CalculateMoonCounterWaning(ByVal PercentFull As Double)

        ' Rounded to one decimal, so a value between two bands, such as 2.94, falls in one.
        Select Case Math.Round(PercentFull, 1)

            Case 0 To 2.9
                InitializeVars.MoonStartCounter = 129

            Case 3 To 7.9
                InitializeVars.MoonStartCounter = 128

            Case 8 To 14.9
                InitializeVars.MoonStartCounter = 127

            Case 15 To 21.9
                InitializeVars.MoonStartCounter = 126

            Case 22 To 28.9
                InitializeVars.MoonStartCounter = 125

            Case 29 To 35.9
                InitializeVars.MoonStartCounter = 124

            Case 36 To 42.9
                InitializeVars.MoonStartCounter = 123

            Case 43 To 49.9
                InitializeVars.MoonStartCounter = 122

            Case 50 To 56.9
                InitializeVars.MoonStartCounter = 121

            Case 57 To 63.9
                InitializeVars.MoonStartCounter = 120

            Case 64 To 70.9
                InitializeVars.MoonStartCounter = 119

            Case 71 To 77.9
                InitializeVars.MoonStartCounter = 118

            Case 78 To 84.9
                InitializeVars.MoonStartCounter = 117

            Case 85 To 91.9
                InitializeVars.MoonStartCounter = 116

            Case 92 To 100
                InitializeVars.MoonStartCounter = 115

        End Select
    End Function
End Module
