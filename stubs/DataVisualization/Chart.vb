' Stand-in for the chart library (System.Windows.Forms.DataVisualization.Charting).
' Mono's copy of that assembly throws NotImplementedException as soon as a ChartArea or a Series
' is added, and no NuGet package serves it for net48, so PMP builds against this small one.
' This file is the Chart control: it keeps its areas, series, legends and titles, paints a plain
' chart of them (first chart area, first legend) and finds the data point under the mouse.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.Linq

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ' The values an axis runs between and the step of its ticks and grid lines.
        Private Structure AxisScale
            Public Min As Double
            Public Max As Double
            Public Interval As Double
        End Structure

        Private ReadOnly mChartAreas As ChartNamedElementCollection(Of ChartArea)
        Private ReadOnly mSeries As ChartNamedElementCollection(Of Series)
        Private ReadOnly mLegends As ChartNamedElementCollection(Of Legend)
        Private ReadOnly mTitles As ChartNamedElementCollection(Of Title)
        ' Where the last paint put the plot and what its edges stand for; HitTest works on these,
        ' so it matches what is on the screen.
        Private mPlot As Rectangle = Rectangle.Empty
        Private mScaleX As AxisScale
        Private mScaleY As AxisScale

        Public Sub New()
            mChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            mSeries = New ChartNamedElementCollection(Of Series)(Me)
            mLegends = New ChartNamedElementCollection(Of Legend)(Me)
            mTitles = New ChartNamedElementCollection(Of Title)(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

#Region " Collections "
        Public ReadOnly Property ChartAreas() As ChartNamedElementCollection(Of ChartArea)
            Get
                Return mChartAreas
            End Get
        End Property

        Public ReadOnly Property Series() As ChartNamedElementCollection(Of Series)
            Get
                Return mSeries
            End Get
        End Property

        Public ReadOnly Property Legends() As ChartNamedElementCollection(Of Legend)
            Get
                Return mLegends
            End Get
        End Property

        Public ReadOnly Property Titles() As ChartNamedElementCollection(Of Title)
            Get
                Return mTitles
            End Get
        End Property
#End Region

#Region " ISupportInitialize "
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
#End Region

#Region " Hit test "
        ''' <summary>
        ''' The data point nearest to (x, y) within a few pixels of where it was last drawn, as
        ''' ChartElementType.DataPoint with its series and index; otherwise ChartElementType.Nothing.
        ''' </summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
            Dim result As New HitTestResult()
            If mPlot.Width <= 0 OrElse mPlot.Height <= 0 Then Return result
            Dim nearest As Double = Double.MaxValue
            ' Only data points are found here; the library's HitTest also reports titles, legend
            ' items, axes, grid lines and the plotting area, which this stub gives back as
            ' ChartElementType.Nothing.
            For Each oSeries As Series In mSeries
                Dim tolerance As Double = 4 + oSeries.BorderWidth / 2.0
                Dim indexed As Boolean = IsIndexed(oSeries)
                For index As Integer = 0 To oSeries.Points.Count - 1
                    Dim p As PointF = ScreenPoint(oSeries, index, indexed)
                    If Single.IsNaN(p.Y) Then Continue For
                    Dim distance As Double = Math.Sqrt((p.X - x) ^ 2 + (p.Y - y) ^ 2)
                    If distance <= tolerance AndAlso distance < nearest Then
                        nearest = distance
                        result.ChartElementType = ChartElementType.DataPoint
                        result.Series = oSeries
                        result.PointIndex = index
                    End If
                Next
            Next
            Return result
        End Function
#End Region

#Region " Scales "
        ' Points added with AddY only (every XValue 0) are plotted by position: 1, 2, 3 ...
        Private Shared Function IsIndexed(ByVal oSeries As Series) As Boolean
            For Each point As DataPoint In oSeries.Points
                If point.XValue <> 0 Then Return False
            Next
            Return True
        End Function

        Private Function ScreenPoint(ByVal oSeries As Series, ByVal index As Integer, ByVal indexed As Boolean) As PointF
            Dim point As DataPoint = oSeries.Points(index)
            Dim xValue As Double = If(indexed, index + 1, point.XValue)
            If Double.IsNaN(xValue) OrElse Double.IsNaN(point.YValue) Then Return New PointF(Single.NaN, Single.NaN)
            Return New PointF(ToPixel(xValue, mScaleX, mPlot.Left, mPlot.Width), ToPixel(point.YValue, mScaleY, mPlot.Bottom, -mPlot.Height))
        End Function

        Private Shared Function ToPixel(ByVal value As Double, ByVal s As AxisScale, ByVal start As Integer, ByVal length As Integer) As Single
            Dim pixel As Double = start + (value - s.Min) / (s.Max - s.Min) * length
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, pixel)))
        End Function

        ' A round step (1, 2 or 5 times a power of ten) near the rough one.
        Private Shared Function NiceStep(ByVal rough As Double) As Double
            If Double.IsNaN(rough) OrElse Double.IsInfinity(rough) OrElse rough <= 0 Then Return 1
            Dim magnitude As Double = 10 ^ Math.Floor(Math.Log10(rough))
            Dim fraction As Double = rough / magnitude
            If fraction <= 1 Then Return magnitude
            If fraction <= 2 Then Return 2 * magnitude
            If fraction <= 5 Then Return 5 * magnitude
            Return 10 * magnitude
        End Function

        ' Bounds set on the axis are kept; a NaN bound comes from the data (low, high), starting
        ' from zero when the data are all positive, rounded out to the step.
        Private Shared Function MakeScale(ByVal axis As Axis, ByVal low As Double, ByVal high As Double) As AxisScale
            Dim autoMin As Boolean = Double.IsNaN(axis.Minimum)
            Dim autoMax As Boolean = Double.IsNaN(axis.Maximum)
            If Double.IsNaN(low) Then low = 0 : high = 1
            If autoMin AndAlso low > 0 Then low = 0
            Dim s As AxisScale
            s.Min = If(autoMin, low, axis.Minimum)
            s.Max = If(autoMax, high, axis.Maximum)
            If s.Max <= s.Min Then
                If autoMax Then s.Max = s.Min + 1 Else s.Min = s.Max - 1
            End If
            s.Interval = axis.Interval
            If Double.IsNaN(s.Interval) OrElse s.Interval <= 0 OrElse (s.Max - s.Min) / s.Interval > 200 Then
                s.Interval = NiceStep((s.Max - s.Min) / 5)
            End If
            If autoMin Then s.Min = Math.Floor(s.Min / s.Interval) * s.Interval
            If autoMax Then s.Max = Math.Ceiling(s.Max / s.Interval) * s.Interval
            If s.Max <= s.Min Then s.Max = s.Min + s.Interval
            Return s
        End Function

        Private Shared Function Ticks(ByVal s As AxisScale) As List(Of Double)
            Dim values As New List(Of Double)
            Dim index As Integer = 0
            Do While index <= 200
                Dim value As Double = s.Min + index * s.Interval
                If value > s.Max + s.Interval * 0.000001 Then Exit Do
                values.Add(Math.Round(value, 10))
                index += 1
            Loop
            Return values
        End Function

        Private Shared Function TickText(ByVal value As Double, ByVal format As String) As String
            If String.IsNullOrEmpty(format) Then Return value.ToString(CultureInfo.CurrentCulture)
            Return value.ToString(format, CultureInfo.CurrentCulture)
        End Function
