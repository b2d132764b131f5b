' Settings window that loads display flags, folder paths and chart styling from the shared oXML
' configuration and writes changes back to it. Ticking a checkbox saves the flag at once and also
' updates the main window's menu items, toolbar, status bar or splash panel. Text fields are saved
' only when cmdDeveloper is pressed. LoadingForm blocks the change handlers while Load fills the
' controls. Opening the chart tab rebuilds a preview from the stored series and colors; colour and
' border edits change only the preview until SaveParameters stores them. ColorControl records
' which colour box the shared colour dialog will change.
Option Compare Text
Imports System.Text
Imports System.Xml.Linq
Imports System.IO
Imports System.Windows.Forms
Public Class Parameters

#Region "Variables"

    ''' <summary>
    ''' Holds the main window's label text from before a hover replaced it, so RemoveMessage can put
    ''' it back.
    ''' </summary>
    Private PreviousMessage As String
    ''' <summary>
    ''' Starts True so that the CheckedChanged and TextChanged events raised while Load fills the
    ''' controls neither save anything nor enable cmdDeveloper.
    ''' </summary>
    Private LoadingForm As Boolean = True
    ''' <summary>
    ''' The colour box most recently entered (or picked when the chart tab opens); SelectColor reads
    ''' and updates it.
    ''' </summary>
    Private ColorControl As TextBox
    Private DevelopTabpage As TabPage
