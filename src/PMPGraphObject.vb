' Holds the settings and fitted-curve values for a chart, plus small records for chart colours and
' series. GraphicType keeps axis titles and ranges, a divisor Tsc, the latest temperature with a
' running Fahrenheit maximum, totals for a fitted curve and two limit curves, and the TIgp
' coefficients those curves use. CalculateHigh and ThermalHigh round a maximum up to a fixed
' ladder of axis limits. ThermalHigh reads TotalUCL, so that total must be set before it runs.
' GraphParameters, SeriesParameters and GraphSeries only carry values for other code to apply.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class GraphicType
    Private mTitlX As String = String.Empty
    Private mTitlY As String = String.Empty
    Private mXTics As Single = 10
    Private mXLow As Single = 0
    Private mXHigh As Single = 5000
    Private mXStep As Single = 1
    Private mYTics As Single
    Private mYLow As Single = 0
    Private mYHigh As Single = 11
    Private mYStep As Single = 1
    Private mLgndf As Boolean = False
    ''' <summary>
    ''' Divisor applied to the maximum in CalculateHigh; it starts at 1, so the maximum is used
    ''' unchanged until Tsc is set.
    ''' </summary>
    Private mTsc As Integer = 1
    Private mPtCt As Short = 50
    ''' <summary>
    ''' Created up front so the Calculate functions always have coefficients to read. The TIgp
    ''' defaults are all zero, which makes each curve return 0.
    ''' </summary>
    Private mdIGP As New TIgp
    Private mTimes As Double
    Private mTempC As Double
    Private mTempF As Double
    Private mMaxTemp As Double
    Private mLastTime As Double
    Private mYMax As Double
    Private mXMax As Double
    Private mHours As Double
    Private mLog  As Double
    Private mLCL As Double
    Private mUCL As Double

    ''' <summary>
    ''' Returns the smallest limit in the ladder 0.1, 0.25, 0.5, 1, 2.5, 5, 10, 25, 50, 100, 250,
    ''' 500, 1000, 2500 that is at least oMax divided by Tsc. The tests run from largest to
    ''' smallest, and each passing test overwrites the one before it. For oMax 730 and Tsc 1 the
    ''' result is 1000. A ratio above 2500 keeps 5000. So does a Tsc of 0, because the division then
    ''' gives infinity or NaN and every test fails.
    ''' </summary>
    Public Function CalculateHigh(ByVal oMax As Double) As Single
        Dim nxHigh As Double = 5000
        If ((oMax / mTsc) <= 2500) Then nxHigh = 2500
        If ((oMax / mTsc) <= 1000) Then nxHigh = 1000
        If ((oMax / mTsc) <= 500) Then nxHigh = 500
        If ((oMax / mTsc) <= 250) Then nxHigh = 250
        If ((oMax / mTsc) <= 100) Then nxHigh = 100
        If ((oMax / mTsc) <= 50) Then nxHigh = 50
        If ((oMax / mTsc) <= 25) Then nxHigh = 25
        If ((oMax / mTsc) <= 10) Then nxHigh = 10
        If ((oMax / mTsc) <= 5) Then nxHigh = 5
        If ((oMax / mTsc) <= 2.5) Then nxHigh = 2.5
        If ((oMax / mTsc) <= 1) Then nxHigh = 1
        If ((oMax / mTsc) <= 0.5) Then nxHigh = 0.5
        If ((oMax / mTsc) <= 0.25) Then nxHigh = 0.25
        If ((oMax / mTsc) <= 0.1) Then nxHigh = 0.1
        Return nxHigh
    End Function

    ''' <summary>
    ''' Evaluates the Gompertz form A + C·exp(−exp(−B·(t − m))) using the dIGP coefficients. For
    ''' positive B and C the curve rises from A toward A + C and passes A + C/e at t = m. For
    ''' example, with A 0, C 10, B 1 and m 5, t = 5 gives about 3.68.
    ''' </summary>
    Public Function CalculateLOG(ByVal t As Double) As Double
        'Returns the y-value of the equation

        Return dIGP.A + dIGP.C * Math.Exp(-Math.Exp(-dIGP.B * (t - dIGP.m)))

    End Function

    ''' <summary>
    ''' Same curve form with slope bl and offset Mu in place of B and m; A and C are shared with the
    ''' other two curves.
    ''' </summary>
    Public Function CalculateLCL(ByVal t As Double) As Double
        'Returns the y-value of the equation

        Return dIGP.A + dIGP.C * Math.Exp(-Math.Exp(-dIGP.bl * (t - dIGP.Mu)))

    End Function

    ''' <summary>
    ''' Same curve form with slope Bu and offset Ml; A and C are shared with the other two curves.
    ''' </summary>
    Public Function CalculateUCL(ByVal t As Double) As Double
        'Returns the y-value of the equation

        Return dIGP.A + dIGP.C * Math.Exp(-Math.Exp(-dIGP.Bu * (t - dIGP.Ml)))


    End Function

    ''' <summary>
    ''' Sets the top of the Y axis from TotalUCL using a ladder from 0.1 up to 25000, with 15 and 20
    ''' added between 10 and 25. A TotalUCL of 12 gives 15. Above 25000, YHigh keeps its previous
    ''' value.
    ''' </summary>
    Sub ThermalHigh()
        If mUCL <= 25000 Then mYHigh = 25000
        If mUCL <= 10000 Then mYHigh = 10000
        If mUCL <= 5000 Then mYHigh = 5000
        If mUCL <= 2500 Then mYHigh = 2500
        If mUCL <= 1000 Then mYHigh = 1000
        If mUCL <= 500 Then mYHigh = 500
        If mUCL <= 250 Then mYHigh = 250
        If mUCL <= 100 Then mYHigh = 100
        If mUCL <= 50 Then mYHigh = 50
        If mUCL <= 25 Then mYHigh = 25
        If mUCL <= 20 Then mYHigh = 20
        If mUCL <= 15 Then mYHigh = 15
        If mUCL <= 10 Then mYHigh = 10
        If mUCL <= 5 Then mYHigh = 5
        If mUCL <= 2.5 Then mYHigh = 2.5
        If mUCL <= 1 Then mYHigh = 1
        If mUCL <= 0.5 Then mYHigh = 0.5
        If mUCL <= 0.25 Then mYHigh = 0.25
        If mUCL <= 0.1 Then mYHigh = 0.1
    End Sub

    Public Property SCLMax() As Double
        Get
            Return mYMax
        End Get
        Set(ByVal value As Double)
            mYMax = value
        End Set
    End Property

    Public Property XMax() As Double
        Get
            Return mXMax
        End Get
        Set(ByVal value As Double)
            mXMax = value
        End Set
    End Property

    Public ReadOnly Property MaxTempFarenh() As Double
        Get
            Return (mMaxTemp)
        End Get
    End Property

    Public ReadOnly Property TempFarenh() As Double
        Get
            Return (mTempF)
        End Get
    End Property

    Public Property TempCelsius() As Double
        Get
            Return (mTempC)
        End Get
        Set(ByVal value As Double)
            mTempC = value
            ' Converts to Fahrenheit by shifting both scales to the point where they meet, −40.
            ' For example, 100 gives (140 × 9 / 5) − 40 = 212.
            mTempF = (mTempC + 40) * 9 / 5 - 40
            ' The running maximum starts at 0 and only ever rises, so it reports 0 or above and is
            ' never reset by this class.
            If mTempF > mMaxTemp Then
                mMaxTemp = mTempF
            End If
        End Set
    End Property

    Public Property Times() As Double
        Get
            Return (mTimes)
        End Get
        Set(ByVal value As Double)
            mTimes = value
        End Set
    End Property

    Public Property TitlX() As String
        Get
            Return (mTitlX)
        End Get
        Set(ByVal Value As String)
            mTitlX = Value
        End Set
    End Property

    Public Property TitlY() As String
        Get
            Return (mTitlY)
        End Get
        Set(ByVal Value As String)
            mTitlY = Value
        End Set
    End Property

    Public Property XTics() As Single
        Get
            Return (mXTics)
        End Get
        Set(ByVal Value As Single)
            mXTics = Value
        End Set
    End Property

    Public Property XLow() As Single
        Get
            Return (mXLow)
        End Get
        Set(ByVal Value As Single)
            mXLow = Value
        End Set
    End Property

    Public Property XHigh() As Single
        Get
            Return (mXHigh)
        End Get
        Set(ByVal Value As Single)
            mXHigh = Value
        End Set
    End Property

    Public Property YHigh() As Single
        Get
            Return (mYHigh)
        End Get
        Set(ByVal Value As Single)
            mYHigh = Value

        End Set
    End Property

    Public Property Tsc() As Integer
        Get
            Return (mTsc)
        End Get
        Set(ByVal Value As Integer)
            mTsc = Value
        End Set
    End Property

    Public Property PtCt() As Short
        Get
            Return (mPtCt)
        End Get
        Set(ByVal Value As Short)
            mPtCt = Value
        End Set
    End Property

    Public Property LastTime() As Double
        Get
            Return (mLastTime)
        End Get
        Set(ByVal value As Double)
            mLastTime = value
        End Set
    End Property

    Public Property XStep() As Single
        Get
            Return (mXStep)
        End Get
        Set(ByVal Value As Single)
            mXStep = Value
        End Set
    End Property

    ''' <summary>
    ''' Span of the Y axis. YLow has no setter and stays 0, so this always equals YHigh.
    ''' </summary>
    Public ReadOnly Property YTics() As Single
        Get
            Return (mYHigh - mYLow)
        End Get
    End Property

    Public ReadOnly Property YLow() As Single
        Get
            Return (mYLow)
        End Get
    End Property

    ''' <summary>
    ''' YStep and Lgndf have no setters, so within this class they keep their initial values of 1
    ''' and False.
    ''' </summary>
    Public ReadOnly Property YStep() As Single
        Get
            Return (mYStep)
        End Get
    End Property

    Public ReadOnly Property Lgndf() As Boolean
        Get
            Return (mLgndf)
        End Get
    End Property

    Public Property TotalHours() As Double
        Get
            Return (mHours)
        End Get
        Set(ByVal value As Double)
            mHours = value


        End Set
    End Property

    Public Property TotalLOG() As Double
        Get
            Return (mLog)
        End Get
        Set(ByVal value As Double)
            mLog = value
        End Set
    End Property

    Public Property TotalLCL() As Double
        Get
            Return (mLCL)
        End Get
        Set(ByVal value As Double)
            mLCL = value
        End Set
    End Property


    Public Property TotalUCL() As Double
        Get
            Return (mUCL)
        End Get
        Set(ByVal value As Double)
            mUCL = value
        End Set
    End Property


    ''' <summary>
    ''' All three Calculate functions read this object on every call, so replacing it changes their
    ''' results at once.
    ''' </summary>
    Public Property dIGP() As TIgp
        Get
            Return mdIGP
        End Get
        Set(ByVal value As TIgp)
            mdIGP = value
        End Set
    End Property

End Class

Public Class GraphParameters
    Private mBackColor As String = String.Empty
    Private mBackSecondaryColor As String = String.Empty
    'HorizontalCenter, VerticalCenter, DiagonalLeft, DiagonalRight, None
    Private mBackGradientStyle As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list, so callers can add series entries without creating the list first.
    ''' </summary>
    Private mSeriesParams As New List(Of SeriesParameters)

    Public Property BackColor() As String
        Get
            Return mBackColor
        End Get
        Set(ByVal Value As String)
            mBackColor = Value
        End Set
    End Property

    Public Property BackSecondaryColor() As String
        Get
            Return mBackSecondaryColor
        End Get
        Set(ByVal Value As String)
            mBackSecondaryColor = Value
        End Set
    End Property

    Public Property SeriesParams() As List(Of SeriesParameters)
        Get
            Return mSeriesParams
        End Get
        Set(ByVal Value As List(Of SeriesParameters))
            mSeriesParams = Value
        End Set
    End Property
