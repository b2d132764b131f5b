<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThermal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.FormMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalculate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPublications = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayGroup = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormStatus = New System.Windows.Forms.StatusStrip()
        Me.FormMessages = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.cboSelectModel = New System.Windows.Forms.ComboBox()
        Me.Microorganism = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.InptControls = New System.Windows.Forms.GroupBox()
        Me.groupModel = New System.Windows.Forms.GroupBox()
        Me.panelData = New System.Windows.Forms.Panel()
        Me.ModelData = New System.Windows.Forms.DataGridView()
        Me.colHours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PointsPanel = New System.Windows.Forms.Panel()
        Me.LOGSeriesLabel = New System.Windows.Forms.Label()
        Me.GapSeparator = New System.Windows.Forms.Panel()
        Me.OutptControls = New System.Windows.Forms.Panel()
        Me.ScaleSelected = New System.Windows.Forms.Label()
        Me.groupOptions = New System.Windows.Forms.GroupBox()
        Me.groupFormat = New System.Windows.Forms.GroupBox()
        Me.cmdShowTable = New System.Windows.Forms.RadioButton()
        Me.cmdShowChart = New System.Windows.Forms.RadioButton()
        Me.groupScale = New System.Windows.Forms.GroupBox()
        Me.cmdSlow = New System.Windows.Forms.RadioButton()
        Me.cmdFast = New System.Windows.Forms.RadioButton()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.groupPublications = New System.Windows.Forms.GroupBox()
        Me.Publications = New System.Windows.Forms.RichTextBox()
        Me.cmdPublications = New System.Windows.Forms.Button()
        Me.FormTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormMenu.SuspendLayout()
        Me.FormStatus.SuspendLayout()
        Me.panelTop.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.groupModel.SuspendLayout()
        Me.panelData.SuspendLayout()
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PointsPanel.SuspendLayout()
        Me.OutptControls.SuspendLayout()
        Me.groupOptions.SuspendLayout()
        Me.groupFormat.SuspendLayout()
        Me.groupScale.SuspendLayout()
        Me.groupPublications.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormMenu
        '
        Me.FormMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMenu})
        Me.FormMenu.Location = New System.Drawing.Point(0, 0)
        Me.FormMenu.Name = "FormMenu"
        Me.FormMenu.Size = New System.Drawing.Size(838, 24)
        Me.FormMenu.TabIndex = 0
        Me.FormMenu.Text = "FormMenu"
        '
        'mnuMenu
        '
        Me.mnuMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalculate, Me.mnuPrint, Me.ToolStripSeparator1, Me.mnuPublications, Me.mnuDisplayGroup, Me.mnuShowTable, Me.mnuShowGraph, Me.ToolStripSeparator2, Me.mnuClose})
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(107, 20)
        Me.mnuMenu.Text = "Thermal Options"
        Me.mnuMenu.ToolTipText = "Thermal Options"
        '
        'mnuCalculate
        '
        Me.mnuCalculate.Name = "mnuCalculate"
        Me.mnuCalculate.Size = New System.Drawing.Size(181, 22)
        Me.mnuCalculate.Text = "Calculate"
        Me.mnuCalculate.ToolTipText = "Calculate"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(181, 22)
        Me.mnuPrint.Text = "Print Form"
        Me.mnuPrint.ToolTipText = "Print Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'mnuPublications
        '
        Me.mnuPublications.Name = "mnuPublications"
        Me.mnuPublications.Size = New System.Drawing.Size(181, 22)
        Me.mnuPublications.Text = "Related Publications"
        Me.mnuPublications.ToolTipText = "Related Publications"
        '
        'mnuDisplayGroup
        '
        Me.mnuDisplayGroup.Name = "mnuDisplayGroup"
        Me.mnuDisplayGroup.Size = New System.Drawing.Size(178, 6)
        Me.mnuDisplayGroup.Visible = False
        '
        'mnuShowTable
        '
        Me.mnuShowTable.Enabled = False
        Me.mnuShowTable.Name = "mnuShowTable"
        Me.mnuShowTable.Size = New System.Drawing.Size(181, 22)
        Me.mnuShowTable.Text = "Show Table"
        Me.mnuShowTable.ToolTipText = "Show Table"
        Me.mnuShowTable.Visible = False
        '
        'mnuShowGraph
        '
        Me.mnuShowGraph.Checked = True
        Me.mnuShowGraph.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowGraph.Enabled = False
        Me.mnuShowGraph.Name = "mnuShowGraph"
        Me.mnuShowGraph.Size = New System.Drawing.Size(181, 22)
        Me.mnuShowGraph.Text = "Show Graph"
        Me.mnuShowGraph.ToolTipText = "Show Graph"
        Me.mnuShowGraph.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(178, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(181, 22)
        Me.mnuClose.Text = "Close"
        Me.mnuClose.ToolTipText = "Close"
        '
        'FormStatus
        '
        Me.FormStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormMessages})
        Me.FormStatus.Location = New System.Drawing.Point(0, 462)
        Me.FormStatus.Name = "FormStatus"
        Me.FormStatus.Size = New System.Drawing.Size(838, 22)
        Me.FormStatus.TabIndex = 1
        Me.FormStatus.Text = "FormStatus"
        '
        'FormMessages
        '
        Me.FormMessages.Name = "FormMessages"
        Me.FormMessages.Size = New System.Drawing.Size(39, 17)
        Me.FormMessages.Text = "Ready"
        Me.FormMessages.ToolTipText = "Ready"
        '
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.cboSelectModel)
        Me.panelTop.Controls.Add(Me.Microorganism)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 24)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(838, 24)
        Me.panelTop.TabIndex = 2
        '
        'cboSelectModel
        '
        Me.cboSelectModel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSelectModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSelectModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cboSelectModel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSelectModel.ItemHeight = 13
        Me.cboSelectModel.Location = New System.Drawing.Point(267, 0)
        Me.cboSelectModel.MaxDropDownItems = 4
        Me.cboSelectModel.Name = "cboSelectModel"
        Me.cboSelectModel.Size = New System.Drawing.Size(571, 21)
        Me.cboSelectModel.TabIndex = 23
        Me.cboSelectModel.Tag = ""
        '
        'Microorganism
        '
        Me.Microorganism.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Microorganism.Dock = System.Windows.Forms.DockStyle.Left
        Me.Microorganism.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Microorganism.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Microorganism.Location = New System.Drawing.Point(0, 0)
        Me.Microorganism.Name = "Microorganism"
        Me.Microorganism.Size = New System.Drawing.Size(267, 24)
        Me.Microorganism.TabIndex = 22
        Me.Microorganism.Text = "Microorganism:    "
        Me.Microorganism.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 48)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.InptControls)
        Me.SplitContainer1.Panel1MinSize = 267
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupModel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupOptions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupPublications)
        Me.SplitContainer1.Size = New System.Drawing.Size(838, 414)
        Me.SplitContainer1.SplitterDistance = 267
        Me.SplitContainer1.TabIndex = 3
        '
        'InptControls
        '
        Me.InptControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InptControls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InptControls.Location = New System.Drawing.Point(0, 0)
        Me.InptControls.Name = "InptControls"
        Me.InptControls.Size = New System.Drawing.Size(267, 414)
        Me.InptControls.TabIndex = 2
        Me.InptControls.TabStop = False
        Me.InptControls.Text = "Input Conditions"
        '
        'groupModel
        '
        Me.groupModel.Controls.Add(Me.panelData)
        Me.groupModel.Controls.Add(Me.OutptControls)
        Me.groupModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.groupModel.Location = New System.Drawing.Point(0, 141)
        Me.groupModel.Name = "groupModel"
        Me.groupModel.Size = New System.Drawing.Size(567, 273)
        Me.groupModel.TabIndex = 40
        Me.groupModel.TabStop = False
        Me.groupModel.Text = "Modeled Parameters: "
        Me.groupModel.Visible = False
        '
        'panelData
        '
        Me.panelData.Controls.Add(Me.ModelData)
        Me.panelData.Controls.Add(Me.ModelChart)
        Me.panelData.Controls.Add(Me.PointsPanel)
        Me.panelData.Controls.Add(Me.GapSeparator)
        Me.panelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelData.Location = New System.Drawing.Point(217, 17)
        Me.panelData.Name = "panelData"
        Me.panelData.Size = New System.Drawing.Size(347, 253)
        Me.panelData.TabIndex = 1
        '
        'ModelData
        '
        Me.ModelData.AllowUserToAddRows = False
        Me.ModelData.AllowUserToDeleteRows = False
        Me.ModelData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ModelData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHours, Me.colLog, Me.colLCL, Me.colUCL})
        Me.ModelData.Location = New System.Drawing.Point(176, 74)
        Me.ModelData.Name = "ModelData"
        Me.ModelData.ReadOnly = True
        Me.ModelData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ModelData.Size = New System.Drawing.Size(154, 104)
        Me.ModelData.TabIndex = 26
        Me.ModelData.Visible = False
        '
        'colHours
        '
        Me.colHours.DataPropertyName = "colHours"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colHours.DefaultCellStyle = DataGridViewCellStyle4
        Me.colHours.HeaderText = "Log Decline"
        Me.colHours.Name = "colHours"
        Me.colHours.ReadOnly = True
        Me.colHours.Width = 70
        '
        'colLog
        '
        Me.colLog.DataPropertyName = "colLog"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLog.DefaultCellStyle = DataGridViewCellStyle5
        Me.colLog.HeaderText = "Minutes"
        Me.colLog.Name = "colLog"
        Me.colLog.ReadOnly = True
        Me.colLog.Width = 75
        '
        'colLCL
        '
        Me.colLCL.DataPropertyName = "colLCL"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLCL.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLCL.HeaderText = "LCL"
        Me.colLCL.Name = "colLCL"
        Me.colLCL.ReadOnly = True
        Me.colLCL.Width = 75
        '
        'colUCL
        '
        Me.colUCL.DataPropertyName = "colUCL"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUCL.DefaultCellStyle = DataGridViewCellStyle3
        Me.colUCL.HeaderText = "UCL"
        Me.colUCL.Name = "colUCL"
        Me.colUCL.ReadOnly = True
        Me.colUCL.Width = 75
        '
        'ModelChart
        '
        ChartArea2.Name = "ChartArea1"
        Me.ModelChart.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.ModelChart.Legends.Add(Legend2)
        Me.ModelChart.Location = New System.Drawing.Point(16, 74)
        Me.ModelChart.Name = "ModelChart"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.ModelChart.Series.Add(Series2)
        Me.ModelChart.Size = New System.Drawing.Size(154, 104)
        Me.ModelChart.TabIndex = 25
        Me.ModelChart.Visible = False
        '
        'PointsPanel
        '
        Me.PointsPanel.Controls.Add(Me.LOGSeriesLabel)
        Me.PointsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PointsPanel.Location = New System.Drawing.Point(7, 215)
        Me.PointsPanel.Name = "PointsPanel"
        Me.PointsPanel.Size = New System.Drawing.Size(340, 38)
        Me.PointsPanel.TabIndex = 24
        Me.PointsPanel.Visible = False
        '
        'LOGSeriesLabel
        '
        Me.LOGSeriesLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LOGSeriesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LOGSeriesLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LOGSeriesLabel.Location = New System.Drawing.Point(0, 0)
        Me.LOGSeriesLabel.Name = "LOGSeriesLabel"
        Me.LOGSeriesLabel.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.LOGSeriesLabel.Size = New System.Drawing.Size(340, 38)
        Me.LOGSeriesLabel.TabIndex = 0
        Me.LOGSeriesLabel.Text = "LOG"
        Me.LOGSeriesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GapSeparator
        '
        Me.GapSeparator.Dock = System.Windows.Forms.DockStyle.Left
        Me.GapSeparator.Location = New System.Drawing.Point(0, 0)
        Me.GapSeparator.Name = "GapSeparator"
        Me.GapSeparator.Size = New System.Drawing.Size(7, 253)
        Me.GapSeparator.TabIndex = 21
        '
        'OutptControls
        '
        Me.OutptControls.Controls.Add(Me.ScaleSelected)
        Me.OutptControls.Dock = System.Windows.Forms.DockStyle.Left
        Me.OutptControls.Location = New System.Drawing.Point(3, 17)
        Me.OutptControls.Name = "OutptControls"
        Me.OutptControls.Size = New System.Drawing.Size(214, 253)
        Me.OutptControls.TabIndex = 0
        '
        'ScaleSelected
        '
        Me.ScaleSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.ScaleSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.ScaleSelected.Location = New System.Drawing.Point(0, 0)
        Me.ScaleSelected.Name = "ScaleSelected"
        Me.ScaleSelected.Size = New System.Drawing.Size(214, 15)
        Me.ScaleSelected.TabIndex = 1
        Me.ScaleSelected.Text = "Hours"
        Me.ScaleSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'groupOptions
        '
        Me.groupOptions.Controls.Add(Me.groupFormat)
        Me.groupOptions.Controls.Add(Me.groupScale)
        Me.groupOptions.Controls.Add(Me.cmdCalculate)
        Me.groupOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupOptions.Location = New System.Drawing.Point(0, 75)
        Me.groupOptions.Name = "groupOptions"
        Me.groupOptions.Size = New System.Drawing.Size(567, 66)
        Me.groupOptions.TabIndex = 39
        Me.groupOptions.TabStop = False
        Me.groupOptions.Text = "Options"
        '
        'groupFormat
        '
        Me.groupFormat.Controls.Add(Me.cmdShowTable)
        Me.groupFormat.Controls.Add(Me.cmdShowChart)
        Me.groupFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupFormat.Location = New System.Drawing.Point(342, 9)
        Me.groupFormat.Name = "groupFormat"
        Me.groupFormat.Size = New System.Drawing.Size(219, 53)
        Me.groupFormat.TabIndex = 42
        Me.groupFormat.TabStop = False
        Me.groupFormat.Text = "Display Format:"
        Me.groupFormat.Visible = False
        '
        'cmdShowTable
        '
        Me.cmdShowTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowTable.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdShowTable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdShowTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdShowTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowTable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdShowTable.Location = New System.Drawing.Point(6, 18)
        Me.cmdShowTable.Name = "cmdShowTable"
        Me.cmdShowTable.Size = New System.Drawing.Size(92, 24)
        Me.cmdShowTable.TabIndex = 13
        Me.cmdShowTable.Text = "Show Table"
        Me.cmdShowTable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdShowTable.UseVisualStyleBackColor = False
        '
        'cmdShowChart
        '
        Me.cmdShowChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowChart.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdShowChart.Checked = True
        Me.cmdShowChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdShowChart.Enabled = False
        Me.cmdShowChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdShowChart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdShowChart.Location = New System.Drawing.Point(105, 18)
        Me.cmdShowChart.Name = "cmdShowChart"
        Me.cmdShowChart.Size = New System.Drawing.Size(92, 24)
        Me.cmdShowChart.TabIndex = 14
        Me.cmdShowChart.TabStop = True
        Me.cmdShowChart.Text = "Show Chart"
        Me.cmdShowChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdShowChart.UseVisualStyleBackColor = False
        '
        'groupScale
        '
        Me.groupScale.Controls.Add(Me.cmdSlow)
        Me.groupScale.Controls.Add(Me.cmdFast)
        Me.groupScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupScale.Location = New System.Drawing.Point(165, 9)
        Me.groupScale.Name = "groupScale"
        Me.groupScale.Size = New System.Drawing.Size(171, 53)
        Me.groupScale.TabIndex = 43
        Me.groupScale.TabStop = False
        Me.groupScale.Text = "Time Scale:"
        Me.groupScale.Visible = False
        '
        'cmdSlow
        '
        Me.cmdSlow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSlow.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdSlow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSlow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSlow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSlow.Location = New System.Drawing.Point(7, 18)
        Me.cmdSlow.Name = "cmdSlow"
        Me.cmdSlow.Size = New System.Drawing.Size(76, 24)
        Me.cmdSlow.TabIndex = 13
        Me.cmdSlow.Text = "Hours"
        Me.cmdSlow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSlow.UseVisualStyleBackColor = False
        '
        'cmdFast
        '
        Me.cmdFast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFast.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdFast.Checked = True
        Me.cmdFast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFast.Enabled = False
        Me.cmdFast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdFast.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdFast.Location = New System.Drawing.Point(89, 18)
        Me.cmdFast.Name = "cmdFast"
        Me.cmdFast.Size = New System.Drawing.Size(76, 24)
        Me.cmdFast.TabIndex = 14
        Me.cmdFast.TabStop = True
        Me.cmdFast.Text = "Minutes"
        Me.cmdFast.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFast.UseVisualStyleBackColor = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(6, 19)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(157, 41)
        Me.cmdCalculate.TabIndex = 15
        Me.cmdCalculate.TabStop = False
        Me.cmdCalculate.Text = "Calculate Time to Chosen Reduction"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'groupPublications
        '
        Me.groupPublications.Controls.Add(Me.Publications)
        Me.groupPublications.Controls.Add(Me.cmdPublications)
        Me.groupPublications.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupPublications.Location = New System.Drawing.Point(0, 0)
        Me.groupPublications.Name = "groupPublications"
        Me.groupPublications.Size = New System.Drawing.Size(567, 75)
        Me.groupPublications.TabIndex = 0
        Me.groupPublications.TabStop = False
        Me.groupPublications.Text = "Source and/or Relevant Publications"
        '
        'Publications
        '
        Me.Publications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Publications.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Publications.Location = New System.Drawing.Point(4, 20)
        Me.Publications.Name = "Publications"
        Me.Publications.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Publications.Size = New System.Drawing.Size(466, 52)
        Me.Publications.TabIndex = 11
        Me.Publications.TabStop = False
        Me.Publications.Text = "Publication description..."
        '
        'cmdPublications
        '
        Me.cmdPublications.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPublications.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPublications.Location = New System.Drawing.Point(474, 20)
        Me.cmdPublications.Name = "cmdPublications"
        Me.cmdPublications.Size = New System.Drawing.Size(90, 49)
        Me.cmdPublications.TabIndex = 12
        Me.cmdPublications.TabStop = False
        Me.cmdPublications.Text = "Related Publications"
        '
        'frmThermal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(838, 484)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panelTop)
        Me.Controls.Add(Me.FormStatus)
        Me.Controls.Add(Me.FormMenu)
        Me.MainMenuStrip = Me.FormMenu
        Me.Name = "frmThermal"
        Me.Text = "Thermal Models"
        Me.FormTooltip.SetToolTip(Me, "Thermal Models")
        Me.FormMenu.ResumeLayout(False)
        Me.FormMenu.PerformLayout()
        Me.FormStatus.ResumeLayout(False)
        Me.FormStatus.PerformLayout()
        Me.panelTop.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.groupModel.ResumeLayout(False)
        Me.panelData.ResumeLayout(False)
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PointsPanel.ResumeLayout(False)
        Me.OutptControls.ResumeLayout(False)
        Me.groupOptions.ResumeLayout(False)
        Me.groupFormat.ResumeLayout(False)
        Me.groupScale.ResumeLayout(False)
        Me.groupPublications.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents FormMessages As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents groupPublications As System.Windows.Forms.GroupBox
    Friend WithEvents groupOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents groupModel As System.Windows.Forms.GroupBox
    Friend WithEvents panelData As System.Windows.Forms.Panel
    Friend WithEvents OutptControls As System.Windows.Forms.Panel
    Friend WithEvents Publications As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdPublications As System.Windows.Forms.Button
    Friend WithEvents Microorganism As System.Windows.Forms.Label
    Friend WithEvents cboSelectModel As System.Windows.Forms.ComboBox
    Friend WithEvents groupFormat As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowTable As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShowChart As System.Windows.Forms.RadioButton
    Friend WithEvents groupScale As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSlow As System.Windows.Forms.RadioButton
    Friend WithEvents cmdFast As System.Windows.Forms.RadioButton
    Friend WithEvents FormTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents mnuCalculate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPublications As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayGroup As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScaleSelected As System.Windows.Forms.Label
    Friend WithEvents InptControls As System.Windows.Forms.GroupBox
    Friend WithEvents GapSeparator As System.Windows.Forms.Panel
    Friend WithEvents PointsPanel As System.Windows.Forms.Panel
    Friend WithEvents LOGSeriesLabel As System.Windows.Forms.Label
    Friend WithEvents ModelData As System.Windows.Forms.DataGridView
    Friend WithEvents ModelChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colHours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLog As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLCL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUCL As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
