' Runs one irradiation survival model at a time on a form built from the FormConfig profile. Input
' controls are created from that profile. CalculateIrradiation turns their values into a predicted
' log value with limits for the two output controls. SetVectors expands the inputs into the term
' vector that both CalculateIrradiation and GraphData push through the matrix products stored in
' FormConfig. GraphData then sweeps the second input upward from zero in steps of 0.05, fills
' PMPTable, and DisplayGraphic binds three chart series to that table, while mouse handlers
' highlight and report the point under the cursor. Changing an input or the model hides the
' results until Calculate is pressed again.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmIrradiation
    ''' <summary>
    ''' Guard flag: while True, the visibility and model-selection handlers in this class return at
    ''' once, so changes made by code during load or during the graph sweep do not run their work.
    ''' </summary>
    Dim LoadingForm As Boolean
    Dim PreviousLoading As Boolean
    ''' <summary>
    ''' Backing store for the FormConfig property; it holds the model profile and every vector and
    ''' matrix the calculations read and write.
    ''' </summary>
    Private mFormConfig As New FormEntity
    Dim ErrorBuilder As Text.StringBuilder
    ''' <summary>
    ''' Model identifier taken from the profile; GraphData uses it to choose the X axis upper limit.
    ''' </summary>
    Dim intModelID As Integer
    ''' <summary>
    ''' When True, RetrievePoint stops updating, so the highlighted point and its label stay fixed;
    ''' toggled by clicks on the chart.
    ''' </summary>
    Dim FreezePoint As Boolean = False
    ''' <summary>
    ''' Status text saved before a hover message replaces it; several handlers write this single
    ''' field, so a leave handler restores whichever text was saved last.
    ''' </summary>
    Dim PreviousMessage As String
    Dim inptArray As InputArray
    Dim OutputArray As OutpArray
    ''' <summary>
    ''' Result fields shared by CalculateIrradiation and GraphData; the graph sweep overwrites them,
    ''' so after graphing they hold the values of the last swept point.
    ''' </summary>
    Dim dblTBX As Double = 0
    Dim dblXBX As Double = 0
    Dim dblYhat As Double = 0
    Dim dblLcl As Double
    Dim dblLclI As Double
    Dim dblLclM As Double
    Dim dblLYhat As Double
    Dim dblUclM As Double
    Dim dblUclI As Double


    Private Sub frmGrowth_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ResizeEnd
        ' Stores the new size as "width,height"; ModelLoad reads the saved size back from the
        ' profile.
        oXML.SaveFormSize(CStr(Me.Width) & "," & CStr(Me.Height))
    End Sub

    Private Sub ModelLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Raised before DataSource is assigned, because binding the combo raises
        ' SelectedIndexChanged and ModelSelected must not switch models during load.
        LoadingForm = True

        Try
            cboSelectModel.DataSource = oXML.RetrieveComboData("irradiation", "none")
            SplitContainer1.Panel1MinSize = 267
            Me.Width = oXML.FormProfile.MenuOption.Size.Width
            Me.Height = oXML.FormProfile.MenuOption.Size.Height
            ' The four format strings apply to the hours, log, LCL and UCL columns that GraphData
            ' fills in that order.
            ModelData.Columns("colHours").DefaultCellStyle.Format = oXML.TimeFormatting
            ModelData.Columns("colLog").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colLCL").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colUCL").DefaultCellStyle.Format = oXML.TempFormatting
            'Set Formatting properties for Model
            FormatForm()
            FormMenu.Dock = DockStyle.None

        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Irradiation form.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try

        ' Cleared after the Try block, so the guard is released even when loading fails.
        LoadingForm = False

    End Sub

    Private Sub FormatForm()

        ' Rebuilds the whole form from FormConfig; it runs on load and again after each model
        ' switch, which is why the old custom controls are cleared before new ones are built.
        intModelID = FormConfig.MenuOption.ID
        Me.Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText
        cboSelectModel.Text = FormConfig.MenuOption.Title
        Publications.Clear()
        Publications.Text = FormConfig.Publications.ReturnPublications
        ' The publication button appears only for a non-numeric ReferenceID, the same test
        ' LoadPublications applies before opening a link.
        cmdPublications.Visible = Not IsNumeric(FormConfig.Publications.ReferenceID)
        kGyValueTreatment.LoadFile(oXML.ReturnPublication("IrrNote.rtf"))
        ' The order matters: old controls go first, then inputs and outputs are rebuilt, so
        ' PositionControl stacks the new controls from the top of empty containers.
        ClearCustomControls()
        InputControls()
        OutpuControls()
        InptControls.BackColor = Color.FromArgb(oXML.InputControl)
        groupPublications.BackColor = Color.FromArgb(oXML.PublicationControl)
        groupFormat.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupOptions.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupModel.BackColor = Color.FromArgb(oXML.GraphsControl)
        cmdCalculate.BackColor = Color.FromArgb(oXML.cmdCalculate)
        cmdShowTable.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdShowChart.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdCalculate.Enabled = True

    End Sub
    Private Sub CloseModel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
    Private Sub OutpuControls()
        ' Depending on type of Analysis selected, the methods to make different classes to input data will be used.
        OutputArray = New OutpArray(Me)
        Try

            ' Builds one output control per profile entry; each is stretched to the container
            ' width and stacked under the one before it by PositionControl.
            For i As Integer = 0 To FormConfig.TotalOutputControls - 1

                OutptControls.Controls.Add(OutputArray.AddNewInpCtl)
                OutputArray(i).Width = OutptControls.Width
                OutputArray(i).Title = FormConfig.OutputControl(i).Title
                OutputArray(i).Top = PositionControl(OutputArray, i)
                OutputArray(i).BringToFront()
                OutputArray(i).Left = 2
                OutputArray(i).Title = FormConfig.OutputControl(i).Title
                ' The LCL and UCL label captions come from the profile; the values are filled in
                ' later by CalculateIrradiation.
                OutputArray(i).lblLCL.Text = FormConfig.OutputControl(i).LCL
                OutputArray(i).lblUCL.Text = FormConfig.OutputControl(i).UCL
            Next

        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Output Custom Controls.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try

    End Sub
    Private Sub InputControls()

        ' Depending on type of Analysis selected, the methods to make different classes to input data will be used.
        inptArray = New InputArray(Me)
        Try

            ' One input control per profile entry; nDx holds the control's index, which is the id
            ' InputValueChanged receives.
            For i As Integer = 0 To FormConfig.TotalInputControls - 1

                ' Add the controls at the time as they were defined plus use the custom method To position it To help in the adding functionality.
                InptControls.Controls.Add(inptArray.AddNewInpCtl)
                inptArray(i).nDx = i
                inptArray(i).Width = InptControls.Width - 5
                inptArray(i).Title = FormConfig.InputControl(i).Title
                inptArray(i).Top = PositionControl(inptArray, i)
                inptArray(i).Left = 3
                inptArray(i).lblRange.Text = "Range:" & FormConfig.InputControl(i).MinValue & " to " & FormConfig.InputControl(i).MaxValue
                inptArray(i).lblSub1.Text = FormConfig.InputControl(i).Subtitle1
                inptArray(i).lblSubT.Text = FormConfig.InputControl(i).Subtitle2
                inptArray(i).lblConv.Text = FormConfig.InputControl(i).Convertion
                ' Maximum and Minimum are set before Value, because a NumericUpDown throws when
                ' Value falls outside its current range; a DataValue outside the profile's limits
                ' still raises an error here and lands in the Catch.
                inptArray(i).nud.Maximum = CDec(FormConfig.InputControl(i).MaxValue)
                inptArray(i).nud.Minimum = CDec(FormConfig.InputControl(i).MinValue)

                inptArray(i).nud.Value = CDec(FormConfig.InputControl(i).DataValue)
                inptArray(i).nud.DecimalPlaces = FormConfig.InputControl(i).NoDecimals
                inptArray(i).nud.Increment = CDec(FormConfig.InputControl(i).Increment)
                inptArray(i).ControlTip.SetToolTip(inptArray(i).nud, "Please enter value between " & FormConfig.InputControl(i).MinValue & " to " & FormConfig.InputControl(i).MaxValue)

            Next
            ' The group grows to hold a third input, which would otherwise lie under the note.
            InptControls.Height = Math.Max(173, PositionControl(inptArray, FormConfig.TotalInputControls) + 6)

        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Input Custom Controls.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        ' Load custom event created in Module.
        AddHandler inptArray.val_changed, AddressOf InputValueChanged

    End Sub
    Private Sub ClearCustomControls()
        ' The guard skips clearing when nothing has been built yet; inptArray and OutputArray
        ' exist only after InputControls and OutpuControls have run.
        If InptControls.Controls.Count > 0 OrElse OutptControls.Controls.Count > 1 Then
            InptControls.Controls.Clear()
            ' Walks backwards so RemoveAt does not shift controls that are still to be checked;
            ' only controls named "DataOutput" are removed and the others in the container stay.
            For y As Integer = OutptControls.Controls.Count - 1 To 0 Step -1
                If OutptControls.Controls.Item(y).Name = "DataOutput" Then OutptControls.Controls.RemoveAt(y)
            Next
            inptArray.Clear()
            OutputArray.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Called through val_changed with the control's index and new text; only ids 0 and 2 update a
    ''' derived value, and every change hides the results.
    ''' </summary>
    Private Sub InputValueChanged(ByVal id As Short, ByVal nval As String)
        Select Case id
            Case 0
                ' Applies the Celsius-to-Fahrenheit relation in the form (C+40)*9/5-40 and shows
                ' it to one decimal: 20 gives (60*9/5)-40 = 68.0.
                inptArray(id).Conv = Format(FormConfig.Round(((CDbl(nval) + 40) * 9 / 5) - 40, 1), "0.0") 'Conversion Value
            Case 2
                ' Evaluates 1 - 0.00519*x - 0.000155*x^2 to three decimals: x = 10 gives 1 -
                ' 0.0519 - 0.0155 = 0.9326, shown as 0.933.
                inptArray(id).SubT = Format(FormConfig.Round((1 - 5.19 / 1000 * (CDbl(nval)) - 0.155 / 1000 * (CDbl(nval)) ^ 2), 3), "0.000")
        End Select

        'If the numeric control's value has changed, then hide the calculations until they are recalculated. If the user changes the value, recalculate existing calculations.
        groupFormat.Visible = False
        groupModel.Visible = False
        cmdCalculate.Enabled = True
        HideGraphPointsData()
    End Sub

    ''' <summary>
    ''' Results appear only when both the calculation and the graph data succeed; each step already
    ''' shows its own error message when it fails.
    ''' </summary>
    Private Sub CalculateModel(sender As Object, e As EventArgs) Handles cmdCalculate.Click, mnuCalculate.Click
        Try
            If CalculateIrradiation() Then
                If GraphData() Then
                    groupFormat.Visible = True
                    groupModel.Visible = True
                    ' Both views are hidden first and then the one chosen by the radio buttons is
                    ' shown; its VisibleChanged event lets DockDataobject dock it to fill the
                    ' panel.
                    ModelChart.Visible = False
                    ModelData.Visible = False
                    If cmdShowChart.Checked Then
                        ModelChart.Visible = True
                    ElseIf cmdShowTable.Checked Then
                        ModelData.Visible = True
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while processing calculation!")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    ''' <summary>
    ''' Computes x'B (dblXBMat), the quadratic form x'Bx (dblXBX) and the linear predictor x·GT
    ''' (dblTBX), then builds two intervals of equal half-width dblLcl: one centred on dblTBX plus
    ''' dblMPD for output 0, and one centred on dblTBX alone for output 1.
    ''' </summary>
    Private Function CalculateIrradiation() As Boolean

        CalculateIrradiation = False
        Try
            ' SetVectors must refresh dblVectX from the current inputs first; if it fails it has
            ' already shown its message, and the function returns False.
            If Not SetVectors() Then Exit Function
            ' Resetting the sums is required because the loops below add into them with +=.
            dblXBX = 0
            dblTBX = 0
            dblYhat = 0
            ' The loop bounds include intaBMatY, so the profile's vectors and matrix must hold
            ' intaBMatY + 1 entries per dimension.
            For j As Integer = 0 To FormConfig.intaBMatY
                FormConfig.dblXBMat(j) = 0
                For i As Integer = 0 To FormConfig.intaBMatY
                    FormConfig.dblXBMat(j) += FormConfig.dblVectX(i) * FormConfig.dblBMat(i, j)
                Next i
            Next j

            For i As Integer = 0 To FormConfig.intaBMatY
                dblXBX += FormConfig.dblVectX(i) * FormConfig.dblXBMat(i)
            Next i

            For i As Integer = 0 To FormConfig.intaBMatY
                dblTBX += FormConfig.dblVectX(i) * FormConfig.dblVectGT(i)
                dblYhat = dblYhat
            Next i

            dblLYhat = dblTBX + FormConfig.dblMPD

            ' Half-width = dblTDegF(0) * sqrt(dblVectGT(intaBMatX) / dblDegF(0)) * sqrt(x'Bx); the
            ' element of dblVectGT at index intaBMatX is read as a scalar here, not as a term
            ' coefficient.
            dblLcl = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblVectGT(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(dblXBX)
            dblLclM = dblLYhat - dblLcl
            dblUclM = dblLYhat + dblLcl
            dblLclI = dblTBX - dblLcl
            dblUclI = dblTBX + dblLcl

            ' "###0.00" keeps at least one integer digit and two decimals, so 3.456 rounds to 3.46
            ' and 0.5 shows as 0.50.
            OutputArray(0).Val = Format(FormConfig.Round(dblLYhat, 2), "###0.00")
            OutputArray(0).LCL = Format(FormConfig.Round(dblLclM, 2), "###0.00")
            OutputArray(0).UCL = Format(FormConfig.Round(dblUclM, 2), "###0.00")
            OutputArray(1).Val = Format(FormConfig.Round(dblTBX, 2), "###0.00")
            OutputArray(1).LCL = Format(FormConfig.Round(dblLclI, 2), "###0.00")
            OutputArray(1).UCL = Format(FormConfig.Round(dblUclI, 2), "###0.00")

            CalculateIrradiation = True

        Catch thisException As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred in calculations for the Irradiation Model.")
            ErrorBuilder.AppendLine(thisException.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & thisException.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Function
    ''' <summary>
    ''' Builds dblVectTX as {1, input0, input1, ...} and then makes each dblVectX(i) the product of
    ''' the dblVectTX entries whose indices are listed in row i of intaSubScr. For example, with
    ''' inputs 20 and 2, dblVectTX is {1, 20, 2}: a row of (0, 0) gives 1, a row of (1, 2) gives 40
    ''' and a row of (1, 1) gives 400.
    ''' </summary>
    Private Function SetVectors() As Boolean

        SetVectors = False

        Try

            FormConfig.dblVectTX(0) = 1 'Set the first element value in the vector as it's value 1.
            ' Fills indices 1 to intNumParms + 1, so intNumParms + 1 input controls must exist or
            ' the Catch reports the failure.
            For i As Integer = 0 To FormConfig.intNumParms
                FormConfig.dblVectTX(i + 1) = CDbl(inptArray(i).Val)
            Next

            For i As Integer = 0 To FormConfig.intaMatYSize
                FormConfig.dblVectX(i) = FormConfig.dblVectTX(FormConfig.intaSubScr(i, 0))
                For j As Integer = 1 To FormConfig.intaMatXSize
                    FormConfig.dblVectX(i) = FormConfig.dblVectX(i) * FormConfig.dblVectTX(FormConfig.intaSubScr(i, j))
                Next j
            Next i
            SetVectors = True
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("Error occurred while building the Vectors!")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try

    End Function
    Private Function GraphData() As Boolean
        ' A fresh GraphicType and a newly added table are created on each run, so earlier sweeps
        ' do not carry over.
        FormConfig.AGdat = New GraphicType
        FormConfig.AddGrowthTable() ' Add the new Table that will be needed to populate data of the Transversal Profile
        FormConfig.AGdat.Tsc = 1
        Try


            ' The sweep steps by 1/20 of the second input's unit, so dblParmVal(1, 1) = 4 gives 81
            ' points at 0, 0.05, ... 4.00.
            FormConfig.AGdat.PtCt = CShort(FormConfig.dblParmVal(1, 1) * 20 + 1) 'Setting the number of points for the Analysis.
            ' Saved so that the value the user entered can be put back after the sweep writes each
            ' step into the same control.
            Dim InitialValue As Double = CDbl(inptArray(1).Val)
            For i As Integer = 1 To FormConfig.AGdat.PtCt
                ' The step value is written into input 1 and SetVectors rebuilds dblVectX from it;
                ' LoadingForm is raised around these writes.
                LoadingForm = True
                inptArray(1).Val = CStr((i - 1) / 20)
                FormConfig.AGdat.TotalHours = (i - 1) / 20
                SetVectors()
                LoadingForm = False
                ' Each point repeats the matrix steps of CalculateIrradiation with its own reset
                ' sums; without the reset, every point would add onto the previous point's totals.
                dblXBX = 0
                dblTBX = 0
                For j As Integer = 0 To FormConfig.intaBMatY
                    FormConfig.dblXBMat(j) = 0
                    For index As Integer = 0 To FormConfig.intaBMatY
                        FormConfig.dblXBMat(j) += FormConfig.dblVectX(index) * FormConfig.dblBMat(index, j)
                    Next index
                Next j
                For j As Integer = 0 To FormConfig.intaBMatY
                    dblXBX += FormConfig.dblVectX(j) * FormConfig.dblXBMat(j)
                Next j
                For j As Integer = 0 To FormConfig.intaBMatY
                    dblTBX += FormConfig.dblVectX(j) * FormConfig.dblVectGT(j)
                Next j
                dblLYhat = dblTBX + FormConfig.dblMPD
                dblLcl = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblVectGT(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(dblXBX)

                dblLclM = dblLYhat - dblLcl
                dblUclM = dblLYhat + dblLcl
                dblLclI = dblTBX - dblLcl
                dblUclI = dblTBX + dblLcl
                FormConfig.AGdat.TotalLOG = dblLYhat
                FormConfig.AGdat.TotalLCL = dblLclM
                FormConfig.AGdat.TotalUCL = dblUclM

                'Load the values into the Table and Chart so the data can be viewed
                FormConfig.PMPTable.Rows.Add(New Object() {FormConfig.Round(FormConfig.AGdat.TotalHours, 3), _
                                                           FormConfig.Round(FormConfig.AGdat.TotalLOG, 3), _
                                                           FormConfig.Round(FormConfig.AGdat.TotalLCL, 3), _
                                                           FormConfig.Round(FormConfig.AGdat.TotalUCL, 3)})

            Next i

            LoadingForm = True
            ' Restores the user's entry; Option Strict Off lets the Double be assigned to Val
            ' without an explicit conversion.
            inptArray(1).Val = InitialValue
            LoadingForm = False

            FormConfig.AGdat.XLow = 0
            ' The upper X limit is 2 for model 36 and 4 for every other model; DisplayGraphic uses
            ' it to derive the axis interval.
            FormConfig.AGdat.XHigh = CSng(IIf(intModelID = 36, 2, 4))
            FormConfig.AGdat.YHigh = 10

            ModelData.DataSource = FormConfig.PMPTable.DefaultView
            DisplayGraphic()
            Return True 'Return if the process finished properly
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred preparing Data for Irradiation Model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Clears the old legends, series and titles first so that a recalculation does not stack
    ''' duplicates, then binds three series to PMPTable's view, all sharing the colHours X column.
    ''' </summary>
    Private Sub DisplayGraphic()

        ModelChart.Legends.Clear()
        ModelChart.Series.Clear()
        ModelChart.Titles.Clear()

        ' The series names come from the stored series formats; RetrievePoint looks each format up
        ' again by series name to undo highlighting.
        Dim newSeries As Series = oXML.RetrieveSeries("LOGSeries")
        newSeries.LegendText = inptArray(1).Sub1
        newSeries.LegendText = "Log 10 cfu/g"
        ' Series are added in the order log, LCL, UCL; RetrievePoint addresses them as Series(0),
        ' (1) and (2).
        newSeries.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLog", Nothing)
        ModelChart.Series.Add(newSeries)
        Dim newSeries1 As Series = oXML.RetrieveSeries("LCLSeries") 'LCL at 95% on log10 cfu scale 
        newSeries1.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLCL", Nothing)
        ModelChart.Series.Add(newSeries1)
        Dim newSeries2 As Series = oXML.RetrieveSeries("UCLSeries")
        newSeries2.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colUCL", Nothing)
        ModelChart.Series.Add(newSeries2)
        ModelChart.Titles.Add(oXML.ChartTitle(FormConfig.MenuOption.Title))
        FormTooltip.SetToolTip(ModelChart, "Model for " & FormConfig.MenuOption.Name)

        Dim xTitle As String = CStr("Gamma Dose (kGy) @" & Trim(inptArray(0).Val) & " " & Trim(inptArray(0).Sub1) & " (" & inptArray(0).Conv & " " & inptArray(0).SubT & ")")

        With ModelChart.ChartAreas(0)

            .AxisX.Minimum = FormConfig.AGdat.XLow
            .AxisX.Maximum = CDbl(FormConfig.InputControl(1).MaxValue)
            ' The interval is (XHigh + 0.5) / 10, so XHigh 4 gives 0.45 and XHigh 2 gives 0.25.
            .AxisX.Interval = (FormConfig.AGdat.XHigh + 0.5) / 10
            .AxisX.LabelStyle.Angle = -45
            .AxisX.Title = xTitle

            .AxisY.Minimum = FormConfig.AGdat.YLow
            .AxisY.Maximum = FormConfig.AGdat.YHigh
            .AxisY.Title = "Log 10 Surviving Cells"
            ' With YHigh set to 10 by GraphData, the Y axis has gridlines every 1 log unit.
            .AxisY.Interval = FormConfig.AGdat.YHigh / 10

        End With

        ' A single "Default" legend is recreated after the clear, docked at the bottom with a
        ' solid black border.
        ModelChart.Legends.Add("Default")
        ModelChart.Legends("Default").Docking = Docking.Bottom
        ModelChart.Legends("Default").Alignment = StringAlignment.Center
        ModelChart.Legends("Default").BorderColor = Color.Black
        ModelChart.Legends("Default").BorderWidth = 2
        ModelChart.Legends("Default").BorderDashStyle = ChartDashStyle.Solid
        ModelChart.Legends("Default").ShadowOffset = 2

        'Set specific properties for Graphic
        oXML.ChartColor(ModelChart.ChartAreas(0))

    End Sub
    ''' <summary>
    ''' On each mouse move this restores every point's format from the stored series settings and
    ''' then highlights the hovered index in all three series; while FreezePoint is set it returns
    ''' before changing anything.
    ''' </summary>
    Private Sub RetrievePoint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ModelChart.MouseMove

        Dim area As HitTestResult = ModelChart.HitTest(e.X, e.Y)
        If FreezePoint Then Exit Sub
        For Each serie As Series In ModelChart.Series 'Reset Points to default format.
            Dim thisSeriesFormat As Series = oXML.RetrieveSeries(serie.Name.ToString)
            For Each point As DataPoint In serie.Points
                point.BackSecondaryColor = thisSeriesFormat.BackSecondaryColor
                point.BackHatchStyle = ChartHatchStyle.None
                point.BorderWidth = thisSeriesFormat.BorderWidth
            Next
        Next
        If area.ChartElementType = ChartElementType.DataPoint Then

            ' The same PointIndex is used in all three series; this is valid because all three are
            ' bound to the same view and so have equal point counts.
            Dim totalLocation As DataPoint = ModelChart.Series(0).Points(area.PointIndex)
            totalLocation.BackSecondaryColor = Color.Red
            totalLocation.BackHatchStyle = ChartHatchStyle.Percent25
            totalLocation.BorderWidth += 2

            Dim lclLocation As DataPoint = ModelChart.Series(1).Points(area.PointIndex)
            lclLocation.BackSecondaryColor = Color.Red
            lclLocation.BackHatchStyle = ChartHatchStyle.Percent05
            lclLocation.BorderWidth += 2

            Dim uclLocation As DataPoint = ModelChart.Series(2).Points(area.PointIndex)
            uclLocation.BackSecondaryColor = Color.Red
            uclLocation.BackHatchStyle = ChartHatchStyle.Percent05
            uclLocation.BorderWidth += 2

            If PointsPanel.Visible Then
                For Each row As DataRow In FormConfig.PMPTable.Rows
                    ' Finds the table row for the hovered X by exact equality; this matches
                    ' because the chart and the table share the same rounded hours values.
                    If row("colHours") = totalLocation.XValue Then
                        Dim lcolHours As String = Format(row("colHours"), "#0.00")
                        Dim lcolLog As String = Format(row("colLog"), "#0.00")
                        Dim lcolUCL As String = Format(row("colUCL"), "#0.00")
                        Dim lcolLCL As String = Format(row("colLCL"), "#0.00")
                        ' Reports values as differences from dblMPD; UCL gives the low end of the
                        ' range and LCL the high end. The "#0.00" strings are subtracted from a
                        ' Double, which Option Strict Off allows through implicit conversion.
                        LOGSeriesLabel.Text = "A dose of " & row("colHours") & " " & inptArray(1).lblTitle.Text.Replace(":", "") & " yields a change in log10 cfu/g of " & FormConfig.dblMPD - lcolLog & " " & " [Range = " & FormConfig.dblMPD - lcolUCL & " - " & FormConfig.dblMPD - lcolLCL & "]"
                        Exit For
                    End If
                Next
            End If
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
            LOGSeriesLabel.Text = String.Empty
            ' Moving off the data points clears the report; the hint appears only while the points
            ' panel is closed.
            If Not PointsPanel.Visible Then FormMessages.Text = "Click on graphic to display Point Values"
        End If

    End Sub

    Private Sub DockDataobject(ByVal sender As Object, ByVal e As EventArgs) Handles ModelData.VisibleChanged, ModelChart.VisibleChanged
        ' Skipped during load and during the sweep; at other times a view that becomes visible is
        ' docked to fill its panel.
        If LoadingForm Then Exit Sub
        If sender Is ModelChart Then
            Dim ThisChart As Chart = CType(sender, Chart)
            If ThisChart.Visible Then ThisChart.Dock = DockStyle.Fill
        ElseIf sender Is ModelData Then
            Dim ThisTable As DataGridView = CType(sender, DataGridView)
            If ThisTable.Visible Then ThisTable.Dock = DockStyle.Fill
        End If
    End Sub
    ''' <summary>
    ''' The first click only opens the points panel; later clicks toggle FreezePoint, which makes
    ''' RetrievePoint keep the current highlight.
    ''' </summary>
    Private Sub FreezePoints(ByVal sender As Object, ByVal e As EventArgs) Handles ModelChart.Click
        If Not PointsPanel.Visible Then
            PointsPanel.Visible = Not PointsPanel.Visible
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else
            FreezePoint = Not FreezePoint
        End If
    End Sub
    Private Sub GraphInstructions(ByVal sender As Object, ByVal e As EventArgs) Handles ModelChart.MouseEnter
        If Not PointsPanel.Visible Then
            ' The previous message is saved only while the panel is closed; with the panel open,
            ' MouseLeave restores the text saved earlier.
            PreviousMessage = FormMessages.Text
            FormMessages.Text = "Click on graphic to display Point Values"
        Else
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        End If
    End Sub
    Private Sub RemoveInstructions(ByVal sender As Object, ByVal e As EventArgs) Handles ModelChart.MouseLeave
        FormMessages.Text = PreviousMessage
    End Sub
    ''' <summary>
    ''' The display menu entries follow groupFormat's visibility, and every change resets the check
    ''' marks to the graph entry.
    ''' </summary>
    Private Sub GraphOptions(ByVal sender As Object, ByVal e As EventArgs) Handles groupFormat.VisibleChanged
        If LoadingForm Then Exit Sub
        Dim curControl As GroupBox = CType(sender, GroupBox)
        mnuDisplayGroup.Visible = curControl.Visible
        mnuShowTable.Visible = curControl.Visible
        mnuShowGraph.Visible = curControl.Visible

        mnuShowGraph.Enabled = curControl.Visible
        mnuShowTable.Enabled = curControl.Visible
        mnuShowGraph.Checked = True
        mnuShowTable.Checked = False

    End Sub
    ''' <summary>
    ''' Closes the points panel, unfreezes and restores the status text, so a later chart shows no
    ''' stale point report.
    ''' </summary>
    Private Sub HideGraphPointsData()
        PointsPanel.Visible = False
        FreezePoint = False
        FormMessages.Text = PreviousMessage
        LOGSeriesLabel.Text = String.Empty
    End Sub
    Private Sub ModelPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PMPMain.PrintDocument(sender, e)
    End Sub
    Private Sub LoadHyperlink(ByVal sender As Object, ByVal e As EventArgs) Handles Publications.DoubleClick
        Try
            ' Shows the publication list in a fixed 774 by 328 dialog; any exception raised while
            ' building or showing it is caught with no message.
            Using AddInfo As New frmNolag
            AddInfo.Text = Me.Text & " [Publications Available]"
            AddInfo.AdditionalInformation.Text = Publications.Text
            AddInfo.FormMessages.Text = FormConfig.MenuOption.FormText & " Publications available"
            AddInfo.Width = 774
            AddInfo.Height = 328
            AddInfo.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub
    Private Sub OpenPublication(ByVal sender As Object, ByVal e As LinkClickedEventArgs) Handles Publications.LinkClicked
        ' Hands the clicked link text to the shell, which opens it with the default handler for
        ' that kind of link.
        Process.Start(e.LinkText)
    End Sub
    Private Sub LoadAdditional(ByVal sender As Object, ByVal e As EventArgs) Handles kGyValueTreatment.DoubleClick
        Dim aux As String = "IrrNote.rtf"
        Try
            Using AddInfo As New frmNolag
            ' Loads the same note file that FormatForm shows in the kGyValueTreatment box; the
            ' status text of the dialog shows the resolved file path.
            AddInfo.AdditionalInformation.LoadFile(oXML.ReturnPublication(aux))
            AddInfo.FormMessages.Text = oXML.ReturnPublication(aux)
            AddInfo.Text = "Irradiation Model - Additional information"
            AddInfo.ShowDialog()
            End Using
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to load additional information.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub
    Private Sub ShowTip(ByVal sender As Object, ByVal e As EventArgs) Handles kGyValueTreatment.MouseEnter
        PreviousMessage = FormMessages.Text
        FormMessages.Text = "Double click to load information on separate form..."
    End Sub
    Private Sub HideTip(ByVal sender As Object, ByVal e As EventArgs) Handles kGyValueTreatment.MouseLeave
        FormMessages.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Serves both the radio buttons and the menu items; the sender's lower-cased Name decides the
    ''' branch, so a control of any other type would leave currentControl Nothing and raise an
    ''' error.
    ''' </summary>
    Private Sub SelectFormat(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowChart.Click, cmdShowTable.Click, mnuShowGraph.Click, mnuShowTable.Click
        Dim currentControl As Object = Nothing
        If sender.GetType Is GetType(RadioButton) Then currentControl = CType(sender, RadioButton)
        If sender.GetType Is GetType(ToolStripMenuItem) Then currentControl = CType(sender, ToolStripMenuItem)

        mnuShowTable.Checked = False
        mnuShowGraph.Checked = False
        Select Case currentControl.Name.ToString.ToLower
            ' Table view: the table button is disabled while its view is showing, and the point
            ' report is cleared because it only applies to the chart.
            Case "cmdshowtable", "mnushowtable"
                cmdShowChart.Enabled = True
                cmdShowTable.Enabled = False
                mnuShowTable.Checked = True
                HideGraphPointsData()
                ModelData.Visible = True
                ModelChart.Visible = False
                ModelChart.Dock = DockStyle.None
                ModelData.Dock = DockStyle.Fill
            Case "cmdshowchart", "mnushowgraph"
                cmdShowTable.Enabled = True
                cmdShowChart.Enabled = False
                mnuShowGraph.Checked = True
                ModelData.Visible = False
                ModelChart.Visible = True
                ' Docking is set here directly as well, so the layout is right even when
                ' DockDataobject returns early because LoadingForm is set.
                ModelChart.Dock = DockStyle.Fill
                ModelData.Dock = DockStyle.None
        End Select

    End Sub
    Private Sub ModelSelected(ByVal sender As Object, ByVal e As EventArgs) Handles cboSelectModel.SelectedIndexChanged
        ' Ignored during load because binding the combo's DataSource raises this event.
        If LoadingForm Then Exit Sub
        ' Results are hidden before the switch, so the earlier model's output is never shown
        ' against the new model's inputs.
        groupModel.Visible = False
        groupFormat.Visible = False
        ModelChart.Visible = False
        ModelData.Visible = False
        HideGraphPointsData()
        Try
            oXML.ChangeModel(cboSelectModel.Text, "irradiation", "none")
            intModelID = oXML.ModelID
            ' Only when oXML.ConfigureForm succeeds is the profile replaced and the form rebuilt;
            ' otherwise the controls stay as they were, with the results hidden.
            If oXML.ConfigureForm Then
                FormConfig = oXML.FormProfile
                FormatForm()
            End If
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while switching Irradiation model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    ''' <summary>
    ''' The cursor and the main status text are saved first and restored after the Try block,
    ''' whether or not opening the link fails.
    ''' </summary>
    Private Sub LoadPublications(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublications.Click, mnuPublications.Click
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim Cursor As Object = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            PMPMain.MessageLabel.Text = "Loading model publication..."
            If Not IsNumeric(FormConfig.Publications.ReferenceID) Then
                ' The link is the base URL of the publications list with the ReferenceID appended.
                Process.Start(oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & FormConfig.Publications.ReferenceID)
            End If
        Catch ex As Exception
            ErrorBuilder = New Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to open the model publication.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Me.Cursor = Cursor
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Returns a top coordinate for stacking: item 0 goes at 18, or at oCtrl + 5 when an offset is
    ''' given, and each later item goes right under the bottom edge of the previous one. oArray is
    ''' an Object indexed by late binding, which Option Strict Off permits.
    ''' </summary>
    Private Function PositionControl(ByVal oArray As Object, ByVal item As Integer, Optional ByVal oCtrl As Integer = 0) As Integer
        If item = 0 And oCtrl = 0 Then Return 18
        If item = 0 And oCtrl <> 0 Then Return oCtrl + 5
        Return (oArray(item - 1).Top + oArray(item - 1).Height)
    End Function
    Private Sub ShowInformation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPublications.MouseEnter, cmdCalculate.MouseEnter, cmdShowTable.MouseEnter, cmdShowChart.MouseEnter, Publications.MouseEnter, cboSelectModel.MouseEnter, groupFormat.MouseHover
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim ctrl As Control = CType(sender, Control)
        ' Shows the hovered control's tooltip in the main status bar; the text exists only after
        ' the FormTips property has assigned the tooltips.
        PMPMain.MessageLabel.Text = FormTooltip.GetToolTip(ctrl).ToString
    End Sub
    Private Sub RestoreMessage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPublications.MouseLeave, cmdCalculate.MouseLeave, cmdShowTable.MouseLeave, Publications.MouseLeave, cboSelectModel.MouseLeave, cmdShowChart.MouseLeave
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Reading this property assigns every tooltip from the stored tooltip texts as a side effect;
    ''' the returned True carries no other information.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            FormTooltip.SetToolTip(cmdPublications, oXML.RetrieveTooltip("cmdPublications"))
            FormTooltip.SetToolTip(cmdCalculate, oXML.RetrieveTooltip("cmdCalculate"))
            FormTooltip.SetToolTip(cmdShowTable, oXML.RetrieveTooltip("cmdShowTable"))
            FormTooltip.SetToolTip(cmdShowChart, oXML.RetrieveTooltip("cmdShowChart"))
            FormTooltip.SetToolTip(ModelChart, oXML.RetrieveTooltip("ModelChart"))
            FormTooltip.SetToolTip(ModelData, oXML.RetrieveTooltip("ModelData"))
            FormTooltip.SetToolTip(cboSelectModel, oXML.RetrieveTooltip("cboSelectModel"))
            FormTooltip.SetToolTip(LOGSeriesLabel, oXML.RetrieveTooltip("LOGSeriesLabel"))
            FormTooltip.SetToolTip(Publications, oXML.RetrieveTooltip("Publications"))
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Replaced by ModelSelected with the newly loaded profile; all later calculation, graphing and
    ''' control building read through this property.
    ''' </summary>
    Public Property FormConfig() As FormEntity
        Get
            Return mFormConfig
        End Get
        Set(ByVal value As FormEntity)
            mFormConfig = value
        End Set
    End Property

End Class
