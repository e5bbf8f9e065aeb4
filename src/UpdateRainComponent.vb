' Writes the rain rate, the total and yesterday's amount to the main console, each with the
' current length unit, plus a caption saying when the total was last reset.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateRainComponent
    ' Update the Rain Screen
    Public Function UpdateRainData() As Object
        Dim resetdate As String
        Dim resettime As String


        ' An hour above 24 is replaced with 12 in the shared value itself, so later readers also
        ' see the clamped hour.
        If InitializeVars.RainResetHourValConvert > 24 Then InitializeVars.RainResetHourValConvert = 12

        resettime = CStr(InitializeVars.RainResetHourValConvert) & ":" & CStr(InitializeVars.RainResetMinuteValConvert)
        resetdate = CStr(InitializeVars.RainResetMonthValConvert) & "/" & CStr(InitializeVars.RainResetDayValConvert) & "/" & CStr(InitializeVars.RainResetYearValConvert)

        ' The caption changes only when a reset year is set. The date string is parsed with the
        ' invariant culture, so its parts are read in month, day, year order whatever the user's
        ' locale.
        If InitializeVars.RainResetYearValConvert <> 0 Then _
            MainConsole.DefInstance.RainFrame.Text = VB6.LoadResString(InitializeVars.LangID + constRainSince) & CDate(resettime) & " " & Date.Parse(resetdate, Globalization.CultureInfo.InvariantCulture)
        MainConsole.DefInstance.RainRate.Text = CStr(InitializeVars.RainCurrentValConvert) & " " & InitializeVars.LengthStandardConst & VB6.LoadResString(InitializeVars.LangID + consthr)
        MainConsole.DefInstance.RainTotal.Text = CStr(InitializeVars.RainTotalValConvert) & " " & InitializeVars.LengthStandardConst
        MainConsole.DefInstance.RainYesterday.Text = CStr(InitializeVars.RainYesterdayValConvert) & " " & InitializeVars.LengthStandardConst

    End Function

End Module
