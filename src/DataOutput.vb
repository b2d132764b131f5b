''' <summary>
''' Shows a value plus LCL and UCL texts, each with its own caption label, all passed in as
''' ready-formatted strings with no parsing. Every setter stores the text in a field and copies it
''' to its label.
''' </summary>
Public Class DataOutput

    Private txtTitle As String
    Private txtLCL As String
    Private txtUCL As String
    Private txtVal As String
    Private txtLCLlbl As String
    Private txtUCLlbl As String

    ''' <summary>
    ''' Val, LCL, UCL and the two caption getters return the stored field, whereas Title returns the
    ''' label's current text.
    ''' </summary>
    Public Property Val() As String
        Get
            Return txtVal
        End Get
        Set(ByVal value As String)
            txtVal = value
            lblVal.Text = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            txtTitle = value
            lblTitle.Text = value
        End Set
    End Property

    Public Property LCL() As String
        Get
            Return txtLCL
        End Get
        Set(ByVal value As String)
            txtLCL = value
            lblLCL.Text = value
        End Set
    End Property

    Public Property UCL() As String
        Get
            Return txtUCL
        End Get
        Set(ByVal value As String)
            txtUCL = value
            lblUCL.Text = value
        End Set
    End Property

    Public Property LCLlbl() As String
        Get
            Return txtLCLlbl
        End Get
        Set(ByVal value As String)
            txtLCLlbl = value
            ' Writes lblLabelLCL, the caption label, rather than lblLCL, which holds the LCL text
            ' itself.
            lblLabelLCL.Text = value
        End Set
    End Property

    Public Property UCLlbl() As String
        Get
            Return txtUCLlbl
        End Get
        Set(ByVal value As String)
            txtUCLlbl = value
            lblLabelUCL.Text = value
        End Set
    End Property

End Class
