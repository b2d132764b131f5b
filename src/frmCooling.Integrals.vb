' Holds the numerical side of a cooling-model form together with its display and menu handlers.
' Composite trapezoid sums over several integrands are refined by matching Romberg drivers. The
' thin wrappers intg, fMD and gamma call those drivers with fixed iteration limits and tolerances.
' logrel walks the time–temperature rows in FormConfig and adds each interval's integrals to
' running arrays, reading only row J-1 for row J. The event handlers switch between table and
' chart views and swap the active model through oXML. They also save the status text in
' PreviousMessage so that mouse-leave handlers can restore it, while LoadingForm suppresses
' handlers during programmatic control changes.
Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text
Imports System.Math

Partial Public Class frmCooling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integrand chosen by the shared intModelID. Model 27 gives
    ''' (al·(t−e^tmin)·(1−e^(bl·temp)))^−2, and model 28 uses the square root of the last factor
    ''' instead. For any other ID, fx is not assigned and keeps whatever value the caller passed in
    ''' by reference.
    ''' </summary>
    Private Sub fgol(ByRef X As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double _
    , ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef fx As Double)
        Dim temp As Double, t As Double
        ' temp and t start at 0 and are read only after this call, so their values here come from
        ' Get_tempt, working from X and the two-segment profile arguments.
        Call Get_tempt(X, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, temp, t)

        Select Case intModelID
            Case 27
                ' Example: al=1, t−e^tmin=2 and 1−e^(bl·temp)=0.5 give a product of 1, so fx=1. A
                ' zero product raises 0 to −2, which yields +Infinity for Double rather than an
                ' exception.
                fx = (((((al * ((t - Exp(tmin)) * (1 - Exp(bl * temp))))))) ^ -2)
            Case 28
                ' If 1−e^(bl·temp) is negative, the ^0.5 gives NaN, and NaN survives the clamp
                ' below because NaN < 0 is False.
                fx = (((((al * ((t - Exp(tmin)) * ((1 - Exp(bl * temp)) ^ 0.5))))))) ^ -2
        End Select
        If fx < 0 Then fx = 0
    End Sub
    '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
    Private Sub fegr(ByRef X As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, _
    ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef fx As Double)
        ' Counterpart of fgol that uses ag and bg and squares the product instead of inverting its
        ' square, with the same model-ID selection and clamp. An unmatched model ID again leaves
        ' fx as passed in.
        Dim temp As Double, t As Double
        Call Get_tempt(X, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, temp, t)

        Select Case intModelID
            Case 27
                fx = (((((ag * ((t - Exp(tmin)) * (1 - Exp(bg * temp))))))) ^ 2)
            Case 28
                fx = (((((ag * ((t - Exp(tmin)) * ((1 - Exp(bg * temp)) ^ 0.5))))))) ^ 2
        End Select
        If fx < 0 Then fx = 0
    End Sub

    ''' <summary>
    ''' Composite trapezoid rule on N equal panels, evaluating frgol at A, at B and at N−1 interior
    ''' points. N must be at least 1. With N=1 the loop is skipped and S is the single-panel
    ''' estimate (B−A)(PA+PB)/2.
    ''' </summary>
    Private Sub TRAPEZOID(ByRef A As Double, ByRef B As Double, ByRef N As Integer, ByRef S As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, _
    ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double)
        'C Evaluates the integral from A to B of the function FRGOL.
        Dim H, X, Sum, Y, PA, PB As Double
        Dim I As Integer
        H = (B - A) / N

        frgol(A, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, PA)

        frgol(B, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, PB)

        Sum = 0
        ' X advances by repeated addition of H, so each interior abscissa carries the rounding of
        ' all earlier steps.
        X = A
        For I = 1 To N - 1
            X = X + H
            frgol(X, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, Y)
            Sum = Sum + Y
        Next I
        ' Equals H·(PA/2+Sum+PB/2). Example: A=0, B=2, N=2 and f values 1, 3, 5 give S =
        ' 2·(1+6+5)/4 = 6.
        S = (B - A) * (PA + 2 * Sum + PB) / (2 * N)
    End Sub
    '%/////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ROMBERG(ByRef A As Double, ByRef B As Double, ByRef MAXITER As Integer, ByRef EPS As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, _
    ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef S1 As Double)

        ' Romberg table, indexed from 1. Column 1 of row i holds the trapezoid estimate with
        ' 2^(i−1) panels, and each later column removes the next error term. Sizing by MAXITER+1
        ' leaves room for row and column MAXITER+1.
        Dim R(,) As Double
        ReDim R(MAXITER + 1, MAXITER + 1)

        Dim LHS As Double, intitr As Integer, RHS As Double, J, K, NITER As Integer

        J = 1
        ' Starting above EPS forces at least one refinement. If EPS is zero or negative, or
        ' MAXITER is 0, the loop never runs and S1 keeps the caller's value.
        LHS = 1.1 * EPS

        TRAPEZOID(A, B, J, R(1, 1), al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2)

        NITER = 0

        Do While ((LHS > EPS) And (NITER < MAXITER))
            NITER = NITER + 1
            ' Doubling the panel count each pass, for example 2, 4, 8…, makes every new trapezoid
            ' estimate reuse the halving pattern that the 4^(K−1) weights assume.
            J = 2 ^ NITER
            TRAPEZOID(A, B, J, R(NITER + 1, 1), al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2)

            ' Fills one anti-diagonal per pass, from row NITER down to row 1. Each entry combines
            ' the entry just below it in the previous column with its own row's previous column.
            ' Example: for NITER=1, R(1,2) = (4·R(2,1) − R(1,1))/3, which is Simpson's rule.
            ' Because of this order, S1 ends as R(1,NITER+1), the most extrapolated value.
            For K = 2 To NITER + 1
                intitr = 2 + NITER - K
                RHS = 4 ^ (K - 1)
                R(intitr, K) = (RHS * R(intitr + 1, K - 1) - R(intitr, K - 1)) / (RHS - 1)
                S1 = R(intitr, K)
            Next K

            ' Relative change between the last two top-row estimates. If R(1,NITER+1) is 0, the
            ' quotient becomes NaN or Infinity. A NaN makes LHS > EPS False and ends the loop.
            LHS = Abs((R(1, NITER + 1) - R(1, NITER)) / R(1, (NITER + 1)))
        Loop
        Erase R
    End Sub
    '%//////////////////////////////////////////////////////////////////////////////////
    Private Function logrel(ByVal smax As Integer, ByVal A As Double, ByVal B As Double, ByVal tmin As Double, ByVal tmax As Double, ByVal d As Double) As Double
        ' Cumulative pass over table rows 1..smax. Row 0 of dblNU, dblGAM and dblMD must already
        ' hold starting values, because row 1 reads row 0. If smax is below 1, the function
        ' returns 0.
        logrel = 0.0#

        For J As Integer = 1 To smax
            ' When a row's column-1 value plus dbltp1 lies outside the open range (dblTmin,
            ' dblTMax), that interval adds nothing and the running totals carry over. The gate
            ' uses the FormConfig bounds, while the integrals below receive the tmin and tmax
            ' arguments.
            If FormConfig.dblTTS(J, 1) + FormConfig.dbltp1 >= FormConfig.dblTMax Or _
                FormConfig.dblTTS(J, 1) + FormConfig.dbltp1 <= FormConfig.dblTmin Then
                FormConfig.dblNU(J) = FormConfig.dblNU(J - 1)
                FormConfig.dblGAM(J) = FormConfig.dblGAM(J - 1)
                FormConfig.dblMD(J) = FormConfig.dblMD(J - 1)
            Else
                ' Column 0 of consecutive rows supplies the interval ends and the point tx, and
                ' column 1 supplies the values used as TMP1 and TMP2.
                FormConfig.dblNU(J) = FormConfig.dblNU(J - 1) + NU(FormConfig.dblTTS(J - 1, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J - 1, 1), FormConfig.dblTTS(J, 1), FormConfig.dbltp1, A, B, tmin, tmax, d)
                FormConfig.dblGAM(J) = FormConfig.dblGAM(J - 1) + (gamma(FormConfig.dblTTS(J - 1, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J - 1, 1), FormConfig.dblTTS(J, 1), FormConfig.dbltp1, A, B, tmin, tmax, d, FormConfig.dblrho))
                ' Must run after the two lines above, because fMD receives the already-updated
                ' dblNU(J) and dblGAM(J) for the same row.
                FormConfig.dblMD(J) = FormConfig.dblMD(J - 1) + (fMD(FormConfig.dblTTS(J - 1, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J, 0), FormConfig.dblTTS(J - 1, 1), FormConfig.dblTTS(J, 1), FormConfig.dbltp1, A, B, tmin, tmax, FormConfig.dblrho, d, FormConfig.dblNU(J), FormConfig.dblGAM(J)))
            End If
            ' Only the last row's value is returned, since each pass overwrites it. Example:
            ' GAM=0, MD=9, NU=0 gives log10(1+9) = 1.
            logrel = Log10(Exp(-FormConfig.dblGAM(J)) + (FormConfig.dblMD(J) * Exp(FormConfig.dblNU(J))))
        Next
    End Function
    '%/////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ROMBmd(ByRef tA As Double, ByRef tB As Double, ByRef MAXITER As Integer, ByRef EPS As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, _
    ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef rho As Double, ByRef d As Double, ByRef NITER As Integer, _
    ByRef S1 As Double, ByRef lnu As Double, ByRef gam As Double)
        ' Same Romberg scheme as ROMBERG, applied to TRAPmd. NITER is returned by reference and
        ' reports how many refinement passes ran.
        Dim II As Integer
        Dim R(,) As Double
        ReDim R(MAXITER + 1, MAXITER + 1)

        Dim LHS As Double, intitr As Integer, RHS As Double, J, K As Integer

        J = 1
        LHS = 1.1 * EPS


        TRAPmd(tA, tB, J, R(1, 1), t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, lnu, gam)

        II = 0

        Do While ((LHS > EPS) And (II < MAXITER))
            II = II + 1
            NITER = II
            J = 2 ^ II
            TRAPmd(tA, tB, J, R(II + 1, 1), t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, lnu, gam)

            For K = 2 To II + 1
                intitr = 2 + II - K
                RHS = 4 ^ (K - 1)
                R(intitr, K) = (RHS * R(intitr + 1, K - 1) - R(intitr, K - 1)) / (RHS - 1)
                S1 = R(intitr, K)
            Next K

            ' As in ROMBERG, a zero top-row estimate turns LHS into NaN or Infinity. NaN stops the
            ' loop because the comparison is False.
            LHS = Abs((R(1, II + 1) - R(1, II)) / R(1, (II + 1)))
        Loop
        Erase R
    End Sub

    ''' <summary>
    ''' Trapezoid sum of sMD over [tA, tB] with N panels. The profile and model arguments, including
    ''' lnu and gam, are passed through unchanged to every evaluation.
    ''' </summary>
    Private Sub TRAPmd(ByRef tA As Double, ByRef tB As Double, ByRef N As Integer, ByRef S As Double, _
    ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, _
        ByRef tmin As Double, ByRef tmax As Double, ByRef rho As Double, ByRef d As Double, ByRef lnu As Double, ByRef gam As Double)
        Dim H, X, Sum, Y, PA, PB As Double
        Dim I As Integer

        H = (tB - tA) / N
        sMD(tA, PA, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, lnu, gam)

        sMD(tB, PB, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, lnu, gam)

        Sum = 0
        X = tA

        For I = 1 To N - 1
            X = X + H
            sMD(X, Y, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, lnu, gam)
            Sum = Sum + Y
        Next I
        ' Same weighting as TRAPEZOID: the endpoints count half and the interior points count
        ' fully, all scaled by H.
        S = (tB - tA) * (PA + 2 * Sum + PB) / (2 * N)
    End Sub
    '%/////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ROMB1(ByRef tA As Double, ByRef tB As Double, ByRef MAXITER As Integer, ByRef EPS As Double, ByRef TMP1 As Double, _
        ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double, ByRef NITER As Integer, ByRef S1 As Double)
        ' Romberg driver for TRAP1. tA and tB serve both as the integration limits and as the t1
        ' and t2 anchors given to the integrand, so the profile is always anchored at the
        ' interval's own ends.
        Dim II As Integer
        Dim R(,) As Double
        ReDim R(MAXITER + 1, MAXITER + 1)

        Dim LHS As Double, intitr As Integer, RHS As Double, J, K As Integer

        J = 1
        LHS = 1.1 * EPS


        TRAP1(tA, tB, J, R(1, 1), tA, tB, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        II = 0

        Do While ((LHS > EPS) And (II < MAXITER))
            II = II + 1
            NITER = II
            J = 2 ^ II
            TRAP1(tA, tB, J, R(II + 1, 1), tA, tB, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

            For K = 2 To II + 1
                intitr = 2 + II - K
                RHS = 4 ^ (K - 1)
                R(intitr, K) = (RHS * R(intitr + 1, K - 1) - R(intitr, K - 1)) / (RHS - 1)
                S1 = R(intitr, K)
            Next K

            LHS = Abs((R(1, II + 1) - R(1, II)) / R(1, (II + 1)))
        Loop
        Erase R
    End Sub

    ''' <summary>
    ''' Trapezoid sum of BETA1s over [tA, tB], evaluated at N+1 equally spaced points, with t1 and
    ''' t2 forwarded as profile anchors.
    ''' </summary>
    Private Sub TRAP1(ByRef tA As Double, ByRef tB As Double, ByRef N As Integer, ByRef S As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, _
        ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double)

        Dim H, X, Sum, Y, PA, PB As Double
        Dim I As Integer

        H = (tB - tA) / N
        BETA1s(tA, PA, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        BETA1s(tB, PB, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        Sum = 0
        X = tA

        For I = 1 To N - 1
            X = X + H
            BETA1s(X, Y, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, d)
            Sum = Sum + Y
        Next I
        S = (tB - tA) * (PA + 2 * Sum + PB) / (2 * N)
    End Sub
    '%/////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ROMBmu(ByRef tA As Double, ByRef tB As Double, ByRef tx As Double, ByRef MAXITER As Integer, ByRef EPS As Double, ByRef TMP1 As Double, _
        ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double, ByRef NITER As Integer, ByRef S1 As Double)
        ' Romberg driver for TRAPmu. It also forwards tx and, like ROMB1, passes tA and tB as both
        ' the limits and the anchors.
        Dim II As Integer
        Dim R(,) As Double
        ReDim R(MAXITER + 1, MAXITER + 1)

        Dim LHS As Double, intitr As Integer, RHS As Double, J, K As Integer

        J = 1
        LHS = 1.1 * EPS


        TRAPmu(tA, tB, tx, J, R(1, 1), tA, tB, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        II = 0

        Do While ((LHS > EPS) And (II < MAXITER))
            II = II + 1
            NITER = II
            J = 2 ^ II
            TRAPmu(tA, tB, tx, J, R(II + 1, 1), tA, tB, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

            For K = 2 To II + 1
                intitr = 2 + II - K
                RHS = 4 ^ (K - 1)
                R(intitr, K) = (RHS * R(intitr + 1, K - 1) - R(intitr, K - 1)) / (RHS - 1)
                S1 = R(intitr, K)
            Next K

            LHS = Abs((R(1, II + 1) - R(1, II)) / R(1, (II + 1)))
        Loop
        Erase R
    End Sub

    ''' <summary>
    ''' Trapezoid sum of iMU over [tA, tB]. tx is forwarded to each evaluation alongside the anchors
    ''' t1 and t2.
    ''' </summary>
    Private Sub TRAPmu(ByRef tA As Double, ByRef tB As Double, ByRef tx As Double, ByRef N As Integer, ByRef S As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef TMP1 As Double, _
        ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double)
        Dim H, X, Sum, Y, PA, PB As Double
        Dim II As Integer

        H = (tB - tA) / N
        iMU(tA, PA, t1, t2, tx, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        iMU(tB, PB, t1, t2, tx, TMP1, TMP2, tp1, A, B, tmin, tmax, d)

        Sum = 0
        X = tA

        For II = 1 To N - 1
            X = X + H
            iMU(X, Y, t1, t2, tx, TMP1, TMP2, tp1, A, B, tmin, tmax, d)
            Sum = Sum + Y
        Next II
        S = (tB - tA) * (PA + 2 * Sum + PB) / (2 * N)
    End Sub

    ''' <summary>
    ''' Mirrors the format group's visibility onto the display menu items and resets the checks to
    ''' the graph view. It is skipped while LoadingForm is set, so programmatic visibility changes
    ''' leave the menu alone.
    ''' </summary>
    Private Sub GraphOptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupFormat.VisibleChanged
        If Not LoadingForm Then
            Dim thisForm As GroupBox
            thisForm = CType(sender, GroupBox)

            Me.mnuDisplayGroup.Visible = thisForm.Visible
            Me.mnuShowTable.Visible = thisForm.Visible
            Me.mnuShowGraph.Visible = thisForm.Visible
            Me.mnuShowGraph.Enabled = thisForm.Visible
            Me.mnuShowTable.Enabled = thisForm.Visible

            Me.mnuShowGraph.Checked = True
            Me.mnuShowTable.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the point-inspection panel and restores the status text saved in PreviousMessage.
    ''' FreezePoint is also cleared, so point tracking starts unfrozen the next time the panel
    ''' opens.
    ''' </summary>
    Private Sub HideGraphPointsData()
        PointsPanel.Visible = False
        FreezePoint = False
        FormMessages.Text = PreviousMessage
        LOGSeriesLabel.Text = String.Empty
    End Sub

    Private Sub ModelPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Printing is delegated to the main form, passing along this handler's sender and event
        ' arguments.
        PMPMain.PrintDocument(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the publications text in a modal frmNolag window sized 774×328. Any exception is
    ''' discarded, so a failure shows nothing to the user.
    ''' </summary>
    Private Sub LoadHyperlink(ByVal sender As Object, ByVal e As System.EventArgs) Handles Publications.DoubleClick
        Try
            Using ShowReferences As New frmNolag
            With ShowReferences
                .Text = Me.Text & " [Publications Available]"
                .AdditionalInformation.Text = Me.Publications.Text
                .FormMessages.Text = Me.FormConfig.MenuOption.FormText & " Publications available"
                .Width = 774
                .Height = 328
                .ShowDialog()
            End With
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenPublication(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Publications.LinkClicked
        ' The clicked link text is handed to the operating shell, which opens it with the default
        ' handler for that link type.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    ''' <summary>
    ''' Resolves the file path through oXML.ReturnPublication and loads it into a modal rich-text
    ''' window. The resolved path is also shown in that window's message bar. Failures are reported
    ''' in a message box together with the exception text.
    ''' </summary>
    Private Sub LoadAdditional(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdditionalInformation.DoubleClick
        Dim AdditionalInfo As String = "PmaxTau.rtf"
        Try
            Using AdditionalResource As New frmNolag
            AdditionalResource.AdditionalInformation.LoadFile(oXML.ReturnPublication(AdditionalInfo))
            AdditionalResource.FormMessages.Text = oXML.ReturnPublication(AdditionalInfo)
            AdditionalResource.Text = "Cooling Model - Additional information"
            AdditionalResource.ShowDialog()
            End Using
        Catch ex As Exception
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("Unable to load additional information.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
    End Sub


    ''' <summary>
    ''' Saves the current status text before replacing it with a hint, so that HideTip can put the
    ''' same text back.
    ''' </summary>
    Private Sub ShowTip(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdditionalInformation.MouseEnter
        PreviousMessage = FormMessages.Text
        FormMessages.Text = "Double click to load information on separate form..."
    End Sub

    Private Sub HideTip(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdditionalInformation.MouseLeave
        ' Relies on ShowTip having stored PreviousMessage on the matching mouse enter.
        FormMessages.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Shared handler for menu items and buttons. The sender is cast either as a RadioButton or as
    ''' a ToolStripMenuItem, and its Name selects the view.
    ''' </summary>
    Private Sub SelectFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowTable.Click, mnuShowGraph.Click, cmdShowChart.Click, cmdShowTable.Click, cmdShowTemp.Click
        If Not LoadingForm Then
            Dim SelectedOption As Object = Nothing
            If sender.GetType Is GetType(RadioButton) Then
                SelectedOption = CType(sender, RadioButton)
            ElseIf sender.GetType() Is GetType(ToolStripMenuItem) Then
                SelectedOption = CType(sender, ToolStripMenuItem)
            End If
            ' LoadingForm stays set while the menu checks change, so GraphOptions and this handler
            ' do not react to their own updates. Each case clears the flag before it changes
            ' visibility.
            LoadingForm = True
            Me.mnuShowTable.Checked = False
            Me.mnuShowGraph.Checked = False
            ' The names are lowered before matching, and Option Compare Text makes the Select Case
            ' comparison case-insensitive as well.
            Select Case SelectedOption.Name.ToString.ToLower
                Case "cmdshowtable", "mnushowtable"
                    cmdShowChart.Enabled = True
                    cmdShowTemp.Enabled = True
                    cmdShowTable.Enabled = False
                    Me.mnuShowTable.Checked = True

                    LoadingForm = False
                    Call HideGraphPointsData()
                    ModelData.Visible = True
                    ModelChart.Visible = False
                    ModelChart.Dock = DockStyle.None
                    ModelData.Dock = DockStyle.Fill
                Case "cmdshowchart", "mnushowgraph"
                    cmdShowTable.Enabled = True
                    cmdShowChart.Enabled = False
                    cmdShowTemp.Enabled = True

                    Me.mnuShowGraph.Checked = True
                    LoadingForm = False
                    ModelData.Visible = False
                    ModelChart.Visible = True
                    ModelChart.Dock = DockStyle.Fill
                    ModelData.Dock = DockStyle.None
                    GraphTable = "Cooling"
                    Call DisplayGraphic()
                ' Unlike the table case, this case hides PointsPanel directly rather than calling
                ' HideGraphPointsData, so the status text and FreezePoint are left as they were.
                ' It differs from the chart case only in the GraphTable value set before
                ' DisplayGraphic.
                Case "cmdshowtemp"
                    cmdShowTable.Enabled = True
                    cmdShowChart.Enabled = True
                    cmdShowTemp.Enabled = False
                    LoadingForm = False
                    PointsPanel.Visible = False
                    ModelData.Visible = False
                    ModelChart.Visible = True
                    ModelChart.Dock = DockStyle.Fill
                    ModelData.Dock = DockStyle.None
                    GraphTable = "Temperature"
                    Call DisplayGraphic()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hides the data, net-growth and format areas, then asks oXML for the new model's ID.
    ''' intModelID and FormConfig are replaced only when ConfigureCool returns True. Otherwise the
    ''' previous model, which fgol and fegr read through intModelID, stays active.
    ''' </summary>
    Private Sub ModelSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged
        If Not LoadingForm Then
            Me.panelData.Visible = False
            Me.panelNetGrowth.Visible = False
            Me.groupFormat.Visible = False
            Call HideGraphPointsData()
            Try
                Dim newModelID As Integer = oXML.ChangeModel(cboSelectModel.Text, "cooling", "none")
                If oXML.ConfigureCool Then
                    intModelID = newModelID
                    Me.FormConfig = oXML.FormProfile
                    FormatForm()
                End If
            Catch ex As Exception
                ErrorBuilder = New StringBuilder
                ErrorBuilder.AppendLine("An error has occurred while switching Cooling model.")
                ErrorBuilder.AppendLine(ex.Message)
                ErrorBuilder.AppendLine()
                ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
                MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens a publication only when ReferenceID is not numeric, by appending it to the URL of the
    ''' publications-list reference. Example: an ID of "abc" opens that URL followed by "abc", while
    ''' "12" opens nothing. The cursor and status text are restored after the Try block whether or
    ''' not the open failed.
    ''' </summary>
    Private Sub LoadPublications(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublications.Click, mnuPublications.Click
        PreviousMessage = PMPMain.MessageLabel.Text

        Dim SaveCursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            PMPMain.MessageLabel.Text = "Loading model publication..."
            If Not IsNumeric(FormConfig.Publications.ReferenceID) Then
                Process.Start(oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & FormConfig.Publications.ReferenceID)
            End If
        Catch ex As Exception
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("Unable to open the model publication.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Me.Cursor = SaveCursor
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Shows the hovered control's tooltip text in the main status bar, after saving the previous
    ''' text for RestoreMessage.
    ''' </summary>
    Private Sub ShowInformation(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectModel.MouseEnter, cmdCalculate.MouseEnter, cmdPublications.MouseEnter, cmdShowChart.MouseEnter, cmdShowTable.MouseEnter, cmdShowTemp.MouseEnter, cmdShow.MouseEnter, CoolingData.MouseEnter, groupFormat.MouseHover, Publications.MouseEnter
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim thisControl As Control
        thisControl = CType(sender, Control)
        PMPMain.MessageLabel.Text = FormTooltip.GetToolTip(thisControl).ToString
    End Sub

    Private Sub ImportMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.MouseEnter
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim thisControl As Control
        thisControl = CType(sender, Control)
        PMPMain.MessageLabel.Text = FormTooltip.GetToolTip(thisControl).ToString

        ' An empty ImportTemp value in the configuration means no earlier import location is
        ' recorded, so a search prompt is shown instead.
        If Not oXML.Configuration.Element("ImportTemp").Value.ToString.Length = 0 Then
            FormMessages.Text = "Last location " & oXML.Configuration.Element("ImportTemp").Value
        Else
            FormMessages.Text = "Using the file open dialog search for your import file!..."
        End If
    End Sub

    ''' <summary>
    ''' Restores the main status text from PreviousMessage and always clears the form's own message
    ''' line.
    ''' </summary>
    Private Sub RestoreMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectModel.MouseLeave, cmdImport.MouseLeave, cmdShow.MouseLeave, cmdShowChart.MouseLeave, cmdPublications.MouseLeave, _
    cmdShowTable.MouseLeave, cmdShowTemp.MouseLeave, cmdCalculate.MouseLeave, Publications.MouseLeave, CoolingData.MouseLeave
        PMPMain.MessageLabel.Text = PreviousMessage
        FormMessages.Text = ""
    End Sub

    ''' <summary>
    ''' Launches the import instructions file in IExplore.exe. Any exception is discarded, and the
    ''' status text is restored afterwards in either case.
    ''' </summary>
    Private Sub ImportInstructions(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        PreviousMessage = PMPMain.MessageLabel.Text
        Try
            PMPMain.MessageLabel.Text = "Loading import instructions..."
            Dim strInstrucFile As String = oXML.ReturnPublication("cooltime.htm")
            Process.Start("IExplore.exe", strInstrucFile)
        Catch ex As Exception

        End Try
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub
    '% ///////////////////////////////////////////////////////////////////////////
    Private Function intg(ByRef t1 As Double, ByRef t2 As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double, ByRef tmin As Double, ByRef tmax As Double _
    , ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double) As Double
        ' Integrates frgol, through TRAPEZOID, over [t1, t2] with up to 10 refinements (1024
        ' panels at most) and a relative tolerance of 1e-8. The function's own return value
        ' receives S1 by reference.
        ROMBERG(t1, t2, 10, 0.00000001, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, intg)
    End Function

    '%///////////////////////////////////////////////////////////////////////////
    Private Function fMD(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double _
    , ByRef tmin As Double, ByRef tmax As Double, ByRef rho As Double, ByRef d As Double, ByRef lnu As Double, ByRef gam As Double) As Double
        Dim NITER As Integer

        ' t1 and t2 serve both as limits and anchors. The tolerance is 1e-6 with at most 4
        ' refinements, or 16 panels. The pass count returned in NITER is not used.
        ROMBmd(t1, t2, 4, 0.000001, t1, t2, TMP1, TMP2, tp1, A, B, tmin, tmax, rho, d, NITER, fMD, lnu, gam)
    End Function

    '%//////////////////////////////////////////////////////////////////////////
    Private Function derL(ByRef II As Integer, ByRef H As Double, ByRef t1 As Double, ByRef t2 As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double _
    , ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef cc As Double, ByRef fgr As Double) As Double
        ' The function's return slot is passed by reference to DERIV4L, so whatever DERIV4L writes
        ' there becomes derL's result. II and H are forwarded unchanged.
        DERIV4L(II, H, derL, 0, t1, t2, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, cc, fgr)
    End Function
    '% ///////////////////////////////////////////////////////////////////////////
    Private Function intL(ByRef t1 As Double, ByRef t2 As Double, ByRef al As Double, ByRef bl As Double, ByRef ag As Double, ByRef bg As Double _
    , ByRef tmin As Double, ByRef tmax As Double, ByRef time1 As Double, ByRef time2 As Double, ByRef slope1 As Double, ByRef slope2 As Double, ByRef tempc1 As Double, ByRef tempc2 As Double, ByRef cc As Double, ByRef fgr As Double) As Double
        ' cc is not among ROMB's arguments. It is handed over by storing it in FormConfig.CCC, so
        ' this assignment must come before the call.
        FormConfig.CCC = cc
        ROMB(t1, t2, 10, 0.00000001, al, bl, ag, bg, tmin, tmax, time1, time2, slope1, slope2, tempc1, tempc2, intL, fgr)
    End Function

    '%//////////////////////////////////////////////////////////////////////////
    Private Function LAMDA(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double _
    , ByRef tmin As Double, ByRef tmax As Double, ByRef rho As Double, ByRef d As Double) As Double
        ' Divides rho·Mu by ccdc(d). Example: d=0 gives a divisor of 2^1−1 = 1, and d=1 gives
        ' 2^10−1 = 1023.
        LAMDA = rho * Mu(t1, t2, tx, TMP1, TMP2, tp1, A, B, tmin, tmax) / ccdc(d)
    End Function
    Private Function Mu(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double _
    , ByRef tmin As Double, ByRef tmax As Double) As Double
        Dim temp1, t As Double
        ' Natural log of 10, about 2.3026, which scales the tegr value evaluated at the
        ' interpolated temperature.
        temp1 = Log(10.0#)
        t = temptt(t1, t2, tx, TMP1, TMP2, tp1)
        Mu = temp1 * tegr(t, A, B, tmin, tmax)
    End Function
    '%        ///////////////////////////////////////////////////////////////////////////
    Private Function gamma(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double, ByRef A As Double, ByRef B As Double _
    , ByRef tmin As Double, ByRef tmax As Double, ByRef d As Double, ByRef rho As Double) As Double
        Dim NITER As Integer

        ' Integrates BETA1s over [t1, t2] with at most 4 refinements and a tolerance of 1e-6, then
        ' scales the result by rho.
        ROMB1(t1, t2, 4, 0.000001, TMP1, TMP2, tp1, A, B, tmin, tmax, d, NITER, gamma)
        gamma *= rho
    End Function
    '% /////////////////////////////////////////////////
    Private Function ccdc(ByRef X As Double) As Double
        ' Example: X=0 gives 2^1−1 = 1, and X=0.5 gives 2^3.1623−1 ≈ 7.95. As X drops far below 0,
        ' 10^X tends to 0 and the result tends to 0, which would make LAMDA's division blow up.
        ccdc = 2.0# ^ (10.0# ^ X) - 1.0#
    End Function
    '% ////////////////////////////////
    Private Function tegr(ByRef temp As Double, ByRef A As Double, ByRef B As Double, ByRef tmin As Double, ByRef tmax As Double) As Double
        ' Returns (A·(temp−tmin))²·(1−e^(B·C)) inside (tmin, tmax) and 0 elsewhere. Example: A=1,
        ' B=1, tmin=0, tmax=10, temp=5 gives C=−5 and 25·(1−e^−5) ≈ 24.83.
        Dim C As Double
        Dim tempg As Double
        ' C is capped at 0, so with B > 0 the factor e^(B·C) stays at most 1 and the square root's
        ' argument stays non-negative.
        If temp - tmax < 0.0# Then
            C = temp - tmax
        Else
            C = 0.0#
        End If
        tempg = (((A * (temp - tmin) * ((1 - Exp(B * C)) ^ 0.5)) ^ 2))
        ' These zeroing checks run after the formula, so any NaN or overflow the formula produced
        ' for an out-of-range temperature is discarded.
        If temp <= tmin Then tempg = 0.0#
        If temp >= tmax Then tempg = 0.0#
        tegr = tempg
    End Function
    '% ///////////////////////////////
    Private Function temptt(ByRef t1 As Double, ByRef t2 As Double, ByRef tx As Double, ByRef TMP1 As Double, ByRef TMP2 As Double, ByRef tp1 As Double) As Double
        ' Log-linear interpolation: the result is TMP1·(TMP2/TMP1)^((tx−t1)/(t2−t1)) + tp1.
        ' Example: TMP1=10, TMP2=40, t1=0, t2=2, tx=1 gives 20+tp1, and tx=t1 returns TMP1+tp1.
        ' TMP1 and TMP2 must be positive and t1 must differ from t2, or Log or the division yields
        ' NaN or Infinity.
        Dim Temp As Double
        Temp = (Log(TMP2) - Log(TMP1)) / (t2 - t1)
        temptt = (Exp(Log(TMP1) + (Temp * (tx - t1)))) + tp1
    End Function

End Class
