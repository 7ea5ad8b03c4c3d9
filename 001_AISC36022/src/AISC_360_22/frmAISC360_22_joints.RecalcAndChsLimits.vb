' Recalculates an AISC 360-22 check of a welded HSS joint. It validates the input, logs
' end-distance and K-brace balance notes, and tests the geometry and material limits for round or
' rectangular sections. Only when those limits pass does it print section data, run the strength
' routine for the joint type, compute interaction ratios, redraw the plot and show results. All
' steps share form-level state: index 0 of mH, mB, mt and mFy is the chord and 1 to 3 are braces,
' while mcMessages and mCalcDetails gather the message list and report text. The limit checks
' clear a ByRef flag on failure and never set it back, so one failure stops the run.
Option Explicit On

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    Private Sub Recalculate_All()
        ' While mIsInitialising is True the routine returns at once, leaving earlier results,
        ' messages and report text untouched.
        If mIsInitialising = True Then Exit Sub

        Dim i As Int16
        Dim IsValid As Boolean = False           'flag
        Dim Chord_and_brace_Forces_OK As Boolean = True

        ' A new message collection is made on each run, so this run's messages are not mixed with
        ' the last run's; every check below appends to it.
        mcMessages = New Collection
        Dim objMessage As cMessageJoint

        Dim strMsgs As String = ""
        ' Round sections hold the diameter in mH, and copying it into mB for indices 0 to 2 lets
        ' code that reads the width, such as mGamma below, work for both shapes.
        If mIsCHS = True Then
            For i = 0 To 2
                mB(i) = mH(i)
            Next
        End If
        ' Printing stays disabled unless the table checks below all pass.
        mIsPrintAllowed = False
        CheckInputData(IsValid)

        ' CheckInputData reports through its ByRef flag; when it comes back True the results are
        ' cleared and the routine stops before any report text is built.
        If IsValid = True Then
            ClearResults()
            Exit Sub
        End If

        ' The report text restarts empty, and AddCalcDetails appends each line in the order the
        ' checks run.
        mCalcDetails = ""

        AddCalcDetails(Me.Text)

        ' Only the value "US" selects the US label; any other value is reported as SI.
        If mUnits = "US" Then AddCalcDetails("Units are US (kips, inch)") Else AddCalcDetails("Units are SI (kN, kNm, mm)")
        ' mNumBraces must be set here, before CheckEndDistanceK1_4 and the table checks, because
        ' their loops run from 1 to mNumBraces.
        mNumBraces = fncNumBraces()
        ' Chord slenderness is half the width over the wall thickness; for example, B = 8 and t =
        ' 0.5 give 8 / 1.0 = 8. For round chords, B already holds D from the copy above.
        mGamma = mB(0) / (2 * mt(0))
        mBeta_eff = fnc_Beta_eff()
        Check_K_branch_load_balance()    'in comm for sect K1, but not in report 20101214_K1_Diagram checks.docx.   For check of K gap or overlap

        CheckEndDistanceK1_4()           'In Commentry K1.4 or 4.  Slightly different for CHS

        AddCalcDetails("Note that notation used is that Pc, Mc is Pn, Mn with Φ Or 1/Ω  applied" + vbCrLf)

        ' Chord_and_brace_Forces_OK starts True and is passed ByRef to each table check, which can
        ' only set it False. A K3 failure therefore carries on through the K4 check.
        If mIsCHS = True Then
            Check_K3_1A_CHS_limits(Chord_and_brace_Forces_OK)
            If Chord_and_brace_Forces_OK = True Then

            Else
                objMessage = New cMessageJoint
                objMessage.Message = "** Some limits of Table K3.1A have been exceeded. The code check is invalid."
                mcMessages.Add(objMessage)
            End If

            ' The moment tables are checked only when brace 1 carries a nonzero out-of-plane or
            ' in-plane required moment; joints with axial load only skip them.
            If mMr_op(1) <> 0 Or mMr_ip(1) <> 0 Then

                Check_K4_1A_CHS_limits(Chord_and_brace_Forces_OK)

                If Chord_and_brace_Forces_OK = True Then

                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = "** Some limits of Table K4.1A have been exceeded. The code check is invalid."
                    mcMessages.Add(objMessage)
                End If
            End If
        Else
            Check_K3_2A_RHS_limits(Chord_and_brace_Forces_OK)
            If Chord_and_brace_Forces_OK = True Then

            Else
                objMessage = New cMessageJoint
                objMessage.Message = "** Some limits of Table K3.2A have been exceeded. The code check is invalid."
                mcMessages.Add(objMessage)
            End If
            If mMr_op(1) <> 0 Or mMr_ip(1) <> 0 Then

                Check_K4_2A_RHS_limits(Chord_and_brace_Forces_OK)

                If Chord_and_brace_Forces_OK = True Then

                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = "** Some limits of Table K4.2A have been exceeded. The code check is invalid."
                    mcMessages.Add(objMessage)
                End If
            End If
        End If

        ' On failure the whole message list, including OK lines and the end-distance and balance
        ' notes, goes to txtMessages. The results are then cleared, and mIsPrintAllowed stays
        ' False.
        If Chord_and_brace_Forces_OK = False Then     'table lim its exceeded.
            For Each objMessage In mcMessages
                strMsgs = strMsgs & objMessage.Message & vbCrLf
            Next

            txtMessages.Text = strMsgs
            If mIsCHS = True Then
                DisplayError("Table K3.1A. Some limits exceeded")
            Else
                DisplayError("Table K3.2A. Some limits exceeded")
            End If

            ClearResults()
            Exit Sub
        End If
        ' Reached only when every table limit passed, so the report may be printed.
        mIsPrintAllowed = True
        AddCalcDetails("Finished table check")

        AddCalcDetails("")

        ' Section properties are fetched only after the limit checks pass, so a failed check
        ' returns without computing them.
        GetSectionProperties()     'Moved here for speed cut

        ' mIsRHS selects the rectangular summary, and any other case is reported as round. Section
        ' moduli scale by mcvL cubed because they are lengths cubed. mTheta is in radians, so
        ' 0.7854 prints as 45.0.
        If mIsRHS = True Then
            AddCalcDetails("Sections are rectangular HSS (RHS)")

            AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
            AddCalcDetails(" H x B x T = " & (mH(0) * mcvL).ToString("0.00") & " x " & (mB(0) * mcvL).ToString("0.00") & " x " & (mt(0) * mcvL).ToString("0.00"))
            AddCalcDetails(" Area = " & (mSect(0).Area * mcvA).ToString("0.0"))
            AddCalcDetails("El mod x-x = " & (mSect(0).Wel_1 * mcvL ^ 3).ToString("0.0") & "   Pl mod x-x = " & (mSect(0).Wpl_1 * mcvL ^ 3).ToString("0.0"))

            For i = 1 To fncNumBraces()      '1 to 3
                AddCalcDetails("Brace " & i & "   Fy =" & (mFy(i) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(i) * 180 / Math.PI).ToString("0.0"))
                AddCalcDetails(" H x B x T = " & (mH(i) * mcvL).ToString("0.00") & " x " & (mB(i) * mcvL).ToString("0.00") & " x " & (mt(i) * mcvL).ToString("0.00"))
                AddCalcDetails(" Area = " & (mSect(i).Area * mcvA).ToString("0.0") & "   El mod x-x = " & (mSect(i).Wel_1 * mcvL ^ 3).ToString("0.0") & "   Pl mod x-x = " & (mSect(i).Wpl_1 * mcvL ^ 3).ToString("0.0"))
            Next
            If mIs_Kolap = True Then
                AddCalcDetails(" Note that brace 1 is the overlapped brace ( j ) and brace 2 is the overlapping brace ( i )")
            End If
        Else
            AddCalcDetails("Sections are round HSS (CHS)")

            AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
            AddCalcDetails(" D x T = " & (mH(0) * mcvL).ToString("0.00") & " x " & (mt(0) * mcvL).ToString("0.00"))

            For i = 1 To fncNumBraces()      '1 to 3
                AddCalcDetails("Brace " & i & "   Fy =" & (mFy(i) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(i) * 180 / Math.PI).ToString("0.0"))
                AddCalcDetails(" D x T = " & (mH(i) * mcvL).ToString("0.00") & " x " & (mt(i) * mcvL).ToString("0.00"))
            Next
        End If
        AddCalcDetails("")
        AddCalcDetails("Chord slenderness Ɣ = " & mGamma.ToString("0.00"))

        ' Select Case True runs the first Case whose expression is True, so the joint-type flags
        ' are tested in order. For round sections, mQf is computed once for all types before
        ' dispatch.
        If mIsCHS = True Then
            mQf = fnc_Qf_chord()
            Select Case True
                Case mIs_TY Or mIs_X
                    Calc_CHS_TYX()
                    Calc_CHS_Moments()
                Case mIs_Kgap Or mIs_Kolap
                    Calc_CHS_K()
                Case Else
                    MsgBox("Fall through in Recalculate_All, Calc_CHS", MsgBoxStyle.Critical)
            End Select
        Else
            ' For rectangular sections each case prepares its own inputs: the gap K case
            ' recomputes mBeta_eff and mQf, while the overlap case computes neither here.
            Select Case True
                Case mIs_TY Or mIs_X
                    mQf = fnc_Qf_chord()
                    Calc_RHS_TYX()
                    Calc_RHS_Moments()
                Case mIs_Kgap
                    mBeta_eff = fnc_Beta_eff()   'Sec K1.
                    mQf = fnc_Qf_chord()
                    AddCalcDetails("βeff = " & mBeta_eff.ToString("0.00") & vbCrLf)
                    Calc_RHS_Kgap()
                Case mIs_Kolap
                    Calc_RHS_Koverlap()
                Case Else
                    MsgBox("Fall through in Recalculate_All, Calc_RHS", MsgBoxStyle.Critical)
            End Select
        End If

        ' Interaction ratios, the plot and the displayed results come after the strength routine
        ' for the joint type has run.
        CalcIR()
        picPlot.Image = Draw_geometryBMP(picPlot.Width, picPlot.Height)

        DisplayResults()
    End Sub

    'Check branch load balance for K type connections   - give warning only. ' Should be no more than 20% off balance
    Private Sub Check_K_branch_load_balance()
        Dim objMessage As cMessageJoint
        Dim Ratio As Double
        ' Only gap or overlap K joints are checked, and the routine only adds notes; it never
        ' changes the table-limit flag, so an imbalance does not stop the calculation.
        If (mIs_Kolap Or mIs_Kgap) = False Then Exit Sub

        ' Each component normal to the chord is P·sin θ. With one brace in tension and the other
        ' in compression the signs differ, so their sum is the imbalance. For example, P1 = 100
        ' and P2 = -90 at 45° give 70.7 and -63.6, a sum of 7.1, which is 10% of 70.7 and takes
        ' the under-20% branch.
        Dim BranchComp1 As Double = mP_r(1) * Math.Sin(mTheta(1))
        Dim BranchComp2 As Double = mP_r(2) * Math.Sin(mTheta(2))
        Dim Difference As Double = BranchComp1 + BranchComp2

        ' An exact zero sum, including two unloaded braces, gives the balanced note. A nonzero sum
        ' means the larger component is nonzero, so the ratios below never divide by zero.
        If Difference = 0 Then
            'OK
            objMessage = New cMessageJoint
            objMessage.Message = " (Comm. K1.) Braces vertical components  balance."
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message & vbCrLf)
        ElseIf Math.Abs(Difference) / Math.Max(Math.Abs(BranchComp1), Math.Abs(BranchComp2)) > 0.2 Then
            'error
            objMessage = New cMessageJoint
            objMessage.Message = " (Comm. K1.) Braces vertical components do not balance. > +-20%"
            mcMessages.Add(objMessage)

            objMessage = New cMessageJoint
            ' The imbalance is shown in display force units through mcvP, and as a whole-number
            ' percentage of the larger component.
            objMessage.Message = " Sum of braces vertical components = " & (Difference * mcvP).ToString("0,0") & " = " & (Math.Abs(Difference) / Math.Max(Math.Abs(BranchComp1), Math.Abs(BranchComp2)) * 100).ToString("0") & "% of max component"
            mcMessages.Add(objMessage)

            AddCalcDetails(" (Comm. K1.) Braces vertical components do not balance  > 20%" + vbCrLf)

        Else        'difference < 20%
            'occurs when compression brace has a higher web crippling capacity than the tension brace can resist
            objMessage = New cMessageJoint
            objMessage.Message = " (Comm. K1.) Braces vertical components do not balance but < +-20%  (" & (Math.Abs(Difference) / Math.Max(Math.Abs(BranchComp1), Math.Abs(BranchComp2)) * 100).ToString("0") & "% of max component)"
            mcMessages.Add(objMessage)
            AddCalcDetails(" (Comm. K1.) Braces vertical components do not balance but < +-20%" + vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Checks the end distance and sets strength reduction factor if required
    ''' </summary>
    ''' <remarks>[SI note this in commentary only not code.]  Per commentary section K1.4.  Slightly different for CHS 
    ''' </remarks>
    Private Sub CheckEndDistanceK1_4()
        Dim objMessage As cMessageJoint
        Dim i As Integer

        AddCalcDetails("Check End distance to (K1-7) For rectangular Or (K1-8) For round.")

        ' The factor starts at 1.0 and any brace that fails the check lowers it to 0.5 for the
        ' joint.
        mEndDistanceFactor = 1.0
        ' Each brace adds one message and one report line. The loops depend on mNumBraces, which
        ' Recalculate_All sets before calling this routine.
        If mIsRHS = True Then

            For i = 1 To mNumBraces

                ' For rectangular chords the end distance matters only when β < 0.85. For example,
                ' B = 10 and β = 0.75 need l_end ≥ 10 × √0.25 = 5; β = 0.85 or more skips the
                ' test.
                If mBeta(i) < 0.85 Then
                    If mL_end >= mB(0) * Math.Sqrt(1 - mBeta(i)) Then
                        objMessage = New cMessageJoint
                        objMessage.Message = "Brace " & i & ".  l_end >= B(1-β)^0.5  = " & (mB(0) * Math.Sqrt(1 - mBeta(i)) * mcvL).ToString("0.00") & "  OK"
                        mcMessages.Add(objMessage)
                        AddCalcDetails(objMessage.Message)
                        ' Math.Min with 1.0 keeps any 0.5 set by an earlier brace, so a later
                        ' passing brace cannot raise the factor again.
                        mEndDistanceFactor = Math.Min(mEndDistanceFactor, 1.0)
                    Else
                        objMessage = New cMessageJoint
                        objMessage.Message = "Brace " & i & ".  l_end < B(1-β)^0.5  = " & (mB(0) * Math.Sqrt(1 - mBeta(i)) * mcvL).ToString("0.00") & "  0.5 strength factor applied"
                        mcMessages.Add(objMessage)
                        AddCalcDetails(objMessage.Message)
                        ' One failing brace lowers the factor for the whole joint, and later
                        ' braces cannot undo it.
                        mEndDistanceFactor = 0.5
                    End If
                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = "Brace " & i & "  β >= 0.85.  No check required"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    mEndDistanceFactor = Math.Min(mEndDistanceFactor, 1.0)
                End If
            Next

        Else
            ' Every non-rectangular section takes the round formula, which has no β threshold, so
            ' every brace is tested.
            For i = 1 To mNumBraces
                ' The round form uses the chord diameter mH(0). For example, D = 6 and β = 0.5
                ' give a required l_end of 6 x (1.25 - 0.25) = 6.
                If mL_end >= mH(0) * (1.25 - mBeta(i) / 2) Then
                    objMessage = New cMessageJoint
                    objMessage.Message = " l_end >= H(1.25 - β/2)  = " & (mH(0) * (1.25 - mBeta(i) / 2) * mcvL).ToString("0.00") & "  OK"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    mEndDistanceFactor = Math.Min(mEndDistanceFactor, 1.0)
                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = "  l_end <H,D(1.25 - β/2)  = " & (mH(0) * (1.25 - mBeta(i) / 2) * mcvL).ToString("0.00") & "  0.5 strength factor applied"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    mEndDistanceFactor = 0.5
                End If
            Next i
        End If
        AddCalcDetails("")
    End Sub

#Region "+++++  Table Checks Code for CHS"
    ''' <summary>
    ''' Checks the Table K3.1A limits for round joints. Each limit adds an OK or XX message and
    ''' report line, and any failure sets the ByRef IsValid to False without ever setting it True,
    ''' so the caller must pass True.
    ''' </summary>
    Private Sub Check_K3_1A_CHS_limits(ByRef IsValid As Boolean)
        Dim objMessage As cMessageJoint
        Dim Blong As Double
        Dim i As Short
        Dim temp As Double
        If mIs_Kgap Or mIs_Kolap Then
            AddCalcDetails(" Check Table K3.1A requirements")
            ' mexOffset is a form field because the overlap check below passes it to
            ' fncOverlap_lov, so this eccentricity step must come first for K joints.
            mexOffset = fncEccentricity(1, 2)               'local offset variable  #####
            AddCalcDetails("The eccentricity Of braces IP To the chord cl, e = " & (mexOffset * mcvL).ToString("0.00"))
            ' The ratio is dimensionless; for example, e = -2 with D = 10 gives -0.20, inside the
            ' band, and both ends of the band pass.
            Blong = mexOffset / mH(0)   'eccentricity / chord diameter
            '-0.55 <= e/D&b <=0.25
            If -0.55 <= Blong And Blong <= 0.25 Then
                objMessage = New cMessageJoint
                objMessage.Message = " -0.55 <=   e/D = " & Format(Blong, "0.00") & "  <= 0.25 OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " -0.55 <=   e/D = " & Format(Blong, "0.00") & "  <= 0.25 XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If
        End If

        'D/t <=50
        Blong = mH(0) / mt(0)   'chord diameter/D  ratio
        ' T/Y and K joints allow chord D/t up to 50, and every other joint type, such as X, is
        ' held to 40.
        If mIs_TY Or mIs_Kgap Or mIs_Kolap Then       '<=50
            If Blong <= 50 Then
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " <= 50 OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " > 50 XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If

        Else                                         '<=40
            If Blong <= 40 Then
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " <= 40  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " > 40  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If
        End If

        'D/t for each brace < 50 - all connections
        For i = 1 To mNumBraces
            Blong = mH(i) / mt(i)
            If Blong <= 50 Then
                objMessage = New cMessageJoint
                objMessage.Message = " Db(" & i & ")/tb(" & i & ") = " & Blong.ToString("0.00") & " <= 50  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " Db(" & i & ")/tb(" & i & ") = " & Blong.ToString("0.00") & " > 50  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If
        Next

        'Db <= 1450.t/fy  for compressive braces
        For i = 1 To mNumBraces
            ' Only braces with positive mP_c are treated as compressive here. The limit 1450 / Fy
            ' is the 0.05E/Fy named in the message, with Fy in internal units; for example, Fy =
            ' 50 gives 29.
            If mP_c(i) > 0 Then
                temp = mH(i) / mt(i)
                If temp <= 1450 / mFy(i) Then
                    objMessage = New cMessageJoint
                    objMessage.Message = " Db(" & i & ")/tb(" & i & ") = " & temp.ToString("0.00") & " < 0.05 E/Fy(" & i & ") = " & (1450 / mFy(i)).ToString("0.00") & "  OK"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = " Db(" & i & ")/tb(" & i & ") = " & temp.ToString("0.00") & " < 0.05 E/Fy(" & i & ") = " & (1450 / mFy(i)).ToString("0.00") & "  XX"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    IsValid = False
                End If
            End If
        Next

        '0.2 <=  Db/D <= 1.0 for T/Y,   x  and K overlapping braces
        If mIs_TY Or mIs_X Or mIs_Kolap Then
            For i = 1 To mNumBraces
                Blong = mH(i) / mH(0)
                If 0.2 <= Blong And Blong <= 1 Then
                    objMessage = New cMessageJoint
                    objMessage.Message = " 0.2 <=  Db/D(" & i & ") = " & Format(Blong, "0.00") & " <= 1.0  OK"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = " Db/D(" & i & ") = " & Format(Blong, "0.00") & " <0.2 Or > 1.0  XX"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    IsValid = False
                End If
            Next
        End If

        '0.4 <= Db/D <= 1.0 for K gap connections
        If mIs_Kgap Then
            For i = 1 To mNumBraces
                Blong = mH(i) / mH(0)
                If 0.4 <= Blong And Blong <= 1 Then
                    objMessage = New cMessageJoint
                    objMessage.Message = " 0.4 <= Db(" & i & ")/D = " & Blong.ToString("0.00") & "<= 1.0  OK"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                Else
                    objMessage = New cMessageJoint
                    objMessage.Message = " 0.4 <= Db(" & i & ")/D = " & Blong.ToString("0.00") & "<= 1.0  XX"
                    mcMessages.Add(objMessage)
                    AddCalcDetails(objMessage.Message)
                    IsValid = False
                End If
            Next
        End If
        'g ap   K gap or overlap
        If mIs_Kgap Then
            ' The gap must be at least the two brace wall thicknesses added together; for example,
            ' t1 = t2 = 0.375 need g ≥ 0.75, and equality passes.
            If mGap < mt(1) + mt(2) Then
                objMessage = New cMessageJoint
                objMessage.Message = "g ap = " & (mGap * mcvL).ToString("0.00") & " < tb comp + tb tens  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(" gap = " & (mGap * mcvL).ToString("0.00") & "  < tb comp + tb tens  XX")
                IsValid = False
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " gap >= " & (mGap * mcvL).ToString("0.00") & " tb comp + tb tens  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(" gap >= " & (mGap * mcvL).ToString("0.00") & "  < tb comp + tb tens  OK")
            End If
        End If
        '25% <= OV% <= 100    K overlap only
        If mIs_Kolap Then
            ' Overlap is lov as a percentage of the overlapping brace's projected length on the
            ' chord, H(2) / sin θ2. For example, H(2) = 4 at 30° gives 8, and lov = 4 gives 50%.
            ' Exactly 25% fails while 100% passes, and mLov, mlp and mOverlapRatio stay set on the
            ' form.
            mLov = fncOverlap_lov(1, 2, mexOffset)
            mlp = mH(2) / Math.Sin(mTheta(2))     'brace P's length.   Used for %OV calc
            mOverlapRatio = mLov / mlp * 100
            If mOverlapRatio <= 25 Or mOverlapRatio > 100 Then
                objMessage = New cMessageJoint
                objMessage.Message = " OV % = " & mOverlapRatio.ToString("0") & "  < 25% Or > 100%  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(" OV % = " & mOverlapRatio.ToString("0") & "  < 25% Or > 100%  XX")
                IsValid = False
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " 25%  <=  OV = " & mOverlapRatio.ToString("0") & "  >= 100%  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(" 25%  <=  OV = " & mOverlapRatio.ToString("0") & "  >= 100%  OK")
            End If
        End If
        'tb1 <= tb2 (tb2 = p branch)   K overlap only
        If mIs_Kolap Then
            ' Brace 2 is the overlapping brace and brace 1 the overlapped one, so the overlapping
            ' wall may not be thicker; equal thicknesses pass.
            If mt(2) <= mt(1) Then
                objMessage = New cMessageJoint
                objMessage.Message = " tb overlapping <= tb o'lapped  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails("  thickness  tb overlapping <= tb o'lapped   OK")
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " tb overlapping > tb o'lapped  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(" Branch thickness  tb overlapping > tb o'lapped  XX")
                IsValid = False
            End If
        End If
        ' The yield limit covers the chord at index 0 as well as each brace. The 52 is compared in
        ' internal units, and mcvF converts it only for the message text.
        For i = 0 To mNumBraces             'all members

            If mFy(i) > 52 Then
                objMessage = New cMessageJoint
                objMessage.Message = " Fy(" & i & ") exceeds " & (52 * mcvF).ToString("0.0") & "   XX"
                mcMessages.Add(objMessage)
                IsValid = False
                AddCalcDetails(" Fy(" & i & ") exceeds " & (52 * mcvF).ToString("0.0") & "   XX")
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " Fy(" & (i) & ") < " & (52 * mcvF).ToString("0.0") & "   OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(" Fy(" & i & ") < " & (52 * mcvF).ToString("0.0") & "   OK")
            End If

        Next
        ' Because the flag only ever goes False, this summary is added only when no limit here,
        ' and none already failed on entry, has been broken.
        If IsValid = True Then
            objMessage = New cMessageJoint
            objMessage.Message = " Table K3.1A, limits checked OK."
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
        End If
    End Sub

    ''' <summary>
    ''' Checks the Table K4.1A limits for round joints that carry brace moments, applying the brace
    ''' limits to brace 1 only. It uses the same message pattern and one-way flag, but the flag is
    ''' typed Object, so the caller's Boolean is converted on the way in and back out.
    ''' </summary>
    Public Sub Check_K4_1A_CHS_limits(ByRef IsValid As Object)
        Dim objMessage As cMessageJoint
        Dim Blong As Double

        'D/t <=50
        Blong = mH(0) / mt(0)   'chord diameter/D  ratio
        ' These chord D/t limits repeat the K3.1A chord check, with the same split of 50 for T/Y
        ' and K joints and 40 otherwise.
        If mIs_TY Or mIs_Kgap Or mIs_Kolap Then       '<=50
            If Blong <= 50 Then
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " <= 50 OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " > 50 XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If

        Else                                         '<=40
            If Blong <= 40 Then
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " <= 40  OK"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
            Else
                objMessage = New cMessageJoint
                objMessage.Message = " D/t = " & Blong.ToString("0.00") & " > 40  XX"
                mcMessages.Add(objMessage)
                AddCalcDetails(objMessage.Message)
                IsValid = False
            End If
        End If
        ' Db/tb  <= 50 & 0.05 Eb/Fyb
        Blong = mH(1) / mt(1)
        If Blong <= 50 Then
            objMessage = New cMessageJoint
            objMessage.Message = " Db/tb = " & Blong.ToString("0.00") & " <= 50  OK"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
        Else
            objMessage = New cMessageJoint
            objMessage.Message = " Db/tb = " & Blong.ToString("0.00") & " > 50  XX"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
            IsValid = False
        End If
        ' Here the 1450 / Fy slenderness limit applies to brace 1 whatever the sign of its axial
        ' force; for example, Fy = 50 gives a limit of 29.
        Blong = 1450 / mFy(1)
        If mH(1) / mt(1) <= Blong Then
            objMessage = New cMessageJoint
            objMessage.Message = " Db/tb <= 0.05E/Fyb = " & Blong.ToString("0.00") & "  OK"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
        Else
            objMessage = New cMessageJoint
            objMessage.Message = " Db/tb > 0.05E/Fyb = " & Blong.ToString("0.00") & "  XX"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
            IsValid = False
        End If
        'testing for  0.2 <=  Db/D <= 1.0
        Blong = mH(1) / mH(0)
        If 0.2 <= Blong And Blong <= 1 Then
            objMessage = New cMessageJoint
            objMessage.Message = " 0.2 <= Db/D = " & Blong.ToString("0.00") & " <= 1.0 OK"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
        Else
            objMessage = New cMessageJoint
            objMessage.Message = " 0.2 <= Db/D = " & Blong.ToString("0.00") & " <= 1.0 XX"
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
            IsValid = False
        End If
        'Fy
        If mFy(1) <= 52 Then
            objMessage = New cMessageJoint
            objMessage.Message = "Fyb <= " & (52 * mcvF).ToString("0.00") & "  OK"
            mcMessages.Add(objMessage)
        Else
            objMessage = New cMessageJoint
            objMessage.Message = "Fyb > " & (52 * mcvF).ToString("0.00") & "  XX"
            mcMessages.Add(objMessage)
            IsValid = False
        End If
        ' The summary line appears only while the flag is still True, which also depends on any
        ' K3.1A failure passed in by the caller.
        If IsValid = True Then
            objMessage = New cMessageJoint
            objMessage.Message = "Table K4.1A, limits checked OK."
            mcMessages.Add(objMessage)
            AddCalcDetails(objMessage.Message)
        End If
        Dim i As Short
        Dim temp As Double
    End Sub


#End Region       'end Tables checks


End Class
End Namespace
