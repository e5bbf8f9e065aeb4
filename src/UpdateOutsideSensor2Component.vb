Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateOutsideSensor2Component
    Public Function UpdateOutsideSensor2Data() As Object

        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens2Temp.Text = InitializeVars.OutsideTemp2ValConvert & InitializeVars.TempStandardConstStr
            .Sens2Hum.Text = InitializeVars.OutsideHumid2ValConvert & "%"
            .Sens2Dew.Text = InitializeVars.OutsideDew2ValConvert & InitializeVars.TempStandardConstStr

        End With


        'Sets the High/Low for the outside Sensor 2
        UpdateOutsideSensor2MinMaxCaptions()

    End Function

    ''' <summary>
    ''' Only the temperature is refreshed here. Humidity and dew point keep their last values, and
    ''' the high/low caption is still updated.
    ''' </summary>
    Public Function UpdateOutsideSensor2DataTHC() As Object


        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens2Temp.Text = InitializeVars.OutsideTemp2ValConvert & InitializeVars.TempStandardConstStr

        End With


        'Sets the High/Low for the outside Sensor 2
        UpdateOutsideSensor2MinMaxCaptions()

    End Function
    ''' <summary>
    ''' The current label text selects the value. Resource 1006 shows the maximum; any other text is
    ''' reset to 1007 and the minimum is shown.
    ''' </summary>
    Function UpdateOutsideSensor2MinMaxCaptions() As Object

        'set up the high/low or the High & Low
        If MainConsole.DefInstance.Sens2HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + consthigh) Then
            MainConsole.DefInstance.Sens2HighLow.Text = InitializeVars.OutsideMaxTemp2ValConvert & InitializeVars.TempStandardConstStr
        Else
            MainConsole.DefInstance.Sens2HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + constLow)
            MainConsole.DefInstance.Sens2HighLow.Text = InitializeVars.OutsideMinTemp2ValConvert & InitializeVars.TempStandardConstStr

        End If

    End Function
End Module