#End Region

    Private Sub Parameters_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadingForm = True
        DevelopTabpage = PMPParameters.TabPages.Item("DevelopPage")
        ' The developer tab is removed on other machines, so on those machines tab index 2 in
        ' PageChanged never occurs.
        If Not oXML.DevelopMachine Then
            PMPParameters.TabPages.Remove(PMPParameters.TabPages.Item("DevelopPage"))
        End If
        ' Each flag goes through RetrieveParameterValue, so a missing or unreadable key shows up
        ' as unchecked.
        ShowSplash.Checked = RetrieveParameterValue("mnuSplashForm")
        PMPToolbar.Checked = RetrieveParameterValue("mnuToolbar")
        PMPStatusbar.Checked = RetrieveParameterValue("mnuStatus")
        MaximizePMP.Checked = RetrieveParameterValue("MaximizePMP")

        ExePath.Text = Path.GetDirectoryName(Application.ExecutablePath)
        XMLPath.Text = oXML.XMLFile
        MainFolder.Text = oXML.Folder
        AlternateFolder.Text = oXML.Alternate
        ImportFolder.Text = oXML.ImportFolder
        RichText.Text = oXML.RichText
        LinkDomain.Text = oXML.Domain
        DisclaimerProducts.Text = oXML.Programs
        Platforms.Text = oXML.Platform
        ' Cleared only after every control is filled, so later user edits are handled.
        LoadingForm = False
    End Sub

    ''' <summary>
    ''' Implicitly converts whatever oXML.Item returns for the key to Boolean. If that throws, it
    ''' shows the key, the error and the stack trace, then returns False. ChangeConfiguration stores
    ''' these flags as 1 or 0.
    ''' </summary>
    Private Function RetrieveParameterValue(ByVal sKey As String) As Boolean
        Dim bValue As Boolean = False
        Try
            bValue = oXML.Item(sKey)
        Catch ex As Exception
            Dim Messg As New StringBuilder
            Messg.AppendLine("Unable to load default value for " & sKey & " from XML File!")
            Messg.AppendLine(ex.Message)
            Messg.AppendLine()
            Messg.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(Messg.ToString, "PMP 2026")
        End Try
        Return bValue
    End Function

    ''' <summary>
    ''' Uses late binding on sender.text to show the hovered checkbox's caption as a hint in the
    ''' main window's message label.
    ''' </summary>
    Private Sub DisplayMessage(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ShowSplash.MouseEnter, PMPToolbar.MouseEnter, PMPStatusbar.MouseEnter, MaximizePMP.MouseEnter, _
               DisclaimerForm.MouseEnter, FormsIndependant.MouseEnter
        PreviousMessage = PMPMain.MessageLabel.Text
        PMPMain.MessageLabel.Text = sender.text.ToString
    End Sub

    Private Sub RemoveMessage(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles ShowSplash.MouseLeave, PMPToolbar.MouseLeave, PMPStatusbar.MouseLeave, MaximizePMP.MouseLeave, _
               DisclaimerForm.MouseLeave, FormsIndependant.MouseLeave
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Writes seven text fields into the named child elements of oXML.Configuration, then saves the
    ''' file. ExePath and XMLPath are shown but not written. Any exception, including a missing
    ''' element, is caught and discarded, so nothing is reported.
    ''' </summary>
    Private Sub UpdateDeveloper(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeveloper.Click
        Try
            oXML.Configuration.Element("Domain").Value = LinkDomain.Text
            oXML.Configuration.Element("Products").Value = DisclaimerProducts.Text
            oXML.Configuration.Element("Platform").Value = Platforms.Text
            oXML.Configuration.Element("Folder").Value = MainFolder.Text
            oXML.Configuration.Element("Alternate").Value = AlternateFolder.Text
            oXML.Configuration.Element("ImportTemp").Value = ImportFolder.Text
            oXML.Configuration.Element("RichText").Value = RichText.Text
            oXML.SaveConfiguration()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Finds the checkbox by its Name. Option Compare Text makes that match case-insensitive. Every
    ''' branch saves its flag as 0 or 1 through UpdataConfiguration.
    ''' </summary>
    Private Sub ChangeConfiguration(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles ShowSplash.CheckedChanged, PMPToolbar.CheckedChanged, PMPStatusbar.CheckedChanged, MaximizePMP.CheckedChanged, _
                        DisclaimerForm.CheckedChanged
        If Not LoadingForm Then
            Dim CheckBoxName As String = DirectCast(sender, CheckBox).Name
            If CheckBoxName = "MaximizePMP" Then
                oXML.UpdataConfiguration("MaximizePMP", Convert.ToInt32(MaximizePMP.Checked))
            ElseIf CheckBoxName = "DisclaimerForm" Then
                ' Stores the opposite of the saved value and ignores the checkbox: a saved 1 reads
                ' as True, so 0 is written.
                Dim IsDisplaying As Boolean = RetrieveParameterValue("Disclaimer")
                oXML.UpdataConfiguration("Disclaimer", Convert.ToInt32(Not IsDisplaying))
            ElseIf CheckBoxName = "ShowSplash" Then
                ' Also flips the saved value and keeps the main window's splash menu item and
                ' panel in step with the new value.
                If RetrieveParameterValue("mnuSplashForm") Then
                    PMPMain.mnuSplashForm.Checked = False
                    PMPMain.panelSplash.Visible = False
                    oXML.UpdataConfiguration("mnuSplashForm", Convert.ToInt32(False))
                Else
                    PMPMain.mnuSplashForm.Checked = True
                    PMPMain.panelSplash.Visible = True
                    oXML.UpdataConfiguration("mnuSplashForm", Convert.ToInt32(True))
                End If
            ElseIf CheckBoxName = "PMPToolbar" Then
                ' Flips the main window's menu item and strip rather than setting them, so they
                ' stay in step only if they matched the checkbox before the click.
                PMPMain.mnuToolbar.Checked = Not PMPMain.mnuToolbar.Checked
                PMPMain.ToolStrip.Visible = Not PMPMain.ToolStrip.Visible
                oXML.UpdataConfiguration("mnuToolbar", Convert.ToInt32(PMPToolbar.Checked))
            ElseIf CheckBoxName = "PMPStatusbar" Then
                PMPMain.mnuStatus.Checked = Not PMPMain.mnuStatus.Checked
                PMPMain.StatusStrip.Visible = Not PMPMain.StatusStrip.Visible
                oXML.UpdataConfiguration("mnuStatus", Convert.ToInt32(PMPStatusbar.Checked))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The chart tab is rebuilt every time it is selected. Clearing the legends, series and titles
    ''' first stops duplicates from building up.
    ''' </summary>
    Private Sub PageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PMPParameters.SelectedIndexChanged
        Select Case PMPParameters.SelectedIndex
            Case 0
                ' General page for program configuration
            Case 1
                ' Graphic page to load parameters for model chart
                ModelChart.Legends.Clear()
                ModelChart.Series.Clear()
                ModelChart.Titles.Clear()
                ' RetrieveSeries supplies the stored styling. The later Series.Item lookups by
                ' "LOGSeries", "LCLSeries" and "UCLSeries" work only if the returned series carry
                ' those names. Each series gets eight fixed sample Y values for the preview.
                Dim LogSeries As DataVisualization.Charting.Series = oXML.RetrieveSeries("LOGSeries")
                LogSeries.LegendText = "Series 1"
                LogSeries.Points.AddY(20)
                LogSeries.Points.AddY(23)
                LogSeries.Points.AddY(57)
                LogSeries.Points.AddY(60)
                LogSeries.Points.AddY(67)
                LogSeries.Points.AddY(70)
                LogSeries.Points.AddY(83)
                LogSeries.Points.AddY(90)
                ModelChart.Series.Add(LogSeries)
                Dim LclSeries As DataVisualization.Charting.Series = oXML.RetrieveSeries("LCLSeries")
                LclSeries.LegendText = "Series 2"
                LclSeries.Points.AddY(12)
                LclSeries.Points.AddY(14)
                LclSeries.Points.AddY(34)
                LclSeries.Points.AddY(36)
                LclSeries.Points.AddY(40)
                LclSeries.Points.AddY(42)
                LclSeries.Points.AddY(50)
                LclSeries.Points.AddY(54)
                ModelChart.Series.Add(LclSeries)
                Dim UclSeries As DataVisualization.Charting.Series = oXML.RetrieveSeries("UCLSeries")
                UclSeries.LegendText = "Series 3"
                UclSeries.Points.AddY(26)
                UclSeries.Points.AddY(29.9)
                UclSeries.Points.AddY(74.1)
                UclSeries.Points.AddY(78)
                UclSeries.Points.AddY(87.1)
                UclSeries.Points.AddY(91)
                UclSeries.Points.AddY(107.9)
                UclSeries.Points.AddY(117)
                ModelChart.Series.Add(UclSeries)
                ModelChart.Titles.Add(oXML.ChartTitle("PMP Chart Title"))
                ' ChartColor applies the stored colours to the first chart area. The boxes then
                ' mirror them, with BackColor for display and Text holding the ARGB integer;
                ' opaque red, for example, appears as -65536.
                oXML.ChartColor(ModelChart.ChartAreas(0))
                ChartBackColor.BackColor = ModelChart.ChartAreas(0).BackColor
                ChartBackColor.Text = ModelChart.ChartAreas(0).BackColor.ToArgb
                ChartSecondaryColor.BackColor = ModelChart.ChartAreas(0).BackSecondaryColor
                ChartSecondaryColor.Text = ModelChart.ChartAreas(0).BackSecondaryColor.ToArgb

                Series1.BackColor = ModelChart.Series.Item("LOGSeries").Color
                Series1.Text = ModelChart.Series.Item("LOGSeries").Color.ToArgb
                Series2.BackColor = ModelChart.Series.Item("LCLSeries").Color
                Series2.Text = ModelChart.Series.Item("LCLSeries").Color.ToArgb
                Series3.BackColor = ModelChart.Series.Item("UCLSeries").Color
                Series3.Text = ModelChart.Series.Item("UCLSeries").Color.ToArgb
                Series1Border.Value = ModelChart.Series.Item("LOGSeries").BorderWidth
                Series2Border.Value = ModelChart.Series.Item("LCLSeries").BorderWidth
                Series3Border.Value = ModelChart.Series.Item("UCLSeries").BorderWidth

                ' The legend must be added again because it was cleared above.
                ModelChart.Legends.Add("Default")
                ModelChart.Legends("Default").Docking = DataVisualization.Charting.Docking.Bottom
                ModelChart.Legends("Default").Alignment = StringAlignment.Center
                ModelChart.Legends("Default").BorderColor = Color.Black
                ModelChart.Legends("Default").BorderWidth = 2
                ModelChart.Legends("Default").BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
                ModelChart.Legends("Default").ShadowOffset = 2
                ' ColorControl is also assigned directly, so the colour dialog targets the
                ' background box even if Focus raises no Enter event.
                ChartBackColor.Focus()
                ColorControl = ChartBackColor
            Case 2
                ' Developer parameters need no preparation
        End Select
    End Sub

    ''' <summary>
    ''' Opens the colour dialog on ColorControl's current colour. On OK, it updates that box's
    ''' colour and ARGB text and the matching chart property. The names "BackColor" and
    ''' "SecondaryColor" are accepted as well. Cancel changes nothing, and the save button is
    ''' enabled only after OK.
    ''' </summary>
    Private Sub SelectColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartColorSelector.Click, SeriesColorSelector.Click
        Dim ColorSelector As New ColorDialog
        ColorSelector.AllowFullOpen = True
        ColorSelector.Color = ColorControl.BackColor
        If ColorSelector.ShowDialog = Windows.Forms.DialogResult.OK Then
            Select Case ColorControl.Name
                Case "BackColor", "ChartBackColor"
                    ChartBackColor.BackColor = ColorSelector.Color
                    ChartBackColor.Text = ColorSelector.Color.ToArgb
                    ModelChart.ChartAreas(0).BackColor = ColorSelector.Color
                Case "SecondaryColor", "ChartSecondaryColor"
                    ChartSecondaryColor.BackColor = ColorSelector.Color
                    ChartSecondaryColor.Text = ColorSelector.Color.ToArgb
                    ModelChart.ChartAreas(0).BackSecondaryColor = ColorSelector.Color
                Case "Series1", "Series2", "Series3"
                    'Change series color
                    ColorControl.BackColor = ColorSelector.Color
                    ColorControl.Text = ColorSelector.Color.ToArgb
                    If ColorControl.Name = "Series1" Then
                        ModelChart.Series.Item("LOGSeries").Color = ColorSelector.Color
                    ElseIf ColorControl.Name = "Series2" Then
                        ModelChart.Series.Item("LCLSeries").Color = ColorSelector.Color
                    ElseIf ColorControl.Name = "Series3" Then
                        ModelChart.Series.Item("UCLSeries").Color = ColorSelector.Color
                    End If
            End Select
            SaveParameters.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Every colour box routes its Enter event here, so the last box entered decides what
    ''' SelectColor changes.
    ''' </summary>
    Private Sub SelectColorControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartBackColor.Enter, _
                ChartSecondaryColor.Enter, Series1.Enter, Series2.Enter, Series3.Enter
        ColorControl = sender
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rounds the Decimal value to the nearest even integer, so 2.5 becomes 2. Each
    ''' spinner is matched by name to its series.
    ''' </summary>
    Private Sub AdjustBorder(ByVal sender As Object, ByVal e As System.EventArgs) Handles Series1Border.ValueChanged, Series2Border.ValueChanged, Series3Border.ValueChanged
        Select Case sender.name
            Case "Series1Border"
                ModelChart.Series.Item("LOGSeries").BorderWidth = Convert.ToInt32(Series1Border.Value)
            Case "Series2Border"
                ModelChart.Series.Item("LCLSeries").BorderWidth = Convert.ToInt32(Series2Border.Value)
            Case "Series3Border"
                ModelChart.Series.Item("UCLSeries").BorderWidth = Convert.ToInt32(Series3Border.Value)
        End Select
        SaveParameters.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the saved chart settings from the colour boxes' Text (ARGB strings) and the border
    ''' spinner values. The series are added in a fixed order: LOG, LCL, UCL. The save button is
    ''' then disabled until the next colour or border change.
    ''' </summary>
    Private Sub SaveGraphicGUI(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveParameters.Click
        Dim GraphParams As New GraphParameters
        GraphParams.BackColor = ChartBackColor.Text
        GraphParams.BackSecondaryColor = ChartSecondaryColor.Text
        GraphParams.SeriesParams.Add(New SeriesParameters("LOGSeries", Series1.Text, Series1Border.Value.ToString))
        GraphParams.SeriesParams.Add(New SeriesParameters("LCLSeries", Series2.Text, Series2Border.Value.ToString))
        GraphParams.SeriesParams.Add(New SeriesParameters("UCLSeries", Series3.Text, Series3Border.Value.ToString))
        oXML.UpdateChartConfig(GraphParams)
        SaveParameters.Enabled = False
    End Sub

    ''' <summary>
    ''' Any text edit after loading, including ExePath and XMLPath, enables cmdDeveloper.
    ''' </summary>
    Private Sub ChangeDeveloperParameters(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkDomain.TextChanged, DisclaimerProducts.TextChanged, MainFolder.TextChanged, AlternateFolder.TextChanged, ImportFolder.TextChanged, RichText.TextChanged, Platforms.TextChanged, ExePath.TextChanged, XMLPath.TextChanged
        If Not LoadingForm Then
            cmdDeveloper.Enabled = True
        End If
    End Sub


    'Close parameters
    Private Sub CloseParameters(sender As System.Object, e As System.EventArgs) Handles cmdClose1.Click, cmdClose2.Click
        ' Both close buttons share this handler.
        Me.Close()
    End Sub
End Class
