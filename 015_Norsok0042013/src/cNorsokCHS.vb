''' <summary>
''' Runs a strength check of a circular hollow steel member to NORSOK N-004 clause 6.3. It reports
''' interaction ratios plus a line-by-line text trace of the calculation. Callers assign Section and
''' the loads, lengths, material and ring data through write-only properties, then call CodeCheck.
''' CodeCheck turns the loads into elastic stresses, derives the buckling stresses and the material
''' factor, computes the section resistances, and then runs either the hydrostatic or the
''' non-hydrostatic interaction checks. Each step reads shared fields (stresses, resistances, mIR
''' ratios) filled by earlier steps, and most steps also append to mCalcDetails, so call order
''' inside CodeCheck matters.
''' </summary>
Class cNorsokCHS

    Public Event InputDataError(ByRef Description As String)

    ''' <summary>
    ''' Section geometry and properties, read by nearly every step, so Section must be assigned
    ''' before CodeCheck. The factors 0.001 (to kN) and 0.000001 (to kNm) used throughout fit areas
    ''' in mm², lengths in mm and moduli in mm³.
    ''' </summary>
    Private mS As cSectionProperties

    ''' <summary>
    ''' Buckling lengths about each axis. A zero length makes the compression checks skip moment
    ''' amplification about that axis.
    ''' </summary>
    Private mLcolY As Double
    Private mLcolZ As Double
    ''' <summary>
    ''' The shorter of the two column lengths, or the ring spacing when hydro is applied and the
    ''' spacing is shorter. It drives the hoop buckling parameter and is printed as Lr in the ring
    ''' report.
    ''' </summary>
    Private mLstiffeners As Double
    Private mCmy As Double
    Private mCmz As Double
    Private mFy As Double
    Private mNsd As Double
    Private mMzsd As Double
    Private mMysd As Double
    Private mMtsd As Double
    Private mVsd As Double
    Private mHydroPressure As Double
    ''' <summary>
    ''' True when the axial load already contains the hydrostatic end cap force. In c6_3_9_Hydro
    ''' this selects method B instead of method A for both tension and compression.
    ''' </summary>
    Private mHydroCapForceInNsd As Boolean
    Private mHydroCapForce As Double
    Private mRingSpacing As Double
    Private mRingType As String
    Private mRingTf As Double
    Private mRingtw As Double
    Private mRingWebD As Double
    Private mRingBf As Double
    Private mApplyHydro As Boolean
    Private mHaveALSload As Boolean

    Private mAvshear As Double
    Private mVRd As Double
    ''' <summary>
    ''' Design resistances in kN and kNm. On the hydro path, c6_3_9_Hydro replaces mNtRd, mMyRd and
    ''' mMzRd, and its methods replace mNcRd (and mNcyRd and mNczRd in compression), so the reduced
    ''' values are what the properties return.
    ''' </summary>
    Private mNtRd As Double
    Private mNcRd As Double
    Private mNcyRd As Double
    Private mNczRd As Double
    Private mMyRd As Double
    Private mMzRd As Double
    Private mMtRd As Double
    Private mMredRd As Double
    Private mNbyRd As Double
    Private mNbzRd As Double
    ''' <summary>
    ''' Ring results from c6_3_6_2_RingStiff: the provided second moment, the estimated mass of one
    ''' ring in kg, and the required Ic.
    ''' </summary>
    Private mRingI As Double
    Private mRingWeight As Double
    Private mIcRing As Double
    ''' <summary>
    ''' Stresses in MPa. mfcle, mfhe, mfcl and mfh come from geometry and fy, and the *Rd values are
    ''' these divided by mGammaM or reduced for pressure. The *Sd values are applied elastic
    ''' stresses from GetElasticStresses; mfvxx is the torsional shear stress.
    ''' </summary>
    Private mfcle As Double
    Private mfhe As Double
    Private mfcl As Double
    Private mfclRd As Double
    Private mfm As Double
    Private mfh As Double
    Private mfhRd As Double
    Private mfthRd As Double
    Private mfmhRd As Double
    Private mfaSd As Double
    Private mfmySd As Double
    Private mfmzSd As Double
    Private mfpSd As Double
    Private mfvxx As Double
    Private mfcapSd As Double
    ''' <summary>
    ''' Material factor from clause 6.3.7, used for the compression, bending and hydrostatic
    ''' resistances. Tension and shear use their own local factor of 1.0 or 1.15 instead.
    ''' </summary>
    Private mGammaM As Double
    Private Const mcvL As Short = 1
    Private Const mcvW As Short = 1

    Private mTitle As String = "NORSOK N-004 Rev 3  2013"
    ''' <summary>
    ''' Interaction ratios behind InteractionRatioN: 1, 2, 4 and 5 for axial and moment terms, 7 and
    ''' 8 for eq. 6.41, 10 shear, 11 shear interaction, 12 torsion, 20 ring, 21 hoop. CodeCheck
    ''' clears only 1, 2, 7, 8 and 11; a ratio the current path does not set keeps the value from an
    ''' earlier run.
    ''' </summary>
    Private mIR2 As Double
    Private mIR1 As Double
    Private mIR3 As Double
    Private mIR5 As Double
    Private mIR4 As Double
    Private mIR6 As Double
    Private mIR8 As Double
    Private mIR7 As Double
    Private mIR9 As Double
    Private mIR11 As Double
    Private mIR10 As Double
    Private mIR12 As Double
    Private mIR22 As Double
    Private mIR20 As Double
    Private mIR21 As Double
    Private mIR23 As Double
    ''' <summary>
    ''' Report text built line by line through AddCalcDetails. CodeCheck empties it at the start of
    ''' each run.
    ''' </summary>
    Private mCalcDetails As String
    ''' <summary>
    ''' Equation labels of the checks applied: mMsg1 for shear interaction, mMsg2 and mMsg3 for the
    ''' combined hydrostatic checks. CodeCheck does not clear them.
    ''' </summary>
    Private mMsg4 As String
    Private mMsg2 As String
    Private mMsg1 As String
    Private mMsg3 As String
    Private mMsg5 As String
    ''' <summary>
    ''' Set only when Check_6_41 found its condition true and filled mIR7 and mIR8.
    ''' </summary>
    Private mChecking_6_41 As Boolean
    ''' <summary>
    ''' Elastic and shear moduli in MPa, matching the stress unit used everywhere.
    ''' </summary>
    Private Const mE_Young As Integer = 210000
    Private Const mGshear As Integer = 80769
    Private Const mPi As Double = 3.14159265

    ''' <summary>
    ''' When True, the 6.3.7 material factor is divided by 1.15, and tension and shear use a factor
    ''' of 1.0 instead of 1.15. Example: a 6.3.7 value of 1.15 becomes 1.00.
    ''' </summary>
    Property HaveALSload As Boolean
        Get
            Return mHaveALSload
        End Get
        Set(ByVal value As Boolean)
            mHaveALSload = value
        End Set
    End Property
    ''' <summary>
    ''' Must be assigned before CodeCheck, which reads it in nearly every step.
    ''' </summary>
    WriteOnly Property Section As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property
    ReadOnly Property YoungsModulus As Double
        Get
            Return mE_Young
        End Get
    End Property
    ''' <summary>
    ''' Buckling length about y, in the same length unit as the radius ryy. It pairs with
    ''' MomentFactorY and the y moment in the amplified terms.
    ''' </summary>
    WriteOnly Property LcolY As Double
        Set(ByVal value As Double)
            mLcolY = value
        End Set
    End Property
    WriteOnly Property LcolZ As Double
        Set(ByVal value As Double)
            mLcolZ = value
        End Set
    End Property
    ''' <summary>
    ''' Cm factors that multiply the y and z moments in the amplified moment terms of eqs. 6.27,
    ''' 6.43 and 6.50.
    ''' </summary>
    WriteOnly Property MomentFactorY As Double
        Set(ByVal value As Double)
            mCmy = value
        End Set
    End Property
    WriteOnly Property MomentFactorZ As Double
        Set(ByVal value As Double)
            mCmz = value
        End Set
    End Property
    ''' <summary>
    ''' Yield stress in MPa. It caps fcl and fh and sets the bending slenderness ranges in
    ''' c6_3_4_bending.
    ''' </summary>
    Property Fy As Double
        Get
            Return mFy
        End Get
        Set(ByVal value As Double)
            mFy = value
        End Set
    End Property
    ''' <summary>
    ''' Design axial force in kN. A negative value is treated as tension by the combined checks;
    ''' zero or positive is treated as compression.
    ''' </summary>
    WriteOnly Property Pdaxial As Double
        Set(ByVal value As Double)
            mNsd = value
        End Set
    End Property
    ''' <summary>
    ''' Design moments in kNm. MdMinor feeds the z-axis terms and MdMajor the y-axis terms.
    ''' </summary>
    WriteOnly Property MdMinor As Double
        Set(ByVal value As Double)
            mMzsd = value
        End Set
    End Property
    WriteOnly Property MdMajor As Double
        Set(ByVal value As Double)
            mMysd = value
        End Set
    End Property
    WriteOnly Property MdTorsion As Double
        Set(ByVal value As Double)
            mMtsd = value
        End Set
    End Property
    ''' <summary>
    ''' Design shear in kN. It is compared with ShearResistance as mIR10 and used in the 6.3.8 shear
    ''' interaction.
    ''' </summary>
    WriteOnly Property DesignShear As Double
        Set(ByVal value As Double)
            mVsd = value
        End Set
    End Property
    ''' <summary>
    ''' Switches CodeCheck between the hydrostatic path (hoop, ring and 6.3.9 checks) and the 6.3.8
    ''' path. When off, the hoop stress fp.Sd is zero.
    ''' </summary>
    WriteOnly Property ApplyHydrostaticLoad As Boolean
        Set(ByVal value As Boolean)
            mApplyHydro = value
        End Set
    End Property
    ''' <summary>
    ''' Factored pressure in kPa. GetElasticStresses divides it by 1000 to get MPa before computing
    ''' the hoop stress.
    ''' </summary>
    WriteOnly Property HydrostaticPressure As Double
        Set(ByVal value As Double)
            mHydroPressure = value
        End Set
    End Property
    WriteOnly Property HydrostaticCapForceInNsd As Boolean
        Set(ByVal value As Boolean)
            mHydroCapForceInNsd = value
        End Set
    End Property
    ''' <summary>
    ''' Cap force in kN. It is turned into the stress fcap.Sd over the section area, which the hydro
    ''' methods use as fq.Sd.
    ''' </summary>
    WriteOnly Property HydrostaticCapForce As Double
        Set(ByVal value As Double)
            mHydroCapForce = value
        End Set
    End Property
    ''' <summary>
    ''' Compared case-insensitively with "EXT". That value picks the external-ring formulas for
    ''' required Ic and ring mass; any other value picks the internal ones.
    ''' </summary>
    WriteOnly Property RingType As String
        Set(ByVal value As String)
            mRingType = value
        End Set
    End Property
    ''' <summary>
    ''' Ring spacing. When hydro is on it can shorten the hoop buckling length; it also limits the
    ''' effective shell width and enters the required Ic.
    ''' </summary>
    WriteOnly Property RingSpacing As Double
        Set(ByVal value As Double)
            mRingSpacing = value
        End Set
    End Property
    ''' <summary>
    ''' Ring web thickness. RingExists tests only this value, while CodeCheck also needs RingWebD
    ''' above zero before it designs the ring.
    ''' </summary>
    WriteOnly Property RingWebT As Double
        Set(ByVal value As Double)
            mRingtw = value
        End Set
    End Property
    WriteOnly Property RingWebD As Double
        Set(ByVal value As Double)
            mRingWebD = value
        End Set
    End Property
    WriteOnly Property RingFlangeT As Double
        Set(ByVal value As Double)
            mRingTf = value
        End Set
    End Property
    WriteOnly Property RingFlangeB As Double
        Set(ByVal value As Double)
            mRingBf = value
        End Set
    End Property
    ReadOnly Property RingExists As Boolean
        Get
            If mRingtw > 0 Then Return True Else Return False
        End Get
    End Property

    ''' <summary>
    ''' Greek letters inserted into report lines for mu, gamma and lambda.
    ''' </summary>
    Private mchrMu As String = "μ"
    Private mchrGamma As String = "Ɣ"
    Private mchrLambda As String = "λ"


    ReadOnly Property Title As String
        Get
            Return mTitle
        End Get
    End Property
    ReadOnly Property CalcDetails As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' Valid after CodeCheck. It holds the 6.3.7 factor, already divided by 1.15 when HaveALSload
    ''' is set.
    ''' </summary>
    ReadOnly Property GammaM As Double
        Get
            Return mGammaM
        End Get
    End Property
    ''' <summary>
    ''' After a hydrostatic run this is the pressure-reduced value from c6_3_9_Hydro, not the plain
    ''' eq. 6.7 value.
    ''' </summary>
    ReadOnly Property TensionResistance As Double
        Get
            Return mNtRd
        End Get
    End Property
    ReadOnly Property CompressionResistance As Double
        Get
            Return mNcRd
        End Get
    End Property
    ''' <summary>
    ''' Resistances from the y and z slenderness taken separately. CompressionResistance is based on
    ''' the larger slenderness.
    ''' </summary>
    ReadOnly Property CompressionResistanceY As Double
        Get
            Return mNcyRd
        End Get
    End Property
    ReadOnly Property CompressionResistanceZ As Double
        Get
            Return mNczRd
        End Get
    End Property
    ''' <summary>
    ''' Returns the y moment resistance. mMzRd is always set equal to it, so it also stands for the
    ''' z axis.
    ''' </summary>
    ReadOnly Property MbendRd As Double
        Get
            Return mMyRd
        End Get
    End Property
    ReadOnly Property MtorsionRd As Double
        Get
            Return mMtRd
        End Get
    End Property
    ReadOnly Property ShearResistance As Double
        Get
            Return mVRd
        End Get
    End Property
    ReadOnly Property RingIc As Double
        Get
            Return mIcRing
        End Get
    End Property
    ''' <summary>
    ''' True when the last run applied eq. 6.41, so InteractionRatio7 and InteractionRatio8 hold its
    ''' two terms.
    ''' </summary>
    ReadOnly Property Hydro_6_41_Used As Boolean
        Get
            Return mChecking_6_41
        End Get
    End Property
    ''' <summary>
    ''' After CodeCheck, SetIRlimits has capped every ratio at 99.99.
    ''' </summary>
    ReadOnly Property InteractionRatio1 As Double
        Get
            Return mIR1
        End Get
    End Property
    ReadOnly Property InteractionRatio2 As Double
        Get
            Return mIR2
        End Get
    End Property
    ReadOnly Property InteractionRatio3 As Double
        Get
            Return mIR3
        End Get
    End Property
    ReadOnly Property InteractionRatio4 As Double
        Get
            Return mIR4
        End Get
    End Property
    ReadOnly Property InteractionRatio5 As Double
        Get
            Return mIR5
        End Get
    End Property
    ReadOnly Property InteractionRatio6 As Double
        Get
            Return mIR6
        End Get
    End Property
    ReadOnly Property InteractionRatio7 As Double
        Get
            Return mIR7
        End Get
    End Property
    ReadOnly Property InteractionRatio8 As Double
        Get
            Return mIR8
        End Get
    End Property
    ReadOnly Property InteractionRatio9 As Double
        Get
            Return mIR9
        End Get
    End Property
    ReadOnly Property InteractionRatio10 As Double
        Get
            Return mIR10
        End Get
    End Property
    ReadOnly Property InteractionRatio11 As Double
        Get
            Return mIR11
        End Get
    End Property
    ReadOnly Property InteractionRatio12 As Double
        Get
            Return mIR12
        End Get
    End Property
    ReadOnly Property InteractionRatio20 As Double
        Get
            Return mIR20
        End Get
    End Property
    ReadOnly Property InteractionRatio21 As Double
        Get
            Return mIR21
        End Get
    End Property
    ReadOnly Property InteractionRatio22 As Double
        Get
            Return mIR22
        End Get
    End Property
    ReadOnly Property InteractionRatio23 As Double
        Get
            Return mIR23
        End Get
    End Property
    ReadOnly Property Msg1 As String
        Get
            Return mMsg1
        End Get
    End Property
    ReadOnly Property Msg2 As String
        Get
            Return mMsg2
        End Get
    End Property
    ReadOnly Property Msg3 As String
        Get
            Return mMsg3
        End Get
    End Property
    ReadOnly Property Msg4 As String
        Get
            Return mMsg4
        End Get
    End Property
    ReadOnly Property Msg5 As String
        Get
            Return mMsg5
        End Get
    End Property
    ''' <summary>
    ''' Returns the required ring Ic. PassBackValue2 returns the elastic hoop buckling stress fhe;
    ''' values 3 to 5 return fixed text.
    ''' </summary>
    ReadOnly Property PassBackValue1 As Double
        Get
            Return mIcRing
        End Get
    End Property
    ReadOnly Property PassBackValue2 As Double
        Get
            Return mfhe
        End Get
    End Property
    ReadOnly Property PassBackValue3 As String
        Get
            Return "Passback value 3"
        End Get
    End Property
    ReadOnly Property PassBackValue4 As String
        Get
            Return "Passback value 4"
        End Get
    End Property
    ReadOnly Property PassBackValue5 As String
        Get
            Return "Passback value 5"
        End Get
    End Property
    ''' <summary>
    ''' Order matters here. Elastic stresses and buckling stresses come first, then the material
    ''' factor, which reads both. The resistances follow, each dividing by mGammaM. The hydro or
    ''' no-hydro interactions then read those resistances, and SetIRlimits caps the results last.
    ''' </summary>
    Sub CodeCheck()

        Dim DataError As Boolean

        ' Sub CodeCheck must be called after all input data has been added.

        ' check input data for errors, prepare input data for Norsok code
        '
        Call CheckInputData(DataError)
        ' A data error jumps to the end label, leaving the previous results and report text in
        ' place.
        If DataError = True Then GoTo 9999


        ' Only these ratios and the 6.41 flag are cleared here; other results are overwritten by
        ' the steps that compute them.
        mCalcDetails = ""
        mIR1 = 0
        mIR2 = 0
        mIR7 = 0
        mIR8 = 0
        mIR11 = 0
        mChecking_6_41 = False
        Call AddCalcDetails("NORSOK N-004 Rev 3 Oct 2013")
        Call AddCalcDetails("Section = " & mS.ID)
        Call AddCalcDetails("Steel yield = " & mFy)

        ' add the loads
        Call AddCalcDetails("Design loads.")
        Call AddCalcDetails("N.Sd (kN) = " & mNsd)
        Call AddCalcDetails("My.Sd (kN) = " & mMysd)
        Call AddCalcDetails("Mz.Sd (kN) = " & mMzsd)
        Call AddCalcDetails("Mt.Sd (kN) = " & mMtsd)
        Call AddCalcDetails("Vz.Sd (kN) = " & mVsd)
        ' The report records the pressure and whether the cap force is carried in N.Sd. That
        ' choice later picks method A or B.
        If mApplyHydro = True Then

            ' add the hydrostatic data
            Call AddCalcDetails("Factored hydrostatic pressure:-")
            Call AddCalcDetails("p.Sd (kPa, kN/m2) = " & Format(mHydroPressure, "0.00"))
            If mHydroCapForceInNsd = True Then
                Call AddCalcDetails("Cap load is included in N.Sd (and fa.Sd)")
            Else
                Call AddCalcDetails("Cap load is not included in N.Sd (or fa.Sd)")
                Call AddCalcDetails("Cap load (kN) = " & Format(mHydroCapForce, "0.000"))
            End If
        Else
            Call AddCalcDetails("Hydro load not applied")
        End If
        Call AddCalcDetails(" ")

        ' these materials stress do not change with the load, only print these once
        ' fcl, fh, fcle, fhe
        Call GetElasticStresses()

        ' Must come before c6_3_7_materialfactor, which reads fcle, fhe, fcl and fh set here
        ' together with the Sd stresses from GetElasticStresses.
        Call GetElasticBucklingStresses()

        ' Sets mGammaM. fh.Rd, computed right after, and every later resistance divide by it, so
        ' this call must come first.
        Call c6_3_7_materialfactor()

        ' 6.3.6 Hydrostatic Pressure

        mfhRd = mfh / mGammaM

        ' fh.Rd, just computed as fh over mGammaM, is used by the hoop check and by B in
        ' c6_3_9_Hydro.
        Call AddCalcDetails("6.3.6.   ")
        Call AddCalcDetails("fh.Rd = " & Format(mfhRd, "0.00") & vbCrLf)

        ' 6.3.2 Tension
        Call c6_3_2_tension()

        ' 6.3.3 Compression
        Call c6_3_3_compression()
        ' Nc.Rd IS affected by Hydro, different with and without hydro

        ' 6.3.4 Bending
        Call c6_3_4_bending()

        ' 6.3.5 Shear
        ' do this now so the shear check is available to all IR calcs
        Call c6_3_5_shear()


        ' Tension, compression, bending and shear resistances have been computed for both paths.
        ' Shear comes before this branch because c6_3_8_4_shear reads mVRd.
        If mApplyHydro = True Then

            ' 6.3.6 Envelope of resistance, hydro pressure
            Call c6_3_6_1_HoopBuckling()

            ' The ring is designed only when both web thickness and web depth are above zero;
            ' otherwise mIR20 and mIcRing are not recomputed.
            If mRingtw > 0 And mRingWebD > 0 Then
                ' 6.3.6.2 Ring design
                Call c6_3_6_2_RingStiff()
            End If

            ' Reads fh.Rd, fm and fcl, and replaces the tension and bending resistances with
            ' pressure-reduced values before running the interactions.
            Call c6_3_9_Hydro()

            ' end the hydro case section
        Else
            ' do the no hydro case here
            ' 6.3.8 Combined loads without hydrostatic
            Call c6_3_8_NoHydro()

            ' Shear interaction, no hydrostatic
            Call c6_3_8_4_shear()
        End If

        ' Runs last, after every path has written its ratios.
        Call SetIRlimits()

9999: ' we jump out here if we have a fatal data error

    End Sub
    ''' <summary>
    ''' Derives the elastic axial buckling stress fcle and the elastic hoop buckling stress fhe, and
    ''' from them fh and (through fnc_fcl) fcl. Example with D = 1000, t = 20, fy = 355 and a
    ''' governing length of 10000: fcle = 2520 and D/t = 50. Mu = 10*sqrt(100) = 100, which is at
    ''' least 1.6*50 = 80, so Ch = 0.44/50 = 0.0088. Then fhe = 2*0.0088*210000/50 = 73.92, below
    ''' 0.55*355 = 195.25, so fh = fhe.
    ''' </summary>
    Private Sub GetElasticBucklingStresses()

        Dim v As Double
        Dim Lambda As Double, Chbar As Double

        Call AddCalcDetails("Elastic buckling stresses")

        v = 0.3
        ' With v = 0.3 this is 126000*t/D in MPa.
        mfcle = 2 * v * mE_Young * mS.tweb / mS.Depth

        ' The diameter-to-thickness ratio is reused below in mu, Ch and fhe.
        Dim rlambda = mS.Depth / mS.tweb

        ' the distance to a stiffener is reduced if there is a ring.
        mLstiffeners = Math.Min(mLcolY, mLcolZ)
        ' A ring shortens the length only when hydro is applied; with hydro off the ring spacing
        ' has no effect here.
        If mApplyHydro = True And mRingSpacing > 0 Then
            mLstiffeners = Math.Min(mLstiffeners, mRingSpacing)
        End If
        ' mu = (L/D)*sqrt(2*D/t). For example, L/D = 10 and D/t = 50 give 10*10 = 100.
        Lambda = (mLstiffeners / mS.Depth) * Math.Sqrt(2 * rlambda)

        ' Ranges are tested from the largest down, so each Case sees only values below the
        ' thresholds before it. The last two Cases cover every ordinary number, so Case Else is
        ' reached only for NaN.
        Select Case Lambda
            Case Is >= 1.6 * rlambda
                Chbar = 0.44 / rlambda
            Case Is >= 0.825 * rlambda
                Chbar = 0.44 / rlambda + 0.21 * rlambda ^ 3 / Lambda ^ 4
            Case Is >= 1.5
                Chbar = 0.737 / (Lambda - 0.579)
            Case Is < 1.5
                Chbar = 0.8
            Case Else
                MsgBox("cNorsokCHS, fall through in GetElasticBucklingStresses, mu")

        End Select


        ' fhe = 2*Ch*E*t/D, written here through rlambda = D/t.
        mfhe = 2 * Chbar * mE_Young / rlambda

        ' fnc_fcl reads mfcle, so it must follow the fcle line above.
        mfcl = fnc_fcl()

        ' fh equals fy when fhe is above 2.44 fy, follows a power law between 0.55 fy and 2.44 fy,
        ' and equals fhe below that. Example with fy = 355 and fhe = 500: fh =
        ' 0.7*355*(500/355)^0.4 ≈ 248.5*1.147 ≈ 285.
        Select Case mfhe
            Case Is > 2.44 * mFy
                mfh = mFy
            Case Is > 0.55 * mFy
                mfh = 0.7 * mFy * (mfhe / mFy) ^ 0.4
            Case Is <= 0.55 * mFy
                mfh = mfhe
            Case Else
                MsgBox("cNorsokCHS, Fallthrough in GetElasticStresses, fh")
        End Select

        Call AddCalcDetails("fcle = " & Format(mfcle, "0.00"))
        Call AddCalcDetails("fhe = " & Format(mfhe, "0.00") & "   (6.20)")
        Call AddCalcDetails("fh = " & Format(mfh, "0.00") & "   fhe/fy =" & Format(mfh / mFy, "0.00"))
        Call AddCalcDetails(mchrMu & " = " & Format(Lambda, "0.00") & "   L = " & mLstiffeners & "    Ch = " & Format(Chbar, "0.0000"))
        Call AddCalcDetails("fcl = " & Format(mfcl, "0.00") & vbCrLf)


    End Sub
    ''' <summary>
    ''' Sets mGammaM from cfnc6_3_7 and records whether the loads are ULS or ALS/SLS.
    ''' </summary>
    Private Sub c6_3_7_materialfactor()

        Dim GammaM_ As Double

        Dim commt As String

        If mHaveALSload = True Then
            GammaM_ = cfnc6_3_7()
            ' For ALS or SLS loads the 6.3.7 value is divided by 1.15; for example, 1.45 becomes
            ' about 1.26.
            mGammaM = GammaM_ / 1.15
            commt = "The design loads are ALS (accidental) or SLS (service)."
            Call AddCalcDetails(commt)
            commt = mchrGamma & "M = Value from clause 6.3.7 / 1.15  for Compression, Bending, Hydro"
            Call AddCalcDetails(commt)
            commt = mchrGamma & "M = " & GammaM_.ToString("0.00") & "/ 1.15 = " & mGammaM.ToString("0.00") & vbCrLf
            Call AddCalcDetails(commt)
        Else
            mGammaM = cfnc6_3_7()
            commt = "The design loads are ULS (ultimate)."
            Call AddCalcDetails(commt)
            commt = mchrGamma & "M = " & mGammaM.ToString("0.00") & " for Compression, Bending, Hydro" & vbCrLf
            Call AddCalcDetails(commt)
        End If


    End Sub
    ''' <summary>
    ''' Returns the 6.3.7 material factor from a combined slenderness. That slenderness weighs the
    ''' applied axial-plus-bending stress against fcl and the hoop stress against fh. It reads the
    ''' Sd stresses and the buckling stresses, so GetElasticStresses and GetElasticBucklingStresses
    ''' must have run first.
    ''' </summary>
    Private Function cfnc6_3_7() As Double

        ' material factor
        '
        Dim lambdas As Double

        ' Axial and hoop slenderness, each the square root of fy over the matching elastic
        ' buckling stress.
        lambdas = (mFy / mfcle) ^ 0.5

        Dim lambdah = (mFy / mfhe) ^ 0.5

        ' Equation 6.50
        Dim fc As Double = mfaSd + Math.Sqrt(mfmySd ^ 2 + mfmzSd ^ 2)
        ' Without hydro fp.Sd is zero, so only the axial-bending term remains. Example: fc.Sd =
        ' 150, slenderness 0.375 and fcl = 355 give 150*0.375/355 ≈ 0.158, and the factor is 1.15.
        Dim comp = (fc * lambdas / mfcl) + (mfpSd / mfh) ^ 2 * lambdah

        Dim mu As Double
        Call AddCalcDetails("6.3.7 Material factor")
        Call AddCalcDetails("fc.Sd = " & Format(fc, "0.00") & "   fp.Sd = " & Format(mfpSd, "0.00"))
        ' Below 0.5 the factor is 1.15 and above 1.0 it is 1.45; in between it rises linearly and
        ' meets both flat values. For example, 0.7 gives 0.85 + 0.42 = 1.27.
        Select Case comp
            Case Is < 0.5
                mu = 1.15
            Case Is <= 1.0
                mu = 0.85 + 0.6 * comp
            Case Is > 1
                mu = 1.45
            Case Else
                MsgBox("NorsokCHS, fallthrough in GetGammaM")
        End Select

        Call AddCalcDetails(mchrLambda & ".s = " & Format(comp, "0.000"))

        Return mu

    End Function
    ''' <summary>
    ''' Tension resistance in kN from area times fy, using its own factor (1.15, or 1.0 for ALS)
    ''' instead of mGammaM. Example: 61575 mm² at 355 MPa gives 21859 kN, and dividing by 1.15 gives
    ''' about 19008 kN.
    ''' </summary>
    Private Sub c6_3_2_tension()

        ' equation 6.7
        Dim GammaMt As Double
        If mHaveALSload Then
            GammaMt = 1
        Else
            GammaMt = 1.15
        End If
        ' On the hydro path, c6_3_9_Hydro later replaces this value and writes the report lines.
        mNtRd = mS.Area * mFy * 0.001 / GammaMt

        Dim comment As String
        If mApplyHydro = False Then
            comment = "6.3.2 Axial tension"
            Call AddCalcDetails(comment)
            Call AddCalcDetails("Nt.Rd =" & Format(mNtRd, "0.00") & "    " & mchrGamma & "M = " & GammaMt.ToString("0.00") & vbCrLf)
        Else
            ' we record the data in hydro function - not here.

        End If

    End Sub
    ''' <summary>
    ''' Column resistances from the reduced slenderness about each axis, each passed through fnc_fc.
    ''' Nc.Rd uses the larger slenderness. Every resistance divides by mGammaM, so the material
    ''' factor must already be set.
    ''' </summary>
    Private Sub c6_3_3_compression()

        ' minor axis
        Dim lambday = mLcolY / (Math.PI * mS.ryy) * Math.Sqrt(mfcl / mE_Young)

        ' major axis
        Dim lambdaz = mLcolZ / (Math.PI * mS.ryy) * Math.Sqrt(mfcl / mE_Young)

        Dim lambda = Math.Max(lambday, lambdaz)
        Dim fc = fnc_fc(lambda)
        Dim fcy = fnc_fc(lambday)
        Dim fcz = fnc_fc(lambdaz)
        ' Area in mm² times stress in MPa times 0.001 gives kN.
        mNcRd = mS.Area * fc * 0.001 / mGammaM
        mNcyRd = mS.Area * fcy * 0.001 / mGammaM
        mNczRd = mS.Area * fcz * 0.001 / mGammaM

        Dim comment As String
        If mApplyHydro = False Then
            comment = "6.3.3 Axial compression"
            Call AddCalcDetails(comment)
            comment = "fcl = " & Format(mfcl, "0.00")
            Call AddCalcDetails(comment)
            comment = "fy/fcle = " & Format(mFy / mfcle, "0.000")
            Call AddCalcDetails(comment)
            comment = mchrLambda & "_y =" & Format(lambday, "0.00") & "     " & mchrLambda & "_z =" & Format(lambdaz, "0.00")
            Call AddCalcDetails(comment)
            comment = mchrLambda & "_ =" & Format(lambda, "0.00")
            Call AddCalcDetails(comment)
            comment = "fc =" & Format(fc, "0.00")
            Call AddCalcDetails(comment)
            comment = "Nc.Rd =" & Format(mNcRd, "0.00") & "    " & mchrGamma & "M =" & mGammaM.ToString("0.00") & vbCrLf
            Call AddCalcDetails(comment)
        Else
            ' data recorded in hydro function
        End If

    End Sub
    ''' <summary>
    ''' Column buckling stress for a reduced slenderness: (1 - 0.28 λ²)*fcl up to 1.34, then
    ''' 0.9*fcl/λ². Example: λ = 1.0 gives 0.72 fcl and λ = 2.0 gives 0.225 fcl. The ByRef argument
    ''' is not changed.
    ''' </summary>
    Private Function fnc_fc(ByRef lambdabar As Double) As Double

        ' equation referred to as 6.30.  Function only.

        Select Case lambdabar
            Case Is <= 1.34
                fnc_fc = (1 - 0.28 * lambdabar ^ 2) * mfcl
            Case Else
                fnc_fc = (0.9 / (lambdabar ^ 2)) * mfcl

        End Select

    End Function
    ''' <summary>
    ''' Characteristic axial buckling stress fcl from the ratio fy/fcle. It is fy up to 0.17,
    ''' reduces linearly up to 1.911, and equals fcle beyond. Example: fy/fcle = 0.5 gives (1.047 -
    ''' 0.137)*fy = 0.91 fy. Needs mfcle set first.
    ''' </summary>
    Private Function fnc_fcl() As Double

        ' equation referred to as 6.19.  Function only.


        Select Case mFy / mfcle
            Case Is <= 0.17
                fnc_fcl = mFy
            Case Is <= 1.911
                fnc_fcl = (1.047 - 0.274 * mFy / mfcle) * mFy
            Case Else
                fnc_fcl = mfcle
        End Select

    End Function
    ''' <summary>
    ''' Picks the bending stress fm from the slenderness fy*D/(E*t), then sets M.Rd = fm*Zxx/mGammaM
    ''' in kNm. Example: fy = 355 and D/t = 50 give 0.0845, which lies between 0.0517 and 0.1034. So
    ''' eq. 6.11 applies with factor 1.13 - 2.58*0.0845 ≈ 0.912 on (Sxx/Zxx)*fy.
    ''' </summary>
    Private Sub c6_3_4_bending()

        ' equation 6.34. apart from stress limitation, moments interactive
        '
        Dim lim = mFy * mS.Depth / (mE_Young * mS.tweb)
        Dim eqn As String
        Select Case lim
            Case Is < 0.0517
                mfm = (mS.Sxx / mS.Zxx) * mFy
                eqn = "(6.10)"
            Case Is <= 0.1034
                mfm = (1.13 - 2.58 * lim) * mS.Sxx / mS.Zxx * mFy
                eqn = "(6.11)"
            ' The upper bound 120*fy/E is about 0.203 for fy = 355.
            Case Is <= (120 * mFy / mE_Young)
                mfm = (0.94 - 0.76 * lim) * mS.Syy / mS.Zxx * mFy
                eqn = "(6.12)"
            ' Beyond the upper bound, a message box is shown and fm is forced to 10 MPa. eqn stays
            ' empty, so the report shows no equation number.
            Case Is > (120 * mFy / mE_Young)
                MsgBox("D/t * fy/E > 120. fm set = 10 MPa")
                mfm = 10 ' MPa, an arbitary limit
            ' Reached only for NaN; End stops the whole application.
            Case Else
                MsgBox("NorsokCHS, Fall through in c6_3_4_bending", , "ERROR")
                End
        End Select

        mMyRd = mfm * mS.Zxx * 0.000001 / mGammaM
        ' The z resistance is copied from y; c6_3_9_Hydro repeats this after reducing mMyRd.
        mMzRd = mMyRd

        Dim comment As String
        If mApplyHydro = False Then
            comment = "6.3.4 Bending"
            Call AddCalcDetails(comment)
            comment = "120 fy/E = " & Format(120 * mFy / mE_Young, "0.0000")
            Call AddCalcDetails(comment)
            comment = "fyD/Et = " & Format(lim, "0.0000")
            Call AddCalcDetails(comment)
            comment = "Z/W   = " & Format(mS.Sxx / mS.Zxx, "0.000")
            Call AddCalcDetails(comment)
            comment = "fm = " & Format(mfm, "0.00")
            Call AddCalcDetails(comment)
            comment = "M.Rd = " & Format(mMyRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "use eq. " & eqn & vbCrLf
            Call AddCalcDetails(comment)
        End If

    End Sub
    ''' <summary>
    ''' Shear and torsion resistances with a local factor (1.15, or 1.0 for ALS), plus their usage
    ''' ratios mIR10 and mIR12. Example: V.Rd for 61575 mm² at 355 MPa is 21859/(3.464*1.15) ≈ 5487
    ''' kN. A resistance of zero or less gives the sentinel 99.99 instead of a division.
    ''' </summary>
    Private Sub c6_3_5_shear()

        ' equation 6.2. apart from stress limitation, torsion classed as nominal
        '
        Dim GammaM As Double
        If mHaveALSload Then
            GammaM = 1
        Else
            GammaM = 1.15
        End If

        mVRd = mS.Area * mFy * 0.001 / (2 * Math.Sqrt(3) * GammaM)

        If mVRd > 0 Then
            mIR10 = mVsd / mVRd
        Else
            mIR10 = 99.99
        End If

        Dim comment As String
        comment = "6.3.5 Shear"
        Call AddCalcDetails(comment)
        comment = "V.Rd = " & Format(mVRd, "0.00") & "    " & mchrGamma & "M =" & GammaM.ToString("0.00")
        Call AddCalcDetails(comment)
        comment = "V.Sd/V.Rd (6.13) = " & Format(mIR10, "0.00") & vbCrLf
        Call AddCalcDetails(comment)


        ' equation for mtrd.
        Dim Jvxx As Double = Math.PI / 32 * (mS.Depth ^ 4 - (mS.Depth - 2 * mS.tweb) ^ 4)
        ' Jvxx is the polar second moment of the ring, pi/32*(D^4 - d^4) with d = D - 2t. Dividing
        ' 2*J by D gives J over the outer radius; 0.000001 turns Nmm into kNm.
        mMtRd = 2 * Jvxx * mFy * 0.000001 / (mS.Depth * Math.Sqrt(3) * GammaM)        ' eq 6.3

        If mMtRd > 0 Then
            mIR12 = mMtsd / mMtRd
        Else
            mIR12 = 99.99
        End If

        comment = "6.3.5 Torsion"
        Call AddCalcDetails(comment)
        comment = "Mt.Rd = " & Format(mMtRd, "0.00") & "    " & mchrGamma & "M =" & GammaM.ToString("0.00")
        Call AddCalcDetails(comment)
        comment = "Mt.Sd/Mt.Rd (6.14) = " & Format(mIR12, "0.00") & vbCrLf
        Call AddCalcDetails(comment)


    End Sub
    ''' <summary>
    ''' Hoop usage fp.Sd/fh.Rd (eq. 6.15), stored as mIR21 and later read again as B in
    ''' c6_3_9_Hydro.
    ''' </summary>
    Private Sub c6_3_6_1_HoopBuckling()

        mIR21 = mfpSd / mfhRd

        ' A positive pressure over a zero fh.Rd gives infinity, which this cap turns into 99.
        If mIR21 > 99 Then mIR21 = 99

        Dim comment As String
        comment = "6.3.6 Hydrostatic pressure"
        Call AddCalcDetails(comment)
        comment = "eq (6.15)"
        Call AddCalcDetails(comment)
        comment = "fp.Sd/fh.Rd = " & Format(mIR21, "0.00")
        Call AddCalcDetails(comment)

    End Sub
    ''' <summary>
    ''' Checks one ring stiffener. It builds a T-shaped section of shell strip, web and flange, and
    ''' finds its centroid measured from the shell face opposite the ring. It sums the parallel-axis
    ''' inertias into mRingI, computes the required Ic (eq. 6.22 or 6.23) and stores Ic/I as mIR20.
    ''' It also estimates the steel mass of one ring.
    ''' </summary>
    Private Sub c6_3_6_2_RingStiff()

        Dim Dnew, Aring, xbar, xi, xo, yo As Double
        Dim BeamDEPTH, Bf, BeamWEB As Double
        Dim webweight As Double
        Dim webdensity As Double

        Dim comment As String
        comment = "6.3.6.2 Ring design"
        Call AddCalcDetails(comment)

        comment = "web depth = " & Format(mRingWebD * 1, "0.00") & "    web thickness = " & Format(mRingtw * 1, "0.00")
        Call AddCalcDetails(comment)
        comment = "flange width = " & Format(mRingBf * 1, "0.00") & "    flange thickness = " & Format(mRingTf * 1, "0.00")
        Call AddCalcDetails(comment)

        ' reduce the shell width.
        Dim ShellWidth = 1.1 * Math.Sqrt(mS.Depth * mS.tweb)
        comment = "calculated shell width = " & Format(ShellWidth * 1, "0.0")
        Call AddCalcDetails(comment)
        ' The effective shell width is 1.1*sqrt(D*t), about 155.6 mm for D = 1000 and t = 20, but
        ' never more than the ring spacing.
        If ShellWidth > mRingSpacing Then ShellWidth = mRingSpacing
        comment = "shell width used = " & Format(ShellWidth * 1, "0.0") & "   (<=ring spacing/2)"
        Call AddCalcDetails(comment)

        ' Ring area is shell strip plus web plus flange; a missing flange simply adds zero.
        Aring = ShellWidth * mS.tweb + mRingWebD * mRingtw + mRingBf * mRingTf

        ' there should be very little difference in the shell elemnt distance from the centre.

        xi = ShellWidth * mS.tweb ^ 2 / 2
        ' First moments about the shell face: shell centroid at t/2, web centroid at t + webD/2,
        ' flange centroid at t + webD + tf/2.
        yo = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb)
        xo = mRingBf * mRingTf * (mS.tweb + mRingWebD + mRingTf / 2)

        ' Centroid distance from the shell face; every inertia term below is taken about it.
        xbar = (xi + yo + xo) / Aring
        Debug.Print("ring area = " & Aring & "   xbar = " & xbar)

        ' inertia, tricky bit.

        ' shell inertia
        Dim Ishell = ShellWidth * mS.tweb ^ 3 / 12 + ShellWidth * mS.tweb * (xbar - mS.tweb / 2) ^ 2

        ' web inertia
        Dim IyyOverWeb = mRingtw * mRingWebD ^ 3 / 12
        Dim IyyAboutWeb = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb - xbar) ^ 2

        ' flange inertia
        Dim IyyOverFlange = mRingBf * mRingTf ^ 3 / 12
        Dim IyyAboutFlange = mRingBf * mRingTf * (mRingTf / 2 + mRingWebD + mS.tweb - xbar) ^ 2

        Debug.Print("wall I = " & Format(Ishell, "0.00"))
        Debug.Print("web I = " & Format(IyyOverWeb + IyyAboutWeb, "0.00"))
        Debug.Print("flange I = " & Format(IyyOverFlange + IyyAboutFlange, "0.00"))

        ' Each part adds its own inertia plus its area times the square of its distance from xbar.
        mRingI = Ishell + IyyOverWeb + IyyAboutWeb + IyyOverFlange + IyyAboutFlange


        ' equation 6.22 or eqn 6.23

        If UCase(mRingType) = "EXT" Then

            ' eq 6.23
            Dnew = mS.Depth - 2 * mS.tweb + 2 * xbar         ' subtract original beam web thickness.
            ' For an external ring the diameter is measured to the ring centroid, D - 2t + 2*xbar,
            ' instead of the outer diameter D. Both branches compute fhe*t*spacing*diameter²/(8E).
            mIcRing = 0.125 * mS.tweb * mRingSpacing * Dnew ^ 2 * mfhe / mE_Young
            Debug.Print("Dnew = " & Format(Dnew, "0.00"))
        Else
            ' eq 6.22
            mIcRing = 0.125 * mfhe * mS.tweb * mRingSpacing * mS.Depth ^ 2 / mE_Young
        End If

        comment = "Ring I = " & Format(mRingI * 1, "0.00E+00")
        Call AddCalcDetails(comment)
        comment = "Required ring Ic = " & Format(mIcRing * 1, "0.00E+00")
        Call AddCalcDetails(comment)

        ' ratio
        mIR20 = mIcRing / mRingI
        ' The ratio of required to provided inertia; 1 or less means the ring provides enough.
        comment = "Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00")
        Call AddCalcDetails(comment)
        ' Capped here for the report value; SetIRlimits applies the same limit again.
        If mIR20 > 99.99 Then mIR20 = 99.99

        ' ring weight, kg/ring approx
        ' density = 7850 kg/m3

        webdensity = 7.85 / 1000 ^ 2

        ' The density line above gives 7.85e-6 kg/mm³, so mm dimensions yield kg. Web and flange
        ' are measured outward for "EXT" and inward otherwise.
        If UCase(mRingType) = "EXT" Then
            BeamWEB = mS.Depth + mRingWebD
        Else
            BeamWEB = mS.Depth - mRingWebD
        End If

        ' Web mass is web area times the circumference at the web mid diameter times density.
        ' Example: a 300×15 web outside a 1000 mm tube gives 4500*pi*1300*7.85e-6 ≈ 144 kg.
        webweight = mRingWebD * mRingtw * mPi * BeamWEB * webdensity          ' simplified for mm dimensions. rho*L*W*T

        If UCase(mRingType) = "EXT" Then
            BeamDEPTH = mS.Depth + 2 * mRingWebD + mRingTf
        Else
            BeamDEPTH = mS.Depth - 2 * mRingWebD - mRingTf
        End If
        ' Flange mass uses the diameter at the flange mid-thickness, D plus or minus (2*webD +
        ' tf).
        Bf = mRingTf * mRingBf * mPi * BeamDEPTH * webdensity
        mRingWeight = webweight + Bf

        comment = "weight of a ring (web+flange) = " & Format(mRingWeight * 1, "0.00") & " kg" & vbCrLf
        Call AddCalcDetails(comment)

        comment = "eq (6.21)"
        Call AddCalcDetails(comment)
        comment = "Lr = " & mLstiffeners
        Call AddCalcDetails(comment)
        comment = "Ic ring = " & Format(mIcRing, "#,0.00") & vbCrLf
        Call AddCalcDetails(comment)


    End Sub
    ''' <summary>
    ''' Combined axial and bending checks without pressure (6.3.8). A negative N.Sd takes the
    ''' tension branch (eq. 6.26, mIR1 and mIR2). Zero or positive takes the compression branch:
    ''' member buckling with amplified moments (eq. 6.27, mIR1 and mIR2), then local strength (eq.
    ''' 6.28, mIR4 and mIR5).
    ''' </summary>
    Private Sub c6_3_8_NoHydro()

        ' secton 6.3.8, no hydro
        Dim fEuy As Double
        Dim fEuz As Double
        Dim Napr As Double

        Dim comment As String = "6.3.8 Combined loads without hydrostatic"
        Call AddCalcDetails(comment)

        ' 6.3.8.1 tension
        If mNsd < 0 Then

            comment = "6.3.8.1 Tension"
            Call AddCalcDetails(comment)
            comment = "N.Sd/Nt.Rd = " & Format(-mNsd / mNtRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "My.Sd/M.Rd = " & Format(mMysd / mMyRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "Mz.Sd/M.Rd = " & Format(mMzsd / mMyRd, "0.00")
            Call AddCalcDetails(comment)

            Dim MredRd As Double
            ' With positive torsion or shear, the moment resistance is reduced through
            ' fmred_6_3_8_4 on Zyy; otherwise the plain M.Rd from c6_3_4_bending is used.
            If mMtsd > 0 Or mVsd > 0 Then
                MredRd = fmred_6_3_8_4() * mS.Zyy * 0.000001 / mGammaM
            Else
                MredRd = mMyRd
            End If

            ' The axial term is raised to 1.75; half the tension capacity gives 0.5^1.75 ≈ 0.297.
            mIR1 = ((-mNsd) / mNtRd) ^ 1.75
            ' The moments combine as a vector resultant; for example, My = 300 and Mz = 400 give
            ' 500.
            mIR2 = Math.Sqrt((mMysd) ^ 2 + (mMzsd) ^ 2) / MredRd
            comment = "IR axial  = " & Format(mIR1, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR moment = " & Format(mIR2, "0.00")
            Call AddCalcDetails(comment)
            comment = "Total(6.26) = " & Format(mIR1 + mIR2, "0.00") & vbCrLf
            Call AddCalcDetails(comment)

            ' compression
        Else

            Dim Ncl As Double
            Dim Mypr As Double

            comment = "6.3.8.2 Compression"
            Call AddCalcDetails(comment)

            ' 6.3.8.2 stub column squash

            Ncl = mfcl * mS.Area * 0.001 / mGammaM

            ' The member buckling axial term uses Nc.Rd from c6_3_3_compression, based on the
            ' larger slenderness.
            mIR1 = mNsd / mNcRd

            ' A zero length skips amplification for that axis, and the Ne printed below then stays
            ' zero.
            If mLcolY = 0 Then
                ' effective length equal to zero
                Mypr = mCmy * mMysd
            Else
                fEuy = 2072.616919492145 * mS.Area / ((mLcolY / mS.ryy) ^ 2)
                ' The moment is amplified by Cm/(1 - N.Sd/Ne). With N.Sd at half of Ne, Cm*My is
                ' doubled.
                Mypr = mCmy * mMysd / (1 - mNsd / fEuy)
            End If

            If mLcolZ = 0 Then
                Napr = mCmz * mMzsd
            Else
                fEuz = 2072.616919492145 * mS.Area / ((mLcolZ / mS.ryy) ^ 2)
                Napr = mCmz * mMzsd / (1 - mNsd / fEuz)
            End If


            ' 6.3.8.2.1 normal stress
            mIR2 = (1 / mMyRd) * Math.Sqrt(Mypr ^ 2 + Napr ^ 2)
            comment = "Eq 6.27"
            Call AddCalcDetails(comment)
            comment = "kLy/iy = " & Format(mLcolY / mS.ryy, "0.00") & "     kLz/iz = " & Format(mLcolZ / mS.ryy, "0.00")
            Call AddCalcDetails(comment)
            comment = "Ney = " & Format(fEuy, "0.00") & "     Nez = " & Format(fEuz, "0.00")
            Call AddCalcDetails(comment)
            comment = "N.Sd/Nc.Rd = " & Format(mNsd / mNcRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "My term = " & Format(Mypr, "0.00")
            Call AddCalcDetails(comment)
            comment = "Mz term = " & Format(Napr, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR axial  = " & Format(mIR1, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR moment = " & Format(mIR2, "0.00") & vbCrLf
            Call AddCalcDetails(comment)
            comment = "Total(6.27) = " & Format(mIR1 + mIR2, "0.00") & vbCrLf
            Call AddCalcDetails(comment)


            ' 6.3.8.2.2 local stress
            mIR4 = (mNsd / Ncl)
            ' The local check uses the unamplified resultant moment against M.Rd, and N.Sd against
            ' Ncl = fcl*A/mGammaM, computed above.
            mIR5 = Math.Sqrt((mMysd) ^ 2 + (mMzsd) ^ 2) / mMyRd
            comment = "Eq 6.28"
            Call AddCalcDetails(comment)
            comment = "Ncl.Rd = " & Format(Ncl, "0.00")
            Call AddCalcDetails(comment)
            comment = "N.Sd/Ncl.Rd = " & Format(mIR4, "0.00")
            Call AddCalcDetails(comment)
            comment = "My term = " & Format(mMysd / mMyRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "Mz term = " & Format(mMzsd / mMyRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR axial  = " & Format(mIR4, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR moment = " & Format(mIR5, "0.00") & vbCrLf
            Call AddCalcDetails(comment)
            comment = "Total(6.28) = " & Format(mIR4 + mIR5, "0.00") & vbCrLf
            Call AddCalcDetails(comment)

        End If

    End Sub
    Private Sub c6_3_9_Hydro()

        Dim BB As Double
        Dim neta As Double

        Dim comment As String = "6.3.9 Combined loads with hydrostatic"
        Call AddCalcDetails(comment)

        ' B is the hoop usage, capped at 1 so the reduction factor stays real.
        BB = Math.Min(mfpSd / mfhRd, 1)

        ' With fh = fy, η is 1; a smaller fh raises η toward 5.
        neta = 5 - 4 * mfh / mFy

        Dim gg = Math.Sqrt(1 + 0.09 * BB ^ 2 - BB ^ (2 * neta)) - 0.3 * BB

        ' The tension and bending design strengths are both scaled by the same factor.
        mfthRd = (mFy / mGammaM) * gg

        mfmhRd = (mfm / mGammaM) * gg
        ' fcl.Rd carries no pressure reduction; the compression methods and the tension branch use
        ' it for local checks.
        mfclRd = mfcl / mGammaM

        ' These replace the values from c6_3_2_tension and c6_3_4_bending, so the properties
        ' return the reduced resistances. Bending here uses Wely instead of Zxx.
        mNtRd = mfthRd * mS.Area / 1000
        mMyRd = mfmhRd * mS.Wely / 1000000
        mMzRd = mMyRd

        comment = "(6.15) fh.Rd = " & Format(mfhRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "(6.37) B      = " & Format(BB, "0.00") & "   neta = " & Format(neta, "0.00")
        Call AddCalcDetails(comment)
        comment = "(6.35) fth.Rd = " & Format(mfthRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "(6.36) fmh.Rd = " & Format(mfmhRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "(6.40) fcl.Rd = " & Format(mfclRd, "0.00") & vbCrLf
        Call AddCalcDetails(comment)

        'tension
        If mNsd < 0 Then

            'tension
            If mHydroCapForceInNsd = False Then
                ' Method A takes the cap stress separately as fq.Sd; method B assumes N.Sd already
                ' includes it.
                c6_3_9_1_MethodA(BB)
            Else
                c6_3_9_1_MethodB(BB)
            End If

            ' In tension the compression resistance is set to the local value fcl.Rd*A, with no
            ' column buckling.
            mNcRd = mfclRd * mS.Area / 1000

        Else

            ' compression
            If mHydroCapForceInNsd = False Then
                ' The compression methods also set mNcRd, mNcyRd and mNczRd from fncFchRd.
                c6_3_9_2_MethodA(BB)
            Else
                c6_3_9_2_MethodB(BB)
            End If

        End If

        comment = " "
        Call AddCalcDetails(comment)
        comment = "Section resistances in the presence of hydrostatic load"
        Call AddCalcDetails(comment)
        comment = "Nt.Rd    = " & Format(mNtRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "Nc.Rd  = " & Format(mNcRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "Ncy.Rd  = " & Format(mNcyRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "Ncz.Rd  = " & Format(mNczRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "My.Rd = " & Format(mMyRd, "0.00")
        Call AddCalcDetails(comment)
        comment = "Mz.Rd = " & Format(mMzRd, "0.00")
        Call AddCalcDetails(comment)
        comment = " "
        Call AddCalcDetails(comment)

    End Sub
    ''' <summary>
    ''' Tension with a separate cap force, whose compressive stress fq.Sd offsets the axial tension.
    ''' When |fa.Sd| exceeds fq.Sd the net stress is tensile and eq. 6.34 is checked against fth.Rd.
    ''' Otherwise the net stress is compressive, eq. 6.39 is checked against fcl.Rd, and the 6.41
    ''' check follows. Example: fa.Sd = -80 and fq.Sd = 30 leave a net 50 over fth.Rd.
    ''' </summary>
    Private Sub c6_3_9_1_MethodA(ByRef B As Double)

        ' axial tension and bending with fixed direction of hydro pressure
        ' axial tension force does not include cap load

        Dim sigma, sigmaqSd As Double
        Dim comment As String

        comment = "6.3.9.1 Tension, method A (cap forces not in axial load)"
        Call AddCalcDetails(comment)
        comment = "fh.Rd = " & Format(mfhRd, "0.00") & "     fmh.Rd = " & Format(mfmhRd, "0.00")
        Call AddCalcDetails(comment)

        ' cap force, compressive, same as a compressive stress in all directions
        sigmaqSd = mfcapSd
        comment = "fq.Sd = " & Format(sigmaqSd, "0.00") & "    fa.Sd = " & Format(mfaSd, "0.00")
        Call AddCalcDetails(comment)

        ' Resultant bending stress, used in both branches.
        sigma = Math.Sqrt(mfmySd ^ 2 + mfmzSd ^ 2)

        ' fa.Sd is negative in tension, hence the absolute value.
        If Math.Abs(mfaSd) > sigmaqSd Then

            mMsg2 = "(6.34)"
            If mfthRd = 0 Then
                mIR1 = 99.99
            Else
                mIR1 = (Math.Abs(mfaSd) - sigmaqSd) / (mfthRd)
            End If
            If mfmhRd = 0 Then
                mIR2 = 99.99
            Else
                mIR2 = sigma / mfmhRd
            End If
            comment = "IR axial  = " & Format(mIR1, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR moment = " & Format(mIR2, "0.00")
            Call AddCalcDetails(comment)
            comment = " (6.34) = " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00") & vbCrLf
            Call AddCalcDetails(comment)

        Else

            mMsg2 = "(6.39)"
            If mfclRd = 0 Then
                mIR1 = 99.99
            Else
                ' With fa.Sd negative and fq.Sd positive, the sum is the net compression; for
                ' example, -20 + 30 = 10.
                mIR1 = (Math.Abs(mfaSd + sigmaqSd)) / (mfclRd)
            End If
            If mfmhRd = 0 Then
                mIR2 = 99.99
            Else
                mIR2 = sigma / mfmhRd
            End If
            comment = "IR axial  = " & Format(mIR1, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR moment = " & Format(mIR2, "0.00")
            Call AddCalcDetails(comment)
            comment = " (6.39) = " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00") & vbCrLf
            Call AddCalcDetails(comment)

            ' The combined stress for eq. 6.41 is bending plus cap stress plus the negative axial
            ' stress.
            Dim eqn41 = sigma + sigmaqSd + mfaSd
            Check_6_41(eqn41)

        End If

    End Sub
    ''' <summary>
    ''' Tension with the cap force already in N.Sd. Eq. 6.42 uses |fa.Sd| against fth.Rd and the
    ''' resultant bending stress against fmh.Rd, with 99.99 where a resistance is not positive.
    ''' </summary>
    Private Sub c6_3_9_1_MethodB(ByRef B As Double)

        ' axial tension and bending with fixed direction of hydro pressure

        Dim fc As Double

        Call AddCalcDetails("6.3.9.1 Tension, method B (cap forces in axial load)")
        Call AddCalcDetails("equation (6.42)")
        Call AddCalcDetails("fh.Rd = " & Format(mfhRd, "0.00") & "     fmh.Rd = " & Format(mfmhRd, "0.00"))

        mMsg2 = "(6.42)"
        fc = mfaSd
        If mfthRd > 0 Then
            mIR1 = Math.Abs(fc) / mfthRd
        Else
            mIR1 = 99.99
        End If
        If mfmhRd > 0 Then
            mIR2 = Math.Sqrt(mfmySd ^ 2 + mfmzSd ^ 2) / mfmhRd
        Else
            mIR2 = 99.99
        End If

        Call AddCalcDetails("IR axial  = " & Format(mIR1, "0.00"))
        Call AddCalcDetails("IR moment = " & Format(mIR2, "0.00"))
        Call AddCalcDetails(" (6.42) = " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00") & vbCrLf)

    End Sub
    ''' <summary>
    ''' Compression with a separate cap force. Eq. 6.43 combines fa.Sd over fch.Rd, a column
    ''' strength that allows for the cap stress, with amplified bending. Eq. 6.44 checks fa.Sd +
    ''' fq.Sd against fcl.Rd, and the 6.41 check runs last. Each of the three fncFchRd calls appends
    ''' its own lines to the report.
    ''' </summary>
    Private Sub c6_3_9_2_MethodA(ByRef B As Double)

        Dim fchRd, sigma, fqsd As Double
        Dim KLmajor, KLminor, Ncy, Ncz As Double


        Call AddCalcDetails("6.3.9.2 Compression (Method A)")

        ' cap force = fc1
        ' axial compression = fc2, given as positive value
        ' bending fmhSd

        fqsd = mfcapSd
        sigma = Math.Sqrt(mfmySd ^ 2 + mfmzSd ^ 2)


        ' A negative lam makes fncFchRd use the larger of the two column lengths.
        fchRd = fncFchRd(fqsd, -1)    ' negative signal to evaluate max lambda
        Call AddCalcDetails("fch.Rd (6.47, 48) = " & Format(fchRd, "0.00"))
        mNcRd = fchRd * mS.Area / 1000


        ' additional code for Ncy.Rd and Ncz.Rd 
        ' minor axis
        Ncy = mLcolY / (mPi * mS.ryy) * Math.Sqrt(mfcl / mE_Young)
        ' major axis
        Ncz = mLcolZ / (mPi * mS.ryy) * Math.Sqrt(mfcl / mE_Young)
        ' The axis resistances reuse fncFchRd, passing each axis slenderness as lam.
        mNcyRd = fncFchRd(fqsd, Ncy) * mS.Area / 1000
        mNczRd = fncFchRd(fqsd, Ncz) * mS.Area / 1000

        mMsg2 = "(6.43)"
        If fchRd > 0 Then
            mIR1 = mfaSd / fchRd
        Else
            mIR1 = 99.99
        End If

        If mLcolY > 0 Then
            Dim KLmajormin = 2072616.919492145 / ((mLcolY / mS.ryy) ^ 2)
            ' Same amplification as eq. 6.27 but in stresses: Cm*fm.Sd/(1 - fa.Sd/fE), with fE
            ' from a fixed coefficient over (L/r)².
            KLmajor = (mCmy * mfmySd / (1 - mfaSd / KLmajormin))
        Else
            KLmajor = mCmy * mfmySd
        End If
        If mLcolZ > 0 Then
            Dim KLminorMin = 2072616.919492145 / ((mLcolZ / mS.ryy) ^ 2)
            KLminor = (mCmz * mfmzSd / (1 - mfaSd / KLminorMin))
        Else
            KLminor = (mCmz * mfmzSd)
        End If

        If mfmhRd > 0 Then

            mIR2 = (1 / mfmhRd) * Math.Sqrt(KLmajor ^ 2 + KLminor ^ 2)

        Else
            mIR2 = 99.99
        End If

        mMsg3 = "(6.44)"
        If mfclRd > 0 Then
            ' The local check adds the cap stress to the axial stress; for example, 100 + 30 = 130
            ' MPa over fcl.Rd.
            mIR4 = (mfaSd + fqsd) / mfclRd
        Else
            mIR4 = 99.99
        End If
        If mfmhRd > 0 Then
            mIR5 = sigma / mfmhRd
        Else
            mIR5 = 99.99
        End If

        ' add the calcs here.
        ' axial first.
        Dim comment = "Eq (6.43)"
        Call AddCalcDetails(comment)
        comment = "fq.Sd = " & Format(fqsd, "0.00")
        Call AddCalcDetails(comment)
        comment = "fa.Sd / fch.Rd = " & Format(mIR1, "0.00") & "  Cmy term = " & Format(KLmajor, "0.00") & "  Cmz term = " & Format(KLminor, "0.00")
        Call AddCalcDetails(comment)


        comment = " (6.43)  " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00")
        Call AddCalcDetails(comment)


        comment = "Eq (6.44)"
        Call AddCalcDetails(comment)
        comment = "(fa.Sd + fq.Sd) / fcl.Rd  = " & Format(mIR4, "0.00") & "  moment term = " & Format(mIR5, "0.00")
        Call AddCalcDetails(comment)

        comment = " (6.44)  " & Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(mIR4 + mIR5, "0.00")
        Call AddCalcDetails(comment)

        ' The combined stress for eq. 6.41 is bending plus cap stress plus axial stress.
        Dim eqn41 = sigma + fqsd + mfaSd
        Check_6_41(eqn41)

    End Sub
    ''' <summary>
    ''' Compression with the cap force already in N.Sd. If fa.Sd exceeds fq.Sd, case (a) checks the
    ''' net stress against fch.Rd with amplified bending (6.50) and fa.Sd against fcl.Rd (6.51).
    ''' Otherwise case (b) runs only 6.51, and mIR1 and mIR2 keep the zeros CodeCheck set. The 6.41
    ''' check follows in both cases.
    ''' </summary>
    Private Sub c6_3_9_2_MethodB(ByRef B As Double)

        Dim fchRd, laty, fac, fqsd As Double
        Dim KLmajor, KLminor, ccc As Double
        Dim Ncy, Ncz As Double


        Call AddCalcDetails("6.3.9.2 Compression (Method B)")

        ' cap force = fc1
        ' axial compression = fc2, given as positive value
        ' bending fmhSd

        fqsd = mfcapSd
        fac = mfaSd

        ' A negative lam selects the larger column length, as in method A.
        fchRd = fncFchRd(fqsd, -1)  ' negative signal used to evaluate max lamda
        mNcRd = fchRd * mS.Area / 1000

        ' additional code for Ncy.Rd and Ncz.Rd 
        ' minor axis
        Ncy = mLcolY / (mPi * mS.ryy) * Math.Sqrt(mfcl / mE_Young)
        ' major axis
        Ncz = mLcolZ / (mPi * mS.ryy) * Math.Sqrt(mfcl / mE_Young)
        mNcyRd = fncFchRd(fqsd, Ncy) * mS.Area / 1000
        mNczRd = fncFchRd(fqsd, Ncz) * mS.Area / 1000

        laty = Math.Sqrt(mfmySd ^ 2 + mfmzSd ^ 2)
        ' The cap stress is subtracted only when the axial stress exceeds it.
        If fac > fqsd Then

            ' (a)
            mMsg2 = "(6.50)"
            If fchRd > 0 Then
                ' For example, fa.Sd = 120 and fq.Sd = 30 give 90 over fch.Rd.
                mIR1 = (fac - fqsd) / (fchRd)
            Else
                mIR1 = 99.99
            End If
            If mLcolY > 0 Then
                Dim KLmajormin = 2072616.919492145 / ((mLcolY / mS.ryy) ^ 2)
                ' The amplification uses the net stress fa.Sd - fq.Sd instead of fa.Sd.
                KLmajor = (mCmy * mfmySd / (1 - (fac - fqsd) / KLmajormin))
            Else
                KLmajor = mCmy * mfmySd
            End If
            If mLcolZ > 0 Then
                Dim KLminorMin = 2072616.919492145 / ((mLcolZ / mS.ryy) ^ 2)
                KLminor = (mCmz * mfmzSd / (1 - (fac - fqsd) / KLminorMin))
            Else
                KLminor = (mCmz * mfmzSd)
            End If

            If mfmhRd > 0 Then
                mIR2 = (1 / mfmhRd) * Math.Sqrt(KLminor ^ 2 + KLmajor ^ 2)
            Else
                mIR2 = 99.99
            End If

            mMsg3 = "(6.51)"
            If mfclRd > 0 Then
                ' Eq. 6.51 uses the full fa.Sd, which already contains the cap force.
                mIR4 = (fac) / mfclRd
            Else
                mIR4 = 99.99
            End If
            If mfmhRd > 0 Then
                mIR5 = laty / mfmhRd
            Else
                mIR5 = 99.99
            End If

            ' add the calcs here.
            ' axial first.
            Dim comment = "(a) fa.Sd > fq.Sd "
            Call AddCalcDetails(comment)

            comment = "Eq (6.50)"
            Call AddCalcDetails(comment)
            comment = "(fac.Sd - fq.Sd) / fch.Rd = " & Format(mIR1, "0.00") & "  Cmy term = " & Format(KLmajor, "0.00") & "  Cmz term = " & Format(KLminor, "0.00")
            Call AddCalcDetails(comment)

            comment = " (6.50)  " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00")
            Call AddCalcDetails(comment)

            comment = "Eq (6.51)"
            Call AddCalcDetails(comment)
            comment = "fac.Sd / fcl.Rd  = " & Format(mIR4, "0.00") & "  moment term = " & Format(mIR5, "0.00")
            Call AddCalcDetails(comment)
            comment = " (6.51)  " & Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(mIR4 + mIR5, "0.00")
            Call AddCalcDetails(comment)

        Else

            ' (b)
            mMsg3 = "(6.51)"
            mIR4 = fac / mfclRd
            If mfmhRd > 0 Then
                mIR5 = laty / mfmhRd
            Else
                mIR5 = 99.99
            End If

            ' add the calcs here.
            ' axial first.
            Dim comment = "(b) fa.Sd <= fq.Sd "
            Call AddCalcDetails(comment)

            comment = "Eq (6.51)"
            Call AddCalcDetails(comment)
            comment = "fac.Sd / fcl.Rd = " & Format(mIR4, "0.00") & "    moment term = " & Format(mIR5, "0.00")
            Call AddCalcDetails(comment)
            comment = " (6.51)  " & Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(mIR4 + mIR5, "0.00")
            Call AddCalcDetails(comment)
        End If

        ' The combined stress for 6.41 is bending plus fa.Sd only, since fa.Sd already carries the
        ' cap force.
        ccc = laty + fac

        Check_6_41(ccc)


    End Sub
    ''' <summary>
    ''' Bending stress reduced for torsional shear. It is zero once 3(τ/fd)² reaches 1, and
    ''' otherwise fm*sqrt(1 - 3(τ/fd)²) with fd = fy/mGammaM. Example: τ = 0.5 fd gives sqrt(0.25) =
    ''' 0.5, so half of fm remains.
    ''' </summary>
    Private Function fmred_6_3_8_4()

        Dim fyd As Double
        Dim fmred As Double
        fyd = mFy / mGammaM
        If 3 * (mfvxx / fyd) ^ 2 >= 1 Then
            fmred = 0
        Else
            fmred = mfm * Math.Sqrt(1 - 3 * (mfvxx / fyd) ^ 2)
        End If
        Return fmred

    End Function
    ''' <summary>
    ''' Shear and moment interaction for the no-hydro path. With positive torsion, eq. 6.33 compares
    ''' the resultant moment with the torsion-reduced Mred.Rd. Otherwise eq. 6.31 applies once
    ''' V.Sd/V.Rd reaches 0.4, and eq. 6.32 (moment only) below that. The result goes to mIR11,
    ''' capped at 99, and its label to mMsg1.
    ''' </summary>
    Private Sub c6_3_8_4_shear()

        Dim lowlim As Double
        Dim r31 As Double
        Dim ir311 As Double

        ' Also stored as mMredRd on Zyy, so it reflects the current torsion stress mfvxx.
        Dim fmred As Double = fmred_6_3_8_4()
        mMredRd = fmred * mS.Zyy * 0.000001 / mGammaM
        Dim fyD = mFy / mGammaM

        ' Unreduced moment resistance on Zyy, used by 6.31 and 6.32.
        lowlim = mS.Zyy * mfm * 0.000001 / mGammaM

        Dim bending = Math.Sqrt(mMysd ^ 2 + mMzsd ^ 2)

        Dim comment = "6.3.8.3 and 6.3.8.4 Shear interaction"
        Call AddCalcDetails(comment)
        comment = "M.Sd = (My.Sd^2 + Mz.Sd^2)^0.5 = " & bending.ToString("0.00") & vbCrLf
        Call AddCalcDetails(comment)
        ' Only positive torsion selects 6.33; zero or negative torsion takes the 6.31/6.32 branch.
        If mMtsd > 0 Then

            comment = "6.3.8.4 Shear interaction"
            Call AddCalcDetails(comment)
            mMsg1 = "(6.33)"
            'table 10
            If mMredRd > 0 Then
                r31 = bending / mMredRd
            Else
                r31 = 99.0
                comment = "3*(t T.Sd/fd)^2 is > 1.0, fm,Red set equal to zero"
                Call AddCalcDetails(comment)
            End If

            ' The moment ratio is divided by sqrt(1.4 - V.Sd/V.Rd). For example, V.Sd/V.Rd = 0.5
            ' gives sqrt(0.9) ≈ 0.949, raising the ratio by about 5%.
            If mVsd / mVRd < 1.4 Then
                ir311 = Math.Sqrt(1.4 - (mVsd / mVRd))
            Else
                ' At V.Sd/V.Rd of 1.4 or more the divisor is 0.001, so any moment ratio above
                ' 0.099 reaches the cap of 99.
                ir311 = 0.001
            End If

            Dim shear1 = Math.Min(99, r31 / ir311)

            mIR11 = shear1
            comment = "fd = " & Format(fyD, "0.00") & "    fm = " & Format(mfm, "0.00") & "     fm,Red = " & Format(fmred, "0.00")
            Call AddCalcDetails(comment)
            comment = "Mred.Rd = " & Format(mMredRd, "0.00")
            Call AddCalcDetails(comment)
            comment = "M.Sd/M.Red.Rd = " & Format(r31, "0.00")
            Call AddCalcDetails(comment)
            comment = "(1.4-V.Sd/v.Rd)^0.5 = " & Format(ir311, "0.00")
            Call AddCalcDetails(comment)
            comment = "IR shear (6.33) = " & Format(shear1, "0.00") & vbCrLf
            Call AddCalcDetails(comment)

        Else
            comment = "6.3.8.3 Shear interaction"
            Call AddCalcDetails(comment)

            ' Method A (6.31) starts at V.Sd/V.Rd = 0.4; for example, 0.6 gives the divisor
            ' sqrt(0.8) ≈ 0.894.
            If mVsd / mVRd >= 0.4 And mVRd > 0 Then

                'Method A
                mMsg1 = "(6.31)"
                If lowlim > 0 Then
                    r31 = bending / lowlim
                Else
                    r31 = 99.0
                End If

                If mVsd / mVRd < 1.4 Then
                    ir311 = Math.Sqrt(1.4 - (mVsd / mVRd))
                Else
                    ir311 = 0.001
                End If

                Dim shear1 = Math.Min(99, r31 / ir311)

                mIR11 = shear1
                comment = "V.Sd / V.Rd >= 0.4, use (6.31)"
                Call AddCalcDetails(comment)
                comment = "M.Sd/M.Rd = " & Format(r31, "0.00")
                Call AddCalcDetails(comment)
                comment = "(1.4-V.Sd/v.Rd)^0.5 = " & Format(ir311, "0.00")
                Call AddCalcDetails(comment)
                comment = "IR shear (6.31) = " & Format(shear1, "0.00") & vbCrLf
                Call AddCalcDetails(comment)

            Else
                mMsg1 = "(6.32)"
                If lowlim > 0 Then
                    r31 = bending / lowlim
                Else
                    r31 = 99.0
                End If

                ' Below 0.4 shear does not reduce the moment check, so the moment ratio alone is
                ' the result.
                ir311 = 0

                Dim shear1 = Math.Min(99, r31)

                mIR11 = shear1
                comment = "V.Sd / V.Rd < 0.4, use (6.32). No interaction with Moment"
                Call AddCalcDetails(comment)

                comment = "M.Sd/M.Rd = " & Format(r31, "0.00")
                Call AddCalcDetails(comment)
                comment = "IR shear (6.32) = " & Format(shear1, "0.00") & vbCrLf
                Call AddCalcDetails(comment)


            End If


        End If

    End Sub
    ''' <summary>
    ''' Column strength fch.Rd in the presence of cap stress fq.Sd (eqs. 6.47 and 6.48). A negative
    ''' lam means use the larger column length; otherwise lam is taken as the reduced slenderness.
    ''' When fq.Sd reaches half of fcl the result is a token 0.001 MPa, so ratios built on it become
    ''' very large. Each call appends its slenderness and result to the report.
    ''' </summary>
    Private Function fncFchRd(ByRef fqSd As Double, Optional ByRef lam As Double = -1) As Double

        ' compressive design strength Fch.Rd 

        Dim lbar, alfaSt, fchRd As Double
        Dim str As String
        If lam < 0 Then
            lbar = (Math.Max(mLcolY, mLcolZ) / (mPi * mS.ryy)) * Math.Sqrt(mfcl / mE_Young)
        Else
            lbar = lam
        End If

        ' The same parabolic factor as fnc_fc; it stays positive below λ ≈ 1.89.
        alfaSt = 1 - 0.28 * (lbar ^ 2)


        If fqSd / mfcl >= 0.5 Then
            str = "eq (6.48),  fq.Sd/ fcl >= 0.5, local buckling failure"
            Call AddCalcDetails(str)
            str = "fch.Rd is set equal to 0.001 MPa"
            Call AddCalcDetails(str)
            fchRd = 0.001
        Else
            ' The slenderness limit grows with fq.Sd: for fq.Sd/fcl = 0.25 it is 1.34/sqrt(0.5) ≈
            ' 1.90. With fq.Sd = 0 this branch reduces to (1 - 0.28λ²)*fcl/mGammaM, the fnc_fc
            ' value over mGammaM.
            If lbar < 1.34 * Math.Sqrt(1 / (1 - 2 * fqSd / mfcl)) Then
                fchRd = 0.5 * mfcl / mGammaM * (alfaSt - 2 * fqSd / mfcl + _
                                     Math.Sqrt(alfaSt ^ 2 + 1.12 * lbar ^ 2 * fqSd / mfcl))
            Else

                ' Beyond the limit the elastic form 0.9*fcl/(λ²*mGammaM) applies, as in fnc_fc.
                fchRd = (0.9 * mfcl) / (lbar ^ 2 * mGammaM)

            End If
        End If

        fncFchRd = fchRd

        str = "Lbar = " & Format(lbar, "0.00") & "      fq.Sd = " & Format(fqSd, "0.00")
        Call AddCalcDetails(str)
        str = "fch.Rd = " & Format(fchRd, "0.00")
        Call AddCalcDetails(str)

    End Function
    Public Sub RingStiffenerDesign(ByRef h As Double, ByRef tw As Double, ByRef B As Double, ByRef Tf As Double)

    End Sub
    ''' <summary>
    ''' Appends one line; messages already ending in vbCrLf therefore leave a blank line in the
    ''' report.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub
    ''' <summary>
    ''' Sets the ByRef flag that CodeCheck tests; a True value makes CodeCheck skip all
    ''' calculations.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        ' perform all checks on data input. If data error flag = true, calculations do not proceed

        ' data is available, no errors, unless recorded below
        DataError = False

    End Sub
    ''' <summary>
    ''' Converts design actions to elastic stresses in MPa. Axial and cap forces in kN are
    ''' multiplied by 1000 and divided by the area in mm². Moments are multiplied by 10^6 and
    ''' divided by the elastic moduli. For example, 6000 kN on 61575 mm² gives about 97.4 MPa. These
    ''' stresses feed the material factor and every hydro check.
    ''' </summary>
    Private Sub GetElasticStresses()

        ' elastic axial stress due to axial load after unit conversion
        mfaSd = mNsd * 1000 / mS.Area

        ' elastic bending stress due to moments
        mfmySd = mMysd * 1000000 / mS.Wely
        mfmzSd = mMzsd * 1000000 / mS.Welz

        ' Thin-wall torsion: τ = Mt/(2π r² t) with r = D/2. For example, 500 kNm on D = 1000 and t
        ' = 20 gives 5e8/(2π·250000·20) ≈ 15.9 MPa.
        mfvxx = mMtsd * 1000000 / (mPi * 2 * (mS.Depth / 2) ^ 2 * mS.tweb)

        ' elastic hoop stress
        If mApplyHydro = True Then
            ' Hoop stress p*D/(2t), with kPa/1000 giving MPa. For example, 500 kPa at D/t = 50
            ' gives 0.5*25 = 12.5 MPa.
            mfpSd = (mHydroPressure / 1000) * mS.Depth / (2 * mS.tweb)  ' N/mm2 = MPa
        Else
            mfpSd = 0
        End If

        ' cap load stress
        mfcapSd = mHydroCapForce * 1000 / mS.Area

        Dim comt As String
        comt = "Section elastic stresses  (MPa, N/mm2)"
        Call AddCalcDetails(comt)
        comt = "fa.Sd = " & Format(mfaSd, "0.00")
        Call AddCalcDetails(comt)
        comt = "fby.Sd = " & Format(mfmySd, "0.00")
        Call AddCalcDetails(comt)
        comt = "fbz.Sd = " & Format(mfmzSd, "0.00")
        Call AddCalcDetails(comt)
        comt = "ftor.Sd = " & Format(mfvxx, "0.00")
        Call AddCalcDetails(comt)
        comt = "fp.Sd  = " & Format(mfpSd, "0.00")
        Call AddCalcDetails(comt)
        comt = "fcap.Sd  = " & Format(mfcapSd, "0.00") & vbCrLf
        Call AddCalcDetails(comt)

    End Sub
    Private Sub PassSectionData()

        Dim comt As String

        ' pass in section information
        comt = "Section = " & mS.ID
        Call AddCalcDetails(comt)

        ' profile type
        comt = "Descriptor = " & mS.Descriptor
        Call AddCalcDetails(comt)

        ' shape index
        comt = "Shape = " & mS.Shape
        Call AddCalcDetails(comt)

        ' geometry
        comt = "Depth = " & mS.Depth
        Call AddCalcDetails(comt)
        comt = "Bf     = " & mS.Bflange
        Call AddCalcDetails(comt)
        comt = "Tf     = " & mS.Tflange
        Call AddCalcDetails(comt)
        comt = "tw     = " & mS.tweb
        Call AddCalcDetails(comt)

        ' section properties
        comt = "Area = " & mS.Area
        Call AddCalcDetails(comt)
        comt = "Ixx    = " & mS.Ixx
        Call AddCalcDetails(comt)
        comt = "Iyy    = " & mS.Iyy
        Call AddCalcDetails(comt)
        comt = "Sxx    = " & mS.Sxx
        Call AddCalcDetails(comt)
        comt = "Syy    = " & mS.Syy
        Call AddCalcDetails(comt)
        comt = "Jtor   = " & mS.Jtorsion
        Call AddCalcDetails(comt)
        comt = "Iwarp = " & mS.Iwarping
        Call AddCalcDetails(comt)
        comt = "rx     = " & Format(mS.rxx, "0.00")
        Call AddCalcDetails(comt)
        comt = "ry     = " & Format(mS.ryy, "0.00")
        Call AddCalcDetails(comt)
        comt = "rt     = " & Format(mS.rt, "0.00")
        Call AddCalcDetails(comt)
        comt = "Zxx    = " & Format(mS.Zxx, "0.00")
        Call AddCalcDetails(comt)
        comt = "Zyy    = " & Format(mS.Zyy, "0.00")
        Call AddCalcDetails(comt)

        ' add the material yield value
        comt = "Steel Fy  = " & Format(mFy, "0.00")
        Call AddCalcDetails(comt)


    End Sub
    ''' <summary>
    ''' Caps each ratio at 99.99 so formatted results stay short; values below the cap are
    ''' unchanged.
    ''' </summary>
    Private Sub SetIRlimits()

        ' set values to 99.99 to avoid string overload in VB
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        If mIR4 > 99.99 Then mIR4 = 99.99
        If mIR5 > 99.99 Then mIR5 = 99.99
        If mIR6 > 99.99 Then mIR6 = 99.99
        If mIR7 > 99.99 Then mIR7 = 99.99
        If mIR8 > 99.99 Then mIR8 = 99.99
        If mIR9 > 99.99 Then mIR9 = 99.99
        If mIR10 > 99.99 Then mIR10 = 99.99
        If mIR11 > 99.99 Then mIR11 = 99.99
        If mIR12 > 99.99 Then mIR12 = 99.99
        If mIR20 > 99.99 Then mIR20 = 99.99
        If mIR21 > 99.99 Then mIR21 = 99.99
        If mIR22 > 99.99 Then mIR22 = 99.99
        If mIR23 > 99.99 Then mIR23 = 99.99

    End Sub
    ''' <summary>
    ''' Applies eq. 6.41 when the combined compressive stress exceeds 0.5*fhe/γM and fcle exceeds
    ''' 0.5*fhe. mIR7 measures how far fcsd reaches from 0.5*fhe/γ toward fcle/γ, and mIR8 is the
    ''' squared hoop usage against fhe/γ. Example with γ = 1, fhe = 200, fcle = 2520 and fcsd = 150:
    ''' mIR7 = 50/2420 ≈ 0.021.
    ''' </summary>
    Private Sub Check_6_41(ByRef fcsd As Double)

        ' if condition is true then the cap force fc1 is an additional term to the resistance.

        Dim comment = "Check fcSd > 0.5 * mfhe / " & mchrGamma & "M And mfcle > 0.5 * mfhe (6.41)"
        Call AddCalcDetails(comment)
        comment = "fcsd = " & Format(fcsd, "0.00") & "   0.5*fhe/" & mchrGamma & "M = " & Format(0.5 * mfhe / mGammaM, "0.00")
        Call AddCalcDetails(comment)
        comment = "fcle = " & Format(mfcle, "0.00") & "   0.5*fhe = " & Format(0.5 * mfhe, "0.00")
        Call AddCalcDetails(comment)

        ' When this fails, mIR7, mIR8 and the flag keep the values CodeCheck reset.
        If fcsd > 0.5 * mfhe / mGammaM And mfcle > 0.5 * mfhe Then

            mChecking_6_41 = True
            mIR7 = (fcsd - 0.5 * mfhe / mGammaM) / ((mfcle / mGammaM) - (0.5 * mfhe / mGammaM))
            mIR8 = (mfpSd / (mfhe / mGammaM)) ^ 2

            comment = "fcSd > 0.5 * mfcle / " & mchrGamma & " And mfcle > 0.5 * mfhe (6.41)"
            Call AddCalcDetails(comment)

            comment = " (6.41)   " & Format(mIR7, "0.00") & "  + " & Format(mIR8, "0.00") & " = " & Format(mIR7 + mIR8, "0.00")
            Call AddCalcDetails(comment)

        End If

    End Sub

End Class
