Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports Xunit

''' <summary>
''' Growth models in frmGrowth, opened from their PMPMain menu items. Expected values are worked by
''' hand from the placeholder coefficients in PMP.xml (ln GT = 2.8 - 0.07 T - 0.15 pH + 0.1 NaCl +
''' 0.002 NO2 for Aeromonas at 20 °C, pH 7, 0.5 % NaCl: GT = e^0.4 = 1.49 h, lag = e^1.61 = 5.00 h)
''' or from the equations in frmGrowth.vb.
''' </summary>
Public Class GrowthTests

    ' Waits, off the UI thread, for PMPMain to start (the harness answers the disclaimer meanwhile).
    Public Sub New()
        ' Touching UI.Main fails the test at once if the main window never came up, before any
        ' test body runs.
        Assert.NotNull(UI.Main)
    End Sub

#Region "Helpers"
    ' Clicks the PMPMain item named item (a Friend WithEvents property) and returns the window it opened.
    Private Shared Function Open(ByVal item As String) As frmGrowth
        ' A Friend WithEvents field is exposed by VB as a property, so the item is fetched with
        ' GetProperty and non-public instance flags; a misspelt name makes GetProperty return
        ' Nothing and the call fails there.
        Dim oItem = CType(GetType(PMPMain).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(UI.Main), ToolStripItem)
        ' Messages are cleared first so the emptiness check below covers only what this click
        ' raised.
        UI.Messages.Clear()
        oItem.PerformClick()
        Assert.Empty(UI.Messages)
        ' The newest frmGrowth is taken to be the last MDI child, so a test that leaves an earlier
        ' growth window open still gets the one just opened.
        Return UI.Main.MdiChildren.OfType(Of frmGrowth).Last
    End Function
    Private Shared Function Outputs(ByVal f As frmGrowth) As DataOutput()
        ' Controls are sorted by Top so index 0 is the output shown highest, whatever order the
        ' panel's Controls collection holds them in.
        Return f.OutptControls.Controls.OfType(Of DataOutput)().OrderBy(Function(o) o.Top).ToArray()
    End Function
    Private Shared Function Vals(ByVal f As frmGrowth) As String()
        Return Outputs(f).Select(Function(o) o.lblVal.Text).ToArray()
    End Function
    Private Shared Function Inputs(ByVal f As frmGrowth) As DataInput()
        Return f.InptControls.Controls.OfType(Of DataInput)().OrderBy(Function(o) o.Top).ToArray()
    End Function
    Private Shared Function Levels(ByVal f As frmGrowth) As DataLevels()
        Return f.levlControls.Controls.OfType(Of DataLevels)().OrderBy(Function(o) o.Top).ToArray()
    End Function
    ''' <summary>
    ''' Opens the model and presses Calculate, so the outputs, table and chart are filled before the
    ''' caller asserts on them.
    ''' </summary>
    Private Shared Function Calculated(ByVal item As String) As frmGrowth
        Dim f As frmGrowth = Open(item)
        f.cmdCalculate.PerformClick()
        Return f
    End Function
    Private Shared Sub CloseAll()
        ' ToList takes a snapshot first, because closing a form removes it from MdiChildren while
        ' the loop would still be walking it.
        For Each oForm In UI.Main.MdiChildren.OfType(Of frmGrowth).ToList : oForm.Close() : Next
    End Sub
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Calls a protected Control method such as "OnClick" or "OnMouseMove" by reflection,
        ' raising the event as user input would; name must be the exact method name.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub
