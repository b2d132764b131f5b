Partial Class PMPMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by Windows Form Designer
    'It can be modified using Windows Form Designer.  
    'Do not modify it using code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PMPMain))
        Me.PMPMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSplashForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisclaimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacterium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrowth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAerobic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureAeromonasHydrophila = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureBacillusCereus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureEscherichiaColiO157H7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureLMNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureLMWaterActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureSalmonellaTyphimurium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureShigellaFlexneri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrothCultureYersiniaEnterocolitica = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaDublinCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaEnteritidisCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaTyphimuriumCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaTyphimuriumNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaTyphimuriumTemp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChickenSalmonellaTyphimuriumMicroflora = New System.Windows.Forms.ToolStripMenuItem()
        Me.SproutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiO104H43Sprouts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnaerobic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAeromonasHydrophila = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringens = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiO157H7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnaerobicListeriaMonocytogenesNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnaerobicListeriaMonocytogenesWaterActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShigellaFlexneri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusrice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiO104H4GroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiO157H7GroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesGroundBeefNaCLApple = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesInTurkey = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSppInGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSppInGroundChickenCinCarv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSppInMeatJerky = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvival = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvivalEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvivalListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvivalSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvivalStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCooling = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusCookedBeans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusCookedPasta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusCookedRice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumCookedGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumCookedGroundPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumCuredGroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingProteolyticClostridiumBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringens = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensBeefCooked = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensBeefUc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensChickenUc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCookedCuredPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensCookedPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingClostridiumPerfringensPorkUc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIrradiation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIrradiationSalmonellaTyphimurium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSterileChickenMeat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVacuum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNonSterileChickenMeat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNonSterileChickenLegs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIrradiationSpoilageFloraChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIrradiationEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTurbidity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTurbidityProteolyticCBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTurbidityNonProteolyticCBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToxinFish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacteriaModel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMAeromonasHydrophila = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMBacillusCereus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedBeans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedPasta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedRice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusGrowthAerobic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBacillusCereusGrowthAnaerobic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationRice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMClostridiumBotulinumProteolytic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumProteolyticTimeToxin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedGroundPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingUncuredGroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMClostridiumBotulinumNonProteolytic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMClostridiumPerfringens = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCoolingGrowth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGBeefBroth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGCookBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGCookedBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGUncuredBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGCuredChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGUncuredChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGCookedPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoolingCookedCuredPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClostridiumPerfringensCGUncuredPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscherichiaColiO104H43ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrowthAerobicEHECO104Sprouts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECH4HeatInactivationGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMEscherichiaColiO157H7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiSurvivalBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscherichiaColiIrradiationBeefTartar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMListeriaMonocytogenesNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundBeefNaCLApple = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundBeefSousvide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationTurkey = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMListeriaMonocytogenesWaterActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationGroundChickenCinCarv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeatInactivationMeatJerky = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaSPPSurvivalBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalmonellaDublinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrowthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaDublinGrowthCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalmonellaEnteritidisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrowthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaEnteritidisGrowthCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSalmonellatyphimurium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowthPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowthNACI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowthTemp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalmonellaTyphimuriumGrowthCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSalmonellatyphimuriumIrradiation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation = New System.Windows.Forms.ToolStripMenuItem()
        Me.AirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VacuumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMShigellaFlexneri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurvivalBrothCultureToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMYersiniaEnterocolitica = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMSpoilageFlora = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpoilageFloraIrradiationChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesPHOfFoods = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesWaterActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesGrowthFactors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesModelDevelopment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesPublicationsList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReferencesFAQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCascade = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArrange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Scientists = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolAerobicGrowth = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsAGAeromonasHydrophila = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGBacillusCereus = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGEscherichiaColiO104H43InSprouts = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGListeriaMonocytogenesNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGListeriaMonocytogenesAW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaDublinChickenBurgers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaEnteritidisChickenBurgers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaTyphimuriumChickenBurgers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaTyphimuriumPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaTyphimuriumTemp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGSalmonellaTyphimuriumNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGShigellaFlexneri = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAGYersiniaEnterocolitica = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolAnaerobicGrowth = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsAnGAeromonasHydrophila = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGBacillusCereus = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGClostridiumPerfringens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGListeriaMonocytogenesNaCl = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGListeriaMonocytogenesAW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGShigellaFlexneri = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAnGStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolCooling = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsCBacillusCereusBeans = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCBacillusCereusPasta = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCBacillusCereusRice = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumBotulinumCookedGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumBotulinumCookedGroundPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumBotulinumUncuredGroundBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensBeefBroth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensCookedBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensCuredBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensUncuredBeef = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensCuredChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensUncuredChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumBotulinumCookedCuredPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensCookedPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCClostridiumPerfringensUncuredPork = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolSurvival = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsSEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSStaphylococcusAureus = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolHeat = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsHBacillusCereusSporesRice = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHNonproteolyticClostridiumBotulinum = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHEscherichiaColiGC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHEscherichiaColiGB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHListeriaMonocytogenesGBApple = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHListeriaMonocytogenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHListeriaMonocytogenesTurkey = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHSalmonellaSppInGroundChicken = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHSalmonellaSppInGroundChickenCinCarv = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHSalmonellaSppInMeatJerky = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHSalmonellaSPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolIrradiation = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsISalmonellaTyphimurium = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSTSterileDebonedChickenMeat = New System.Windows.Forms.ToolStripMenuItem()
        Me.AirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VacuumToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSTNonSterileDebonedChickenMeat = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSTNonSterileChickenLegs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsIEscherichiaColi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsINormalFlora = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolCB = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsCBProteolyticClostridium = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCBNonProteolytic = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolTimeToxinFish = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.MessageLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PMPDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PMPTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelSplash = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ShowSplash = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ApplicationVersion = New System.Windows.Forms.Label()
        Me.PMPSplash = New System.Windows.Forms.PictureBox()
        Me.PMPTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PMPBackground = New System.ComponentModel.BackgroundWorker()
        Me.PMPImages = New System.Windows.Forms.ImageList(Me.components)
        Me.PMPMenu.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.panelSplash.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PMPSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PMPMenu
        '
        Me.PMPMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.PMPMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuBacterium, Me.mnuBacteriaModel, Me.mnuReferences, Me.mnuWindows, Me.mnuHelp})
        Me.PMPMenu.Location = New System.Drawing.Point(0, 0)
        Me.PMPMenu.MdiWindowListItem = Me.mnuWindows
        Me.PMPMenu.Name = "PMPMenu"
        Me.PMPMenu.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.PMPMenu.Size = New System.Drawing.Size(884, 29)
        Me.PMPMenu.TabIndex = 5
        Me.PMPMenu.Text = "MenuStrip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintForm, Me.ToolStripSeparator5, Me.mnuExit})
        Me.mnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(41, 23)
        Me.mnuFile.Tag = "MenuItem1"
        Me.mnuFile.Text = "&File"
        Me.mnuFile.ToolTipText = "File Model"
        '
        'mnuPrintForm
        '
        Me.mnuPrintForm.Enabled = False
        Me.mnuPrintForm.Image = CType(resources.GetObject("mnuPrintForm.Image"), System.Drawing.Image)
        Me.mnuPrintForm.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuPrintForm.Name = "mnuPrintForm"
        Me.mnuPrintForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrintForm.Size = New System.Drawing.Size(156, 24)
        Me.mnuPrintForm.Text = "&Print"
        Me.mnuPrintForm.ToolTipText = "Click here to print snapshot of the screen..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(153, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(156, 24)
        Me.mnuExit.Text = "E&xit"
        Me.mnuExit.ToolTipText = "Exit application Model"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolbar, Me.mnuStatus, Me.mnuSplashForm, Me.mnuDisclaimer, Me.ToolStripSeparator6, Me.mnuConfiguration})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(50, 23)
        Me.mnuView.Tag = "MenuItem3"
        Me.mnuView.Text = "&View"
        Me.mnuView.ToolTipText = "View Model"
        '
        'mnuToolbar
        '
        Me.mnuToolbar.Checked = True
        Me.mnuToolbar.CheckOnClick = True
        Me.mnuToolbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuToolbar.Name = "mnuToolbar"
        Me.mnuToolbar.Size = New System.Drawing.Size(162, 24)
        Me.mnuToolbar.Tag = "MenuItem20"
        Me.mnuToolbar.Text = "&Toolbar"
        Me.mnuToolbar.ToolTipText = " Toolbar Model"
        '
        'mnuStatus
        '
        Me.mnuStatus.Checked = True
        Me.mnuStatus.CheckOnClick = True
        Me.mnuStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(162, 24)
        Me.mnuStatus.Tag = "MenuItem21"
        Me.mnuStatus.Text = "&Status Bar"
        Me.mnuStatus.ToolTipText = " Status Bar Model"
        '
        'mnuSplashForm
        '
        Me.mnuSplashForm.Checked = True
        Me.mnuSplashForm.CheckOnClick = True
        Me.mnuSplashForm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSplashForm.Name = "mnuSplashForm"
        Me.mnuSplashForm.Size = New System.Drawing.Size(162, 24)
        Me.mnuSplashForm.Text = "&Splash Screen"
        Me.mnuSplashForm.ToolTipText = "Splash Screen Model"
        '
        'mnuDisclaimer
        '
        Me.mnuDisclaimer.Name = "mnuDisclaimer"
        Me.mnuDisclaimer.Size = New System.Drawing.Size(162, 24)
        Me.mnuDisclaimer.Text = "&Disclaimer"
        Me.mnuDisclaimer.ToolTipText = "Disclaimer Model"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(159, 6)
        '
        'mnuConfiguration
        '
        Me.mnuConfiguration.Name = "mnuConfiguration"
        Me.mnuConfiguration.Size = New System.Drawing.Size(162, 24)
        Me.mnuConfiguration.Text = "&Configuration"
        Me.mnuConfiguration.ToolTipText = "Configuration Model"
        '
        'mnuBacterium
        '
        Me.mnuBacterium.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGrowth, Me.mnuHeatInactivation, Me.mnuSurvival, Me.mnuCooling, Me.mnuIrradiation, Me.mnuTurbidity, Me.mnuToxinFish})
        Me.mnuBacterium.Name = "mnuBacterium"
        Me.mnuBacterium.Size = New System.Drawing.Size(147, 23)
        Me.mnuBacterium.Tag = "MenuItem4"
        Me.mnuBacterium.Text = "Models>>&Bacterium"
        Me.mnuBacterium.ToolTipText = "Models>>Bacterium Model"
        '
        'mnuGrowth
        '
        Me.mnuGrowth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAerobic, Me.mnuAnaerobic})
        Me.mnuGrowth.Name = "mnuGrowth"
        Me.mnuGrowth.Size = New System.Drawing.Size(195, 24)
        Me.mnuGrowth.Tag = ""
        Me.mnuGrowth.Text = "&Growth"
        Me.mnuGrowth.ToolTipText = "Growth Models"
        '
        'mnuAerobic
        '
        Me.mnuAerobic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBrothCulture, Me.mnuChicken, Me.SproutsToolStripMenuItem})
        Me.mnuAerobic.Name = "mnuAerobic"
        Me.mnuAerobic.Size = New System.Drawing.Size(139, 24)
        Me.mnuAerobic.Tag = ""
        Me.mnuAerobic.Text = "&Aerobic"
        Me.mnuAerobic.ToolTipText = "Growth Aerobic Models"
        '
        'mnuBrothCulture
        '
        Me.mnuBrothCulture.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBrothCultureAeromonasHydrophila, Me.mnuBrothCultureBacillusCereus, Me.mnuBrothCultureEscherichiaColiO157H7, Me.mnuBrothCultureListeriaMonocytogenes, Me.mnuBrothCultureSalmonellaSPP, Me.mnuBrothCultureSalmonellaTyphimurium, Me.mnuBrothCultureShigellaFlexneri, Me.mnuBrothCultureStaphylococcusAureus, Me.mnuBrothCultureYersiniaEnterocolitica})
        Me.mnuBrothCulture.Name = "mnuBrothCulture"
        Me.mnuBrothCulture.Size = New System.Drawing.Size(161, 24)
        Me.mnuBrothCulture.Tag = ""
        Me.mnuBrothCulture.Text = "&Broth Culture"
        Me.mnuBrothCulture.ToolTipText = "Aerobic in Broth Culture Models"
        '
        'mnuBrothCultureAeromonasHydrophila
        '
        Me.mnuBrothCultureAeromonasHydrophila.Name = "mnuBrothCultureAeromonasHydrophila"
        Me.mnuBrothCultureAeromonasHydrophila.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureAeromonasHydrophila.Tag = "0"
        Me.mnuBrothCultureAeromonasHydrophila.Text = "&Aeromonas hydrophila"
        Me.mnuBrothCultureAeromonasHydrophila.ToolTipText = "Aeromonas hydrophila Model"
        '
        'mnuBrothCultureBacillusCereus
        '
        Me.mnuBrothCultureBacillusCereus.Name = "mnuBrothCultureBacillusCereus"
        Me.mnuBrothCultureBacillusCereus.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureBacillusCereus.Tag = "1"
        Me.mnuBrothCultureBacillusCereus.Text = "&Bacillus cereus"
        Me.mnuBrothCultureBacillusCereus.ToolTipText = "Bacillus cereus Model"
        '
        'mnuBrothCultureEscherichiaColiO157H7
        '
        Me.mnuBrothCultureEscherichiaColiO157H7.Name = "mnuBrothCultureEscherichiaColiO157H7"
        Me.mnuBrothCultureEscherichiaColiO157H7.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureEscherichiaColiO157H7.Tag = "2"
        Me.mnuBrothCultureEscherichiaColiO157H7.Text = "&Escherichia coli O157:H7"
        Me.mnuBrothCultureEscherichiaColiO157H7.ToolTipText = "Escherichia coli O157:H7 Model"
        '
        'mnuBrothCultureListeriaMonocytogenes
        '
        Me.mnuBrothCultureListeriaMonocytogenes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBrothCultureLMNaCl, Me.mnuBrothCultureLMWaterActivity})
        Me.mnuBrothCultureListeriaMonocytogenes.Name = "mnuBrothCultureListeriaMonocytogenes"
        Me.mnuBrothCultureListeriaMonocytogenes.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureListeriaMonocytogenes.Tag = ""
        Me.mnuBrothCultureListeriaMonocytogenes.Text = "&Listeria monocytogenes"
        Me.mnuBrothCultureListeriaMonocytogenes.ToolTipText = "Listeria monocytogenes Models"
        '
        'mnuBrothCultureLMNaCl
        '
        Me.mnuBrothCultureLMNaCl.Name = "mnuBrothCultureLMNaCl"
        Me.mnuBrothCultureLMNaCl.Size = New System.Drawing.Size(161, 24)
        Me.mnuBrothCultureLMNaCl.Tag = "3"
        Me.mnuBrothCultureLMNaCl.Text = "&NaCl"
        '
        'mnuBrothCultureLMWaterActivity
        '
        Me.mnuBrothCultureLMWaterActivity.Name = "mnuBrothCultureLMWaterActivity"
        Me.mnuBrothCultureLMWaterActivity.Size = New System.Drawing.Size(161, 24)
        Me.mnuBrothCultureLMWaterActivity.Tag = "4"
        Me.mnuBrothCultureLMWaterActivity.Text = "&Water activity"
        '
        'mnuBrothCultureSalmonellaSPP
        '
        Me.mnuBrothCultureSalmonellaSPP.Name = "mnuBrothCultureSalmonellaSPP"
        Me.mnuBrothCultureSalmonellaSPP.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureSalmonellaSPP.Tag = "5"
        Me.mnuBrothCultureSalmonellaSPP.Text = "&Salmonella spp."
        Me.mnuBrothCultureSalmonellaSPP.ToolTipText = "Salmonella spp. Model"
        '
        'mnuBrothCultureSalmonellaTyphimurium
        '
        Me.mnuBrothCultureSalmonellaTyphimurium.Name = "mnuBrothCultureSalmonellaTyphimurium"
        Me.mnuBrothCultureSalmonellaTyphimurium.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureSalmonellaTyphimurium.Tag = "6"
        Me.mnuBrothCultureSalmonellaTyphimurium.Text = "Salmo&nella typhimurium (Previous growth pH)"
        Me.mnuBrothCultureSalmonellaTyphimurium.ToolTipText = "Salmonella typhimurium (Previous growth pH) Sample"
        '
        'mnuBrothCultureShigellaFlexneri
        '
        Me.mnuBrothCultureShigellaFlexneri.Name = "mnuBrothCultureShigellaFlexneri"
        Me.mnuBrothCultureShigellaFlexneri.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureShigellaFlexneri.Tag = "7"
        Me.mnuBrothCultureShigellaFlexneri.Text = "S&higella flexneri"
        Me.mnuBrothCultureShigellaFlexneri.ToolTipText = "Shigella flexneri Model"
        '
        'mnuBrothCultureStaphylococcusAureus
        '
        Me.mnuBrothCultureStaphylococcusAureus.Name = "mnuBrothCultureStaphylococcusAureus"
        Me.mnuBrothCultureStaphylococcusAureus.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureStaphylococcusAureus.Tag = "8"
        Me.mnuBrothCultureStaphylococcusAureus.Text = "S&taphylococcus aureus"
        Me.mnuBrothCultureStaphylococcusAureus.ToolTipText = "Staphylococcus aureus Model"
        '
        'mnuBrothCultureYersiniaEnterocolitica
        '
        Me.mnuBrothCultureYersiniaEnterocolitica.Name = "mnuBrothCultureYersiniaEnterocolitica"
        Me.mnuBrothCultureYersiniaEnterocolitica.Size = New System.Drawing.Size(360, 24)
        Me.mnuBrothCultureYersiniaEnterocolitica.Tag = "9"
        Me.mnuBrothCultureYersiniaEnterocolitica.Text = "&Yersinia enterocolitica"
        Me.mnuBrothCultureYersiniaEnterocolitica.ToolTipText = "Yersinia enterocolitica Model"
        '
        'mnuChicken
        '
        Me.mnuChicken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChickenSalmonellaDublinCB, Me.mnuChickenSalmonellaEnteritidisCB, Me.mnuChickenSalmonellaTyphimuriumCB, Me.mnuChickenSalmonellaTyphimuriumNaCl, Me.mnuChickenSalmonellaTyphimuriumTemp, Me.mnuChickenSalmonellaTyphimuriumMicroflora})
        Me.mnuChicken.Name = "mnuChicken"
        Me.mnuChicken.Size = New System.Drawing.Size(161, 24)
        Me.mnuChicken.Tag = ""
        Me.mnuChicken.Text = "&Chicken"
        Me.mnuChicken.ToolTipText = "Aerobic in Chicken Culture Models"
        '
        'mnuChickenSalmonellaDublinCB
        '
        Me.mnuChickenSalmonellaDublinCB.Name = "mnuChickenSalmonellaDublinCB"
        Me.mnuChickenSalmonellaDublinCB.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaDublinCB.Tag = "202640"
        Me.mnuChickenSalmonellaDublinCB.Text = "Salmonella Dublin - Sterile Ground Chicken Burgers"
        Me.mnuChickenSalmonellaDublinCB.ToolTipText = "Salmonella Dublin - Sterile Ground Chicken Burgers"
        '
        'mnuChickenSalmonellaEnteritidisCB
        '
        Me.mnuChickenSalmonellaEnteritidisCB.Name = "mnuChickenSalmonellaEnteritidisCB"
        Me.mnuChickenSalmonellaEnteritidisCB.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaEnteritidisCB.Tag = "202638"
        Me.mnuChickenSalmonellaEnteritidisCB.Text = "Salmonella Enteritidis - Sterile Ground Chicken Burgers"
        Me.mnuChickenSalmonellaEnteritidisCB.ToolTipText = "Salmonella Enteritidis - Sterile Ground Chicken Burgers"
        '
        'mnuChickenSalmonellaTyphimuriumCB
        '
        Me.mnuChickenSalmonellaTyphimuriumCB.Name = "mnuChickenSalmonellaTyphimuriumCB"
        Me.mnuChickenSalmonellaTyphimuriumCB.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaTyphimuriumCB.Tag = "202639"
        Me.mnuChickenSalmonellaTyphimuriumCB.Text = "Salmonella Typhimurium - Sterile Ground Chicken Burgers"
        Me.mnuChickenSalmonellaTyphimuriumCB.ToolTipText = "Salmonella Typhimurium - Sterile Ground Chicken Burgers"
        '
        'mnuChickenSalmonellaTyphimuriumNaCl
        '
        Me.mnuChickenSalmonellaTyphimuriumNaCl.Name = "mnuChickenSalmonellaTyphimuriumNaCl"
        Me.mnuChickenSalmonellaTyphimuriumNaCl.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaTyphimuriumNaCl.Tag = "10"
        Me.mnuChickenSalmonellaTyphimuriumNaCl.Text = "Sal&monella typhimurium - Sterile Chicken Breast (Prev. NaCl)"
        Me.mnuChickenSalmonellaTyphimuriumNaCl.ToolTipText = "Salmonella typhimurium - Sterile Chicken Breast (Prev. NaCl) Model"
        '
        'mnuChickenSalmonellaTyphimuriumTemp
        '
        Me.mnuChickenSalmonellaTyphimuriumTemp.Name = "mnuChickenSalmonellaTyphimuriumTemp"
        Me.mnuChickenSalmonellaTyphimuriumTemp.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaTyphimuriumTemp.Tag = "11"
        Me.mnuChickenSalmonellaTyphimuriumTemp.Text = "Salm&onella typhimurium - Sterile Chicken Breast (Prev. Temp)"
        Me.mnuChickenSalmonellaTyphimuriumTemp.ToolTipText = "Salmonella typhimurium - Sterile Chicken Breast (Prev. Temp) Model"
        '
        'mnuChickenSalmonellaTyphimuriumMicroflora
        '
        Me.mnuChickenSalmonellaTyphimuriumMicroflora.Name = "mnuChickenSalmonellaTyphimuriumMicroflora"
        Me.mnuChickenSalmonellaTyphimuriumMicroflora.Size = New System.Drawing.Size(450, 24)
        Me.mnuChickenSalmonellaTyphimuriumMicroflora.Tag = "202501"
        Me.mnuChickenSalmonellaTyphimuriumMicroflora.Text = "Salmonella typhimurium - Ground Chicken (Microflora)"
        Me.mnuChickenSalmonellaTyphimuriumMicroflora.ToolTipText = "Salmonella typhimurium - Ground Chicken (Microflora)"
        '
        'SproutsToolStripMenuItem
        '
        Me.SproutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEscherichiaColiO104H43Sprouts})
        Me.SproutsToolStripMenuItem.Name = "SproutsToolStripMenuItem"
        Me.SproutsToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.SproutsToolStripMenuItem.Text = "Sprouts"
        '
        'mnuEscherichiaColiO104H43Sprouts
        '
        Me.mnuEscherichiaColiO104H43Sprouts.Name = "mnuEscherichiaColiO104H43Sprouts"
        Me.mnuEscherichiaColiO104H43Sprouts.Size = New System.Drawing.Size(228, 24)
        Me.mnuEscherichiaColiO104H43Sprouts.Tag = "2021133"
        Me.mnuEscherichiaColiO104H43Sprouts.Text = "Escherichia coli O104:H4"
        Me.mnuEscherichiaColiO104H43Sprouts.ToolTipText = "Escherichia coli O104:H4 - Sprouts"
        '
        'mnuAnaerobic
        '
        Me.mnuAnaerobic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAeromonasHydrophila, Me.mnuBacillusCereus, Me.mnuClostridiumPerfringens, Me.mnuEscherichiaColiO157H7, Me.mnuListeriaMonocytogenes, Me.mnuShigellaFlexneri, Me.mnuStaphylococcusAureus})
        Me.mnuAnaerobic.Name = "mnuAnaerobic"
        Me.mnuAnaerobic.Size = New System.Drawing.Size(139, 24)
        Me.mnuAnaerobic.Tag = ""
        Me.mnuAnaerobic.Text = "A&naerobic"
        Me.mnuAnaerobic.ToolTipText = "Growth Anaerobic Models"
        '
        'mnuAeromonasHydrophila
        '
        Me.mnuAeromonasHydrophila.Name = "mnuAeromonasHydrophila"
        Me.mnuAeromonasHydrophila.Size = New System.Drawing.Size(228, 24)
        Me.mnuAeromonasHydrophila.Tag = "12"
        Me.mnuAeromonasHydrophila.Text = "&Aeromonas hydrophila"
        Me.mnuAeromonasHydrophila.ToolTipText = "Aeromonas hydrophila Model"
        '
        'mnuBacillusCereus
        '
        Me.mnuBacillusCereus.Name = "mnuBacillusCereus"
        Me.mnuBacillusCereus.Size = New System.Drawing.Size(228, 24)
        Me.mnuBacillusCereus.Tag = "13"
        Me.mnuBacillusCereus.Text = "&Bacillus cereus"
        Me.mnuBacillusCereus.ToolTipText = "Bacillus Cereus Model"
        '
        'mnuClostridiumPerfringens
        '
        Me.mnuClostridiumPerfringens.Name = "mnuClostridiumPerfringens"
        Me.mnuClostridiumPerfringens.Size = New System.Drawing.Size(228, 24)
        Me.mnuClostridiumPerfringens.Tag = "14"
        Me.mnuClostridiumPerfringens.Text = "&Clostridium perfringens"
        Me.mnuClostridiumPerfringens.ToolTipText = "Clostridium perfringens Model"
        '
        'mnuEscherichiaColiO157H7
        '
        Me.mnuEscherichiaColiO157H7.Name = "mnuEscherichiaColiO157H7"
        Me.mnuEscherichiaColiO157H7.Size = New System.Drawing.Size(228, 24)
        Me.mnuEscherichiaColiO157H7.Tag = "15"
        Me.mnuEscherichiaColiO157H7.Text = "&Escherichia coli O157:H7"
        Me.mnuEscherichiaColiO157H7.ToolTipText = "Escherichia Coli O157:H7 Model"
        '
        'mnuListeriaMonocytogenes
        '
        Me.mnuListeriaMonocytogenes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnaerobicListeriaMonocytogenesNaCl, Me.mnuAnaerobicListeriaMonocytogenesWaterActivity})
        Me.mnuListeriaMonocytogenes.Name = "mnuListeriaMonocytogenes"
        Me.mnuListeriaMonocytogenes.Size = New System.Drawing.Size(228, 24)
        Me.mnuListeriaMonocytogenes.Tag = ""
        Me.mnuListeriaMonocytogenes.Text = "&Listeria monocytogenes"
        Me.mnuListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes Models"
        '
        'mnuAnaerobicListeriaMonocytogenesNaCl
        '
        Me.mnuAnaerobicListeriaMonocytogenesNaCl.Name = "mnuAnaerobicListeriaMonocytogenesNaCl"
        Me.mnuAnaerobicListeriaMonocytogenesNaCl.Size = New System.Drawing.Size(161, 24)
        Me.mnuAnaerobicListeriaMonocytogenesNaCl.Tag = "16"
        Me.mnuAnaerobicListeriaMonocytogenesNaCl.Text = "&NaCl"
        '
        'mnuAnaerobicListeriaMonocytogenesWaterActivity
        '
        Me.mnuAnaerobicListeriaMonocytogenesWaterActivity.Name = "mnuAnaerobicListeriaMonocytogenesWaterActivity"
        Me.mnuAnaerobicListeriaMonocytogenesWaterActivity.Size = New System.Drawing.Size(161, 24)
        Me.mnuAnaerobicListeriaMonocytogenesWaterActivity.Tag = "17"
        Me.mnuAnaerobicListeriaMonocytogenesWaterActivity.Text = "&Water activity"
        '
        'mnuShigellaFlexneri
        '
        Me.mnuShigellaFlexneri.Name = "mnuShigellaFlexneri"
        Me.mnuShigellaFlexneri.Size = New System.Drawing.Size(228, 24)
        Me.mnuShigellaFlexneri.Tag = "18"
        Me.mnuShigellaFlexneri.Text = "S&higella flexneri"
        Me.mnuShigellaFlexneri.ToolTipText = "Shigella Flexneri Model"
        '
        'mnuStaphylococcusAureus
        '
        Me.mnuStaphylococcusAureus.Name = "mnuStaphylococcusAureus"
        Me.mnuStaphylococcusAureus.Size = New System.Drawing.Size(228, 24)
        Me.mnuStaphylococcusAureus.Tag = "19"
        Me.mnuStaphylococcusAureus.Text = "S&taphylococcus aureus"
        Me.mnuStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus Model"
        '
        'mnuHeatInactivation
        '
        Me.mnuHeatInactivation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBacillusCereusrice, Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum, Me.mnuEscherichiaColiO104H4GroundChicken, Me.mnuEscherichiaColiO157H7GroundBeef, Me.mnuHeatInactivationEscherichiaColi, Me.mnuListeriaMonocytogenesGroundBeefNaCLApple, Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL, Me.mnuListeriaMonocytogenesInGroundBeefSousvide, Me.mnuHeatInactivationListeriaMonocytogenes, Me.mnuListeriaMonocytogenesInTurkey, Me.mnuSalmonellaSppInGroundChicken, Me.mnuSalmonellaSppInGroundChickenCinCarv, Me.mnuSalmonellaSppInMeatJerky})
        Me.mnuHeatInactivation.Name = "mnuHeatInactivation"
        Me.mnuHeatInactivation.Size = New System.Drawing.Size(195, 24)
        Me.mnuHeatInactivation.Tag = ""
        Me.mnuHeatInactivation.Text = "&Heat Inactivation"
        Me.mnuHeatInactivation.ToolTipText = "Heat Activation Models"
        '
        'mnuBacillusCereusrice
        '
        Me.mnuBacillusCereusrice.Name = "mnuBacillusCereusrice"
        Me.mnuBacillusCereusrice.Size = New System.Drawing.Size(536, 24)
        Me.mnuBacillusCereusrice.Tag = "2021177"
        Me.mnuBacillusCereusrice.Text = "Bacillus Cereus (Rice)"
        '
        'mnuHeatInactivationNonProteolyticClostridiumBotulinum
        '
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum.Name = "mnuHeatInactivationNonProteolyticClostridiumBotulinum"
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum.Size = New System.Drawing.Size(536, 24)
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum.Tag = "20"
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum.Text = "Non-Proteolytic &Clostridium botulinum (Turkey Slurry)"
        Me.mnuHeatInactivationNonProteolyticClostridiumBotulinum.ToolTipText = "Non-Proteolytic Clostridium botulinum (Turkey Slurry) Model"
        '
        'mnuEscherichiaColiO104H4GroundChicken
        '
        Me.mnuEscherichiaColiO104H4GroundChicken.Name = "mnuEscherichiaColiO104H4GroundChicken"
        Me.mnuEscherichiaColiO104H4GroundChicken.Size = New System.Drawing.Size(536, 24)
        Me.mnuEscherichiaColiO104H4GroundChicken.Tag = "2023151"
        Me.mnuEscherichiaColiO104H4GroundChicken.Text = "Escherichia Coli O104:H4 (Ground Chicken)"
        Me.mnuEscherichiaColiO104H4GroundChicken.Visible = False
        '
        'mnuEscherichiaColiO157H7GroundBeef
        '
        Me.mnuEscherichiaColiO157H7GroundBeef.Name = "mnuEscherichiaColiO157H7GroundBeef"
        Me.mnuEscherichiaColiO157H7GroundBeef.Size = New System.Drawing.Size(536, 24)
        Me.mnuEscherichiaColiO157H7GroundBeef.Tag = "2021135"
        Me.mnuEscherichiaColiO157H7GroundBeef.Text = "Escherichia Coli O157:H7 (Ground Beef)"
        '
        'mnuHeatInactivationEscherichiaColi
        '
        Me.mnuHeatInactivationEscherichiaColi.Name = "mnuHeatInactivationEscherichiaColi"
        Me.mnuHeatInactivationEscherichiaColi.Size = New System.Drawing.Size(536, 24)
        Me.mnuHeatInactivationEscherichiaColi.Tag = "21"
        Me.mnuHeatInactivationEscherichiaColi.Text = "&Escherichia Coli O157:H7 (Simulated Beef Gravy)"
        Me.mnuHeatInactivationEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7 (Simulated Beef Gravy) Model"
        '
        'mnuListeriaMonocytogenesGroundBeefNaCLApple
        '
        Me.mnuListeriaMonocytogenesGroundBeefNaCLApple.Name = "mnuListeriaMonocytogenesGroundBeefNaCLApple"
        Me.mnuListeriaMonocytogenesGroundBeefNaCLApple.Size = New System.Drawing.Size(536, 24)
        Me.mnuListeriaMonocytogenesGroundBeefNaCLApple.Tag = "202111"
        Me.mnuListeriaMonocytogenesGroundBeefNaCLApple.Text = "Listeria Monocytogenes (Ground Beef  - NaCL, Apple)"
        '
        'mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL
        '
        Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Name = "mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL"
        Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Size = New System.Drawing.Size(536, 24)
        Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Tag = "2021131"
        Me.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Text = "Listeria monocytogenes (Ground Beef - NaCl, Sodium Pyrophosphate, NaL)"
        '
        'mnuListeriaMonocytogenesInGroundBeefSousvide
        '
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide.Name = "mnuListeriaMonocytogenesInGroundBeefSousvide"
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide.Size = New System.Drawing.Size(536, 24)
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide.Tag = "2022176"
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide.Text = "Listeria Monocytongenes (Ground Beef - Sous-vide)"
        Me.mnuListeriaMonocytogenesInGroundBeefSousvide.ToolTipText = "Listeria Monocytongenes (Ground Beef - Sous-vide)"
        '
        'mnuHeatInactivationListeriaMonocytogenes
        '
        Me.mnuHeatInactivationListeriaMonocytogenes.Name = "mnuHeatInactivationListeriaMonocytogenes"
        Me.mnuHeatInactivationListeriaMonocytogenes.Size = New System.Drawing.Size(536, 24)
        Me.mnuHeatInactivationListeriaMonocytogenes.Tag = "22"
        Me.mnuHeatInactivationListeriaMonocytogenes.Text = "&Listeria Monocytogenes (Simulated Beef Gravy)"
        Me.mnuHeatInactivationListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Simulated Beef Gravy) Model"
        '
        'mnuListeriaMonocytogenesInTurkey
        '
        Me.mnuListeriaMonocytogenesInTurkey.Name = "mnuListeriaMonocytogenesInTurkey"
        Me.mnuListeriaMonocytogenesInTurkey.Size = New System.Drawing.Size(536, 24)
        Me.mnuListeriaMonocytogenesInTurkey.Tag = "202110"
        Me.mnuListeriaMonocytogenesInTurkey.Text = "Listeria Monocytogenes (Turkey)"
        '
        'mnuSalmonellaSppInGroundChicken
        '
        Me.mnuSalmonellaSppInGroundChicken.Name = "mnuSalmonellaSppInGroundChicken"
        Me.mnuSalmonellaSppInGroundChicken.Size = New System.Drawing.Size(536, 24)
        Me.mnuSalmonellaSppInGroundChicken.Tag = "2022129"
        Me.mnuSalmonellaSppInGroundChicken.Text = "Salmonella spp. (Ground Chicken)"
        Me.mnuSalmonellaSppInGroundChicken.ToolTipText = "Salmonella spp. (Ground Chicken)"
        '
        'mnuSalmonellaSppInGroundChickenCinCarv
        '
        Me.mnuSalmonellaSppInGroundChickenCinCarv.Name = "mnuSalmonellaSppInGroundChickenCinCarv"
        Me.mnuSalmonellaSppInGroundChickenCinCarv.Size = New System.Drawing.Size(536, 24)
        Me.mnuSalmonellaSppInGroundChickenCinCarv.Tag = "2023118"
        Me.mnuSalmonellaSppInGroundChickenCinCarv.Text = "Salmonella Spp. (Ground Chicken - trans-Cinnamaldehyde and Carvacrol)"
        '
        'mnuSalmonellaSppInMeatJerky
        '
        Me.mnuSalmonellaSppInMeatJerky.Name = "mnuSalmonellaSppInMeatJerky"
        Me.mnuSalmonellaSppInMeatJerky.Size = New System.Drawing.Size(536, 24)
        Me.mnuSalmonellaSppInMeatJerky.Tag = "2021149"
        Me.mnuSalmonellaSppInMeatJerky.Text = "Salmonella spp. (Meat Jerky)"
        '
        'mnuSurvival
        '
        Me.mnuSurvival.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSurvivalEscherichiaColi, Me.mnuSurvivalListeriaMonocytogenes, Me.mnuSurvivalSalmonellaSPP, Me.mnuSurvivalStaphylococcusAureus})
        Me.mnuSurvival.Name = "mnuSurvival"
        Me.mnuSurvival.Size = New System.Drawing.Size(195, 24)
        Me.mnuSurvival.Tag = ""
        Me.mnuSurvival.Text = "&Survival"
        Me.mnuSurvival.ToolTipText = "Survival Models"
        '
        'mnuSurvivalEscherichiaColi
        '
        Me.mnuSurvivalEscherichiaColi.Name = "mnuSurvivalEscherichiaColi"
        Me.mnuSurvivalEscherichiaColi.Size = New System.Drawing.Size(319, 24)
        Me.mnuSurvivalEscherichiaColi.Tag = "23"
        Me.mnuSurvivalEscherichiaColi.Text = "&Escherichia Coli (Broth Culture)"
        Me.mnuSurvivalEscherichiaColi.ToolTipText = "Escherichia Coli (Broth Culture) Model"
        '
        'mnuSurvivalListeriaMonocytogenes
        '
        Me.mnuSurvivalListeriaMonocytogenes.Name = "mnuSurvivalListeriaMonocytogenes"
        Me.mnuSurvivalListeriaMonocytogenes.Size = New System.Drawing.Size(319, 24)
        Me.mnuSurvivalListeriaMonocytogenes.Tag = "24"
        Me.mnuSurvivalListeriaMonocytogenes.Text = "&Listeria Monocytogenes (Broth Culture)"
        Me.mnuSurvivalListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Broth Culture) Model"
        '
        'mnuSurvivalSalmonellaSPP
        '
        Me.mnuSurvivalSalmonellaSPP.Name = "mnuSurvivalSalmonellaSPP"
        Me.mnuSurvivalSalmonellaSPP.Size = New System.Drawing.Size(319, 24)
        Me.mnuSurvivalSalmonellaSPP.Tag = "25"
        Me.mnuSurvivalSalmonellaSPP.Text = "&Salmonella spp (Broth Culture)"
        Me.mnuSurvivalSalmonellaSPP.ToolTipText = "Salmonella Samples (Broth Culture) Model"
        '
        'mnuSurvivalStaphylococcusAureus
        '
        Me.mnuSurvivalStaphylococcusAureus.Name = "mnuSurvivalStaphylococcusAureus"
        Me.mnuSurvivalStaphylococcusAureus.Size = New System.Drawing.Size(319, 24)
        Me.mnuSurvivalStaphylococcusAureus.Tag = "26"
        Me.mnuSurvivalStaphylococcusAureus.Text = "S&taphylococcus Aureus (Broth Culture)"
        Me.mnuSurvivalStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus (Broth Culture) Model"
        '
        'mnuCooling
        '
        Me.mnuCooling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBacillusCereusCookedBeans, Me.mnuBacillusCereusCookedPasta, Me.mnuBacillusCereusCookedRice, Me.mnuClostridiumBotulinumCookedGroundChicken, Me.mnuClostridiumBotulinumCookedGroundPork, Me.mnuClostridiumBotulinumCuredGroundBeef, Me.mnuCoolingProteolyticClostridiumBotulinum, Me.mnuCoolingClostridiumPerfringens, Me.mnuCoolingClostridiumPerfringensBeefCooked, Me.mnuCoolingClostridiumPerfringensBeef, Me.mnuCoolingClostridiumPerfringensBeefUc, Me.mnuCoolingClostridiumPerfringensChicken, Me.mnuCoolingClostridiumPerfringensChickenUc, Me.mnuClostridiumPerfringensCookedCuredPork, Me.mnuCoolingClostridiumPerfringensCookedPork, Me.mnuCoolingClostridiumPerfringensPorkUc})
        Me.mnuCooling.Name = "mnuCooling"
        Me.mnuCooling.Size = New System.Drawing.Size(195, 24)
        Me.mnuCooling.Tag = ""
        Me.mnuCooling.Text = "Cooling"
        Me.mnuCooling.ToolTipText = "Cooling Models"
        '
        'mnuBacillusCereusCookedBeans
        '
        Me.mnuBacillusCereusCookedBeans.Name = "mnuBacillusCereusCookedBeans"
        Me.mnuBacillusCereusCookedBeans.Size = New System.Drawing.Size(412, 24)
        Me.mnuBacillusCereusCookedBeans.Tag = "2021161"
        Me.mnuBacillusCereusCookedBeans.Text = "Bacillus Cereus (Cooked Beans)"
        '
        'mnuBacillusCereusCookedPasta
        '
        Me.mnuBacillusCereusCookedPasta.Name = "mnuBacillusCereusCookedPasta"
        Me.mnuBacillusCereusCookedPasta.Size = New System.Drawing.Size(412, 24)
        Me.mnuBacillusCereusCookedPasta.Tag = "2021171"
        Me.mnuBacillusCereusCookedPasta.Text = "Bacillus Cereus (Cooked Pasta)"
        '
        'mnuBacillusCereusCookedRice
        '
        Me.mnuBacillusCereusCookedRice.Name = "mnuBacillusCereusCookedRice"
        Me.mnuBacillusCereusCookedRice.Size = New System.Drawing.Size(412, 24)
        Me.mnuBacillusCereusCookedRice.Tag = "2021166"
        Me.mnuBacillusCereusCookedRice.Text = "Bacillus Cereus (Cooked Rice)"
        '
        'mnuClostridiumBotulinumCookedGroundChicken
        '
        Me.mnuClostridiumBotulinumCookedGroundChicken.Name = "mnuClostridiumBotulinumCookedGroundChicken"
        Me.mnuClostridiumBotulinumCookedGroundChicken.Size = New System.Drawing.Size(412, 24)
        Me.mnuClostridiumBotulinumCookedGroundChicken.Tag = "2022184"
        Me.mnuClostridiumBotulinumCookedGroundChicken.Text = "Clostridium Botulinum (Cooked Ground Chicken)"
        '
        'mnuClostridiumBotulinumCookedGroundPork
        '
        Me.mnuClostridiumBotulinumCookedGroundPork.Name = "mnuClostridiumBotulinumCookedGroundPork"
        Me.mnuClostridiumBotulinumCookedGroundPork.Size = New System.Drawing.Size(412, 24)
        Me.mnuClostridiumBotulinumCookedGroundPork.Tag = "2022185"
        Me.mnuClostridiumBotulinumCookedGroundPork.Text = "Clostridium Botulinum (Cooked Ground Pork)"
        '
        'mnuClostridiumBotulinumCuredGroundBeef
        '
        Me.mnuClostridiumBotulinumCuredGroundBeef.Name = "mnuClostridiumBotulinumCuredGroundBeef"
        Me.mnuClostridiumBotulinumCuredGroundBeef.Size = New System.Drawing.Size(412, 24)
        Me.mnuClostridiumBotulinumCuredGroundBeef.Tag = "2021179"
        Me.mnuClostridiumBotulinumCuredGroundBeef.Text = "Clostridium Botulinum (Uncured Ground Beef)"
        '
        'mnuCoolingProteolyticClostridiumBotulinum
        '
        Me.mnuCoolingProteolyticClostridiumBotulinum.Name = "mnuCoolingProteolyticClostridiumBotulinum"
        Me.mnuCoolingProteolyticClostridiumBotulinum.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingProteolyticClostridiumBotulinum.Tag = "27"
        Me.mnuCoolingProteolyticClostridiumBotulinum.Text = "Proteolytic Clostridium &Botulinum in Broth Culture"
        Me.mnuCoolingProteolyticClostridiumBotulinum.ToolTipText = "Proteolytic Clostridium Botulinum in Broth Culture Model"
        '
        'mnuCoolingClostridiumPerfringens
        '
        Me.mnuCoolingClostridiumPerfringens.Name = "mnuCoolingClostridiumPerfringens"
        Me.mnuCoolingClostridiumPerfringens.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringens.Tag = "28"
        Me.mnuCoolingClostridiumPerfringens.Text = "Clostridium &Perfringens in Beef Broth"
        Me.mnuCoolingClostridiumPerfringens.ToolTipText = "Clostridium Perfringens in Beef Broth Model"
        Me.mnuCoolingClostridiumPerfringens.Visible = False
        '
        'mnuCoolingClostridiumPerfringensBeefCooked
        '
        Me.mnuCoolingClostridiumPerfringensBeefCooked.Name = "mnuCoolingClostridiumPerfringensBeefCooked"
        Me.mnuCoolingClostridiumPerfringensBeefCooked.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensBeefCooked.Tag = "202503"
        Me.mnuCoolingClostridiumPerfringensBeefCooked.Text = "Clostridium Perfringens - Beef (Cooked)"
        Me.mnuCoolingClostridiumPerfringensBeefCooked.ToolTipText = "Clostridium Perfringens - Cooling - Cooked Beef (NaCl, NaNO2, Na4P2O7)"
        '
        'mnuCoolingClostridiumPerfringensBeef
        '
        Me.mnuCoolingClostridiumPerfringensBeef.Name = "mnuCoolingClostridiumPerfringensBeef"
        Me.mnuCoolingClostridiumPerfringensBeef.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensBeef.Tag = "29"
        Me.mnuCoolingClostridiumPerfringensBeef.Text = "Clostridium Perfringens - Beef (Cured)"
        Me.mnuCoolingClostridiumPerfringensBeef.ToolTipText = "Clostridium perfringens - Beef (Cured)"
        '
        'mnuCoolingClostridiumPerfringensBeefUc
        '
        Me.mnuCoolingClostridiumPerfringensBeefUc.Name = "mnuCoolingClostridiumPerfringensBeefUc"
        Me.mnuCoolingClostridiumPerfringensBeefUc.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensBeefUc.Tag = "2024321"
        Me.mnuCoolingClostridiumPerfringensBeefUc.Text = "Clostridium Perfringens - Beef (Uncured)"
        Me.mnuCoolingClostridiumPerfringensBeefUc.ToolTipText = "Clostridium Perfringens - Beef (Uncured)"
        '
        'mnuCoolingClostridiumPerfringensChicken
        '
        Me.mnuCoolingClostridiumPerfringensChicken.Name = "mnuCoolingClostridiumPerfringensChicken"
        Me.mnuCoolingClostridiumPerfringensChicken.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensChicken.Tag = "30"
        Me.mnuCoolingClostridiumPerfringensChicken.Text = "Clostridium Perfringens - Chicken (Cured)"
        Me.mnuCoolingClostridiumPerfringensChicken.ToolTipText = "Clostridium perfringens - Cooling Cured Chicken Model"
        '
        'mnuCoolingClostridiumPerfringensChickenUc
        '
        Me.mnuCoolingClostridiumPerfringensChickenUc.Name = "mnuCoolingClostridiumPerfringensChickenUc"
        Me.mnuCoolingClostridiumPerfringensChickenUc.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensChickenUc.Tag = "2024322"
        Me.mnuCoolingClostridiumPerfringensChickenUc.Text = "Clostridium Perfringens - Chicken (Uncured)"
        Me.mnuCoolingClostridiumPerfringensChickenUc.ToolTipText = "Clostridium Perfringens - Chicken (Uncured)"
        '
        'mnuClostridiumPerfringensCookedCuredPork
        '
        Me.mnuClostridiumPerfringensCookedCuredPork.Name = "mnuClostridiumPerfringensCookedCuredPork"
        Me.mnuClostridiumPerfringensCookedCuredPork.Size = New System.Drawing.Size(412, 24)
        Me.mnuClostridiumPerfringensCookedCuredPork.Tag = "202502"
        Me.mnuClostridiumPerfringensCookedCuredPork.Text = "Clostridium Perfringens - Cooked Pork (Cured)"
        Me.mnuClostridiumPerfringensCookedCuredPork.ToolTipText = "Clostridium Botulinum (Cooked Cured Pork)"
        '
        'mnuCoolingClostridiumPerfringensCookedPork
        '
        Me.mnuCoolingClostridiumPerfringensCookedPork.Name = "mnuCoolingClostridiumPerfringensCookedPork"
        Me.mnuCoolingClostridiumPerfringensCookedPork.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensCookedPork.Tag = "2022183"
        Me.mnuCoolingClostridiumPerfringensCookedPork.Text = "Clostridium Perfringens - Cooked Pork (Supplemented)"
        Me.mnuCoolingClostridiumPerfringensCookedPork.ToolTipText = "Clostridium perfringens - Cooling Cooked Pork Model"
        '
        'mnuCoolingClostridiumPerfringensPorkUc
        '
        Me.mnuCoolingClostridiumPerfringensPorkUc.Name = "mnuCoolingClostridiumPerfringensPorkUc"
        Me.mnuCoolingClostridiumPerfringensPorkUc.Size = New System.Drawing.Size(412, 24)
        Me.mnuCoolingClostridiumPerfringensPorkUc.Tag = "2024323"
        Me.mnuCoolingClostridiumPerfringensPorkUc.Text = "Clostridium Perfringens - Pork (Uncured)"
        Me.mnuCoolingClostridiumPerfringensPorkUc.ToolTipText = "Clostridium Perfringens - Pork (Uncured)"
        '
        'mnuIrradiation
        '
        Me.mnuIrradiation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIrradiationSalmonellaTyphimurium, Me.mnuIrradiationSpoilageFloraChicken, Me.mnuIrradiationEscherichiaColi})
        Me.mnuIrradiation.Name = "mnuIrradiation"
        Me.mnuIrradiation.Size = New System.Drawing.Size(195, 24)
        Me.mnuIrradiation.Tag = ""
        Me.mnuIrradiation.Text = "&Irradiation"
        Me.mnuIrradiation.ToolTipText = "Irradiation Models"
        '
        'mnuIrradiationSalmonellaTyphimurium
        '
        Me.mnuIrradiationSalmonellaTyphimurium.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSterileChickenMeat, Me.mnuNonSterileChickenMeat, Me.mnuNonSterileChickenLegs})
        Me.mnuIrradiationSalmonellaTyphimurium.Name = "mnuIrradiationSalmonellaTyphimurium"
        Me.mnuIrradiationSalmonellaTyphimurium.Size = New System.Drawing.Size(307, 24)
        Me.mnuIrradiationSalmonellaTyphimurium.Tag = ""
        Me.mnuIrradiationSalmonellaTyphimurium.Text = "&Salmonella Typhimurium"
        Me.mnuIrradiationSalmonellaTyphimurium.ToolTipText = "Salmonella Typhimurium Model"
        '
        'mnuSterileChickenMeat
        '
        Me.mnuSterileChickenMeat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAir, Me.mnuVacuum})
        Me.mnuSterileChickenMeat.Name = "mnuSterileChickenMeat"
        Me.mnuSterileChickenMeat.Size = New System.Drawing.Size(234, 24)
        Me.mnuSterileChickenMeat.Tag = ""
        Me.mnuSterileChickenMeat.Text = "&Sterile Chicken Meat"
        Me.mnuSterileChickenMeat.ToolTipText = "Sterile Chicken Meat Model"
        '
        'mnuAir
        '
        Me.mnuAir.Name = "mnuAir"
        Me.mnuAir.Size = New System.Drawing.Size(127, 24)
        Me.mnuAir.Tag = "31"
        Me.mnuAir.Text = "Air"
        Me.mnuAir.ToolTipText = "Sterile Chicken Meat Air Model"
        '
        'mnuVacuum
        '
        Me.mnuVacuum.Name = "mnuVacuum"
        Me.mnuVacuum.Size = New System.Drawing.Size(127, 24)
        Me.mnuVacuum.Tag = "32"
        Me.mnuVacuum.Text = "Vacuum"
        Me.mnuVacuum.ToolTipText = "Sterile Chicken Meat Vacuum Model"
        '
        'mnuNonSterileChickenMeat
        '
        Me.mnuNonSterileChickenMeat.Name = "mnuNonSterileChickenMeat"
        Me.mnuNonSterileChickenMeat.Size = New System.Drawing.Size(234, 24)
        Me.mnuNonSterileChickenMeat.Tag = "33"
        Me.mnuNonSterileChickenMeat.Text = "&Non-Sterile Chicken meat"
        Me.mnuNonSterileChickenMeat.ToolTipText = "Non-Sterile Chicken Meat Model"
        '
        'mnuNonSterileChickenLegs
        '
        Me.mnuNonSterileChickenLegs.Name = "mnuNonSterileChickenLegs"
        Me.mnuNonSterileChickenLegs.Size = New System.Drawing.Size(234, 24)
        Me.mnuNonSterileChickenLegs.Tag = "34"
        Me.mnuNonSterileChickenLegs.Text = "Non-Sterile Chicken &Legs"
        Me.mnuNonSterileChickenLegs.ToolTipText = "Non-Sterile Chicken Legs Model"
        '
        'mnuIrradiationSpoilageFloraChicken
        '
        Me.mnuIrradiationSpoilageFloraChicken.Name = "mnuIrradiationSpoilageFloraChicken"
        Me.mnuIrradiationSpoilageFloraChicken.Size = New System.Drawing.Size(307, 24)
        Me.mnuIrradiationSpoilageFloraChicken.Tag = "35"
        Me.mnuIrradiationSpoilageFloraChicken.Text = "S&poilage Flora (Chicken)"
        Me.mnuIrradiationSpoilageFloraChicken.ToolTipText = "Spoilage Flora (Chicken) Model"
        '
        'mnuIrradiationEscherichiaColi
        '
        Me.mnuIrradiationEscherichiaColi.Name = "mnuIrradiationEscherichiaColi"
        Me.mnuIrradiationEscherichiaColi.Size = New System.Drawing.Size(307, 24)
        Me.mnuIrradiationEscherichiaColi.Tag = "36"
        Me.mnuIrradiationEscherichiaColi.Text = "&Escherichia Coli O157:H7 (Beef Tartar)"
        Me.mnuIrradiationEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7 (Beef Tartar) Model"
        '
        'mnuTurbidity
        '
        Me.mnuTurbidity.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTurbidityProteolyticCBotulinum, Me.mnuTurbidityNonProteolyticCBotulinum})
        Me.mnuTurbidity.Name = "mnuTurbidity"
        Me.mnuTurbidity.Size = New System.Drawing.Size(195, 24)
        Me.mnuTurbidity.Tag = ""
        Me.mnuTurbidity.Text = "&Time to Turbidity"
        Me.mnuTurbidity.ToolTipText = "Time to Turbidity Models"
        '
        'mnuTurbidityProteolyticCBotulinum
        '
        Me.mnuTurbidityProteolyticCBotulinum.Name = "mnuTurbidityProteolyticCBotulinum"
        Me.mnuTurbidityProteolyticCBotulinum.Size = New System.Drawing.Size(353, 24)
        Me.mnuTurbidityProteolyticCBotulinum.Tag = "37"
        Me.mnuTurbidityProteolyticCBotulinum.Text = "&Proteolytic C. Botulinum (Broth Culture)"
        Me.mnuTurbidityProteolyticCBotulinum.ToolTipText = "Proteolytic C. Botulinum (Broth Culture) Model"
        '
        'mnuTurbidityNonProteolyticCBotulinum
        '
        Me.mnuTurbidityNonProteolyticCBotulinum.Name = "mnuTurbidityNonProteolyticCBotulinum"
        Me.mnuTurbidityNonProteolyticCBotulinum.Size = New System.Drawing.Size(353, 24)
        Me.mnuTurbidityNonProteolyticCBotulinum.Tag = "38"
        Me.mnuTurbidityNonProteolyticCBotulinum.Text = "&Non-Proteolytic C. Botulinum (Broth Culture)"
        Me.mnuTurbidityNonProteolyticCBotulinum.ToolTipText = "Non-Proteolytic C. Botulinum (Broth Culture) Model"
        '
        'mnuToxinFish
        '
        Me.mnuToxinFish.Name = "mnuToxinFish"
        Me.mnuToxinFish.Size = New System.Drawing.Size(195, 24)
        Me.mnuToxinFish.Tag = "39"
        Me.mnuToxinFish.Text = "T&ime to Toxin (Fish)"
        Me.mnuToxinFish.ToolTipText = "Time to Toxin (Fish) Models"
        '
        'mnuBacteriaModel
        '
        Me.mnuBacteriaModel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBMAeromonasHydrophila, Me.mnuBMBacillusCereus, Me.mnuBMClostridiumBotulinumProteolytic, Me.mnuBMClostridiumBotulinumNonProteolytic, Me.mnuBMClostridiumPerfringens, Me.EscherichiaColiO104H43ToolStripMenuItem, Me.mnuBMEscherichiaColiO157H7, Me.mnuBMListeriaMonocytogenesNaCl, Me.mnuBMListeriaMonocytogenesWaterActivity, Me.mnuBMSalmonellaSPP, Me.SalmonellaDublinToolStripMenuItem, Me.SalmonellaEnteritidisToolStripMenuItem, Me.mnuBMSalmonellatyphimurium, Me.mnuBMShigellaFlexneri, Me.mnuBMStaphylococcusAureus, Me.mnuBMYersiniaEnterocolitica, Me.mnuBMSpoilageFlora})
        Me.mnuBacteriaModel.Name = "mnuBacteriaModel"
        Me.mnuBacteriaModel.Size = New System.Drawing.Size(128, 23)
        Me.mnuBacteriaModel.Tag = "MenuItem5"
        Me.mnuBacteriaModel.Text = "Bacteria>>&Model"
        '
        'mnuBMAeromonasHydrophila
        '
        Me.mnuBMAeromonasHydrophila.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGrowthAerobicBrothCultureToolStripMenuItem, Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem})
        Me.mnuBMAeromonasHydrophila.Name = "mnuBMAeromonasHydrophila"
        Me.mnuBMAeromonasHydrophila.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMAeromonasHydrophila.Tag = ""
        Me.mnuBMAeromonasHydrophila.Text = "&Aeromonas Hydrophila"
        Me.mnuBMAeromonasHydrophila.ToolTipText = "Aeromonas Hydrophila"
        '
        'mnuGrowthAerobicBrothCultureToolStripMenuItem
        '
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem.Name = "mnuGrowthAerobicBrothCultureToolStripMenuItem"
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem.Size = New System.Drawing.Size(284, 24)
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem.Tag = "0"
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuGrowthAerobicBrothCultureToolStripMenuItem.ToolTipText = "Growth Aerobic (Broth Culture)"
        '
        'mnuGrowthAnaerobicBrothCultureToolStripMenuItem
        '
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem.Name = "mnuGrowthAnaerobicBrothCultureToolStripMenuItem"
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem.Size = New System.Drawing.Size(284, 24)
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem.Tag = "12"
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuGrowthAnaerobicBrothCultureToolStripMenuItem.ToolTipText = "Growth Aerobic (Broth Culture)"
        '
        'mnuBMBacillusCereus
        '
        Me.mnuBMBacillusCereus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCoolingCookedBeans, Me.mnuCoolingCookedPasta, Me.mnuCoolingCookedRice, Me.mnuBacillusCereusGrowthAerobic, Me.mnuBacillusCereusGrowthAnaerobic, Me.mnuHeatInactivationRice})
        Me.mnuBMBacillusCereus.Name = "mnuBMBacillusCereus"
        Me.mnuBMBacillusCereus.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMBacillusCereus.Tag = ""
        Me.mnuBMBacillusCereus.Text = "&Bacillus Cereus"
        Me.mnuBMBacillusCereus.ToolTipText = "Bacillus Cereus Model"
        '
        'mnuCoolingCookedBeans
        '
        Me.mnuCoolingCookedBeans.Name = "mnuCoolingCookedBeans"
        Me.mnuCoolingCookedBeans.Size = New System.Drawing.Size(284, 24)
        Me.mnuCoolingCookedBeans.Tag = "2021161"
        Me.mnuCoolingCookedBeans.Text = "Cooling (Cooked Beans)"
        '
        'mnuCoolingCookedPasta
        '
        Me.mnuCoolingCookedPasta.Name = "mnuCoolingCookedPasta"
        Me.mnuCoolingCookedPasta.Size = New System.Drawing.Size(284, 24)
        Me.mnuCoolingCookedPasta.Tag = "2021171"
        Me.mnuCoolingCookedPasta.Text = "Cooling (Cooked Pasta)"
        '
        'mnuCoolingCookedRice
        '
        Me.mnuCoolingCookedRice.Name = "mnuCoolingCookedRice"
        Me.mnuCoolingCookedRice.Size = New System.Drawing.Size(284, 24)
        Me.mnuCoolingCookedRice.Tag = "2021166"
        Me.mnuCoolingCookedRice.Text = "Cooling (Cooked Rice)"
        '
        'mnuBacillusCereusGrowthAerobic
        '
        Me.mnuBacillusCereusGrowthAerobic.Name = "mnuBacillusCereusGrowthAerobic"
        Me.mnuBacillusCereusGrowthAerobic.Size = New System.Drawing.Size(284, 24)
        Me.mnuBacillusCereusGrowthAerobic.Tag = "1"
        Me.mnuBacillusCereusGrowthAerobic.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuBacillusCereusGrowthAerobic.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuBacillusCereusGrowthAnaerobic
        '
        Me.mnuBacillusCereusGrowthAnaerobic.Name = "mnuBacillusCereusGrowthAnaerobic"
        Me.mnuBacillusCereusGrowthAnaerobic.Size = New System.Drawing.Size(284, 24)
        Me.mnuBacillusCereusGrowthAnaerobic.Tag = "13"
        Me.mnuBacillusCereusGrowthAnaerobic.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuBacillusCereusGrowthAnaerobic.ToolTipText = "Growth Anaerobic (Broth Culture)"
        '
        'mnuHeatInactivationRice
        '
        Me.mnuHeatInactivationRice.Name = "mnuHeatInactivationRice"
        Me.mnuHeatInactivationRice.Size = New System.Drawing.Size(284, 24)
        Me.mnuHeatInactivationRice.Tag = "2021177"
        Me.mnuHeatInactivationRice.Text = "Heat Inactivation (Rice)"
        '
        'mnuBMClostridiumBotulinumProteolytic
        '
        Me.mnuBMClostridiumBotulinumProteolytic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClostridiumBotulinumProteolyticCoolingGrowth, Me.mnuClostridiumBotulinumProteolyticTimeTurbidity, Me.mnuClostridiumBotulinumProteolyticTimeToxin, Me.mnuCoolingCookedGroundChicken, Me.mnuCoolingCookedGroundPork, Me.mnuCoolingUncuredGroundBeef})
        Me.mnuBMClostridiumBotulinumProteolytic.Name = "mnuBMClostridiumBotulinumProteolytic"
        Me.mnuBMClostridiumBotulinumProteolytic.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMClostridiumBotulinumProteolytic.Tag = ""
        Me.mnuBMClostridiumBotulinumProteolytic.Text = "&Clostridium Botulinum - Proteolytic"
        Me.mnuBMClostridiumBotulinumProteolytic.ToolTipText = "Clostridium Botulinum - Proteolytic Model"
        '
        'mnuClostridiumBotulinumProteolyticCoolingGrowth
        '
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth.Name = "mnuClostridiumBotulinumProteolyticCoolingGrowth"
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth.Size = New System.Drawing.Size(287, 24)
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth.Tag = "27"
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth.Text = "&Cooling/Growth (Broth Culture)"
        Me.mnuClostridiumBotulinumProteolyticCoolingGrowth.ToolTipText = "Cooling/Growth (Broth Culture) Model"
        '
        'mnuClostridiumBotulinumProteolyticTimeTurbidity
        '
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity.Name = "mnuClostridiumBotulinumProteolyticTimeTurbidity"
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity.Size = New System.Drawing.Size(287, 24)
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity.Tag = "37"
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity.Text = "&Time to Turbidity (Broth Culture)"
        Me.mnuClostridiumBotulinumProteolyticTimeTurbidity.ToolTipText = "Time to Turbidity (Broth Culture) Model"
        '
        'mnuClostridiumBotulinumProteolyticTimeToxin
        '
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Enabled = False
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Name = "mnuClostridiumBotulinumProteolyticTimeToxin"
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Size = New System.Drawing.Size(287, 24)
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Tag = "39"
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Text = "Time to To&xin (Fish)"
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.ToolTipText = "Time to Toxin (Fish) Model"
        Me.mnuClostridiumBotulinumProteolyticTimeToxin.Visible = False
        '
        'mnuCoolingCookedGroundChicken
        '
        Me.mnuCoolingCookedGroundChicken.Name = "mnuCoolingCookedGroundChicken"
        Me.mnuCoolingCookedGroundChicken.Size = New System.Drawing.Size(287, 24)
        Me.mnuCoolingCookedGroundChicken.Tag = "2022184"
        Me.mnuCoolingCookedGroundChicken.Text = "Cooling (Cooked Ground Chicken)"
        '
        'mnuCoolingCookedGroundPork
        '
        Me.mnuCoolingCookedGroundPork.Name = "mnuCoolingCookedGroundPork"
        Me.mnuCoolingCookedGroundPork.Size = New System.Drawing.Size(287, 24)
        Me.mnuCoolingCookedGroundPork.Tag = "2022185"
        Me.mnuCoolingCookedGroundPork.Text = "Cooling (Cooked Ground Pork)"
        '
        'mnuCoolingUncuredGroundBeef
        '
        Me.mnuCoolingUncuredGroundBeef.Name = "mnuCoolingUncuredGroundBeef"
        Me.mnuCoolingUncuredGroundBeef.Size = New System.Drawing.Size(287, 24)
        Me.mnuCoolingUncuredGroundBeef.Tag = "2021179"
        Me.mnuCoolingUncuredGroundBeef.Text = "Cooling (Uncured Ground Beef)"
        '
        'mnuBMClostridiumBotulinumNonProteolytic
        '
        Me.mnuBMClostridiumBotulinumNonProteolytic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation, Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity, Me.mnuClostridiumBotulinumNonProteolyticTimeToxin})
        Me.mnuBMClostridiumBotulinumNonProteolytic.Name = "mnuBMClostridiumBotulinumNonProteolytic"
        Me.mnuBMClostridiumBotulinumNonProteolytic.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMClostridiumBotulinumNonProteolytic.Tag = ""
        Me.mnuBMClostridiumBotulinumNonProteolytic.Text = "Clostridium &Botulinum - Non-Proteolytic"
        Me.mnuBMClostridiumBotulinumNonProteolytic.ToolTipText = "Clostridium Botulinum - Non-Proteolytic"
        '
        'mnuClostridiumBotulinumNonProteolyticHeatInactivation
        '
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation.Name = "mnuClostridiumBotulinumNonProteolyticHeatInactivation"
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation.Size = New System.Drawing.Size(277, 24)
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation.Tag = "20"
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation.Text = "Heat &Inactivation (Turkey Slurry)"
        Me.mnuClostridiumBotulinumNonProteolyticHeatInactivation.ToolTipText = "Heat Inactivation (Turkey Slurry) Model"
        '
        'mnuClostridiumBotulinumNonProteolyticTimeTurbidity
        '
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity.Name = "mnuClostridiumBotulinumNonProteolyticTimeTurbidity"
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity.Size = New System.Drawing.Size(277, 24)
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity.Tag = "38"
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity.Text = "&Time to Turbidity (Broth Culture)"
        Me.mnuClostridiumBotulinumNonProteolyticTimeTurbidity.ToolTipText = "Time to Turbidity (Broth Culture) Model"
        '
        'mnuClostridiumBotulinumNonProteolyticTimeToxin
        '
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin.Name = "mnuClostridiumBotulinumNonProteolyticTimeToxin"
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin.Size = New System.Drawing.Size(277, 24)
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin.Tag = "39"
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin.Text = "Time to To&xin (Fish)"
        Me.mnuClostridiumBotulinumNonProteolyticTimeToxin.ToolTipText = "Time to Toxin (Fish) Model"
        '
        'mnuBMClostridiumPerfringens
        '
        Me.mnuBMClostridiumPerfringens.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture, Me.mnuClostridiumPerfringensCoolingGrowth})
        Me.mnuBMClostridiumPerfringens.Name = "mnuBMClostridiumPerfringens"
        Me.mnuBMClostridiumPerfringens.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMClostridiumPerfringens.Tag = ""
        Me.mnuBMClostridiumPerfringens.Text = "Clostridium &Perfringens"
        Me.mnuBMClostridiumPerfringens.ToolTipText = "Clostridium Perfringens Model"
        '
        'mnuClostridiumPerfringensGrowthAnaerobicBrothCulture
        '
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.Name = "mnuClostridiumPerfringensGrowthAnaerobicBrothCulture"
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.Tag = "14"
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model"
        '
        'mnuClostridiumPerfringensCoolingGrowth
        '
        Me.mnuClostridiumPerfringensCoolingGrowth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClostridiumPerfringensCGBeefBroth, Me.mnuClostridiumPerfringensCGCookBeef, Me.mnuClostridiumPerfringensCGCookedBeef, Me.mnuClostridiumPerfringensCGUncuredBeef, Me.mnuClostridiumPerfringensCGCuredChicken, Me.mnuClostridiumPerfringensCGUncuredChicken, Me.mnuClostridiumPerfringensCGCookedPork, Me.mnuCoolingCookedCuredPork, Me.mnuClostridiumPerfringensCGUncuredPork})
        Me.mnuClostridiumPerfringensCoolingGrowth.Name = "mnuClostridiumPerfringensCoolingGrowth"
        Me.mnuClostridiumPerfringensCoolingGrowth.Size = New System.Drawing.Size(284, 24)
        Me.mnuClostridiumPerfringensCoolingGrowth.Tag = "MenuItem95"
        Me.mnuClostridiumPerfringensCoolingGrowth.Text = "&Cooling/Growth"
        Me.mnuClostridiumPerfringensCoolingGrowth.ToolTipText = "Cooling/Growth Model"
        '
        'mnuClostridiumPerfringensCGBeefBroth
        '
        Me.mnuClostridiumPerfringensCGBeefBroth.Name = "mnuClostridiumPerfringensCGBeefBroth"
        Me.mnuClostridiumPerfringensCGBeefBroth.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGBeefBroth.Tag = "28"
        Me.mnuClostridiumPerfringensCGBeefBroth.Text = "Beef B&roth"
        Me.mnuClostridiumPerfringensCGBeefBroth.Visible = False
        '
        'mnuClostridiumPerfringensCGCookBeef
        '
        Me.mnuClostridiumPerfringensCGCookBeef.Name = "mnuClostridiumPerfringensCGCookBeef"
        Me.mnuClostridiumPerfringensCGCookBeef.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGCookBeef.Tag = "202503"
        Me.mnuClostridiumPerfringensCGCookBeef.Text = "Cooked Beef"
        Me.mnuClostridiumPerfringensCGCookBeef.ToolTipText = "Clostridium Perfringens - Cooling Cooked Beef (NaCl, NaNO2, Na4P2O7)"
        '
        'mnuClostridiumPerfringensCGCookedBeef
        '
        Me.mnuClostridiumPerfringensCGCookedBeef.Name = "mnuClostridiumPerfringensCGCookedBeef"
        Me.mnuClostridiumPerfringensCGCookedBeef.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGCookedBeef.Tag = "29"
        Me.mnuClostridiumPerfringensCGCookedBeef.Text = "Cured &Beef"
        '
        'mnuClostridiumPerfringensCGUncuredBeef
        '
        Me.mnuClostridiumPerfringensCGUncuredBeef.Name = "mnuClostridiumPerfringensCGUncuredBeef"
        Me.mnuClostridiumPerfringensCGUncuredBeef.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGUncuredBeef.Tag = "2024321"
        Me.mnuClostridiumPerfringensCGUncuredBeef.Text = "Uncured Beef"
        '
        'mnuClostridiumPerfringensCGCuredChicken
        '
        Me.mnuClostridiumPerfringensCGCuredChicken.Name = "mnuClostridiumPerfringensCGCuredChicken"
        Me.mnuClostridiumPerfringensCGCuredChicken.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGCuredChicken.Tag = "30"
        Me.mnuClostridiumPerfringensCGCuredChicken.Text = "Cured &Chicken"
        '
        'mnuClostridiumPerfringensCGUncuredChicken
        '
        Me.mnuClostridiumPerfringensCGUncuredChicken.Name = "mnuClostridiumPerfringensCGUncuredChicken"
        Me.mnuClostridiumPerfringensCGUncuredChicken.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGUncuredChicken.Tag = "2024322"
        Me.mnuClostridiumPerfringensCGUncuredChicken.Text = "Uncured Chicken"
        Me.mnuClostridiumPerfringensCGUncuredChicken.ToolTipText = "Uncured Chicken"
        '
        'mnuClostridiumPerfringensCGCookedPork
        '
        Me.mnuClostridiumPerfringensCGCookedPork.Name = "mnuClostridiumPerfringensCGCookedPork"
        Me.mnuClostridiumPerfringensCGCookedPork.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGCookedPork.Tag = "2022183"
        Me.mnuClostridiumPerfringensCGCookedPork.Text = "Cooked Pork"
        '
        'mnuCoolingCookedCuredPork
        '
        Me.mnuCoolingCookedCuredPork.Name = "mnuCoolingCookedCuredPork"
        Me.mnuCoolingCookedCuredPork.Size = New System.Drawing.Size(197, 24)
        Me.mnuCoolingCookedCuredPork.Tag = "202502"
        Me.mnuCoolingCookedCuredPork.Text = "Cooked Cured Pork"
        '
        'mnuClostridiumPerfringensCGUncuredPork
        '
        Me.mnuClostridiumPerfringensCGUncuredPork.Name = "mnuClostridiumPerfringensCGUncuredPork"
        Me.mnuClostridiumPerfringensCGUncuredPork.Size = New System.Drawing.Size(197, 24)
        Me.mnuClostridiumPerfringensCGUncuredPork.Tag = "2024323"
        Me.mnuClostridiumPerfringensCGUncuredPork.Text = "Uncured Pork"
        Me.mnuClostridiumPerfringensCGUncuredPork.ToolTipText = "Uncured Pork"
        '
        'EscherichiaColiO104H43ToolStripMenuItem
        '
        Me.EscherichiaColiO104H43ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGrowthAerobicEHECO104Sprouts, Me.mnuECH4HeatInactivationGroundChicken})
        Me.EscherichiaColiO104H43ToolStripMenuItem.Name = "EscherichiaColiO104H43ToolStripMenuItem"
        Me.EscherichiaColiO104H43ToolStripMenuItem.Size = New System.Drawing.Size(326, 24)
        Me.EscherichiaColiO104H43ToolStripMenuItem.Text = "Escherichia coli [O104:H4]"
        Me.EscherichiaColiO104H43ToolStripMenuItem.ToolTipText = "Escherichia coli [O104:H4]"
        '
        'mnuGrowthAerobicEHECO104Sprouts
        '
        Me.mnuGrowthAerobicEHECO104Sprouts.Name = "mnuGrowthAerobicEHECO104Sprouts"
        Me.mnuGrowthAerobicEHECO104Sprouts.Size = New System.Drawing.Size(293, 24)
        Me.mnuGrowthAerobicEHECO104Sprouts.Tag = "2021133"
        Me.mnuGrowthAerobicEHECO104Sprouts.Text = "Growth Aerobic"
        Me.mnuGrowthAerobicEHECO104Sprouts.ToolTipText = "Growth Aerobic"
        '
        'mnuECH4HeatInactivationGroundChicken
        '
        Me.mnuECH4HeatInactivationGroundChicken.Name = "mnuECH4HeatInactivationGroundChicken"
        Me.mnuECH4HeatInactivationGroundChicken.Size = New System.Drawing.Size(293, 24)
        Me.mnuECH4HeatInactivationGroundChicken.Tag = "2023151"
        Me.mnuECH4HeatInactivationGroundChicken.Text = "Heat Inactivation (Ground Chicken)"
        Me.mnuECH4HeatInactivationGroundChicken.Visible = False
        '
        'mnuBMEscherichiaColiO157H7
        '
        Me.mnuBMEscherichiaColiO157H7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEscherichiaColiGrowthAerobicBrothCulture, Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture, Me.mnuHeatInactivationGroundBeef, Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy, Me.mnuEscherichiaColiSurvivalBrothCulture, Me.mnuEscherichiaColiIrradiationBeefTartar})
        Me.mnuBMEscherichiaColiO157H7.Name = "mnuBMEscherichiaColiO157H7"
        Me.mnuBMEscherichiaColiO157H7.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMEscherichiaColiO157H7.Tag = ""
        Me.mnuBMEscherichiaColiO157H7.Text = "&Escherichia Coli [O157:H7]"
        Me.mnuBMEscherichiaColiO157H7.ToolTipText = "Escherichia coli [O157:H7] Model"
        '
        'mnuEscherichiaColiGrowthAerobicBrothCulture
        '
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture.Name = "mnuEscherichiaColiGrowthAerobicBrothCulture"
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture.Size = New System.Drawing.Size(324, 24)
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture.Tag = "2"
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuEscherichiaColiGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuEscherichiaColiGrowthAnaerobicBrothCulture
        '
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture.Name = "mnuEscherichiaColiGrowthAnaerobicBrothCulture"
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(324, 24)
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture.Tag = "15"
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuEscherichiaColiGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model"
        '
        'mnuHeatInactivationGroundBeef
        '
        Me.mnuHeatInactivationGroundBeef.Name = "mnuHeatInactivationGroundBeef"
        Me.mnuHeatInactivationGroundBeef.Size = New System.Drawing.Size(324, 24)
        Me.mnuHeatInactivationGroundBeef.Tag = "2021135"
        Me.mnuHeatInactivationGroundBeef.Text = "Heat Inactivation (Ground Beef)"
        '
        'mnuEscherichiaColiHeatInactivationSimulatedBeefGravy
        '
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.Name = "mnuEscherichiaColiHeatInactivationSimulatedBeefGravy"
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.Size = New System.Drawing.Size(324, 24)
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.Tag = "21"
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.Text = "Heat &Inactivation (Simulated Beef Gravy)"
        Me.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.ToolTipText = "Heat Inactivation (Simulated Beef Gravy) Model"
        '
        'mnuEscherichiaColiSurvivalBrothCulture
        '
        Me.mnuEscherichiaColiSurvivalBrothCulture.Name = "mnuEscherichiaColiSurvivalBrothCulture"
        Me.mnuEscherichiaColiSurvivalBrothCulture.Size = New System.Drawing.Size(324, 24)
        Me.mnuEscherichiaColiSurvivalBrothCulture.Tag = "23"
        Me.mnuEscherichiaColiSurvivalBrothCulture.Text = "&Survival (Broth Culture)"
        Me.mnuEscherichiaColiSurvivalBrothCulture.ToolTipText = "Survival (Broth Culture) Model"
        '
        'mnuEscherichiaColiIrradiationBeefTartar
        '
        Me.mnuEscherichiaColiIrradiationBeefTartar.Name = "mnuEscherichiaColiIrradiationBeefTartar"
        Me.mnuEscherichiaColiIrradiationBeefTartar.Size = New System.Drawing.Size(324, 24)
        Me.mnuEscherichiaColiIrradiationBeefTartar.Tag = "36"
        Me.mnuEscherichiaColiIrradiationBeefTartar.Text = "I&rradiation (Beef Tartar)"
        Me.mnuEscherichiaColiIrradiationBeefTartar.ToolTipText = "Irradiation (Beef Tartar) Model"
        '
        'mnuBMListeriaMonocytogenesNaCl
        '
        Me.mnuBMListeriaMonocytogenesNaCl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture, Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture, Me.mnuHeatInactivationGroundBeefNaCLApple, Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL, Me.mnuHeatInactivationGroundBeefSousvide, Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy, Me.mnuHeatInactivationTurkey, Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture})
        Me.mnuBMListeriaMonocytogenesNaCl.Name = "mnuBMListeriaMonocytogenesNaCl"
        Me.mnuBMListeriaMonocytogenesNaCl.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMListeriaMonocytogenesNaCl.Tag = ""
        Me.mnuBMListeriaMonocytogenesNaCl.Text = "&Listeria Monocytogenes - NaCl"
        Me.mnuBMListeriaMonocytogenesNaCl.ToolTipText = "Listeria Monocytogenes - NaCl Model"
        '
        'mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture
        '
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.Name = "mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture"
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.Size = New System.Drawing.Size(495, 24)
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.Tag = "3"
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture
        '
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.Name = "mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture"
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(495, 24)
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.Tag = "16"
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model"
        '
        'mnuHeatInactivationGroundBeefNaCLApple
        '
        Me.mnuHeatInactivationGroundBeefNaCLApple.Name = "mnuHeatInactivationGroundBeefNaCLApple"
        Me.mnuHeatInactivationGroundBeefNaCLApple.Size = New System.Drawing.Size(495, 24)
        Me.mnuHeatInactivationGroundBeefNaCLApple.Tag = "202111"
        Me.mnuHeatInactivationGroundBeefNaCLApple.Text = "Heat Inactivation (Ground Beef  - NaCL, Apple)"
        Me.mnuHeatInactivationGroundBeefNaCLApple.ToolTipText = "Heat Inactivation (Ground Beef - NaCl, Apple) Model "
        '
        'mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL
        '
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.Name = "mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL"
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.Size = New System.Drawing.Size(495, 24)
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.Tag = "2021131"
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.Text = "Heat Inactivation (Ground Beef - NaCl, Sodium Pyrophosphate, NaL)"
        Me.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.ToolTipText = "Heat Inactivation (Ground Beef - NaCl, Pyrosphospate, NaL) Model "
        '
        'mnuHeatInactivationGroundBeefSousvide
        '
        Me.mnuHeatInactivationGroundBeefSousvide.Name = "mnuHeatInactivationGroundBeefSousvide"
        Me.mnuHeatInactivationGroundBeefSousvide.Size = New System.Drawing.Size(495, 24)
        Me.mnuHeatInactivationGroundBeefSousvide.Tag = "2022176"
        Me.mnuHeatInactivationGroundBeefSousvide.Text = "Heat Inactivation (Ground Beef - Sous-vide)"
        Me.mnuHeatInactivationGroundBeefSousvide.ToolTipText = "Heat Inactivation (Ground Beef - Sous-vide) Model "
        '
        'mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy
        '
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.Name = "mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy"
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.Size = New System.Drawing.Size(495, 24)
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.Tag = "22"
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.Text = "Heat &Inactivation (Simulated Beef Gravy)"
        Me.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.ToolTipText = "Heat Inactivation (Simulated Beef Gravy) Model "
        '
        'mnuHeatInactivationTurkey
        '
        Me.mnuHeatInactivationTurkey.Name = "mnuHeatInactivationTurkey"
        Me.mnuHeatInactivationTurkey.Size = New System.Drawing.Size(495, 24)
        Me.mnuHeatInactivationTurkey.Tag = "202110"
        Me.mnuHeatInactivationTurkey.Text = "Heat Inactivation (Turkey)"
        '
        'mnuListeriaMonocytogenesNaClSurvivalBrothCulture
        '
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture.Name = "mnuListeriaMonocytogenesNaClSurvivalBrothCulture"
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture.Size = New System.Drawing.Size(495, 24)
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture.Tag = "24"
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture.Text = "&Survival (Broth Culture)"
        Me.mnuListeriaMonocytogenesNaClSurvivalBrothCulture.ToolTipText = "Survival (Broth Culture) Model"
        '
        'mnuBMListeriaMonocytogenesWaterActivity
        '
        Me.mnuBMListeriaMonocytogenesWaterActivity.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture, Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture})
        Me.mnuBMListeriaMonocytogenesWaterActivity.Name = "mnuBMListeriaMonocytogenesWaterActivity"
        Me.mnuBMListeriaMonocytogenesWaterActivity.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMListeriaMonocytogenesWaterActivity.Tag = ""
        Me.mnuBMListeriaMonocytogenesWaterActivity.Text = "Listeria &Monocytogenes - Water activity"
        Me.mnuBMListeriaMonocytogenesWaterActivity.ToolTipText = "Listeria Monocytogenes - Water activity Model"
        '
        'mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture
        '
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.Name = "mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.Tag = "4"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model "
        '
        'mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture
        '
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.Name = "mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.Tag = "17"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model "
        '
        'mnuBMSalmonellaSPP
        '
        Me.mnuBMSalmonellaSPP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalmonellaSPPGrowthAerobicBrothCulture, Me.mnuSalmonellaSPPHeatInactivationGroundBeef, Me.mnuHeatInactivationGroundChicken, Me.mnuHeatInactivationGroundChickenCinCarv, Me.mnuHeatInactivationMeatJerky, Me.mnuSalmonellaSPPSurvivalBrothCulture})
        Me.mnuBMSalmonellaSPP.Name = "mnuBMSalmonellaSPP"
        Me.mnuBMSalmonellaSPP.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMSalmonellaSPP.Tag = ""
        Me.mnuBMSalmonellaSPP.Text = "&Salmonella Spp"
        Me.mnuBMSalmonellaSPP.ToolTipText = "Salmonella Spp Model "
        '
        'mnuSalmonellaSPPGrowthAerobicBrothCulture
        '
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture.Name = "mnuSalmonellaSPPGrowthAerobicBrothCulture"
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture.Size = New System.Drawing.Size(534, 24)
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture.Tag = "5"
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuSalmonellaSPPGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model "
        '
        'mnuSalmonellaSPPHeatInactivationGroundBeef
        '
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Enabled = False
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Name = "mnuSalmonellaSPPHeatInactivationGroundBeef"
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Size = New System.Drawing.Size(534, 24)
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Tag = "MenuItem196"
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Text = "Heat &Inactivation (Ground Beef)"
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.ToolTipText = "Heat Inactivation (Ground Beef) Model"
        Me.mnuSalmonellaSPPHeatInactivationGroundBeef.Visible = False
        '
        'mnuHeatInactivationGroundChicken
        '
        Me.mnuHeatInactivationGroundChicken.Name = "mnuHeatInactivationGroundChicken"
        Me.mnuHeatInactivationGroundChicken.Size = New System.Drawing.Size(534, 24)
        Me.mnuHeatInactivationGroundChicken.Tag = "2022129"
        Me.mnuHeatInactivationGroundChicken.Text = "Heat Inactivation (Ground Chicken)"
        '
        'mnuHeatInactivationGroundChickenCinCarv
        '
        Me.mnuHeatInactivationGroundChickenCinCarv.Name = "mnuHeatInactivationGroundChickenCinCarv"
        Me.mnuHeatInactivationGroundChickenCinCarv.Size = New System.Drawing.Size(534, 24)
        Me.mnuHeatInactivationGroundChickenCinCarv.Tag = "2023118"
        Me.mnuHeatInactivationGroundChickenCinCarv.Text = "Heat Inactivation (Ground Chicken - trans-Cinnamaldehyde and Carvacrol)"
        '
        'mnuHeatInactivationMeatJerky
        '
        Me.mnuHeatInactivationMeatJerky.Name = "mnuHeatInactivationMeatJerky"
        Me.mnuHeatInactivationMeatJerky.Size = New System.Drawing.Size(534, 24)
        Me.mnuHeatInactivationMeatJerky.Tag = "2021149"
        Me.mnuHeatInactivationMeatJerky.Text = "Heat Inactivation (Meat Jerky)"
        '
        'mnuSalmonellaSPPSurvivalBrothCulture
        '
        Me.mnuSalmonellaSPPSurvivalBrothCulture.Name = "mnuSalmonellaSPPSurvivalBrothCulture"
        Me.mnuSalmonellaSPPSurvivalBrothCulture.Size = New System.Drawing.Size(534, 24)
        Me.mnuSalmonellaSPPSurvivalBrothCulture.Tag = "25"
        Me.mnuSalmonellaSPPSurvivalBrothCulture.Text = "&Survival (Broth Culture)"
        Me.mnuSalmonellaSPPSurvivalBrothCulture.ToolTipText = "Survival (Broth Culture) Model"
        '
        'SalmonellaDublinToolStripMenuItem
        '
        Me.SalmonellaDublinToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrowthToolStripMenuItem})
        Me.SalmonellaDublinToolStripMenuItem.Name = "SalmonellaDublinToolStripMenuItem"
        Me.SalmonellaDublinToolStripMenuItem.Size = New System.Drawing.Size(326, 24)
        Me.SalmonellaDublinToolStripMenuItem.Text = "Salmonella Dublin"
        '
        'GrowthToolStripMenuItem
        '
        Me.GrowthToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalmonellaDublinGrowthCB})
        Me.GrowthToolStripMenuItem.Name = "GrowthToolStripMenuItem"
        Me.GrowthToolStripMenuItem.Size = New System.Drawing.Size(124, 24)
        Me.GrowthToolStripMenuItem.Text = "Growth"
        '
        'mnuSalmonellaDublinGrowthCB
        '
        Me.mnuSalmonellaDublinGrowthCB.Name = "mnuSalmonellaDublinGrowthCB"
        Me.mnuSalmonellaDublinGrowthCB.Size = New System.Drawing.Size(269, 24)
        Me.mnuSalmonellaDublinGrowthCB.Tag = "202640"
        Me.mnuSalmonellaDublinGrowthCB.Text = "Sterile Ground Chicken Burgers"
        Me.mnuSalmonellaDublinGrowthCB.ToolTipText = "Salmonella Dublin - Sterile Ground Chicken Burgers"
        '
        'SalmonellaEnteritidisToolStripMenuItem
        '
        Me.SalmonellaEnteritidisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrowthToolStripMenuItem1})
        Me.SalmonellaEnteritidisToolStripMenuItem.Name = "SalmonellaEnteritidisToolStripMenuItem"
        Me.SalmonellaEnteritidisToolStripMenuItem.Size = New System.Drawing.Size(326, 24)
        Me.SalmonellaEnteritidisToolStripMenuItem.Text = "Salmonella Enteritidis"
        '
        'GrowthToolStripMenuItem1
        '
        Me.GrowthToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalmonellaEnteritidisGrowthCB})
        Me.GrowthToolStripMenuItem1.Name = "GrowthToolStripMenuItem1"
        Me.GrowthToolStripMenuItem1.Size = New System.Drawing.Size(124, 24)
        Me.GrowthToolStripMenuItem1.Text = "Growth"
        '
        'mnuSalmonellaEnteritidisGrowthCB
        '
        Me.mnuSalmonellaEnteritidisGrowthCB.Name = "mnuSalmonellaEnteritidisGrowthCB"
        Me.mnuSalmonellaEnteritidisGrowthCB.Size = New System.Drawing.Size(269, 24)
        Me.mnuSalmonellaEnteritidisGrowthCB.Tag = "202638"
        Me.mnuSalmonellaEnteritidisGrowthCB.Text = "Sterile Ground Chicken Burgers"
        Me.mnuSalmonellaEnteritidisGrowthCB.ToolTipText = "Salmonella Enteritidis - Sterile Ground Chicken Burgers"
        '
        'mnuBMSalmonellatyphimurium
        '
        Me.mnuBMSalmonellatyphimurium.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalmonellaTyphimuriumGrowth, Me.mnuBMSalmonellatyphimuriumIrradiation})
        Me.mnuBMSalmonellatyphimurium.Name = "mnuBMSalmonellatyphimurium"
        Me.mnuBMSalmonellatyphimurium.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMSalmonellatyphimurium.Tag = ""
        Me.mnuBMSalmonellatyphimurium.Text = "Salmonella &Typhimurium"
        Me.mnuBMSalmonellatyphimurium.ToolTipText = "Salmonella Typhimurium Model"
        '
        'mnuSalmonellaTyphimuriumGrowth
        '
        Me.mnuSalmonellaTyphimuriumGrowth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalmonellaTyphimuriumGrowthPH, Me.mnuSalmonellaTyphimuriumGrowthMicroflora, Me.mnuSalmonellaTyphimuriumGrowthNACI, Me.mnuSalmonellaTyphimuriumGrowthTemp, Me.mnuSalmonellaTyphimuriumGrowthCB})
        Me.mnuSalmonellaTyphimuriumGrowth.Name = "mnuSalmonellaTyphimuriumGrowth"
        Me.mnuSalmonellaTyphimuriumGrowth.Size = New System.Drawing.Size(141, 24)
        Me.mnuSalmonellaTyphimuriumGrowth.Tag = ""
        Me.mnuSalmonellaTyphimuriumGrowth.Text = "&Growth"
        Me.mnuSalmonellaTyphimuriumGrowth.ToolTipText = "Growth Model"
        '
        'mnuSalmonellaTyphimuriumGrowthPH
        '
        Me.mnuSalmonellaTyphimuriumGrowthPH.Name = "mnuSalmonellaTyphimuriumGrowthPH"
        Me.mnuSalmonellaTyphimuriumGrowthPH.Size = New System.Drawing.Size(297, 24)
        Me.mnuSalmonellaTyphimuriumGrowthPH.Tag = "6"
        Me.mnuSalmonellaTyphimuriumGrowthPH.Text = "Broth Culture (Previous Growth &pH)"
        Me.mnuSalmonellaTyphimuriumGrowthPH.ToolTipText = "Broth Culture (Previous Growth &pH) Model"
        '
        'mnuSalmonellaTyphimuriumGrowthMicroflora
        '
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora.Name = "mnuSalmonellaTyphimuriumGrowthMicroflora"
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora.Size = New System.Drawing.Size(297, 24)
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora.Tag = "202501"
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora.Text = "Ground Chicken (Microflora)"
        Me.mnuSalmonellaTyphimuriumGrowthMicroflora.ToolTipText = "Ground Chicken (Microflora)"
        '
        'mnuSalmonellaTyphimuriumGrowthNACI
        '
        Me.mnuSalmonellaTyphimuriumGrowthNACI.Name = "mnuSalmonellaTyphimuriumGrowthNACI"
        Me.mnuSalmonellaTyphimuriumGrowthNACI.Size = New System.Drawing.Size(297, 24)
        Me.mnuSalmonellaTyphimuriumGrowthNACI.Tag = "10"
        Me.mnuSalmonellaTyphimuriumGrowthNACI.Text = "Sterile Chicken Breast (Prev. &NaCl)"
        Me.mnuSalmonellaTyphimuriumGrowthNACI.ToolTipText = "Sterile Chicken Breast (Prev. &NaCl) Model"
        '
        'mnuSalmonellaTyphimuriumGrowthTemp
        '
        Me.mnuSalmonellaTyphimuriumGrowthTemp.Name = "mnuSalmonellaTyphimuriumGrowthTemp"
        Me.mnuSalmonellaTyphimuriumGrowthTemp.Size = New System.Drawing.Size(297, 24)
        Me.mnuSalmonellaTyphimuriumGrowthTemp.Tag = "11"
        Me.mnuSalmonellaTyphimuriumGrowthTemp.Text = "Sterile Chicken Breast (Prev. &Temp)"
        Me.mnuSalmonellaTyphimuriumGrowthTemp.ToolTipText = "Sterile Chicken Breast (Prev. &Temp) Model"
        '
        'mnuSalmonellaTyphimuriumGrowthCB
        '
        Me.mnuSalmonellaTyphimuriumGrowthCB.Name = "mnuSalmonellaTyphimuriumGrowthCB"
        Me.mnuSalmonellaTyphimuriumGrowthCB.Size = New System.Drawing.Size(297, 24)
        Me.mnuSalmonellaTyphimuriumGrowthCB.Tag = "202639"
        Me.mnuSalmonellaTyphimuriumGrowthCB.Text = "Sterile Ground Chicken Burgers"
        Me.mnuSalmonellaTyphimuriumGrowthCB.ToolTipText = "Salmonella Typhimurium - Sterile Ground Chicken Burgers"
        '
        'mnuBMSalmonellatyphimuriumIrradiation
        '
        Me.mnuBMSalmonellatyphimuriumIrradiation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation, Me.mnuBMSTyphimuriumNonSterileChickenIrradiation, Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation})
        Me.mnuBMSalmonellatyphimuriumIrradiation.Name = "mnuBMSalmonellatyphimuriumIrradiation"
        Me.mnuBMSalmonellatyphimuriumIrradiation.Size = New System.Drawing.Size(141, 24)
        Me.mnuBMSalmonellatyphimuriumIrradiation.Tag = ""
        Me.mnuBMSalmonellatyphimuriumIrradiation.Text = "&Irradiation"
        Me.mnuBMSalmonellatyphimuriumIrradiation.ToolTipText = "Irradiation Model"
        '
        'mnuBMSTyphimuriumSterileChickenMeatIrradiation
        '
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AirToolStripMenuItem, Me.VacuumToolStripMenuItem})
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.Name = "mnuBMSTyphimuriumSterileChickenMeatIrradiation"
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.Size = New System.Drawing.Size(310, 24)
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.Tag = ""
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.Text = "&Sterile Chicken Meat (Irradiation)"
        Me.mnuBMSTyphimuriumSterileChickenMeatIrradiation.ToolTipText = "Sterile Chicken Meat (Irradiation) Model"
        '
        'AirToolStripMenuItem
        '
        Me.AirToolStripMenuItem.Name = "AirToolStripMenuItem"
        Me.AirToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.AirToolStripMenuItem.Tag = "31"
        Me.AirToolStripMenuItem.Text = "&Air"
        Me.AirToolStripMenuItem.ToolTipText = "Air Model"
        '
        'VacuumToolStripMenuItem
        '
        Me.VacuumToolStripMenuItem.Name = "VacuumToolStripMenuItem"
        Me.VacuumToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.VacuumToolStripMenuItem.Tag = "32"
        Me.VacuumToolStripMenuItem.Text = "&Vacuum"
        Me.VacuumToolStripMenuItem.ToolTipText = "Vacuum Model"
        '
        'mnuBMSTyphimuriumNonSterileChickenIrradiation
        '
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation.Name = "mnuBMSTyphimuriumNonSterileChickenIrradiation"
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation.Size = New System.Drawing.Size(310, 24)
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation.Tag = "33"
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation.Text = "&Non-Sterile Chicken Meat (Irradiation)"
        Me.mnuBMSTyphimuriumNonSterileChickenIrradiation.ToolTipText = "Non-Sterile Chicken Meat (Irradiation) Model"
        '
        'mnuBMSTyphimuriumNonSterileChickenLegsIrradiation
        '
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.Name = "mnuBMSTyphimuriumNonSterileChickenLegsIrradiation"
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.Size = New System.Drawing.Size(310, 24)
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.Tag = "34"
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.Text = "Non-Sterile Chicken &Legs (Irradiation)"
        Me.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.ToolTipText = "Non-Sterile Chicken Legs (Irradiation) Model"
        '
        'mnuBMShigellaFlexneri
        '
        Me.mnuBMShigellaFlexneri.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShigellaFlexneriGrowthAerobicBrothCulture, Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture})
        Me.mnuBMShigellaFlexneri.Name = "mnuBMShigellaFlexneri"
        Me.mnuBMShigellaFlexneri.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMShigellaFlexneri.Tag = ""
        Me.mnuBMShigellaFlexneri.Text = "S&higella Flexneri"
        Me.mnuBMShigellaFlexneri.ToolTipText = "Shigella Flexneri Model"
        '
        'mnuShigellaFlexneriGrowthAerobicBrothCulture
        '
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture.Name = "mnuShigellaFlexneriGrowthAerobicBrothCulture"
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture.Tag = "7"
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuShigellaFlexneriGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuShigellaFlexneriGrowthAnaerobicBrothCulture
        '
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture.Name = "mnuShigellaFlexneriGrowthAnaerobicBrothCulture"
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture.Tag = "18"
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuShigellaFlexneriGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model"
        '
        'mnuBMStaphylococcusAureus
        '
        Me.mnuBMStaphylococcusAureus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture, Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture, Me.mnuSurvivalBrothCultureToolStripMenuItem3})
        Me.mnuBMStaphylococcusAureus.Name = "mnuBMStaphylococcusAureus"
        Me.mnuBMStaphylococcusAureus.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMStaphylococcusAureus.Tag = ""
        Me.mnuBMStaphylococcusAureus.Text = "S&taphylococcus Aureus"
        Me.mnuBMStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus Model"
        '
        'mnuStaphylococcusAureusGrowthAerobicBrothCulture
        '
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture.Name = "mnuStaphylococcusAureusGrowthAerobicBrothCulture"
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture.Tag = "8"
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuStaphylococcusAureusGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuStaphylococcusAureusGrowthAnaerobicBrothCulture
        '
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.Name = "mnuStaphylococcusAureusGrowthAnaerobicBrothCulture"
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.Size = New System.Drawing.Size(284, 24)
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.Tag = "19"
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.Text = "Growth A&naerobic (Broth Culture)"
        Me.mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.ToolTipText = "Growth Anaerobic (Broth Culture) Model"
        '
        'mnuSurvivalBrothCultureToolStripMenuItem3
        '
        Me.mnuSurvivalBrothCultureToolStripMenuItem3.Name = "mnuSurvivalBrothCultureToolStripMenuItem3"
        Me.mnuSurvivalBrothCultureToolStripMenuItem3.Size = New System.Drawing.Size(284, 24)
        Me.mnuSurvivalBrothCultureToolStripMenuItem3.Tag = "26"
        Me.mnuSurvivalBrothCultureToolStripMenuItem3.Text = "&Survival (Broth Culture)"
        Me.mnuSurvivalBrothCultureToolStripMenuItem3.ToolTipText = "Survival (Broth Culture) Model"
        '
        'mnuBMYersiniaEnterocolitica
        '
        Me.mnuBMYersiniaEnterocolitica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture})
        Me.mnuBMYersiniaEnterocolitica.Name = "mnuBMYersiniaEnterocolitica"
        Me.mnuBMYersiniaEnterocolitica.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMYersiniaEnterocolitica.Tag = ""
        Me.mnuBMYersiniaEnterocolitica.Text = "&Yersinia Enterocolitica"
        Me.mnuBMYersiniaEnterocolitica.ToolTipText = "Yersinia Enterocolitica Model"
        '
        'mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture
        '
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.Name = "mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture"
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.Size = New System.Drawing.Size(269, 24)
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.Tag = "9"
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.Text = "Growth &Aerobic (Broth Culture)"
        Me.mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.ToolTipText = "Growth Aerobic (Broth Culture) Model"
        '
        'mnuBMSpoilageFlora
        '
        Me.mnuBMSpoilageFlora.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSpoilageFloraIrradiationChicken})
        Me.mnuBMSpoilageFlora.Name = "mnuBMSpoilageFlora"
        Me.mnuBMSpoilageFlora.Size = New System.Drawing.Size(326, 24)
        Me.mnuBMSpoilageFlora.Tag = ""
        Me.mnuBMSpoilageFlora.Text = "S&poilage Flora"
        Me.mnuBMSpoilageFlora.ToolTipText = "Spoilage Flora Model"
        '
        'mnuSpoilageFloraIrradiationChicken
        '
        Me.mnuSpoilageFloraIrradiationChicken.Name = "mnuSpoilageFloraIrradiationChicken"
        Me.mnuSpoilageFloraIrradiationChicken.Size = New System.Drawing.Size(201, 24)
        Me.mnuSpoilageFloraIrradiationChicken.Tag = "35"
        Me.mnuSpoilageFloraIrradiationChicken.Text = "I&rradiation (Chicken)"
        Me.mnuSpoilageFloraIrradiationChicken.ToolTipText = "Irradiation (Chicken) Model"
        '
        'mnuReferences
        '
        Me.mnuReferences.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReferencesPHOfFoods, Me.mnuReferencesWaterActivity, Me.mnuReferencesGrowthFactors, Me.mnuReferencesModelDevelopment, Me.mnuReferencesPublicationsList, Me.mnuReferencesFAQ})
        Me.mnuReferences.Name = "mnuReferences"
        Me.mnuReferences.Size = New System.Drawing.Size(86, 23)
        Me.mnuReferences.Tag = "MenuItem6"
        Me.mnuReferences.Text = "&References"
        Me.mnuReferences.ToolTipText = "References Model"
        '
        'mnuReferencesPHOfFoods
        '
        Me.mnuReferencesPHOfFoods.Name = "mnuReferencesPHOfFoods"
        Me.mnuReferencesPHOfFoods.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesPHOfFoods.Tag = "MenuItem133"
        Me.mnuReferencesPHOfFoods.Text = "p&H of Foods"
        Me.mnuReferencesPHOfFoods.ToolTipText = "pH of Foods Model"
        '
        'mnuReferencesWaterActivity
        '
        Me.mnuReferencesWaterActivity.Name = "mnuReferencesWaterActivity"
        Me.mnuReferencesWaterActivity.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesWaterActivity.Tag = "MenuItem136"
        Me.mnuReferencesWaterActivity.Text = "&Water Activity"
        Me.mnuReferencesWaterActivity.ToolTipText = "Water Activity Model"
        '
        'mnuReferencesGrowthFactors
        '
        Me.mnuReferencesGrowthFactors.Name = "mnuReferencesGrowthFactors"
        Me.mnuReferencesGrowthFactors.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesGrowthFactors.Tag = "MenuItem137"
        Me.mnuReferencesGrowthFactors.Text = "&Growth Factors"
        Me.mnuReferencesGrowthFactors.ToolTipText = "Growth Factors Model"
        '
        'mnuReferencesModelDevelopment
        '
        Me.mnuReferencesModelDevelopment.Name = "mnuReferencesModelDevelopment"
        Me.mnuReferencesModelDevelopment.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesModelDevelopment.Tag = "MenuItem138"
        Me.mnuReferencesModelDevelopment.Text = "&Model Development"
        Me.mnuReferencesModelDevelopment.ToolTipText = "Model Development Model"
        '
        'mnuReferencesPublicationsList
        '
        Me.mnuReferencesPublicationsList.Name = "mnuReferencesPublicationsList"
        Me.mnuReferencesPublicationsList.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesPublicationsList.Tag = "MenuItem139"
        Me.mnuReferencesPublicationsList.Text = "&Publications List"
        Me.mnuReferencesPublicationsList.ToolTipText = "Publications List Model"
        '
        'mnuReferencesFAQ
        '
        Me.mnuReferencesFAQ.Name = "mnuReferencesFAQ"
        Me.mnuReferencesFAQ.Size = New System.Drawing.Size(250, 24)
        Me.mnuReferencesFAQ.Tag = "MenuItem2"
        Me.mnuReferencesFAQ.Text = "&Frequently Asked Questions"
        Me.mnuReferencesFAQ.ToolTipText = "Frequently Asked Questions Model"
        '
        'mnuWindows
        '
        Me.mnuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCascade, Me.mnuVertical, Me.mnuHorizontal, Me.mnuCloseAll, Me.mnuArrange})
        Me.mnuWindows.Name = "mnuWindows"
        Me.mnuWindows.Size = New System.Drawing.Size(77, 23)
        Me.mnuWindows.Tag = "MenuItem7"
        Me.mnuWindows.Text = "&Windows"
        Me.mnuWindows.ToolTipText = "Windows Model"
        '
        'mnuCascade
        '
        Me.mnuCascade.Name = "mnuCascade"
        Me.mnuCascade.Size = New System.Drawing.Size(165, 24)
        Me.mnuCascade.Tag = "MenuItem140"
        Me.mnuCascade.Text = "&Cascade"
        Me.mnuCascade.ToolTipText = "Cascade Model"
        '
        'mnuVertical
        '
        Me.mnuVertical.Name = "mnuVertical"
        Me.mnuVertical.Size = New System.Drawing.Size(165, 24)
        Me.mnuVertical.Tag = "MenuItem142"
        Me.mnuVertical.Text = "Tile &Vertical"
        Me.mnuVertical.ToolTipText = "Tile Vertical Model"
        '
        'mnuHorizontal
        '
        Me.mnuHorizontal.Name = "mnuHorizontal"
        Me.mnuHorizontal.Size = New System.Drawing.Size(165, 24)
        Me.mnuHorizontal.Tag = "MenuItem141"
        Me.mnuHorizontal.Text = "Tile &Horizontal"
        Me.mnuHorizontal.ToolTipText = "Tile Horizontal Model"
        '
        'mnuCloseAll
        '
        Me.mnuCloseAll.Name = "mnuCloseAll"
        Me.mnuCloseAll.Size = New System.Drawing.Size(165, 24)
        Me.mnuCloseAll.Text = "C&lose All"
        Me.mnuCloseAll.ToolTipText = "Close All Model"
        '
        'mnuArrange
        '
        Me.mnuArrange.Name = "mnuArrange"
        Me.mnuArrange.Size = New System.Drawing.Size(165, 24)
        Me.mnuArrange.Tag = "MenuItem143"
        Me.mnuArrange.Text = "&Arrange Icons"
        Me.mnuArrange.ToolTipText = "Arrange Icons Model"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.About, Me.Scientists})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(49, 23)
        Me.mnuHelp.Tag = "MenuItem8"
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.ToolTipText = "Help Model"
        '
        'About
        '
        Me.About.Name = "About"
        Me.About.Size = New System.Drawing.Size(162, 24)
        Me.About.Tag = "MenuItem148"
        Me.About.Text = "&About PMP"
        Me.About.ToolTipText = "About ... Model"
        '
        'Scientists
        '
        Me.Scientists.Name = "Scientists"
        Me.Scientists.Size = New System.Drawing.Size(162, 24)
        Me.Scientists.Text = "Lab Scientists"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.toolAerobicGrowth, Me.toolAnaerobicGrowth, Me.toolCooling, Me.toolSurvival, Me.toolHeat, Me.toolIrradiation, Me.toolCB, Me.toolTimeToxinFish})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 29)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(884, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New"
        Me.NewToolStripButton.ToolTipText = "New Model"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        Me.OpenToolStripButton.ToolTipText = "Open Model"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        Me.SaveToolStripButton.ToolTipText = "Save Model"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "Print"
        Me.PrintToolStripButton.ToolTipText = "Print Model"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Print Preview"
        Me.PrintPreviewToolStripButton.ToolTipText = "Print Preview Model"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'toolAerobicGrowth
        '
        Me.toolAerobicGrowth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAGAeromonasHydrophila, Me.tsAGBacillusCereus, Me.tsAGEscherichiaColiO104H43InSprouts, Me.tsAGEscherichiaColi, Me.tsAGListeriaMonocytogenes, Me.tsAGSalmonellaSPP, Me.tsAGSalmonellaDublinChickenBurgers, Me.tsAGSalmonellaEnteritidisChickenBurgers, Me.tsAGSalmonellaTyphimuriumChickenBurgers, Me.tsAGSalmonellaTyphimuriumPH, Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora, Me.tsAGSalmonellaTyphimuriumTemp, Me.tsAGSalmonellaTyphimuriumNaCl, Me.tsAGShigellaFlexneri, Me.tsAGStaphylococcusAureus, Me.tsAGYersiniaEnterocolitica})
        Me.toolAerobicGrowth.Image = CType(resources.GetObject("toolAerobicGrowth.Image"), System.Drawing.Image)
        Me.toolAerobicGrowth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAerobicGrowth.Name = "toolAerobicGrowth"
        Me.toolAerobicGrowth.Size = New System.Drawing.Size(80, 22)
        Me.toolAerobicGrowth.Text = "Aerobic"
        Me.toolAerobicGrowth.ToolTipText = "Aerobic Growth Model"
        '
        'tsAGAeromonasHydrophila
        '
        Me.tsAGAeromonasHydrophila.Name = "tsAGAeromonasHydrophila"
        Me.tsAGAeromonasHydrophila.Size = New System.Drawing.Size(406, 22)
        Me.tsAGAeromonasHydrophila.Tag = "0"
        Me.tsAGAeromonasHydrophila.Text = "Aeromonas Hydrophila (Broth Culture)"
        Me.tsAGAeromonasHydrophila.ToolTipText = "Aeromonas Hydrophila (Broth Culture) Model"
        '
        'tsAGBacillusCereus
        '
        Me.tsAGBacillusCereus.Name = "tsAGBacillusCereus"
        Me.tsAGBacillusCereus.Size = New System.Drawing.Size(406, 22)
        Me.tsAGBacillusCereus.Tag = "1"
        Me.tsAGBacillusCereus.Text = "Bacillus Cereus (vegetative) (Broth Culture)"
        Me.tsAGBacillusCereus.ToolTipText = "Bacillus Cereus (vegetative) (Broth Culture) Model"
        '
        'tsAGEscherichiaColiO104H43InSprouts
        '
        Me.tsAGEscherichiaColiO104H43InSprouts.Name = "tsAGEscherichiaColiO104H43InSprouts"
        Me.tsAGEscherichiaColiO104H43InSprouts.Size = New System.Drawing.Size(406, 22)
        Me.tsAGEscherichiaColiO104H43InSprouts.Tag = "2021133"
        Me.tsAGEscherichiaColiO104H43InSprouts.Text = "Escherichia coli O104:H43 In Sprouts"
        Me.tsAGEscherichiaColiO104H43InSprouts.ToolTipText = "Escherichia coli O104:H43 In Sprouts"
        '
        'tsAGEscherichiaColi
        '
        Me.tsAGEscherichiaColi.Name = "tsAGEscherichiaColi"
        Me.tsAGEscherichiaColi.Size = New System.Drawing.Size(406, 22)
        Me.tsAGEscherichiaColi.Tag = "2"
        Me.tsAGEscherichiaColi.Text = "Escherichia Coli O157:H7 "
        Me.tsAGEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7 Model"
        '
        'tsAGListeriaMonocytogenes
        '
        Me.tsAGListeriaMonocytogenes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAGListeriaMonocytogenesNaCl, Me.tsAGListeriaMonocytogenesAW})
        Me.tsAGListeriaMonocytogenes.Name = "tsAGListeriaMonocytogenes"
        Me.tsAGListeriaMonocytogenes.Size = New System.Drawing.Size(406, 22)
        Me.tsAGListeriaMonocytogenes.Tag = ""
        Me.tsAGListeriaMonocytogenes.Text = "Listeria Monocytogenes (Broth Culture)"
        Me.tsAGListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Broth Culture) Model"
        '
        'tsAGListeriaMonocytogenesNaCl
        '
        Me.tsAGListeriaMonocytogenesNaCl.Name = "tsAGListeriaMonocytogenesNaCl"
        Me.tsAGListeriaMonocytogenesNaCl.Size = New System.Drawing.Size(108, 22)
        Me.tsAGListeriaMonocytogenesNaCl.Tag = "3"
        Me.tsAGListeriaMonocytogenesNaCl.Text = "(NaCl)"
        Me.tsAGListeriaMonocytogenesNaCl.ToolTipText = "(NaCl) Model"
        '
        'tsAGListeriaMonocytogenesAW
        '
        Me.tsAGListeriaMonocytogenesAW.Name = "tsAGListeriaMonocytogenesAW"
        Me.tsAGListeriaMonocytogenesAW.Size = New System.Drawing.Size(108, 22)
        Me.tsAGListeriaMonocytogenesAW.Tag = "4"
        Me.tsAGListeriaMonocytogenesAW.Text = "(aW)"
        Me.tsAGListeriaMonocytogenesAW.ToolTipText = "(aW) Model"
        '
        'tsAGSalmonellaSPP
        '
        Me.tsAGSalmonellaSPP.Name = "tsAGSalmonellaSPP"
        Me.tsAGSalmonellaSPP.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaSPP.Tag = "5"
        Me.tsAGSalmonellaSPP.Text = "Salmonella Spp. (Broth Culture)"
        Me.tsAGSalmonellaSPP.ToolTipText = "Salmonella Spp. (Broth Culture) Model"
        '
        'tsAGSalmonellaDublinChickenBurgers
        '
        Me.tsAGSalmonellaDublinChickenBurgers.Name = "tsAGSalmonellaDublinChickenBurgers"
        Me.tsAGSalmonellaDublinChickenBurgers.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaDublinChickenBurgers.Tag = "202640"
        Me.tsAGSalmonellaDublinChickenBurgers.Text = "Salmonella Dublin - Ground Chicken Burgers"
        Me.tsAGSalmonellaDublinChickenBurgers.ToolTipText = "Salmonella Dublin in Sterile Ground Chicken Burgers"
        '
        'tsAGSalmonellaEnteritidisChickenBurgers
        '
        Me.tsAGSalmonellaEnteritidisChickenBurgers.Name = "tsAGSalmonellaEnteritidisChickenBurgers"
        Me.tsAGSalmonellaEnteritidisChickenBurgers.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaEnteritidisChickenBurgers.Tag = "202638"
        Me.tsAGSalmonellaEnteritidisChickenBurgers.Text = "Salmonella Enteritidis - Ground Chicken Burgers"
        Me.tsAGSalmonellaEnteritidisChickenBurgers.ToolTipText = "Salmonella Enteritidis in Sterile Ground Chicken Burgers"
        '
        'tsAGSalmonellaTyphimuriumChickenBurgers
        '
        Me.tsAGSalmonellaTyphimuriumChickenBurgers.Name = "tsAGSalmonellaTyphimuriumChickenBurgers"
        Me.tsAGSalmonellaTyphimuriumChickenBurgers.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaTyphimuriumChickenBurgers.Tag = "202639"
        Me.tsAGSalmonellaTyphimuriumChickenBurgers.Text = "Salmonella Typhimurium - Ground Chicken Burgers"
        Me.tsAGSalmonellaTyphimuriumChickenBurgers.ToolTipText = "Salmonella Typhimurium in Sterile Ground Chicken Burgers"
        '
        'tsAGSalmonellaTyphimuriumPH
        '
        Me.tsAGSalmonellaTyphimuriumPH.Name = "tsAGSalmonellaTyphimuriumPH"
        Me.tsAGSalmonellaTyphimuriumPH.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaTyphimuriumPH.Tag = "6"
        Me.tsAGSalmonellaTyphimuriumPH.Text = "Salmonella Typhimurium (Broth Culture) (Previous Growth pH)"
        Me.tsAGSalmonellaTyphimuriumPH.ToolTipText = "Salmonella Typhimurium (Broth Culture) (Previous Growth pH) Model"
        '
        'tsAGSalmonellaTyphimuriumGroundChickenMicroflora
        '
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora.Name = "tsAGSalmonellaTyphimuriumGroundChickenMicroflora"
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora.Tag = "202501"
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora.Text = "Salmonella Typhimurium - Ground Chicken (Microflora)"
        Me.tsAGSalmonellaTyphimuriumGroundChickenMicroflora.ToolTipText = "Salmonella Typhimurium - Ground Chicken (Microflora)"
        '
        'tsAGSalmonellaTyphimuriumTemp
        '
        Me.tsAGSalmonellaTyphimuriumTemp.Name = "tsAGSalmonellaTyphimuriumTemp"
        Me.tsAGSalmonellaTyphimuriumTemp.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaTyphimuriumTemp.Tag = "11"
        Me.tsAGSalmonellaTyphimuriumTemp.Text = "Salmonella Typhimurium - Sterile Chicken Breast (Prev. Temp)"
        Me.tsAGSalmonellaTyphimuriumTemp.ToolTipText = "Salmonella Typhimurium - Sterile Chicken Breast (Prev. Temp) Model"
        '
        'tsAGSalmonellaTyphimuriumNaCl
        '
        Me.tsAGSalmonellaTyphimuriumNaCl.Name = "tsAGSalmonellaTyphimuriumNaCl"
        Me.tsAGSalmonellaTyphimuriumNaCl.Size = New System.Drawing.Size(406, 22)
        Me.tsAGSalmonellaTyphimuriumNaCl.Tag = "10"
        Me.tsAGSalmonellaTyphimuriumNaCl.Text = "Salmonella typhimurium - Sterile Chicken Breast (Prev. NaCl)"
        Me.tsAGSalmonellaTyphimuriumNaCl.ToolTipText = "Salmonella typhimurium - Sterile Chicken Breast (Prev. NaCl) Model"
        '
        'tsAGShigellaFlexneri
        '
        Me.tsAGShigellaFlexneri.Name = "tsAGShigellaFlexneri"
        Me.tsAGShigellaFlexneri.Size = New System.Drawing.Size(406, 22)
        Me.tsAGShigellaFlexneri.Tag = "7"
        Me.tsAGShigellaFlexneri.Text = "Shigella Flexneri (Broth Culture)"
        Me.tsAGShigellaFlexneri.ToolTipText = "Shigella Flexneri (Broth Culture) Model"
        '
        'tsAGStaphylococcusAureus
        '
        Me.tsAGStaphylococcusAureus.Name = "tsAGStaphylococcusAureus"
        Me.tsAGStaphylococcusAureus.Size = New System.Drawing.Size(406, 22)
        Me.tsAGStaphylococcusAureus.Tag = "8"
        Me.tsAGStaphylococcusAureus.Text = "Staphylococcus Aureus (Broth Culture)"
        Me.tsAGStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus (Broth Culture) Model"
        '
        'tsAGYersiniaEnterocolitica
        '
        Me.tsAGYersiniaEnterocolitica.Name = "tsAGYersiniaEnterocolitica"
        Me.tsAGYersiniaEnterocolitica.Size = New System.Drawing.Size(406, 22)
        Me.tsAGYersiniaEnterocolitica.Tag = "9"
        Me.tsAGYersiniaEnterocolitica.Text = "Yersinia Enterocolitica (Broth Culture)"
        Me.tsAGYersiniaEnterocolitica.ToolTipText = "Yersinia Enterocolitica (Broth Culture) Model"
        '
        'toolAnaerobicGrowth
        '
        Me.toolAnaerobicGrowth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAnGAeromonasHydrophila, Me.tsAnGBacillusCereus, Me.tsAnGClostridiumPerfringens, Me.tsAnGEscherichiaColi, Me.tsAnGListeriaMonocytogenes, Me.tsAnGShigellaFlexneri, Me.tsAnGStaphylococcusAureus})
        Me.toolAnaerobicGrowth.Image = CType(resources.GetObject("toolAnaerobicGrowth.Image"), System.Drawing.Image)
        Me.toolAnaerobicGrowth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAnaerobicGrowth.Name = "toolAnaerobicGrowth"
        Me.toolAnaerobicGrowth.Size = New System.Drawing.Size(93, 22)
        Me.toolAnaerobicGrowth.Text = "Anaerobic"
        Me.toolAnaerobicGrowth.ToolTipText = "Anaerobic Model"
        '
        'tsAnGAeromonasHydrophila
        '
        Me.tsAnGAeromonasHydrophila.Name = "tsAnGAeromonasHydrophila"
        Me.tsAnGAeromonasHydrophila.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGAeromonasHydrophila.Tag = "12"
        Me.tsAnGAeromonasHydrophila.Text = "Aeromonas Hydrophila (Broth Culture)"
        Me.tsAnGAeromonasHydrophila.ToolTipText = "Aeromonas Hydrophila (Broth Culture) Model"
        '
        'tsAnGBacillusCereus
        '
        Me.tsAnGBacillusCereus.Name = "tsAnGBacillusCereus"
        Me.tsAnGBacillusCereus.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGBacillusCereus.Tag = "13"
        Me.tsAnGBacillusCereus.Text = "Bacillus Cereus (vegetative) (Broth Culture)"
        Me.tsAnGBacillusCereus.ToolTipText = "Bacillus Cereus (vegetative) (Broth Culture) Model"
        '
        'tsAnGClostridiumPerfringens
        '
        Me.tsAnGClostridiumPerfringens.Name = "tsAnGClostridiumPerfringens"
        Me.tsAnGClostridiumPerfringens.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGClostridiumPerfringens.Tag = "14"
        Me.tsAnGClostridiumPerfringens.Text = "Clostridium Perfringens (Broth Culture)"
        Me.tsAnGClostridiumPerfringens.ToolTipText = "Clostridium Perfringens (Broth Culture) Model"
        '
        'tsAnGEscherichiaColi
        '
        Me.tsAnGEscherichiaColi.Name = "tsAnGEscherichiaColi"
        Me.tsAnGEscherichiaColi.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGEscherichiaColi.Tag = "15"
        Me.tsAnGEscherichiaColi.Text = "Escherichia Coli O157:H7 (Broth Culture)"
        Me.tsAnGEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7 (Broth Culture) Model"
        '
        'tsAnGListeriaMonocytogenes
        '
        Me.tsAnGListeriaMonocytogenes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAnGListeriaMonocytogenesNaCl, Me.tsAnGListeriaMonocytogenesAW})
        Me.tsAnGListeriaMonocytogenes.Name = "tsAnGListeriaMonocytogenes"
        Me.tsAnGListeriaMonocytogenes.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGListeriaMonocytogenes.Tag = ""
        Me.tsAnGListeriaMonocytogenes.Text = "Listeria Monocytogenes (Broth Culture)"
        Me.tsAnGListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Broth Culture) Model"
        '
        'tsAnGListeriaMonocytogenesNaCl
        '
        Me.tsAnGListeriaMonocytogenesNaCl.Name = "tsAnGListeriaMonocytogenesNaCl"
        Me.tsAnGListeriaMonocytogenesNaCl.Size = New System.Drawing.Size(100, 22)
        Me.tsAnGListeriaMonocytogenesNaCl.Tag = "16"
        Me.tsAnGListeriaMonocytogenesNaCl.Text = "NaCl"
        Me.tsAnGListeriaMonocytogenesNaCl.ToolTipText = "NaCl Model"
        '
        'tsAnGListeriaMonocytogenesAW
        '
        Me.tsAnGListeriaMonocytogenesAW.Name = "tsAnGListeriaMonocytogenesAW"
        Me.tsAnGListeriaMonocytogenesAW.Size = New System.Drawing.Size(100, 22)
        Me.tsAnGListeriaMonocytogenesAW.Tag = "17"
        Me.tsAnGListeriaMonocytogenesAW.Text = "aW"
        Me.tsAnGListeriaMonocytogenesAW.ToolTipText = "aW Model"
        '
        'tsAnGShigellaFlexneri
        '
        Me.tsAnGShigellaFlexneri.Name = "tsAnGShigellaFlexneri"
        Me.tsAnGShigellaFlexneri.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGShigellaFlexneri.Tag = "18"
        Me.tsAnGShigellaFlexneri.Text = "Shigella Flexneri (Broth Culture)"
        Me.tsAnGShigellaFlexneri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsAnGShigellaFlexneri.ToolTipText = "Shigella Flexneri (Broth Culture) Model"
        '
        'tsAnGStaphylococcusAureus
        '
        Me.tsAnGStaphylococcusAureus.Name = "tsAnGStaphylococcusAureus"
        Me.tsAnGStaphylococcusAureus.Size = New System.Drawing.Size(300, 22)
        Me.tsAnGStaphylococcusAureus.Tag = "19"
        Me.tsAnGStaphylococcusAureus.Text = "Staphylococcus Aureus (Broth Culture)"
        Me.tsAnGStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus (Broth Culture) Model"
        '
        'toolCooling
        '
        Me.toolCooling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCBacillusCereusBeans, Me.tsCBacillusCereusPasta, Me.tsCBacillusCereusRice, Me.tsCClostridiumBotulinum, Me.tsCClostridiumBotulinumCookedGroundChicken, Me.tsCClostridiumBotulinumCookedGroundPork, Me.tsCClostridiumBotulinumUncuredGroundBeef, Me.tsCClostridiumPerfringensBeefBroth, Me.tsCClostridiumPerfringensCookedBeef, Me.tsCClostridiumPerfringensCuredBeef, Me.tsCClostridiumPerfringensUncuredBeef, Me.tsCClostridiumPerfringensCuredChicken, Me.tsCClostridiumPerfringensUncuredChicken, Me.tsCClostridiumBotulinumCookedCuredPork, Me.tsCClostridiumPerfringensCookedPork, Me.tsCClostridiumPerfringensUncuredPork})
        Me.toolCooling.Image = CType(resources.GetObject("toolCooling.Image"), System.Drawing.Image)
        Me.toolCooling.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCooling.Name = "toolCooling"
        Me.toolCooling.Size = New System.Drawing.Size(81, 22)
        Me.toolCooling.Text = "Cooling"
        Me.toolCooling.ToolTipText = "Cooling Model"
        '
        'tsCBacillusCereusBeans
        '
        Me.tsCBacillusCereusBeans.Name = "tsCBacillusCereusBeans"
        Me.tsCBacillusCereusBeans.Size = New System.Drawing.Size(414, 22)
        Me.tsCBacillusCereusBeans.Tag = "2021161"
        Me.tsCBacillusCereusBeans.Text = "Bacillus Cereus - Cooling Cooked Beans"
        Me.tsCBacillusCereusBeans.ToolTipText = "Bacillus Cereus - Cooling Cooked Beans"
        '
        'tsCBacillusCereusPasta
        '
        Me.tsCBacillusCereusPasta.Name = "tsCBacillusCereusPasta"
        Me.tsCBacillusCereusPasta.Size = New System.Drawing.Size(414, 22)
        Me.tsCBacillusCereusPasta.Tag = "2021171"
        Me.tsCBacillusCereusPasta.Text = "Bacillus Cereus - Cooling Cooked Pasta"
        Me.tsCBacillusCereusPasta.ToolTipText = "Bacillus Cereus - Cooling Cooked Pasta"
        '
        'tsCBacillusCereusRice
        '
        Me.tsCBacillusCereusRice.Name = "tsCBacillusCereusRice"
        Me.tsCBacillusCereusRice.Size = New System.Drawing.Size(414, 22)
        Me.tsCBacillusCereusRice.Tag = "2021166"
        Me.tsCBacillusCereusRice.Text = "Bacillus Cereus - Cooling Cooked Rice"
        Me.tsCBacillusCereusRice.ToolTipText = "Bacillus Cereus - Cooling Cooked Rice"
        '
        'tsCClostridiumBotulinum
        '
        Me.tsCClostridiumBotulinum.Name = "tsCClostridiumBotulinum"
        Me.tsCClostridiumBotulinum.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumBotulinum.Tag = "27"
        Me.tsCClostridiumBotulinum.Text = "Clostridium Botulinum - Cooling Broth Culture"
        Me.tsCClostridiumBotulinum.ToolTipText = "Clostridium Botulinum - Cooling Broth Culture Model"
        '
        'tsCClostridiumBotulinumCookedGroundChicken
        '
        Me.tsCClostridiumBotulinumCookedGroundChicken.Name = "tsCClostridiumBotulinumCookedGroundChicken"
        Me.tsCClostridiumBotulinumCookedGroundChicken.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumBotulinumCookedGroundChicken.Tag = "2022184"
        Me.tsCClostridiumBotulinumCookedGroundChicken.Text = "Clostridium Botulinum - Cooling Cooked Ground Chicken"
        '
        'tsCClostridiumBotulinumCookedGroundPork
        '
        Me.tsCClostridiumBotulinumCookedGroundPork.Name = "tsCClostridiumBotulinumCookedGroundPork"
        Me.tsCClostridiumBotulinumCookedGroundPork.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumBotulinumCookedGroundPork.Tag = "2022185"
        Me.tsCClostridiumBotulinumCookedGroundPork.Text = "Clostridium Botulinum - Cooling Cooked Ground Pork"
        '
        'tsCClostridiumBotulinumUncuredGroundBeef
        '
        Me.tsCClostridiumBotulinumUncuredGroundBeef.Name = "tsCClostridiumBotulinumUncuredGroundBeef"
        Me.tsCClostridiumBotulinumUncuredGroundBeef.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumBotulinumUncuredGroundBeef.Tag = "2021179"
        Me.tsCClostridiumBotulinumUncuredGroundBeef.Text = "Clostridium Botulinum - Cooling Uncured Ground Beef"
        Me.tsCClostridiumBotulinumUncuredGroundBeef.ToolTipText = "Clostridium Botulinum - Cooling Uncured Ground Beef"
        '
        'tsCClostridiumPerfringensBeefBroth
        '
        Me.tsCClostridiumPerfringensBeefBroth.Name = "tsCClostridiumPerfringensBeefBroth"
        Me.tsCClostridiumPerfringensBeefBroth.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensBeefBroth.Tag = "28"
        Me.tsCClostridiumPerfringensBeefBroth.Text = "Clostridium Perfringens - Cooling Beef Broth"
        Me.tsCClostridiumPerfringensBeefBroth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsCClostridiumPerfringensBeefBroth.ToolTipText = "Clostridium Perfringens - Cooling Beef Broth Model"
        Me.tsCClostridiumPerfringensBeefBroth.Visible = False
        '
        'tsCClostridiumPerfringensCookedBeef
        '
        Me.tsCClostridiumPerfringensCookedBeef.Name = "tsCClostridiumPerfringensCookedBeef"
        Me.tsCClostridiumPerfringensCookedBeef.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensCookedBeef.Tag = "202503"
        Me.tsCClostridiumPerfringensCookedBeef.Text = "Clostridium Perfringens - Cooling Beef (Cooked)"
        Me.tsCClostridiumPerfringensCookedBeef.ToolTipText = "Clostridium Perfringens - Cooling Beef (Cooked)"
        '
        'tsCClostridiumPerfringensCuredBeef
        '
        Me.tsCClostridiumPerfringensCuredBeef.Name = "tsCClostridiumPerfringensCuredBeef"
        Me.tsCClostridiumPerfringensCuredBeef.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensCuredBeef.Tag = "29"
        Me.tsCClostridiumPerfringensCuredBeef.Text = "Clostridium Perfringens - Cooling Beef (Cured)"
        Me.tsCClostridiumPerfringensCuredBeef.ToolTipText = "Clostridium Perfringens - Cooling Beef (Cured)"
        '
        'tsCClostridiumPerfringensUncuredBeef
        '
        Me.tsCClostridiumPerfringensUncuredBeef.Name = "tsCClostridiumPerfringensUncuredBeef"
        Me.tsCClostridiumPerfringensUncuredBeef.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensUncuredBeef.Tag = "2024321"
        Me.tsCClostridiumPerfringensUncuredBeef.Text = "Clostridium Perfringens - Cooling Beef (Uncured)"
        Me.tsCClostridiumPerfringensUncuredBeef.ToolTipText = "Clostridium Perfringens - Cooling Beef (Uncured)"
        '
        'tsCClostridiumPerfringensCuredChicken
        '
        Me.tsCClostridiumPerfringensCuredChicken.Name = "tsCClostridiumPerfringensCuredChicken"
        Me.tsCClostridiumPerfringensCuredChicken.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensCuredChicken.Tag = "30"
        Me.tsCClostridiumPerfringensCuredChicken.Text = "Clostridium Perfringens - Cooling Chicken (Cured)"
        Me.tsCClostridiumPerfringensCuredChicken.ToolTipText = "Clostridium Perfringens - Cooling Cured Chicken Model"
        '
        'tsCClostridiumPerfringensUncuredChicken
        '
        Me.tsCClostridiumPerfringensUncuredChicken.Name = "tsCClostridiumPerfringensUncuredChicken"
        Me.tsCClostridiumPerfringensUncuredChicken.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensUncuredChicken.Tag = "2024322"
        Me.tsCClostridiumPerfringensUncuredChicken.Text = "Clostridium Perfringens - Cooling Chicken (Uncured)"
        Me.tsCClostridiumPerfringensUncuredChicken.ToolTipText = "Clostridium Perfringens - Cooling Chicken (Uncured)"
        '
        'tsCClostridiumBotulinumCookedCuredPork
        '
        Me.tsCClostridiumBotulinumCookedCuredPork.Name = "tsCClostridiumBotulinumCookedCuredPork"
        Me.tsCClostridiumBotulinumCookedCuredPork.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumBotulinumCookedCuredPork.Tag = "202502"
        Me.tsCClostridiumBotulinumCookedCuredPork.Text = "Clostridium Perfringens - Cooling Pork (Cooked, Cured)"
        Me.tsCClostridiumBotulinumCookedCuredPork.ToolTipText = "Clostridium Botulinum - Cooling Cooked Cured Pork"
        '
        'tsCClostridiumPerfringensCookedPork
        '
        Me.tsCClostridiumPerfringensCookedPork.Name = "tsCClostridiumPerfringensCookedPork"
        Me.tsCClostridiumPerfringensCookedPork.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensCookedPork.Tag = "2022183"
        Me.tsCClostridiumPerfringensCookedPork.Text = "Clostridium Perfringens - Cooling Pork (Cooked, Supplemented)"
        Me.tsCClostridiumPerfringensCookedPork.ToolTipText = "Clostridium Perfringens - Cooling Cooked Pork Model"
        '
        'tsCClostridiumPerfringensUncuredPork
        '
        Me.tsCClostridiumPerfringensUncuredPork.Name = "tsCClostridiumPerfringensUncuredPork"
        Me.tsCClostridiumPerfringensUncuredPork.Size = New System.Drawing.Size(414, 22)
        Me.tsCClostridiumPerfringensUncuredPork.Tag = "2024323"
        Me.tsCClostridiumPerfringensUncuredPork.Text = "Clostridium Perfringens - Cooling Pork (Uncured)"
        Me.tsCClostridiumPerfringensUncuredPork.ToolTipText = "Clostridium Perfringens - Cooling Pork (Uncured)"
        '
        'toolSurvival
        '
        Me.toolSurvival.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSEscherichiaColi, Me.tsSListeriaMonocytogenes, Me.tsSSalmonellaSPP, Me.tsSStaphylococcusAureus})
        Me.toolSurvival.Image = CType(resources.GetObject("toolSurvival.Image"), System.Drawing.Image)
        Me.toolSurvival.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSurvival.Name = "toolSurvival"
        Me.toolSurvival.Size = New System.Drawing.Size(80, 22)
        Me.toolSurvival.Text = "Survival"
        Me.toolSurvival.ToolTipText = "Survival Model"
        '
        'tsSEscherichiaColi
        '
        Me.tsSEscherichiaColi.Name = "tsSEscherichiaColi"
        Me.tsSEscherichiaColi.Size = New System.Drawing.Size(282, 22)
        Me.tsSEscherichiaColi.Tag = "23"
        Me.tsSEscherichiaColi.Text = "Escherichia Coli (Broth Culture) "
        Me.tsSEscherichiaColi.ToolTipText = "Escherichia Coli (Broth Culture)  Model"
        '
        'tsSListeriaMonocytogenes
        '
        Me.tsSListeriaMonocytogenes.Name = "tsSListeriaMonocytogenes"
        Me.tsSListeriaMonocytogenes.Size = New System.Drawing.Size(282, 22)
        Me.tsSListeriaMonocytogenes.Tag = "24"
        Me.tsSListeriaMonocytogenes.Text = "Listeria Monocytogenes (Broth Culture)"
        Me.tsSListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Broth Culture) Model"
        '
        'tsSSalmonellaSPP
        '
        Me.tsSSalmonellaSPP.Name = "tsSSalmonellaSPP"
        Me.tsSSalmonellaSPP.Size = New System.Drawing.Size(282, 22)
        Me.tsSSalmonellaSPP.Tag = "25"
        Me.tsSSalmonellaSPP.Text = "Salmonella Spp. (Broth Culture)"
        Me.tsSSalmonellaSPP.ToolTipText = "Salmonella Spp. (Broth Culture) Model"
        '
        'tsSStaphylococcusAureus
        '
        Me.tsSStaphylococcusAureus.Name = "tsSStaphylococcusAureus"
        Me.tsSStaphylococcusAureus.Size = New System.Drawing.Size(282, 22)
        Me.tsSStaphylococcusAureus.Tag = "26"
        Me.tsSStaphylococcusAureus.Text = "Staphylococcus Aureus (Broth Culture)"
        Me.tsSStaphylococcusAureus.ToolTipText = "Staphylococcus Aureus (Broth Culture) Model"
        '
        'toolHeat
        '
        Me.toolHeat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsHBacillusCereusSporesRice, Me.tsHNonproteolyticClostridiumBotulinum, Me.tsHEscherichiaColiGC, Me.tsHEscherichiaColiGB, Me.tsHEscherichiaColi, Me.tsHListeriaMonocytogenesGBApple, Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL, Me.tsHListeriaMonocytogenesInGroundBeefSousvide, Me.tsHListeriaMonocytogenes, Me.tsHListeriaMonocytogenesTurkey, Me.tsHSalmonellaSppInGroundChicken, Me.tsHSalmonellaSppInGroundChickenCinCarv, Me.tsHSalmonellaSppInMeatJerky, Me.tsHSalmonellaSPP})
        Me.toolHeat.Image = CType(resources.GetObject("toolHeat.Image"), System.Drawing.Image)
        Me.toolHeat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolHeat.Name = "toolHeat"
        Me.toolHeat.Size = New System.Drawing.Size(129, 22)
        Me.toolHeat.Text = "Heat Inactivation"
        Me.toolHeat.ToolTipText = "Heat Inactivation Model"
        '
        'tsHBacillusCereusSporesRice
        '
        Me.tsHBacillusCereusSporesRice.Name = "tsHBacillusCereusSporesRice"
        Me.tsHBacillusCereusSporesRice.Size = New System.Drawing.Size(484, 22)
        Me.tsHBacillusCereusSporesRice.Tag = "2021177"
        Me.tsHBacillusCereusSporesRice.Text = "Bacillus cereus spores during cooking of rice"
        Me.tsHBacillusCereusSporesRice.ToolTipText = "Bacillus cereus spores during cooking of rice"
        '
        'tsHNonproteolyticClostridiumBotulinum
        '
        Me.tsHNonproteolyticClostridiumBotulinum.Name = "tsHNonproteolyticClostridiumBotulinum"
        Me.tsHNonproteolyticClostridiumBotulinum.Size = New System.Drawing.Size(484, 22)
        Me.tsHNonproteolyticClostridiumBotulinum.Tag = "20"
        Me.tsHNonproteolyticClostridiumBotulinum.Text = "Non-Proteolytic Clostridium Botulinum (Turkey Slurry)"
        Me.tsHNonproteolyticClostridiumBotulinum.ToolTipText = "Non-Proteolytic Clostridium Botulinum (Turkey Slurry) Model"
        '
        'tsHEscherichiaColiGC
        '
        Me.tsHEscherichiaColiGC.Name = "tsHEscherichiaColiGC"
        Me.tsHEscherichiaColiGC.Size = New System.Drawing.Size(484, 22)
        Me.tsHEscherichiaColiGC.Tag = "2023151"
        Me.tsHEscherichiaColiGC.Text = "Escherichia Coli O104:H4 (Ground Chicken)"
        Me.tsHEscherichiaColiGC.ToolTipText = "scherichia Coli O104:H4 (Ground Chicken)"
        Me.tsHEscherichiaColiGC.Visible = False
        '
        'tsHEscherichiaColiGB
        '
        Me.tsHEscherichiaColiGB.Name = "tsHEscherichiaColiGB"
        Me.tsHEscherichiaColiGB.Size = New System.Drawing.Size(484, 22)
        Me.tsHEscherichiaColiGB.Tag = "2021135"
        Me.tsHEscherichiaColiGB.Text = "Escherichia Coli O157:H7 (Ground Beef)"
        Me.tsHEscherichiaColiGB.ToolTipText = "Escherichia Coli O157:H7 (Ground Beef)"
        '
        'tsHEscherichiaColi
        '
        Me.tsHEscherichiaColi.Name = "tsHEscherichiaColi"
        Me.tsHEscherichiaColi.Size = New System.Drawing.Size(484, 22)
        Me.tsHEscherichiaColi.Tag = "21"
        Me.tsHEscherichiaColi.Text = "Escherichia Coli O157:H7 (Simulated Beef Gravy)"
        Me.tsHEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7 (Simulated Beef Gravy) Model"
        '
        'tsHListeriaMonocytogenesGBApple
        '
        Me.tsHListeriaMonocytogenesGBApple.Name = "tsHListeriaMonocytogenesGBApple"
        Me.tsHListeriaMonocytogenesGBApple.Size = New System.Drawing.Size(484, 22)
        Me.tsHListeriaMonocytogenesGBApple.Tag = "202111"
        Me.tsHListeriaMonocytogenesGBApple.Text = "Listeria Monocytogenes (Ground Beef  - NaCL, Apple)"
        Me.tsHListeriaMonocytogenesGBApple.ToolTipText = "Listeria Monocytogenes (Ground Beef  - NaCL, Apple)"
        '
        'tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL
        '
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Name = "tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL"
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Size = New System.Drawing.Size(484, 22)
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Tag = "2021131"
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Text = "Listeria Monocytogenes in (Ground Beef - NaCl, Sodium Pyrophosphate, NaL)"
        Me.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.ToolTipText = "Listeria monocytogenes in (Ground Beef - NaCl, Sodium Pyrophosphate, NaL)"
        '
        'tsHListeriaMonocytogenesInGroundBeefSousvide
        '
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide.Name = "tsHListeriaMonocytogenesInGroundBeefSousvide"
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide.Size = New System.Drawing.Size(484, 22)
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide.Tag = "2022176"
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide.Text = "Listeria Monocytongenes (Ground Beef - Sous-vide)"
        Me.tsHListeriaMonocytogenesInGroundBeefSousvide.ToolTipText = "Listeria Monocytogenes (Ground Beef  - Sous-vide)"
        '
        'tsHListeriaMonocytogenes
        '
        Me.tsHListeriaMonocytogenes.Name = "tsHListeriaMonocytogenes"
        Me.tsHListeriaMonocytogenes.Size = New System.Drawing.Size(484, 22)
        Me.tsHListeriaMonocytogenes.Tag = "22"
        Me.tsHListeriaMonocytogenes.Text = "Listeria Monocytogenes (Simulated Beef Gravy)"
        Me.tsHListeriaMonocytogenes.ToolTipText = "Listeria Monocytogenes (Simulated Beef Gravy) Model"
        '
        'tsHListeriaMonocytogenesTurkey
        '
        Me.tsHListeriaMonocytogenesTurkey.Name = "tsHListeriaMonocytogenesTurkey"
        Me.tsHListeriaMonocytogenesTurkey.Size = New System.Drawing.Size(484, 22)
        Me.tsHListeriaMonocytogenesTurkey.Tag = "202110"
        Me.tsHListeriaMonocytogenesTurkey.Text = "Listeria Monocytogenes in Turkey"
        Me.tsHListeriaMonocytogenesTurkey.ToolTipText = "Listeria Monocytogenes in Turkey"
        '
        'tsHSalmonellaSppInGroundChicken
        '
        Me.tsHSalmonellaSppInGroundChicken.Name = "tsHSalmonellaSppInGroundChicken"
        Me.tsHSalmonellaSppInGroundChicken.Size = New System.Drawing.Size(484, 22)
        Me.tsHSalmonellaSppInGroundChicken.Tag = "2022129"
        Me.tsHSalmonellaSppInGroundChicken.Text = "Salmonella spp. in Ground Chicken"
        Me.tsHSalmonellaSppInGroundChicken.ToolTipText = "Salmonella spp. in Ground Chicken"
        '
        'tsHSalmonellaSppInGroundChickenCinCarv
        '
        Me.tsHSalmonellaSppInGroundChickenCinCarv.Name = "tsHSalmonellaSppInGroundChickenCinCarv"
        Me.tsHSalmonellaSppInGroundChickenCinCarv.Size = New System.Drawing.Size(484, 22)
        Me.tsHSalmonellaSppInGroundChickenCinCarv.Tag = "2023118"
        Me.tsHSalmonellaSppInGroundChickenCinCarv.Text = "Salmonella Spp. in Ground Chicken (trans-Cinnamaldehyde and Carvacrol)"
        Me.tsHSalmonellaSppInGroundChickenCinCarv.ToolTipText = "Salmonella Spp. in Ground Chicken (trans-Cinnamaldehyde and Carvacrol)"
        '
        'tsHSalmonellaSppInMeatJerky
        '
        Me.tsHSalmonellaSppInMeatJerky.Name = "tsHSalmonellaSppInMeatJerky"
        Me.tsHSalmonellaSppInMeatJerky.Size = New System.Drawing.Size(484, 22)
        Me.tsHSalmonellaSppInMeatJerky.Tag = "2021149"
        Me.tsHSalmonellaSppInMeatJerky.Text = "Salmonella spp. in Meat Jerky"
        Me.tsHSalmonellaSppInMeatJerky.ToolTipText = "Salmonella spp. in Meat Jerky"
        '
        'tsHSalmonellaSPP
        '
        Me.tsHSalmonellaSPP.Enabled = False
        Me.tsHSalmonellaSPP.Name = "tsHSalmonellaSPP"
        Me.tsHSalmonellaSPP.Size = New System.Drawing.Size(484, 22)
        Me.tsHSalmonellaSPP.Tag = "MenuItem187"
        Me.tsHSalmonellaSPP.Text = "Salmonella Spp. (Ground Beef)"
        Me.tsHSalmonellaSPP.ToolTipText = "Salmonella Spp. (Ground Beef) Model"
        '
        'toolIrradiation
        '
        Me.toolIrradiation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsISalmonellaTyphimurium, Me.tsIEscherichiaColi, Me.tsINormalFlora})
        Me.toolIrradiation.Image = CType(resources.GetObject("toolIrradiation.Image"), System.Drawing.Image)
        Me.toolIrradiation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolIrradiation.Name = "toolIrradiation"
        Me.toolIrradiation.Size = New System.Drawing.Size(93, 22)
        Me.toolIrradiation.Text = "Irradiation"
        Me.toolIrradiation.ToolTipText = "Irradiation Model"
        '
        'tsISalmonellaTyphimurium
        '
        Me.tsISalmonellaTyphimurium.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSTSterileDebonedChickenMeat, Me.tsSTNonSterileDebonedChickenMeat, Me.tsSTNonSterileChickenLegs})
        Me.tsISalmonellaTyphimurium.Name = "tsISalmonellaTyphimurium"
        Me.tsISalmonellaTyphimurium.Size = New System.Drawing.Size(299, 22)
        Me.tsISalmonellaTyphimurium.Tag = "MenuItem188"
        Me.tsISalmonellaTyphimurium.Text = "Salmonella Typhimurium"
        Me.tsISalmonellaTyphimurium.ToolTipText = "Salmonella Typhimurium Model"
        '
        'tsSTSterileDebonedChickenMeat
        '
        Me.tsSTSterileDebonedChickenMeat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AirToolStripMenuItem1, Me.VacuumToolStripMenuItem1})
        Me.tsSTSterileDebonedChickenMeat.Name = "tsSTSterileDebonedChickenMeat"
        Me.tsSTSterileDebonedChickenMeat.Size = New System.Drawing.Size(333, 22)
        Me.tsSTSterileDebonedChickenMeat.Tag = "MenuItem189"
        Me.tsSTSterileDebonedChickenMeat.Text = "Sterile, mechanically deboned chicken meat"
        '
        'AirToolStripMenuItem1
        '
        Me.AirToolStripMenuItem1.Name = "AirToolStripMenuItem1"
        Me.AirToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.AirToolStripMenuItem1.Tag = "31"
        Me.AirToolStripMenuItem1.Text = "Air"
        '
        'VacuumToolStripMenuItem1
        '
        Me.VacuumToolStripMenuItem1.Name = "VacuumToolStripMenuItem1"
        Me.VacuumToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.VacuumToolStripMenuItem1.Tag = "32"
        Me.VacuumToolStripMenuItem1.Text = "Vacuum"
        '
        'tsSTNonSterileDebonedChickenMeat
        '
        Me.tsSTNonSterileDebonedChickenMeat.Name = "tsSTNonSterileDebonedChickenMeat"
        Me.tsSTNonSterileDebonedChickenMeat.Size = New System.Drawing.Size(333, 22)
        Me.tsSTNonSterileDebonedChickenMeat.Tag = "33"
        Me.tsSTNonSterileDebonedChickenMeat.Text = "Non-sterile, mechanically deboned chicken meat"
        '
        'tsSTNonSterileChickenLegs
        '
        Me.tsSTNonSterileChickenLegs.Name = "tsSTNonSterileChickenLegs"
        Me.tsSTNonSterileChickenLegs.Size = New System.Drawing.Size(333, 22)
        Me.tsSTNonSterileChickenLegs.Tag = "34"
        Me.tsSTNonSterileChickenLegs.Text = "Non-sterile chicken legs"
        '
        'tsIEscherichiaColi
        '
        Me.tsIEscherichiaColi.Name = "tsIEscherichiaColi"
        Me.tsIEscherichiaColi.Size = New System.Drawing.Size(299, 22)
        Me.tsIEscherichiaColi.Tag = "36"
        Me.tsIEscherichiaColi.Text = "Escherichia Coli O157:H7, Beef Tartar, NaCl"
        Me.tsIEscherichiaColi.ToolTipText = "Escherichia Coli O157:H7, Beef Tartar, NaCl Model"
        '
        'tsINormalFlora
        '
        Me.tsINormalFlora.Name = "tsINormalFlora"
        Me.tsINormalFlora.Size = New System.Drawing.Size(299, 22)
        Me.tsINormalFlora.Tag = "35"
        Me.tsINormalFlora.Text = "Normal Flora, Non-sterile Chicken Legs"
        Me.tsINormalFlora.ToolTipText = "Normal Flora, Non-sterile Chicken Legs Model"
        '
        'toolCB
        '
        Me.toolCB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCBProteolyticClostridium, Me.tsCBNonProteolytic})
        Me.toolCB.Image = CType(resources.GetObject("toolCB.Image"), System.Drawing.Image)
        Me.toolCB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCB.Name = "toolCB"
        Me.toolCB.Size = New System.Drawing.Size(158, 22)
        Me.toolCB.Text = "C. B. Time to Turbidity"
        Me.toolCB.ToolTipText = "C. B. Time to Turbidity Model"
        '
        'tsCBProteolyticClostridium
        '
        Me.tsCBProteolyticClostridium.Name = "tsCBProteolyticClostridium"
        Me.tsCBProteolyticClostridium.Size = New System.Drawing.Size(468, 22)
        Me.tsCBProteolyticClostridium.Tag = "37"
        Me.tsCBProteolyticClostridium.Text = "Proteolytic Clostridium Botulinum - Time to Turbidity (Broth Culture)"
        Me.tsCBProteolyticClostridium.ToolTipText = "Proteolytic Clostridium Botulinum - Time to Turbidity (Broth Culture) Model"
        '
        'tsCBNonProteolytic
        '
        Me.tsCBNonProteolytic.Name = "tsCBNonProteolytic"
        Me.tsCBNonProteolytic.Size = New System.Drawing.Size(468, 22)
        Me.tsCBNonProteolytic.Tag = "38"
        Me.tsCBNonProteolytic.Text = "Non-Proteolytic Clostridium Botulinum - Time to Turbidity (Broth Culture)"
        Me.tsCBNonProteolytic.ToolTipText = "Non-Proteolytic Clostridium Botulinum - Time to Turbidity (Broth Culture) Model"
        '
        'toolTimeToxinFish
        '
        Me.toolTimeToxinFish.Image = CType(resources.GetObject("toolTimeToxinFish.Image"), System.Drawing.Image)
        Me.toolTimeToxinFish.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolTimeToxinFish.Name = "toolTimeToxinFish"
        Me.toolTimeToxinFish.Size = New System.Drawing.Size(131, 20)
        Me.toolTimeToxinFish.Text = "Time to Toxin (Fish)"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MessageLabel, Me.PMPDate, Me.PMPTime})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 427)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(884, 24)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = False
        Me.MessageLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.MessageLabel.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.MessageLabel.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.MessageLabel.Size = New System.Drawing.Size(611, 19)
        Me.MessageLabel.Spring = True
        Me.MessageLabel.Text = "Ready"
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MessageLabel.ToolTipText = "Ready Model"
        '
        'PMPDate
        '
        Me.PMPDate.AutoSize = False
        Me.PMPDate.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.PMPDate.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.PMPDate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PMPDate.Name = "PMPDate"
        Me.PMPDate.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PMPDate.Size = New System.Drawing.Size(175, 19)
        Me.PMPDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PMPDate.ToolTipText = "Date Model"
        '
        'PMPTime
        '
        Me.PMPTime.AutoSize = False
        Me.PMPTime.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.PMPTime.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.PMPTime.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PMPTime.Name = "PMPTime"
        Me.PMPTime.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PMPTime.Size = New System.Drawing.Size(75, 19)
        Me.PMPTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PMPTime.ToolTipText = "Time Model"
        '
        'panelSplash
        '
        Me.panelSplash.Controls.Add(Me.Panel2)
        Me.panelSplash.Controls.Add(Me.Panel1)
        Me.panelSplash.Location = New System.Drawing.Point(235, 117)
        Me.panelSplash.Name = "panelSplash"
        Me.panelSplash.Size = New System.Drawing.Size(453, 219)
        Me.panelSplash.TabIndex = 10
        Me.panelSplash.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ShowSplash)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 192)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(453, 27)
        Me.Panel2.TabIndex = 11
        '
        'ShowSplash
        '
        Me.ShowSplash.AutoSize = True
        Me.ShowSplash.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowSplash.Location = New System.Drawing.Point(8, 3)
        Me.ShowSplash.Name = "ShowSplash"
        Me.ShowSplash.Size = New System.Drawing.Size(203, 21)
        Me.ShowSplash.TabIndex = 0
        Me.ShowSplash.Text = "Hide splash page on launch"
        Me.ShowSplash.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ApplicationVersion)
        Me.Panel1.Controls.Add(Me.PMPSplash)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(453, 219)
        Me.Panel1.TabIndex = 10
        '
        'ApplicationVersion
        '
        Me.ApplicationVersion.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationVersion.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.ApplicationVersion.Location = New System.Drawing.Point(0, 124)
        Me.ApplicationVersion.Name = "ApplicationVersion"
        Me.ApplicationVersion.Size = New System.Drawing.Size(453, 39)
        Me.ApplicationVersion.TabIndex = 10
        Me.ApplicationVersion.Text = "PMP Version"
        Me.ApplicationVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PMPSplash
        '
        Me.PMPSplash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PMPSplash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PMPSplash.Image = My.Resources.Resources.pmpsplash
        Me.PMPSplash.Location = New System.Drawing.Point(0, 0)
        Me.PMPSplash.Name = "PMPSplash"
        Me.PMPSplash.Size = New System.Drawing.Size(453, 219)
        Me.PMPSplash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PMPSplash.TabIndex = 9
        Me.PMPSplash.TabStop = False
        '
        'PMPTimer
        '
        Me.PMPTimer.Enabled = True
        Me.PMPTimer.Interval = 1000
        '
        'PMPImages
        '
        Me.PMPImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.PMPImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.PMPImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'PMPMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(884, 451)
        Me.Controls.Add(Me.panelSplash)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PMPMenu)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.PMPMenu
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(900, 115)
        Me.Name = "PMPMain"
        Me.Text = "Pathogen Modeling Program"
        Me.ToolTip.SetToolTip(Me, "Pathogen Modelling System Model")
        Me.PMPMenu.ResumeLayout(False)
        Me.PMPMenu.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.panelSplash.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PMPSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
