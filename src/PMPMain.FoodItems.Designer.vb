Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsHSalmonellaSppInMeatJerky As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHBacillusCereusSporesRice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGEscherichiaColiO104H43InSprouts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SproutsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiO104H43Sprouts As ToolStripMenuItem
    Friend WithEvents EscherichiaColiO104H43ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuGrowthAerobicEHECO104Sprouts As ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL As ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiO157H7GroundBeef As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundBeef As ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSppInMeatJerky As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationMeatJerky As ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesInTurkey As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationTurkey As ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesGroundBeefNaCLApple As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationGroundBeefNaCLApple As ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusrice As ToolStripMenuItem
    Friend WithEvents mnuHeatInactivationRice As ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusCookedBeans As ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedBeans As ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusCookedPasta As ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedPasta As ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusCookedRice As ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedRice As ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumCuredGroundBeef As ToolStripMenuItem
    Friend WithEvents mnuCoolingUncuredGroundBeef As ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumCookedGroundChicken As ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumCookedGroundPork As ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedGroundChicken As ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedGroundPork As ToolStripMenuItem
    Friend WithEvents tsCClostridiumBotulinumCookedGroundChicken As ToolStripMenuItem
    Friend WithEvents tsCClostridiumBotulinumCookedGroundPork As ToolStripMenuItem
End Class
