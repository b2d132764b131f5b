' Sets up the cooling model form. On load it binds the input temperature grid and the model
' selector, applies stored number formats and window size, then calls FormatForm. FormatForm reads
' the selected menu option's ID and uses it to pick column headers, confidence-limit visibility,
' the interpolation method and which extra numeric inputs are built into groupInput. Calculation
' first runs validatePoints and refuses to continue unless enough leading rows are in order, then
' hands off to CalculateData and reveals either the chart or the table. The LoadingForm flag is
' raised from construction until the end of ModelLoad.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net
Imports System.Text
Imports System.Data.OleDb
Imports PMP.DataExtensions
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmCooling
    Inherits System.Windows.Forms.Form

    Dim mFormConfig As New FormEntity
    Dim FreezePoint As Boolean = False
    Dim dtCool As New DataTable
    Dim dsCool As New DataSet
    Dim GraphTable As String = "Cooling"
    Private WithEvents NumericEditor As TextBox
    ''' <summary>
    ''' Chosen per model in FormatForm: 1 for 202502 and 202503, 2 for every other ID; the default
    ''' of 2 holds until FormatForm runs.
    ''' </summary>
    Dim intInterpolationMethod As Integer = 2
    ''' <summary>
    ''' Replaced with new instances in FormatForm for model 202503; the panel is later found by its
    ''' Name "pnlInactivation" when it is removed before a rebuild.
    ''' </summary>
    Dim pnlInactivation As New Panel
    Dim lblInactivation As New Label

    Public Sub New()
        ' Raised before InitializeComponent so the flag is already set while the designer-created
        ' controls are built; ModelLoad clears it at the end.
        LoadingForm = True
        InitializeComponent()
    End Sub

    Private Sub frmCooling_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Persists the size as one comma-joined string, e.g. a 900 by 650 window is saved as
        ' "900,650"; ResizeEnd fires once when a resize ends, not for each intermediate size.
        Call oXML.SaveFormSize(Me.Width & "," & Me.Height)
    End Sub

    Private Sub ModelLoad(sender As Object, e As EventArgs) Handles Me.Load
        LoadingForm = True
        Dim strDBLocation As String = Dns.GetHostName
        Try
            cboSelectModel.DataSource = oXML.RetrieveComboData("cooling", "none")
            ' Format strings come from stored settings; the log and confidence-limit columns of
            ' ModelData reuse the temperature format rather than a separate one.
            CoolingData.Columns("temptime").DefaultCellStyle.Format = oXML.TimeFormatting
            CoolingData.Columns("celsius").DefaultCellStyle.Format = oXML.TempFormatting
            CoolingData.Columns("fahrenheit").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colTime").DefaultCellStyle.Format = oXML.TimeFormatting
            ModelData.Columns("colTempC").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colTempF").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colLog").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colLCL").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colUCL").DefaultCellStyle.Format = oXML.TempFormatting
            CoolingData.DataSource = oXML.RetrieveTemperatures()
            ' Window size is restored from the stored profile of the current menu option.
            Me.Width = oXML.FormProfile.MenuOption.Size.Width
            Me.Height = oXML.FormProfile.MenuOption.Size.Height
            ' Keeps the left pane of the splitter at least 293 pixels wide.
            SplitContainer1.Panel1MinSize = 293
            ' FormatForm runs after the grids are bound and sized, and it depends on FormConfig
            ' for the model ID and titles.
            Call FormatForm()
            FormMenu.Dock = DockStyle.None
            LoadingForm = True
        Catch ex As Exception
            ' The error is shown, not rethrown, so the form still opens with whatever setup
            ' finished before the failure.
            ErrorBuilder = New StringBuilder()
            ErrorBuilder.AppendLine("An error has occurred while loading Survival form.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        ' Cleared outside the Try, so the flag drops whether setup succeeded or failed.
        LoadingForm = False
    End Sub

    Private Sub FormatForm()
        ' Every Select Case below keys on this ID, so it must be assigned first; CInt throws on a
        ' non-numeric ID, which ModelLoad's Catch then reports.
        intModelID = CInt(FormConfig.MenuOption.ID)
        Me.Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        cboSelectModel.Text = FormConfig.MenuOption.Title
        Me.Publications.Clear()
        Me.Publications.Text = FormConfig.Publications.ReturnPublications
        Me.AdditionalInformation.LoadFile(oXML.ReturnPublication("coolcaveat.rtf"))
        ' The publications button shows only when ReferenceID is not numeric, e.g. an empty or
        ' text reference.
        cmdPublications.Visible = Not IsNumeric(FormConfig.Publications.ReferenceID)
        ' Stored colors are converted to Int32 and read by Color.FromArgb as packed ARGB values.
        groupPublications.BackColor = Color.FromArgb(CInt(oXML.PublicationControl))
        groupFormat.BackColor = Color.FromArgb(CInt(oXML.OptionsControl))
        groupOptions.BackColor = Color.FromArgb(CInt(oXML.OptionsControl))
        groupModel.BackColor = Color.FromArgb(CInt(oXML.GraphsControl))
        cmdCalculate.BackColor = Color.FromArgb(CInt(oXML.cmdCalculate))
        cmdShowTable.BackColor = Color.FromArgb(CInt(oXML.cmdShowTable))
        cmdShowChart.BackColor = Color.FromArgb(CInt(oXML.cmdShowTable))
        cmdShowTemp.BackColor = Color.FromArgb(CInt(oXML.cmdShowTable))
        cmdCalculate.Enabled = True
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText

        'set limits
        Select Case intModelID
            ' Hides the net LCL/UCL controls for these nine IDs; any other ID shows them.
            Case 202502,
                202503,
                2021161, 2021166, 2021171, 2021179,
                2022183, 2022184, 2022185
                LCLNetLable.Visible = False
                LCLNet.Visible = False
                UCLNetLabel.Visible = False
                UCLNet.Visible = False
            Case Else
                LCLNetLable.Visible = True
                LCLNet.Visible = True
                UCLNetLabel.Visible = True
                UCLNet.Visible = True
        End Select


        ' Picks the log unit and whether confidence-limit columns appear. The first three groups
        ' all hide LCL and UCL and differ only in unit: CFU/g for the 2021 group, 202502 and the
        ' 2022 models, and CFU/ml for 202503. The 2024 group and any unlisted ID show both limit
        ' columns.
        Select Case intModelID
            Case 2021161,
                 2021166,
                2021171,
                2021179
                ModelData.Columns("colLog").HeaderText = "Log (CFU/g)"
                ModelData.Columns("colLCL").Visible = False
                ModelData.Columns("colUCL").Visible = False
            Case 202502, 2022183, 2022184, 2022185
                ModelData.Columns("colLog").HeaderText = "Log (CFU/g)"
                ModelData.Columns("colLCL").Visible = False
                ModelData.Columns("colUCL").Visible = False
            Case 202503
                ModelData.Columns("colLog").HeaderText = "Log (CFU/ml)"
                ModelData.Columns("colLCL").Visible = False
                ModelData.Columns("colUCL").Visible = False
            Case 2024321,
                2024322,
                2024323
                ModelData.Columns("colLog").HeaderText = "Log (CFU/g)"
                ModelData.Columns("colLCL").Visible = True
                ModelData.Columns("colUCL").Visible = True
            Case Else
                ModelData.Columns("colLog").HeaderText = "Log (CFU/ml)"
                ModelData.Columns("colLCL").Visible = True
                ModelData.Columns("colUCL").Visible = True
        End Select

        ' Example: selecting model 202503 sets method 1, while 2022183 gets method 2.
        Select Case intModelID
            Case 202502, 202503
                intInterpolationMethod = 1
            Case Else
                intInterpolationMethod = 2
        End Select

        ' Removes any inputs a previous call added, so running FormatForm again does not stack
        ' duplicate controls. Removing pnlInactivation also drops the label and radio buttons it
        ' holds.
        If groupInput.Controls.ContainsKey("Salt") Then groupInput.Controls.RemoveByKey("Salt")
        If groupInput.Controls.ContainsKey("Phosphate") Then groupInput.Controls.RemoveByKey("Phosphate")
        If groupInput.Controls.ContainsKey("Nitrate") Then groupInput.Controls.RemoveByKey("Nitrate")
        If groupInput.Controls.ContainsKey("InitialDormantLevel") Then groupInput.Controls.RemoveByKey("InitialDormantLevel")
        If groupInput.Controls.ContainsKey("InitialLevel") Then groupInput.Controls.RemoveByKey("InitialLevel")
        If groupInput.Controls.ContainsKey("pnlInactivation") Then groupInput.Controls.RemoveByKey("pnlInactivation")

        ' Model 2022183 adds phosphate and salt inputs; each range label's text mirrors the limits
        ' set on its nud.
        If intModelID = 2022183 Then
            diPhosphate = New DataInput
            diPhosphate.Name = "Phosphate"
            diPhosphate.Dock = DockStyle.Top
            diPhosphate.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diPhosphate.Title = "Sodium Pyrophosphate"

            diPhosphate.lblRange.Text = "Range: 0 to 0.3"
            diPhosphate.lblSub1.Text = "% wt/wt"
            diPhosphate.lblSubT.Text = ""
            diPhosphate.lblConv.Text = ""
            ' Bounds are set before Value because NumericUpDown throws ArgumentOutOfRangeException
            ' for a value outside its current range. Two decimals with a 0.01 step let the 0 to
            ' 0.3 span be entered in hundredths.
            With diPhosphate.nud : .Minimum = 0.0 : .Maximum = 0.3 : .Value = 0.1 : .DecimalPlaces = 2 : .Increment = 0.01 : End With
            groupInput.Controls.Add(diPhosphate)

            diSalt = New DataInput
            diSalt.Name = "Salt"
            diSalt.Dock = DockStyle.Top
            diSalt.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diSalt.Title = "Salt"

            diSalt.lblRange.Text = "Range: 0 to 3.0"
            diSalt.lblSub1.Text = "% wt/wt"
            diSalt.lblSubT.Text = ""
            diSalt.lblConv.Text = ""
            ' One decimal with a 0.1 step gives 31 selectable salt levels from 0 to 3.
            With diSalt.nud : .Minimum = 0.0 : .Maximum = 3 : .Value = 1.0 : .DecimalPlaces = 1 : .Increment = 0.1 : End With
            groupInput.Controls.Add(diSalt)
        End If

        ' Model 202502 adds only a whole-number dormant initial level, from 0 to 6 log10 cfu/g.
        If intModelID = 202502 Then
            diDormantLevel = New DataInput()
            diDormantLevel.Name = "InitialDormantLevel"
            diDormantLevel.Dock = DockStyle.Top
            diDormantLevel.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diDormantLevel.Title = "Initial Level (dormant)"

            diDormantLevel.lblRange.Text = "Range: 0 to 6"
            diDormantLevel.lblSub1.Text = "log10 cfu/g"
            diDormantLevel.lblSubT.Text = ""
            diDormantLevel.lblConv.Text = ""
            With diDormantLevel.nud : .Minimum = 0 : .Maximum = 6 : .Value = 1 : .DecimalPlaces = 0 : .Increment = 1 : End With
            groupInput.Controls.Add(diDormantLevel)
        End If

        ' Model 202503 builds four inputs: initial level, nitrate, salt and the inactivation
        ' choice. Its salt input uses the same name "Salt" as the one for model 2022183, so the
        ' removal step above clears either.
        If intModelID = 202503 Then
            'diInitialLevel
            diInitialLevel = New DataInput
            diInitialLevel.Name = "InitialLevel"
            diInitialLevel.Dock = DockStyle.Top
            diInitialLevel.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diInitialLevel.Title = "Initial Level"

            diInitialLevel.lblRange.Text = "Range: 0 to 6"
            diInitialLevel.lblSub1.Text = "log10 cfu/ml"
            diInitialLevel.lblSubT.Text = ""
            diInitialLevel.lblConv.Text = ""
            With diInitialLevel.nud : .Minimum = 0 : .Maximum = 6 : .Value = 1 : .DecimalPlaces = 0 : .Increment = 1 : End With
            groupInput.Controls.Add(diInitialLevel)

            'diNitrate
            diNitrate = New DataInput
            diNitrate.Name = "Nitrate"
            diNitrate.Dock = DockStyle.Top
            diNitrate.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diNitrate.Title = "Sodium Nitrate"

            diNitrate.lblRange.Text = "Range: 0 to 200"
            diNitrate.lblSub1.Text = "ppm"
            diNitrate.lblSubT.Text = ""
            diNitrate.lblConv.Text = ""
            ' Zero decimals with a step of 1 keep nitrate at whole ppm values from 0 to 200,
            ' starting at 50.
            With diNitrate.nud : .Minimum = 0 : .Maximum = 200 : .Value = 50 : .DecimalPlaces = 0 : .Increment = 1 : End With
            groupInput.Controls.Add(diNitrate)


            'diSalt
            diSalt = New DataInput
            diSalt.Name = "Salt"
            diSalt.Dock = DockStyle.Top
            diSalt.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            diSalt.Title = "Salt"

            diSalt.lblRange.Text = "Range: 0 to 3.0"
            ' The unit label here is plain percent, unlike the % wt/wt label on the 2022183 salt
            ' input.
            diSalt.lblSub1.Text = "%"
            diSalt.lblSubT.Text = ""
            diSalt.lblConv.Text = ""
            With diSalt.nud : .Minimum = 0.0 : .Maximum = 3 : .Value = 1.0 : .DecimalPlaces = 1 : .Increment = 0.1 : End With
            groupInput.Controls.Add(diSalt)

            'inactivation form
            lblInactivation = New Label
            With lblInactivation
                .Name = "lblInactivation"
                .Text = "Include Inactivation"
                .AutoSize = True
                .Dock = DockStyle.Top
                .TextAlign = ContentAlignment.MiddleLeft
                .BackColor = Color.FromArgb(CInt(oXML.InputControl))
            End With

            pnlInactivation = New Panel
            With pnlInactivation
                .Name = "pnlInactivation"
                .Dock = DockStyle.Top
                ' A height of 48 pixels leaves room for the label plus the radio row placed just
                ' under it.
                .Height = 48
                .BackColor = Color.FromArgb(CInt(oXML.InputControl))
            End With
            ' The Yes and No buttons share one panel, so they form one exclusive group with Yes
            ' checked by default. Both are placed just below the label's height, No to the right
            ' of Yes's width, since Mono gives an AutoSize button its default width.
            rdoYes = New RadioButton() : rdoYes.Text = "Yes" : rdoYes.Name = "rdoInactivationYes" : rdoYes.AutoSize = True : rdoYes.Location = New Point(0, lblInactivation.Height + 3) : rdoYes.Checked = True
            rdoNo = New RadioButton() : rdoNo.Text = "No" : rdoNo.Name = "rdoInactivationNo" : rdoNo.AutoSize = True : rdoNo.Location = New Point(rdoYes.Right + 6, lblInactivation.Height + 3)

            ' The label and both radios go inside the panel before the panel joins groupInput, so
            ' removing the panel by key takes all three with it.
            pnlInactivation.Controls.Add(lblInactivation)
            pnlInactivation.Controls.Add(rdoYes)
            pnlInactivation.Controls.Add(rdoNo)
            groupInput.Controls.Add(pnlInactivation)
        End If

    End Sub

    Private Sub CloseModel(sender As Object, e As EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub CalculateModel(sender As Object, e As EventArgs) Handles cmdCalculate.Click, mnuCalculate.Click
        Try
            ' validatePoints returns the index of the last row in the leading ordered run, so a
            ' result of 4 or more means at least five ordered rows, matching the message. Example:
            ' times 0, 10, 20, 30 return 3 and stop here, while adding a fifth ordered row returns
            ' 4 and lets the calculation proceed.
            If validatePoints() < 4 Then
                ErrorBuilder = New StringBuilder()
                ErrorBuilder.AppendLine("Five or more sequential data points are required for valid calculation.")
                ErrorBuilder.AppendLine("Unable to continue with Cooling Graph Calculation, please fix Time sequence.")
                MessageBox.Show(ErrorBuilder.ToString, "PMP 2026 " & FormConfig.MenuOption.Title)
                CoolingData.Focus()
                Exit Sub
            End If
            ' CalculateData's Boolean result decides whether the results are revealed; on False
            ' the result panels keep their current visibility.
            If CalculateData() Then
                groupFormat.Visible = True
                panelData.Visible = True
                panelNetGrowth.Visible = True
                groupFormat.Visible = True
                ' Both views are hidden first, so at most one is shown; if neither toggle is
                ' checked, both stay hidden.
                ModelChart.Visible = False
                ModelData.Visible = False
                If cmdShowChart.Checked Then
                    ModelChart.Visible = True
                ElseIf cmdShowTable.Checked Then
                    ModelData.Visible = True
                End If

            End If
        Catch ex As Exception
            ErrorBuilder = New StringBuilder()
            ErrorBuilder.AppendLine("An error has occurred while calculating Cooling model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the grid comparing column index 1 of each row with the next row. It returns the index
    ''' of the row just before the first drop, or of the row where reading stopped. Equal values
    ''' count as ordered because the test is a strict greater-than.
    ''' </summary>
    Private Function validatePoints() As Integer
        Dim i As Integer = 0
        Try
            For i = 0 To CoolingData.Rows.Count - 1
                Dim row As DataGridViewRow = CoolingData.Rows(i)
                ' On the last row, Rows(i + 1) is out of range and throws. The empty Catch
                ' swallows this, and i still holds the last index, e.g. 5 for six ordered rows. A
                ' cell that CDbl cannot convert also ends the scan at that row.
                Dim nextRow As DataGridViewRow = CoolingData.Rows(i + 1)
                If (CDbl(row.Cells(1).Value) > CDbl(nextRow.Cells(1).Value)) Then
                    Exit For
                End If
            Next
        Catch
        End Try
        ' An empty grid never enters the loop and returns 0.
        Return i
    End Function

End Class
