' Pushes the current wind readings (bearing, gust, average speed, wind chill) into controls on the
' default instance of MainConsole, and draws the bearing pointer, the speed needle and the centre
' cap of the wind dials onto a Graphics supplied by the caller. UpdateWindData fills the text
' readouts, places the compass letters, tracks the maximum gusts and then calls SetBeaufortScale.
' UpdateWindChart keeps a rolling 200-slot history of gust, bearing and time, scales the chart
' axes, and then hands the history to SendWindDataToChart. The speed unit stored under
' WeatherMachine/Conversion/Speed selects the per-unit branch in DrawWindSpeedLine,
' SetBeaufortScale and UpdateWindSpeedLabelPicture.
Imports Microsoft.VisualBasic.Compatibility

Module UpdateWindComponent
    Public Const PI = 3.14159265358979
    ''' <summary>
    ''' TwoPI turns a fraction of a full turn into radians for the Sin and Cos calls in the four
    ''' Give* helpers.
    ''' </summary>
    Public Const TwoPI = 2 * PI
    ''' <summary>
    ''' MinuteRatio and SecondRatio are fractions of the dial's half-size. They set the radius of
    ''' the bearing pointer's two base corners (0.35) and of its tip (0.68).
    ''' </summary>
    Public Const MinuteRatio As Single = 0.35
    Public Const SecondRatio As Single = 0.68
    ''' <summary>
    ''' HourRatio is a field rather than a constant because DrawWindSpeedLine switches it between
    ''' 0.55 and 0.2. It is left at 0.2 after every call.
    ''' </summary>
    Public HourRatio As Single = 0.55

    ''' <summary>
    ''' Refreshes the wind text fields and the compass letter from the module's converted wind
    ''' values. It then runs the Beaufort lookup and updates the all-time and five-minute gust
    ''' maxima.
    ''' </summary>
    Public Function UpdateWindData()
        MainConsole.DefInstance.GustDirection.Text = WindBearingValConvert & "°"

        MainConsole.DefInstance.Image1.Refresh()
        MainConsole.DefInstance.Picture1.Refresh()
        ' Int floors the bearing before the range test, so 22.9 becomes 22 and shows "N", and
        ' 337.6 becomes 337 and shows "NW". A negative bearing matches no case and leaves the
        ' previous letter in place.
        Dim xx As Single = Int(WindBearingValConvert)
        Select Case xx
            Case 0 To 22
                ' Positions are given in twips and converted to pixels. Single letters use left
                ' 505 and width 195, while the two-letter labels start further left at 465 with a
                ' wider box.
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(505)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(195)
                MainConsole.DefInstance.CompassDirection.Text = "N"
            Case 23 To 67
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(465)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(325)
                MainConsole.DefInstance.CompassDirection.Text = "NE"
            Case 68 To 112
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(505)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(195)
                MainConsole.DefInstance.CompassDirection.Text = "E"
            Case 113 To 157
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(465)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(305)
                MainConsole.DefInstance.CompassDirection.Text = "SE"
            Case 158 To 202
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(505)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(195)
                MainConsole.DefInstance.CompassDirection.Text = "S"
            Case 203 To 247
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(465)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(355)
                MainConsole.DefInstance.CompassDirection.Text = "SW"
            Case 248 To 292
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(505)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(195)
                MainConsole.DefInstance.CompassDirection.Text = "W"
            Case 293 To 337
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(465)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(385)
                MainConsole.DefInstance.CompassDirection.Text = "NW"
            ' Anything above 337 wraps back to "N", which closes the 45-degree sector that
            ' straddles north.
            Case Is > 337
                MainConsole.DefInstance.CompassDirection.Left = VB6.TwipsToPixelsX(505)
                MainConsole.DefInstance.CompassDirection.Width = VB6.TwipsToPixelsX(195)
                MainConsole.DefInstance.CompassDirection.Text = "N"
        End Select

        MainConsole.DefInstance.GustSpeed.Text = WindGustValConvert & SpeedStandardConstStr
        MainConsole.DefInstance.AverageSpeed.Text = WindAveValConvert & SpeedStandardConstStr

        ' The Beaufort label is chosen from the gust value, not the average speed.
        SetBeaufortScale()

        ' The test uses <=, so a gust equal to the stored maximum still moves the recorded time to
        ' the latest occurrence.
        If WindMaxGustConvert <= WindGustValConvert Then
            WindMaxGustConvert = WindGustValConvert
            MainConsole.DefInstance.MaxGust.Text = WindGustValConvert & SpeedStandardConstStr
            ' TimeOfDay carries only a time, so its OA date is the fraction of a day. Adding that
            ' fraction to today's whole-day OA number gives the current date and time as one
            ' value.
            WindMaxGustTimeDate = System.DateTime.FromOADate(TimeOfDay.ToOADate + Today.ToOADate)
            MainConsole.DefInstance.WindMaxGustTimeDateLabel.Text = WindMaxGustTimeDate
        End If

        ' The five-minute maximum is only ever raised here, and a gust equal to it does not
        ' rewrite it.
        If WindMax5MinGust < WindGustValConvert Then
            WindMax5MinGust = WindGustValConvert
        End If

        MainConsole.DefInstance.WindChill.Text = OutsideWindChillValConvert & TempStandardConstStr
    End Function

    ''' <summary>
    ''' Fills a gray triangle on a dial centred at (41, 40). The tip lies on the raw bearing at
    ''' radius 0.68 of the half-size, and the two base corners lie at bearing ±20 degrees at radius
    ''' 0.35. For a bearing of 90, the tip is at (41+round(27.88), 40) = (69, 40) and the base
    ''' corners are at (54, 45) and (54, 35).
    ''' </summary>
    Public Sub DrawDirection(ByVal f As Graphics)
        Dim myPoints() As PointF
        Dim myBrush As New SolidBrush(System.Drawing.Color.Gray)

        Dim MidX As Integer = 41 'Width/2
        Dim MidY As Integer = 40 'Height/2
        Dim x1, x2, x3 As Single
        Dim y1, y2, y3 As Single

        ' Offsetting the angle by +20 and -20 degrees spreads the two base corners, so the shape
        ' narrows to a point along the bearing.
        x1 = MidX + GiveX(WindBearingVal + 20, MidX, MinuteRatio)
        ' Sine drives x and cosine drives y, so 0 degrees points up and angles run clockwise like
        ' a compass. The y offset is subtracted because screen y grows downward.
        y1 = MidY - GiveY(WindBearingVal + 20, MidY, MinuteRatio)
        x2 = MidX + GiveX(WindBearingVal - 20, MidX, MinuteRatio)
        y2 = MidY - GiveY(WindBearingVal - 20, MidY, MinuteRatio)

        x3 = MidX + GiveX(WindBearingVal, MidX, SecondRatio)
        y3 = MidY - GiveY(WindBearingVal, MidY, SecondRatio)

        Dim p1, p2, p3 As PointF
        ' The tip comes first, so the polygon runs from the tip to the +20 corner to the -20
        ' corner.
        p1 = New PointF(x3, y3)
        p2 = New PointF(x1, y1)
        p3 = New PointF(x2, y2)

        Dim m(0 To 2) As PointF
        m(0) = p1
        m(1) = p2
        m(2) = p3

        myPoints = m

        f.FillPolygon(myBrush, myPoints)
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Converts a bearing in degrees to a horizontal offset of MaxX*Ratio*sin. Assigning the Double
    ''' result to a Short rounds it to the nearest whole pixel.
    ''' </summary>
    Private Function GiveX(ByVal Angle As Short, ByVal MaxX As Short, ByVal Ratio As Single) As Short
        GiveX = MaxX * Ratio * Math.Sin(Angle / 360 * TwoPI)
    End Function

    ''' <summary>
    ''' Vertical counterpart of GiveX using cosine, rounded to a Short in the same way.
    ''' </summary>
    Private Function GiveY(ByVal Angle As Short, ByVal MaxY As Short, ByVal Ratio As Single) As Short
        GiveY = MaxY * Ratio * Math.Cos(Angle / 360 * TwoPI)
    End Function

    ''' <summary>
    ''' Fills a blue needle for the gust speed on a dial centred at (42, 44), where a full turn of
    ''' the needle equals a unit-specific speed span. The tip sits at radius 0.55, and two back
    ''' points sit at radius 0.2, about 135 degrees either side of the tip direction. For 10 mph the
    ''' angle is (10+50)/80 of a turn = 270 degrees, so the tip lands at (19, 44) and the back
    ''' points at (48, 38) and (48, 50).
    ''' </summary>
    Public Sub DrawWindSpeedLine(ByVal g As Graphics)
        Dim myBrush As New SolidBrush(System.Drawing.Color.Blue)

        Dim HourArrowColor As Single

        Dim BaseX As Integer = 42
        Dim BaseY As Integer = 44

        Dim x1, x2, x3 As Integer
        Dim y1, y2, y3 As Integer

        Dim MSing As Single
        Dim HourArrow1Sing As Single
        Dim HourArrow2Sing As Single

        ' Reads the same unit setting that SetBeaufortScale and UpdateWindSpeedLabelPicture read.
        Dim GetUnit As String = GetSetting("WeatherMachine", "Conversion", "Speed")

        'Radius Modifiers for different units
        If GetUnit = "mph" Then
            ' HourArrowColor is the speed span of one full turn, and MSing rotates zero speed to
            ' about 225 degrees. HourArrow1Sing and HourArrow2Sing add about 135 and 225 degrees
            ' for the back points. For mph, a 30 mph gust gives (30+50)/80 = 1 turn, so the needle
            ' points straight up.
            MSing = 50
            HourArrowColor = 80
            HourArrow1Sing = 30
            HourArrow2Sing = 50
        ElseIf GetUnit = "kph" Then
            MSing = 83
            HourArrowColor = 133
            HourArrow1Sing = 50
            HourArrow2Sing = 83
        ElseIf GetUnit = "m/s" Then
            MSing = 23
            HourArrowColor = 37
            HourArrow1Sing = 14
            HourArrow2Sing = 23
        ElseIf GetUnit = "knots" Then
            MSing = 45
            HourArrowColor = 72
            HourArrow1Sing = 27
            HourArrow2Sing = 45
        End If

        ' HourRatio must be set back to 0.55 here because the previous call left it at 0.2 for the
        ' back points.
        HourRatio = 0.55

        ' The needle tip is computed from the gust plus the zero offset MSing, so the needle turns
        ' clockwise as speed rises.
        x1 = BaseX + GiveXWindSpeed(WindGustValConvert + MSing, BaseX, HourRatio, HourArrowColor)
        y1 = BaseY - GiveYWindSpeed(WindGustValConvert + MSing, BaseY, HourRatio, HourArrowColor)
        x3 = BaseX
        y3 = BaseY

        Dim p1, p2, p3, p4 As PointF
        p1 = New PointF(x3, y3)
        p2 = New PointF(x1, y1)

        ' The smaller ratio pulls the two back points in close to the centre, which gives the
        ' needle its narrow tail.
        HourRatio = 0.2

        ' Adding HourArrow1Sing turns the point about 135 degrees past the tip direction.
        ' HourArrow2Sing turns it about 225 degrees, which is the same as 135 degrees the other
        ' way, so the tail is symmetric.
        x2 = BaseX + GiveXWindSpeed(WindGustValConvert + MSing + HourArrow1Sing, BaseX, HourRatio, HourArrowColor)
        y2 = BaseY - GiveYWindSpeed(WindGustValConvert + MSing + HourArrow1Sing, BaseY, HourRatio, HourArrowColor)
        Dim x4, y4 As Integer
        x4 = BaseX + GiveXWindSpeed(WindGustValConvert + MSing + HourArrow2Sing, BaseX, HourRatio, HourArrowColor)
        y4 = BaseY - GiveYWindSpeed(WindGustValConvert + MSing + HourArrow2Sing, BaseY, HourRatio, HourArrowColor)

        p3 = New PointF(x2, y2)
        p4 = New PointF(x4, y4)

        Dim myPoints() As PointF
        Dim myPoints1() As PointF
        Dim myPoints2() As PointF

        Dim m(0 To 2) As PointF
        m(0) = p1
        m(1) = p2
        m(2) = p3

        myPoints = m

        Dim n(0 To 2) As PointF
        n(0) = p1
        n(1) = p2
        n(2) = p4

        myPoints1 = n

        Dim j(0 To 2) As PointF
        j(0) = p2
        j(1) = p3
        j(2) = p4
        myPoints2 = j

        ' The drawn triangle uses the tip and the two back points, so the dial centre itself is
        ' not a vertex.
        g.FillPolygon(myBrush, myPoints2)
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Angle is a speed, and CircleRatio is the speed span of one full turn. The sine of
    ''' Angle/CircleRatio of a turn is scaled by MaxX*Ratio and rounded to a Short.
    ''' </summary>
    Private Function GiveXWindSpeed(ByVal Angle As Single, ByVal MaxX As Short, ByVal Ratio As Single, ByRef CircleRatio As Single) As Short
        GiveXWindSpeed = MaxX * Ratio * Math.Sin(Angle / CircleRatio * TwoPI)
    End Function

    ''' <summary>
    ''' Vertical counterpart of GiveXWindSpeed using cosine. The caller subtracts it from BaseY
    ''' because screen y grows downward.
    ''' </summary>
    Private Function GiveYWindSpeed(ByVal Angle As Single, ByVal MaxY As Short, ByVal Ratio As Single, ByRef CircleRatio As Single) As Short
        GiveYWindSpeed = MaxY * Ratio * Math.Cos(Angle / CircleRatio * TwoPI)
    End Function

    ''' <summary>
    ''' Chooses the Beaufort force label for the current gust, using the boundary table for the
    ''' configured speed unit. If the unit matches none of the four names, the label is left
    ''' unchanged.
    ''' </summary>
    Public Function SetBeaufortScale()
        Dim GetUnit As String = GetSetting("WeatherMachine", "Conversion", "Speed")
        If GetUnit = "mph" Then
            ' Each Case is an inclusive range. A gust between two ranges, such as 0.95 mph, or
            ' above the top bound, matches nothing and keeps the previous label text.
            Select Case WindGustValConvert
                Case 0 To 0.9
                    ' The resource id is LangID plus a per-force offset, so the same offsets pick
                    ' the label in whichever language block LangID selects.
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce0)
                Case 1 To 3
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce1)
                Case 3.1 To 7
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce2)
                Case 7.1 To 12
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce3)
                Case 12.1 To 18
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce4)
                Case 18.1 To 24
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce5)
                Case 24.1 To 31
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce6)
                Case 31.1 To 38
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce7)
                Case 38.1 To 46
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce8)
                Case 46.1 To 54
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce9)
                Case 54.1 To 63
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce10)
                Case 63.1 To 72
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce11)
                Case 72.1 To 100
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce12)
            End Select
        ElseIf GetUnit = "kph" Then
            Select Case WindGustValConvert
                Case 0 To 0.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce0)
                ' The kph table follows the mph bands at a larger scale. For example, 20 kph falls
                ' in 19.1 to 28 and shows force 4.
                Case 1 To 5
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce1)
                Case 5.1 To 11
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce2)
                Case 11.1 To 19
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce3)
                Case 19.1 To 28
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce4)
                Case 28.1 To 38
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce5)
                Case 38.1 To 49
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce6)
                Case 49.1 To 61
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce7)
                Case 61.1 To 74
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce8)
                Case 74.1 To 88
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce9)
                Case 88.1 To 102
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce10)
                Case 102.1 To 117
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce11)
                Case 117.1 To 200
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce12)
            End Select
        ElseIf GetUnit = "m/s" Then
            Select Case WindGustValConvert
                ' The m/s bands are split at tenths, and force 0 stops at 0.29 so that 0.3 already
                ' counts as force 1.
                Case 0 To 0.29
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce0)
                Case 0.3 To 1.5
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce1)
                Case 1.6 To 3.3
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce2)
                Case 3.4 To 5.4
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce3)
                Case 5.5 To 7.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce4)
                Case 8 To 10.7
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce5)
                Case 10.8 To 13.8
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce6)
                Case 13.9 To 17.1
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce7)
                Case 17.2 To 20.7
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce8)
                Case 20.8 To 24.4
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce9)
                Case 24.5 To 28.4
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce10)
                Case 28.5 To 32.6
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce11)
                Case 32.7 To 200
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce12)
            End Select
        ElseIf GetUnit = "knots" Then
            Select Case WindGustValConvert
                ' Knot bands end at .9 below the next whole number. For example, 16.9 knots is
                ' force 4 and 17 knots is force 5.
                Case 0 To 0.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce0)
                Case 1 To 3.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce1)
                Case 4 To 6.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce2)
                Case 7 To 10.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce3)
                Case 11 To 16.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce4)
                Case 17 To 21.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce5)
                Case 22 To 27.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce6)
                Case 28 To 33.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce7)
                Case 34 To 40.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce8)
                Case 41 To 47.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce9)
                Case 48 To 55.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce10)
                Case 56 To 63.9
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce11)
                Case 64 To 200
                    MainConsole.DefInstance.BeaufortLabel.Text = VB6.LoadResString(LangID + constForce12)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Appends the current gust, bearing and time to a 200-slot history, dropping the oldest entry.
    ''' It sets the chart title and axis scales from that history, then refreshes the chart data.
    ''' </summary>
    Public Function UpdateWindChart()
        'Trend reading for WindGust
        Dim i As Object
        ' HighestGust is recomputed from scratch over the whole window each time, so a gust that
        ' scrolls out of the history no longer affects the axis.
        HighestGust = 0
        ' Shifts slots 1 to 199 down by one, so slot 0 loses its oldest reading and slot 199 is
        ' free for the new one.
        For i = 0 To 198
            WindarrDataConvert(i, 1) = WindarrDataConvert(i + 1, 1)
            WindarrDataConvert(i, 2) = WindarrDataConvert(i + 1, 2)
            TimearrData(i, 2) = TimearrData(i + 1, 2)
        Next
        WindarrDataConvert(199, 1) = WindGustValConvert
        WindarrDataConvert(199, 2) = WindBearingValConvert
        TimearrData(199, 2) = TimeOfDay
        ' Until 200 readings have been collected, the early slots still hold DBNull. In that case
        ' the title uses the first slot that has a time.
        If IsDBNull(TimearrData(0, 2)) Then
            i = 0
            ' Slot 199 was just filled, so the scan always stops at or before index 199.
            Do Until Not IsDBNull(TimearrData(i, 2)) Or i > 199
                i = i + 1
            Loop
            MainConsole.DefInstance.Frame7.Text = "Wind Speeds since " & TimearrData(i, 2)
        Else
            MainConsole.DefInstance.Frame7.Text = "Wind Speeds since " & TimearrData(0, 2)
        End If
        For i = 0 To 199
            ' Slots without a reading are skipped, so they cannot affect the maximum.
            If Not IsDBNull(WindarrDataConvert(i, 1)) Then
                If WindarrDataConvert(i, 1) > HighestGust Then
                    HighestGust = WindarrDataConvert(i, 1)
                End If
            End If
        Next

        Dim vax As MSChart20Lib.ValueScale

        ' The primary Y axis is fixed to 0 to 360, the range of a compass bearing. With four major
        ' divisions it is marked every 90 units.
        vax = MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
        vax.Auto = False
        vax.Maximum = 360
        vax.Minimum = 0
        vax.MajorDivision = 4
        vax = Nothing

        Dim vax2 As MSChart20Lib.ValueScale

        vax2 = MainConsole.DefInstance.MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale
        vax2.Auto = False
        ' The secondary axis tops out 10 percent above the highest gust, rounded. For example, 23
        ' gives 25.3, which rounds to 25.
        vax2.Maximum = System.Math.Round(HighestGust + (HighestGust * 0.1), 0)
        vax2.Minimum = 0
        vax2.MajorDivision = 4
        vax2 = Nothing

        SendWindDataToChart()

    End Function

    ''' <summary>
    ''' Builds the chart grid from the history. Column 1 holds the time label, column 2 the gust and
    ''' column 3 the bearing, and the grid is copied into the chart.
    ''' </summary>
    Public Sub SendWindDataToChart()
        Dim i As Object
        For i = 0 To 199
            If IsDBNull(TimearrData(i, 2)) Then
                ' Empty history slots get a single space as their time label, while their data
                ' columns are copied as they are.
                WindChartArr(i, 1) = " "
            Else
                ' With a 12-hour clock format ending in AM or PM, the seconds are cut out.
                ' "3:45:12 PM" keeps its first 10-6=4 characters, "3:45", plus " PM", giving "3:45
                ' PM". Formats without a trailing M are used unchanged.
                If Right(VB6.Format(TimearrData(i, 2), "Long Time"), 1) = "M" Then
                    WindChartArr(i, 1) = Mid(VB6.Format(TimearrData(i, 2), "Long Time"), 1, Len(VB6.Format(TimearrData(i, 2), "Long Time")) - 6) & Right(VB6.Format(TimearrData(i, 2), "Long Time"), 3)
                Else
                    WindChartArr(i, 1) = VB6.Format(TimearrData(i, 2), "Long Time")
                End If
            End If
            WindChartArr(i, 2) = WindarrDataConvert(i, 1)
            WindChartArr(i, 3) = WindarrDataConvert(i, 2)
        Next
        ' The chart receives a copy of WindChartArr made by CopyArray.
        MainConsole.DefInstance.MSChart1.ChartData = VB6.CopyArray(WindChartArr)
    End Sub

    ''' <summary>
    ''' Sets the gust caption with the unit suffix and swaps the dial background image for the
    ''' configured unit. It reads the same setting that DrawWindSpeedLine uses to scale its needle.
    ''' </summary>
    Public Sub UpdateWindSpeedLabelPicture()
        MainConsole.DefInstance.GustLabel.Text = VB6.LoadResString(LangID + constWindSpeed) & " (" & SpeedStandardConstStr & ")"
        Dim GetUnit As String = GetSetting("WeatherMachine", "Conversion", "Speed")
        If GetUnit = "mph" Then
            MainConsole.DefInstance.Picture1.BackgroundImage = MainConsole.DefInstance.MPHPicture.Image
        ElseIf GetUnit = "kph" Then
            MainConsole.DefInstance.Picture1.BackgroundImage = MainConsole.DefInstance.KPHPicture.Image
        ElseIf GetUnit = "m/s" Then
            MainConsole.DefInstance.Picture1.BackgroundImage = MainConsole.DefInstance.msPicture.Image
        ElseIf GetUnit = "knots" Then
            MainConsole.DefInstance.Picture1.BackgroundImage = MainConsole.DefInstance.knotPicture.Image
        End If

    End Sub

    ''' <summary>
    ''' Fills a black 13-pixel disc spanning 37 to 50 on both axes, which covers the speed needle's
    ''' centre at (42, 44).
    ''' </summary>
    Public Sub UpdateWindDialCircle(ByVal g As Graphics)
        Dim myBrush As New SolidBrush(System.Drawing.Color.Black)
        g.FillEllipse(myBrush, 37, 37, 13, 13)
        myBrush.Dispose()
    End Sub

End Module
