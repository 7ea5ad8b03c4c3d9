''' <summary>
''' Checks one tubular member per Codecheck call. Inputs are taken in kips and inches, because E and
''' G are fixed in ksi. Conversion factors are applied only when values are reported or read back.
''' The report text and the warning and error collections are appended to and never cleared, so
''' repeated calls accumulate.
''' </summary>
Class cApiWsdUnits
  Private mS As cSectionProperties  '                            'section properties
  Private mFy As Single '                                'steel yield stress
  'end forces
  Private mCmy As Single '     'brace end Cm y-direction
  Private mCmx As Single '     'brace end Cm x-direction
  Private mCb As Single '      'end moment correction factor for LTB
  Private mLcoly As Single '   'unbraced length curvature y
  Private mLcolx As Single '   'unbraced length curvature x
  Private mLb As Single '      'unbraced length LTB
  'end loads
  Private mMy As Double '                              '   My - axial moment - out of plane (+ compression on left)
  Private mPax As Double '                           '     axial load on member (+ve is compression, -ve is tension)
  Private mMx As Double '                              '   Mx - axial moment - in plane (+ compression above member axis)
  Private mVy As Double '                              '   V - Shear force

  Private mAllowSF As Single '                       'Safety Factor on Allowable Stresses
  Private mfac As Double '                               'calculated axial compressive stress under combined loads
  Private mfat As Double '                               'allowable axial tensile stress
  Private mfbx As Double '                               'calculated bending stress in the x-direction under combined loads
  Private mfby As Double '                               'calculated bending stress in the y-direction under combined loads
  Private mFv As Double '                                'calculated shear stress in the direction of V
  Private mfh As Double '                                'calculated hydrostatic pressure stress
  Private mFxc As Double '                               'inelastic local buckling stress (section 6.2.2)
  Private mFxe As Double '                               'elastic local buckling stress
  Private mFbxAllow As Double '                          'allowable bending stress in the x-direction
  Private mFbyAllow  As Double '                          'allowable bending stress in the y-direction
  Private mFacx As Double '                              'allowable axial compressive stress in the x-direction
  Private mFacy As Double '                              'allowable axial compressive stress in the y-direction
  Private mFvAllow As Double '                           'allowable shear stress in the direction of V
  Private mPvAllow As Double '                           'allowable shear load in the direction of V

  'particular values for tubular section
  Private mPcxSafe As Double '                           'allowable axial load (section 6.2.2)
  Private mPtension As Double '                          '   allowable tension load
  Private mPcysafe As Double '                           'allowable axial load (section 6.2.2)
  Private mMbx As Double '                               'allowable bending moment x-direction
  Private mMby As Double '                               'allowable bending moment y-direction
  Private mfac_Fex_warn as Boolean '                     'TRUE if warning required on fa/Fex
  Private mfac_Fey_warn As Boolean '                     'TRUE if warning required on fa/Fey
  'hydrostatic variables
  Private mWaveL As Single '                             'wave length (cylindrical cross sections)
  Private mWaveH As Single '                             'wave height, not wave crest height
  Private mSWD As Single '                               'still water depth
  Private mMemberDepth As Single
  Private mRingSpacing As Single '                                                         'ring spacing (cylindrical cross sections)
  Private mRingType As String '                                                           'ring on inside or outside of shell (cylindrical cross sections)
  Private mRingTf As Single '                          'Flange thickness to calculate ring I
  Private mRingtw As Single '                          'web of ring thickness to calculate ring I
  Private mRingWebD As Single '                                                           'web depth of hoop ring (cylindrical cross sections)
  Private mRingBf As Single '                          'Flange width to calculate ring I
  Private mApplyAPIhydro As Boolean '                  'APIhydro to cylindrical cross sections
  Private mAddHydroEndForce As Boolean
  Private mSFx As Double '                             'Safety factor in x-direction calculated within subroutine to compare lowest SF to SFh (cylindrical cross sect)
  Private mFhe As Double '                             'elastic hoop buckling stress
  Private mFhc As Double '                             'critical hoop buckling stress
  Private mHz as Double

  'ring outputs
  Private mRingIreq As Double 'Required moment of inertia of hoop ring (cylindrical cross sections)
  Private mRingI As Double '                      'Moment of inertia of hoop ring (cylindrical cross sections)
  Private mRingWeight As Double

  Private mIR3 As Single '                                'interaction ratios: combined
  Private mIR1 As Single '                                'interaction ratios: axial compression/tension
  Private mIR2 As Single '                                'interaction ratios: bending
  Private mIR4 As Single
  Private mIR7 As Single
  Private mIR5 As Single
  Private mIR6 As Single
  Private mIR8 As Single
  Private mIR10 As Single
  Private mIR20 As Single '                         'ring Ireq/I
  Private mcErrors As new collection
  Private mcWarnings As new collection

  Private mFbxeqn As String
  Private mFbyeqn As String
  Private mFcyeqn As String
  Private mFcxeqn As String
  Private mFveqn As String

  Private mCalcDetails As String                           'output

  Private mTitle As String = "Code check to API RP 2A-WSD : 22nd Ed, 2014"

  ''' <summary>
  ''' E and G are in ksi; both fit in Short because they are below 32767.
  ''' </summary>
  Const mE_young As Short = 29000
  Const mGshear As Short = 11200
  Const mPi As Double = 3.14159265
  'output units variables
  Private mUnits As String
  Private mcvL As Single = 1
  ''' <summary>
  ''' Hydrostatic lengths are held in inches and reported in feet by this factor.
  ''' </summary>
  Private mcvLhyd As Single = 1/12
  Private mcvA As Single = 1
  Private mcvP As Single = 1
  Private mcvF As Single = 1
  Private mcvM As Single = 1
  Private mcvW As Single = 1
  Private mUnitLength As String = "in"
  Private mUnitHydroLength As String = "ft"
  Private mUnitPressure As String = "ksi"


  ReadOnly Property title() As String
    Get
      Return mTitle
    End Get
  End Property
  WriteOnly Property InputUnits() As String
    Set(ByVal value As String)
      mUnits = UCase(value)
      Dim cv As New cCodeUnitConvert
      Dim s = UCase(mUnits)
      ' Any value other than "US", in any case, selects metric factors. Inputs still go in as kips
      ' and inches; only the outputs are converted.
      Select Case s
        Case "US"
          mcvL = 1
          mcvA = 1
          mcvP = 1
          mcvF = 1
          mcvM = 1
          mcvW = 1
          mcvLhyd = 1 / 12
          mUnitLength = "in"
          mUnitHydroLength = "ft"
          mUnitPressure = "ksi"
        Case Else
          mcvL = cv.inch_mm
          mcvA = cv.inch2_mm2
          mcvP = cv.kip_kN
          mcvF = cv.ksi_MPa
          mcvM = cv.kipin_kNm
          mcvLhyd = cv.inch_metre
          ' This factor turns the ring weight from pounds into kilograms.
          mcvW = 0.454
          mUnitLength = "mm"
          mUnitHydroLength = "m"
          mUnitPressure = "MPa"
      End Select

    End Set
  End Property

  WriteOnly Property Section() As cSectionProperties
    Set(ByVal value As cSectionProperties)
      mS = value
    End Set
  End Property
  'section dimension, stress and loads
  ReadOnly Property YoungsModulus() As Single
    Get
      Return mE_young
    End Get
  End Property
  ''' <summary>
  ''' The setter stores the value unchanged as ksi, but the getter multiplies by mcvF. In metric
  ''' mode, reading back gives MPa rather than the value written.
  ''' </summary>
  Property Fy() As Single
    Get
      Return mFy * mcvF
    End Get
    Set(ByVal value As Single)
      mFy = value
    End Set
  End Property
  WriteOnly Property Pax As Double
    Set(value As Double)
      mPax = value
    End Set
  End Property
  WriteOnly Property Mxx As Double
    Set(value As Double)
      mMx = value
    End Set
  End Property
  WriteOnly Property Myy As Double
    Set(value As Double)
      mMy = value
    End Set
  End Property
  WriteOnly Property Vy As Double
    Set(value As Double)
      mVy = value
    End Set
  End Property
  'stress
  WriteOnly Property AllowableSF() As Single
    Set(ByVal value As Single)
      mAllowSF = value  'Safety Factor for Allowable Stresses
    End Set
  End Property
  WriteOnly Property AddHydrostaticEndForce As Boolean
    Set(value As Boolean)
      mAddHydroEndForce = value
    End Set
  End Property
  WriteOnly Property ApplyAPIhydrostatic As Boolean
    Set(value As Boolean)
      mApplyAPIhydro = value
    End Set
  End Property
  'hydrostatic
  WriteOnly Property WaveLength() As Single
    Set(ByVal value As Single)
      mWaveL = value
    End Set
  End Property
  WriteOnly Property WaveHeight() As Single
    Set(ByVal value As Single)
      mWaveH = value
    End Set
  End Property
  WriteOnly Property StillWaterDepth() as Single
    Set(byval value As single)
      mSWD = value
    End Set
  End Property
  WriteOnly Property MemberDepth() As Single
    Set(value As Single)
      mMemberDepth = value
    End Set
  End Property
  WriteOnly Property RingSpacing() As Single
    Set(ByVal value As Single)
      mRingSpacing = value
    End Set
  End Property
  WriteOnly Property RingType() As String
    Set(ByVal value As String)
      mRingType = value
    End Set
  End Property
  WriteOnly Property RingWebT() As Single
    Set(value As Single)
      mRingtw = value
    End Set
  End Property
  WriteOnly Property RingWebD() As Single
    Set(value As Single)
      mRingWebD = value
    End Set
  End Property
  WriteOnly Property RingFlangeT() As Single
    Set(value As Single)
      mRingTf = value
    End Set
  End Property
  WriteOnly Property RingFlangeB() As Single
    Set(value As Single)
      mRingBf = value
    End Set
  End Property

  'end forces
  WriteOnly Property Lb() As Single
    Set(ByVal value As Single)
      mLb = value
    End Set
  End Property
  WriteOnly Property Lcolx() As Single
    Set(ByVal value As Single)
      mLcolx = value
    End Set
  End Property
  WriteOnly Property Lcoly() As Single
    Set(ByVal value As Single)
      mLcoly = value
    End Set
  End Property
  WriteOnly Property Cb() As Single
    Set(ByVal value As Single)
      mCb = value
    End Set
  End Property
  WriteOnly Property Cmx() As Single
    Set(ByVal value As Single)
      mCmx = value
    End Set
  End Property
  WriteOnly Property Cmy() As Single
    Set(ByVal value As Single)
      mCmy = value
    End Set
  End Property

  'actual results
  ReadOnly Property FbxActual() As Double
    Get
      Return mfbx * mcvF
    End Get

  End Property
  ReadOnly Property FbyActual() As Double
    Get
      Return mfby * mcvF
    End Get
  End Property
  ReadOnly Property FcActual() As Double
    Get
      Return mfac * mcvF
    End Get
  End Property
  ReadOnly Property FvyActual() As Double
    Get
      Return mFv * mcvF
    End Get
  End Property
  ReadOnly Property FhActual As Double
    Get
      Return mfh * mcvF
    End Get
  End Property
  ReadOnly Property Headz() As Double
    Get
      Return mHz * mcvLhyd
    End Get
  End Property
  ReadOnly Property FbxAllow() As double
    Get
      Return mFbxAllow * mcvF
    End Get
  End Property
  ReadOnly Property FbyAllow As Double
    Get
      Return mFbyAllow * mcvF
    End Get
  End Property
  Readonly Property FcxAllow As Double
    Get
      Return mFacx * mcvF
    End Get
  End Property
  ReadOnly Property FcyAllow As Double                'safe axial stress for combined stress checks
    Get
      Return mFacy * mcvF
    End Get
  End Property
  ReadOnly Property FvyAllow() As Double
    Get
      Return mFvAllow * mcvf
    End Get
  End Property

  ReadOnly Property Ptension() As Double
    Get
      Return mPtension * mcvP
    End Get
  End Property
  ReadOnly Property PcxSafe() As Double
    Get
      Return mPcxSafe * mcvP
    End Get
  End Property
  ReadOnly Property PcySafe() as Double
    Get
      Return mPcysafe * mcvP
    End Get
  End Property
  Readonly Property Pvy() As Double
    Get
      Return mPvAllow * mcvP
    End Get
  End Property
  ReadOnly Property Mbx() As Double
    Get
      Return mMbx * mcvM
    End Get
  End Property
  ReadOnly Property Mby() As Double
    Get
      Return mMby * mcvM
    End Get
  End Property
  ReadOnly Property fa_Fex_Warning as Boolean
    get
      return mfac_Fex_warn
    End Get
  End Property
  ReadOnly Property fa_Fey_Warning as Boolean
    get
      return mfac_Fey_warn
    End Get
  End Property
  'stress equation used
  ReadOnly Property FbxEqn As String
    Get
      Return mFbxeqn
    End Get
  End Property
  ReadOnly Property FbyEqn As String
    Get
      Return mFbyeqn
    End Get
  End Property
  ReadOnly Property FcxEqn As String
    Get
      Return mFcxeqn
    End Get
  End Property
  ReadOnly Property FcyEqn As String
    Get
      Return mFcyeqn
    End Get
  End Property
  ReadOnly Property FvEqn As String
    Get
      Return mFveqn
    End Get
  End Property


  'ring data
  ReadOnly Property RingWeight() As Double
    Get
      Return mRingWeight * mcvW
    End Get
  End Property
  ReadOnly Property WarningsCollection() As Collection
    Get
      Return mcWarnings
    End Get
  End Property
  ReadOnly Property ErrorsCollection() As Collection
    Get
      Return mcErrors
    End Get
  End Property
  ReadOnly Property ir1() As Single
    Get
      Return mIR1
    End Get
  End Property
  ReadOnly Property ir2() As Single
    Get
      Return mIR2
    End Get
  End Property
  ReadOnly Property ir3() As Single
    Get
      Return mIR3
    End Get
  End Property
  ReadOnly Property ir4() As Single
    Get
      Return mIR4
    End Get
  End Property
  ReadOnly Property ir5 As Single
    Get
      Return mIR5
    End Get
  End Property
  ReadOnly Property ir6 As Single
    Get
      Return mIR6
    End Get
  End Property
  ReadOnly Property IR7 as Single
    Get
      Return mIR7
    End Get
  End Property
  ReadOnly Property IR8 As Single
    Get
      Return mIR8
    End Get
  End Property

  ReadOnly Property ir10() As Single
    Get
      Return mIR10
    End Get
  End Property
  ReadOnly Property ir20() As single
    Get
      Return mIR20
    End Get
  End Property
  'output
  ReadOnly Property CalculationDetails() As String
    Get
      Return mCalcDetails
    End Get
  End Property

  'Object Method
  Sub Codecheck()
    ' Section, loads, lengths, factors and units must all be set first. Section3_2 sets Fxc, Fxe,
    ' SFx and Fb, which both combined-stress paths read. Section3_2_5 sets fh, Fhe and Fhc, so it
    ' must run before Section3_3_Hydro.
    Dim s As String
    'CALCULATIONS STARTS HERE

    AddCalcDetails(mTitle)

    s = "Units are: " + mUnits
    AddCalcDetails(s )

    ' mUnits was uppercased on input, so "us" also matches here.
    if mUnits ="US" then
      s = "Units used here are kips, inch. Moments are kip-in"
      AddCalcDetails(s )
    End if

    'design axial and bending loads at member ends
    s = "Design loads"
    AddCalcDetails(s)
    s= "Pax = " + Format(mPax * mcvP, "0.00")
    AddCalcDetails(s)
    s = "Mx = " + Format(mMx * mcvM, "0.00")
    AddCalcDetails(s)
    s = "My = " + Format(mMy * mcvM, "0.00")
    AddCalcDetails(s)
    s = "V = " + Format(mVy * mcvP, "0.00")
    AddCalcDetails(s)
    s = "Section = " + mS.UserDescription + "  Fy=" + Format(mFy * mcvF, "0")
    AddCalcDetails(s)
    s = ""
    AddCalcDetails(s)

    'calculate axial/bending/shear stresses on member given the axial and bending loads and member section - STANDARD ROUTINE!
    CalcSectionStresses()
    'Allowable axial, shear and bending stresses for a tubular section - API WSD Section 3.2 - 22nd Edition
    Section3_2()
    Section3_2_4()

    If mApplyAPIhydro = True Then
      'hydrostatic pressure and ring stiffener design
      Section3_2_5()
      Section3_3_Hydro()
    Else
      Section3_3_1()
    End If

    ' The tube is symmetric, so the y allowable moment is taken equal to x, both from Zxx.
    mMbx = mFbxAllow * mS.Zxx
    mMby = mMbx

  End Sub 'Codecheck

  Private Function GetFbAllow() As double
    'calculates allowable bending compression stress
    Dim lambda As Double = mS.depth / mS.tweb
    Dim fb_allow As Double
    If lambda < 1500 / mFy Then
      fb_allow = 0.75 * mFy
      mFbxeqn = "(6.6)"
    ElseIf lambda < 3000 / mFy Then
      fb_allow = (0.84 - (1.74 * mFy * mS.depth) / (29000 * mS.tweb)) * mFy
      mFbxeqn = "(6.7)"
    ElseIf lambda <= 300 Then
      fb_allow = (0.72 - (0.58 * mFy * mS.depth) / (29000 * mS.tweb)) * mFy
      mFbxeqn = "(6.8)"
    Else
      ' Above D/t 300 the message is shown and an error is recorded, so no valid allowable is
      ' returned.
      MsgBox("Fall through in GetFbAllow, CHS", , "ERROR")
      AddError("D/t > 300, allowable bending stress not defined. Invalid result")
    End If
    GetFbAllow = fb_allow

  End Function

  Private Sub Section3_2()
    Dim ss As String
    Dim lambda As Double = mS.depth / mS.tweb

    ss = "6.2 Allowable stresses   ( D/t = " & Format(lambda, "0.00") & ")"
    AddCalcDetails(ss)

    '6.2.1 Unit Stresses in the Absence of Bending
    '   6.2.1.1 Axial tension
    ss = "6.2.1 Axial tension"
    AddCalcDetails(ss)
    ' Every allowable in this class carries the same mAllowSF multiplier, starting with 0.6 Fy
    ' here.
    mfat = 0.6 * mFy * mAllowSF
    mPtension = mfat * mS.Area 'Readonly Property
    '6.2.2 Axial compression - non buckling
    '   6.2.2.2 Columns Other than Multiplanar latticed Columns
    ss = "Ft = " & Format(mfat * mcvF, "0.00")
    AddCalcDetails(ss)
    ss = "Ptension = " & Format(mPtension * mcvP, "0.00") & vbCrLf
    AddCalcDetails(ss)

    ss = "6.2.2 Axial compression"
    AddCalcDetails(ss)
    ' Fxe falls as D/t rises. Fxc equals Fy up to D/t 60; D/t = 80 gives 1.64 - 0.23*80^0.25,
    ' about 0.952 Fy.
    mFxe = 17400 * mS.tweb / mS.Depth
    If lambda <= 60 Then
      mFxc = mFy
    Else
      mFxc = mFy * (1.64 - 0.23 * lambda ^ 0.25)
    End If
    'mFxc = Minimum elastic or inelastic buckling stress of cylinder acting alone
    ss = "6.4  Fxe = " & Format(mFxe * mcvF, "0.00") & "    Fxc = " & Format(mFxc * mcvF, "0.00")
    AddCalcDetails(ss)
    Dim Cc As Double                            'limit of the slenderness ratio dividing elastic and inelastic behavior
    Dim Fc As Double                            'allowable axial stress
    Dim j As Double
    Dim m As Double
    Dim fcx As Double
    Dim fcy As Double
    Dim fob As Double
    Dim sb As Double
    Dim sb_y As Double

    ' Fc is the smaller of Fxe and Fxc and never exceeds Fy.
    If lambda > 60 Then
      If mFxe < mFxc Then Fc = mFxe Else Fc = mFxc
      If Fc > mFy Then Fc = mFy
    Else
      Fc = mFy
    End If

    ' Cc depends on Fc, not directly on Fy. Fc = 50 gives sqrt(2*pi^2*29000/50), about 107.
    Cc = Math.Sqrt((2 * mPi ^ 2 * mE_young) / Fc)
    ss = "Cc = " & Format(Cc, "0.00")
    AddCalcDetails(ss)


    ss = "Lx/rx " & Format((mLcolx / mS.rxx), "0.00")
    AddCalcDetails(ss)
    ss = "Ly/ry " & Format((mLcoly / mS.ryy), "0.00")
    AddCalcDetails(ss)

    If ((mLcolx / mS.rxx) < Cc) Then
      mFcxeqn = "(6.2)"
      ' A zero length gives fob = 0, so sb = 5/3 and Facx = 0.6*Fc*mAllowSF.
      If (mLcolx > 0.0) Then fob = (mLcolx / mS.rxx) / Cc Else fob = 0.0
      fcx = (1 - fob ^ 2 / 2) * Fc
      sb = (5 / 3 + 3 / 8 * fob - fob ^ 3 / 8)
      mFacx = (fcx * mAllowSF) / (sb)
      ss = "Facx = " & Format(mFacx * mcvF, "0.00") & "   (6.2)"
      AddCalcDetails(ss)
      ' j rises from 5/3 at zero slenderness to 5/3 + 1/4 = 23/12 at KL/r = Cc. That matches the
      ' constant in the Euler branch, so the safety factor is continuous.
      j = 5 / 3 + 1 / 4 * Math.Sin((mLcolx / mS.rxx) / Cc * mPi / 2)
    Else
      mFcxeqn = "(6.3)"
      ' In the elastic range the allowable depends only on E and slenderness, not on Fy.
      mFacx = (((12 * mPi ^ 2 * mE_young) / (23 * (mLcolx / mS.rxx) ^ 2)) * mAllowSF) '      - Euler
      ss = "Facx = " & Format(mFacx * mcvF, "0.00") & "   (6.3)"
      AddCalcDetails(ss)
      j = 1.9166666666666666666666 '  23/12
    End If

    If ((mLcoly / mS.ryy) < Cc) Then
      mFcyeqn = "(6.2)"
      If (mLcoly > 0.0) Then fob = (mLcoly / mS.ryy) / Cc Else fob = 0.0
      fcy = (1 - fob ^ 2 / 2) * Fc
      sb_y = (5 / 3 + 3 / 8 * fob - fob ^ 3 / 8)
      mFacy = (fcy * mAllowSF) / (sb_y) 'safe axial stress for combined stress checks
      ss = "Facy = " & Format(mFacy * mcvF, "0.00") & "   (6.2)"
      AddCalcDetails(ss)
      m = 5 / 3 + 1 / 4 * Math.Sin((mLcoly / mS.ryy) / Cc * mPi / 2)
    Else
      mFcyeqn = "(6.3)"
      mFacy = (((12 * mPi ^ 2 * mE_young) / (23 * (mLcoly / mS.ryy) ^ 2)) * mAllowSF)     ' - Euler
      ss = "Facy = " & Format(mFacy * mcvF, "0.00") & "   (6.3)"
      AddCalcDetails(ss)
      m = 1.9166666666666666666666 '  23/12
    End If


    'determine safety factor against buckling in both x and y directions
    If j < m Then mSFx = j Else mSFx = m

    ss = "SFx for (6.29) = " & Format(mSFx, "0.00")
    AddCalcDetails(ss)
    ss = ""
    AddCalcDetails(ss)

    ss = "6.2.3 Bending"
    AddCalcDetails(ss)
    mFbxAllow = (GetFbAllow() * mAllowSF) 'Readonly Property
    ' One bending allowable serves both axes; only mFbxeqn records the equation used.
    mFbyAllow = mFbxAllow
    ss = "Fb = " & Format(mFbxAllow * mcvF, "0.00") & "    " & mFbxeqn & vbCrLf
    AddCalcDetails(ss)

    mPcxSafe = (mFacx * mS.Area)                     'ReadOnly  Property
    mPcysafe = (mFacy * mS.Area)                     'Readonly Property

  End Sub

  Private Sub CalcSectionStresses()      'Shear stresses calculated later
    'calculate axial and bending stresses from the loads on the member
    mfbx = mMx / mS.Zxx
    mfby = mMy / mS.Zyy
    mfac = mPax / mS.Area
    Dim ss As String
    ss = "Axial and bending section stresses"
    AddCalcDetails(ss)
    ss = "fa  = " & Format(mfac * mcvF, "0.00")
    AddCalcDetails(ss)
    ss = "fby = " & Format(mfby * mcvF, "0.00")
    AddCalcDetails(ss)
    ss = "fbz = " & Format(mfbx * mcvF, "0.00") & vbCrLf
    AddCalcDetails(ss)
  End Sub

  Public Sub Section3_2_4()
    Dim ss As String

    ss = "6.2.4 Shear"
    AddCalcDetails(ss)

    Dim ASW As Double                            'shear area of a tubular cross-section, ASW = 0.5 * A
    ' Half the gross area is used as the shear area, so Pvy = 0.5*A*0.4*Fy*mAllowSF.
    ASW = 0.5 * mS.Area
    mFv = mVy / ASW
    mFvAllow = 0.4 * mFy * mAllowSF
    mPvAllow = ASW * mFvAllow
    mIR10 = mFv / mFvAllow
    ss = "fv = " & Format(mFv * mcvF, "0.00") & "  Fvallow = " & Format(mFvAllow * mcvF, "0.00")
    AddCalcDetails(ss)
    ss = "fv/Fv = " & Format(mIR10, "0.00") & vbCrLf
    AddCalcDetails(ss)
    ' The cap is applied after the report line, so the report can show a larger ratio than ir10.
    If mIR10 > 99.99 Then mIR10 = 99.99
  End Sub

  Private Sub Section3_3_1()
      Dim ss As String
      ss = "6.3 Combined stresses"
      AddCalcDetails(ss)

      Dim  fcy As Double
      Dim fcx As Double
      Dim fcr As Double
      Dim fbx_max As Double
      Dim fby_max As Double
      ' Pax of exactly zero takes the compression branch. The tension branch does not touch IR4 to
      ' IR6 or the fa/F'e flags, so they keep values from an earlier call.
      If mPax < 0 Then
        ss = "6.3.3 tension and bending "
        AddCalcDetails(ss)
        ' mfac is negative in tension, so the sign flip makes IR1 positive.
        mIR1 = -1 * mfac / mfat
        ' Bending in both axes is combined as a vector resultant and compared with the single Fb.
        mIR2 = Math.Sqrt(mfbx ^ 2 + mfby ^ 2) / mFbxAllow
        mIR3 = mIR1 + mIR2
        ss = "(6.21)  " & format(mIR1, "0.000") & " + " & format(mIR2, "0.000") & " = " & Format(mIR3, "0.000")
        AddCalcDetails(ss)

        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
      Else
        ss = "6.3.2 Compression and bending "
        AddCalcDetails(ss)
        ' The governing axial allowable is the smaller of the two axes.
        If mFacx < mFacy Then
          fcr = mFacx
        Else
          fcr = mFacy
        End If

        mIR1 = mfac / (0.6 * mFy * mAllowSF)
        mIR2 = Math.Sqrt(mfbx ^ 2 + mfby ^ 2) / mFbxAllow
        mIR3 = mIR1 + mIR2
        ss = "(6.21), " & format(mIR1, "0.000") & " + " & format(mIR2, "0.000") & " = " & Format(mIR3, "0.000")
        AddCalcDetails(ss)

        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99

        ' fcx and fcy here are ratios fa/F'e, not stresses. A zero length gives a zero ratio, so
        ' the amplified bending reduces to Cm*fb.
        If mLcolx > 0.0 Then
          fcx = mfac / (((12 * mPi ^ 2 * mE_young) / (23 * (mLcolx / mS.rxx) ^ 2)) * mAllowSF)
        Else
          fcx = 0.0
        End If
        If mLcoly > 0.0 Then
          fcy = mfac / (((12 * mPi ^ 2 * mE_young) / (23 * (mLcoly / mS.ryy) ^ 2)) * mAllowSF)
        Else
          fcy = 0.0
        End If

        mfac_Fex_warn = false
        mfac_Fey_warn = false
        ' Above fa/Fa = 0.15 the amplified check (6.23) applies; otherwise the plain sum (6.22)
        ' applies.
        If (mfac / fcr > 0.15) Then
            mIR4 = mfac / fcr
            ' At a ratio of 1 or more, the amplifier Cm/(1 - ratio) is infinite or negative.
            ' Nonzero bending then raises an error and the 999 marker; zero bending
            ' only raises a warning and contributes nothing.
            If fcx >= 1 Then
                mfac_Fex_warn = true
                If mfbx <> 0 Then
                    fbx_max = 999
                  'error message is produced here for the calculations
                  ss = "fa / F'ex > 1  (6.23). Invalid result"
                  AddError(ss)
                  ss = "ERROR (6.23), fa/F'ex > 1. Invalid result"
                  AddCalcDetails(ss)
                Else
                    fbx_max = 0
                  ss = "fa / F'ex > 1  (6.23)"
                  AddWarning(ss)
                End If

            Else
                fbx_max = (mCmx * mfbx) / (1 - fcx)
            End If

            If fcy >= 1 Then
                mfac_Fey_warn = true
                If mfby <> 0 Then
                    fby_max = 999
                  'error message is produced here for the calculations
                  ss = "fa / F'ey > 1  (6.23). Invalid result"
                  AddError(ss)
                  ss = "ERROR (6.23), fa/F'ey > 1. Invalid result"
                  AddCalcDetails(ss)
                Else
                    fby_max = 0
                  ss = "fa / F'ey > 1  (6.23)"
                  AddWarning(ss)
                End If

            Else
                fby_max = (mCmy * mfby) / (1 - fcy)
            End If
            ' The 999 marker forces IR5 to 99 instead of being used as a stress.
            If fbx_max = 999 Or fby_max = 999 Then 'for infinity =99
                mIR5 = 99
            Else
                mIR5 = Math.Sqrt((fbx_max ^ 2 + fby_max ^ 2)) / mFbxAllow
            End If

            mIR6 = mIR4 + mIR5
          ss = "(6.23), " & format(mIR4, "0.000") & " + " & format(mIR5, "0.000") & " = " & Format(mIR6, "0.000")
          AddCalcDetails(ss)
        Else
            mIR4 = mfac / fcr
            mIR5 = Math.Sqrt((mfbx ^ 2 + mfby ^ 2)) / mFbxAllow
            mIR6 = mIR4 + mIR5
          ss = "(6.22), " & format(mIR4, "0.000") & " + " & format(mIR5, "0.000") & " = " & Format(mIR6, "0.000")
          AddCalcDetails(ss)
        End If
        ' These caps come after the report lines, so the report shows unclamped values.
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        If mIR4 > 99.99 Then mIR4 = 99.99
        If mIR5 > 99.99 Then mIR5 = 99.99
        If mIR6 > 99.99 Then mIR6 = 99.99
      End If
  End Sub

  Private Sub AddCalcDetails(ByRef s As String)
    mCalcDetails = mCalcDetails + s + vbCrLf
  End Sub

  'NEW CODE FOR CYLINDRICAL CROSS SECTIONS
  'SECTION 3-2.5 HYDROSTATIC PRESSURE AND RING STIFFENING DESIGN
  Private Sub Section3_2_5()
    dim s as string
    AddCalcDetails("6.2.5 Hydrostatic Pressure")
    Dim Pressure As Double
    Section3_2_5a(pressure)
    ' Hoop stress fh = p*D/(2t). For example, p = 0.05 ksi with D/t = 60 gives 1.5 ksi.
    mfh = (pressure * mS.Depth / (2 * mS.tweb))
    s = "fh (" & mUnitPressure & ") = " & Format(mfh * mcvF, "0.00") & vbCrLf
    AddCalcDetails(s)

    Section3_2_5b()
    ' Ring design runs only when both web thickness and web depth are positive. Otherwise ring I,
    ' required I, weight and ir20 keep their earlier values.
    If mRingtw > 0 And mRingWebD > 0 Then Section3_2_5c()
  End Sub 'Section3_2_5

  'CYLINDRICAL CROSS SECTIONS
  Private Sub Section3_2_5a(ByRef Pressure As Double)
      'calculate Hz target, long wave hydrostatic pressure (API equation, includes wave profile and still water depth
      Dim mCoshA As Double
      Dim mCoshB As Double
      Dim k As Double
      Dim l As Double
      'coshA /coshB * H/2
      AddCalcDetails("6.2.5.2 Design hydrostatic head")
      ' With no wave length, the head is the static depth only. Otherwise Hz = z +
      ' H/2*cosh(k(d-z))/cosh(kd). At z = 0 the ratio is 1 and Hz = H/2; deep members tend towards
      ' Hz = z.
      If mWaveL > 0 Then
          k = (2 * Math.Pi) / mWaveL
          l = k * (mSWD - mMemberDepth)
          Dim m As Double
          m = k * mSWD
          ' On an error, control jumps to L0, shows the message and returns without setting
          ' Pressure. The caller's zero then gives fh = 0.
          On Error GoTo L0
          mCoshA = (Math.Exp(l) + Math.Exp(-l)) / 2
          mCoshB = (Math.Exp(m) + Math.Exp(-m)) / 2
          mHz = mMemberDepth + (mWaveH / 2) * (mCoshA / mCoshB)             'CylindricalCrossSection
          On Error GoTo 0
      Else
          mHz = mMemberDepth
      End If
    'hz is the design hydrostatic head (varies with member to member)
    Dim Pw As Double = 64 / 1728000           'kip/inch3
    Pressure = Pw * mHz
    Dim ss As String

    ss = "Still water depth, d (" & mUnitHydroLength & ") = " & Format(mSWD * mcvLhyd, "0.0") & "   member depth, z (" & mUnitHydroLength & ")= " & Format(mMemberDepth * mcvLhyd, "0.0")
    AddCalcDetails(ss)

    ss = "Hw (" & mUnitHydroLength & ")= " & Format(mWaveH * mcvLhyd, "0.0") & "   wave L (" & mUnitHydroLength & ")= " & Format(mWaveL * mcvLhyd, "0.0")
    AddCalcDetails(ss)

    ss ="Hz (" & mUnitHydroLength & ")= " & Format (mHz * mcvLhyd, "0.00") & "   pressure (" & mUnitPressure & ")= " & Format(Pressure * mcvF, "0.00") 
    AddCalcDetails(ss)
    Exit Sub
