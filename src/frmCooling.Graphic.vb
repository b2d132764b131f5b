' Turns a cooling run into a table and a chart, and holds the numerical model steps that produce
' the log counts. GraphData copies the chosen rows of FormConfig.dblTTS into the Cooling and
' Temperature tables of FormConfig.PMPDataset, picks the x-axis ceiling and fills the net-log
' boxes. It then calls DisplayGraphic, which binds either log or temperature series to ModelChart.
' The mouse and click handlers highlight the point under the cursor and write its values into
' PointsPanel, and FreezePoint stops those updates. The remaining functions are growth-rate,
' maximum-population and Runge-Kutta helpers keyed by intModelID, plus CalcModel202502, which
' writes log10 counts into column 3 of dblTTS.
Option Compare Text

Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmCooling
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
#End Region

#Region "Designer Variables"
#End Region

#Region "Manipulate Graphic"
    ''' <summary>
    ''' Returns True once the chart is drawn and False after an error message is shown. The Cooling
    ''' and Temperature tables are added first because the loop below appends rows to them by name.
    ''' </summary>
    Private Function GraphData() As Boolean
        FormConfig.AddCoolingTable()
        FormConfig.AddTemperatureTable()

        FormConfig.AGdat.Tsc = 1
        FormConfig.AGdat.Times = 0
        ' The loop runs oPTCT times, and position i reads dicDataRow(i - 1), so dicDataRow must
        ' hold keys 0 through oPTCT - 1.
        oPTCT = validatePoints() + 1
        Dim intTime As Integer = 0
        Try
            For i As Integer = 1 To oPTCT
                ' dicDataRow maps a plotting position to a row of dblTTS. The columns read from
                ' that row are 0 for time, 1 for Celsius, 3 for the log, and 4 and 5 for the lower
                ' and upper limits.
                intTime = dicDataRow(i - 1)
                ' After the last pass, LastTime holds the time of the final plotted row, and the
                ' x-axis ceiling below is chosen from it.
                FormConfig.AGdat.LastTime = FormConfig.dblTTS(intTime, 0)
                FormConfig.AGdat.Times = FormConfig.dblTTS(intTime, 0)
                FormConfig.AGdat.TempCelsius = FormConfig.dblTTS(intTime, 1)
                FormConfig.AGdat.TotalLOG = FormConfig.dblTTS(intTime, 3)
                ' The listed DRM models read their limits from columns 4 and 5. 202502 and 202503
                ' use 0 and the log itself. For every other model the limits are read only from
                ' the second row on, so the first row keeps whatever TotalLCL and TotalUCL AGdat
                ' already held.
                Select Case intModelID
                    Case 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185 ' DRM
                        FormConfig.AGdat.TotalLCL = FormConfig.dblTTS(intTime, 4)
                        FormConfig.AGdat.TotalUCL = FormConfig.dblTTS(intTime, 5)
                    Case 202502, 202503 'VFB Dormant Levels
                        FormConfig.AGdat.TotalLCL = 0.0
                        FormConfig.AGdat.TotalUCL = FormConfig.dblTTS(intTime, 3)
                    Case Else
                        If i > 1 Then
                            FormConfig.AGdat.TotalLCL = FormConfig.dblTTS(intTime, 4)
                            FormConfig.AGdat.TotalUCL = FormConfig.dblTTS(intTime, 5)
                        End If
                End Select

                ' SCLMax is overwritten on every pass, so it ends as the last row's upper value.
                ' DisplayGraphic uses it for the top of the y-axis.
                FormConfig.AGdat.SCLMax = FormConfig.AGdat.TotalUCL
                ' This ID list differs from the one above: 2022183, 2022184 and 2022185 still
                ' write limit columns here. For the listed IDs only four values are passed, so the
                ' remaining columns of the new row keep their default values.
                Select Case intModelID
                    Case 202502, 202503, 2021161, 2021166, 2021171, 2021179 'DRM and VFB Dormant Levels
                        FormConfig.PMPDataset.Tables("Cooling").Rows.Add(FormConfig.AGdat.Times, FormConfig.AGdat.TempCelsius _
                                                                     , FormConfig.AGdat.TempFarenh _
                                                                     , FormConfig.AGdat.TotalLOG)
                    Case Else
                        FormConfig.PMPDataset.Tables("Cooling").Rows.Add(FormConfig.AGdat.Times, FormConfig.AGdat.TempCelsius _
                                                                     , FormConfig.AGdat.TempFarenh _
                                                                     , FormConfig.AGdat.TotalLOG _
                                                                     , FormConfig.AGdat.TotalLCL _
                                                                     , FormConfig.AGdat.TotalUCL)
                End Select
            Next

            ' Each row of the CoolingData grid is copied, using its cells 1 to 3, so this table is
            ' not filtered through dicDataRow the way the Cooling table is.
            For Each dgvRow As DataGridViewRow In CoolingData.Rows
                FormConfig.PMPDataset.Tables("Temperature").Rows.Add(dgvRow.Cells(1).Value, dgvRow.Cells(2).Value _
                                                                     , dgvRow.Cells(3).Value)
            Next

            ' Each later test overrides the earlier ones, so XHigh ends as the smallest step that
            ' is at least LastTime. For example, LastTime 12 passes the tests down to 15, fails at
            ' 10 and leaves XHigh = 15. Above 50, XHigh keeps its previous value.
            If FormConfig.AGdat.LastTime <= 50 Then
                FormConfig.AGdat.XHigh = 50
            End If
            If FormConfig.AGdat.LastTime <= 45 Then
                FormConfig.AGdat.XHigh = 45
            End If
            If FormConfig.AGdat.LastTime <= 40 Then
                FormConfig.AGdat.XHigh = 40
            End If
            If FormConfig.AGdat.LastTime <= 35 Then
                FormConfig.AGdat.XHigh = 35
            End If
            If FormConfig.AGdat.LastTime <= 30 Then
                FormConfig.AGdat.XHigh = 30
            End If
            If FormConfig.AGdat.LastTime <= 25 Then
                FormConfig.AGdat.XHigh = 25
            End If
            If FormConfig.AGdat.LastTime <= 20 Then
                FormConfig.AGdat.XHigh = 20
            End If
            If FormConfig.AGdat.LastTime <= 15 Then
                FormConfig.AGdat.XHigh = 15
            End If
            If FormConfig.AGdat.LastTime <= 10 Then
                FormConfig.AGdat.XHigh = 10
            End If
            If FormConfig.AGdat.LastTime <= 5 Then
                FormConfig.AGdat.XHigh = 5
            End If
            If FormConfig.AGdat.LastTime <= 1 Then
                FormConfig.AGdat.XHigh = 1
            End If
            If FormConfig.AGdat.LastTime <= 0.5 Then
                FormConfig.AGdat.XHigh = 0.5
            End If
            If FormConfig.AGdat.LastTime <= 0.25 Then
                FormConfig.AGdat.XHigh = 0.25
            End If
            If FormConfig.AGdat.LastTime <= 0.1 Then
                FormConfig.AGdat.XHigh = 0.1
            End If

            Dim drNetLOG As DataRow
            ' The net result is always taken from the final Cooling row, which is the last plotted
            ' time.
            drNetLOG = FormConfig.PMPDataset.Tables("Cooling").Rows(FormConfig.PMPDataset.Tables("Cooling").Rows.Count - 1)

            Dim NetLOG As Double
            ' For the listed models the starting level from y0 is subtracted. For a DRM model with
            ' y0 = 2, a final log of 5.3 shows as 3.30. Other models show the log unchanged and
            ' also fill LCLNet and UCLNet from the same row.
            Select Case intModelID
                Case 202502, 202503, 2021161, 2021166, 2021171 ' subtract because grow in the CMH
                    NetLOG = drNetLOG("colLog") - y0()
                Case 2021179, 2022183, 2022184, 2022185 ' subtract because grow in the CMH
                    NetLOG = drNetLOG("colLog") - y0()
                Case Else
                    NetLOG = drNetLOG("colLog")
                    LCLNet.Text = Format(drNetLOG("colLCL"), "#0.00")      ' LCL NET Log
                    UCLNet.Text = Format(drNetLOG("colUCL"), "#0.00")      ' UCL NET Log
            End Select

            ' The "#0.00" format gives at least one integer digit and two decimals, so 3.3 becomes
            ' "3.30" and 0.456 becomes "0.46".
            MeanNet.Text = Format(NetLOG, "#0.00")    ' Mean NET Log

            ' DisplayGraphic binds to the tables filled above, so it has to run after them.
            DisplayGraphic()
            Return True

        Catch ex As Exception
            ' Any exception in the preparation or drawing ends here: the message and stack trace
            ' are shown, and control jumps to GraphError, which returns False.
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("An error has occurred preparing Data for Cooling Model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            GoTo GraphError
        End Try

GraphError:
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the grid binding and the whole chart on every call. It clears areas, legends,
    ''' series and titles first so that repeated calls do not stack series. Later code addresses the
    ''' single area as ChartAreas(0).
    ''' </summary>
    Private Sub DisplayGraphic()

        ModelData.DataSource = FormConfig.PMPDataset.Tables("Cooling")

        'clean up from previous initialization
        ModelChart.ChartAreas.Clear()
        ModelChart.ChartAreas.Add("ChartArea1")
        ModelChart.Legends.Clear()
        ModelChart.Series.Clear()
        ModelChart.Titles.Clear()
        ModelChart.Titles.Add(oXML.ChartTitle(FormConfig.MenuOption.Title))
        FormTooltip.SetToolTip(ModelChart, "Model for " & FormConfig.MenuOption.Name)

        ' Option Compare Text makes this string comparison case-insensitive. Any other value of
        ' GraphTable selects the temperature view.
        If GraphTable = "Cooling" Then

            Dim LOGSeries As Series
            ' RetrieveSeries supplies a styled series by name. RetrievePoint looks up the same
            ' names later to restore point styles.
            LOGSeries = oXML.RetrieveSeries("LOGSeries")
            Select Case intModelID
                ' The unit label depends on the model. This list matches the y-axis title list
                ' further down, so the two must be kept in step.
                Case 202502, 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185, 2024321, 2024322, 2024323
                    LOGSeries.LegendText = "log(CFU/g)"
                Case Else
                    LOGSeries.LegendText = "log(CFU/ml)"
            End Select
            ' Binding to DefaultView puts colTime on x and colLog on y. Point indexes therefore
            ' follow the table's row order.
            LOGSeries.Points.DataBind(FormConfig.PMPDataset.Tables("Cooling").DefaultView, "colTime", "colLog", Nothing)
            ModelChart.Series.Add(LOGSeries)

            ' The limit series are added only for models outside this list. The resulting order is
            ' log at index 0, LCL at 1 and UCL at 2, which RetrievePoint depends on.
            Select Case intModelID
                Case 202502, 202503, 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185 'DRM and VFB Dormant Levels
                Case Else
                    Dim LCLSeries As Series
                    LCLSeries = oXML.RetrieveSeries("LCLSeries")
                    LCLSeries.Points.DataBind(FormConfig.PMPDataset.Tables("Cooling").DefaultView, "colTime", "colLCL", Nothing)
                    ModelChart.Series.Add(LCLSeries)

                    Dim UCLSeries As Series
                    UCLSeries = oXML.RetrieveSeries("UCLSeries")
                    UCLSeries.Points.DataBind(FormConfig.PMPDataset.Tables("Cooling").DefaultView, "colTime", "colUCL", Nothing)
                    ModelChart.Series.Add(UCLSeries)
            End Select

            With ModelChart.ChartAreas(0)
                .AxisX.Minimum = FormConfig.AGdat.XLow
                .AxisX.Maximum = FormConfig.AGdat.XHigh
                .AxisX.Interval = FormConfig.AGdat.XStep
                .AxisX.LabelStyle.Angle = -45
                .AxisX.Title = "Hours"

                .AxisY.Minimum = FormConfig.AGdat.YLow
                ' The y-axis top is SCLMax after FormConfig.Round with 1, plus 0.5, converted by
                ' CInt. CInt rounds to the nearest integer, with halves going to even. For
                ' example, if Round returns 6.3, the top is CInt(6.8) = 7.
                .AxisY.Maximum = CInt(FormConfig.Round(FormConfig.AGdat.SCLMax, 1) + 0.5)
                ' The axis always shows four intervals. A top of 7 gives gridlines every 1.75.
                .AxisY.Interval = .AxisY.Maximum / 4
                Select Case intModelID
                    Case 202502, 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185, 2024321, 2024322, 2024323
                        .AxisY.Title = "log(CFU/g)"
                    Case Else
                        .AxisY.Title = "log(CFU/ml)"
                End Select
            End With
        Else
            ' The temperature view always adds exactly two series. RetrievePoint and FreezePoints
            ' use a count of 2 to recognise this view.
            Dim TempCSeries As Series
            TempCSeries = oXML.RetrieveSeries("TempCSeries")
            TempCSeries.Points.DataBind(FormConfig.PMPDataset.Tables("Cooling").DefaultView, "colTime", "colTempC", Nothing)
            ModelChart.Series.Add(TempCSeries)

            Dim TempFSeries As Series
            TempFSeries = oXML.RetrieveSeries("TempFSeries")
            TempFSeries.Points.DataBind(FormConfig.PMPDataset.Tables("Cooling").DefaultView, "colTime", "colTempF", Nothing)
            ModelChart.Series.Add(TempFSeries)

            With ModelChart.ChartAreas(0)
                .AxisX.Minimum = FormConfig.AGdat.XLow
                .AxisX.Maximum = FormConfig.AGdat.XHigh
                .AxisX.Interval = FormConfig.AGdat.XStep
                .AxisX.LabelStyle.Angle = -45
                .AxisX.Title = "Hours"

                .AxisY.Minimum = FormConfig.AGdat.YLow
                ' The top is MaxTempFarenh plus 10 degrees, rounded the same way as the log axis.
                ' The x-axis uses the same limits as the log view.
                .AxisY.Maximum = CInt(FormConfig.Round(FormConfig.AGdat.MaxTempFarenh + 10, 1) + 0.5)
                .AxisY.Title = "Temperature"
            End With
        End If

        ModelChart.Legends.Add("Default")
        With ModelChart.Legends("Default")
            .Docking = Windows.Forms.DataVisualization.Charting.Docking.Bottom
            .Alignment = StringAlignment.Center
            .BorderColor = Color.Black
            .BorderWidth = 2
            .BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            .ShadowOffset = 2
        End With

        ' oXML.ChartColor is applied last, after the area and its axes exist.
        oXML.ChartColor(ModelChart.ChartAreas(0))

    End Sub

    ''' <summary>
    ''' A series count of 2 means the temperature view, where hovering does nothing. While
    ''' FreezePoint is True, the highlighted point and label stay as they were.
    ''' </summary>
    Private Sub RetrievePoint(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ModelChart.MouseMove
        If ModelChart.Series.Count = 2 Then
        Else
            Dim oResult As HitTestResult = ModelChart.HitTest(e.X, e.Y)
            If FreezePoint Then
            Else

                ' Every point is reset to its series template first, so at most one time position
                ' stays highlighted as the mouse moves.
                For Each series As Series In ModelChart.Series
                    Dim originalSeries As Series = oXML.RetrieveSeries(series.Name.ToString)
                    For Each p As DataVisualization.Charting.DataPoint In series.Points
                        p.BackSecondaryColor = originalSeries.BackSecondaryColor
                        p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                        p.BorderWidth = originalSeries.BorderWidth
                    Next
                Next

                ' PointIndex is applied to series 0 whichever series was hit. This works because
                ' all series are bound to the same rows, so their indexes line up.
                If oResult.ChartElementType = ChartElementType.DataPoint Then
                    Dim selectedSeries As DataVisualization.Charting.DataPoint
                    selectedSeries = ModelChart.Series(0).Points(oResult.PointIndex)
                    With selectedSeries
                        .BackSecondaryColor = Color.Red
                        .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                        .BorderWidth = .BorderWidth + 2
                    End With


                    ' The models in this list have no limit series, so indexing series 1 or 2 for
                    ' them would fail. The list matches the one in DisplayGraphic.
                    Select Case intModelID
                        Case 202502, 202503, 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185 'DRM and VFB Dormant Level
                        Case Else
                            ' LCL series
                            Dim selectedLCLSeries As DataVisualization.Charting.DataPoint
                            selectedLCLSeries = ModelChart.Series(1).Points(oResult.PointIndex)
                            With selectedLCLSeries
                                .BackSecondaryColor = Color.Red
                                .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent05
                                .BorderWidth = .BorderWidth + 2
                            End With

                            ' UCL series
                            Dim selectedUCLSeries As DataVisualization.Charting.DataPoint
                            ' A placeholder point is created so the variable is set even when
                            ' there is no third series.
                            selectedUCLSeries = New DataVisualization.Charting.DataPoint
                            If ModelChart.Series.Count > 2 Then
                                selectedUCLSeries = ModelChart.Series(2).Points(oResult.PointIndex)
                                With selectedUCLSeries
                                    .BackSecondaryColor = Color.Red
                                    .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent05
                                    .BorderWidth = .BorderWidth + 2
                                End With
                            End If
                    End Select

                    ' The matching Cooling row is found by exact equality of its time with the
                    ' point's x value. The first match wins, so duplicate times always show the
                    ' earlier row.
                    If PointsPanel.Visible Then
                        For Each lclRow As DataRow In FormConfig.PMPDataset.Tables("Cooling").Rows
                            If lclRow("colTime") = selectedSeries.XValue Then
                                Dim sTime As String
                                Dim sLOG As String
                                Dim sUCL As String
                                Dim sLCL As String
                                sTime = Format(lclRow("colTime"), "#0.00") ' Time
                                sLOG = Format(lclRow("colLog"), "#0.00") ' Log Series
                                ' Models 2024321 to 2024323, and any model not listed, add the LCL
                                ' to UCL range. The listed models show only the log with a
                                ' per-model unit.
                                Select Case intModelID
                                    Case 202503, 2021161, 2021166, 2021171, 2022183
                                        LOGSeriesLabel.Text = "At time = " & sTime & " Hours, log(CFU/ml) = " & sLOG
                                    Case 2021179, 2022184, 2022185
                                        LOGSeriesLabel.Text = "At time = " & sTime & " Hours, log(CFU/g) = " & sLOG
                                    Case 2024321, 2024322, 2024323

                                        sUCL = Format(lclRow("colUCL"), "#0.00") ' UCL
                                        sLCL = Format(lclRow("colLCL"), "#0.00") ' LCL
                                        LOGSeriesLabel.Text = "At time = " & sTime & " Hours, log(CFU/g) = " & sLOG _
                                                            & " [Range = " & sLCL & " - " & sUCL & "]"
                                    Case 202502
                                        LOGSeriesLabel.Text = "At time = " & sTime & " Hours, log(CFU/g) = " & sLOG
                                    Case Else
                                        sUCL = Format(lclRow("colUCL"), "#0.00") ' UCL
                                        sLCL = Format(lclRow("colLCL"), "#0.00") ' LCL
                                        LOGSeriesLabel.Text = "At time = " & sTime & " Hours, log(CFU/ml) = " & sLOG _
                                                            & " [Range = " & sLCL & " - " & sUCL & "]"
                                End Select
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' When the cursor is off a data point, the label is cleared and a hint is
                    ' shown, unless the panel is already open.
                    Me.Cursor = Cursors.Default
                    LOGSeriesLabel.Text = String.Empty
                    If Not PointsPanel.Visible Then
                        FormMessages.Text = "Click on graphic to display Point Values"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the temperature view a click just hides the panel. Otherwise the first click opens the
    ''' panel, and each later click toggles FreezePoint.
    ''' </summary>
    Private Sub FreezePoints(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.Click
        If ModelChart.Series.Count = 2 Then
            PointsPanel.Visible = False
        Else
            If PointsPanel.Visible Then
                FreezePoint = Not (FreezePoint)
            Else
                PointsPanel.Visible = True
                FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whichever of the chart or the grid becomes visible is docked to fill the area. This is
    ''' skipped while LoadingForm is set.
    ''' </summary>
    Private Sub DockDataobject(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.VisibleChanged, ModelData.VisibleChanged
        If LoadingForm Then Exit Sub
        If sender Is ModelChart Then
            Dim oChart As DataVisualization.Charting.Chart = CType(sender, DataVisualization.Charting.Chart)
            If oChart.Visible Then
                oChart.Dock = DockStyle.Fill
            End If
        ElseIf sender Is ModelData Then
            Dim oGridView As DataGridView = CType(sender, DataGridView)
            If oGridView.Visible Then
                oGridView.Dock = DockStyle.Fill
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current message is saved only when the panel is hidden. With the panel open,
    ''' PreviousMessage keeps the value saved on an earlier enter.
    ''' </summary>
    Private Sub GraphInstructions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelChart.MouseEnter
        If PointsPanel.Visible Then
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else
            PreviousMessage = FormMessages.Text
            FormMessages.Text = "Click on graphic to display Point Values"
        End If
    End Sub
    Private Sub RemoveInstructions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelChart.MouseLeave
        ' Restores the message saved by GraphInstructions when the cursor leaves the chart.
        FormMessages.Text = PreviousMessage
    End Sub

    Private Function QByRK4(ByVal q() As Double, ByVal mu() As Double, ByVal delta As Double, ByVal i As Integer) As Double
        'By RK4 method:
        '  Qj+1 = Qj+(1/6)*Delta*[mut-1+2*(mut-1+mut)/2+2*(mut-1+mut)/2+mut]
        Dim average As Double
        average = (mu(i - 1) + mu(i)) / 2
        ' Because both midpoints use the same average, this equals the trapezoid rule q(i-1) +
        ' delta*(mu(i-1)+mu(i))/2. For example, q(i-1) = 1, mu = 0.1 and 0.3, and delta = 2 give 1
        ' + 1.2*2/6 = 1.4.
        QByRK4 = q(i - 1) + (mu(i - 1) + (2.0 * average) + (2.0 * average) + mu(i)) * delta / 6.0

    End Function

    Private Function MDbyRK4(ByVal startY As Double, ByVal mu() As Double, ByVal Q() As Double, ByVal delta As Double, ByVal MPD() As Double, ByVal i As Integer) As Double
        'returns the value at one time step for a series of points 
        '   given values of a parameter 
        '   ordinary differential equation: known as the Theta Log-Logistic Function
        '   dN/dt = -(mu[i] * S) / (1 + EXP(-Q[i]))
        '   where N = number of surviving cells at time t 
        '   and   mu=[i] is the instantaneous growth rate for each time step[i] 
        '   and   Q() is the decay factor to account for the initial shoulder for each time step[i] 
        '   and   S = (1 - exp[startY - MPD]) is the portion of the substance colonized by surviving cells
        Dim m As Double
        Dim qAvg As Double
        Dim p As Double
        Dim xk1 As Double
        Dim xk2 As Double
        Dim xk3 As Double
        Dim xk4 As Double

        ' The two middle stages use averages of the values at steps i-1 and i for mu, Q and MPD.
        ' The first and last stages use the exact end values, so i must be at least 1 and every
        ' array must reach index i.
        m = (mu(i - 1) + mu(i)) / 2
        qAvg = (Q(i - 1) + Q(i)) / 2
        p = (MPD(i - 1) + MPD(i)) / 2
        xk1 = MD(startY, mu(i - 1), Q(i - 1), MPD(i - 1))
        xk2 = MD(startY + (xk1 * delta) / 2, m, qAvg, p)
        xk3 = MD(startY + (xk2 * delta) / 2, m, qAvg, p)
        xk4 = MD(startY + (xk3 * delta), mu(i), Q(i), MPD(i))
        ' This is the standard weighted sum of the four slopes. When delta is 0, startY is
        ' returned unchanged.
        MDbyRK4 = startY + (delta * (xk1 + 2 * xk2 + 2 * xk3 + xk4) / 6)

    End Function

    ''' <summary>
    ''' The shown formula returns mu times the logistic factor 1/(1+e^-Q), which lies between 0 and
    ''' 1 and is 0.5 at Q = 0, times (1 - e^(startY - MPD)). That last factor is 0 at startY = MPD
    ''' and negative above it. For example, mu 0.2, Q 0 and startY = MPD - ln 2 give 0.2*0.5*0.5 =
    ''' 0.05.
    ''' </summary>
    Private Function MD(ByVal startY As Double, ByVal mu As Double, ByVal Q As Double, ByVal MPD As Double) As Double
        'ordinary differential equation: known as the Theta Log-Logistic Function
        '   dN/dt = -(mu[i] * S) / (1 + EXP(-Q[i]))
        '   where N = number of surviving cells at time t 
        '   and   mu=[i] is the instantaneous growth rate for each time step[i] 
        '   and   Q() is the decay factor to account for the initial shoulder for each time step[i] 
        '   and   S = (1 - exp[startY - MPD]) is the portion of the substance colonized by surviving cells
        MD = mu * (1.0 / (1.0 + Math.Exp(-Q))) * (1.0 - Math.Exp(startY - MPD))

    End Function

    'DRM Function
    Private Function y0() As Double
        ' GraphData subtracts this starting level from the final log. DRM models use a fixed 2,
        ' 202502 and 202503 read their input controls, and any other model gets 0, so its net log
        ' equals the raw log.
        Select Case intModelID
            Case 2021161, 2021166, 2021171, 2021179, 2022183, 2022184, 2022185 'DRM
                y0 = 2.0 '2 log10 CFU/ml
            Case 202502 'VFB Dormant Level
                y0 = diDormantLevel.Val
            Case 202503 'VFB Initial Start Level for GrowthRate
                y0 = diInitialLevel.Val
            Case Else
                y0 = 0.0
        End Select
    End Function

    'DRM Function
    Private Function q0() As Double
        ' Some cases are written as 1/(e^h - 1) instead of a literal. For 2022183 that is 1/(e^2.8
        ' - 1), about 0.0648. For 202503 the value is a natural log of a fraction, so it is
        ' negative.
        Select Case intModelID
            Case 2021161 'Retail Cut Wiping Clothes
                q0 = 0.008298038
            Case 2021166 'Retail Deli Foods and Cooked Vegetable Products
                q0 = 0.016851957
            Case 2021171 ' Other Ready To Eat Meat and Poultry
                q0 = 0.032449647
            Case 2021179 'Cut Lettuce and Mixed Vegetable Salads w/ Cooked Meat
                q0 = 1 / (Math.Exp(4.74) - 1)
            Case 2022184 ' BACON CMH
                q0 = 1 / (Math.Exp(4.4487) - 1)
            Case 2022183 'CHICKEN SUBMERSION
                q0 = 1 / (Math.Exp(2.8) - 1)
            Case 2022185 'HAM CMH
                q0 = 1 / (Math.Exp(3.494290455) - 1)
            Case 2024321 'GRAPES weather worse than normal
                q0 = 0.00699
            Case 2024322 'GRAPES weather worse than normal
                q0 = 0.0105
            Case 2024323 'GRAPES average weather
                q0 = 0.02
            Case 202503 'Initial growth level
                q0 = Math.Log(0.005628)
            Case Else 'No initial decay rate is used, i.e. q0 = 0 in the following equation q = q0 * e^(b*t)
                q0 = 0
        End Select
    End Function

    'DRM Function
    Private Function GetMPD(ByVal dblTempC As Double) As Double
        Select Case intModelID
            Case 2021161 'Retail Cut Wiping Clothes
                ' Only 2021161 depends on temperature. At 20 °C it gives -3.08 + 10.29 + 12.22 =
                ' 19.43.
                GetMPD = -0.0077 * dblTempC ^ 2 + 0.5145 * dblTempC + 12.22
            Case 2021166 'Retail Deli Foods and Cooked Vegetable Products
                ' The other DRM and grape cases pass a log10 level through ConvertLogToLn. 202502
                ' and 202503 return 8 on the log scale directly, and unlisted models return 0.
                GetMPD = ConvertLogToLn(8.03)
            Case 2021171 'Other Ready To Eat Meat and Poultry
                GetMPD = ConvertLogToLn(8.4352657)
            Case 2021179 'Cut Lettuce and Mixed Vegetable Salads w/ Cooked Meat
                GetMPD = ConvertLogToLn(7.33)
            Case 2022184, 2022185, 2024321, 2024322, 2024323 ' BACON (CMH), HAM (CMH), GRAPES
                GetMPD = ConvertLogToLn(8.0)
            Case 2022183 'CHICKEN SUBMERSION
                GetMPD = ConvertLogToLn(8.1)
            Case 202502, 202503 'VFB Dormant Level
                GetMPD = 8 'Log scale
            Case Else
                GetMPD = 0
        End Select
    End Function

    'DRM Function
    Private Function GetGrowthRate(ByVal dblTempC As Double) As Double
        Dim dblMuMin As Double
        Dim dblB As Double
        Dim dblTmin As Double
        Dim dblTmax As Double
        Dim dblMu As Double
        ' 2022183 uses a separate regression. IDs with no parameter case here leave the bounds at
        ' 0, so any non-zero temperature fails the range test and every path returns 0.
        Select Case intModelID
            Case 2022183
                dblMu = GetGrowthRate_183(dblTempC)
            Case Else
                Select Case intModelID
                    Case 2021161 'Retail Cut Wiping Clothes
                        dblMuMin = 0.002672
                        dblB = 0.1011
                        dblTmin = 5.45
                        dblTmax = 49.95
                    Case 2021166 'Retail Deli Foods and Cooked Vegetable Products
                        dblMuMin = 0.0046
                        dblB = 0.0656
                        dblTmin = 8.67
                        dblTmax = 49.68
                    Case 2021171 'Other Ready To Eat Meat and Poultry
                        dblMuMin = 0.004047
                        dblB = 0.08214
                        dblTmin = 8.356
                        dblTmax = 49.92
                    Case 2021179 'Cut Lettuce and Mixed Vegetable Salads w/ Cooked Meat
                        dblMuMin = 0.001034
                        dblB = 0.4147
                        dblTmin = 15
                        dblTmax = 45.48
                    Case 2022184 ' BACON (CMH)
                        dblMuMin = 0.0006319
                        dblB = 0.2382
                        dblTmin = 6.595
                        dblTmax = 50.0
                    Case 2022185 'HAM (CMH)
                        dblMuMin = 0.0007688
                        dblB = 0.589
                        dblTmin = 10.03
                        dblTmax = 44.91
                    Case 2024321 'GRAPES weather worse than normal
                        dblMuMin = 0.05042
                        dblB = 0.2381
                        dblTmin = 10.1469
                        dblTmax = 52.9782
                    Case 2024322 'GRAPES weather worse than normal
                        dblMuMin = 0.04834
                        dblB = 0.2077
                        dblTmin = 9.7352
                        dblTmax = 52.146
                    Case 2024323 'GRAPES average weather
                        dblMuMin = 0.0465
                        dblB = 0.2516
                        dblTmin = 10.6851
                        dblTmax = 52.7821
                End Select

                Select Case intModelID
                    Case 2021179, 2022184, 2022185
                        ' These three models use fixed exclusive bounds of 13 and 46 instead of
                        ' their own dblTmin and dblTmax. Every other model treats its own bounds
                        ' as inclusive.
                        If (dblTempC <= 13 Or dblTempC >= 46) Then 'keep the equation the same as last year and return 0 when temp is outside
                            Return 0.0
                        End If
                    Case Else
                        If (dblTempC < dblTmin Or dblTempC > dblTmax) Then
                            Return 0.0
                        End If
                End Select

                Select Case intModelID
                    Case 2024321, 2024322, 2024323
                        ' For the grape models the square-root form is computed and then squared,
                        ' which gives dblMuMin^2 * (T - Tmin)^2 * (1 - e^(b(T - Tmax))) before
                        ' ConvertLogToLn is applied.
                        Dim BrPrecalc As Double = dblMuMin * (dblTempC - dblTmin) _
                           * (1.0 - Math.Exp(dblB * (dblTempC - dblTmax))) ^ 0.5
                        dblMu = ConvertLogToLn(BrPrecalc ^ 2)
                    Case Else
                        ' For 2021161 at 20 °C: 0.002672 * 14.55^2 ≈ 0.5657, and 1 - e^(0.1011 *
                        ' -29.95) ≈ 0.9516, giving about 0.538.
                        dblMu = dblMuMin * (dblTempC - dblTmin) ^ 2 * (1.0 - Math.Exp(dblB * (dblTempC - dblTmax)))
                End Select
        End Select

        GetGrowthRate = dblMu

    End Function

    Private Function GetGrowthRate_183(ByVal dblTempC As Double) As Double
        Dim dblMu As Double
        Dim dblIntercept As Double
        Dim dblCoeff1 As Double
        Dim dblCoeff2 As Double
        Dim dblCoeff3 As Double
        Dim dblCoeff4 As Double
        Dim dblCoeff5 As Double
        Dim dblCoeff6 As Double
        Dim dblTmin As Double
        Dim dblTmax As Double
        dblIntercept = -2.3791
        dblCoeff1 = 0.1697
        dblCoeff2 = 0.4919
        dblCoeff3 = -0.0899
        dblCoeff4 = -0.0229
        dblCoeff5 = -0.0011
        dblCoeff6 = -0.1112
        dblTmin = 12.99
        dblTmax = 56.89
        ' Outside 12.99 to 56.89 °C the rate is 0. Inside that range it is a quadratic regression
        ' in temperature and salt, linear in phosphate, with a temperature-salt cross term.
        If (dblTempC < dblTmin Or dblTempC > dblTmax) Then
            dblMu = 0.0
        Else
            ' Salt and phosphate are read from the input controls on each call, so they must be
            ' valid whenever the rate is evaluated.
            Dim dblSalt As Double = diSalt.Val
            Dim dblPhos As Double = diPhosphate.Val
            dblMu = dblIntercept + dblCoeff1 * dblTempC + dblCoeff2 * dblSalt _
                    + dblCoeff3 * dblPhos + dblCoeff4 * dblTempC * dblSalt + dblCoeff5 * dblTempC ^ 2 + dblCoeff6 * dblSalt ^ 2
        End If
        GetGrowthRate_183 = dblMu
    End Function

    ''' <summary>
    ''' Array sizes come from oPTCT, which must already be set. Rows 0 through oPTCT - 1 of dblTTS
    ''' are read directly in order, not through dicDataRow, and column 3 is overwritten with the
    ''' log10 total that GraphData later plots.
    ''' </summary>
    Public Sub CalcModel202502()
        Dim intMaxCD As Integer = 8 'maximum population = 10^8
        Dim intTotalCount As Integer = oPTCT - 1
        Dim Cact(intTotalCount), CDorm(intTotalCount), maxcD(intTotalCount), CPlate(intTotalCount), CL(intTotalCount) As Double
        Dim CDorm_rounded(intTotalCount) As Single

        Dim dblDormantLevel As Double = diDormantLevel.Val

        'Set up dormant population
        Cact(0) = 0
        ' Only dormant cells are present at the start. A dormant level of 3 means 1000 cells and a
        ' first log of 3.
        CDorm(0) = 10 ^ dblDormantLevel
        FormConfig.dblTTS(0, 3) = dblDormantLevel
        CL(0) = dblDormantLevel

        'Use Runge-Kutta 4th order algorithm to calculated the population values at each time step.
        Dim intCtr As Integer = 0
        Dim dblHr As Double      'hrs
        Dim PrevCDorm As Double = CDorm(0)
        Dim PrevCact As Double = Cact(0)
        Dim dblTemp As Double
        Dim dblMuMaxDorm As Double
        Dim dblDelta As Double
        ' Steps may be uneven because each delta is the difference between consecutive times. Two
        ' equal times give a zero delta and leave both counts unchanged.
        Dim PrevHr As Double = FormConfig.dblTTS(0, 0)
        ' 10^8 is passed to an Integer parameter. It fits, since 100,000,000 is below the Int32
        ' limit.
        Dim CDmax As Double = 10 ^ intMaxCD
        For intCtr = 1 To intTotalCount

            'Get temp for this time step
            dblTemp = FormConfig.dblTTS(intCtr, 1)

            'Get Time for this step
            dblHr = FormConfig.dblTTS(intCtr, 0)

            'Delta time between each step in hours
            dblDelta = dblHr - PrevHr

            'Max growth rate at this temperature
            dblMuMaxDorm = M202502_MaxGrowthRate(dblTemp)

            'Calculate Dormant count.
            CDorm(intCtr) = M202502_CDormByRK4(PrevCDorm, dblMuMaxDorm, dblDelta)

            'Calculate Actives count
            Cact(intCtr) = M202502_CActiveByRK4(PrevCact, PrevCDorm, dblMuMaxDorm, CDmax, dblDelta)

            ' The active step above used PrevCDorm, the dormant count at the start of the step.
            ' PrevCDorm is only advanced further down, so both counts come from the same earlier
            ' state.
            PrevCact = Cact(intCtr)

            'Calculate the plate CFU based on Actives and Dormants at this time step.
            CPlate(intCtr) = CDorm(intCtr) + Cact(intCtr)

            ' Log10
            CL(intCtr) = Math.Log10(CPlate(intCtr))
            ' The log of dormant plus active cells replaces column 3 for this time, and later
            ' steps do not read it back.
            FormConfig.dblTTS(intCtr, 3) = CL(intCtr)

            PrevCDorm = CDorm(intCtr)
            PrevHr = dblHr

        Next
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Function: M202502_MaxGrowthRate
    'Description: Maximum growth rate at a temperature
    'Parameters: temp in Celcius
    'Return: maximum growth rate
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function M202502_MaxGrowthRate(ByVal temp As Double) As Double
        ' The rate is 0 outside 13.5 to 50.6 °C. At 30 °C it is 0.00243 * 16.5^2 ≈ 0.6616 times a
        ' factor of almost 1, about 0.661.
        If (temp > 50.6) Then
            'No growth above the maximum growth temperature.
            M202502_MaxGrowthRate = 0.0
            Exit Function
        End If
        If (temp < 13.5) Then
            'Minimum growth rate = 0. Growth rate should be zero well below the minimum growth temperature.
            M202502_MaxGrowthRate = 0.0
            Exit Function
        End If
        M202502_MaxGrowthRate = 0.00243 * Math.Pow(temp - 13.5, 2) * (1.0 - Math.Exp(0.41 * (temp - 50.6)))

    End Function

    Public Function M202502_CDormByRK4(startY As Double, ByVal kD As Double, delta As Double) As Double
        Dim xk1 As Double
        Dim xk2 As Double
        Dim xk3 As Double
        Dim xk4 As Double

        ' RK4 for dy/dt = -0.01*kD*y: dormant cells decay at 1% of the growth rate. With kD = 0.66
        ' and delta = 1 the count is multiplied by about 0.9934, and kD = 0 leaves it unchanged.
        xk1 = -0.01 * kD * startY
        xk2 = -0.01 * kD * (startY + (delta * xk1 / 2))
        xk3 = -0.01 * kD * (startY + (delta * xk2 / 2))
        xk4 = -0.01 * kD * (startY + (delta * xk3))

        M202502_CDormByRK4 = startY + (delta * (xk1 + 2 * xk2 + 2 * xk3 + xk4) / 6)

    End Function

    'DRM Function
    Public Function M202502_CActiveByRK4(startY As Double, CDorm As Double, ByVal kD As Double, ByVal maxCD As Integer, delta As Double) As Double
        Dim xk1 As Double
        Dim xk2 As Double
        Dim xk3 As Double
        Dim xk4 As Double
        Dim y As Double
        Dim dblRate As Double

        ' The slope is the transfer from dormant cells at 1% of kD plus logistic growth that slows
        ' toward maxCD. CDorm is held fixed across all four stages of the step.
        dblRate = 0.01 * kD
        xk1 = CDorm * dblRate + kD * startY * (1.0 - startY / maxCD)
        y = startY + (delta * xk1 / 2)
        xk2 = CDorm * dblRate + kD * y * (1.0 - y / maxCD)
        y = startY + (delta * xk2 / 2)
        xk3 = CDorm * dblRate + kD * y * (1.0 - y / maxCD)
        y = startY + (delta * xk3)
        xk4 = CDorm * dblRate + kD * y * (1.0 - y / maxCD)
        ' Starting from 0 active cells with CDorm = 1000, kD = 0.66 and delta = 1, the slopes are
        ' 6.6, 8.778, 9.497 and 12.868, which gives about 9.34 active cells.
        M202502_CActiveByRK4 = startY + (delta * (xk1 + 2 * xk2 + 2 * xk3 + xk4) / 6)


    End Function

#End Region

End Class
