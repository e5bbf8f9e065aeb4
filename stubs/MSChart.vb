' Stand-in for the MSChart ActiveX control (AxMSChart20Lib.AxMSChart and the MSChart20Lib types), a
' renderer that is not on this machine. A plain chart: it keeps ChartData (a two-dimensional array;
' the column of strings holds the row labels) and the axis settings, and paints each numeric column
' as a line through its points within its axis range: the first on Y2 once Y2 has a range of its
' own, the others on Y.

Imports System.Collections.Generic

Namespace MSChart20Lib

    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
        VtChAxisIdY2 = 2
    End Enum

    Public Enum VtChAxisTickStyle
        VtChAxisTickStyleNone = 0
    End Enum

    Public Enum VtOrientation
        VtOrientationHorizontal = 0
    End Enum

    Public Enum VtHorizontalAlignment
        VtHorizontalAlignmentFill = 3
    End Enum

    Public Enum VtVerticalAlignment
        VtVerticalAlignmentBottom = 2
    End Enum

    Public Enum VtBrushStyle
        VtBrushStyleSolid = 1
    End Enum

    Public Class ValueScale
        Public Property Auto As Boolean = True
        Public Property Maximum As Double
        Public Property Minimum As Double
        Public Property MajorDivision As Short
    End Class

    Public Class Tick
        Public Property Style As VtChAxisTickStyle
    End Class

    Public Class TextLayout
        Public Property Orientation As VtOrientation
        Public Property HorzAlignment As VtHorizontalAlignment
        Public Property VertAlignment As VtVerticalAlignment
    End Class

    Public Class Label
        Public Property Auto As Boolean = True
        Public ReadOnly Property TextLayout As New TextLayout
    End Class

    Public Class Labels
        Private ReadOnly Items As New Dictionary(Of Object, Label)
        Public ReadOnly Property Item(ByVal Index As Object) As Label
            Get
                If Not Items.ContainsKey(Index) Then Items(Index) = New Label
                Return Items(Index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Tick, Labels and their TextLayout are only stored: no axis, tick mark or label is drawn
    ''' here, whereas the real control draws them by these settings.
    ''' </summary>
    Public Class Axis
        Public ReadOnly Property Tick As New Tick
        Public ReadOnly Property Labels As New Labels
        Public ReadOnly Property ValueScale As New ValueScale
    End Class

    Public Class Frame
        Public Property Style As Integer
    End Class

    Public Class Backdrop
        Public ReadOnly Property Frame As New Frame
    End Class

    Public Class FillColor
        Public Property Color As Color = Color.White
        Public Sub [Set](ByVal Red As Short, ByVal Green As Short, ByVal Blue As Short)
            Color = Color.FromArgb(Red, Green, Blue)
        End Sub
    End Class

    Public Class Brush
        Public Property Style As VtBrushStyle
        Public ReadOnly Property FillColor As New FillColor
    End Class

    Public Class Wall
        Public ReadOnly Property Brush As New Brush
    End Class

    Public Class Plot
        Private ReadOnly Axes As New Dictionary(Of VtChAxisId, Axis)
        Public ReadOnly Property Backdrop As New Backdrop
        Public ReadOnly Property Wall As New Wall
        Public ReadOnly Property Axis(ByVal AxisID As VtChAxisId) As Axis
            Get
                If Not Axes.ContainsKey(AxisID) Then Axes(AxisID) = New Axis
                Return Axes(AxisID)
            End Get
        End Property
    End Class

End Namespace

Namespace AxMSChart20Lib

    Public Class AxMSChart
        Inherits AxControl

        Private Data As Array
        ''' <summary>
        ''' DataSource is kept but never read, so only ChartData is charted here; the real control
        ''' charts the bound source's data.
        ''' </summary>
        Public Property DataSource As Object
        Public ReadOnly Property Plot As New MSChart20Lib.Plot

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property ChartData As Object
            Get
                Return Data
            End Get
            Set(ByVal Value As Object)
                Data = CType(Value, Array)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' The wall's fill colours the whole control here; the real control fills only the plot
            ' area behind the series.
            e.Graphics.Clear(If(Plot.Wall.Brush.Style = MSChart20Lib.VtBrushStyle.VtBrushStyleSolid, Plot.Wall.Brush.FillColor.Color, BackColor))
            e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
            If Data Is Nothing OrElse Data.Rank <> 2 OrElse Data.GetLength(0) < 2 Then Return
            ' Series colours come from this fixed cycle of four, which no property changes; the
            ' real control sets them per series through its SeriesCollection.
            Dim Colours() As Color = {Color.Red, Color.Blue, Color.Green, Color.Black}
            Dim Series As Integer = 0
            For Column As Integer = Data.GetLowerBound(1) To Data.GetUpperBound(1)
                If Not Numeric(Column) Then Continue For
                Dim Scale As MSChart20Lib.ValueScale = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
                If Series = 0 AndAlso Not Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Auto Then
                    Scale = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale
                End If
                DrawLine(e.Graphics, New Pen(Colours(Series Mod Colours.Length), 2), Column, Scale)
                Series += 1
            Next
        End Sub

        Private Function Numeric(ByVal Column As Integer) As Boolean
            For Row As Integer = Data.GetLowerBound(0) To Data.GetUpperBound(0)
                If IsNumeric(Data.GetValue(Row, Column)) Then Return True
            Next
            Return False
        End Function

        ' Rows run left to right; a row without a number leaves a gap in the line.
        Private Sub DrawLine(ByVal g As Graphics, ByVal Pen As Pen, ByVal Column As Integer, ByVal Scale As MSChart20Lib.ValueScale)
            Dim First As Integer = Data.GetLowerBound(0), Rows As Integer = Data.GetLength(0)
            Dim Low As Double = Scale.Minimum, High As Double = Scale.Maximum
            If Scale.Auto OrElse High <= Low Then
                Low = Double.MaxValue : High = Double.MinValue
                For Row As Integer = First To Data.GetUpperBound(0)
                    If IsNumeric(Data.GetValue(Row, Column)) Then
                        Low = Math.Min(Low, CDbl(Data.GetValue(Row, Column)))
                        High = Math.Max(High, CDbl(Data.GetValue(Row, Column)))
                    End If
                Next
                If High <= Low Then High = Low + 1 : Low -= 1
            End If
            Dim Previous As PointF? = Nothing
            For Row As Integer = First To Data.GetUpperBound(0)
                Dim Value As Object = Data.GetValue(Row, Column)
                If Not IsNumeric(Value) Then
                    Previous = Nothing
                    Continue For
                End If
                Dim Point As New PointF(CSng((Row - First) * (Width - 1) / (Rows - 1)), CSng((Height - 1) * (High - CDbl(Value)) / (High - Low)))
                If Previous.HasValue Then g.DrawLine(Pen, Previous.Value, Point)
                g.FillEllipse(Pen.Brush, Point.X - 2, Point.Y - 2, 4, 4)
                Previous = Point
            Next
        End Sub

    End Class

End Namespace
