''' <summary>
''' Irradiation (31-36, frmIrradiation) and time to turbidity (37, 38, frmBotulinum), opened from
''' PMPMain's items. Expected numbers are worked by hand from the placeholder coefficients in
''' PMP.xml: irradiation change = D(a + bT) + cD^2, half-width = t sqrt(MSE/df) sqrt(x'Bx);
''' turbidity log10 days = c0 + c1 T + c2 T^2 + c3 pH + c4 NaCl.
''' </summary>
Public Class IrradiationBotulinumTests

    ''' <summary>
    ''' Clicks the item and returns the newest MDI child of type T, so T must match the form the
    ''' item opens.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(ByVal item As ToolStripItem) As T
        item.PerformClick()
        Return UI.Main.MdiChildren.OfType(Of T).Last
    End Function

    ''' <summary>
    ''' The inputs come in the panel's Controls order, not sorted by Top as the outputs are.
    ''' </summary>
    Private Shared Function Inputs(ByVal panel As Control) As List(Of PMP.DataInput)
        Return panel.Controls.OfType(Of PMP.DataInput).ToList
    End Function

    ' Each output is brought to the front as it is added, so the panel holds them last first: take them top down as shown.
    Private Shared Function Outputs(ByVal panel As Control) As List(Of PMP.DataOutput)
        Return panel.Controls.OfType(Of PMP.DataOutput).OrderBy(Function(o) o.Top).ToList
    End Function

    ''' <summary>
    ''' Formats an output as "value [lower, upper]", the form the expected strings use.
    ''' </summary>
    Private Shared Function Shown(ByVal o As PMP.DataOutput) As String
        Return o.Val & " [" & o.LCL & ", " & o.UCL & "]"
    End Function

    <Fact>
    Public Sub EveryMenuAndToolbarItemOpensItsModel()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   ' Eight models, ids 31 to 38, each with three items: a menu entry, a second
                   ' menu entry and a toolbar button, 24 in all.
                   Dim items As ToolStripItem() = {oMain.mnuAir, oMain.AirToolStripMenuItem, oMain.AirToolStripMenuItem1, oMain.mnuVacuum, oMain.VacuumToolStripMenuItem,
                       oMain.VacuumToolStripMenuItem1, oMain.mnuNonSterileChickenMeat, oMain.mnuBMSTyphimuriumNonSterileChickenIrradiation, oMain.tsSTNonSterileDebonedChickenMeat,
                       oMain.mnuNonSterileChickenLegs, oMain.mnuBMSTyphimuriumNonSterileChickenLegsIrradiation, oMain.tsSTNonSterileChickenLegs,
                       oMain.mnuIrradiationSpoilageFloraChicken, oMain.mnuSpoilageFloraIrradiationChicken, oMain.tsINormalFlora, oMain.mnuIrradiationEscherichiaColi,
                       oMain.mnuEscherichiaColiIrradiationBeefTartar, oMain.tsIEscherichiaColi, oMain.mnuTurbidityProteolyticCBotulinum,
                       oMain.mnuClostridiumBotulinumProteolyticTimeTurbidity, oMain.tsCBProteolyticClostridium, oMain.mnuTurbidityNonProteolyticCBotulinum,
                       oMain.mnuClostridiumBotulinumNonProteolyticTimeTurbidity, oMain.tsCBNonProteolytic}
                   For Each item In items
                       UI.Messages.Clear()
                       item.PerformClick()
                       Dim f = oMain.MdiChildren.Last
                       ' The form is typed only as Form, so FormConfig is reached late bound
                       ' through CObj; both model forms expose it.
                       Dim config As PMP.FormEntity = CObj(f).FormConfig
                       Assert.Equal(CStr(item.Tag), config.MenuOption.ID)
                       ' Tags below 37 open irradiation windows; 37 and 38 open turbidity windows.
                       Assert.IsType(If(CInt(item.Tag) < 37, GetType(PMP.frmIrradiation), GetType(PMP.frmBotulinum)), f)
                       ' Find with searchAllChildren True locates the input panel by name at any
                       ' depth, and its input count must equal the configured total.
                       Assert.Equal(config.TotalInputControls, Inputs(f.Controls.Find("InptControls", True).First).Count)
                       Assert.Empty(UI.Messages)
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub IrradiationCalculatesTheDoseSweepsAndInputsChangeTheResult()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(Of PMP.frmIrradiation)(oMain.mnuAir)
                   Dim inp = Inputs(f.InptControls)
                   ' The second input is the dose, set to 2.
                   inp(1).Val = "2"
                   f.cmdCalculate.PerformClick()
                   ' T 5, D 2: change 2(-2 - 0.1) + 0.1*4 = -3.8; x'Bx = 0.05*4 + 0.0002*100 + 0.01*16 = 0.38;
                   ' half = 2.06 * 0.2 * sqrt(0.38) = 0.254. Lower limit below value below upper.
                   Dim out = Outputs(f.OutptControls)
                   ' The first output is the level left: 7 - 3.8 = 3.20, with limits 3.20 ± 0.254
                   ' giving 2.95 and 3.45.
                   Assert.Equal("3.20 [2.95, 3.45]", Shown(out(0)))
                   Assert.Equal("-3.80 [-4.05, -3.55]", Shown(out(1)))
                   Assert.True(f.groupModel.Visible AndAlso f.ModelChart.Visible)
                   ' The sweep runs 0 to dblParmVal(1,1) = 3 in steps of 0.05 through the dose input
                   ' and gives the dose entered back to it.
                   Dim rows = f.FormConfig.PMPTable.Rows
                   ' 0 to 3 in steps of 0.05 gives 3 / 0.05 + 1 = 61 rows.
                   Assert.Equal(61, rows.Count)
                   Assert.Equal(3.0, CDbl(rows(60)("colHours")), 6)
                   ' Row 40 is dose 2.0, so it matches the calculated 3.20; row 0 is dose 0, the
                   ' starting 7.0.
                   Assert.Equal(3.2, CDbl(rows(40)("colLog")), 6)
                   Assert.Equal(7.0, CDbl(rows(0)("colLog")), 6)
                   Assert.Equal(61, f.ModelChart.Series(0).Points.Count)
                   Assert.Equal("2", inp(1).Val)
                   ' Colder product survives better: T 20 gives 2(-2.4) + 0.4 = -4.4.
                   inp(0).Val = "20"
                   Assert.False(f.groupModel.Visible)
                   ' 20 °C converts to 20 × 9 / 5 + 32 = 68.0 °F.
                   Assert.Equal("68.0", inp(0).Conv)
                   f.cmdCalculate.PerformClick()
                   ' 7 - 4.4 = 2.60.
                   Assert.Equal("2.60", out(0).Val)
                   ' The table button shows the grid in place of the chart.
                   f.cmdShowTable.PerformClick()
                   Assert.True(f.ModelData.Visible)
                   Assert.False(f.ModelChart.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TheModelListSwitchesIrradiationModels()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(Of PMP.frmIrradiation)(oMain.mnuAir)
                   ' The list holds the six irradiation models, ids 31 to 36, so index 5 is id 36.
                   Assert.Equal(6, f.cboSelectModel.Items.Count)
                   f.cboSelectModel.SelectedIndex = 5
                   Assert.Equal("36", f.FormConfig.MenuOption.ID)
                   Dim inp = Inputs(f.InptControls)
                   Assert.Equal(3, inp.Count)
                   inp(2).Val = "2"
                   Assert.Equal("0.989", inp(2).SubT)
                   ' T 5, D 1, NaCl 2: -2.5 - 0.1 + 0.2 + 0.2 = -2.2 from 7.
                   f.cmdCalculate.PerformClick()
                   ' 7 - 2.2 = 4.80.
                   Assert.Equal("4.80", Outputs(f.OutptControls)(0).Val)
                   ' Model 36 sweeps to 2 kGy.
                   Assert.Equal(41, f.FormConfig.PMPTable.Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData("37", "3.98 [2.73, 5.82]", "0.95", "0.55", 60)>
    <InlineData("38", "22.39 [16.44, 30.48]", "0.90", "0.15", 90)>
    Public Sub TurbidityGivesDaysProbabilityAndRate(ByVal id As String, ByVal days As String, ByVal p As String, ByVal k As String, ByVal span As Integer)
        ' 37 at 25 C, pH 7, NaCl 1: 4.3 - 3.7 + 1.25 - 1.4 + 0.15 = 0.6; the limits use t sqrt(MSE/df).
        ' 38 at 10 C: 3.75 - 1.8 + 0.3 - 1.05 + 0.15 = 1.35; the limits use t times the standard error.
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim item As ToolStripItem = If(id = "37", oMain.mnuTurbidityProteolyticCBotulinum, oMain.mnuTurbidityNonProteolyticCBotulinum)
                   Dim f = Open(Of PMP.frmBotulinum)(item)
                   f.cmdCalculate.PerformClick()
                   Dim out = Outputs(f.OutptControls)
                   ' 10^0.6 = 3.98 days for 37 and 10^1.35 = 22.39 days for 38.
                   Assert.Equal(days, Shown(out(0)))
                   Assert.Equal(p, out(1).Val)
                   Assert.Equal(k, out(2).Val)
                   Assert.Equal(span, f.FormConfig.PMPTable.Rows.Count)
                   Assert.Equal(span, f.ModelChart.Series(0).Points.Count)
                   ' The curve reaches half of P at the time to turbidity; the lower band takes the
                   ' upper time limit (later turbidity, lower probability), the upper band the lower.
                   Dim row = f.FormConfig.PMPTable.Rows(If(id = "37", 4, 22))
                   ' The curve at this row must lie within 0.05 of half the probability.
                   Assert.InRange(CDbl(row("colLog")), CDbl(p) / 2 - 0.05, CDbl(p) / 2 + 0.05)
                   Assert.True(row("colLCL") < row("colLog") AndAlso row("colLog") < row("colUCL"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TurbidityProbabilityIsCappedAtOneAndTheListSwitches()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(Of PMP.frmBotulinum)(oMain.tsCBProteolyticClostridium)
                   Dim inp = Inputs(f.InptControls)
                   ' -0.6 + 0.4 + 1.5 - 0 = 1.3 by the formula, shown as 1.
                   inp(0).Val = "40" : inp(1).Val = "7.5" : inp(2).Val = "0"
                   f.cmdCalculate.PerformClick()
                   ' The probability is shown as 1.00 and no message is raised for the value above
                   ' one.
                   Assert.Equal("1.00", Outputs(f.OutptControls)(1).Val)
                   Assert.Empty(UI.Messages)
                   f.cboSelectModel.SelectedIndex = 1
                   Assert.Equal("38", f.FormConfig.MenuOption.ID)
                   ' Model 38 limits temperature to 30, and switching models hides the old
                   ' results.
                   Assert.Equal(30D, Inputs(f.InptControls)(0).nud.Maximum)
                   Assert.False(f.groupModel.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheNotesOpensThemInAWindow()
        Dim oMain = UI.Main
        ' Note texts are collected outside UI.Run and checked only after it returns.
        Dim seen As New List(Of String)
        Dim onDouble = GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        UI.Run(Sub()
                   Dim fi = Open(Of PMP.frmIrradiation)(oMain.mnuVacuum)
                   Dim fb = Open(Of PMP.frmBotulinum)(oMain.tsCBNonProteolytic)
                   For Each box As RichTextBox In {fi.kGyValueTreatment, fb.AdditionalInformation}
                       ' The handler is registered before each double-click; it records the note's
                       ' text and closes the window.
                       UI.WhenShown(Of PMP.frmNolag)(Sub(d)
                                                         seen.Add(d.AdditionalInformation.Text)
                                                         d.Close()
                                                     End Sub)
                       ' OnDoubleClick is protected, so it is called by reflection to raise the
                       ' event.
                       onDouble.Invoke(box, {EventArgs.Empty})
                   Next
                   fi.Close()
                   fb.Close()
               End Sub)
        Assert.Equal(2, seen.Count)
        ' The irradiation note comes first because its box is handled first.
        Assert.Contains("kGy", seen(0))
        Assert.Contains("P max", seen(1))
    End Sub

End Class
