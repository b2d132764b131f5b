' Simulates a microbial count over a time–temperature table and provides numerical helpers for
' derivatives and integrals of other rate models. CalcModel202503 walks the rows of
' FormConfig.dblTTS. For each row it turns the temperature into a rate with M202503_calMu,
' advances a state Q and a natural-log count with fixed-step integrators, and writes the log10
' count back to column 3. Salt and nitrate inputs feed the cardinal temperatures, the reference
' rate and the inactivation terms. The inactivation switch lives in _bolIncludeInactivation, which
' M202503_MD reads, so CalcModel202503 must set it before integrating. DERIV4L and Cur_DERIV4L
' differentiate intL and logrel by extrapolated central differences, and ROMB integrates fuhp
' through TRAP, with fuhp leaving its intermediate values in FormConfig.
Option Compare Text
Option Explicit On

Imports System.Math

Partial Public Class frmCooling

    Inherits System.Windows.Forms.Form


    Private Sub CalcModel202503()


        ' The radio button is read once per run and stored in the shared flag, because M202503_MD
        ' checks the flag on every derivative evaluation rather than the control.
        If rdoYes.Checked = True Then
            _bolIncludeInactivation = True
        Else
            _bolIncludeInactivation = False
        End If

        ' rowno is the last row index, so each array holds oPTCT entries; row 0 is written
        ' unconditionally below, so at least one row is required.
        Dim rowno As Integer = oPTCT - 1
        Dim DArrayQ(rowno) As Double
        Dim DArrayMU(rowno) As Double
        Dim DArrayLogMD(rowno) As Double
        Dim DArrayLnMD(rowno) As Double

        Dim dblQ As Double
        dblQ = 0


        ' Row 0 is the initial state: the reference rate, the starting Q, and the starting count
        ' both as log10 and as a natural log for integration (a log10 value of 2 becomes about
        ' 4.605).
        DArrayMU(0) = M202503_mu0()
        DArrayQ(0) = q0()
        DArrayLogMD(0) = y0()
        DArrayLnMD(0) = ConvertLogToLn(y0)


        ' Column 3 of the table receives the log10 count for every row, starting with the initial
        ' value here.
        FormConfig.dblTTS(0, 3) = DArrayLogMD(0)

        ''Runge-Kutta
        Dim dblQ1 As Double
        Dim dblMD1 As Double

        Dim dblPreTime As Double
        ' The previous row's time is tracked so that each step length is the difference between
        ' consecutive time entries; row 0's time is the starting point.
        dblPreTime = FormConfig.dblTTS(0, 0)
        ''end Runge-Kutta

        Dim i As Integer
        Dim lastQ, lastMU As Double
        For i = 1 To rowno

            ' Column 1 holds the row's temperature; it feeds both the rate and the temperature
            ' argument of the count derivative.
            lastQ = FormConfig.dblTTS(i, 1)
            ' The rate is taken at the temperature at the end of the step and held constant over
            ' the whole step; a row exactly at M202503_T0 gives a rate equal to M202503_mu0.
            dblQ = M202503_calMu(lastQ)
            DArrayMU(i) = dblQ

            Dim dblDeltaT As Double
            dblDeltaT = FormConfig.dblTTS(i, 0) - dblPreTime
            dblPreTime = FormConfig.dblTTS(i, 0)

            ' Outside Tmin..Tmax the rate is 0, and both Q and the count are carried forward
            ' unchanged, except that at or above Tmax the count still takes the inactivation term
            ' when it is included.
            If dblQ > 0 Or (_bolIncludeInactivation And lastQ >= M202503_Tmax()) Then

                ' Q advances from the previous Q by rate times step. The count step receives the
                ' previous Q rather than dblQ1, plus this row's temperature and absolute time, so
                ' the logistic Q factor uses start-of-step values and the inactivation term uses
                ' end-of-step values.
                dblQ1 = M202503_QByRK4(DArrayQ(i - 1), dblQ, dblDeltaT)
                dblMD1 = M202503_MDbyRK4(DArrayLnMD(i - 1), dblQ, DArrayQ(i - 1), dblDeltaT, FormConfig.dblTTS(i, 1), FormConfig.dblTTS(i, 0))

            Else

                dblQ1 = DArrayQ(i - 1)
                dblMD1 = DArrayLnMD(i - 1)

            End If

            DArrayQ(i) = dblQ1
            DArrayLnMD(i) = dblMD1

            ' Integration runs in natural logs; converting back with ConvertLnToLog keeps column 3
            ' in the same log10 units as row 0.
            DArrayLogMD(i) = ConvertLnToLog(DArrayLnMD(i))
            FormConfig.dblTTS(i, 3) = DArrayLogMD(i)

            lastMU = DArrayLogMD(i)
            lastMU = DArrayLogMD(0)

        Next

    End Sub

    ''' <summary>
    ''' Returns 0 outside [Tmin, Tmax]. Inside that range the expression is zero at Tmin and at
    ''' Tmax. At T = T0 the denominator becomes (T0 - Tmin)^2·(T0 - Tmax), which cancels the
    ''' numerator's factors and leaves exactly mu0.
    ''' </summary>
    Private Function M202503_calMu(ByVal dblTempC As Double) As Double
        If dblTempC < M202503_Tmin() Or dblTempC > M202503_Tmax() Then
            M202503_calMu = 0
            Exit Function
        End If

        M202503_calMu = M202503_mu0() * (dblTempC - M202503_Tmin()) ^ 2 * (dblTempC - M202503_Tmax()) /
            ((M202503_T0() - M202503_Tmin()) * ((M202503_T0() - M202503_Tmin()) * (dblTempC - M202503_T0()) - (M202503_T0() - M202503_Tmax()) * (M202503_T0() + M202503_Tmin() - 2 * dblTempC)))

    End Function

    ''' <summary>
    ''' Every stage slope equals mu because Q's derivative here does not depend on Q or time, so the
    ''' weighted sum reduces to startQ + mu·delta; for example, startQ 0, mu 0.5 and delta 2 give
    ''' 1.0.
    ''' </summary>
    Private Function M202503_QByRK4(ByVal startQ As Double, ByVal mu As Double, ByVal delta As Double) As Double
        Dim k1, k2, k3, k4 As Double
        k1 = mu
        k2 = mu
        k3 = mu
        k4 = mu

        M202503_QByRK4 = startQ + (k1 + 2 * k2 + 2 * k3 + k4) * delta / 6.0
    End Function

    ''' <summary>
    ''' Classic four-stage Runge–Kutta on the natural-log count. Only the count argument changes
    ''' between stages while mu, Q, temperature and time are passed unchanged, so the stages differ
    ''' only through the (1 - exp(y - ymax)) factor.
    ''' </summary>
    Private Function M202503_MDbyRK4(ByVal startY As Double, ByVal mu As Double, ByVal Q As Double, ByVal delta As Double, ByVal Temp As Double, ByVal t As Double) As Double
        Dim k1, k2, k3, k4 As Double

        k1 = M202503_MD(startY, mu, Q, Temp, t)
        k2 = M202503_MD(startY + k1 * delta / 2.0, mu, Q, Temp, t)
        k3 = M202503_MD(startY + k2 * delta / 2.0, mu, Q, Temp, t)
        k4 = M202503_MD(startY + k3 * delta, mu, Q, Temp, t)

        M202503_MDbyRK4 = startY + delta * (k1 + 2 * k2 + 2 * k3 + k4) / 6.0
    End Function

    ''' <summary>
    ''' Rate of change of the ln count: mu scaled by the logistic factor 1/(1+exp(-Q)) and by (1 -
    ''' exp(y - ymax)), where ymax is GetMPD(Temp) converted to a natural log. That second factor
    ''' reaches 0 at the ceiling and turns negative above it, and Q = 0 gives a logistic factor of
    ''' 0.5. With inactivation on, b·theta(Temp)·t^(b-1) is subtracted, using absolute time t rather
    ''' than the step length.
    ''' </summary>
    Private Function M202503_MD(ByVal startY As Double, ByVal mu As Double, ByVal Q As Double, ByVal Temp As Double, ByVal t As Double) As Double
        Dim dblTemp As Double
        dblTemp = ConvertLogToLn(GetMPD(Temp))

        If _bolIncludeInactivation Then
            M202503_MD = mu * (1 / (1 + Exp(-Q))) * (1 - Exp(startY - dblTemp)) -
                            M202503_b() * M202503_theta(Temp) * t ^ (M202503_b() - 1)

        Else
            M202503_MD = mu * (1 / (1 + Exp(-Q))) * (1 - Exp(startY - dblTemp))
        End If

    End Function

    ''' <summary>
    ''' Multiplies by ln 10 (about 2.3026), so a log10 value of 3 becomes about 6.908.
    ''' </summary>
    Private Function ConvertLogToLn(ByVal dblLog As Double) As Double
        ConvertLogToLn = dblLog * Math.Log(10)
    End Function

    Private Function M202503_Salt() As Double
        M202503_Salt = diSalt.Val
    End Function

    ''' <summary>
    ''' Centres salt at 1.5, so salt 2.5 gives 1.0 and salt 1.5 gives 0.
    ''' </summary>
    Private Function M202503_StandarizedSalt() As Double
        M202503_StandarizedSalt = M202503_Salt() - 1.5
    End Function

    Private Function M202503_Nitrate() As Double
        M202503_Nitrate = diNitrate.Val
    End Function

    ''' <summary>
    ''' Centres nitrate at 100 and scales by 100, so 150 gives 0.5 and 100 gives 0.
    ''' </summary>
    Private Function M202503_StandarizedNitrate() As Double
        M202503_StandarizedNitrate = (M202503_Nitrate() - 100) / 100
    End Function

    ''' <summary>
    ''' Quadratic in centred salt plus a linear nitrate term. At salt 1.5 and nitrate 100 the result
    ''' is beta0, 4.98941, and at salt 2.5 and nitrate 100 it is 4.98941 - 1.35775 - 0.30155 =
    ''' 3.33011.
    ''' </summary>
    Private Function M202503_mu0() As Double

        Dim beta0, Beta1, beta2, beta3 As Double

        beta0 = 4.98941
        Beta1 = -1.35775
        beta2 = -0.30155
        beta3 = -0.60403

        M202503_mu0 = beta0 + Beta1 * M202503_StandarizedSalt() +
            beta2 * M202503_StandarizedSalt() ^ 2 +
            beta3 * M202503_StandarizedNitrate()

    End Function

    ''' <summary>
    ''' Tmin rises with salt through a double exponential: exp(0.81901) is about 2.268 and
    ''' exp(-5.45785) about 0.00426. Salt 0 therefore gives about 9.445, and salt 2 gives about
    ''' 9.44117 + 0.00426·exp(4.536) ≈ 9.84.
    ''' </summary>
    Private Function M202503_Tmin() As Double

        Dim beta0, Beta1, beta2 As Double

        beta0 = 9.44117
        Beta1 = -5.45785
        beta2 = 0.81901

        Dim expBeta1, expBeta2 As Double
        expBeta1 = Exp(Beta1)
        expBeta2 = Exp(beta2)

        M202503_Tmin = beta0 + expBeta1 * Exp(expBeta2 * M202503_Salt())

    End Function

    ''' <summary>
    ''' Unlike Tmin and T0, the upper cardinal temperature is fixed and does not vary with salt.
    ''' </summary>
    Private Function M202503_Tmax() As Double
        M202503_Tmax = 50.543
    End Function

    ''' <summary>
    ''' At salt 1.5 the centred salt is 0, so T0 is 47.88823; each unit of salt above that adds
    ''' 0.95446.
    ''' </summary>
    Private Function M202503_T0() As Double

        Dim beta0, Beta1 As Double

        beta0 = 47.88823
        Beta1 = 0.95446

        M202503_T0 = beta0 + Beta1 * M202503_StandarizedSalt()
    End Function

    ''' <summary>
    ''' b = 1/(1 + e^1.0716) ≈ 0.255, so b - 1 is negative and t^(b-1) shrinks as absolute time
    ''' grows.
    ''' </summary>
    Private Function M202503_b() As Double
        Dim a As Double

        a = -1.0716

        M202503_b = 1 / (1 + Math.Exp(-1 * a))

    End Function

    ''' <summary>
    ''' Log-linear in the temperature offset from 54.4 and in salt, with exp(-2.7652) ≈ 0.063 per
    ''' degree. At 54.4 °C and salt 0, theta is exp(1.3812) ≈ 3.98, and each unit of salt multiplies
    ''' it by exp(-0.3058) ≈ 0.737.
    ''' </summary>
    Private Function M202503_theta(ByVal Temp As Double) As Double
        Dim beta0, beta1, beta2 As Double

        beta0 = 1.3812
        beta1 = Exp(-2.7652)
        beta2 = -0.3058

        M202503_theta = Exp(beta0 + beta1 * (Temp - 54.4) + beta2 * M202503_Salt())
    End Function

    ''' <summary>
    ''' Partial derivative of logrel with respect to the parameter chosen by II (1 A, 2 B, 3 tmin, 4
    ''' d), with the others fixed. It uses central differences whose step shrinks by 1.4 each round,
    ''' refined by extrapolation in the Object-typed tableau arrD, so arithmetic on its entries is
    ''' late-bound. For II outside 1 to 4 every difference is 0, which yields DFDX 0 and XERR 0.
    ''' </summary>
    Private Sub Cur_DERIV4L(ByRef II As Integer, ByRef H As Double, ByRef DFDX As Double,
                            ByRef XERR As Double, ByRef A As Double, ByRef B As Double,
                            ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double, ByRef imax As Integer)
        'c      this sub routine evaluates the derivative of the function
        'c      with respect to the parameter selected by II.
        'c      H is parameter supplied for step size in
        'c      derivative evaluations. It is always best to test for convergence
        'c      over a range of H values before believing any result.
        'c      XERR will always contain a
        'c      (conservative) order estimate of the possible error.

        Dim arrD(,) As Object
        ReDim arrD(14, 14)

        Dim o As Object


        ' o is the step-reduction ratio and q = o² is the error ratio, since central-difference
        ' error scales with the step squared: each cut of the step by 1.4 cuts the leading error
        ' by 1.96.
        o = 1.4

        Dim q As Object
        q = o * o

        Dim p As Object
        p = H

        Dim PD, DP As Double
        Dim PO As Object
        Dim SAVPOW, ToXERR1, ToXERR2, ToXERR As Object
        ''
        Select Case II  '' According to the order of the model
            Case 1
                PO = A
                PD = logrel(imax, PO + p, B, tmin, tmax, d)
                DP = logrel(imax, PO - p, B, tmin, tmax, d)

                ''*************************************************************************
            Case 2
                PO = B
                PD = logrel(imax, A, PO + p, tmin, tmax, d)
                DP = logrel(imax, A, PO - p, tmin, tmax, d)

            Case 3
                PO = tmin
                PD = logrel(imax, A, B, PO + p, tmax, d)
                DP = logrel(imax, A, B, PO - p, tmax, d)

            Case 4
                PO = d
                PD = logrel(imax, A, B, tmin, tmax, PO + p)
                DP = logrel(imax, A, B, tmin, tmax, PO - p)

        End Select


        ' Row 1 of the tableau holds plain central differences, and arrD(1, MR) uses step H /
        ' 1.4^(MR-1).
        arrD(1, 1) = ((PD) - (DP)) / (2.0 * (p))

        ' XERR starts huge so that the first finite extrapolated estimate is accepted into DFDX.
        XERR = 1.0E+30

        ' Evaluate M-R extrapolations at the nth derivative
        Dim MR, MRK As Integer
        For MR = 2 To 14

            p = p / (o)
            ' Extrapolate using given order approx.  at present.

            Select Case II
                Case 1
                    PO = A
                    PD = logrel(imax, PO + p, B, tmin, tmax, d)
                    DP = logrel(imax, PO - p, B, tmin, tmax, d)

                Case 2
                    PO = B
                    PD = logrel(imax, A, PO + p, tmin, tmax, d)
                    DP = logrel(imax, A, PO - p, tmin, tmax, d)

                Case 3
                    PO = tmin
                    PD = logrel(imax, A, B, PO + p, tmax, d)
                    DP = logrel(imax, A, B, PO - p, tmax, d)

                Case 4
                    PO = d
                    PD = logrel(imax, A, B, tmin, tmax, PO + p)
                    DP = logrel(imax, A, B, tmin, tmax, PO - p)
            End Select

            arrD(1, MR) = ((PD) - (DP)) / (2.0 * (p))

            SAVPOW = q

            For MRK = 2 To MR

                ' Each higher row cancels one more even-power error term; SAVPOW is 1.96 for row 2
                ' and 3.8416 for row 3, so arrD(2, MR) = (1.96·arrD(1, MR) - arrD(1, MR-1)) /
                ' 0.96.
                arrD(MRK, MR) = ((arrD(MRK - 1, MR) * SAVPOW) - arrD(MRK - 1, MR - 1)) / (SAVPOW - 1.0)
                SAVPOW = q * SAVPOW

                ' A new entry's error estimate is the larger of its distances from its two
                ' parents, and DFDX keeps the entry with the smallest estimate seen so far, with
                ' ties going to the later entry.
                ToXERR1 = System.Math.Abs(arrD(MRK, MR) - arrD(MRK - 1, MR))
                ToXERR2 = System.Math.Abs(arrD(MRK, MR) - arrD(MRK - 1, MR - 1))

                ToXERR = ToXERR1
                If (ToXERR2 > ToXERR) Then ToXERR = ToXERR2

                If ToXERR <= XERR Then
                    XERR = ToXERR
                    DFDX = arrD(MRK, MR)
                End If
            Next


            'check to see whether it is increasing in the diagonal direction
            If (System.Math.Abs(arrD(MR, MR) - arrD(MR - 1, MR - 1)) >= 2 * XERR) Then
                'to stop if it start increasing
                Exit For
            End If

        Next

        arrD = Nothing

        Exit Sub
    End Sub

    ''' <summary>
    ''' Computes C = A·B with inclusive upper bounds, so the loops cover indices 0..L and 0..m; L =
    ''' 1 and m = 2 multiply a 2×3 block by a 3-element vector. C must already hold at least L+1
    ''' elements, and each C(i) is overwritten rather than accumulated.
    ''' </summary>
    Public Sub matXvec(ByRef A(,) As Double, ByRef B() As Double, ByRef C() As Double, ByVal L As Integer, ByVal m As Integer)
        'c     Dimension A(L,m), B(m), C(L)
        Dim D1 As Double
        Dim i, K As Integer

        For i = 0 To L
            D1 = 0.0
            For K = 0 To m
                D1 = D1 + A(i, K) * B(K)
            Next
            C(i) = D1
        Next i

    End Sub


    ''' <summary>
    ''' Uses the same extrapolated central-difference scheme as Cur_DERIV4L, but on intL with six
    ''' selectable parameters (1 al, 2 bl, 3 ag, 4 bg, 5 tmin, 6 tmax) and a Double tableau. PO is
    ''' set only in the first Select Case and reused in the loop, so every difference is centred on
    ''' the original parameter value.
    ''' </summary>
    Private Sub DERIV4L(ByRef II As Integer, ByRef H As Double, ByRef DFDX As Double,
                        ByRef XERR As Double, ByRef t1 As Double, ByRef t2 As Double,
                        ByRef al As Double, ByRef bl As Double, ByRef ag As Double,
                        ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double,
                        ByRef time1 As Double, ByRef time2 As Double,
                        ByRef slope1 As Double, ByRef slope2 As Double,
                        ByRef tempc1 As Double, ByRef tempc2 As Double,
                        ByRef cc As Double, ByRef fgr As Double)


        Dim D(14, 14) As Double

        Dim o As Double
        o = 1.4

        Dim q As Double
        q = o * o

        Dim p As Double
        p = H

        Dim PD, DP, PO As Double
        Dim mr, mrk As Integer
        Dim toxerr As Double
        Dim ToXERR2 As Double
        Dim SAVPOW As Double

        ''

        Select Case II  '' According to the order of the model

            Case 1
                PO = al
                PD = intL(t1, t2, PO + p, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, PO - p, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


            Case 2
                PO = bl
                PD = intL(t1, t2, al, PO + p, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, al, PO - p, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


            Case 3
                PO = ag
                PD = intL(t1, t2, al, bl, PO + p, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, al, bl, PO - p, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


            Case 4
                PO = bg
                PD = intL(t1, t2, al, bl, ag, PO + p, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, al, bl, ag, PO - p, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

            Case 5
                PO = tmin
                PD = intL(t1, t2, al, bl, ag, bg, PO + p, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, al, bl, ag, bg, PO - p, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

            Case 6
                PO = tmax
                PD = intL(t1, t2, al, bl, ag, bg, tmin, PO + p, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                DP = intL(t1, t2, al, bl, ag, bg, tmin, PO - p, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

        End Select

        D(1, 1) = ((PD) - (DP)) / (2 * (p))

        XERR = 1.0E+30

        ' Evaluate M-R extrapolations at the nth derivative
        For mr = 2 To 14

            p = p / (o)

            ' Extrapolate using given order approx.  at present.

            Select Case II

                Case 1
                    PD = intL(t1, t2, PO + p, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, PO - p, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


                Case 2
                    PD = intL(t1, t2, al, PO + p, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, al, PO - p, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


                Case 3
                    PD = intL(t1, t2, al, bl, PO + p, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, al, bl, PO - p, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)


                Case 4
                    PD = intL(t1, t2, al, bl, ag, PO + p, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, al, bl, ag, PO - p, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

                Case 5
                    PD = intL(t1, t2, al, bl, ag, bg, PO + p, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, al, bl, ag, bg, PO - p, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

                Case 6
                    PD = intL(t1, t2, al, bl, ag, bg, tmin, PO + p, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
                    DP = intL(t1, t2, al, bl, ag, bg, tmin, PO - p, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)

            End Select
            D(1, mr) = ((PD) - (DP)) / (2 * (p))

            SAVPOW = q

            ' As in Cur_DERIV4L, row mrk is extrapolated with factor 1.96^(mrk-1), and DFDX
            ' follows the entry with the smallest error estimate.
            For mrk = 2 To mr

                D(mrk, mr) = ((D(mrk - 1, mr) * SAVPOW) - D(mrk - 1, mr - 1)) / (SAVPOW - 1.0)
                SAVPOW = q * SAVPOW

                Dim ToXERR1 As Double = System.Math.Abs(D(mrk, mr) - D(mrk - 1, mr))
                ToXERR2 = System.Math.Abs(D(mrk, mr) - D(mrk - 1, mr - 1))

                toxerr = ToXERR1
                If (ToXERR2 > toxerr) Then toxerr = ToXERR2

                If toxerr <= XERR Then
                    XERR = toxerr
                    DFDX = D(mrk, mr)
                End If
            Next


            'check to see whether it is increasing in the diagonal direction
            If (System.Math.Abs(D(mr, mr) - D(mr - 1, mr - 1)) >= 2 * XERR) Then
                'to stop if it start increasing
                Exit For
            End If

        Next

        D = Nothing

        Exit Sub
    End Sub


    ''' <summary>
    ''' Romberg integration of fuhp over [A, B]. Column 1 of R holds trapezoid sums with 1, 2, 4, …
    ''' intervals from TRAP, and each pass extrapolates up the anti-diagonal to R(1, J+1), which is
    ''' returned in S1. Iteration stops when the relative change between R(1, J+1) and R(1, J) is at
    ''' most EPS or J reaches MAXITER. S1 is assigned only inside the loop, so with MAXITER below 1
    ''' or EPS not above 0 it keeps its incoming value.
    ''' </summary>
    Private Sub ROMB(ByRef A As Double, ByRef B As Double, ByRef MAXITER As Integer, ByRef EPS As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef S1 As Double, ByRef fgr As Double)

        Dim K, I, JJ As Integer
        Dim J As Integer
        Dim S, [ERROR] As Double
        Dim R(,) As Double
        ReDim R(MAXITER + 1, MAXITER + 1)

        K = 1
        ' ERROR starts just above EPS so that, for a positive EPS, the loop runs at least once.
        [ERROR] = 1.1 * EPS

        Call TRAP(A, B, K, R(1, 1), al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, fgr)
        J = 0

        Do While ([ERROR] > EPS And J < MAXITER)

            J = J + 1
            ' K doubles each pass (2, 4, 8, …), and TRAP re-evaluates every point rather than
            ' reusing the previous sum.
            K = 2 ^ J
            Call TRAP(A, B, K, R(J + 1, 1), al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, fgr)

            For JJ = 2 To J + 1

                I = 2 + J - JJ
                S = 4.0 ^ (JJ - 1)
                R(I, JJ) = (S * R(I + 1, JJ - 1) - R(I, JJ - 1)) / (S - 1.0)
                S1 = R(I, JJ)
            Next

            ' The change is relative to the newest estimate R(1, J+1), which is the divisor.
            [ERROR] = System.Math.Abs((R(1, J + 1) - R(1, J)) / R(1, J + 1))

        Loop

        R = Nothing
        Exit Sub
    End Sub


    ''' <summary>
    ''' Composite trapezoid rule with N intervals of width h: endpoints count once and interior
    ''' points twice, and the total is multiplied by h/2; for example, A = 0, B = 2, N = 2 gives
    ''' (f(0) + 2·f(1) + f(2))/2. fuhp gets the same value for both time arguments and
    ''' FormConfig.CCC as cc. Because fuhp writes FormConfig.EGR, GOL and FAC, afterwards they hold
    ''' values from A + (N-1)h, or from B when N = 1.
    ''' </summary>
    Private Sub TRAP(ByRef A As Double, ByRef B As Double, ByRef N As Integer, ByRef S As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef fgr As Double)
        Dim h, c, f As Double
        Dim FC, S1, FI As Double
        Dim I As Integer

        h = (B - A) / N
        f = fuhp(A, A, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, FormConfig.CCC, fgr)
        FC = fuhp(B, B, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, FormConfig.CCC, fgr)
        S1 = 0.0
        c = A

        For I = 1 To N - 1
            c = c + h
            FI = fuhp(c, c, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, FormConfig.CCC, fgr)
            S1 = S1 + FI

        Next I

        S = (B - A) * (f + 2.0 * S1 + FC) / (2.0 * N)


        Exit Sub
    End Sub

    ''' <summary>
    ''' Evaluates the integrand at one time point. fegr and fgol fill egr and gol for t2, these
    ''' values and FAC are stored in FormConfig, and intModelID selects the rate law. Model IDs
    ''' other than 27 and 28 return 0, but the shared FormConfig fields are still updated.
    ''' </summary>
    Public Function fuhp(ByRef t1 As Double, ByRef t2 As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef cc As Double, ByRef fgr As Double) As Double

        Dim egr As Double
        Dim gol As Double

        Dim fnu As Double

        fnu = 0.0

        Call fegr(t2, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, egr) 'E : adjusted relative growth rate. E(T) = u(T)/umax
        FormConfig.EGR = egr

        Call fgol(t2, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, gol)  'GOL
        FormConfig.GOL = gol
        ' FAC is GOL times the complement of fgr; for example, GOL 2 and fgr 0.25 give 1.5.
        FormConfig.FAC = FormConfig.GOL * (1.0 - fgr)

        Select Case intModelID

            ' With x = E1·EGR·FAC/cc + 1, this returns E1·EGR·exp(x)·exp(-exp(x)).
            Case 27
                'adjust first order rate law
                fnu = Exp(-Exp(E1 * FormConfig.EGR * FormConfig.FAC / cc + 1.0)) * E1 * FormConfig.EGR * Exp(E1 * FormConfig.EGR * FormConfig.FAC / cc + 1.0)

            ' With y = 4·EGR·FAC/cc + 2, this returns 4·EGR·exp(y)/(1 + exp(y))², which equals EGR
            ' when y is 0.
            Case 28 'adjusted second order rate law
                fnu = (1.0 + Exp(4.0 * FormConfig.EGR * FormConfig.FAC / cc + 2.0)) ^ (-2.0) * 4 _
                        * FormConfig.EGR * Exp(4.0 * FormConfig.EGR * FormConfig.FAC / cc + 2.0)
        End Select

        Return fnu
    End Function


End Class
