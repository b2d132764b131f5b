<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBotulinum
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBotulinum))
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FormMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalculate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPublications = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayGroup = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormStatus = New System.Windows.Forms.StatusStrip()
        Me.FormMessages = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.cboSelectModel = New System.Windows.Forms.ComboBox()
        Me.Microorganism = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FormulaPicture = New System.Windows.Forms.PictureBox()
        Me.InptControls = New System.Windows.Forms.GroupBox()
        Me.lblTScale = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.groupModel = New System.Windows.Forms.GroupBox()
        Me.panelData = New System.Windows.Forms.Panel()
        Me.ModelChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ModelData = New System.Windows.Forms.DataGridView()
        Me.colHours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PointsPanel = New System.Windows.Forms.Panel()
        Me.LOGSeriesLabel = New System.Windows.Forms.Label()
        Me.GapSeparator = New System.Windows.Forms.Panel()
        Me.panelParameters = New System.Windows.Forms.Panel()
        Me.AdditionalInformation = New System.Windows.Forms.RichTextBox()
        Me.OutptControls = New System.Windows.Forms.Panel()
        Me.groupOptions = New System.Windows.Forms.GroupBox()
        Me.groupFormat = New System.Windows.Forms.GroupBox()
        Me.cmdShowTable = New System.Windows.Forms.RadioButton()
        Me.cmdShowChart = New System.Windows.Forms.RadioButton()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.groupPublications = New System.Windows.Forms.GroupBox()
        Me.cmdPublications = New System.Windows.Forms.Button()
        Me.Publications = New System.Windows.Forms.RichTextBox()
        Me.formTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormMenu.SuspendLayout()
        Me.FormStatus.SuspendLayout()
        Me.panelTop.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.FormulaPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupModel.SuspendLayout()
        Me.panelData.SuspendLayout()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PointsPanel.SuspendLayout()
        Me.panelParameters.SuspendLayout()
        Me.groupOptions.SuspendLayout()
        Me.groupFormat.SuspendLayout()
        Me.groupPublications.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormMenu
        '
        Me.FormMenu.AutoSize = False
        Me.FormMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMenu})
        Me.FormMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.FormMenu.Location = New System.Drawing.Point(0, 0)
        Me.FormMenu.Name = "FormMenu"
        Me.FormMenu.Size = New System.Drawing.Size(838, 24)
        Me.FormMenu.TabIndex = 0
        Me.FormMenu.Text = "FormMenu"
        '
        'mnuMenu
        '
        Me.mnuMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalculate, Me.mnuPrint, Me.ToolStripSeparator2, Me.mnuPublications, Me.mnuDisplayGroup, Me.mnuShowTable, Me.mnuShowGraph, Me.ToolStripSeparator1, Me.mnuClose})
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(120, 19)
        Me.mnuMenu.Text = "Botulinum Options"
        Me.mnuMenu.ToolTipText = "Botulinum Options"
        '
        'mnuCalculate
        '
        Me.mnuCalculate.Name = "mnuCalculate"
        Me.mnuCalculate.Size = New System.Drawing.Size(181, 22)
        Me.mnuCalculate.Text = "Calculate"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(181, 22)
        Me.mnuPrint.Text = "Print Form"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(178, 6)
        '
        'mnuPublications
        '
        Me.mnuPublications.Name = "mnuPublications"
        Me.mnuPublications.Size = New System.Drawing.Size(181, 22)
        Me.mnuPublications.Text = "Related Publications"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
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
        '
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.cboSelectModel)
        Me.panelTop.Controls.Add(Me.Microorganism)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 24)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(838, 22)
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
        Me.cboSelectModel.Items.AddRange(New Object() {"C. botulinum:  Non-Proteolytic - Time to Turbidity", "C. botulinum:  Proteolytic - Time to Turbidity"})
        Me.cboSelectModel.Location = New System.Drawing.Point(267, 0)
        Me.cboSelectModel.MaxDropDownItems = 5
        Me.cboSelectModel.Name = "cboSelectModel"
        Me.cboSelectModel.Size = New System.Drawing.Size(571, 21)
        Me.cboSelectModel.TabIndex = 34
        Me.cboSelectModel.Tag = ""
        '
        'Microorganism
        '
        Me.Microorganism.Dock = System.Windows.Forms.DockStyle.Left
        Me.Microorganism.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Microorganism.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Microorganism.Location = New System.Drawing.Point(0, 0)
        Me.Microorganism.Name = "Microorganism"
        Me.Microorganism.Size = New System.Drawing.Size(267, 22)
        Me.Microorganism.TabIndex = 33
        Me.Microorganism.Text = "Microorganism:    "
        Me.Microorganism.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 46)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FormulaPicture)
        Me.SplitContainer1.Panel1.Controls.Add(Me.InptControls)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTScale)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Text1)
        Me.SplitContainer1.Panel1MinSize = 267
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupModel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupOptions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupPublications)
        Me.SplitContainer1.Size = New System.Drawing.Size(838, 416)
        Me.SplitContainer1.SplitterDistance = 267
        Me.SplitContainer1.TabIndex = 0
        '
        'FormulaPicture
        '
        Me.FormulaPicture.BackColor = System.Drawing.Color.White
        Me.FormulaPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FormulaPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormulaPicture.Image = CType(resources.GetObject("FormulaPicture.Image"), System.Drawing.Image)
        Me.FormulaPicture.Location = New System.Drawing.Point(0, 271)
        Me.FormulaPicture.Name = "FormulaPicture"
        Me.FormulaPicture.Size = New System.Drawing.Size(267, 145)
        Me.FormulaPicture.TabIndex = 39
        Me.FormulaPicture.TabStop = False
        '
        'InptControls
        '
        Me.InptControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.InptControls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.InptControls.Location = New System.Drawing.Point(0, 0)
        Me.InptControls.Name = "InptControls"
        Me.InptControls.Size = New System.Drawing.Size(267, 271)
        Me.InptControls.TabIndex = 37
        Me.InptControls.TabStop = False
        Me.InptControls.Text = "Input Conditions"
        '
        'lblTScale
        '
        Me.lblTScale.BackColor = System.Drawing.Color.Cyan
        Me.lblTScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblTScale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTScale.Location = New System.Drawing.Point(9, 377)
        Me.lblTScale.Name = "lblTScale"
        Me.lblTScale.Size = New System.Drawing.Size(68, 13)
        Me.lblTScale.TabIndex = 18
        Me.lblTScale.Text = "log Survival"
        Me.lblTScale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTScale.Visible = False
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(12, 393)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 20)
        Me.Text1.TabIndex = 19
        Me.Text1.Text = "TextBox1"
        Me.Text1.Visible = False
        '
        'groupModel
        '
        Me.groupModel.Controls.Add(Me.panelData)
        Me.groupModel.Controls.Add(Me.panelParameters)
        Me.groupModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.groupModel.Location = New System.Drawing.Point(0, 141)
        Me.groupModel.Name = "groupModel"
        Me.groupModel.Size = New System.Drawing.Size(567, 275)
        Me.groupModel.TabIndex = 39
        Me.groupModel.TabStop = False
        Me.groupModel.Text = "Modeled Parameters: "
        Me.groupModel.Visible = False
        '
        'panelData
        '
        Me.panelData.Controls.Add(Me.ModelChart)
        Me.panelData.Controls.Add(Me.ModelData)
        Me.panelData.Controls.Add(Me.PointsPanel)
        Me.panelData.Controls.Add(Me.GapSeparator)
        Me.panelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelData.Location = New System.Drawing.Point(203, 17)
        Me.panelData.Name = "panelData"
        Me.panelData.Size = New System.Drawing.Size(361, 255)
        Me.panelData.TabIndex = 1
        '
        'ModelChart
        '
        ChartArea3.Name = "ChartArea1"
        Me.ModelChart.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.ModelChart.Legends.Add(Legend3)
        Me.ModelChart.Location = New System.Drawing.Point(27, 30)
        Me.ModelChart.Name = "ModelChart"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.ModelChart.Series.Add(Series3)
        Me.ModelChart.Size = New System.Drawing.Size(154, 104)
        Me.ModelChart.TabIndex = 3
        Me.ModelChart.Text = "Chart1"
        Me.ModelChart.Visible = False
        '
        'ModelData
        '
        Me.ModelData.AllowUserToAddRows = False
        Me.ModelData.AllowUserToDeleteRows = False
        Me.ModelData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ModelData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHours, Me.colLog, Me.colLCL, Me.colUCL})
        Me.ModelData.Location = New System.Drawing.Point(187, 30)
        Me.ModelData.Name = "ModelData"
        Me.ModelData.ReadOnly = True
        Me.ModelData.Size = New System.Drawing.Size(154, 104)
        Me.ModelData.TabIndex = 4
        Me.ModelData.Visible = False
        '
        'colHours
        '
        Me.colHours.DataPropertyName = "colHours"
        Me.colHours.HeaderText = "Time (Days)"
        Me.colHours.Name = "colHours"
        Me.colHours.ReadOnly = True
        '
        'colLog
        '
        Me.colLog.DataPropertyName = "colLog"
        Me.colLog.HeaderText = "Probability"
        Me.colLog.Name = "colLog"
        Me.colLog.ReadOnly = True
        '
        'colLCL
        '
        Me.colLCL.DataPropertyName = "colLCL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLCL.DefaultCellStyle = DataGridViewCellStyle4
        Me.colLCL.HeaderText = "LCL"
        Me.colLCL.Name = "colLCL"
        Me.colLCL.ReadOnly = True
        Me.colLCL.Width = 75
        '
        'colUCL
        '
        Me.colUCL.DataPropertyName = "colUCL"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUCL.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUCL.HeaderText = "UCL"
        Me.colUCL.Name = "colUCL"
        Me.colUCL.ReadOnly = True
        Me.colUCL.Width = 75
        '
        'PointsPanel
        '
        Me.PointsPanel.Controls.Add(Me.LOGSeriesLabel)
        Me.PointsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PointsPanel.Location = New System.Drawing.Point(7, 217)
        Me.PointsPanel.Name = "PointsPanel"
        Me.PointsPanel.Size = New System.Drawing.Size(354, 38)
        Me.PointsPanel.TabIndex = 0
        Me.PointsPanel.Visible = False
        '
        'LOGSeriesLabel
        '
        Me.LOGSeriesLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LOGSeriesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LOGSeriesLabel.Location = New System.Drawing.Point(0, 0)
        Me.LOGSeriesLabel.Name = "LOGSeriesLabel"
        Me.LOGSeriesLabel.Size = New System.Drawing.Size(354, 38)
        Me.LOGSeriesLabel.TabIndex = 0
        Me.LOGSeriesLabel.Text = "LOG"
        Me.LOGSeriesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GapSeparator
        '
        Me.GapSeparator.Dock = System.Windows.Forms.DockStyle.Left
        Me.GapSeparator.Location = New System.Drawing.Point(0, 0)
        Me.GapSeparator.Name = "GapSeparator"
        Me.GapSeparator.Size = New System.Drawing.Size(7, 255)
        Me.GapSeparator.TabIndex = 0
        '
        'panelParameters
        '
        Me.panelParameters.Controls.Add(Me.AdditionalInformation)
        Me.panelParameters.Controls.Add(Me.OutptControls)
        Me.panelParameters.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelParameters.Location = New System.Drawing.Point(3, 17)
        Me.panelParameters.Name = "panelParameters"
        Me.panelParameters.Size = New System.Drawing.Size(200, 255)
        Me.panelParameters.TabIndex = 0
        '
        'AdditionalInformation
        '
        Me.AdditionalInformation.BackColor = System.Drawing.SystemColors.Window
        Me.AdditionalInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdditionalInformation.Location = New System.Drawing.Point(0, 134)
        Me.AdditionalInformation.Name = "AdditionalInformation"
        Me.AdditionalInformation.ReadOnly = True
        Me.AdditionalInformation.Size = New System.Drawing.Size(200, 121)
        Me.AdditionalInformation.TabIndex = 1
        Me.AdditionalInformation.Text = ""
        '
        'OutptControls
        '
        Me.OutptControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.OutptControls.Location = New System.Drawing.Point(0, 0)
        Me.OutptControls.Name = "OutptControls"
        Me.OutptControls.Size = New System.Drawing.Size(200, 134)
        Me.OutptControls.TabIndex = 0
        '
        'groupOptions
        '
        Me.groupOptions.Controls.Add(Me.groupFormat)
        Me.groupOptions.Controls.Add(Me.cmdCalculate)
        Me.groupOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.groupOptions.Location = New System.Drawing.Point(0, 75)
        Me.groupOptions.Name = "groupOptions"
        Me.groupOptions.Size = New System.Drawing.Size(567, 66)
        Me.groupOptions.TabIndex = 38
        Me.groupOptions.TabStop = False
        Me.groupOptions.Text = "Options"
        '
        'groupFormat
        '
        Me.groupFormat.Controls.Add(Me.cmdShowTable)
        Me.groupFormat.Controls.Add(Me.cmdShowChart)
        Me.groupFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupFormat.Location = New System.Drawing.Point(191, 9)
        Me.groupFormat.Name = "groupFormat"
        Me.groupFormat.Size = New System.Drawing.Size(233, 53)
        Me.groupFormat.TabIndex = 40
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
        Me.cmdShowTable.Location = New System.Drawing.Point(20, 18)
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
        Me.cmdShowChart.Location = New System.Drawing.Point(119, 18)
        Me.cmdShowChart.Name = "cmdShowChart"
        Me.cmdShowChart.Size = New System.Drawing.Size(92, 24)
        Me.cmdShowChart.TabIndex = 14
        Me.cmdShowChart.TabStop = True
        Me.cmdShowChart.Text = "Show Chart"
        Me.cmdShowChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdShowChart.UseVisualStyleBackColor = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(6, 19)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(179, 41)
        Me.cmdCalculate.TabIndex = 15
        Me.cmdCalculate.TabStop = False
        Me.cmdCalculate.Text = "Calculate Probability of Growth"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'groupPublications
        '
        Me.groupPublications.Controls.Add(Me.cmdPublications)
        Me.groupPublications.Controls.Add(Me.Publications)
        Me.groupPublications.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.groupPublications.Location = New System.Drawing.Point(0, 0)
        Me.groupPublications.Name = "groupPublications"
        Me.groupPublications.Size = New System.Drawing.Size(567, 75)
        Me.groupPublications.TabIndex = 36
        Me.groupPublications.TabStop = False
        Me.groupPublications.Text = "Source and/or Relevant Publications"
        '
        'cmdPublications
        '
        Me.cmdPublications.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPublications.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPublications.Location = New System.Drawing.Point(469, 20)
        Me.cmdPublications.Name = "cmdPublications"
        Me.cmdPublications.Size = New System.Drawing.Size(90, 49)
        Me.cmdPublications.TabIndex = 11
        Me.cmdPublications.TabStop = False
        Me.cmdPublications.Text = "Related Publications"
        '
        'Publications
        '
        Me.Publications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Publications.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Publications.Location = New System.Drawing.Point(4, 20)
        Me.Publications.Name = "Publications"
        Me.Publications.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Publications.Size = New System.Drawing.Size(461, 52)
        Me.Publications.TabIndex = 10
        Me.Publications.TabStop = False
        Me.Publications.Text = "Publication description..."
        '
        'frmBotulinum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(838, 484)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panelTop)
        Me.Controls.Add(Me.FormStatus)
        Me.Controls.Add(Me.FormMenu)
        Me.MainMenuStrip = Me.FormMenu
        Me.Name = "frmBotulinum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Botulinum Models"
        Me.FormMenu.ResumeLayout(False)
        Me.FormMenu.PerformLayout()
        Me.FormStatus.ResumeLayout(False)
        Me.FormStatus.PerformLayout()
        Me.panelTop.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.FormulaPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupModel.ResumeLayout(False)
        Me.panelData.ResumeLayout(False)
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PointsPanel.ResumeLayout(False)
        Me.panelParameters.ResumeLayout(False)
        Me.groupOptions.ResumeLayout(False)
        Me.groupFormat.ResumeLayout(False)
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
    Friend WithEvents Microorganism As System.Windows.Forms.Label
    Friend WithEvents cboSelectModel As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents groupPublications As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPublications As System.Windows.Forms.Button
    Friend WithEvents Publications As System.Windows.Forms.RichTextBox
    Friend WithEvents groupOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents groupModel As System.Windows.Forms.GroupBox
    Friend WithEvents panelData As System.Windows.Forms.Panel
    Friend WithEvents panelParameters As System.Windows.Forms.Panel
    Friend WithEvents lblTScale As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents OutptControls As System.Windows.Forms.Panel
    Friend WithEvents AdditionalInformation As System.Windows.Forms.RichTextBox
    Friend WithEvents formTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents groupFormat As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowTable As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShowChart As System.Windows.Forms.RadioButton
    Friend WithEvents GapSeparator As System.Windows.Forms.Panel
    Friend WithEvents mnuCalculate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPublications As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayGroup As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulaPicture As System.Windows.Forms.PictureBox
    Friend WithEvents InptControls As System.Windows.Forms.GroupBox
    Friend WithEvents PointsPanel As System.Windows.Forms.Panel
    Friend WithEvents LOGSeriesLabel As System.Windows.Forms.Label
    Friend WithEvents ModelChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ModelData As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colHours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLog As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLCL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUCL As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
