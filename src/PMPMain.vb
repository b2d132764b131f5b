<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PMPMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form disposes controls through its Controls collection, but components such as the
    ''' timer, the tooltip and the image list are not controls. They need a container like this one
    ''' to be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The mnu and ts fields are WithEvents so the long Handles clauses below can attach to them.
    ''' mnuChicken appears only in the MouseEnter and MouseLeave lists, so hovering over it changes
    ''' the status text, but its Click is not wired to OpenModel.
    ''' </summary>
    Friend WithEvents mnuChicken As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' OpenModel reads the model Id from the Tag of every item in its Handles list. The Tag decides
    ''' which model opens, not the field name, so two items whose Tags match open the same model.
    ''' </summary>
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
    ''' <summary>
    ''' mnuBrothCultureListeriaMonocytogenes is wired only for hover hints. Its Click is not in
    ''' OpenModel's list, so here it changes the status text without opening a model.
    ''' </summary>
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
    ''' <summary>
    ''' Whether an item goes to ConfigureCool in OpenModel depends only on its Tag Id falling in
    ''' that Case. The word Cooling in a field name has no effect on the routing.
    ''' </summary>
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
    ''' <summary>
    ''' PMPSplash is both the hover target for the version hint and the area ShowDateTime tests the
    ''' cursor against. Its ClientRectangle is in its own coordinates, which is why the cursor
    ''' position is first converted with PointToClient.
    ''' </summary>
    Friend WithEvents PMPSplash As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The countdown checks only the Visible property of panelSplash. Hiding the panel by any route
    ''' stops the count until ShowSplashPanel shows it again and resets FadeAway.
    ''' </summary>
    Friend WithEvents panelSplash As System.Windows.Forms.Panel
    ''' <summary>
    ''' These labels are written on each timer Tick and once during Load, so the status bar shows
    ''' the date and time before the first Tick arrives.
    ''' </summary>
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
    ''' <summary>
    ''' Like the other tsAG items, each toolbar entry needs its own entry in OpenModel's Handles
    ''' list. tsAGListeriaMonocytogenes is listed only for the hover hints, while its AW and NaCl
    ''' siblings are the ones wired to OpenModel.
    ''' </summary>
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
    ''' <summary>
    ''' Only the tsAnG drop-down items of toolAnaerobicGrowth are wired to OpenModel in this class.
    ''' ButtonClick on its face is not handled here.
    ''' </summary>
    Friend WithEvents toolAnaerobicGrowth As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsAnGAeromonasHydrophila As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAnGBacillusCereus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAnGClostridiumPerfringens As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The cooked cured pork and cooked beef items on the menu and on the toolbar are all in
    ''' OpenModel's Click list. Whether they reach ConfigureCool or ConfigureForm depends only on
    ''' their Tag Ids.
    ''' </summary>
    Friend WithEvents mnuClostridiumPerfringensCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumBotulinumCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingClostridiumPerfringensBeefCooked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClostridiumPerfringensCGCookBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCClostridiumPerfringensCookedBeef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoolingCookedCuredPork As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three tsAG chicken burger items share OpenModel with the matching mnu items, so the menu
    ''' and the toolbar open the same model whenever their Tags hold the same Id.
    ''' </summary>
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

#Region "Form Events"

    ''' <summary>
    ''' Load reads the stored settings into the menu checks, strips and splash panel. It runs inside
    ''' a Try whose Finally always clears LoadingForm, so the guard flag cannot stay raised after
    ''' startup.
    ''' </summary>
    Private Sub PMPMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is set before any check box is touched. HideSplashOnLaunch returns at once while it
        ' is True, so the ShowSplash.Checked assignment below neither writes the configuration nor
        ' flips mnuSplashForm back.
        LoadingForm = True
        ' This seeds the restore text. A MouseLeave, for example from PMPSplash, that arrives
        ' before any MouseEnter then puts back the label's designer text instead of Nothing, which
        ' would blank the label.
        PreviousMessage = MessageLabel.Text
        ' There is no Catch. An exception here still leaves Load after Finally has cleared
        ' LoadingForm.
        Try
            ' Without the configuration object, nothing below can read its settings, so Load stops
            ' here. Close is requested, Exit Sub skips the remaining setup, and Finally still
            ' runs.
            If oXML.XMLFile Is Nothing Then
                mErrorBuilder = New System.Text.StringBuilder
                mErrorBuilder.AppendLine("The configuration file " & My.Settings.XMLFilename & " was not found.")
                mErrorBuilder.AppendLine("PMP cannot start without it.")
                MessageBox.Show(mErrorBuilder.ToString, Globals.ErrorCaption)
                Me.Close()
                Exit Sub
            End If

            ' The disclaimer is shown until it has been accepted once; Decline ends the program.
            If oXML.Disclaimer <> "1" Then
                Dim oSplash As New frmPMPSplash
                oSplash.PMPMode = frmPMPSplash.DisplayMode.firstime
                ' ShowDialog is modal, so the window and menu settings below are applied only
                ' after the disclaimer window has closed.
                oSplash.ShowDialog()
            End If

            ' Only a stored 1 maximizes the window. Any other value leaves the WindowState set in
            ' the designer.
            If oXML.MaximizePMP = 1 Then Me.WindowState = FormWindowState.Maximized

            ' These settings are written as 1 or 0 by the View handlers, and only 1 counts as
            ' checked. Each strip's Visible follows its menu check, so the two agree from the
            ' start.
            mnuToolbar.Checked = (oXML.mnuToolbar = 1)
            ToolStrip.Visible = mnuToolbar.Checked
            mnuStatus.Checked = (oXML.mnuStatus = 1)
            StatusStrip.Visible = mnuStatus.Checked

            ' The menu item and the ShowSplash box hold opposite senses of one setting. A stored 1
            ' checks mnuSplashForm, clears ShowSplash and shows the panel; a stored 0 does the
            ' reverse and hides the panel.
            mnuSplashForm.Checked = (oXML.mnuSplash = 1)
            ShowSplash.Checked = Not mnuSplashForm.Checked
            ' Besides showing or hiding the panel, ShowSplashPanel resets FadeAway to 0 and
            ' centers the panel, so the fade countdown starts fresh at each launch.
            ShowSplashPanel(mnuSplashForm.Checked)

            ' Only Major and Minor are shown. Build and Revision of the entry assembly's version
            ' are dropped, so two builds that differ only in those parts show the same text.
            Dim oVers As Version = System.Reflection.Assembly.GetEntryAssembly.GetName.Version
            ApplicationVersion.Text = "Version number: " & oVers.Major & "." & oVers.Minor
            ' Making PMPSplash the parent puts the label inside the picture box. Its Location is
            ' then measured from the picture's corner, and the label disappears whenever
            ' panelSplash is hidden.
            ApplicationVersion.Parent = PMPSplash

            ' The handler is called directly with Nothing arguments, which it never reads, to fill
            ' the date and time before the first Tick. If the panel is visible and the cursor is
            ' off the picture, this call already counts one toward the 15.
            ShowDateTime(Nothing, Nothing)
        Finally
            ' LoadingForm is reset in Finally, so it is False after a normal end, after Exit Sub
            ' and after an exception. If it stayed True, every later user change to ShowSplash
            ' would be ignored.
            LoadingForm = False
        End Try
    End Sub

    ''' <summary>
    ''' disposing is True when the call comes through Dispose() and False when it comes from the
    ''' finalizer. Components are released only in the first case, because managed objects must not
    ''' be touched from a finalizer. The Finally makes sure the base form still releases its handle
    ''' and controls even if a component throws while disposing.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the date and time current, and hides the splash panel after fifteen seconds on
    ''' screen without the mouse on it.
    ''' </summary>
    Private Sub ShowDateTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles PMPTimer.Tick
        ' "d" gives the day without a leading zero, so the fifth shows as 5, not 05, and "MMMM"
        ' gives the full month name in the current culture. ToLongTimeString also follows the
        ' current culture's long time pattern.
        PMPDate.Text = Now.ToString("d MMMM yyyy")
        PMPTime.Text = Now.ToLongTimeString
        ' Cursor.Position is in screen coordinates. PointToClient turns it into the picture box's
        ' coordinates, so Contains can test it against ClientRectangle, whose origin is 0,0.
        If panelSplash.Visible AndAlso Not PMPSplash.ClientRectangle.Contains(PMPSplash.PointToClient(System.Windows.Forms.Cursor.Position)) Then
            ' The count rises only while the cursor is off the picture, and hovering does not
            ' reset it here; ShowSplashHint does that on MouseEnter. At 14, one more qualifying
            ' Tick makes 15 and hides the panel, after which the Visible test stops further
            ' counting.
            FadeAway += 1
            If FadeAway >= 15 Then panelSplash.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When showing, the panel restarts the countdown from 0 and is centered. Integer division with
    ''' \ keeps Left and Top whole: a client width of 1001 and a panel width of 400 give (1001 -
    ''' 400) \ 2 = 300. A panel larger than the client area gets a negative offset and is cut off on
    ''' both sides.
    ''' </summary>
    Private Sub ShowSplashPanel(ByVal bShow As Boolean)
        panelSplash.Visible = bShow
        If bShow Then
            FadeAway = 0
            panelSplash.Left = (Me.ClientSize.Width - panelSplash.Width) \ 2
            panelSplash.Top = (Me.ClientSize.Height - panelSplash.Height) \ 2
            ' BringToFront moves the panel ahead of its sibling controls in the z-order, including
            ' the MDI area where child windows are drawn, so a newly centered panel is never left
            ' behind them.
            panelSplash.BringToFront()
        End If
    End Sub
