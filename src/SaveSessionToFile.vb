''' <summary>
''' Saves the current weather readings and their history buffers to save.txt as bracketed sections
''' in a fixed order: version, wind, temperature, barometer, rain, moon and alert. Each history
''' array is walked from its highest index down to 0, skipping DBNull slots, and each series becomes
''' one tab-separated line, so values and times pair up by position. Any loader must read the lines
''' in this same order.
''' </summary>
Module SaveSessionToFile
    Public Sub SaveData()

        Dim barodata, barotime As String
        Dim daytempdata, nighttempdata, daytime, nighttime, total, comma As String

        Dim FSO, newfile
        Dim i
        FSO = CreateObject("Scripting.FileSystemObject")
        ' Passing True overwrites any existing save.txt, so each save replaces the previous one.
        newfile = FSO.CreateTextFile("save.txt", True)

        ' write data to file.. VERSION
        newfile.WriteLine("[Version]")
        newfile.WriteLine("Version 3.0")
        ' Index 199 is written first. A DBNull in column 1 drops that slot from all three lines,
        ' which keeps them aligned. If only slots 0 and 1 hold data, each line reads slot 1, tab,
        ' slot 0, tab.
        For i = 199 To 0 Step -1
            If IsDBNull(WindarrData(i, 1)) Then
            Else
                total = total & WindarrData(i, 1) & vbTab
                comma = comma & WindarrData(i, 2) & vbTab
                daytime = daytime & TimearrData(i, 2) & vbTab
            End If
        Next
        nighttime = WindGustVal & vbTab & WindBearingVal & vbTab & WindAveVal & vbTab & WindMaxGust & vbTab & WindMaxGustTimeDate & vbTab & OutsideWindChillVal & vbTab
        newfile.WriteLine("[Wind]")
        newfile.WriteLine(total)
        newfile.WriteLine(comma)
        newfile.WriteLine(daytime)
        ' Either condition writes an empty line instead, so the section always has the same number
        ' of lines.
        If WindMaxGustTimeDate = "" Or (IsNothing(OutsideWindChillVal)) Then
            newfile.WriteLine()
        Else
            newfile.WriteLine(nighttime)
        End If

        ' The wind timestamps are cleared before this string is reused for temperature.
        daytime = ""
        For i = 199 To 0 Step -1
            If IsDBNull(TemparrData(i, 1)) Then
            Else
                daytempdata = daytempdata & TemparrData(i, 1) & vbTab
                nighttempdata = nighttempdata & TemparrData(i, 2) & vbTab
                ' Temperature times come from column 1, while the wind loop used column 2.
                daytime = daytime & TimearrData(i, 1) & vbTab
            End If
        Next
        newfile.WriteLine("[Temp]")
        newfile.WriteLine(daytempdata)
        newfile.WriteLine(nighttempdata)
        newfile.WriteLine(daytime)


        newfile.WriteLine(CStr(InsideTempVal))
        newfile.WriteLine(CStr(InsideMaxTempVal))
        newfile.WriteLine(CStr(InsideMinTempVal))
        newfile.WriteLine(CStr(InsideDewVal))
        newfile.WriteLine(CStr(InsideHumVal))
        newfile.WriteLine(CStr(OutsideTempVal))
        newfile.WriteLine(CStr(OutsideMaxTempVal))
        newfile.WriteLine(CStr(OutsideMinTempVal))
        newfile.WriteLine(CStr(OutsideDewVal))
        newfile.WriteLine(CStr(OutsideHumidVal))

        ' The barometer history has 25 slots, 24 down to 0.
        For i = 24 To 0 Step -1
            If IsDBNull(BaroarrData(i, 1)) Then
            Else
                barodata = barodata & BaroarrData(i, 1) & vbTab
                barotime = barotime & TimeBaroarrData(i) & vbTab
            End If
        Next
        newfile.WriteLine("[Baro]")
        newfile.WriteLine(barodata)
        newfile.WriteLine(barotime)

        newfile.WriteLine(CStr(BaroCurrentVal))
        newfile.WriteLine(CStr(BaroSeaVal))
        newfile.WriteLine(ForcastStr)

        newfile.WriteLine("[Rain]")
        newfile.WriteLine(CStr(RainCurrentVal))
        newfile.WriteLine(CStr(RainYesterdayVal))
        newfile.WriteLine(CStr(RainTotalVal))
        newfile.WriteLine(CStr(RainResetMinuteVal))
        newfile.WriteLine(CStr(RainResetHourVal))
        newfile.WriteLine(CStr(RainResetDayVal))
        newfile.WriteLine(CStr(RainResetMonthVal))
        newfile.WriteLine(CStr(RainResetYearVal))


        newfile.WriteLine("[Moon]")
        ' This stores the time of the save, not a reading.
        newfile.WriteLine(CStr(Date.Now))

        newfile.WriteLine("[Alert]")
        newfile.WriteLine(MainConsole.DefInstance.AlertStatus.Text)
        newfile.writeline(MainConsole.DefInstance.AlertLastSent.Text)

        newfile.Close()
        End Sub
End Module
