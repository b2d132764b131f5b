Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuGrowthAerobicBrothCultureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrowthAnaerobicBrothCultureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusGrowthAerobic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBacillusCereusGrowthAnaerobic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumProteolyticCoolingGrowth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumProteolyticTimeTurbidity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumProteolyticTimeToxin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumNonProteolyticHeatInactivation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumNonProteolyticTimeTurbidity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumBotulinumNonProteolyticTimeToxin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCoolingGrowth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiHeatInactivationSimulatedBeefGravy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiSurvivalBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiIrradiationBeefTartar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesNaClSurvivalBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSPPGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSPPHeatInactivationGroundBeef As System.Windows.Forms.ToolStripMenuItem
End Class
