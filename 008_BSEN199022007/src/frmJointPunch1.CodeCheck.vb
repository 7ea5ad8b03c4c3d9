' The partial form checks a tubular X or Y joint. RunCodeCheck works out tau, beta and gamma from
' the brace and chord sizes, then calls the Qu, Qf, basic-strength, optional can and
' strength-check steps in a fixed order; each step writes shared m-prefixed fields and appends
' lines to the calculation log through AddCalcDetails. Display_results then copies those fields
' into labels, shows both interaction checks and puts the log text in txtCalcDetails. Setting
' GammaRj or GammaRq calls Recalculate_All, and PrintOutput prints or previews the form through
' Print_Output.
Partial Public Class frmJointPunch1
    Inherits System.Windows.Forms.Form



    'Representative strengths


    'Calculated values for the X-jntChord and Y-jntChord connection.

    Private WithEvents m_MruList As cMruList




    ''' <summary>
    ''' The value is only stored in mVersion; nothing here reads it back.
    ''' </summary>
    Public WriteOnly Property Version() As String
        Set(ByVal value As String)
            mVersion = value
        End Set
    End Property

    ''' <summary>
    ''' mGammaRj divides every representative strength in c14_3_2_Basic_strength, and each
    ''' assignment calls Recalculate_All at once.
    ''' </summary>
    Public WriteOnly Property GammaRj() As Double
        Set(ByVal value As Double)
            mGammaRj = value
            'Update values
            Recalculate_All()
        End Set
    End Property

    ''' <summary>
    ''' Like GammaRj, each assignment stores the factor and then calls Recalculate_All straight
    ''' away.
    ''' </summary>
    Public WriteOnly Property GammaRq() As Double
        Set(ByVal value As Double)
            mGammaRq = value
            'Update values
            Recalculate_All()
        End Set
    End Property
#Region "Calculate module"

    ''' <summary>
    ''' The step order matters: the Q and Qf routines depend on tau, beta and gamma, the basic
    ''' strength multiplies the Q terms, and the strength check divides the loads by the design
    ''' strengths set in the earlier steps.
    ''' </summary>
    Private Sub RunCodeCheck()
        ' Example: brace T 10 and chord T 20 give tau 0.5; brace D 300 and chord D 600 give beta
        ' 0.5, and gamma = 600/(2*20) = 15. All of these are Double divisions, so a zero chord
        ' size gives Infinity or NaN rather than an exception.
        mTau = mBraceT / mChordT
        mBeta = mBraceD / mChordD
        mGamma = mChordD / (2 * mChordT)

        Dim strTemp As String = "Joint parameters"
        AddCalcDetails(strTemp)
        strTemp = mchrBeta & " = d/D = " & Format(mBeta, "0.00")
        AddCalcDetails(strTemp)
        strTemp = mchrGamma & " = D/2T = " & Format(mGamma, "0.00")
        AddCalcDetails(strTemp)
        strTemp = mchrtau & " = t/T = " & Format(mTau, "0.00") & vbNewLine
        AddCalcDetails(strTemp)

        CheckDataValidity()

        'Get the Q and Qf terms that are used in the rest of the calcs
        'Qu and Qf are functions of:
        'tau, beta, gamma, theta

        c14_3_3_strength_Qu()

        ' Qf comes after Qu and before the basic strength, because c14_3_2_Basic_strength
        ' multiplies both terms.
        c14_3_4_chord_Qf()

        '14.3.2 Basic strength
        'Eqns 14.3-1,2,10,11
        c14_3_2_Basic_strength()

        '14.3.5 Strength of X- and Y-joints with cans
        'Chord can 14.3-14,15,16
        If mHaveChordCan Then
            ' The can step runs only when mHaveChordCan is set, and always after the basic
            ' strength it follows.
            c14_3_5_XY_cans()
        End If

        '14.3.6 Strength check
        'Uj (joint SLS) 14.3-13
        'Ub Eqn 14.3-17
        c14_3_6_strength_check()
    End Sub
    ''' <summary>
    ''' Builds the three interaction ratios for axial load, in-plane moment and out-of-plane moment,
    ''' whose sum Uj is tested against 1.0 and against Ub/γZj.
    ''' </summary>
    Private Sub c14_3_6_strength_check()
        Dim strTemp As String = "14.3.6 Strength check"
        AddCalcDetails(strTemp)

        ' A negative axial load is taken as tension. A load of exactly zero takes the compression
        ' branch and gives a ratio of 0. Example: Pb = -200 with Pd_T = 800 gives |-0.25| = 0.25.
        If mBracePb < 0.0 Then  'tension
            mIR1 = Math.Abs(mBracePb / mPd_T)
            strTemp = "Brace axial load is tension, use brace axial strength"
            AddCalcDetails(strTemp)
            strTemp = "based on Qu(axial tension)."
            AddCalcDetails(strTemp)
            strTemp = "Pb/Pd = " & Format(mIR1, "0.000")
            AddCalcDetails(strTemp)
        Else 'compression
            mIR1 = mBracePb / mPd_C
            strTemp = "Brace axial load is compression, use brace axial strength"
            AddCalcDetails(strTemp)
            strTemp = "based on Qu(axial compression)."
            AddCalcDetails(strTemp)
            strTemp = "Pb/Pd = " & Format(mIR1, "0.000")
            AddCalcDetails(strTemp)
        End If
        ' Squaring drops the sign of the in-plane moment. The out-of-plane term below uses its
        ' magnitude.
        mIR2 = (mBraceMbipb / mMd_ipb) ^ 2
        mIR3 = Math.Abs(mBraceMbopb / mMd_opb)

        ' The 14.3-12 limit is fixed at 1.0, while the 14.3-13 limit below depends on the inputs.
        mIR14_3_12 = 1.0   'required value

        strTemp = "(Mb/Md)^2 ipb  = " & Format(mIR2, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Mb/Md     opb  = " & Format(mIR3, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Uj (Total IR)  = " & Format((mIR1 + mIR2 + mIR3), "0.000") & vbNewLine
        AddCalcDetails(strTemp)

        strTemp = "Uj tests"
        AddCalcDetails(strTemp)
        strTemp = "(14.3-12) All joints"
        AddCalcDetails(strTemp)
        strTemp = "Uj <= 1"
        AddCalcDetails(strTemp)

        ' Example: Ub 0.9 with γZj 1.1 gives a limit of 0.818.
        mIR14_3_13 = mUbrace / mGammaZj
        strTemp = "(14.3-13) All critical joints"
        AddCalcDetails(strTemp)
        strTemp = "Uj <= Ub/" & mchrGamma & "Zj = " & mUbrace & "/" & mchrGamma & "Zj = " & Format(mIR14_3_13, "0.000")
        AddCalcDetails(strTemp)

        ' The caps are applied after the log lines are written, so the log shows the raw ratios
        ' while the labels show at most 99.99 each, which makes a summed total of at most 299.97.
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
    End Sub
    ''' <summary>
    ''' Strength = Fy·T²·Qu·Qf/sin θ, with θ in radians because Math.Sin is used. The axial forms
    ''' scale by 0.001 to kN, and the moment forms add the brace diameter and scale by 0.000001.
    ''' Example: Fy 355, T 20, QuT 10, Qfax 1 and θ 90° give 355·400·10·0.001 = 1420.
    ''' </summary>
    Private Sub c14_3_2_Basic_strength()
        '14.3.2 Basic strength
        'Eqns 14.3-1,2,10,11
        mPuj_T = mChordFy * mChordT ^ 2 * mQuT * mQfax * 0.001 / Math.Sin(mTheta)
        mPuj_C = mChordFy * mChordT ^ 2 * mQuC * mQfax * 0.001 / Math.Sin(mTheta)
        mMuj_ip = mChordFy * mChordT ^ 2 * mBraceD * mQuip * mQfip * 0.000001 / Math.Sin(mTheta)
        mMuj_op = mChordFy * mChordT ^ 2 * mBraceD * mQuop * mQfop * 0.000001 / Math.Sin(mTheta)

        ' Design strength is the representative strength divided by mGammaRj; for example,
        ' 1420/1.1 gives about 1290.9.
        mPd_T = mPuj_T / mGammaRj
        mPd_C = mPuj_C / mGammaRj
        mMd_ipb = mMuj_ip / mGammaRj
        mMd_opb = mMuj_op / mGammaRj

        Dim strTemp As String = "14.3.2 Basic strength"
        AddCalcDetails(strTemp)
        strTemp = "14.3-1,2 Joint representative strength"
        AddCalcDetails(strTemp)
        strTemp = "Puj   C   = " & Format(mPuj_C, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Puj   T   = " & Format(mPuj_T, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Muj   ipb = " & Format(mMuj_ip, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Muj   opb = " & Format(mMuj_op, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Joint design strengths, before any can corrections"
        AddCalcDetails(strTemp)
        strTemp = "Pd (C) = " & Format(mPd_C, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Pd (T) = " & Format(mPd_T, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Md ipb   = " & Format(mMd_ipb, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "Md opb   = " & Format(mMd_opb, "0.000")
        AddCalcDetails(strTemp)
        strTemp = mchrGamma & "Rj = " & Format(mGammaRj, "0.00") & vbNewLine
        AddCalcDetails(strTemp)
    End Sub
    ''' <summary>
    ''' Computes the chord squash load and plastic moment from the full circular-tube section.
    ''' </summary>
    Private Sub CalcChordRepresentativeStrength()
        Dim Ac As Double
        Dim Ic As Double
        Dim Zc As Double

        ' Example: D 600 and T 20 give π/4·(360000 − 313600) ≈ 36442.5 mm², so with Fy 355 Py ≈
        ' 12937.1 kN.
        Ac = Math.PI / 4.0 * (mChordD ^ 2 - (mChordD - 2.0 * mChordT) ^ 2)
        Ic = Math.PI / 64.0 * (mChordD ^ 4 - (mChordD - 2 * mChordT) ^ 4)
        Zc = Ic * 2.0 / mChordD
        Dim Scx As Double
        ' This is the tube plastic modulus (D³ − (D−2T)³)/6; D 600 and T 20 give about 6,730,667
        ' mm³, so Mp ≈ 2389.4 kN·m at Fy 355.
        Scx = (mChordD ^ 3 - (mChordD - 2.0 * mChordT) ^ 3) / 6.0
        'Convert N to kN
        mPy = Ac * mChordFy / 1000.0
        mMp_ipb = Scx * mChordFy / 1000000.0
        ' A circular section is the same about both axes, so the out-of-plane value copies the
        ' in-plane value.
        mMp_opb = mMp_ipb

        Dim strTemp As String
        If mHaveChordCan Then
            strTemp = "(14.3-10) Chord strength, using Tcan for chord"
            AddCalcDetails(strTemp)
        Else
            strTemp = "(14.3-10) Chord strength"
            AddCalcDetails(strTemp)
        End If
        strTemp = "Chord Fy = " & mChordFy
        AddCalcDetails(strTemp)
        strTemp = "Chord area = " & Format(Ac, "#,0.0") & "  Py = " & Format(mPy, "0.0")
        AddCalcDetails(strTemp)
        strTemp = "Chord plastic mod = " & Format(Scx, "#,0.0") & "   Mp = " & Format(mMp_ipb, "0.0")
        AddCalcDetails(strTemp)
        strTemp = vbNewLine
        AddCalcDetails(strTemp)
    End Sub
    ''' <summary>
    ''' Elastic axial and bending stresses for the brace and chord, using the area and the elastic
    ''' modulus 2I/D of each tube.
    ''' </summary>
    Public Sub Calc_member_stresses_nu()

        Dim brAc As Double
        Dim bIc As Double
        Dim bZc As Double

        Dim chAc As Double
        Dim chIc As Double
        Dim chZc As Double

        brAc = Math.PI / 4.0 * (mBraceD ^ 2 - (mBraceD - 2.0 * mBraceT) ^ 2)
        bIc = Math.PI / 64.0 * (mBraceD ^ 4 - (mBraceD - 2.0 * mBraceT) ^ 4)
        bZc = bIc * 2.0 / mBraceD

        chAc = Math.PI / 4.0 * (mChordD ^ 2 - (mChordD - 2.0 * mChordT) ^ 2)
        chIc = Math.PI / 64.0 * (mChordD ^ 4 - (mChordD - 2.0 * mChordT) ^ 4)
        chZc = chIc * 2.0 / mChordD

        ' A zero or negative section property, such as T = 0 giving zero area, sends only a red
        ' message to lblerror. In that case the stress fields are not updated and keep their
        ' earlier values.
        If brAc <= 0.0 Or bIc <= 0.0 Or bZc <= 0.0 Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Brace input data are inconsistant"
        ElseIf chAc <= 0.0 Or chIc <= 0.0 Or chZc <= 0.0 Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord input data are inconsistant"
        Else
            ' Loads are scaled from kN to N and moments from kN·m to N·mm, so each stress comes
            ' out in N/mm² when the sizes are in mm.
            mBracefa = mBracePb * 1000.0 / brAc
            mBracefip = (mBraceMbipb * 1000000.0) / bZc
            mBracefop = (mBraceMbopb * 1000000.0) / bZc

            mChordfa = mChordPc * 1000.0 / chAc
            mChordfip = (mChordMcip * 1000000.0) / chZc
            mChordfop = (mChordMcop * 1000000.0) / chZc

            Dim strTemp As String

            If mHaveChordCan Then
                strTemp = "Section Stresses, using Tcan for chord"
                AddCalcDetails(strTemp)
            Else
                strTemp = "Section Stresses,"
                AddCalcDetails(strTemp)
            End If

            strTemp = "Brace A = " & Format(brAc, "#,0.0") & "   I = " & Format(bIc, "#,0.0") & "   Z el = " & Format(bZc, "#,0.0")
            AddCalcDetails(strTemp)
            strTemp = "Chord A = " & Format(chAc, "#,0.0") & "   I = " & Format(chIc, "#,0.0") & "   Z el = " & Format(chZc, "#,0.0")
            AddCalcDetails(strTemp)
            strTemp = "Brace fn.Sd = " & Format(mBracefa, "0.0") & "   fmy.Sd = " & Format(mBracefip, "0.0") & "   fmz.Sd = " & Format(mBracefop, "0.0")
            AddCalcDetails(strTemp)
            strTemp = "Chord fn.Sd = " & Format(mChordfa, "0.0") & "   fmy.Sd = " & Format(mChordfip, "0.0") & "   fmz.Sd = " & Format(mChordfop, "0.0")
            AddCalcDetails(strTemp)
            strTemp = vbNewLine
            AddCalcDetails(strTemp)

        End If
    End Sub

#End Region


#Region "Display results"
    'Display all results
    Public Sub Display_results()
        ' Display_results only reads fields, so it shows stale values unless the calculation
        ' routines have run first.
        img_tor.Visible = True
        img_beta.Visible = True
        img_gamma.Visible = True

        'Display the SET symbols
        lbl_sym_0.Text = Format(mTau, "#0.00")
        lbl_sym_1.Text = Format(mBeta, "#0.00")
        lbl_sym_2.Text = Format(mGamma, "#0.00")

        'Display the Q & Qf terms
        Lbl_q_0.Text = Format(mQuT, "##0.00")
        Lbl_q_1.Text = Format(mQuC, "##0.00")
        Lbl_q_2.Text = Format(mQuip, "##0.00")
        Lbl_q_3.Text = Format(mQuop, "##0.00")

        Lbl_q_5.Text = Format(mQfax, "##0.000")
        Lbl_q_6.Text = Format(mQfip, "##0.000")
        Lbl_q_7.Text = Format(mQfop, "##0.000")

        ' A Qf of zero or less is still shown, but an error message warns that the results do not
        ' hold.
        If mQfax <= 0.0 Or mQfip <= 0.0 Or mQfop <= 0.0 Then
            DisplayError("Chord parameter qA is large. Qf -ve" & vbNewLine _
                  & "Results are invalid.")
        End If

        'Display the design capacities
        lbl_cap_0.Text = Format(mPd_T, "0.00")
        lbl_cap_1.Text = Format(mPd_C, "0.00")
        lbl_cap_2.Text = Format(mMd_ipb, "0.00")
        lbl_cap_3.Text = Format(mMd_opb, "0.00")

        Dim IR As Double
        lblPass_Fail_0.Visible = True

        'Display the interaction ratios
        lbl_IR_0.Text = "(14.3-12)"
        lbl_IR_1.Text = "(14.3-13)"

        ' The sum uses the ratios after the 99.99 cap, so it can differ from the Uj total written
        ' to the log.
        IR = mIR1 + mIR2 + mIR3

        lbl_IRout_0.Text = Format(mIR1, "#0.00") & " + "
        lbl_IRout_1.Text = Format(mIR2, "#0.00") & " + "
        lbl_IRout_2.Text = Format(mIR3, "#0.00") & " = "
        lbl_IRout_3.Text = Format(IR, "#0.00")
        lbl_IRout_4.Text = " <= " & mIR14_3_12
        ' The same total is checked twice: once against the fixed 1.0 limit here, and once below
        ' against the Ub/γZj limit from the strength check.
        DisplayPassFail(lblPass_Fail_0, IR, mIR14_3_12)

        lbl_IRout_5.Text = Format(mIR1, "#0.00") & " + "
        lbl_IRout_6.Text = Format(mIR2, "#0.00") & " + "
        lbl_IRout_7.Text = Format(mIR3, "#0.00") & " = "
        lbl_IRout_8.Text = Format(IR, "#0.00")
        lbl_IRout_9.Text = " <= " & Format(mIR14_3_13, "0.00")

        DisplayPassFail(lblPass_Fail_1, IR, mIR14_3_13)
        ' The full calculation log built by AddCalcDetails is shown in one text box.
        txtCalcDetails.Text = mCalcDetails

    End Sub


    ''' <summary>
    ''' The routine prints or previews only after the print dialog returns OK; a cancel leaves
    ''' without printing.
    ''' </summary>
    Private Sub PrintOutput(IsPrintPreview As Boolean)

        'Print the form
        Dim MyPrintDocument As New Drawing.Printing.PrintDocument
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            MyPrintDocument.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' PrintDocument margins are in hundredths of an inch. OriginAtMargins puts the drawing
            ' origin at the top-left margin.
            MyPrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(50, 10, 10, 10)
            MyPrintDocument.OriginAtMargins = True
        Else
            MyPrintDocument = Nothing
            Exit Sub
        End If

        ' The PrintPage handler is attached just for this call and removed afterwards, so repeated
        ' prints do not stack handlers.
        AddHandler MyPrintDocument.PrintPage, AddressOf Print_Output
        If IsPrintPreview = True Then
            PrintPreviewDialog1.Document = MyPrintDocument
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' The preview dialog is modal, so the handler stays attached while pages render and is
            ' removed only after the preview closes.
            PrintPreviewDialog1.ShowDialog()
        Else
            MyPrintDocument.Print()
        End If
        RemoveHandler MyPrintDocument.PrintPage, AddressOf Print_Output

    End Sub


#End Region

End Class
