''' <summary>
''' Describes menu entries and the window size they carry. MenuItem holds an entry's identifier,
''' position, display name, title, active flag, form class name, form text and size. FormSize parses
''' a "width,height" string once in its constructor and exposes the two numbers as read-only
''' properties.
''' </summary>
Public Class MenuItem
    Private mMenuID As String = String.Empty
    Private mIdx As Integer = 0
    Private mName As String = String.Empty
    Private mTitle As String = String.Empty
    Private mActive As Integer
    'Form classname PMP
    Private mClass As String
    Private mFormText As String
    Private mSize As FormSize


    Public Property ID() As String
        Get
            Return (mMenuID)
        End Get
        Set(ByVal Value As String)
            mMenuID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return (mName)
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return (mTitle)
        End Get
        Set(ByVal Value As String)
            mTitle = Value
        End Set
    End Property

    Public Property Active() As Integer
        Get
            Return (mActive)
        End Get
        Set(ByVal Value As Integer)
            mActive = Value
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return (mIdx)
        End Get
        Set(ByVal Value As Integer)
            mIdx = Value
        End Set
    End Property

    Public Property MenuClass() As String
        Get
            Return (mClass)
        End Get
        Set(ByVal Value As String)
            mClass = Value
        End Set
    End Property

    Public Property FormText() As String
        Get
            Return (mFormText)
        End Get
        Set(ByVal Value As String)
            mFormText = Value
        End Set
    End Property

    Public Property Size() As FormSize
        Get
            Return (mSize)
        End Get
        Set(ByVal Value As FormSize)
            mSize = Value
        End Set
    End Property

End Class

Public Class FormSize

    Private mHeight As Integer
    Private mWidth As Integer
    Private oSize As String()

    Public Sub New(strSize As String)

        ' The text is split at every comma; the first part is the width and the second the height,
        ' so "800,600" gives Width 800 and Height 600. Fewer than two parts makes the index lookup
        ' throw, a part that is not numeric makes CInt throw, and any parts after the second are
        ' ignored.
        oSize = Split(strSize, ",", -1, CompareMethod.Text)
        mHeight = CInt(oSize(1))
        mWidth = CInt(oSize(0))

    End Sub

    Public ReadOnly Property Height() As Integer
        Get
            Return (mHeight)
        End Get

    End Property

    Public ReadOnly Property Width() As Integer
        Get
            Return (mWidth)
        End Get

    End Property

End Class
