' Drives one model window: on load it builds numeric inputs and output readouts from the
' FormEntity in FormConfig, and on Calculate it turns the inputs into a term vector, combines it
' with FormConfig's coefficient arrays to get a midpoint time, an upper level, a rate and a band,
' then fills a table that feeds both a grid and a three-series chart. Choosing another combo entry
' swaps FormConfig for a newly configured profile and rebuilds every custom control. LoadingForm
' mutes change events during setup, the dbl fields carry results from Calculate to GraphData, and
' PreviousMessage holds status text to restore on mouse leave. Option Compare Text makes string
' comparisons here ignore case.
Option Compare Text

Public Class frmBotulinum

#Region "Form Data"
    ''' <summary>
    ''' True only while ModelLoad runs; the VisibleChanged and SelectedIndexChanged handlers return
    ''' at once while it is set, so binding the combo box and sizing the form do not trigger a model
    ''' switch or redocking.
    ''' </summary>
    Private LoadingForm As Boolean
    Private PreviousLoading As Boolean
    Private mFormConfig As New FormEntity
    Private ErrorBuilder As System.Text.StringBuilder
    Private intModelID As Integer
    ''' <summary>
    ''' When True, RetrievePoint leaves the highlighted chart point and its label untouched;
    ''' FreezePoints toggles it and HideGraphPointsData resets it.
    ''' </summary>
    Private FreezePoint As Boolean = False
    ''' <summary>
    ''' Shared by the FormMessages and PMPMain.MessageLabel handlers, so whichever handler saved
    ''' last decides what a mouse leave restores.
    ''' </summary>
    Private PreviousMessage As String

    ''' <summary>
    ''' Rebuilt by InputControls each time FormatForm runs; each control's index matches its nDx,
    ''' the id passed to InputValueChanged.
    ''' </summary>
    Private inptArray As InputArray
    ''' <summary>
    ''' Calculate writes to items 0, 1 and 2, so the profile must define at least three output
    ''' controls.
    ''' </summary>
    Private OutputArray As OutpArray

    'mathematical variables
    Private dblXBX, dblTBX, dblPBX, dblKBX, dblYhat As Double
    ''' <summary>
    ''' Set by Calculate and read by GraphData: dblLYhat is the log10 time, dblYhat is 10 raised to
    ''' it, dblLcl is the half-width in log10 units, and dblLclM and dblUclM are the times at each
    ''' end of that band.
    ''' </summary>
    Private dblLcl, dblLYhat, dblLclM, dblUclM As Double

#End Region

