Partial Class frmCooling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.FormMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalculate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.groupInput = New System.Windows.Forms.GroupBox()
        Me.CoolingData = New System.Windows.Forms.DataGridView()
        Me.tempidx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.temptime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.celsius = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fahrenheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupModel = New System.Windows.Forms.GroupBox()
        Me.panelData = New System.Windows.Forms.Panel()
        Me.ModelData = New System.Windows.Forms.DataGridView()
        Me.colTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTempC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTempF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PointsPanel = New System.Windows.Forms.Panel()
        Me.LOGSeriesLabel = New System.Windows.Forms.Label()
        Me.GapSeparator = New System.Windows.Forms.Panel()
        Me.panelParameters = New System.Windows.Forms.Panel()
        Me.panelText = New System.Windows.Forms.Panel()
        Me.AdditionalInformation = New System.Windows.Forms.RichTextBox()
        Me.panelNetGrowth = New System.Windows.Forms.Panel()
        Me.MeanNetLabel = New System.Windows.Forms.Label()
        Me.LCLNetLable = New System.Windows.Forms.Label()
        Me.UCLNet = New System.Windows.Forms.TextBox()
        Me.MeanNet = New System.Windows.Forms.TextBox()
        Me.UCLNetLabel = New System.Windows.Forms.Label()
        Me.LCLNet = New System.Windows.Forms.TextBox()
        Me.groupOptions = New System.Windows.Forms.GroupBox()
        Me.groupFormat = New System.Windows.Forms.GroupBox()
        Me.cmdShowTable = New System.Windows.Forms.RadioButton()
        Me.cmdShowTemp = New System.Windows.Forms.RadioButton()
        Me.cmdShowChart = New System.Windows.Forms.RadioButton()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.groupPublications = New System.Windows.Forms.GroupBox()
        Me.cmdPublications = New System.Windows.Forms.Button()
        Me.Publications = New System.Windows.Forms.RichTextBox()
        Me.FormTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenCSV = New System.Windows.Forms.OpenFileDialog()
        Me.FormMenu.SuspendLayout()
        Me.FormStatus.SuspendLayout()
        Me.panelTop.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.groupInput.SuspendLayout()
        CType(Me.CoolingData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupModel.SuspendLayout()
        Me.panelData.SuspendLayout()
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PointsPanel.SuspendLayout()
        Me.panelParameters.SuspendLayout()
        Me.panelText.SuspendLayout()
        Me.panelNetGrowth.SuspendLayout()
        Me.groupOptions.SuspendLayout()
        Me.groupFormat.SuspendLayout()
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
        Me.mnuMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalculate, Me.mnuPrint, Me.ToolStripSeparator1, Me.mnuImport, Me.mnuPublications, Me.mnuDisplayGroup, Me.mnuShowTable, Me.mnuShowGraph, Me.ToolStripSeparator2, Me.mnuClose})
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(106, 20)
        Me.mnuMenu.Text = "Cooling Options"
        Me.mnuMenu.ToolTipText = "Cooling Options"
        '
        'mnuCalculate
        '
        Me.mnuCalculate.Name = "mnuCalculate"
        Me.mnuCalculate.Size = New System.Drawing.Size(192, 22)
        Me.mnuCalculate.Text = "Calculate"
        Me.mnuCalculate.ToolTipText = "Calculate"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(192, 22)
        Me.mnuPrint.Text = "Print Form"
        Me.mnuPrint.ToolTipText = "Print Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(192, 22)
        Me.mnuImport.Text = "Import Cooling Profile"
        Me.mnuImport.ToolTipText = "Import Cooling Profile"
        '
        'mnuPublications
        '
        Me.mnuPublications.Name = "mnuPublications"
        Me.mnuPublications.Size = New System.Drawing.Size(192, 22)
        Me.mnuPublications.Text = "Related Publications"
        Me.mnuPublications.ToolTipText = "Related Publications"
        '
        'mnuDisplayGroup
        '
        Me.mnuDisplayGroup.Name = "mnuDisplayGroup"
        Me.mnuDisplayGroup.Size = New System.Drawing.Size(189, 6)
        Me.mnuDisplayGroup.Visible = False
        '
        'mnuShowTable
        '
        Me.mnuShowTable.Enabled = False
        Me.mnuShowTable.Name = "mnuShowTable"
        Me.mnuShowTable.Size = New System.Drawing.Size(192, 22)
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
        Me.mnuShowGraph.Size = New System.Drawing.Size(192, 22)
        Me.mnuShowGraph.Text = "Show Graph"
        Me.mnuShowGraph.ToolTipText = "Show Graph"
        Me.mnuShowGraph.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(192, 22)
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
        Me.FormTooltip.SetToolTip(Me.FormStatus, "FormStatus")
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
        Me.cboSelectModel.Location = New System.Drawing.Point(271, 0)
        Me.cboSelectModel.MaxDropDownItems = 5
        Me.cboSelectModel.Name = "cboSelectModel"
        Me.cboSelectModel.Size = New System.Drawing.Size(567, 21)
        Me.cboSelectModel.TabIndex = 34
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
        Me.Microorganism.Size = New System.Drawing.Size(271, 24)
        Me.Microorganism.TabIndex = 32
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdShow)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdImport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.groupInput)
        Me.SplitContainer1.Panel1MinSize = 271
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupModel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupOptions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupPublications)
        Me.SplitContainer1.Size = New System.Drawing.Size(838, 414)
        Me.SplitContainer1.SplitterDistance = 271
        Me.SplitContainer1.TabIndex = 3
        '
        'cmdShow
        '
        Me.cmdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.Location = New System.Drawing.Point(125, 375)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(111, 32)
        Me.cmdShow.TabIndex = 0
        Me.cmdShow.Text = "Show me how"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Location = New System.Drawing.Point(8, 375)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(117, 32)
        Me.cmdImport.TabIndex = 0
        Me.cmdImport.Text = "Import Cooling Profile"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'groupInput
        '
        Me.groupInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.groupInput.Controls.Add(Me.CoolingData)
        Me.groupInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupInput.Location = New System.Drawing.Point(0, 0)
        Me.groupInput.Name = "groupInput"
        Me.groupInput.Size = New System.Drawing.Size(271, 369)
        Me.groupInput.TabIndex = 0
        Me.groupInput.TabStop = False
        Me.groupInput.Text = "Input Conditions"
        '
        'CoolingData
        '
        Me.CoolingData.AllowUserToAddRows = False
        Me.CoolingData.AllowUserToDeleteRows = False
        Me.CoolingData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CoolingData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tempidx, Me.temptime, Me.celsius, Me.fahrenheit})
        Me.CoolingData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoolingData.Location = New System.Drawing.Point(3, 17)
        Me.CoolingData.MultiSelect = False
        Me.CoolingData.Name = "CoolingData"
        Me.CoolingData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.CoolingData.Size = New System.Drawing.Size(265, 349)
        Me.CoolingData.TabIndex = 2
        '
        'tempidx
        '
        Me.tempidx.DataPropertyName = "tempidx"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.tempidx.DefaultCellStyle = DataGridViewCellStyle4
        Me.tempidx.HeaderText = "#"
        Me.tempidx.Name = "tempidx"
        Me.tempidx.ReadOnly = True
        Me.tempidx.Width = 25
        '
        'temptime
        '
        Me.temptime.DataPropertyName = "temptime"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = Nothing
        Me.temptime.DefaultCellStyle = DataGridViewCellStyle1
        Me.temptime.HeaderText = "Time"
        Me.temptime.Name = "temptime"
        Me.temptime.Width = 50
        '
        'celsius
        '
        Me.celsius.DataPropertyName = "celsius"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.celsius.DefaultCellStyle = DataGridViewCellStyle2
        Me.celsius.HeaderText = "Temp °C"
        Me.celsius.Name = "celsius"
        Me.celsius.ToolTipText = "Please enter new Celsius Temperature"
        Me.celsius.Width = 75
        '
        'fahrenheit
        '
        Me.fahrenheit.DataPropertyName = "fahrenheit"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.fahrenheit.DefaultCellStyle = DataGridViewCellStyle3
        Me.fahrenheit.HeaderText = "Temp °F"
        Me.fahrenheit.Name = "fahrenheit"
        Me.fahrenheit.ToolTipText = "Please enter new Fahrenheit Temperature"
        Me.fahrenheit.Width = 75
        '
        'groupModel
        '
        Me.groupModel.Controls.Add(Me.panelData)
        Me.groupModel.Controls.Add(Me.panelParameters)
        Me.groupModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.groupModel.Location = New System.Drawing.Point(0, 141)
        Me.groupModel.Name = "groupModel"
        Me.groupModel.Size = New System.Drawing.Size(563, 273)
        Me.groupModel.TabIndex = 40
        Me.groupModel.TabStop = False
        Me.groupModel.Text = "Modeled Parameters: "
        '
        'panelData
        '
        Me.panelData.Controls.Add(Me.ModelData)
        Me.panelData.Controls.Add(Me.ModelChart)
        Me.panelData.Controls.Add(Me.PointsPanel)
        Me.panelData.Controls.Add(Me.GapSeparator)
        Me.panelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelData.Location = New System.Drawing.Point(203, 17)
        Me.panelData.Name = "panelData"
        Me.panelData.Size = New System.Drawing.Size(357, 253)
        Me.panelData.TabIndex = 1
        '
        'ModelData
        '
        Me.ModelData.AllowUserToAddRows = False
        Me.ModelData.AllowUserToDeleteRows = False
        Me.ModelData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ModelData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTime, Me.colTempC, Me.colTempF, Me.colLog, Me.colLCL, Me.colUCL})
        Me.ModelData.Location = New System.Drawing.Point(212, 7)
        Me.ModelData.Name = "ModelData"
        Me.ModelData.ReadOnly = True
        Me.ModelData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ModelData.Size = New System.Drawing.Size(134, 108)
        Me.ModelData.TabIndex = 6
        Me.ModelData.Visible = False
        '
        'colTime
        '
        Me.colTime.DataPropertyName = "colTime"
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.colTime.DefaultCellStyle = DataGridViewCellStyle11
        Me.colTime.HeaderText = "Time (Hrs)"
        Me.colTime.Name = "colTime"
        Me.colTime.ReadOnly = True
        '
        'colTempC
        '
        Me.colTempC.DataPropertyName = "colTempC"
        DataGridViewCellStyle12.Format = "0.000"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.colTempC.DefaultCellStyle = DataGridViewCellStyle12
        Me.colTempC.HeaderText = "Temp°C"
        Me.colTempC.Name = "colTempC"
        Me.colTempC.ReadOnly = True
        '
        'colTempF
        '
        Me.colTempF.DataPropertyName = "colTempF"
        DataGridViewCellStyle13.Format = "0.000"
        Me.colTempF.DefaultCellStyle = DataGridViewCellStyle13
        Me.colTempF.HeaderText = "Temp F"
        Me.colTempF.Name = "colTempF"
        Me.colTempF.ReadOnly = True
        '
        'colLog
        '
        Me.colLog.DataPropertyName = "colLog"
        DataGridViewCellStyle14.Format = "0.000"
        Me.colLog.DefaultCellStyle = DataGridViewCellStyle14
        Me.colLog.HeaderText = "Log (CFU/ml)"
        Me.colLog.Name = "colLog"
        Me.colLog.ReadOnly = True
        '
        'colLCL
        '
        Me.colLCL.DataPropertyName = "colLCL"
        DataGridViewCellStyle5.Format = "N3"
        Me.colLCL.DefaultCellStyle = DataGridViewCellStyle5
        Me.colLCL.HeaderText = "LCL"
        Me.colLCL.Name = "colLCL"
        Me.colLCL.ReadOnly = True
        '
        'colUCL
        '
        Me.colUCL.DataPropertyName = "colUCL"
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colUCL.DefaultCellStyle = DataGridViewCellStyle6
        Me.colUCL.HeaderText = "UCL"
        Me.colUCL.Name = "colUCL"
        Me.colUCL.ReadOnly = True
        '
        'ModelChart
        '
        ChartArea3.Name = "ChartArea1"
        Me.ModelChart.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.ModelChart.Legends.Add(Legend3)
        Me.ModelChart.Location = New System.Drawing.Point(42, 7)
        Me.ModelChart.Name = "ModelChart"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.ModelChart.Series.Add(Series3)
        Me.ModelChart.Size = New System.Drawing.Size(164, 108)
        Me.ModelChart.TabIndex = 5
        Me.ModelChart.Text = "Chart1"
        Me.ModelChart.Visible = False
        '
        'PointsPanel
        '
        Me.PointsPanel.Controls.Add(Me.LOGSeriesLabel)
        Me.PointsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PointsPanel.Location = New System.Drawing.Point(7, 215)
        Me.PointsPanel.Name = "PointsPanel"
        Me.PointsPanel.Size = New System.Drawing.Size(350, 38)
        Me.PointsPanel.TabIndex = 4
        Me.PointsPanel.Visible = False
        '
        'LOGSeriesLabel
        '
        Me.LOGSeriesLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LOGSeriesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LOGSeriesLabel.Location = New System.Drawing.Point(0, 0)
        Me.LOGSeriesLabel.Name = "LOGSeriesLabel"
        Me.LOGSeriesLabel.Size = New System.Drawing.Size(350, 38)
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
        Me.GapSeparator.TabIndex = 2
        '
        'panelParameters
        '
        Me.panelParameters.Controls.Add(Me.panelText)
        Me.panelParameters.Controls.Add(Me.panelNetGrowth)
        Me.panelParameters.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelParameters.Location = New System.Drawing.Point(3, 17)
        Me.panelParameters.Name = "panelParameters"
        Me.panelParameters.Size = New System.Drawing.Size(200, 253)
        Me.panelParameters.TabIndex = 0
        '
        'panelText
        '
        Me.panelText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelText.Controls.Add(Me.AdditionalInformation)
        Me.panelText.Location = New System.Drawing.Point(0, 105)
        Me.panelText.Name = "panelText"
        Me.panelText.Size = New System.Drawing.Size(200, 149)
        Me.panelText.TabIndex = 29
        '
        'AdditionalInformation
        '
        Me.AdditionalInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdditionalInformation.Location = New System.Drawing.Point(0, 0)
        Me.AdditionalInformation.Name = "AdditionalInformation"
        Me.AdditionalInformation.Size = New System.Drawing.Size(200, 149)
        Me.AdditionalInformation.TabIndex = 1
        Me.AdditionalInformation.Text = ""
        '
        'panelNetGrowth
        '
        Me.panelNetGrowth.Controls.Add(Me.MeanNetLabel)
        Me.panelNetGrowth.Controls.Add(Me.LCLNetLable)
        Me.panelNetGrowth.Controls.Add(Me.UCLNet)
        Me.panelNetGrowth.Controls.Add(Me.MeanNet)
        Me.panelNetGrowth.Controls.Add(Me.UCLNetLabel)
        Me.panelNetGrowth.Controls.Add(Me.LCLNet)
        Me.panelNetGrowth.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelNetGrowth.Location = New System.Drawing.Point(0, 0)
        Me.panelNetGrowth.Name = "panelNetGrowth"
        Me.panelNetGrowth.Size = New System.Drawing.Size(200, 104)
        Me.panelNetGrowth.TabIndex = 28
        Me.panelNetGrowth.Visible = False
        '
        'MeanNetLabel
        '
        Me.MeanNetLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MeanNetLabel.Location = New System.Drawing.Point(3, 11)
        Me.MeanNetLabel.Name = "MeanNetLabel"
        Me.MeanNetLabel.Size = New System.Drawing.Size(134, 18)
        Me.MeanNetLabel.TabIndex = 22
        Me.MeanNetLabel.Text = "Mean Net Growth ="
        Me.MeanNetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LCLNetLable
        '
        Me.LCLNetLable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LCLNetLable.Location = New System.Drawing.Point(3, 43)
        Me.LCLNetLable.Name = "LCLNetLable"
        Me.LCLNetLable.Size = New System.Drawing.Size(134, 18)
        Me.LCLNetLable.TabIndex = 23
        Me.LCLNetLable.Text = "LCL Net Growth ="
        Me.LCLNetLable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UCLNet
        '
        Me.UCLNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.UCLNet.ForeColor = System.Drawing.Color.DimGray
        Me.UCLNet.Location = New System.Drawing.Point(138, 71)
        Me.UCLNet.Name = "UCLNet"
        Me.UCLNet.ReadOnly = True
        Me.UCLNet.Size = New System.Drawing.Size(56, 26)
        Me.UCLNet.TabIndex = 27
        Me.UCLNet.Text = "1.51"
        Me.UCLNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MeanNet
        '
        Me.MeanNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MeanNet.Location = New System.Drawing.Point(138, 7)
        Me.MeanNet.Name = "MeanNet"
        Me.MeanNet.ReadOnly = True
        Me.MeanNet.Size = New System.Drawing.Size(56, 26)
        Me.MeanNet.TabIndex = 25
        Me.MeanNet.Text = "1.22"
        Me.MeanNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UCLNetLabel
        '
        Me.UCLNetLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UCLNetLabel.Location = New System.Drawing.Point(3, 75)
        Me.UCLNetLabel.Name = "UCLNetLabel"
        Me.UCLNetLabel.Size = New System.Drawing.Size(134, 18)
        Me.UCLNetLabel.TabIndex = 24
        Me.UCLNetLabel.Text = "UCL Net Growth ="
        Me.UCLNetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LCLNet
        '
        Me.LCLNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LCLNet.ForeColor = System.Drawing.Color.DimGray
        Me.LCLNet.Location = New System.Drawing.Point(138, 39)
        Me.LCLNet.Name = "LCLNet"
        Me.LCLNet.ReadOnly = True
        Me.LCLNet.Size = New System.Drawing.Size(56, 26)
        Me.LCLNet.TabIndex = 26
        Me.LCLNet.Text = "0.93"
        Me.LCLNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'groupOptions
        '
        Me.groupOptions.Controls.Add(Me.groupFormat)
        Me.groupOptions.Controls.Add(Me.cmdCalculate)
        Me.groupOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupOptions.Location = New System.Drawing.Point(0, 75)
        Me.groupOptions.Name = "groupOptions"
        Me.groupOptions.Size = New System.Drawing.Size(563, 66)
        Me.groupOptions.TabIndex = 39
        Me.groupOptions.TabStop = False
        Me.groupOptions.Text = "Options"
        '
        'groupFormat
        '
        Me.groupFormat.Controls.Add(Me.cmdShowTable)
        Me.groupFormat.Controls.Add(Me.cmdShowTemp)
        Me.groupFormat.Controls.Add(Me.cmdShowChart)
        Me.groupFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.groupFormat.Location = New System.Drawing.Point(209, 11)
        Me.groupFormat.Name = "groupFormat"
        Me.groupFormat.Size = New System.Drawing.Size(307, 49)
        Me.groupFormat.TabIndex = 41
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
        Me.cmdShowTable.Location = New System.Drawing.Point(9, 20)
        Me.cmdShowTable.Name = "cmdShowTable"
        Me.cmdShowTable.Size = New System.Drawing.Size(92, 24)
        Me.cmdShowTable.TabIndex = 13
        Me.cmdShowTable.Text = "Show Table"
        Me.cmdShowTable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdShowTable.UseVisualStyleBackColor = False
        '
        'cmdShowTemp
        '
        Me.cmdShowTemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowTemp.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdShowTemp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdShowTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdShowTemp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdShowTemp.Location = New System.Drawing.Point(206, 20)
        Me.cmdShowTemp.Name = "cmdShowTemp"
        Me.cmdShowTemp.Size = New System.Drawing.Size(92, 24)
        Me.cmdShowTemp.TabIndex = 14
        Me.cmdShowTemp.Text = "Show Temp"
        Me.cmdShowTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdShowTemp.UseVisualStyleBackColor = False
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
        Me.cmdShowChart.Location = New System.Drawing.Point(108, 20)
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
        Me.cmdCalculate.Size = New System.Drawing.Size(197, 41)
        Me.cmdCalculate.TabIndex = 15
        Me.cmdCalculate.Text = "Calculate"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'groupPublications
        '
        Me.groupPublications.Controls.Add(Me.cmdPublications)
        Me.groupPublications.Controls.Add(Me.Publications)
        Me.groupPublications.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupPublications.Location = New System.Drawing.Point(0, 0)
        Me.groupPublications.Name = "groupPublications"
        Me.groupPublications.Size = New System.Drawing.Size(563, 75)
        Me.groupPublications.TabIndex = 0
        Me.groupPublications.TabStop = False
        Me.groupPublications.Text = "Source and/or Relevant Publications"
        '
        'cmdPublications
        '
        Me.cmdPublications.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPublications.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPublications.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPublications.Location = New System.Drawing.Point(470, 20)
        Me.cmdPublications.Name = "cmdPublications"
        Me.cmdPublications.Size = New System.Drawing.Size(90, 49)
        Me.cmdPublications.TabIndex = 12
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
        Me.Publications.Size = New System.Drawing.Size(462, 52)
        Me.Publications.TabIndex = 11
        Me.Publications.TabStop = False
        Me.Publications.Text = "Publication description..."
        '
        'OpenCSV
        '
        Me.OpenCSV.DefaultExt = "csv"
        Me.OpenCSV.FileName = "Default.csv"
        Me.OpenCSV.Filter = "CSV Files|*.csv|TXT Files|*.txt|All Files|*.*"
        Me.OpenCSV.Title = "Import Cooling Profile"
        '
        'frmCooling
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(838, 484)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panelTop)
        Me.Controls.Add(Me.FormStatus)
        Me.Controls.Add(Me.FormMenu)
        Me.MainMenuStrip = Me.FormMenu
        Me.Name = "frmCooling"
        Me.Text = "Cooling Models"
        Me.FormTooltip.SetToolTip(Me, "Cooling Models")
        Me.FormMenu.ResumeLayout(False)
        Me.FormMenu.PerformLayout()
        Me.FormStatus.ResumeLayout(False)
        Me.FormStatus.PerformLayout()
        Me.panelTop.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.groupInput.ResumeLayout(False)
        CType(Me.CoolingData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupModel.ResumeLayout(False)
        Me.panelData.ResumeLayout(False)
        CType(Me.ModelData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PointsPanel.ResumeLayout(False)
        Me.panelParameters.ResumeLayout(False)
        Me.panelText.ResumeLayout(False)
        Me.panelNetGrowth.ResumeLayout(False)
        Me.panelNetGrowth.PerformLayout()
        Me.groupOptions.ResumeLayout(False)
        Me.groupFormat.ResumeLayout(False)
        Me.groupPublications.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