#End Region

#Region "Models"

    ''' <summary>
    ''' Opens the model whose Id is the item's Tag. An item whose Tag is no number opens nothing.
    ''' </summary>
    Private Sub OpenModel(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles AirToolStripMenuItem1.Click, VacuumToolStripMenuItem1.Click, mnuAeromonasHydrophila.Click, mnuAir.Click, _
            mnuAnaerobicListeriaMonocytogenesNaCl.Click, mnuAnaerobicListeriaMonocytogenesWaterActivity.Click, mnuBMSTyphimuriumNonSterileChickenIrradiation.Click, mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.Click, _
            mnuBacillusCereus.Click, mnuBacillusCereusCookedBeans.Click, mnuBacillusCereusCookedPasta.Click, mnuBacillusCereusCookedRice.Click, _
            mnuBacillusCereusGrowthAerobic.Click, mnuBacillusCereusGrowthAnaerobic.Click, mnuBacillusCereusrice.Click, mnuBrothCultureAeromonasHydrophila.Click, _
            mnuBrothCultureBacillusCereus.Click, mnuBrothCultureEscherichiaColiO157H7.Click, mnuBrothCultureLMNaCl.Click, mnuBrothCultureLMWaterActivity.Click, _
            mnuBrothCultureSalmonellaSPP.Click, mnuBrothCultureSalmonellaTyphimurium.Click, mnuBrothCultureShigellaFlexneri.Click, mnuBrothCultureStaphylococcusAureus.Click, _
            mnuBrothCultureYersiniaEnterocolitica.Click, mnuChickenSalmonellaTyphimuriumMicroflora.Click, mnuChickenSalmonellaTyphimuriumNaCl.Click, mnuChickenSalmonellaTyphimuriumTemp.Click, _
            mnuClostridiumBotulinumCookedGroundChicken.Click, mnuClostridiumBotulinumCookedGroundPork.Click, mnuClostridiumBotulinumCuredGroundBeef.Click, mnuClostridiumBotulinumNonProteolyticHeatInactivation.Click, _
            mnuClostridiumBotulinumNonProteolyticTimeToxin.Click, mnuClostridiumBotulinumNonProteolyticTimeTurbidity.Click, mnuClostridiumBotulinumProteolyticCoolingGrowth.Click, mnuClostridiumBotulinumProteolyticTimeToxin.Click, _
            mnuClostridiumBotulinumProteolyticTimeTurbidity.Click, mnuClostridiumPerfringens.Click, mnuClostridiumPerfringensCGBeefBroth.Click, mnuClostridiumPerfringensCGCookedBeef.Click, _
            mnuClostridiumPerfringensCGCookedPork.Click, mnuClostridiumPerfringensCGCuredChicken.Click, mnuClostridiumPerfringensCGUncuredBeef.Click, mnuClostridiumPerfringensCGUncuredChicken.Click, _
            mnuClostridiumPerfringensCGUncuredPork.Click, mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.Click, mnuCoolingClostridiumPerfringens.Click, mnuCoolingClostridiumPerfringensBeef.Click, _
            mnuCoolingClostridiumPerfringensBeefUc.Click, mnuCoolingClostridiumPerfringensChicken.Click, mnuCoolingClostridiumPerfringensChickenUc.Click, mnuCoolingClostridiumPerfringensCookedPork.Click, _
            mnuCoolingClostridiumPerfringensPorkUc.Click, mnuCoolingCookedBeans.Click, mnuCoolingCookedGroundChicken.Click, mnuCoolingCookedGroundPork.Click, _
            mnuCoolingCookedPasta.Click, mnuCoolingCookedRice.Click, mnuCoolingProteolyticClostridiumBotulinum.Click, mnuCoolingUncuredGroundBeef.Click, _
            mnuECH4HeatInactivationGroundChicken.Click, mnuEscherichiaColiGrowthAerobicBrothCulture.Click, mnuEscherichiaColiGrowthAnaerobicBrothCulture.Click, mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.Click, _
            mnuEscherichiaColiIrradiationBeefTartar.Click, mnuEscherichiaColiO104H43Sprouts.Click, mnuEscherichiaColiO104H4GroundChicken.Click, mnuEscherichiaColiO157H7.Click, _
            mnuEscherichiaColiO157H7GroundBeef.Click, mnuEscherichiaColiSurvivalBrothCulture.Click, mnuGrowthAerobicBrothCultureToolStripMenuItem.Click, mnuGrowthAerobicEHECO104Sprouts.Click, _
            mnuGrowthAnaerobicBrothCultureToolStripMenuItem.Click, mnuHeatInactivationEscherichiaColi.Click, mnuHeatInactivationGroundBeef.Click, mnuHeatInactivationGroundBeefNaCLApple.Click, _
            mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL.Click, mnuHeatInactivationGroundBeefSousvide.Click, mnuHeatInactivationGroundChicken.Click, mnuHeatInactivationGroundChickenCinCarv.Click, _
            mnuHeatInactivationListeriaMonocytogenes.Click, mnuHeatInactivationMeatJerky.Click, mnuHeatInactivationNonProteolyticClostridiumBotulinum.Click, mnuHeatInactivationRice.Click, _
            mnuHeatInactivationTurkey.Click, mnuIrradiationEscherichiaColi.Click, mnuIrradiationSpoilageFloraChicken.Click, mnuListeriaMonocytogenesGroundBeefNaCLApple.Click, _
            mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Click, mnuListeriaMonocytogenesInGroundBeefSousvide.Click, mnuListeriaMonocytogenesInTurkey.Click, mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.Click, _
            mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.Click, mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.Click, mnuListeriaMonocytogenesNaClSurvivalBrothCulture.Click, mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.Click, _
            mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.Click, mnuNonSterileChickenLegs.Click, mnuNonSterileChickenMeat.Click, mnuSalmonellaSPPGrowthAerobicBrothCulture.Click, _
            mnuSalmonellaSPPHeatInactivationGroundBeef.Click, mnuSalmonellaSPPSurvivalBrothCulture.Click, mnuSalmonellaSppInGroundChicken.Click, mnuSalmonellaSppInGroundChickenCinCarv.Click, _
            mnuSalmonellaSppInMeatJerky.Click, mnuSalmonellaTyphimuriumGrowthMicroflora.Click, mnuSalmonellaTyphimuriumGrowthNACI.Click, mnuSalmonellaTyphimuriumGrowthPH.Click, _
            mnuSalmonellaTyphimuriumGrowthTemp.Click, mnuShigellaFlexneri.Click, mnuShigellaFlexneriGrowthAerobicBrothCulture.Click, mnuShigellaFlexneriGrowthAnaerobicBrothCulture.Click, _
            mnuSpoilageFloraIrradiationChicken.Click, mnuStaphylococcusAureus.Click, mnuStaphylococcusAureusGrowthAerobicBrothCulture.Click, mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.Click, _
            mnuSurvivalBrothCultureToolStripMenuItem3.Click, mnuSurvivalEscherichiaColi.Click, mnuSurvivalListeriaMonocytogenes.Click, mnuSurvivalSalmonellaSPP.Click, _
            mnuSurvivalStaphylococcusAureus.Click, mnuToxinFish.Click, mnuTurbidityNonProteolyticCBotulinum.Click, mnuTurbidityProteolyticCBotulinum.Click, _
            mnuVacuum.Click, mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.Click, tsAGAeromonasHydrophila.Click, tsAGBacillusCereus.Click, _
            tsAGEscherichiaColi.Click, tsAGEscherichiaColiO104H43InSprouts.Click, tsAGListeriaMonocytogenesAW.Click, tsAGListeriaMonocytogenesNaCl.Click, _
            tsAGSalmonellaSPP.Click, tsAGSalmonellaTyphimuriumGroundChickenMicroflora.Click, tsAGSalmonellaTyphimuriumNaCl.Click, tsAGSalmonellaTyphimuriumPH.Click, _
            tsAGSalmonellaTyphimuriumTemp.Click, tsAGShigellaFlexneri.Click, tsAGStaphylococcusAureus.Click, tsAGYersiniaEnterocolitica.Click, _
            tsAnGAeromonasHydrophila.Click, tsAnGBacillusCereus.Click, tsAnGClostridiumPerfringens.Click, tsAnGEscherichiaColi.Click, _
            tsAnGListeriaMonocytogenesAW.Click, tsAnGListeriaMonocytogenesNaCl.Click, tsAnGShigellaFlexneri.Click, tsAnGStaphylococcusAureus.Click, _
            tsCBNonProteolytic.Click, tsCBProteolyticClostridium.Click, tsCBacillusCereusBeans.Click, tsCBacillusCereusPasta.Click, _
            tsCBacillusCereusRice.Click, tsCClostridiumBotulinum.Click, tsCClostridiumBotulinumCookedGroundChicken.Click, tsCClostridiumBotulinumCookedGroundPork.Click, _
            tsCClostridiumBotulinumUncuredGroundBeef.Click, tsCClostridiumPerfringensBeefBroth.Click, tsCClostridiumPerfringensCookedPork.Click, tsCClostridiumPerfringensCuredBeef.Click, _
            tsCClostridiumPerfringensCuredChicken.Click, tsCClostridiumPerfringensUncuredBeef.Click, tsCClostridiumPerfringensUncuredChicken.Click, tsCClostridiumPerfringensUncuredPork.Click, _
            tsHBacillusCereusSporesRice.Click, tsHEscherichiaColi.Click, tsHEscherichiaColiGB.Click, tsHEscherichiaColiGC.Click, _
            tsHListeriaMonocytogenes.Click, tsHListeriaMonocytogenesGBApple.Click, tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.Click, tsHListeriaMonocytogenesInGroundBeefSousvide.Click, _
            tsHListeriaMonocytogenesTurkey.Click, tsHNonproteolyticClostridiumBotulinum.Click, tsHSalmonellaSPP.Click, tsHSalmonellaSppInGroundChicken.Click, _
            tsHSalmonellaSppInGroundChickenCinCarv.Click, tsHSalmonellaSppInMeatJerky.Click, tsIEscherichiaColi.Click, tsINormalFlora.Click, _
            tsSEscherichiaColi.Click, tsSListeriaMonocytogenes.Click, tsSSalmonellaSPP.Click, tsSStaphylococcusAureus.Click, _
            tsSTNonSterileChickenLegs.Click, tsSTNonSterileDebonedChickenMeat.Click, mnuChickenSalmonellaDublinCB.Click, mnuChickenSalmonellaEnteritidisCB.Click, _
            mnuChickenSalmonellaTyphimuriumCB.Click, mnuSalmonellaDublinGrowthCB.Click, mnuSalmonellaEnteritidisGrowthCB.Click, mnuSalmonellaTyphimuriumGrowthCB.Click, _
            tsAGSalmonellaDublinChickenBurgers.Click, tsAGSalmonellaEnteritidisChickenBurgers.Click, tsAGSalmonellaTyphimuriumChickenBurgers.Click, mnuClostridiumPerfringensCookedCuredPork.Click, _
            mnuCoolingCookedCuredPork.Click, tsCClostridiumBotulinumCookedCuredPork.Click, mnuCoolingClostridiumPerfringensBeefCooked.Click, mnuClostridiumPerfringensCGCookBeef.Click, _
            tsCClostridiumPerfringensCookedBeef.Click, AirToolStripMenuItem.Click, VacuumToolStripMenuItem.Click, _
            toolTimeToxinFish.Click
        ' The If operator evaluates only the chosen branch, so toolTimeToxinFish always yields
        ' "39" and is never cast. Every other sender is cast to ToolStripItem and its Tag
        ' converted with CStr. A Tag of Nothing gives Nothing, which fails IsNumeric below.
        Dim sModel As String = If(sender Is toolTimeToxinFish, "39", CStr(CType(sender, ToolStripItem).Tag))
        If Not IsNumeric(sModel) Then Exit Sub

        ' The cursor in effect before the click is saved so Finally can restore it on every exit
        ' path, including when a Configure call or LoadForm throws.
        Dim prevCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim bConfigured As Boolean
            ' ModelID receives the Tag text as read, and it is set before the Configure call, so
            ' it is already in place when that call runs.
            oXML.ModelID = sModel
            ' CInt on the numeric text picks the branch. "39" goes to ConfigureFish; "28" falls in
            ' 27 To 30 and "2022184" in 2022183 To 2022185, so both go to ConfigureCool; "40" or
            ' any Id not listed goes to ConfigureForm. A number too large for Integer makes CInt
            ' throw OverflowException, which the Catch reports.
            Select Case CInt(sModel)
                Case 39
                    bConfigured = oXML.ConfigureFish()
                Case 27 To 30, 202502, 202503, 2021161, 2021166, 2021171, 2021179, 2022183 To 2022185, 2024321 To 2024323
                    bConfigured = oXML.ConfigureCool()
                Case Else
                    bConfigured = oXML.ConfigureForm()
            End Select
            ' Only a True result hides the panel and loads a form. A False result changes nothing
            ' on this form, and this method shows no message for it.
            If bConfigured Then
                ' The splash panel lies above the model windows.
                panelSplash.Visible = False
                ' Call is needed because a Visual Basic statement cannot begin with New. The
                ' FormSwitchboard object is created with this form, used once for LoadForm and
                ' then dropped.
                Call New FormSwitchboard(Me).LoadForm()
                ' The opened form writes its own text in the status bar; the item's MouseLeave
                ' puts this back.
                PreviousMessage = MessageLabel.Text
            End If
        Catch ex As Exception
            ' Any failure inside the Try, whether from CInt, a Configure call or LoadForm, ends up
            ' in one message that names the model Id and shows the exception's message and stack
            ' trace. The method then returns normally.
            mErrorBuilder = New System.Text.StringBuilder
            mErrorBuilder.AppendLine("An error occurred while opening model " & sModel)
            mErrorBuilder.AppendLine(ex.Message)
            mErrorBuilder.AppendLine()
            mErrorBuilder.AppendLine("Trace: " & ex.StackTrace)
            MessageBox.Show(mErrorBuilder.ToString, Globals.ErrorCaption)
        Finally
            Me.Cursor = prevCursor
        End Try
    End Sub
#End Region

#Region "Status Messages"

    ''' <summary>
    ''' ToolTipText is preferred. Only when it is Nothing or empty does the hint fall back to the
    ''' item's Text, with every &amp; removed so mnemonic markers do not show: "&amp;Growth" becomes
    ''' "Growth", and a literal "&amp;&amp;" loses both characters.
    ''' </summary>
    Private Sub ShowHint(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuAerobic.MouseEnter, mnuAeromonasHydrophila.MouseEnter, mnuAir.MouseEnter, mnuAnaerobic.MouseEnter, _
            mnuAnaerobicListeriaMonocytogenesNaCl.MouseEnter, mnuAnaerobicListeriaMonocytogenesWaterActivity.MouseEnter, mnuArrange.MouseEnter, mnuBMAeromonasHydrophila.MouseEnter, _
            mnuBMBacillusCereus.MouseEnter, mnuBMClostridiumBotulinumNonProteolytic.MouseEnter, mnuBMClostridiumBotulinumProteolytic.MouseEnter, mnuBMClostridiumPerfringens.MouseEnter, _
            mnuBMEscherichiaColiO157H7.MouseEnter, mnuBMListeriaMonocytogenesNaCl.MouseEnter, mnuBMListeriaMonocytogenesWaterActivity.MouseEnter, mnuBMSTyphimuriumNonSterileChickenIrradiation.MouseEnter, _
            mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.MouseEnter, mnuBMSTyphimuriumSterileChickenMeatIrradiation.MouseEnter, mnuBMSalmonellaSPP.MouseEnter, mnuBMSalmonellatyphimurium.MouseEnter, _
            mnuBMSalmonellatyphimuriumIrradiation.MouseEnter, mnuBMShigellaFlexneri.MouseEnter, mnuBMSpoilageFlora.MouseEnter, mnuBMStaphylococcusAureus.MouseEnter, _
            mnuBMYersiniaEnterocolitica.MouseEnter, mnuBacillusCereus.MouseEnter, mnuBacillusCereusGrowthAerobic.MouseEnter, mnuBacillusCereusGrowthAnaerobic.MouseEnter, _
            mnuBacteriaModel.MouseEnter, mnuBacterium.MouseEnter, mnuBrothCulture.MouseEnter, mnuBrothCultureAeromonasHydrophila.MouseEnter, _
            mnuBrothCultureBacillusCereus.MouseEnter, mnuBrothCultureEscherichiaColiO157H7.MouseEnter, mnuBrothCultureLMNaCl.MouseEnter, mnuBrothCultureListeriaMonocytogenes.MouseEnter, _
            mnuBrothCultureSalmonellaSPP.MouseEnter, mnuBrothCultureSalmonellaTyphimurium.MouseEnter, mnuBrothCultureShigellaFlexneri.MouseEnter, mnuBrothCultureStaphylococcusAureus.MouseEnter, _
            mnuBrothCultureYersiniaEnterocolitica.MouseEnter, mnuCascade.MouseEnter, mnuChicken.MouseEnter, mnuChickenSalmonellaTyphimuriumMicroflora.MouseEnter, _
            mnuChickenSalmonellaTyphimuriumNaCl.MouseEnter, mnuChickenSalmonellaTyphimuriumTemp.MouseEnter, mnuCloseAll.MouseEnter, mnuClostridiumBotulinumCookedGroundChicken.MouseEnter, _
            mnuClostridiumBotulinumCuredGroundBeef.MouseEnter, mnuClostridiumBotulinumNonProteolyticHeatInactivation.MouseEnter, mnuClostridiumBotulinumNonProteolyticTimeToxin.MouseEnter, mnuClostridiumBotulinumNonProteolyticTimeTurbidity.MouseEnter, _
            mnuClostridiumBotulinumProteolyticCoolingGrowth.MouseEnter, mnuClostridiumBotulinumProteolyticTimeToxin.MouseEnter, mnuClostridiumBotulinumProteolyticTimeTurbidity.MouseEnter, mnuClostridiumPerfringens.MouseEnter, _
            mnuClostridiumPerfringensCGBeefBroth.MouseEnter, mnuClostridiumPerfringensCGCookedBeef.MouseEnter, mnuClostridiumPerfringensCGCookedPork.MouseEnter, mnuClostridiumPerfringensCGCuredChicken.MouseEnter, _
            mnuClostridiumPerfringensCGUncuredBeef.MouseEnter, mnuClostridiumPerfringensCGUncuredChicken.MouseEnter, mnuClostridiumPerfringensCGUncuredPork.MouseEnter, mnuClostridiumPerfringensCoolingGrowth.MouseEnter, _
            mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.MouseEnter, mnuConfiguration.MouseEnter, mnuCooling.MouseEnter, mnuCoolingClostridiumPerfringens.MouseEnter, _
            mnuCoolingClostridiumPerfringensBeef.MouseEnter, mnuCoolingClostridiumPerfringensBeefUc.MouseEnter, mnuCoolingClostridiumPerfringensChicken.MouseEnter, mnuCoolingClostridiumPerfringensChickenUc.MouseEnter, _
            mnuCoolingClostridiumPerfringensCookedPork.MouseEnter, mnuCoolingClostridiumPerfringensPorkUc.MouseEnter, mnuCoolingCookedGroundChicken.MouseEnter, mnuCoolingCookedGroundPork.MouseEnter, _
            mnuCoolingProteolyticClostridiumBotulinum.MouseEnter, mnuDisclaimer.MouseEnter, mnuECH4HeatInactivationGroundChicken.MouseEnter, mnuEscherichiaColiGrowthAerobicBrothCulture.MouseEnter, _
            mnuEscherichiaColiGrowthAnaerobicBrothCulture.MouseEnter, mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.MouseEnter, mnuEscherichiaColiIrradiationBeefTartar.MouseEnter, mnuEscherichiaColiO104H43Sprouts.MouseEnter, _
            mnuEscherichiaColiO104H4GroundChicken.MouseEnter, mnuEscherichiaColiO157H7.MouseEnter, mnuEscherichiaColiSurvivalBrothCulture.MouseEnter, mnuExit.MouseEnter, _
            mnuGrowth.MouseEnter, mnuGrowthAerobicBrothCultureToolStripMenuItem.MouseEnter, mnuGrowthAnaerobicBrothCultureToolStripMenuItem.MouseEnter, mnuHeatInactivation.MouseEnter, _
            mnuHeatInactivationEscherichiaColi.MouseEnter, mnuHeatInactivationGroundBeefSousvide.MouseEnter, mnuHeatInactivationGroundChicken.MouseEnter, mnuHeatInactivationGroundChickenCinCarv.MouseEnter, _
            mnuHeatInactivationListeriaMonocytogenes.MouseEnter, mnuHeatInactivationNonProteolyticClostridiumBotulinum.MouseEnter, mnuHorizontal.MouseEnter, mnuIrradiation.MouseEnter, _
            mnuIrradiationEscherichiaColi.MouseEnter, mnuIrradiationSalmonellaTyphimurium.MouseEnter, mnuIrradiationSpoilageFloraChicken.MouseEnter, mnuListeriaMonocytogenes.MouseEnter, _
            mnuListeriaMonocytogenesInGroundBeefSousvide.MouseEnter, mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.MouseEnter, mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.MouseEnter, mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.MouseEnter, _
            mnuListeriaMonocytogenesNaClSurvivalBrothCulture.MouseEnter, mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.MouseEnter, mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.MouseEnter, mnuNonSterileChickenMeat.MouseEnter, _
            mnuPrintForm.MouseEnter, mnuReferences.MouseEnter, mnuSalmonellaSPPGrowthAerobicBrothCulture.MouseEnter, mnuSalmonellaSPPHeatInactivationGroundBeef.MouseEnter, _
            mnuSalmonellaSPPSurvivalBrothCulture.MouseEnter, mnuSalmonellaSppInGroundChicken.MouseEnter, mnuSalmonellaSppInGroundChickenCinCarv.MouseEnter, mnuSalmonellaTyphimuriumGrowth.MouseEnter, _
            mnuSalmonellaTyphimuriumGrowthMicroflora.MouseEnter, mnuSalmonellaTyphimuriumGrowthNACI.MouseEnter, mnuSalmonellaTyphimuriumGrowthPH.MouseEnter, mnuSalmonellaTyphimuriumGrowthTemp.MouseEnter, _
            mnuShigellaFlexneri.MouseEnter, mnuShigellaFlexneriGrowthAerobicBrothCulture.MouseEnter, mnuShigellaFlexneriGrowthAnaerobicBrothCulture.MouseEnter, mnuSplashForm.MouseEnter, _
            mnuSpoilageFloraIrradiationChicken.MouseEnter, mnuStaphylococcusAureus.MouseEnter, mnuStaphylococcusAureusGrowthAerobicBrothCulture.MouseEnter, mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.MouseEnter, _
            mnuStatus.MouseEnter, mnuSterileChickenMeat.MouseEnter, mnuSurvival.MouseEnter, mnuSurvivalBrothCultureToolStripMenuItem3.MouseEnter, _
            mnuSurvivalEscherichiaColi.MouseEnter, mnuSurvivalListeriaMonocytogenes.MouseEnter, mnuSurvivalSalmonellaSPP.MouseEnter, mnuSurvivalStaphylococcusAureus.MouseEnter, _
            mnuToolbar.MouseEnter, mnuToxinFish.MouseEnter, mnuTurbidity.MouseEnter, mnuTurbidityNonProteolyticCBotulinum.MouseEnter, _
            mnuTurbidityProteolyticCBotulinum.MouseEnter, mnuVacuum.MouseEnter, mnuVertical.MouseEnter, mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.MouseEnter, _
            tsAGAeromonasHydrophila.MouseEnter, tsAGBacillusCereus.MouseEnter, tsAGEscherichiaColi.MouseEnter, tsAGEscherichiaColiO104H43InSprouts.MouseEnter, _
            tsAGListeriaMonocytogenes.MouseEnter, tsAGListeriaMonocytogenesAW.MouseEnter, tsAGListeriaMonocytogenesNaCl.MouseEnter, tsAGSalmonellaSPP.MouseEnter, _
            tsAGSalmonellaTyphimuriumGroundChickenMicroflora.MouseEnter, tsAGSalmonellaTyphimuriumNaCl.MouseEnter, tsAGSalmonellaTyphimuriumPH.MouseEnter, tsAGSalmonellaTyphimuriumTemp.MouseEnter, _
            tsAGShigellaFlexneri.MouseEnter, tsAGStaphylococcusAureus.MouseEnter, tsAGYersiniaEnterocolitica.MouseEnter, tsAnGAeromonasHydrophila.MouseEnter, _
            tsAnGBacillusCereus.MouseEnter, tsAnGClostridiumPerfringens.MouseEnter, tsAnGEscherichiaColi.MouseEnter, tsAnGListeriaMonocytogenes.MouseEnter, _
            tsAnGListeriaMonocytogenesAW.MouseEnter, tsAnGListeriaMonocytogenesNaCl.MouseEnter, tsAnGShigellaFlexneri.MouseEnter, tsAnGStaphylococcusAureus.MouseEnter, _
            tsCBNonProteolytic.MouseEnter, tsCBProteolyticClostridium.MouseEnter, tsCBacillusCereusBeans.MouseEnter, tsCBacillusCereusPasta.MouseEnter, _
            tsCBacillusCereusRice.MouseEnter, tsCClostridiumBotulinum.MouseEnter, tsCClostridiumBotulinumCookedGroundChicken.MouseEnter, tsCClostridiumBotulinumCookedGroundPork.MouseEnter, _
            tsCClostridiumBotulinumUncuredGroundBeef.MouseEnter, tsCClostridiumPerfringensBeefBroth.MouseEnter, tsCClostridiumPerfringensCookedPork.MouseEnter, tsCClostridiumPerfringensCuredBeef.MouseEnter, _
            tsCClostridiumPerfringensCuredChicken.MouseEnter, tsCClostridiumPerfringensUncuredBeef.MouseEnter, tsCClostridiumPerfringensUncuredChicken.MouseEnter, tsCClostridiumPerfringensUncuredPork.MouseEnter, _
            tsHBacillusCereusSporesRice.MouseEnter, tsHEscherichiaColi.MouseEnter, tsHEscherichiaColiGB.MouseEnter, tsHEscherichiaColiGC.MouseEnter, _
            tsHListeriaMonocytogenes.MouseEnter, tsHListeriaMonocytogenesGBApple.MouseEnter, tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.MouseEnter, tsHListeriaMonocytogenesInGroundBeefSousvide.MouseEnter, _
            tsHListeriaMonocytogenesTurkey.MouseEnter, tsHNonproteolyticClostridiumBotulinum.MouseEnter, tsHSalmonellaSPP.MouseEnter, tsHSalmonellaSppInGroundChicken.MouseEnter, _
            tsHSalmonellaSppInGroundChickenCinCarv.MouseEnter, tsHSalmonellaSppInMeatJerky.MouseEnter, tsIEscherichiaColi.MouseEnter, tsINormalFlora.MouseEnter, _
            tsISalmonellaTyphimurium.MouseEnter, tsSEscherichiaColi.MouseEnter, tsSListeriaMonocytogenes.MouseEnter, tsSSalmonellaSPP.MouseEnter, _
            tsSStaphylococcusAureus.MouseEnter
        Dim oItem As ToolStripItem = CType(sender, ToolStripItem)
        ' The text being replaced is kept for RestoreHint, but only one level is kept. Entering
        ' item A and then item B without a MouseLeave in between makes B's save record A's hint,
        ' so leaving B puts A's hint back, not the older text.
        PreviousMessage = MessageLabel.Text
        If String.IsNullOrEmpty(oItem.ToolTipText) Then
            MessageLabel.Text = oItem.Text.Replace("&", "")
        Else
            MessageLabel.Text = oItem.ToolTipText
        End If
    End Sub

    ''' <summary>
    ''' RestoreHint puts back whatever ShowHint, ShowSplashHint, Load or OpenModel last stored in
    ''' PreviousMessage. It does not check which item is leaving, so every MouseLeave in the list,
    ''' PMPSplash's included, restores the same single saved text.
    ''' </summary>
    Private Sub RestoreHint(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuAerobic.MouseLeave, mnuAeromonasHydrophila.MouseLeave, mnuAir.MouseLeave, mnuAnaerobic.MouseLeave, _
            mnuAnaerobicListeriaMonocytogenesNaCl.MouseLeave, mnuAnaerobicListeriaMonocytogenesWaterActivity.MouseLeave, mnuArrange.MouseLeave, mnuBMAeromonasHydrophila.MouseLeave, _
            mnuBMBacillusCereus.MouseLeave, mnuBMClostridiumBotulinumNonProteolytic.MouseLeave, mnuBMClostridiumBotulinumProteolytic.MouseLeave, mnuBMClostridiumPerfringens.MouseLeave, _
            mnuBMEscherichiaColiO157H7.MouseLeave, mnuBMListeriaMonocytogenesNaCl.MouseLeave, mnuBMListeriaMonocytogenesWaterActivity.MouseLeave, mnuBMSTyphimuriumNonSterileChickenIrradiation.MouseLeave, _
            mnuBMSTyphimuriumNonSterileChickenLegsIrradiation.MouseLeave, mnuBMSTyphimuriumSterileChickenMeatIrradiation.MouseLeave, mnuBMSalmonellaSPP.MouseLeave, mnuBMSalmonellatyphimurium.MouseLeave, _
            mnuBMSalmonellatyphimuriumIrradiation.MouseLeave, mnuBMShigellaFlexneri.MouseLeave, mnuBMSpoilageFlora.MouseLeave, mnuBMStaphylococcusAureus.MouseLeave, _
            mnuBMYersiniaEnterocolitica.MouseLeave, mnuBacillusCereus.MouseLeave, mnuBacillusCereusGrowthAerobic.MouseLeave, mnuBacillusCereusGrowthAnaerobic.MouseLeave, _
            mnuBrothCulture.MouseLeave, mnuBrothCultureAeromonasHydrophila.MouseLeave, mnuBrothCultureBacillusCereus.MouseLeave, mnuBrothCultureEscherichiaColiO157H7.MouseLeave, _
            mnuBrothCultureLMNaCl.MouseLeave, mnuBrothCultureListeriaMonocytogenes.MouseLeave, mnuBrothCultureSalmonellaSPP.MouseLeave, mnuBrothCultureSalmonellaTyphimurium.MouseLeave, _
            mnuBrothCultureShigellaFlexneri.MouseLeave, mnuBrothCultureStaphylococcusAureus.MouseLeave, mnuBrothCultureYersiniaEnterocolitica.MouseLeave, mnuCascade.MouseLeave, _
            mnuChicken.MouseLeave, mnuChickenSalmonellaTyphimuriumMicroflora.MouseLeave, mnuChickenSalmonellaTyphimuriumNaCl.MouseLeave, mnuChickenSalmonellaTyphimuriumTemp.MouseLeave, _
            mnuCloseAll.MouseLeave, mnuClostridiumBotulinumCookedGroundChicken.MouseLeave, mnuClostridiumBotulinumCookedGroundPork.MouseLeave, mnuClostridiumBotulinumNonProteolyticHeatInactivation.MouseLeave, _
            mnuClostridiumBotulinumNonProteolyticTimeToxin.MouseLeave, mnuClostridiumBotulinumNonProteolyticTimeTurbidity.MouseLeave, mnuClostridiumBotulinumProteolyticCoolingGrowth.MouseLeave, mnuClostridiumBotulinumProteolyticTimeToxin.MouseLeave, _
            mnuClostridiumBotulinumProteolyticTimeTurbidity.MouseLeave, mnuClostridiumPerfringens.MouseLeave, mnuClostridiumPerfringensCGBeefBroth.MouseLeave, mnuClostridiumPerfringensCGCookedBeef.MouseLeave, _
            mnuClostridiumPerfringensCGCookedPork.MouseLeave, mnuClostridiumPerfringensCGCuredChicken.MouseLeave, mnuClostridiumPerfringensCGUncuredBeef.MouseLeave, mnuClostridiumPerfringensCGUncuredChicken.MouseLeave, _
            mnuClostridiumPerfringensCGUncuredPork.MouseLeave, mnuClostridiumPerfringensCoolingGrowth.MouseLeave, mnuClostridiumPerfringensGrowthAnaerobicBrothCulture.MouseLeave, mnuConfiguration.MouseLeave, _
            mnuCooling.MouseLeave, mnuCoolingClostridiumPerfringens.MouseLeave, mnuCoolingClostridiumPerfringensBeef.MouseLeave, mnuCoolingClostridiumPerfringensBeefUc.MouseLeave, _
            mnuCoolingClostridiumPerfringensChicken.MouseLeave, mnuCoolingClostridiumPerfringensChickenUc.MouseLeave, mnuCoolingClostridiumPerfringensCookedPork.MouseLeave, mnuCoolingClostridiumPerfringensPorkUc.MouseLeave, _
            mnuCoolingCookedGroundChicken.MouseLeave, mnuCoolingCookedGroundPork.MouseLeave, mnuCoolingProteolyticClostridiumBotulinum.MouseLeave, mnuDisclaimer.MouseLeave, _
            mnuECH4HeatInactivationGroundChicken.MouseLeave, mnuEscherichiaColiGrowthAerobicBrothCulture.MouseLeave, mnuEscherichiaColiGrowthAnaerobicBrothCulture.MouseLeave, mnuEscherichiaColiHeatInactivationSimulatedBeefGravy.MouseLeave, _
            mnuEscherichiaColiIrradiationBeefTartar.MouseLeave, mnuEscherichiaColiO104H43Sprouts.MouseLeave, mnuEscherichiaColiO104H4GroundChicken.MouseLeave, mnuEscherichiaColiO157H7.MouseLeave, _
            mnuEscherichiaColiSurvivalBrothCulture.MouseLeave, mnuExit.MouseLeave, mnuGrowth.MouseLeave, mnuGrowthAerobicBrothCultureToolStripMenuItem.MouseLeave, _
            mnuGrowthAnaerobicBrothCultureToolStripMenuItem.MouseLeave, mnuHeatInactivation.MouseLeave, mnuHeatInactivationEscherichiaColi.MouseLeave, mnuHeatInactivationGroundBeefSousvide.MouseLeave, _
            mnuHeatInactivationGroundChicken.MouseLeave, mnuHeatInactivationGroundChickenCinCarv.MouseLeave, mnuHeatInactivationListeriaMonocytogenes.MouseLeave, mnuHeatInactivationNonProteolyticClostridiumBotulinum.MouseLeave, _
            mnuHorizontal.MouseLeave, mnuIrradiation.MouseLeave, mnuIrradiationEscherichiaColi.MouseLeave, mnuIrradiationSalmonellaTyphimurium.MouseLeave, _
            mnuIrradiationSpoilageFloraChicken.MouseLeave, mnuListeriaMonocytogenes.MouseLeave, mnuListeriaMonocytogenesInGroundBeefSousvide.MouseLeave, mnuListeriaMonocytogenesNaClGrowthAerobicBrothCulture.MouseLeave, _
            mnuListeriaMonocytogenesNaClGrowthAnaerobicBrothCulture.MouseLeave, mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy.MouseLeave, mnuListeriaMonocytogenesNaClSurvivalBrothCulture.MouseLeave, mnuListeriaMonocytogenesWaterActivityGrowthAerobicBrothCulture.MouseLeave, _
            mnuListeriaMonocytogenesWaterActivityGrowthAnaerobicBrothCulture.MouseLeave, mnuNonSterileChickenMeat.MouseLeave, mnuPrintForm.MouseLeave, mnuReferencesFAQ.MouseLeave, _
            mnuReferencesGrowthFactors.MouseLeave, mnuReferencesModelDevelopment.MouseLeave, mnuReferencesPHOfFoods.MouseLeave, mnuReferencesPublicationsList.MouseLeave, _
            mnuReferencesWaterActivity.MouseLeave, mnuSalmonellaSPPGrowthAerobicBrothCulture.MouseLeave, mnuSalmonellaSPPHeatInactivationGroundBeef.MouseLeave, mnuSalmonellaSPPSurvivalBrothCulture.MouseLeave, _
            mnuSalmonellaSppInGroundChicken.MouseLeave, mnuSalmonellaSppInGroundChickenCinCarv.MouseLeave, mnuSalmonellaTyphimuriumGrowth.MouseLeave, mnuSalmonellaTyphimuriumGrowthMicroflora.MouseLeave, _
            mnuSalmonellaTyphimuriumGrowthNACI.MouseLeave, mnuSalmonellaTyphimuriumGrowthPH.MouseLeave, mnuSalmonellaTyphimuriumGrowthTemp.MouseLeave, mnuShigellaFlexneri.MouseLeave, _
            mnuShigellaFlexneriGrowthAerobicBrothCulture.MouseLeave, mnuShigellaFlexneriGrowthAnaerobicBrothCulture.MouseLeave, mnuSplashForm.MouseLeave, mnuSpoilageFloraIrradiationChicken.MouseLeave, _
            mnuStaphylococcusAureus.MouseLeave, mnuStaphylococcusAureusGrowthAerobicBrothCulture.MouseLeave, mnuStaphylococcusAureusGrowthAnaerobicBrothCulture.MouseLeave, mnuStatus.MouseLeave, _
            mnuSterileChickenMeat.MouseLeave, mnuSurvival.MouseLeave, mnuSurvivalBrothCultureToolStripMenuItem3.MouseLeave, mnuSurvivalEscherichiaColi.MouseLeave, _
            mnuSurvivalListeriaMonocytogenes.MouseLeave, mnuSurvivalSalmonellaSPP.MouseLeave, mnuSurvivalStaphylococcusAureus.MouseLeave, mnuToolbar.MouseLeave, _
            mnuToxinFish.MouseLeave, mnuTurbidity.MouseLeave, mnuTurbidityNonProteolyticCBotulinum.MouseLeave, mnuTurbidityProteolyticCBotulinum.MouseLeave, _
            mnuVacuum.MouseLeave, mnuVertical.MouseLeave, mnuYersiniaEnterocoliticaGrowthAerobicBrothCulture.MouseLeave, tsAGAeromonasHydrophila.MouseLeave, _
            tsAGBacillusCereus.MouseLeave, tsAGEscherichiaColi.MouseLeave, tsAGEscherichiaColiO104H43InSprouts.MouseLeave, tsAGListeriaMonocytogenes.MouseLeave, _
            tsAGListeriaMonocytogenesAW.MouseLeave, tsAGListeriaMonocytogenesNaCl.MouseLeave, tsAGSalmonellaSPP.MouseLeave, tsAGSalmonellaTyphimuriumGroundChickenMicroflora.MouseLeave, _
            tsAGSalmonellaTyphimuriumNaCl.MouseLeave, tsAGSalmonellaTyphimuriumPH.MouseLeave, tsAGSalmonellaTyphimuriumTemp.MouseLeave, tsAGShigellaFlexneri.MouseLeave, _
            tsAGStaphylococcusAureus.MouseLeave, tsAGYersiniaEnterocolitica.MouseLeave, tsAnGAeromonasHydrophila.MouseLeave, tsAnGBacillusCereus.MouseLeave, _
            tsAnGClostridiumPerfringens.MouseLeave, tsAnGEscherichiaColi.MouseLeave, tsAnGListeriaMonocytogenes.MouseLeave, tsAnGListeriaMonocytogenesAW.MouseLeave, _
            tsAnGListeriaMonocytogenesNaCl.MouseLeave, tsAnGShigellaFlexneri.MouseLeave, tsAnGStaphylococcusAureus.MouseLeave, tsCBNonProteolytic.MouseLeave, _
            tsCBProteolyticClostridium.MouseLeave, tsCBacillusCereusBeans.MouseLeave, tsCBacillusCereusPasta.MouseLeave, tsCBacillusCereusRice.MouseLeave, _
            tsCClostridiumBotulinum.MouseLeave, tsCClostridiumBotulinumCookedGroundChicken.MouseLeave, tsCClostridiumBotulinumCookedGroundPork.MouseLeave, tsCClostridiumBotulinumUncuredGroundBeef.MouseLeave, _
            tsCClostridiumPerfringensBeefBroth.MouseLeave, tsCClostridiumPerfringensCookedPork.MouseLeave, tsCClostridiumPerfringensCuredBeef.MouseLeave, tsCClostridiumPerfringensCuredChicken.MouseLeave, _
            tsCClostridiumPerfringensUncuredBeef.MouseLeave, tsCClostridiumPerfringensUncuredChicken.MouseLeave, tsCClostridiumPerfringensUncuredPork.MouseLeave, tsHBacillusCereusSporesRice.MouseLeave, _
            tsHEscherichiaColi.MouseLeave, tsHEscherichiaColiGB.MouseLeave, tsHEscherichiaColiGC.MouseLeave, tsHListeriaMonocytogenes.MouseLeave, _
            tsHListeriaMonocytogenesGBApple.MouseLeave, tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL.MouseLeave, tsHListeriaMonocytogenesInGroundBeefSousvide.MouseLeave, tsHListeriaMonocytogenesTurkey.MouseLeave, _
            tsHNonproteolyticClostridiumBotulinum.MouseLeave, tsHSalmonellaSPP.MouseLeave, tsHSalmonellaSppInGroundChicken.MouseLeave, tsHSalmonellaSppInGroundChickenCinCarv.MouseLeave, _
            tsHSalmonellaSppInMeatJerky.MouseLeave, tsIEscherichiaColi.MouseLeave, tsINormalFlora.MouseLeave, tsISalmonellaTyphimurium.MouseLeave, _
            tsSEscherichiaColi.MouseLeave, tsSListeriaMonocytogenes.MouseLeave, tsSSalmonellaSPP.MouseLeave, tsSStaphylococcusAureus.MouseLeave, _
            PMPSplash.MouseLeave
        MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' ShowSplashHint pairs with RestoreHint, which also handles PMPSplash.MouseLeave, so the
    ''' version text shows only while the cursor is over the picture. Resetting FadeAway gives the
    ''' panel a full new count once the cursor leaves again.
    ''' </summary>
    Private Sub ShowSplashHint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PMPSplash.MouseEnter
        PreviousMessage = MessageLabel.Text
        MessageLabel.Text = ApplicationVersion.Text
        FadeAway = 0
    End Sub
#End Region

#Region "View"

    ''' <summary>
    ''' The handler does not toggle Checked itself; it reads the state the item has when Click is
    ''' raised and mirrors it on the strip. Convert.ToInt32 maps True to 1 and False to 0, which
    ''' matches the "= 1" test in Load. CInt(True) would give -1, which Load would read as
    ''' unchecked.
    ''' </summary>
    Private Sub ShowToolbar(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToolbar.Click
        ToolStrip.Visible = mnuToolbar.Checked
        oXML.UpdataConfiguration("mnuToolbar", Convert.ToInt32(mnuToolbar.Checked))
    End Sub

    ''' <summary>
    ''' This follows the same pattern as ShowToolbar, for the status strip and the "mnuStatus" key.
    ''' </summary>
    Private Sub ShowStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStatus.Click
        StatusStrip.Visible = mnuStatus.Checked
        oXML.UpdataConfiguration("mnuStatus", Convert.ToInt32(mnuStatus.Checked))
    End Sub

    ''' <summary>
    ''' Unlike the launch box, the menu item acts at once: the panel is shown or hidden now and the
    ''' value is stored. LoadingForm is raised around the ShowSplash assignment so
    ''' HideSplashOnLaunch returns early, instead of writing the same key a second time and setting
    ''' mnuSplashForm again.
    ''' </summary>
    Private Sub ShowSplashForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSplashForm.Click
        ShowSplashPanel(mnuSplashForm.Checked)
        LoadingForm = True
        ShowSplash.Checked = Not mnuSplashForm.Checked
        LoadingForm = False
        oXML.UpdataConfiguration("mnuSplashForm", Convert.ToInt32(mnuSplashForm.Checked))
    End Sub

    ''' <summary>
    ''' The box reads "Hide splash page on launch", the inverse of the stored value. The panel
    ''' stays as it is until the next launch.
    ''' </summary>
    Private Sub HideSplashOnLaunch(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowSplash.CheckedChanged
        ' LoadingForm is True only during Load and around the assignment in ShowSplashForm, the
        ' two places in this class that set ShowSplash.Checked from code. Only a change made by
        ' the user gets past this line.
        If LoadingForm Then Exit Sub
        oXML.UpdataConfiguration("mnuSplashForm", Convert.ToInt32(Not ShowSplash.Checked))
        ' Setting Checked from code raises CheckedChanged but not Click, so ShowSplashForm does
        ' not run. The two controls just stay opposite, and nothing calls ShowSplashPanel.
        mnuSplashForm.Checked = Not ShowSplash.Checked
    End Sub

    ''' <summary>
    ''' ShowDialog(Me) is modal with this form as owner, so the handler does not return until the
    ''' Parameters window closes.
    ''' </summary>
    Private Sub ShowConfiguration(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfiguration.Click
        Dim oParameters As New Parameters
        oParameters.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The sender is compared by reference. mnuDisclaimer and Scientists pick their own modes,
    ''' while About and any other sender fall through to welcome. A new frmPMPSplash is built on
    ''' each click.
    ''' </summary>
    Private Sub ShowSplashDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisclaimer.Click, About.Click, Scientists.Click
        Dim oSplash As New frmPMPSplash
        If sender Is mnuDisclaimer Then
            oSplash.PMPMode = frmPMPSplash.DisplayMode.guarantee
        ElseIf sender Is Scientists Then
            oSplash.PMPMode = frmPMPSplash.DisplayMode.scientist
        Else
            oSplash.PMPMode = frmPMPSplash.DisplayMode.welcome
        End If
        oSplash.ShowDialog(Me)
    End Sub
#End Region

#Region "Windows"

    ''' <summary>
    ''' Senders are compared by reference. mnuArrange, and any sender not matched, falls through to
    ''' ArrangeIcons, which lines up only minimized child windows and leaves open ones where they
    ''' are.
    ''' </summary>
    Private Sub ArrangeWindows(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCascade.Click, mnuVertical.Click, mnuHorizontal.Click, mnuArrange.Click
        If sender Is mnuCascade Then
            Me.LayoutMdi(MdiLayout.Cascade)
        ElseIf sender Is mnuVertical Then
            Me.LayoutMdi(MdiLayout.TileVertical)
        ElseIf sender Is mnuHorizontal Then
            Me.LayoutMdi(MdiLayout.TileHorizontal)
        Else
            Me.LayoutMdi(MdiLayout.ArrangeIcons)
        End If
    End Sub

    Private Sub CloseAllWindows(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        ' MdiChildren returns a new array on each call, so closing children inside the loop does
        ' not change the collection being enumerated. Each Close raises that child's own
        ' FormClosing and FormClosed.
        For Each oForm As Form In Me.MdiChildren
            oForm.Close()
        Next
        ' Print is disabled once the loop has asked every child to close.
        mnuPrintForm.Enabled = False
    End Sub
#End Region

#Region "References"

    ''' <summary>
    ''' A reference with a web address opens in the browser; one with only a document name opens
    ''' that document in the document window.
    ''' </summary>
    Private Sub OpenReference(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuReferencesFAQ.Click, mnuReferencesGrowthFactors.Click, mnuReferencesModelDevelopment.Click, mnuReferencesPHOfFoods.Click, _
            mnuReferencesPublicationsList.Click, mnuReferencesWaterActivity.Click
        ' The reference is looked up by the item's Name, the field name set in the designer, not
        ' by its visible Text. Renaming the field changes the key, while editing the caption does
        ' not. sTitle is the caption with & removed, used in messages and as the document window's
        ' title.
        Dim oItem As ToolStripItem = CType(sender, ToolStripItem)
        Dim sTitle As String = oItem.Text.Replace("&", "")
        Dim oRef As References = oXML.RetrieveReference(oItem.Name)
        ' A Nothing result ends the method before the cursor or the status text is changed, so
        ' there is nothing to restore.
        If oRef Is Nothing Then
            mErrorBuilder = New System.Text.StringBuilder
            mErrorBuilder.AppendLine("No reference is configured for " & sTitle & ".")
            MessageBox.Show(mErrorBuilder.ToString, Globals.ErrorCaption)
            Exit Sub
        End If

        ' The previous text and cursor are held in locals rather than in PreviousMessage, which
        ' keeps this method apart from the hover bookkeeping. Finally restores both whether the
        ' reference opens, fails or is shown modally.
        Dim prevMessage As String = MessageLabel.Text
        Dim prevCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        MessageLabel.Text = "Loading " & sTitle & "..."
        Try
            ' An empty or Nothing URLName selects the local document. Any other value goes to
            ' Process.Start, so a reference that has both a URL and a local file opens only the
            ' URL.
            If String.IsNullOrEmpty(oRef.URLName) Then
                Dim oDocument As New frmNolag
                ' ReturnPublication is called with the same LocalFile twice: once to load the
                ' content and once to put the returned value in FormMessages.
                oDocument.AdditionalInformation.LoadFile(oXML.ReturnPublication(oRef.LocalFile))
                oDocument.FormMessages.Text = oXML.ReturnPublication(oRef.LocalFile)
                oDocument.Text = sTitle
                ' The wait cursor is dropped before ShowDialog, because ShowDialog blocks until
                ' the document window closes. Otherwise the cursor would stay busy over this form
                ' the whole time the document is open.
                Me.Cursor = prevCursor
                oDocument.ShowDialog(Me)
            Else
                ' Process.Start hands the address to the system. Any exception it raises lands in
                ' the Catch below, which names the title.
                System.Diagnostics.Process.Start(oRef.URLName)
            End If
        Catch ex As Exception
            ' Only the exception message is shown here, without the stack trace that OpenModel and
            ' PrintDocument include.
            mErrorBuilder = New System.Text.StringBuilder
            mErrorBuilder.AppendLine("Unable to open " & sTitle)
            mErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(mErrorBuilder.ToString, Globals.ErrorCaption)
        Finally
            Me.Cursor = prevCursor
            MessageLabel.Text = prevMessage
        End Try
    End Sub
#End Region

#Region "File"

    ''' <summary>
    ''' Prints a snapshot of the active model window, in landscape, on the printer chosen in the
    ''' print dialog.
    ''' </summary>
    Public Sub PrintDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintForm.Click
        ' ActiveMdiChild is Nothing when no child window is active, so the method shows a message
        ' and captures nothing.
        Dim oForm As Form = Me.ActiveMdiChild
        If oForm Is Nothing Then
            MessageBox.Show("There is no model window to print.", Globals.ErrorCaption)
            Exit Sub
        End If
        Try
            ' Pending paints run first, so a menu that was just closed is not in the snapshot.
            Application.DoEvents()
            ' Refresh invalidates the child and its controls and repaints them at once, so the
            ' pixels on screen are current when they are copied.
            oForm.Refresh()
            ' RectangleToScreen converts the client rectangle to screen coordinates, because
            ' CopyFromScreen reads from the screen, not from the form. Anything lying over that
            ' rectangle on screen, such as another window, is copied too, and the title bar and
            ' borders are left out.
            Dim oBounds As Rectangle = oForm.RectangleToScreen(oForm.ClientRectangle)
            ' The bitmap is sized to the client area, so each screen pixel maps to one bitmap
            ' pixel. A width or height of 0 makes the Bitmap constructor throw ArgumentException,
            ' which the Catch reports.
            Dim oImage As New Bitmap(oBounds.Width, oBounds.Height)
            Using g As Graphics = Graphics.FromImage(oImage)
                ' The copy goes from the rectangle's screen location to the bitmap's top-left
                ' corner, Point.Empty. Using disposes the Graphics but not the bitmap, which the
                ' document keeps.
                g.CopyFromScreen(oBounds.Location, Point.Empty, oBounds.Size)
            End Using
            ' The previous snapshot is disposed before it is replaced, so its GDI+ memory is freed
            ' now rather than at garbage collection. The new bitmap stays with PMPFormDocument
            ' until the next print replaces it.
            If PMPFormDocument.PMPImage IsNot Nothing Then PMPFormDocument.PMPImage.Dispose()
            PMPFormDocument.PMPImage = oImage
            ' DocumentName is the name the print queue shows for the job, and the child's caption
            ' is used for it.
            PMPFormDocument.DocumentName = oForm.Text
            ' Landscape is set on DefaultPageSettings before every print, so each job starts in
            ' landscape whatever the previous job used.
            PMPFormDocument.DefaultPageSettings.Landscape = True

            Dim oDialog As PrintDialog = PMPFormDocument.PMPPrintDialog
            ' Assigning Document makes the dialog show and edit that document's PrinterSettings,
            ' so the printer and options chosen apply when Print runs.
            oDialog.Document = PMPFormDocument
            ' Print runs only on OK. Cancel leaves the snapshot in place and prints nothing.
            If oDialog.ShowDialog(Me) = DialogResult.OK Then
                PMPFormDocument.Print()
            End If
        Catch ex As Exception
            ' oForm is never Nothing here, because that case returned before the Try, so its Text
            ' can name the window in the message.
            mErrorBuilder = New System.Text.StringBuilder
            mErrorBuilder.AppendLine("Unable to print " & oForm.Text)
            mErrorBuilder.AppendLine(ex.Message)
            mErrorBuilder.AppendLine()
            mErrorBuilder.AppendLine("Trace: " & ex.StackTrace)
            MessageBox.Show(mErrorBuilder.ToString, Globals.ErrorCaption)
        End Try
    End Sub

    ''' <summary>
    ''' ExitPMP goes through the same close path as the window's close box, so FormClosing is raised
    ''' on the MDI children and on this form before it closes.
    ''' </summary>
    Private Sub ExitPMP(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
#End Region
End Class
