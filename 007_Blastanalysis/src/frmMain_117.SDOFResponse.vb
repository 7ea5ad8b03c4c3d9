Option Strict Off
Option Explicit On
Imports SecureOnCloudClient
Imports UserData_NET

Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form

	Private Sub DesignCheck()

		Dim BeamShearcheck As Double
		Dim BeamShear2Check As Double

		Dim BeamShear As Double
		Dim BeamShear2 As Double

		' Reactions can change sign in rebound, so the larger magnitude at each end is used.
		BeamShearcheck = System.Math.Max(System.Math.Abs(mMaxTotReaction1), System.Math.Abs(mMinTotReaction1))
		BeamShear2Check = System.Math.Max(System.Math.Abs(mMaxTotReaction2), System.Math.Abs(mMinTotReaction2))

		AddCalcDetails("Design check")
		AddCalcDetails("Beam shear (maxima of end shears)")
		AddCalcDetails("Maximum shear at end 1 (kN) = " & Format(BeamShearcheck / 1000, "0.00"))
		AddCalcDetails("Maximum shear at end 2 (kN) = " & Format(BeamShear2Check / 1000, "0.00"))

		' This is the average web shear, reaction over depth times web thickness. For example,
		' 200,000 N / (300 mm x 8 mm) = 83.33 MPa.
		BeamShear = BeamShearcheck / (mS.Depth * mS.tweb)
		BeamShear2 = BeamShear2Check / (mS.Depth * mS.tweb)

		AddCalcDetails("Web shear streses (MPa)")
		AddCalcDetails(" at 1 = " & Format(BeamShear, "0.00") & "    [" & Format(BeamShear / mFy, "0.00") & " *  Fy(" & CStr(mFy) & ")]")
		AddCalcDetails(" at 2 = " & Format(BeamShear2, "0.00") & "    [" & Format(BeamShear2 / mFy, "0.00") & " *  Fy(" & CStr(mFy) & ")]")

		AddCalcDetails("Maximum ductility = " & Format(mMuMaximum, "0.00"))
		AddCalcDetails("Maximum displacement (mm) = " & Format(mAbsMaxDisplacement * 1000, "0.00"))
		' The displacement is converted to mm here, so the ratio assumes mSpan is in mm. For
		' example, 6000 / 20 gives span/300.
		AddCalcDetails("Max displacement = span/" & Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00"))


		' The ductility IR is reported only when the beam has reached yield (effective ductility
		' of at least 1).
		If mEffDuctilityPos >= 1 Then 'ONLY DONE IF ductility >=1

			With mcDuctilityCheck
				AddCalcDetails("Beam ductility IR")
				AddCalcDetails("IR ductility = " & Format(.IRBeamDuctility, "0.00"))
				AddCalcDetails("IR Local buckling = " & Format(.IRSectionPostYieldCompactness, "0.00"))
				AddCalcDetails("Maximum permitted Le = " & Format(.MaxLe, "0.00 mm"))
			End With

		End If
		AddCalcDetails(vbCrLf)

	End Sub

	Private Sub RunSDOFresponse()

		Dim HaveError As Boolean
		Dim Klm_pl As Double
		Dim mu As Double
		Dim lblError As System.Windows.Forms.Label
		Dim mstrError As String

		mKl = mKlElastic
		mKm = mKmElastic
		mKlm = mKm / mKl
		'Use elastic equivalent model to get the 'turning point'
		mKe = mKElastic
		' Equivalent SDOF mass is the total mass times Klm. For example, 1000 kg x 0.78 = 780 kg.
		mSDOFmass = mMassTotal * mKlm
		RunOscillator(mKe, mRtotElastic, HaveError)

		If HaveError = True Then

			lblError = lblErrorStructure
			mstrError = "SDOF yield displacement is zero."
			DisplayError(lblError, mstrError)
		Else
			mu = mOsc.Ductility
			mtdur_T = mtdur / mOsc.Period
			mResponseType = RESP_ELASTIC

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

			' Yield in either direction triggers the re-run with plastic properties.
			If mOsc.HavePositiveYield Or mOsc.HaveNegativeYield Then   'carry out an elasto-plastic response
				AddCalcDetails("SDOF response is elastoplastic or plastic. Carry out an elasto-plastic response.")

				Select Case mLoading
					Case 3 To 8
						'Get value of Klm(av) over period of yield
						AddCalcDetails("Model has elasto-plastic capacity. Change Biggs equivalent model to elasto-plastic.")

					Case Else
						AddCalcDetails("Model has no elasto-plastic capacity.Change Biggs equivalent model to plastic.")

				End Select

				' Get_Klm_pl leaves mOsc and mSDOFmass from its last iteration. The mass is reset
				' and the oscillator re-run below so that mOsc matches the returned Klm.
				Klm_pl = Get_Klm_pl(mOsc.Ductility)
				mKlm = Klm_pl
				mSDOFmass = mMassTotal * mKlm
				'stiffness elastoplastic
				mKe = mKElastoPlastic

				RunOscillator(mKe, mRtotPlastic, HaveError)

				If HaveError = True Then
					lblError = lblErrorStructure
					mstrError = "SDOF yield displacement is zero."
					DisplayError(lblError, mstrError)

					' Leaving here skips setting mSDOFperiod and the response description.
					Exit Sub
				End If


				Select Case mLoading
					Case 3 To 8
						If mOsc.HavePositiveYield And mOsc.HaveNegativeYield Then
							mResponseType = RESP_RB_PLASTIC
						ElseIf mOsc.HavePositiveYield Or mOsc.HaveNegativeYield Then
							mResponseType = RESP_PLASTIC
						Else
							mResponseType = RESP_ELASTOPLASTIC
						End If

					Case Else
						'SHOULD NOT OCCUR!
						If mOsc.HavePositiveYield And mOsc.HaveNegativeYield Then
							mResponseType = RESP_RB_PLASTIC
						Else
							mResponseType = RESP_PLASTIC
						End If
				End Select
				' Mass and stiffness have both changed, so td/T must be recomputed from the new
				' period.
				mtdur_T = mtdur / mOsc.Period

				AddCalcDetails("Mass")
				AddCalcDetails("Klm(pl) = " & Format(Klm_pl, "0.000") & "   Mass = " & Format(mSDOFmass, "0.00"))
				AddCalcDetails("Ke (stiffness) = " & Format(mKe, "0.00"))
				AddCalcDetails("Rm(pl) (Biggs) = Rtot (FABIG) =" & Format(mRtotPlastic, "0.00"))
				AddCalcDetails("Rm(SDOF) = Rm(pl)+/-Wstatic = " & Format(mOsc.ElasticLoadLimitC, "0.00"))
				AddCalcDetails("Rm(SDOF)/F1 (Biggs) = " & Format(mOsc.ElasticLoadLimitC / mF1_Biggs, "0.00"))

				AddCalcDetails("Yield delta (Rm(SDOF)/K)  = " & Format(mOsc.ElasticLoadLimitC / mKe, "0.00000"))


				AddCalcDetails("T (sec)  = " & Format(mOsc.Period, "0.000"))
				AddCalcDetails("td/T  (Biggs) = " & Format(mtdur_T, "0.00"))
				AddCalcDetails("Ductility (" & Chr(181) & ") = " & Format(mOsc.Ductility, "0.00"))
				AddCalcDetails(vbCrLf)

			Else
				AddCalcDetails("SDOF response (from above) is elastic" & vbCrLf)
			End If


			' The period is taken from whichever run was last: elastic, or plastic if yield
			' occurred.
			mSDOFperiod = mOsc.Period

			Select Case mResponseType
				Case RESP_PLASTIC
					mstrResponseDesc = "plastic"
				Case RESP_ELASTOPLASTIC
					mstrResponseDesc = "elasto-plastic"
				Case RESP_ELASTIC
					mstrResponseDesc = "elastic"
				Case RESP_RB_PLASTIC
					mstrResponseDesc = "primary and rebound both plastic"
			End Select

			AddCalcDetails("SDOF response =" & mstrResponseDesc & vbCrLf)
		End If
	End Sub

	Private Function Get_Klm_pl(ByRef Valmu As Double) As Double
		'Get average Klm(pl) over 'elasto-plastic' part of response.

		Dim HaveError As Boolean
		Dim KlmPrevious As Double
		Dim Ratio As Double
		Dim i As Short
		Dim KlmIterate As Double
		Dim KlmAv As Double

		Debug.Print("=====================")
		AddCalcDetails("Iterating value of Klm(av) ")
		Select Case mLoading
			Case 3, 5, 6
				'Get 'elasto-plastic' part
				KlmIterate = (mKmElastic / mKlElastic + mKmElastoPlastic / mKlElastoPlastic) / 2
			Case Else
				KlmIterate = mKmElastic / mKlElastic
		End Select
		' Average Klm over the response, weighting the elastic stage as one yield displacement and
		' the plastic stage as (mu - 1). For example, Klm(el) 0.78, Klm(pl) 0.66 and mu 3 give
		' (0.78 + 2 x 0.66) / 3 = 0.70. When mu is 1 the result is the elastic value.
		KlmAv = (KlmIterate + (Valmu - 1) * mKmPlastic / mKlPlastic) / Valmu
		For i = 1 To 10
			KlmPrevious = KlmAv
			mSDOFmass = mMassTotal * KlmAv
			'stiffness elastoplastic
			RunOscillator(mKElastoPlastic, mRtotPlastic, HaveError)

			' Valmu is ByRef, so the caller's argument is overwritten with the ductility from the
			' latest run.
			Valmu = mOsc.Ductility
			'Get new value of Klm(av)
			KlmAv = (KlmIterate + (Valmu - 1) * mKmPlastic / mKlPlastic) / Valmu
			AddCalcDetails("Klm_av =" & Format(KlmAv, "0.000") & "   " & Chr(181) & " = " & Format(Valmu, "0.00"))

			Ratio = KlmAv / KlmPrevious
			If i > 3 Then
				' Convergence is only tested from the fourth pass, so there are always at least
				' four oscillator runs. If the value never settles within 5%, the tenth estimate
				' is returned without any warning.
				If Ratio > 0.95 And Ratio < 1.05 Then Exit For
			End If
		Next
		Get_Klm_pl = KlmAv
	End Function

	Private Sub RunOscillator(ByRef StiffnessE As Double, ByRef ElLoadLimit As Double, ByRef HaveError As Boolean)
		'Response oscillator

		'use the 'original' Oscillator class if this is not the ASCE 'neutral line' deflection model.
		If mIsASCEosc = True Then
		Else
			' A new oscillator is made each call unless mIsASCEosc is set. In that case the
			' existing mOsc is reused and its inputs are overwritten.
			mOsc = New cOscillator
		End If
		With mOsc

			.LoadTimeHistoryArray = mLoadTimeHistory 'load and time history for the structure
			.mass = mSDOFmass
			.Stiffness = StiffnessE
			.DampingRatio = mDampingRatio

			' Self weight shifts the yield limits in opposite senses. With a limit of 100 kN and a
			' weight of 10 kN, blast acting with gravity gives C = 90 and T = -110. Otherwise it
			' gives C = 110 and T = -90.
			If mMassAsGravityLoad Then 'self weight is included in the 'blast-only' system response
				If BlastWithGravity Then
					.ElasticLoadLimitC = ElLoadLimit - mWstatic
					.ElasticLoadLimitT = -ElLoadLimit - mWstatic
				Else
					.ElasticLoadLimitC = ElLoadLimit + mWstatic
					.ElasticLoadLimitT = -ElLoadLimit + mWstatic
				End If
			Else
				.ElasticLoadLimitC = ElLoadLimit
				.ElasticLoadLimitT = -ElLoadLimit
			End If

			' A zero limit would make the yield displacement zero, and that value is later a
			' divisor in the ductility. The response is not calculated in that case. HaveError is
			' only ever set True here, so the caller must start with False.
			If .ElasticLoadLimitC = 0 Or .ElasticLoadLimitT = 0 Then
				HaveError = True
			Else
				.CalculateResponse(mResponse)
			End If
		End With    'WITH SDOF

	End Sub
	Private Sub GetDuctilityResults()

		'used to calculate defections for a simple deflection model.
		'This involves changing the following for a NEW 'initial' response with new conditions:
		'a) Stiffness (and SDOF mass.So force also changes) or ElasticLoadLimit.
		'b) Response type(elastic, plastic etc)
		'c) blast direction(this refers to sense of SDOF deflection, not the blast direction itself or blast direction is such that
		'the deflection is minimised or lower than other NEW model parameters. i.e. yield resistance ElasticLoadLimit can have sign changes)
		'These parameters are dealt with through a NEW cOscillation response object mOsc,
		'the response values of the first response are stored in mResponse()
		'The response values of the NEW response are obtained from RunOscillator->cOscillator.mResponse().
		'These are equated to mResponse, then results analysed to produce new response
		'The detailed response values of the first response are no longer needed.

		Dim lMin_res As Integer
		Dim lMax_res As Integer
		Dim Max0 As Double
		Dim Min0 As Double

		lMin_res = LBound(mResponse, 1)
		lMax_res = UBound(mResponse, 1)

		' The minimum search starts at the step of the maximum, so it finds the rebound after the
		' first peak rather than any earlier value.
		gMaximumArrayValuePair(mResponse, 5, lMin_res, lMax_res, mMaxDynamicDisplacement, mTimeStepMaxPos)
		'Note value of smin_index after max call
		gMinimumArrayValuePair(mResponse, 5, lMin_res + mTimeStepMaxPos, lMax_res, mMinDynamicDisplacement, mTimeStepMinNeg)
		mTimeToMaxResp = mOsc.TimeStep * mTimeStepMaxPos
		mTimeToMinResp = mOsc.TimeStep * mTimeStepMinNeg

		'Note time at 2nd +ve max value
		gMaximumArrayValuePair(mResponse, 5, lMin_res + mTimeStepMinNeg, lMax_res, mPost_veYieldMaxDisplacement, mTimeStepPostNeg)

		'Calculate SDOF delta and rebound displacements
		mDeltaSDOFDisplacement = (mMaxDynamicDisplacement - mMinDynamicDisplacement)

		mPost_veYieldDisplacementDifference = mMinDynamicDisplacement - mPost_veYieldMaxDisplacement

		'Value of sdof displacement at flat top.
		Max0 = gMaximumArrayValue(mResponse, 6, lMin_res, lMax_res)
		Min0 = gMinimumArrayValue(mResponse, 6, lMin_res, lMax_res)
		mPlasticDisplacement = System.Math.Max(System.Math.Abs(Max0), System.Math.Abs(Min0))

		' Yield displacement is the load limit over the stiffness. For example, 90,000 N / 5e6 N/m
		' = 0.018 m. The T value is negative, so the negative ductility comes out positive for a
		' negative minimum.
		mYieldDisplacementC = mOsc.ElasticLoadLimitC / mOsc.Stiffness
		mYieldDisplacementT = mOsc.ElasticLoadLimitT / mOsc.Stiffness

		'SDOF ductility
		mDynDuctilityPos = mMaxDynamicDisplacement / mYieldDisplacementC
		mDynDuctilityNeg = mMinDynamicDisplacement / mYieldDisplacementT

		' For upward blast the dynamic values are negated so that they share the sign convention
		' of the static displacement before the two are added.
		If mBlastDirection = BL_UP Then
			'rebound is approx, consider if SDOF has a loads applied.
			mMaxDynamicDisplacement = -mMaxDynamicDisplacement
			mMinDynamicDisplacement = -mMinDynamicDisplacement
			mDeltaSDOFDisplacement = -mDeltaSDOFDisplacement
			mPost_veYieldDisplacementDifference = -mPost_veYieldDisplacementDifference

			'BEAM TRUE DISPLACEMENT.  CM. DYNAMIC PLUS STATIC.

			'+ve yield displacement
			mMaxTotDisplacement = mMaxDynamicDisplacement + mStaticDisplacement
			mMinTotDisplacement = mMinDynamicDisplacement + mStaticDisplacement
			'true effective ductility (from displacement)

			mEffDuctilityPos = mMaxTotDisplacement / (-mYieldDisplacementC + mStaticDisplacement)
			mEffDuctilityNeg = mMinTotDisplacement / (mYieldDisplacementT - mStaticDisplacement)
			AddCalcDetails("Blast load is upwards.")

		Else
			'BEAM TRUE DISPLACEMENT.  i.e. DYNAMIC PLUS STATIC.
			'+ve yield displacement
			mMaxTotDisplacement = mMaxDynamicDisplacement + mStaticDisplacement
			mMinTotDisplacement = mMinDynamicDisplacement + mStaticDisplacement
			'true effective ductility (from displacement)
			mEffDuctilityPos = mMaxTotDisplacement / (mYieldDisplacementC + mStaticDisplacement)
			mEffDuctilityNeg = mMinTotDisplacement / (mYieldDisplacementT + mStaticDisplacement)

		End If
		'maximum SDOF ductility
		mMuMaximum = System.Math.Max(System.Math.Abs(mEffDuctilityPos), System.Math.Abs(mEffDuctilityNeg))

		mAbsMaxDisplacement = System.Math.Max(System.Math.Abs(mMaxTotDisplacement), System.Math.Abs(mMinTotDisplacement))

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

		'ERROR IF STIFFNESS EQUIVALENT METHODS DONT WORK

		'STATIC REACTIONS.

		Select Case mLoading

			' The static factors split mWstatic between the ends and always sum to 1. For example,
			' 10 kN elastic gives 3.75 kN and 6.25 kN. Cases 9 and 10 put all of it on end 2.
			Case 3, 4, 5
				If mResponseType = RESP_ELASTIC Then
					mStatFacReaction1 = 0.375
					mStatFacReaction2 = 0.625
				Else
					mStatFacReaction1 = 0.5
					mStatFacReaction2 = 0.5
				End If
			Case 9, 10
				mStatFacReaction1 = 0
				mStatFacReaction2 = 1
			Case Else
				mStatFacReaction1 = 0.5
				mStatFacReaction2 = 0.5
		End Select
		mStatReaction1 = mStatFacReaction1 * mWstatic
		mStatReaction2 = mStatFacReaction2 * mWstatic

		'TOTAL REACTIONS

		AddCalcDetails("Total reactions")

		' The dynamic reaction fields are negated in place. Running this twice for one response
		' would flip them back.
		If mBlastDirection = BL_UP Then
			'The dyn. reactions are opposite to the static reaction sign.
			mMaxDynReaction1 = -mMaxDynReaction1
			mMinDynReaction1 = -mMinDynReaction1
			mMaxDynReaction2 = -mMaxDynReaction2
			mMinDynReaction2 = -mMinDynReaction2

			mMaxTotReaction1 = mMaxDynReaction1 + mStatReaction1
			mMinTotReaction1 = mMinDynReaction1 + mStatReaction1
			mMaxTotReaction2 = mMaxDynReaction2 + mStatReaction2
			mMinTotReaction2 = mMinDynReaction2 + mStatReaction2
			AddCalcDetails("Blast is upwards. Dynamic reactions are -ve")
		Else

			mMaxTotReaction1 = mMaxDynReaction1 + mStatReaction1
			mMinTotReaction1 = mMinDynReaction1 + mStatReaction1
			mMaxTotReaction2 = mMaxDynReaction2 + mStatReaction2
			mMinTotReaction2 = mMinDynReaction2 + mStatReaction2
		End If

		AddCalcDetails("Static reactions (N)")
		AddCalcDetails("R1     = " & Format(mStatReaction1, "0.00") & "     R2     = " & Format(mStatReaction2, "0.00"))
		AddCalcDetails("Static + Max Dynamic (kN)")
		AddCalcDetails("R1 max = " & Format(mMaxTotReaction1 / 1000, "0.00") & "     R2 max = " & Format(mMaxTotReaction2 / 1000, "0.00"))
		AddCalcDetails("Static + Min Dynamic (kN)")
		AddCalcDetails("R1 min = " & Format(mMinTotReaction1 / 1000, "0.00") & "     R2 min = " & Format(mMinTotReaction2 / 1000, "0.00") & vbCrLf)

	End Sub

	Private Sub RunStiffnessAnalyses()

		Dim Rt As Double(,)

		Dim structureUnitBlast As New cStiffnessAnalysis
		Dim structureMass As New cStiffnessAnalysis
		Write2DStructureArrays(structureUnitBlast)
		Write2DStructureArrays(structureMass)

		'ONLY OF INTEREST IF LOADS NODES AND MEMBERS ARE FIXED
		Write2DLoadArrays(structureUnitBlast, structureMass)
		' Gravity is solved in a separate analysis object, so its loads never mix with the unit
		' blast results.
		If mMassAsGravityLoad = True Then

			'with class for structure response
			With structureMass
				Select Case mBeamMass
					Case MASS_UDL
						.PassMemberLoadArray(mAmMass)
					Case MASS_CENTRAL, MASS_THIRD, MASS_END
						.PassNodeLoadArray(mAnMass)
					Case Else
				End Select
				.Solve2D()
				.PassElementForces(mMemberForcesMass)
				.PassDeflections(mDeflectionsMass)
				.PassReactions(Rt)
			End With    'with structureMass
		End If

		With structureUnitBlast
			'class for response.
			Select Case mLoading
				Case 0, 3, 6, 10
					.PassMemberLoadArray(mUmBlast)
				Case 1, 2, 4, 5, 7, 8, 9
					.PassNodeLoadArray(mUnBlast)
				Case Else
					MsgBox("oops, in 2D analysis blast")
			End Select    'on mlOADING.  Blast in element

			.Solve2D()
			.PassElementForces(mMemberForcesUnitBlast)
			.PassDeflections(mDeflectionsUnitBlast)
		End With    'with structureUNITblast


		' This is the most negative value in column 2 over all nodes under the unit blast.
		mDyUnitBlast = gMinimumArrayValue(mDeflectionsUnitBlast, 2, 1, structureUnitBlast.NumberofNodes)


	End Sub

End Class
