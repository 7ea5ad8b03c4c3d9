' Runs the HSS joint checks for the form in a fixed order, reading the form's member-level input
' arrays and filling in results. Index 0 of each array is the chord and indices 1 and 2 are the
' braces. Recalculate_All validates the input, then applies the table limits for a round or
' rectangular chord. It stops if any limit fails, and otherwise writes section details, runs the
' strength routine chosen by the joint type, and then runs the interaction check, plot and
' display. Check_K3_1_CHS_limits records each failed limit both in the shared message collection
' and in the calculation details text.
Imports System.Math
Imports SecureOnCloudClient
Imports UserData_NET

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form
    ' 2016 AISC code. Sec K3 to K5. Prequalified welded joints of HSS.
    '   Inputs;
    '           Chord     - either round HSS (CHS) or rectangular HSS
    '           Brace     - either round HSS or rectangular HSS.   All braces co-planar.
    '           Fy of each member.
    '           t, H, deg, tf of each member.
    '
    '   Output:
    '       Calculations for failure modes
    '       Assessment of validity

    ' Internal member variables


    ' Inputs, all  members

    ' Inputs braces
    ' Brace 1 = main,  brace 2 is secondary


    ' Outputs / results


    Private Sub Recalculate_All()
        'Re-run all code checks after a change
        If mIsInitialising Then Return
        Dim bIsInputValid As Boolean = False
        Dim bIsValid As Boolean = True
        Dim c As cMessageJoint
        Dim sMsgs As String = ""
        ' A fresh collection is made on every run, so the messages shown later come only from this
        ' recalculation.
        mcMessages = New Collection


        If mIsCHS Then
            ' Round sections have no separate width, so the width slots of the chord and both
            ' braces take the diameter. Width-based formulas then work unchanged, for example
            ' mGamma = D/(2t) = 10/(2·0.5) = 10.
            For i As Int16 = 0 To 2
                mB(i) = mH(i)
            Next
        End If


        ' Printing stays off unless every table limit passes further down.
        mIsPrintAllowed = False

        ' When CheckInputData sets the flag True, the results are cleared and no calculation is
        ' made. The calculation runs only when the flag comes back False.
        CheckInputData(bIsInputValid)
        If bIsInputValid Then
            ClearResults()

        Else
            ' Proceed to do the calcs
            mCalcDetails = ""
            ' The calculation details start with the form's caption text.
            AddCalcDetails(Text)
            If mUnits = "US" Then
                AddCalcDetails("Units are US (kips, inch)")
            Else
                AddCalcDetails("Units are SI (kN, kNm, mm)")
            End If
            ' Do the table checks to preceed the calcs

            mNumBraces = fncNumBraces()
            ' These values are set before the table checks so they already exist when those checks
            ' run. mGamma is assigned again, with the same formula, before it is written to the
            ' details.
            mGamma = mB(0) / (2 * mt(0))   ' As this is used in several calcs
            mBeta_eff = fnc_Beta_eff()

            ' bIsValid starts True and the check routines only ever set it False. In the
            ' rectangular branch, one flag is therefore shared by both tables, and a failure in
            ' either one invalidates the whole check.
            If mIsCHS Then
                ' CHS
                ' Must do these to allow specific code checks
                Check_K3_1_CHS_limits(bIsValid)
                If Not bIsValid Then
                    c = New cMessageJoint
                    c.Message = "** Some limits of Table K3.1A have been exceeded. The code check is invalid."
                    mcMessages.Add(c)
                End If

            Else
                ' RHS
                Check_K3_2_RHS_limits(bIsValid)
                If Not bIsValid Then
                    c = New cMessageJoint
                    c.Message = "** Some limits of Table K3.2A have been exceeded. The code check is invalid."
                    mcMessages.Add(c)
                End If
                ' The K4.2A limits are checked only when brace 1's mMr_op value is nonzero.
                If mMr_op(1) <> 0 Then
                    Check_K4_2_RHS_limits(bIsValid)
                    If Not bIsValid Then
                        c = New cMessageJoint
                        c.Message = "** Some limits of Table K4.2A have been exceeded. The code check is invalid."
                        mcMessages.Add(c)
                    End If
                End If

            End If

            ' On any failed limit, every collected message is shown, separated by blank lines. The
            ' results are then cleared and the method returns, so mIsPrintAllowed stays False and
            ' no strength calculation runs.
            If Not bIsValid Then
                For Each c In mcMessages
                    sMsgs &= c.Message & vbCrLf & vbCrLf
                Next
                txtMessages.Text = sMsgs
                If mIsCHS Then
                    DisplayError("Table K3.1A. Some limits exceeded")
                Else
                    DisplayError("Table K3.2A. Some limits exceeded")
                End If

                ClearResults()
                Return
            End If

            ' Table limits are ok, can proceed with FEA results.
            mIsPrintAllowed = True  ' bIsValid must be true if we get here
            AddCalcDetails("Finished table check")
            AddCalcDetails("")

            ' This must run before mSect is read below, because the area and section moduli
            ' written to the details come from it.
            Call GetSectionProperties()   ' Calc the actual design capacities
            ' Can then do the checks
            If mIsRHS Then
                AddCalcDetails("Sections are rectangular HSS (RHS)")
                ' Chord and brace properties
                AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
                AddCalcDetails(" H x B x T = " & CDbl(mH(0) * mcvL).ToString("0.00") & " x " & CDbl(mB(0) * mcvL).ToString("0.00") & " x " & CDbl(mt(0) * mcvL).ToString("0.00"))
                AddCalcDetails("Chord.     Area = " & (mSect(0).Area * mcvA).ToString("0.0"))
                AddCalcDetails("El mod x-x = " & (mSect(0).Wel_1 * mcvL ^ 3).ToString("0.0") & "   Pl mod x-x = " & (mSect(0).Wpl_1 * mcvL ^ 3).ToString("0.0"))

                ' Braces are numbered from 1 because index 0 is the chord. Theta is stored in
                ' radians and converted to degrees for the text.
                For i As Int16 = 1 To fncNumBraces()
                    Dim j As Int16 = i
                    AddCalcDetails("Brace " & i & "   Fy =" & (mFy(j) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(j) * 180 / PI).ToString("0.0"))
                    AddCalcDetails(" H x B x T = " & CDbl(mH(j) * mcvL).ToString("0.00") & " x " & CDbl(mB(j) * mcvL).ToString("0.00") & " x " & CDbl(mt(j) * mcvL).ToString("0.00"))

                Next
                ' For overlapped joints, the order of braces 1 and 2 matters to the overlap
                ' checks, so the details spell out which is which.
                If mIs_Kolap Then
                    AddCalcDetails(" Note that brace 1 is the overlapped brace ( j ) and brace 2 is the overlapping brace ( i )")
                End If
            Else
                AddCalcDetails("Sections are round HSS (CHS)")
                AddCalcDetails("Chord.   Fy =" & (mFy(0) * mcvF).ToString("0.00"))
                AddCalcDetails(" D x T = " & CDbl(mH(0) * mcvL).ToString("0.00") & " x " & CDbl(mt(0) * mcvL).ToString("0.00"))

                For i As Int16 = 1 To fncNumBraces()
                    Dim j As Int16 = i
                    AddCalcDetails("Brace " & i & "   Fy =" & (mFy(j) * mcvF).ToString("0.00") & "   Ɵ  = " & (mTheta(j) * 180 / PI).ToString("0.0"))
                    AddCalcDetails(" D x T = " & CDbl(mH(j) * mcvL).ToString("0.00") & " x " & CDbl(mt(j) * mcvL).ToString("0.00"))

                Next
            End If
            AddCalcDetails("")

            mGamma = mB(0) / (2 * mt(0))
            AddCalcDetails("Ɣ = " & mGamma.ToString("0.00"))

            If mIsCHS Then

                ' First some chord slenderness checks
                ' U1 accounts for fact that brace can be less than chord diameter
                ' Fn2 then accounts for chord stress in second equation
                mU_chord = fnc_Uchord()
                m_Qf_CHS = fnc_Qf_CHS()
                AddCalcDetails("Qf = " & m_Qf_CHS.ToString("0.00") & vbCrLf)

                ' Select Case True runs the first case whose flag is true. T, Y and X joints get
                ' axial and moment checks, while both K types use one combined routine.
                Select Case True
                    Case mIs_TY Or mIs_X     ' ie full strength equations
                        Calc_CHS_TYX()
                        Calc_CHS_Moments()

                    Case mIs_Kgap Or mIs_Kolap
                        Calc_CHS_K()

                    Case Else
                        ' None of the joint-type flags is set, so no strength calculation is made.
                        ' The interaction check and display below still run.
                        MsgBox("Fall through in Recalculate_All, Calc_CHS", MsgBoxStyle.Critical)
                End Select

            Else

                ' RHS
                Select Case True
                    Case mIs_TY Or mIs_X     ' ie full strength equations
                        mU_chord = fnc_Uchord()
                        Calc_RHS_TYX()
                        Calc_RHS_Moments()

                    Case mIs_Kgap
                        mU_chord = fnc_Uchord()
                        ' The gapped rectangular joint recomputes βeff here and writes it to the
                        ' details before its strength routine uses it.
                        mBeta_eff = fnc_Beta_eff()
                        AddCalcDetails("βeff = " & mBeta_eff.ToString("0.00") & vbCrLf)
                        Calc_RHS_Kgap()

                    Case mIs_Kolap
                        Calc_RHS_Koverlap()

                    Case Else
                        MsgBox("Fall through in Recalculate_All, Calc_RHS", MsgBoxStyle.Critical)
                End Select
            End If

            ' This runs after whichever strength branch was taken. The geometry plot is redrawn at
            ' the picture box's current size.
            CalcIR()   ' Interaction check, where applicable.
            picPlot.Image = Draw_geometryBMP(picPlot.Width, picPlot.Height)

            DisplayResults()
        End If

    End Sub
    ''' <summary>
    ''' Callers must set IsValid True beforehand, because this routine only ever sets it False.
    ''' Every failed limit adds a message to mcMessages, and most failures also add a line to the
    ''' calculation details.
    ''' </summary>
    Private Sub Check_K3_1_CHS_limits(ByRef IsValid As Boolean)
        ' Checks all the K3-1A limits.  Draws results from everything available.  IsValid - false is code limit exceeded, else ok.


        Dim c As cMessageJoint
        ' Check rules K3-2a
        Dim Dratio As Double
        ' The vertical force components only produce messages and never change IsValid. For
        ' example, Pv1 = 100 and Pv2 = −90 sum to 10, which is 10% of the larger component, so
        ' only the note under 20% is added. When the two forces cancel exactly, nothing is
        ' reported.
        If mIs_Kolap Or mIs_Kgap Then
            Dim Pv1 As Double = mP_r(1) * Math.Sin(mTheta(1))
            Dim Pv2 As Double = mP_r(2) * Math.Sin(mTheta(2))
            Dim Pv_tot As Double = Pv1 + Pv2
            If Pv_tot <> 0 Then
                If Math.Abs(Pv_tot) / Math.Max(Math.Abs(Pv1), Math.Abs(Pv2)) > 0.2 Then
                    ' Fails, based on vert components of brace forces
                    c = New cMessageJoint
                    c.Message = "(K3-5) Braces vertical components do not balance. > +-20%"
                    mcMessages.Add(c)
                    c = New cMessageJoint
                    c.Message = "Sum of braces vertical components = " & (Pv_tot * mcvP).ToString("0,0") & " = " & (Math.Abs(Pv_tot) / Math.Max(Math.Abs(Pv1), Math.Abs(Pv2)) * 100).ToString("0") & "% of max component"
                    mcMessages.Add(c)
                    AddCalcDetails("(K3-5) Braces vertical components do not balance  > 20%")
                Else
                    c = New cMessageJoint
                    c.Message = "(K3-5) Braces vertical components do not balance but < +-20%  (" & (Math.Abs(Pv_tot) / Math.Max(Math.Abs(Pv1), Math.Abs(Pv2)) * 100).ToString("0") & "% of max component)"
                    mcMessages.Add(c)
                    AddCalcDetails("(K3-5) Braces vertical components do not balance but < +-20%")
                End If
            End If
        End If
        If mIs_Kgap Then
            Dim Ecc1 As Double = fncEccentricity(1, 2)
            ' With chord D = 10, eccentricity must lie between −5.5 and 2.5, the bounds −0.55D and
            ' +0.25D.
            If Ecc1 > 0.25 * mH(0) Then
                c = New cMessageJoint
                c.Message = "Eccentricity = " & Format(Ecc1 * mcvL, "0.00") & " > 0.25 * D"
                mcMessages.Add(c)
                IsValid = False
            ElseIf Ecc1 < -0.55 * mH(0) Then
                c = New cMessageJoint
                c.Message = "Eccentricity = " & Format(Ecc1 * mcvL, "0.00") & " < -0.55 * D"
                mcMessages.Add(c)
                IsValid = False
            End If
        End If
        Dratio = mH(0) / mt(0)
        ' The chord D/t limit depends on joint type: 40 for X joints and 50 for all others.
        If mIs_X Then
            If Dratio > 40 Then
                c = New cMessageJoint
                c.Message = "D/t = " & Dratio.ToString("0.00") & " > 40"
                mcMessages.Add(c)
                AddCalcDetails("D/t = " & Dratio.ToString("0.00") & " > 40")
                IsValid = False
            End If
        Else
            If Dratio > 50 Then
                c = New cMessageJoint
                c.Message = "D/t = " & Dratio.ToString("0.00") & " > 50"
                mcMessages.Add(c)
                AddCalcDetails("D/t = " & Dratio.ToString("0.00") & " > 50")
                IsValid = False
            End If
        End If

        Dim i As Integer
        For i = 1 To mNumBraces
            Dratio = mH(i) / mt(i)
            ' Brace slenderness is checked only for braces whose mP_r is positive. The 1450 is
            ' 0.05E with E taken as 29000, in the same units as Fy. With Fy = 50, the limit
            ' becomes 29, so D/t = 30 fails even though it is under 50.
            If mP_r(i) > 0 Then
                If Dratio > 50 Then
                    c = New cMessageJoint
                    c.Message = "D(" & i & ")/t(" & i & ") = " & Dratio.ToString("0.00") & " > 50"
                    mcMessages.Add(c)
                    AddCalcDetails("D(" & i & ")/t(" & i & ") = " & Dratio.ToString("0.00") & " > 50")
                    IsValid = False
                ElseIf Dratio > 1450 / mFy(i) Then
                    c = New cMessageJoint
                    c.Message = "D(" & i & ")/t(" & i & ") = " & Dratio.ToString("0.00") & " > 0.05 E/Fy(" & i & ") = " & (1450 / mFy(i)).ToString("0.00")
                    mcMessages.Add(c)
                    AddCalcDetails("D(" & i & ")/t(" & i & ") = " & Dratio.ToString("0.00") & " >0.05 E/Fy(" & i & ") = " & (1450 / mFy(i)).ToString("0.00"))
                    IsValid = False
                End If
            End If
        Next

        For i = 1 To mNumBraces
            Dim Ratio As Double = mH(i) / mH(0)
            ' The brace-to-chord diameter ratio must lie between 0.2 and 1.0 for T, Y, X and
            ' overlapped joints, and between 0.4 and 1.0 for gapped K joints.
            If mIs_TY Or mIs_X Or mIs_Kolap Then
                If Ratio < 0.2 Or Ratio > 1 Then
                    c = New cMessageJoint
                    c.Message = "Db/D(" & i & ")" & " = " & Format(Ratio, "0.00") & " <0.2 or > 1.0"
                    mcMessages.Add(c)
                    AddCalcDetails("Db/D(" & i & ")" & " = " & Format(Ratio, "0.00") & " <0.2 or > 1.0")
                    IsValid = False
                End If
            ElseIf mIs_Kgap Then
                If Ratio < 0.4 Or Ratio > 1 Then
                    c = New cMessageJoint
                    c.Message = "Db/D(" & i & ")" & " = " & Format(Ratio, "0.00") & " <0.4 or > 1.0"
                    mcMessages.Add(c)
                    AddCalcDetails("Db/D(" & i & ")" & " = " & Format(Ratio, "0.00") & " <0.4 or > 1.0")
                    IsValid = False
                End If
            End If
        Next

        If mIs_Kgap Then
            ' The gap must be at least the sum of the two brace wall thicknesses. For example,
            ' walls of 0.25 and 0.3 need a gap of at least 0.55.
            If mGap < mt(1) + mt(2) Then
                c = New cMessageJoint
                c.Message = "gap = " & (mGap * mcvL).ToString("0.00") & " < tb comp + tb tens"
                mcMessages.Add(c)
                AddCalcDetails("gap = " & (mGap * mcvL).ToString("0.00") & "  < tb comp + tb tens")
                IsValid = False
            End If
        End If

        If mIs_Kolap Then
            ' These are stored in fields, not locals, so this check also sets mLp_Overlap and
            ' mOverlapRatio. For example, H2 = 6 and θ2 = 60° give Lp = 6.93. An |gap| of 3 then
            ' gives a 43% overlap.
            mLp_Overlap = mH(2) / Math.Sin(mTheta(2))
            mOverlapRatio = Math.Abs(mGap) / mLp_Overlap * 100
            If mOverlapRatio < 25 Or mOverlapRatio > 100 Then
                c = New cMessageJoint
                c.Message = "calculated overlap ratio % = " & (mOverlapRatio).ToString("0") & "  < 25% or > 100%"
                mcMessages.Add(c)
                AddCalcDetails("overlap ratio < 25% or > 100%")
                IsValid = False
            End If

        End If
        If mIs_Kolap Then
            ' The overlapping brace (2) must not have a thicker wall than the overlapped brace
            ' (1).
            If mt(2) > mt(1) Then
                c = New cMessageJoint
                c.Message = "tb overlapping > tb o'lapped"
                mcMessages.Add(c)
                AddCalcDetails("tb overlapping > tb o'lapped")
                IsValid = False
            End If
        End If

        ' The loop starts at 0 so that the chord's yield stress is capped as well as the braces'.
        For i = 0 To mNumBraces
            If mFy(i) > 52 Then
                c = New cMessageJoint
                c.Message = "Fy(" & i & ") exceeds " & (52 * mcvF).ToString("0.0")
                mcMessages.Add(c)
                IsValid = False
            End If
        Next

        If Not mIs_Kolap Then
            For i = 1 To mNumBraces
                ' The chord end distance is checked against each brace's β. For D = 10 and β =
                ' 0.5, the required length is 10·(1.25 − 0.25) = 10. Overlapped joints skip this
                ' check.
                If mL_end < mH(0) * (1.25 - mBeta(i) / 2) Then
                    c = New cMessageJoint
                    c.Message = "l_end < D(1.25 - β/2)  = " & (mH(0) * (1.25 - mBeta(i) / 2)).ToString("0.00")
                    mcMessages.Add(c)
                    IsValid = False
                End If
            Next
        End If

        ' The OK message is added only when no limit failed, including any failure a caller had
        ' already recorded in IsValid.
        If IsValid Then
            c = New cMessageJoint
            c.Message = "Table K3.1A, limits checked OK."
            mcMessages.Add(c)
            AddCalcDetails("Table K3.1A, limits checked OK")
        End If

    End Sub

End Class
End Namespace