#End Region

    ' Every menu and toolbar item of the growth ids opens frmGrowth on its model and calculates.
    <Fact>
    Public Sub EveryGrowthItemOpensAndCalculates()
        UI.Run(Sub()
                   ' There are 25 ids, each compared as a string against an item's Tag.
                   Dim ids As String() = "0 1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 16 17 18 19 202501 202638 202639 202640 2021133".Split(" "c)
                   Dim items As New List(Of ToolStripItem)
                   ' Searches recursively, so items nested at any depth of drop-down menus are
                   ' found; a matching item that also has a drop-down is counted and its children
                   ' are searched too.
                   Dim walk As Action(Of ToolStripItemCollection) = Sub(c)
                                                                         For Each oItem As ToolStripItem In c
                                                                             ' An item with no Tag gives no string that can
                                                                             ' match, so it is skipped.
                                                                             If ids.Contains(CStr(oItem.Tag)) Then items.Add(oItem)
                                                                             If TypeOf oItem Is ToolStripDropDownItem Then walk(CType(oItem, ToolStripDropDownItem).DropDownItems)
                                                                         Next
                                                                     End Sub
                   ' MenuStrip derives from ToolStrip, so the menu bar is walked along with the
                   ' toolbar.
                   For Each oStrip In UI.Main.Controls.OfType(Of ToolStrip) : walk(oStrip.Items) : Next
                   ' The total must be three items per id: 25 ids give 75 items.
                   Assert.Equal(ids.Length * 3, items.Count)
                   For Each oItem In items
                       UI.Messages.Clear()
                       oItem.PerformClick()
                       Dim f = UI.Main.MdiChildren.OfType(Of frmGrowth).Last
                       ' The clicked item's Tag must become the id of the model the window opened
                       ' on.
                       Assert.Equal(CStr(oItem.Tag), f.FormConfig.MenuOption.ID)
                       f.cmdCalculate.PerformClick()
                       ' The tag is passed as the failure message so a failing assertion names the
                       ' model; an output that still reads "0" counts as not calculated.
                       Assert.True(f.groupModel.Visible AndAlso Outputs(f).All(Function(o) o.Visible AndAlso o.lblVal.Text <> "0"), CStr(oItem.Tag))
                       Assert.Empty(UI.Messages)
                       ' Each window is closed so the next Last lookup finds the window just
                       ' opened.
                       f.Close()
                   Next
               End Sub)
    End Sub

    ' Each back-transform: exp (0), 10^ (5), rate (6), anaerobic exp (12).
    <Theory>
    <InlineData("mnuBrothCultureAeromonasHydrophila", "5.0", "4.4", "5.7", "1.5", "24.8")>
    <InlineData("mnuBrothCultureSalmonellaSPP", "4.9", "4.3", "5.5", "1.5", "25.3")>
    <InlineData("mnuBrothCultureSalmonellaTyphimurium", "5.0", "4.3", "5.8", "0.20", "25.0")>
    <InlineData("mnuAeromonasHydrophila", "6.1", "5.4", "6.9", "1.9", "31.6")>
    Public Sub CoefficientModelCalculates(item As String, lag As String, lagLo As String, lagUp As String, gt As String, tlc As String)
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated(item)
                   Dim o As DataOutput() = Outputs(f)
                   ' The three outputs are read top down: lag, generation time, then the time to
                   ' reach the target level.
                   Assert.Equal({lag, gt, tlc}, Vals(f))
                   ' The confidence limits belong to the first output, the lag.
                   Assert.Equal({lagLo, lagUp}, {o(0).lblLCL.Text, o(0).lblUCL.Text})
                   Assert.Equal(3, f.ModelChart.Series.Count)
                   ' The table holds 50 rows, and the chart's first series has one point per row.
                   Assert.Equal(50, f.FormConfig.PMPTable.Rows.Count)
                   Dim r As DataRow = f.FormConfig.PMPTable.Rows(25)
                   ' Row 25 lies inside the curve, where the band must enclose the predicted log.
                   Assert.True(r("colLCL") < r("colLog") AndAlso r("colLog") < r("colUCL"))
                   Assert.Equal(50, f.ModelChart.Series(0).Points.Count)
                   CloseAll()
               End Sub)
    End Sub

    ' 202501 (logistic with a band), 202638 (lag + linear to MPD), 2021133 (Gompertz, MPD from inputs).
    <Theory>
    <InlineData("mnuChickenSalmonellaTyphimuriumMicroflora", "1.45", "0.21", "2.04", 3)>
    <InlineData("mnuChickenSalmonellaEnteritidisCB", "3.6", "0.53", "8.19", 1)>
    <InlineData("mnuEscherichiaColiO104H43Sprouts", "10.3", "0.36", "15.1", 1)>
    Public Sub EquationModelCalculates(item As String, v0 As String, v1 As String, v2 As String, series As Integer)
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated(item)
                   ' Only the first three outputs are compared, because these models can show
                   ' more.
                   Assert.Equal({v0, v1, v2}, Vals(f).Take(3).ToArray())
                   Assert.Equal(series, f.ModelChart.Series.Count)
                   ' The first series is drawn from the whole table, one point per row.
                   Assert.Equal(f.FormConfig.PMPTable.Rows.Count, f.ModelChart.Series(0).Points.Count)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub InputChangeHidesAndChangesResults()
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated("mnuBrothCultureAeromonasHydrophila")
                   ' The first input is temperature; changing it must hide the results until
                   ' Calculate is pressed again.
                   Inputs(f)(0).nud.Value = 30
                   Assert.False(f.groupModel.Visible)
                   f.cmdCalculate.PerformClick()
                   ' ln lag = 4.2 - 2.4 - 1.05 + 0.06 = 0.81; ln GT = 2.8 - 2.1 - 1.05 + 0.05 = -0.3
                   Assert.Equal({"2.2", "0.7"}, Vals(f).Take(2).ToArray())
                   ' The converted value is Fahrenheit: 30 × 9 / 5 + 32 = 86.0.
                   Assert.Equal("86.0", Inputs(f)(0).lblConv.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub ModelListAndAtmosphereSwitch()
        UI.Run(Sub()
                   Dim f As frmGrowth = Open("mnuBrothCultureAeromonasHydrophila")
                   ' Choosing a model in the list switches the window to it, id 1 here, without
                   ' reopening it.
                   f.cboSelectModel.SelectedItem = "Bacillus cereus (Broth Culture)"
                   Assert.Equal("1", f.FormConfig.MenuOption.ID)
                   ' 202501 takes the Lag button away and disables No Lag; the next model gives them back.
                   f.cboSelectModel.SelectedItem = "Salmonella Typhimurium - Ground Chicken (Microflora)"
                   f.cmdCalculate.PerformClick()
                   Assert.False(f.cmdLag.Visible OrElse f.cmdNoLag.Enabled)
                   f.cboSelectModel.SelectedItem = "Bacillus cereus (Broth Culture)"
                   f.cmdCalculate.PerformClick()
                   Assert.True(f.cmdLag.Visible AndAlso f.cmdNoLag.Enabled)
                   ' Checking Anaerobic moves to id 13 and changes the window title to match.
                   f.btnAnaerobic.Checked = True
                   Assert.Equal("13", f.FormConfig.MenuOption.ID)
                   Assert.StartsWith("Anaerobic Growth: Bacillus cereus", f.Text)
                   f.btnAerobic.Checked = True
                   Assert.Equal("1", f.FormConfig.MenuOption.ID)
                   f.cboSelectModel.SelectedItem = "Salmonella spp. (Broth Culture)"
                   ' Salmonella spp. has its Anaerobic option hidden.
                   Assert.False(f.btnAnaerobic.Visible)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub NoLagResetsLagAndTimeScaleShowsDays()
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated("mnuBrothCultureAeromonasHydrophila")
                   ' No Lag sets the lag to 0 and recomputes the time to target from growth alone.
                   f.cmdNoLag.PerformClick()
                   ' 4 logs at 0.30103 / 1.4918 log/h take 19.8 h with no lag.
                   Assert.Equal({"0.0", "1.5", "19.8"}, Vals(f))
                   Assert.True(f.cmdFAQLag.Visible)
                   ' The slow button turns hours into days: 1.49 / 24 = 0.06 and 19.8 / 24 = 0.83,
                   ' shown with two decimals.
                   f.cmdSlow.PerformClick()
                   Assert.Equal({"0.00", "0.06", "0.83"}, Vals(f))
                   Assert.Equal("Days", f.ModelData.Columns(0).HeaderText)
                   ' Putting the lag back in days gives 5.0 / 24 = 0.21, and (19.8 + 5.0) / 24 =
                   ' 1.03.
                   f.cmdLag.PerformClick()
                   Assert.Equal({"0.21", "0.06", "1.03"}, Vals(f))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub SproutsMaximumFollowsInputsAndDaysShowGenerationTime()
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated("mnuEscherichiaColiO104H43Sprouts")
                   f.cmdSlow.PerformClick()
                   ' 0.3559 h / 24
                   Assert.Equal("0.015", Vals(f)(1))
                   ' The MPD surface at 35 °C, pH 4.5, aw 0.98 is 8.76, which caps the target.
                   Inputs(f)(0).nud.Value = 35
                   ' The expected maximum is the 8.76 surface value to one decimal, 8.8.
                   Assert.Equal(8.8D, Levels(f)(1).nud.Maximum)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub HoverShowsPointAndClickFreezes()
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated("mnuBrothCultureAeromonasHydrophila")
                   ' Refresh lays out the chart so HitTest can find the drawn points.
                   f.ModelChart.Refresh()
                   Dim hit As Point = Point.Empty
                   ' Scans on a two-pixel grid for the first point of series 0 and leaves both
                   ' loops once found; Point.Empty means nothing was found yet.
                   For x As Integer = 0 To f.ModelChart.Width Step 2
                       For y As Integer = 0 To f.ModelChart.Height Step 2
                           Dim h As HitTestResult = f.ModelChart.HitTest(x, y)
                           If h.ChartElementType = ChartElementType.DataPoint AndAlso h.Series Is f.ModelChart.Series(0) Then hit = New Point(x, y) : Exit For
                       Next
                       If hit <> Point.Empty Then Exit For
                   Next
                   Raise(f.ModelChart, "OnClick", EventArgs.Empty)
                   ' A click then a move over the found point sets the label to that point's
                   ' values.
                   Raise(f.ModelChart, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, hit.X, hit.Y, 0))
                   Dim shown As String = f.LOGSeriesLabel.Text
                   ' The point found is at time 0, where the log is the starting level of 3.0.
                   Assert.StartsWith("At time 0.00 Hours, log CFU/ml = 3.0", shown)
                   Raise(f.ModelChart, "OnClick", EventArgs.Empty)
                   Raise(f.ModelChart, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
                   ' After the second click, moving to (1,1) must leave the text as it was.
                   Assert.Equal(shown, f.LOGSeriesLabel.Text)
                   ' A changed input hides the panel and ends the freeze, so the panel shown again
                   ' follows the mouse.
                   Inputs(f)(1).nud.Value -= 0.5D
                   f.cmdCalculate.PerformClick()
                   Raise(f.ModelChart, "OnClick", EventArgs.Empty)
                   Raise(f.ModelChart, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, hit.X, hit.Y, 0))
                   ' The point at time 0 still shows the starting level after pH changes, so the
                   ' same text is expected.
                   Assert.StartsWith("At time 0.00 Hours, log CFU/ml = 3.0", f.LOGSeriesLabel.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub LagFaqOpensNote()
        UI.Run(Sub()
                   Dim f As frmGrowth = Calculated("mnuBrothCultureAeromonasHydrophila")
                   ' No Lag makes the lag FAQ button visible.
                   f.cmdNoLag.PerformClick()
                   f.cmdFAQLag.PerformClick()
                   ' The note is found through Application.OpenForms rather than MdiChildren.
                   Dim note As frmNolag = Application.OpenForms.OfType(Of frmNolag)().Last()
                   Assert.Contains("lag phase", note.AdditionalInformation.Text)
                   ' The note is closed here because CloseAll closes only frmGrowth windows.
                   note.Close()
                   CloseAll()
               End Sub)
    End Sub

    ' Rules: a lag at or past dblLPDLimit (50 h) shows the warning; for the anaerobic idx 3 model
    ' a temperature below 9 does too.
    <Theory>
    <InlineData("mnuBrothCultureAeromonasHydrophila", 5, 5, 5, 200, True)>
    <InlineData("mnuBrothCultureAeromonasHydrophila", 20, 7, 0.5, 0, False)>
    <InlineData("mnuAnaerobicListeriaMonocytogenesNaCl", 8, 7, 0.5, 0, True)>
    Public Sub LagLimitWarning(item As String, t As Double, ph As Double, nacl As Double, no2 As Double, warned As Boolean)
        UI.Run(Sub()
                   Dim f As frmGrowth = Open(item)
                   Dim i As DataInput() = Inputs(f)
                   ' Each model given here must have at least four inputs: temperature, pH, NaCl
                   ' and nitrite in that order.
                   i(0).nud.Value = CDec(t) : i(1).nud.Value = CDec(ph) : i(2).nud.Value = CDec(nacl) : i(3).nud.Value = CDec(no2)
                   f.cmdCalculate.PerformClick()
                   ' At 20 °C, pH 7 and 0.5 % NaCl the lag is about 5 h, far below 50 h, so no
                   ' warning is expected for the second case.
                   Assert.Equal(warned, f.GrowthWarning.Visible)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub InitialLevelIsKeptBelowTarget()
        UI.Run(Sub()
                   Dim f As frmGrowth = Open("mnuBrothCultureAeromonasHydrophila")
                   Dim l As DataLevels() = Levels(f)
                   ' Raising the initial level to 8 must leave it below the target; the test
                   ' checks only the order of the two values, not which one gives way.
                   l(0).nud.Value = 8
                   Assert.True(l(0).nud.Value < l(1).nud.Value)
                   ' Lowering the target to 2 must again leave the initial level below it.
                   l(1).nud.Value = 2
                   Assert.True(l(0).nud.Value < l(1).nud.Value)
                   CloseAll()
               End Sub)
    End Sub
End Class
