Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowStartsWithTheConfigurationApplied()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Assert.True(oMain.Visible)
                   Assert.True(oMain.ToolStrip.Visible)
                   Assert.True(oMain.StatusStrip.Visible)
                   Assert.True(oMain.panelSplash.Visible)
                   Assert.Equal(Now.ToLongDateString, oMain.PMPDate.Text)
                   Assert.False(String.IsNullOrEmpty(oMain.PMPTime.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub AcceptOnTheFirstRunDisclaimerStoresIt()
        Dim oMain = UI.Main
        Assert.True(UI.DisclaimerAccepted)
        UI.Run(Sub() Assert.True(PMP.oXML("Disclaimer")))
    End Sub

End Class
