<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataLevels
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.nud = New System.Windows.Forms.NumericUpDown()
        Me.lblSub1 = New System.Windows.Forms.Label()
        Me.lblConv = New System.Windows.Forms.Label()
        Me.lblSubT = New System.Windows.Forms.Label()
        Me.ControlTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Yellow
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(261, 15)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nud
        '
        Me.nud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud.Location = New System.Drawing.Point(0, 15)
        Me.nud.Name = "nud"
        Me.nud.Size = New System.Drawing.Size(56, 21)
        Me.nud.TabIndex = 3
        Me.nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSub1
        '
        Me.lblSub1.BackColor = System.Drawing.Color.Yellow
        Me.lblSub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub1.Location = New System.Drawing.Point(58, 15)
        Me.lblSub1.Name = "lblSub1"
        Me.lblSub1.Size = New System.Drawing.Size(72, 21)
        Me.lblSub1.TabIndex = 4
        Me.lblSub1.Text = "log(CFU/cm2)"
        Me.lblSub1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConv
        '
        Me.lblConv.BackColor = System.Drawing.Color.Yellow
        Me.lblConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConv.Location = New System.Drawing.Point(130, 15)
        Me.lblConv.Name = "lblConv"
        Me.lblConv.Size = New System.Drawing.Size(79, 21)
        Me.lblConv.TabIndex = 5
        Me.lblConv.Text = "999,999,999.9"
        Me.lblConv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubT
        '
        Me.lblSubT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubT.BackColor = System.Drawing.Color.Yellow
        Me.lblSubT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubT.Location = New System.Drawing.Point(209, 15)
        Me.lblSubT.Name = "lblSubT"
        Me.lblSubT.Size = New System.Drawing.Size(52, 21)
        Me.lblSubT.TabIndex = 6
        Me.lblSubT.Text = "CFU/cm2"
        Me.lblSubT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataLevels
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lblSubT)
        Me.Controls.Add(Me.lblConv)
        Me.Controls.Add(Me.lblSub1)
        Me.Controls.Add(Me.nud)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "DataLevels"
        Me.Size = New System.Drawing.Size(261, 36)
        CType(Me.nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents nud As NumericUpDown
    Friend WithEvents lblSub1 As Label
    Friend WithEvents lblConv As Label
    Friend WithEvents lblSubT As Label
    Friend WithEvents ControlTip As ToolTip
End Class
