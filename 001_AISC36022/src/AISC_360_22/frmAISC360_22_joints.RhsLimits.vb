' Checks that a rectangular hollow-section truss joint falls within the geometric and material
' limits that must hold before the joint strength equations are applied. One routine covers the
' chord-loaded joint tables for T, Y, X, K-gap and K-overlap joints, and the other covers the
' moment-loaded table for a single brace. Both read section sizes, yield stresses and brace angles
' from form fields indexed 0 for the chord and 1, 2 for the braces. Each limit produces a message
' with an OK or XX tag in mcMessages, and most also go to the calculation log through
' AddCalcDetails. A failed limit clears the caller's IsValid flag, and a closing "checked OK" line
' is written only if the flag is still set at the end.
Imports ASCE710_22.ASCE7_22
Imports LicenceVB_DLL


Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits Form


#Region "Properties"

#End Region
    ''' <summary>
    ''' Runs the Table K3.2A limits, picking the checks from the joint-type flags mIs_TY, mIs_X,
    ''' mIs_Kgap and mIs_Kolap. IsValid is only ever set to False here, never to True, so the caller
    ''' must set it True first. A failure from an earlier call also suppresses the final OK line.
    ''' The K-overlap branch also leaves mexOffset, mLov, mlp and mOverlapRatio stored in the form
    ''' fields.
    ''' </summary>
    Private Sub Check_K3_2A_RHS_limits(ByRef IsValid As Boolean)
        Dim i As Short
        Dim cMsg As cMessageJoint
        Dim rat, ratz, beta, cls1, eo As Double
        Dim btens, htens, btcomp, htcomp As Double
        ' Both indices default to brace 1, so for T, Y and X joints the "tension" and "comp"
        ' ratios below are both taken from brace 1.
        Dim tcls1 As Short = 1, tcls2 As Short = 1
        Dim Str As String
        ' The eccentricity check only applies to K joints; the other joint types skip to the chord
        ' slenderness checks.
        If mIs_Kgap Or mIs_Kolap Then 'K table
            'Axis offset as ratio
            If mP_r(1) > 0.0 Then
                ' A positive mP_r(1) makes brace 1 the one checked against the compression limits
                ' (tcls1) and brace 2 the one checked against the tension limits (tcls2);
                ' otherwise the roles swap.
                tcls1 = 1
                tcls2 = 2
            Else
                tcls1 = 2
                tcls2 = 1
            End If

            'Eccentricity , e, of the braces in the plane of the chord measured from the centreline of the chord. 
            'Tension side is treated as + direction

            mexOffset = fncEccentricity(1, 2)
            ' mexOffset stays in internal units for the checks, and mcvL only scales the value
            ' written to the log.
            Str = "The eccentricity Of braces IP To the chord cl, e = " + (mexOffset * mcvL).ToString("0.00")
            AddCalcDetails(Str)

            ' e/D uses the chord depth mH(0); for example, an offset of 50 on a 200 deep chord
            ' gives 0.25, which is exactly on the upper bound and passes.
            eo = mexOffset / mH(0)
            ' VB's And evaluates both sides, and a NaN ratio (zero offset over zero depth) fails
            ' both comparisons, so it lands in the XX branch.
            If -0.55 <= eo And eo <= 0.25 Then
                cMsg = New cMessageJoint
                cMsg.Message = " -0.55 <=   e/D = " + Format(eo, "0.00") + "  <= 0.25 OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " -0.55 <=   e/D = " + Format(eo, "0.00") + "  <= 0.25 XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                ' Failing clears the flag but does not exit, so every later limit is still checked
                ' and reported.
                IsValid = False
            End If
        End If


        'BOTH TYPES: Applies to rectangular hollow chords, only for TContact, Xcontact and Kcontact
        rat = mB(0) / mt(0)
        ' Double division does not throw, so a zero wall thickness gives Infinity here and simply
        ' fails the 35 limits below.
        ratz = mH(0) / mt(0)
        ' K-overlap joints are not in this condition; they get their own width limit of 30 further
        ' down, while the depth limit stays at 35.
        If mIs_TY Or mIs_X Or mIs_Kgap Then
            If rat <= 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "B/t  = " + rat.ToString("0.00") + " <= 35   OK"
                mcMessages.Add(cMsg)
                ' The log line carries only the pass or fail text; the numeric ratio appears in
                ' the mcMessages entry only.
                Str = " B/t  <= 35 OK"
                AddCalcDetails(Str)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "B/t = " + rat.ToString("0.00") + " > 35   XX"
                mcMessages.Add(cMsg)
                Str = " B/t  > 35 XX"
                AddCalcDetails(Str)
                IsValid = False
            End If

            If ratz <= 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "H/t  = " + ratz.ToString("0.00") + " <= 35   OK"
                mcMessages.Add(cMsg)
                Str = " H/t  <= 35 OK"
                AddCalcDetails(Str)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "H/t = " + ratz.ToString("0.00") + " > 35   XX"
                mcMessages.Add(cMsg)
                Str = " H/t  > 35 XX"
                AddCalcDetails(Str)
                IsValid = False
            End If

        End If

        'O'LAP only 
        If mIs_Kolap Then
            ' The chord width-to-thickness ratio is held to 30 for overlapped K joints, tighter
            ' than the 35 used for the other joint types.
            If rat <= 30 Then
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (o'lap) = " + rat.ToString("0.00") + " <= 30   OK"
                mcMessages.Add(cMsg)
                Str = " B/t (o'lap) <= 30 OK"
                AddCalcDetails(Str)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (o'lap) = " + rat.ToString("0.00") + " > 30   XX"
                mcMessages.Add(cMsg)
                Str = " B/t (o'lap)  > 30 XX"
                AddCalcDetails(Str)
                IsValid = False
            End If

            If ratz <= 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (o'lap) = " + ratz.ToString("0.00") + " <= 35   OK"
                mcMessages.Add(cMsg)
                Str = " H/t (o'lap) <= 35 OK"
                AddCalcDetails(Str)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (o'lap) = " + ratz.ToString("0.00") + " > 35   XX"
                mcMessages.Add(cMsg)
                Str = " H/t (o'lap) > 35 XX"
                AddCalcDetails(Str)
                IsValid = False
            End If

        End If
        'BOTH TYPES: Applies to rectangular hollow braces, for all connection types
        btens = mB(tcls2) / mt(tcls2)
        htens = mH(tcls2) / mt(tcls2)
        ' The compression ratios use tcls1, which points at a different brace from tcls2 only for
        ' K joints; they are tested only in the K-gap and K-overlap blocks below.
        btcomp = mB(tcls1) / mt(tcls1)
        htcomp = mH(tcls1) / mt(tcls1)

        ' This tension-brace limit is applied for every joint type, with no joint-type condition
        ' around it.
        If btens <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "B/t (tension) = " + btens.ToString("0.00") + " <= 35   OK  "
            mcMessages.Add(cMsg)
            Str = " B/t (tension) <= 35 OK"
            AddCalcDetails(Str)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "B/t (tension) = " + btens.ToString("0.00") + " > 35   XX  "
            mcMessages.Add(cMsg)
            Str = " B/t (tension) > 35 XX"
            AddCalcDetails(Str)
            IsValid = False
        End If

        If htens <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "H/t (tension) = " + htens.ToString("0.00") + " <= 35   OK  "
            mcMessages.Add(cMsg)
            Str = " H/t (tension) <= 35 OK"
            AddCalcDetails(Str)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "H/t (tension) = " + htens.ToString("0.00") + " > 35   XX  "
            mcMessages.Add(cMsg)
            Str = " H/t (tension) > 35 XX"
            AddCalcDetails(Str)
            IsValid = False
        End If


        'Limitations for Kgap
        If mIs_Kgap Then
            ' The compression-brace limit depends on that brace's own yield stress; for example, E
            ' = 29000 and Fy = 50 give 1.25 × √580 ≈ 30.10.
            cls1 = 1.25 * Math.Sqrt(mEsteel / mFy(tcls1))
            If btcomp <= cls1 Then
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp)  = " + btcomp.ToString("0.00") + " <= 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp)  = " + btcomp.ToString("0.00") + " > 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' The same material-based limit is applied to the brace depth ratio.
            If htcomp <= cls1 Then
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp)  = " + htcomp.ToString("0.00") + " <= 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp)  = " + htcomp.ToString("0.00") + " > 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' The K-gap compression brace must also meet the fixed limit of 35, so the smaller of
            ' the two limits governs.
            If btcomp <= 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp) = " + btcomp.ToString("0.00") + " <= 35   OK  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp) = " + btcomp.ToString("0.00") + " > 35   XX  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            If htcomp <= 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp) = " + htcomp.ToString("0.00") + " <= 35   OK  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp) = " + htcomp.ToString("0.00") + " > 35   XX  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If


        End If
        'Limitations for Kolap
        If mIs_Kolap Then
            ' Overlapped joints use the smaller factor 1.1; with the same E = 29000 and Fy = 50
            ' this gives about 26.49.
            cls1 = 1.1 * Math.Sqrt(mEsteel / mFy(tcls1))
            If btcomp <= cls1 Then
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp. o'lap)  = " + btcomp.ToString("0.00") + " <= 1.1(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "B/t (comp. o'lap)  = " + btcomp.ToString("0.00") + " > 1.1(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            If htcomp <= cls1 Then
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp o'lap) = " + htcomp.ToString("0.00") + " <= 1.1(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "H/t (comp o'lap)  = " + htcomp.ToString("0.00") + " > 1.1(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' Brace 1 width and depth are each divided by the matching chord dimension, width by
            ' mB(0) and depth by mH(0), even though the message text shows B in both cases.
            rat = mB(1) / mB(0)
            ratz = mH(1) / mH(0)
            If rat >= 0.25 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Bb/B (brace 1) = " + rat.ToString("0.00") + " >= 0.25   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "Bb/B (brace 1) = " + rat.ToString("0.00") + " < 0.25  XX  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            If ratz >= 0.25 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Hb/B (brace 1) = " + ratz.ToString("0.00") + " >= 0.25   OK  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "Hb/B (brace 1) = " + ratz.ToString("0.00") + " < 0.25  XX  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' Brace 2 is held to the same 0.25 lower bound relative to the chord.
            If mIs_Kgap Or mIs_Kolap Then
                rat = mB(2) / mB(0)
                ratz = mH(2) / mH(0)
                If rat >= 0.25 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Bb/B (brace 2) = " + rat.ToString("0.00") + " >= 0.25   OK  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "Bb/B (brace 2) = " + rat.ToString("0.00") + " < 0.25  XX  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                    IsValid = False
                End If

                If ratz >= 0.25 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Hb/B (brace 2) = " + ratz.ToString("0.00") + " >= 0.25   OK  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "Hb/B (brace 2) = " + ratz.ToString("0.00") + " < 0.25  XX  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                    IsValid = False
                End If
            End If

        End If


        'Limitations on Kgap and Kolap
        If mIs_Kgap Or mIs_Kolap Then
            ' Both braces of a K joint must have a depth-to-width ratio from 0.5 to 2.0 inclusive;
            ' for example, 100 × 250 gives 2.5 and fails.
            For i = 1 To 2
                rat = mH(i) / mB(i)
                If 0.5 <= rat And rat <= 2 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = " 0.5 <= Hb/Bb (brace " + i.ToString + ") = " + rat.ToString("0.00") + " <= 2.0   OK  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = " 0.5 <= Hb/Bb (brace " + i.ToString + ") = " + rat.ToString("0.00") + " <= 2.0   XX  "
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)

                    IsValid = False
                End If
            Next
        Else '_T,Y,X
            ' T, Y and X joints have one brace, so only index 1 is checked.
            i = 1
            rat = mH(i) / mB(i)
            If 0.5 <= rat And rat <= 2 Then
                cMsg = New cMessageJoint
                cMsg.Message = " 0.5 <= Hb/Bb (brace " + i.ToString + ") = " + rat.ToString("0.00") + " <= 2.0   OK  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " 0.5 <= Hb/Bb (brace " + i.ToString + ") = " + rat.ToString("0.00") + " <= 2.0   XX  "
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)

                IsValid = False
            End If
        End If

        ' The chord aspect ratio check applies to every joint type.
        rat = mH(0) / mB(0)
        If 0.5 <= rat And rat <= 2 Then
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= H/B  = " + rat.ToString("0.00") + " <= 2.0   OK  "
            mcMessages.Add(cMsg)
            AddCalcDetails(cMsg.Message)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= H/B  = " + rat.ToString("0.00") + " <= 2.0   XX  "
            mcMessages.Add(cMsg)
            AddCalcDetails(cMsg.Message)

            IsValid = False
        End If


        'Limitations that are for Kolap
        If mIs_Kolap Then
            'Axis offset as ratio
            mexOffset = fncEccentricity(1, 2)
            ' The eccentricity is computed again here so the overlap length below uses the current
            ' offset.
            Str = "The eccentricity Of braces IP To the chord cl, e = " + (mexOffset * mcvL).ToString("0.00")
            AddCalcDetails(Str)

            eo = mexOffset / mH(0)

            ' fncOverlap_lov receives the two brace indices and the offset just computed, and its
            ' result is left in mLov.
            mLov = fncOverlap_lov(1, 2, mexOffset)
            ' mTheta is in radians (the K4 routine converts it to degrees the same way); a brace
            ' depth of 100 at π/2 gives a projected length of 100.
            mlp = mH(2) / Math.Sin(mTheta(2)) 'brace H/Sin(theta)
            'OK now to get the ov/lov... 
            mOverlapRatio = mLov / mlp * 100.0

            ' The ratio is a percentage; for example, mLov = 60 against mlp = 100 gives 60%, which
            ' lies inside the 25–100 band.
            If 25 <= mOverlapRatio And mOverlapRatio <= 100 Then
                cMsg = New cMessageJoint
                cMsg.Message = " 25% <= " + mOverlapRatio.ToString("0") + "  <= 100%  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " 25%   " + mOverlapRatio.ToString("0") + "  <= 100%  XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' The ratio is brace 2 width over brace 1 width; for example, 90 / 100 = 0.9 passes
            ' and 70 / 100 = 0.7 fails.
            rat = mB(2) / mB(1)
            If rat >= 0.75 Then
                cMsg = New cMessageJoint
                cMsg.Message = " Bbi/Bbj = Bb(1) / Bb(2) >= 0.75  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " Bbi/Bbj = Bb(1) / Bb(2) < 0.75  XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' Passes only when brace 2 is no thicker than brace 1; equal thicknesses give 1.0 and
            ' pass.
            rat = mt(2) / mt(1)
            If rat <= 1.0 Then
                cMsg = New cMessageJoint
                cMsg.Message = " tbi/tbj = tb(1) / tb(2) >= 1.0  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " tbi/tbj = tb(1) / tb(2) < 1.0  XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If
        End If
        'BOTH TYPES: Applies to braces, and chord flange, for all connection types
        For i = 0 To mNumBraces
            ' Index 0 is the chord, so the chord and each brace up to mNumBraces are checked. The
            ' limit is compared on the stored mFy, and mcvF only scales the figure shown.
            If mFy(i) <= 52 Then
                cMsg = New cMessageJoint
                cMsg.Message = " Fy(" + i.ToString + ") <= " + (52 * mcvF).ToString("0.0") + "   OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " Fy(" + i.ToString + ") exceeds " + (52 * mcvF).ToString("0.0") + "   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If
        Next


        'braces width / B0, and limits on gap
        If mIs_Kgap Then
            For i = 1 To 2
                rat = mB(i) / mB(0)
                ' The lower bound rises with mGamma; for example, mGamma = 20 gives 0.1 + 0.4 =
                ' 0.5.
                beta = 0.1 + mGamma / 50.0
                If rat >= beta Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "B " + i.ToString + ")/B = " + Format(rat, "0.00") + " >= 0.1 + Ɣ/50 (K gap)  OK"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "B " + i.ToString + ")/B = " + Format(rat, "0.00") + " < 0.1 + Ɣ/50 (K gap)  XX"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                    IsValid = False
                End If
            Next

            For i = 1 To 2
                ratz = mH(i) / mB(0)
                beta = 0.1 + mGamma / 50.0
                If ratz >= beta Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "H " + i.ToString + ")/B = " + Format(ratz, "0.00") + " >= 0.1 + Ɣ/50 (K gap)  OK"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "H " + i.ToString + ")/B = " + Format(ratz, "0.00") + " < 0.1 + Ɣ/50 (K gap)  XX"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                    IsValid = False
                End If
            Next

            ' mBeta_eff is read here but not set in this routine, so it must be computed before
            ' this check runs.
            If mBeta_eff >= 0.35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "βeff = " + mBeta_eff.ToString("0.00") + " >= 0.35 (K gap)  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "βeff = " + mBeta_eff.ToString("0.00") + " < 0.35 (K gap)   XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If
            ' The minimum gap shrinks as βeff grows; for example, βeff = 0.5 needs g/B ≥ 0.25,
            ' which is a gap of 50 on a 200 wide chord.
            If (mGap / mB(0)) >= 0.5 * (1 - mBeta_eff) Then
                cMsg = New cMessageJoint
                cMsg.Message = "g/B = " + (mGap / mB(0)).ToString("0.00") + " >= 0.5 * ( 1 - βeff (K gap)  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "g/B = " + (mGap / mB(0)).ToString("0.00") + " < 0.5 * ( 1 - βeff (K gap)  XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' The gap must also be at least the sum of the two brace wall thicknesses.
            If mGap >= mt(1) + mt(2) Then
                cMsg = New cMessageJoint
                cMsg.Message = "gap >= t1 + t2  OK"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "gap < t1 + t2  XX"
                mcMessages.Add(cMsg)
                AddCalcDetails(cMsg.Message)
                IsValid = False
            End If

            ' Runs only when both braces are exactly square; any difference between B and H skips
            ' the check.
            If mB(1) = mH(1) And mB(2) = mH(2) Then
                ' For example, square braces of 100 and 150 pass because 100 ≥ 0.63 × 150 = 94.5.
                If Math.Min(mB(1), mB(2)) >= 0.63 * Math.Max(mB(1), mB(2)) Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "B(min) >= 0.63 * Bb(max)  OK"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "B(min) <>=> 0.63 * Bb(max)  XX"
                    mcMessages.Add(cMsg)
                    AddCalcDetails(cMsg.Message)
                    IsValid = False
                End If
            End If
        End If

        ' The flag reflects all earlier failures, including any from before this call.
        If IsValid Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table K3.2A, limits checked OK."
            mcMessages.Add(cMsg)
            AddCalcDetails(cMsg.Message)
        End If
    End Sub
    ''' <summary>
    ''' Runs the Table K4.2A limits for a moment-loaded joint with the chord at index 0 and one
    ''' brace at index 1. Like the K3 routine, it only clears IsValid. Apart from its header and the
    ''' final OK line, its results go only to mcMessages and not to the calculation log.
    ''' </summary>
    Private Sub Check_K4_2A_RHS_limits(ByRef IsValid As Boolean)
        Dim i As Short
        Dim cMsg As cMessageJoint
        Dim rat, ratz, ratw, cls1 As Double
        Dim Str As String = "Checking table K4.2A"
        AddCalcDetails(Str)

        'TYPE Y AND X: 
        rat = mTheta(1) * 180.0 / Math.PI 'Convert from rad to degrees
        ' The angle is converted from radians to degrees first; a brace at π/2 gives 90 and
        ' passes, while 75 or less fails.
        If rat > 75 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Ɵ  = " + rat.ToString("0.00") + " > 75 "
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Ɵ  = " + rat.ToString("0.00") + ". It should be about 90"
            mcMessages.Add(cMsg)
            IsValid = False
        End If
        'BOTH TYPES: Applies to rectangular hollow chords, only for YContact and Xcontact
        rat = mB(0) / mt(0)
        ' Chord width and depth over wall thickness are each limited to 35.
        ratz = mH(0) / mt(0)
        If rat <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "B/t  = " + rat.ToString("0.00") + " <= 35  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "B/t  = " + rat.ToString("0.00") + " > 35  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        If ratz <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "H /t = " + ratz.ToString("0.00") + " <= 35  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "H /t = " + ratz.ToString("0.00") + " <= 35  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        'BOTH TYPES: Applies to rectangular hollow braces, for all connection types
        rat = mB(1) / mt(1)
        ' These brace ratios are kept in rat and ratz and reused by the material-based limit
        ' below.
        ratz = mH(1) / mt(1)
        If rat <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Bb/tb  = " + rat.ToString("0.00") + " <= 35  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Bb/tb  = " + rat.ToString("0.00") + " > 35  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        If ratz <= 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Hb/tb = " + ratz.ToString("0.00") + " <= 35  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Hb/tb = " + ratz.ToString("0.00") + " > 35  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        ' i only labels the messages as brace 1.
        i = 1
        ' The limit uses the brace yield stress mFy(1); E = 29000 and Fy = 50 give about 30.10.
        cls1 = 1.25 * Math.Sqrt(mEsteel / mFy(1))
        ' The strict less-than means a ratio exactly equal to the limit fails here, unlike the K3
        ' routine, which uses less-than-or-equal.
        If rat < cls1 Then
            cMsg = New cMessageJoint
            cMsg.Message = "B(" + i.ToString + ")/t(" + i.ToString + ") = " + rat.ToString("0.00") + " <= 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "B(" + i.ToString + ")/t(" + i.ToString + ") = " + rat.ToString("0.00") + " > 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        If ratz < cls1 Then
            cMsg = New cMessageJoint
            cMsg.Message = "H(" + i.ToString + ")/t(" + i.ToString + ") = " + ratz.ToString("0.00") + " <= 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "H(" + i.ToString + ")/t(" + i.ToString + ") = " + ratz.ToString("0.00") + " > 1.25(E/Fyb)^0.5 = " + cls1.ToString("0.00") + "   OK"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        ' rat now holds brace width over chord width, overwriting the brace slenderness used
        ' above.
        rat = mB(1) / mB(0)     '0.25 <= Bb/B (for all connections)
        If rat >= 0.25 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Bb/B = " + rat.ToString("0.00") + " >= 1.25  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Bb/B = " + rat.ToString("0.00") + " < 1.25  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If


        ' Both the brace and chord aspect ratios must lie from 0.5 to 2.0 inclusive; for example,
        ' a 200 × 100 chord gives 2.0 and passes.
        ratz = mH(1) / mB(1) 'Bb depth of brace
        ratw = mH(0) / mB(0) 'depth of chord
        If 0.5 <= ratz And ratz <= 2.0 Then
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= Hb/Bb = " + ratz.ToString("0.00") + " <= 2.0  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= Hb/Bb = " + ratz.ToString("0.00") + " <= 2.0  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        If 0.5 <= ratw And ratw <= 2.0 Then
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= H/B = " + ratw.ToString("0.00") + " <= 2.0  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = " 0.5 <= H/B = " + ratw.ToString("0.00") + " <= 2.0  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        'Yield strength limit of the chord
        If mFy(0) <= 52 Then
            ' The chord and the brace yield stresses are tested separately against the same stored
            ' limit; mcvF only scales the number shown in the message.
            cMsg = New cMessageJoint
            cMsg.Message = "Fy <= " + (52 * mcvF).ToString("0.00") + "  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Fy > " + (52 * mcvF).ToString("0.00") + "  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        'Yield strength limit of the brace
        If mFy(1) <= 52 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Fyb <= " + (52 * mcvF).ToString("0.00") + "  OK"
            mcMessages.Add(cMsg)
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Fyb > " + (52 * mcvF).ToString("0.00") + "  XX"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        ' The summary line is added only when no limit in this or any earlier call has cleared the
        ' flag.
        If IsValid Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table K4.2A, limits checked OK."
            mcMessages.Add(cMsg)
            AddCalcDetails(cMsg.Message)
        End If
    End Sub
 End Class
End Namespace
