Partial Friend Class frmApiPunchLRFD_1
    Inherits System.Windows.Forms.Form

    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Reads the chord stresses set by Calc_member_stresses, so that must run first for the current
    ''' loads.
    ''' </summary>
    Public Sub Calc_member_cap()
        '
        '  all units stress in ksi
        'sub to calc the allow stress in the chord and brace due to loads
        'chord is at the max load face Qf
        'tau  = ratio of brace wall thick over chord wall thick
        'beta = ratio of brace OD over chord OD
        '       beta must be >= 0.2  so D for the brace must be greater or
        '       equal to 0.2D of the chord
        'gamma = chord buldge factor D / 2t for the chord
        'since qu depends on L and r they have been included in it
        'if this is ever upgraded to more loads they would have to be reinstated
        '  into the Qu equations
        'call here the axial,ob M , ip M wll be used here

        ' begin testing to see iof Qgap can be > 1.0 for XY joints
        mIR1 = 0.0#
        mIR2 = 2.0#
        mIR3 = 0.0#
        mIR4 = 0.0#
        mIR5 = 0.0#
        mTau = mBraceT / mChordT
        mBeta = mBraceD / mChordD
        mGamma = mChordD / (2.0# * mChordT)
        ' For non-K joints the gap is zeroed, so Qgap becomes 1.8.
        If mJointType <> "K" Then
            mGap = 0
        End If
        '   note mcvP and mcvM have the units cancelled
        '   if it ever shows up it is not 1.0 then up the labels
        Select Case mJointType
            Case "K"
                ' Both branches give 0.95, so for K joints the sign of the brace axial load does
                ' not change phi.
                If mBraceAx < 0 Then
                    mPhi_j_ax = 0.95
                Else
                    '   v.3.2.7.7 mtau > was used instead of mbeta
                    mPhi_j_ax = 0.95
                End If
                mPhi_j_ip = 0.95
                mPhi_j_op = 0.95
            Case "T/Y"
                ' A negative brace axial load takes 0.90 here, a positive one 0.95.
                If mBraceAx < 0 Then
                    mPhi_j_ax = 0.9
                Else
                    mPhi_j_ax = 0.95
                End If
                mPhi_j_ip = 0.95
                mPhi_j_op = 0.95
            Case "X", "Xwith"
                If mBraceAx < 0 Then
                    mPhi_j_ax = 0.9
                Else
                    mPhi_j_ax = 0.95
                End If
                mPhi_j_ip = 0.95
                mPhi_j_op = 0.95
            Case Else
                ' End stops the whole application, not just this sub. The joint type must be "K",
                ' "T/Y", "X" or "Xwith".
                MsgBox("Fall through in phi_j, sub Calc_Allow_stress")
                End
        End Select
        '   include fut/fy for the chord by limiting fy to 2/3*fut
        If mChordFut * 2 / 3 < mChordFy Then
            ' For example, Fut 60 and Fy 50 give 40, which is below 50, so 40 is used and the flag
            ' is set.
            mChordFmin = mChordFut * 2 / 3
            mflagFut = True
        Else
            mChordFmin = mChordFy
            mflagFut = False
        End If
        '   dont need this test since it shoudl already be caught
        '   but here now
        If mUserSetA = False Then
            ' The chord counts as in tension when axial plus resultant bending stress is below
            ' zero. Then every Qf is 1 and A is not computed.
            If (mChordfa + Math.Sqrt((mChordfip ^ 2.0#) + (mChordfop ^ 2.0#))) < 0 Then
                mQfax = 1.0#
                mQfip = 1.0#
                mQfop = 1.0#
                mChord_A = "tension"
                mChordTension = True
            Else
                Dim ParamI As Double
                ' For example, fa 10, no bending, phi_q 0.95, Fmin 36 gives A = 0.292; with gamma
                ' 24, Qfax = 1 - 0.72*0.0855 = 0.938.
                ParamI = Math.Sqrt(mChordfa ^ 2.0# + mChordfip ^ 2.0# + mChordfop ^ 2.0#)
                ParamI = ParamI / (mPhi_q * mChordFmin)
                mChord_A = ParamI
                mQfax = 1.0# - 0.03 * mGamma * ParamI ^ 2.0#
                mQfip = 1.0# - 0.045 * mGamma * ParamI ^ 2.0#
                mQfop = 1.0# - 0.021 * mGamma * ParamI ^ 2.0#
                mChordTension = False
            End If
        Else
            Dim ParamI As Double
            ' Val returns 0 for text that does not start with a number, which makes every Qf 1.
            ParamI = Val(txt_chord_A.Text)
            mChord_A = ParamI
            mQfax = 1.0# - 0.03 * mGamma * ParamI ^ 2.0#
            mQfip = 1.0# - 0.045 * mGamma * ParamI ^ 2.0#
            mQfop = 1.0# - 0.021 * mGamma * ParamI ^ 2.0#
            mChordTension = False
        End If
        '
        '   start the Qbeta test
        '   Qgap can be > 1.0 here so include it here
        '   allow the y,k, and x modes to go < 1 gap values
        '   the type of test should be automatic for x and y ( mGap = 0 )
        '
        If mBeta <= 0.6 Then
            mQbeta = 1.0#
        Else
            mQbeta = 3.0# / 10.0# / (mBeta * (1.0# - 0.833 * mBeta))
        End If
        'gamma > 20 a0nd no Qgap test
        If mGamma <= 20.0# Then
            ' For example, gap 2 and T 1 gives 1.6. The result is floored at 1.0 below, and only K
            ' axial uses it.
            mQgap = 1.8 - 0.1 * mGap / mChordT
        Else
            mQgap = 1.8 - 4.0# * mGap / mChordD
        End If
        If mQgap < 1.0 Then
            mQgap = 1.0#
        End If
        'Qu depends on L and r which are set on frm(4) at the moment
        Select Case mJointType
            Case "K"
                mQuax = (3.4 + 19.0 * mBeta) * mQgap
                mQuip = (3.4 + 19.0 * mBeta)
                mQuop = (3.4 + 7.0 * mBeta) * mQbeta
            Case "T/Y"
                mQuax = 3.4 + 19.0 * mBeta
                mQuip = 3.4 + 19.0 * mBeta
                mQuop = (3.4 + 7 * mBeta) * mQbeta
            Case "X"
                ' For X joints a negative brace axial load uses 19*beta without Qbeta; a positive
                ' one uses 13*beta scaled by Qbeta.
                If mBraceAx < 0 Then
                    mQuax = 3.4 + 19.0 * mBeta
                Else
                    mQuax = (3.4 + 13 * mBeta) * mQbeta
                End If
                mQuip = 3.4 + 19.0 * mBeta
                mQuop = (3.4 + 7 * mBeta) * mQbeta
            Case "Xwith"
                mQuax = 3.4 + 19.0 * mBeta
                mQuip = 3.4 + 19.0 * mBeta
                mQuop = (3.4 + 7 * mBeta) * mQbeta
            Case Else
                MsgBox("Fall through in Qu, sub Calc_member_cap")
                End
        End Select
        ' mTheta goes to Math.Sin, so it must be in radians. Capacity is Fmin*T^2*Qu*Qf/sin theta,
        ' divided by mcvP for units.
        mPuj_ax = mChordFmin * mChordT ^ 2.0# * mQuax * mQfax /
                       Math.Sin(mTheta) / mcvP
        '       when cvM is set to 12.0 then cvM is inin / lkip   no need to mult it
        mMuj_ip = mChordFmin * mChordT ^ 2.0# * 0.8 * mBraceD * _
                 mQuip * mQfip / Math.Sin(mTheta) / mcvM
        '       cvM not needed also
        mMuj_op = mChordFmin * mChordT ^ 2.0# * 0.8 * mBraceD * _
                  mQuop * mQfop / Math.Sin(mTheta) / mcvM
        If mOverlap Then
            Dim p_tmp1, p_tmp2, p6_2, p_dia_olap, p_overlap As Double
            mBraceAx_perp = mBraceAx * Math.Sin(mTheta)
            '     = Puj in axial * sinTheta(between brace and chord)
            'eq. E.3-7
            'here the angle theta( which defines the brace cut angle),
            'is related to the thickness of the chord and
            'the thickness of the brace by the eq given
            'API RP 2A-LRFD (1st ed.) equ. E.3.7
            p_tmp1 = mBraceD / mChordD
            ' Arcsine of beta in degrees, built from atan. Beta must stay below 1: at 1 the root
            ' is zero, and above 1 it is the root of a negative. For example, beta 0.5 gives 30
            ' degrees.
            p6_2 = (Math.Atan((p_tmp1) / (Math.Sqrt(-p_tmp1 * p_tmp1 + 1.0)))) * 180.0 / mPi
            ' This is the square of the arc on the chord wall spanned by that angle,
            ' pi*D/360*angle. For chord D 48 and 30 degrees the arc is about 12.57.
            p_tmp1 = Math.Pow(((mPi * mChordD) / 360.0 * (p6_2)), 2.0#)
            ' Square of the half-length of the brace footprint along the chord, d/(2 sin theta).
            p_tmp2 = Math.Pow((mBraceD / (2 * Math.Sin(mTheta))), 2.0#)
            ' Ellipse perimeter approximation pi*sqrt(2(a^2+b^2)) on the two half-axes above, used
            ' as the intersection length.
            p_dia_olap = mPi * Math.Sqrt(2.0# * (p_tmp1 + p_tmp2))
            ' Joint capacity shared over length L1, plus shear through mOlap_tw over L2. The sum
            ' is compared with the brace axial times sin theta, the part perpendicular to the
            ' chord.
            p_tmp1 = mPhi_j_ax * mPuj_ax * mOverlapL1 / p_dia_olap * Math.Sin(mTheta)
            p_tmp2 = 2.0# * mPhi_sh * mChordFmin * mOlap_tw * mOverlapL2 / mcvP
            p_overlap = p_tmp1 + p_tmp2
            ir_olap = mBraceAx_perp / p_overlap
        End If
        ' For example, Fy 50, gamma 24, tau 0.5, sin 1, Fmin 36 and beta 0.5 give 600/504 = 1.19.
        mIR1 = mBraceFy * mGamma * mTau * Math.Sin(mTheta) / (mChordFmin * (11.0 + 1.5 / mBeta))
        ' The absolute load is used here; the sign only matters earlier, for phi and Qu.
        mIR2 = Math.Abs(mBraceAx) / (mPhi_j_ax * mPuj_ax)
        ' Moments are made absolute, so the ratios are never negative; IR5 squares
        ' both.
        mIR3 = Math.Abs(mBraceMip) / (mPhi_j_ip * mMuj_ip)
        mIR4 = Math.Abs(mBraceMop) / (mPhi_j_op * mMuj_op)
        On Error GoTo L0
        ' For IR2 0 the term is 1 and for IR2 1 it is 0. For example, IR2 0.5 gives 0.707; with
        ' IR3 0.3 and IR4 0.4 the root is 0.5, so IR5 = 1 - 0.707 + 0.5 = 0.793.
        mIR5_1 = Math.Cos(3.14159265 / 2.0 * mIR2)
        On Error GoTo 0
        mIR5_2 = Math.Pow(((mIR3 ^ 2.0) + (mIR4 ^ 2.0)), 0.5)
        mIR5 = 1.0 - mIR5_1 + mIR5_2
        ' The caps run after IR5 is formed, so IR5 uses the uncapped parts; any ratio above 99
        ' shows as 99.
        If mIR1 > 99.0 Then mIR1 = 99.0
        If mIR2 > 99.0 Then mIR2 = 99.0
        If mIR3 > 99.0 Then mIR3 = 99.0
        If mIR4 > 99.0 Then mIR4 = 99.0
        If mIR5_1 > 99.0 Then mIR5_1 = 99.0
        If mIR5_2 > 99.0 Then mIR5_2 = 99.0
        If mIR5 > 99.0 Then mIR5 = 99.0
        If ir_olap > 99.0 Then ir_olap = 99.0
        Exit Sub
' Reached only from an error in the cosine step. The term is set to 99 and Resume Next carries on
' with the statement after it.
L0:
        mIR5_1 = 99.0#
        Resume Next
    End Sub


    ''' <summary>
    ''' Hollow circular section properties. Each stress is load times unit factor over area or
    ''' section modulus.
    ''' </summary>
    Public Sub Calc_member_stresses()
        '       finds the member section properties
        '       finds the input member stress in the hsc (that ether the users has selected
        '        or that has been ).
        '       data for chord and brace has been set in tne mJoint datatypes defined in frm()
        '       calc all input and output loads on the brace for the chord based on the brace instressing
        '   call here the axial, ob M , ip M will be used here
        Dim pi_brace_A, pi_brace_I, pi_brace_S As Double
        Dim pi_chord_A, pi_chord_I, pi_chord_S As Double
        pi_brace_A = (3.14159265 / 4.0#) * (mBraceD ^ 2.0# - (mBraceD - 2.0# * mBraceT) ^ 2.0#)
        pi_brace_I = (3.14159265 / 64.0#) * (mBraceD ^ 4.0# - (mBraceD - 2.0# * mBraceT) ^ 4.0#)
        pi_brace_S = pi_brace_I * 2.0# / mBraceD

        pi_chord_A = (3.14159265 / 4.0#) * (mChordD ^ 2.0# - (mChordD - 2.0# * mChordT) ^ 2.0#)
        pi_chord_I = (3.14159265 / 64.0#) * (mChordD ^ 4.0# - (mChordD - 2.0# * mChordT) ^ 4.0#)
        pi_chord_S = pi_chord_I * 2.0# / mChordD
        '       define the units at this level, in the output they will be displayed

        If pi_brace_A <= 0.0# Or pi_brace_I <= 0.0# Or pi_brace_S <= 0.0# Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Brace input data are inconsistant"
        ElseIf pi_chord_A <= 0.0# Or pi_chord_I <= 0 Or pi_chord_S <= 0.0# Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord input data are inconsistant"
        Else
            mBracefa = mBraceAx * mcvP / pi_brace_A
            mBracefip = mBraceMip * mcvM / pi_brace_S
            mBracefop = mBraceMop * mcvM / pi_brace_S

            mChordfa = mChordAx * mcvP / pi_chord_A
            mChordfip = mChordMip * mcvM / pi_chord_S
            mChordfop = mChordMop * mcvM / pi_chord_S

        End If
    End Sub

    Public Sub Display_results()
        lbl_sym_0.Text = Format(mTau, "#0.00")
        lbl_sym_1.Text = Format(mBeta, "#0.00")
        lbl_sym_2.Text = Format(mGamma, "#0.00")

        lbl_cap_1.Text = Format(mPhi_j_ax * mPuj_ax, "###0.0")
        lbl_cap_2.Text = Format(mPhi_j_ip * mMuj_ip, "###0.0")
        lbl_cap_3.Text = Format(mPhi_j_op * mMuj_op, "###0.0")

        Lbl_q_0.Text = Format(mQuax, "##0.00")
        Lbl_q_1.Text = Format(mQuip, "##0.00")
        Lbl_q_2.Text = Format(mQuop, "##0.00")

        Lbl_q_3.Text = Format(mQfax, "##0.000")
        Lbl_q_4.Text = Format(mQfip, "##0.000")
        Lbl_q_5.Text = Format(mQfop, "##0.000")

        lbl_chord_A.Text = Format(mChord_A, "#0.00")
        If mOverlap = False Then
            lblPass_Fail_0.Visible = True
            lblPass_Fail_1.Visible = True
            lblPass_Fail_2.Visible = True
            lblPass_Fail_3.Visible = True

            lbl_ir_0.Text = "eq  E.3-1  ="
            lbl_ir_1.Text = "eq  E.3-2  ="
            lbl_ir_2.Text = "eq  E.3-3   :"
            lbl_ir_3.Text = "eq  E.3-4  ="

            lblIR1.Text = Format(mIR1, "#0.00")
            lblIR2.Text = Format(mIR2, "#0.00")
            lblIR3.Text = "M ip =" & Format(mIR3, "#0.00")
            lblIR4.Text = "M op =" & Format(mIR4, "#0.00")
            lblIR5.Text = "1 - " & Format(mIR5_1, "#0.00") & " + "
            lblIR51.Text = Format(mIR5_2, "#0.00") & " = "
            lblIR52.Text = Format(mIR5, "#0.00")

            ' The test is strictly above 1.0, so a ratio of exactly 1.00 passes.
            If mIR1 > 1.0 Then
                lblPass_Fail_0.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_0.Text = "X"
            Else
                lblPass_Fail_0.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_0.Text = ""
            End If

            If mIR2 > 1.0 Then
                lblPass_Fail_1.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_1.Text = "X"
            Else
                lblPass_Fail_1.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_1.Text = ""
            End If

            ' Either moment ratio above 1 fails this shared row.
            If mIR3 > 1.0 Or mIR4 > 1.0 Then
                lblPass_Fail_2.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_2.Text = "X"
            Else
                lblPass_Fail_2.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_2.Text = ""
            End If

            If mIR5 > 1.0 Then
                lblPass_Fail_3.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_3.Text = "X"
            Else
                lblPass_Fail_3.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_3.Text = ""
            End If
        Else
            ' Overlapped joints show only the E.3-7 ratio, in row 2.
            lblPass_Fail_0.Visible = False
            lblPass_Fail_1.Visible = False
            lblPass_Fail_2.Visible = True
            lblPass_Fail_3.Visible = False

            '   only the P force is included in cap and load terms
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 255, 0))
            lblerror.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
            lblerror.Text = "NB moments must be 'insignificant'"

            lbl_ir_0.Text = "overlapped"
            lbl_ir_1.Text = "eq E.3-7"
            lbl_ir_2.Text = "Pbrace/Pcap"
            lbl_ir_3.Text = ""

            lblIR1.Text = ""
            lblIR2.Text = ""
            lblIR3.Text = " = "
            lblIR4.Text = Format(ir_olap, "#0.00")
            lblIR5.Text = ""
            lblIR51.Text = ""
            lblIR52.Text = ""

            If ir_olap > 1.0 Then
                lblPass_Fail_2.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                lblPass_Fail_2.Text = "X"
            Else
                lblPass_Fail_2.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                lblPass_Fail_2.Text = ""
            End If
        End If
        lbl_chord_f_0.Text = Format(mChordfa, "##0.00")
        lbl_chord_f_1.Text = Format(mChordfip, "##0.00")
        lbl_chord_f_2.Text = Format(mChordfop, "##0.00")

        lbl_brace_f_0.Text = Format(mBracefa, "##0.00")
        lbl_brace_f_1.Text = Format(mBracefip, "##0.00")
        lbl_brace_f_2.Text = Format(mBracefop, "##0.00")
    End Sub

    Public Sub StartUpMain()
        '       startup as the most current istance
        IsInitializing = True
        mAppName = "API RP2A LRFD, 1993/2003 Joint Punching"
        mVersion = "1.0.0"
        mVersionDate = "30 April 2007"

        Dim sAppTitle As String
        sAppTitle = "API RP 2A-WSD 20th ed 1993/2003:: Section 4 - Joint punching shear checks  "
        mVersion = "1.01"
        mVersionDate = "31 Oct 1996"
        mAppName = "API RP2A-LRFD Punching shear"
        sAppTitle = "API RP2A - LRFD  ::  Joint punching shear checks"
        '
        mGap = 0.0#
        '   by default
        mPhi_q = 0.95
        '   by default
        mPhi_sh = 0.8
        txtInput_14.Text = mGap
        lbl_ir_0.Text = "eq  E.3-1  ="
        lbl_ir_1.Text = "eq  E.3-2  ="
        lbl_ir_2.Text = "eq  E.3-3   :"
        lbl_ir_3.Text = "eq  E.3-4  ="
        lbl_olap_tw.Enabled = False
        txt_olap_tw.Enabled = False
        lbl_olap_L1.Enabled = False
        lbl_olap_L2.Enabled = False
        txt_olap_L1.Enabled = False
        txt_olap_L2.Enabled = False
        cmd_X_chords.Enabled = False
        ' Shown before Focus, since Focus has no effect on a control that is not visible.
        Me.Show()
        Me.Text = sAppTitle
        txtInput_0.Focus()
        IsInitializing = False
    End Sub

    Private Sub PrintOutput()
        If IsInitializing = True Then
            Exit Sub
        End If
        Dim PrintTool As New System.Drawing.Printing.PrintDocument()
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintTool.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, so the left one is half an inch.
            ' OriginAtMargins puts the drawing origin at the margin corner.
            PrintTool.DefaultPageSettings.Margins = New Drawing.Printing.Margins(50, 10, 10, 10)

            PrintTool.OriginAtMargins = True
        Else
            PrintTool = Nothing
            Exit Sub
        End If
        AddHandler PrintTool.PrintPage, AddressOf PrintPunchOutputInterface
        If mIsPrintPreview = True Then
            PrintPreviewDialog1.Document = PrintTool
            PrintPreviewDialog1.WindowState = System.Windows.Forms.FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintTool.Print()
        End If

        ' Print and the modal preview both return only after their pages are drawn, so the handler
        ' can be detached here.
        RemoveHandler PrintTool.PrintPage, AddressOf PrintPunchOutputInterface
    End Sub
    Private Sub PrintPunchOutputInterface(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        PrintPunchOutput(0, e)
    End Sub
End Class
