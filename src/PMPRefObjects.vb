' Holds reference material. Publications collects lines of text under a reference ID and joins
' them for display. References keeps a name, a local file path and a URL that are fixed when the
' object is built.
Imports System.Text

Public Class Publications
    Private mReferenceID As String
    Private mItem As New List(Of String)

    Public Function ReturnPublications() As String

        Dim sb As New StringBuilder

        ' Each item is followed by a line break, so items "A" and "B" give "A", a newline, "B" and
        ' a newline. An empty list gives an empty string.
        For Each oItem As String In mItem
            sb.AppendLine(oItem)
        Next

        Return sb.ToString
    End Function

    Public Property ReferenceID() As String
        Get
            Return (mReferenceID)
        End Get
        Set(ByVal Value As String)
            mReferenceID = Value
        End Set
    End Property

    Public Property Item() As List(Of String)
        Get
            Return mItem
        End Get
        Set(ByVal value As List(Of String))
            mItem = value
        End Set
    End Property

End Class

Public Class References

    Private mReferenceName As String
    Private mLocalFile As String
    Private mURLFile As String

    ''' <summary>
    ''' These values can be set only through this constructor; the read-only properties return them
    ''' unchanged.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strLocal As String, ByVal strURL As String)
        mReferenceName = strName
        mLocalFile = strLocal
        mURLFile = strURL

    End Sub


    Public ReadOnly Property ReferenceName() As String
        Get
            Return (mReferenceName)
        End Get

    End Property

    Public ReadOnly Property LocalFile() As String
        Get
            Return (mLocalFile)
        End Get

    End Property

    Public ReadOnly Property URLName() As String
        Get
            Return (mURLFile)
        End Get

    End Property

End Class
