' Keeps a rolling 200-row temperature history for the main console chart and fits the chart's Y
' axis to it. InitializeData sizes the axis to the rows already stored, sets the "since" caption
' from the earliest stored time, and then has the form draw the data. IncrementChartData drops the
' oldest row and appends the current inside and outside readings with the time of day. It then
' rescales the axis and recaptions. Both work on the shared arrays in InitializeVars.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Module UpdateTempChart
	
	Public Sub InitializeData() 'Fills all rows with actual data
		Dim rowcount As Object
        ' Despite their names, lowyrange ends as the largest reading and highyrange as the
        ' smallest. The opposite start values let any reading within 150 either way replace both.
        ' For example, readings of 20 and 72.4 leave lowyrange at 72.4 and highyrange at 20.
        Dim lowyrange As Single = -150
        Dim highyrange As Single = 150
		Dim qdsdata As Boolean
		Dim qdsdatahigh As Boolean
		Dim qdsdatalow As Boolean
		For rowcount = 0 To 199 Step 1 'Get the Y axis range dimensions
			' Both columns, inside (1) and outside (2), can lower the floor and raise the ceiling.
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 2))
			If qdsdata = True Then
				qdsdatahigh = InitializeVars.TemparrDataConvert(rowcount, 2) < highyrange
				If qdsdatahigh = True Then
					highyrange = InitializeVars.TemparrDataConvert(rowcount, 2)
				End If
			End If
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 1))
			If qdsdata = True Then
				qdsdatalow = InitializeVars.TemparrDataConvert(rowcount, 1) > lowyrange
				If qdsdatalow = True Then
					lowyrange = InitializeVars.TemparrDataConvert(rowcount, 1)
				End If
			End If
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 2))
			If qdsdata = True Then
				qdsdatalow = InitializeVars.TemparrDataConvert(rowcount, 2) > lowyrange
				If qdsdatalow = True Then
					lowyrange = InitializeVars.TemparrDataConvert(rowcount, 2)
				End If
			End If
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 1))
			If qdsdata = True Then
				qdsdatahigh = InitializeVars.TemparrDataConvert(rowcount, 1) < highyrange
				If qdsdatahigh = True Then
					highyrange = InitializeVars.TemparrDataConvert(rowcount, 1)
				End If
			End If
		Next rowcount
		
		Dim LCht As MSChart20Lib.ValueScale
		With MainConsole.DefInstance.MSChart2
			LCht = .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
		End With
		With LCht
			' With no reading at all the start values stand, the wrong way round, and the range is
			' left as it is.
			If lowyrange >= highyrange Then
				.Auto = False
				' One percent padding, rounded outward. A ceiling of 72.4 gives 73.124, shown as 74.
				' A floor of 20 gives 19.8, shown as 19.
				.Maximum = System.Math.Ceiling(lowyrange + (lowyrange * 0.01))
				.Minimum = System.Math.Floor(highyrange - (highyrange * 0.01))
			End If
			' Five major divisions are set whether or not the range above was changed.
			.MajorDivision = 5
		End With
		LCht = Nothing
       
		' When row 0 has no time yet, the caption takes the first row that does.
		qdsdata = IsDBNull(InitializeVars.TimearrData(0, 1))
		If qdsdata = True Then
			rowcount = 0
			' The scan stops at the first stored time. Reaching 200 clamps the index back to 199,
			' so the array is never read past its end. The check below then finds no time and
			' leaves the caption as it was.
			Do While IsDBNull(InitializeVars.TimearrData(rowcount, 1)) Or rowcount > 199
				rowcount = rowcount + 1
				If rowcount = 200 Then
					rowcount = 199
					Exit Do
				End If
			Loop 
			qdsdata = IsDBNull(InitializeVars.TimearrData(rowcount, 1))
			If qdsdata = True Then
			Else
				' The caption's resource ID is the LangID offset added to the caption constant.
				' The earliest stored time follows it.
				MainConsole.DefInstance.Frame6.Text = VB6.LoadResString(InitializeVars.LangID + constTemperaturessince) & CStr(InitializeVars.TimearrData(rowcount, 1))
			End If
		Else
			MainConsole.DefInstance.Frame6.Text = VB6.LoadResString(InitializeVars.LangID + constTemperaturessince) & CStr(InitializeVars.TimearrData(0, 1))
		End If
		
		' Drawing is handed to the form only after the axis and caption are set.
		' IncrementChartData does not make this call.
		Call MainConsole.DefInstance.SendTempDataToChart()
	End Sub
	''' <summary>
	''' Meant to run once per new reading. Each call discards the oldest sample, so the arrays hold
	''' the latest 200 readings with the oldest in row 0.
	''' </summary>
	Public Sub IncrementChartData()
		Dim rowcount As Object
        Dim lowyrange As Single = -150
        Dim highyrange As Single = 150
		Dim qdsdata As Boolean
		Dim qdsdatahigh As Boolean
		Dim qdsdatalow As Boolean
		
        '***Thermometer Array Updater Section Begin***
		For rowcount = 0 To 198 Step 1
			' Copying in rising order reads each source row before it is overwritten. Row 0 takes
			' row 1's values, and row 199 keeps its old values until the lines below replace them.
			InitializeVars.TemparrDataConvert(rowcount, 1) = InitializeVars.TemparrDataConvert(rowcount + 1, 1)
			InitializeVars.TemparrDataConvert(rowcount, 2) = InitializeVars.TemparrDataConvert(rowcount + 1, 2)
			InitializeVars.TemparrData(rowcount, 1) = InitializeVars.TemparrData(rowcount + 1, 1)
			InitializeVars.TemparrData(rowcount, 2) = InitializeVars.TemparrData(rowcount + 1, 2)
			InitializeVars.TimearrData(rowcount, 1) = InitializeVars.TimearrData(rowcount + 1, 1)
		Next rowcount
		' Only the converted values feed the axis range below. The TemparrData copies are stored
		' but not read in this module.
		InitializeVars.TemparrDataConvert(199, 1) = InitializeVars.InsideTempValConvert
		InitializeVars.TemparrDataConvert(199, 2) = InitializeVars.OutsideTempValConvert
		InitializeVars.TemparrData(199, 1) = InitializeVars.InsideTempVal
		InitializeVars.TemparrData(199, 2) = InitializeVars.OutsideTempVal
		' With this slot now holding a time, the time search below is bound to find one by row
		' 199.
		InitializeVars.TimearrData(199, 1) = TimeOfDay
        '***Thermometer Array Updater Section End***
		
        '***Graphing Section Begin***
		For rowcount = 0 To 199 Step 1 'Get the Y axis range dimensions
			' This is the same scan as in InitializeData, leaving lowyrange at the largest reading
			' and highyrange at the smallest.
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 2))
			If qdsdata = True Then
				qdsdatahigh = InitializeVars.TemparrDataConvert(rowcount, 2) < highyrange
				If qdsdatahigh = True Then
					highyrange = InitializeVars.TemparrDataConvert(rowcount, 2)
				End If
			End If
            qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 1))
			If qdsdata = True Then
                qdsdatalow = InitializeVars.TemparrDataConvert(rowcount, 1) > lowyrange
				If qdsdatalow = True Then
					lowyrange = InitializeVars.TemparrDataConvert(rowcount, 1)
				End If
			End If
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 2))
			If qdsdata = True Then
				qdsdatalow = InitializeVars.TemparrDataConvert(rowcount, 2) > lowyrange
				If qdsdatalow = True Then
					lowyrange = InitializeVars.TemparrDataConvert(rowcount, 2)
				End If
			End If
			qdsdata = Not IsDBNull(InitializeVars.TemparrDataConvert(rowcount, 1))
			If qdsdata = True Then
				qdsdatahigh = InitializeVars.TemparrDataConvert(rowcount, 1) < highyrange
				If qdsdatahigh = True Then
					highyrange = InitializeVars.TemparrDataConvert(rowcount, 1)
				End If
			End If
		Next rowcount
		
		Dim LCht As MSChart20Lib.ValueScale
		With MainConsole.DefInstance.MSChart2
			LCht = .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
		End With
		With LCht
			' The bounds get the same one percent outward rounding as in InitializeData, while the
			' division count set there is left alone.
			.Auto = False
			.Maximum = System.Math.Ceiling(lowyrange + (lowyrange * 0.01))
			.Minimum = System.Math.Floor(highyrange - (highyrange * 0.01))
		End With
		LCht = Nothing
        '***Graphing Section End***
		
        '***Time Section Begin***
		qdsdata = IsDBNull(InitializeVars.TimearrData(0, 1))
		If qdsdata = True Then
			rowcount = 0
			' No bound check is needed here, because row 199 was just given the current time. If
			' rows 0 to 149 are empty, for example, the loop stops at 150.
			Do While IsDBNull(InitializeVars.TimearrData(rowcount, 1)) Or rowcount > 199
                rowcount = rowcount + 1
			Loop 
			MainConsole.DefInstance.Frame6.Text = VB6.LoadResString(InitializeVars.LangID + constTemperaturessince) & CStr(InitializeVars.TimearrData(rowcount, 1))
		Else
			MainConsole.DefInstance.Frame6.Text = VB6.LoadResString(InitializeVars.LangID + constTemperaturessince) & CStr(InitializeVars.TimearrData(0, 1))
		End If
		'***Time Section End***
		
	End Sub
End Module
