''' <summary>
''' Holds the program-wide readings, unit labels, history arrays and view settings that other
''' modules read and write directly, such as the temperatures and humidities the Humidex module uses
''' and the unit strings and browser URLs that LoadRegistry fills. InitializeArrays marks columns 1
''' and 2 of the 200-row history arrays as DBNull, and InitializeVals resets counters, flags and
''' current readings to their starting values. Neither reads any stored setting, so anything loaded
''' into a field before one of them runs is overwritten by it.
''' </summary>
Module InitializeVars
	'GENERAL CODE WORK VARIABLES

	Public LangID As Short

	Public MoonStartCounter As Short
	Public MoonCounter As Short
	Public BaseMoonDate As Date

	'Air Pressure

	Public BaroCurrentVal As Single
	Public BaroCurrentValConvert As Single
	Public BaroSeaVal As Single
	Public BaroSeaValConvert As Single
	Public TimeBaroarrData(24) As Object
	''' <summary>
	''' These bounds give 25 rows (0 to 24) with two columns (0 and 1); TimeBaroarrData has the same
	''' 25 rows, and InitializeArrays leaves all three as Nothing.
	''' </summary>
	Public BaroarrData(24, 1) As Object
	Public BaroarrDataConvert(24, 1) As Object

	'Stardard WeatherMachine Units

	Public TempStandardConstStr As String
	Public SpeedStandardConstStr As String
	Public LengthStandardConst As String
	Public PressureStandardConstStr As String
	Public TimeStandardConst As Short

	'Rain Variables
	Public RainCurrentVal As Single
	Public RainYesterdayVal As Single
	Public RainTotalVal As Single
	Public RainResetMinuteVal As Single
	Public RainResetHourVal As Single
	Public RainResetDayVal As Single
	Public RainResetMonthVal As Single
	Public RainResetYearVal As Single
	Public RainCurrentValConvert As Single
	Public RainYesterdayValConvert As Single
	Public RainTotalValConvert As Single
	Public RainResetMinuteValConvert As Single
	Public RainResetHourValConvert As Single
	Public RainResetDayValConvert As Single
	Public RainResetMonthValConvert As Single
	Public RainResetYearValConvert As Single

	'Variables for Wind data

	Public WindGustVal As Single
	Public WindBearingVal As Single
	Public WindAveVal As Single
	Public WindMaxGust As Single
	Public WindMax5MinGust As Single
	Public WindMaxGustTimeDate As String
	''' <summary>
	''' Two fields share this line: OutsideWindChillVal is Object, so InitializeVals can reset it to
	''' Nothing, while HighestGust is Single.
	''' </summary>
	Public OutsideWindChillVal As Object, HighestGust As Single
	Public WindGustValConvert As Single
	Public WindBearingValConvert As Single
	Public WindAveValConvert As Single
	Public WindMaxGustConvert As Single
	Public WindMax5MinGustConvert As Single
	Public WindMaxGustTimeDateConvert As String
	Public OutsideWindChillValConvert As Object, HighestGustConvert As Single
	''' <summary>
	''' Each of these arrays has 200 rows, 0 to 199, matching the loops in InitializeArrays;
	''' WindChartArr has four columns and the data arrays three.
	''' </summary>
	Public WindChartArr(199, 3) As Object
	Public WindarrData(199, 2) As Object
	Public WindarrDataConvert(199, 2) As Object
	''' <summary>
	''' Two slots; InitializeVals sets only slot 0 to DBNull.
	''' </summary>
	Public LastTimeLogged(1) As Object

	'Variables for Outside Temp

	Public OutsideTempVal As Object
	Public OutsideDewVal As Single
	Public OutsideHumidVal As Single
	''' <summary>
	''' Temperatures and their highs and lows are Object rather than Single, so arithmetic on them,
	''' as in the Humidex module, is late-bound.
	''' </summary>
	Public OutsideMaxTempVal As Object
	Public OutsideMinTempVal As Object
	Public OutsideTempValConvert As Object
	Public OutsideDewValConvert As Single
	Public OutsideHumidValConvert As Single
	Public OutsideMaxTempValConvert As Object
	Public OutsideMinTempValConvert As Object

	''' <summary>
	''' Sets 1 to 3 repeat the outside group field for field, each with its own Convert twin.
	''' </summary>
	Public OutsideTemp1Val As Object
	Public OutsideHumid1Val As Single
	Public OutsideDew1Val As Single
	Public OutsideMaxTemp1Val As Object
	Public OutsideMinTemp1Val As Object
	Public OutsideTemp1ValConvert As Object
	Public OutsideHumid1ValConvert As Single
	Public OutsideDew1ValConvert As Single
	Public OutsideMaxTemp1ValConvert As Object
	Public OutsideMinTemp1ValConvert As Object

	Public OutsideTemp2Val As Object
	Public OutsideHumid2Val As Single
	Public OutsideDew2Val As Single
	Public OutsideMaxTemp2Val As Object
	Public OutsideMinTemp2Val As Object
	Public OutsideTemp2ValConvert As Object
	Public OutsideHumid2ValConvert As Single
	Public OutsideDew2ValConvert As Single
	Public OutsideMaxTemp2ValConvert As Object
	Public OutsideMinTemp2ValConvert As Object

	Public OutsideTemp3Val As Object
	Public OutsideHumid3Val As Single
	Public OutsideDew3Val As Single
	Public OutsideMaxTemp3Val As Object
	Public OutsideMinTemp3Val As Object
	Public OutsideTemp3ValConvert As Object
	Public OutsideHumid3ValConvert As Single
	Public OutsideDew3ValConvert As Single
	Public OutsideMaxTemp3ValConvert As Object
	Public OutsideMinTemp3ValConvert As Object

	Public TempChartArr(199, 3) As Object
	Public TemparrData(199, 2) As Object
	Public TemparrDataConvert(199, 2) As Object

	'Variables for Inside Temp

	Public InsideTempVal As Object
	Public InsideMaxTempVal As Object
	Public InsideMinTempVal As Object
	Public InsideDewVal As Single
	Public InsideHumVal As Single
	Public ForcastStr As String
	Public InsideTempValConvert As Object
	Public InsideMaxTempValConvert As Object
	Public InsideMinTempValConvert As Object
	Public InsideDewValConvert As Single
	Public InsideHumValConvert As Single

	'Variables to determine which sensors to record data for

	Public ViewSensorFrame As Short

	'Array for time of Temperature data

	Public TimearrData(199, 2) As Object

	'Variables for Webbrowser winow

	Public WebBrowserView1 As Boolean
	Public WebBrowserView2 As Boolean
	Public WebBrowserURL1 As String
	Public WebBrowserURL2 As String

	Sub InitializeArrays()

		' ArrayCounter is Object, so the loop and indexing are late-bound; the loop still runs 0
		' to 199 inclusive, covering every row.
		Dim ArrayCounter As Object

		For ArrayCounter = 0 To 199
			' Only columns 1 and 2 are set, so column 0 of each row stays Nothing while an
			' unfilled data slot holds DBNull.
			WindarrData(ArrayCounter, 1) = System.DBNull.Value
			WindarrData(ArrayCounter, 2) = System.DBNull.Value
			WindarrDataConvert(ArrayCounter, 1) = System.DBNull.Value
			WindarrDataConvert(ArrayCounter, 2) = System.DBNull.Value
		Next ArrayCounter

		For ArrayCounter = 0 To 199
			TemparrData(ArrayCounter, 1) = System.DBNull.Value
			TemparrData(ArrayCounter, 2) = System.DBNull.Value
			TemparrDataConvert(ArrayCounter, 1) = System.DBNull.Value
			TemparrDataConvert(ArrayCounter, 2) = System.DBNull.Value
			' TimearrData shares the temperature arrays' 200 rows and is cleared row by row
			' alongside them.
			TimearrData(ArrayCounter, 1) = System.DBNull.Value
			TimearrData(ArrayCounter, 2) = System.DBNull.Value
		Next ArrayCounter

	End Sub

	Sub InitializeVals()

		LastTimeLogged(0) = System.DBNull.Value
		MoonStartCounter = 108
		MoonCounter = 100
		ViewSensorFrame = 1
		' URLs start as Nothing and both browser views as shown; LoadRegistrySettings fills a URL
		' only when a non-empty one is stored, so if this runs after it, the loaded URLs are lost.
		WebBrowserURL1 = Nothing
		WebBrowserURL2 = Nothing
		WebBrowserView1 = True
		WebBrowserView2 = True

		RainCurrentVal = 0
		RainYesterdayVal = 0
		RainTotalVal = 0
		RainResetMinuteVal = 0
		RainResetHourVal = 0
		RainResetDayVal = 0
		RainResetMonthVal = 0
		RainResetYearVal = 0

		WindGustVal = 0
		WindBearingVal = 0
		WindAveVal = 0
		WindMaxGust = 0
		WindMax5MinGust = 0
		' Object fields go back to Nothing and Single fields to 0, keeping each field's declared
		' type.
		OutsideWindChillVal = Nothing
		HighestGust = 0
		WindGustValConvert = 0
		WindBearingValConvert = 0
		WindAveValConvert = 0
		WindMaxGustConvert = 0
		WindMax5MinGustConvert = 0
		OutsideWindChillValConvert = Nothing
		HighestGustConvert = 0

		' Only the raw outside and inside readings are reset here; the matching Convert fields
		' keep whatever they hold.
		OutsideTempVal = Nothing
		OutsideDewVal = 0
		OutsideHumidVal = 0
		OutsideMaxTempVal = Nothing
		OutsideMinTempVal = Nothing

		OutsideTemp1Val = Nothing
		OutsideHumid1Val = 0
		OutsideDew1Val = 0
		OutsideMaxTemp1Val = Nothing
		OutsideMinTemp1Val = Nothing

		OutsideTemp2Val = Nothing
		OutsideHumid2Val = 0
		OutsideDew2Val = 0
		OutsideMaxTemp2Val = Nothing
		OutsideMinTemp2Val = Nothing

		OutsideTemp3Val = Nothing
		OutsideHumid3Val = 0
		OutsideDew3Val = 0
		OutsideMaxTemp3Val = Nothing
		OutsideMinTemp3Val = Nothing

		InsideTempVal = Nothing
		InsideDewVal = 0
		InsideHumVal = 0

		' The forecast starts as the string "0", not an empty string.
		ForcastStr = "0"

		BaroCurrentVal = 0
		BaroSeaVal = 0

		InsideMaxTempVal = Nothing
		InsideMinTempVal = Nothing

	End Sub

End Module
