' Stand-in for the chart library (System.Windows.Forms.DataVisualization.Charting).
' Mono's copy of that assembly throws NotImplementedException as soon as a ChartArea or a Series
' is added, and no NuGet package serves it for net48, so PMP builds against this small one.
' It holds only the types, members and enum values that the PMP forms use: chart elements,
' their collections and the enums. Chart.vb paints them.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Globalization

Namespace System.Windows.Forms.DataVisualization.Charting

#Region " Enums "
    ''' <summary>Only the types PMP uses; PMP.xml stores 3 (Line) and 4 (Spline) as numbers.</summary>
    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Spline = 4
    End Enum

    ''' <summary>PMP.xml stores the ChartArea BackGradientStyle as one of these numbers.</summary>
    Public Enum GradientStyle
        None = 0
        LeftRight = 1
        TopBottom = 2
        Center = 3
        DiagonalLeft = 4
        DiagonalRight = 5
        HorizontalCenter = 6
        VerticalCenter = 7
    End Enum

    Public Enum ChartHatchStyle
        None = 0
        Percent05
        Percent25
    End Enum

    Public Enum ChartDashStyle
        NotSet = 0
        Solid
    End Enum

    Public Enum Docking
        Top = 0
        Right
        Bottom
        Left
    End Enum

    Public Enum ChartElementType
        [Nothing] = 0
        DataPoint
    End Enum
#End Region

#Region " Base elements and collections "
    ''' <summary>
    ''' Any part of a chart. A change to a visible setting repaints the chart that holds it.
    ''' </summary>
    Public MustInherit Class ChartElement
        ' Set by the chart's collections when the element is added to a chart.
        Friend Owner As Chart

        Friend Overridable ReadOnly Property Chart() As Chart
            Get
                Return Owner
            End Get
        End Property

        Protected Sub SetValue(Of T)(ByRef field As T, ByVal value As T)
            field = value
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public MustInherit Class ChartNamedElement
        Inherits ChartElement
        Private mName As String = String.Empty

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                SetValue(mName, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Chart areas, series, legends and titles, reachable by index and by name. Names must be
    ''' unique within the collection; an unknown name throws ArgumentException.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)
        Private ReadOnly mChart As Chart

        Friend Sub New(ByVal owner As Chart)
            mChart = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Dim index As Integer = IndexOf(name)
                If index < 0 Then Throw New ArgumentException("No chart element is named '" & name & "'.", "name")
                Return Items(index)
            End Get
        End Property

        Public Overloads Function IndexOf(ByVal name As String) As Integer
            For index As Integer = 0 To Count - 1
                If String.Equals(Items(index).Name, name, StringComparison.Ordinal) Then Return index
            Next
            Return -1
        End Function

        Public Overloads Function Add(ByVal name As String) As T
            Dim element As New T()
            element.Name = name
            Add(element)
            Return element
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            If item Is Nothing Then Throw New ArgumentNullException("item")
            If item.Name <> String.Empty AndAlso IndexOf(item.Name) >= 0 Then
                Throw New ArgumentException("A chart element named '" & item.Name & "' already exists.", "item")
            End If
            item.Owner = mChart
            MyBase.InsertItem(index, item)
            mChart.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            Items(index).Owner = Nothing
            item.Owner = mChart
            MyBase.SetItem(index, item)
            mChart.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Items(index).Owner = Nothing
            MyBase.RemoveItem(index)
            mChart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each element As T In Items
                element.Owner = Nothing
            Next
            MyBase.ClearItems()
            mChart.Invalidate()
        End Sub
    End Class
#End Region

