' Checks the dimensional limits for rectangular HSS joints, then computes the available strengths
' of round HSS T, Y, X and K joints. All methods share the form's arrays, where index 0 is the
' chord and indexes 1 to mNumBraces are the braces. Limit failures set a ByRef flag and add
' entries to mcMessages, while AddCalcDetails records the calculation trail. The strength routines
' read m_Qf_CHS, so the caller must set it first, and they write results into mP_c and their
' equation labels into mP_c_case. LRFD results are multiplied by phi; any other mDesignMethod
' value divides by omega.
Imports SecureOnCloudClient

Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IsValid is only ever set to False here, so the caller must set it to True first. Every
    ''' failed limit adds its own message, so one call can report several failures.
    ''' </summary>
    Private Sub Check_K2_2_RHS_limits(ByRef IsValid As Boolean)

        ' Creating a new collection drops any messages added before this check, so this must run
        ' before the strength routines add their messages.
        mcMessages = New Collection
        mcMessages.Add(New cMessageJoint With {.Message = "Checking Table K2.2A, limits."})
        AddCalcDetails("Checking Table K2.2A, limits")

        Dim i As Short
        Dim dblTemp As Double
        Dim ecc As Double
        Dim sumVp As Double
        Dim vp1 As Double
        Dim vp2 As Double

        ' Compares the brace forces' vertical components. Only a message is added and IsValid is
        ' left unchanged. Example: vp1 = 100 and vp2 = -90 give a sum of 10, which is 10% of the
        ' larger magnitude, so the "< 20%" note is written.
        If (mIs_Kolap Or mIs_Kgap) Then
            vp1 = mP_r(1) * Math.Sin(mTheta(1))
            vp2 = mP_r(2) * Math.Sin(mTheta(2))
            sumVp = vp1 + vp2
            ' An exact balance adds no message, and it also avoids dividing by a zero maximum when
            ' both components are zero.
            If sumVp <> 0 Then
                If Math.Abs(sumVp) / Math.Max(Math.Abs(vp1), Math.Abs(vp2)) > 0.2 Then
                    mcMessages.Add(New cMessageJoint With {.Message = "Braces vertical components do not balance. > +-20%"})
                    mcMessages.Add(New cMessageJoint With {.Message = "Sum of braces vertical components = " & (sumVp * mcvP).ToString("0.0") & " = " & (Math.Abs(sumVp) / Math.Max(Math.Abs(vp1), Math.Abs(vp2)) * 100).ToString("0") & "% of max component"})
                Else
                    mcMessages.Add(New cMessageJoint With {.Message = "Braces vertical components do not balance but < +-20%  (" & (Math.Abs(sumVp) / Math.Max(Math.Abs(vp1), Math.Abs(vp2)) * 100).ToString("0") & "% of max component)"})
                End If
            End If
        End If

        If mIs_Kgap Then

            ' The accepted range is -0.55H to 0.25H. For example, with H = 8 the range runs from
            ' -4.4 to 2.0.
            ecc = fncEccentricity(1, 2)     'for kgap only
            If ecc > 0.25 * mH(0) Then
                mcMessages.Add(New cMessageJoint With {.Message = "Eccentricity = " & Format(ecc * mcvL, "0.00") & " > 0.25 * H"})
                AddCalcDetails("Eccentricity = " & Format(ecc * mcvL, "0.00") & " > 0.25 * H")
                IsValid = False
            ElseIf ecc < -0.55 * mH(0) Then
                mcMessages.Add(New cMessageJoint With {.Message = "Eccentricity = " & Format(ecc * mcvL, "0.00") & " < -0.55 * H"})
                AddCalcDetails("Eccentricity = " & Format(ecc * mcvL, "0.00") & " < -0.55 * H")
                IsValid = False
            End If

        End If

        Dim bt As Double        'B/t, H/t
        Dim Ht As Double

        ' In each pair of checks the H/t test is an ElseIf, so it is reported only when B/t
        ' passes.
        bt = mB(0) / mt(0)
        Ht = mH(0) / mt(0)

        ' T, Y, X and gapped K joints allow 35 for both chord ratios. Every other joint type gets
        ' the tighter B/t limit of 30.
        If mIs_TY Or mIs_X Or mIs_Kgap Then
            If bt > 35 Then
                mcMessages.Add(New cMessageJoint With {.Message = "B/t  = " & bt.ToString("0.00") & " > 35"})
                IsValid = False
            ElseIf Ht > 35 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H /t = " & Ht.ToString("0.00") & " > 35"})
                IsValid = False
            End If
        Else    'for overlap, cap ratio at 30
            If bt > 30 Then
                mcMessages.Add(New cMessageJoint With {.Message = "B/t  = " & bt.ToString("0.00") & "> 30  o'lap"})
                IsValid = False
            ElseIf Ht > 35 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H/t  = " & Ht.ToString("0.00") & "> 35 o'lap"})
                IsValid = False
            End If
        End If

        For i = 1 To mNumBraces

            bt = mB(i) / mt(i)
            Ht = mH(i) / mt(i)

            ' A positive mP_r counts as a compression brace. Zero or negative falls to the tension
            ' branch, which checks only the limit of 35.
            If mP_r(i) > 0 Then
                If Not mIs_Kolap Then
                    If bt > 35 Then
                        mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/t(" & CStr(i) & ")  = " & bt.ToString("0.00") & " > 35 (C brace)"})
                        IsValid = False
                    ElseIf Ht > 35 Then
                        mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/t(" & CStr(i) & ") = " & Ht.ToString("0.00") & "  > 35 (C brace)"})
                        IsValid = False
                    End If
                    ' E is taken as 29000 in the internal units. Example: Fy = 46 gives 1.25 *
                    ' sqrt(630.4) ≈ 31.4, and the overlap limit below gives 1.1 * 25.1 ≈ 27.6.
                    If bt > 1.25 * Math.Sqrt(29000 / mFy(i)) Then
                        mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/t(" & CStr(i) & ") = " & bt.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & (1.25 * Math.Sqrt(29000 / mFy(i))).ToString("0.00")})
                        IsValid = False
                    ElseIf Ht > 1.25 * Math.Sqrt(29000 / mFy(i)) Then
                        mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/t(" & CStr(i) & ")  = " & Ht.ToString("0.00") & " > 1.25(E/Fyb)^0.5 = " & (1.25 * Math.Sqrt(29000 / mFy(i))).ToString("0.00")})
                        IsValid = False
                    End If
                Else        'overlap condition
                    If bt > 1.1 * Math.Sqrt(29000 / mFy(i)) Then
                        mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/t(" & CStr(i) & ")  = " & bt.ToString("0.00") & " > 1.1(E/Fyb)^0.5 = " & (1.1 * Math.Sqrt(29000 / mFy(i))).ToString("0.00") & "    (C brace)"})
                        IsValid = False
                    ElseIf Ht > 1.1 * Math.Sqrt(29000 / mFy(i)) Then
                        mcMessages.Add(New cMessageJoint With {.Message = "H (" & CStr(i) & ")/t(" & CStr(i) & ")  = " & Ht.ToString("0.00") & " > 1.1(E/Fyb)^0.5 = " & (1.1 * Math.Sqrt(29000 / mFy(i))).ToString("0.00") & "    (C brace)"})
                        IsValid = False
                    End If
                End If
            Else    ' in case of 1 brace tension
                If bt > 35 Then
                    mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/t(" & CStr(i) & ")  = " & bt.ToString("0.00") & " > 35 (Ten. brace)"})
                    IsValid = False
                ElseIf Ht > 35 Then
                    mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/t(" & CStr(i) & ")  = " & Ht.ToString("0.00") & " > 35 (Ten. brace)"})
                    IsValid = False
                End If
            End If
        Next i

        ' Ht is reused here for H(i)/B of the chord, not for a slenderness ratio. Gapped K joints
        ' skip this check and use their own lower bound further down.
        For i = 1 To mNumBraces
            dblTemp = mB(i) / mB(0)
            Ht = mH(i) / mB(0)
            If mIs_TY Or mIs_X Or mIs_Kolap Then
                If dblTemp < 0.25 Then
                    mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/B = " & dblTemp.ToString("0.00") & " < 0.25 "})
                    IsValid = False
                ElseIf Ht < 0.25 Then
                    mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/B = " & Ht.ToString("0.00") & " < 0.25 "})
                    IsValid = False
                End If
            End If
        Next i

        ' The chord aspect ratio must lie between 0.5 and 2. The same range is then applied to
        ' each brace.
        dblTemp = mH(0) / mB(0)
        If dblTemp < 0.5 Then
            mcMessages.Add(New cMessageJoint With {.Message = "H/B = " & Format(dblTemp, "0.00") & " < 0.5 "})
            IsValid = False
        ElseIf dblTemp > 2 Then
            mcMessages.Add(New cMessageJoint With {.Message = "H/B = " & Format(dblTemp, "0.00") & " > 2 "})
            IsValid = False
        End If

        For i = 1 To mNumBraces
            dblTemp = mH(i) / mB(i)
            If dblTemp < 0.5 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/B" & CStr(i) & " = " & Format(dblTemp, "0.00") & " < 0.5 "})
                IsValid = False
            ElseIf dblTemp > 2 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/B" & CStr(i) & " = " & Format(dblTemp, "0.00") & "  > 2 "})
                IsValid = False
            End If
        Next i

        If mIs_Kolap Then
            ' mOverlapRatio is compared as a percentage, so 25 means 25%.
            If mOverlapRatio < 25 Or mOverlapRatio > 100 Then
                mcMessages.Add(New cMessageJoint With {.Message = "Overlap ratio < 25% or > 100%"})
                AddCalcDetails("Overlap ratio < 25% or > 100%")
                IsValid = False
            End If

            If mB(2) / mB(1) < 0.75 Then    'this is contrary to code commentary which implies that the ratio should be > 0.75
                mcMessages.Add(New cMessageJoint With {.Message = "Bbi/Bbj < 0.75"})
                IsValid = False
            End If

            ' Brace 2 may not be thicker than brace 1. Equal thickness passes.
            If mt(2) / mt(1) > 1 Then
                mcMessages.Add(New cMessageJoint With {.Message = "Tbi/Tbj > 1.0"})
                AddCalcDetails("Tbi/Tbj > 1.0")
                IsValid = False
            End If

        End If

        For i = 0 To mNumBraces
            ' The limit of 52 is in internal units. Only the message value is converted through
            ' mcvF.
            If mFy(i) > 52 Then
                mcMessages.Add(New cMessageJoint With {.Message = "Fy(" & CStr(i) & ") exceeds " & (52 * mcvF).ToString("0.00")})
                IsValid = False
            End If
        Next i

        ' Only braces 1 and 2 are checked. The lower bound grows with mGamma: for example, mGamma
        ' = 10 gives 0.1 + 0.2 = 0.3.
        If mIs_Kgap Then
            'note branch 3  =  overlap brace(if exists) no restrictions
            i = 1
            dblTemp = mB(i) / mB(0)
            Ht = mH(i) / mB(0)
            If dblTemp < 0.1 + mGamma / 50 Then
                mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/B = " & Format(dblTemp, "0.00") & " < 0.1 + Ɣ/50 (Kgap)"})
                IsValid = False
            ElseIf Ht < 0.1 + mGamma / 50 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/B = " & Format(Ht, "0.00") & " < 0.1 + Ɣ/50 (Kgap)"})
                IsValid = False
            End If
            i = 2
            dblTemp = mB(i) / mB(0)
            Ht = mH(i) / mB(0)
            If dblTemp < 0.1 + mGamma / 50 Then
                mcMessages.Add(New cMessageJoint With {.Message = "B(" & CStr(i) & ")/B = " & Format(dblTemp, "0.00") & " < 0.1 + Ɣ/50 (Kgap)"})
                IsValid = False
            ElseIf Ht < 0.1 + mGamma / 50 Then
                mcMessages.Add(New cMessageJoint With {.Message = "H(" & CStr(i) & ")/B = " & Format(Ht, "0.00") & " < 0.1 + Ɣ/50 (Kgap)"})
                IsValid = False
            End If

            If mBeta_eff < 0.35 Then
                mcMessages.Add(New cMessageJoint With {.Message = "βeff = " & mBeta_eff.ToString("0.00") & " < 0.35 (Kgap)"})
                IsValid = False
            End If

            ' Example: βeff = 0.6 requires g/B ≥ 0.2.
            If mGap / mB(0) < 0.5 * (1 - mBeta_eff) Then
                mcMessages.Add(New cMessageJoint With {.Message = "g/B = " & (mGap / mB(0)).ToString("0.00") & " < 0.5 * ( 1 - βeff (Kgap)"})
                IsValid = False
            End If

            If mGap < mt(1) + mt(2) Then
                mcMessages.Add(New cMessageJoint With {.Message = "g < t1 + t2"})
                IsValid = False
            End If

            ' The 0.63 width rule applies only when both braces are square, meaning B equals H
            ' exactly.
            If (mB(1) = mH(1)) And (mB(2) = mH(2)) Then
                'both braces square
                If Math.Min(mB(1), mB(2)) < 0.63 * Math.Max(mB(1), mB(2)) Then
                    mcMessages.Add(New cMessageJoint With {.Message = "B(min) < 0.63 * Bb(max)"})
                    IsValid = False
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Always works on brace 1. The governing strength is the smaller of (K2-1) and either (K2-2)
    ''' for T/Y joints or (K2-3) otherwise.
    ''' </summary>
    Private Sub Calc_CHS_TYX()

        Dim i As Short      'assume 1 brace
        Dim cmsg As cMessageJoint
        AddCalcDetails("Table K2.1 CHS T, Y, X")

        AddCalcDetails("β (1) = " & mBeta(1).ToString("0.00"))

        i = 1
        Dim Pc1 As Double       'Pc for K2.1
        Dim Pc2 As Double       'Pc for K2.2 and K2.3

        Pc1 = fnc_K2_1(i)
        AddCalcDetails("(K2-1) Pc = " & (Pc1 * mcvP).ToString("0.00"))

        If mIs_TY Then
            Pc2 = fnc_K2_2(i)
            AddCalcDetails("(K2-2) Pc = " & (Pc2 * mcvP).ToString("0.00"))
        Else
            Pc2 = fnc_K2_3(i)
            AddCalcDetails("(K2-3) Pc = " & (Pc2 * mcvP).ToString("0.00"))
        End If

        ' A negative (K2-2) or (K2-3) result forces Pc to zero, even if (K2-1) is positive.
        If Pc2 < 0 Then
            mP_c(i) = 0           'exception in K2-2
            cmsg = New cMessageJoint
            cmsg.Message = "**  Qf (K2-2) is negative. Pc = zero."
            mcMessages.Add(cmsg)
        Else
            ' When Pc1 equals Pc2, the (K2-2) or (K2-3) result and its label are used.
            If Pc1 < Pc2 Then
                mP_c(i) = Pc1
                mP_c_case(i) = "(K2-1)"
            Else
                mP_c(i) = Pc2
                If mIs_TY Then
                    mP_c_case(i) = "(K2-2)"
                Else
                    mP_c_case(i) = "(K2-3)"
                End If
            End If
        End If
        AddCalcDetails("Pc used = " & (mP_c(i) * mcvP).ToString("0.00"))

        AddCalcDetails("")


    End Sub

    ''' <summary>
    ''' Returns the chord-stress factor without storing it, so the caller must assign the result to
    ''' m_Qf_CHS. Example: U = 0.5 gives 1 - 0.3 * 0.5 * 1.5 = 0.775, while any negative U gives 1.
    ''' </summary>
    Private Function fnc_Qf_CHS() As Double
        'K2-1 CHS T, Y, & X
        'assumes uniform brace forces

        Dim Qf As Double
        If mU_chord < 0 Then    'chord in compression
            Qf = 1
        Else
            Qf = 1 - 0.3 * mU_chord * (1 + mU_chord)
        End If
        AddCalcDetails("Qf  O HSS (CHS)")
        AddCalcDetails("U chord = " & mU_chord.ToString("0.00"))
        AddCalcDetails("Qf calc = " & Qf.ToString("0.00") & "  Qf used = " & Math.Min(Qf, 1).ToString("0.000"))
        AddCalcDetails("")
        Return Math.Min(Qf, 1)
    End Function

    Private Function fnc_K2_1(ByVal i As Short) As Double
        'CHS T, Y, X (uncracked chord) but gets overridden if chord can crack)
        'i = brace number
        Dim p As Double
        ' Exponentiation binds tighter than multiplication, so the denominator is 2 * sin²θ. At θ
        ' = 90° this reduces to 0.6 * Fy * t * π * H.
        p = 0.6 * mFy(0) * mt(0) * Math.PI * mH(i) * (1 + Math.Sin(mTheta(i))) / (2 * Math.Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            ' The factors here are 0.95 and 1.58, unlike the 0.9 and 1.67 used by the other
            ' equations.
            Return 0.95 * p     'phi
        Else
            Return p / 1.58    'omega
        End If
    End Function

    Private Function fnc_K2_2(ByVal i As Short) As Double
        'i = brace number
        'Qf = Qf_CHS   variable name as used in RHS section requiring Qf
        Dim p As Double
        ' The leading 1 / sinθ multiplies through left to right, so the whole product is divided
        ' by sinθ.
        p = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (3.1 + 15.6 * mBeta(i) ^ 2) * mGamma ^ 0.2 * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * p     'phi
        Else
            Return p / 1.67
        End If
    End Function

    Private Function fnc_K2_3(ByVal i As Short) As Double
        'i = brace number
        Dim p As Double
        ' Example: β = 0.5 gives 5.7 / 0.595 ≈ 9.58 for the bracketed factor. As β rises toward
        ' 1/0.81 the factor grows without bound.
        p = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * 5.7 / (1 - 0.81 * mBeta(i)) * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * p     'phi
        Else
            Return p / 1.67
        End If
    End Function

    ''' <summary>
    ''' Brace 1 is the compression brace only when its mP_r is positive; otherwise brace 2 takes
    ''' that role. The chosen indexes are stored so later code can tell the braces apart.
    ''' </summary>
    Private Sub Calc_CHS_K()
        'Table K2.1 CHS K
        Dim i As Short
        Dim j As Short

        Dim cmsg As cMessageJoint

        AddCalcDetails("Table K2.1 CHS K ")
        Dim Qg As Double
        Qg = fnc_Qg_CHS()
        AddCalcDetails("(Qg = " & Qg.ToString("0.00"))
        If mP_r(1) > 0 Then     'brace 1 in compression
            i = 1
            j = 2
        Else
            i = 2
            j = 1
        End If

        m_CHS_K_CompressionBrace = i
        m_CHS_K_TensionBrace = j

        mP_c(i) = fnc_K2_4(i, Qg)
        mP_c_case(i) = "(K2-4)"
        ' The tension brace strength is scaled by the ratio of the sines. Example: θi = 45° and θj
        ' = 60° give 0.707 / 0.866 ≈ 0.82 times the compression value.
        mP_c(j) = mP_c(i) * Math.Sin(mTheta(i)) / Math.Sin(mTheta(j))     'K2-5
        mP_c_case(j) = "(K2-5)"
        ' The tension brace value was derived before this clamp, so a negative compression result
        ' also makes it negative (with positive sines) and trips the second clamp.
        If mP_c(i) <= 0 Then            'exception K2-4
            mP_c(i) = 0           'exception in K2-4
            cmsg = New cMessageJoint
            cmsg.Message = "** (K2-4) Qf is negative. Pc = zero."
            mcMessages.Add(cmsg)
            AddCalcDetails("Error (K2-4) is -ve. Pc = zero")
        End If
        If mP_c(j) <= 0 Then            'exception K2-5
            mP_c(j) = 0           'exception in K2-5
            cmsg = New cMessageJoint
            cmsg.Message = "** (K2-5) Qf is negative. Pc = zero."
            mcMessages.Add(cmsg)
        End If

        AddCalcDetails("(Compression brace is brace " & CStr(i))
        AddCalcDetails("(K2-4) Pc = " & (mP_c(i) * mcvP).ToString("0.00") & "    " & mP_c_case(i))
        AddCalcDetails("")
        AddCalcDetails("(Tension brace is brace " & CStr(j))
        AddCalcDetails("(K2-5) Pt = " & (mP_c(j) * mcvP).ToString("0.00") & "    " & mP_c_case(j))
        AddCalcDetails("")

    End Sub

    Private Function fnc_K2_4(ByVal i As Short, ByVal Qg As Double) As Double
        'CHS K for braces in compression
        'Table K2.1 CHS K branch in compression

        Dim p As Double
        ' Strength rises linearly with the brace-to-chord ratio H(i)/H(0). It is also scaled by
        ' both the gap factor Qg and m_Qf_CHS.
        p = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (2 + 11.33 * mH(i) / mH(0)) * Qg * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * p     'phi
        Else
            Return p / 1.67
        End If

    End Function

    Private Function fnc_Qg_CHS()
        'Qg for angle theta < 90
        Dim Qg As Double

        ' The second term decays as the gap grows. Example: g/t = 2.66 makes the exponent zero, so
        ' Qg = γ^0.2 * (1 + 0.012 * γ^1.2).
        Qg = mGamma ^ 0.2 * (1 + (0.024 * mGamma ^ 1.2) / (Math.Exp(0.5 * mGap / mt(0) - 1.33) + 1))
        Return Qg
    End Function


End Class
End Namespace
