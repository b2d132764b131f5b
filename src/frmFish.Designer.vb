<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFish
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
        Me.FormMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.FishSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.InputOptions = New System.Windows.Forms.GroupBox()
        Me.InptControls = New System.Windows.Forms.Panel()
        Me.gbxPubs = New System.Windows.Forms.GroupBox()
        Me.Publications = New System.Windows.Forms.RichTextBox()
        Me.panelTime = New System.Windows.Forms.Panel()
        Me.gbxOutput = New System.Windows.Forms.GroupBox()
        Me.lblTT = New System.Windows.Forms.Label()
        Me.FormTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FishFormName = New System.Windows.Forms.Label()
        Me.FormMenu.SuspendLayout()
        CType(Me.FishSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FishSplitContainer.Panel1.SuspendLayout()
        Me.FishSplitContainer.Panel2.SuspendLayout()
        Me.FishSplitContainer.SuspendLayout()
        Me.InputOptions.SuspendLayout()
        Me.gbxPubs.SuspendLayout()
        Me.panelTime.SuspendLayout()
        Me.gbxOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormMenu
        '
        Me.FormMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FormMenu.Location = New System.Drawing.Point(0, 0)
        Me.FormMenu.Name = "FormMenu"
        Me.FormMenu.Size = New System.Drawing.Size(691, 24)
        Me.FormMenu.TabIndex = 0
        Me.FormMenu.Text = "FormMenu"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.ToolStripSeparator1, Me.mnuClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(137, 20)
        Me.FileToolStripMenuItem.Text = "Time to Toxin Options"
        Me.FileToolStripMenuItem.ToolTipText = "File"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(152, 22)
        Me.mnuPrint.Text = "Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(152, 22)
        Me.mnuClose.Text = "Close"
        Me.mnuClose.ToolTipText = "Close"
        '
        'FishSplitContainer
        '
        Me.FishSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FishSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.FishSplitContainer.Location = New System.Drawing.Point(0, 55)
        Me.FishSplitContainer.Name = "FishSplitContainer"
        '
        'FishSplitContainer.Panel1
        '
        Me.FishSplitContainer.Panel1.Controls.Add(Me.InputOptions)
        Me.FishSplitContainer.Panel1MinSize = 200
        '
        'FishSplitContainer.Panel2
        '
        Me.FishSplitContainer.Panel2.Controls.Add(Me.gbxPubs)
        Me.FishSplitContainer.Panel2.Controls.Add(Me.panelTime)
        Me.FishSplitContainer.Panel2MinSize = 200
        Me.FishSplitContainer.Size = New System.Drawing.Size(691, 291)
        Me.FishSplitContainer.SplitterDistance = 267
        Me.FishSplitContainer.TabIndex = 4
        '
        'InputOptions
        '
        Me.InputOptions.Controls.Add(Me.InptControls)
        Me.InputOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputOptions.Location = New System.Drawing.Point(0, 0)
        Me.InputOptions.Name = "InputOptions"
        Me.InputOptions.Size = New System.Drawing.Size(267, 291)
        Me.InputOptions.TabIndex = 4
        Me.InputOptions.TabStop = False
        Me.InputOptions.Text = "Types E, F and Nonproteolytic B"
        '
        'InptControls
        '
        Me.InptControls.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InptControls.Location = New System.Drawing.Point(0, 19)
        Me.InptControls.Name = "InptControls"
        Me.InptControls.Size = New System.Drawing.Size(267, 267)
        Me.InptControls.TabIndex = 3
        '
        'gbxPubs
        '
        Me.gbxPubs.Controls.Add(Me.Publications)
        Me.gbxPubs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxPubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gbxPubs.Location = New System.Drawing.Point(0, 62)
        Me.gbxPubs.Name = "gbxPubs"
        Me.gbxPubs.Size = New System.Drawing.Size(420, 229)
        Me.gbxPubs.TabIndex = 27
        Me.gbxPubs.TabStop = False
        Me.gbxPubs.Text = "Source and/or Relevant Publications"
        Me.FormTooltip.SetToolTip(Me.gbxPubs, "Source and/or Relevant Publications")
        '
        'Publications
        '
        Me.Publications.BackColor = System.Drawing.SystemColors.Window
        Me.Publications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Publications.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Publications.Location = New System.Drawing.Point(3, 17)
        Me.Publications.Name = "Publications"
        Me.Publications.ReadOnly = True
        Me.Publications.Size = New System.Drawing.Size(414, 209)
        Me.Publications.TabIndex = 3
        Me.Publications.Text = "Publication description..."
        '
        'panelTime
        '
        Me.panelTime.Controls.Add(Me.gbxOutput)
        Me.panelTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTime.Location = New System.Drawing.Point(0, 0)
        Me.panelTime.Name = "panelTime"
        Me.panelTime.Size = New System.Drawing.Size(420, 62)
        Me.panelTime.TabIndex = 0
        '
        'gbxOutput
        '
        Me.gbxOutput.Controls.Add(Me.lblTT)
        Me.gbxOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOutput.Location = New System.Drawing.Point(0, 0)
        Me.gbxOutput.Name = "gbxOutput"
        Me.gbxOutput.Size = New System.Drawing.Size(420, 62)
        Me.gbxOutput.TabIndex = 28
        Me.gbxOutput.TabStop = False
        Me.gbxOutput.Text = "Predicted Lag Time:"
        Me.FormTooltip.SetToolTip(Me.gbxOutput, "Predicted Lag Time:")
        '
        'lblTT
        '
        Me.lblTT.BackColor = System.Drawing.Color.Transparent
        Me.lblTT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.Location = New System.Drawing.Point(3, 19)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(414, 40)
        Me.lblTT.TabIndex = 1
        Me.lblTT.Text = "34.2 Hours"
        Me.lblTT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FishFormName
        '
        Me.FishFormName.Dock = System.Windows.Forms.DockStyle.Top
        Me.FishFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FishFormName.Location = New System.Drawing.Point(0, 24)
        Me.FishFormName.Name = "FishFormName"
        Me.FishFormName.Size = New System.Drawing.Size(691, 31)
        Me.FishFormName.TabIndex = 2
        Me.FishFormName.Text = "Clostridium botulinum and Aerobic competitive flora on Fish"
        Me.FishFormName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFish
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(691, 346)
        Me.Controls.Add(Me.FishSplitContainer)
        Me.Controls.Add(Me.FishFormName)
        Me.Controls.Add(Me.FormMenu)
        Me.MainMenuStrip = Me.FormMenu
        Me.Name = "frmFish"
        Me.Text = "Clostridium Botulinum and Aerobic Competitive Flora on Fish"
        Me.FormTooltip.SetToolTip(Me, "Clostridium Botulinum and Aerobic Competitive Flora on Fish")
        Me.FormMenu.ResumeLayout(False)
        Me.FormMenu.PerformLayout()
        Me.FishSplitContainer.Panel1.ResumeLayout(False)
        Me.FishSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.FishSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FishSplitContainer.ResumeLayout(False)
        Me.InputOptions.ResumeLayout(False)
        Me.gbxPubs.ResumeLayout(False)
        Me.panelTime.ResumeLayout(False)
        Me.gbxOutput.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FishSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents gbxPubs As System.Windows.Forms.GroupBox
    Friend WithEvents Publications As System.Windows.Forms.RichTextBox
    Friend WithEvents panelTime As System.Windows.Forms.Panel
    Friend WithEvents gbxOutput As System.Windows.Forms.GroupBox
    Friend WithEvents lblTT As System.Windows.Forms.Label
    Friend WithEvents FormTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents InptControls As System.Windows.Forms.Panel
    Friend WithEvents FishFormName As System.Windows.Forms.Label
    Friend WithEvents InputOptions As System.Windows.Forms.GroupBox
End Class
