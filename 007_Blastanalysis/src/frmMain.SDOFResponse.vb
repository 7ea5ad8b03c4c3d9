Option Explicit On
imports system.IO


Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
    'SDOF
#End Region

#Region "Constants"
    Private Const BL_UP As String = "Up"
    Private Const MASS_UDL As String = "UDL"
    Private Const MASS_CENTRAL As String = "Central point"
    Private Const MASS_THIRD As String = "Third points"
    Private Const MASS_END As String = "Cant. end"
#End Region

#Region "Run SDOF response"
    ''' <summary>
    ''' Order matters: mKlm is set before mSDOFmass, and both before RunOscillator. If the first
    ''' pass hits a zero limit, the else branch is skipped, so mResponseType, mtdur_T and
    ''' mSDOFperiod keep the values from an earlier calculation.
    ''' </summary>
    Private Sub RunSDOFresponse()
        Dim ErrorInRun As Boolean
        Dim mDuctilityE As Double    'ductility for elastic analysis

        'run the code the first time for a Biggs elastic analysis
        '1 - we want to check the ductility and this is based on an elastic model
        '2- we want the dynamic increase factor (dif) and determine if we are within the
        'elasticic range. only calculate the DIF if we are. If not, re-run the model
        'with elasto-plastic methods

        mElasticOscIsPlastic = False
        'Biggs elastic equivalent values of mass, stiffness and elastic capacity
        mKl = mKlElastic : mKm = mKmElastic : mKlm = mKm / mKl
        mKe = mKElastic
        mSDOFmass = mMassTotal * mKlm

        RunOscillator(mKe, mRtotElastic, ErrorInRun)
        If ErrorInRun = True Then
            DisplayError(lblErrorStructure, "SDOF yield displacement is zero.")
        Else
            mDuctilityE = mOsc.Ductility
            mtdur_T = mtdur / mOsc.Period
            mResponseType = RESP_ELASTIC           'elastic

            AddCalcDetails("SDOF Oscillator.")
            AddCalcDetails("Run SDOF using elastic equivalent properties")
            AddCalcDetails("then check if response is plastic. If so, re-run using plastic")
            AddCalcDetails("equivalent model.")
            AddCalcDetails("Mass")
            AddCalcDetails("Klm = KM/KL = " & Format(mKlm, "0.000") & "   Equivalent Mass (Klm.Mt) = " & Format(mSDOFmass, "0.00"))
            AddCalcDetails("Elastic Stiffness")
            AddCalcDetails("K  = " & Format(mKe, "0.00"))
            AddCalcDetails("damping % = " & Format(mDampingRatio * 100, "0.00"))
            AddCalcDetails("damping coeff C = " & Format(mOsc.DampingC, "scientific"))
            AddCalcDetails("Rm(el) (Biggs) = Rtot (FABIG) =" & Format(mRtotElastic, "0.00"))
            AddCalcDetails("Rm(SDOF) = Rm(el)+/-Wstatic = " & Format(mOsc.ElasticLoadLimitC, "0.00"))
            AddCalcDetails("Rm(SDOF)/F1 (Biggs) = " & Format(mOsc.ElasticLoadLimitC / mF1_Biggs, "0.00"))
            AddCalcDetails("Yield delta (Rm(SDOF)/K)  = " & Format(mOsc.ElasticLoadLimitC / mKe, "0.00000"))
            AddCalcDetails("T (sec)  = " & Format(mOsc.Period, "0.000"))
            AddCalcDetails("td    (Biggs) = " & Format(mtdur, "0.00"))
            AddCalcDetails("td/T  (Biggs) = " & Format(mtdur_T, "0.00"))
            AddCalcDetails("rise time/td (Biggs) = " & Format(mRiseTime_td, "0.00"))
            AddCalcDetails("Ductility (" & Chr(181) & ") = " & Format(mOsc.Ductility, "0.00"))
            AddCalcDetails(vbCrLf)

            ' These are cleared on each run so that no DLF or integrated response from a previous
            ' calculation is carried over.
            mIRMx_el = 0 : mHaveDLF_el = False
            mIRMx_pl = 0 : mHaveDLF_pl = False

            'we now have the 1st pass elastic value of Rm and KM  to use in our dynamic run

            If mOsc.HavePositiveYield = True Or mOsc.HaveNegativeYield = True Then
                'response is elasto-plastic or plastic
                mElasticOscIsPlastic = True
                AddCalcDetails("SDOF response is elastoplastic or plastic. Carry out an elasto-plastic response.")
                Select Case mLoading
                    'we are only changing the equivalent model values for the cases where
                    'can have plasticity (rebound)
                    Case 3, 4, 5, 6, 7, 8
                        AddCalcDetails("Model has elasto-plastic capacity. Change Biggs equivalent model to elasto-plastic.")
                    Case Else
                        AddCalcDetails("Model is simply supported and has no elasto-plastic capacity. Change Biggs equivalent model to plastic.")
                End Select

                Dim tKlm_pl As Double
                ' Get_Klm_pl leaves mOsc and mSDOFmass from its own last trial run. Both are
                ' rebuilt below with the converged Klm before the final run.
                tKlm_pl = Get_Klm_pl(mOsc.Ductility)  'this function obtains Klm(pl)
                mKlm = tKlm_pl    'reset the equivalent elasto-plastic load and mass for the SDOF analysis
                mSDOFmass = mMassTotal * mKlm

                mKe = mKElastoPlastic     'reset the equivalent elasto-plastic stiffness

                RunOscillator(mKe, mRtotPlastic, ErrorInRun)    're-run the sdof
                If ErrorInRun = True Then
                    DisplayError(lblErrorStructure, "SDOF yield displacement is zero.")
                    Exit Sub
                End If

                'now set the final response type after loading the plastic model
                Select Case mLoading
                    'we are only changing the equivalent model values for the cases where
                    'can have plasticity (rebound)
                    Case 3, 4, 5, 6, 7, 8
                        ' For loadings 3 to 8, a re-run with no yield is still classed 2
                        ' (elasto-plastic), because the elastic pass yielded. All other loadings
                        ' are classed at least 3 (plastic).
                        If mOsc.HavePositiveYield = True And mOsc.HaveNegativeYield = True Then
                            mResponseType = RESP_RB_PLASTIC
                        ElseIf mOsc.HavePositiveYield = True Or mOsc.HaveNegativeYield = True Then
                            mResponseType = RESP_PLASTIC
                        Else : mResponseType = RESP_ELASTOPLASTIC
                        End If
                    Case Else
                        If mOsc.HavePositiveYield = True And mOsc.HaveNegativeYield = True Then
                            mResponseType = RESP_RB_PLASTIC
                        Else : mResponseType = RESP_PLASTIC
                        End If
                End Select
                ' The period changes with the new mass and stiffness, so td/T must be recomputed.
                mtdur_T = mtdur / mOsc.Period

                AddCalcDetails("Mass")
                AddCalcDetails("Klm(pl) = " & Format(tKlm_pl, "0.000") & "   Mass = " & Format(mSDOFmass, "0.00"))
                AddCalcDetails("Ke (stiffness) = " & Format(mKe, "0.00"))
                AddCalcDetails("Rm(pl) (Biggs) = Rtot (FABIG) =" & Format(mRtotPlastic, "0.00"))
                AddCalcDetails("Rm(SDOF) = Rm(pl)+/-Wstatic = " & Format(mOsc.ElasticLoadLimitC, "0.00"))
                AddCalcDetails("Rm(SDOF)/F1 (Biggs) = " & Format(mOsc.ElasticLoadLimitC / mF1_Biggs, "0.00"))
                AddCalcDetails("Yield delta (Rm(SDOF)/K)  = " & Format(mOsc.ElasticLoadLimitC / mKe, "0.00000"))
                AddCalcDetails("T (sec)  = " & Format(mOsc.Period, "0.000"))
                AddCalcDetails("td/T  (Biggs) = " & Format(mtdur_T, "0.00"))
                AddCalcDetails("Ductility (" & Chr(181) & ") = " & Format(mOsc.Ductility, "0.00"))
                AddCalcDetails(vbCrLf)

            Else    'response is elastic (plastic values will be zero)
                AddCalcDetails("SDOF response (from above) is elastic" & vbCrLf)
            End If

            ' This holds the period from whichever pass ran last.
            mSDOFperiod = mOsc.Period    'save

            Select Case mResponseType
                Case 3 : mstrResponseDesc = "plastic"
                Case 2 : mstrResponseDesc = "elasto-plastic"
                Case 1 : mstrResponseDesc = "elastic"
                Case 4 : mstrResponseDesc = "primary and rebound both plastic"
            End Select

            AddCalcDetails("SDOF response =" & mstrResponseDesc & vbCrLf)

        End If
    End Sub
    Private Function Get_Klm_pl(ByRef Valmu As Double) As Double
        ' purpose of this sub:
        '   to obtain an average Klm for elasto_plastic problems. More than one iteration
        '   is used to get a stable result, as ductility is a function of Klm.

        Debug.Print("=====================")
        AddCalcDetails("Iterating value of Klm(av) ")

        Dim store_klmav As Double, Klm_av As Double, Klm_av_pl As Double
        Dim ratio_for_convergence As Double
        Dim ErrorInRun As Boolean

        Dim IterationCount As Short

        'initial start values
        Select Case mLoading
            Case 3, 5, 6
                ' Loadings 3, 5 and 6 start from the mean of the elastic and elasto-plastic Km/Kl.
                ' All others start from the elastic ratio alone.
                Klm_av_pl = (mKmElastic / mKlElastic + mKmElastoPlastic / mKlElastoPlastic) / 2
            Case Else : Klm_av_pl = mKmElastic / mKlElastic
        End Select

        ' This weights one unit of the starting Klm against (mu - 1) units of the plastic Klm.
        ' With Klm_av_pl = 0.78, plastic Km/Kl = 0.66 and mu = 3: (0.78 + 2 x 0.66) / 3 = 0.70. A
        ' mu of 1 returns Klm_av_pl unchanged, and a mu of 0 gives Infinity or NaN, since these
        ' are Doubles.
        Klm_av = (Klm_av_pl + (Valmu - 1) * mKmPlastic / mKlPlastic) / Valmu

        'iterate - rarely need this number of iterations


        For IterationCount = 1 To 10
            'reset values for this iteration
            store_klmav = Klm_av
            ' RunOscillator reads mSDOFmass, so it must be updated here. On return mSDOFmass
            ' matches the Klm used in the last run, not the returned value, and the caller
            ' recomputes it.
            mSDOFmass = mMassTotal * Klm_av   'mOsc.mass is reset in the sub
            RunOscillator(mKElastoPlastic, mRtotPlastic, ErrorInRun)

            ' Valmu is ByRef, so the caller's argument ends up holding the ductility of the final
            ' trial run.
            Valmu = mOsc.Ductility
            Klm_av = (Klm_av_pl + (Valmu - 1) * mKmPlastic / mKlPlastic) / Valmu
            AddCalcDetails("Klm_av =" & Format(Klm_av, "0.000") & "   " & Chr(181) & " = " & Format(Valmu, "0.00"))

            ratio_for_convergence = Klm_av / store_klmav

            ' At least four runs are made before the 5% convergence test applies. After ten runs
            ' the last value is returned whether or not it has converged.
            If IterationCount > 3 Then
                If ratio_for_convergence > 0.95 And ratio_for_convergence < 1.05 Then Exit For
            End If

        Next

        Get_Klm_pl = Klm_av

    End Function
    Private Function GetDLF(ByRef ArrayToUse(,) As Double) As Double
        'obtain the DLF for an imput time t_td

        Dim DLF As Double
        Dim J As Short, NoRows1 As Short
        NoRows1 = UBound(ArrayToUse, 1)
        ' Column 1 holds td/T in ascending order from row 1, and column 2 holds the DLF. Above the
        ' last row, the last DLF is returned. At or below the td/T in row 1, no interval matches
        ' and 0 is returned.
        If mtdur_T > ArrayToUse(NoRows1, 1) Then
            GetDLF = ArrayToUse(NoRows1, 2)
        Else
            For J = 1 To NoRows1 - 1
                If mtdur_T > ArrayToUse(J, 1) And mtdur_T <= ArrayToUse(J + 1, 1) Then
                    DLF = LinearInterp(ArrayToUse(J, 1), ArrayToUse(J, 2), ArrayToUse(J + 1, 1), ArrayToUse(J + 1, 2), mtdur_T)
                    Exit For
                End If
            Next
            GetDLF = DLF
        End If
    End Function
    ''' <summary>
    ''' A new oscillator replaces mOsc on every call. The mass comes from the field mSDOFmass, not a
    ''' parameter, so mSDOFmass must be set first. HaveError is only ever set True here and never
    ''' cleared, so the caller's flag must start False.
    ''' </summary>
    Private Sub RunOscillator(ByRef StiffnessE As Double, ByRef ElLoadLimit As Double, ByRef HaveError As Boolean)
        'ElLoadLimit is the elastic load limit obtained from Biggs method (or elastic if fully elastic response)
        'a negative ElLoadLimit is when we run an upwards blast and ductility cases

        mOsc = New cOscillator
        With mOsc
            .LoadTimeHistoryArray = mLoadTimeHistory

            .mass = mSDOFmass    'using Twice Biggs (fully plastic) or Biggs equivalent (elasto-plastic) mass
            .Stiffness = StiffnessE
            .DampingRatio = mDampingRatio
            'oscillator neesd -ve and +ve limit.
            If mMassAsGravityLoad Then
                If BlastWithGravity Then  'gravity aiding blast
                    ' The positive limit C and the negative limit T are shifted by the static
                    ' load. For ElLoadLimit = 100 and Wstatic = 20, gravity opposing gives C = 120
                    ' and T = -80, and gravity aiding gives C = 80 and T = -120.
                    .ElasticLoadLimitC = ElLoadLimit - mWstatic
                    .ElasticLoadLimitT = -ElLoadLimit - mWstatic
                Else  'gravity opposes blast (normal case)
                    .ElasticLoadLimitC = ElLoadLimit + mWstatic
                    .ElasticLoadLimitT = -ElLoadLimit + mWstatic
                End If
            Else    'ignore gravity load
                .ElasticLoadLimitC = ElLoadLimit
                .ElasticLoadLimitT = -ElLoadLimit
            End If

            ' A limit of exactly zero, e.g. ElLoadLimit equal to Wstatic, would give a zero yield
            ' displacement. No response is computed and mResponse keeps whatever the last
            ' successful run left in it.
            If .ElasticLoadLimitC = 0 Or .ElasticLoadLimitT = 0 Then
                HaveError = True
            Else
                .CalculateResponse(mResponse)    'this sub does the numeric solution for the time t(k)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Run this after the final oscillator run and after mStaticDisplacement is set.
    ''' mPlasticDisplacement is the largest absolute value in column 6.
    ''' </summary>
    Private Sub GetDuctilityResults()
        '        This Sub:
        '        1 - sets out the Maximum, minumum dyn,  and average dyn osciallatory and total displacements
        '        2 - using OSD results, obtains the DEFLECTIONS for the beam from the presures "UM, UN)
        Dim JM1 As Integer, JMAX As Integer, MaxStep As Double
        Dim mPlasticDisplacementI As Double
        JM1 = LBound(mResponse, 1)    'j minus 1 (prev val)
        JMAX = UBound(mResponse, 1)

        'obtain the maximum +ve SDOF response and time
        gMaximumArrayValuePair(mResponse, 5, JM1, JMAX, mMaxDynamicDisplacement, mTimeStepMaxPos)
        ' Each search starts at the step of the previous extreme. The minimum is therefore the
        ' first rebound after the peak, and the next maximum follows that rebound.
        gMinimumArrayValuePair(mResponse, 5, JM1 + mTimeStepMaxPos, JMAX, mMinDynamicDisplacement, mTimeStepMinNeg)

        ' Times are step counts multiplied by the time step of the last oscillator run.
        mTimeToMaxResp = mOsc.TimeStep * mTimeStepMaxPos
        mTimeToMinResp = mOsc.TimeStep * mTimeStepMinNeg

        gMaximumArrayValuePair(mResponse, 5, JM1 + mTimeStepMinNeg, JMAX, mPost_veYieldMaxDisplacement, mTimeStepPostNeg)

        mDeltaSDOFDisplacement = mMaxDynamicDisplacement - mMinDynamicDisplacement
        mPost_veYieldDisplacementDifference = mMinDynamicDisplacement - mPost_veYieldMaxDisplacement

        MaxStep = gMaximumArrayValue(mResponse, 6, JM1, JMAX)  'maximum Dy deflection
        mPlasticDisplacementI = gMinimumArrayValue(mResponse, 6, JM1, JMAX)

        mPlasticDisplacement = Math.Max(Math.Abs(MaxStep), Math.Abs(mPlasticDisplacementI))

        ' Yield displacement is limit divided by stiffness, e.g. C = 120 and K = 6000 give 0.02. T
        ' is negative, so a negative rebound gives a positive ductility.
        mYieldDisplacementC = mOsc.ElasticLoadLimitC / mOsc.Stiffness
        mYieldDisplacementT = mOsc.ElasticLoadLimitT / mOsc.Stiffness

        mDynDuctilityPos = mMaxDynamicDisplacement / mYieldDisplacementC
        mDynDuctilityNeg = mMinDynamicDisplacement / mYieldDisplacementT

        '=====================================================

        'Addition of 15/5/11 to allow resutls for Blast down or up.
        'Problem = at time the blast changes direction, in an up load, the computer takes USDMax
        'as -ve and ex as apposed to + or - sense as for down loads. However, for the USDMinus 
        'case (jMDymax+1 to jmax), it takes + or - direction. when we obtain the overally ductility
        'the -ve ductility will take +ve values as ex and usdmin are both + in the case.
        'The only correct result is for the +ve displacemet cases
        'to correct, for up loads we need to reverse the sign of the displacements!!

        If mBlastDirection = BL_UP Then
            ' The signs must be reversed before the static displacement is added below.
            mMaxDynamicDisplacement = -mMaxDynamicDisplacement
            mMinDynamicDisplacement = -mMinDynamicDisplacement
            mDeltaSDOFDisplacement = -mDeltaSDOFDisplacement
            mPost_veYieldDisplacementDifference = -mPost_veYieldDisplacementDifference

            mMaxTotDisplacement = mMaxDynamicDisplacement + mStaticDisplacement
            mMinTotDisplacement = mMinDynamicDisplacement + mStaticDisplacement
            'get the effective ductilities for upward loads
            mEffDuctilityPos = mMaxTotDisplacement / (-mYieldDisplacementC + mStaticDisplacement)
            mEffDuctilityNeg = mMinTotDisplacement / (mYieldDisplacementT - mStaticDisplacement)
            AddCalcDetails("Blast load is upwards.")

        Else    'load is downwards
            mMaxTotDisplacement = mMaxDynamicDisplacement + mStaticDisplacement
            mMinTotDisplacement = mMinDynamicDisplacement + mStaticDisplacement
            ' Effective ductility is (dynamic + static) / (yield + static). For example, 0.05
            ' dynamic, 0.01 static and 0.02 yield give 0.06 / 0.03 = 2.0.
            mEffDuctilityPos = mMaxTotDisplacement / (mYieldDisplacementC + mStaticDisplacement)
            mEffDuctilityNeg = mMinTotDisplacement / (mYieldDisplacementT + mStaticDisplacement)
        End If

        ' Absolute values make these independent of the sign convention for an up or down blast.
        mMuMaximum = Math.Max(Math.Abs(mEffDuctilityPos), Math.Abs(mEffDuctilityNeg))
        mAbsMaxDisplacement = Math.Max(Math.Abs(mMaxTotDisplacement), Math.Abs(mMinTotDisplacement))

        AddCalcDetails("Beam ductility")
        AddCalcDetails("SDOF max displacement = " & Format(mMaxDynamicDisplacement, "0.00000"))
        AddCalcDetails("time at max displacement = " & Format(mTimeToMaxResp, "0.00000"))
        AddCalcDetails("SDOF min disp (after max.) = " & Format(mMinDynamicDisplacement, "0.00000"))
        AddCalcDetails("time at min displacement = " & Format(mTimeToMinResp, "0.00000"))
        AddCalcDetails("SDOF delta displacement  = " & Format(mDeltaSDOFDisplacement, "0.00000"))
        AddCalcDetails("SDOF post -ve yield disp diff  = " & Format(mPost_veYieldDisplacementDifference, "0.00000"))

        AddCalcDetails("SDOF yield displacement (+ve) = " & Format(mYieldDisplacementC, "0.00000"))
        AddCalcDetails("SDOF yield displacement (-ve) = " & Format(mYieldDisplacementT, "0.00000"))
        AddCalcDetails("SDOF " & Chr(181) & " (+ve) = " & Format(mDynDuctilityPos, "0.000"))
        AddCalcDetails("SDOF " & Chr(181) & " (-ve) = " & Format(mDynDuctilityNeg, "0.000"))
        AddCalcDetails("static displacement  = " & Format(mStaticDisplacement, "0.00000"))
        AddCalcDetails("beam eff " & Chr(181) & " = D(dynamic + static) / D(yield + static). D=displacement.")
        AddCalcDetails("beam eff " & Chr(181) & " (+ve) = " & Format(mEffDuctilityPos, "0.00"))
        AddCalcDetails("beam eff " & Chr(181) & " (-ve) = " & Format(mEffDuctilityNeg, "0.00"))
        AddCalcDetails(vbCrLf)

    End Sub
    Private Sub CalculateTotalReactions()
        'N.B> This provides the static component of the reaction load.
        'We still need to add the dynamic compoenent to this and adjust for direction of blast
        'note that if there is no blast (mLoad = LOADING_NONE) then mDyMax=mDyMin=0 so that the resuls
        'we save are the static results without beam self wt. 

        Select Case mLoading
            ' The split depends on mResponseType, so RunSDOFresponse must run first. For example,
            ' Wstatic = 10000 N with an elastic response gives R1 = 3750 and R2 = 6250.
            Case 3, 4, 5
                If mResponseType = RESP_ELASTIC Then    'the SDOF load is elastic
                    'therefore take the Biggs' linear static load distribtion for a 6 point loaded beam.
                    mStatFacReaction1 = 0.375 : mStatFacReaction2 = 0.625
                Else : mStatFacReaction1 = 0.5 : mStatFacReaction2 = 0.5    'simply supported reaction
                End If

            Case 9, 10
                ' Loadings 9 and 10 put the whole static load on support 2.
                mStatFacReaction1 = 0 : mStatFacReaction2 = 1

            Case Else : mStatFacReaction1 = 0.5 : mStatFacReaction2 = 0.5
        End Select

        mStatReaction1 = mStatFacReaction1 * mWstatic
        mStatReaction2 = mStatFacReaction2 * mWstatic

        'at this point we have the (+ve) static reaction factors and the load dist factors, a and b, for a 6 point load
        'we now need to factor our results for +ve or -ve load responses, taking account of +ve or -v disps.

        AddCalcDetails("Total reactions")
        If mBlastDirection = BL_UP Then
            'if we are running a def and vel first time thru', then the responeses will be opposite way around
            mMaxDynReaction1 = -mMaxDynReaction1
            mMinDynReaction1 = -mMinDynReaction1
            mMaxDynReaction2 = -mMaxDynReaction2
            mMinDynReaction2 = -mMinDynReaction2
            'as the Dy react is +ve and the static is (+ve) then the max is the lowest of the two
            'negative is y down (gravity)
            mMaxTotReaction1 = mMaxDynReaction1 + mStatReaction1
            mMinTotReaction1 = mMinDynReaction1 + mStatReaction1
            mMaxTotReaction2 = mMaxDynReaction2 + mStatReaction2
            mMinTotReaction2 = mMinDynReaction2 + mStatReaction2
            AddCalcDetails("Blast is upwards. Dynamic reactions are -ve")
        Else
            'reaction grows with the blast if the blast is y-down
            'as the Dy react is -ve and the static is (+ve) then the max is the highest of the two
            mMaxTotReaction1 = mMaxDynReaction1 + mStatReaction1
            mMinTotReaction1 = mMinDynReaction1 + mStatReaction1
            mMaxTotReaction2 = mMaxDynReaction2 + mStatReaction2
            mMinTotReaction2 = mMinDynReaction2 + mStatReaction2
        End If

        ' Static reactions print in N, while the totals are divided by 1000 and print in kN.
        AddCalcDetails("Static reactions (N)")
        AddCalcDetails("R1     = " & Format(mStatReaction1, "0.00") & "     R2     = " & Format(mStatReaction2, "0.00"))
        AddCalcDetails("Static + Max Dynamic (kN)")
        AddCalcDetails("R1 max = " & Format(mMaxTotReaction1 / 1000, "0.00") & "     R2 max = " & Format(mMaxTotReaction2 / 1000, "0.00"))
        AddCalcDetails("Static + Min Dynamic (kN)")
        AddCalcDetails("R1 min = " & Format(mMinTotReaction1 / 1000, "0.00") & "     R2 min = " & Format(mMinTotReaction2 / 1000, "0.00") & vbCrLf)

    End Sub