L0:  MsgBox("Wave data inconsistant (length too short)", vbCritical, "ERROR")
  End Sub 'Section3_2_5a
  'CYLINDRICAL CROSS SECTIONS
  Private Sub Section3_2_5b()
      Dim ss As String
      AddCalcDetails("6.2.5.3 Hoop buckling stress")
      Dim Ch As Double                                       'collapse coefficient
      Dim m As Double
      ' r is D/t here, so 0.44/r below is 0.44*t/D.
      Dim r As Double = mS.Depth / mS.tweb
      ' Without rings, m is set to 1.6*D/t so the unstiffened band Ch = 0.44*t/D applies.
      If mRingSpacing <= 0 Then
          m = 1.6 * r
      Else
          ' m = (L/D)*sqrt(2D/t). For example, L = 96, D = 48, t = 1 gives 2*sqrt(96), about 19.6.
          m = (mRingSpacing / mS.Depth) * (((2 * mS.Depth) / mS.tweb) ^ 0.5)
      End If

      If m < 1.5 Then
          Ch = 0.8
      ElseIf 1.5 <= m And m < 3.5 Then
          Ch = (0.755 / (m - 0.559))
      ElseIf 3.5 <= m And m < 0.825 * r Then
          Ch = (0.736 / (m - 0.636))
      ElseIf 0.825 * r <= m And m < 1.6 * r Then
          Ch = (0.44 / r) + (0.21 * r ^ 3 / m ^ 4)
      ElseIf m >= 1.6 * r Then
          Ch = (0.44 / r)
      Else
          MsgBox("fallthrough in Allowable_stresses, M")
      End If
      'elastic critical stress Fhe = 2 Ch E t/D
      mFhe = 2 * Ch * mE_young * mS.tweb / mS.Depth
      'critical hoop compression stress
      If (mFhe <= 0.55 * mFy) Then
          mFhc = mFhe
      ElseIf (0.55 * mFy < mFhe And mFhe <= 1.6 * mFy) Then
          mFhc = 0.45 * mFy + 0.18 * mFhe
      ElseIf (1.6 * mFy < mFhe And mFhe < 6.2 * mFy) Then
          mFhc = 1.31 * mFy / (1.15 + (mFy / mFhe))
      ElseIf (mFhe > 6.2 * mFy) Then
          mFhc = mFy
      Else
          MsgBox("Fallthrough in Allowable_stresses, Fhc")
      End If
    ss = "Ch = " & Format(Ch, "0.0000") & "     M = " & Format(m, "0.00")
    AddCalcDetails(ss)
      ss = "Fhe = " & Format(mFhe * mcvF, "0.00")
      AddCalcDetails(ss)
      ss = "Fhc = " & Format(mFhc * mcvF, "0.00") & vbCrLf
      AddCalcDetails(ss)
  End Sub 'Section3_2_5b

  'CYLINDRICAL CROSS SECTIONS
  Private Sub Section3_2_5c()
      '6.2.5.4 Ring design
      Dim ss As String
      Dim width As Double                                                          'shell width used in ring stiffener calcs
      Dim area_wall As Double
      Dim area_ringw As Double
      Dim area_ringb As Double
      Dim s_wall As Double
      Dim s_ringwb As Double
      Dim ybar As Double
      Dim I_wall As Double
      Dim I_ringwb As Double
      Dim I_ringw As Double
      Dim I_ringb As Double

      Dim I_ringb_size As Double

      AddCalcDetails("6.2.5.4 Ring design")
      ss = "web depth = " & Format(mRingWebD * mcvL, "0.00") & "    web thickness = " & Format(mRingtw * mcvL, "0.00")
      AddCalcDetails(ss)
      ss = "flange width = " & Format(mRingBf * mcvL, "0.00") & "    flange thickness = " & Format(mRingTf * mcvL, "0.00")
      AddCalcDetails(ss)

      ' Effective shell width is 1.1*sqrt(D*t); D = 48, t = 1 gives about 7.62. It is then capped
      ' at the ring spacing.
      width = 1.1 * Math.Sqrt(mS.Depth * mS.tweb)
      ss = "calculated shell width = " & Format(width * mcvL, "0.0")
      AddCalcDetails(ss)

      If width > mRingSpacing Then width = mRingSpacing
      ss = "shell width used = " & Format(width * mcvL, "0.0") & "   (<=ring spacing/2)"
      AddCalcDetails(ss)

      ' Positions are measured from the shell face away from the ring. The wall spans 0 to t, the
      ' web t to t+hw, and the flange lies beyond the web. The first moments and offsets below
      ' rely on this layout.
      area_wall = width * mS.tweb
      area_ringw = mRingtw * mRingWebD
      area_ringb = mRingBf * mRingTf

      s_wall = width * mS.tweb ^ 2 / 2
      s_ringwb = area_ringw * (mRingWebD / 2 + mS.tweb) + area_ringb * (mS.tweb + mRingWebD + mRingTf / 2)
      'distance from the wall face to the ring centroid
      ybar = ((s_wall + s_ringwb) / (area_wall + area_ringw + area_ringb))
      Debug.Print("ring area = " & area_wall + area_ringw + area_ringb & "   xbar = " & ybar)

      I_wall = (width * mS.tweb ^ 3 / 12) + width * mS.tweb * (ybar - mS.tweb / 2) ^ 2
      I_ringw = mRingtw * mRingWebD ^ 3 / 12
      I_ringwb = mRingtw * mRingWebD * ((mRingWebD / 2 + mS.tweb) - ybar) ^ 2
      I_ringb = mRingBf * mRingTf ^ 3 / 12
      I_ringb_size = mRingBf * mRingTf * ((mRingTf / 2 + mRingWebD + mS.tweb) - ybar) ^ 2
      Debug.Print("wall I = " & Format(I_wall, "0.00"))
      Debug.Print("web I = " & Format(I_ringw + I_ringwb, "0.00"))
      Debug.Print("flange I = " & Format(I_ringb + I_ringb_size, "0.00"))
      mRingI = I_wall + I_ringw + I_ringwb + I_ringb + I_ringb_size
      Dim Dnew As Double
      ' Only "EXT", in any case, counts as an external ring. Any other RingType uses the full D.
      If UCase(mRingType) = "EXT" Then
          ' For an external ring the diameter is taken to the ring centroid: D - 2t + 2*ybar.
          Dnew = (mS.Depth - (2 * mS.tweb)) + (2 * ybar)
          ' Required I = t*Ls*D^2*Fhe/(8E). A zero ring spacing gives zero required I.
          mRingIreq = (0.125 * mS.tweb * mRingSpacing * Dnew ^ 2 * mFhe) / mE_young
          Debug.Print("Dnew = " & Format(Dnew, "0.00"))
      Else
          mRingIreq = (0.125 * mS.tweb * mRingSpacing * mS.Depth ^ 2 * mFhe) / mE_young
      End If
      ss = "Ring I = " & Format(mRingI * mcvL ^ 4, "0.00E+00")
      AddCalcDetails(ss)
      ss = "Required ring Ic = " & Format(mRingIreq * mcvL ^ 4, "0.00E+00")
      AddCalcDetails(ss)
      mIR20 = mRingIreq / mRingI
      ss = "Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00")
      AddCalcDetails(ss)
      If mIR20 > 99.99 Then mIR20 = 99.99

      Dim Ring_length As Double 'fiber length of the ring from the top to bottom
      Dim Qstat As Double
      Dim Dr As Double
      Dim Ring_Flange_length_area As Double
      Dim Ring_Flange_length As Double

      'ring weight calcs
      Qstat = 0.291 'formula for circular shape
      If UCase(mRingType) = "EXT" Then
          ' Web and flange volumes use centreline diameters: D ± hw for the web and D ± (2hw + tf)
          ' for the flange.
          Dr = (mS.Depth + mRingWebD)
      Else
          Dr = (mS.Depth - mRingWebD)
      End If
      ' Despite its name, this term is a weight: web volume times Qstat, added to the flange term
      ' below.
      Ring_length = mRingWebD * mRingtw * mPi * Dr * Qstat

      If UCase(mRingType) = "EXT" Then
          Ring_Flange_length = mS.Depth + (2 * mRingWebD) + mRingTf
      Else
          Ring_Flange_length = mS.Depth - (2 * mRingWebD) - mRingTf
      End If
      Ring_Flange_length_area = mRingTf * mRingBf * mPi * Ring_Flange_length * Qstat
      'weight of a ring (web + flange) in pounds
      mRingWeight = (Ring_length + Ring_Flange_length_area)               'one ring only
      If mUnits = "US" Then
        ss = "weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " lb" & vbCrLf
        AddCalcDetails(ss)
      Else
        ss = "weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " kg" & vbCrLf
        AddCalcDetails(ss)
      End If
  End Sub 'Section3_2_5c
  Private Sub Section3_3_Hydro()
      Dim ss As String
