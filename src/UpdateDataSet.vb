Option Strict Off
Option Explicit On
Module UpdateDataSet

    ''' <summary>
    ''' Results go to shared values; the function's own return value is never set.
    ''' </summary>
    Public Function UpdateWindDataSet(ByRef StringInfo As String)
        ' Hundreds digit is at position 11, tens and units at 7-8. For example, "2" and "45" give
        ' 245.
        WindBearingVal = Val(Str(Int(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 2))))
        Dim StringIn As String
        ' Gust is whole units from positions 13-14 with tenths from position 10. For example, "12"
        ' and "3" give 12.3.
        StringIn = Mid(StringInfo, 13, 2) & "." & Mid(StringInfo, 10, 1)
        WindGustVal = Val(StringIn)
        ' Peak gust only ever rises here; it is never reset in this module.
        If WindMaxGust < WindGustVal Then WindMaxGust = WindGustVal
        ' Tens digit from 20, units from 16, tenths from 17. For example, "0", "5", "7" give 5.7.
        StringIn = Mid(StringInfo, 20, 1) & Mid(StringInfo, 16, 1) & "." & Mid(StringInfo, 17, 1)
        WindAveVal = Val(StringIn)
        ' The character is compared as a number, so only a digit 8 here marks a negative chill.
        If Mid(StringInfo, 19, 1) = 8 Then
            StringIn = "-" & Mid(StringInfo, 22, 2) ' = -+xxxx
            OutsideWindChillVal = Val(Str(CDec(StringIn)))
        Else
            StringIn = Mid(StringInfo, 22, 2)         'if Mid(StringInfo,19,1) = other than 8
            OutsideWindChillVal = Val(Str(CDec(StringIn)))    ' = +xxx.x
        End If

    End Function
    Public Sub UpdateWindArray()
        Dim Count As Object
        ' Shifts the 200 slots (0-199) down by one, so the oldest reading at slot 0 is dropped.
        ' The loop stops at 198 so Count + 1 never passes 199.
        For Count = 0 To 198
            WindarrData(Count, 1) = WindarrData(Count + 1, 1)
            WindarrData(Count, 2) = WindarrData(Count + 1, 2)
        Next Count
        WindarrData(199, 1) = WindGustVal
        WindarrData(199, 2) = WindBearingVal

    End Sub
    Public Function UpdateRainDataSet(ByRef StringInfo As String)
        ''''Get time of date last reset
        RainResetMinuteVal = Mid(StringInfo, 25, 2)                                             'minutes last reset
        RainResetHourVal = Mid(StringInfo, 28, 2)                                               'Hours last reset
        RainResetDayVal = Mid(StringInfo, 31, 2)                                                'day last reset
        RainResetMonthVal = Mid(StringInfo, 34, 2)                                              'month last reset
        RainResetYearVal = Mid(StringInfo, 37, 2)                                                'year last reset
        '''rain fall current
        RainCurrentVal = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 2))                    ' current rain fall
        '''rain total fall today
        RainTotalVal = Val(Mid(StringInfo, 16, 2) & Mid(StringInfo, 13, 2))                     'total rain fall
        '''rain fall yesterday
        RainYesterdayVal = Val(Mid(StringInfo, 22, 2) & Mid(StringInfo, 19, 2))              'rainfall yesterday

    End Function
    Public Function UpdateOutsideDataSet(ByRef StringInfo As String)
        'update current outside temperature value
        'test for - value
        If Mid(StringInfo, 10, 1) = 8 Then
            ' Tens from 11, units from 7, tenths from 8. For example, "2", "1", "5" give 21.5, or
            ' -21.5 when position 10 is 8.
            OutsideTempVal = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            OutsideTempVal = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for min and max values
        If Not IsNothing(OutsideTempVal) Then
            If OutsideMaxTempVal < OutsideTempVal Then OutsideMaxTempVal = OutsideTempVal
            ' The IsNothing test lets the first reading seed an unset minimum.
            If (OutsideMinTempVal > OutsideTempVal) Or IsNothing(OutsideMinTempVal) Then OutsideMinTempVal = OutsideTempVal
        End If
        'update current outside humidity
        OutsideHumidVal = Val(Mid(StringInfo, 13, 2))
        'update current outside dew point
        OutsideDewVal = Val(Mid(StringInfo, 16, 2))
    End Function
    Public Function UpdateSensor1DataSet(ByRef StringInfo As String)
        'update current outside temperature value
        'test for - value
        If Mid(StringInfo, 10, 1) = 8 Then
            OutsideTemp1Val = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            OutsideTemp1Val = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for min and max values
        If Not IsNothing(OutsideTemp1Val) Then
            If OutsideMaxTemp1Val < OutsideTemp1Val Then OutsideMaxTemp1Val = OutsideTemp1Val
            If (OutsideMinTemp1Val > OutsideTemp1Val) Or IsNothing(OutsideMinTemp1Val) Then OutsideMinTemp1Val = OutsideTemp1Val
        End If
        ' A 4 at position 2 marks a temperature-only sensor, so humidity and dew point keep their
        ' previous values.
        If Mid(StringInfo, 2, 1) <> 4 Then 'if not temperature only sensor
            'update current outside humidity
            OutsideHumid1Val = Val(Mid(StringInfo, 13, 2))
            'update current outside dew point
            OutsideDew1Val = Val(Mid(StringInfo, 16, 2))
        End If
    End Function
    Public Function UpdateSensor2DataSet(ByRef StringInfo As String)
        'update current outside temperature value
        'test for - value
        If Mid(StringInfo, 10, 1) = 8 Then
            OutsideTemp2Val = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            OutsideTemp2Val = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for min and max values
        If Not IsNothing(OutsideTemp2Val) Then
            If OutsideMaxTemp2Val < OutsideTemp2Val Then OutsideMaxTemp2Val = OutsideTemp2Val
            If (OutsideMinTemp2Val > OutsideTemp2Val) Or IsNothing(OutsideMinTemp2Val) Then OutsideMinTemp2Val = OutsideTemp2Val
        End If
        If Mid(StringInfo, 2, 1) <> 4 Then 'if not temperature only sensor
            'update current outside humidity
            OutsideHumid2Val = Val(Mid(StringInfo, 13, 2))
            'update current outside dew point
            OutsideDew2Val = Val(Mid(StringInfo, 16, 2))
        End If
    End Function
    Public Function UpdateSensor3DataSet(ByRef StringInfo As String)
        'update current outside temperature value
        'test for - value
        If Mid(StringInfo, 10, 1) = 8 Then
            OutsideTemp3Val = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            OutsideTemp3Val = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for min and max values
        If Not IsNothing(OutsideTemp3Val) Then
            If OutsideMaxTemp3Val < OutsideTemp3Val Then OutsideMaxTemp3Val = OutsideTemp3Val
            If (OutsideMinTemp3Val > OutsideTemp3Val) Or IsNothing(OutsideMinTemp3Val) Then OutsideMinTemp3Val = OutsideTemp3Val
        End If
        If Mid(StringInfo, 2, 1) <> 4 Then 'if not temperature only sensor
            'update current outside humidity
            OutsideHumid3Val = Val(Mid(StringInfo, 13, 2))
            'update current outside dew point
            OutsideDew3Val = Val(Mid(StringInfo, 16, 2))
        End If
    End Function
    Public Function UpdateInside918DataSet(ByRef StringInfo As String)
        '''''''''update all values for Inside 918  ''''''''''

        '''inside temperature'''''
        If Mid(StringInfo, 10, 1) = 8 Then
            InsideTempVal = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            InsideTempVal = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for max min value
        If Not IsNothing(InsideTempVal) Then
            If InsideMaxTempVal < InsideTempVal Then InsideMaxTempVal = InsideTempVal
            If (InsideMinTempVal > InsideTempVal) Or IsNothing(InsideMinTempVal) Then InsideMinTempVal = InsideTempVal
        End If


        '''''Inside humid
        InsideHumVal = Val(Mid(StringInfo, 13, 2))


        '''Inside Dew
        InsideDewVal = Val(Mid(StringInfo, 16, 2))


        'Pressure Current in inches
        BaroCurrentVal = Val("&H" & Mid(StringInfo, 19, 2)) + 795


        'Pressure SeaLevel in inches
        Dim StringIn As String
        ' Digits at 28-29, 25 and then 26 form a decimal value, and the raw hex byte at 19-20 is
        ' added without the 795 offset. For example, "10", "1", "2" with "1A" gives 101.2 + 26 =
        ' 127.2.
        BaroSeaVal = Val(Mid(StringInfo, 28, 2) & Mid(StringInfo, 25, 1) & "." & Mid(StringInfo, 26, 1)) + Val("&H" & Mid(StringInfo, 19, 2))


        'Forcast
        StringIn = Mid(StringInfo, 23, 1)
        ' Any other code leaves the previous forecast text unchanged.
        Select Case StringIn
            Case "C"
                ForcastStr = "Clear"
            Case "6"
                ForcastStr = "PCloud"
            Case "2"
                ForcastStr = "Cloudy"
            Case "3"
                ForcastStr = "Rain"
        End Select
    End Function
    ''' <summary>
    ''' Layout differs from the 918 reading. Pressure takes 9 bits: the low bit of the character
    ''' code at position 23 is put in front of the hex byte at 19-20, then 600 is added. For
    ''' example, "3" (code 51, odd) with "2C" gives &amp;H12C = 300, so 900. The forecast code moves
    ''' to position 22.
    ''' </summary>
    Public Function UpdateInside968DataSet(ByRef StringInfo As String)
        '''''''''update all values for Inside 968
        '''inside temperature'''''
        If Mid(StringInfo, 10, 1) = 8 Then
            InsideTempVal = Val("-" & Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        Else
            InsideTempVal = Val(Mid(StringInfo, 11, 1) & Mid(StringInfo, 7, 1) & "." & Mid(StringInfo, 8, 1))
        End If
        'test for max min value
        If Not IsNothing(InsideTempVal) Then
            If InsideMaxTempVal < InsideTempVal Then InsideMaxTempVal = InsideTempVal
            If (InsideMinTempVal > InsideTempVal) Or IsNothing(InsideMinTempVal) Then InsideMinTempVal = InsideTempVal
        End If
        '''''Inside humid
        InsideHumVal = Val(Mid(StringInfo, 13, 2))
        '''Inside Dew
        InsideDewVal = Val(Mid(StringInfo, 16, 2))
        'Pressure Current in inches
        BaroCurrentVal = Val("&H" & (Asc(Mid(StringInfo, 23, 1)) And 1) & Mid(StringInfo, 19, 2)) + 600
        'Pressure SeaLevel in inches
        BaroSeaVal = Val("&H" & (Asc(Mid(StringInfo, 23, 1)) And 1) & Mid(StringInfo, 19, 2)) + Val(Mid(StringInfo, 31, 2) & Mid(StringInfo, 28, 2) & "." & Mid(StringInfo, 25, 2))
        'Forcast
        Dim StringIn As String
        ' Position 22 here, not 23 as in the 918 layout.
        StringIn = Mid(StringInfo, 22, 1)
        Select Case StringIn
            Case "C"
                ForcastStr = "Clear"
            Case "6"
                ForcastStr = "PCloud"
            Case "2"
                ForcastStr = "Cloudy"
            Case "3"
                ForcastStr = "Rain"
        End Select
    End Function

End Module
