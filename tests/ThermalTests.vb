''' <summary>
''' Heat inactivation (20-22, 202110 ... 2023151) and survival (23-26) in frmThermal, opened from
''' PMPMain's items. Expected numbers are worked by hand from the placeholder coefficients in
''' PMP.xml (ln D = c0 + c1 T + c2 pH + c3 NaCl + c4 NaNO2 + c5 T^2, D in minutes, time = R x D,
''' half-width = t sqrt(MSE/df) sqrt(x'Bx)) or from the equations written in frmThermal.
''' </summary>
Public Class ThermalTests

    ''' <summary>
    ''' Clicks the item, then takes the last frmThermal among the main window's MDI children as the
    ''' one this click opened. Callers run this inside UI.Run, so the click and the lookup both
    ''' happen on the UI thread.
    ''' </summary>
    Private Shared Function Open(ByVal item As ToolStripItem) As PMP.frmThermal
        item.PerformClick()
        Return UI.Main.MdiChildren.OfType(Of PMP.frmThermal).Last
    End Function

    ''' <summary>
    ''' Input controls in the order of InptControls.Controls. The tests index this list, with index
    ''' 0 being the temperature they set in Celsius, so reordering the form's controls would shift
    ''' every index used below.
    ''' </summary>
    Private Shared Function Ins(ByVal f As PMP.frmThermal) As List(Of PMP.DataInput)
        Return f.InptControls.Controls.OfType(Of PMP.DataInput).ToList
    End Function

    ''' <summary>
    ''' Only the first DataOutput is read. Its Val, LCL and UCL are compared as the form's formatted
    ''' strings.
    ''' </summary>
    Private Shared Function Out(ByVal f As PMP.frmThermal) As PMP.DataOutput
        Return f.OutptControls.Controls.OfType(Of PMP.DataOutput).First
    End Function

    Private Shared Function Item(ByVal name As String) As ToolStripItem
        Dim oMain = UI.Main
        ' Theory data names menu items as strings, so the non-public PMPMain property is fetched
        ' by reflection. A misspelt name makes GetProperty return Nothing, and the GetValue call
        ' then throws.
        Return GetType(PMP.PMPMain).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oMain)
    End Function

    Private Shared Function Row(ByVal f As PMP.frmThermal, ByVal i As Integer, ByVal col As String) As Double
        ' Columns colLog, colLCL and colUCL hold the time and its limits in the current scale. The
        ' same row reads 480 in seconds and 8 after a switch to minutes.
        Return CDbl(f.FormConfig.PMPTable.Rows(i)(col))
    End Function

    <Fact>
    Public Sub EveryItemOpensItsModelAndCalculates()
        ' UI.Main is read before UI.Run because it polls with Thread.Sleep. Inside Run, that sleep
        ' would stall the UI thread it is waiting on.
        Dim oMain = UI.Main
        UI.Run(Sub()
                   ' Items come in threes, two menu entries and one toolbar button per model,
                   ' giving 51 items for 17 models. Each Tag holds the model ID compared with
                   ' MenuOption.ID below.
                   Dim items As ToolStripItem() = {oMain.mnuHeatInactivationNonProteolyticClostridiumBotulinum, oMain.mnuClostridiumBotulinumNonProteolyticHeatInactivation, oMain.tsHNonproteolyticClostridiumBotulinum,
                       oMain.mnuHeatInactivationEscherichiaColi, oMain.mnuEscherichiaColiHeatInactivationSimulatedBeefGravy, oMain.tsHEscherichiaColi,
                       oMain.mnuHeatInactivationListeriaMonocytogenes, oMain.mnuListeriaMonocytogenesNaClHeatInactivationSimulatedBeefGravy, oMain.tsHListeriaMonocytogenes,
                       oMain.mnuListeriaMonocytogenesInTurkey, oMain.mnuHeatInactivationTurkey, oMain.tsHListeriaMonocytogenesTurkey,
                       oMain.mnuListeriaMonocytogenesGroundBeefNaCLApple, oMain.mnuHeatInactivationGroundBeefNaCLApple, oMain.tsHListeriaMonocytogenesGBApple,
                       oMain.mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL, oMain.mnuHeatInactivationGroundBeefNaClSodiumPyrophosphateNaL, oMain.tsHListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL,
                       oMain.mnuEscherichiaColiO157H7GroundBeef, oMain.mnuHeatInactivationGroundBeef, oMain.tsHEscherichiaColiGB,
                       oMain.mnuSalmonellaSppInMeatJerky, oMain.mnuHeatInactivationMeatJerky, oMain.tsHSalmonellaSppInMeatJerky,
                       oMain.mnuBacillusCereusrice, oMain.mnuHeatInactivationRice, oMain.tsHBacillusCereusSporesRice,
                       oMain.mnuSalmonellaSppInGroundChicken, oMain.mnuHeatInactivationGroundChicken, oMain.tsHSalmonellaSppInGroundChicken,
                       oMain.mnuListeriaMonocytogenesInGroundBeefSousvide, oMain.mnuHeatInactivationGroundBeefSousvide, oMain.tsHListeriaMonocytogenesInGroundBeefSousvide,
                       oMain.mnuSalmonellaSppInGroundChickenCinCarv, oMain.mnuHeatInactivationGroundChickenCinCarv, oMain.tsHSalmonellaSppInGroundChickenCinCarv,
                       oMain.mnuEscherichiaColiO104H4GroundChicken, oMain.mnuECH4HeatInactivationGroundChicken, oMain.tsHEscherichiaColiGC,
                       oMain.mnuSurvivalEscherichiaColi, oMain.mnuEscherichiaColiSurvivalBrothCulture, oMain.tsSEscherichiaColi,
                       oMain.mnuSurvivalListeriaMonocytogenes, oMain.mnuListeriaMonocytogenesNaClSurvivalBrothCulture, oMain.tsSListeriaMonocytogenes,
                       oMain.mnuSurvivalSalmonellaSPP, oMain.mnuSalmonellaSPPSurvivalBrothCulture, oMain.tsSSalmonellaSPP,
                       oMain.mnuSurvivalStaphylococcusAureus, oMain.mnuSurvivalBrothCultureToolStripMenuItem3, oMain.tsSStaphylococcusAureus}
                   For Each oItem In items
                       ' Cleared per item, so a message box raised by one model's calculation
                       ' fails on that model's Assert.Empty.
                       UI.Messages.Clear()
                       Dim f = Open(oItem)
                       Assert.Equal(CStr(oItem.Tag), f.FormConfig.MenuOption.ID)
                       ' Only IDs 23 to 26 get the "Survival: " prefix. A tag such as "24" gives
                       ' Survival, while "2023151" converts far above 26 and gives Heat
                       ' Inactivation.
                       Assert.Equal(If(CInt(oItem.Tag) < 27 AndAlso CInt(oItem.Tag) > 22, "Survival: ", "Heat Inactivation: ") & f.FormConfig.MenuOption.Title, f.Text)
                       ' Every model's selector lists the same 17 entries, one for each model in
                       ' the array above.
                       Assert.Equal(17, f.cboSelectModel.Items.Count)
                       ' 2023118 builds three lists and one number box; 2022176 adds its lauric arginate list.
                       Assert.Equal(If(oItem.Tag = "2023118", 4, f.FormConfig.TotalInputControls - (oItem.Tag = "2022176")), f.InptControls.Controls.Count)
                       f.cmdCalculate.PerformClick()
                       Dim dVal = CDbl(Out(f).Val)
                       ' Infinity is rejected separately because an overflowing exponential would
                       ' still pass the positive test.
                       Assert.True(dVal > 0 AndAlso Not Double.IsInfinity(dVal), oItem.Name & " gave " & Out(f).Val)
                       Assert.True(f.cmdPublications.Visible)
                       Assert.Empty(UI.Messages)
                       ' Closed before the next item, so Open's Last lookup cannot pick up this
                       ' form again.
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub StandardModelCalculatesChartsTablesScalesSwitchesAndPrints()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open(oMain.mnuHeatInactivationEscherichiaColi)
                   Dim inp = Ins(f)
                   f.cmdCalculate.PerformClick()
                   ' 60 C, pH 6, NaCl 1, no nitrite, 5 logs: ln D = 25.75 - 30 + 0.6 + 0.05 + 3.6 = 0, so
                   ' 5 minutes, shown as 300 s. x'Bx = 0.05 + 0.036 + 0.036 + 0.001 + 0.01296 = 0.13596.
                   Dim half = 2.086 * Math.Sqrt(0.5 / 20) * Math.Sqrt(0.13596)
                   ' Seconds are the default scale: 5 minutes x 60 = 300.
                   Assert.Equal("300.0", Out(f).Val)
                   Assert.Equal(Format(300 * Math.Exp(-half), "0.0"), Out(f).LCL)
                   Assert.Equal(Format(300 * Math.Exp(half), "0.0"), Out(f).UCL)
                   Assert.True(CDbl(Out(f).LCL) < 300 AndAlso 300 < CDbl(Out(f).UCL))
                   ' Table and chart: log decline 1 to 8 in 51 steps, time = decline x D in seconds.
                   Assert.Equal(51, f.FormConfig.PMPTable.Rows.Count)
                   ' The decline steps by 7/50 = 0.14, so row 50 is a decline of 8: 8 x 60 s = 480
                   ' s with D of 1 minute.
                   Assert.Equal(480.0, Row(f, 50, "colLog"), 6)
                   ' Table limits use the same exp(-half) factor as the output, since x'Bx does
                   ' not change with the decline.
                   Assert.Equal(480 * Math.Exp(-half), Row(f, 50, "colLCL"), 6)
                   Assert.Equal(3, f.ModelChart.Series.Count)
                   ' Each of the three series carries one point per table row.
                   Assert.True(f.ModelChart.Series.All(Function(s) s.Points.Count = 51))
                   Assert.True(f.ModelChart.Visible)
                   ' Minutes
                   f.cmdSlow.PerformClick()
                   Assert.Equal("5.0", Out(f).Val)
                   Assert.Equal("Minutes", f.ModelData.Columns(1).HeaderText)
                   ' The table is rescaled with the output: 480 s becomes 8 minutes.
                   Assert.Equal(8.0, Row(f, 50, "colLog"), 6)
                   ' 62 C: ln D = -1 + 0.001 x (3844 - 3600) = -0.756, 5 x D = 2.35 minutes.
                   inp(0).Val = "62"
                   ' Editing an input hides the model group until the next calculation.
                   Assert.False(f.groupModel.Visible)
                   ' Conv shows Fahrenheit: 62 x 9/5 + 32 = 143.6.
                   Assert.Equal("143.6", inp(0).Conv)
                   f.cmdCalculate.PerformClick()
                   ' 5 x exp(-0.756) is about 2.347, which formats to 2.3.
                   Assert.Equal("2.3", Out(f).Val)
                   f.cmdShowTable.PerformClick()
                   Assert.True(f.ModelData.Visible AndAlso Not f.ModelChart.Visible)
                   ' Printing takes a picture of this window for the print dialog.
                   Dim printed As Boolean
                   ' The handler is registered before the click because the print dialog is modal.
                   ' UI's timer answers it inside that modal loop, and closing it lets
                   ' PerformClick return.
                   UI.WhenShown(Of Form)(Sub(d)
                                             printed = True
                                             d.Close()
                                         End Sub)
                   f.mnuPrint.PerformClick()
                   Assert.True(printed)
                   ' The print document takes its name from the window title.
                   Assert.Equal(f.Text, PMP.PMPFormDocument.DocumentName)
                   ' The Publications link is the configured list address and this model's reference.
                   Assert.Equal("http://localhost/pmp/publications?id=T21", PMP.oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & f.FormConfig.Publications.ReferenceID)
                   ' The model list switches the window to another model.
                   f.cboSelectModel.SelectedItem = "Bacillus cereus (Rice)"
                   ' Choosing by display text rebuilds the form for the new model, with a new ID
                   ' and only two inputs.
                   Assert.Equal("2021177", f.FormConfig.MenuOption.ID)
                   Assert.Equal(2, Ins(f).Count)
                   f.cmdCalculate.PerformClick()
                   ' 3 logs x 39.74 = 119.22 minutes, expected here divided by 60, giving about
                   ' 1.99 and so "2.0".
                   Assert.Equal(Format(3 * 39.74 / 60, "0.0"), Out(f).Val)
                   Assert.Empty(UI.Messages)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SurvivalModelCalculatesLikeTheStandardModels()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open(oMain.mnuSurvivalEscherichiaColi)
                   Dim inp = Ins(f)
                   ' NaCl shows its water activity: 1 - 0.00519 x 10 - 0.000155 x 100 = 0.933.
                   inp(2).Val = "10"
                   ' SubT shows the water activity from the NaCl formula, not the NaCl value
                   ' itself.
                   Assert.Equal("0.933", inp(2).SubT)
                   inp(2).Val = "5"
                   ' No cmdCalculate click follows, so the scale button alone must produce the
                   ' output checked below.
                   f.cmdSlow.PerformClick()
                   ' 28 C, pH 5, NaCl 5, 3 logs: ln D = 1.8 - 1.4 + 1.5 - 0.4 + 0.392 = 1.892.
                   ' x'Bx = 0.05 + 0.00784 + 0.025 + 0.025 + 0.000614656.
                   Dim dTime = 3 * Math.Exp(1.892)
                   ' 0.05 + 0.00784 + 0.025 + 0.025 + 0.000614656 = 0.108454656, the x'Bx fed to
                   ' the half-width.
                   Dim half = 2.086 * Math.Sqrt(0.5 / 20) * Math.Sqrt(0.108454656)
                   Assert.Equal(Format(dTime, "0.0"), Out(f).Val)
                   Assert.Equal(Format(dTime * Math.Exp(-half), "0.0"), Out(f).LCL)
                   Assert.Equal(Format(dTime * Math.Exp(half), "0.0"), Out(f).UCL)
                   ' A single slow step reaches Minutes here, so this model starts in seconds.
                   Assert.Equal("Minutes", f.ScaleSelected.Text)
                   ' Row 50 is a decline of 8, so the time is 8 x D in minutes, with D =
                   ' exp(1.892).
                   Assert.Equal(8 * Math.Exp(1.892), Row(f, 50, "colLog"), 6)
                   Assert.Equal(3, f.ModelChart.Series.Count)
                   f.cmdFast.PerformClick()
                   ' Going back to seconds multiplies by 60.
                   Assert.Equal(Format(dTime * 60, "0.0"), Out(f).Val)
                   ' From survival the list reaches the heat inactivation models too.
                   f.cboSelectModel.SelectedItem = "L. monocytogenes survival (Broth Culture)"
                   Assert.Equal("24", f.FormConfig.MenuOption.ID)
                   Assert.Empty(UI.Messages)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The models computed from equations in the form, at their default inputs, in minutes; then
    ''' in hours (minutes for 2022129, whose other scale is seconds).
    ''' </summary>
    <Theory>
    <InlineData("mnuListeriaMonocytogenesInGroundBeefNaClSodiumPyrophosphateNaL", 82.1399, 1, 51, 49.4118)>
    <InlineData("mnuEscherichiaColiO157H7GroundBeef", 23.6501, 1, 43, 19.5618)>
    <InlineData("mnuSalmonellaSppInMeatJerky", 355.4502, 1, 51, 210.42654)>
    <InlineData("mnuBacillusCereusrice", 119.22, 1, 51, 117.6304)>
    <InlineData("mnuListeriaMonocytogenesInGroundBeefSousvide", 29.4, 1, 51, 17.4048)>
    <InlineData("mnuSalmonellaSppInGroundChickenCinCarv", 52.35, 3, 51, 51.652)>
    <InlineData("mnuEscherichiaColiO104H4GroundChicken", 3.4168, 1, 43, 2.5018)>
    <InlineData("mnuSalmonellaSppInGroundChicken", 37.6679, 3, 51, 0)>
    Public Sub EquationModelsGiveTheirEquationsTime(ByVal name As String, ByVal minutes As Double, ByVal series As Integer, ByVal rows As Integer, ByVal decline296 As Double)
        ' 2021131: exp(ln 5 / exp(0.01) + 2.815). 2021135: X (ln(7 / 2))^(1/B) at 60 C, pH 6, NaCl 2,
        ' pyrophosphate 0.15. 2021149: 5 x 60 / 0.844. 2021177: 3 x 39.74. 2022176: 5 x 5.88.
        ' 2023118: 3 x 17.45. 2023151: X (5 ln 10)^(1/B). 2022129: 5 exp(L) / 7 with
        ' L = 17.665 - 0.24 x 40 - 283.88 x 0.7 / 40 + 2.582 x 0.49 - 0.397.
        Dim oItem = Item(name)
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open(oItem)
                   ' One slow step puts 2022129 on minutes, the unit of the expected value, before
                   ' calculating.
                   If f.FormConfig.MenuOption.ID = "2022129" Then f.cmdSlow.PerformClick()
                   f.cmdCalculate.PerformClick()
                   Assert.Equal(Format(minutes, "0.0"), Out(f).Val)
                   ' Row counts differ by model, so they come from the Theory data rather than a
                   ' fixed 51.
                   Assert.Equal(rows, f.FormConfig.PMPTable.Rows.Count)
                   Assert.Equal(series, f.ModelChart.Series.Count)
                   If f.FormConfig.MenuOption.ID = "2022129" Then
                       ' Output only: no chart, table or format group.
                       Assert.False(f.panelData.Visible OrElse f.groupFormat.Visible)
                       f.cmdFast.PerformClick()
                       ' From minutes, cmdFast gives seconds, which is minutes x 60.
                       Assert.Equal(Format(minutes * 60, "0.0"), Out(f).Val)
                   Else
                       Assert.True(f.ModelChart.Visible)
                       ' Row 14 is a log decline of 2.96, worked through the same equation.
                       Assert.Equal(decline296, Row(f, 14, "colLog"), 3)
                       f.cmdSlow.PerformClick()
                       ' One slow step from minutes gives hours. For example, 82.1399 / 60 =
                       ' 1.369, shown as "1.4".
                       Assert.Equal(Format(minutes / 60, "0.0"), Out(f).Val)
                       Assert.Equal("Hours", f.ScaleSelected.Text)
                   End If
                   Assert.Empty(UI.Messages)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>The limits bracket the estimate on each limit branch, at the hottest, shortest case.</summary>
    <Theory>
    <InlineData("mnuHeatInactivationNonProteolyticClostridiumBotulinum", 3)>
    <InlineData("mnuListeriaMonocytogenesInTurkey", 0)>
    <InlineData("mnuListeriaMonocytogenesGroundBeefNaCLApple", 3)>
    <InlineData("mnuSalmonellaSppInGroundChicken", 3)>
    Public Sub LimitsBracketTheEstimate(ByVal name As String, ByVal reduction As Integer)
        ' The menu item is resolved before UI.Run, on the test thread.
        Dim oItem = Item(name)
        UI.Run(Sub()
                   Dim f = Open(oItem)
                   Dim inp = Ins(f)
                   ' The reduction's index in the input list differs by model and comes from the
                   ' Theory data.
                   inp(reduction).Val = inp(reduction).nud.Minimum.ToString
                   ' The maximum temperature with the minimum reduction gives the shortest time.
                   ' The strict comparisons check that the formatted limits still differ from the
                   ' estimate there.
                   inp(0).Val = inp(0).nud.Maximum.ToString
                   f.cmdCalculate.PerformClick()
                   Dim o = Out(f)
                   Assert.True(CDbl(o.LCL) < CDbl(o.Val) AndAlso CDbl(o.Val) < CDbl(o.UCL), o.LCL & " " & o.Val & " " & o.UCL)
                   ' Row 50 checks the largest decline in the table as well as the output.
                   If name <> "mnuSalmonellaSppInGroundChicken" Then Assert.True(Row(f, 50, "colLCL") < Row(f, 50, "colLog") AndAlso Row(f, 50, "colLog") < Row(f, 50, "colUCL"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ReductionEqualToTheStartingLevelIsSetBelowIt()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open(oMain.mnuEscherichiaColiO157H7GroundBeef)
                   Dim inp = Ins(f)
                   ' Input 5 is the reduction, set equal to the starting level of 7.
                   inp(5).Val = "7"
                   f.cmdCalculate.PerformClick()
                   ' R = N0 = 7 becomes 6.9: X (ln(7 / 0.1))^(1/B) at the default conditions = 31.33.
                   Assert.Equal("6.9", inp(5).Val)
                   Assert.Equal("31.3", Out(f).Val)
                   ' The calculation went through: the model group is shown and no message box was
                   ' raised.
                   Assert.True(f.groupModel.Visible)
                   Assert.Empty(UI.Messages)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>D-values of 2022176 at the knots and inside each temperature band (log decline 1).</summary>
    <Theory>
    <InlineData("55", 0, 33.62)>
    <InlineData("56", 0, 25.792)>
    <InlineData("57.5", 1, 12.46)>
    <InlineData("58.75", 2, 5.18)>
    <InlineData("60", 2, 1.16)>
    <InlineData("61", 1, 3.186)>
    <InlineData("62.5", 0, 3.22)>
    Public Sub SousVideTemperatureBandsAndLauricArginate(ByVal temp As String, ByVal lae As Integer, ByVal dValue As Double)
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(oMain.mnuListeriaMonocytogenesInGroundBeefSousvide)
                   Ins(f)(0).Val = temp
                   ' Single requires exactly one list among this model's inputs.
                   Dim cb = f.InptControls.Controls.OfType(Of PMP.DataInputList).Single.cb
                   cb.SelectedIndex = lae
                   ' The list takes only its own items: a typed value leaves the choice shown.
                   cb.Text = "2500"
                   f.cmdCalculate.PerformClick()
                   ' The typed "2500" is discarded at calculation, and the chosen item's text is
                   ' shown again.
                   Assert.Equal(cb.Items(lae), cb.Text)
                   ' Row 0 is a decline of 1, so its time equals D.
                   Assert.Equal(dValue, Row(f, 0, "colLog"), 6)
                   ' The default reduction is 5 logs. At 55 C, for example, 5 x 33.62 = 168.1.
                   Assert.Equal(Format(5 * dValue, "0.0"), Out(f).Val)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EverySalmonellaListChoiceFindsItsDValue()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(oMain.mnuSalmonellaSppInGroundChickenCinCarv)
                   Dim lists = f.InptControls.Controls.OfType(Of PMP.DataInputList).ToList
                   ' 3 x 7 x 4 = 84 combinations of the three lists, each calculated in turn.
                   For p = 0 To 2
                       For x = 0 To 6
                           For t = 0 To 3
                               lists(0).cb.SelectedIndex = p
                               lists(1).cb.SelectedIndex = x
                               lists(2).cb.SelectedIndex = t
                               f.cmdCalculate.PerformClick()
                               Dim d = Row(f, 0, "colLog")
                               ' Each combination must give a positive D within its limits. The
                               ' message names the three choices that failed.
                               Assert.True(d > 0 AndAlso Row(f, 0, "colLCL") <= d AndAlso d <= Row(f, 0, "colUCL"), lists(0).cb.Text & " " & lists(1).cb.Text & " " & lists(2).cb.Text)
                           Next
                       Next
                   Next
                   ' Cocktail, control, 60 C: 2.89 per log, 1.65 x 0.07 either side; 3 logs.
                   lists(0).cb.SelectedIndex = 0 : lists(1).cb.SelectedIndex = 0 : lists(2).cb.SelectedIndex = 1
                   f.cmdCalculate.PerformClick()
                   ' With a decline of 1 in row 0, the cell equals the D of 2.89.
                   Assert.Equal(2.89, Row(f, 0, "colLog"), 6)
                   ' These limits are additive, D minus 1.65 x 0.07, not an exp factor: 3 x 2.7745
                   ' = 8.32, shown as "8.3".
                   Assert.Equal(Format(3 * (2.89 - 1.65 * 0.07), "0.0"), Out(f).LCL)
                   f.Close()
               End Sub)
    End Sub
End Class
