''' <summary>
''' Wraps a NumericUpDown named nud and several labels behind string and color properties. Numeric
''' setters convert their string with CDec or CInt, cache the result in a field and push it to the
''' control, while text setters write to a label. Whenever nud changes, nud_ValueChanged clamps it
''' to Minimum..Maximum and raises val_changed carrying the nDx index and the value as text. Set Min
''' and Max before Val, since the control rejects a Value outside its range.
''' </summary>
Public Class DataLevels
    Private bclrPict As Color
    Private txtTitle As String
    Private bclrTitle As Color
    Private txtSub1 As String
	Private txtConv As String
    Private txtSubT As String
    Private nudMin As Decimal
    Private nudMax As Decimal
    Private nudVal As Decimal
    Private nudInc As Decimal
    Private nudDecPl As Integer
    ''' <summary>
    ''' Passed back in val_changed so that one handler can tell several instances apart.
    ''' </summary>
    Private InDx As Short

    Protected Overridable Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud.ValueChanged
        If nud.Value > nud.Maximum OrElse nud.Value < nud.Minimum Then
            If nud.Value > nud.Maximum Then nud.Value = nud.Maximum
            If nud.Value < nud.Minimum Then nud.Value = nud.Minimum
        End If
        ' CStr formats with the current culture, so 2.5 may arrive as "2,5" on some systems.
        RaiseEvent val_changed(InDx, CStr(nud.Value))
    End Sub

	Public Event val_changed As val_changedEventHandler

	Public Delegate Sub val_changedEventHandler(ByVal idx As Short, ByVal val As String)

	Public Property nDx() As Short
		Get
			Return InDx
		End Get
		Set(ByVal value As Short)
			InDx = value
		End Set
	End Property

	Public Property Min() As String
		Get
			' Returns the cached value, not nud.Minimum; Max and Inc behave the same way.
			Return CStr(nudMin)
		End Get
		Set(ByVal value As String)
			' CDec parses with the current culture and throws InvalidCastException for text that
			' is not a number.
			nudMin = CDec(value)
			nud.Minimum = CDec(value)
		End Set
	End Property

    Public Property Max() As String
        Get
            Return CStr(nudMax)
        End Get
        Set(ByVal value As String)
            nudMax = CDec(value)
            nud.Maximum = CDec(value)
        End Set
    End Property

    Public Property Val() As String
        Get
            ' Unlike the other numeric getters, this reads the live control value, so it reflects
            ' user edits and refreshes the cache.
            nudVal = nud.Value
            Return CStr(nudVal)
        End Get
        Set(ByVal value As String)
            nudVal = CDec(value)
            nud.Value = CDec(value)
        End Set
    End Property

    Public Property Inc() As String
        Get
            Return CStr(nudInc)
        End Get
        Set(ByVal value As String)
            nudInc = CDec(value)
            nud.Increment = CDec(value)
        End Set
    End Property

    Public Property DecPl() As String
        Get
            Return CStr(nudDecPl)
        End Get
        Set(ByVal value As String)
            ' CInt rounds to even, so "2.5" gives 2 places, and NumericUpDown throws for a count
            ' outside 0..99.
            nudDecPl = CInt(value)
            nud.DecimalPlaces = CInt(value)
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

	Public Property Ptbcol() As Color
		Get
			Return bclrPict
		End Get
		Set(ByVal value As Color)
			bclrPict = value
            ' Ptbcol and Tbcol both colour lblTitle, so the one set last is shown while each
            ' getter still returns its own field.
            lblTitle.BackColor = value
        End Set
	End Property

	Public Property Tbcol() As Color
		Get
			Return bclrTitle
		End Get
		Set(ByVal value As Color)
			bclrTitle = value
			lblTitle.BackColor = value
		End Set
	End Property

    Public Property Sub1() As String
        Get
            Return lblSub1.Text
        End Get
        Set(ByVal value As String)
            txtSub1 = value
            lblSub1.Text = value
        End Set
    End Property

    Public Property Conv() As String
        Get
            Return lblConv.Text
        End Get
        Set(ByVal value As String)
            txtConv = value
            lblConv.Text = value
        End Set
    End Property

    Public Property SubT() As String
        Get
            Return lblSubT.Text
        End Get
        Set(ByVal value As String)
            txtSubT = value
            lblSubT.Text = value
        End Set
    End Property

End Class
