Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuCoolingClostridiumPerfringensChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIrradiationSalmonellaTyphimurium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSterileChickenMeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVacuum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNonSterileChickenMeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIrradiationSpoilageFloraChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIrradiationEscherichiaColi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTurbidityProteolyticCBotulinum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTurbidityNonProteolyticCBotulinum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesPHOfFoods As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesWaterActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesGrowthFactors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesModelDevelopment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesPublicationsList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReferencesFAQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMClostridiumBotulinumProteolytic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMClostridiumBotulinumNonProteolytic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMClostridiumPerfringens As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMEscherichiaColiO157H7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMListeriaMonocytogenesNaCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMListeriaMonocytogenesWaterActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSalmonellaSPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSalmonellatyphimurium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMShigellaFlexneri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMStaphylococcusAureus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMYersiniaEnterocolitica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSpoilageFlora As System.Windows.Forms.ToolStripMenuItem
End Class
