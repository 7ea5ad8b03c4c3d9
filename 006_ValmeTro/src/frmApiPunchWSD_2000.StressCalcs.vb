' The joint calculation, results display and printing of the 2000 form: the same punching
' shear method (Section 4, Qq and Qf) as the 1993 form it was made from (frmApiPunchWSD_1993.StressCalcs.vb).
Option Explicit On
Option Strict On

Imports System.IO.Directory
Imports System.Math

Partial Friend Class frmApiPunchWSD_2000
    Inherits System.Windows.Forms.Form

    Public Sub Calc_Allow_stress()
        'used by Chord A

        'Factor mIR, start with default values
        mIR1 = 0
        ' Every value set here is overwritten below before the sub returns. mIR_Olap is not reset
        ' and keeps its last value unless the overlap branch runs.
        mIR2 = 2
        mIR3 = 0
        mIR4 = 0
        mIR5 = 0

        'Allowable stress and IR values
        'init some values
        mTau = mBraceT / mChordT
        mBeta = mBraceD / mChordD
        mGamma = mChordD / (2.0 * mChordT)

        ' Sin takes radians, so mTheta must be in radians.
        mvpAx = mTau * mBracefa * Sin(mTheta)
        mvpip = mTau * mBracefip * Sin(mTheta)
        mvpop = mTau * mBracefop * Sin(mTheta)

        '  see pg24 & fig 3.2.3 sec 3.2.3
        If ((mChordFut * 2.0 / 3.0) < mChordFy) Then
            mChordFmin = mChordFut * 2 / 3.0
        Else
            mChordFmin = mChordFy
        End If

        'new values
        If (Not mUserSetA) <> 0 Then
            'did not use user input for A 
            If (mChordfa + Math.Sqrt(mChordfip ^ 2 + mChordfop ^ 2)) < 0 Then
                'equ 4.3.2-6 tension
                mQfax = 1
                mQfip = 1
                mQfop = 1

                mChordTension = True
            Else
                'equ 4.3.2-7 Mbase: compression
                Dim dA As Double
                '****stress due to moments M and shear S can cause local buckling
                dA = System.Math.Sqrt((mChordfa) ^ 2 + (mChordfip) ^ 2 + (mChordfop) ^ 2) / (0.6 * mChordFmin * mAllow_SF)
                mChord_A = dA
                mQfax = 1.0# - 0.03 * mGamma * dA ^ 2
                mQfip = 1.0# - 0.045 * mGamma * dA ^ 2
                mQfop = 1.0# - 0.021 * mGamma * dA ^ 2

                mChordTension = False
            End If
        Else
            'user input for A 
            'extracting input from Text box for A (if user input A)
            Dim dA As Double
            ' Val reads only the leading number, so empty or non-numeric text gives 0, and then
            ' every Qf is 1.
            dA = Val(txt_chord_A.Text)
            mChord_A = dA
            mQfax = 1.0# - 0.03 * mGamma * dA ^ 2
            mQfip = 1.0# - 0.045 * mGamma * dA ^ 2
            mQfop = 1.0# - 0.021 * mGamma * dA ^ 2
        End If

        '-------------------------------------------------------
        '
        ' Condition 1:   In plane loads on axial brace
        '

        Dim dQ As Double

        If (mBeta <= 0.6) Then
            dQ = 1
        Else
            ' For example, beta = 0.8 gives 0.3 / (0.8 * 0.334) = 1.12.
            dQ = 0.3 / (mBeta * (1 - 0.833 * mBeta))
        End If

        Dim g As Double

        If mGamma <= 20 Then
            g = 1.8 - 0.1 * mGap / mChordT
        Else
            g = 1.8 - 4.0 * mGap / mChordD
        End If
        ' The gap factor is floored at 1 and is used only by K joints. For example, gamma = 20,
        ' gap = 2 and chord T = 1 give 1.6.
        If (g < 1) Then g = 1

        ' The joint type must match one of these strings exactly, including case. Any other value
        ' shows a message, and End then terminates the whole application.
        Select Case mJointType
            Case "K"
                ' mOverlap is tested against 0 here and against -1 below. Any nonzero value takes
                ' the overlap path here and in Display_results, but only -1 computes mIR_Olap.
                If mOverlap = 0 Then
                    mQqax = (1.1 + 0.2 / mBeta) * g
                Else
                    mQqax = 1.8
                End If
                mQqip = 3.72 + 0.67 / mBeta
                mQqop = (1.37 + 0.67 / mBeta) * dQ
            Case "T/Y"
                mQqax = 1.1 + 0.2 / mBeta
                mQqip = 3.72 + 0.67 / mBeta
                mQqop = (1.37 + 0.67 / mBeta) * dQ
            Case "X"
                If mBraceAx < 0 Then
                    mQqax = 1.1 + 0.2 / mBeta
                Else
                    mQqax = (0.75 + 0.2 / mBeta) * dQ
                End If
                mQqip = 3.72 + 0.67 / mBeta
                mQqop = (1.37 + 0.67 / mBeta) * dQ
            Case "X with"
                mQqax = 1.1 + 0.2 / mBeta
                mQqip = 3.72 + 0.67 / mBeta
                mQqop = (1.37 + 0.67 / mBeta) * dQ
            Case Else
                MsgBox("Fall through in Qq, sub Calc_Allow_stress")
                End
        End Select

        '--------------------------------------------
        '
        ' Condition 2:  In-plane loads on braces
        '
        Select Case mJointType
            Case "K"
                mQuax = (3.4 + 19 * mBeta) * g
                mQuip = 3.4 + 19 * mBeta
                mQuop = (3.4 + 7 * mBeta) * dQ
            Case "T/Y"
                mQuax = 3.4 + 19 * mBeta
                mQuip = 3.4 + 19 * mBeta
                mQuop = (3.4 + 7 * mBeta) * dQ
            Case "X"
                If mBraceAx < 0 Then
                    mQuax = 3.4 + 19 * mBeta
                Else
                    mQuax = (3.4 + 13 * mBeta) * dQ
                End If
                mQuip = 3.4 + 19 * mBeta
                mQuop = (3.4 + 7 * mBeta) * dQ
            Case "X with"
                mQuax = 3.4 + 19 * mBeta
                mQuip = 3.4 + 19 * mBeta
                mQuop = (3.4 + 7 * mBeta) * dQ
            Case Else
                MsgBox("Fall through in Qu, sub Calc_Allow_stress")
                End
        End Select

        lblmQuax.Text = CStr(mQuax)

        '-----------------------------------------
        ' Allowable stress values, eq.3.2.3-1,2,3,applied to all conditions.
        '
        mvpaAx = mQqax * mQfax * mChordFmin * mAllow_SF / (0.6 * mGamma)
        mvpaip = mQqip * mQfip * mChordFmin * mAllow_SF / (0.6 * mGamma)
        mvpaop = mQqop * mQfop * mChordFmin * mAllow_SF / (0.6 * mGamma)
        Dim fub As Double   'allowable brace stress
        ' limited to 0.4*Fy*allow_sf
        fub = 0.4 * mChordFmin * mAllow_SF
        If mvpaAx > fub Then mvpaAx = fub
        If mvpaip > fub Then mvpaip = fub
        If mvpaop > fub Then mvpaop = fub

        '--------------------------------------------
        '
        ' Condition 3: Overlap
        '
        If mOverlap = -1 Then
            '-----------------------------------------
            'Overlap
            mBraceAxPerp = mBraceAx * Sin(mTheta)
            Dim fabO As Double 'adm brace stress
            fabO = 0.4 * mBraceFy * mAllow_SF
            'load on chord plus load on brace, using 2*t on the brace (for both legs)
            mOverlapAllowP = ((mvpaAx) * mChordT * mOverlapL1 + 2 * fabO * mBraceT * mOverlapL2) / (mcvP)
            mIR_Olap = Abs(mBraceAxPerp / mOverlapAllowP)
        End If
        '-----------------------------------
        '
        ' Interaction ratios
        mIR1 = mBraceFy * mGamma * mTau * Sin(mTheta) / (mChordFmin * (11 + 1.5 / mBeta))

        mIR2 = (mvpip / mvpaip) ^ 2
        mIR3 = (mvpop / mvpaop) ^ 2
        Dim hsqrt As Double
        hsqrt = Sqrt(mIR2 + mIR3)
        If hsqrt > 1 Then
            mIR4 = Abs(mvpAx / mvpaAx)
            mIR5 = hsqrt
        Else
            mIR4 = Abs(mvpAx / mvpaAx)
            ' Atan(h / Sqrt(1 - h^2)) is arcsin(h), so this maps h in 0..1 onto 0..1, e.g. h = 0.5
            ' gives (2/pi)(pi/6) = 0.33. At h = 1 the Double division gives Infinity, Atan returns
            ' pi/2 and the result is 1. Above 1 the Sqrt would be NaN, which is why h is used
            ' directly there.
            mIR5 = (2 / 3.14159265) * Atan(hsqrt / Sqrt(-hsqrt * hsqrt + 1))
        End If

        ' A ratio capped at 99 still fails the > 1 checks. NaN compares false here and is left as
        ' it is.
        If mIR1 > 99 Then mIR1 = 99
        If mIR2 > 99 Then mIR2 = 99
        If mIR3 > 99 Then mIR3 = 99
        If mIR4 > 99 Then mIR4 = 99
        If mIR5 > 99 Then mIR5 = 99
        If mIR_Olap > 99 Then mIR_Olap = 99

    End Sub

    ''' <summary>
    ''' This sets the member stresses that Calc_Allow_stress reads, so it has to run first.
    ''' </summary>
    Public Sub Calc_memb_stress()
        'membrane A,I's etc

        Dim brA As Double
        Dim brI As Double
        Dim brS As Double
        Dim chA As Double
        Dim chI As Double
        Dim chS As Double

        ' For example, D = 10 and T = 0.5 give A = pi/4 * (100 - 81) = 14.9. S = 2I/D is the
        ' section modulus.
        brA = 3.14159265 / 4 * (mBraceD ^ 2 - (mBraceD - 2 * mBraceT) ^ 2)
        brI = 3.14159265 / 64 * (mBraceD ^ 4 - (mBraceD - 2 * mBraceT) ^ 4)
        brS = brI * 2 / mBraceD
        chA = 3.14159265 / 4 * (mChordD ^ 2 - (mChordD - 2 * mChordT) ^ 2)
        chI = 3.14159265 / 64 * (mChordD ^ 4 - (mChordD - 2 * mChordT) ^ 4)
        chS = chI * 2 / mChordD

        If (brA <= 0 Or brI <= 0 Or brS <= 0) Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "  Brace input data are inconsistant"
        ElseIf (chA <= 0 Or chI <= 0 Or chS <= 0) Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "  Chord input data are inconsistant"
        Else
            mBracefa = mBraceAx * mcvP / brA
            mBracefip = mBraceMip * mcvM / brS
            mBracefop = mBraceMop * mcvM / brS
            mChordfa = mChordAx * mcvP / chA
            mChordfip = mChordMip * mcvM / chS
            mChordfop = mChordMop * mcvM / chS
        End If
    End Sub

    Public Sub ClearResults()
        '--------------------------------------------------------------
        lbl_sym_0.Text = ""
        lbl_sym_1.Text = ""
        lbl_sym_2.Text = ""
        lbl_chord_A.Text = ""

        lblPass_Fail_0.BackColor = SystemColors.Control
        lblPass_Fail_0.Text = ""
        lblPass_Fail_1.BackColor = SystemColors.Control
        lblPass_Fail_1.Text = ""
        lblPass_Fail_2.BackColor = SystemColors.Control
        lblPass_Fail_2.Text = ""

        lbl_ir_0.Text = ""
        lbl_ir_1.Text = ""
        lbl_ir_2.Text = ""
        lblIR1.Text = ""
        lblIR2.Text = ""
        lblIR3.Text = ""
        lbl3a.Text = ""
        lblIR4.Text = ""
        lblIR5.Text = ""
        lbl3b.Text = ""

        lblvpAx.Text = ""
        lblvpip.Text = ""
        lblvpop.Text = ""
        lblvpaAx.Text = ""
        lblvpaip.Text = ""
        lblvpaop.Text = ""

        Lbl_q_0.Text = ""
        Lbl_q_1.Text = ""
        Lbl_q_2.Text = ""
        Lbl_q_3.Text = ""
        Lbl_q_4.Text = ""
        Lbl_q_5.Text = ""

        lbl_chord_f_0.Text = ""
        lbl_chord_f_1.Text = ""
        lbl_chord_f_2.Text = ""
        lbl_brace_f_0.Text = ""
        lbl_brace_f_1.Text = ""
        lbl_brace_f_2.Text = ""
    End Sub

    Public Sub Display_results()
        '--------------------------------------------------------------
        lbl_sym_0.Text = Format(mTau, "#0.00")
        lbl_sym_1.Text = Format(mBeta, "#0.00")
        lbl_sym_2.Text = Format(mGamma, "#0.00")

        ' mChordTension comes from the last computed-A run of Calc_Allow_stress.
        If mChordTension Then
            lbl_chord_A.Text = "n.a. tens."
        Else
            lbl_chord_A.Text = Format(mChord_A, "#0.00")
        End If

        ' Only the overlap layout uses lblerror here, and it replaces any earlier message in it.
        If mOverlap = 0 Then
            lbl_ir_0.Text = "eq 4.1-1      =" & vbLf & "(joint capacity)"
            lbl_ir_1.Text = "eq 4.3.1-3a ="
            lbl_ir_2.Text = "eq 4.3.1-3b ="
            lblIR1.Text = Format(mIR1, "#0.00")
            lblIR2.Text = Format(mIR2, "#0.00") & " + "
            lblIR3.Text = Format(mIR3, "#0.00") & " = "
            lbl3a.Text = Format(mIR2 + mIR3, "#0.00")
            lblIR4.Text = Format(mIR4, "#0.00") & " + "
            lblIR5.Text = Format(mIR5, "#0.00") & " = "
            lbl3b.Text = Format(mIR4 + mIR5, "#0.00")

            If mIR1 > 1 Then
                lblPass_Fail_0.BackColor = Color.Red
                lblPass_Fail_0.Text = "X"
            Else
                lblPass_Fail_0.BackColor = Color.LimeGreen
                lblPass_Fail_0.Text = ""
            End If

            If (mIR2 + mIR3) > 1 Then
                lblPass_Fail_1.BackColor = Color.Red
                lblPass_Fail_1.Text = "X"
            Else
                lblPass_Fail_1.BackColor = Color.LimeGreen
                lblPass_Fail_1.Text = ""
            End If

            If (mIR4 + mIR5) > 1 Then
                lblPass_Fail_2.BackColor = Color.Red
                lblPass_Fail_2.Text = "X"
            Else
                lblPass_Fail_2.BackColor = Color.LimeGreen
                lblPass_Fail_2.Text = ""
            End If
        Else
            'Overlap -1
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 255, 0))
            lblerror.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
            lblerror.Text = "NB moments must be 'insignificant'"
            lbl_ir_0.Text = "eq 4.3.2-1"
            lbl_ir_1.Text = "Pbrace/Pallow"
            lbl_ir_2.Text = ""
            lblIR1.Text = ""
            lblIR2.Text = " = "
            lblIR3.Text = Format(mIR_Olap, "#0.00")
            lbl3a.Text = ""
            lblIR4.Text = ""
            lblIR5.Text = ""
            lbl3b.Text = ""
            If (mIR_Olap > 1) Then
                lblPass_Fail_1.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_1.Text = "X"
            Else
                lblPass_Fail_1.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_1.Text = ""
            End If
        End If

        'brace stress and allowable brace stress values
        lblvpAx.Text = Format(mvpAx, "##0.0")
        lblvpip.Text = Format(mvpip, "##0.0")
        lblvpop.Text = Format(mvpop, "##0.0")

        lblvpaAx.Text = Format(mvpaAx, "##0.0")
        lblvpaip.Text = Format(mvpaip, "##0.0")
        lblvpaop.Text = Format(mvpaop, "##0.0")

        'Qq and Qf factors
        Lbl_q_0.Text = Format(mQqax, "##0.00")
        Lbl_q_1.Text = Format(mQqip, "##0.00")
        Lbl_q_2.Text = Format(mQqop, "##0.00")
        Lbl_q_3.Text = Format(mQfax, "##0.00")
        Lbl_q_4.Text = Format(mQfip, "##0.00")
        Lbl_q_5.Text = Format(mQfop, "##0.00")

        ' These run after the overlap message, so they overwrite it. When both Qf values are
        ' negative, the Qfop message is the one that stays.
        If (mQfip < 0) Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord Qfip is -ve, results invalid !!"
        End If
        If (mQfop < 0) Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord Qfop is -ve, results invalid !!"
        End If

        'chord and brace stress values
        lbl_chord_f_0.Text = Format(mChordfa, "##0.0")
        lbl_chord_f_1.Text = Format(mChordfip, "##0.0")
        lbl_chord_f_2.Text = Format(mChordfop, "##0.0")
        lbl_brace_f_0.Text = Format(mBracefa, "##0.0")
        lbl_brace_f_1.Text = Format(mBracefip, "##0.0")
        lbl_brace_f_2.Text = Format(mBracefop, "##0.0")

    End Sub


    ''' <summary>
    ''' The printer dialog is shown for both printing and preview. Cancelling it returns without
    ''' printing anything.
    ''' </summary>
    Private Sub PrintOutput()

        Dim oPrint As System.Drawing.Printing.PrintDocument
        oPrint = New System.Drawing.Printing.PrintDocument


        With PrintDialog1
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                oPrint.PrinterSettings.PrinterName = .PrinterSettings.PrinterName
                ' Margins are in hundredths of an inch, so this gives a 0.5 inch left margin.
                ' OriginAtMargins puts the drawing origin at the margin corner.
                oPrint.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(50, 10, 10, 10)
                oPrint.OriginAtMargins = True
            Else
                oPrint = Nothing
                Exit Sub
            End If
        End With

        AddHandler oPrint.PrintPage, AddressOf Print_Output


        If mIsPrintPreview Then
            With PrintPreviewDialog1
                .Document = oPrint
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With

        Else
            oPrint.Print()
        End If

        ' ShowDialog is modal, so the handler is removed only after the preview closes or Print
        ' returns.
        RemoveHandler oPrint.PrintPage, AddressOf Print_Output


    End Sub

End Class
