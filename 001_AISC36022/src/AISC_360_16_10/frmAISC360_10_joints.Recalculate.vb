' Runs the joint check form. The load handler sizes the per-member arrays and sets the defaults: a
' CHS T/Y joint, units, design method and section file type. Recalculate_All runs one calculation
' pass: it validates the input, checks the Table K2.1A or K2.2A geometric limits, and builds a
' text report through AddCalcDetails. It then picks the strength routine by section shape and
' joint type before computing interaction ratios, drawing the joint and showing results. In every
' member array, index 0 is the chord and indices 1 and 2 are the braces; mIsPrintAllowed stays
' False until the limit checks pass.
Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ' Input variables

    'Calculated results'

    Private Sub frmAISC360_joints_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' An upper bound of 3 gives slots 0 to 3, of which the code uses 0 for the chord and 1 and
        ' 2 for the braces. ReDim without Preserve discards any earlier contents.
        ReDim mB(3)
        ReDim mH(3)
        ReDim mt(3)
        ReDim mFy(3)
        ReDim mSect(3)
        ReDim mTheta(3)
        ReDim mNeta(3)
        ReDim mBeta(3)
        ReDim mBeta_eop(3)
        ReDim mBeta_eoi(3)
        ReDim mP_r(3)
        ReDim mMr_ip(3)
        ReDim mMr_op(3)
        ReDim mP_c(3)
        ReDim mP_c_case(3)
        ReDim mMc_ip(3)
        ReDim mMc_op(3)
        ReDim mMc_ip_case(3)
        ReDim mMc_op_case(3)

        ' The interaction results table, with a first index of 0 to 3 and a second index of 0 to
        ' 5.
        ReDim mIR(3, 5)

        mAppName = "AISC 360-10 Chapter K "
        mVersion = "1.1.0"
        mVersionDate = "25 April 2015"
        ' The title combines the application name with whatever mDesignMethod holds at load time.
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle

        lblGen_5.Text = "Ɵ"
        m_MruList = New cMruList("AISC360_MRU", "frmJoint360-10", mnuFileM, 5)

        ' The in-plane and out-of-plane moments of braces 1 and 2 start at zero.
        mMr_ip(1) = 0.0#
        mMr_op(1) = 0.0#
        mMr_ip(2) = 0.0#
        mMr_op(2) = 0.0#

        mIsCHS = True      ' set so initial display is for CHS which is the default
        mIs_TY = True
        optSectionCHS.Checked = True

        ' mIsLoading is cleared before the joint option is checked and optJoint_Changed(0) runs,
        ' so any code testing the flag sees loading as finished from here on.
        mIsLoading = False
        optJoint_0.Checked = True
        optJoint_Changed(0)

        txtIn_01.Focus()            ' give the input focus

        ' The order matters, because SetScreenForUnits sets mUnits and the following If reads it
        ' to tick the matching option.
        SetScreenForUnits()     ' Sets mUnits
        SetUpUnits()            ' set scale factors
        If mUnits = "US" Then
            optUnits_US.Checked = True
        Else
            optUnits_UK.Checked = True
        End If

        If mDesignMethod = "LRFD" Then
            optDesignMethodLRFD.Checked = True
        Else
            optDesignMethodASD.Checked = True
        End If

        ' load combo with section file types 
        cboSectionFile.Items.Add("British")
        cboSectionFile.Items.Add("American")
        ' Index 0 makes British the initial section file type.
        cboSectionFile.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Each call appends one line ending in CR LF, and an empty string adds a blank line.
    ''' mCalcDetails holds the whole report for the current pass and is reset in Recalculate_All.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        '------------------------------------
        ' Add output to the calculation details
        '-----------------------------------
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    Private Sub Recalculate_All()
        '-------------------------
        ' Perform all the claculations
        '--------------------------
        If mIsInitialising Then Return
        Dim IsValid As Boolean
        Dim nBr As Short
        Dim Chk_K2_1_CHS As Boolean
        Dim msg As String
        Dim Msg_Joint As cMessageJoint

        IsValid = False
        Chk_K2_1_CHS = True
        msg = ""

        ' A round section has a single diameter, stored in mH, so it is copied into mB for the
        ' chord and both braces. This lets width-based formulas such as Ɣ = B/(2t) work for CHS
        ' too; for example, D = 10 and t = 0.5 give Ɣ = 10.
        If mIsCHS Then
            For nBr = 0 To 2
                mB(nBr) = mH(nBr)
            Next nBr
        End If

        mIsPrintAllowed = False         ' stop output of results until all calulations done
        CheckInputData(IsValid)

        ' The pass stops and results are cleared whenever CheckInputData returns the flag as True;
        ' only a False return lets the calculation continue.
        If IsValid Then
            ClearResults()
            Exit Sub
        End If
        mCalcDetails = ""        ' reset calc details
        AddCalcDetails(Me.Text)

        If mUnits = "US" Then
            AddCalcDetails("Units are US (kips, inch)")
        Else
            AddCalcDetails("Units are SI (kN, kNm, mm)")
        End If

        ' mNumBraces must be set before the limit check, whose loops read it. Ɣ is computed here
        ' from the input dimensions and again after GetSectionProperties.
        mNumBraces = fncNumBraces()
        mGamma = mB(0) / (2 * mt(0))
        mBeta_eff = fnc_Beff()

        If mIsCHS Then
            ' Chk_K2_1_CHS starts True and the CHS check only ever sets it False, so a single
            ' failed limit fails the whole pass.
            Check_K2_1_CHS_limits(Chk_K2_1_CHS)
            If Not Chk_K2_1_CHS Then            ' table limits exceeded - warn user
                Msg_Joint = New cMessageJoint
                Msg_Joint.Message = "** Some limits of Table K2.1A have been exceeded. The code check is invalid."
                mcMessages.Add(Item:=Msg_Joint)
            End If
        Else
            Check_K2_2_RHS_limits(Chk_K2_1_CHS)
            If Not Chk_K2_1_CHS Then            ' table limits exceeded - warn user
                Msg_Joint = New cMessageJoint
                Msg_Joint.Message = "** Some limits of Table K2.2A have been exceeded. The code check is invalid."
                mcMessages.Add(Item:=Msg_Joint)
            End If
        End If

        ' The collected messages are joined, separated by blank lines, into txtMessages;
        ' mIsPrintAllowed stays False on this path.
        If Not Chk_K2_1_CHS Then
            For Each Msg_Joint In mcMessages
                msg = msg & Msg_Joint.Message & vbCrLf & vbCrLf
            Next Msg_Joint
            txtMessages.Text = msg

            If mIsCHS Then
                DisplayError("Table K2.1A. Some limits exceeded")
            Else
                DisplayError("Table K2.2A. Some limits exceeded")
            End If
            ClearResults()
            Exit Sub        ' table limits exceeded, exit sub after reporting results
        End If
        mIsPrintAllowed = True

        AddCalcDetails("Finished table check")
        AddCalcDetails("")
        ' Section properties are loaded before the report lines that read mSect(0).Area, Wel_1 and
        ' Wpl_1.
        GetSectionProperties()

        If mIsRHS Then
            AddCalcDetails("Sections are rectangular HSS (RHS)")
            ' Internal values are multiplied by the factors mcvF, mcvL and mcvA (mcvL cubed for
            ' section moduli) only for display. Angles are held in radians and printed in degrees,
            ' so 0.7854 prints as 45.0.
            AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
            AddCalcDetails(" H x B x T = " & (mH(0) * mcvL).ToString("0.00") & " x " & (mB(0) * mcvL).ToString("0.00") & " x " & (mt(0) * mcvL).ToString("0.00"))
            AddCalcDetails("Chord.     Area = " & (mSect(0).Area * mcvA).ToString("0.0"))
            AddCalcDetails("El mod x-x = " & (mSect(0).Wel_1 * mcvL ^ 3).ToString("0.0") & _
                           "   Pl mod x-x = " & (mSect(0).Wpl_1 * mcvL ^ 3).ToString("0.0"))

            For nBr = 1 To fncNumBraces()
                AddCalcDetails("Brace " & nBr & "   Fy =" & (mFy(nBr) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(nBr) * 180 / Math.PI).ToString("0.0"))
                AddCalcDetails(" H x B x T = " & (mH(nBr) * mcvL).ToString("0.00") & " x " & (mB(nBr) * mcvL).ToString("0.00") & " x " & (mt(nBr) * mcvL).ToString("0.00"))
            Next nBr
        Else
            AddCalcDetails("Sections are round HSS (CHS)")
            AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
            AddCalcDetails(" D x T = " & (mH(0) * mcvL).ToString("0.00") & " x " & (mt(0) * mcvL).ToString("0.00"))
            For nBr = 1 To fncNumBraces()
                AddCalcDetails("Brace " & nBr & "   Fy =" & (mFy(nBr) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(nBr) * 180 / Math.PI).ToString("0.0"))
                AddCalcDetails(" D x T = " & (mH(nBr) * mcvL).ToString("0.00") & " x " & (mt(nBr) * mcvL).ToString("0.00"))
            Next nBr
        End If
        AddCalcDetails("")
        mGamma = mB(0) / (2 * mt(0))
        AddCalcDetails("Ɣ = " & mGamma.ToString("0.00"))
        mU_chord = fnc_Uchord()

        If mIsCHS Then
            m_Qf_CHS = fnc_Qf_CHS()
            AddCalcDetails("Qf = " & m_Qf_CHS.ToString("0.00") & vbCrLf)

            ' Select Case True runs the first case whose expression is True, so if several joint
            ' flags were set, T/Y/X would win over the K joints.
            Select Case True    ' Case True: Select first true case
                Case mIs_TY Or mIs_X    ' Table K2.1 label b)
                    Calc_CHS_TYX()
                    Calc_CHS_Moments()
                Case mIs_Kgap Or mIs_Kolap
                    Calc_CHS_K()
                Case Else
                    MsgBox("Fall through in Recalculate_All, Calc_CHS", MsgBoxStyle.Critical)
            End Select
        Else            ' not CHS, continue with RHS code
            Select Case True    ' Case True: Select first true case
                Case mIs_TY Or mIs_X    ' Table K2.1 footnote b)
                    Calc_RHS_TYX()
                    Calc_RHS_Moments()

                ' β eff is recomputed and reported only for the rectangular gapped K joint.
                Case mIs_Kgap
                    mBeta_eff = fnc_Beff()
                    AddCalcDetails("βeff = " & mBeta_eff.ToString("0.00") & vbCrLf)
                    Calc_RHS_Kgap()

                Case mIs_Kolap
                    Calc_RHS_Koverlap()
                Case Else
                    MsgBox("Fall through in Recalculate_All, Calc_RHS", MsgBoxStyle.Critical)
            End Select
        End If

        ' Runs after every shape and joint branch, including the fall-through message case.
        CalcIR()        ' interaction equations
        picPlot.Image = Draw_geometryBMP(picPlot.Width, picPlot.Height)
        DisplayResults()
    End Sub

    ''' <summary>
    ''' Only ever sets IsValid to False, so the caller passes it in as True. Each breach adds a
    ''' cMessageJoint to mcMessages, and most breaches also add a line to the calculation report.
    ''' </summary>
    Private Sub Check_K2_1_CHS_limits(ByRef IsValid As Boolean)
        '-----------------------------------------------------------------
        ' Check compliance with table K2.1a limits
        ' IsValid False if any limit breached
        '----------------------------------------------------------------
        Dim D_2t As Double
        Dim den As Double
        Dim F2 As Double
        Dim F3 As Double
        Dim F23 As Double
        Dim nBr As Integer
        Dim nBraces As Integer

        ' Table K2.1a CHS and isConnection requirements
        ' Overlap also has conditions
        'd = hb/hc   db/Dc, Hb/Hc
        'Check 52 ksi limit in code

        mcMessages = New Collection
        ' Starting a new collection here discards the messages of any earlier pass.
        Dim msg_joint As New cMessageJoint
        msg_joint.Message = "Checking Table K2.1A, limits."
        mcMessages.Add(Item:=msg_joint)
        AddCalcDetails("Checking Table K2.1A, limits")

        nBraces = mNumBraces

        ' The chord's inside diameter, which each brace diameter must not exceed except in
        ' overlapped K joints. For example, D = 10 and t = 0.5 allow braces up to 9.
        D_2t = mH(0) - 2 * mt(0)         ' chord
        For nBr = 1 To nBraces
            If (mH(nBr) > D_2t) And Not mIs_Kolap Then     ' check overlap flag and get enclosed brace
                msg_joint = New cMessageJoint
                msg_joint.Message = "(K2-1) D(" & nBr & ") > D - 2t = " & (D_2t * mcvL).ToString("0.00")
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("(K2-1) D(" & nBr & ") > D - 2t= " & (D_2t * mcvL).ToString("0.00"))
                IsValid = False
            End If
        Next nBr

        ' Each vertical component is axial force times sin Ɵ, with tension positive. For example,
        ' P1 = 100 at 45° gives 70.7 and P2 = -90 at 45° gives -63.6; their sum of 7.1 is 10% of
        ' 70.7, so only an informational message is added. An exact zero sum adds no message at
        ' all.
        If mIs_Kolap Or mIs_Kgap Then
            ' check the balance of braces component angles for Kgap and Koverlap
            F2 = mP_r(1) * Math.Sin(mTheta(1)) 'brace 1
            F3 = mP_r(2) * Math.Sin(mTheta(2)) 'brace 2
            F23 = F2 + F3
            If F23 <> 0 Then
                If (Math.Abs(F23) / Math.Max(Math.Abs(F2), Math.Abs(F3))) > 0.2 Then    'check vert comonent balances if over 20%
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "(K2-5) Braces vertical components do not balance. > +-20%"
                    mcMessages.Add(Item:=msg_joint)
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "Sum of braces vertical components = " & (F23 * mcvP).ToString("0,0") & _
                                        " = " & (Math.Abs(F23) / Math.Max(Math.Abs(F2), Math.Abs(F3)) * 100).ToString("0") & "% of max component"
                    mcMessages.Add(Item:=msg_joint)
                    IsValid = False
                Else
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "(K2-5) Braces vertical components do not balance but < +-20%  (" _
                                        & (Math.Abs(F23) / Math.Max(Math.Abs(F2), Math.Abs(F3)) * 100).ToString("0") & "% of max component)"
                    mcMessages.Add(Item:=msg_joint)
                    AddCalcDetails("(K2-5) Braces vertical components do not balance but < +-20%")
                End If
            End If
        End If


        If mIs_Kgap Then
            'Eccentricity
            den = fncEccentricity(1, 2)     '-0.55 D <= e <= 0.25 D

            ' The value from fncEccentricity(1, 2) must lie between -0.55 D and 0.25 D of the
            ' chord, which for D = 10 is -5.5 to 2.5.
            If den > 0.25 * mH(0) Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "Eccentricity = " & Format(den * mcvL, "0.00") & " > 0.25 * D"
                mcMessages.Add(Item:=msg_joint)
                IsValid = False
            ElseIf den < (-0.55 * mH(0)) Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "Eccentricity = " & Format(den * mcvL, "0.00") & " < -0.55 * D"
                mcMessages.Add(Item:=msg_joint)
                IsValid = False
            End If
        End If

        den = mH(0) / mt(0)    ' chord D/t
        ' The limit of 40 applies to X joints only; every other joint type, including both K
        ' types, takes the limit of 50. For example, D = 12 and t = 0.25 give 48, which fails only
        ' for an X joint.
        If mIs_X Then  'X joint
            If den > 40 Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "D/t = " & den.ToString("0.00") & " > 40"
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("D/t = " & den.ToString("0.00") & " > 40")
                IsValid = False
            End If
        Else    'T or Y joint
            If den > 50 Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "D/t = " & den.ToString("0.00") & " > 50"
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("D/t = " & den.ToString("0.00") & " > 50")
                IsValid = False
            End If
        End If

        For nBr = 1 To nBraces
            'Tension braces D/t
            den = mH(nBr) / mt(nBr)      'brace D/t ( or tension brace D/t)
            ' Only braces with a positive axial force (tension) are tested. Because of the ElseIf,
            ' the 1450/Fy test is reported only when D/t is within 50. That test is 0.05 E/Fy with
            ' E = 29000 in the internal units, so Fy = 46 gives a limit of 31.52.
            If mP_r(nBr) > 0 Then       'braces under tension load
                If den > 50 Then
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "D(" & nBr & ")/t(" & nBr & ") = " & den.ToString("0.00") & " > 50"
                    mcMessages.Add(Item:=msg_joint)
                    AddCalcDetails("D(" & nBr & ")/t(" & nBr & ") = " & den.ToString("0.00") & " > 50")
                    IsValid = False
                ElseIf den > 1450 / mFy(nBr) Then
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "D(" & nBr & ")/t(" & nBr & ") = " & den.ToString("0.00") & " > 0.05 E/Fy(" & nBr & ") = " & (1450 / mFy(nBr)).ToString("0.00")
                    mcMessages.Add(Item:=msg_joint)
                    AddCalcDetails("D(" & nBr & ")/t(" & nBr & ") = " & den.ToString("0.00") & " >0.05 E/Fy(" & nBr & ") = " & (1450 / mFy(nBr)).ToString("0.00"))
                    IsValid = False
                End If
            End If
        Next nBr    'tension braces

        For nBr = 1 To nBraces
            'Check ratio of brace to chord diameter
            den = mH(nBr) / mH(0)       ' F4 exclusive
            ' The 0.2 to 1.0 diameter ratio is not applied to gapped K joints.
            If mIs_TY Or mIs_X Or mIs_Kolap Then
                If den < 0.2 Or den > 1.0 Then       'F4
                    msg_joint = New cMessageJoint
                    msg_joint.Message = "Db/D(" & nBr & ") = " & Format(den, "0.00") & " <0.2 or > 1.0"
                    mcMessages.Add(Item:=msg_joint)
                    AddCalcDetails("Db/D(" & nBr & ") = " & Format(den, "0.00") & " <0.2 or > 1.0")
                    IsValid = False
                End If
            End If
        Next nBr

        ' The gap must be at least the sum of both brace wall thicknesses, so t1 = t2 = 0.25 needs
        ' a gap of 0.5 or more.
        If mIs_Kgap Then
            'Gap between braces
            If mGap < (mt(1) + mt(2)) Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "gap = " & (mGap * mcvL).ToString("0.00") & " < tb comp + tb tens"
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("gap = " & (mGap * mcvL).ToString("0.00") & "  < tb comp + tb tens")
                IsValid = False
            End If

        End If

        If mIs_Kolap Then
            ' Overlap braces
            mLp_Overlap = mH(2) / Math.Sin(mTheta(2))        ' Overlapping brace length
            ' mGap is negative for an overlap, so its magnitude is used. Example: H2 = 4 and Ɵ2 =
            ' 60° give Lp = 4.62, and a gap of -2 gives 43%, inside the 25 to 100% range.
            mOverlapRatio = Math.Abs(mGap) / mLp_Overlap * 100
            If mOverlapRatio < 25 Or mOverlapRatio > 100 Then
                msg_joint = New cMessageJoint

                msg_joint.Message = "calculated overlap ratio % = " & (mOverlapRatio).ToString("0") & "  < 25% or > 100%"
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("overlap ratio < 25% or > 100%")
                IsValid = False
            End If
        End If

        If mIs_Kolap Then
            ' Brace 2 is taken as the overlapping brace and brace 1 as the overlapped one,
            ' matching the overlap length computed above.
            If mt(2) > mt(1) Then
                msg_joint = New cMessageJoint
                msg_joint.Message = "tb overlapping > tb o'lapped"
                mcMessages.Add(Item:=msg_joint)
                AddCalcDetails("tb overlapping > tb o'lapped")
                IsValid = False
            End If
        End If

        'Check all braces Fy
        For nBr = 0 To nBraces
            ' Fy limits. Chord and braces
            If mFy(nBr) > 52 Then ' F5
                ' The loop starts at 0, so the chord's yield stress is tested as well as each
                ' brace's. The 52 limit is compared in internal units, and only the value in the
                ' message is converted by mcvF.
                msg_joint = New cMessageJoint
                msg_joint.Message = "Fy(" & nBr & ") exceeds " & (52 * mcvF).ToString("0.0")
                mcMessages.Add(Item:=msg_joint)
                IsValid = False
            End If
        Next nBr

    End Sub

End Class
End Namespace
