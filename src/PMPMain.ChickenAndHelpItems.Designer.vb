Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuClostridiumPerfringensCGBeefBroth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGCookedBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGCuredChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowthNACI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowthTemp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowthPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSTyphimuriumSterileChickenMeatIrradiation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSTyphimuriumNonSterileChickenIrradiation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSTyphimuriumNonSterileChickenLegsIrradiation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSTSterileDebonedChickenMeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSTNonSterileDebonedChickenMeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSTNonSterileChickenLegs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNonSterileChickenLegs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureLMNaCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureLMWaterActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VacuumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VacuumToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSplashForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisclaimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolTimeToxinFish As System.Windows.Forms.ToolStripButton
    Friend WithEvents Scientists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationVersion As System.Windows.Forms.Label
    Friend WithEvents tsHListeriaMonocytogenesGBApple As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHListeriaMonocytogenesTurkey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCBacillusCereusBeans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCBacillusCereusPasta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCBacillusCereusRice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumBotulinumUncuredGroundBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHEscherichiaColiGB As System.Windows.Forms.ToolStripMenuItem
End Class
