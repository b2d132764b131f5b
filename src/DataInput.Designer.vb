<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataInput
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
        Me.nud = New System.Windows.Forms.NumericUpDown()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ControlTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelHeader = New System.Windows.Forms.Panel()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.panelData = New System.Windows.Forms.Panel()
        Me.lblSubT = New System.Windows.Forms.Label()
        Me.lblConv = New System.Windows.Forms.Label()
        Me.lblSub1 = New System.Windows.Forms.Label()
        CType(Me.nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHeader.SuspendLayout()
        Me.panelData.SuspendLayout()
        Me.SuspendLayout()
        '
        'nud
        '
        Me.nud.Dock = System.Windows.Forms.DockStyle.Left
        Me.nud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nud.Location = New System.Drawing.Point(0, 0)
        Me.nud.Margin = New System.Windows.Forms.Padding(0)
        Me.nud.Name = "nud"
        Me.nud.Size = New System.Drawing.Size(56, 21)
        Me.nud.TabIndex = 9
        Me.nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ControlTip.SetToolTip(Me.nud, "Value")
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.PaleGreen
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(257, 15)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Temperature"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panelHeader
        '
        Me.panelHeader.Controls.Add(Me.lblRange)
        Me.panelHeader.Controls.Add(Me.lblTitle)
        Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(257, 34)
        Me.panelHeader.TabIndex = 14
        '
        'lblRange
        '
        Me.lblRange.BackColor = System.Drawing.Color.PaleGreen
        Me.lblRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(0, 15)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(257, 19)
        Me.lblRange.TabIndex = 14
        Me.lblRange.Text = "Range"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panelData
        '
        Me.panelData.Controls.Add(Me.lblSubT)
        Me.panelData.Controls.Add(Me.lblConv)
        Me.panelData.Controls.Add(Me.lblSub1)
        Me.panelData.Controls.Add(Me.nud)
        Me.panelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelData.Location = New System.Drawing.Point(0, 34)
        Me.panelData.Name = "panelData"
        Me.panelData.Size = New System.Drawing.Size(257, 24)
        Me.panelData.TabIndex = 15
        '
        'lblSubT
        '
        Me.lblSubT.BackColor = System.Drawing.Color.Bisque
        Me.lblSubT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubT.Location = New System.Drawing.Point(166, 0)
        Me.lblSubT.Name = "lblSubT"
        Me.lblSubT.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblSubT.Size = New System.Drawing.Size(91, 24)
        Me.lblSubT.TabIndex = 14
        Me.lblSubT.Text = "CFU/ml"
        Me.lblSubT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConv
        '
        Me.lblConv.BackColor = System.Drawing.Color.Bisque
        Me.lblConv.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConv.Location = New System.Drawing.Point(120, 0)
        Me.lblConv.Margin = New System.Windows.Forms.Padding(0)
        Me.lblConv.Name = "lblConv"
        Me.lblConv.Size = New System.Drawing.Size(46, 24)
        Me.lblConv.TabIndex = 13
        Me.lblConv.Text = "Water Activity"
        Me.lblConv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSub1
        '
        Me.lblSub1.BackColor = System.Drawing.Color.Bisque
        Me.lblSub1.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub1.Location = New System.Drawing.Point(56, 0)
        Me.lblSub1.Name = "lblSub1"
        Me.lblSub1.Size = New System.Drawing.Size(64, 24)
        Me.lblSub1.TabIndex = 11
        Me.lblSub1.Text = "log(cfu/ml)"
        Me.lblSub1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.panelData)
        Me.Controls.Add(Me.panelHeader)
        Me.Name = "DataInput"
        Me.Size = New System.Drawing.Size(257, 58)
        Me.Tag = "257, 56"
        CType(Me.nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHeader.ResumeLayout(False)
        Me.panelData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ControlTip As System.Windows.Forms.ToolTip
    Friend WithEvents panelHeader As System.Windows.Forms.Panel
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents panelData As System.Windows.Forms.Panel
    Friend WithEvents lblSubT As System.Windows.Forms.Label
    Friend WithEvents lblConv As System.Windows.Forms.Label
    Friend WithEvents lblSub1 As System.Windows.Forms.Label

End Class
