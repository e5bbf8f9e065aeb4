''' <summary>
''' Turns the raw weather readings, held in shared module-level variables, into the display units
''' the user chose. Each routine reads its unit choice with GetSetting under the
''' WeatherMachine/Conversion section on every call, then writes the matching ...Convert variables
''' or arrays from the raw ...Val variables or arrays; nothing useful comes back as the function
''' result. The pass-through branches show the raw units: Celsius, metres per second, millimetres
''' and millibars. When the stored choice matches no branch, the converted variables keep their
''' earlier contents. Each routine must run after its raw values are filled and before the converted
''' values are read; the THC sensor routines write the same temperature targets as the plain sensor
''' routines, so whichever runs last decides temperature, max and min.
''' </summary>
Module ConvertDataSet
    ''' <summary>
    ''' Fills the converted wind chill, gust, average, maximum gust and bearing. Wind chill follows
    ''' the Temperature setting and the speeds follow the Speed setting; both are read fresh on each
    ''' call.
    ''' </summary>
    Public Function ConvertWindDataSet()
        'Wind Data Conversions
        Dim tempSettingString As String
        Dim WindSpeedSettingString As String

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        ' The setting text is compared exactly, so the stored value must use these same spellings
        ' for either branch to run.
        If tempSettingString = "Celcius" Then
            OutsideWindChillValConvert = OutsideWindChillVal
        ElseIf tempSettingString = "Farenheit" Then
            ' Works out F = C × 1.8 + 32, so −10 gives 14 and 0 gives 32. Unlike the other
            ' temperature conversions, this result is not rounded and can carry more decimals.
            OutsideWindChillValConvert = (OutsideWindChillVal * 1.8) + 32
        End If

        '---------------------------------------------------------------------

        '---------------------------------------------------------------------
        'Change Wind Units
        WindSpeedSettingString = GetSetting("WeatherMachine", "Conversion", "Speed")
        If WindSpeedSettingString = "mph" Then
            ' Raw speeds are metres per second. Using 2.237 mph per m/s, 10 m/s gives 22.37, which
            ' Math.Round keeps to one decimal as 22.4; exact halves round to the even digit.
            WindGustValConvert = Math.Round(2.237 * WindGustVal, 1)
            WindAveValConvert = Math.Round(2.237 * WindAveVal, 1)
            WindMaxGustConvert = Math.Round(2.237 * WindMaxGust, 1)
        ElseIf WindSpeedSettingString = "kph" Then
            ' Using 3.6 km/h per m/s, 10 m/s gives 36.0 and 4.25 m/s gives 15.3.
            WindGustValConvert = Math.Round(3.6 * WindGustVal, 1)
            WindAveValConvert = Math.Round(3.6 * WindAveVal, 1)
            WindMaxGustConvert = Math.Round(3.6 * WindMaxGust, 1)
        ElseIf WindSpeedSettingString = "m/s" Then
            ' Copied without rounding, so these keep the full precision of the raw readings.
            WindGustValConvert = WindGustVal
            WindAveValConvert = WindAveVal
            WindMaxGustConvert = WindMaxGust
        ElseIf WindSpeedSettingString = "knots" Then
            ' Using 1.943 knots per m/s, 10 m/s gives 19.43, stored as 19.4.
            WindGustValConvert = Math.Round(1.943 * WindGustVal, 1)
            WindAveValConvert = Math.Round(1.943 * WindAveVal, 1)
            WindMaxGustConvert = Math.Round(1.943 * WindMaxGust, 1)
        End If
        '---------------------------------------------------------------------

        '---------------------------------------------------------------------
        'Convert Bearing
        WindBearingValConvert = WindBearingVal
        '---------------------------------------------------------------------

    End Function
    ''' <summary>
    ''' Copies the rain reset timestamp through unchanged, whatever the Length setting holds. It
    ''' converts the current, total and yesterday rain amounts from millimetres.
    ''' </summary>
    Public Function ConvertRainDataSet()

        Dim DistanceSettingString As String

        '---------------------------------------------------------------------
        'Convert Date
        RainResetMinuteValConvert = RainResetMinuteVal
        RainResetHourValConvert = RainResetHourVal
        RainResetDayValConvert = RainResetDayVal
        RainResetMonthValConvert = RainResetMonthVal
        RainResetYearValConvert = RainResetYearVal
        '---------------------------------------------------------------------

        '---------------------------------------------------------------------
        'Convert Distance
        DistanceSettingString = GetSetting("WeatherMachine", "Conversion", "Length")
        ' Millimetres are the raw unit, so the values pass through unrounded.
        If DistanceSettingString = "mm" Then
            RainCurrentValConvert = RainCurrentVal
            RainTotalValConvert = RainTotalVal
            RainYesterdayValConvert = RainYesterdayVal
        ElseIf DistanceSettingString = "inch" Then
            ' Uses 0.03937 inches per millimetre, rounded to two decimals: 25.4 mm gives 0.999998,
            ' stored as 1.
            RainCurrentValConvert = Math.Round((RainCurrentVal * 0.03937), 2)
            RainTotalValConvert = Math.Round((RainTotalVal * 0.03937), 2)
            RainYesterdayValConvert = Math.Round((RainYesterdayVal * 0.03937), 2)
        ElseIf DistanceSettingString = "cm" Then
            ' Ten millimetres make a centimetre: 25.4 mm gives 2.54, and 3.33 mm gives 0.333,
            ' stored as 0.33.
            RainCurrentValConvert = Math.Round((RainCurrentVal / 10), 2)
            RainTotalValConvert = Math.Round((RainTotalVal / 10), 2)
            RainYesterdayValConvert = Math.Round((RainYesterdayVal / 10), 2)
        End If
        '---------------------------------------------------------------------

    End Function
    ''' <summary>
    ''' Main outside sensor. Temperature, daily max, daily min and dew point follow the Temperature
    ''' setting, and humidity is copied unchanged at the end.
    ''' </summary>
    Public Function ConvertOutsideDataSet()
        'Outside Data Conversions
        Dim tempSettingString As String

        ' When the raw temperature is Nothing, every outside converted value, humidity included,
        ' is left as it was and the setting is not read.
        If IsNothing(OutsideTempVal) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTempValConvert = OutsideTempVal
            OutsideMaxTempValConvert = OutsideMaxTempVal
            OutsideMinTempValConvert = OutsideMinTempVal
            OutsideDewValConvert = OutsideDewVal
        ElseIf tempSettingString = "Farenheit" Then
            ' For example, 21.5 °C gives 70.7 °F and −5 °C gives 23 °F.
            OutsideTempValConvert = Math.Round(((OutsideTempVal * 1.8) + 32), 1)
            OutsideMaxTempValConvert = Math.Round(((OutsideMaxTempVal * 1.8) + 32), 1)
            OutsideMinTempValConvert = Math.Round(((OutsideMinTempVal * 1.8) + 32), 1)
            OutsideDewValConvert = Math.Round(((OutsideDewVal * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

        OutsideHumidValConvert = OutsideHumidVal
    End Function
    ''' <summary>
    ''' Same steps as the main outside routine, on sensor 1's variables. The humidity copy at the
    ''' end runs whenever the temperature check passes, even if the setting matches neither unit.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor1()
        'Outside Data Conversions
        Dim tempSettingString As String

        ' Only the current temperature is tested. The max, min and dew values are converted
        ' whenever it is set.
        If IsNothing(OutsideTemp1Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp1ValConvert = OutsideTemp1Val
            OutsideMaxTemp1ValConvert = OutsideMaxTemp1Val
            OutsideMinTemp1ValConvert = OutsideMinTemp1Val
            OutsideDew1ValConvert = OutsideDew1Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp1ValConvert = Math.Round(((OutsideTemp1Val * 1.8) + 32), 1)
            OutsideMaxTemp1ValConvert = Math.Round(((OutsideMaxTemp1Val * 1.8) + 32), 1)
            OutsideMinTemp1ValConvert = Math.Round(((OutsideMinTemp1Val * 1.8) + 32), 1)
            OutsideDew1ValConvert = Math.Round(((OutsideDew1Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

        OutsideHumid1ValConvert = OutsideHumid1Val
    End Function
    ''' <summary>
    ''' Sensor 2 version of the same steps: early exit, temperature group converted, then humidity
    ''' copied.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor2()
        'Outside Data Conversions
        Dim tempSettingString As String

        If IsNothing(OutsideTemp2Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp2ValConvert = OutsideTemp2Val
            OutsideMaxTemp2ValConvert = OutsideMaxTemp2Val
            OutsideMinTemp2ValConvert = OutsideMinTemp2Val
            OutsideDew2ValConvert = OutsideDew2Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp2ValConvert = Math.Round(((OutsideTemp2Val * 1.8) + 32), 1)
            OutsideMaxTemp2ValConvert = Math.Round(((OutsideMaxTemp2Val * 1.8) + 32), 1)
            OutsideMinTemp2ValConvert = Math.Round(((OutsideMinTemp2Val * 1.8) + 32), 1)
            OutsideDew2ValConvert = Math.Round(((OutsideDew2Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

        OutsideHumid2ValConvert = OutsideHumid2Val
    End Function
    ''' <summary>
    ''' Sensor 3 version of the same steps: early exit, temperature group converted, then humidity
    ''' copied.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor3()
        'Outside Data Conversions
        Dim tempSettingString As String

        If IsNothing(OutsideTemp3Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp3ValConvert = OutsideTemp3Val
            OutsideMaxTemp3ValConvert = OutsideMaxTemp3Val
            OutsideMinTemp3ValConvert = OutsideMinTemp3Val
            OutsideDew3ValConvert = OutsideDew3Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp3ValConvert = Math.Round(((OutsideTemp3Val * 1.8) + 32), 1)
            OutsideMaxTemp3ValConvert = Math.Round(((OutsideMaxTemp3Val * 1.8) + 32), 1)
            OutsideMinTemp3ValConvert = Math.Round(((OutsideMinTemp3Val * 1.8) + 32), 1)
            OutsideDew3ValConvert = Math.Round(((OutsideDew3Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

        OutsideHumid3ValConvert = OutsideHumid3Val
    End Function
    ''' <summary>
    ''' Converts only sensor 1's temperature, max and min. The dew point and humidity converted
    ''' values are not written, so they keep whatever ConvertOutsideDataSetSensor1 last stored.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor1THC()
        'Outside Data Conversions
        Dim tempSettingString As String

        If IsNothing(OutsideTemp1Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp1ValConvert = OutsideTemp1Val
            OutsideMaxTemp1ValConvert = OutsideMaxTemp1Val
            OutsideMinTemp1ValConvert = OutsideMinTemp1Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp1ValConvert = Math.Round(((OutsideTemp1Val * 1.8) + 32), 1)
            OutsideMaxTemp1ValConvert = Math.Round(((OutsideMaxTemp1Val * 1.8) + 32), 1)
            OutsideMinTemp1ValConvert = Math.Round(((OutsideMinTemp1Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

    End Function
    ''' <summary>
    ''' Sensor 2 counterpart. It leaves the converted dew point and humidity for sensor 2 untouched.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor2THC()
        'Outside Data Conversions
        Dim tempSettingString As String

        If IsNothing(OutsideTemp2Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp2ValConvert = OutsideTemp2Val
            OutsideMaxTemp2ValConvert = OutsideMaxTemp2Val
            OutsideMinTemp2ValConvert = OutsideMinTemp2Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp2ValConvert = Math.Round(((OutsideTemp2Val * 1.8) + 32), 1)
            OutsideMaxTemp2ValConvert = Math.Round(((OutsideMaxTemp2Val * 1.8) + 32), 1)
            OutsideMinTemp2ValConvert = Math.Round(((OutsideMinTemp2Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

    End Function
    ''' <summary>
    ''' Sensor 3 counterpart. It leaves the converted dew point and humidity for sensor 3 untouched.
    ''' </summary>
    Public Function ConvertOutsideDataSetSensor3THC()
        'Outside Data Conversions
        Dim tempSettingString As String

        If IsNothing(OutsideTemp3Val) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            OutsideTemp3ValConvert = OutsideTemp3Val
            OutsideMaxTemp3ValConvert = OutsideMaxTemp3Val
            OutsideMinTemp3ValConvert = OutsideMinTemp3Val
        ElseIf tempSettingString = "Farenheit" Then
            OutsideTemp3ValConvert = Math.Round(((OutsideTemp3Val * 1.8) + 32), 1)
            OutsideMaxTemp3ValConvert = Math.Round(((OutsideMaxTemp3Val * 1.8) + 32), 1)
            OutsideMinTemp3ValConvert = Math.Round(((OutsideMinTemp3Val * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

    End Function
    ''' <summary>
    ''' Indoor readings, in the same order as the outside routine: return early if the temperature
    ''' is Nothing, convert temperature, max, min and dew point, then copy humidity.
    ''' </summary>
    Public Function ConvertInsideDataSet()
        'Inside Data Conversions
        Dim tempSettingString As String

        If IsNothing(InsideTempVal) Then
            Exit Function
        End If

        '---------------------------------------------------------------------
        'Convert Temperature
        tempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")
        If tempSettingString = "Celcius" Then
            InsideTempValConvert = InsideTempVal
            InsideMaxTempValConvert = InsideMaxTempVal
            InsideMinTempValConvert = InsideMinTempVal
            InsideDewValConvert = InsideDewVal
        ElseIf tempSettingString = "Farenheit" Then
            ' For example, 22 °C gives 71.6 °F.
            InsideTempValConvert = Math.Round(((InsideTempVal * 1.8) + 32), 1)
            InsideMaxTempValConvert = Math.Round(((InsideMaxTempVal * 1.8) + 32), 1)
            InsideMinTempValConvert = Math.Round(((InsideMinTempVal * 1.8) + 32), 1)
            InsideDewValConvert = Math.Round(((InsideDewVal * 1.8) + 32), 1)
        End If
        '---------------------------------------------------------------------

        InsideHumValConvert = InsideHumVal
    End Function
    ''' <summary>
    ''' Converts the station and sea-level pressure together from millibars according to the
    ''' Pressure setting.
    ''' </summary>
    Public Function UpdateBarometricData()
        'Barometer Conversion
        Dim PressureSettingString As String

        PressureSettingString = GetSetting("WeatherMachine", "Conversion", "Pressure")
        ' A millibar and a hectopascal are the same size, so the two branches both copy the values
        ' unchanged.
        If PressureSettingString = "mb" Then
            BaroCurrentValConvert = BaroCurrentVal
            BaroSeaValConvert = BaroSeaVal
        ElseIf PressureSettingString = "hPa" Then
            BaroCurrentValConvert = BaroCurrentVal
            BaroSeaValConvert = BaroSeaVal
        ElseIf PressureSettingString = "inHg" Then
            ' Uses 0.02953 inHg per millibar at one decimal: 1013 gives 29.914, stored as 29.9.
            BaroCurrentValConvert = Math.Round((BaroCurrentVal * 0.02953), 1)
            BaroSeaValConvert = Math.Round((BaroSeaVal * 0.02953), 1)
        ElseIf PressureSettingString = "mmHg" Then
            ' For example, 1013 gives 759.8.
            BaroCurrentValConvert = Math.Round((BaroCurrentVal * 0.75006), 1)
            BaroSeaValConvert = Math.Round((BaroSeaVal * 0.75006), 1)
        End If
    End Function
    ''' <summary>
    ''' Converts the 200-row wind history, rows 0 to 199, from WindarrData into WindarrDataConvert.
    ''' Column 1 holds the speed that is scaled, column 2 is copied as-is, and column 0 is not
    ''' touched here.
    ''' </summary>
    Public Function ConvertWindSpeedArray()

        Dim WindSettingString As String
        Dim loopctr1

        WindSettingString = GetSetting("WeatherMachine", "Conversion", "Speed")

        If WindSettingString = "mph" Then
            For loopctr1 = 0 To 199
                ' Rows whose speed cell is DBNull are skipped, so the matching converted row keeps
                ' its earlier contents rather than being cleared.
                If Not IsDBNull(WindarrData(loopctr1, 1)) Then
                    WindarrDataConvert(loopctr1, 1) = Math.Round(2.237 * WindarrData(loopctr1, 1), 1)
                    WindarrDataConvert(loopctr1, 2) = WindarrData(loopctr1, 2)
                End If
            Next
        ElseIf WindSettingString = "kph" Then
            For loopctr1 = 0 To 199
                If Not IsDBNull(WindarrData(loopctr1, 1)) Then
                    WindarrDataConvert(loopctr1, 1) = Math.Round(3.6 * WindarrData(loopctr1, 1), 1)
                    WindarrDataConvert(loopctr1, 2) = WindarrData(loopctr1, 2)
                End If
            Next
        ElseIf WindSettingString = "m/s" Then
            For loopctr1 = 0 To 199
                If Not IsDBNull(WindarrData(loopctr1, 1)) Then
                    ' Unlike the single-value m/s branch, history values are rounded to one
                    ' decimal here, so 3.456 becomes 3.5.
                    WindarrDataConvert(loopctr1, 1) = Math.Round(WindarrData(loopctr1, 1), 1)
                    WindarrDataConvert(loopctr1, 2) = WindarrData(loopctr1, 2)
                End If
            Next
        ElseIf WindSettingString = "knots" Then
            For loopctr1 = 0 To 199
                If Not IsDBNull(WindarrData(loopctr1, 1)) Then
                    WindarrDataConvert(loopctr1, 1) = Math.Round(1.943 * WindarrData(loopctr1, 1), 1)
                    WindarrDataConvert(loopctr1, 2) = WindarrData(loopctr1, 2)
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Converts the 200-row temperature history. Columns 1 and 2 both hold temperatures, since both
    ''' are copied for Celsius and both are converted for Fahrenheit.
    ''' </summary>
    Public Function ConvertTempArray()

        Dim TempSettingString As String
        Dim loopctr1

        TempSettingString = GetSetting("WeatherMachine", "Conversion", "Temperature")

        If TempSettingString = "Celcius" Then

            For loopctr1 = 0 To 199

                ' Only column 1 is tested for DBNull. Column 2 is copied or converted whenever
                ' column 1 has a value.
                If Not IsDBNull(TemparrData(loopctr1, 1)) Then
                    TemparrDataConvert(loopctr1, 1) = TemparrData(loopctr1, 1)
                    TemparrDataConvert(loopctr1, 2) = TemparrData(loopctr1, 2)
                End If

            Next

        ElseIf TempSettingString = "Farenheit" Then
            For loopctr1 = 0 To 199
                If Not IsDBNull(TemparrData(loopctr1, 1)) Then
                    ' Each column gets 1.8 × t + 32 at one decimal: 15 gives 59 and −3.5 gives
                    ' 25.7.
                    TemparrDataConvert(loopctr1, 1) = Math.Round(((1.8 * TemparrData(loopctr1, 1)) + 32), 1)
                    TemparrDataConvert(loopctr1, 2) = Math.Round(((1.8 * TemparrData(loopctr1, 2)) + 32), 1)
                End If
            Next
        End If

    End Function
    ''' <summary>
    ''' Converts the 25-row pressure history, rows 0 to 24, touching only column 1. DBNull rows are
    ''' skipped and keep their earlier converted value.
    ''' </summary>
    Public Function ConvertBaroArray()

        Dim BaroSettingString As String
        Dim loopctr1

        BaroSettingString = GetSetting("WeatherMachine", "Conversion", "Pressure")

        If BaroSettingString = "mb" Then
            For loopctr1 = 0 To 24
                If Not IsDBNull(BaroarrData(loopctr1, 1)) Then
                    BaroarrDataConvert(loopctr1, 1) = BaroarrData(loopctr1, 1)
                End If
            Next
        ElseIf BaroSettingString = "hPa" Then
            For loopctr1 = 0 To 24
                If Not IsDBNull(BaroarrData(loopctr1, 1)) Then
                    BaroarrDataConvert(loopctr1, 1) = BaroarrData(loopctr1, 1)
                End If
            Next
        ElseIf BaroSettingString = "inHg" Then
            For loopctr1 = 0 To 24
                If Not IsDBNull(BaroarrData(loopctr1, 1)) Then
                    ' For example, 1000 mb gives 29.53, stored as 29.5.
                    BaroarrDataConvert(loopctr1, 1) = Math.Round((0.02953 * BaroarrData(loopctr1, 1)), 1)
                End If
            Next
        ElseIf BaroSettingString = "mmHg" Then
            For loopctr1 = 0 To 24
                If Not IsDBNull(BaroarrData(loopctr1, 1)) Then
                    ' For example, 1000 mb gives 750.06, stored as 750.1.
                    BaroarrDataConvert(loopctr1, 1) = Math.Round((0.75006 * BaroarrData(loopctr1, 1)), 1)
                End If
            Next
        End If
    End Function
End Module