End Class

Public Class SeriesParameters
    Private mSeriesID As String
    Private mSeriesColor As String
    Private mBorderWidth As String

    ''' <summary>
    ''' Stores the values exactly as given, all as strings, including the border width; nothing is
    ''' converted or checked here.
    ''' </summary>
    Public Sub New(ByVal ID As String, ByVal Color As String, ByVal width As String)
        mSeriesID = ID
        mSeriesColor = Color
        mBorderWidth = width
    End Sub

    Public Property SeriesID() As String
        Get
            Return mSeriesID
        End Get
        Set(ByVal Value As String)
            mSeriesID = Value
        End Set
    End Property

    Public Property SeriesColor() As String
        Get
            Return mSeriesColor
        End Get
        Set(ByVal Value As String)
            mSeriesColor = Value
        End Set
    End Property

    Public Property BorderWidth() As String
        Get
            Return mBorderWidth
        End Get
        Set(ByVal Value As String)
            mBorderWidth = Value
        End Set
    End Property

End Class

Public Class GraphSeries
    ''' <summary>
    ''' Unlike SeriesParameters, this class holds the colour as a Double and the border width as an
    ''' Integer.
    ''' </summary>
    Private mColor As Double
    Private mChartType As SeriesChartType
    Private mBorderWidth As Integer
    '#=========================================================
    ' Name:     Color
    ' Purpose: Get or set the color of this series       
    '#=========================================================
    Public Property Color() As Double
        Get
            Return mColor
        End Get
        Set(ByVal value As Double)
            mColor = value
        End Set
    End Property  'Color
    '#=========================================================
    ' Name:     ChartType
    ' Purpose: Get or set the ChartType of this series       
    '#=========================================================
    Public Property ChartType() As SeriesChartType
        Get
            Return mChartType
        End Get
        Set(ByVal value As SeriesChartType)
            mChartType = value
        End Set
    End Property  'ChartType
    '#=========================================================
    ' Name:     BorderWidth
    ' Purpose: Get or set the BorderWidth of this series       
    '#=========================================================
    Public Property BorderWidth() As Integer
        Get
            Return mBorderWidth
        End Get
        Set(ByVal value As Integer)
            mBorderWidth = value
        End Set
    End Property 'BorderWidth


End Class
