<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameters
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
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.ConfigurationGroup = New System.Windows.Forms.GroupBox()
        Me.PMPStatusbar = New System.Windows.Forms.CheckBox()
        Me.DisclaimerForm = New System.Windows.Forms.CheckBox()
        Me.PMPToolbar = New System.Windows.Forms.CheckBox()
        Me.ShowSplash = New System.Windows.Forms.CheckBox()
        Me.FormsIndependant = New System.Windows.Forms.CheckBox()
        Me.MaximizePMP = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdClose2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Series3Border = New System.Windows.Forms.NumericUpDown()
        Me.Series2Border = New System.Windows.Forms.NumericUpDown()
        Me.Series1Border = New System.Windows.Forms.NumericUpDown()
        Me.SeriesColorSelector = New System.Windows.Forms.Button()
        Me.Series3 = New System.Windows.Forms.TextBox()
        Me.Series3Label = New System.Windows.Forms.Label()
        Me.Series2 = New System.Windows.Forms.TextBox()
        Me.Series2Label = New System.Windows.Forms.Label()
        Me.Series1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Series1Label = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChartColorSelector = New System.Windows.Forms.Button()
        Me.ChartSecondaryColor = New System.Windows.Forms.TextBox()
        Me.ChartSecondaryColorLabel = New System.Windows.Forms.Label()
        Me.ChartBackColor = New System.Windows.Forms.TextBox()
        Me.ChartBackColorLabel = New System.Windows.Forms.Label()
        Me.ModelChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SaveParameters = New System.Windows.Forms.Button()
        Me.PMPParameters = New System.Windows.Forms.TabControl()
        Me.GeneralPage = New System.Windows.Forms.TabPage()
        Me.cmdClose1 = New System.Windows.Forms.Button()
        Me.GraphicPage = New System.Windows.Forms.TabPage()
        Me.DevelopPage = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.OthersGroup = New System.Windows.Forms.GroupBox()
        Me.LinkDomain = New System.Windows.Forms.TextBox()
        Me.LinkDomainLabel = New System.Windows.Forms.Label()
        Me.DisclaimerProductsLabel = New System.Windows.Forms.Label()
        Me.Platforms = New System.Windows.Forms.TextBox()
        Me.DisclaimerProducts = New System.Windows.Forms.TextBox()
        Me.PlatformsLabel = New System.Windows.Forms.Label()
        Me.PathsGroup = New System.Windows.Forms.GroupBox()
        Me.ImportFolder = New System.Windows.Forms.TextBox()
        Me.ImportFolderLabel = New System.Windows.Forms.Label()
        Me.RichText = New System.Windows.Forms.TextBox()
        Me.RichTextLabel = New System.Windows.Forms.Label()
        Me.AlternateFolder = New System.Windows.Forms.TextBox()
        Me.AlternateFolderLabel = New System.Windows.Forms.Label()
        Me.MainFolder = New System.Windows.Forms.TextBox()
        Me.MainFolderLabel = New System.Windows.Forms.Label()
        Me.ExePath = New System.Windows.Forms.TextBox()
        Me.ExePathLabel = New System.Windows.Forms.Label()
        Me.XMLPath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDeveloper = New System.Windows.Forms.Button()
        Me.ConfigurationGroup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Series3Border, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Series2Border, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Series1Border, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PMPParameters.SuspendLayout()
        Me.GeneralPage.SuspendLayout()
        Me.GraphicPage.SuspendLayout()
        Me.DevelopPage.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.OthersGroup.SuspendLayout()
        Me.PathsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConfigurationGroup
        '
        Me.ConfigurationGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfigurationGroup.Controls.Add(Me.PMPStatusbar)
        Me.ConfigurationGroup.Controls.Add(Me.DisclaimerForm)
        Me.ConfigurationGroup.Controls.Add(Me.PMPToolbar)
        Me.ConfigurationGroup.Controls.Add(Me.ShowSplash)
        Me.ConfigurationGroup.Controls.Add(Me.FormsIndependant)
        Me.ConfigurationGroup.Controls.Add(Me.MaximizePMP)
        Me.ConfigurationGroup.Location = New System.Drawing.Point(3, 3)
        Me.ConfigurationGroup.Name = "ConfigurationGroup"
        Me.ConfigurationGroup.Size = New System.Drawing.Size(715, 136)
        Me.ConfigurationGroup.TabIndex = 2
        Me.ConfigurationGroup.TabStop = False
        Me.ConfigurationGroup.Text = "PMP Options"
        '
        'PMPStatusbar
        '
        Me.PMPStatusbar.AutoSize = True
        Me.PMPStatusbar.Location = New System.Drawing.Point(12, 89)
        Me.PMPStatusbar.Name = "PMPStatusbar"
        Me.PMPStatusbar.Size = New System.Drawing.Size(130, 17)
        Me.PMPStatusbar.TabIndex = 0
        Me.PMPStatusbar.Text = "Show PMP Status bar"
        Me.PMPStatusbar.UseVisualStyleBackColor = True
        '
        'DisclaimerForm
        '
        Me.DisclaimerForm.AutoSize = True
        Me.DisclaimerForm.Location = New System.Drawing.Point(12, 112)
        Me.DisclaimerForm.Name = "DisclaimerForm"
        Me.DisclaimerForm.Size = New System.Drawing.Size(225, 17)
        Me.DisclaimerForm.TabIndex = 0
        Me.DisclaimerForm.Text = "Show PMP Application Startup Disclaimer "
        Me.DisclaimerForm.UseVisualStyleBackColor = True
        '
        'PMPToolbar
        '
        Me.PMPToolbar.AutoSize = True
        Me.PMPToolbar.Location = New System.Drawing.Point(12, 66)
        Me.PMPToolbar.Name = "PMPToolbar"
        Me.PMPToolbar.Size = New System.Drawing.Size(136, 17)
        Me.PMPToolbar.TabIndex = 0
        Me.PMPToolbar.Text = "Show the PMP Toolbar"
        Me.PMPToolbar.UseVisualStyleBackColor = True
        '
        'ShowSplash
        '
        Me.ShowSplash.AutoSize = True
        Me.ShowSplash.Location = New System.Drawing.Point(12, 43)
        Me.ShowSplash.Name = "ShowSplash"
        Me.ShowSplash.Size = New System.Drawing.Size(164, 17)
        Me.ShowSplash.TabIndex = 0
        Me.ShowSplash.Text = "Show Splash Logo at Startup"
        Me.ShowSplash.UseVisualStyleBackColor = True
        '
        'FormsIndependant
        '
        Me.FormsIndependant.AutoSize = True
        Me.FormsIndependant.Location = New System.Drawing.Point(319, 20)
        Me.FormsIndependant.Name = "FormsIndependant"
        Me.FormsIndependant.Size = New System.Drawing.Size(150, 17)
        Me.FormsIndependant.TabIndex = 0
        Me.FormsIndependant.Text = "Make Forms Independant."
        Me.FormsIndependant.UseVisualStyleBackColor = True
        Me.FormsIndependant.Visible = False
        '
        'MaximizePMP
        '
        Me.MaximizePMP.AutoSize = True
        Me.MaximizePMP.Location = New System.Drawing.Point(12, 20)
        Me.MaximizePMP.Name = "MaximizePMP"
        Me.MaximizePMP.Size = New System.Drawing.Size(252, 17)
        Me.MaximizePMP.TabIndex = 0
        Me.MaximizePMP.Text = "Maximize Pathogen Modelling System at Startup"
        Me.MaximizePMP.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdClose2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ModelChart)
        Me.GroupBox1.Controls.Add(Me.SaveParameters)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 380)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Graphic Control Color"
        '
        'cmdClose2
        '
        Me.cmdClose2.Location = New System.Drawing.Point(529, 309)
        Me.cmdClose2.Name = "cmdClose2"
        Me.cmdClose2.Size = New System.Drawing.Size(121, 23)
        Me.cmdClose2.TabIndex = 6
        Me.cmdClose2.Text = "Close Parameters"
        Me.cmdClose2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Series3Border)
        Me.GroupBox3.Controls.Add(Me.Series2Border)
        Me.GroupBox3.Controls.Add(Me.Series1Border)
        Me.GroupBox3.Controls.Add(Me.SeriesColorSelector)
        Me.GroupBox3.Controls.Add(Me.Series3)
        Me.GroupBox3.Controls.Add(Me.Series3Label)
        Me.GroupBox3.Controls.Add(Me.Series2)
        Me.GroupBox3.Controls.Add(Me.Series2Label)
        Me.GroupBox3.Controls.Add(Me.Series1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Series1Label)
        Me.GroupBox3.Location = New System.Drawing.Point(395, 149)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 154)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Series"
        '
        'Series3Border
        '
        Me.Series3Border.Location = New System.Drawing.Point(146, 87)
        Me.Series3Border.Name = "Series3Border"
        Me.Series3Border.Size = New System.Drawing.Size(29, 20)
        Me.Series3Border.TabIndex = 3
        '
        'Series2Border
        '
        Me.Series2Border.Location = New System.Drawing.Point(146, 61)
        Me.Series2Border.Name = "Series2Border"
        Me.Series2Border.Size = New System.Drawing.Size(29, 20)
        Me.Series2Border.TabIndex = 3
        '
        'Series1Border
        '
        Me.Series1Border.Location = New System.Drawing.Point(146, 35)
        Me.Series1Border.Name = "Series1Border"
        Me.Series1Border.Size = New System.Drawing.Size(29, 20)
        Me.Series1Border.TabIndex = 3
        '
        'SeriesColorSelector
        '
        Me.SeriesColorSelector.Location = New System.Drawing.Point(70, 110)
        Me.SeriesColorSelector.Name = "SeriesColorSelector"
        Me.SeriesColorSelector.Size = New System.Drawing.Size(75, 23)
        Me.SeriesColorSelector.TabIndex = 2
        Me.SeriesColorSelector.Text = "Select Color"
        Me.SeriesColorSelector.UseVisualStyleBackColor = True
        '
        'Series3
        '
        Me.Series3.ForeColor = System.Drawing.Color.Silver
        Me.Series3.Location = New System.Drawing.Point(70, 86)
        Me.Series3.Name = "Series3"
        Me.Series3.ReadOnly = True
        Me.Series3.Size = New System.Drawing.Size(70, 20)
        Me.Series3.TabIndex = 1
        '
        'Series3Label
        '
        Me.Series3Label.Location = New System.Drawing.Point(9, 89)
        Me.Series3Label.Name = "Series3Label"
        Me.Series3Label.Size = New System.Drawing.Size(55, 18)
        Me.Series3Label.TabIndex = 0
        Me.Series3Label.Text = "Series 3"
        '
        'Series2
        '
        Me.Series2.ForeColor = System.Drawing.Color.Silver
        Me.Series2.Location = New System.Drawing.Point(70, 60)
        Me.Series2.Name = "Series2"
        Me.Series2.ReadOnly = True
        Me.Series2.Size = New System.Drawing.Size(70, 20)
        Me.Series2.TabIndex = 1
        '
        'Series2Label
        '
        Me.Series2Label.Location = New System.Drawing.Point(9, 63)
        Me.Series2Label.Name = "Series2Label"
        Me.Series2Label.Size = New System.Drawing.Size(55, 18)
        Me.Series2Label.TabIndex = 0
        Me.Series2Label.Text = "Series 2"
        '
        'Series1
        '
        Me.Series1.ForeColor = System.Drawing.Color.Silver
        Me.Series1.Location = New System.Drawing.Point(70, 34)
        Me.Series1.Name = "Series1"
        Me.Series1.ReadOnly = True
        Me.Series1.Size = New System.Drawing.Size(70, 20)
        Me.Series1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(143, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Border"
        '
        'Series1Label
        '
        Me.Series1Label.Location = New System.Drawing.Point(9, 37)
        Me.Series1Label.Name = "Series1Label"
        Me.Series1Label.Size = New System.Drawing.Size(55, 18)
        Me.Series1Label.TabIndex = 0
        Me.Series1Label.Text = "Series 1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChartColorSelector)
        Me.GroupBox2.Controls.Add(Me.ChartSecondaryColor)
        Me.GroupBox2.Controls.Add(Me.ChartSecondaryColorLabel)
        Me.GroupBox2.Controls.Add(Me.ChartBackColor)
        Me.GroupBox2.Controls.Add(Me.ChartBackColorLabel)
        Me.GroupBox2.Location = New System.Drawing.Point(395, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 119)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Chart Area"
        '
        'ChartColorSelector
        '
        Me.ChartColorSelector.Location = New System.Drawing.Point(127, 78)
        Me.ChartColorSelector.Name = "ChartColorSelector"
        Me.ChartColorSelector.Size = New System.Drawing.Size(75, 23)
        Me.ChartColorSelector.TabIndex = 2
        Me.ChartColorSelector.Text = "Select Color"
        Me.ChartColorSelector.UseVisualStyleBackColor = True
        '
        'ChartSecondaryColor
        '
        Me.ChartSecondaryColor.ForeColor = System.Drawing.Color.Silver
        Me.ChartSecondaryColor.Location = New System.Drawing.Point(127, 51)
        Me.ChartSecondaryColor.Name = "ChartSecondaryColor"
        Me.ChartSecondaryColor.ReadOnly = True
        Me.ChartSecondaryColor.Size = New System.Drawing.Size(70, 20)
        Me.ChartSecondaryColor.TabIndex = 1
        '
        'ChartSecondaryColorLabel
        '
        Me.ChartSecondaryColorLabel.Location = New System.Drawing.Point(6, 52)
        Me.ChartSecondaryColorLabel.Name = "ChartSecondaryColorLabel"
        Me.ChartSecondaryColorLabel.Size = New System.Drawing.Size(115, 18)
        Me.ChartSecondaryColorLabel.TabIndex = 0
        Me.ChartSecondaryColorLabel.Text = "Secondary Back Color"
        '
        'ChartBackColor
        '
        Me.ChartBackColor.ForeColor = System.Drawing.Color.Silver
        Me.ChartBackColor.Location = New System.Drawing.Point(127, 25)
        Me.ChartBackColor.Name = "ChartBackColor"
        Me.ChartBackColor.ReadOnly = True
        Me.ChartBackColor.Size = New System.Drawing.Size(70, 20)
        Me.ChartBackColor.TabIndex = 1
        '
        'ChartBackColorLabel
        '
        Me.ChartBackColorLabel.Location = New System.Drawing.Point(6, 26)
        Me.ChartBackColorLabel.Name = "ChartBackColorLabel"
        Me.ChartBackColorLabel.Size = New System.Drawing.Size(115, 18)
        Me.ChartBackColorLabel.TabIndex = 0
        Me.ChartBackColorLabel.Text = "Back Color"
        '
        'ModelChart
        '
        Me.ModelChart.BackColor = System.Drawing.SystemColors.Control
        ChartArea3.Name = "ChartArea1"
        Me.ModelChart.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.ModelChart.Legends.Add(Legend3)
        Me.ModelChart.Location = New System.Drawing.Point(6, 19)
        Me.ModelChart.Name = "ModelChart"
        Me.ModelChart.Size = New System.Drawing.Size(366, 318)
        Me.ModelChart.TabIndex = 3
        Me.ModelChart.Text = "Chart1"
        '
        'SaveParameters
        '
        Me.SaveParameters.Enabled = False
        Me.SaveParameters.Location = New System.Drawing.Point(402, 309)
        Me.SaveParameters.Name = "SaveParameters"
        Me.SaveParameters.Size = New System.Drawing.Size(121, 23)
        Me.SaveParameters.TabIndex = 2
        Me.SaveParameters.Text = "Save Parameters"
        Me.SaveParameters.UseVisualStyleBackColor = True
        '
        'PMPParameters
        '
        Me.PMPParameters.Controls.Add(Me.GeneralPage)
        Me.PMPParameters.Controls.Add(Me.GraphicPage)
        Me.PMPParameters.Controls.Add(Me.DevelopPage)
        Me.PMPParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PMPParameters.Location = New System.Drawing.Point(0, 0)
        Me.PMPParameters.Name = "PMPParameters"
        Me.PMPParameters.SelectedIndex = 0
        Me.PMPParameters.Size = New System.Drawing.Size(729, 393)
        Me.PMPParameters.TabIndex = 3
        '
        'GeneralPage
        '
        Me.GeneralPage.Controls.Add(Me.cmdClose1)
        Me.GeneralPage.Controls.Add(Me.ConfigurationGroup)
        Me.GeneralPage.Location = New System.Drawing.Point(4, 22)
        Me.GeneralPage.Name = "GeneralPage"
        Me.GeneralPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralPage.Size = New System.Drawing.Size(721, 367)
        Me.GeneralPage.TabIndex = 0
        Me.GeneralPage.Text = "General"
        Me.GeneralPage.UseVisualStyleBackColor = True
        '
        'cmdClose1
        '
        Me.cmdClose1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose1.Location = New System.Drawing.Point(592, 336)
        Me.cmdClose1.Name = "cmdClose1"
        Me.cmdClose1.Size = New System.Drawing.Size(121, 23)
        Me.cmdClose1.TabIndex = 5
        Me.cmdClose1.Text = "Close Parameters"
        Me.cmdClose1.UseVisualStyleBackColor = True
        '
        'GraphicPage
        '
        Me.GraphicPage.Controls.Add(Me.GroupBox1)
        Me.GraphicPage.Location = New System.Drawing.Point(4, 22)
        Me.GraphicPage.Name = "GraphicPage"
        Me.GraphicPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GraphicPage.Size = New System.Drawing.Size(734, 386)
        Me.GraphicPage.TabIndex = 1
        Me.GraphicPage.Text = "Graphics"
        Me.GraphicPage.UseVisualStyleBackColor = True
        '
        'DevelopPage
        '
        Me.DevelopPage.Controls.Add(Me.GroupBox4)
        Me.DevelopPage.Location = New System.Drawing.Point(4, 22)
        Me.DevelopPage.Name = "DevelopPage"
        Me.DevelopPage.Padding = New System.Windows.Forms.Padding(3)
        Me.DevelopPage.Size = New System.Drawing.Size(734, 386)
        Me.DevelopPage.TabIndex = 2
        Me.DevelopPage.Text = "Develop"
        Me.DevelopPage.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.OthersGroup)
        Me.GroupBox4.Controls.Add(Me.PathsGroup)
        Me.GroupBox4.Controls.Add(Me.cmdDeveloper)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(728, 380)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Default Configuration - Developers"
        '
        'OthersGroup
        '
        Me.OthersGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OthersGroup.Controls.Add(Me.LinkDomain)
        Me.OthersGroup.Controls.Add(Me.LinkDomainLabel)
        Me.OthersGroup.Controls.Add(Me.DisclaimerProductsLabel)
        Me.OthersGroup.Controls.Add(Me.Platforms)
        Me.OthersGroup.Controls.Add(Me.DisclaimerProducts)
        Me.OthersGroup.Controls.Add(Me.PlatformsLabel)
        Me.OthersGroup.Location = New System.Drawing.Point(6, 187)
        Me.OthersGroup.Name = "OthersGroup"
        Me.OthersGroup.Size = New System.Drawing.Size(716, 95)
        Me.OthersGroup.TabIndex = 1
        Me.OthersGroup.TabStop = False
        Me.OthersGroup.Text = "Other Parameters"
        '
        'LinkDomain
        '
        Me.LinkDomain.ForeColor = System.Drawing.Color.Black
        Me.LinkDomain.Location = New System.Drawing.Point(131, 16)
        Me.LinkDomain.Name = "LinkDomain"
        Me.LinkDomain.Size = New System.Drawing.Size(358, 20)
        Me.LinkDomain.TabIndex = 0
        '
        'LinkDomainLabel
        '
        Me.LinkDomainLabel.Location = New System.Drawing.Point(10, 17)
        Me.LinkDomainLabel.Name = "LinkDomainLabel"
        Me.LinkDomainLabel.Size = New System.Drawing.Size(115, 18)
        Me.LinkDomainLabel.TabIndex = 2
        Me.LinkDomainLabel.Text = "Publications Domain"
        '
        'DisclaimerProductsLabel
        '
        Me.DisclaimerProductsLabel.Location = New System.Drawing.Point(10, 42)
        Me.DisclaimerProductsLabel.Name = "DisclaimerProductsLabel"
        Me.DisclaimerProductsLabel.Size = New System.Drawing.Size(115, 18)
        Me.DisclaimerProductsLabel.TabIndex = 2
        Me.DisclaimerProductsLabel.Text = "Disclaimer Products"
        '
        'Platforms
        '
        Me.Platforms.ForeColor = System.Drawing.Color.Black
        Me.Platforms.Location = New System.Drawing.Point(131, 66)
        Me.Platforms.Name = "Platforms"
        Me.Platforms.Size = New System.Drawing.Size(358, 20)
        Me.Platforms.TabIndex = 2
        '
        'DisclaimerProducts
        '
        Me.DisclaimerProducts.ForeColor = System.Drawing.Color.Black
        Me.DisclaimerProducts.Location = New System.Drawing.Point(131, 41)
        Me.DisclaimerProducts.Name = "DisclaimerProducts"
        Me.DisclaimerProducts.Size = New System.Drawing.Size(358, 20)
        Me.DisclaimerProducts.TabIndex = 1
        '
        'PlatformsLabel
        '
        Me.PlatformsLabel.Location = New System.Drawing.Point(10, 67)
        Me.PlatformsLabel.Name = "PlatformsLabel"
        Me.PlatformsLabel.Size = New System.Drawing.Size(115, 18)
        Me.PlatformsLabel.TabIndex = 2
        Me.PlatformsLabel.Text = "OS Platforms"
        '
        'PathsGroup
        '
        Me.PathsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PathsGroup.Controls.Add(Me.ImportFolder)
        Me.PathsGroup.Controls.Add(Me.ImportFolderLabel)
        Me.PathsGroup.Controls.Add(Me.RichText)
        Me.PathsGroup.Controls.Add(Me.RichTextLabel)
        Me.PathsGroup.Controls.Add(Me.AlternateFolder)
        Me.PathsGroup.Controls.Add(Me.AlternateFolderLabel)
        Me.PathsGroup.Controls.Add(Me.MainFolder)
        Me.PathsGroup.Controls.Add(Me.MainFolderLabel)
        Me.PathsGroup.Controls.Add(Me.ExePath)
        Me.PathsGroup.Controls.Add(Me.ExePathLabel)
        Me.PathsGroup.Controls.Add(Me.XMLPath)
        Me.PathsGroup.Controls.Add(Me.Label1)
        Me.PathsGroup.Location = New System.Drawing.Point(6, 19)
        Me.PathsGroup.Name = "PathsGroup"
        Me.PathsGroup.Size = New System.Drawing.Size(716, 166)
        Me.PathsGroup.TabIndex = 0
        Me.PathsGroup.TabStop = False
        Me.PathsGroup.Text = "Paths"
        '
        'ImportFolder
        '
        Me.ImportFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportFolder.ForeColor = System.Drawing.Color.Black
        Me.ImportFolder.Location = New System.Drawing.Point(131, 137)
        Me.ImportFolder.Name = "ImportFolder"
        Me.ImportFolder.Size = New System.Drawing.Size(564, 20)
        Me.ImportFolder.TabIndex = 5
        '
        'ImportFolderLabel
        '
        Me.ImportFolderLabel.Location = New System.Drawing.Point(10, 138)
        Me.ImportFolderLabel.Name = "ImportFolderLabel"
        Me.ImportFolderLabel.Size = New System.Drawing.Size(115, 18)
        Me.ImportFolderLabel.TabIndex = 2
        Me.ImportFolderLabel.Text = "Import Folder"
        '
        'RichText
        '
        Me.RichText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichText.ForeColor = System.Drawing.Color.Black
        Me.RichText.Location = New System.Drawing.Point(131, 89)
        Me.RichText.Name = "RichText"
        Me.RichText.Size = New System.Drawing.Size(564, 20)
        Me.RichText.TabIndex = 3
        '
        'RichTextLabel
        '
        Me.RichTextLabel.Location = New System.Drawing.Point(10, 90)
        Me.RichTextLabel.Name = "RichTextLabel"
        Me.RichTextLabel.Size = New System.Drawing.Size(115, 18)
        Me.RichTextLabel.TabIndex = 2
        Me.RichTextLabel.Text = "Rich Text Docs"
        '
        'AlternateFolder
        '
        Me.AlternateFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlternateFolder.ForeColor = System.Drawing.Color.Black
        Me.AlternateFolder.Location = New System.Drawing.Point(131, 113)
        Me.AlternateFolder.Name = "AlternateFolder"
        Me.AlternateFolder.Size = New System.Drawing.Size(564, 20)
        Me.AlternateFolder.TabIndex = 4
        '
        'AlternateFolderLabel
        '
        Me.AlternateFolderLabel.Location = New System.Drawing.Point(10, 114)
        Me.AlternateFolderLabel.Name = "AlternateFolderLabel"
        Me.AlternateFolderLabel.Size = New System.Drawing.Size(115, 18)
        Me.AlternateFolderLabel.TabIndex = 2
        Me.AlternateFolderLabel.Text = "Alternate"
        '
        'MainFolder
        '
        Me.MainFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainFolder.ForeColor = System.Drawing.Color.Black
        Me.MainFolder.Location = New System.Drawing.Point(131, 65)
        Me.MainFolder.Name = "MainFolder"
        Me.MainFolder.Size = New System.Drawing.Size(564, 20)
        Me.MainFolder.TabIndex = 2
        '
        'MainFolderLabel
        '
        Me.MainFolderLabel.Location = New System.Drawing.Point(10, 66)
        Me.MainFolderLabel.Name = "MainFolderLabel"
        Me.MainFolderLabel.Size = New System.Drawing.Size(115, 18)
        Me.MainFolderLabel.TabIndex = 2
        Me.MainFolderLabel.Text = "HTML Folder"
        '
        'ExePath
        '
        Me.ExePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExePath.ForeColor = System.Drawing.Color.Black
        Me.ExePath.Location = New System.Drawing.Point(131, 17)
        Me.ExePath.Name = "ExePath"
        Me.ExePath.ReadOnly = True
        Me.ExePath.Size = New System.Drawing.Size(564, 20)
        Me.ExePath.TabIndex = 0
        '
        'ExePathLabel
        '
        Me.ExePathLabel.Location = New System.Drawing.Point(10, 18)
        Me.ExePathLabel.Name = "ExePathLabel"
        Me.ExePathLabel.Size = New System.Drawing.Size(115, 18)
        Me.ExePathLabel.TabIndex = 2
        Me.ExePathLabel.Text = "EXE Path Name"
        '
        'XMLPath
        '
        Me.XMLPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XMLPath.ForeColor = System.Drawing.Color.Black
        Me.XMLPath.Location = New System.Drawing.Point(131, 41)
        Me.XMLPath.Name = "XMLPath"
        Me.XMLPath.ReadOnly = True
        Me.XMLPath.Size = New System.Drawing.Size(564, 20)
        Me.XMLPath.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "XML Path"
        '
        'cmdDeveloper
        '
        Me.cmdDeveloper.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeveloper.Enabled = False
        Me.cmdDeveloper.Location = New System.Drawing.Point(601, 351)
        Me.cmdDeveloper.Name = "cmdDeveloper"
        Me.cmdDeveloper.Size = New System.Drawing.Size(121, 23)
        Me.cmdDeveloper.TabIndex = 4
        Me.cmdDeveloper.Text = "Save Parameters"
        Me.cmdDeveloper.UseVisualStyleBackColor = True
        '
        'Parameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(729, 393)
        Me.Controls.Add(Me.PMPParameters)
        Me.MinimumSize = New System.Drawing.Size(16, 386)
        Me.Name = "Parameters"
        Me.Text = "Parameters"
        Me.ConfigurationGroup.ResumeLayout(False)
        Me.ConfigurationGroup.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Series3Border, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Series2Border, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Series1Border, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ModelChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PMPParameters.ResumeLayout(False)
        Me.GeneralPage.ResumeLayout(False)
        Me.GraphicPage.ResumeLayout(False)
        Me.DevelopPage.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.OthersGroup.ResumeLayout(False)
        Me.OthersGroup.PerformLayout()
        Me.PathsGroup.ResumeLayout(False)
        Me.PathsGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ConfigurationGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PMPStatusbar As System.Windows.Forms.CheckBox
    Friend WithEvents PMPToolbar As System.Windows.Forms.CheckBox
    Friend WithEvents ShowSplash As System.Windows.Forms.CheckBox
    Friend WithEvents FormsIndependant As System.Windows.Forms.CheckBox
    Friend WithEvents MaximizePMP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PMPParameters As System.Windows.Forms.TabControl
    Friend WithEvents GeneralPage As System.Windows.Forms.TabPage
    Friend WithEvents GraphicPage As System.Windows.Forms.TabPage
    Friend WithEvents ModelChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChartColorSelector As System.Windows.Forms.Button
    Friend WithEvents ChartSecondaryColor As System.Windows.Forms.TextBox
    Friend WithEvents ChartSecondaryColorLabel As System.Windows.Forms.Label
    Friend WithEvents ChartBackColor As System.Windows.Forms.TextBox
    Friend WithEvents ChartBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Series3 As System.Windows.Forms.TextBox
    Friend WithEvents Series3Label As System.Windows.Forms.Label
    Friend WithEvents Series2 As System.Windows.Forms.TextBox
    Friend WithEvents Series2Label As System.Windows.Forms.Label
    Friend WithEvents Series1 As System.Windows.Forms.TextBox
    Friend WithEvents Series1Label As System.Windows.Forms.Label
    Friend WithEvents SeriesColorSelector As System.Windows.Forms.Button
    Friend WithEvents Series3Border As System.Windows.Forms.NumericUpDown
    Friend WithEvents Series2Border As System.Windows.Forms.NumericUpDown
    Friend WithEvents Series1Border As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SaveParameters As System.Windows.Forms.Button
    Friend WithEvents DevelopPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkDomain As System.Windows.Forms.TextBox
    Friend WithEvents LinkDomainLabel As System.Windows.Forms.Label
    Friend WithEvents DisclaimerProducts As System.Windows.Forms.TextBox
    Friend WithEvents DisclaimerProductsLabel As System.Windows.Forms.Label
    Friend WithEvents Platforms As System.Windows.Forms.TextBox
    Friend WithEvents PlatformsLabel As System.Windows.Forms.Label
    Friend WithEvents cmdDeveloper As System.Windows.Forms.Button
    Friend WithEvents XMLPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PathsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MainFolder As System.Windows.Forms.TextBox
    Friend WithEvents MainFolderLabel As System.Windows.Forms.Label
    Friend WithEvents ImportFolder As System.Windows.Forms.TextBox
    Friend WithEvents ImportFolderLabel As System.Windows.Forms.Label
    Friend WithEvents AlternateFolder As System.Windows.Forms.TextBox
    Friend WithEvents AlternateFolderLabel As System.Windows.Forms.Label
    Friend WithEvents OthersGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RichText As System.Windows.Forms.TextBox
    Friend WithEvents RichTextLabel As System.Windows.Forms.Label
    Friend WithEvents ExePath As System.Windows.Forms.TextBox
    Friend WithEvents ExePathLabel As System.Windows.Forms.Label
    Friend WithEvents cmdClose1 As System.Windows.Forms.Button
    Friend WithEvents cmdClose2 As System.Windows.Forms.Button
    Friend WithEvents DisclaimerForm As System.Windows.Forms.CheckBox
End Class
