' Turns the rows of the CoolingData grid into a finer grid of points, then fills each point's
' result and lower and upper band in the shared FormConfig.dblTTS table before it is graphed.
' CalculateData builds the grid and picks the calculation by intModelID: either one of the
' CalcModel routines or the general path on FormConfig.intModT. It then calls GraphData. The
' CalcModel routines must run after columns 0 and 1 of dblTTS are filled, because they read only
' those columns. calBoundValue202432 supplies the bands for the 2024 models.
Imports System.Text
Imports System.Math
Imports PMP.CFEquation
Imports PMP.CommonClass
Imports PMP.CFSecondary

Partial Public Class frmCooling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when every step succeeds. On any exception it shows the message and stack trace
    ''' in a box and returns False, leaving dblTTS partly filled.
    ''' </summary>
    Private Function CalculateData() As Boolean
        Dim tdbl1, tdbl2, tdbl3 As Double

        ' oPTCT is one more than validatePoints returns and is used as the number of grid rows to
        ' read. It is replaced by the densified point count further down.
        oPTCT = validatePoints() + 1

        ' This first allocation has rows 0..oPTCT and columns 0..6. It is allocated again once the
        ' densified size is known.
        FormConfig.dblTTS = New Double(oPTCT, 6) {}
        FormConfig.AGdat = New GraphicType

        ' Step between interpolated x values. For example, rows at x = 0 and x = 1 with step 0.25
        ' give new points at 0.25, 0.5, 0.75 and 1.0.
        Dim dblDataGridX As Double = 0.25
        'Reinitial X if it is ClassIII
        Select Case intModelID
            Case 2021179, 2022183, 2022184, 2022185
                dblDataGridX = 0.005
            Case 202502, 202503, 2024321, 2024322, 2024323
                dblDataGridX = 0.0005
            Case Else
                dblDataGridX = 0.25
        End Select

        Dim timer As DateTime = DateTime.Now

        Try
            Dim lt As New List(Of Double)
            Dim ld As New List(Of Double)
            dicDataRow = New Dictionary(Of Integer, Integer)

            Dim tDecX As Decimal = Nothing
            Dim nDecX As Decimal = Nothing

            Dim tPrevVal As Double = 0
            Dim nPrevVal As Double = 0

            Dim tNewVal As Double = 0

            ' lt collects x values and ld collects the interpolated values. dicDataRow maps each
            ' grid row index to the index in lt of that row's x, so row 1 in the example above
            ' maps to 4.
            For s As Integer = 0 To oPTCT - 1
                Dim dgvRow As DataGridViewRow = CoolingData.Rows(s)
                If s = 0 Then
                    lt.Add(CDbl(dgvRow.Cells(1).Value))
                    ld.Add(CDbl(dgvRow.Cells(2).Value))
                    dicDataRow.Add(0, 0)
                Else
                    Dim dgvRowPre As DataGridViewRow = CoolingData.Rows(s - 1)
                    tDecX = CDec(dgvRowPre.Cells(1).Value)
                    tPrevVal = CDbl(dgvRowPre.Cells(2).Value)
                    nDecX = CDec(dgvRow.Cells(1).Value)
                    nPrevVal = CDbl(dgvRow.Cells(2).Value)

                    ' Method 1 takes the slope of the value between the two rows. Method 2 takes
                    ' the slope of its natural log, so the value grows or decays exponentially
                    ' across the interval.
                    Select Case intInterpolationMethod
                        Case 1
                            tdbl2 = (nPrevVal - tPrevVal) / (nDecX - tDecX)
                        Case 2
                            tdbl2 = (Log(nPrevVal) - Log(tPrevVal)) / (nDecX - tDecX)
                    End Select

                    ' The previous row's x is already in lt, so the walk appends only points after
                    ' it, up to and including the current x. If the current x is not greater than
                    ' the previous one, nothing is appended and this row maps to the same index as
                    ' the row before.
                    Dim idx As Double = CDbl(dgvRowPre.Cells(1).Value)
                    Do While idx < CDec(nDecX)
                        idx = idx + dblDataGridX
                        ' Clamping makes the last step land exactly on the row's x. For example,
                        ' from 1 to 1.6 with step 0.25 the points are 1.25, 1.5, 1.75→1.6.
                        If idx > nDecX Then
                            idx = nDecX
                        End If

                        Select Case intInterpolationMethod
                            Case 1
                                tNewVal = tdbl2 * (idx - tDecX) + tPrevVal
                            Case 2
                                tNewVal = Exp(tdbl2 * (idx - tDecX) + Log(tPrevVal))
                        End Select

                        lt.Add(idx)
                        ld.Add(tNewVal)
                    Loop

                    dicDataRow.Add(s, lt.Count - 1)
                End If
            Next

            ' dblTTS is allocated again at the densified size. Column 0 holds x, column 1 the
            ' value and column 2 the slope from the previous point. Columns 3, 4 and 5 receive the
            ' result and its lower and upper band, and column 6 is used by the general path.
            oPTCT = lt.Count
            FormConfig.dblTTS = New Double(oPTCT, 6) {}

            For s As Integer = 0 To oPTCT - 1
                FormConfig.dblTTS(s, 0) = lt(s)
                FormConfig.dblTTS(s, 1) = ld(s)

                ' Row 0 has no previous point, so its slope is 0. Every other row repeats the
                ' slope formula of the chosen method, now between adjacent densified points.
                If s = 0 Then
                    FormConfig.dblTTS(0, 2) = CDbl(0)
                Else
                    Select Case intInterpolationMethod
                        Case 1
                            tdbl3 = (FormConfig.dblTTS(s, 1) - FormConfig.dblTTS(s - 1, 1)) / (FormConfig.dblTTS(s, 0) - FormConfig.dblTTS(s - 1, 0))
                        Case 2
                            tdbl3 = (Log(FormConfig.dblTTS(s, 1)) - Log(FormConfig.dblTTS(s - 1, 1))) / (FormConfig.dblTTS(s, 0) - FormConfig.dblTTS(s - 1, 0))
                    End Select

                    FormConfig.dblTTS(s, 2) = tdbl3
                End If
            Next

            ' The listed model IDs each have their own routine, which fills columns 3 to 5 itself.
            ' Every other ID falls through to the general path selected by FormConfig.intModT.
            If (intModelID = 2021161) Or (intModelID = 2021166) Or (intModelID = 2021171) Then
                ' Model with 2.2 tau dynamic 
                CalcModel2021_161_166_171()
            ElseIf intModelID = 2021179 Then
                ' Model only Cooling with legacy version 3600 (2/11/2024)
                CalcModel2022_183_184_185_179()
            ElseIf (intModelID = 2022184) Or (intModelID = 2022185) Or (intModelID = 2022183) Then
                ' Model only Cooling with legacy version 3600 (2/11/2024)
                CalcModel2022_183_184_185_179()
            ElseIf (intModelID = 2024321) Or (intModelID = 2024322) Or (intModelID = 2024323) Then
                CalcModel2024_321_322_323()
            ElseIf intModelID = 202502 Then
                CalcModel202502()
            ElseIf intModelID = 202503 Then
                CalcModel202503()
            Else
                ' The first interval runs from 0 to 0.00001 with zero slopes and the first value
                ' at both ends. The next runs from 0.00001 to the x of row 1. Column 6 keeps the
                ' running sum of intg over intervals, so each row holds the total up to its x.
                If FormConfig.intModT = 0 Then
                    FormConfig.dblTTS(0, 6) = intg(0.0#, 0.00001, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblag, FormConfig.dblbg, FormConfig.dblTmin, FormConfig.dblTMax, 0.0#, 0.00001, 0.0#, 0.0#, FormConfig.dblTTS(0, 1), FormConfig.dblTTS(0, 1))

                    FormConfig.dblTTS(1, 6) = intg(0.00001, FormConfig.dblTTS(1, 0), FormConfig.dblal, FormConfig.dblbl, FormConfig.dblag, FormConfig.dblbg, FormConfig.dblTmin, FormConfig.dblTMax, 0.00001, FormConfig.dblTTS(1, 0), FormConfig.dblTTS(1, 2), FormConfig.dblTTS(1, 2), FormConfig.dblTTS(0, 1), FormConfig.dblTTS(1, 1))
                    FormConfig.dblTTS(1, 6) = FormConfig.dblTTS(1, 6) + FormConfig.dblTTS(0, 6)

                    For z As Integer = 2 To oPTCT
                        FormConfig.dblTTS(z, 6) = intg(FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblal, FormConfig.dblbl, FormConfig.dblag, FormConfig.dblbg, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z - 1, 1), FormConfig.dblTTS(z, 1))

                        FormConfig.dblTTS(z, 6) = FormConfig.dblTTS(z, 6) + FormConfig.dblTTS(z - 1, 6)
                    Next

                    ' dblTTS(0,0) is replaced by 0.000001 only after column 6 has used the
                    ' original x. dblOld is cleared once here and is not cleared again inside the
                    ' loop, so the derL sums keep accumulating across rows.
                    For z As Integer = 0 To oPTCT
                        If z = 0 Then
                            FormConfig.dblTTS(0, 3) = 0.0#
                            FormConfig.dblTTS(0, 0) = 0.000001
                            ReDim FormConfig.dblOld(1 * 5)

                        Else
                            ' Column 3 is a running sum. Each row adds intL over its interval to
                            ' the previous row's total, and intL receives that row's cumulative
                            ' column 6.
                            FormConfig.dblTTS(z, 3) = FormConfig.dblTTS(z - 1, 3) + intL(FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblal, FormConfig.dblbl, FormConfig.dblag, FormConfig.dblbg, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z - 1, 1), FormConfig.dblTTS(z, 1), FormConfig.dblpdcfu, FormConfig.dblTTS(z, 6))

                            For p As Integer = 1 To FormConfig.intaBMatY + 1
                                FormConfig.dblOld(p - 1) += derL(p, 0.001, FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblal, FormConfig.dblbl, FormConfig.dblag, FormConfig.dblbg, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblTTS(z - 1, 0), FormConfig.dblTTS(z, 0), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z, 2), FormConfig.dblTTS(z - 1, 1), FormConfig.dblTTS(z, 1), FormConfig.dblpdcfu, FormConfig.dblTTS(z, 6))
                            Next

                            ' dblVar comes from matXvec and vecXvec applied to FormConfig.dblBMat
                            ' and the accumulated dblOld. The band is column 3 ± 1.86·√dblVar.
                            matXvec(FormConfig.dblBMat, FormConfig.dblOld, FormConfig.dblNew, FormConfig.intaBMatY, FormConfig.intaBMatY)
                            vecXvec(FormConfig.dblOld, FormConfig.dblNew, FormConfig.dblVar, FormConfig.intaBMatY)
                            FormConfig.dblTTS(z, 4) = FormConfig.dblTTS(z, 3) - 1.86 * Sqrt(FormConfig.dblVar)
                            FormConfig.dblTTS(z, 5) = FormConfig.dblTTS(z, 3) + 1.86 * Sqrt(FormConfig.dblVar)
                        End If

                    Next z

                Else
                    ReDim FormConfig.dblOld(1 * 5)
                    ReDim FormConfig.dblGAM(oPTCT)
                    ReDim FormConfig.dblNU(oPTCT)
                    ReDim FormConfig.dblMD(oPTCT)

                    ' The first x is moved off zero before the first point is evaluated.
                    FormConfig.dblTTS(0, 0) = 0.00001

                    ' When the first value plus dbltp1 is at or beyond dblTMax, or at or below
                    ' dblTmin, row 0 gets zeros. Otherwise column 3 is log10(exp(−GAM) +
                    ' MD·exp(NU)) from the three first-point terms.
                    If (FormConfig.dblTTS(0, 1) + FormConfig.dbltp1 >= FormConfig.dblTMax) Or
                        (FormConfig.dblTTS(0, 1) + FormConfig.dbltp1 <= FormConfig.dblTmin) Then
                        FormConfig.dblNU(0) = 0.0#
                        FormConfig.dblGAM(0) = 0.0#
                        FormConfig.dblMD(0) = 0.0#
                        FormConfig.dblTTS(0, 3) = 0.0#
                    Else
                        FormConfig.dblNU(0) = NU(0.0#, FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 1), FormConfig.dblTTS(0, 1) - 0.0001, FormConfig.dbltp1, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblbg)

                        FormConfig.dblGAM(0) = gamma(0.0#, FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 1), FormConfig.dblTTS(0, 1) - 0.0001, FormConfig.dbltp1, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblbg, FormConfig.dblrho)

                        FormConfig.dblMD(0) = fMD(0.0#, FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 0), FormConfig.dblTTS(0, 1), FormConfig.dblTTS(0, 1) - 0.0001, FormConfig.dbltp1, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblrho, FormConfig.dblbg, FormConfig.dblNU(0), FormConfig.dblGAM(0))

                        FormConfig.dblTTS(0, 3) = Math.Log10(Exp(-FormConfig.dblGAM(0)) + FormConfig.dblMD(0) * Exp(FormConfig.dblNU(0)))
                    End If

                    FormConfig.dblTTS(0, 4) = CDbl(0)
                    FormConfig.dblTTS(0, 5) = CDbl(0)

                    ' Unlike the intModT = 0 path, dblOld is cleared for each row and assigned
                    ' instead of summed. The band for a row therefore depends only on that row's
                    ' Cur_derL values.
                    For z As Integer = 1 To oPTCT
                        ReDim FormConfig.dblOld(1 * 5)
                        FormConfig.dblTTS(z, 3) = LogRel(z, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblbg)

                        For p As Integer = 1 To FormConfig.intaBMatY + 1
                            FormConfig.dblOld(p - 1) = Cur_derL(p, 0.001, FormConfig.dblal, FormConfig.dblbl, FormConfig.dblTmin, FormConfig.dblTMax, FormConfig.dblbg, z)
                        Next

                        matXvec(FormConfig.dblBMat, FormConfig.dblOld, FormConfig.dblNew, FormConfig.intaBMatY, FormConfig.intaBMatY)
                        vecXvec(FormConfig.dblOld, FormConfig.dblNew, FormConfig.dblVar, FormConfig.intaBMatY)
                        FormConfig.dblTTS(z, 4) = FormConfig.dblTTS(z, 3) - 1.86 * Sqrt(FormConfig.dblVar)
                        FormConfig.dblTTS(z, 5) = FormConfig.dblTTS(z, 3) + 1.86 * Sqrt(FormConfig.dblVar)
                    Next
                End If
            End If

            ' The result of GraphData decides whether the format group is shown.
            groupFormat.Visible = GraphData()

            Return True
        Catch ex As Exception
            ' ErrorBuilder is replaced on each failure, so it holds only the latest error text.
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while calculating Survival model.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString())
            MessageBox.Show(ErrorBuilder.ToString(), "PMP 2026")
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Runs one track without bands. The Q state starts at ln(q0) and the state in natural-log form
    ''' starts at y0 converted from log to ln. Both advance with RK4 steps, and each result is
    ''' converted back to log for column 3.
    ''' </summary>
    Private Sub CalcModel2021_161_166_171()
        Dim delx As Double
        Dim tVar As Double

        Dim vLIndexGR_L(oPTCT) As Double
        Dim vLIndexGR_U(oPTCT) As Double
        Dim vLIndexMPD(oPTCT) As Double

        ' Growth rate and MPD are taken from the value at every point, including row oPTCT, before
        ' any stepping.
        For time As Integer = 0 To oPTCT
            tVar = FormConfig.dblTTS(time, 1)
            vLIndexGR_L(time) = GetGrowthRate(tVar)
            vLIndexGR_U(time) = common.ConvertLnToLog(vLIndexGR_L(time))
            vLIndexMPD(time) = GetMPD(tVar)
        Next

        Dim vLIndexQ(oPTCT) As Double
        vLIndexQ(0) = Log(q0())

        Dim vLIndexMD(oPTCT) As Double
        vLIndexMD(0) = ConvertLogToLn(y0())

        FormConfig.dblTTS(0, 3) = y0()
        FormConfig.dblTTS(0, 4) = FormConfig.dblTTS(0, 3)
        FormConfig.dblTTS(0, 5) = FormConfig.dblTTS(0, 3)

        ' delx is the actual x distance to the previous point. It equals the grid step except
        ' where an interval was clamped to a row's x.
        For time As Integer = 1 To oPTCT
            delx = FormConfig.dblTTS(time, 0) - FormConfig.dblTTS(time - 1, 0)
            tVar = FormConfig.dblTTS(time, 1)


            ' When the growth rate is not positive, Q and MD hold their previous values, so the
            ' curve stays flat over that interval.
            If (vLIndexGR_L(time) > 0) Then
                vLIndexQ(time) = QByRK4(vLIndexQ, vLIndexGR_L, delx, time)
                vLIndexMD(time) = MDbyRK4(vLIndexMD(time - 1), vLIndexGR_L, vLIndexQ, delx, vLIndexMPD, time)
            Else
                vLIndexQ(time) = vLIndexQ(time - 1)
                vLIndexMD(time) = vLIndexMD(time - 1)
            End If

            ' Columns 4 and 5 copy column 3, which gives a band of zero width.
            FormConfig.dblTTS(time, 3) = common.ConvertLnToLog(vLIndexMD(time))
            FormConfig.dblTTS(time, 4) = FormConfig.dblTTS(time, 3)
            FormConfig.dblTTS(time, 5) = FormConfig.dblTTS(time, 3)
        Next
    End Sub

    ''' <summary>
    ''' Runs three parallel tracks from the same start: mean, low and high growth rate. Each track
    ''' keeps its own Q and ln-MD arrays, because QByRK4 reads the whole Q array of its track. The
    ''' results go to columns 3, 4 and 5.
    ''' </summary>
    Private Sub CalcModel2022_183_184_185_179()
        Dim delx As Double
        Dim tVar As Double

        ' PARAMETER Legacy version V3600 (2/11/2024)
        ' CPR  ~ PDL for the model MODEL1A_V3600
        ' DERIVE FROM PDL on Growth Rate with Durbin-Watson test

        Dim vLIndexGR(oPTCT) As Double
        Dim vLIndexGR_L(oPTCT) As Double
        Dim vLIndexGR_U(oPTCT) As Double
        Dim vLIndexMPD(oPTCT) As Double
        Dim grStdErr As Double

        For time As Integer = 0 To oPTCT
            tVar = FormConfig.dblTTS(time, 1)
            vLIndexGR(time) = GetGrowthRate(tVar)

            ' The standard error is chosen by model ID. Any other ID leaves it unchanged from the
            ' previous point, which is 0 at the start.
            Select Case intModelID
                Case 2022183
                    ' CPR=28 kcal
                    grStdErr = 0.2754
                Case 2022184
                    ' CPR=46 kcal
                    grStdErr = 0.06
                Case 2022185
                    ' CPR=60 kcal
                    grStdErr = 0.0687
                Case 2021179
                    ' CoolingICM2019 uses V3600 growth rate, MCP, FFA cooling = 0.06 (35% reduction)
                    grStdErr = 0.06
            End Select

            ' The low and high rates are the rate ∓ 1.96 × standard error. For model 2022183 with
            ' rate 0.4, the low rate is 0.4 − 0.539784 = −0.139784 and the high rate is 0.939784.
            ' A negative low rate makes the low track hold flat on that step.
            If (vLIndexGR(time) > 0) Then
                vLIndexGR_L(time) = vLIndexGR(time) - 1.96 * grStdErr
                vLIndexGR_U(time) = vLIndexGR(time) + 1.96 * grStdErr
            Else
                vLIndexGR_L(time) = 0
                vLIndexGR_U(time) = 0
            End If

            vLIndexMPD(time) = GetMPD(tVar)
        Next

        Dim vLIndexQ_M(oPTCT) As Double
        vLIndexQ_M(0) = Log(q0())

        Dim vLIndexQ_L(oPTCT) As Double
        vLIndexQ_L(0) = Log(q0())

        Dim vLIndexQ_U(oPTCT) As Double
        vLIndexQ_U(0) = Log(q0())

        ' The vLIndexMD arrays hold log values for output. The vLIndexLnMD arrays hold the
        ' natural-log state that MDbyRK4 advances.
        Dim vLIndexMD(oPTCT) As Double
        vLIndexMD(0) = y0()

        Dim vLIndexMD_L(oPTCT) As Double
        vLIndexMD_L(0) = y0()

        Dim vLIndexMD_U(oPTCT) As Double
        vLIndexMD_U(0) = y0()

        Dim vLIndexLnMD(oPTCT) As Double
        vLIndexLnMD(0) = ConvertLogToLn(y0())

        Dim vLIndexLnMD_L(oPTCT) As Double
        vLIndexLnMD_L(0) = ConvertLogToLn(y0())

        Dim vLIndexLnMD_U(oPTCT) As Double
        vLIndexLnMD_U(0) = ConvertLogToLn(y0())

        FormConfig.dblTTS(0, 3) = y0()
        FormConfig.dblTTS(0, 4) = y0()
        FormConfig.dblTTS(0, 5) = y0()

        ' Each track applies its own rule: it steps when its own rate is positive and otherwise
        ' carries its previous Q and MD forward.
        For time As Integer = 1 To oPTCT
            delx = FormConfig.dblTTS(time, 0) - FormConfig.dblTTS(time - 1, 0)
            tVar = FormConfig.dblTTS(time, 1)


            If (vLIndexGR(time) > 0) Then
                vLIndexQ_M(time) = QByRK4(vLIndexQ_M, vLIndexGR, delx, time)
                vLIndexLnMD(time) = MDbyRK4(vLIndexLnMD(time - 1), vLIndexGR, vLIndexQ_M, delx, vLIndexMPD, time)
            Else
                vLIndexQ_M(time) = vLIndexQ_M(time - 1)
                vLIndexLnMD(time) = vLIndexLnMD(time - 1)
            End If

            vLIndexMD(time) = common.ConvertLnToLog(vLIndexLnMD(time))

            If vLIndexGR_L(time) > 0 Then
                vLIndexQ_L(time) = QByRK4(vLIndexQ_L, vLIndexGR_L, delx, time)
                vLIndexLnMD_L(time) = MDbyRK4(vLIndexLnMD_L(time - 1), vLIndexGR_L, vLIndexQ_L, delx, vLIndexMPD, time)
            Else
                vLIndexQ_L(time) = vLIndexQ_L(time - 1)
                vLIndexLnMD_L(time) = vLIndexLnMD_L(time - 1)
            End If

            vLIndexMD_L(time) = common.ConvertLnToLog(vLIndexLnMD_L(time))

            If vLIndexGR_U(time) > 0 Then
                vLIndexQ_U(time) = QByRK4(vLIndexQ_U, vLIndexGR_U, delx, time)
                vLIndexLnMD_U(time) = MDbyRK4(vLIndexLnMD_U(time - 1), vLIndexGR_U, vLIndexQ_U, delx, vLIndexMPD, time)
            Else
                vLIndexQ_U(time) = vLIndexQ_U(time - 1)
                vLIndexLnMD_U(time) = vLIndexLnMD_U(time - 1)
            End If

            vLIndexMD_U(time) = common.ConvertLnToLog(vLIndexLnMD_U(time))

            FormConfig.dblTTS(time, 3) = vLIndexMD(time)
            FormConfig.dblTTS(time, 4) = vLIndexMD_L(time)
            FormConfig.dblTTS(time, 5) = vLIndexMD_U(time)
        Next
    End Sub

    ''' <summary>
    ''' Steps only the mean track. The lower and upper bounds come from calBoundValue202432, applied
    ''' to how far the mean has risen above y0.
    ''' </summary>
    Private Sub CalcModel2024_321_322_323()
        Dim delx As Double
        Dim tVar As Double

        Dim vLIndexGR(oPTCT) As Double
        Dim vLIndexGR_L(oPTCT) As Double
        Dim vLIndexGR_U(oPTCT) As Double
        Dim vLIndexMPD(oPTCT) As Double

        For time As Integer = 0 To oPTCT
            tVar = FormConfig.dblTTS(time, 1)
            vLIndexGR(time) = GetGrowthRate(tVar)
            vLIndexMPD(time) = GetMPD(tVar)
        Next

        Dim vLIndexQ_M(oPTCT) As Double
        vLIndexQ_M(0) = Log(q0())
        Dim vLIndexQ_L(oPTCT) As Double
        vLIndexQ_L(0) = Log(q0())
        Dim vLIndexQ_U(oPTCT) As Double
        vLIndexQ_U(0) = Log(q0())

        Dim vLIndexMD(oPTCT) As Double
        vLIndexMD(0) = y0()
        Dim vLIndexMD_L(oPTCT) As Double
        vLIndexMD_L(0) = y0()
        Dim vLIndexMD_U(oPTCT) As Double
        vLIndexMD_U(0) = y0()

        Dim vLIndexLnMD(oPTCT) As Double
        vLIndexLnMD(0) = ConvertLogToLn(y0())
        Dim vLIndexLnMD_L(oPTCT) As Double
        vLIndexLnMD_L(0) = ConvertLogToLn(y0())
        Dim vLIndexLnMD_U(oPTCT) As Double
        vLIndexLnMD_U(0) = ConvertLogToLn(y0())

        FormConfig.dblTTS(0, 3) = y0()
        FormConfig.dblTTS(0, 4) = y0()
        FormConfig.dblTTS(0, 5) = y0()

        For time As Integer = 1 To oPTCT
            delx = FormConfig.dblTTS(time, 0) - FormConfig.dblTTS(time - 1, 0)
            tVar = FormConfig.dblTTS(time, 1)

            ' Same step as the other models. When the growth rate is not positive, the previous
            ' state is carried forward.
            If vLIndexGR(time) > 0 Then
                vLIndexQ_M(time) = QByRK4(vLIndexQ_M, vLIndexGR, delx, time)
                vLIndexLnMD(time) = MDbyRK4(vLIndexLnMD(time - 1), vLIndexGR, vLIndexQ_M, delx, vLIndexMPD, time)
            Else
                vLIndexQ_M(time) = vLIndexQ_M(time - 1)
                vLIndexLnMD(time) = vLIndexLnMD(time - 1)
            End If

            vLIndexMD(time) = common.ConvertLnToLog(vLIndexLnMD(time))

            ' The bounds are computed as offsets on the rise above y0 and then added back to y0.
            Dim respValue As Double = vLIndexMD(time) - y0()
            Dim upperBound As Double = CDbl(calBoundValue202432(respValue)!upper)
            Dim lowerBound As Double = CDbl(calBoundValue202432(respValue)!lower)

            ' Clamping the lower offset at 0 keeps the lower curve from dropping below y0.
            If lowerBound < 0 Then
                lowerBound = 0
            End If
            vLIndexMD_L(time) = y0() + lowerBound

            ' The upper curve is capped at the point's MPD after converting it from ln to log.
            Dim logMPD As Double = common.ConvertLnToLog(vLIndexMPD(time))
            vLIndexMD_U(time) = y0() + upperBound
            If vLIndexMD_U(time) > logMPD Then
                vLIndexMD_U(time) = logMPD
            End If


            FormConfig.dblTTS(time, 3) = vLIndexMD(time)
            FormConfig.dblTTS(time, 4) = vLIndexMD_L(time)
            FormConfig.dblTTS(time, 5) = vLIndexMD_U(time)
        Next
    End Sub

    ''' <summary>
    ''' Returns a Hashtable with keys "upper" and "lower". Their values are aVal ±
    ''' 2.32635·exp(f(t)), where t is aVal capped at 4.8. f is a model-specific sum of terms in t,
    ''' √t and t^0.25. The lower value is floored at 0.
    ''' </summary>
    Private Function calBoundValue202432(ByVal aVal As Double) As Hashtable
        Dim tVal As Double = aVal
        Const maxVal As Double = 4.8
        ' The cap applies only to the spread term. The bounds are still centred on the uncapped
        ' aVal.
        If tVal > maxVal Then
            tVal = maxVal
        End If

        Dim result As Hashtable = New Hashtable()
        Dim lowerIntercept As Double, lowerSqrt As Double, lowerTau2024 As Double, lowerTau2025 As Double
        ' Any ID other than these three leaves every coefficient at 0. Then f = 0 and the bounds
        ' are aVal ± 2.32635.
        Select Case intModelID
            Case 2024321
                lowerIntercept = -9.379829245
                lowerSqrt = 0.892438377
                lowerTau2024 = -8.5936749983
                lowerTau2025 = 15.1905539616
            Case 2024322
                lowerIntercept = -9.6302634908
                lowerSqrt = 1.0151875477
                lowerTau2024 = -9.1294772574
                lowerTau2025 = 15.9847284751
            Case 2024323
                lowerIntercept = -9.6901670929
                lowerSqrt = 1.0299377633
                lowerTau2024 = -9.1112734193
                lowerTau2025 = 16.0369301334
        End Select
        ' For model 2024321 with aVal = 1: f = −9.3798 + 0.8924 − 8.5937 + 15.1906 ≈ −1.8905, and
        ' exp(f) ≈ 0.1510. The spread is about 0.3514, so the bounds are about 1.3514 and 0.6486.
        Dim lowerVal As Double = lowerIntercept + lowerSqrt * tVal + lowerTau2024 * tVal ^ (0.5) + lowerTau2025 * tVal ^ (0.25)
        Dim lowerVal1x As Double = Exp(lowerVal)
        Dim ZValue As Double = 2.32635
        Dim bound1 As Double = aVal + ZValue * lowerVal1x
        Dim bound2 As Double = aVal - ZValue * lowerVal1x
        ' The lower bound is floored at 0, so a small rise gives a lower bound of 0 instead of a
        ' negative offset.
        If bound2 < 0 Then
            bound2 = 0
        End If

        result.Add("upper", bound1)
        result.Add("lower", bound2)

        Return result
    End Function

End Class