#Region " Chart area and axes "
    Public Class ChartArea
        Inherits ChartNamedElement
        Private ReadOnly mAxisX As Axis
        Private ReadOnly mAxisY As Axis
        Private mBackColor As Color = Color.Empty
        Private mBackSecondaryColor As Color = Color.Empty
        Private mBackGradientStyle As GradientStyle = GradientStyle.None

        Public Sub New()
            mAxisX = New Axis(Me)
            mAxisY = New Axis(Me)
        End Sub

        Public ReadOnly Property AxisX() As Axis
            Get
                Return mAxisX
            End Get
        End Property

        Public ReadOnly Property AxisY() As Axis
            Get
                Return mAxisY
            End Get
        End Property

        Public Property BackColor() As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                SetValue(mBackColor, value)
            End Set
        End Property

        Public Property BackSecondaryColor() As Color
            Get
                Return mBackSecondaryColor
            End Get
            Set(ByVal value As Color)
                SetValue(mBackSecondaryColor, value)
            End Set
        End Property

        Public Property BackGradientStyle() As GradientStyle
            Get
                Return mBackGradientStyle
            End Get
            Set(ByVal value As GradientStyle)
                SetValue(mBackGradientStyle, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Minimum and Maximum are Double.NaN until set, which means "from the data"; an Interval of
    ''' NaN or 0 or less means "chosen from the range".
    ''' </summary>
    Public Class Axis
        Inherits ChartElement
        Private ReadOnly mArea As ChartArea
        Private ReadOnly mLabelStyle As New LabelStyle()
        Private mTitle As String = String.Empty
        Private mMinimum As Double = Double.NaN
        Private mMaximum As Double = Double.NaN
        Private mInterval As Double = Double.NaN

        Friend Sub New(ByVal area As ChartArea)
            mArea = area
        End Sub

        Friend Overrides ReadOnly Property Chart() As Chart
            Get
                Return mArea.Chart
            End Get
        End Property

        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(ByVal value As String)
                SetValue(mTitle, value)
            End Set
        End Property

        Public Property Minimum() As Double
            Get
                Return mMinimum
            End Get
            Set(ByVal value As Double)
                SetValue(mMinimum, value)
            End Set
        End Property

        Public Property Maximum() As Double
            Get
                Return mMaximum
            End Get
            Set(ByVal value As Double)
                SetValue(mMaximum, value)
            End Set
        End Property

        Public Property Interval() As Double
            Get
                Return mInterval
            End Get
            Set(ByVal value As Double)
                SetValue(mInterval, value)
            End Set
        End Property

        Public ReadOnly Property LabelStyle() As LabelStyle
            Get
                Return mLabelStyle
            End Get
        End Property
    End Class

    ''' <summary>Tick labels: rotation in degrees and a numeric format string such as "N1" (see the
    ''' note above Legend about repainting).</summary>
    Public Class LabelStyle
        Public Property Angle() As Integer
        Public Property Format() As String = String.Empty
    End Class
#End Region

