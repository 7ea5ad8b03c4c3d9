' Runs the clause 4.8 checks for a member carrying axial force together with moments and stores
' the interaction ratios in the fields mIR1 to mIR17, writing each step through AddCalcDetails.
' S_4_8_CombinedMandP is the entry point: a negative mFc goes to the tension routine; otherwise it
' runs the cross-section check, then S_4_8_3_3_1, then the more exact method that mS.Shape
' selects. The fixed value 99 is stored in place of any ratio whose divisor is zero or whose
' amplifier denominator would be zero or negative. Warnings go through AddWarning.
Option Strict Off
Option Explicit On

Partial Friend Class cBS5950_2000

#Region "Private data"

    ' cross section data



    ' Interaction ratios (4.8)

#End Region
    Private Sub S_4_8_CombinedMandP()
        AddCalcDetails("4.8 Axially loaded members with moments")

        ' Only a strictly negative force takes the tension route, so an mFc of zero runs the full
        ' compression checks.
        If mFc < 0 Then
            S_4_8_2_TensionAndM()
        Else

            AddCalcDetails("4.8.3 Compression members with moments")
            ' Now check 4.8.3.2
            AddCalcDetails("4.8.3.2 Cross section capacity")
            ' When S_4_8_3_2_b returns True, only the flag is set and mIR1 to mIR3 are not written
            ' in this branch.
            If S_4_8_3_2_b() Then
                mS_4_8_2_3_used = True
            Else
                mS_4_8_2_3_used = False
                ' The capacity is scaled by 1000: an area of 5000 with mFy 275 gives 5000 × 275 /
                ' 1000 = 1375, so an mFc of 550 gives mIR1 = 0.40.
                mIR1 = mFc / (mS.EffArea * mFy / 1000)
                If mMcx = 0 Then
                    mIR2 = 99
                Else
                    mIR2 = mMxx / mMcx
                End If
                mIR3 = mMyy / mMcy
                AddCalcDetails("4.8.3.2 (a) or (c)")
                AddCalcDetails("Ag.py = " & Format(mS.EffArea * mFy / 1000, "0.00"))
                AddCalcDetails("Fc/Ag.py = " & Format(mIR1, "0.00"))
                AddCalcDetails("Mx/Mcx  = " & Format(mIR2, "0.00"))
                AddCalcDetails("My/Mcy  = " & Format(mIR3, "0.00"))
                AddCalcDetails("sum of IRs  = " & Format(mIR1 + mIR2 + mIR3, "0.00"))

            End If


            AddCalcDetails("4.8.3.3, Member buckling resistance")
            AddCalcDetails("mLT = " & Format(mmLT, "0.00") & "  Table 18")
            AddCalcDetails("mx = " & Format(mcolmx, "0.00") & "     my = " & Format(mcolmy, "0.00") & "      myx = " & _
                Format(mcolmyx, "0.00") & "  Table 26")


            ' The simplified method runs for every compression case. Shapes other than "I", "[]"
            ' and "O" receive only this check.
            S_4_8_3_3_1()

            Select Case mS.Shape
                Case Is = "I"
                    S_4_8_3_3_2()
                Case Is = "[]", "O"
                    S_4_8_3_3_3()
                Case Else
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Pc is the smaller of the two buckling resistances found by mMinimum. The moment capacities
    ''' are mFy times the effective modulus scaled by 1e6; for example, a modulus of 2,000,000 with
    ''' mFy 275 gives 550. The first group of ratios covers flexural buckling, and the second group
    ''' covers lateral torsional buckling through mmLT and mMbx.
    ''' </summary>
    Private Sub S_4_8_3_3_1()
        Dim Pc, Mc1, Mc2

        Pc = mMinimum(mPcx, mPcy, Nothing, Nothing)

        Mc1 = mFy * mS.EffZxx / 1000000
        Mc2 = mFy * mS.EffZyy / 1000000

        mIR4 = mFc / Pc
        mIR5 = (mcolmx * mMxx) / Mc1
        mIR6 = (mcolmy * mMyy) / Mc2

        mIR7 = mFc / (mPcy)
        mIR8 = (mmLT * mMxx) / mMbx
        mIR9 = (mcolmy * mMyy) / Mc2

        AddCalcDetails("4.8.3.3.1, simplified method")
        AddCalcDetails("Buckling")
        AddCalcDetails("Fc/Pc = " & Format(mIR4, "0.00") & "    ( Pc = " & Format(Pc, "0.00") & ")")
        AddCalcDetails("mx.Mx/py.Zx = " & Format(mIR5, "0.00"))
        AddCalcDetails("my.My/py.Zy = " & Format(mIR6, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR4 + mIR5 + mIR6, "0.00"))
        AddCalcDetails("Lateral torsional buckling")
        AddCalcDetails("F/Pcy = " & Format(IR7, "0.00"))
        AddCalcDetails("mLT.MLT/Mb  = " & Format(IR8, "0.00") & "  Mlt = Mxx, Mb = Mbx")
        AddCalcDetails("my.My/py.Zy  = " & Format(IR9, "0.00"))
        AddCalcDetails("sum IRs = " & Format(IR7 + IR8 + IR9, "0.00") & vbCrLf)


    End Sub

    ''' <summary>
    ''' For "I" sections, the major-axis moment ratio is amplified by (1 + 0.5·Fc/Pcx), so Fc/Pcx =
    ''' 0.4 gives a factor of 1.2. The minor-axis lateral torsional term uses the full (1 + Fc/Pcy).
    ''' </summary>
    Private Sub S_4_8_3_3_2()

        'Interaction between compression and moment

        mIR10 = mFc / mPcx

        If mMcx = 0 Then
            mIR11 = 99

        Else
            mIR11 = mcolmx * mMxx / mMcx * (1 + 0.5 * mFc / mPcx)
        End If
        mIR12 = 0.5 * mcolmyx * mMyy / mMcy
        mIR13 = mFc / mPcy

        mIR14 = mmLT * mMxx / mMbx
        mIR15 = mcolmy * mMyy / mMcy * (1 + mFc / mPcy)


        ' The interactive buckling term divides by (1 − Fc/Pcx). At a ratio of 1 that denominator
        ' is zero and above 1 it is negative, so a warning is raised and 99 is stored instead.
        If mFc / mPcx >= 1 Then
            AddWarning("4.8.3.3.2 interact. buck. Fc/Pcx >= 1")
            mIR16 = 99
        Else
            If mMcx = 0 Then
                mIR16 = 99
            Else
                mIR16 = mcolmx * mMxx * (1 + 0.5 * mFc / mPcx) / (mMcx * (1 - mFc / mPcx))
            End If
        End If
        ' The same guard applies to the minor axis, and a zero mMcy also yields 99 here.
        If mFc / mPcy >= 1 Then
            AddWarning("4.8.3.3.2 interact. buck. Fc/Pcy >= 1")
            mIR17 = 99
        Else
            If mMcy = 0 Then
                mIR17 = 99
            Else
                mIR17 = mcolmy * mMyy * (1 + mFc / mPcy) / (mMcy * (1 - mFc / mPcy))

            End If
        End If


        AddCalcDetails("4.8.3.3.2, more exact method")
        AddCalcDetails("Major axis buckling")
        AddCalcDetails("Fc/Pcx = " & Format(mIR10, "0.00"))
        AddCalcDetails("mx.Mx/py.Zx(1+ 0.5.Fc/Pcx) = " & Format(mIR11, "0.00"))
        AddCalcDetails("0.5.myx.My/Mcy = " & Format(mIR12, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR10 + mIR11 + mIR12, "0.00"))
        AddCalcDetails("Lateral torsional buckling")
        AddCalcDetails("F/Pcy = " & Format(mIR13, "0.00"))
        AddCalcDetails("mLT.MLT/Mb  = " & Format(mIR14, "0.00") & "  Mlt = Mxx, Mb = Mbx")
        AddCalcDetails("my.My/Mcy(1+Fc/Pcy)  = " & Format(mIR15, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR13 + mIR14 + mIR15, "0.00"))
        AddCalcDetails("Interactive buckling")
        AddCalcDetails("mx.Mx(1+.5Fc/Pcx)/Mcx(1-Fc/Pcx) = " & Format(mIR16, "0.00"))
        AddCalcDetails("my.My(1+  Fc/Pcy)/Mcy(1-Fc/Pcy)  = " & Format(mIR17, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR16 + mIR17, "0.00"))


    End Sub

    ''' <summary>
    ''' Used for "[]" and "O" shapes. It follows the "I" method except in two places: when
    ''' mLTBcheckRequired is False, and in the minor interactive term, which uses a 0.5 amplifier.
    ''' </summary>
    Private Sub S_4_8_3_3_3()

        'Interaction between compression and moment

        mIR10 = mFc / mPcx

        If mMcx = 0 Then
            mIR11 = 99

        Else
            mIR11 = mcolmx * mMxx / mMcx * (1 + 0.5 * mFc / mPcx)
        End If
        mIR12 = 0.5 * mcolmyx * mMyy / mMcy

        ' With no lateral torsional buckling check required, mMbx is not used. The major term
        ' becomes 0.5·mLT·Mx/Mcx, guarded against a zero mMcx, and the minor amplifier halves to
        ' (1 + 0.5·Fc/Pcy).
        If Not mLTBcheckRequired Then

            mIR13 = mFc / mPcy
            If mMcx = 0 Then
                mIR14 = 99
            Else
                mIR14 = 0.5 * mmLT * mMxx / mMcx
            End If
            mIR15 = mcolmy * mMyy / mMcy * (1 + 0.5 * mFc / mPcy)
        Else
            mIR13 = mFc / mPcy

            mIR14 = mmLT * mMxx / mMbx
            mIR15 = mcolmy * mMyy / mMcy * (1 + mFc / mPcy)

        End If
        If mFc / mPcx >= 1 Then
            AddWarning("4.8.3.3.3 interact. buck. Fc/Pcx >= 1")
            mIR16 = 99
        Else
            If mMcx = 0 Then
                mIR16 = 99
            Else
                mIR16 = mcolmx * mMxx * (1 + 0.5 * mFc / mPcx) / (mMcx * (1 - mFc / mPcx))
            End If
        End If
        If mFc / mPcy >= 1 Then
            AddWarning("4.8.3.3.3 interact. buck. Fc/Pcy >= 1")
            mIR17 = 99
        Else
            If mMcy = 0 Then
                mIR17 = 99
            Else
                ' At Fc/Pcy = 0.5 the multiplier is 1.25 / 0.5 = 2.5 times my·My/Mcy. The "I"
                ' version uses (1 + Fc/Pcy), which gives 1.5 / 0.5 = 3.
                mIR17 = mcolmy * mMyy * (1 + 0.5 * mFc / mPcy) / (mMcy * (1 - mFc / mPcy))

            End If
        End If


        AddCalcDetails("4.8.3.3.3, more exact method")
        AddCalcDetails("Major axis buckling")
        AddCalcDetails("Fc/Pcx = " & Format(mIR10, "0.00"))
        AddCalcDetails("mx.Mx/py.Zx(1+ 0.5.Fc/Pcx) = " & Format(mIR11, "0.00"))
        AddCalcDetails("0.5.myx.My/Mcy = " & Format(mIR12, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR10 + mIR11 + mIR12, "0.00"))
        AddCalcDetails("Lateral torsional buckling")
        AddCalcDetails("F/Pcy = " & Format(mIR13, "0.00"))
        AddCalcDetails("mLT.MLT/Mb  = " & Format(mIR14, "0.00") & "  Mlt = Mxx, Mb = Mbx")
        AddCalcDetails("my.My/Mcy(1+Fc/Pcy)  = " & Format(mIR15, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR13 + mIR14 + mIR15, "0.00"))
        AddCalcDetails("Interactive buckling")
        AddCalcDetails("mx.Mx(1+.5Fc/Pcx)/Mcx(1-Fc/Pcx) = " & Format(mIR16, "0.00"))
        AddCalcDetails("my.My(1+.5Fc/Pcy)/Mcy(1-Fc/Pcy)  = " & Format(mIR17, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR16 + mIR17, "0.00"))


    End Sub

End Class
