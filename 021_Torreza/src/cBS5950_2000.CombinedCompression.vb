' Checks a member under axial load and bending, writing each step to the calculation log through
' AddCalcDetails and AddWarning. A negative mFc goes to the tension routine; otherwise
' S_4_8_CombinedMandP tries S_4_8_3_2_b, computes the (a)/(c) cross-section ratios into mIR1–mIR3
' only when that returns False, then runs the simplified method S_4_8_3_3_1 and one more exact
' method chosen by mS.Shape. All results stay in class-level mIR fields. mmLT and mcolmyx are only
' read here, so they must be set before the entry point runs. A ratio of 99 stands in wherever a
' capacity is zero or an axial ratio reaches 1, so the sum reads as a failure instead of dividing
' by zero.
Partial Friend Class cBS5950_2000

    ''' <summary>
    ''' Multiplies mMxx in every lateral torsional ratio (mIR8, mIR14).
    ''' </summary>
    Dim mmLT
    ''' <summary>
    ''' Used only in the halved minor-axis term mIR12 of the more exact methods.
    ''' </summary>
    Dim mcolmyx

    ''' <summary>
    ''' mIR16 and mIR17 hold the interactive buckling ratios; each is set to 99 when its denominator
    ''' would be zero or negative.
    ''' </summary>
    Dim mIR16
    Dim mIR14
    Dim mIR12
    Dim mIR11
    Dim mIR13
    Dim mIR15
    Dim mIR17

    ''' <summary>
    ''' True when S_4_8_3_2_b accepted the section, meaning mIR1–mIR3 were not recomputed on this
    ''' call.
    ''' </summary>
    Dim mS_4_8_2_3_used As Boolean

    Private Sub S_4_8_CombinedMandP()
        AddCalcDetails("4.8 Axially loaded members with moments")
        ' Only a strictly negative force counts as tension; zero axial force takes the compression
        ' path.
        If mFc < 0 Then
            S_4_8_2_TensionAndM()
        Else

            ' This is compression

            AddCalcDetails("4.8.3 Compression members with moments")
            AddCalcDetails("4.8.3.2 Cross section capacity")

            If S_4_8_3_2_b() = True Then
                mS_4_8_2_3_used = True
            Else

                ''' <remarks>4.8.3.2 Cross section capacity</remarks>
                mS_4_8_2_3_used = False
                ' Dividing by 1000 rescales area times strength: EffArea 5000 and mFy 275 give
                ' 1375, so mFc 550 gives 0.40.
                mIR1 = mFc / (mS.EffArea * mFy / 1000)
                If mMcx = 0 Then
                    ' 99 makes the summed ratio exceed any limit, marking the section as failing
                    ' when there is no major-axis capacity.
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
            AddCalcDetails("mx = " & Format(mcolmx, "0.00") & _
            "     my = " & Format(mcolmy, "0.00") & _
            "      myx = " & Format(mcolmyx, "0.00") & "  Table 26")

            S_4_8_3_3_1()

            ' Any other shape string gets only the simplified method.
            Select Case mS.Shape
                Case "I"
                    S_4_8_3_3_2()
                Case "[]", "O"

                    S_4_8_3_3_3()

            End Select

        End If
    End Sub

    Private Sub S_4_8_3_3_1()
        ''' <remarks>4.8.3.3.1, simplified method<remarks>
        Dim Pcmin, Mcc, Mcyy

        ' One axial term uses the value mMinimum returns for the two buckling resistances, so
        ' whichever axis it picks governs.
        Pcmin = mMinimum(mPcx, mPcy)
        ' Dividing by 1,000,000 rescales: mFy 275 and EffZxx 500000 give 137.5.
        Mcc = mFy * mS.EffZxx / 1000000
        Mcyy = mFy * mS.EffZyy / 1000000

        mIR4 = mFc / Pcmin
        mIR5 = mcolmx * mMxx / Mcc
        mIR6 = mcolmy * mMyy / Mcyy

        ' The lateral torsional group always uses minor-axis mPcy and the buckling moment mMbx,
        ' not mMcx.
        mIR7 = mFc / mPcy
        mIR8 = mmLT * mMxx / mMbx
        mIR9 = mcolmy * mMyy / Mcyy
        AddCalcDetails("4.8.3.3.1, simplified method")
        AddCalcDetails("Buckling")
        AddCalcDetails("Fc/Pc = " & Format(mIR4, "0.00") & "    ( Pc = " & Format(Pcmin, "0.00") & ")")
        AddCalcDetails("mx.Mx/py.Zx = " & Format(mIR5, "0.00"))
        AddCalcDetails("my.My/py.Zy = " & Format(mIR6, "0.00"))
        AddCalcDetails("sum IRs = " & Format(mIR4 + mIR5 + mIR6, "0.00"))
        AddCalcDetails("Lateral torsional buckling")
        AddCalcDetails("F/Pcy = " & Format(IR7, "0.00"))
        AddCalcDetails("mLT.MLT/Mb  = " & Format(IR8, "0.00") & "  Mlt = Mxx, Mb = Mbx")
        AddCalcDetails("my.My/py.Zy  = " & Format(IR9, "0.00"))
        AddCalcDetails("sum IRs = " & Format(IR7 + IR8 + IR9, "0.00") & vbCrLf)
    End Sub

    Private Sub S_4_8_3_3_2()
        mIR10 = mFc / mPcx
        If mMcx = 0 Then
            mIR11 = 99
        Else
            ' The major-axis moment is amplified by 1 + 0.5·Fc/Pcx; Fc/Pcx = 0.4 gives a factor of
            ' 1.2.
            mIR11 = mcolmx * mMxx / mMcx * (1 + 0.5 * mFc / mPcx)
        End If

        mIR12 = 0.5 * mcolmyx * mMyy / mMcy
        mIR13 = mFc / mPcy
        mIR14 = mmLT * mMxx / mMbx
        mIR15 = mcolmy * mMyy / mMcy * (1 + mFc / mPcy)
        ' At or above 1 the denominator (1 − Fc/Pcx) becomes zero or negative, so 99 is forced and
        ' a warning logged.
        If mFc / mPcx >= 1 Then
            AddWarning("4.8.3.3.2 interact. buck. Fc/Pcx >= 1")
            mIR16 = 99
        Else
            If mMcx = 0 Then
                mIR16 = 99
            Else
                ' mx 1, Mxx 100, Mcx 200, Fc/Pcx 0.4 give 100·1.2/(200·0.6) = 1.00.
                mIR16 = mcolmx * mMxx * (1 + 0.5 * mFc / mPcx) _
                      / (mMcx * (1 - mFc / mPcx))
            End If
        End If

        If mFc / mPcy >= 1 Then
            AddWarning("4.8.3.3.2 interact. buck. Fc/Pcy >= 1")
            mIR17 = 99
        Else
            If mMcy = 0 Then
                mIR17 = 99
            Else
                ' The minor axis uses the full Fc/Pcy amplification, unlike the 0.5 factor on the
                ' major axis.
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

    Private Sub S_4_8_3_3_3()
        mIR10 = mFc / mPcx
        If mMcx = 0 Then
            mIR11 = 99
        Else
            mIR11 = mcolmx * mMxx / mMcx * (1 + 0.5 * mFc / mPcx)
        End If

        mIR12 = 0.5 * mcolmyx * mMyy / mMcy

        ' Without a lateral torsional check the LT ratio uses mMcx with half of mmLT, and the
        ' minor-axis amplification is halved; otherwise the terms match the I-section method.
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
                mIR16 = mcolmx * mMxx * (1 + 0.5 * mFc / mPcx) _
                      / (mMcx * (1 - mFc / mPcx))
            End If
        End If

        If mFc / mPcy >= 1 Then
            AddWarning("4.8.3.3.3 interact. buck. Fc/Pcy >= 1")
            mIR17 = 99
        Else
            If mMcy = 0 Then
                mIR17 = 99
            Else
                ' This routine uses 1 + 0.5·Fc/Pcy here, where the I-section routine uses the full
                ' Fc/Pcy.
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
