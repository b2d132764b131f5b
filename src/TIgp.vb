''' <summary>
''' Parameters of one fitted curve and its two confidence limits. CalculateLOG uses B with m,
''' CalculateLCL uses bl with Mu, and CalculateUCL uses Bu with Ml. All three share A and C. ltype,
''' lcol and sym take no part in those formulas.
''' </summary>
Public Class TIgp
    ''' <summary>
    ''' Lower asymptote: for B &gt; 0 the curve approaches A as t falls.
    ''' </summary>
    Private mA As Double = 0
    ''' <summary>
    ''' Height of the rise, so the upper asymptote is A + C.
    ''' </summary>
    Private mC As Double = 0
    ''' <summary>
    ''' Rate: a larger B gives a steeper rise. At B = 0 the curve is flat at A + C/e, about A +
    ''' 0.368·C, for every t.
    ''' </summary>
    Private mB As Double = 0
    Private mBu As Double = 0
    Private mbl As Double = 0
    ''' <summary>
    ''' Inflection time, where the curve equals A + C/e.
    ''' </summary>
    Private mm As Double = 0
    Private mMl As Double = 0
    Private mMu As Double = 0
    Private mltype As Integer = 0
    Private mlcol As Integer = 0
    Private msym As Integer = 0
    '#=========================================================
    ' Name:     A
    ' Purpose: Get or set the A of this LOG equation       
    '#=========================================================
    Public Property A() As Double
        Get
            Return mA
        End Get
        Set(ByVal value As Double)
            mA = value
        End Set
    End Property  'A
    '#=========================================================
    ' Name:     C
    ' Purpose: Get or set the C of this LOG equation       
    '#=========================================================
    Public Property C() As Double
        Get
            Return mC
        End Get
        Set(ByVal value As Double)
            mC = value
        End Set
    End Property  'C
    '#=========================================================
    ' Name:     B
    ' Purpose: Get or set the B of this LOG equation       
    '#=========================================================
    Public Property B() As Double
        Get
            Return mB
        End Get
        Set(ByVal value As Double)
            mB = value
        End Set
    End Property  'B
    '#=========================================================
    ' Name:     Bu
    ' Purpose: Get or set the Bu of this UCL equation       
    '#=========================================================
    Public Property Bu() As Double
        Get
            Return mBu
        End Get
        Set(ByVal value As Double)
            mBu = value
        End Set
    End Property  'Bu
    '#=========================================================
    ' Name:     bl
    ' Purpose: Get or set the Bl of this LCL equation       
    '#=========================================================
    Public Property bl() As Double
        Get
            Return mbl
        End Get
        Set(ByVal value As Double)
            mbl = value
        End Set
    End Property  'bl
    '#=========================================================
    ' Name:     m
    ' Purpose: Get or set the m of this LOG equation       
    '#=========================================================
    Public Property m() As Double
        Get
            Return mm
        End Get
        Set(ByVal value As Double)
            mm = value
        End Set
    End Property  'm
    '#=========================================================
    ' Name:     Ml
    ' Purpose: Get or set the Ml of this UCL equation       
    '#=========================================================
    Public Property Ml() As Double
        Get
            Return mMl
        End Get
        Set(ByVal value As Double)
            mMl = value
        End Set
    End Property  'Ml
    '#=========================================================
    ' Name:     Mu
    ' Purpose: Get or set the Mu of this LCL equation       
    '#=========================================================
    Public Property Mu() As Double
        Get
            Return mMu
        End Get
        Set(ByVal value As Double)
            mMu = value
        End Set
    End Property  'Mu
    '#=========================================================
    ' Name:     ltype
    ' Purpose: Get or set the ltype of this LOG fit       
    '#=========================================================
    Public Property ltype() As Integer
        Get
            Return mltype
        End Get
        Set(ByVal value As Integer)
            mltype = value
        End Set
    End Property  'ltype
    '#=========================================================
    ' Name:     lcol
    ' Purpose: Get or set the lcol of this LOG fit       
    '#=========================================================
    Public Property lcol() As Integer
        Get
            Return mlcol
        End Get
        Set(ByVal value As Integer)
            mlcol = value
        End Set
    End Property  'lcol
    '#=========================================================
    ' Name:     sym
    ' Purpose: Get or set the sym of this LOG fit       
    '#=========================================================
    Public Property sym() As Integer
        Get
            Return msym
        End Get
        Set(ByVal value As Integer)
            msym = value
        End Set
    End Property  'sym

End Class
