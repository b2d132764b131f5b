Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsAnGEscherichiaColi As ToolStripMenuItem
    Friend WithEvents tsAnGListeriaMonocytogenes As ToolStripMenuItem
    Friend WithEvents tsAnGShigellaFlexneri As ToolStripMenuItem
    Friend WithEvents tsAnGStaphylococcusAureus As ToolStripMenuItem
    Friend WithEvents toolCooling As ToolStripSplitButton
    Friend WithEvents tsCClostridiumBotulinum As ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensBeefBroth As ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensCuredBeef As ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensCuredChicken As ToolStripMenuItem
    Friend WithEvents toolSurvival As ToolStripSplitButton
    Friend WithEvents tsSEscherichiaColi As ToolStripMenuItem
    Friend WithEvents tsSListeriaMonocytogenes As ToolStripMenuItem
    Friend WithEvents tsSSalmonellaSPP As ToolStripMenuItem
    Friend WithEvents tsSStaphylococcusAureus As ToolStripMenuItem
    Friend WithEvents toolHeat As ToolStripSplitButton
    Friend WithEvents tsHNonproteolyticClostridiumBotulinum As ToolStripMenuItem
    Friend WithEvents tsHEscherichiaColi As ToolStripMenuItem
    Friend WithEvents tsHListeriaMonocytogenes As ToolStripMenuItem
    Friend WithEvents tsHSalmonellaSPP As ToolStripMenuItem
    Friend WithEvents toolIrradiation As ToolStripSplitButton
    Friend WithEvents tsISalmonellaTyphimurium As ToolStripMenuItem
    Friend WithEvents tsIEscherichiaColi As ToolStripMenuItem
    Friend WithEvents tsINormalFlora As ToolStripMenuItem
    Friend WithEvents toolCB As ToolStripSplitButton
    Friend WithEvents tsCBProteolyticClostridium As ToolStripMenuItem
    Friend WithEvents tsCBNonProteolytic As ToolStripMenuItem
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ShowSplash As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tsAGListeriaMonocytogenesNaCl As ToolStripMenuItem
    Friend WithEvents tsAGListeriaMonocytogenesAW As ToolStripMenuItem
    Friend WithEvents tsAnGListeriaMonocytogenesNaCl As ToolStripMenuItem
    Friend WithEvents tsAnGListeriaMonocytogenesAW As ToolStripMenuItem
End Class
