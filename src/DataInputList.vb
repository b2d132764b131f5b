''' <summary>
''' Holds a title, range and subtitle label plus an index, and exposes each label's text as a string
''' property. Setters write both a private field and the label, but getters read the label, so
''' callers get back the label text. nDx only stores a number that callers can use to tell instances
''' apart.
''' </summary>
Public Class DataInputList
    Private txtTitle As String
    Private txtSub As String
    Private txtRange As String
    Private flgVis As Boolean
    Private InDx As Short
    Property nDx() As Short
        Get
            Return InDx
        End Get
        Set(ByVal Value As Short)
            InDx = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Title = lblTitle.Text
        End Get
        Set(ByVal Value As String)
            txtTitle = Value
            lblTitle.Text = Value

        End Set
    End Property
    Public Property Range() As String
        Get
            Range = lblRange.Text
        End Get
        Set(ByVal Value As String)
            txtRange = Value
            lblRange.Text = Value

        End Set
    End Property
    Public Property Sub1() As String
        Get
            Sub1 = lblSub.Text
        End Get
        Set(ByVal Value As String)
            txtSub = Value
            lblSub.Text = Value

        End Set
    End Property
End Class
