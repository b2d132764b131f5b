<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNolag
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
        Me.FormStatus = New System.Windows.Forms.StatusStrip
        Me.FormMessages = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.AdditionalInformation = New System.Windows.Forms.RichTextBox
        Me.FormStatus.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormStatus
        '
        Me.FormStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormMessages})
        Me.FormStatus.Location = New System.Drawing.Point(0, 449)
        Me.FormStatus.Name = "FormStatus"
        Me.FormStatus.Size = New System.Drawing.Size(760, 22)
        Me.FormStatus.TabIndex = 1
        Me.FormStatus.Text = "FormStatus"
        Me.FormStatus.Visible = False
        '
        'FormMessages
        '
        Me.FormMessages.Name = "FormMessages"
        Me.FormMessages.Size = New System.Drawing.Size(39, 17)
        Me.FormMessages.Text = "Ready"
        Me.FormMessages.ToolTipText = "Ready"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 414)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 35)
        Me.Panel1.TabIndex = 3
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close Window"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 414)
        Me.Label1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(755, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 414)
        Me.Label2.TabIndex = 5
        '
        'AdditionalInformation
        '
        Me.AdditionalInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdditionalInformation.Location = New System.Drawing.Point(5, 0)
        Me.AdditionalInformation.Name = "AdditionalInformation"
        Me.AdditionalInformation.ReadOnly = True
        Me.AdditionalInformation.Size = New System.Drawing.Size(750, 414)
        Me.AdditionalInformation.TabIndex = 6
        Me.AdditionalInformation.Text = "RichTextBox1"
        '
        'frmNolag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 471)
        Me.Controls.Add(Me.AdditionalInformation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FormStatus)
        Me.MinimizeBox = False
        Me.Name = "frmNolag"
        Me.Text = "No Lag Information"
        Me.FormStatus.ResumeLayout(False)
        Me.FormStatus.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents FormMessages As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AdditionalInformation As System.Windows.Forms.RichTextBox
End Class
