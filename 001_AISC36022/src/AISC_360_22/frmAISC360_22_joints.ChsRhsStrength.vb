Option Strict Off
Option Explicit On

Imports System.Math
Imports AISC_360_22.modAISC360_22
Imports CRSC
Imports UserData

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    'Combine load cases etc result
    'Combine load cases etc.

    'Results of HSS chord stresses

    Private Sub Calc_CHS_TYX()
        'CHS T Y X
        'Table K3.1 Factored axial strength of uniplanar T, Y and X connections
        'Also known as m2
        'Pc (K3-1)  see also figure K3-1
        Dim iC As Short
        Dim Pc1, Pc2 As Double
        Dim CalcK3_1 As Boolean
        Dim Angle_Theta As Double
        Dim msMessage As String

        CalcK3_1 = True

        ' Angles are stored in radians. Degrees are used only in the report.
        Angle_Theta = mTheta(1) * 180 / PI
        msMessage = "Table K3.1 CHS T, Y, X"
        AddCalcDetails(msMessage)
        msMessage = "β  = " & mBeta(1).ToString("0.00") & "      Ɵ = " & Angle_Theta.ToString("0.00")
        AddCalcDetails(msMessage)

        iC = 1
        ' (K3-1) needs the brace diameter strictly less than the chord inside diameter D - 2t.
        ' Otherwise only (K3-2) or (K3-3) is used.
        If mH(iC) < mH(0) - 2 * mt(0) Then ' Then condition is satisfied
            Pc1 = fnc_K3_1(iC)
            msMessage = "(K3-1) Pc = " & (Pc1 * mcvP).ToString("0.00")
            AddCalcDetails(msMessage)
        Else
            msMessage = "Db > (D-2t).  (K3-1) Is Not considered"
            AddCalcDetails(msMessage)
            CalcK3_1 = False
        End If

        'Pc (K3-2) or (K3-3)
        If mIs_TY Then
            Pc2 = fnc_K3_2(iC)
            msMessage = "(K3-2) Pc = " & (Pc2 * mcvP).ToString("0.00")
            AddCalcDetails(msMessage)
        Else
            Pc2 = fnc_K3_3(iC)
            msMessage = "(K3-3) Pc = " & (Pc2 * mcvP).ToString("0.00")
            AddCalcDetails(msMessage)
        End If


        'use the smaller value of Pc (K3-1) or Pc (K3-2) or (K3-3)

        If CalcK3_1 Then 'Calc_Pc1
            If Pc1 < Pc2 Then
                mP_c(iC) = Pc1
                mP_c_case(iC) = "(K3-1)"
            Else
                mP_c(iC) = Pc2
                If mIs_TY Then
                    mP_c_case(iC) = "(K3-2)"
                Else
                    mP_c_case(iC) = "(K3-3)"
                End If

            End If
        Else
            mP_c(iC) = Pc2
            If mIs_TY Then
                mP_c_case(iC) = "(K3-2)"
            Else
                mP_c_case(iC) = "(K3-3)"
            End If
        End If
        ' The end-distance factor is applied after the governing formula is chosen, so it scales
        ' whichever of (K3-1), (K3-2) or (K3-3) wins.
        mP_c(iC) *= mEndDistanceFactor
        msMessage = "Pc used = " & (mP_c(iC) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

    End Sub

    ''' <summary>
    ''' Qf for a circular chord. Tension on the connecting surface gives 1.
    ''' </summary>
    Private Function fnc_Qf_CHS_nu() As Double
        Dim Q As Double
        Dim msMessage As String
        msMessage = "U chord = " & mU_chord.ToString("0.00")
        AddCalcDetails(msMessage)
        If mConnectingSurfaceIsTension Then
            Q = 1
            msMessage = "Chord connecting surface Is In tension"
            AddCalcDetails(msMessage)
        Else
            ' The Min caps Q at 1. This matters when U is between -1 and 0, where the expression
            ' exceeds 1. Example: U = 0.5 gives 1 - 0.3 × 0.5 × 1.5 = 0.775.
            Q = Math.Min(1 - 0.3 * mU_chord * (1 + mU_chord), 1)
            msMessage = "Chord connecting surface Is In compression"
            AddCalcDetails(msMessage)

        End If
        ' The value is only returned. mQf is read by the K3 and K4 formulas, so it must be set
        ' before they run.
        Return Q
    End Function

    'This is 1D array of P_c values
    Private Function fnc_K3_1(i As Short) As Double
        'Table K3.1 Pc (K3-1)
        'used for base material failure of the circular hollow chord caused by circular hollow branch
        Dim To_Check As Double
        'Strength of a circular HSS brace to circular HSS chord connection 
        'with adequate branch and chord material strengths
        To_Check = 0.6 * mFy(0) * mt(0) * PI * mH(i) * (1 + Sin(mTheta(i))) / (2 * Sin(mTheta(i)) ^ 2)
        ' Any method string other than "LRFD" is treated as ASD. This formula uses φ = 0.95 and Ω
        ' = 1.58, unlike the 0.9 and 1.67 of (K3-2) to (K3-4).
        If mDesignMethod = "LRFD" Then
            fnc_K3_1 = 0.95 * To_Check
        Else
            fnc_K3_1 = To_Check / 1.58
        End If
    End Function

    'This is 1D array of P_c values
    Private Function fnc_K3_2(i As Short) As Double
        'Pc (K3-2)
        Dim To_Check As Double
        'Table K3.1 Pc(K3-2) TYX
        To_Check = 1 / Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (3.1 + 15.6 * mBeta(i) ^ 2) * mGamma ^ 0.2 * mQf

        If mDesignMethod = "LRFD" Then
            fnc_K3_2 = 0.9 * To_Check
        Else
            fnc_K3_2 = To_Check / 1.67
        End If
    End Function

    'This is 1D array of P_c values
    Private Function fnc_K3_3(i As Short) As Double
        'Pc (K3-3)
        Dim To_Check As Double
        ' The factor 5.7 / (1 - 0.81β) grows with β: β = 0.5 gives 9.6 and β = 1 gives 30. It
        ' stays positive for β up to 1.
        To_Check = (1 / Sin(mTheta(i))) * (mFy(0) * mt(0) ^ 2) * 5.7 / (1 - 0.81 * mBeta(i)) * mQf

        If mDesignMethod = "LRFD" Then
            fnc_K3_3 = 0.9 * To_Check
        Else
            fnc_K3_3 = To_Check / 1.67
        End If
    End Function

    'This is a 1D array of P_c values for mk connections
    Private Function fnc_K3_4(i As Short, Qg As Double) As Double
        'Pc (K3-4) 
        Dim To_Check As Double
        To_Check = 1 / Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (2 + 11.33 * mH(i) / mH(0)) * Qg * mQf

        If mDesignMethod = "LRFD" Then
            fnc_K3_4 = 0.9 * To_Check
        Else
            fnc_K3_4 = To_Check / 1.67
        End If
    End Function

    Private Sub Calc_CHS_K()
        'CHS K
        'Table K3.1  K Connections
        'Pc (K3-4) and (K3-5)  These will always give the compression brace (K3-4) and tension brace (K3-5)
        'see also figure K3-2 for compression check
        'see also figure K3-3 for tension check
        Dim K3_1, K3_4A, K3_4B, K3_5 As Double
        Dim ic, it As Short
        Dim cMsg As cMessageJoint
        Dim Qg As Double
        Dim msMessage As String

        msMessage = "Table K3.1 CHS K "
        AddCalcDetails(msMessage)

        Qg = fnc_Qg_CHS()
        msMessage = "Qg = " & Qg.ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Gap = " & (mGap * mcvL).ToString("0.00") & " gap is -ve for overlapped K"
        AddCalcDetails(msMessage)

        'Determine compression side bracing and tension bracing
        'For rectangular bracing - the bracing are already sorted out by CHS_K()
        '                          before calling this function
        If mP_r(1) > 0 Then
            ic = 1
            it = 2
        Else
            ic = 2
            it = 1
        End If
        m_CHS_K_CompressionBrace = ic
        m_CHS_K_TensionBrace = it

        'K3_4A = Pc compression brace
        K3_4A = fnc_K3_4(ic, Qg)
        mP_c(ic) = K3_4A
        mP_c_case(ic) = "(K3-4)"
        'K3_5 = Pc tension brace
        K3_5 = mP_c(ic) * Sin(mTheta(ic)) / Sin(mTheta(it))
        mP_c(it) = K3_5
        mP_c_case(it) = "(K3-5)"

        msMessage = "Compression brace is brace " & CStr(ic)
        AddCalcDetails(msMessage)
        msMessage = " Pc.c = " & (mP_c(ic) * mcvP).ToString("0.00") & "    " & mP_c_case(ic)
        AddCalcDetails(msMessage)
        msMessage = "Tension brace is brace " & CStr(it)
        AddCalcDetails(msMessage)
        msMessage = " Pc.t = " & (mP_c(it) * mcvP).ToString("0.00") & "    " & mP_c_case(it)
        AddCalcDetails(msMessage)

        msMessage = "Check Pc Using K(3-1)"
        AddCalcDetails(msMessage)

        'Pc(K3-1) or Pc(K3-2) or (K3-3) for both compression and tension 
        'use the smaller value by comparing compression and tension of the 3 formula

        If Not mIs_Kolap Then
            'Pc (K3-1) 
            If mH(ic) < mH(0) - 2 * mt(0) Then
                K3_1 = fnc_K3_1(ic)
                msMessage = "Comp. brace (K3_1)  Pc = " & (K3_1 * mcvP).ToString("0.00")
                AddCalcDetails(msMessage)
            Else
                K3_1 = -1
                msMessage = "Comp. brace (K3_1) Not applicable. Db > D-2t"
                AddCalcDetails(msMessage)
            End If

            If mH(it) < mH(0) - 2 * mt(0) Then
                K3_4B = fnc_K3_1(it)
                msMessage = "Ten. brace (K3_1)  Pc = " & (K3_4B * mcvP).ToString("0.00")
                AddCalcDetails(msMessage)
            Else
                K3_4B = -1
                msMessage = "Ten. brace (K3_1) Not applicable. Db > D-2t"
                AddCalcDetails(msMessage)
            End If

            'Comparing K3-1, K3-2, K3-3 with K3-4 and K3-5
            If K3_1 >= 0 AndAlso K3_1 < mP_c(ic) Then
                mP_c(ic) = K3_1
                mP_c_case(ic) = "(K3-1)"
            End If
            If K3_4B >= 0 AndAlso K3_4B < mP_c(it) Then
                mP_c(it) = K3_4B
                mP_c_case(it) = "(K3-1)"
            End If
        End If

        'Adjust P_c for end distance
        mP_c(ic) *= mEndDistanceFactor
        mP_c(it) *= mEndDistanceFactor
        msMessage = "Pc values used are:"
        AddCalcDetails(msMessage)
        msMessage = "  Pc.compression brace = " & (mP_c(ic) * mcvP).ToString("0.00") & "    " & mP_c_case(ic)
        AddCalcDetails(msMessage)
        msMessage = "  Pc.tension brace = " & (mP_c(it) * mcvP).ToString("0.00") & "    " & mP_c_case(it)
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

    End Sub
    Private Function fnc_Qg_CHS()
        'Pc(K3-4) and Pc(K3-5)
        Dim Qg As Double
        ' Gap term: at mGap = 2.66 × mt(0) the exponent is zero, the denominator is 2 and Qg =
        ' γ^0.2 × (1 + 0.012 γ^1.2). A larger gap drives Qg down toward γ^0.2. A negative
        ' (overlap) gap pushes it toward γ^0.2 × (1 + 0.024 γ^1.2).
        Qg = mGamma ^ 0.2 * (1 + (0.024 * mGamma ^ 1.2) / (Math.Exp(0.5 * mGap / mt(0) - 1.33) + 1))
        Return Qg
    End Function

    Private Sub Calc_CHS_Moments() 'CHS
        'In plane and Out of plane bending 
        'rectangular brace on circular chord connections
        'Table K4-1
        Dim i As Short
        Dim M1, M2 As Double
        Dim cMsg As cMessageJoint
        Dim msMessage As String

        msMessage = "Table K4.1 CHS T, Y or X "
        AddCalcDetails(msMessage)
        'In-plane and Out-of-plane bending
        'K4-1 and K4-2,   Type m5 
        i = 1
        M1 = fnc_K4_1(i)
        M2 = fnc_K4_2(i)

        If M1 < M2 Then
            mMc_ip(i) = M1
            mMc_ip_case(i) = "(K4-1)"
        Else
            mMc_ip(i) = M2
            mMc_ip_case(i) = "(K4-2)"
        End If
        'Adjust mMc_ip for end distance
        mMc_ip(i) *= mEndDistanceFactor
        msMessage = "In-plane"
        AddCalcDetails(msMessage)

        msMessage = "(K4-1) Mc = " & (M1 * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "(K4-2) Mc = " & (M2 * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Mc.ip used = " & (mMc_ip(i) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)

        'K4-3 and K4-4  
        i = 1
        M1 = fnc_K4_3(i)
        M2 = fnc_K4_4(i)

        If M1 < M2 Then
            mMc_op(i) = M1
            mMc_op_case(i) = "(K4-3)"
        Else
            mMc_op(i) = M2
            mMc_op_case(i) = "(K4-4)"
        End If

        'Adjust mMc_op for end distance
        mMc_op(i) *= mEndDistanceFactor
        msMessage = "Out of plane"
        AddCalcDetails(msMessage)
        msMessage = "(K4-3) Mc = " & (M1 * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "(K4-4) Mc = " & (M2 * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Mc.op used = " & (mMc_op(i) * mcvM).ToString("0.00") & vbCrLf
        AddCalcDetails(msMessage)

    End Sub
    Private Function fnc_K4_1(i As Short) As Double
        'T, Y or X conn. Mc (K4-1) in plane
        Dim To_Check As Double
        To_Check = 1 / Sin(mTheta(i)) * 5.39 * mFy(0) * mt(0) ^ 2 * mGamma ^ 0.5 * mBeta(i) * mH(i) * mQf
        If mDesignMethod = "LRFD" Then
            fnc_K4_1 = 0.9 * To_Check
        Else
            fnc_K4_1 = To_Check / 1.67
        End If
    End Function

    Private Function fnc_K4_2(i As Short) As Double
        'T, Y or X conn. Mc (K4-2) in plane
        Dim a As Double
        ' At θ = 90° the angle term (1 + 3 sin θ) / (4 sin²θ) is 1, giving 0.6 Fy t Db². At θ =
        ' 30° it is 2.5.
        a = 0.6 * mFy(0) * mt(0) * mH(i) ^ 2 * (1 + 3 * Sin(mTheta(i))) / (4 * Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            fnc_K4_2 = 0.95 * a
        Else
            fnc_K4_2 = a / 1.58
        End If
    End Function

    Private Function fnc_K4_3(i As Short) As Double
        'T, Y or X conn. Mc (K4-3) out of plane
        Dim To_Check As Double
        ' Same 1 / (1 - 0.81β) term as (K3-3). At β = 1 it is 5.26.
        To_Check = 1 / Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * mH(i) * 3 / (1 - 0.81 * mBeta(i)) * mQf
        If mDesignMethod = "LRFD" Then
            fnc_K4_3 = 0.9 * To_Check
        Else
            fnc_K4_3 = To_Check / 1.67
        End If
    End Function

    Private Function fnc_K4_4(i As Short) As Double
        'T, Y or X conn. Mc (K4-4) out of plane
        Dim To_Check As Double
        ' At θ = 90° the term (3 + sin θ) / (4 sin²θ) is also 1. At θ = 30° it is 3.5.
        To_Check = 0.6 * mFy(0) * mt(0) * mH(i) ^ 2 * (3 + Sin(mTheta(i))) / (4 * Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            fnc_K4_4 = 0.95 * To_Check
        Else
            fnc_K4_4 = To_Check / 1.58
        End If
    End Function


    Private Function fnc_Qf_RHS_nu(ByVal Beta As Double) As Double
        Dim Q As Double
        Dim Qf As Double
        Dim msMessage As String
        msMessage = "Qf [] HSS (RHS).        U chord = " & mU_chord.ToString("0.00")
        AddCalcDetails(msMessage)
        If mConnectingSurfaceIsTension Then
            Q = 1
            Qf = 1
            msMessage = "Chord connecting surface is in tension"
            AddCalcDetails(msMessage)
        Else
            msMessage = "Chord connecting surface is in compression"
            AddCalcDetails(msMessage)
            If mIs_TY Or mIs_X Then
                ' T, Y and X use the brace β passed in. Other connections use mBeta_eff, which
                ' must already be set. Example: U = 0.5 and β = 0.5 give Q = 0.9. U = 1 and β =
                ' 0.4 give 0.3, which is clamped to 0.4.
                Q = 1.3 - 0.4 * mU_chord / Beta
                msMessage = "β = " & Beta.ToString("0.00")
                AddCalcDetails(msMessage)
            Else
                Q = 1.3 - 0.4 * mU_chord / mBeta_eff 'RHS_RF_branches
                msMessage = "β = " & mBeta_eff.ToString("0.00")
                AddCalcDetails(msMessage)
            End If

            If Q > 1 Then
                Qf = 1
            ElseIf Q <= 0.4 Then
                Qf = 0.4
            Else
                Qf = Q
            End If
        End If
        ' The report shows Q before clamping next to the Qf actually returned. In tension both are
        ' 1.
        msMessage = "Qf calc = " & Q.ToString("0.00") & "  Qf used = " & Qf.ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)
        fnc_Qf_RHS_nu = Qf
    End Function


    Private Function fnc_Beta_eff() As Double  'beta for the gap connection
        'Alpha_eff is used in computing Qf for branches
        Dim i As Short
        Dim B_add As Double

        B_add = 0
        'sum of width and height of each branches
        For i = 1 To mNumBraces '1 To 2
            B_add = B_add + mH(i) + mB(i)
        Next i
        ' This is the average of (H + B) / 2B over the braces, and mNumBraces must be at least 1.
        ' Example: two 4 × 4 braces on a chord 10 wide give 16 / 40 = 0.4.
        fnc_Beta_eff = B_add / (2 * mNumBraces * mB(0))
    End Function

    Private Function fnc_Beoi(i As Short) As Double  'for K connection
        'Kt_to_Qf
        'Qb in the Code needs this value for beoi case for KT connetion, the inner branches
        fnc_Beoi = 10 * mt(0) / mB(0) * mFy(0) * mt(0) / (mFy(2) * mt(2)) * mB(2)
        fnc_Beoi = Math.Min(fnc_Beoi, mB(2))
    End Function

    Private Function fnc_Beov(i As Short) As Double   'for K connection
        'Kt_to_Qf
        'Qb in the Code needs this value for beov case for KT connetion, the outer branches  
        Dim a, tmp As Double
        tmp = 10 * (mt(1) / mB(1))
        a = (mFy(1) * mt(1) / (mFy(2) * mt(2))) * mB(2)
        fnc_Beov = tmp * a
        fnc_Beov = Math.Min(fnc_Beov, mB(2))  'for Kt and g
    End Function

    Private Function fnc_Be_K1_1(i As Short) As Double
        ' Be for  K1_1 method of Cl. K1.1
        ' not suitable for T, Y, X

        fnc_Be_K1_1 = 10 * mt(0) / mB(0) * mFy(0) * mt(0) / (mFy(i) * mt(i)) * mB(i)
        fnc_Be_K1_1 = Math.Min(fnc_Be_K1_1, mB(i))
    End Function

    Private Function fnc_Be_K1_2(i As Short) As Double
        ' Be for RHS on chs for K1_2 method of Cl. K1.2
        ' Based on DG24
        fnc_Be_K1_2 = 10 * mt(0) / mB(0) * mB(i)
        fnc_Be_K1_2 = Math.Min(fnc_Be_K1_2, mB(i))
    End Function


    Private Sub Calc_RHS_Moments()  'RHS
        'Bending strength of a rhs section about the axis perpendicular to plane of joint.
        'Table K4.1

        'In-plane and Out-of-plane bending
        'Axial bending interaction check
        Dim i, jc, jm, jo, im_ip_case, im_op_case As Short
        Dim M1 As Double
        ' Index 0 is never used. Index 1 is filled only when β < 1, so the minimum search below
        ' starts at 2 or 3 depending on β.
        Dim Mc_ip(5), Mc_op(6) As Double
        Dim Mc_ip_case(5), Mc_op_case(6) As String
        Dim msMessage As String

        msMessage = "DG 24 Table 10-2 Moments"
        AddCalcDetails(msMessage)
        msMessage = "Bep (K1-2) = " & (mBe_p(1) * mcvL).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Zb (pl.mod) (10-3) (in plane) = " & (mSect(1).Wpl_1 * (mcvL ^ 3)).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Zb (pl.mod) (10-9) (out of plane) = " & (mSect(1).Wpl_2 * (mcvL ^ 3)).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

        'In-plane bending  Axial tension check
        jc = 1
        If mBeta(jc) < 1 Then
            Mc_ip(1) = fnc_DG24_2_6(jc)
            Mc_ip_case(1) = "(2-6)"
            msMessage = "Mc.ip For LS 1 (2-6) = " & (Mc_ip(1) * mcvM).ToString("0.00")
            AddCalcDetails(msMessage)
        End If
        Mc_ip(2) = fnc_DG24_10_1(jc)
        Mc_ip_case(2) = "(10-1) "
        msMessage = "Mc.ip For LS 2 (10-1) = " & (Mc_ip(2) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_ip(3) = fnc_DG24_10_3(jc)
        Mc_ip_case(3) = "(10-3) "
        msMessage = "Mc.ip For LS 3 (10-3) = " & (Mc_ip(3) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_ip(4) = fnc_DG24_10_4(jc)
        Mc_ip_case(4) = "(K4-8) (10-4) "
        msMessage = "Mc.ip For LS 4 (K4-8) (10-4) = " & (Mc_ip(4) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_ip(5) = fnc_DG24_10_5(jc)
        Mc_ip_case(5) = "(K4-8) (10-5) "
        msMessage = "Mc.ip For LS 5 (K4-8) (10-5) = " & (Mc_ip(5) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)

        jo = 5
        ' β must equal 1 exactly to skip LS 1 and compare LS 3 to 5 against LS 2. Otherwise the
        ' search starts from LS 1 and compares LS 2 to 5.
        If mBeta(jc) = 1 Then
            jm = 3
            M1 = Mc_ip(2)
            im_ip_case = 2
        Else
            jm = 2
            M1 = Mc_ip(1)
            im_ip_case = 1
        End If

        For i = jm To jo
            If Mc_ip(i) < M1 Then
                im_ip_case = i
                M1 = Mc_ip(i)
            End If
        Next i
        mMc_ip(jc) = M1
        mMc_ip_case(jc) = Mc_ip_case(im_ip_case)
        'Adjust mMc_ip for end distance
        mMc_ip(jc) *= mEndDistanceFactor
        msMessage = "Mc.ip used = " & (mMc_ip(jc) * mcvM).ToString("0.00") & "  Case = " & Mc_ip_case(im_ip_case)
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

        '-----------------------------------------------------------------------------------------

        'Out_of_plane bending Axial compression check

        If mBeta(jc) < 1 Then
            Mc_op(1) = fnc_DG24_10_6(jc)
            Mc_op_case(1) = "(10-6)"
            msMessage = "Mc.op For LS 6 (10-6) = " & (Mc_op(1) * mcvM).ToString("0.00")
            AddCalcDetails(msMessage)
        End If
        Mc_op(2) = fnc_DG24_10_9(jc)
        Mc_op_case(2) = "(10-9)"
        msMessage = "Mc.op For LS 8 (10-9) = " & (Mc_op(2) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_op(3) = fnc_DG24_10_10(jc)
        Mc_op_case(3) = "(K4-6) (10-10) "
        msMessage = "Mc.op For LS 9 (K4-6) (10-10) = " & (Mc_op(3) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_op(4) = fnc_DG24_10_11(jc)
        Mc_op_case(4) = "(K4-6) (10-11) "
        msMessage = "Mc.op For LS 10 (K4-6) (10-11) = " & (Mc_op(4) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)
        Mc_op(5) = fnc_DG24_10_12(jc)
        Mc_op_case(5) = "(K4-7) (10-12) "
        msMessage = "Mc.op For LS 11 (K4-7) (10-12) = " & (Mc_op(5) * mcvM).ToString("0.00")
        AddCalcDetails(msMessage)

        jo = 5
        If mBeta(jc) = 1 Then
            jm = 3
            M1 = Mc_op(2)
            im_op_case = 2
        Else
            jm = 2
            M1 = Mc_op(1)
            im_op_case = 1
        End If

        For i = jm To jo
            If Mc_op(i) < M1 Then
                im_op_case = i
                M1 = Mc_op(i)
            End If
        Next i
        mMc_op(jc) = M1
        mMc_op_case(jc) = Mc_op_case(im_op_case)
        'Adjust mMc_op for end distance
        mMc_op(jc) *= mEndDistanceFactor
        msMessage = "Mc.op used = " & (mMc_op(jc) * mcvM).ToString("0.00") & "  Case = " & Mc_op_case(im_op_case)
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

    End Sub

    Private Function fnc_360_10_K2_8(i As Short) As Double
        'in_plane bending in J10.4
        Dim To_Check As Double
        To_Check = 1 / Sin(mTheta(i)) * 0.6 * mFy(0) * mt(0) * mB(0) * (2 * mNeta(i) + 2 * mBeta_eop(i)) 'KT_to_J10

        If mDesignMethod = "LRFD" Then
            fnc_360_10_K2_8 = 0.95 * To_Check
        Else
            fnc_360_10_K2_8 = To_Check / 1.58
        End If
    End Function
    Private Function fnc_360_10_K2_12(i As Short) As Double
        'out-of-plane bending J_10.4
        'mBeta_eop, mBe_p  is the same for branches right now
        Dim To_Check, bep As Double
        bep = mBe_b(i)
        ' bep is taken from the effective width mBe_b(i).
        To_Check = mFy(i) * mt(i) * (2 * mH(i) + 2 * bep - 4 * mt(i))  'branch effective width

        If mDesignMethod = "LRFD" Then
            fnc_360_10_K2_12 = 0.95 * To_Check
        Else
            fnc_360_10_K2_12 = To_Check / 1.58
        End If
    End Function

    Private Function fnc_Table_K3_2_Shear() As Double
        'Shear in chord web side wall
        ' OK for CHS/RHS K_s

        Dim i As Integer
        Dim Vn, Vc, h, kv As Double
        Dim aw, Aw_ As Double

        i = 0
        ' The chord side wall height is taken as H - 3t. Example: H = 10 and t = 0.5 give h = 8.5,
        ' Aw = 2 × 8.5 × 0.5 = 8.5 and h/t = 17.
        h = mH(i) - 3 * mt(i)
        Aw_ = 2 * h * mt(i)
        aw = h / mt(i)
        kv = 5.0 'kv = 5 for webs without stiffeners

        Dim a As String
        a = "G4. and G2.2 to get Cv2"
        AddCalcDetails(a)

        ' The Cv2 limits depend on kv E / Fy. Example: kv = 5, E = 29000 and Fy = 50 give √2900 =
        ' 53.9. So h/t up to 59.2 uses (G2-9), up to 73.8 uses (G2-10), and beyond that (G2-11).
        If aw <= 1.1 * Sqrt(kv * mEsteel / mFy(i)) Then
            Vc = 1.0
            a = "h/t = " & aw.ToString("0.00") & "   Cv2 =" & Vc.ToString("0.00") & "   (G2-9)"
            AddCalcDetails(a)
        ElseIf aw <= 1.37 * Sqrt(kv * mEsteel / mFy(i)) Then
            Vc = 1.1 * Sqrt(kv * mEsteel / mFy(i)) / aw
            a = "h/t = " & aw.ToString("0.00") & "   Cv2 =" & Vc.ToString("0.00") & "   (G2-10)"
            AddCalcDetails(a)
        Else
            Vc = 1.51 * kv * mEsteel / (aw ^ 2 * mFy(i))
            a = "h/t = " & aw.ToString("0.00") & "   Cv2 =" & Vc.ToString("0.00") & "   (G2-11)"
            AddCalcDetails(a)
        End If
        'the shear area is defined as the web depth times thickness (2hb tb)
        Vn = 0.6 * mFy(i) * Aw_ * Vc
        a = "Vn = " & (Vn * mcvP).ToString("0.00") & "   (G4-1)"
        AddCalcDetails(a)
        If mDesignMethod = "LRFD" Then
            ' Shear uses φ = 0.9 and Ω = 1.67.
            fnc_Table_K3_2_Shear = 0.9 * Vn
        Else
            fnc_Table_K3_2_Shear = Vn / 1.67
        End If
        a = "Vc (chord web) = " & (fnc_Table_K3_2_Shear * mcvP).ToString("0.00")
        AddCalcDetails(a)

    End Function

    Private Sub Calc_RHS_TYX()
        'RHS T, Y or X.
        'TYX_Axial
        Dim Pc(8) As Double
        Dim Pc_Case(8) As String
        Dim i, im, jc, jm, jo As Short
        Dim Pc_min As Double
        Dim msMessage As String

        Dim cLoad As cLoadCase
        Dim LoadCaseUsed As New Collection

        jc = 1

        'LS 1  (2-2)
        'LS 2  (2-10)
        'LS 3  (K1-1) (2-14 and 2-15)
        'LS 4  (J10-2) (2-17)
        'LS 5  (J10-4) (2-19)
        'LS 6  (J10-8) (2-23)
        'LS 7  (G4-1) (2-24) shear yielding only for X connection
        msMessage = "Using DG24 Table 9-2 which combines Chapter J requirements."
        AddCalcDetails(msMessage)
        msMessage = "Referencing the 7 limit states (LS)."
        AddCalcDetails(msMessage)
        msMessage = "β = Db/D or Bb/B  = " & mBeta(jc).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Be (K1-1) = " & (mBe_b(jc) * mcvL).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = "Fy  = " & (mFy(0) * mcvP).ToString("0.00") & "   Fyb = " & (mFy(jc) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)

        msMessage = "η = lb/B = " & mNeta(jc).ToString("0.00") & "   βeop  = " & mBe_p(jc).ToString("0.00")
        AddCalcDetails(msMessage)
        msMessage = ""
        AddCalcDetails(msMessage)

        'LS 1 2-2
        If mBeta(jc) < 1 Then
            Pc(1) = fnc_DG24_2_2(jc)
            Pc_Case(1) = "(2-2)"
            msMessage = "Pc For LS 1 (2-2) = " & (Pc(1) * mcvP).ToString("0.00")
            AddCalcDetails(msMessage)
        End If
        'LS 2 2-10
        Pc(2) = fnc_DG24_2_10(jc)
        Pc_Case(2) = "(2-10)"
        msMessage = "Pc For LS 2 (2-10)  = " & (Pc(2) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        'LS 3 2-14, 15 see DG24
        Pc(3) = fnc_DG24_2_14(jc)
        Pc_Case(3) = "(K1-1) (2-14,15)"
        msMessage = "Pc For LS 3 (K1-1) (2-14,15) = " & (Pc(3) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        'LS 4 2-17 (J10-2)
        Pc(4) = fnc_DG24_2_17(jc)
        Pc_Case(4) = "(J10-2) (2-17) "
        msMessage = "Pc For LS 4 (J10-2) (2-17) = " & (Pc(4) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        'LS 5 (J10-4) (2-19)
        Pc(5) = fnc_DG24_2_19(jc)
        Pc_Case(5) = "(J10-4) (2-19) "
        msMessage = "Pc For LS 5 (J10-4) (2-19) = " & (Pc(5) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        'LS 6 (J10-8) (2-23)
        Pc(6) = fnc_DG24_2_23(jc)
        Pc_Case(6) = "(J10-8) (2-23) "
        msMessage = "Pc For LS 6 (J10-8) (2-23) = " & (Pc(6) * mcvP).ToString("0.00")
        AddCalcDetails(msMessage)
        'LS 7 for beta = 1 only for X connection, ignore for T and Y
        If mIs_X Then
            Pc(7) = fnc_DG24_2_24_shear(jc)
            Pc_Case(7) = "(G4-1) (2-24) "
            msMessage = "Pc For LS 7 (G4-1) (2-24) = " & (Pc(7) * mcvP).ToString("0.00")
            AddCalcDetails(msMessage)
        End If

        'loop through the Pc
        If mIs_X Then
            jo = 7
        Else
            jo = 6
        End If

        ' Same minimum search as for the moments: with β exactly 1, LS 1 is skipped.
        If mBeta(jc) = 1 Then
            jm = 3
            Pc_min = Pc(2)
            im = 2
        Else
            jm = 2
            Pc_min = Pc(1)
            im = 1
        End If

        For i = jm To jo
            If Pc(i) < Pc_min Then
                im = i
                Pc_min = Pc(i)
            End If
        Next i
        'I will use the minimum Pc
        mP_c(jc) = Pc(im)
        mP_c_case(jc) = Pc_Case(im)
        'Adjust mP_c for end distance
        mP_c(jc) *= mEndDistanceFactor
        msMessage = "Pc minimum For all LS = " & (Pc(im) * mcvP).ToString("0.00") & "  Case = " & Pc_Case(im)
        AddCalcDetails(msMessage)
        msMessage = vbCrLf
        AddCalcDetails(msMessage)

    End Sub
End Class
End Namespace