#End Region

#Region "Beam mass and Unit blast stiffness analyses for IR to max"
    Private Sub RunStiffnessAnalyses()
        Dim StORRA As New cStiffnessAnalysis, StORRB As New cStiffnessAnalysis
        '==============================================================

        'beam mass stiffness analysis
        '2D structure
        Write2DStructureArrays(StORRA)
        ' Both analyses are given the same structure, and only their loads differ.
        Write2DStructureArrays(StORRB)

        'set our the load arrays
        Write2DLoadArrays(StORRA, StORRB)

        ' Without gravity mass, the mass analysis is skipped and mMemberForcesMass and
        ' mDeflectionsMass keep their earlier contents.
        If mMassAsGravityLoad Then
            'if ignoring (i.e gravity load) then Af is zero.
            With StORRB
                ' An mBeamMass value matching none of these passes no load array here, but StORRB
                ' is still solved.
                Select Case mBeamMass
                    Case MASS_UDL : .PassMemberLoadArray(mAmMass)
                    Case MASS_CENTRAL, MASS_THIRD, MASS_END : .PassNodeLoadArray(mAnMass)
                End Select
                .Solve2D()
                .PassElementForces(mMemberForcesMass)
                .PassDeflections(mDeflectionsMass)
                Dim vbEmpty(,) As Double    'not bothered with reactions - no good!
                .PassReactions(vbEmpty)    'the total reactios for the load are eeitner passed 
                'back or directly accessed in the frmMain form.
            End With
        End If

        'beam UNIT blast
        With StORRA
            Select Case mLoading
                Case 0, 3, 6, 10
                    .PassMemberLoadArray(mUmBlast)
                Case 1, 2, 4, 5, 7, 8, 9
                    .PassNodeLoadArray(mUnBlast)
                ' The message does not stop execution. The solve still runs without a blast load
                ' array being passed here.
                Case Else : MsgBox("oops, in 2D analysis blast")
            End Select
            .Solve2D()
            .PassElementForces(mMemberForcesUnitBlast)
            .PassDeflections(mDeflectionsUnitBlast)
        End With

        ' This is the most negative value in column 2 of the unit-blast deflections over nodes 1
        ' to NumberofNodes.
        mDyUnitBlast = gMinimumArrayValue(mDeflectionsUnitBlast, 2, 1, StORRA.NumberofNodes)

    End Sub
#End Region

End Class
