Imports System.Reflection

Public Class MainWindowTests

    ''' <summary>
    ''' Raises a ToolStripItem event such as "MouseEnter" by calling its protected On method.
    ''' </summary>
    Private Shared Sub Hover(ByVal item As ToolStripItem, ByVal sEvent As String)
        GetType(ToolStripItem).GetMethod("On" & sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Sets the inputs in the panel's Controls order, one value each, then reads the result label
    ''' with no Calculate press.
    ''' </summary>
    Private Shared Function FishDays(ByVal oFish As PMP.frmFish, ByVal ParamArray values() As Decimal) As String
        For i = 0 To values.Length - 1
            CType(oFish.InptControls.Controls(i), PMP.DataInput).nud.Value = values(i)
        Next
        Return oFish.lblTT.Text
    End Function

    <Fact>
    Public Sub MainWindowStartsWithTheConfigurationApplied()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Assert.True(oMain.ToolStrip.Visible)
                   Assert.True(oMain.StatusStrip.Visible)
                   Assert.True(oMain.panelSplash.Visible)
                   ' The date is compared in the current culture's month names.
                   Assert.Equal(Now.ToString("d MMMM yyyy"), oMain.PMPDate.Text)
                   ' The hour may take one or two digits.
                   Assert.Matches("^\d{1,2}:\d\d:\d\d", oMain.PMPTime.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AcceptOnTheFirstRunDisclaimerStoresIt()
        Dim oMain = UI.Main
        Assert.True(UI.DisclaimerAccepted)
        ' The accepted disclaimer is also stored as a true setting.
        UI.Run(Sub() Assert.True(PMP.oXML("Disclaimer")))
    End Sub

    ''' <summary>Time to toxin: 10^(0.974 - 0.042 t + 2.741 / t - 0.091 L + 0.035 APC) days.</summary>
    <Fact>
    Public Sub TimeToToxinOpensFromItsMenuAndToolbarAndComputesTheDays()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   oMain.mnuToxinFish.PerformClick()
                   oMain.toolTimeToxinFish.PerformClick()
                   Dim oFish = oMain.MdiChildren.OfType(Of PMP.frmFish).ToList
                   ' Menu and toolbar each open their own window.
                   Assert.Equal(2, oFish.Count)
                   Assert.Equal("Time to Toxin: C. botulinum (Non-proteolytic) in Fish", oFish(1).Text)
                   ' 0.974 - 0.42 + 0.274 - 0.182 + 0.14 = 0.786, and 10^0.786 = 6.1 days.
                   Assert.Equal("6.1 days", FishDays(oFish(0), 10, 2, 4))
                   ' 0.974 - 0.168 + 0.685 = 1.491, and 10^1.491 = 31.0 days.
                   Assert.Equal("31.0 days", FishDays(oFish(1), 4, 0, 0))
                   oMain.mnuCloseAll.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnItemWhoseTagIsNoNumberOpensNothing()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   ' The item is enabled only long enough to be clicked, then disabled again.
                   oMain.tsHSalmonellaSPP.Enabled = True
                   oMain.tsHSalmonellaSPP.PerformClick()
                   oMain.tsHSalmonellaSPP.Enabled = False
                   Assert.Empty(oMain.MdiChildren)
               End Sub)
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub AHintShowsInTheStatusBarAndIsRestored()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   oMain.MessageLabel.Text = "Ready"
                   Hover(oMain.mnuToxinFish, "MouseEnter")
                   ' Hovering shows the tooltip, and leaving restores the text that was there
                   ' before.
                   Assert.Equal(oMain.mnuToxinFish.ToolTipText, oMain.MessageLabel.Text)
                   Hover(oMain.mnuToxinFish, "MouseLeave")
                   Assert.Equal("Ready", oMain.MessageLabel.Text)
                   ' An item with no tooltip shows its text.
                   Hover(oMain.mnuBrothCultureLMNaCl, "MouseEnter")
                   ' The "&" mnemonic marker is stripped from the shown text.
                   Assert.Equal(oMain.mnuBrothCultureLMNaCl.Text.Replace("&", ""), oMain.MessageLabel.Text)
                   Hover(oMain.mnuBrothCultureLMNaCl, "MouseLeave")
               End Sub)
    End Sub

    <Fact>
    Public Sub TheViewTogglesStoreTheirKeysAndSurviveAReload()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim oItems = {oMain.mnuToolbar, oMain.mnuStatus, oMain.mnuSplashForm}
                   For Each oItem In oItems
                       ' Each toggle is clicked once to hide its part of the window.
                       oItem.PerformClick()
                   Next
                   Assert.False(oMain.ToolStrip.Visible Or oMain.StatusStrip.Visible Or oMain.panelSplash.Visible)
                   Assert.True(oMain.ShowSplash.Checked)
                   Dim oReload As New PMP.XMLClass
                   ' A fresh XMLClass reads the stored keys back, each now 0.
                   Assert.Equal({0, 0, 0}, {oReload.mnuToolbar, oReload.mnuStatus, oReload.mnuSplash})
                   For Each oItem In oItems
                       ' A second click on each toggle shows its part again.
                       oItem.PerformClick()
                   Next
                   Assert.True(oMain.ToolStrip.Visible And oMain.StatusStrip.Visible And oMain.panelSplash.Visible)
                   ' "Hide splash page on launch" stores the inverse and leaves the panel as it is.
                   oMain.ShowSplash.Checked = True
                   Assert.False(PMP.oXML("mnuSplashForm") Or oMain.mnuSplashForm.Checked)
                   oMain.ShowSplash.Checked = False
                   Assert.True(oMain.panelSplash.Visible And oMain.mnuSplashForm.Checked)
                   Assert.True(PMP.oXML("mnuToolbar") And PMP.oXML("mnuStatus"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheWindowsCommandsArrangeAndCloseTheModelWindows()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   oMain.mnuToxinFish.PerformClick()
                   oMain.mnuToxinFish.PerformClick()
                   Dim oFish = oMain.MdiChildren
                   oMain.mnuVertical.PerformClick()
                   ' Vertical tiling puts the windows side by side, same Top and different Left.
                   Assert.Equal(oFish(0).Top, oFish(1).Top)
                   Assert.NotEqual(oFish(0).Left, oFish(1).Left)
                   oMain.mnuHorizontal.PerformClick()
                   Assert.Equal(oFish(0).Left, oFish(1).Left)
                   Assert.NotEqual(oFish(0).Top, oFish(1).Top)
                   oMain.mnuCascade.PerformClick()
                   Assert.NotEqual(oFish(0).Left, oFish(1).Left)
                   Assert.NotEqual(oFish(0).Top, oFish(1).Top)
                   oMain.mnuCloseAll.PerformClick()
                   Assert.Empty(oMain.MdiChildren)
                   ' Printing is disabled once no model window is open.
                   Assert.False(oMain.mnuPrintForm.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AReferencesItemShowsItsDocument()
        Dim oMain = UI.Main
        Dim sShown As String = Nothing
        ' The handler is registered before the click, so it catches the document window when it
        ' appears.
        UI.WhenShown(Of PMP.frmNolag)(Sub(f)
                                          sShown = f.Text & ": " & f.AdditionalInformation.Text
                                          f.Close()
                                      End Sub)
        UI.Run(Sub() oMain.mnuReferencesWaterActivity.PerformClick())
        Assert.StartsWith("Water Activity: Water Activity", sShown)
        Assert.Contains("share of the water", sShown)
    End Sub

    <Fact>
    Public Sub TheConfigurationDialogSavesAChangedCheckBox()
        Dim oMain = UI.Main
        ' The dialog flips both check boxes and closes; the assertions show that closing saves the
        ' change.
        UI.WhenShown(Of PMP.Parameters)(Sub(f)
                                            f.PMPStatusbar.Checked = Not f.PMPStatusbar.Checked
                                            f.ShowSplash.Checked = Not f.ShowSplash.Checked
                                            f.Close()
                                        End Sub)
        UI.Run(Sub()
                   Dim bStatus = oMain.StatusStrip.Visible
                   Dim bSplash = PMP.oXML("mnuSplashForm")
                   oMain.mnuConfiguration.PerformClick()
                   Assert.Equal(Not bStatus, oMain.StatusStrip.Visible)
                   Assert.Equal(Not bStatus, CBool(PMP.oXML("mnuStatus")))
                   Assert.Equal(Not bSplash, CBool(PMP.oXML("mnuSplashForm")))
                   Assert.Equal(Not bSplash, oMain.mnuSplashForm.Checked)
                   ' Both settings are toggled back so later tests see the state they started
                   ' with.
                   oMain.mnuStatus.PerformClick()
                   oMain.mnuSplashForm.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPutsTheSnapshotOfTheModelWindowOnALandscapePage()
        Dim oMain = UI.Main
        Dim sDialog As String = Nothing
        ' The first form shown is caught, which must be the print dialog.
        UI.WhenShown(Of Form)(Sub(f)
                                  sDialog = f.Text
                                  f.Close()
                              End Sub)
        UI.Run(Sub()
                   oMain.mnuToxinFish.PerformClick()
                   Dim oFish = oMain.ActiveMdiChild
                   oMain.mnuPrintForm.PerformClick()
                   Assert.Equal("Print", sDialog)
                   Dim oDocument = PMP.PMPFormDocument
                   ' The snapshot is the window's client area, at the same size.
                   Assert.Equal(oFish.ClientSize, oDocument.PMPImage.Size)
                   ' No printer is installed here, so the page is drawn on a bitmap of its own.
                   Using oPage As New Bitmap(1100, 850), g = Graphics.FromImage(oPage)
                       g.Clear(Color.White)
                       ' The margin width is half the snapshot's width, so the image has to be
                       ' shrunk to fit.
                       Dim oMargins As New Rectangle(50, 50, oFish.ClientSize.Width \ 2, 700)
                       Dim oArgs As New Printing.PrintPageEventArgs(g, oMargins, New Rectangle(0, 0, 1100, 850), Nothing)
                       GetType(PMP.PMPPrint).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oDocument, {oArgs})
                       ' The wider snapshot is scaled to the margin width, keeping its proportions.
                       Dim iHeight = oMargins.Width * oFish.ClientSize.Height \ oFish.ClientSize.Width
                       ' The snapshot's top-left pixel lands at the margin's corner, (50, 50).
                       Assert.Equal(oDocument.PMPImage.GetPixel(0, 0), oPage.GetPixel(50, 50))
                       ' Two pixels past the right edge and below the bottom edge, the page is
                       ' still white.
                       Assert.Equal(Color.White.ToArgb, oPage.GetPixel(50 + oMargins.Width + 2, 50).ToArgb)
                       Assert.Equal(Color.White.ToArgb, oPage.GetPixel(50, 50 + iHeight + 2).ToArgb)
                   End Using
                   oMain.mnuCloseAll.PerformClick()
               End Sub)
    End Sub

End Class
