Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuClostridiumPerfringensCGCookedPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensCookedPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensCookedPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHListeriaMonocytogenesInGroundBeefSousvide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesInGroundBeefSousvide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundBeefSousvide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSppInGroundChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHSalmonellaSppInGroundChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSppInGroundChickenCinCarv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundChickenCinCarv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHSalmonellaSppInGroundChickenCinCarv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiO104H4GroundChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHEscherichiaColiGC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuECH4HeatInactivationGroundChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensBeefUc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGUncuredBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensUncuredBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensChickenUc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensPorkUc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGUncuredChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGUncuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensUncuredChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensUncuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaTyphimuriumMicroflora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowthMicroflora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaTyphimuriumGroundChickenMicroflora As System.Windows.Forms.ToolStripMenuItem

End Class