#Region " Series and points "
    Public Class Series
        Inherits ChartNamedElement
        Private ReadOnly mPoints As DataPointCollection
        Private mColor As Color = Color.Empty
        Private mBorderWidth As Integer = 1
        Private mChartType As SeriesChartType = SeriesChartType.Line
        Private mLegendText As String = String.Empty

        Public Sub New()
            mPoints = New DataPointCollection(Me)
        End Sub

        Public ReadOnly Property Points() As DataPointCollection
            Get
                Return mPoints
            End Get
        End Property

        Public Property Color() As Color
            Get
                Return mColor
            End Get
            Set(ByVal value As Color)
                SetValue(mColor, value)
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return mBorderWidth
            End Get
            Set(ByVal value As Integer)
                SetValue(mBorderWidth, value)
            End Set
        End Property

        Public Property ChartType() As SeriesChartType
            Get
                Return mChartType
            End Get
            Set(ByVal value As SeriesChartType)
                SetValue(mChartType, value)
            End Set
        End Property

        Public Property LegendText() As String
            Get
                Return mLegendText
            End Get
            Set(ByVal value As String)
                SetValue(mLegendText, value)
            End Set
        End Property

        ''' <summary>Colour that a highlighted point of this series is filled with by default.</summary>
        Public Property BackSecondaryColor() As Color = Color.Empty

        ''' <summary>Names of the chart area and legend the series belongs to (kept, not used to lay out).</summary>
        Public Property ChartArea() As String = String.Empty
        Public Property Legend() As String = String.Empty
    End Class

    ''' <summary>
    ''' One point. BorderWidth is the series' width until the point is given its own; a point
    ''' whose BackHatchStyle is not None is drawn as a marker filled with BackSecondaryColor.
    ''' </summary>
    Public Class DataPoint
        Inherits ChartElement
        Private mBackSecondaryColor As Color = Color.Empty
        Private mBackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Private mBorderWidth As Integer = -1

        Friend Series As Series
        Friend YValue As Double = Double.NaN

        Friend Overrides ReadOnly Property Chart() As Chart
            Get
                If Series Is Nothing Then Return Nothing
                Return Series.Chart
            End Get
        End Property

        Public Property XValue() As Double

        Public Property BackSecondaryColor() As Color
            Get
                Return mBackSecondaryColor
            End Get
            Set(ByVal value As Color)
                SetValue(mBackSecondaryColor, value)
            End Set
        End Property

        Public Property BackHatchStyle() As ChartHatchStyle
            Get
                Return mBackHatchStyle
            End Get
            Set(ByVal value As ChartHatchStyle)
                SetValue(mBackHatchStyle, value)
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                If mBorderWidth < 0 AndAlso Series IsNot Nothing Then Return Series.BorderWidth
                Return Math.Max(mBorderWidth, 0)
            End Get
            Set(ByVal value As Integer)
                SetValue(mBorderWidth, value)
            End Set
        End Property
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly mSeries As Series

        Friend Sub New(ByVal owner As Series)
            mSeries = owner
        End Sub

        ''' <summary>Adds a point with only a Y value; its XValue stays 0 and it is plotted by position.</summary>
        Public Function AddY(ByVal yValue As Double) As Integer
            Add(New DataPoint() With {.YValue = yValue})
            Return Count - 1
        End Function

        ''' <summary>
        ''' Replaces the points with one per row of the source (a DataView, DataTable or any
        ''' IEnumerable of rows or objects): X from xField, Y from the first of yFields. An empty
        ''' (DBNull) value gives NaN, which leaves a gap in the line. otherFields is not read.
        ''' </summary>
        Public Sub DataBind(ByVal dataSource As IEnumerable, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String)
            If dataSource Is Nothing Then Throw New ArgumentNullException("dataSource")
            If String.IsNullOrEmpty(yFields) Then Throw New ArgumentException("A Y field is required.", "yFields")
            Dim yField As String = yFields.Split(","c)(0).Trim()
            Dim rows As IEnumerable = dataSource
            If TypeOf dataSource Is IListSource Then rows = DirectCast(dataSource, IListSource).GetList()
            Clear()
            For Each row As Object In rows
                Dim point As New DataPoint()
                If Not String.IsNullOrEmpty(xField) Then point.XValue = ToDouble(FieldValue(row, xField))
                point.YValue = ToDouble(FieldValue(row, yField))
                Add(point)
            Next
        End Sub

        Private Shared Function FieldValue(ByVal row As Object, ByVal field As String) As Object
            If TypeOf row Is DataRowView Then Return DirectCast(row, DataRowView)(field)
            If TypeOf row Is DataRow Then Return DirectCast(row, DataRow)(field)
            If TypeOf row Is IDataRecord Then Return DirectCast(row, IDataRecord)(field)
            Dim descriptor As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(field, True)
            If descriptor Is Nothing Then Throw New ArgumentException("The data source has no field '" & field & "'.", "field")
            Return descriptor.GetValue(row)
        End Function

        Private Shared Function ToDouble(ByVal value As Object) As Double
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Double.NaN
            If TypeOf value Is DateTime Then Return DirectCast(value, DateTime).ToOADate()
            Return Convert.ToDouble(value, CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            item.Series = mSeries
            MyBase.InsertItem(index, item)
            If mSeries.Chart IsNot Nothing Then mSeries.Chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If mSeries.Chart IsNot Nothing Then mSeries.Chart.Invalidate()
        End Sub
    End Class
#End Region

#Region " Legend, title and hit test "
    ' Legend, Title and LabelStyle settings are made together with the Add calls that repaint the
    ' chart, so changing them does not repaint by itself.
    Public Class Legend
        Inherits ChartNamedElement
        Public Property Docking() As Docking = Docking.Right
        Public Property Alignment() As StringAlignment = StringAlignment.Near
        Public Property BorderColor() As Color = Color.Empty
        Public Property BorderWidth() As Integer = 1
        Public Property BorderDashStyle() As ChartDashStyle = ChartDashStyle.NotSet
        Public Property ShadowOffset() As Integer
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text() As String = String.Empty
        Public Property Font() As Font
        Public Property Alignment() As ContentAlignment = ContentAlignment.MiddleCenter
    End Class

    ''' <summary>What Chart.HitTest found: a data point (with its series and index) or nothing.</summary>
    Public Class HitTestResult
        Public Property ChartElementType() As ChartElementType = ChartElementType.Nothing
        Public Property Series() As Series
        Public Property PointIndex() As Integer = -1
    End Class
#End Region

End Namespace
