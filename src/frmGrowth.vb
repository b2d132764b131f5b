' Windows form that computes and shows predicted microbial growth curves for the model picked in a
' combo box. FormatForm builds input, level and output controls from the FormConfig profile.
' Calculate runs SetVectors and then CalculateData, which fill shared lag, rate and bound fields;
' the aerobic or anaerobic routine turns these into times and rates, and GraphData writes the
' curve into FormConfig.PMPTable and binds the grid and chart. Model ids 202501, 202638 to 202640
' and 2021133 use closed-form equations coded here and skip the regression vectors, so their ids
' are tested throughout. Editing any input hides old results until the next calculation.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmGrowth
    ''' <summary>
    ''' Dividing this constant by a generation time gives the growth rate, and dividing it by a rate
    ''' gives the generation time; the aerobic and anaerobic routines use it both ways so each pair
    ''' of values stays consistent.
    ''' </summary>
    Public Const L2 As Double = 0.301029995663981
    ''' <summary>
    ''' Numerator of the Gompertz B parameter: dividing it by generation time times the span from
    ''' initial level to maximum density gives dblGompB and its bounds.
    ''' </summary>
    Public Const L2ev As Double = 0.818284367034505

    ''' <summary>
    ''' True while the form is being built or a model is being swapped; handlers for checked,
    ''' selected and visible changes exit early on it, so rebinding the combo or toggling radio
    ''' buttons does not start a second reload.
    ''' </summary>
    Dim LoadingForm As Boolean = True
    ''' <summary>
    ''' Id of the active model, copied from FormConfig.MenuOption.Index; most routines branch on it,
    ''' with 202501, 202638 to 202640 and 2021133 taking closed-form paths and all other ids using
    ''' the regression matrices.
    ''' </summary>
    Dim intModelID As Integer
    Dim mFormConfig As New FormEntity
    Dim ErrorBuilder As System.Text.StringBuilder
    ''' <summary>
    ''' When True, mouse moves over the chart leave the highlighted point and its label untouched;
    ''' chart clicks toggle it and HideGraphPointsData resets it.
    ''' </summary>
    Dim FreezePoint As Boolean = False
    ''' <summary>
    ''' Status text saved before a hover or chart message replaces it, so it can be put back on
    ''' leave; shared by the status bar handlers, the chart handlers and HideGraphPointsData.
    ''' </summary>
    Dim PreviousMessage As String

    ''' <summary>
    ''' Dynamic control arrays rebuilt by FormatForm: inptArray feeds the regression vector and
    ''' closed-form equations, levelArray holds the initial level (0) and target level (1),
    ''' OutputArray shows the results.
    ''' </summary>
    Dim inptArray As InputArray
    Dim levelArray As LevelsArray
    Dim OutputArray As OutpArray

    ''' <summary>
    ''' Scratch vector of scaled inputs with a leading 1; SetVectors reads its entries by subscript
    ''' to build dblXVect.
    ''' </summary>
    Dim dblTempXVect() As Double
    ''' <summary>
    ''' Term vector of the regression, one product of inputs per coefficient row; filled by
    ''' SetVectors and read by CalculateData and CalculateMPD.
    ''' </summary>
    Dim dblXVect() As Double
    ''' <summary>
    ''' Products of FormConfig's dblBMat and dblCMat with dblXVect for the two responses, summed
    ''' against dblXVect to give the quadratic forms that set the interval widths.
    ''' </summary>
    Dim dblBGT() As Double
    Dim dblBLPD() As Double
    ''' <summary>
    ''' Central generation time and its lower and upper bounds, in hours.
    ''' </summary>
    Dim dblGT As Double
    Dim dblLowGT As Double
    Dim dblUpGT As Double

    ''' <summary>
    ''' Lag time with bounds, zeroed after calculation when the Lag option is off. dblEGR and its
    ''' bounds are the growth rate; dblTLC and its bounds the time to go from the initial to the
    ''' target level.
    ''' </summary>
    Dim dblLPD As Double
    Dim dblLowLPD As Double
    Dim dblUpLPD As Double
    Dim dblEGR As Double
    Dim dblLowEGR As Double
    Dim dblUpEGR As Double
    Dim dblTLC As Double
    Dim dblTLCLo As Double
    Dim dblTLCUp As Double
    ''' <summary>
    ''' Gompertz B and M parameters with their bounds, derived from generation time, lag and dblCDif
    ''' and copied into FormConfig.AGdat.dIGP before plotting.
    ''' </summary>
    Dim dblGompB As Double
    Dim dblGompBUp As Double
    Dim dblGompBLo As Double
    Dim dblGompM As Double
    Dim dblGompMLo As Double
    Dim dblGompMUp As Double
    ''' <summary>
    ''' Span between the maximum population density and the initial level.
    ''' </summary>
    Dim dblCDif As Double
    ''' <summary>
    ''' Linear predictions for the two responses and their interval half-widths; reset to 0 at the
    ''' start of each CalculateData before being summed.
    ''' </summary>
    Dim dblYhatGT As Double = 0
    Dim dblYhatLPD As Double = 0
    Dim tmG As Double = 0
    Dim tmL As Double = 0
    ''' <summary>
    ''' Quadratic forms x'Bx for the two responses, summed in CalculateData.
    ''' </summary>
    Dim BXGT As Double = 0
    Dim BXLPD As Double = 0
    ''' <summary>
    ''' Gompertz parameters of model 2021133 (initial level, steepness, inflection time); set in
    ''' CalculateData and read by M133_TimeToGrowth and GraphData, so those must run afterwards.
    ''' </summary>
    Dim decIC As Decimal
    Dim decB As Decimal
    Dim decM As Decimal

    ''' <summary>
    ''' Results of model 202501, computed in GraphData and shown by ConfigureOutput, which is called
    ''' only after they are set.
    ''' </summary>
    Dim M202501_GT, M202501_GR, M202501_CI, M202501_MPD As Decimal

    ''' <summary>
    ''' Lag, rate and maximum density of models 202638 to 202640, computed in GraphData before
    ''' ConfigureOutput reads them.
    ''' </summary>
    Dim M2026_lag, M2026_GR, M2026_MPD As Double

    ''' <summary>
    ''' LoadingForm is set before InitializeComponent, so change handlers that fire while the
    ''' designer code sets control values return early.
    ''' </summary>
    Public Sub New()
        'This call is required by the designer.
        LoadingForm = True
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Form Manipulation"
    ''' <summary>
    ''' Runs once when the form opens: binds the model list for the current atmosphere, sets grid
    ''' number formats and the saved window size, then builds the controls through FormatForm. A
    ''' failure is shown in a message box, and LoadingForm is cleared afterwards in either case so
    ''' later events are handled.
    ''' </summary>
    Private Sub ModelLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadingForm = True
        Try
            ' Setting the DataSource can raise SelectedIndexChanged; ModelSelected ignores it
            ' because LoadingForm is still True.
            cboSelectModel.DataSource = oXML.RetrieveComboData("growth", FormConfig.MenuOption.MenuClass)
            SplitContainer1.Panel1MinSize = 267
            Microorganism.Width = 267
            ModelData.Columns("colHours").DefaultCellStyle.Format = oXML.TimeFormatting
            ModelData.Columns("colLog").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colLCL").DefaultCellStyle.Format = oXML.TempFormatting
            ModelData.Columns("colUCL").DefaultCellStyle.Format = oXML.TempFormatting

            ' The dynamic control hosts take the group width here because each added control
            ' copies its host's width in InputControls and LevelControls.
            InptControls.Width = groupInput.Width
            levlControls.Width = groupInput.Width

            Me.Width = oXML.FormProfile.MenuOption.Size.Width
            Me.Height = oXML.FormProfile.MenuOption.Size.Height

            FormatForm()
            FormMenu.Dock = DockStyle.None
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Irradiation form.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)

            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        LoadingForm = False
    End Sub

    Private Sub frmGrowth_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Stores the final size as "width,height", e.g. "900,650"; ModelLoad applies the profile
        ' size on the next open.
        Call oXML.SaveFormSize(Me.Width & "," & Me.Height)
    End Sub
    ''' <summary>
    ''' Rebuilds the form for the active FormConfig: title, status text, publications, the three
    ''' dynamic control groups, lag buttons and colors. FormatSwitch is passed False after an
    ''' atmosphere change, which leaves the atmosphere radio buttons as the user set them instead of
    ''' resetting their visibility and checked state.
    ''' </summary>
    Private Sub FormatForm(Optional ByVal FormatSwitch As Boolean = True)
        '---------------------------------
        intModelID = FormConfig.MenuOption.Index
        Me.Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText
        cboSelectModel.Text = FormConfig.MenuOption.Title
        '----
        Publications.Clear()
        Publications.Text = FormConfig.Publications.ReturnPublications()
        groupOptions.Height = 66
        cmdFAQLag.Visible = False
        ' The button appears only for a non-numeric reference id, the same test LoadPublications
        ' applies before opening it.
        cmdPublications.Visible = Not IsNumeric(FormConfig.Publications.ReferenceID)
        ' Old controls must be cleared before the three builders run, because each adds to the
        ' host panels and stacks below whatever is already there.
        Call ClearCustomControls()
        Call InputControls()
        Call LevelControls()
        Call OutpuControls()
        '-------------------

        If FormatSwitch Then
            btnAerobic.Visible = oXML.RetrieveAtmosphere("aerobic")
            btnAnaerobic.Visible = oXML.RetrieveAtmosphere("anaerobic")
            If FormConfig.MenuOption.MenuClass = "anaerobic" Then btnAnaerobic.Checked = True
        End If

        ' 202501 shows only a disabled No Lag button; the other closed-form models hide No Lag.
        ' Every other model gets back the Lag button and the No Lag state that 202501 took away.
        cmdLag.Visible = True : cmdNoLag.Enabled = cmdLag.Checked
        Select Case intModelID
            Case 202501
                cmdLag.Visible = False : cmdNoLag.Visible = True : cmdNoLag.Enabled = False
            Case 202638, 202639, 202640, 2021133
                cmdNoLag.Visible = False
            Case Else
                cmdNoLag.Visible = True
        End Select

        ' Colors come from integer ARGB values held by oXML.
        InptControls.BackColor = Color.FromArgb(oXML.InputControl)
        groupInput.BackColor = Color.FromArgb(oXML.InputControl)
        groupPublications.BackColor = Color.FromArgb(oXML.PublicationControl)
        groupFormat.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupOptions.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupModel.BackColor = Color.FromArgb(oXML.GraphsControl)
        cmdCalculate.BackColor = Color.FromArgb(oXML.cmdCalculate)
        cmdShowTable.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdShowChart.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdSlow.BackColor = Color.FromArgb(oXML.TimeScale)
        cmdFast.BackColor = Color.FromArgb(oXML.TimeScale)

        ' Calculate is re-enabled because any rebuild leaves the previous results stale.
        cmdCalculate.Enabled = True
    End Sub
#End Region