'NEW COMBINED STRESS CODE FOR CYLINDRICAL
      Dim fea As Double
      Dim feh As Double

      Dim fb As Double
      fb = System.Math.Sqrt(((mfbx) ^ 2 + (mfby) ^ 2))             'use combined local bending in this combined stress case

      ss = "Section 6.3 Combined stresses for cylindrical members"
    AddCalcDetails(ss)
    Dim fh_end As Double
    ' When this is off, the 0.5*fh end thrust is taken as already included in Pax, so adding it
    ' again would count it twice.
    If mAddHydroEndForce = True Then
      fh_end = 0.5 * mfh
      ss = "The end force (0.5*fh) is applied."
      AddCalcDetails(ss)
    Else
      fh_end = 0.0
      ss = "The end force (0.5*fh) is not applied. It is in the design axial load"
      AddCalcDetails(ss)
    End If
    AddCalcDetails("")
    Dim fa As double
    Dim fr As Double
    Dim Sfa As Double
    Dim Sfr As Double
    Dim Sfb As Double
    If mPax < 0 Then
      ss = "6.3.4  Axial tension and hydrostatic pressure"
      AddCalcDetails(ss)
      ss = "fb = " & Format(fb * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00")
      AddCalcDetails(ss)

      ' Tension uses fixed factors 1.667 and 2 divided by mAllowSF. SFb plays no part in this
      ' branch.
      Sfa = 1.667 / mAllowSF
      Sfr = 2 / mAllowSF
      Sfb = 0.0
      ss = "SFx = " & Format(Sfa, "0.00") & "    SFh = " & Format(Sfr, "0.00")
      AddCalcDetails(ss)

      ' The tension stress is made positive by flipping mfac; bending adds to it and the end
      ' thrust subtracts.
      fa = (-1 * mfac + fb - fh_end) * Sfa / mFy
      fr = mfh / mFhc * Sfr

      mIR1 = fa ^ 2
      mIR2 = fr ^ 2
      ' The (6.26) sum is IR1 + IR2 + IR3; only the three parts are stored, not the total.
      mIR3 = 0.6 * Math.Abs(fa) * fr

      ss = "A = " & format(fa, "0.00") & "    B = " & format(fr, "0.00")
      AddCalcDetails(ss)
      ss = "(6.26)"
      AddCalcDetails(ss)
      ss = Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00")  
      AddCalcDetails(ss)
    Else
      ss = "6.3.5  Axial compression and hydrostatic pressure"
      AddCalcDetails(ss)
      ss = "fb = " & Format(fb * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00")
      AddCalcDetails(ss)

      ' The axial factor here is SFx from Section3_2, the lower of the two axes.
      Sfa = (mSFx / mAllowSF)
      Sfr = 2 / mAllowSF
      Sfb = (mFy / mFbxAllow)
      ss="SFx = " & Format(Sfa, "0.00") & "    SFh = " & Format(Sfr, "0.00") & "    SFb = " & Format(Sfb, "0.00") & vbCrLf
      AddCalcDetails(ss)

      mIR4 = ((mfac + fh_end) * Sfa / (mFxc))
      mIR5 = ((fb / mFy) * Sfb)
      ss = "(6.27)"
      AddCalcDetails(ss)
      ss = Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(mIR4 + mIR5, "0.00") & vbCrLf
      AddCalcDetails(ss)
      ss = "fa = " & Format(mfac * mcvF, "0.00") & "  0.5*fh = " & Format(fh_end * mcvF, "0.00") &"  Fxc = " & Format(mFxc * mcvF, "0.00")
      AddCalcDetails(ss)

      mIR6 = (mfh * Sfr / mFhc)
      ss="(6.28)"
      AddCalcDetails(ss)
      ss = Format(mIR6, "0.00") & vbCrLf
      AddCalcDetails(ss)
      ' These are elastic buckling stresses divided by their safety factors, reported as Faa and
      ' Fha.
      fea = (mFxe / Sfa)
      feh = (mFhe / Sfr)              
      Dim fx As Double = mfac + fb + fh_end

    ' (6.29) is evaluated only when fx exceeds half of Fha. Otherwise IR7 and IR8 keep earlier
    ' values.
    If fx > 0.5 * feh Then        
        mIR7 = (fx - (0.5 * feh)) / (fea - (0.5 * feh))
        mIR8 = (mfh / feh) ^ 2

      ss = "(6.29), fx > 0.5 Fha"
      AddCalcDetails(ss)
      ss = "Faa = " & Format(fea * mcvF, "0.00") & "   Fha = " & Format(feh * mcvF, "0.00" )
      AddCalcDetails(ss)
      ss="fx = " & Format(fx * mcvF, "0.00")
      AddCalcDetails(ss)
      ss = Format(mIR7, "0.00") & " + " & Format(mIR8, "0.00") & " = " & Format(mIR7 + mIR8, "0.00") & vbCrLf
      AddCalcDetails(ss)
    End If

    ' In compression, (6.26) is checked only when bending exceeds axial stress plus end thrust.
    ' Otherwise IR1 to IR3 keep earlier values.
    If fb > Math.Abs(mfac) + fh_end Then
      fa = (fb - mfac - fh_end) * Sfa / (mFy)
      fr = (mfh / mFhc) * Sfr

      mIR1 = fa ^ 2
      mIR2 = fr ^ 2
      mIR3 = 0.6 * Math.Abs(fa) * fr

      ss = "fb > fa + 0.5 fh, check (6.26) and (6.27)"
      AddCalcDetails(ss)
      ss = "A = " & format(fa, "0.00") & "    B = " & format(fr, "0.00")
      AddCalcDetails(ss)
      ss = "(6.26)"
      AddCalcDetails(ss)
      ss = Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00") & vbCrLf
      AddCalcDetails(ss)  
    Else
      ss = "fb < fa + 0.5 fh, check of (6.26) not required"
      AddCalcDetails(ss)
    End If
    End If
    ' This path caps ratios at 99, whereas the other checks cap at 99.99.
    If mIR1 > 99 Then mIR1 = 99
    If mIR2 > 99 Then mIR2 = 99
    If mIR3 > 99 Then mIR3 = 99
    If mIR4 > 99 Then mIR4 = 99
    If mIR5 > 99 Then mIR5 = 99
    If mIR6 > 99 Then mIR6 = 99
    If mIR7 > 99 Then mIR7 = 99
    If mIR8 > 99 Then mIR8 = 99

  End Sub 'Section3_3_Hydro
  ''' <summary>
  ''' Each message is wrapped in a cMessage and added to a collection that is never cleared.
  ''' </summary>
  Private Sub AddWarning(ByRef wng As String)
      Dim c As New cMessage
      c.message = wng
      mcWarnings.add(c)
  End Sub
  Private Sub AddError(ByRef e As String)
      dim c as new cMessage
      c.Message = e
      mcErrors.add(c)
  End Sub

End Class
