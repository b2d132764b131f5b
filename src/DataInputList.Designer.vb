<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataInputList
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
        Me.panelHeader = New System.Windows.Forms.Panel()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.panelData = New System.Windows.Forms.Panel()
        Me.cb = New System.Windows.Forms.ComboBox()
        Me.lblSub = New System.Windows.Forms.Label()
        Me.panelHeader.SuspendLayout()
        Me.panelData.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelHeader
        '
        Me.panelHeader.Controls.Add(Me.lblRange)
        Me.panelHeader.Controls.Add(Me.lblTitle)
        Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(257, 34)
        Me.panelHeader.TabIndex = 0
        '
        'lblRange
        '
        Me.lblRange.BackColor = System.Drawing.Color.PaleGreen
        Me.lblRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(0, 15)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(257, 19)
        Me.lblRange.TabIndex = 16
        Me.lblRange.Text = "Range"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.PaleGreen
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(257, 15)
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.Text = "Temperature"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panelData
        '
        Me.panelData.Controls.Add(Me.lblSub)
        Me.panelData.Controls.Add(Me.cb)
        Me.panelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelData.Location = New System.Drawing.Point(0, 34)
        Me.panelData.Name = "panelData"
        Me.panelData.Size = New System.Drawing.Size(257, 26)
        Me.panelData.TabIndex = 1
        '
        'cb
        '
        Me.cb.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb.FormattingEnabled = True
        Me.cb.Location = New System.Drawing.Point(0, 0)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(121, 21)
        Me.cb.TabIndex = 13
        '
        'lblSub
        '
        Me.lblSub.BackColor = System.Drawing.Color.Bisque
        Me.lblSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub.Location = New System.Drawing.Point(121, 0)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(136, 26)
        Me.lblSub.TabIndex = 14
        Me.lblSub.Text = "log(cfu/ml)"
        Me.lblSub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataInputList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelData)
        Me.Controls.Add(Me.panelHeader)
        Me.Name = "DataInputList"
        Me.Size = New System.Drawing.Size(257, 60)
        Me.panelHeader.ResumeLayout(False)
        Me.panelData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelHeader As System.Windows.Forms.Panel
    Friend WithEvents panelData As System.Windows.Forms.Panel
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cb As System.Windows.Forms.ComboBox
    Friend WithEvents lblSub As System.Windows.Forms.Label

End Class
