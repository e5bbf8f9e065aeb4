' Restores a weather-station session from a tab-delimited text file. It reads the file line by
' line, recognizes section headers such as [Wind] or [Temp], and reads a fixed number of lines
' after each header into the shared module-level arrays and current-value variables. After each
' section is parsed, the code calls that section's conversion routine and then its update routine,
' so converted values exist before the main console's labels and charts are refreshed.
' BuildTempChar splits multi-value lines by moving a shared character position through
' tab-terminated fields. Any runtime error while parsing closes the file and reports the problem
' in a message box.
Imports Microsoft.VisualBasic.Compatibility.VB6

Module LoadSessionFile
    ''' <summary>
    ''' Sections may come in any order and a header may repeat, because each loop pass reads one
    ''' line and dispatches on it. A line that does not match a header exactly, including case and
    ''' spacing, is skipped. Each section then reads its lines by position, not by name: Wind 4,
    ''' Temp 13, Baro 5, Rain 8, Moon 1, Alert 2. The function never assigns a result, so it returns
    ''' Nothing whether or not loading worked; failure shows only as the message box.
    ''' </summary>
    Public Function LoadLastSession(ByRef FileString As String)
        Dim i As Object
        Dim H As Object
        Dim TmpInd As Short
        Dim TmpStp As Short
        Dim P_UPPER As Short
        Dim TmpStr As String
        Dim TmpStr2 As String
        Dim TmpStr3 As String
        Dim tmpScaleY As MSChart20Lib.ValueScale
        Dim tmpGustScale As MSChart20Lib.ValueScale

        ' A missing file is not treated as an error: the function returns before opening anything,
        ' so all existing session values stay as they are.
        If Dir(FileString, vbNormal) = "" Then Exit Function
        ' File number 1 is used for every read below and is closed on both the normal and the
        ' error path.
        FileOpen(1, FileString, OpenMode.Input)



        Do Until EOF(1)
            ' This handler is re-armed on each pass. From here on, any failure jumps to isOpen:
            ' text that CSng or CDate cannot convert, an array index out of range, or LineInput
            ' reaching the end of the file partway through a section.
            On Error GoTo isOpen 'if the file was unable to be read then close it
            TmpStr2 = LineInput(1) 'from line
            TmpStr3 = TmpStr2
            Select Case TmpStr3
                Case "[Wind]"

                    ' Lines fill the array from the top down. The first field goes to index 199,
                    ' the next to 198, and so on, so a 200-field line fills 199 down to 0. A 201st
                    ' field would need index -1 and raises an error.
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    ' An empty line leaves this column of WindarrData untouched, so values held
                    ' before the load survive.
                    If TmpStr2 = "" Then GoTo SkipWind1
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        ' BuildTempChar leaves TmpStp on the field's terminating tab, and the
                        ' increment below steps past it. For example, in "3.1<tab>4.2<tab>" the
                        ' first field is at positions 1–3 with its tab at 4, and the next field
                        ' starts at 5. After the second field TmpStp is 9, which is greater than
                        ' P_UPPER (8), so the loop ends.
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindarrData(TmpInd, 1) = CSng(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop
SkipWind1:
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipWind2
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindarrData(TmpInd, 2) = CSng(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop

SkipWind2:
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipWind3
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        ' Wind timestamps go into column 2 of TimearrData; the [Temp] section
                        ' fills column 1 the same way.
                        TimearrData(TmpInd, 2) = CDate(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop

SkipWind3:
                    ' HighestGust is scanned from the converted array, so ConvertWindSpeedArray
                    ' must run first.
                    Call ConvertWindSpeedArray()

                    'Update current wind guest
                    For H = 0 To 199
                        ' Null slots are skipped. HighestGust is only raised here, never reset, so
                        ' it keeps any larger value it held before the load.
                        If Not IsDBNull(WindarrDataConvert(H, 1)) Then
                            If WindarrDataConvert(H, 1) > HighestGust Then
                                HighestGust = WindarrDataConvert(H, 1)
                            End If
                        End If
                    Next H

                    ' The primary Y axis is pinned to 0–360 with four major divisions, giving
                    ' steps of 90.
                    tmpScaleY = MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
                    With tmpScaleY
                        .Auto = False
                        .Maximum = 360
                        .Minimum = 0
                        .MajorDivision = 4
                    End With

                    tmpGustScale = MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale
                    With tmpGustScale
                        .Auto = False
                        ' Adds 10% headroom above the highest gust and rounds to a whole number
                        ' with Math.Round's default round-half-to-even. For example, a HighestGust
                        ' of 35 gives 38.5, which rounds to 38.
                        .Maximum = Math.Round(HighestGust + (HighestGust * 0.1), 0)
                        .Minimum = 0
                        .MajorDivision = 4
                    End With

                    Call SendWindDataToChart()

                    'Autoscalling for graph
                    If IsDBNull(TimearrData(0, 2)) Then
                        ' Slot 0 gets the 200th field of the time line, so it is set only when
                        ' that line held 200 timestamps. Otherwise H walks upward to the lowest
                        ' filled slot, which holds the last timestamp written. Reaching 200 clamps
                        ' H back to 199 and stops, so TimearrData is never indexed past 199.
                        H = 0 'counting var
AutoScaleLoop1:
                        Do While IsDBNull(TimearrData(H, 2)) Or H > 199
                            H = H + 1
                            If H = 200 Then
                                H = 199
                                Exit Do
                            End If
                        Loop

                        ' If all 200 timestamps are null, H ends at 199 still null and the frame
                        ' title is left unchanged.
                        If IsDBNull(TimearrData(H, 2)) Then GoTo SkipWind4
                        MainConsole.DefInstance.Frame7.Text = LoadResString(LangID + constWindSpeedssince) & TimearrData(H, 2) 'Changes title to the time of last data set
                    Else
                        MainConsole.DefInstance.Frame7.Text = LoadResString(LangID + constWindSpeedssince) & TimearrData(0, 2) 'Changes title to the time of last data set
                    End If


SkipWind4:
                    TmpStp = 1

                    ' This line holds six tab-terminated fields in fixed order: gust, bearing,
                    ' average, max gust, max-gust time and wind chill. With twelve fields the loop
                    ' runs twice and the second six overwrite the first.
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipWind5
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        'Current Gust val
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindGustVal = CSng(TmpStr)
                        TmpStr = ""
                        TmpStp = TmpStp + 1
                        'Current Wind bearing
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindBearingVal = CSng(TmpStr)
                        TmpStr = ""
                        TmpStp = TmpStp + 1
                        'Current Wind ave val
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindAveVal = CSng(TmpStr)
                        TmpStr = ""
                        TmpStp = TmpStp + 1
                        'Wind Max Guest
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        WindMaxGust = CSng(TmpStr)
                        TmpStr = ""
                        TmpStp = TmpStp + 1
                        'Wind max guest time date
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        ' The max-gust time is kept as raw text, not passed through CDate, so the
                        ' label below shows it exactly as stored.
                        WindMaxGustTimeDate = TmpStr
                        TmpStr = ""
                        TmpStp = TmpStp + 1
                        'outside wind chill val
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        OutsideWindChillVal = CSng(TmpStr)
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop

SkipWind5:
                    ' Conversion runs first, and the MaxGust label below reads WindMaxGustConvert
                    ' only after it.
                    Call ConvertWindDataSet()
                    Call UpdateWindData()
                    MainConsole.DefInstance.MaxGust.Text = WindMaxGustConvert & SpeedStandardConstStr
                    MainConsole.DefInstance.WindMaxGustTimeDateLabel.Text = WindMaxGustTimeDate
                Case "[Temp]"
                    '*******************************************************************************************
                    'Updates from temperature array
SkipTempArray1:
                    ' Same top-down layout as [Wind]: the first field of each of these three lines
                    ' goes to index 199, and an empty line leaves that column as it was.
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipTempArray2
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        TemparrData(TmpInd, 1) = CSng(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop
SkipTempArray2:
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipTempArray3
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        TemparrData(TmpInd, 2) = CSng(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop
SkipTempArray3:
                    TmpInd = 199
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo SkipTempArray4
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        ' Temperature timestamps use column 1 of TimearrData, leaving the wind
                        ' timestamps in column 2 intact.
                        TimearrData(TmpInd, 1) = CDate(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop

SkipTempArray4:
                    ' Both calls come after all three array lines are read and before the
                    ' single-value lines below.
                    Call ConvertTempArray()
                    Call InitializeData()

                    'get current inside temp
                    '-------------------------------------------------------
SkipTemp1:
                    ' Each of the next ten lines is read whole, not through BuildTempChar, and
                    ' converted with CSng; an empty line stores 0. The five inside values are
                    ' converted and shown before the five outside values are read.
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        InsideTempVal = 0
                        GoTo SkipTemp2
                    End If
                    InsideTempVal = CSng(TmpStr2)
SkipTemp2:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        InsideMaxTempVal = 0
                        GoTo SkipTemp3
                    End If
                    InsideMaxTempVal = CSng(TmpStr2)
SkipTemp3:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        InsideMinTempVal = 0
                        GoTo SkipTemp4
                    End If
                    InsideMinTempVal = CSng(TmpStr2)
SkipTemp4:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        InsideDewVal = 0
                        GoTo SkipTemp5
                    End If
                    InsideDewVal = CSng(TmpStr2)
SkipTemp5:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        InsideHumVal = 0
                        GoTo SkipTemp6
                    End If
                    InsideHumVal = CSng(TmpStr2)
SkipTemp6:
                    Call ConvertInsideDataSet()
                    Call UpdateInsideData()

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        OutsideTempVal = 0
                        GoTo SkipTemp7
                    End If
                    OutsideTempVal = CSng(TmpStr2)
SkipTemp7:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        OutsideMaxTempVal = 0
                        GoTo SkipTemp8
                    End If
                    OutsideMaxTempVal = CSng(TmpStr2)
SkipTemp8:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        OutsideMinTempVal = 0
                        GoTo SkipTemp9
                    End If
                    OutsideMinTempVal = CSng(TmpStr2)
SkipTemp9:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        OutsideDewVal = 0
                        GoTo SkipTemp10
                    End If
                    OutsideDewVal = CSng(TmpStr2)
SkipTemp10:
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        OutsideHumidVal = 0
                        GoTo SkipTemp11
                    End If
                    OutsideHumidVal = CSng(TmpStr2)
SkipTemp11:

                    Call ConvertOutsideDataSet()
                    Call UpdateOutsideData()

                Case "[Baro]"
                    '-------------------------------------------------------
                    'update form from barometric array
                    TmpInd = 24
                    ' Barometric lines fill indexes 24 down to 0, so at most 25 fields fit and the
                    ' first field lands at 24.
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo BToolSkip2
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        BaroarrData(TmpInd, 1) = CSng(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop
BToolSkip2:
                    TmpInd = 24
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then GoTo BToolSkip3
                    P_UPPER = Len(TmpStr2)
                    Do While TmpStp <= P_UPPER
                        TmpStr = BuildTempChar(TmpStr2, TmpStp)
                        ' TimeBaroarrData is one-dimensional and pairs index for index with column
                        ' 1 of BaroarrData.
                        TimeBaroarrData(TmpInd) = CDate(TmpStr)
                        TmpInd = TmpInd - 1
                        TmpStp = TmpStp + 1
                        TmpStr = ""
                    Loop

BToolSkip3:
                    ' Conversion and chart refresh run before the two single-value barometric
                    ' lines are read.
                    Call ConvertBaroArray()
                    Call UpdateBaroChart()

BToolSkip5:
                    '-------------------------------------------------------
                    'Retrieve baro variables from sessfrst.dat
                    TmpInd = 24
                    TmpStp = 1

                    ' Read whole and converted with CSng; an empty line stores 0, as does the next
                    ' line.
                    TmpStr2 = LineInput(1) 'from line(int)
                    If TmpStr2 = "" Then
                        BaroCurrentVal = 0
                    Else
                        BaroCurrentVal = CSng(TmpStr2)
                    End If

                    TmpInd = 24
                    TmpStp = 1

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        BaroSeaVal = 0
                    Else
                        BaroSeaVal = CSng(TmpStr2)
                    End If

                    ' Both updates run only after BaroCurrentVal and BaroSeaVal are set.
                    Call UpdateBarometricData()
                    Call UpdateBaroCaptions()

                    'Forecast block
                    '------------------------------
                    TmpInd = 5 'Count 5 then add tab (\t)
                    TmpStp = 1

                    ' The forecast line is kept as one whole string. Only a non-empty line calls
                    ' UpdateForcast; an empty one just sets ForcastStr to "0".
                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        ForcastStr = "0"
                        GoTo ForcastSkip1
                    Else
                        ForcastStr = TmpStr2
                        Call UpdateForcast()
                    End If

ForcastSkip1:

                Case "[Rain]"
                    '-------------------------------------------------------
                    'Retrieve rain variables from sessfrst.dat
                    TmpStr2 = LineInput(1) 'from line(int)
                    ' Eight single-value lines follow in fixed order: current, yesterday, total,
                    ' then reset minute, hour, day, month and year. Any empty line becomes 0.
                    If TmpStr2 = "" Then
                        RainCurrentVal = 0
                    Else
                        RainCurrentVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainYesterdayVal = 0
                    Else
                        RainYesterdayVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainTotalVal = 0
                    Else
                        RainTotalVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainResetMinuteVal = 0
                    Else
                        RainResetMinuteVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainResetHourVal = 0
                    Else
                        RainResetHourVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainResetDayVal = 0
                    Else
                        RainResetDayVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainResetMonthVal = 0
                    Else
                        RainResetMonthVal = CSng(TmpStr2)
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        RainResetYearVal = 0
                    Else
                        RainResetYearVal = CSng(TmpStr2)
                    End If

                    ' Conversion runs once all eight values are read, followed by the display
                    ' update.
                    Call ConvertRainDataSet()
                    Call UpdateRainData()

                    '-------------------------------------------------
                Case "[Moon]"
                    '------------------------------------------------
                    'Fix to convert old save file
                    TmpStr2 = LineInput(1) 'from line
                    ' An empty line falls back to the current time, so BaseMoonDate always holds a
                    ' date before MoonPhaseSubroutine runs.
                    If TmpStr2 = "" Then
                        BaseMoonDate = Now
                        GoTo MoonSkip1
                    End If
                    BaseMoonDate = CDate(TmpStr2)
MoonSkip1:

                    Call MoonPhase.MoonPhaseSubroutine()
                    ' The caption shows BaseMoonDate, including the Now fallback when the line was
                    ' empty.
                    MainConsole.DefInstance.LastUpdateOn.Text = LoadResString(LangID + constLastupdateon) & BaseMoonDate
                Case "[Alert]"
                    '-------------------------------------------
                    'now update the alert status labels
                    TmpStr2 = LineInput(1) 'from line
                    ' Both alert lines are copied to their labels verbatim; an empty line clears
                    ' the label.
                    If TmpStr2 = "" Then
                        MainConsole.DefInstance.AlertStatus.Text = ""
                    Else
                        MainConsole.DefInstance.AlertStatus.Text = TmpStr2
                    End If

                    TmpStr2 = LineInput(1) 'from line
                    If TmpStr2 = "" Then
                        MainConsole.DefInstance.AlertLastSent.Text = ""
                    Else
                        MainConsole.DefInstance.AlertLastSent.Text = TmpStr2
                    End If
            End Select
        Loop

        ' Normal exit once every line has been consumed; Exit Function keeps control from falling
        ' into the error handler.
        FileClose(1)
        Exit Function

' Reached from any runtime error inside the loop. The file is closed first so number 1 is free for
' later opens. Sections parsed before the error keep their values, so a failed load can leave the
' session partly restored.
isOpen:
        FileClose(1)
        MsgBox("Unable to open the save.txt file: Please close this application delete this file manually.", MsgBoxStyle.Information)
        Exit Function

    End Function


    ''' <summary>
    ''' StringPosition is ByRef and advanced in place, which is how the caller resumes at the next
    ''' field. The result starts as Nothing and grows one character per pass, so a field that starts
    ''' with its tab returns Nothing.
    ''' </summary>
    Private Function BuildTempChar(ByRef TmpStr As String, ByRef StringPosition As Short) As String
        ' Stops only at a tab, so every field on a line must end with one, including the
        ' last. For "12.5<tab>7<tab>" starting at 1, this returns "12.5" and leaves StringPosition
        ' on the tab at 5.
        Do While Mid(TmpStr, StringPosition, 1) <> vbTab
            BuildTempChar = BuildTempChar & Mid(TmpStr, StringPosition, 1)
            StringPosition = StringPosition + 1
        Loop
    End Function

End Module
