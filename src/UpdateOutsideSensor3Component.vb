Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateOutsideSensor3Component
    Public Function UpdateOutsideSensor3Data() As Object

        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens3Temp.Text = InitializeVars.OutsideTemp3ValConvert & InitializeVars.TempStandardConstStr
            .Sens3Hum.Text = InitializeVars.OutsideHumid3ValConvert & "%"
            .Sens3Dew.Text = InitializeVars.OutsideDew3ValConvert & InitializeVars.TempStandardConstStr

        End With


        'Sets the High/Low for the outside Sensor 3
        UpdateOutsideSensor3MinMaxCaptions()

    End Function
    ''' <summary>
    ''' Unlike the sensor 1 and 2 variants, this one refreshes humidity and dew point as well as
    ''' temperature.
    ''' </summary>
    Public Function UpdateOutsideSensor3DataTHC() As Object

        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens3Temp.Text = InitializeVars.OutsideTemp3ValConvert & InitializeVars.TempStandardConstStr
            .Sens3Hum.Text = InitializeVars.OutsideHumid3ValConvert & "%"
            .Sens3Dew.Text = InitializeVars.OutsideDew3ValConvert & InitializeVars.TempStandardConstStr

        End With


        'Sets the High/Low for the outside Sensor 3
        UpdateOutsideSensor3MinMaxCaptions()

    End Function
    ''' <summary>
    ''' The current label text selects the value. Resource 1006 shows the maximum; any other text is
    ''' reset to 1007 and the minimum is shown.
    ''' </summary>
    Function UpdateOutsideSensor3MinMaxCaptions() As Object

        'set up the high/low or the High & Low
        If MainConsole.DefInstance.Sens3HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + consthigh) Then
            MainConsole.DefInstance.Sens3HighLow.Text = InitializeVars.OutsideMaxTemp3ValConvert & InitializeVars.TempStandardConstStr
        Else
            MainConsole.DefInstance.Sens3HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + constLow)
            MainConsole.DefInstance.Sens3HighLow.Text = InitializeVars.OutsideMinTemp3ValConvert & InitializeVars.TempStandardConstStr

        End If

    End Function
End Module