#Region "Menu"
    Private Sub CloseModel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Variables"
    ''' <summary>
    ''' Fills FormConfig.PMPTable with time, log count and lower and upper limits for the active
    ''' model, sets the X axis range in FormConfig.AGdat, then binds the grid and chart. Times are
    ''' in hours on the fast scale and in days (divided by Tsc = 24) on the slow scale. Returns
    ''' False on any exception, which CalculateData uses to hide the graph options.
    ''' </summary>
    Private Function GraphData() As Boolean
        Dim i As Integer
        '----------------------------------
        FormConfig.AGdat = New GraphicType
        ' Called after AGdat is replaced and before any rows are added, so all rows below go into
        ' the table this call prepares.
        Call FormConfig.AddGrowthTable()
        ' The first grid column header shows the chosen time unit, taken from the checked scale
        ' button's text.
        ModelData.Columns(0).HeaderText = CType(IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text), String)
        '----------------------------------
        FormConfig.AGdat.PtCt = 50
        FormConfig.AGdat.Tsc = 1
        If cmdSlow.Checked Then FormConfig.AGdat.Tsc = 24
        '----------------------------------
        Dim Li, Lh As Double
        Try
            Select Case intModelID
                Case 202501
                    ' Model 202501: growth rate is flat at c4 up to c2 degrees and follows a
                    ' logistic curve above; at Temp = c2 the formula equals c4, so the two pieces
                    ' meet. At 25.59 degrees exp(-2.188) = 0.112, and 0.4084 / (1 + 7.629 * 0.112)
                    ' is about 0.220.
                    Dim Temp As Decimal = CDec(inptArray.Item(0).Val)
                    Dim c4 As Double = 0.04733
                    Dim c5 As Double = 0.4084
                    Dim c3 As Double = 0.2188
                    Dim c2 As Double = 15.59
                    Dim rGR As Double = c4
                    If CDbl(Temp) > c2 Then
                        rGR = c5 / (1 + (c5 / c4 - 1) * Math.Exp(-c3 * (CDbl(Temp) - c2)))
                    End If
                    ' Generation time is the constant over the rate; at or below 15.59 degrees,
                    ' 0.30103 / 0.04733 is about 6.36.
                    Dim rGT As Double = 0.30103 / rGR
                    M202501_GR = CDec(rGR)
                    M202501_GT = CDec(rGT)

                    Dim c44 As Double = 2.473
                    Dim c41 As Double = 9.114
                    Dim c40 As Double = 5.655
                    ' Maximum density is an exponential of a ratio in temperature; at 20 degrees
                    ' the ratio is 10.886 / 14.345 = 0.759, so exp(2.473 * 0.759) is about 6.53.
                    Dim pmp As Double = Math.Exp(c44 * ((CDbl(Temp) - c41) / (CDbl(Temp) - c40)))
                    M202501_MPD = CDec(pmp)

                    Dim c12 As Double = 1.33
                    Dim c19 As Double = 2.576
                    Dim c24 As Double = 1.944
                    Dim c20 As Double = 10
                    Dim c21 As Double = 14.85
                    Dim c23 As Double = 26.92
                    ' Interval width is piecewise linear: c12 up to c20, rising to c19 at c21,
                    ' falling to c24 at c23, then flat. Each piece ends at the next one's start
                    ' value; at 12 degrees it is 1.33 + (1.246 / 4.85) * 2, about 1.84.
                    Dim rCI As Double = c12
                    If CDbl(Temp) <= c20 Then
                        rCI = c12
                    ElseIf CDbl(Temp) <= c21 Then
                        rCI = c12 + ((c19 - c12) / (c21 - c20)) * (CDbl(Temp) - c20)
                    ElseIf CDbl(Temp) <= c23 Then
                        rCI = c24 + ((c19 - c24) / (c21 - c23)) * (CDbl(Temp) - c23)
                    Else
                        rCI = c24
                    End If
                    M202501_CI = CDec(rCI)

                    Dim c3l As Double = 35
                    Dim cs As Double = -10.47
                    Dim c2r As Double = 24.39
                    ' Number of hourly points: 35 at or above c2r and more as temperature drops;
                    ' at 20 degrees 35 + 10.47 * 4.39 is about 80.96, which CInt rounds to 81, so
                    ' rows run for i = 0 to 81.
                    Dim noHours As Double = c3l
                    If CDbl(Temp) < c2r Then
                        noHours = c3l + (cs * (CDbl(Temp) - c2r))
                    End If

                    Dim c20t As Double = 0.6
                    ' The arrays are sized by the same CInt value as the loop bound, so index i
                    ' stays within them.
                    Dim lb(CInt(noHours)) As Decimal, logv(CInt(noHours)) As Double, Lcl(CInt(noHours)) As Double, Ucl(CInt(noHours)) As Double
                    For i = 0 To CInt(noHours)
                        lb(i) = CDec(i)
                        ' Logistic curve starting from c20t: at i = 0 the exponential is 1, so the
                        ' value is exactly 0.6, the fixed initial level set in LevelControls, and
                        ' it rises toward pmp as i grows.
                        logv(i) = pmp / (1 + ((pmp / (c20t) - 1) * Math.Exp(-rGR * (i))))
                        ' Limits are the curve plus or minus half of rCI; the lower one is clipped
                        ' at 0 so no negative log count reaches the table or chart.
                        Ucl(i) = logv(i) + (rCI / 2)
                        Lcl(i) = logv(i) - (rCI / 2)
                        If Lcl(i) < 0 Then
                            Lcl(i) = 0
                        End If
                        ' Each i is one hour; dividing by Tsc turns it into days on the slow
                        ' scale.
                        FormConfig.AGdat.TotalHours = i / FormConfig.AGdat.Tsc
                        FormConfig.AGdat.TotalLOG = logv(i)
                        FormConfig.AGdat.TotalLCL = Lcl(i)
                        FormConfig.AGdat.TotalUCL = Ucl(i)

                        FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3),
                                         FormConfig.Round(FormConfig.AGdat.TotalLOG, 3),
                                         FormConfig.Round(FormConfig.AGdat.TotalLCL, 3),
                                         FormConfig.Round(FormConfig.AGdat.TotalUCL, 3))
                    Next
                    FormConfig.AGdat.XLow = 0

                    ' The slow scale ends at the whole day covering noHours, e.g. 80.96 h gives 4;
                    ' the fast scale rounds up to the next 10 hours, giving 90.
                    If cmdSlow.Checked Then
                        FormConfig.AGdat.XHigh = CType(Math.Ceiling(noHours / FormConfig.AGdat.Tsc), Single)
                    Else
                        FormConfig.AGdat.XHigh = CType(Math.Ceiling(noHours / 10) * 10, Single)
                    End If
                    Call ConfigureOutput()

                Case 202638, 202639, 202640
                    Dim Temp As Decimal = CType(inptArray.Item(0).Val, Decimal)

                    ' The three helpers take the same temperature, and their results feed both the
                    ' time grid and ConfigureOutput.
                    M2026_lag = M2026_ComputeLagTime(intModelID, Temp)
                    M2026_GR = M2026_ComputeGrowthRate(intModelID, Temp)
                    M2026_MPD = M2026_ComputeMPD(intModelID, Temp)

                    ' Seventeen points, index 0 to 16, as produced by M2026_ComputeTime and
                    ' M2026_ComputeDensity; lArray holds a label per point.
                    Dim hArray(16), logv(16) As Double, lArray(16) As String
                    hArray = M2026_ComputeTime(intModelID, M2026_lag, M2026_GR, M2026_MPD)
                    logv = M2026_ComputeDensity(intModelID, M2026_lag, M2026_GR, M2026_MPD, hArray)
                    lArray = M2026_ComputeLblAarray()

                    For i = 0 To 16
                        FormConfig.AGdat.TotalHours = hArray(i) / FormConfig.AGdat.Tsc
                        FormConfig.AGdat.TotalLOG = logv(i)

                        ' The limit columns get 0 because these models give no limits;
                        ' CalculateModel hides those columns.
                        FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3),
                                                     FormConfig.Round(FormConfig.AGdat.TotalLOG, 3),
                                                     0,
                                                     0)
                    Next
                    FormConfig.AGdat.XLow = 0

                    If cmdSlow.Checked Then
                        ' The last time point, 1.6 times the time to reach maximum density, sets
                        ' the axis end; on the fast scale it is rounded up to the next whole hour.
                        FormConfig.AGdat.XHigh = CType(Math.Ceiling(hArray(16) / FormConfig.AGdat.Tsc), Single)
                    Else
                        FormConfig.AGdat.XHigh = CType(Math.Ceiling(hArray(16)), Single)
                    End If
                    Call ConfigureOutput()

                ' Model 2021133 plots its Gompertz curve from decIC, decB and decM set in
                ' CalculateData. The axis end comes from the time to reach 0.99 of the maximum
                ' density, because M133_TimeToGrowth has no finite value at the maximum itself.
                Case 2021133
                    FormConfig.AGdat.XLow = 0
                    Dim finalLevel As Double = FormConfig.dblMPD * 0.99
                    FormConfig.AGdat.XHigh = CType(Math.Round(M133_TimeToGrowth(finalLevel) / FormConfig.AGdat.Tsc, 0), Single)
                    ' This second assignment replaces the rounded value from the line above with
                    ' CalculateHigh applied to the raw time in hours.
                    FormConfig.AGdat.XHigh = FormConfig.AGdat.CalculateHigh(M133_TimeToGrowth(finalLevel))
                    ' i starts at 0, so rows are made for i = 1 to 50 and cover 0 to 49/50 of
                    ' XHigh. Lh is the same time multiplied back by Tsc, because the curve
                    ' parameters are in hours while TotalHours is in display units.
                    Do
                        i += 1
                        Lh = (i - 1) * FormConfig.AGdat.Tsc * (FormConfig.AGdat.XHigh / FormConfig.AGdat.PtCt)
                        FormConfig.AGdat.TotalHours = (i - 1) * FormConfig.AGdat.XHigh / FormConfig.AGdat.PtCt
                        ' Gompertz form IC + (MPD - IC) * exp(-exp(-B (t - M))); at t = M the
                        ' value is IC + (MPD - IC) / e, and it tends to the maximum density as t
                        ' grows.
                        FormConfig.AGdat.TotalLOG = CDbl(decIC) + (FormConfig.dblMPD - CDbl(decIC)) * Math.Exp(-1 * Math.Exp(CDbl(-1 * decB) * (Lh - CDbl(decM))))

                        FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3),
                                                     FormConfig.Round(FormConfig.AGdat.TotalLOG, 3),
                                                     FormConfig.Round(0, 3),
                                                     FormConfig.Round(0, 3))
                    Loop While i < FormConfig.AGdat.PtCt

                ' Regression models: the axis ends at CalculateHigh of TempMax, the slowest-bound
                ' time to reach maximum density set by the aerobic or anaerobic routine, and the
                ' Gompertz parameters with bounds are copied into AGdat before its curve functions
                ' are called.
                Case Else
                    FormConfig.AGdat.XLow = 0
                    FormConfig.AGdat.XHigh = FormConfig.AGdat.CalculateHigh(FormConfig.TempMax)

                    FormConfig.AGdat.dIGP.A = CDbl(levelArray.Item(0).Val)
                    FormConfig.AGdat.dIGP.C = dblCDif
                    FormConfig.AGdat.dIGP.B = dblGompB
                    FormConfig.AGdat.dIGP.bl = dblGompBLo
                    FormConfig.AGdat.dIGP.Bu = dblGompBUp
                    FormConfig.AGdat.dIGP.m = dblGompM
                    FormConfig.AGdat.dIGP.Ml = dblGompMLo
                    FormConfig.AGdat.dIGP.Mu = dblGompMUp
                    Do
                        i += 1
                        ' Li is (i - 1) * Tsc and Lh scales it by XHigh / PtCt to give hours; both
                        ' pass through Single, so these times carry single precision.
                        Li = CType(((i - 1) * FormConfig.AGdat.Tsc), Single)
                        Lh = CType(Li * (FormConfig.AGdat.XHigh / FormConfig.AGdat.PtCt), Single)
                        FormConfig.AGdat.TotalHours = CType(i - 1, Single) * FormConfig.AGdat.XHigh / FormConfig.AGdat.PtCt

                        ' intModT 0 takes the curve and limits from AGdat's functions; 1 draws
                        ' straight lines that start rising after each lag.
                        If FormConfig.intModT = 0 Then
                            FormConfig.AGdat.TotalLOG = FormConfig.AGdat.CalculateLOG(Lh)
                            FormConfig.AGdat.TotalLCL = FormConfig.AGdat.CalculateLCL(Lh)
                            FormConfig.AGdat.TotalUCL = FormConfig.AGdat.CalculateUCL(Lh)
                        ElseIf FormConfig.intModT = 1 Then
                            '-----------------------------
                            FormConfig.AGdat.TotalLOG = 0
                            FormConfig.AGdat.TotalLCL = 0
                            FormConfig.AGdat.TotalUCL = 0
                            ' Each line starts at its own lag: the upper limit pairs the shortest
                            ' lag with the fastest rate, the lower limit the longest lag with the
                            ' slowest rate. With rate 0.2 and lag 5 h, Lh = 15 gives 2.0.
                            If Lh > dblLPD Then FormConfig.AGdat.TotalLOG = dblEGR * (Lh - dblLPD)
                            If Lh > dblLowLPD Then FormConfig.AGdat.TotalUCL = dblUpEGR * (Lh - dblLowLPD)
                            If Lh > dblUpLPD Then FormConfig.AGdat.TotalLCL = dblLowEGR * (Lh - dblUpLPD)
                            ' Once the central line passes the maximum density, PtCt becomes the
                            ' current index, so Loop While stops after this row and the table ends
                            ' at the first point above the maximum.
                            If FormConfig.AGdat.TotalLOG > FormConfig.dblMPD Then
                                FormConfig.AGdat.PtCt = i
                            End If
                            '-----------------------------
                        End If

                        FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3),
                                                     FormConfig.Round(FormConfig.AGdat.TotalLOG, 3),
                                                     FormConfig.Round(FormConfig.AGdat.TotalLCL, 3),
                                                     FormConfig.Round((FormConfig.AGdat.TotalUCL), 3))

                    Loop While i < FormConfig.AGdat.PtCt
            End Select

            ' The grid binds to the default view of the same table the chart series bind to in
            ' DisplayGraphic.
            ModelData.DataSource = FormConfig.PMPTable.DefaultView

            Call DisplayGraphic()
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates one numeric input control per configured input, stacked top to bottom, with range
    ''' text, labels, bounds, step and tooltip from FormConfig.InputControl. Minimum and Maximum are
    ''' set before Value, so the configured default is checked against the new range. An exception
    ''' ends the loop quietly with the controls made so far; the change handler is attached
    ''' afterwards either way.
    ''' </summary>
    Private Sub InputControls()
        Dim i As Integer
        ' A new array is made on each rebuild, so the handler added at the end is attached once
        ' per array.
        inptArray = New InputArray(Me)
        Try
            For i = 0 To FormConfig.TotalInputControls - 1
                'Generate New Control
                InptControls.Controls.Add(inptArray.AddNewInpCtl())
                'Configure Control
                inptArray.Item(i).nDx = CType(i, Int16)
                inptArray.Item(i).Width = InptControls.Width
                inptArray.Item(i).Title = FormConfig.InputControl(i).Title
                ' PositionControl puts item 0 at 10 and each later item directly below the
                ' previous one.
                inptArray.Item(i).Top = PositionControl(inptArray, i)
                inptArray.Item(i).Left = 2

                inptArray.Item(i).lblRange.Text = "Range:" & FormConfig.InputControl(i).MinValue & " to " & FormConfig.InputControl(i).MaxValue
                inptArray.Item(i).lblSub1.Text = FormConfig.InputControl(i).Subtitle1
                inptArray.Item(i).lblSubT.Text = FormConfig.InputControl(i).Subtitle2
                inptArray.Item(i).lblConv.Text = FormConfig.InputControl(i).Convertion
                inptArray.Item(i).nud.Maximum = CType(FormConfig.InputControl(i).MaxValue, Decimal)
                inptArray.Item(i).nud.Minimum = CType(FormConfig.InputControl(i).MinValue, Decimal)
                inptArray.Item(i).nud.Value = CType(FormConfig.InputControl(i).DataValue, Decimal)
                inptArray.Item(i).nud.DecimalPlaces = CType(FormConfig.InputControl(i).NoDecimals, Integer)
                inptArray.Item(i).nud.Increment = CType(FormConfig.InputControl(i).Increment, Decimal)
                inptArray.Item(i).ControlTip.SetToolTip(inptArray.Item(i).nud, "Please enter value between " & FormConfig.InputControl(i).MinValue & " to " & FormConfig.InputControl(i).MaxValue)
            Next
        Catch ex As Exception
        End Try
        AddHandler inptArray.val_changed, AddressOf InputValueChanged
    End Sub
    ''' <summary>
    ''' Creates the level controls, normally initial level (index 0) and target level (index 1). The
    ''' closed-form models get one disabled control fixed at the level their equations start from,
    ''' with a note label below it; other models allow levels from the configured minimum up to the
    ''' maximum density.
    ''' </summary>
    Private Sub LevelControls()
        Dim i As Integer
        levelArray = New LevelsArray(Me)
        Try
            Dim ControlCount As Integer = FormConfig.TotalLevelControls
            Select Case intModelID
                Case 202501, 202638, 202639, 202640
                    ' These models use only an initial level, so a single control is built.
                    ControlCount = 1
            End Select

            For i = 0 To ControlCount - 1
                'Generate New Control
                levlControls.Controls.Add(levelArray.AddNewInpCtl())
                'Configure Control
                levelArray.Item(i).nDx = CType(i, Int16)
                levelArray.Item(i).Width = levlControls.Width
                levelArray.Item(i).Top = PositionControl(levelArray, i)
                levelArray.Item(i).BringToFront()
                levelArray.Item(i).Left = 2
                levelArray.Item(i).Title = FormConfig.LevelControl(i).Title
                levelArray.Item(i).Sub1 = FormConfig.LevelControl(i).Subtitle1
                levelArray.Item(i).SubT = FormConfig.LevelControl(i).Subtitle2
                levelArray.Item(i).Conv = FormConfig.LevelControl(i).Convertion

                levelArray.Item(i).nud.DecimalPlaces = CType(FormConfig.LevelControl(i).NoDecimals, Integer)
                Select Case intModelID
                    Case 202501
                        levelArray.Item(i).nud.Minimum = CType(FormConfig.LevelControl(i).MinValue, Decimal)
                        ' Decimal(6, 0, 0, False, 1) is 6 with scale 1, that is 0.6, the start
                        ' value c20t of the 202501 curve.
                        levelArray.Item(i).nud.Maximum = New Decimal(6, 0, 0, False, CType(1, Byte))
                        levelArray.Item(i).nud.Value = New Decimal(6, 0, 0, False, CType(1, Byte))
                        levelArray.Item(i).nud.Increment = CType(FormConfig.LevelControl(i).Increment, Decimal)
                        levelArray.Item(i).nud.Enabled = False
                    Case 202638, 202639, 202640
                        ' Fixed at 6, the level M2026_ComputeDensity starts from for these models.
                        levelArray.Item(i).nud.Minimum = New Decimal(6)
                        levelArray.Item(i).nud.Maximum = New Decimal(6)
                        levelArray.Item(i).nud.Value = New Decimal(6)
                        levelArray.Item(i).nud.Increment = Nothing
                        levelArray.Item(i).nud.ReadOnly = True
                        levelArray.Item(i).nud.Enabled = False
                    Case Else
                        levelArray.Item(i).nud.Minimum = CType(FormConfig.LevelControl(i).MinValue, Decimal)
                        ' The upper bound is the maximum density, so no higher level can be
                        ' entered; SetMPDValue later moves the target's bound as the density
                        ' changes.
                        levelArray.Item(i).nud.Maximum = FormConfig.dblMPD
                        levelArray.Item(i).nud.Value = CType(FormConfig.LevelControl(i).DataValue, Decimal)
                        levelArray.Item(i).nud.Increment = CType(FormConfig.LevelControl(i).Increment, Decimal)
                        levelArray.Item(i).nud.Enabled = True
                End Select

                Select Case intModelID
                    Case 202501
                        levelArray.Item(i).ControlTip.SetToolTip(levelArray.Item(i).nud, "Initial level is fixed at 0.6 for this model.")
                    Case 202638, 202639, 202640
                        levelArray.Item(i).ControlTip.SetToolTip(levelArray.Item(i).nud, "Initial level is fixed at 6.0 for this model.")
                    Case Else
                        levelArray.Item(i).ControlTip.SetToolTip(levelArray.Item(i).nud, "Please enter value between " & levelArray.Item(i).nud.Minimum & " to " & levelArray.Item(i).nud.Maximum)
                End Select

                Select Case intModelID
                    Case 202501, 202638, 202639, 202640
                        Dim noteLabel As New Label()
                        noteLabel.Name = "lblFixedInitialLevelNote"
                        noteLabel.Text = "Initial level is fixed for this model."
                        noteLabel.AutoSize = False
                        noteLabel.Left = levelArray.Item(i).nud.Left
                        ' The note sits 4 pixels under the numeric box, and the host control grows
                        ' to hold it.
                        noteLabel.Top = levelArray.Item(i).nud.Bottom + 4
                        noteLabel.Width = levelArray.Item(i).Width - noteLabel.Left - 4
                        noteLabel.Height = 28
                        noteLabel.ForeColor = Color.DarkSlateGray
                        noteLabel.Font = New Font(levelArray.Item(i).Font, FontStyle.Italic)
                        levelArray.Item(i).Controls.Add(noteLabel)
                        levelArray.Item(i).Height = noteLabel.Bottom + 4
                End Select
            Next
        Catch ex As Exception
        End Try
        AddHandler levelArray.lvlval_changed, AddressOf LevelValuechanged
    End Sub
    ''' <summary>
    ''' Creates one output box per configured output, stacked below the ScaleSelected label. For the
    ''' closed-form models the limit captions are blanked in FormConfig and the limit labels hidden,
    ''' since ConfigureOutput gives them no bound values.
    ''' </summary>
    Private Sub OutpuControls()
        Dim i As Integer
        OutputArray = New OutpArray(Me)
        For i = 0 To FormConfig.TotalOutputControls - 1
            'Generate New Control
            OutptControls.Controls.Add(OutputArray.AddNewInpCtl())
            'Configure Control
            OutputArray.Item(i).Width = OutptControls.Width
            OutputArray.Item(i).Title = FormConfig.OutputControl(i).Title
            ' Passing ScaleSelected.Height makes the first box start 5 pixels below that height
            ' instead of at 10.
            OutputArray.Item(i).Top = PositionControl(OutputArray, i, ScaleSelected.Height)
            OutputArray.Item(i).BringToFront()
            OutputArray.Item(i).Left = 2
            OutputArray.Item(i).Title = FormConfig.OutputControl(i).Title
            OutputArray.Item(i).lblLCL.Text = FormConfig.OutputControl(i).LCL
            OutputArray.Item(i).lblUCL.Text = FormConfig.OutputControl(i).UCL

            If intModelID = 202501 OrElse intModelID = 202638 OrElse intModelID = 202639 OrElse intModelID = 202640 OrElse intModelID = 2021133 Then
                FormConfig.OutputControl(i).LCL = ""
                FormConfig.OutputControl(i).UCL = ""

                OutputArray.Item(i).lblLabelLCL.Visible = False
                OutputArray.Item(i).lblLabelUCL.Visible = False
            Else
                OutputArray.Item(i).lblLabelLCL.Visible = True
                OutputArray.Item(i).lblLabelUCL.Visible = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Removes the dynamic controls before a rebuild. Only children named "DataOutput" leave
    ''' OutptControls, walked backwards so RemoveAt does not shift indexes still to be visited; the
    ''' Count &gt; 1 test allows for one other child that stays. On the first call the hosts hold no
    ''' dynamic controls, so the arrays, not yet created, are not cleared.
    ''' </summary>
    Private Sub ClearCustomControls()
        Dim n As Integer
        If InptControls.Controls.Count > 0 OrElse levlControls.Controls.Count > 0 OrElse OutptControls.Controls.Count > 1 Then
            InptControls.Controls.Clear()
            levlControls.Controls.Clear()
            For n = OutptControls.Controls.Count - 1 To 0 Step -1
                If OutptControls.Controls.Item(n).Name = "DataOutput" Then
                    OutptControls.Controls.RemoveAt(n)
                End If
            Next
            inptArray.Clear()
            levelArray.Clear()
            OutputArray.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Writes the current results into the output boxes. On the fast scale times are in hours; on
    ''' the slow scale time and rate values are divided by 24 and shown with more decimals, while
    ''' maximum density and interval width stay unchanged. Slot 0 holds lag (or 202501 generation
    ''' time), slot 1 rate or generation time, slot 2 time to increase between the two levels or
    ''' model-specific values. Any exception hides every output box.
    ''' </summary>
    Private Sub ConfigureOutput()

        Try
            If cmdFast.Checked Then
                Select Case intModelID
                    Case 202501
                        OutputArray.Item(0).Val = Format(FormConfig.Round(M202501_GT, 2), "#0.00")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""

                        OutputArray.Item(1).Val = Format(FormConfig.Round(M202501_GR, 2), "#0.00")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""

                        OutputArray.Item(2).Val = Format(FormConfig.Round(M202501_CI, 2), "#0.00")
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""

                        OutputArray.Item(3).Val = Format(FormConfig.Round(M202501_MPD, 2), "#0.00")
                        OutputArray.Item(3).LCL = ""
                        OutputArray.Item(3).UCL = ""
                    Case 202638, 202639, 202640
                        OutputArray.Item(0).Val = Format(FormConfig.Round(M2026_lag, 1), "#0.0")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""

                        OutputArray.Item(1).Val = Format(FormConfig.Round(M2026_GR, 2), "#0.00")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""

                        OutputArray.Item(2).Val = Format(FormConfig.Round(M2026_MPD, 2), "#0.00")
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""
                    Case 2021133
                        OutputArray.Item(0).Val = Format(FormConfig.Round(dblLPD, 1), "#0.0")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""
                    Case Else
                        OutputArray.Item(0).Val = Format(FormConfig.Round(dblLPD, 1), "#0.0")
                        OutputArray.Item(0).LCL = Format(FormConfig.Round(dblLowLPD, 1), "#0.0")
                        OutputArray.Item(0).UCL = Format(FormConfig.Round(dblUpLPD, 1), "#0.0")
                End Select

                ' Models 0 to 5 and 7 to 9 report generation time, 6, 10 and 11 growth rate, and
                ' 2021133 generation time without limits; ids not listed leave slot 1 as it is.
                Select Case intModelID
                    Case 0 To 5, 7 To 9
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblGT, 1), "#0.0")
                        OutputArray.Item(1).LCL = Format(FormConfig.Round(dblLowGT, 1), "#0.0")
                        OutputArray.Item(1).UCL = Format(FormConfig.Round(dblUpGT, 1), "#0.0")
                    Case 6, 10, 11
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblEGR, 1), "#0.00")
                        OutputArray.Item(1).LCL = Format(FormConfig.Round(dblLowEGR, 1), "#0.00")
                        OutputArray.Item(1).UCL = Format(FormConfig.Round(dblUpEGR, 1), "#0.00")
                    Case 2021133
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblGT, 1), "#0.00")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""
                End Select

                ' The closed-form 202501 and 2026 models have no target level, so the
                ' time-to-increase slot is filled only for the others; its title shows the level
                ' difference, e.g. levels 3 and 7 give "Time to Increase 4.0 logs:".
                If intModelID <> 202501 AndAlso intModelID <> 202638 AndAlso intModelID <> 202639 AndAlso intModelID <> 202640 Then
                    If intModelID <> 2021133 Then
                        OutputArray.Item(2).Val = Format(FormConfig.Round(dblTLC, 1), "#0.0")
                        OutputArray.Item(2).Title = "Time to Increase" & Format(FormConfig.Round(CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val), 2), " #0.0") & " logs:"
                        OutputArray.Item(2).LCL = Format(FormConfig.Round(dblTLCLo, 1), "#0.0")
                        OutputArray.Item(2).UCL = Format(FormConfig.Round(dblTLCUp, 1), "#0.0")
                    Else
                        OutputArray.Item(2).Val = Format(FormConfig.Round(dblTLC, 1), "#0.0")
                        OutputArray.Item(2).Title = "Time to Increase" & Format(FormConfig.Round(CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val), 2), " #0.0") & " logs:"
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""
                    End If
                End If

            ElseIf cmdSlow.Checked Then
                Select Case intModelID
                    Case 202501
                        OutputArray.Item(0).Val = Format(FormConfig.Round(M202501_GT / 24, 2), "#0.00")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""

                        OutputArray.Item(1).Val = Format(FormConfig.Round(M202501_GR / 24, 3), "#0.000")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""

                        OutputArray.Item(2).Val = Format(FormConfig.Round(M202501_CI, 2), "#0.00")
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""

                        OutputArray.Item(3).Val = Format(FormConfig.Round(M202501_MPD, 2), "#0.00")
                        OutputArray.Item(3).LCL = ""
                        OutputArray.Item(3).UCL = ""
                    Case 202638, 202639, 202640
                        OutputArray.Item(0).Val = Format(FormConfig.Round(M2026_lag / 24, 1), "#0.0")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""

                        OutputArray.Item(1).Val = Format(FormConfig.Round(M2026_GR / 24, 2), "#0.00")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""

                        OutputArray.Item(2).Val = Format(FormConfig.Round(M2026_MPD, 2), "#0.00")
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""
                    Case 2021133
                        OutputArray.Item(0).Val = Format(FormConfig.Round(dblLPD / 24, 2), "#0.00")
                        OutputArray.Item(0).LCL = ""
                        OutputArray.Item(0).UCL = ""
                    Case Else
                        OutputArray.Item(0).Val = Format(FormConfig.Round(dblLPD / 24, 2), "#0.00")
                        OutputArray.Item(0).LCL = Format(FormConfig.Round(dblLowLPD / 24, 2), "#0.00")
                        OutputArray.Item(0).UCL = Format(FormConfig.Round(dblUpLPD / 24, 2), "#0.00")
                End Select

                Select Case intModelID
                    Case 0 To 5, 7 To 9
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblGT / 24, 2), "#0.00")
                        OutputArray.Item(1).LCL = Format(FormConfig.Round(dblLowGT / 24, 2), "#0.00")
                        OutputArray.Item(1).UCL = Format(FormConfig.Round(dblUpGT / 24, 2), "#0.00")
                    Case 6, 10, 11
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblEGR / 24, 2), "#0.000")
                        OutputArray.Item(1).LCL = Format(FormConfig.Round(dblLowEGR / 24, 2), "#0.000")
                        OutputArray.Item(1).UCL = Format(FormConfig.Round(dblUpEGR / 24, 2), "#0.000")
                    Case 2021133
                        OutputArray.Item(1).Val = Format(FormConfig.Round(dblGT / 24, 2), "#0.000")
                        OutputArray.Item(1).LCL = ""
                        OutputArray.Item(1).UCL = ""
                End Select

                If intModelID <> 202501 AndAlso intModelID <> 202638 AndAlso intModelID <> 202639 AndAlso intModelID <> 202640 Then
                    If intModelID <> 2021133 Then
                        OutputArray.Item(2).Title = "Time to Increase" & Format(FormConfig.Round(CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val), 2), " #0.0") & " logs:"
                        OutputArray.Item(2).Val = Format(FormConfig.Round(dblTLC / 24, 2), "#0.00")
                        OutputArray.Item(2).LCL = Format(FormConfig.Round(dblTLCLo / 24, 2), "#0.00")
                        OutputArray.Item(2).UCL = Format(FormConfig.Round(dblTLCUp / 24, 2), "#0.00")
                    Else
                        OutputArray.Item(2).Title = "Time to Increase" & Format(FormConfig.Round(CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val), 2), " #0.0") & " logs:"
                        OutputArray.Item(2).Val = Format(FormConfig.Round(dblTLC / 24, 2), "#0.00")
                        OutputArray.Item(2).LCL = ""
                        OutputArray.Item(2).UCL = ""
                    End If
                End If
            End If
            ' Every box is shown after a successful fill.
            For i = 0 To OutputArray.Count - 1
                OutputArray(i).Visible = True
            Next
        Catch ex As Exception
            For i = 0 To OutputArray.Count - 1
                OutputArray(i).Visible = False
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Handles edits to input controls. Input 0's conversion label shows the temperature in
    ''' Fahrenheit, e.g. 25 gives 65 * 9 / 5 - 40 = 77.0; input 2's subtitle shows a quadratic of
    ''' the value, e.g. 2 gives 1 - 0.01038 - 0.00062 = 0.989. Maximum density is then refreshed and
    ''' old results hidden until Calculate is pressed.
    ''' </summary>
    Private Sub InputValueChanged(ByVal id As Int16, ByVal nval As String)
        Select Case id
            Case 0
                inptArray.Item(id).Conv = Format(FormConfig.Round((CDbl(nval) + 40) * 9 / 5 - 40, 1), "0.0")
            Case 2
                inptArray.Item(id).SubT = Format(FormConfig.Round(1 - (0.00519 * CDbl(nval)) - (0.000155 * CDbl(nval) ^ 2), 3), "0.000")
        End Select
        Call SetMPDValue()
        groupModel.Visible = False
        groupOptions.Visible = False
        cmdCalculate.Enabled = True
        HideGraphPointsData()
    End Sub
    ''' <summary>
    ''' Handles level edits: the conversion label shows 10 to the power of the level, e.g. 3 gives
    ''' "1,000", and the bounds are shifted so the initial level stays at least 0.1 below the
    ''' target.
    ''' </summary>
    Private Sub LevelValuechanged(ByVal id As Int16, ByVal nval As String)
        groupModel.Visible = False
        groupOptions.Visible = False
        cmdCalculate.Enabled = True
        Select Case id
            Case 0
                levelArray(id).Conv = Format(FormConfig.Round(10 ^ CDbl(nval), 1), "#,##0.#")
                ' With a target of 7 the initial level may go up to 6.9; with an initial level of
                ' 3 the target may go down to 3.1.
                levelArray.Item(0).Max = CType(CType(levelArray(1).Val, Double) - 0.1, String)
                levelArray.Item(1).Min = CType(CType(nval, Double) + 0.1, String)
            Case 1
                levelArray(id).Conv = Format(FormConfig.Round(10 ^ CDbl(nval), 1), "#,##0.#")
                levelArray.Item(1).Min = CType(CType(levelArray(0).Min, Double) + 0.1, String)
                levelArray.Item(0).Max = CType(CType(nval, Double) - 0.1, String)
        End Select
        Call SetMPDValue()
    End Sub

    ''' <summary>
    ''' Runs a full calculation: shows the result groups, sizes the output panel (taller for the
    ''' four 202501 outputs), then builds vectors and calculates. AndAlso skips CalculateData if
    ''' SetVectors fails, since CalculateData reads the vectors. On success both views are hidden
    ''' and the one chosen by the format buttons is shown, with limit columns hidden for models that
    ''' give none.
    ''' </summary>
    Private Sub CalculateModel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalculate.Click, cmdCalculate.Click
        groupFormat.Visible = True
        groupScale.Visible = True
        groupModel.Visible = True
        Select Case intModelID
            Case 202501
                OutptControls.Height = 265
            Case Else
                OutptControls.Height = 165
        End Select

        If SetVectors() AndAlso CalculateData() Then
            ModelChart.Visible = False
            ModelData.Visible = False

            If intModelID = 202638 OrElse intModelID = 202639 OrElse intModelID = 202640 OrElse intModelID = 2021133 Then
                ModelData.Columns("colLCL").Visible = False
                ModelData.Columns("colUCL").Visible = False
            Else
                ModelData.Columns("colLCL").Visible = True
                ModelData.Columns("colUCL").Visible = True
            End If

            If cmdShowChart.Checked Then
                ModelChart.Visible = True
            ElseIf Me.cmdShowTable.Checked Then
                ModelData.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the regression term vector from the current inputs. Scratch entry 0 is 1 and entry i
    ''' + 1 is input i times its scale factor from dblParmVal; each term multiplies the scratch
    ''' entries named by one row of intaSubScr, so a row of subscripts 1, 2, 0 gives x1 * x2 * 1.
    ''' Closed-form models return True at once because they use no vectors; errors are reported and
    ''' return False.
    ''' </summary>
    Private Function SetVectors() As Boolean
        Dim i, j As Integer
        If intModelID = 202501 OrElse intModelID = 202638 OrElse intModelID = 202639 OrElse intModelID = 202640 OrElse intModelID = 2021133 Then Return True
        ' Arrays are resized on every call, so their sizes follow the active model's
        ' configuration.
        ReDim dblTempXVect(FormConfig.numP + 1)
        ReDim dblXVect(FormConfig.maxBmatx)
        ReDim dblBGT(FormConfig.maxBmatx)
        ReDim dblBLPD(FormConfig.maxBmatx)
        Try
            dblTempXVect(0) = 1
            For i = 0 To FormConfig.intNumParms
                dblTempXVect(i + 1) = CType(inptArray(i).Val, Double) * FormConfig.dblParmVal(i, FormConfig.intMaxP)
            Next
            For i = 0 To FormConfig.intaMatYSize
                dblXVect(i) = dblTempXVect((CDbl(FormConfig.intaSubScr(i, 0)) + 0))
                For j = 1 To FormConfig.intaMatXSize
                    dblXVect(i) = dblXVect(i) * dblTempXVect((CDbl(FormConfig.intaSubScr(i, j)) + 0))
                Next
            Next
            Return True
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Error occurred while building the Vectors! Unable to process request.")
            ErrorBuilder.AppendLine("Description: " & ex.Message.ToString)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.ToString)

            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Computes model results from the inputs. Regression models form linear predictions and
    ''' interval half-widths here, and the aerobic or anaerobic routine turns them into times and
    ''' rates; model 2021133 evaluates its quadratic equations and Gompertz parameters directly; the
    ''' 202501 and 2026 models do their work in GraphData. It ends by building the curve, and the
    ''' graph options are shown only if GraphData succeeds.
    ''' </summary>
    Private Function CalculateData() As Boolean
        ' The accumulators are reset because the loop below adds to them.
        tmG = 0
        tmL = 0
        BXGT = 0
        BXLPD = 0
        dblYhatGT = 0
        dblYhatLPD = 0
        Try
            Select Case intModelID
                Case 202501
                    ' pass
                Case 202638, 202639, 202640
                    ' pass
                Case 2021133
                    Dim T As Decimal = CDec(inptArray.Item(0).Val)
                    Dim Pc As Decimal = CDec(inptArray.Item(1).Val)
                    Dim Ps As Decimal = CDec(inptArray.Item(2).Val)
                    '---egr---
                    dblEGR = -1075.542982 - 0.557415812 * CDbl(T) - 0.943118497 * CDbl(Pc) + 2211.8078537 * CDbl(Ps) + 0.010569213 * CDbl(T) * CDbl(Pc) + 0.5307378031 * _
                                        CDbl(T) * CDbl(Ps) - 0.854761958 * CDbl(Pc) * CDbl(Ps) + 0.0001084652 * CDbl(T) * CDbl(T) + 0.12228143493 * _
                                        CDbl(Pc) * CDbl(Pc) - 1130.7476695 * CDbl(Ps) * CDbl(Ps)
                    ' Growth rate is a quadratic in the three inputs with cross products;
                    ' generation time follows from it, and lag is a second quadratic of the same
                    ' form.
                    dblGT = L2 / dblEGR
                    dblLPD = 34303.84321 - 3.898868022 * CDbl(T) + 100.70100766 * CDbl(Pc) - 70452.77739 * CDbl(Ps) + 0.0661299526 * CDbl(T) * CDbl(Pc) + 3.1685213236 * CDbl(T) * CDbl(Ps) - _
                                    138.8165112 * CDbl(Pc) * CDbl(Ps) + 0.0012691071 * CDbl(T) * CDbl(T) + 2.599478199 * CDbl(Pc) * CDbl(Pc) + _
                                    36305.892198 * CDbl(Ps) * CDbl(Ps)
                    ' B makes the curve's steepest slope, (MPD - IC) * B / e at t = M, equal
                    ' dblEGR, and M = lag + 1 / B puts that tangent through the initial level at
                    ' the lag time. Rate 0.5, MPD 9 and IC 3 give B = 0.5 * 2.718 / 6, about
                    ' 0.227, and M = lag + 4.41.
                    decIC = CDec(levelArray(0).Val)
                    decB = CDec((dblEGR * Math.E) / (FormConfig.dblMPD - CDbl(decIC)))
                    decM = CDec(dblLPD + (1 / decB))
                    ' Time to reach the target level, from the inverse of the curve.
                    dblTLC = M133_TimeToGrowth(CDec(levelArray(1).Val))
                    Call ConfigureOutput()
                Case Else
                    ' For each term row i, dblBGT(i) is row i of the matrix times x, and adding
                    ' x(i) times it builds x'Bx; the Yhat sums are dot products of x with the
                    ' coefficient vectors.
                    For i = 0 To FormConfig.intaBMatY
                        dblBGT(i) = 0
                        dblBLPD(i) = 0
                        For j As Int16 = 0 To FormConfig.intaBMatY
                            dblBGT(i) += dblXVect(j) * FormConfig.dblBMat(i, j)
                            dblBLPD(i) += dblXVect(j) * FormConfig.dblCMat(i, j)
                        Next
                        BXGT += dblXVect(i) * dblBGT(i)
                        BXLPD += dblXVect(i) * dblBLPD(i)
                        dblYhatGT += dblXVect(i) * FormConfig.dblVectGT(i)
                        dblYhatLPD += dblXVect(i) * FormConfig.dblVectLPD(i)
                    Next
                    ' Half-width around each prediction: the tabulated t value times the square
                    ' root of the coefficient vector's entry at intaBMatX over the degrees of
                    ' freedom, times the square root of x'Bx.
                    tmG = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblVectGT(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(BXGT)
                    tmL = FormConfig.dblTDegF(1) * Math.Sqrt(FormConfig.dblVectLPD(FormConfig.intaBMatX) / FormConfig.dblDegF(1)) * Math.Sqrt(BXLPD)
            End Select
            ' Both atmosphere routines need the fields set above, and GraphData after them needs
            ' the times, rates and TempMax they set.
            If FormConfig.MenuOption.MenuClass = "aerobic" Then
                Call CalculateAerobicData()
            ElseIf FormConfig.MenuOption.MenuClass = "anaerobic" Then
                Call CalculateAnaerobicData()
            End If
            groupOptions.Visible = GraphData()
            Return True
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Error occurred while calculating! Unable to process request.")
            ErrorBuilder.AppendLine("Description: " & ex.Message.ToString)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.ToString)

            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Inverse of the 2021133 Gompertz curve: t = M - ln(-ln((y - IC) / (MPD - IC))) / B. At y =
    ''' MPD the inner log is 0 and the result is not finite, which is why the plot end uses 0.99 of
    ''' the maximum. Needs decIC, decB and decM from CalculateData.
    ''' </summary>
    Private Function M133_TimeToGrowth(ByVal finalLog As Double) As Double
        Return ((-1.0 * (Math.Log(-1.0 * Math.Log((finalLog - CDbl(decIC)) / (CDbl(FormConfig.dblMPD) - CDbl(decIC)))))) / CDbl(decB)) + CDbl(decM)
    End Function

    ''' <summary>
    ''' Anaerobic regression models: predictions are natural logs of generation time and lag, so exp
    ''' gives the central values and exp of prediction minus or plus the half-width gives the
    ''' bounds; Yhat 1.0 with half-width 0.2 gives 2.72 h with bounds 2.23 and 3.32.
    ''' </summary>
    Private Sub CalculateAnaerobicData()
        dblGT = Math.Exp(dblYhatGT)
        dblLPD = Math.Exp(dblYhatLPD)
        dblLowGT = Math.Exp(dblYhatGT - tmG)
        dblUpGT = Math.Exp(dblYhatGT + tmG)
        dblLowLPD = Math.Exp(dblYhatLPD - tmL)
        dblUpLPD = Math.Exp(dblYhatLPD + tmL)
        ' Rate bounds swap sides: the longest generation time gives the lowest rate.
        dblEGR = L2 / dblGT
        dblLowEGR = L2 / dblUpGT
        dblUpEGR = L2 / dblLowGT
        ' Time to increase is level difference over rate plus lag; levels 3 and 6 with rate 0.1
        ' per hour and lag 5 h give 35 h. The bounds pair the fastest rate with the shortest lag
        ' and the reverse.
        dblTLC = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblEGR) + dblLPD)
        dblTLCLo = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblUpEGR) + dblLowLPD)
        dblTLCUp = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblLowEGR) + dblUpLPD)
        ' Slowest-bound time to reach maximum density, rounded to whole hours; GraphData uses it
        ' for the axis end.
        FormConfig.TempMax = FormConfig.Round(((FormConfig.dblMPD - CDbl(levelArray(0).Val)) / dblLowEGR) + dblUpLPD, 0)
        ' With the Lag option off every lag becomes 0 and the dependent times are recomputed
        ' before output, so outputs and curve start growth at time 0.
        If cmdLag.Checked = False Then
            dblLPD = 0
            dblLowLPD = 0
            dblUpLPD = 0
            dblTLC = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblEGR) + dblLPD)
            dblTLCLo = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblUpEGR) + dblLowLPD)
            dblTLCUp = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblLowEGR) + dblUpLPD)
            FormConfig.TempMax = FormConfig.Round(((FormConfig.dblMPD - CDbl(levelArray(0).Val)) / dblLowEGR) + dblUpLPD, 0)
        End If
        Call ConfigureOutput()
        ' The Gompertz parameters are derived after the lag switch, so without lag M is just 1 /
        ' B.
        dblCDif = FormConfig.dblMPD - CDbl(levelArray(0).Val)
        dblGompB = L2ev / (dblGT * dblCDif)
        dblGompM = dblLPD + (1 / dblGompB)
        dblGompBUp = L2ev / (dblLowGT * dblCDif)
        dblGompBLo = L2ev / (dblUpGT * dblCDif)
        dblGompMLo = dblLowLPD + (1 / dblGompBUp)
        dblGompMUp = dblUpLPD + (1 / dblGompBLo)

        Select Case intModelID
            Case 3
                ' Model 3 hides the warning only if lag is under the limit and the second vector
                ' term is at least 9; otherwise the warning fills the chart area.
                If dblLPD < FormConfig.dblLPDLimit And dblXVect(1) >= 9 Then
                    GrowthWarning.Visible = False : GrowthWarning.Dock = DockStyle.None : ModelChart.Visible = False
                ElseIf dblLPD >= FormConfig.dblLPDLimit Or dblXVect(1) < 9 Then
                    GrowthWarning.Visible = True : GrowthWarning.Dock = DockStyle.Fill : ModelChart.Visible = False
                End If
            Case Else
                If dblLPD < FormConfig.dblLPDLimit Then
                    GrowthWarning.Visible = False : ModelChart.Visible = False
                ElseIf dblLPD >= FormConfig.dblLPDLimit Then
                    GrowthWarning.Visible = True : ModelChart.Visible = False
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Aerobic branch. Closed-form models only reset dblCDif and TempMax and show the chart;
    ''' regression models get times and rates from CalculateAerobicModel and then the Gompertz
    ''' parameters, which need those values. The lag-limit warning applies to every regression model
    ''' but model 2. Exceptions are ignored here.
    ''' </summary>
    Private Sub CalculateAerobicData()
        Try
            Select Case intModelID
                Case 202501
                    dblCDif = 0
                    FormConfig.TempMax = 0
                    GrowthWarning.Visible = False
                    ModelChart.Visible = True
                Case 202638, 202639, 202640
                    dblCDif = 0
                    FormConfig.TempMax = 0
                    GrowthWarning.Visible = False
                    ModelChart.Visible = True
                Case 2021133
                    dblCDif = FormConfig.dblMPD - CDbl(levelArray(0).Val)
                    FormConfig.TempMax = 0
                    GrowthWarning.Visible = False
                    ModelChart.Visible = True
                Case Else
                    Call CalculateAerobicModel(tmG, tmL)
                    dblCDif = FormConfig.dblMPD - CDbl(levelArray(0).Val)
                    dblGompB = L2ev / (dblGT * dblCDif)
                    dblGompM = dblLPD + (1 / dblGompB)
                    dblGompBUp = L2ev / (dblLowGT * dblCDif)
                    dblGompBLo = L2ev / (dblUpGT * dblCDif)
                    dblGompMLo = dblLowLPD + (1 / dblGompBUp)
                    dblGompMUp = dblUpLPD + (1 / dblGompBLo)
                    If intModelID <> 2 Then
                        If dblLPD < FormConfig.dblLPDLimit Then
                            GrowthWarning.Visible = False : ModelChart.Visible = True
                        ElseIf dblLPD >= FormConfig.dblLPDLimit Then
                            ModelChart.Visible = False : GrowthWarning.Visible = True
                        End If
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Turns aerobic predictions into times and rates. Model 5 predicts base-10 logs, so 10 ^ is
    ''' used; models 0 to 4 and 7 to 9 predict natural logs of generation time; models 6, 10 and 11
    ''' predict the rate, so generation time is derived from it. Ids not listed keep earlier field
    ''' values. The time-to-increase and No Lag handling follows, then the output boxes are filled.
    ''' </summary>
    Private Sub CalculateAerobicModel(ByVal tmG As Double, ByVal tmL As Double)
        Select Case intModelID
            Case 5
                ' YhatGT 0.5 gives 10 ^ 0.5, about 3.16 h.
                dblGT = 10 ^ dblYhatGT
                dblLPD = 10 ^ dblYhatLPD
                dblLowGT = 10 ^ (dblYhatGT - tmG)
                dblUpGT = 10 ^ (dblYhatGT + tmG)
                dblLowLPD = 10 ^ (dblYhatLPD - tmL)
                dblUpLPD = 10 ^ (dblYhatLPD + tmL)
                dblEGR = L2 / dblGT
                dblLowEGR = L2 / dblUpGT
                dblUpEGR = L2 / dblLowGT
                FormConfig.TempMax = FormConfig.Round((FormConfig.dblMPD - CDbl(levelArray(0).Val)) / (dblLowEGR) + dblUpLPD, 0)
            Case 0 To 4, 7 To 9
                dblGT = Math.Exp(dblYhatGT)
                dblLPD = Math.Exp(dblYhatLPD)
                dblLowGT = Math.Exp(dblYhatGT - tmG)
                dblUpGT = Math.Exp(dblYhatGT + tmG)
                dblLowLPD = Math.Exp(dblYhatLPD - tmL)
                dblUpLPD = Math.Exp(dblYhatLPD + tmL)
                dblEGR = L2 / dblGT
                dblLowEGR = L2 / dblUpGT
                dblUpEGR = L2 / dblLowGT
                FormConfig.TempMax = FormConfig.Round((FormConfig.dblMPD - CDbl(levelArray(0).Val)) / (dblLowEGR) + dblUpLPD, 0)
            Case 6, 10, 11
                dblEGR = Math.Exp(dblYhatGT)
                dblLPD = Math.Exp(dblYhatLPD)
                dblLowEGR = Math.Exp(dblYhatGT - tmG)
                dblUpEGR = Math.Exp(dblYhatGT + tmG)
                dblLowLPD = Math.Exp(dblYhatLPD - tmL)
                dblUpLPD = Math.Exp(dblYhatLPD + tmL)
                ' Generation time bounds come from the opposite rate bounds.
                dblGT = L2 / dblEGR
                dblLowGT = L2 / dblUpEGR
                dblUpGT = L2 / dblLowEGR
                FormConfig.TempMax = FormConfig.Round(FormConfig.dblMPD / dblEGR + dblLPD, 0)
        End Select
        dblTLC = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblEGR) + dblLPD)
        dblTLCLo = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblUpEGR) + dblLowLPD)
        dblTLCUp = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblLowEGR) + dblUpLPD)
        If cmdLag.Checked = False Then
            dblLPD = 0
            dblLowLPD = 0
            dblUpLPD = 0
            dblTLC = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblEGR) + dblLPD)
            dblTLCLo = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblUpEGR) + dblLowLPD)
            dblTLCUp = CDbl((((CDbl(levelArray(1).Val) - CDbl(levelArray(0).Val))) / dblLowEGR) + dblUpLPD)
            FormConfig.TempMax = FormConfig.Round((FormConfig.dblMPD - CDbl(levelArray(0).Val)) / dblLowEGR + dblUpLPD, 0)
        End If
        Call ConfigureOutput()
    End Sub
    ''' <summary>
    ''' Refreshes FormConfig.dblMPD. Model 2021133 uses a quadratic in its three inputs; other
    ''' models with FlagMPD set take exp of x times dblVMPD, rounded to one decimal, which needs a
    ''' current dblXVect, so SetMPDValue runs SetVectors first.
    ''' </summary>
    Private Sub CalculateMPD()
        Dim Ts, Pc, Ps As Decimal
        Dim dblData As Double = 0
        Select Case intModelID
            Case 2021133
                Ts = CDec(inptArray(0).Val)
                Pc = CDec(inptArray(1).Val)
                Ps = CDec(inptArray(2).Val)
                FormConfig.dblMPD = -3739.32643 - 1.794244479 * CDbl(Ts) + 18.367064548 * CDbl(Pc) + 7611.3674962 * CDbl(Ps) + 0.0336199122 * CDbl(Ts) * CDbl(Pc) + 0.985292817 * _
                                    CDbl(Ts) * CDbl(Ps) - 16.03966077 * CDbl(Pc) * CDbl(Ps) + 0.0096568111 * CDbl(Ts) * CDbl(Ts) - 0.27566638 * _
                                    CDbl(Pc) * CDbl(Pc) - 3858.296904 * CDbl(Ps) * CDbl(Ps)
            Case Else
                If FormConfig.FlagMPD Then
                    For j As Int16 = 0 To FormConfig.intaBMatY
                        dblData += dblXVect(j) * FormConfig.dblVMPD(j)
                    Next
                    FormConfig.dblMPD = FormConfig.Round(Math.Exp(dblData), 1)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lag time for the 2026 models: (a / (T - b)) ^ c below a cutoff temperature and a constant
    ''' 2.01 from the cutoff up; the 202641 branch uses the power form at every temperature. 202638
    ''' at 20 degrees gives (44.29 / 10.62) ^ 1.24, about 5.88 h.
    ''' </summary>
    Private Function M2026_ComputeLagTime(ByVal _intModelID As Integer, ByVal Temp As Decimal) As Double
        Dim TL, _lhs, _rhs, _tb, _Y3, _lhs2, _rhs2, _tb2 As Double
        Dim _t0 As Integer
        Select Case _intModelID
            Case 202638
                _lhs = 44.29
                _rhs = 9.38
                _tb = 1.24
                _Y3 = 34.62
                _t0 = 1
            Case 202639
                _lhs = 34.93
                _rhs = -1.02
                _tb = 3.02
                _Y3 = 29.17
                _t0 = 1
            Case 202640
                _lhs = 40.32
                _rhs = 6.59
                _tb = 1.47
                _Y3 = 36.78
                _t0 = 1
            Case 202641
                _lhs2 = 41.47
                _rhs2 = 7.325
                _tb2 = 1.44
                _t0 = 2
        End Select
        If _t0 = 1 Then
            If CDbl(Temp) < _Y3 Then
                TL = (_lhs / (CDbl(Temp) - _rhs)) ^ _tb
            Else
                TL = 2.01
            End If
        Else
            TL = (_lhs2 / (CDbl(Temp) - _rhs2)) ^ _tb2
        End If
        Return TL
    End Function
    ''' <summary>
    ''' Growth rate for the 2026 models: 0 at or outside the _Tmin to _Tmax range and a ratio of
    ''' quadratics scaled by _a inside it; 202638 at 20 degrees gives 0.77 * (-28.3 * 13.11) /
    ''' (-371.0 - 349.3), about 0.397. The 202641 branch is constant up to _a and a power curve
    ''' above.
    ''' </summary>
    Private Function M2026_ComputeGrowthRate(ByVal _intModelID As Integer, ByVal Temp As Decimal) As Double
        Dim r, _Tmin, _Tmax, _Topt, _a, _b, _t_s, _t_x, _t0 As Double
        Select Case _intModelID
            Case 202638
                _Tmin = 6.89
                _Tmax = 48.3
                _Topt = 38.69
                _a = 0.77
                _t0 = 1
            Case 202639
                _Tmin = 2.15
                _Tmax = 49.24
                _Topt = 42.64
                _a = 0.96
                _t0 = 1
            Case 202640
                _Tmin = 4.98
                _Tmax = 45.81
                _Topt = 40.54
                _a = 0.98
                _t0 = 1
            Case 202641
                _t_s = 0.01885
                _t_x = 0.004325
                _a = 11.43
                _b = 1.306
                _t0 = 2
        End Select
        If _t0 = 1 Then
            If CDbl(Temp) <= _Tmin Then
                r = 0
            ElseIf CDbl(Temp) >= _Tmax Then
                r = 0
            Else
                ' Inside the range the numerator is negative and subtracting the square makes the
                ' denominator more negative, so the ratio lies between 0 and 1, reaching 1 and
                ' giving r = _a at _Topt.
                r = _a * (((Temp - _Tmax) * (Temp - _Tmin)) / (((Temp - _Tmax) * (Temp - _Tmin)) - (Temp - _Topt) ^ 2))
            End If
        Else
            If CDbl(Temp) <= _a Then
                r = _t_s
            Else
                r = _t_s + _t_x * (Temp - _a) ^ _b
            End If
        End If
        Return r
    End Function
    ''' <summary>
    ''' Maximum density for the 2026 models as a scale times a ratio of two quadratics in
    ''' temperature; 202638 at 20 degrees gives 8.29 * (11.76 * -28.07) / (11.78 * -28.32), about
    ''' 8.20. Only ids 202638 to 202640 set _Ttype to 1.
    ''' </summary>
    Private Function M2026_ComputeMPD(ByVal _intModelID As Integer, ByVal Temp As Decimal) As Double
        Dim _MPD, _Tmin, _Tmax, _Topt_min, _Topt_max, _Tlim As Double
        Dim _Ttype As Integer
        Select Case _intModelID
            Case 202638
                _Tmin = 8.29
                _Tmax = 8.24
                _Topt_min = 48.07
                _Topt_max = 8.22
                _Tlim = 48.32
                _Ttype = 1
            Case 202639
                _Tmin = 8.44
                _Tmax = 5.37
                _Topt_min = 48.82
                _Topt_max = 4.86
                _Tlim = 48.87
                _Ttype = 1
            Case 202640
                _Tmin = 9.24
                _Tmax = 5.88
                _Topt_min = 48.98
                _Topt_max = 5.18
                _Tlim = 49.08
                _Ttype = 1
        End Select
        If _Ttype = 1 Then
            _MPD = _Tmin * (((Temp - _Tmax) * (Temp - _Topt_min)) / ((Temp - _Topt_max) * (Temp - _Tlim)))
        Else
            _MPD = Math.Exp(_Tmin * ((Temp - _Tmax) * (Temp - _Topt_min)) / ((Temp - _Topt_max) * (Temp - _Tlim)))
        End If
        Return _MPD
    End Function
    ''' <summary>
    ''' Builds the 17 time points of the 2026 curves, in hours: 0, a quarter and three quarters of
    ''' the lag, the lag, 10% to 80% of the growth span (time to climb from the start level to
    ''' maximum density), 99%, the span end, then 1.2, 1.4 and 1.6 times that end. Lag 5.88, rate
    ''' 0.397 and MPD 8.20 give a span of 5.54 h, an end of 11.42 h and a last point near 18.3 h.
    ''' </summary>
    Private Function M2026_ComputeTime(ByVal _intModelID As Double, ByVal _lag As Double, ByVal _gr As Double, ByVal _mpd As Double) As Double()
        Dim _t(16), _t0, _2Log6_gr_lag As Double
        Select Case _intModelID
            Case 202638, 202639, 202640
                _t0 = 1
            Case 202641
                _t0 = 2
        End Select

        _t(0) = 0
        _t(1) = _lag * 0.25
        _t(2) = _lag * 0.75
        _t(3) = _lag

        ' (i - 3) / 10 is floating division in VB, so i = 4 gives 0.1 and i = 11 gives 0.8.
        For i As Int32 = 4 To 11
            If _t0 = 1 Then
                _t(i) = _lag + ((_mpd - 6.0) / _gr) * (((i - 3) / 10))
            Else
                _t(i) = _lag + ((_mpd - 4.8) / _gr) * (((i - 3) / 10))
            End If
        Next

        If _t0 = 1 Then
            _2Log6_gr_lag = _lag + (_mpd - 6) / _gr
            _t(12) = _lag + ((_mpd - 6.0) / _gr) * 0.99
        Else
            _2Log6_gr_lag = _lag + (_mpd - 4.8) / _gr
            _t(12) = _lag + ((_mpd - 4.8) / _gr) * 0.99
        End If
        _t(13) = _2Log6_gr_lag
        _t(14) = _2Log6_gr_lag * 1.2
        _t(15) = _2Log6_gr_lag * 1.4
        _t(16) = _2Log6_gr_lag * 1.6

        Return _t
    End Function
    ''' <summary>
    ''' Density at each time point: the start level until the lag ends, then for the 2026 models a
    ''' straight rise at _gr capped at _mpd; the 202641 branch is a logistic from 4.8. With lag 5.88
    ''' and rate 0.397, the point at 8.6 h gives 6 + 0.397 * 2.72, about 7.08.
    ''' </summary>
    Public Function M2026_ComputeDensity(ByVal _intModelID As Integer, ByVal _lag As Double, ByVal _gr As Double, ByVal _mpd As Double, ByVal _hArray() As Double) As Double()
        Dim _t0 As Integer
        Dim _C(16) As Double
        Select Case _intModelID
            Case 202638, 202639, 202640
                _t0 = 1
            Case 202641
                _t0 = 2
        End Select

        For i As Int32 = 0 To _hArray.Length - 1
            If _t0 = 1 Then
                If _hArray(i) <= _lag Then
                    _C(i) = 6.0
                ElseIf 6.0 + _gr * (_hArray(i) - _lag) >= _mpd Then
                    _C(i) = _mpd
                Else
                    _C(i) = 6.0 + _gr * (_hArray(i) - _lag)
                End If
            Else
                If _hArray(i) <= _lag Then
                    _C(i) = 4.8
                Else
                    _C(i) = _mpd / (1 + ((_mpd / 4.8) - 1) * Math.Exp(-_gr * (_hArray(i) - _lag)))
                End If
            End If
        Next
        Return _C
    End Function
    ''' <summary>
    ''' Labels for the 17 points: "tlag" at index 3, the lag point, and "tmax" at index 13, where
    ''' growth reaches maximum density; the rest are blank.
    ''' </summary>
    Private Function M2026_ComputeLblAarray() As String()
        Dim strArray(16) As String
        Select Case intModelID
            Case 202638, 202639, 202640
                For i As Int32 = 0 To strArray.Length - 1
                    If i = 3 Then
                        strArray(i) = "tlag"
                    ElseIf i = 13 Then
                        strArray(i) = "tmax"
                    Else
                        strArray(i) = ""
                    End If
                Next
            Case 202641
                For i As Int32 = 0 To strArray.Length - 1
                    strArray(i) = ""
                Next
        End Select
        Return strArray
    End Function


    ''' <summary>
    ''' When the model derives maximum density from its inputs, recomputes it and caps the target
    ''' level at the new value, e.g. 8.76 gives a maximum of "8.8".
    ''' </summary>
    Private Sub SetMPDValue()
        If FormConfig.FlagMPD Then
            Call SetVectors()
            Call CalculateMPD()
            levelArray.Item(1).Max = Format(FormConfig.Round(FormConfig.dblMPD, 1), "0.0")
        End If
    End Sub
#End Region
#Region "Data Figures"
    ''' <summary>
    ''' Ends point inspection: hides the panel, unfreezes, restores the saved message and empties
    ''' the point label; called whenever results become stale.
    ''' </summary>
    Private Sub HideGraphPointsData()
        PointsPanel.Visible = False
        FreezePoint = False
        FormMessages.Text = PreviousMessage
        LOGSeriesLabel.Text = String.Empty
    End Sub
#End Region
#Region "Print"
    Private Sub ModelPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PMPMain.PrintDocument(sender, e)
    End Sub
#End Region
#Region "Buttons"
    ''' <summary>
    ''' Double-clicking the publication text shows it in a modal frmNolag window that is disposed
    ''' when closed; errors are ignored.
    ''' </summary>
    Private Sub LoadHyperlink(ByVal sender As Object, ByVal e As System.EventArgs) Handles Publications.DoubleClick
        Try
            Using PubForm As New frmNolag
            PubForm.Text = Me.Text & " [Publications Available]"
            PubForm.AdditionalInformation.Text = Publications.Text

            PubForm.FormMessages.Text = FormConfig.MenuOption.FormText & " Publications available"
            PubForm.Width = 774
            PubForm.Height = 328
            PubForm.ShowDialog()
            End Using
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Switches between the aerobic and anaerobic variants of the current model, chosen by the
    ''' checked radio button's text in lower case. LoadingForm is held True so the combo rebind and
    ''' FormatForm do not re-enter this handler or ModelSelected. The model id and FormConfig change
    ''' only if oXML.ConfigureForm succeeds.
    ''' </summary>
    Private Sub ChangeAnaerobicInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnaerobic.CheckedChanged, btnAerobic.CheckedChanged
        If LoadingForm Then Exit Sub
        Dim xChecked = groupInput.Controls.OfType(Of RadioButton)().Where(Function(r) r.Checked)
        LoadingForm = True
        groupOptions.Visible = False
        groupModel.Visible = False
        Call HideGraphPointsData()

        Dim newModelID As Integer = oXML.ChangeModelType(xChecked.FirstOrDefault.Text.ToLower, cboSelectModel.Text)
        oXML.ModelID = CType(newModelID, String)

        If oXML.ConfigureForm Then
            intModelID = newModelID
            FormConfig = oXML.FormProfile
            FormConfig.Atmosphere = FormConfig.MenuOption.MenuClass
            cboSelectModel.DataSource = oXML.RetrieveComboData("growth", FormConfig.MenuOption.MenuClass)
            ' False keeps the atmosphere radio buttons as they are.
            FormatForm(False)
        End If
        LoadingForm = False
    End Sub
    ''' <summary>
    ''' Loads the model named in the combo for the same atmosphere; ignored during loads. On failure
    ''' the error is shown and the previous configuration stays active.
    ''' </summary>
    Private Sub ModelSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged
        If LoadingForm Then Exit Sub
        groupOptions.Visible = False
        groupModel.Visible = False
        Call HideGraphPointsData()

        Try
            Dim newModelID As Integer = oXML.ChangeModel(cboSelectModel.Text, "growth", FormConfig.MenuOption.MenuClass)
            If oXML.ConfigureForm Then
                intModelID = newModelID
                FormConfig = oXML.FormProfile
                FormConfig.Atmosphere = FormConfig.MenuOption.MenuClass
                Call FormatForm()
            End If
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while switching Growth model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)

            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the menu's display items in step with the graph options group and resets the menu to
    ''' the graph view each time the group appears or hides.
    ''' </summary>
    Private Sub GraphOptions(ByVal sender As Object, ByVal e As EventArgs) Handles groupOptions.VisibleChanged
        If LoadingForm Then Exit Sub

        Dim oGroup As Panel = CType(sender, Panel)
        mnuDisplayGroup.Visible = oGroup.Visible
        mnuShowTable.Visible = oGroup.Visible
        mnuShowGraph.Visible = oGroup.Visible
        mnuShowGraph.Enabled = oGroup.Visible
        mnuShowTable.Enabled = oGroup.Visible
        mnuShowGraph.Checked = True
        mnuShowTable.Checked = False
    End Sub

    ''' <summary>
    ''' Lag and No Lag buttons: the pressed one is disabled so only the other can be chosen, and No
    ''' Lag also shows the lag information button in a taller group. Results are recalculated
    ''' because the aerobic and anaerobic routines read cmdLag.Checked.
    ''' </summary>
    Private Sub SelectLagPhase(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNoLag.Click, cmdLag.Click
        Dim oButton As RadioButton = CType(sender, RadioButton)
        groupOptions.Height = 66
        cmdFAQLag.Visible = False
        mnuLagInformation.Enabled = False
        Call HideGraphPointsData()
        Select Case oButton.Name.ToString.ToLower
            Case "cmdnolag"
                cmdNoLag.Enabled = False
                cmdLag.Enabled = True
                groupOptions.Height = 113
                cmdFAQLag.Visible = True
                mnuLagInformation.Enabled = True
            Case "cmdlag"
                cmdNoLag.Enabled = True
                cmdLag.Enabled = False
        End Select
        Call CalculateModel(sender, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Switches between hours and days; recalculation is needed because GraphData's Tsc, the axis
    ''' range and ConfigureOutput's division by 24 all follow the checked button.
    ''' </summary>
    Private Sub SelectTimeScale(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSlow.Click, cmdFast.Click
        Dim oButton As RadioButton = CType(sender, RadioButton)
        Select Case oButton.Name.ToString.ToLower
            Case "cmdfast"
                cmdFast.Enabled = False
                cmdSlow.Enabled = True
            Case "cmdslow"
                cmdFast.Enabled = True
                cmdSlow.Enabled = False
        End Select

        Call HideGraphPointsData()
        ScaleSelected.Text = CType(IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text), String)
        Call CalculateModel(sender, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Radio buttons and menu items share this handler; the sender is cast only to read its Name,
    ''' which picks table or chart view and docks the visible one to fill the area.
    ''' </summary>
    Private Sub SelectFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowChart.Click, cmdShowTable.Click, mnuShowGraph.Click, mnuShowTable.Click
        Dim oButton As Object = Nothing
        If sender.GetType Is GetType(RadioButton) Then
            oButton = CType(sender, RadioButton)
        ElseIf sender.GetType Is GetType(ToolStripMenuItem) Then
            oButton = CType(sender, ToolStripMenuItem)
        End If

        mnuShowTable.Checked = False
        mnuShowGraph.Checked = False
        Select Case oButton.Name.ToString.ToLower
            Case "cmdshowtable", "mnushowtable"
                cmdShowChart.Enabled = True
                cmdShowTable.Enabled = False
                mnuShowTable.Checked = True
                Call HideGraphPointsData()
                ModelData.Visible = True
                ModelChart.Visible = False
                ModelChart.Dock = DockStyle.None
                ModelData.Dock = DockStyle.Fill
            Case "cmdshowchart", "mnushowgraph"
                cmdShowTable.Enabled = True
                cmdShowChart.Enabled = False
                mnuShowGraph.Checked = True
                ModelData.Visible = False
                ModelChart.Visible = True
                ModelChart.Dock = DockStyle.Fill
                ModelData.Dock = DockStyle.None
        End Select
    End Sub
    ''' <summary>
    ''' Shows a wait cursor and loading status while the shell opens the reference list address with
    ''' the reference id appended; the button is shown only for a non-numeric reference id.
    ''' </summary>
    Private Sub LoadPublications(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublications.Click, mnuPublications.Click
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim prevCursor As Object = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            PMPMain.MessageLabel.Text = "Loading model publication..."
            If Not IsNumeric(FormConfig.Publications.ReferenceID) Then
                ' Opens the reference list address with this ID appended. Failures are reported,
                ' and the cursor and status are restored below.
                System.Diagnostics.Process.Start(oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & FormConfig.Publications.ReferenceID)
            End If
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to open the model publication.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Me.Cursor = prevCursor
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub
    ''' <summary>
    ''' Hover handler for many controls: saves the status text and shows the hovered control's
    ''' tooltip there; RestoreMessage puts the saved text back on leave.
    ''' </summary>
    Private Sub ShowInformation(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublications.MouseEnter, cmdCalculate.MouseEnter, cmdNoLag.MouseEnter, cmdLag.MouseEnter, cboSelectModel.MouseEnter, cmdFast.MouseEnter, cmdSlow.MouseEnter, cmdShowTable.MouseEnter, cmdShowChart.MouseEnter, Publications.MouseEnter, grpCalculate.MouseHover, groupFormat.MouseHover, groupScale.MouseHover
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim oControl As Control = CType(sender, Control)
        PMPMain.MessageLabel.Text = FormTooltip.GetToolTip(oControl).ToString
    End Sub
    Private Sub RestoreMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublications.MouseLeave, cmdCalculate.MouseLeave, cmdNoLag.MouseLeave, cmdLag.MouseLeave, cboSelectModel.MouseLeave, cmdFast.MouseLeave, cmdSlow.MouseLeave, cmdShowTable.MouseLeave, cmdShowChart.MouseLeave, Publications.MouseLeave
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Top coordinate for an item in a stacked control array: 10 for the first item with no offset,
    ''' offset + 5 for the first item with one, else the previous item's Top plus Height so items
    ''' touch; a first item at 10 with height 60 puts the second at 70. oArray is late bound, so any
    ''' of the three array types can be passed.
    ''' </summary>
    Private Function PositionControl(ByVal oArray As Object, ByVal item As Integer, Optional ByVal oCtrl As Integer = 0) As Integer
        If item = 0 And oCtrl = 0 Then
            Return 10
        ElseIf item = 0 And oCtrl <> 0 Then
            Return oCtrl + 5
        Else
            Return oArray(item - 1).Top + oArray(item - 1).Height
        End If
    End Function
    ''' <summary>
    ''' Links in the publication text open through the shell using the clicked link text.
    ''' </summary>
    Private Sub OpenPublication(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Publications.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
    ''' <summary>
    ''' Shows the lag information document in a non-modal window; a file that cannot be loaded is
    ''' reported.
    ''' </summary>
    Private Sub LoadInformation(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFAQLag.Click
        Try
            Dim LagForm As New frmNolag
            LagForm.AdditionalInformation.LoadFile(oXML.ReturnPublication("Lag.rtf"))
            LagForm.Show()
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("Unable to load additional information.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub
#End Region
#Region "Data Figures"
    ''' <summary>
    ''' Rebuilds the chart from FormConfig.PMPTable: a log series plus lower and upper limit series
    ''' for models that have limits, bound by column name. The X axis runs from AGdat.XLow to XHigh
    ''' in ten intervals; the Y axis runs from 0 to the last row's log value rounded, plus 1, which
    ''' fits the curve when its last point is its highest. Series styles and chart colors come from
    ''' oXML.
    ''' </summary>
    Private Sub DisplayGraphic()
        Dim S As Series
        ModelChart.Legends.Clear() : ModelChart.Series.Clear() : ModelChart.Titles.Clear()
        S = oXML.RetrieveSeries("LOGSeries") : S.LegendText = levelArray(0).lblSub1.Text
        S.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLog", Nothing)
        ModelChart.Series.Add(S)
        If intModelID <> 202638 AndAlso intModelID <> 202639 AndAlso intModelID <> 202640 AndAlso intModelID <> 2021133 Then
            S = oXML.RetrieveSeries("LCLSeries")
            S.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLCL", Nothing)
            ModelChart.Series.Add(S)

            S = oXML.RetrieveSeries("UCLSeries")
            S.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colUCL", Nothing)
            ModelChart.Series.Add(S)
        End If

        ModelChart.Titles.Add(oXML.ChartTitle(FormConfig.MenuOption.Title))
        FormTooltip.SetToolTip(ModelChart, "Model for " + FormConfig.MenuOption.Name)

        With ModelChart.ChartAreas(0)
            .AxisX.Minimum = CType(FormConfig.AGdat.XLow, Double)
            .AxisX.Maximum = CType(FormConfig.AGdat.XHigh, Double)
            .AxisX.Interval = FormConfig.AGdat.XHigh / 10
            .AxisX.LabelStyle.Angle = -45
            .AxisX.LabelStyle.Format = "0.##"
            .AxisX.Title = CType(IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text), String)

            .AxisY.Title = levelArray(0).lblSub1.Text
            Dim oRow As DataRow = FormConfig.PMPTable.Rows(FormConfig.PMPTable.Rows.Count - 1)
            .AxisY.Minimum = 0
            .AxisY.Maximum = CInt(FormConfig.Round(oRow("colLog"), 0)) + 1
            .AxisY.Interval = 1
        End With
        'Legends
        ModelChart.Legends.Add("Default")
        ModelChart.Legends("Default").Docking = Docking.Bottom
        ModelChart.Legends("Default").Alignment = StringAlignment.Center
        ModelChart.Legends("Default").BorderColor = Color.Black
        ModelChart.Legends("Default").BorderWidth = 2
        ModelChart.Legends("Default").BorderDashStyle = ChartDashStyle.Solid
        ModelChart.Legends("Default").ShadowOffset = 2
        '--CHART FORMATTING-----------------
        oXML.ChartColor(ModelChart.ChartAreas(0))
    End Sub
    ''' <summary>
    ''' Highlights the point under the mouse. Every point is first reset to its template series
    ''' style, then the hit index is marked in the log series and, where present, both limit series;
    ''' all series bind to the same rows, so one index means the same time in each. While the points
    ''' panel is open the matching row is shown in the label. When frozen nothing changes.
    ''' </summary>
    Private Sub RetrievePoint(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ModelChart.MouseMove
        Dim hitR As HitTestResult = ModelChart.HitTest(e.X, e.Y)
        If FreezePoint Then Exit Sub

        For Each oSeries As Series In ModelChart.Series
            Dim S As Series = oXML.RetrieveSeries(oSeries.Name.ToString)
            For Each dp As DataPoint In oSeries.Points
                dp.BackSecondaryColor = S.BackSecondaryColor
                dp.BackHatchStyle = ChartHatchStyle.None
                dp.BorderWidth = S.BorderWidth
            Next
        Next

        If hitR.ChartElementType = ChartElementType.DataPoint Then
            Dim dpr = ModelChart.Series(0).Points(hitR.PointIndex)
            dpr.BackSecondaryColor = Color.Red
            dpr.BackHatchStyle = ChartHatchStyle.Percent25
            dpr.BorderWidth = dpr.BorderWidth + 2

            If intModelID <> 202638 AndAlso intModelID <> 202639 AndAlso intModelID <> 202640 AndAlso intModelID <> 2021133 Then
                Dim dpr1 = ModelChart.Series(1).Points(hitR.PointIndex)
                dpr1.BackSecondaryColor = Color.Red
                dpr1.BackHatchStyle = ChartHatchStyle.Percent05
                dpr1.BorderWidth = dpr1.BorderWidth + 2
                Dim dpr2 = ModelChart.Series(2).Points(hitR.PointIndex)
                dpr2.BackSecondaryColor = Color.Red
                dpr2.BackHatchStyle = ChartHatchStyle.Percent05
                dpr2.BorderWidth = dpr2.BorderWidth + 2
            End If

            If PointsPanel.Visible Then
                For Each oRow As DataRow In FormConfig.PMPTable.Rows
                    ' Exact equality works because the point's X value was bound from this same
                    ' column.
                    If oRow("colHours") = dpr.XValue Then
                        Dim tx As String = Format(oRow("colHours"), "#0.00")
                        Dim xv As String = Format(oRow("colLog"), "#0.00")
                        If intModelID = 202638 OrElse intModelID = 202639 OrElse intModelID = 202640 OrElse intModelID = 2021133 Then
                            LOGSeriesLabel.Text = "At time " & tx & " " & ModelChart.ChartAreas(0).AxisX.Title & ", " & levelArray(0).lblSub1.Text & " = " & xv
                        Else
                            Dim yu As String = Format(oRow("colUCL"), "#0.00")
                            Dim yl As String = Format(oRow("colLCL"), "#0.00")
                            LOGSeriesLabel.Text = "At time " & tx & " " & ModelChart.ChartAreas(0).AxisX.Title & ", " & levelArray(0).lblSub1.Text & " = " & xv & "  [Range = " & yl & " - " & yu & "]"
                        End If
                        Exit For
                    End If
                Next
            End If
        Else
            Me.Cursor = Cursors.Default
            LOGSeriesLabel.Text = String.Empty
            If Not PointsPanel.Visible Then FormMessages.Text = "Click on graphic to display Point Values"
        End If
    End Sub
    ''' <summary>
    ''' Docks whichever view becomes visible to fill the area; skipped during loading.
    ''' </summary>
    Private Sub DockDataobject(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.VisibleChanged, ModelData.VisibleChanged
        If LoadingForm Then Exit Sub
        If sender Is ModelChart Then
            Dim tChart As Chart = CType(sender, Chart)
            If tChart.Visible Then tChart.Dock = DockStyle.Fill
        ElseIf sender Is ModelData Then
            Dim GChart As DataGridView = CType(sender, DataGridView)
            If GChart.Visible Then GChart.Dock = DockStyle.Fill
        End If
    End Sub
    ''' <summary>
    ''' The first click opens the points panel; later clicks toggle freezing of the point shown.
    ''' </summary>
    Private Sub FreezePoints(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.Click
        If Not PointsPanel.Visible Then
            PointsPanel.Visible = True
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else : FreezePoint = Not (FreezePoint)
        End If
    End Sub
    ''' <summary>
    ''' Saves the status text only while the panel is closed; RemoveInstructions restores it on
    ''' leave.
    ''' </summary>
    Private Sub GraphInstructions(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.MouseEnter
        If Not PointsPanel.Visible Then
            PreviousMessage = FormMessages.Text
            FormMessages.Text = "Click on graphic to display Point Values"
        Else : FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        End If
    End Sub
    Private Sub RemoveInstructions(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.MouseLeave
        FormMessages.Text = PreviousMessage
    End Sub
#End Region
#Region "Properties"
    ''' <summary>
    ''' Getter with side effects: reading it assigns each control its tooltip text from oXML and
    ''' returns True.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            FormTooltip.SetToolTip(cmdPublications, oXML.RetrieveTooltip("cmdPublications"))
            FormTooltip.SetToolTip(cmdCalculate, oXML.RetrieveTooltip("cmdCalculate"))
            FormTooltip.SetToolTip(cmdShowTable, oXML.RetrieveTooltip("cmdShowTable"))
            FormTooltip.SetToolTip(cmdShowChart, oXML.RetrieveTooltip("cmdShowChart"))
            FormTooltip.SetToolTip(ModelChart, oXML.RetrieveTooltip("ModelChart"))
            FormTooltip.SetToolTip(ModelData, oXML.RetrieveTooltip("ModelData"))

            FormTooltip.SetToolTip(cmdNoLag, oXML.RetrieveTooltip("cmdNoLag"))
            FormTooltip.SetToolTip(cmdLag, oXML.RetrieveTooltip("cmdLag"))
            FormTooltip.SetToolTip(cmdFAQLag, oXML.RetrieveTooltip("cmdFAQLag"))
            FormTooltip.SetToolTip(cmdFast, oXML.RetrieveTooltip("cmdFast"))
            FormTooltip.SetToolTip(cmdSlow, oXML.RetrieveTooltip("cmdSlow"))

            FormTooltip.SetToolTip(cboSelectModel, oXML.RetrieveTooltip("cboSelectModel"))
            FormTooltip.SetToolTip(LOGSeriesLabel, oXML.RetrieveTooltip("LOGSeriesLabel"))
            FormTooltip.SetToolTip(Publications, oXML.RetrieveTooltip("Publications"))
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Active model profile. Model and atmosphere changes replace it with oXML.FormProfile, and
    ''' every routine reads matrices, limits and the data table through it, so they all see the new
    ''' model at once.
    ''' </summary>
    Public Property FormConfig As FormEntity
        Get
            Return mFormConfig
        End Get
        Set(value As FormEntity)
            mFormConfig = value
        End Set
    End Property
#End Region
End Class
