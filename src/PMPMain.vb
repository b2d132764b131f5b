<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PMPMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form disposes controls through its Controls collection, but components such as the
    ''' timer, the tooltip and the image list are not controls. They need a container like this one
    ''' to be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringens As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEscherichiaColiO157H7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListeriaMonocytogenes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShigellaFlexneri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStaphylococcusAureus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnaerobicListeriaMonocytogenesNaCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnaerobicListeriaMonocytogenesWaterActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureEscherichiaColiO157H7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureListeriaMonocytogenes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureSalmonellaSPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureSalmonellaTyphimurium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureShigellaFlexneri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureStaphylococcusAureus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrothCultureYersiniaEnterocolitica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaTyphimuriumNaCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaTyphimuriumTemp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSurvivalEscherichiaColi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSurvivalListeriaMonocytogenes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSurvivalSalmonellaSPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSurvivalStaphylococcusAureus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingProteolyticClostridiumBotulinum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringens As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaSPPSurvivalBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBMSalmonellatyphimuriumIrradiation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShigellaFlexneriGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShigellaFlexneriGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStaphylococcusAureusGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStaphylococcusAureusGrowthAnaerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSurvivalBrothCultureToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpoilageFloraIrradiationChicken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PMPSplash As System.Windows.Forms.PictureBox
    Friend WithEvents panelSplash As System.Windows.Forms.Panel
    Friend WithEvents PMPDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PMPTime As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This is the Windows Forms timer, not System.Timers.Timer. Tick is raised on the UI thread
    ''' through the message loop, so a handler may update the date and time status labels directly
    ''' without Invoke. While a Tick handler is still running, no other Tick can run, and the window
    ''' does not repaint or respond, so handlers must stay short. Nothing ticks until Enabled is
    ''' True or Start is called.
    ''' </summary>
    Friend WithEvents PMPTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' BackgroundWorker raises DoWork on a thread-pool thread, so a DoWork handler must not read or
    ''' set any control on this form. Results have to come back through ReportProgress or
    ''' RunWorkerCompleted, which run on the thread that called RunWorkerAsync when that thread is
    ''' the UI thread. Calling RunWorkerAsync again while IsBusy is True throws
    ''' InvalidOperationException, so a second start has to wait for the first run to finish.
    ''' </summary>
    Friend WithEvents PMPBackground As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A split button raises ButtonClick when its main face is pressed and shows its drop-down only
    ''' from the arrow. A handler on a drop-down item does not run when the face is pressed, so the
    ''' face needs its own ButtonClick handling.
    ''' </summary>
    Friend WithEvents toolAerobicGrowth As System.Windows.Forms.ToolStripSplitButton
    ''' <summary>
    ''' Toolbar drop-down items are separate objects from the menu items with matching names. A
    ''' ToolStripItem can have only one owner, and adding it to a second strip removes it from the
    ''' first, so the menu and the toolbar each need their own item. If both should open the same
    ''' model, a Handles clause must name both fields, or the toolbar entry does nothing.
    ''' </summary>
    Friend WithEvents tsAGAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGEscherichiaColi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGListeriaMonocytogenes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaSPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaTyphimuriumPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaTyphimuriumTemp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaTyphimuriumNaCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGShigellaFlexneri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGStaphylococcusAureus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGYersiniaEnterocolitica As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Images in an ImageList are addressed by index or by key. Inserting or removing an image
    ''' shifts the index of every image after it, so any item that refers to an image by ImageIndex
    ''' then shows a different picture. Keys do not shift this way.
    ''' </summary>
    Friend WithEvents PMPImages As System.Windows.Forms.ImageList
    Friend WithEvents toolAnaerobicGrowth As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsAnGAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAnGBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAnGClostridiumPerfringens As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumBotulinumCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensBeefCooked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGCookBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensCookedBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaDublinChickenBurgers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaEnteritidisChickenBurgers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAGSalmonellaTyphimuriumChickenBurgers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaDublinCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaEnteritidisCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChickenSalmonellaTyphimuriumCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaTyphimuriumGrowthCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalmonellaDublinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrowthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaDublinGrowthCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalmonellaEnteritidisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a separate item from GrowthToolStripMenuItem. Renaming or removing one leaves the
    ''' other and its handlers unchanged.
    ''' </summary>
    Friend WithEvents GrowthToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalmonellaEnteritidisGrowthCB As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Starts as Nothing. Calling a member such as Length on it before a value is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private PreviousMessage As String
    ''' <summary>
    ''' Starts at 0 when the form is created. Visual Basic checks integer overflow unless the
    ''' project turns those checks off, so adding past Integer.MaxValue (2,147,483,647) throws
    ''' OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Private FadeAway As Integer
    ''' <summary>
    ''' Starts at 0 and belongs to each form instance, since it is not Shared. A second instance of
    ''' this form would keep its own separate count.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    ''' <summary>
    ''' This stays Nothing until a StringBuilder is assigned, so any Append or ToString call before
    ''' that throws NullReferenceException.
    ''' </summary>
    Private mErrorBuilder As System.Text.StringBuilder
    ''' <summary>
    ''' Starts as False when the form is created. It is a plain field, so it keeps whatever value
    ''' was last assigned until code changes it.
    ''' </summary>
    Private LoadingForm As Boolean
End Class
