' Refreshes the main console's inside readings, barometric captions and forecast image from values
' in InitializeVars, and keeps a 25-slot hourly pressure history for the chart.
' UpdateBaroTimeArrays shifts that history and then calls UpdateBaroChart, which sets a fixed
' Y-axis range before loading a copy of the data.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateInsideComponent
    Public Function UpdateInsideData() As Object

        'Update the inside data on the screen
        With MainConsole.DefInstance
            .InsideTemp.Text = InitializeVars.InsideTempValConvert & InitializeVars.TempStandardConstStr
            .InsideHumidity.Text = InitializeVars.InsideHumValConvert & "%"
            .InsideDew.Text = InitializeVars.InsideDewValConvert & InitializeVars.TempStandardConstStr
        End With
        'Calls Module UpdateInsideMinMaxCaptions
        UpdateInsideMinMaxCaptions()
        'Calls Module InsideHumidex
        Humidex.UpdateInsideHumidex()

    End Function
    Public Sub UpdateBaroCaptions()


        'Update the Barometric data on the screen
        With MainConsole.DefInstance
            .BaroPressure.Text = InitializeVars.BaroCurrentValConvert & InitializeVars.PressureStandardConstStr
            .SeaLevelPressure.Text = InitializeVars.BaroSeaValConvert & InitializeVars.PressureStandardConstStr
        End With

    End Sub
    ''' <summary>
    ''' The maximum is shown only while the label already reads the localized high string. Any other
    ''' label text, including the low string, is reset to the low string and the minimum is shown,
    ''' so switching modes means setting the label text.
    ''' </summary>
    Public Function UpdateInsideMinMaxCaptions() As Object

        'set up the high/low or High & Low
        If MainConsole.DefInstance.LabelInsideHighLow.Text = VB6.LoadResString(InitializeVars.LangID + consthigh) Then
            MainConsole.DefInstance.InsideHighLow.Text = InitializeVars.InsideMaxTempValConvert & InitializeVars.TempStandardConstStr
        Else
            MainConsole.DefInstance.LabelInsideHighLow.Text = VB6.LoadResString(InitializeVars.LangID + constLow)
            MainConsole.DefInstance.InsideHighLow.Text = InitializeVars.InsideMinTempValConvert & InitializeVars.TempStandardConstStr

        End If

    End Function

    Public Function UpdateBaroTimeArrays() As Object
        Dim LoopCounter As Object

        'Recall the current data 1 hour ago
        If DateDiff(DateInterval.Hour, CDate(InitializeVars.TimeBaroarrData(24)), Now) >= 1 Or IsDBNull(InitializeVars.BaroarrDataConvert(24, 1)) Then
            ' Shifts column 1 of both value arrays and the timestamps down one slot, e.g. slot 1
            ' moves to 0 and slot 24 to 23, which drops the oldest reading and frees slot 24.
            For LoopCounter = 0 To 23
                InitializeVars.BaroarrData(LoopCounter, 1) = InitializeVars.BaroarrData(LoopCounter + 1, 1)
                InitializeVars.BaroarrDataConvert(LoopCounter, 1) = InitializeVars.BaroarrDataConvert(LoopCounter + 1, 1)
                TimeBaroarrData(LoopCounter) = TimeBaroarrData(LoopCounter + 1)
            Next

            'save it to the arrays
            InitializeVars.BaroarrData(24, 1) = InitializeVars.BaroCurrentVal
            InitializeVars.BaroarrDataConvert(24, 1) = InitializeVars.BaroCurrentValConvert
            ' Rebuilds the current time from its parts, which drops fractions of a second.
            InitializeVars.TimeBaroarrData(24) = New Date(Year(Today), Month(Today), Microsoft.VisualBasic.DateAndTime.Day(Today), Hour(TimeOfDay), Minute(TimeOfDay), Second(TimeOfDay))

            UpdateBaroChart()
        End If
    End Function

    Public Function UpdateBaroChart() As Object

        'Introduce the Barometric Chart
        Dim arrCounter As Integer
        Dim BaroMax As Single
        Dim BaroMin As Single
        Dim vtaxis As MSChart20Lib.ValueScale
        ' The maximum starts at 0, and only non-null slots can raise it.
        For arrCounter = 0 To 24
            If Not IsDBNull(InitializeVars.BaroarrDataConvert(arrCounter, 1)) Then
                If InitializeVars.BaroarrDataConvert(arrCounter, 1) > BaroMax Then BaroMax = InitializeVars.BaroarrDataConvert(arrCounter, 1)
            End If

        Next
        ' Seeds the minimum from the newest slot rather than 0 so that a real reading can lower
        ' it; when that slot is empty the seed stays 0.
        If IsDBNull(InitializeVars.BaroarrDataConvert(24, 1)) Then
            BaroMin = 0
        Else
            BaroMin = InitializeVars.BaroarrDataConvert(24, 1)
        End If
        For arrCounter = 0 To 24
            If Not IsDBNull(InitializeVars.BaroarrDataConvert(arrCounter, 1)) Then
                If InitializeVars.BaroarrDataConvert(arrCounter, 1) < BaroMin Then BaroMin = InitializeVars.BaroarrDataConvert(arrCounter, 1)
            End If

        Next
        ' Pads the axis by one unit on each side, e.g. readings of 1012.4 to 1015.6 give a range
        ' of 1011 to 1017; Math.Round rounds halves to even.
        BaroMax = Math.Round(BaroMax, 0) + 1
        BaroMin = Math.Round(BaroMin, 0) - 1

        vtaxis = MainConsole.DefInstance.MSChart3.Plot.Axis _
    (MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale

        With vtaxis
            ' Automatic scaling must be off for the fixed range above to take effect.
            .Auto = False
            .Maximum = BaroMax
            .Minimum = BaroMin

        End With
        MainConsole.DefInstance.MSChart3.ChartData = VB6.CopyArray(InitializeVars.BaroarrDataConvert)


    End Function
    Public Sub UpdateForcast()
        ' This update the image of the screen when live data is received, depending on the forcast

        Select Case InitializeVars.ForcastStr
            ' Any forecast string other than these four leaves the current image unchanged.
            Case "Clear"
                MainConsole.DefInstance.Image6.Image = MainConsole.DefInstance.Image11.Image
            Case "PCloud"
                MainConsole.DefInstance.Image6.Image = MainConsole.DefInstance.Image13.Image
            Case "Cloudy"
                MainConsole.DefInstance.Image6.Image = MainConsole.DefInstance.Image12.Image
            Case "Rain"
                MainConsole.DefInstance.Image6.Image = MainConsole.DefInstance.Image14.Image
        End Select


    End Sub
End Module
