' Handles the data-entry side of a cooling-curve form, and holds small model helpers that the
' calculation code calls. ImportFile reads a two-column CSV of time and temperature into CoolTemp
' rows, binds them to the CoolingData grid and enables Calculate. Cell edits then pass through
' EditingControlShowing (keystroke filter), CellValidating (ordering, numeric checks and
' Celsius/Fahrenheit pairing) and CellValueChanged (point count). These handlers share
' mErrorDetected, LoadingForm and NumericEditor, and the helpers read intModelID and
' intInterpolationMethod. Option Compare Text makes every = and <> string test in this class
' case-insensitive, including the column-name and config-path checks.
Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class frmCooling
    Inherits Form

#Region "Private Variables"
#End Region

#Region "Controls"
#End Region

#Region "Model Calculations"

    ''' <summary>
    ''' Calls ROMBmu with the fixed arguments 4 and 0.000001 and returns what it writes into Result;
    ''' the iFail value it sets is not passed back to the caller.
    ''' </summary>
    Private Function NU(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double) As Double
        Dim Result As Double
        Dim iFail As Integer

        ROMBmu(t1, t2, tx, 4, 0.000001, TMP1, TMP2, tp1, A, B, tmin, tmax, d, iFail, Result)
        NU = Result
    End Function

    ''' <summary>
    ''' Returns only the Derivative that Cur_DERIV4L fills in; the ErrorEstimate it produces is
    ''' dropped.
    ''' </summary>
    Private Function Cur_derL(ByRef II As Integer, ByRef H As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double, ByRef imax As Integer) As Double
        Dim Derivative, ErrorEstimate As Double

        Cur_DERIV4L(II, H, Derivative, ErrorEstimate, A, B, tmin, tmax, d, imax)
        Cur_derL = Derivative
    End Function

    ''' <summary>
    ''' Sets BA1 to ln(10) times tegr at the temperature from temptt, divided by ccdc(d), or to 0
    ''' when tegr is not positive; for example, with tegr 0.5 and ccdc 2 it gives 2.302585 * 0.5 / 2
    ''' ≈ 0.5756. tegr and temptt are evaluated twice with the same arguments.
    ''' </summary>
    Private Sub BETA1s(ByRef tx As Double, ByRef BA1 As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double)
        If tegr(temptt(t1, t2, tx, TMP1, TMP2, tp1), A, B, tmin, tmax) > 0 Then
            BA1 = Math.Log(10) * tegr(temptt(t1, t2, tx, TMP1, TMP2, tp1), A, B, tmin, tmax) / ccdc(d)
        Else
            BA1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Scales LAMDA by exp(-(lnu + gam)); when lnu + gam = 0 the factor is 1 and oMD equals LAMDA.
    ''' </summary>
    Private Sub sMD(ByRef tx As Double, ByRef oMD As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef rho As Double, ByRef d As Double, ByRef lnu As Double, ByRef gam As Double)
        oMD = Math.Exp(-(lnu + gam)) * LAMDA(t1, t2, tx, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d)
    End Sub

    ''' <summary>
    ''' The loop bound is inclusive, so L is the last index and not a count: A = {1,2,3}, B =
    ''' {4,5,6}, L = 2 gives 4 + 10 + 18 = 32. Both arrays need at least L + 1 elements.
    ''' </summary>
    Public Sub vecXvec(ByRef A() As Double, ByRef B() As Double, ByRef S As Double, ByVal L As Integer)
        S = 0
        For i As Integer = 0 To L
            S = S + A(i) * B(i)
        Next
    End Sub

    ''' <summary>
    ''' Since 1 / y ^ -2 equals y ^ 2, model 27 gives (al*(tempt - e^tmin)*(1 - e^(bl*tmp)))^2. In
    ''' model 28 the ^ 0.5 binds only to (1 - e^(bl*tmp)), so the result is al^2 * (tempt -
    ''' e^tmin)^2 * (1 - e^(bl*tmp)). Any other intModelID leaves fx unchanged.
    ''' </summary>
    Private Sub frgol(ByRef X As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef fx As Double)
        Dim tmp, tempt As Double

        Get_tempt(X, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, tmp, tempt)

        Select Case intModelID
            Case 27
                fx = 1 / (al * (tempt - Math.Exp(tmin)) * (1 - Math.Exp(bl * tmp))) ^ -2
            Case 28
                fx = 1 / (al * (tempt - Math.Exp(tmin)) * (1 - Math.Exp(bl * tmp)) ^ 0.5) ^ -2
        End Select
    End Sub

    ''' <summary>
    ''' Method 1 interpolates temperature linearly from (time1, tempc1) before time2, and from
    ''' (time2, tempc2) from time2 onward. Method 2 makes ln(temperature) linear instead, so tempc1
    ''' and tempc2 must be positive. For example, method 1 with time1 = 0, tempc1 = 10, slope1 =
    ''' 0.5, time2 = 4 and X = 2 gives 11. Any other method leaves tempt at the value the caller
    ''' passed in.
    ''' </summary>
    Private Sub Get_tempt(ByRef X As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef tmp As Double, ByRef tempt As Double)
        Select Case intInterpolationMethod
            Case 1
                If X < time2 Then
                    tempt = slope1 * (X - time1) + tempc1
                Else
                    tempt = slope2 * (X - time2) + tempc2
                End If
            Case 2
                If X < time2 Then
                    tempt = Math.Exp(slope1 * (X - time1) + Math.Log(tempc1))
                Else
                    tempt = Math.Exp(slope2 * (X - time2) + Math.Log(tempc2))
                End If
        End Select

        ' The upper bound is tmax itself but the lower bound is Exp(tmin), so tmin is on a log
        ' scale; clamped values are pulled 0.00001 inside each bound.
        If tempt > tmax Then tempt = tmax - 0.00001
        If tempt < Math.Exp(tmin) Then tempt = Math.Exp(tmin) + 0.00001

        ' tmp is the signed distance below tmax, or 0 at or above it; with tmax = 40 and tempt =
        ' 11, tmp = -29.
        If tempt - tmax < 0 Then
            tmp = tempt - tmax
        Else
            tmp = 0
        End If
    End Sub

    ''' <summary>
    ''' Same scaled tegr value as the numerator in BETA1s, but with no positivity test and no
    ''' division by ccdc.
    ''' </summary>
    Private Sub iMU(ByRef tx As Double, ByRef oMU As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef tm As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double)
        oMU = Math.Log(10) * tegr(temptt(t1, t2, tx, TMP1, TMP2, tp1), A, B, tmin, tmax)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Reading this property applies the tooltips as a side effect: each of the twelve controls
    ''' gets the text oXML.RetrieveTooltip returns for its own name. The getter then returns True.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            FormTooltip.SetToolTip(Me.cmdPublications, oXML.RetrieveTooltip("cmdPublications"))
            FormTooltip.SetToolTip(Me.cmdCalculate, oXML.RetrieveTooltip("cmdCalculate"))
            FormTooltip.SetToolTip(Me.cmdShowTable, oXML.RetrieveTooltip("cmdShowTable"))
            FormTooltip.SetToolTip(Me.cmdShowChart, oXML.RetrieveTooltip("cmdShowChart"))
            FormTooltip.SetToolTip(Me.ModelChart, oXML.RetrieveTooltip("ModelChart"))
            FormTooltip.SetToolTip(Me.ModelData, oXML.RetrieveTooltip("ModelData"))
            FormTooltip.SetToolTip(Me.cmdShowTemp, oXML.RetrieveTooltip("cmdShowTemp"))
            FormTooltip.SetToolTip(Me.cmdImport, oXML.RetrieveTooltip("cmdImport"))
            FormTooltip.SetToolTip(Me.cmdShow, oXML.RetrieveTooltip("cmdShow"))
            FormTooltip.SetToolTip(Me.cboSelectModel, oXML.RetrieveTooltip("cboSelectModel"))
            FormTooltip.SetToolTip(Me.LOGSeriesLabel, oXML.RetrieveTooltip("LOGSeriesLabel"))
            FormTooltip.SetToolTip(Me.Publications, oXML.RetrieveTooltip("Publications"))
            Return True
        End Get
    End Property

    Public Property FormConfig As FormEntity
        Get
            Return mFormConfig
        End Get

        Set(ByVal value As FormEntity)
            mFormConfig = value
        End Set
    End Property

#End Region

#Region "Form Data Entry - Validation and Control"

    ''' <summary>
    ''' Shared by the toolbar button and the menu item. The dialog opens on the last import folder
    ''' and file name kept in the configuration.
    ''' </summary>
    Private Sub ImportFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click, mnuImport.Click
        Dim MyParameters As List(Of CoolTemp) = New List(Of CoolTemp)
        Dim iRecord As Integer = 0
        Dim strTemp, StrTempF, strContents As String

        strTemp = String.Empty
        StrTempF = String.Empty
        strContents = String.Empty

        OpenCSV.InitialDirectory = oXML.ImportFolder

        OpenCSV.FileName = oXML.Configuration.Element("Filename").Value

        If OpenCSV.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Earlier results are hidden once a file is chosen, since they no longer match the
            ' data about to be loaded.
            Me.groupFormat.Visible = False
            Me.panelData.Visible = False
            Me.panelNetGrowth.Visible = False

            Try
                Dim Reader As New StreamReader(OpenCSV.FileName)
                strContents = Reader.ReadToEnd()
                Reader.Close()
                Reader.Dispose()
            Catch ex As Exception
                ErrorBuilder = New StringBuilder()
                ErrorBuilder.AppendLine("An error has occurred while reading selected file.")
                ErrorBuilder.AppendLine(ex.Message)
                ErrorBuilder.AppendLine()
                ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
                MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
                ' A failed read leaves the grid and the Calculate buttons as they were.
                Exit Sub
            End Try

            Dim strLines() As String
            ' Splitting only on LF leaves any CR at the end of each line, and a final LF yields an
            ' empty last entry.
            strLines = strContents.Split(CChar(vbLf))

            Dim boolFahrenheit As Boolean

            ' boolFahrenheit is True when the header does not mention "temp f"; in that case the
            ' second column is read as Celsius and Fahrenheit is computed from it.
            boolFahrenheit = Not strLines(0).ToLower.Contains("temp f")

            Try
                For Each strLine As String In strLines
                    ' Record 0 is the header. Lines whose text contains "-1" are skipped, but
                    ' iRecord still counts them, so CoolTemp numbers follow line positions.
                    If iRecord > 0 And Not strLine.Contains("-1") Then
                        Dim strData() As String
                        strData = strLine.Split(CType(",", Char()))
                        ' The first line that does not split into exactly two fields, such as the
                        ' empty entry after a trailing newline, ends the import and keeps the rows
                        ' read so far.
                        If strData.Length <> 2 Then Exit For

                        If boolFahrenheit Then
                            strTemp = strData(1)
                            ' ((C + 40) * 9 / 5) - 40 is the usual Celsius-to-Fahrenheit formula:
                            ' 100 gives 140 * 9 / 5 - 40 = 212. The reverse formula maps 212 back
                            ' to 100.
                            StrTempF = CStr(((CDbl(strData(1)) + 40) * 9 / 5) - 40)
                        Else
                            strTemp = CStr(((CDbl(strData(1)) + 40) * 5 / 9) - 40)
                            StrTempF = strData(1)
                        End If

                        MyParameters.Add(New CoolTemp(iRecord, CDbl(strData(0).Trim), CDbl(strTemp.Trim), CDbl(StrTempF.Trim)))
                    End If
                    iRecord = iRecord + 1
                Next
            Catch ex As Exception
                ErrorBuilder = New StringBuilder()
                ErrorBuilder.AppendLine("An error has occurred while processing information in the file selected.")
                ErrorBuilder.AppendLine(ex.Message)
                ErrorBuilder.AppendLine()
                ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
                MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
                ' A parse failure also exits before the grid is rebound, so the previous rows stay
                ' in place.
                Exit Sub
            End Try

            ' Calculate is enabled here without the five-point check that TempChanged applies.
            Me.cmdCalculate.Enabled = True
            Me.mnuCalculate.Enabled = True
            Me.FormMessages.Text = ""

            ' The configuration is saved only when the folder or the file name differs from the
            ' stored one, and the comparison ignores case.
            If oXML.Configuration.Element("ImportTemp").Value <> Path.GetDirectoryName(OpenCSV.FileName) & "\" Or _
                oXML.Configuration.Element("Filename").Value <> Path.GetFileName(OpenCSV.FileName) Then

                oXML.ImportFolder = Path.GetDirectoryName(OpenCSV.FileName) & "\"
                oXML.Configuration.Element("ImportTemp").Value = Path.GetDirectoryName(OpenCSV.FileName) & "\"
                oXML.Configuration.Element("Filename").Value = Path.GetFileName(OpenCSV.FileName)
                oXML.SaveConfiguration()
            End If

            ' Binding replaces whatever rows the grid showed before.
            CoolingData.DataSource = MyParameters

        End If

    End Sub

    ''' <summary>
    ''' Echoes the entered cell's value with a label for its column; any exception, such as
    ''' CurrentCell being Nothing, is swallowed.
    ''' </summary>
    Private Sub GridInformation(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CoolingData.CellEnter
        Dim ColName As String

        Try
            ColName = Me.CoolingData.CurrentCell.OwningColumn.Name

            If ColName = "temptime" Then
                Me.FormMessages.Text = "Time : " & Me.CoolingData.CurrentCell.Value
            ElseIf ColName = "celsius" Then
                Me.FormMessages.Text = "Celsius Temperature : " & Me.CoolingData.CurrentCell.Value
            ElseIf ColName = "fahrenheit" Then
                Me.FormMessages.Text = "Fahrenheit Temperature : " & Me.CoolingData.CurrentCell.Value
            End If

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Entering a row clears any refusal left from the row before.
    ''' </summary>
    Private Sub ClearRowError(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles CoolingData.RowEnter
        mErrorDetected = False
        Me.FormMessages.Text = String.Empty
        If Not Me.CoolingData.CurrentRow Is Nothing Then
            Me.CoolingData.CurrentRow.ErrorText = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Runs only for real edits, so moving through unchanged cells never triggers validation, and
    ''' it is skipped while the form loads. Each check starts from a cleared error state.
    ''' </summary>
    Private Sub ValidateTemperature(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles CoolingData.CellValidating
        If Me.LoadingForm Then Exit Sub

        If Me.CoolingData.IsCurrentRowDirty Or Me.CoolingData.IsCurrentCellInEditMode Then
            Me.CoolingData.Rows(e.RowIndex).ErrorText = String.Empty
            Me.mErrorDetected = False

            Dim VDatagrid As New ValidateDatagrid(e.RowIndex, Me.CoolingData.CurrentCell.OwningColumn.Name)

            VDatagrid.TotalRows = Me.CoolingData.Rows.Count
            VDatagrid.CurrentRow = Me.CoolingData.CurrentRow

            Try
                ' ValidateDatagrid gets the neighbouring rows it can compare against: only the row
                ' below for the first row, only the row above for the last, both otherwise.
                If VDatagrid.Row = 0 Then
                    VDatagrid.RowBelow = Me.CoolingData.Rows(e.RowIndex + 1)
                ElseIf VDatagrid.Row = Me.CoolingData.Rows.Count - 1 Then
                    VDatagrid.RowAbove = Me.CoolingData.Rows(e.RowIndex - 1)
                Else
                    VDatagrid.RowBelow = Me.CoolingData.Rows(e.RowIndex + 1)
                    VDatagrid.RowAbove = Me.CoolingData.Rows(e.RowIndex - 1)
                End If

                ' A time out of order is refused; a value that is not a number throws and is
                ' refused in the Catch.
                If Not VDatagrid.ValidateData(e.FormattedValue) Then
                    Me.CoolingData.Rows(e.RowIndex).ErrorText = VDatagrid.Erorrshow
                    Me.mErrorDetected = True
                End If

                If VDatagrid.ColumnName = "celsius" Then
                    Dim MyTemp As Double = CType(e.FormattedValue, Double)
                    Dim MyTempF As Double

                    ' Editing either temperature rewrites the other column, rounded to two
                    ' decimals.
                    MyTempF = ((MyTemp + 40) * 9 / 5) - 40
                    ' Format then CDbl rounds to two decimals: 37 °C gives 98.6, formatted as
                    ' "98.60" and stored as 98.6. Writing the other cell raises CellValueChanged,
                    ' so TempChanged also runs for it.
                    Me.CoolingData.CurrentRow.Cells("fahrenheit").Value = CDbl(Format(MyTempF, "#0.00"))
                ElseIf VDatagrid.ColumnName = "fahrenheit" Then
                    Dim MyTempF As Double = CType(e.FormattedValue, Double)
                    Dim MyTemp As Double

                    MyTemp = ((MyTempF + 40) * 5 / 9) - 40
                    Me.CoolingData.CurrentRow.Cells("celsius").Value = CDbl(Format(MyTemp, "#0.00"))
                End If

            Catch ex As Exception
                Me.CoolingData.Rows(e.RowIndex).ErrorText = "Invalid " & VDatagrid.ColumnError & " value! Please enter a number."
                Me.mErrorDetected = True
            End Try

            ' A refused value keeps the cell in edit and Calculate off until it is valid again.
            If Me.mErrorDetected Then
                e.Cancel = True
                Me.cmdCalculate.Enabled = False
                Me.mnuCalculate.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any committed change hides the old results. With Highlight on, the row's time cell turns
    ''' blue, whichever column was edited.
    ''' </summary>
    Private Sub TempChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CoolingData.CellValueChanged
        Dim iRecords As Integer

        Try
            If Me.LoadingForm Then Exit Sub

            Me.groupFormat.Visible = False
            Me.panelData.Visible = False
            Me.panelNetGrowth.Visible = False

            If oXML.Highlight Then Me.CoolingData.CurrentRow.Cells("temptime").Style.ForeColor = Color.Blue

            iRecords = validatePoints()

            ' Calculate is enabled only when validatePoints returns more than 5. Otherwise the
            ' message is shown and the buttons are not changed here.
            If iRecords > 5 Then
                Me.cmdCalculate.Enabled = True
                Me.mnuCalculate.Enabled = True
                Me.FormMessages.Text = ""
            Else
                Me.FormMessages.Text = "Five or more sequential data points are required for valid calculation."
            End If

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses its editing TextBox, so the previous KeyPress handler is removed before
    ''' adding it again; otherwise validateNumeric would run once per past edit. On the first call
    ''' NumericEditor is Nothing, and the Catch absorbs the resulting exception.
    ''' </summary>
    Private Sub ControlNumericCell(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles CoolingData.EditingControlShowing
        Dim iColumn As String = Me.CoolingData.CurrentCell.OwningColumn.Name
        Me.mErrorDetected = False
        Me.CoolingData.CurrentRow.ErrorText = String.Empty

        Try
            RemoveHandler Me.NumericEditor.KeyPress, AddressOf validateNumeric
        Catch ex As Exception
            'Do nothing
        End Try

        ' The cast assumes every editable column uses a text box; the filter then applies to the
        ' time column as well as both temperatures.
        Me.NumericEditor = CType(e.Control, TextBox)
        AddHandler Me.NumericEditor.KeyPress, AddressOf validateNumeric
    End Sub

    Private Sub EvaluateKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CoolingData.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The Escape Key removes the Grid and Form Error
            Me.FormMessages.Text = String.Empty
            ' validateNumeric clears the same two messages when Escape reaches the editing text
            ' box.
            Me.CoolingData.CurrentRow.ErrorText = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The sender's Text is read late-bound, and it is the text before the key is applied. Only
    ''' digits, Backspace, Enter and a single "." that is not the first character get through. For
    ''' example, "." is blocked on an empty box or on "12.5", and "-" is always blocked, so negative
    ''' values cannot be typed.
    ''' </summary>
    Public Sub validateNumeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape is blocked by the final branch after it clears the messages.
        If e.KeyChar = Chr(27) Then
            Me.FormMessages.Text = String.Empty
            Me.CoolingData.CurrentRow.ErrorText = String.Empty
        End If

        Dim strValue As String = sender.text.ToString

        If e.KeyChar = "." And strValue.Length = 0 Then
            e.Handled = True
        ElseIf e.KeyChar = "." And strValue.Length <> 0 Then
            If strValue.Contains(".") Then 'Do not accept more than one decimal point
                e.Handled = True
            End If
        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> ControlChars.Cr Then
            'If not Control keys or a Number key, block
            e.Handled = True
        End If
    End Sub

#End Region

End Class
