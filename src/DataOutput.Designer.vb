<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataOutput
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblUCL = New System.Windows.Forms.Label()
        Me.lblLabelUCL = New System.Windows.Forms.Label()
        Me.lblLCL = New System.Windows.Forms.Label()
        Me.lblLabelLCL = New System.Windows.Forms.Label()
        Me.lblVal = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblUCL
        '
        Me.lblUCL.BackColor = System.Drawing.Color.LightCyan
        Me.lblUCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUCL.Location = New System.Drawing.Point(159, 32)
        Me.lblUCL.Name = "lblUCL"
        Me.lblUCL.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblUCL.Size = New System.Drawing.Size(44, 12)
        Me.lblUCL.TabIndex = 13
        Me.lblUCL.Text = "0"
        Me.lblUCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabelUCL
        '
        Me.lblLabelUCL.BackColor = System.Drawing.Color.LightCyan
        Me.lblLabelUCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelUCL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabelUCL.Location = New System.Drawing.Point(0, 32)
        Me.lblLabelUCL.Name = "lblLabelUCL"
        Me.lblLabelUCL.Size = New System.Drawing.Size(148, 12)
        Me.lblLabelUCL.TabIndex = 12
        Me.lblLabelUCL.Text = "Upper Confidence Limit:"
        Me.lblLabelUCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLCL
        '
        Me.lblLCL.BackColor = System.Drawing.Color.LightCyan
        Me.lblLCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLCL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLCL.Location = New System.Drawing.Point(159, 20)
        Me.lblLCL.Name = "lblLCL"
        Me.lblLCL.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblLCL.Size = New System.Drawing.Size(44, 12)
        Me.lblLCL.TabIndex = 11
        Me.lblLCL.Text = "0"
        Me.lblLCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabelLCL
        '
        Me.lblLabelLCL.BackColor = System.Drawing.Color.LightCyan
        Me.lblLabelLCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelLCL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabelLCL.Location = New System.Drawing.Point(0, 20)
        Me.lblLabelLCL.Name = "lblLabelLCL"
        Me.lblLabelLCL.Size = New System.Drawing.Size(148, 12)
        Me.lblLabelLCL.TabIndex = 10
        Me.lblLabelLCL.Text = "Lower Confidence Limit:"
        Me.lblLabelLCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVal
        '
        Me.lblVal.BackColor = System.Drawing.Color.LightCyan
        Me.lblVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVal.ForeColor = System.Drawing.Color.Firebrick
        Me.lblVal.Location = New System.Drawing.Point(159, 3)
        Me.lblVal.Name = "lblVal"
        Me.lblVal.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblVal.Size = New System.Drawing.Size(44, 17)
        Me.lblVal.TabIndex = 9
        Me.lblVal.Text = "0"
        Me.lblVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.LightCyan
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Firebrick
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTitle.Size = New System.Drawing.Size(200, 16)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Time to Increase 3.0 logs:"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataOutput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.Controls.Add(Me.lblUCL)
        Me.Controls.Add(Me.lblLabelUCL)
        Me.Controls.Add(Me.lblLCL)
        Me.Controls.Add(Me.lblLabelLCL)
        Me.Controls.Add(Me.lblVal)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "DataOutput"
        Me.Size = New System.Drawing.Size(206, 49)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUCL As System.Windows.Forms.Label
    Friend WithEvents lblLabelUCL As System.Windows.Forms.Label
    Friend WithEvents lblLCL As System.Windows.Forms.Label
    Friend WithEvents lblLabelLCL As System.Windows.Forms.Label
    Friend WithEvents lblVal As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

End Class
