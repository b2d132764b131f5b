''' <summary>
''' Wraps the spin control nud and its descriptive labels so a caller can configure and read the
''' whole input through string properties. Numeric setters convert the text with CDec or CInt, keep
''' a copy in a private field and push it to nud, while label setters write to the labels. When
''' nud's value changes, the handler clamps it to the bounds and raises val_changed with nDx, so one
''' listener can tell several instances apart.
''' </summary>
Public Class DataInput

    Private txtTitle As String
    Private txtSub1 As String
    Private txtConv As String
    Private txtSubT As String
    Private txtRange As String
    Private flgVis As Boolean
    Private nudMin As Decimal
    Private nudMax As Decimal
    Private nudVal As Decimal
    Private nudInc As Decimal
    Private nudDecPl As Integer
    Private InDx As Short
    ''' <summary>
    ''' Sends the index stored through nDx together with the new value as text, for example (3,
    ''' "12.5").
    ''' </summary>
    Public Event val_changed(ByVal idx As Short, val As String)
    Protected Overridable Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud.ValueChanged
        ' test value - make sure between min and max
        If nud.Value > nud.Maximum OrElse nud.Value < nud.Minimum Then
            If nud.Value > nud.Maximum Then
                nud.Value = nud.Maximum
            End If
            If nud.Value < nud.Minimum Then
                nud.Value = nud.Minimum
            End If
        End If
        ' Raised after clamping, so listeners receive the value nud actually holds.
        RaiseEvent val_changed(InDx, CStr(nud.Value))
    End Sub

    Public Property nDx() As Short
        Get
            Return InDx
        End Get
        Set(ByVal Value As Short)
            InDx = Value
        End Set
    End Property
    Public Property Min() As String
        Get
            ' Returns the cached copy, which reads "0" until the setter has run, whatever nud's
            ' own minimum is.
            Return CStr(nudMin)
        End Get
        Set(ByVal Value As String)
            ' CDec throws on non-numeric text before either assignment, so both the field and nud
            ' stay unchanged.
            nudMin = CDec(Value)
            nud.Minimum = CDec(Value)
        End Set
    End Property


    Public Property Max() As String
        Get
            Return CStr(nudMax)
        End Get
        Set(ByVal Value As String)
            nudMax = CDec(Value)
            nud.Maximum = CDec(Value)

        End Set
    End Property


    Public Property Val() As String
        Get
            ' Refreshes the cache from nud first, because the user can change the value through
            ' the control without this setter running.
            nudVal = nud.Value
            Return CStr(nudVal)
        End Get
        Set(ByVal Value As String)
            ' Set Min and Max before Val so that the new value lies inside the bounds the
            ' ValueChanged handler clamps to.
            nudVal = CDec(Value)
            nud.Value = CDec(Value)
        End Set
    End Property


    Public Property Inc() As String
        Get
            Return CStr(nudInc)

        End Get
        Set(ByVal Value As String)
            nudInc = CDec(Value)
            nud.Increment = CDec(Value)
        End Set
    End Property


    Public Property DecPl() As String
        Get
            Return CStr(nudDecPl)
        End Get
        Set(ByVal Value As String)
            ' CInt rounds fractional text to even, so "2.5" gives 2 decimal places.
            nudDecPl = CInt(Value)
            nud.DecimalPlaces = CInt(Value)

        End Set
    End Property


    Public Property Title() As String
        Get
            ' The label properties return the label's current text, not the private field that the
            ' setter also writes.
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
            Sub1 = lblSub1.Text
        End Get
        Set(ByVal Value As String)
            txtSub1 = Value
            lblSub1.Text = Value

        End Set
    End Property
    Public Property Conv() As String
        Get
            Conv = lblConv.Text
        End Get
        Set(ByVal Value As String)
            txtConv = Value
            lblConv.Text = Value
        End Set
    End Property


    Public Property SubT() As String
        Get
            SubT = lblSubT.Text
        End Get
        Set(ByVal Value As String)
            txtSubT = Value
            lblSubT.Text = Value

        End Set
    End Property


End Class