#Region "Public Procedures"

    Private Sub frmGrowth_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Stored as "width,height"; ModelLoad restores the size from
        ' oXML.FormProfile.MenuOption.Size.
        oXML.SaveFormSize(Width & "," & Height)
    End Sub

    Private Sub ModelLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Setting DataSource below selects an item and fires SelectedIndexChanged; the flag keeps
        ' ModelSelected from reconfiguring while the form is still being built.
        LoadingForm = True

        Try
            cboSelectModel.DataSource = oXML.RetrieveComboData("botulinum", "none")
            SplitContainer1.Panel1MinSize = 267
            Width = oXML.FormProfile.MenuOption.Size.Width
            Height = oXML.FormProfile.MenuOption.Size.Height
            ModelData.Columns("colHours").DefaultCellStyle.Format = oXML.TimeFormatting
            ModelData.Columns("colLog").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colLCL").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colUCL").DefaultCellStyle.Format = oXML.TempFormatting
            ' FormatForm relies on FormConfig being set before Load; it builds the custom controls
            ' that Calculate later reads.
            FormatForm()
            FormMenu.Dock = DockStyle.None
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Botulinum form.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        ' Cleared after the Try so the handlers are re-enabled even when loading failed.
        LoadingForm = False
    End Sub

    Private Sub FormatForm()
        ' This ID picks the band formula in Calculate and the time axis in GraphData.
        intModelID = CInt(FormConfig.MenuOption.ID)

        Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText

        cboSelectModel.Text = FormConfig.MenuOption.Title

        'references and publications
        Publications.Clear()
        Publications.Text = FormConfig.Publications.ReturnPublications()
        ' The button is shown only for a non-numeric ReferenceID, the same test LoadPublications
        ' uses before opening anything.
        cmdPublications.Visible = Not IsNumeric(FormConfig.Publications.ReferenceID)

        'Additional Information
        AdditionalInformation.LoadFile(oXML.ReturnPublication("PmaxTau.rtf"))
        'have to check if there are custom controls then clear

        ClearCustomControls()

        'Assign the input controls
        InputControls()
        'Assign the output controls
        OutpuControls()

        'define the backcolors for the control
        InptControls.BackColor = Color.FromArgb(CInt(oXML.InputControl))
        groupPublications.BackColor = Color.FromArgb(CInt(oXML.PublicationControl))
        groupFormat.BackColor = Color.FromArgb(CInt(oXML.OptionsControl))
        groupOptions.BackColor = Color.FromArgb(CInt(oXML.OptionsControl))
        groupModel.BackColor = Color.FromArgb(CInt(oXML.GraphsControl))
        cmdCalculate.BackColor = Color.FromArgb(CInt(oXML.cmdCalculate))
        cmdShowTable.BackColor = Color.FromArgb(CInt(oXML.cmdShowTable))
        cmdShowChart.BackColor = Color.FromArgb(CInt(oXML.cmdShowTable))

        cmdCalculate.Enabled = True
    End Sub

    Private Sub CloseModel(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub OutpuControls()
        OutputArray = New OutpArray(Me)
        Try
            ' Each output control is stacked under the previous one by PositionControl, whose Top
            ' for item idx is computed from item idx-1 after that item's Height may already have
            ' been cut to 21.
            For idx As Integer = 0 To FormConfig.TotalOutputControls - 1
                OutptControls.Controls.Add(OutputArray.AddNewInpCtl)
                OutputArray(idx).Width = OutptControls.Width
                OutputArray(idx).Title = FormConfig.OutputControl(idx).Title
                OutputArray(idx).Top = PositionControl(OutputArray, idx, 0)
                OutputArray(idx).BringToFront()
                OutputArray(idx).Left = 2
                OutputArray(idx).Title = FormConfig.OutputControl(idx).Title
                OutputArray(idx).lblLCL.Text = FormConfig.OutputControl(idx).LCL
                OutputArray(idx).lblUCL.Text = FormConfig.OutputControl(idx).UCL
                ' Only the first output keeps limit labels, matching Calculate, which writes LCL
                ' and UCL to OutputArray(0) alone.
                If idx > 0 Then
                    'Hide generic values
                    OutputArray(idx).lblLabelLCL.Text = String.Empty
                    OutputArray(idx).lblLabelUCL.Text = String.Empty
                    OutputArray(idx).lblLCL.Text = String.Empty
                    OutputArray(idx).lblUCL.Text = String.Empty
                    ' The next control is placed at this one's Top plus Height, so shrinking it
                    ' here pulls the rest up: item 1 at Top 100 puts item 2 at 121.
                    OutputArray(idx).Height = 21
                End If
            Next
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Output Custom Controls.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    Private Sub InputControls()
        'Setup input controls
        inptArray = New InputArray(Me)
        ' A failure in one control stops the loop, so later controls are not created, but the
        ' handler below is still attached.
        Try
            For idx As Integer = 0 To FormConfig.TotalInputControls - 1

                InptControls.Controls.Add(inptArray.AddNewInpCtl)
                ' nDx is the id raised with val_changed, letting InputValueChanged index back into
                ' inptArray.
                inptArray(idx).nDx = CShort(idx)
                inptArray(idx).Width = InptControls.Width - 5
                inptArray(idx).Title = FormConfig.InputControl(idx).Title
                inptArray(idx).Top = PositionControl(inptArray, idx, 0)
                inptArray(idx).Left = 3
                inptArray(idx).lblRange.Text = "Range:" & FormConfig.InputControl(idx).MinValue & " to " & FormConfig.InputControl(idx).MaxValue
                inptArray(idx).lblSub1.Text = FormConfig.InputControl(idx).Subtitle1
                inptArray(idx).lblSubT.Text = FormConfig.InputControl(idx).Subtitle2
                inptArray(idx).lblConv.Text = FormConfig.InputControl(idx).Convertion
                ' Maximum and Minimum are set before Value because NumericUpDown throws when Value
                ' falls outside its current range.
                inptArray(idx).nud.Maximum = CType(FormConfig.InputControl(idx).MaxValue, Decimal)
                inptArray(idx).nud.Minimum = CType(FormConfig.InputControl(idx).MinValue, Decimal)
                inptArray(idx).nud.Value = CType(FormConfig.InputControl(idx).DataValue, Decimal)
                inptArray(idx).nud.DecimalPlaces = CType(FormConfig.InputControl(idx).NoDecimals, Integer)
                inptArray(idx).nud.Increment = CType(FormConfig.InputControl(idx).Increment, Decimal)
                inptArray(idx).ControlTip.SetToolTip(inptArray(idx).nud, "Please enter value between " & FormConfig.InputControl(idx).MinValue & " to " & FormConfig.InputControl(idx).MaxValue)

            Next
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Input Custom Controls.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try

        ' Attached to the array object just created; each rebuild makes a new InputArray, so the
        ' handler follows it.
        AddHandler inptArray.val_changed, AddressOf InputValueChanged
    End Sub

    Private Sub ClearCustomControls()
        ' Runs only when something was built before; the output panel is tested against more than
        ' one child because children not named DataOutput are kept.
        If InptControls.Controls.Count > 0 OrElse OutptControls.Controls.Count > 1 Then
            InptControls.Controls.Clear()
            ' Walks backwards so removing a child does not shift the indices still to be visited.
            For icnt As Integer = OutptControls.Controls.Count - 1 To 0 Step -1
                If OutptControls.Controls(icnt).Name = "DataOutput" Then OutptControls.Controls.RemoveAt(icnt)
            Next
            inptArray.Clear()
            OutputArray.Clear()
        End If
    End Sub

    Private Sub InputValueChanged(ByVal id As Short, ByVal nval As String)
        ' Only ids 0 and 2 get a derived display, written to Conv and SubT; every change, whatever
        ' its id, then resets the result view.
        Select Case id
            Case 0
                ' (x + 40) * 9 / 5 - 40 equals 1.8x + 32; for example 25 gives 65 * 1.8 - 40 =
                ' 77.0.
                inptArray(id).Conv = Format(FormConfig.Round(((CDbl(nval) + 40) * 9 / 5 - 40), 1), "0.0")
            Case 2
                ' Quadratic in the input, rounded to three places: for 2, 1 - 0.01038 - 0.00062 =
                ' 0.989.
                inptArray(id).SubT = Format(FormConfig.Round(1 - (0.00519 * CDbl(nval)) - (0.000155 * (CDbl(nval) ^ 2)), 3), "0.000")
        End Select

        ' Any input change makes shown results stale, so the chart and table groups stay hidden
        ' until Calculate runs again.
        groupFormat.Visible = False
        groupModel.Visible = False
        cmdCalculate.Enabled = True
        HideGraphPointsData()
    End Sub

    Private Sub LoadAdditional(ByVal sender As Object, ByVal e As EventArgs) Handles AdditionalInformation.DoubleClick
        Dim iniFile As String = "PmaxTau.rtf"
        Try
            ' Using disposes the dialog once ShowDialog returns.
            Using ai As New frmNolag
            ai.AdditionalInformation.LoadFile(oXML.ReturnPublication(iniFile))
            ' The status box shows the value ReturnPublication gave for the file, the same one
            ' LoadFile opened.
            ai.FormMessages.Text = oXML.ReturnPublication(iniFile)
            ai.Text = "Botulinum Model - Additional information"
            ai.ShowDialog()
            End Using
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to load additional information.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    Private Sub LoadHyperlink(ByVal sender As Object, ByVal e As EventArgs) Handles Publications.DoubleClick
        ' Errors here are ignored, so a failed dialog leaves this form unchanged with no message.
        Try
            Using ai As New frmNolag
            ai.Text = Me.Text & " Publications Available"
            ai.AdditionalInformation.Text = Publications.Text
            ai.FormMessages.Text = "Publications available"
            ai.Width = 774
            ai.Height = 328
            ai.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowTip(ByVal sender As Object, ByVal e As EventArgs) Handles AdditionalInformation.MouseEnter
        ' HideTip puts back the text saved here.
        PreviousMessage = FormMessages.Text
        FormMessages.Text = "Double click to load information on separate form..."
    End Sub

    Private Sub HideTip(ByVal sender As Object, ByVal e As EventArgs) Handles AdditionalInformation.MouseLeave
        FormMessages.Text = PreviousMessage
    End Sub

    Private Sub CalculateModel(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCalculate.Click, mnuCalculate.Click
        Try
            ' AndAlso runs GraphData only after Calculate succeeds, so the curve is never built
            ' from values that failed to update; both show their own message before returning
            ' False.
            If Calculate() AndAlso GraphData() Then
                groupFormat.Visible = True
                groupModel.Visible = True
                ModelChart.Visible = False
                ModelData.Visible = False
                ' If neither radio button is checked, both views stay hidden.
                If cmdShowChart.Checked Then
                    ModelChart.Visible = True
                ElseIf cmdShowTable.Checked Then
                    ModelData.Visible = True
                End If
            End If
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while processing calculation!")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    Private Function Calculate() As Boolean
        Calculate = False

        ' SetVectors fills dblVectX from the current inputs; if it fails, the function returns
        ' False and nothing below runs.
        If Not SetVectors() Then Exit Function

        'initialize variables
        dblXBX = 0.0
        dblTBX = 0.0
        dblPBX = 0.0
        dblKBX = 0.0
        dblYhat = 0.0

        Try
            ' Row vector times matrix: dblXBMat(j) is the sum over i of x(i) * B(i, j), indices 0
            ' to intaBMatY for both. With x = (1, 2) and B = [[1, 0], [0, 3]], dblXBMat = (1, 6).
            For j As Integer = 0 To FormConfig.intaBMatY
                FormConfig.dblXBMat(j) = 0.0
                For i As Integer = 0 To FormConfig.intaBMatY
                    FormConfig.dblXBMat(j) = FormConfig.dblXBMat(j) + (FormConfig.dblVectX(i) * FormConfig.dblBMat(i, j))
                Next
            Next

            ' dblXBX becomes x·B·x (13 in the example, 1*1 + 2*6), and the other three are dot
            ' products of x with the T, P and K coefficient rows.
            For i As Integer = 0 To FormConfig.intaBMatY
                dblXBX = dblXBX + (FormConfig.dblVectX(i) * FormConfig.dblXBMat(i))
                dblTBX = dblTBX + (FormConfig.dblVectX(i) * FormConfig.dblTMat(i))
                dblPBX = dblPBX + (FormConfig.dblVectX(i) * FormConfig.dblPMat(i))
                dblKBX = dblKBX + (FormConfig.dblVectX(i) * FormConfig.dblKMat(i))
            Next

            dblLYhat = dblTBX
            ' The T product is a log10 value; for dblTBX = 1.5, dblYhat is about 31.62.
            dblYhat = 10 ^ dblLYhat

            ' Model 37 scales the band by the square root of dblTMat(intaBMatX) over dblDegF(0);
            ' other models multiply by dblTMat(intaBMatX) directly. Both also scale by dblTDegF(0)
            ' and the square root of dblXBX.
            If intModelID = 37 Then
                dblLcl = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblTMat(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(dblXBX)
            Else
                dblLcl = FormConfig.dblTDegF(0) * FormConfig.dblTMat(FormConfig.intaBMatX) * Math.Sqrt(dblXBX)
            End If

            ' The upper level is capped at 1 before display and graphing, since the curve is
            ' plotted on a 0 to 1 probability axis.
            If dblPBX > 1.0 Then dblPBX = 1.0

            ' With dblLYhat = 1.5 and dblLcl = 0.2, dblLclM = 10^1.3 ≈ 19.95 and dblUclM = 10^1.7
            ' ≈ 50.12.
            dblLclM = 10.0 ^ (dblLYhat - dblLcl)
            dblUclM = 10.0 ^ (dblLYhat + dblLcl)

            OutputArray(0).Val = Format(FormConfig.Round(dblYhat, 2), "###0.00")
            OutputArray(0).UCL = Format(FormConfig.Round(dblUclM, 2), "###0.00")
            OutputArray(0).LCL = Format(FormConfig.Round(dblLclM, 2), "###0.00")
            OutputArray(1).Val = Format(FormConfig.Round(dblPBX, 2), "###0.00")
            OutputArray(2).Val = Format(FormConfig.Round(dblKBX, 2), "###0.00")

            ' The outputs above already show the values as computed; zeroing here changes only the
            ' curve GraphData draws, which then lies flat at 0. Calculate still returns True after
            ' the warning.
            If dblKBX < 0 Or dblPBX < 0 Then
                dblKBX = 0.0
                dblPBX = 0.0
                MsgBox("Outside Model Limits", vbExclamation, Me.Text)
            End If
            Calculate = True
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred in calculations for the Botulinum Model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Function

    Private Function SetVectors() As Boolean
        SetVectors = False
        Try
            FormConfig.dblVectTX(0) = 1.0
            For idx As Integer = 0 To FormConfig.intNumParms
                ' Slot 0 stays 1.0 so a subscript of 0 adds no factor; inputs 0 to intNumParms
                ' fill slots 1 to intNumParms + 1, so that many input controls must exist.
                FormConfig.dblVectTX(idx + 1) = CType(inptArray(idx).Val, Double)
            Next
            ' Each term is the product of the slots named in its row of intaSubScr, columns 0 to
            ' intaMatXSize. With slots (1, 25, 5), row (1, 2, 0) gives 25 * 5 * 1 = 125 and row
            ' (0, 0, 0) gives the constant 1.
            For y As Integer = 0 To FormConfig.intaMatYSize
                FormConfig.dblVectX(y) = FormConfig.dblVectTX(CInt(FormConfig.intaSubScr(y, 0)))
                For x As Integer = 1 To FormConfig.intaMatXSize
                    FormConfig.dblVectX(y) = FormConfig.dblVectX(y) * FormConfig.dblVectTX(CInt(FormConfig.intaSubScr(y, x)))
                Next
            Next
            SetVectors = True
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Error occurred while building the Vectors!")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Function

    Private Function GraphData() As Boolean
        FormConfig.AGdat = New GraphicType

        ' Rows below are added by position, so their value order must match PMPTable's columns:
        ' hours, log, LCL, UCL.
        FormConfig.AddGrowthTable()

        'Set graphic Parameters
        FormConfig.AGdat.Tsc = 1
        FormConfig.AGdat.XLow = 0
        ' Model 37 plots 60 days in six steps of 10; others plot 90 days in nine steps of 10.
        If intModelID = 37 Then
            FormConfig.AGdat.XHigh = 60
            FormConfig.AGdat.XStep = FormConfig.AGdat.XHigh / 6
            FormConfig.AGdat.XTics = 6
        Else
            FormConfig.AGdat.XHigh = 90
            FormConfig.AGdat.XStep = FormConfig.AGdat.XHigh / 9
            FormConfig.AGdat.XTics = 9
        End If
        ' PtCt equals XHigh, so TotalHours below is simply idx: one row per day from 0 to XHigh -
        ' 1.
        FormConfig.AGdat.PtCt = CShort(FormConfig.AGdat.XHigh)
        FormConfig.AGdat.YHigh = 1

        Try
            For idx As Integer = 0 To CInt(FormConfig.AGdat.XHigh - 1)
                FormConfig.AGdat.TotalHours = idx * FormConfig.AGdat.XHigh / FormConfig.AGdat.PtCt
                ' Logistic curve P / (1 + e^(K(Yhat - t))), which equals P / 2 at t = Yhat. A huge
                ' exponent makes Exp return infinity and the value 0 rather than an error. Values
                ' are formatted to two places, parsed back, then rounded to three.
                FormConfig.AGdat.TotalLOG = CDbl(Format(dblPBX / (1 + Math.Exp(dblKBX * (dblYhat - FormConfig.AGdat.TotalHours))), "0.00"))
                ' When K is positive a later midpoint lowers the curve at every time, so the upper
                ' time bound yields the lower probability column and the lower bound the upper
                ' one.
                FormConfig.AGdat.TotalLCL = CDbl(Format(dblPBX / (1 + Math.Exp(dblKBX * (dblUclM - FormConfig.AGdat.TotalHours))), "0.00"))
                FormConfig.AGdat.TotalUCL = CDbl(Format(dblPBX / (1 + Math.Exp(dblKBX * (dblLclM - FormConfig.AGdat.TotalHours))), "0.00"))
                FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3), FormConfig.Round(FormConfig.AGdat.TotalLOG, 3), FormConfig.Round(FormConfig.AGdat.TotalLCL, 3), FormConfig.Round(FormConfig.AGdat.TotalUCL, 3))
            Next
            ' The grid binds to the same view that the chart series bind to in DisplayGraphic.
            ModelData.DataSource = FormConfig.PMPTable.DefaultView

            'For Graph
            DisplayGraphic()

            GraphData = True
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred preparing Data for Botulinum Model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            Return False
        End Try
    End Function

    Private Sub DisplayGraphic()
        ' Clearing first lets the chart be rebuilt on every Calculate without duplicated series.
        ModelChart.Legends.Clear()
        ModelChart.Series.Clear()
        ModelChart.Titles.Clear()
        ' Series styles come from oXML; all three bind to the same view, so their points line up
        ' index for index, which RetrievePoint relies on.
        Dim s1 As System.Windows.Forms.DataVisualization.Charting.Series = oXML.RetrieveSeries("LOGSeries")
        s1.LegendText = "Probability"
        s1.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLog", Nothing)
        ModelChart.Series.Add(s1)

        Dim s2 As System.Windows.Forms.DataVisualization.Charting.Series = oXML.RetrieveSeries("LCLSeries")
        s2.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLCL", Nothing)
        ModelChart.Series.Add(s2)

        ' Define third series.  
        Dim s3 As System.Windows.Forms.DataVisualization.Charting.Series = oXML.RetrieveSeries("UCLSeries")
        s3.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colUCL", Nothing)
        ModelChart.Series.Add(s3)

        ModelChart.Titles.Add(oXML.ChartTitle(FormConfig.MenuOption.Title))
        formTooltip.SetToolTip(ModelChart, "Model for " & FormConfig.MenuOption.Name)

        With ModelChart.ChartAreas(0)
            .AxisX.Minimum = FormConfig.AGdat.XLow
            .AxisX.Maximum = FormConfig.AGdat.XHigh
            .AxisX.Interval = FormConfig.AGdat.XStep
            .AxisX.LabelStyle.Angle = -45

            .AxisX.Title = "Time (Days)"
            .AxisY.Minimum = FormConfig.AGdat.YLow
            .AxisY.Maximum = FormConfig.AGdat.YHigh
            .AxisY.Title = "Probability"

            ' GraphData sets YHigh to 1 but leaves YLow unset; the 0.1 interval marks tenths.
            .AxisY.Interval = 0.1
            .AxisY.LabelStyle.Format = "0.##"
        End With
        ModelChart.Legends.Add("Default")
        ModelChart.Legends("Default").Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        ModelChart.Legends("Default").Alignment = StringAlignment.Center
        ModelChart.Legends("Default").BorderColor = Color.Black
        ModelChart.Legends("Default").BorderWidth = 2
        ModelChart.Legends("Default").BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ModelChart.Legends("Default").ShadowOffset = 2
        oXML.ChartColor(ModelChart.ChartAreas(0))
    End Sub

    Private Sub RetrievePoint(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ModelChart.MouseMove
        ' Call the HitTest Method With Y, X Coordinates of the Mouse Pointer.  
        Dim htrLog As System.Windows.Forms.DataVisualization.Charting.HitTestResult = ModelChart.HitTest(e.X, e.Y)

        ' While frozen nothing here changes, so the highlighted point and its text stay in place.
        If Not FreezePoint Then
            ' Reset Point Properties.  Locate the point in the Database where Colour Is Red.  
            ' Set the Attributes Back to the Originals.  
            For Each scr As System.Windows.Forms.DataVisualization.Charting.Series In ModelChart.Series
                ' Each move first restores every point to its template series style, clearing the
                ' previous highlight before a new one is drawn.
                Dim xmlseries As System.Windows.Forms.DataVisualization.Charting.Series = oXML.RetrieveSeries(scr.Name.ToString)
                For Each dp As System.Windows.Forms.DataVisualization.Charting.DataPoint In scr.Points
                    dp.BackSecondaryColor = xmlseries.BackSecondaryColor
                    dp.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.None
                    dp.BorderWidth = xmlseries.BorderWidth
                Next
            Next

            ' The hit point's index is reused in series 0, 1 and 2, which works because all three
            ' were bound to the same rows.
            If htrLog.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.DataPoint Then

                ' Data Point Object - LOG Series 
                Dim dpLOG As System.Windows.Forms.DataVisualization.Charting.DataPoint = ModelChart.Series(0).Points(htrLog.PointIndex)
                ' Highlight the Data Point (Set to Red)  
                dpLOG.BackSecondaryColor = System.Drawing.Color.Red
                dpLOG.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.Percent25
                dpLOG.BorderWidth += 2


                ' Data Point Object - LCL Series 
                Dim dpLCL As System.Windows.Forms.DataVisualization.Charting.DataPoint = ModelChart.Series(1).Points(htrLog.PointIndex)
                ' Highlight the Data Point (Set to Red)  
                dpLCL.BackSecondaryColor = System.Drawing.Color.Red
                dpLCL.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.Percent05
                dpLCL.BorderWidth += 2


                ' Data Point Object - UCL Series 
                Dim dpUCL As System.Windows.Forms.DataVisualization.Charting.DataPoint = ModelChart.Series(2).Points(htrLog.PointIndex)
                ' Highlight the Data Point (Set to Red)  
                dpUCL.BackSecondaryColor = System.Drawing.Color.Red
                dpUCL.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.Percent05
                dpUCL.BorderWidth += 2

                ' The text is filled only after a first click on the chart has shown PointsPanel.
                If PointsPanel.Visible Then
                    For Each drow As DataRow In FormConfig.PMPDataset.Tables("PMP").Rows
                        ' The late-bound comparison matches the row whose colHours equals the
                        ' point's X value, the row that point was bound from.
                        If drow.Item("colHours") = dpLOG.XValue Then
                            Dim cdHours As String = Format(drow.Item("colHours"), "#0")
                            Dim cdLog As String = Format(drow.Item("colLog"), "#0.00")
                            Dim cdUCL As String = Format(drow.Item("colUCL"), "#0.00")
                            Dim cdLCL As String = Format(drow.Item("colLCL"), "#0.00")
                            LOGSeriesLabel.Text = "At " & cdHours & " days there is a probability of growth of " & cdLog & " [Range = " & cdLCL & " - " & cdUCL & "]"
                            Exit For
                        End If
                    Next
                End If
            Else
                Me.Cursor = Cursors.Default
                LOGSeriesLabel.Text = String.Empty
                If Not PointsPanel.Visible Then FormMessages.Text = "Click on graphic to display Point Values"
            End If
        End If
    End Sub

    Private Sub DockDataobject(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.VisibleChanged, ModelData.VisibleChanged
        ' Visibility changes made while loading are ignored.
        If LoadingForm Then Return
        ' Dock Chart/Table first before Panlel...
        If sender Is ModelChart Then
            Dim ch As System.Windows.Forms.DataVisualization.Charting.Chart = DirectCast(sender, System.Windows.Forms.DataVisualization.Charting.Chart)
            ' Only a control becoming visible is docked to fill; hiding leaves its Dock alone,
            ' which SelectFormat sets.
            If ch.Visible Then ch.Dock = DockStyle.Fill
        ElseIf sender Is ModelData Then
            Dim dgv As DataGridView = DirectCast(sender, DataGridView)
            If dgv.Visible Then dgv.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub FreezePoints(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelChart.Click
        ' The first click only reveals PointsPanel; each later click toggles the freeze.
        If Not PointsPanel.Visible Then
            PointsPanel.Visible = True
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else
            FreezePoint = Not FreezePoint
        End If
    End Sub

    Private Sub GraphInstructions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelChart.MouseEnter
        ' When the panel is already visible PreviousMessage is not overwritten, so leaving
        ' restores the text saved earlier.
        If PointsPanel.Visible Then
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else
            PreviousMessage = FormMessages.Text
            FormMessages.Text = "Click on graphic to display Point Values"
        End If
    End Sub

    Private Sub RemoveInstructions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelChart.MouseLeave
        FormMessages.Text = PreviousMessage
    End Sub

    Private Sub GraphOptions(ByVal sender As Object, ByVal e As EventArgs) Handles groupFormat.VisibleChanged
        ' Menu items follow the options group, and the menu checks reset to the graph view every
        ' time its visibility changes.
        If LoadingForm Then Return
        Dim gb As GroupBox = DirectCast(sender, GroupBox)
        mnuDisplayGroup.Visible = gb.Visible
        mnuShowTable.Visible = gb.Visible
        mnuShowGraph.Visible = gb.Visible
        mnuShowGraph.Enabled = gb.Visible
        mnuShowTable.Enabled = gb.Visible
        mnuShowGraph.Checked = True
        mnuShowTable.Checked = False
    End Sub

    Private Sub HideGraphPointsData()
        ' Called whenever results go stale or the table is shown, so a frozen point never survives
        ' a new calculation or view switch.
        PointsPanel.Visible = False
        FreezePoint = False
        FormMessages.Text = PreviousMessage
        LOGSeriesLabel.Text = String.Empty
    End Sub

    Private Sub ModelPrint(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrint.Click
        PMPMain.PrintDocument(sender, e)
    End Sub

    Private Sub OpenPublication(sender As Object, e As LinkClickedEventArgs) Handles Publications.LinkClicked
        ' Opens the clicked link text with the system's default handler.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    Private Sub SelectFormat(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowTable.Click, cmdShowTable.Click, mnuShowGraph.Click, cmdShowChart.Click
        Dim oControl As Object = Nothing
        ' Only RadioButton and ToolStripMenuItem senders are matched, the types these handlers are
        ' wired to.
        If sender.GetType Is GetType(RadioButton) Then
            oControl = CType(sender, RadioButton)
        ElseIf sender.GetType Is GetType(ToolStripMenuItem) Then
            oControl = CType(sender, ToolStripMenuItem)
        End If

        ' Both menu checks are cleared so the branch below sets exactly one.
        mnuShowTable.Checked = False
        mnuShowGraph.Checked = False

        ' Names are compared in lower case, so a button and the menu item for the same view share
        ' a branch.
        Select Case oControl.Name.ToString.ToLower
            Case "cmdshowtable", "mnushowtable"
                cmdShowChart.Enabled = True
                cmdShowTable.Enabled = False
                mnuShowTable.Checked = True
                HideGraphPointsData()
                ModelData.Visible = True
                ModelChart.Visible = False
                ' Docking is set directly too, since DockDataobject only docks a control as it
                ' becomes visible.
                ModelChart.Dock = DockStyle.None
                ModelData.Dock = DockStyle.Fill
            Case "cmdshowchart", "mnushowgraph"
                cmdShowTable.Enabled = True
                cmdShowChart.Enabled = False
                mnuShowGraph.Checked = True
                ModelData.Visible = False
                ModelChart.Visible = True
                ModelChart.Dock = DockStyle.Fill
                ModelData.Dock = DockStyle.None
        End Select
    End Sub

    Private Sub ModelSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged
        If LoadingForm Then Return
        ' Results belong to the old model, so every result view is hidden before switching.
        groupModel.Visible = False
        groupFormat.Visible = False
        ModelChart.Visible = False
        ModelData.Visible = False
        HideGraphPointsData()
        Try
            'find model ID from script
            Dim newModelID As Integer = oXML.ChangeModel(cboSelectModel.Text, "botulinum", "none")
            ' FormConfig is replaced and all controls rebuilt only if ConfigureForm succeeds;
            ' otherwise the previous settings stay in use.
            If oXML.ConfigureForm() Then
                intModelID = newModelID
                FormConfig = oXML.FormProfile
                FormatForm()
            End If
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while switching Botulinum model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    Private Sub LoadPublications(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPublications.Click, mnuPublications.Click
        ' The main window's status text is saved here and put back at the end.
        PreviousMessage = PMPMain.MessageLabel.Text
        'load publication
        Dim idxcursor As Object = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            PMPMain.MessageLabel.Text = "Loading model publication..."
            ' A numeric ReferenceID has no online entry, so nothing is opened. Errors are
            ' caught so the cursor and message below are always restored.
            If Not IsNumeric(FormConfig.Publications.ReferenceID) Then
                ' The address is the list URL from oXML with the reference ID appended.
                System.Diagnostics.Process.Start(oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & FormConfig.Publications.ReferenceID)
            End If
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to open the model publication.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Me.Cursor = CType(idxcursor, Cursor)
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    Private Function PositionControl(ByVal oArray As Object, ByVal item As Integer, Optional ByVal oCtrl As Integer = 0) As Integer
        ' Item 0 sits at 18, or 5 below a given offset; later items stack under the previous one,
        ' so item 0 at 18 with Height 40 puts item 1 at 58. oArray is late-bound, so any array
        ' whose items expose Top and Height works.
        If item = 0 And oCtrl = 0 Then
            PositionControl = 18
        ElseIf item = 0 And oCtrl <> 0 Then
            PositionControl = oCtrl + 5
        Else
            PositionControl = oArray(item - 1).Top + oArray(item - 1).Height
        End If
    End Function

    Private Sub ShowInformation(ByVal sender As Object, ByVal e As EventArgs) Handles Publications.MouseEnter, groupFormat.MouseHover
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim sendobj As Control = CType(sender, Control)
        ' GetToolTip returns an empty string when no tip is set, so the label is then cleared.
        PMPMain.MessageLabel.Text = formTooltip.GetToolTip(sendobj).ToString
    End Sub

    Private Sub RestoreMessage(ByVal sender As Object, ByVal e As EventArgs) Handles Publications.MouseLeave
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

#End Region

#Region "Public property status"

    ''' <summary>
    ''' Reading this property applies oXML tooltip text to nine controls as a side effect and always
    ''' returns True; DisplayGraphic later replaces the chart's tip.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            formTooltip.SetToolTip(cmdPublications, oXML.RetrieveTooltip("cmdPublications"))
            formTooltip.SetToolTip(cmdCalculate, oXML.RetrieveTooltip("cmdCalculate"))
            formTooltip.SetToolTip(cmdShowTable, oXML.RetrieveTooltip("cmdShowTable"))
            formTooltip.SetToolTip(cmdShowChart, oXML.RetrieveTooltip("cmdShowChart"))
            formTooltip.SetToolTip(ModelChart, oXML.RetrieveTooltip("ModelChart"))
            formTooltip.SetToolTip(ModelData, oXML.RetrieveTooltip("ModelData"))
            formTooltip.SetToolTip(cboSelectModel, oXML.RetrieveTooltip("cboSelectModel"))
            formTooltip.SetToolTip(LOGSeriesLabel, oXML.RetrieveTooltip("LOGSeriesLabel"))
            formTooltip.SetToolTip(Publications, oXML.RetrieveTooltip("Publications"))
            Return True
        End Get
    End Property

    ''' <summary>
    ''' ModelSelected replaces this with oXML.FormProfile; FormatForm and the calculations read
    ''' everything through it.
    ''' </summary>
    Public Property FormConfig() As FormEntity
        Get
            Return Me.mFormConfig
        End Get
        Set(ByVal value As FormEntity)
            Me.mFormConfig = value
        End Set
    End Property

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
