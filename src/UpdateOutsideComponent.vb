' Writes the outside temperature, humidity and dew point into the main console from converted
' values held in InitializeVars, then refreshes the outside high/low caption and the outside
' humidex.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UpdateOutsideComponent
    Public Function UpdateOutsideData() As Object

        'Update the outside data on the screen
        With MainConsole.DefInstance
            .OutsideTemp.Text = InitializeVars.OutsideTempValConvert & InitializeVars.TempStandardConstStr
            .OutsideHumidity.Text = InitializeVars.OutsideHumidValConvert & "%"
            .OutsideDew.Text = InitializeVars.OutsideDewValConvert & InitializeVars.TempStandardConstStr
        End With
        'Calls Module UpdateOutsideMinMaxCaptions
        UpdateOutsideMinMaxCaptions()
        'Calls Module OutsideHumidex
        Humidex.UpdateOutsideHumidex()

    End Function

    ''' <summary>
    ''' The maximum is shown only while the label already reads the localized high string; any other
    ''' text is replaced by the low string and the minimum is shown.
    ''' </summary>
    Public Function UpdateOutsideMinMaxCaptions() As Object

        'set up the high/low or the High & Low
        If MainConsole.DefInstance.LabelOutsideHighLow.Text = VB6.LoadResString(InitializeVars.LangID + consthigh) Then
            MainConsole.DefInstance.OutsideHighLow.Text = InitializeVars.OutsideMaxTempValConvert & InitializeVars.TempStandardConstStr
        Else
            MainConsole.DefInstance.LabelOutsideHighLow.Text = VB6.LoadResString(InitializeVars.LangID + constLow)
            MainConsole.DefInstance.OutsideHighLow.Text = InitializeVars.OutsideMinTempValConvert & InitializeVars.TempStandardConstStr

        End If

    End Function
End Module
