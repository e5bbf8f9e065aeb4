' Presents a unit-selection dialog for temperature, speed, length and pressure. On load it
' restores the last choices from the WeatherMachine settings. On OK it saves the choices, then
' reconverts and redraws every readout on the main console. Load runs LoadStrings and then
' SetOptionSettings, while OK calls SetRegistryOptions before SetStandards and the conversion and
' update routines. A shared default instance exposes the form as DefInstance, and the option
' methods read and set the radio buttons through that instance rather than through Me.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class MeasureStandard
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' Shared default form; DefInstance builds a new one whenever this is Nothing or the previous
	''' form has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As MeasureStandard
	''' <summary>
	''' True only while the DefInstance getter is constructing a form, so the constructor knows it
	''' is being built as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Always returns a live form, creating one on first use or after the last one was closed; the
	''' setter stores any form, including Nothing.
	''' </summary>
	Public Shared Property DefInstance() As MeasureStandard
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New MeasureStandard()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' A new form becomes the default when DefInstance is building it, or when its type declares
	''' the program's entry point; any reflection failure is swallowed and no default is set.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
        InitializeComponent()
	End Sub
#End Region 
	''' <summary>
	''' Closes without saving, so stored settings and the console displays are unchanged.
	''' </summary>
	Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Captions are set first, then the saved units are checked; a unit group with no saved value
	''' keeps the designer's checked state.
	''' </summary>
	Private Sub MeasureStandard_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		LoadStrings()
		SetOptionSettings()
	End Sub
	
	Public Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		' Reset so the scan below finds the peak of the freshly converted wind array rather than
		' one left in the previous unit.
		InitializeVars.HighestGust = 0
		Dim LowTempInC As Single = - 150
		Dim HighTempInC As Single = 150
		Dim c As Short
		SetRegistryOptions()
		SetStandards()
		ConvertWindSpeedArray()
		
		' Walks all 200 rows, skipping DBNull, and keeps the largest column-1 value as the highest
		' gust.
		For c = 0 To 199 Step 1
			If Not IsDBNull(WindarrDataConvert(c, 1)) Then
				If WindarrDataConvert(c, 1) > InitializeVars.HighestGust Then
					InitializeVars.HighestGust = WindarrDataConvert(c, 1)
				End If
			End If
		Next c
		' Fixes the primary Y axis at 0 to 360 in four divisions, so each division spans 90.
		With MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
			.Auto = False
			.Maximum = 360
			.Minimum = 0
			.MajorDivision = 4
		End With
		With MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale
			.Auto = False
			' Adds 10 percent headroom and rounds to a whole number, so a gust of 23 gives
			' Round(25.3) = 25; if every row was DBNull the maximum stays 0.
			.Maximum = System.Math.Round(InitializeVars.HighestGust + (InitializeVars.HighestGust * 0.1), 0)
			.Minimum = 0
			.MajorDivision = 4
		End With
		UpdateWindComponent.SendWindDataToChart()
		' The caption uses the column-2 timestamp of row 0 when it is present; otherwise it
		' searches forward for the first non-DBNull row.
		If IsDBNull(TimearrData(0, 2)) Then
			c = 0
			Do While IsDBNull(TimearrData(c, 2)) Or c > 199
				c = c + 1
				' Clamps the index at 199 to stay within the 200 rows; if that row is also DBNull,
				' the caption is left as it was.
				If c = 200 Then
					c = 199
                    Exit Do
                End If
            Loop
            If IsDBNull(TimearrData(c, 2)) Then
            Else
                MainConsole.DefInstance.Frame7.Text = LoadResString(InitializeVars.LangID + constWindSpeedssince) & TimearrData(c, 2)
            End If
        Else
            MainConsole.DefInstance.Frame7.Text = LoadResString(InitializeVars.LangID + constWindSpeedssince) & TimearrData(0, 2)
		End If
		' Each data set is converted before its matching update call, so the wind, temperature,
		' inside, outside, the three sensors, barometer and rain displays redraw in the newly
		' chosen units.
		ConvertWindDataSet()
		UpdateWindComponent.UpdateWindData()
		' Joins the converted gust value to the speed unit suffix for the label.
		MainConsole.DefInstance.MaxGust.Text = WindMaxGustConvert & SpeedStandardConstStr
		MainConsole.DefInstance.WindMaxGustTimeDateLabel.Text = WindMaxGustTimeDate
		
		ConvertTempArray()
		UpdateTempChart.InitializeData()
		ConvertInsideDataSet()
		UpdateInsideComponent.UpdateInsideData()
		ConvertOutsideDataSet()
		UpdateOutsideComponent.UpdateOutsideData()
		
		ConvertOutsideDataSetSensor1()
		UpdateOutsideSensor1Component.UpdateOutsideSensor1Data()
		ConvertOutsideDataSetSensor2()
		UpdateOutsideSensor2Component.UpdateOutsideSensor2Data()
		ConvertOutsideDataSetSensor3()
		UpdateOutsideSensor3Component.UpdateOutsideSensor3Data()
		
		ConvertBaroArray()
		UpdateInsideComponent.UpdateBaroChart()
		UpdateBarometricData()
		UpdateInsideComponent.UpdateBaroCaptions()
		
		ConvertRainDataSet()
		UpdateRainComponent.UpdateRainData()
		
		' Closes only after every display has been refreshed.
		Me.Close()
		
	End Sub
	
	Private Sub LoadStrings()
		' Each resource ID is LangID plus a per-string constant, so LangID selects the language
		' block.
		DefInstance.Text = LoadResString(LangID + constMeasurestandard)
		Frame1.Text = LoadResString(LangID + constSpeed)
		Frame2.Text = LoadResString(LangID + constTemperature)
		mph.Text = LoadResString(LangID + constmph)
		kph.Text = LoadResString(LangID + constkph)
		Farenheit.Text = LoadResString(LangID + constFarenheit)
		Celcius.Text = LoadResString(LangID + constCelcius)
		OKButton.Text = LoadResString(LangID + constOK)
		CancelDialogButton.Text = LoadResString(LangID + constCancel)
	End Sub
	
	''' <summary>
	''' Writes one value per unit group under WeatherMachine/Conversion; the first checked button in
	''' each chain decides, and a group with nothing checked keeps its previous saved value. The
	''' exact strings, such as "Celcius", "inch" and "m/s", must match what SetOptionSettings
	''' compares against.
	''' </summary>
	Private Sub SetRegistryOptions()
		If DefInstance.Celcius.Checked = True Then
			SaveSetting("WeatherMachine", "Conversion", "Temperature", "Celcius")
		ElseIf DefInstance.Farenheit.Checked = True Then 
			SaveSetting("WeatherMachine", "Conversion", "Temperature", "Farenheit")
        End If
        If DefInstance.kph.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Speed", "kph")
        ElseIf DefInstance.mph.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Speed", "mph")
        ElseIf DefInstance.knots.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Speed", "knots")
        ElseIf DefInstance.ms.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Speed", "m/s")
        End If
        If DefInstance.mm.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Length", "mm")
        ElseIf DefInstance.cm.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Length", "cm")
        ElseIf DefInstance.inches.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Length", "inch")
        End If

        If DefInstance.mb.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Pressure", "mb")
        ElseIf DefInstance.hPa.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Pressure", "hPa")
        ElseIf DefInstance.inHg.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Pressure", "inHg")
        ElseIf DefInstance.mmHg.Checked = True Then
            SaveSetting("WeatherMachine", "Conversion", "Pressure", "mmHg")
        End If
    End Sub

    Private Sub SetOptionSettings()
        ' Each group is read with an empty default, so a missing or unrecognised value matches no
        ' branch and leaves that group's buttons untouched.
        Dim CelcFarStr As String = GetSetting("WeatherMachine", "Conversion", "Temperature", "")
        If CelcFarStr = "Celcius" Then
            DefInstance.Celcius.Checked = True
            DefInstance.Farenheit.Checked = False
        ElseIf CelcFarStr = "Farenheit" Then
            DefInstance.Celcius.Checked = False
            DefInstance.Farenheit.Checked = True
        End If
        Dim knotsStr As String = GetSetting("WeatherMachine", "Conversion", "Speed", "")
        ' Each branch checks one button and explicitly clears the others in the group, so exactly
        ' one speed option shows as selected.
        If knotsStr = "kph" Then
            DefInstance.kph.Checked = True
            DefInstance.mph.Checked = False
            DefInstance.knots.Checked = False
            DefInstance.ms.Checked = False
        ElseIf knotsStr = "mph" Then
            DefInstance.kph.Checked = False
            DefInstance.mph.Checked = True
            DefInstance.knots.Checked = False
            DefInstance.ms.Checked = False
        ElseIf knotsStr = "m/s" Then
            DefInstance.kph.Checked = False
            DefInstance.mph.Checked = False
            DefInstance.knots.Checked = False
            DefInstance.ms.Checked = True
        ElseIf knotsStr = "knots" Then
            DefInstance.kph.Checked = False
            DefInstance.mph.Checked = False
            DefInstance.knots.Checked = True
            DefInstance.ms.Checked = False
        End If
        Dim mmInchesStr As String = GetSetting("WeatherMachine", "Conversion", "Length", "")
        If mmInchesStr = "mm" Then
            DefInstance.mm.Checked = True
            DefInstance.cm.Checked = False
            DefInstance.inches.Checked = False
        ElseIf mmInchesStr = "cm" Then
            DefInstance.mm.Checked = False
            DefInstance.cm.Checked = True
            DefInstance.inches.Checked = False
        ElseIf mmInchesStr = "inch" Then
            DefInstance.mm.Checked = False
            DefInstance.cm.Checked = False
            DefInstance.inches.Checked = True
        End If
        ' Pressure follows the same pattern; "mb" and "hPa" are stored as distinct values even
        ' though both are checked here independently.
        Dim mbinHgStr As String = GetSetting("WeatherMachine", "Conversion", "Pressure", "")
        If mbinHgStr = "mb" Then
            DefInstance.mb.Checked = True
            DefInstance.hPa.Checked = False
            DefInstance.inHg.Checked = False
            DefInstance.mmHg.Checked = False
        ElseIf mbinHgStr = "hPa" Then
            DefInstance.mb.Checked = False
            DefInstance.hPa.Checked = True
            DefInstance.inHg.Checked = False
            DefInstance.mmHg.Checked = False
        ElseIf mbinHgStr = "inHg" Then
            DefInstance.mb.Checked = False
            DefInstance.hPa.Checked = False
            DefInstance.inHg.Checked = True
            DefInstance.mmHg.Checked = False
        ElseIf mbinHgStr = "mmHg" Then
            DefInstance.mb.Checked = False
            DefInstance.hPa.Checked = False
            DefInstance.inHg.Checked = False
            DefInstance.mmHg.Checked = True
        End If
    End Sub
End Class
