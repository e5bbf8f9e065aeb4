''' <summary>
''' Turns the shared outside and inside temperature and relative humidity readings into a humidex
''' figure and writes it, with a discomfort band, into the main console's two humidex labels. Each
''' Update routine calls its private Calculate function, which reads the module-level readings
''' directly, so those readings must be set before the update is called.
''' </summary>
Module Humidex

	Private Function CalculateOutsideHumidex()
		Dim A As Object
		Dim E, VapPress As Double
		Dim RetVal As Short
		A = (7.5 * OutsideTempVal) / (237.7 + OutsideTempVal)
		E = 10 ^ A
		VapPress = 6.112 * E * (OutsideHumidVal / 100)
		' Humidex is temperature plus 5/9 of the vapour pressure above 10; for 30 degrees at 50%
		' humidity, A ≈ 0.8405, E ≈ 6.93, VapPress ≈ 21.17, giving 30 + 0.5556 × 11.17 ≈ 36.2,
		' rounded to 36.
		RetVal = Math.Round(OutsideTempVal + 0.5555555555555556 * (VapPress - 10), 0)
		' When VapPress is under 10 the formula falls below the temperature, so the result is
		' floored at the temperature.
		If RetVal < OutsideTempVal Then RetVal = OutsideTempVal
		Return RetVal
	End Function

	Private Function CalculateInsideHumidex()
		Dim A As Object
		Dim E, VapPress As Double
		Dim RetVal As Short
		A = (7.5 * InsideTempVal) / (237.7 + InsideTempVal)
		E = 10 ^ A
		VapPress = 6.112 * E * (InsideHumVal / 100)
		RetVal = Math.Round(InsideTempVal + 0.5555555555555556 * (VapPress - 10), 0)
		If RetVal < InsideTempVal Then RetVal = InsideTempVal
		Return RetVal
	End Function

	Public Sub UpdateOutsideHumidex()
		Dim HumidexStr As Short
		HumidexStr = CType(CalculateOutsideHumidex(), Short)
		Select Case HumidexStr
			Case Is <= 29 : MainConsole.DefInstance.HumidexOutside.Text = CStr(HumidexStr) & " - No discomfort"
			Case 30 To 39 : MainConsole.DefInstance.HumidexOutside.Text = CStr(HumidexStr) & " - Some discomfort"
			Case 40 To 45 : MainConsole.DefInstance.HumidexOutside.Text = CStr(HumidexStr) & " - Great discomfort"
			Case 46 To 53 : MainConsole.DefInstance.HumidexOutside.Text = CStr(HumidexStr) & " - Dangerous"
			Case Is >= 54 : MainConsole.DefInstance.HumidexOutside.Text = CStr(HumidexStr) & " - Heat stroke imminent"
		End Select
	End Sub

	Public Sub UpdateInsideHumidex()
		Dim HumidexStr As Short
		HumidexStr = CType(CalculateInsideHumidex(), Short)
		Select Case HumidexStr
			Case Is <= 29 : MainConsole.DefInstance.HumidexInside.Text = CStr(HumidexStr) & " - No discomfort"
			Case 30 To 39 : MainConsole.DefInstance.HumidexInside.Text = CStr(HumidexStr) & " - Some discomfort"
			Case 40 To 45 : MainConsole.DefInstance.HumidexInside.Text = CStr(HumidexStr) & " - Great discomfort"
			Case 46 To 53 : MainConsole.DefInstance.HumidexInside.Text = CStr(HumidexStr) & " - Dangerous"
			Case Is >= 54 : MainConsole.DefInstance.HumidexInside.Text = CStr(HumidexStr) & " - Heat stroke imminent"
		End Select
	End Sub

End Module
