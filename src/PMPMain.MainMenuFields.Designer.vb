Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents mnuArrange As ToolStripMenuItem
    Friend WithEvents mnuCloseAll As ToolStripMenuItem
    Friend WithEvents mnuWindows As ToolStripMenuItem
    Friend WithEvents mnuCascade As ToolStripMenuItem
    Friend WithEvents mnuVertical As ToolStripMenuItem
    Friend WithEvents mnuHorizontal As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MessageLabel As ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents PrintToolStripButton As ToolStripButton
    Friend WithEvents NewToolStripButton As ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As ToolStripButton
    Friend WithEvents SaveToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuPrintForm As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents PMPMenu As MenuStrip
    Friend WithEvents mnuView As ToolStripMenuItem
    Friend WithEvents mnuToolbar As ToolStripMenuItem
    Friend WithEvents mnuStatus As ToolStripMenuItem
    Friend WithEvents mnuBacterium As ToolStripMenuItem
    Friend WithEvents mnuBacteriaModel As ToolStripMenuItem
    Friend WithEvents mnuReferences As ToolStripMenuItem
    Friend WithEvents mnuGrowth As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivation As ToolStripMenuItem
    Friend WithEvents mnuSurvival As ToolStripMenuItem
    Friend WithEvents mnuCooling As ToolStripMenuItem
    Friend WithEvents mnuIrradiation As ToolStripMenuItem
    Friend WithEvents mnuTurbidity As ToolStripMenuItem
    Friend WithEvents mnuToxinFish As ToolStripMenuItem
    Friend WithEvents mnuAerobic As ToolStripMenuItem
    Friend WithEvents mnuAnaerobic As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationNonProteolyticClostridiumBotulinum As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationEscherichiaColi As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationListeriaMonocytogenes As ToolStripMenuItem
    Friend WithEvents mnuBrothCulture As ToolStripMenuItem
End Class