#End Region

#Region " Painting "
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(BackColor)
            Dim bounds As Rectangle = ClientRectangle
            bounds.Inflate(-4, -4)
            mPlot = Rectangle.Empty

            ' Titles, stacked from the top.
            Using textBrush As New SolidBrush(ForeColor)
                For Each oTitle As Title In mTitles
                    Dim titleFont As Font = If(oTitle.Font, Font)
                    Dim size As SizeF = g.MeasureString(oTitle.Text, titleFont)
                    Dim left As Single = bounds.Left + (bounds.Width - size.Width) / 2
                    If (oTitle.Alignment And (ContentAlignment.TopLeft Or ContentAlignment.MiddleLeft Or ContentAlignment.BottomLeft)) <> 0 Then left = bounds.Left
                    If (oTitle.Alignment And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0 Then left = bounds.Right - size.Width
                    g.DrawString(oTitle.Text, titleFont, textBrush, left, bounds.Top)
                    bounds = Rectangle.FromLTRB(bounds.Left, bounds.Top + CInt(size.Height) + 2, bounds.Right, bounds.Bottom)
                Next
            End Using

            ' Only the first legend is drawn, and it lists every series, unlike the library, which
            ' draws every legend and puts each series in the legend that its Legend property
            ' names.
            If mLegends.Count > 0 AndAlso mSeries.Count > 0 Then bounds = PaintLegend(g, mLegends(0), bounds)
            ' Only the first chart area is laid out and painted, unlike the library, which draws
            ' every chart area in the collection.
            If mChartAreas.Count > 0 AndAlso bounds.Width > 40 AndAlso bounds.Height > 40 Then PaintArea(g, mChartAreas(0), bounds)
        End Sub

        Private Function LegendText(ByVal oSeries As Series) As String
            Return If(String.IsNullOrEmpty(oSeries.LegendText), oSeries.Name, oSeries.LegendText)
        End Function

        ' Draws the legend at its docking side and returns what is left of the bounds.
        Private Function PaintLegend(ByVal g As Graphics, ByVal oLegend As Legend, ByVal bounds As Rectangle) As Rectangle
            Const Swatch As Integer = 24
            Dim lineHeight As Integer = Font.Height + 4
            Dim widths As New List(Of Integer)
            For Each oSeries As Series In mSeries
                widths.Add(Swatch + 4 + CInt(Math.Ceiling(g.MeasureString(LegendText(oSeries), Font).Width)) + 8)
            Next
            Dim horizontal As Boolean = oLegend.Docking = Docking.Top OrElse oLegend.Docking = Docking.Bottom
            Dim box As Rectangle
            If horizontal Then
                box.Width = Math.Min(bounds.Width, 8 + widths.Sum())
                box.Height = lineHeight + 8
            Else
                box.Width = Math.Min(bounds.Width \ 2, 8 + widths.Max())
                box.Height = Math.Min(bounds.Height, mSeries.Count * lineHeight + 8)
            End If
            Dim free As Integer = If(horizontal, bounds.Width - box.Width, bounds.Height - box.Height)
            Dim offset As Integer = If(oLegend.Alignment = StringAlignment.Near, 0, If(oLegend.Alignment = StringAlignment.Center, free \ 2, free))
            Select Case oLegend.Docking
                Case Docking.Top
                    box.Location = New Point(bounds.Left + offset, bounds.Top)
                    bounds = Rectangle.FromLTRB(bounds.Left, box.Bottom + 6, bounds.Right, bounds.Bottom)
                Case Docking.Bottom
                    box.Location = New Point(bounds.Left + offset, bounds.Bottom - box.Height)
                    bounds = Rectangle.FromLTRB(bounds.Left, bounds.Top, bounds.Right, box.Top - 6)
                Case Docking.Left
                    box.Location = New Point(bounds.Left, bounds.Top + offset)
                    bounds = Rectangle.FromLTRB(box.Right + 6, bounds.Top, bounds.Right, bounds.Bottom)
                Case Else
                    box.Location = New Point(bounds.Right - box.Width, bounds.Top + offset)
                    bounds = Rectangle.FromLTRB(bounds.Left, bounds.Top, box.Left - 6, bounds.Bottom)
            End Select

            If oLegend.ShadowOffset > 0 Then
                Using shadow As New SolidBrush(Color.FromArgb(128, Color.Black))
                    g.FillRectangle(shadow, box.X + oLegend.ShadowOffset, box.Y + oLegend.ShadowOffset, box.Width, box.Height)
                End Using
            End If
            Using back As New SolidBrush(BackColor)
                g.FillRectangle(back, box)
            End Using
            If oLegend.BorderDashStyle <> ChartDashStyle.NotSet AndAlso oLegend.BorderWidth > 0 AndAlso Not oLegend.BorderColor.IsEmpty Then
                Using border As New Pen(oLegend.BorderColor, oLegend.BorderWidth)
                    g.DrawRectangle(border, box)
                End Using
            End If
            Using textBrush As New SolidBrush(ForeColor)
                Dim x As Integer = box.Left + 4
                Dim y As Integer = box.Top + 4
                For index As Integer = 0 To mSeries.Count - 1
                    Dim oSeries As Series = mSeries(index)
                    Using line As New Pen(SeriesColor(oSeries), Math.Max(1, oSeries.BorderWidth))
                        g.DrawLine(line, x + 2, y + lineHeight \ 2, x + Swatch - 2, y + lineHeight \ 2)
                    End Using
                    g.DrawString(LegendText(oSeries), Font, textBrush, x + Swatch + 4, y + 2)
                    If horizontal Then x += widths(index) Else y += lineHeight
                Next
            End Using
            Return bounds
        End Function

        Private Function SeriesColor(ByVal oSeries As Series) As Color
            Return If(oSeries.Color.IsEmpty, ForeColor, oSeries.Color)
        End Function

        Private Shared Function AreaBrush(ByVal area As ChartArea, ByVal r As Rectangle) As Brush
            Dim first As Color = area.BackColor
            Dim second As Color = area.BackSecondaryColor
            If second.IsEmpty Then Return New SolidBrush(first)
            Dim brush As LinearGradientBrush
            Select Case area.BackGradientStyle
                Case GradientStyle.LeftRight
                    Return New LinearGradientBrush(r, first, second, LinearGradientMode.Horizontal)
                Case GradientStyle.TopBottom
                    Return New LinearGradientBrush(r, first, second, LinearGradientMode.Vertical)
                Case GradientStyle.DiagonalLeft
                    Return New LinearGradientBrush(r, first, second, LinearGradientMode.ForwardDiagonal)
                Case GradientStyle.DiagonalRight
                    Return New LinearGradientBrush(r, first, second, LinearGradientMode.BackwardDiagonal)
                Case GradientStyle.HorizontalCenter
                    brush = New LinearGradientBrush(r, first, second, LinearGradientMode.Vertical)
                    brush.SetBlendTriangularShape(0.5F)
                    Return brush
                Case GradientStyle.VerticalCenter
                    brush = New LinearGradientBrush(r, first, second, LinearGradientMode.Horizontal)
                    brush.SetBlendTriangularShape(0.5F)
                    Return brush
                Case GradientStyle.Center
                    Dim corners() As Point = {r.Location, New Point(r.Right, r.Top), New Point(r.Right, r.Bottom), New Point(r.Left, r.Bottom)}
                    Return New PathGradientBrush(corners) With {.CenterColor = second, .SurroundColors = {first}}
                Case Else
                    Return New SolidBrush(first)
            End Select
        End Function

        ' The plot of one chart area inside bounds: back colour, grid, axes with tick labels and
        ' titles, then every series clipped to the plot.
        Private Sub PaintArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal bounds As Rectangle)
            ' Data extent over all series.
            Dim xLow As Double = Double.NaN, xHigh As Double = Double.NaN
            Dim yLow As Double = Double.NaN, yHigh As Double = Double.NaN
            For Each oSeries As Series In mSeries
                Dim indexed As Boolean = IsIndexed(oSeries)
                For index As Integer = 0 To oSeries.Points.Count - 1
                    Dim point As DataPoint = oSeries.Points(index)
                    Dim xValue As Double = If(indexed, index + 1, point.XValue)
                    If Double.IsNaN(point.YValue) OrElse Double.IsNaN(xValue) Then Continue For
                    If indexed Then
                        xLow = If(Double.IsNaN(xLow), 0, Math.Min(xLow, 0))
                        xHigh = If(Double.IsNaN(xHigh), xValue + 1, Math.Max(xHigh, xValue + 1))
                    Else
                        xLow = If(Double.IsNaN(xLow), xValue, Math.Min(xLow, xValue))
                        xHigh = If(Double.IsNaN(xHigh), xValue, Math.Max(xHigh, xValue))
                    End If
                    yLow = If(Double.IsNaN(yLow), point.YValue, Math.Min(yLow, point.YValue))
                    yHigh = If(Double.IsNaN(yHigh), point.YValue, Math.Max(yHigh, point.YValue))
                Next
            Next
            Dim sx As AxisScale = MakeScale(area.AxisX, xLow, xHigh)
            Dim sy As AxisScale = MakeScale(area.AxisY, yLow, yHigh)
            Dim xTicks As List(Of Double) = Ticks(sx)
            Dim yTicks As List(Of Double) = Ticks(sy)

            ' Room for the tick labels and axis titles.
            Dim angle As Double = area.AxisX.LabelStyle.Angle * Math.PI / 180
            Dim yLabelWidth As Single = 0, xLabelHeight As Single = 0, xLabelLeft As Single = 0
            For Each value As Double In yTicks
                yLabelWidth = Math.Max(yLabelWidth, g.MeasureString(TickText(value, area.AxisY.LabelStyle.Format), Font).Width)
            Next
            For Each value As Double In xTicks
                Dim size As SizeF = g.MeasureString(TickText(value, area.AxisX.LabelStyle.Format), Font)
                xLabelHeight = Math.Max(xLabelHeight, CSng(size.Width * Math.Abs(Math.Sin(angle)) + size.Height * Math.Abs(Math.Cos(angle))))
                Dim leftward As Single = If(angle < 0, CSng(size.Width * Math.Cos(angle)), If(angle = 0, size.Width / 2, 0))
                xLabelLeft = Math.Max(xLabelLeft, leftward)
            Next
            Dim yTitleWidth As Integer = If(String.IsNullOrEmpty(area.AxisY.Title), 0, Font.Height + 4)
            Dim xTitleHeight As Integer = If(String.IsNullOrEmpty(area.AxisX.Title), 0, Font.Height + 4)
            Dim left As Integer = bounds.Left + Math.Max(yTitleWidth + CInt(yLabelWidth) + 8, CInt(xLabelLeft))
            Dim top As Integer = bounds.Top + Font.Height \ 2
            Dim right As Integer = bounds.Right - Font.Height
            Dim bottom As Integer = bounds.Bottom - CInt(xLabelHeight) - xTitleHeight - 8
            If right - left < 10 OrElse bottom - top < 10 Then Return
            Dim plot As Rectangle = Rectangle.FromLTRB(left, top, right, bottom)
            mPlot = plot
            mScaleX = sx
            mScaleY = sy

            Using back As Brush = AreaBrush(area, plot)
                g.FillRectangle(back, plot)
            End Using
            Using grid As New Pen(Color.LightGray), axisPen As New Pen(Color.Black), textBrush As New SolidBrush(ForeColor)
                For Each value As Double In yTicks
                    Dim y As Single = ToPixel(value, sy, plot.Bottom, -plot.Height)
                    g.DrawLine(grid, plot.Left, y, plot.Right, y)
                    g.DrawLine(axisPen, plot.Left - 4, y, plot.Left, y)
                    Dim text As String = TickText(value, area.AxisY.LabelStyle.Format)
                    Dim size As SizeF = g.MeasureString(text, Font)
                    g.DrawString(text, Font, textBrush, plot.Left - 6 - size.Width, y - size.Height / 2)
                Next
                For Each value As Double In xTicks
                    Dim x As Single = ToPixel(value, sx, plot.Left, plot.Width)
                    g.DrawLine(grid, x, plot.Top, x, plot.Bottom)
                    g.DrawLine(axisPen, x, plot.Bottom, x, plot.Bottom + 4)
                    Dim text As String = TickText(value, area.AxisX.LabelStyle.Format)
                    Dim size As SizeF = g.MeasureString(text, Font)
                    Dim state As GraphicsState = g.Save()
                    g.TranslateTransform(x, plot.Bottom + 5)
                    g.RotateTransform(area.AxisX.LabelStyle.Angle)
                    If angle = 0 Then
                        g.DrawString(text, Font, textBrush, -size.Width / 2, 0)
                    ElseIf angle < 0 Then
                        g.DrawString(text, Font, textBrush, -size.Width, -size.Height / 2)
                    Else
                        g.DrawString(text, Font, textBrush, 0, -size.Height / 2)
                    End If
                    g.Restore(state)
                Next
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)

                If xTitleHeight > 0 Then
                    Dim size As SizeF = g.MeasureString(area.AxisX.Title, Font)
                    g.DrawString(area.AxisX.Title, Font, textBrush, plot.Left + (plot.Width - size.Width) / 2, bounds.Bottom - size.Height)
                End If
                If yTitleWidth > 0 Then
                    Dim size As SizeF = g.MeasureString(area.AxisY.Title, Font)
                    Dim state As GraphicsState = g.Save()
                    g.TranslateTransform(bounds.Left, plot.Top + plot.Height / 2.0F)
                    g.RotateTransform(-90)
                    g.DrawString(area.AxisY.Title, Font, textBrush, -size.Width / 2, 0)
                    g.Restore(state)
                End If
            End Using

            g.SetClip(Rectangle.Inflate(plot, 1, 1))
            ' Every series is drawn in this one area whatever its ChartArea name says, unlike the
            ' library, where a series appears only in the chart area it names.
            For Each oSeries As Series In mSeries
                PaintSeries(g, oSeries)
            Next
            g.ResetClip()
        End Sub

        ' Lines (straight or curved) through the points, broken where a value is missing; dots for
        ' the Point type; and a marker on every highlighted point (BackHatchStyle not None).
        Private Sub PaintSeries(ByVal g As Graphics, ByVal oSeries As Series)
            Dim colour As Color = SeriesColor(oSeries)
            Dim indexed As Boolean = IsIndexed(oSeries)
            Dim run As New List(Of PointF)
            Using line As New Pen(colour, Math.Max(1, oSeries.BorderWidth)) With {.LineJoin = LineJoin.Round}
                For index As Integer = 0 To oSeries.Points.Count
                    Dim p As PointF = If(index < oSeries.Points.Count, ScreenPoint(oSeries, index, indexed), New PointF(Single.NaN, Single.NaN))
                    If Not Single.IsNaN(p.Y) Then
                        run.Add(p)
                    ElseIf run.Count > 1 Then
                        If oSeries.ChartType = SeriesChartType.Line Then g.DrawLines(line, run.ToArray())
                        If oSeries.ChartType = SeriesChartType.Spline Then g.DrawCurve(line, run.ToArray(), 0.5F)
                        run.Clear()
                    Else
                        run.Clear()
                    End If
                Next
            End Using
            Using fill As New SolidBrush(colour), outline As New Pen(colour)
                For index As Integer = 0 To oSeries.Points.Count - 1
                    Dim point As DataPoint = oSeries.Points(index)
                    Dim p As PointF = ScreenPoint(oSeries, index, indexed)
                    If Single.IsNaN(p.Y) Then Continue For
                    If point.BackHatchStyle <> ChartHatchStyle.None Then
                        Dim size As Single = point.BorderWidth + 6
                        Using mark As New SolidBrush(If(point.BackSecondaryColor.IsEmpty, colour, point.BackSecondaryColor))
                            g.FillEllipse(mark, p.X - size / 2, p.Y - size / 2, size, size)
                        End Using
                        g.DrawEllipse(outline, p.X - size / 2, p.Y - size / 2, size, size)
                    ElseIf oSeries.ChartType = SeriesChartType.Point Then
                        Dim size As Single = Math.Max(5, point.BorderWidth + 4)
                        g.FillEllipse(fill, p.X - size / 2, p.Y - size / 2, size, size)
                    End If
                Next
            End Using
        End Sub
#End Region

    End Class

End Namespace
