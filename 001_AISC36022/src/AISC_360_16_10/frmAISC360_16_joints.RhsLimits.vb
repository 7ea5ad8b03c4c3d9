' Checks the joint geometry and material inputs against the applicability limits that the messages
' attribute to Table K3.2A and Table K4.2A, and works out the CHS T/Y/X design strength of brace
' 1. Everything comes from shared form fields. Index 0 is the chord (called B, H, t in the
' messages) and indexes 1 to mNumBraces are the braces. Both limit checks add text to mcMessages
' and can only clear the ByRef IsValid flag, never set it, so the caller has to pass it in as
' True. Calc_CHS_TYX keeps the governing strength and its equation label in mP_c and mP_c_case.
Option Strict On

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub Check_K3_2_RHS_limits(ByRef IsValid As Boolean)

        Dim imsg As cMessageJoint
        Dim ratio As Double
        Dim V1 As Double
        Dim V2 As Double
        Dim Aig As Double
        Dim Aog As Double
        Dim Eccentricity As Double

        ' The vertical force balance is reported for K joints only and never clears IsValid. For
        ' example, V1 = 100 and V2 = -90 give Aog = 10 and ratio 10/100 = 0.1, which yields only
        ' the "< +-20%" note.
        If mIs_Kolap Or mIs_Kgap Then
            V1 = mP_r(1) * Math.Sin(mTheta(1))
            V2 = mP_r(2) * Math.Sin(mTheta(2))
            Aog = V1 + V2
            ' check force balance limits
            If Not (Aog = 0.0) Then
                ' Aog is nonzero here, so at least one of V1 and V2 is nonzero, and the divisor
                ' cannot be zero.
                ratio = Math.Abs(Aog) / Math.Max(Math.Abs(V1), Math.Abs(V2))
                If ratio > 0.2 Then
                    imsg = New cMessageJoint
                    imsg.Message = "Braces vertical components do not balance. > +-20%"
                    mcMessages.Add(imsg)
                    imsg = New cMessageJoint
                    imsg.Message = "Sum of braces vertical components = " & (Aog * mcvP).ToString("0.0") & " = " & (ratio * 100).ToString("0") & "% of max component"
                    mcMessages.Add(imsg)
                Else
                    imsg = New cMessageJoint
                    imsg.Message = "Braces vertical components do not balance but < +-20%  (" & (ratio * 100).ToString("0") & "% of max component)"
                    mcMessages.Add(imsg)
                End If
            End If
        End If


        If mIs_Kgap Then
            ' Gapped K joints must keep the eccentricity between -0.55H and 0.25H of the chord.
            ' With H = 10 the window is -5.5 to 2.5. The comparison uses internal units, and mcvL
            ' only scales the displayed eccentricity.
            Eccentricity = fncEccentricity(1, 2)
            If Eccentricity > 0.25 * mH(0) Then
                imsg = New cMessageJoint
                imsg.Message = "Eccentricity = " & Format(Eccentricity * mcvL, "0.00") & " > 0.25 * H =" & (0.25 * (mH(0))).ToString("0.00")
                mcMessages.Add(imsg)
                AddCalcDetails("Eccentricity = " & Format(Eccentricity * mcvL, "0.00") & " > 0.25 * H = " & (0.25 * (mH(0))).ToString("0.00"))
                IsValid = False
            ElseIf Eccentricity < -0.55 * mH(0) Then
                imsg = New cMessageJoint
                imsg.Message = "Eccentricity = " & Format(Eccentricity * mcvL, "0.00") & " < -0.55 * H =" & (-0.55 * (mH(0))).ToString("0.00")
                mcMessages.Add(imsg)
                AddCalcDetails("Eccentricity = " & Format(Eccentricity * mcvL, "0.00") & " < -0.55 * H =" & (-0.55 * (mH(0))).ToString("0.00"))
                IsValid = False
            End If
        End If

        '   Table K3.2A  or  K4.2A
        'main brace
        ratio = mB(0) / mt(0)
        ' Aig is reused as a scratch ratio throughout, here as chord H/t. Because of the ElseIf,
        ' only the first exceeded ratio of a member is reported, although either one fails the
        ' joint.
        Aig = mH(0) / mt(0)
        If mIs_TY Or mIs_X Or mIs_Kgap Then
            If ratio > 35 Then
                imsg = New cMessageJoint
                imsg.Message = "B/t  = " & ratio.ToString("0.00") & " > 35"
                mcMessages.Add(imsg)
                IsValid = False
            ElseIf Aig > 35 Then
                imsg = New cMessageJoint
                imsg.Message = "H /t = " & Aig.ToString("0.00") & " > 35"
                mcMessages.Add(imsg)
                IsValid = False
            End If
        End If
        ' Overlapped K joints use a tighter chord B/t limit of 30 instead of 35. The H/t limit
        ' stays at 35.
        If mIs_Kolap Then
            If ratio > 30 Then
                imsg = New cMessageJoint
                imsg.Message = "B/t  = " & ratio.ToString("0.00") & "> 30  o'lap"
                mcMessages.Add(imsg)
                IsValid = False
            ElseIf Aig > 35 Then
                imsg = New cMessageJoint
                imsg.Message = "H/t  = " & Aig.ToString("0.00") & "> 35 o'lap"
                mcMessages.Add(imsg)
                IsValid = False
            End If
        End If

        ' ----------------------- Brace limits------------------
        For IX As Int16 = 1 To mNumBraces
            ratio = mB(IX) / mt(IX)
            Aig = mH(IX) / mt(IX)
            ' A positive mP_r takes the compression-brace branch, and zero or negative takes the
            ' tension branch. For E = 29000 and Fy = 46 the limits are 1.25*sqrt(630.4) = 31.39
            ' for non-overlapped joints and 1.1*sqrt(630.4) = 27.62 for overlapped joints.
            If mP_r(IX) > 0 Then
                If Not mIs_Kolap Then
                    If ratio > 1.25 * Math.Sqrt(mEsteel / mFy(IX)) Then
                        imsg = New cMessageJoint
                        imsg.Message = "B(" & IX & ")/t(" & IX & ") = " & ratio.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & (1.25 * Math.Sqrt(mEsteel / mFy(IX))).ToString("0.00")
                        mcMessages.Add(imsg)
                        IsValid = False
                    ElseIf Aig > 1.25 * Math.Sqrt(mEsteel / mFy(IX)) Then
                        imsg = New cMessageJoint
                        imsg.Message = "H(" & IX & ")/t(" & IX & ")  = " & Aig.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & (1.25 * Math.Sqrt(mEsteel / mFy(IX))).ToString("0.00")
                        mcMessages.Add(imsg)
                        IsValid = False
                    End If
                    ' Non-overlapped compression braces must also meet the flat limit of 35,
                    ' checked independently of the slenderness limit above, so one brace can
                    ' produce two messages.
                    If ratio > 35 Then
                        imsg = New cMessageJoint
                        imsg.Message = "B(" & IX & ")/t(" & IX & ")  = " & ratio.ToString("0.00") & " > 35 (C brace)"
                        mcMessages.Add(imsg)
                        IsValid = False
                    ElseIf Aig > 35 Then
                        imsg = New cMessageJoint
                        imsg.Message = "H(" & IX & ")/t(" & IX & ") = " & Aig.ToString("0.00") & "  > 35 (C brace)"
                        mcMessages.Add(imsg)
                        IsValid = False
                    End If
                Else
                    If ratio > 1.1 * Math.Sqrt(mEsteel / mFy(IX)) Then
                        imsg = New cMessageJoint
                        imsg.Message = "B(" & IX & ")/t(" & IX & ")  = " & ratio.ToString("0.00") & " > 1.1(E/Fyb)^0.5 = " & (1.1 * Math.Sqrt(mEsteel / mFy(IX))).ToString("0.00") & "    (C brace)"
                        mcMessages.Add(imsg)
                        IsValid = False
                    ElseIf Aig > 1.1 * Math.Sqrt(mEsteel / mFy(IX)) Then
                        imsg = New cMessageJoint
                        imsg.Message = "H (" & IX & ")/t(" & IX & ")  = " & Aig.ToString("0.00") & " > 1.1(E/Fyb)^0.5 = " & (1.1 * Math.Sqrt(mEsteel / mFy(IX))).ToString("0.00") & "    (C brace)"
                        mcMessages.Add(imsg)
                        IsValid = False
                    End If
                End If

            Else 'tension
                ' Tension braces are held only to the flat width-to-thickness limit of 35, with no
                ' yield-dependent term.
                If ratio > 35 Then
                    imsg = New cMessageJoint
                    imsg.Message = "B(" & IX & ")/t(" & IX & ")  = " & ratio.ToString("0.00") & " > 35 (Ten. brace)"
                    mcMessages.Add(imsg)
                    IsValid = False
                ElseIf Aig > 35 Then
                    imsg = New cMessageJoint
                    imsg.Message = "H(" & IX & ")/t(" & IX & ")  = " & Aig.ToString("0.00") & " > 35 (Ten. brace)"
                    mcMessages.Add(imsg)
                    IsValid = False
                End If
            End If
        Next

        ' Each brace's B and H, divided by the chord width, must be at least 0.25 for T/Y, X and
        ' overlapped K joints. Gapped K joints use the γ-based limit further down instead.
        For II As Int16 = 1 To mNumBraces
            ratio = mB(II) / mB(0)
            Aig = mH(II) / mB(0)
            If mIs_TY Or mIs_X Or mIs_Kolap Then
                If ratio < 0.25 Then
                    imsg = New cMessageJoint
                    imsg.Message = "B(" & II & ")/B = " & ratio.ToString("0.00") & " < 0.25 "
                    mcMessages.Add(imsg)
                    IsValid = False
                ElseIf Aig < 0.25 Then
                    imsg = New cMessageJoint
                    imsg.Message = "H(" & II & ")/B = " & Aig.ToString("0.00") & " < 0.25 "
                    mcMessages.Add(imsg)
                    IsValid = False
                End If
            End If
        Next

        ' The chord aspect ratio H/B must lie between 0.5 and 2 inclusive, whatever the joint
        ' type.
        Aig = mH(0) / mB(0)
        If Aig < 0.5 Then
            imsg = New cMessageJoint
            imsg.Message = "H/B = " & Format(Aig, "0.00") & " < 0.5 "
            mcMessages.Add(imsg)
            IsValid = False
        ElseIf Aig > 2 Then
            imsg = New cMessageJoint
            imsg.Message = "H/B = " & Format(Aig, "0.00") & " > 2 "
            mcMessages.Add(imsg)
            IsValid = False

        End If

        ' The same 0.5 to 2 aspect-ratio range applies to every brace, compression or tension.
        For II As Int16 = 1 To mNumBraces
            Aig = mH(II) / mB(II)
            If Aig < 0.5 Then
                imsg = New cMessageJoint
                imsg.Message = "H(" & II & ")/B" & II & " = " & (Format(Aig, "0.00")) & " < 0.5 "
                mcMessages.Add(imsg)
                IsValid = False
            ElseIf Aig > 2 Then
                imsg = New cMessageJoint
                imsg.Message = "H(" & II & ")/B" & II & " = " & (Format(Aig, "0.00")) & "  > 2 "
                mcMessages.Add(imsg)
                IsValid = False
            End If
        Next

        ' mOverlapRatio is compared as a percentage, so the accepted range is 25 to 100. Going by
        ' the message labels, brace 2 plays the i role and brace 1 the j role. Brace 2 must be at
        ' least 0.75 times as wide as brace 1 and no thicker than it.
        If mIs_Kolap Then
            If mOverlapRatio < 25 Or mOverlapRatio > 100 Then
                imsg = New cMessageJoint
                imsg.Message = "Overlap ratio < 25% or > 100%"
                mcMessages.Add(imsg)
                AddCalcDetails("Overlap ratio < 25% or > 100%")
                IsValid = False
            End If
            If mB(2) / mB(1) < 0.75 Then
                imsg = New cMessageJoint
                imsg.Message = "Bbi/Bbj < 0.75"
                mcMessages.Add(imsg)
                IsValid = False
            End If
            If mt(2) / mt(1) > 1 Then
                imsg = New cMessageJoint
                imsg.Message = "Tbi/Tbj > 1.0"
                mcMessages.Add(imsg)
                AddCalcDetails("Tbi/Tbj > 1.0")
                IsValid = False
            End If
        End If

        ' The loop starts at 0, so the chord yield stress is checked along with every brace. The
        ' 52 limit is in internal units, and mcvF converts it only for display.
        For II As Int16 = 0 To mNumBraces
            If mFy(II) > 52 Then
                imsg = New cMessageJoint
                imsg.Message = "Fy(" & II & ") exceeds " & (52 * mcvF).ToString("0.00")
                mcMessages.Add(imsg)
                IsValid = False
            End If
        Next

        If mIs_TY Then
            For II As Int16 = 1 To mNumBraces
                ' For T/Y joints the end distance mL_end must be at least B*(1 - B/B0) for each
                ' brace. For example, a 4 wide brace on an 8 wide chord needs mL_end of at least
                ' 4*(1 - 0.5) = 2.
                If mL_end < mB(II) * (1 - (mB(II) / mB(0))) Then
                    imsg = New cMessageJoint
                    imsg.Message = "l_end < B*sqrt(1.0 - β) = " & (mB(II) * (1.0 - mBeta(II)) * mcvL).ToString("0.00")
                    mcMessages.Add(imsg)
                    IsValid = False
                End If
            Next
        End If

        '--------END Table K3.2A -------
        '------------table k-4.2a
        If mIs_Kgap Then
            ' In gapped K joints both braces must have B and H of at least 0.1 + γ/50 times the
            ' chord width. With mGamma = 10 that minimum is 0.3.
            Dim II As Int16
            '-----------------
            II = 1
            ratio = mB(II) / mB(0)
            Aig = mH(II) / mB(0)
            If ratio < 0.1 + (mGamma / 50) Then
                imsg = New cMessageJoint
                imsg.Message = "B(" & II & ")/B = " & (Format(ratio, "0.00")) & " < 0.1 + Ɣ/50 (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False

            ElseIf Aig < 0.1 + (mGamma / 50) Then
                imsg = New cMessageJoint
                imsg.Message = "H(" & II & ")/B = " & (Format(Aig, "0.00")) & " < 0.1 + Ɣ/50 (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False

            End If
            '-----------------
            II = 2
            ratio = mB(II) / mB(0)
            Aig = mH(II) / mB(0)
            If ratio < 0.1 + (mGamma / 50) Then
                imsg = New cMessageJoint
                imsg.Message = "B(" & II & ")/B = " & (Format(ratio, "0.00")) & " < 0.1 + Ɣ/50 (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False

            ElseIf Aig < 0.1 + (mGamma / 50) Then
                imsg = New cMessageJoint
                imsg.Message = "H(" & II & ")/B = " & (Format(Aig, "0.00")) & " < 0.1 + Ɣ/50 (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False

            End If

            ' The effective width ratio must be at least 0.35. The gap, relative to the chord
            ' width, must then be at least 0.5(1 - βeff), so βeff = 0.5 requires a gap of at least
            ' 0.25B.
            If mBeta_eff < 0.35 Then
                imsg = New cMessageJoint
                imsg.Message = "βeff = " & mBeta_eff.ToString("0.00") & " < 0.35 (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False
            End If
            If mGap / mB(0) < 0.5 * (1 - mBeta_eff) Then
                imsg = New cMessageJoint
                imsg.Message = "g/B = " & (mGap / mB(0)).ToString("0.00") & " < 0.5 * ( 1 - βeff (Kgap)"
                mcMessages.Add(imsg)
                IsValid = False
            End If

            ' The gap must also be at least the sum of the two brace wall thicknesses.
            If mGap < mt(1) + mt(2) Then
                imsg = New cMessageJoint
                imsg.Message = "g < t1 + t2"
                mcMessages.Add(imsg)
                IsValid = False
            End If

            ' The size-matching rule applies only when both braces are square (B = H). Then the
            ' smaller must be at least 0.63 times the larger, so 6 against 10 fails and 7 against
            ' 10 passes.
            If mB(1) = mH(1) And mB(2) = mH(2) Then
                If Math.Min(mB(1), mB(2)) < 0.63 * Math.Max(mB(1), mB(2)) Then
                    imsg = New cMessageJoint
                    imsg.Message = "B(min) < 0.63 * Bb(max)"
                    mcMessages.Add(imsg)
                    IsValid = False
                End If
            End If
        End If

        ' The OK line is written only when IsValid is still True. Because the flag is ByRef, a
        ' failure flagged before this call also suppresses the line.
        If IsValid Then
            imsg = New cMessageJoint
            imsg.Message = "Table K3.2A, limits checked OK."
            mcMessages.Add(imsg)
            AddCalcDetails("Table K3.2A, limits checked OK")
        End If
    End Sub


    ''' <summary>
    ''' Applies the Table K4.2A limits to the chord and brace 1 only. mTheta is stored in radians
    ''' and converted to degrees, and any angle below 75 degrees fails.
    ''' </summary>
    Private Sub Check_K4_2_RHS_limits(ByRef IsValid As Boolean)

        Dim imsg As cMessageJoint
        Dim ratio As Double
        Dim limit As Double
        Dim ang As Double
        Dim Outside As Double
        Dim IX As Int16

        '     Table K4.2A  or  K4.2A
        'main brace
        ang = mTheta(1) * 180 / Math.PI
        If ang < 75 Then
            imsg = New cMessageJoint
            imsg.Message = "Table K4.2A Ɵ  = " & (ang).ToString("0.00") & " < 75 "
            mcMessages.Add(imsg)
            IsValid = False
        End If
        ratio = mB(0) / mt(0)
        Outside = mH(0) / mt(0)

        If ratio > 35 Then
            imsg = New cMessageJoint
            imsg.Message = "Table K4.2A B/t  = " & ratio.ToString("0.00") & " > 35"
            mcMessages.Add(imsg)
            IsValid = False
        ElseIf Outside > 35 Then
            imsg = New cMessageJoint
            imsg.Message = "Table K4.2A H /t = " & Outside.ToString("0.00") & " > 35"
            mcMessages.Add(imsg)
            IsValid = False
        End If

        ' ratio and Outside now hold brace 1's B/t and H/t. The yield-based check at 364 relies on
        ' these values, so these two lines must stay ahead of it.
        ratio = mB(1) / mt(1)
        Outside = mH(1) / mt(1)
        If ratio > 35 Then
            imsg = New cMessageJoint
            imsg.Message = "Table K4.2A B/t  = " & ratio.ToString("0.00") & " > 35"
            mcMessages.Add(imsg)
            IsValid = False
        ElseIf Outside > 35 Then
            imsg = New cMessageJoint
            imsg.Message = "Table K4.2A H /t = " & Outside.ToString("0.00") & " > 35"
            mcMessages.Add(imsg)
            IsValid = False
        End If

        IX = 1
        limit = 1.25 * Math.Sqrt(mEsteel / mFy(1))
        ' Unlike the K3.2 routine, the B/t and H/t checks against the 1.25*sqrt(E/Fy) limit are
        ' separate Ifs, so both can be reported for the same brace.
        If ratio > limit Then
            imsg = New cMessageJoint
            imsg.Message = "B(" & IX & ")/t(" & IX & ") = " & ratio.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & limit.ToString("0.00")
            mcMessages.Add(imsg)
            IsValid = False
        End If
        If Outside > limit Then
            imsg = New cMessageJoint
            imsg.Message = "H(" & IX & ")/t(" & IX & ") = " & Outside.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & limit.ToString("0.00")
            mcMessages.Add(imsg)
            IsValid = False
        End If


        ' Only brace 1's width ratio is checked here, against a minimum of 0.25. Its depth ratio
        ' is not checked.
        ratio = mB(1) / mB(0)
        If ratio < 0.25 Then
            imsg = New cMessageJoint
            imsg.Message = "Bb/B = " & ratio.ToString("0.00") & " < 0.25 "
            mcMessages.Add(imsg)
            IsValid = False

        End If

        ' The variables swap roles here: Outside becomes the brace aspect ratio and ratio becomes
        ' the chord aspect ratio. The empty Then branches let values from 0.5 to 2 inclusive pass,
        ' and everything else falls to the Else.
        Outside = mH(1) / mB(1)
        ratio = mH(0) / mB(0)
        If 0.5 <= Outside And Outside <= 2 Then
        Else
            imsg = New cMessageJoint
            imsg.Message = "Hb/Bb = " & Outside.ToString("0.00") & " Outside Aspect ratio limit."
            mcMessages.Add(imsg)
            IsValid = False

        End If

        If 0.5 <= ratio And ratio <= 2 Then
        Else
            imsg = New cMessageJoint
            imsg.Message = "H/B = " & ratio.ToString("0.00") & " Outside Aspect ratio limit."
            mcMessages.Add(imsg)
            IsValid = False

        End If

        ' Only the brace yield stress is compared with 52 here. The chord's Fy is not tested in
        ' this routine.
        If mFy(1) > 52 Then
            imsg = New cMessageJoint
            imsg.Message = "Fyb exceeds " & (52 * mcvF).ToString("0.00")
            mcMessages.Add(imsg)
            IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Works out the design strength of brace 1 only, using x = 1 as the brace index. The smaller
    ''' of the chord (K3-1) and bracing (K3-2 or K3-3) strengths goes into mP_c(1), and its label
    ''' goes into mP_c_case(1).
    ''' </summary>
    Private Sub Calc_CHS_TYX()
        Dim x As Short
        Dim PC1 As Boolean = True
        Dim iP_c As Double

        AddCalcDetails("Table K3.1 CHS T, Y, X")
        AddCalcDetails("β (1) = " & mBeta(1).ToString("0.00"))

        x = 1
        ' CHS compression chord strength ---------------------------
        If mH(x) < mH(0) - 2 * mt(0) Then
            ' K3-1 is evaluated only when the brace dimension mH(1) is smaller than the chord's
            ' inside dimension, mH(0) minus twice the wall. Otherwise PC1 is False and only the
            ' bracing equation can govern.
            iP_c = fnc_K3_1(x)
            AddCalcDetails("(K3-1) Pc = " & (iP_c * mcvP).ToString("0.00"))
        Else
            AddCalcDetails("Db > (D-2t).  (K3-1) is not considered")
            PC1 = False
        End If
        'CHS bracing strength -------------------------------------------------
        Dim iqf As Double
        ' T/Y joints use K3-2. Every other joint reaching this point is treated as X and uses
        ' K3-3.
        If mIs_TY Then
            iqf = fnc_K3_2(x)
            AddCalcDetails("(K3-2) Pc = " & (iqf * mcvP).ToString("0.00"))
        Else
            iqf = fnc_K3_3(x)
            AddCalcDetails("(K3-3) Pc = " & (iqf * mcvP).ToString("0.00"))
        End If
        Dim imsg2 As cMessageJoint
        ' A negative bracing strength forces Pc to zero and records no case label, even when a
        ' valid K3-1 value exists.
        If iqf < 0.0 Then
            mP_c(x) = 0.0
            imsg2 = New cMessageJoint
            imsg2.Message = "**  Qf (K3-2) or (K3-32) is negative. Pc = zero."
            mcMessages.Add(imsg2)
        Else
            If PC1 Then
                ' The strict "<" means a tie goes to the bracing equation. With iP_c = 120 and iqf
                ' = 150, Pc = 120 and the case is "(K3-1)".
                If iP_c < iqf Then
                    mP_c(x) = iP_c
                    mP_c_case(x) = "(K3-1)"
                Else
                    mP_c(x) = iqf
                    If mIs_TY Then mP_c_case(x) = "(K3-2)" Else mP_c_case(x) = "(K3-3)"
                End If
            Else
                mP_c(x) = iqf
                If mIs_TY Then mP_c_case(x) = "(K3-2)" Else mP_c_case(x) = "(K3-3)"
            End If
        End If
        ' The governing value is shown in display units through mcvP, and the empty entry that
        ' follows separates this block in the calculation details.
        AddCalcDetails("Pc used = " & (mP_c(x) * mcvP).ToString("0.00"))
        AddCalcDetails("")


    End Sub



End Class
End Namespace
