<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPMPSplash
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPMPSplash))
        Me.panelSplash = New System.Windows.Forms.Panel
        Me.panelText = New System.Windows.Forms.Panel
        Me.DisclaimerText = New System.Windows.Forms.RichTextBox
        Me.panelOptions = New System.Windows.Forms.Panel
        Me.OptionsTable = New System.Windows.Forms.TableLayoutPanel
        Me.cmdAccept = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.panelGraphic = New System.Windows.Forms.Panel
        Me.ApplicationVersion = New System.Windows.Forms.Label
        Me.ApplicationLogo = New System.Windows.Forms.PictureBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelSplash.SuspendLayout()
        Me.panelText.SuspendLayout()
        Me.panelOptions.SuspendLayout()
        Me.OptionsTable.SuspendLayout()
        Me.panelGraphic.SuspendLayout()
        CType(Me.ApplicationLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelSplash
        '
        Me.panelSplash.BackColor = System.Drawing.Color.White
        Me.panelSplash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelSplash.Controls.Add(Me.panelText)
        Me.panelSplash.Controls.Add(Me.panelOptions)
        Me.panelSplash.Controls.Add(Me.panelGraphic)
        Me.panelSplash.Cursor = System.Windows.Forms.Cursors.Default
        Me.panelSplash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSplash.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelSplash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panelSplash.Location = New System.Drawing.Point(0, 0)
        Me.panelSplash.Name = "panelSplash"
        Me.panelSplash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.panelSplash.Size = New System.Drawing.Size(596, 491)
        Me.panelSplash.TabIndex = 1
        Me.panelSplash.TabStop = True
        '
        'panelText
        '
        Me.panelText.Controls.Add(Me.DisclaimerText)
        Me.panelText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelText.Location = New System.Drawing.Point(0, 252)
        Me.panelText.Name = "panelText"
        Me.panelText.Size = New System.Drawing.Size(592, 195)
        Me.panelText.TabIndex = 13
        '
        'DisclaimerText
        '
        Me.DisclaimerText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisclaimerText.Font = New System.Drawing.Font("Comic Sans MS", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisclaimerText.ForeColor = System.Drawing.Color.Teal
        Me.DisclaimerText.Location = New System.Drawing.Point(0, 0)
        Me.DisclaimerText.Name = "DisclaimerText"
        Me.DisclaimerText.ReadOnly = True
        Me.DisclaimerText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.DisclaimerText.Size = New System.Drawing.Size(592, 195)
        Me.DisclaimerText.TabIndex = 10
        Me.DisclaimerText.Text = resources.GetString("DisclaimerText.Text")
        Me.DisclaimerText.Visible = False
        '
        'panelOptions
        '
        Me.panelOptions.Controls.Add(Me.OptionsTable)
        Me.panelOptions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelOptions.Location = New System.Drawing.Point(0, 447)
        Me.panelOptions.Name = "panelOptions"
        Me.panelOptions.Size = New System.Drawing.Size(592, 40)
        Me.panelOptions.TabIndex = 12
        '
        'OptionsTable
        '
        Me.OptionsTable.ColumnCount = 3
        Me.OptionsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.OptionsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.OptionsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.OptionsTable.Controls.Add(Me.cmdAccept, 0, 0)
        Me.OptionsTable.Controls.Add(Me.cmdClose, 2, 0)
        Me.OptionsTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsTable.Location = New System.Drawing.Point(0, 0)
        Me.OptionsTable.Name = "OptionsTable"
        Me.OptionsTable.RowCount = 1
        Me.OptionsTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.OptionsTable.Size = New System.Drawing.Size(592, 40)
        Me.OptionsTable.TabIndex = 0
        '
        'cmdAccept
        '
        Me.cmdAccept.BackColor = System.Drawing.Color.LightGreen
        Me.cmdAccept.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAccept.Location = New System.Drawing.Point(3, 3)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(108, 32)
        Me.cmdAccept.TabIndex = 3
        Me.cmdAccept.Text = "Accept"
        Me.ToolTip.SetToolTip(Me.cmdAccept, "Click here to accept PMP Disclaimer.")
        Me.cmdAccept.UseVisualStyleBackColor = False
        Me.cmdAccept.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.LightGreen
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(476, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(106, 32)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Ok"
        Me.ToolTip.SetToolTip(Me.cmdClose, "Click here if you want to decline. Application will close.")
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'panelGraphic
        '
        Me.panelGraphic.BackColor = System.Drawing.Color.White
        Me.panelGraphic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelGraphic.Controls.Add(Me.ApplicationVersion)
        Me.panelGraphic.Controls.Add(Me.ApplicationLogo)
        Me.panelGraphic.Cursor = System.Windows.Forms.Cursors.Default
        Me.panelGraphic.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelGraphic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelGraphic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panelGraphic.Location = New System.Drawing.Point(0, 0)
        Me.panelGraphic.Name = "panelGraphic"
        Me.panelGraphic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.panelGraphic.Size = New System.Drawing.Size(592, 252)
        Me.panelGraphic.TabIndex = 10
        Me.panelGraphic.TabStop = True
        '
        'ApplicationVersion
        '
        Me.ApplicationVersion.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationVersion.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.ApplicationVersion.Location = New System.Drawing.Point(93, 141)
        Me.ApplicationVersion.Name = "ApplicationVersion"
        Me.ApplicationVersion.Size = New System.Drawing.Size(400, 39)
        Me.ApplicationVersion.TabIndex = 3
        Me.ApplicationVersion.Text = "PMP Version"
        Me.ApplicationVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ApplicationLogo
        '
        Me.ApplicationLogo.BackColor = System.Drawing.SystemColors.Control
        Me.ApplicationLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplicationLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ApplicationLogo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplicationLogo.Image = My.Resources.Resources.pmpsplash
        Me.ApplicationLogo.Location = New System.Drawing.Point(0, 0)
        Me.ApplicationLogo.Name = "ApplicationLogo"
        Me.ApplicationLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplicationLogo.Size = New System.Drawing.Size(588, 248)
        Me.ApplicationLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ApplicationLogo.TabIndex = 2
        Me.ApplicationLogo.TabStop = False
        '
        'frmPMPSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 491)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelSplash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPMPSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.panelSplash.ResumeLayout(False)
        Me.panelText.ResumeLayout(False)
        Me.panelOptions.ResumeLayout(False)
        Me.OptionsTable.ResumeLayout(False)
        Me.panelGraphic.ResumeLayout(False)
        CType(Me.ApplicationLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ApplicationLogo As System.Windows.Forms.PictureBox
    Public WithEvents panelSplash As System.Windows.Forms.Panel
    Friend WithEvents panelText As System.Windows.Forms.Panel
    Friend WithEvents panelOptions As System.Windows.Forms.Panel
    Friend WithEvents OptionsTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents panelGraphic As System.Windows.Forms.Panel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DisclaimerText As System.Windows.Forms.RichTextBox
    Friend WithEvents ApplicationVersion As System.Windows.Forms.Label
End Class
