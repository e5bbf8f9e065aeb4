Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateOutsideSensor1Component
    Public Function UpdateOutsideSensor1Data() As Object

        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens1Temp.Text = InitializeVars.OutsideTemp1ValConvert & InitializeVars.TempStandardConstStr
            .Sens1Hum.Text = InitializeVars.OutsideHumid1ValConvert & "%"
            .Sens1Dew.Text = InitializeVars.OutsideDew1ValConvert & InitializeVars.TempStandardConstStr

        End With

        'Sets the High/Low for the outside Sensor 1
        UpdateOutsideSensor1MinMaxCaptions()

    End Function
    ''' <summary>
    ''' The current label text selects the value. Resource 1006 shows the maximum; any other text is
    ''' reset to 1007 and the minimum is shown.
    ''' </summary>
    Function UpdateOutsideSensor1MinMaxCaptions() As Object

        'set up the high/low or the High & Low
        If MainConsole.DefInstance.Sens1HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + consthigh) Then
            MainConsole.DefInstance.Sens1HighLow.Text = InitializeVars.OutsideMaxTemp1ValConvert & InitializeVars.TempStandardConstStr
        Else
            MainConsole.DefInstance.Sens1HighLowLabel.Text = VB6.LoadResString(InitializeVars.LangID + constLow)
            MainConsole.DefInstance.Sens1HighLow.Text = InitializeVars.OutsideMinTemp1ValConvert & InitializeVars.TempStandardConstStr

        End If

    End Function

    ''' <summary>
    ''' Only the temperature is refreshed here. Humidity and dew point keep their last values, and
    ''' the high/low caption is still updated.
    ''' </summary>
    Public Function UpdateOutsideSensor1DataTHC() As Object


        'Update the Outside Senor data on the screen
        With MainConsole.DefInstance
            .Sens1Temp.Text = InitializeVars.OutsideTemp1ValConvert & InitializeVars.TempStandardConstStr
        End With

        'Sets the High/Low for the outside Sensor 1
        UpdateOutsideSensor1MinMaxCaptions()

    End Function

End Module
