' Checks one single-angle steel member against tension, compression, bending, shear and
' combined-action rules, and writes a text trace of the steps plus a set of interaction ratios. A
' caller sets the section, yield stress, restraint cases, lengths, design method and member forces
' through write-only properties, then calls Codecheck. Codecheck computes the equal-leg flag and
' runs GetSectionStresses, Chapter_D, Chapter_E5, Chapter_F10, Chapter_G and Chapter_H in that
' order. Each step stores its results in shared fields that later steps read, so Chapter_H depends
' on all the earlier ones. Values are held in one internal unit set, and the Units setting only
' scales what the getters and the report text show.
Imports BaseClasses

Public Class cAISC_360_angle

#Region "Declarations"
    Private Const mVersion As String = "1.0.0"
    Private Const mVersionDate As String = "1 February 2013"

    ''' <summary>
    ''' The angle whose properties (area, moduli at points 1 to 3, radii of gyration, theta, leg
    ''' sizes) drive the calculations. It must be set through AngleSection before Codecheck, which
    ''' reads mS.ID first.
    ''' </summary>
    Dim mS As cSectionAngle    'In Tables they are called L and S.

    Dim mFy As Double
    ''' <summary>
    ''' Selects the slenderness rule in Chapter_E5. "a" and "b" give one geometric-axes value from
    ''' E5_L1, and "c" gives separate principal-axes values from E5_L1 and E5_L2. Any other text
    ''' shows a message box and leaves both slenderness values at zero.
    ''' </summary>
    Dim mE5_case As String
    Dim mE5_shortleg As Boolean
    Dim mE5_L1 As Double
    Dim mE5_L2 As Double
   
    ''' <summary>
    ''' Restraint code tested against the constants below. 0 skips LTB in F10_Mn_LTB. 1 raises the
    ''' elastic moment by 1.25 and drops the 0.8 factor on the yield moment (equal legs, geometric
    ''' axes only). Any other value, such as 2, uses the unmodified formulas.
    ''' </summary>
    Dim mF10_LTBcase As Short  'LTB restraint.
    Const conLTB_continuous As Short = 0
    Const conLTB_maxM As Short = 1
    Const conLTB_none As Short = 2




    ''' <summary>
    ''' True when Breadth/Depth lies strictly between 0.98 and 1.02. It is recomputed at the start
    ''' of Codecheck and read by GetSectionStresses and the F10 routines.
    ''' </summary>
    Dim mIsEqualLeg As Boolean = False
    Dim mF10_Cb As Double
    Dim mF10_L As Double
    ''' <summary>
    ''' Only "LRFD", compared case-insensitively in Chapter_H, selects the phi factors. This default
    ''' and any other text select 1/omega.
    ''' </summary>
    Dim mDesignMethod As String = "ASD"

    'Member forces, in principal axes and geometric axes
    Dim mPax As Double
    ''' <summary>
    ''' Geometric-axis moments. Chapter_H treats a positive Pax as compression, and the F10 checks
    ''' treat a positive bending stress at a point as compression.
    ''' </summary>
    Dim mMxx, mMyy As Double
    Dim mFvv_x As Double
    Dim mFvv_Y As Double

    ''' <summary>
    ''' Principal-axis moments, rotated from mMxx and mMyy by mS.theta in GetSectionStresses. A
    ''' value given through the Muu or Mvv setter is overwritten on the next Codecheck.
    ''' </summary>
    Dim mMuu, mMvv As Double
    Dim mUseGeometricAxesF10 As Boolean = False


    'Interim calculations
    Dim mfax, mf1, mf2, mf3 As Double
    Dim mfbxx1, mfbyy1, mfbxx2, mfbyy2, mfbxx3, mfbyy3 As Double

    Dim mfv_X, mfv_Y As Double
    Dim mfbuu1, mfbvv1, mfbuu2, mfbvv2, mfbuu3, mfbvv3 As Double

    ''' <summary>
    ''' Bending stress at each point. It is summed from the geometric pair for equal legs and from
    ''' the principal pair otherwise; mf1 to mf3 then add the axial stress.
    ''' </summary>
    Dim mfb1, mfb2, mfb3 As Double

    ''' <summary>
    ''' Critical stresses for the two buckling directions. For E5 cases a and b both hold the same
    ''' value.
    ''' </summary>
    Dim mFcr_1, mFcr_2 As Double

    'Outputs - strengths
    Dim mPnt, mPnc As Double
    ''' <summary>
    ''' Nominal moment strengths about the major axis (xx or ww) and the minor axis (yy or zz),
    ''' after Chapter_F10 combines the yield, LTB and leg local buckling limits.
    ''' </summary>
    Dim mF10_Mn1, mF10_Mn2 As Double
    Dim mF10_fbxx1, mF10_fbxx2, mF10_fbxx3, mF10_fbyy1, mF10_fbyy2, mF10_fbyy3 As Double
    Dim mF10_fbuu1, mF10_fbuu2, mF10_fbuu3, mF10_fbvv1, mF10_fbvv2, mF10_fbvv3 As Double

    Dim mVn_X, mVn_Y As Double

    ''' <summary>
    ''' Available axial strengths, equal to phi (or 1/omega) times Pnc and Pnt, exposed as Pc_C and
    ''' Pc_T.
    ''' </summary>
    Dim mPc_t, mPc_c As Double
    ''' <summary>
    ''' mH1_Pc is the axial strength that matches the sign of Pax. The moment strengths are phi_b
    ''' times the F10 results.
    ''' </summary>
    Dim mH1_Pc, mH1_Mcx, mH1_Mcy As Double
    ''' <summary>
    ''' Available bending stresses at points 1 to 3. They are used only by the principal-axis
    ''' ratios.
    ''' </summary>
    Dim mH2_Fbw1, mH2_Fbw2, mH2_Fbw3 As Double
    Dim mH2_Fbz1, mH2_Fbz2, mH2_Fbz3 As Double


    Dim mG_Vc_X, mG_Vc_Y As Double
    Dim mH2_Mcw, mH2_Mcz As Double
    Dim mUnits As String
    ''' <summary>
    ''' Multipliers applied only on output. All are 1 for "US"; inputs are stored as given and never
    ''' scaled.
    ''' </summary>
    Dim mcvL As Single = 1, mcvA As Single = 1, mcvP As Single = 1, mcvF As Single = 1, mcvM As Single = 1 '-Unit conversion factors

    Dim mPhi_t As Single = 0.9
    Dim mPhi_c As Single = 0.9
    Dim mPhi_b As Single = 0.9
    Dim mPhi_v As Single = 0.9

    ''' <summary>
    ''' Safety factors for every method other than LRFD. Chapter_H uses their reciprocals, so 1.67
    ''' gives about 0.599.
    ''' </summary>
    Dim mOmega_t As Single = 1.67
    Dim mOmega_c As Single = 1.67
    Dim mOmega_b As Single = 1.67
    Dim mOmega_v As Single = 1.67

    ''' <summary>
    ''' Modulus of elasticity in the internal stress units. 29000 fits within a Short's limit of
    ''' 32767, and each division promotes it to Double.
    ''' </summary>
    Const mEyoung As Short = 29000
    Dim mIR() As Single
    Dim mProp(,) As Double
    Dim mSectionID As String
    Dim mSectID() As String
    Dim mUserSection, mUserSetFy As Boolean
    Dim mAppVersionDate As String
    Dim mLoadingTheForm As Boolean
    Dim mSectionsFileName As String
    Dim mRegisteredUser As String

#End Region

    ''' <summary>
    ''' Sets the output conversion factors. "US" resets them to 1, "UK" loads them from
    ''' cCodeUnitConvert, and any other text leaves the previous factors in place.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value

            Dim cuc As New cCodeUnitConvert

            Select Case mUnits
                Case "US"
                    mcvL = 1 : mcvA = 1 : mcvP = 1 : mcvF = 1 : mcvM = 1
                Case "UK"
                    mcvL = cuc.inch_mm : mcvA = cuc.inch2_mm2 : mcvP = cuc.kip_kN : mcvF = cuc.ksi_MPa
                    mcvM = cuc.kipin_kNm
            End Select

        End Set
    End Property
    Public WriteOnly Property UseGeometricAxesF10() As Boolean

        'Set this false to use principal axes for F10, beam buckling. Note that E5 will use
        'geometric or principal axes depending on E5_case.
        Set(ByVal value As Boolean)
            mUseGeometricAxesF10 = value
        End Set
    End Property

    'Inputs
    WriteOnly Property AngleSection() As Object    'The section must be of this type.
        Set(ByVal value As Object)
            ' CType raises an InvalidCastException if the object is not a cSectionAngle. Nothing
            ' passes the cast, and Codecheck then fails on mS.ID.
            mS = CType(value, cSectionAngle)
        End Set
    End Property
    WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            mFy = value
        End Set
    End Property
    WriteOnly Property E5_case() As String
        Set(ByVal value As String)
            mE5_case = value
        End Set
    End Property
    WriteOnly Property E5_shortleg() As Boolean
        Set(ByVal value As Boolean)
            mE5_shortleg = value
        End Set
    End Property
    WriteOnly Property E5_L1() As Double
        Set(ByVal value As Double)
            mE5_L1 = value
        End Set
    End Property
    WriteOnly Property E5_L2() As Double
        Set(ByVal value As Double)
            mE5_L2 = value
        End Set
    End Property

    WriteOnly Property F10_LTBcase() As Short
        Set(ByVal value As Short)
            mF10_LTBcase = value
        End Set
    End Property
    WriteOnly Property F10_Cb() As Double
        Set(ByVal value As Double)
            mF10_Cb = value
        End Set
    End Property
    ''' <summary>
    ''' Unbraced length for LTB. A zero length, like LTB case 0, skips the LTB check.
    ''' </summary>
    WriteOnly Property F10_Lb() As Double
        Set(ByVal value As Double)
            mF10_L = value
        End Set
    End Property

    WriteOnly Property DesignMethod_ASD_LRFD() As String
        Set(ByVal value As String)
            mDesignMethod = value
        End Set
    End Property
    ''' <summary>
    ''' Axial force. A positive value picks the compression strength in Chapter_H and adds positive
    ''' stress at every point in GetSectionStresses.
    ''' </summary>
    WriteOnly Property Pax() As Double
        Set(ByVal value As Double)
            mPax = value
        End Set
    End Property
    WriteOnly Property Mxx() As Double
        Set(ByVal value As Double)
            mMxx = value
        End Set
    End Property
    WriteOnly Property Myy() As Double
        Set(ByVal value As Double)
            mMyy = value
        End Set
    End Property
    WriteOnly Property Fvv_X() As Double
        Set(ByVal value As Double)
            mFvv_x = value
        End Set
    End Property
    WriteOnly Property Fvv_Y() As Double
        Set(ByVal value As Double)
            mFvv_Y = value
        End Set
    End Property

    'Outputs used for reporting
    Property Muu() As Double
        Get
            ' Reports the principal moment from the last Codecheck, scaled by the moment factor.
            Return mMuu * mcvM
        End Get
        Set(ByVal value As Double)
            mMuu = value
        End Set
    End Property
    Property Mvv() As Double
        Get
            Return mMvv * mcvM
        End Get
        Set(ByVal value As Double)
            mMvv = value
        End Set
    End Property

    ''' <summary>
    ''' Available compression strength from the last Codecheck. It reads zero before any run,
    ''' because the field starts at zero.
    ''' </summary>
    ReadOnly Property Pc_C() As Double
        Get
            Return mPc_c * mcvP
        End Get
    End Property
    ReadOnly Property Pc_T() As Double
        Get
            Return mPc_t * mcvP
        End Get
    End Property
    ReadOnly Property Mcx() As Double
        Get
            Return mH1_Mcx * mcvM
        End Get
    End Property
    ReadOnly Property Mcy() As Double
        Get
            Return mH1_Mcy * mcvM
        End Get
    End Property

    ''' <summary>
    ''' Available bending stresses about ww at points 1 to 3, in output stress units. Fbz1 to Fbz3
    ''' give the same for zz.
    ''' </summary>
    ReadOnly Property Fbw1() As Double
        Get
            Return mH2_Fbw1 * mcvF
        End Get
    End Property
    ReadOnly Property Fbw2() As Double
        Get
            Return mH2_Fbw2 * mcvF
        End Get
    End Property
    ReadOnly Property Fbw3() As Double
        Get
            Return mH2_Fbw3 * mcvF
        End Get
    End Property
    ReadOnly Property Fbz1() As Double
        Get
            Return mH2_Fbz1 * mcvF
        End Get
    End Property
    ReadOnly Property Fbz2() As Double
        Get
            Return mH2_Fbz2 * mcvF
        End Get
    End Property
    ReadOnly Property Fbz3() As Double
        Get
            Return mH2_Fbz3 * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Ratios from the last Codecheck: 1 is axial, and 2 and 3 are major and minor bending on
    ''' geometric axes. 10 and 11 are shear in X and Y. On principal axes, 12/13, 22/23 and 32/33
    ''' are the major and minor stress ratios at points 1, 2 and 3. Other slots stay zero, and the
    ''' array is Nothing before the first run.
    ''' </summary>
    ReadOnly Property InterActionRatios() As System.Array
        Get
            Return mIR
        End Get
    End Property
    ''' <summary>
    ''' Accumulates report text through AddCalcDetails. Codecheck does not clear it, so each call
    ''' appends a further report after the previous one.
    ''' </summary>
    Private mCalcDetails As String = ""
    ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

#Region "Code Check"

    ''' <summary>
    ''' Runs a full check. AngleSection, Fy, the E5 and F10 settings and the forces must be set
    ''' first. The header lines only report the chosen options; the equal-leg flag must exist before
    ''' the stress step, because GetSectionStresses uses it to pick its axes.
    ''' </summary>
    Sub Codecheck()

        ' Reallocating the array each call zeroes every slot, so no ratio from an earlier run
        ' survives.
        ReDim mIR(50)
        AddCalcDetails("AISC 360-10, single angle")
        AddCalcDetails("Design method = " & mDesignMethod)
        AddCalcDetails("Section = " & mS.ID)

        ' E5 axes follow the case letter: "c" uses principal axes and anything else uses geometric
        ' axes. The moment test only changes the wording of the line.
        If mE5_case = "c" Then
            AddCalcDetails("Using principal axes for E5")
        Else
            If Math.Abs(mMxx) > 0 Or Math.Abs(mMyy) > 0 Then
                AddCalcDetails("Have moments. Using geometric axes for E5")
            Else
                AddCalcDetails("Using geometric axes for E5")
            End If
        End If

        If mUseGeometricAxesF10 Then
            AddCalcDetails("Using geometric axes for F10")
        Else
            AddCalcDetails("Using principal axes for F10")
        End If
        AddCalcDetails("")

        ' Legs within 2% of each other count as equal; 4.05 x 4.00 gives 1.0125. The flag is set
        ' afresh here on each call.
        mIsEqualLeg = (mS.Breadth / mS.Depth > 0.98) And (mS.Breadth / mS.Depth < 1.02)

        ' Order matters. The stresses feed F10 and H, and Chapter_H combines the strengths stored
        ' by D, E5, F10 and G.
        Call GetSectionStresses()
        Call Chapter_D()
        Call Chapter_E5()
        Call Chapter_F10()
        Call Chapter_G()
        Call Chapter_H()
    End Sub

    ''' <summary>
    ''' Turns the forces into axial and bending stresses at the three section points. It resolves
    ''' the moments into principal axes and chooses which axis pair forms the combined bending
    ''' stresses.
    ''' </summary>
    Private Sub GetSectionStresses()

        mfax = mPax / mS.Area

        ' Rotates the geometric moments by theta, in radians as Math.Cos expects. With theta = 0,
        ' Muu = Mxx and Mvv = Myy. With theta of 45 degrees, Mxx = 10 and Myy = 0, Muu is about
        ' 7.07 and Mvv about -7.07.
        mMuu = mMxx * Math.Cos(mS.theta) + mMyy * Math.Sin(mS.theta)
        mMvv = -mMxx * Math.Sin(mS.theta) + mMyy * Math.Cos(mS.theta)

        mfbxx1 = -mMxx / mS.Zxx1
        mfbxx2 = mMxx / mS.Zxx2
        ' Point 3 shares the x stress of point 2 and the y stress of point 1.
        mfbxx3 = mfbxx2
        mfbyy1 = -mMyy / mS.Zyy1
        mfbyy2 = mMyy / mS.Zyy2
        mfbyy3 = mfbyy1

        mfbuu1 = -mMuu / mS.Zuu1
        mfbuu2 = -mMuu / mS.Zuu2
        ' A zero modulus at point 3 is taken as no stress there instead of a division. The vv axis
        ' below does the same.
        If mS.Zuu3 = 0 Then
            mfbuu3 = 0
        Else
            mfbuu3 = -mMuu / mS.Zuu3
        End If
        mfbvv1 = mMvv / mS.Zvv1
        mfbvv2 = mMvv / mS.Zvv2
        If mS.Zvv3 = 0 Then
            mfbvv3 = 0
        Else
            mfbvv3 = mMvv / mS.Zvv3
        End If

        ' Equal legs use the geometric stresses and other angles use the principal ones, whatever
        ' UseGeometricAxesF10 says. That setting only changes which stress set is printed below.
        If mIsEqualLeg Then
            mfb1 = mfbxx1 + mfbyy1
            mfb2 = mfbxx2 + mfbyy2
            mfb3 = mfbxx3 + mfbyy3
        Else
            mfb1 = mfbuu1 + mfbvv1
            mfb2 = mfbuu2 + mfbvv2
            mfb3 = mfbuu3 + mfbvv3
        End If
        ' f1 to f3 are only reported. The later checks use the bending parts mfb1 to mfb3 and the
        ' separate axis stresses.
        mf1 = mfb1 + mfax
        mf2 = mfb2 + mfax
        mf3 = mfb3 + mfax

        AddCalcDetails("Resolved moments & Section stresses")
        AddCalcDetails("Design Member loads (Geometric axes)")
        AddCalcDetails("Pax = " & Format(mPax * mcvP, "0.00"))
        AddCalcDetails("Mx = " & Format(mMxx * mcvM, "0.00"))
        AddCalcDetails("My = " & Format(mMyy * mcvM, "0.00"))
        AddCalcDetails("Fv.X = " & Format(mFvv_x * mcvP, "0.00"))
        AddCalcDetails("Fv.Y = " & Format(mFvv_Y * mcvP, "0.00"))
        AddCalcDetails("Design Member loads (Principal axes)")
        AddCalcDetails("Mww (uu) = " & Format(mMuu * mcvM, "0.00"))
        AddCalcDetails("Mzz (vv) = " & Format(mMvv * mcvM, "0.00"))

        If mUseGeometricAxesF10 Then
            AddCalcDetails("Stresses- Geometric axes ")
            AddCalcDetails("fax    = " & Format(mfax * mcvF, "0.00"))
            AddCalcDetails("fbxx 1 = " & Format(mfbxx1 * mcvF, "0.00"))
            AddCalcDetails("fbxx 2 = " & Format(mfbxx2 * mcvF, "0.00"))
            AddCalcDetails("fbxx 3 = " & Format(mfbxx3 * mcvF, "0.00"))
            AddCalcDetails("fbyy 1 = " & Format(mfbyy1 * mcvF, "0.00"))
            AddCalcDetails("fbyy 2 = " & Format(mfbyy2 * mcvF, "0.00"))
            AddCalcDetails("fbyy 3 = " & Format(mfbyy3 * mcvF, "0.00"))
        Else
            AddCalcDetails("Stresses - principal axes ")
            AddCalcDetails("fax    = " & Format(mfax * mcvF, "0.00"))
            AddCalcDetails("fbww 1 = " & Format(mfbuu1 * mcvF, "0.00"))
            AddCalcDetails("fbww 2 = " & Format(mfbuu2 * mcvF, "0.00"))
            AddCalcDetails("fbww 3 = " & Format(mfbuu3 * mcvF, "0.00"))
            AddCalcDetails("fbzz 1 = " & Format(mfbvv1 * mcvF, "0.00"))
            AddCalcDetails("fbzz 2 = " & Format(mfbvv2 * mcvF, "0.00"))
            AddCalcDetails("fbzz 3 = " & Format(mfbvv3 * mcvF, "0.00"))
        End If

        AddCalcDetails("Combined stresses. fb = bending at points 1, 2, 3")
        AddCalcDetails("fb1 = " & Format(mfb1 * mcvF, "0.00") & "    f1=fb1+fax = " & Format(mf1 * mcvF, "0.00"))
        AddCalcDetails("fb2 = " & Format(mfb2 * mcvF, "0.00") & "    f2=fb2+fax = " & Format(mf2 * mcvF, "0.00"))
        AddCalcDetails("fb3 = " & Format(mfb3 * mcvF, "0.00") & "    f3=fb3+fax = " & Format(mf3 * mcvF, "0.00"))
        AddCalcDetails("")

    End Sub
    ''' <summary>
    ''' Nominal tension strength is gross area times yield stress. For example, area 2 and Fy 36
    ''' give 72.
    ''' </summary>
    Private Sub Chapter_D()

#Region "Chapter D - Tension"
        AddCalcDetails("D Tension")
        mPnt = mS.Area * mFy
        AddCalcDetails("Pn(t) = " & Format(mPnt * mcvP, "0.000") & vbNewLine)
#End Region
    End Sub
    ''' <summary>
    ''' Finds slenderness from the end-restraint case and a local-slenderness factor Q. From these
    ''' it gets the critical stresses and the nominal compression strength mPnc, taken as the lower
    ''' of the two directions.
    ''' </summary>
    Private Sub Chapter_E5()

#Region "Chapter E5 - Compression"
        AddCalcDetails("E5 Single angle compression members")

        Dim lamda As Double, Lambdaeqy_p_min As Double, Lambdaeqy_r_min As Double, E7_Q As Double


        'Determine Lcz or (Lcy, Lcz)
        Dim Lcy As Double
        Dim Lcz As Double
        Select Case mE5_case
            Case "a"
                    ' Case a, for example: L1/rxx = 60 is at most 80, and L1/ryy = 60, so Lcy = 72
                    ' + 0.75·60 = 117. A short-leg connection with Depth/Breadth = 1.5 then adds
                    ' 4·(2.25 − 1) = 5, giving 122, which is kept at no less than 0.9·L1/rzz.
                    If mE5_L1 / mS.rxx <= 80 Then
                        Lcy = 72 + 0.75 * (mE5_L1 / mS.ryy)
                    Else
                        Lcy = 72 + 1.25 * (mE5_L1 / mS.ryy)
                    End If
                ' For a short-leg connection with Depth/Breadth under 1.7, a term in
                ' ((Depth/Breadth)^2 - 1) is added and the result is kept at no less than a
                ' fraction of L1/rzz.
                If mE5_shortleg And mS.Depth / mS.Breadth < 1.7 Then
                    Lcy = Lcy + 4 * (((mS.Depth / mS.Breadth) ^ 2) - 1)
                    Lcy = Math.Max(Lcy, 0.9 * mE5_L1 / mS.rzz)
                End If
                AddCalcDetails("E5 (a)  KL/r used = " & Lcy.ToString("0.00"))


            Case "b"
                    ' Case b switches at 75. Below it, L1/ryy = 60 gives 60 + 0.8·60 = 108; above
                    ' it the value is 45 plus L1/ryy. The short-leg term uses 6 and a 0.82 floor.
                    If mE5_L1 / mS.rxx <= 75 Then
                        Lcy = 60 + 0.8 * (mE5_L1 / mS.ryy)
                    Else
                        Lcy = 45 + 1 * (mE5_L1 / mS.ryy)
                    End If
                If mE5_shortleg And mS.Depth / mS.Breadth < 1.7 Then
                    Lcy = Lcy + 6 * (((mS.Depth / mS.Breadth) ^ 2) - 1)
                    Lcy = Math.Max(Lcy, 0.82 * mE5_L1 / mS.rzz)
                End If
                AddCalcDetails("E5 (b)  KL/r used = " & Lcy.ToString("0.00"))

            Case "c"
                ' Case c uses plain slenderness ratios for the two principal axes, with no
                ' short-leg adjustment. Lcz is set only in this case.
                Lcy = (mE5_L1 / mS.rww)
                Lcz = (mE5_L2 / mS.rzz)
                AddCalcDetails("E5 (c)  KL/rww used = " & Lcy.ToString("0.00"))
                AddCalcDetails("E5 (c)  KL/rzz used = " & Lcz.ToString("0.00"))
            Case Else
                MsgBox("cAISC_360. Fallthrough in Chapter E5")
        End Select

        ' Width-to-thickness uses Depth only. With Fy = 36, sqrt(E/Fy) is about 28.38, so the Q
        ' bands switch near 12.77 and 25.83.
        lamda = mS.Depth / mS.thickness
        Lambdaeqy_p_min = Math.Sqrt(mEyoung / mFy)
        Lambdaeqy_r_min = Math.Sqrt(mFy / mEyoung)

        ' At Fy = 36, Depth/thickness = 8 gives Q = 1, while 16 gives 1.34 − 0.76·16·0.0352, about
        ' 0.912. If no branch applies, a message box appears and Q stays 0.
        If lamda <= 0.45 * Lambdaeqy_p_min Then
            E7_Q = 1.0
        ElseIf 0.45 * Lambdaeqy_p_min < lamda And lamda < 0.91 * Lambdaeqy_p_min Then
            E7_Q = 1.34 - 0.76 * lamda * Lambdaeqy_r_min
        ElseIf lamda >= 0.91 * Lambdaeqy_r_min Then
            E7_Q = 15370 / (mFy * lamda ^ 2)
        Else
            MsgBox("CodeCheck_L LRFD, fall through in Q")
        End If

        AddCalcDetails("E7, Q   = " & Format(E7_Q, "0.000"))

        'Buckling in the y plane
        Dim nyy As Double, nzz As Double
        ' Case c gets separate elastic stresses from Lcy and Lcz. Cases a and b compute one
        ' critical stress and copy it to both directions.
        If mE5_case = "c" Then
            nyy = 286218.52763159137 / (Lcy ^ 2)
            ' The switch between the power form and the 0.877 form is at 4.71·sqrt(E/(Q·Fy)). With
            ' Q = 1 and Fy = 36 that is about 133.7, so Lcy = 122 uses the 0.658 power form.
            If Lcy <= 4.71 * Math.Sqrt(mEyoung / (E7_Q * mFy)) Then
                mFcr_1 = E7_Q * ((0.658) ^ (E7_Q * mFy / nyy)) * mFy
            Else
                mFcr_1 = 0.877 * nyy
            End If

            'Buckling in the z plane
            nzz = 286218.52763159137 / (Lcz ^ 2)
            If Lcz <= 4.71 * Math.Sqrt(mEyoung / (E7_Q * mFy)) Then
                mFcr_2 = E7_Q * ((0.658) ^ (E7_Q * mFy / nzz)) * mFy
            Else
                mFcr_2 = 0.877 * nzz
            End If
        Else
            nzz = 286218.52763159137 / (Lcy ^ 2)
            If Lcy <= 4.71 * Math.Sqrt(mEyoung / (E7_Q * mFy)) Then
                mFcr_1 = E7_Q * ((0.658) ^ (E7_Q * mFy / nzz)) * mFy
            Else
                mFcr_1 = 0.877 * nzz
            End If
            mFcr_2 = mFcr_1
        End If


        'Determine the governing Fcr
        Dim mPnc_y As Double = mFcr_1 * mS.Area
        Dim mPnc_z As Double = mFcr_2 * mS.Area
        ' The smaller strength governs. For cases a and b the two are equal, so both report lines
        ' below show the same value.
        mPnc = Math.Min(mPnc_y, mPnc_z)


        If mE5_case = "c" Then
            AddCalcDetails("Pnc.ww = " & (mPnc_y * mcvP).ToString("0.00"))
            AddCalcDetails("Pnc.zz = " & (mPnc_z * mcvP).ToString("0.00"))
        Else
            AddCalcDetails("Pnc.xx = " & (mPnc_y * mcvP).ToString("0.00"))
            AddCalcDetails("Pnc.yy = " & (mPnc_z * mcvP).ToString("0.00"))
        End If
        AddCalcDetails("Pnc   = " & (mPnc * mcvP).ToString("0.00") & vbNewLine)

#End Region

    End Sub
    ''' <summary>
    ''' Combines the yield, lateral-torsional and leg-local buckling moments into mF10_Mn1 (major)
    ''' and mF10_Mn2 (minor). It then divides them by section moduli to give the available bending
    ''' stresses used by the principal-axis checks in Chapter_H.
    ''' </summary>
    Private Sub Chapter_F10()

#Region "Chapter F10 - beam buckling "
        AddCalcDetails("F10  Single angles")
        Dim Mn_Yield1 As Double, Mn_Yield2 As Double, Mn_LTB1 As Double, Mn_LLB1 As Double, Mn_LLB2 As Double

        Call F10_1_Mn_YLD(Mn_Yield1, Mn_Yield2)


        ' The LTB helper returns -1 when LTB is skipped, which leaves the yield moment in charge
        ' below. A return of 0 makes Mn1 zero.
        Mn_LTB1 = F10_Mn_LTB()

        Call F10_Mn_LLB(Mn_LLB1, Mn_LLB2)

        'Take the min strength of leg local buckling. Its value will be negative if not used.
        If Mn_LTB1 < 0 Then
            mF10_Mn1 = Mn_Yield1
        Else
            mF10_Mn1 = Math.Min(Mn_Yield1, Mn_LTB1)
        End If
        ' LLB lowers Mn1 only when the helper found a positive value. -1 means no compressed leg
        ' or a leg in the first slenderness class.
        If Mn_LLB1 > 0 Then mF10_Mn1 = Math.Min(mF10_Mn1, Mn_LLB1)

        'Adjacent compression elements
        mF10_fbuu1 = mF10_Mn1 / Math.Min(Math.Abs(mS.Zuu1), Math.Abs(mS.Zuu2))
        ' Points 1 and 2 share the stress limit from the smaller of their moduli. Point 3 also
        ' takes Zuu3 into the minimum.
        mF10_fbuu2 = mF10_fbuu1
        mF10_fbuu3 = mF10_Mn1 / Math.Min(Math.Min(Math.Abs(mS.Zuu1), Math.Abs(mS.Zuu2)), Math.Abs(mS.Zuu3))

        'Mn2
        If Mn_LLB2 < 0 Then
            mF10_Mn2 = Mn_Yield2
        Else
            mF10_Mn2 = Math.Min(Mn_Yield2, Mn_LLB2)
        End If
        ' For equal legs on geometric axes, the LTB moment also limits the minor-axis strength.
        If mUseGeometricAxesF10 And mIsEqualLeg And Mn_LTB1 > 0 Then mF10_Mn2 = Math.Min(mF10_Mn2, Mn_LTB1)

        'Adjacent compression elements
        mF10_fbvv1 = mF10_Mn2 / Math.Min(Math.Abs(mS.Zvv1), Math.Abs(mS.Zvv2))
        mF10_fbvv2 = mF10_fbvv1
        mF10_fbvv3 = mF10_Mn2 / Math.Min(Math.Min(Math.Abs(mS.Zvv1), Math.Abs(mS.Zvv2)), Math.Abs(mS.Zvv3))


        AddCalcDetails("")
        If mUseGeometricAxesF10 Then
            AddCalcDetails("F10 Mn major (xx) = " & (mF10_Mn1 * mcvM).ToString("0.00"))
            AddCalcDetails("F10 Mn minor (yy) = " & (mF10_Mn2 * mcvM).ToString("0.00"))
        Else
            AddCalcDetails("F10 Mn major (ww) = " & (mF10_Mn1 * mcvM).ToString("0.00"))
            AddCalcDetails("F10 Mn minor (zz) = " & (mF10_Mn2 * mcvM).ToString("0.00"))
        End If
        AddCalcDetails("")

#End Region

    End Sub
    ''' <summary>
    ''' Returns the yield moments through ByRef arguments. On geometric axes the result is 1.5·0.8 =
    ''' 1.2 times the smaller point yield moment. On principal axes it is 1.5 times the smallest of
    ''' points 1 and 2, and of point 3 when its modulus is nonzero. Absolute values keep the results
    ''' positive whatever the sign of the modulus.
    ''' </summary>
    Private Sub F10_1_Mn_YLD(ByRef Mn_YLD1 As Double, ByRef Mn_YLD2 As Double)

        Dim fMnw1 As Double, fMnw2 As Double, fMnw3 As Double
        Dim fMnz1 As Double, fMnz2 As Double, fMnz3 As Double
        If mUseGeometricAxesF10 Then
            Dim fMnx1 As Double = Math.Abs(mS.Zxx1 * mFy)
            Dim fMnx2 As Double = Math.Abs(mS.Zxx2 * mFy)

            Dim fMny1 As Double = Math.Abs(mS.Zyy1 * mFy)
            Dim fMny2 As Double = Math.Abs(mS.Zyy2 * mFy)

            ' For example, Zxx1 = 5, Zxx2 = 8 and Fy = 36 give 1.2·180 = 216.
            Mn_YLD1 = 1.5 * 0.8 * Math.Min(fMnx1, fMnx2)
            Mn_YLD2 = 1.5 * 0.8 * Math.Min(fMny1, fMny2)

            AddCalcDetails("F10.1 Yeilding. geometric axes.")
            AddCalcDetails("Mn YLD xx= " & (Mn_YLD1 * mcvM).ToString("0.00"))
            AddCalcDetails("Mn YLD yy= " & (Mn_YLD2 * mcvM).ToString("0.00"))
        Else
            '--------------------------Principal axes--------------------------------
            fMnw1 = Math.Abs(mS.Zuu1 * mFy)
            fMnw2 = Math.Abs(mS.Zuu2 * mFy)
            fMnw3 = Math.Abs(mS.Zuu3 * mFy)

            fMnz1 = Math.Abs(mS.Zvv1 * mFy)
            fMnz2 = Math.Abs(mS.Zvv2 * mFy)
            fMnz3 = Math.Abs(mS.Zvv3 * mFy)

            ' Principal axes: 1.5 x the smallest of the three point yield moments, point 3
            ' included where its modulus is not zero.
            Mn_YLD1 = 1.5 * Math.Min(fMnw1, fMnw2)
            If mS.Zuu3 <> 0 Then Mn_YLD1 = Math.Min(Mn_YLD1, 1.5 * fMnw3)
            Mn_YLD2 = 1.5 * Math.Min(fMnz1, fMnz2)
            If mS.Zvv3 <> 0 Then Mn_YLD2 = Math.Min(Mn_YLD2, 1.5 * fMnz3)

            AddCalcDetails("F10.1 Yeilding. principal axes.")
            AddCalcDetails(" Mny  to points   1          2         3")
            AddCalcDetails(" ww           " & (fMnw1 * mcvM).ToString("0.00") & "    " & (fMnw2 * mcvM).ToString("0.00") & "    " & (fMnw3 * mcvM).ToString("0.00"))
            AddCalcDetails(" zz          " & (fMnz1 * mcvM).ToString("0.00") & "    " & (fMnz2 * mcvM).ToString("0.00") & "    " & (fMnz3 * mcvM).ToString("0.00"))
            AddCalcDetails("Mn YLD ww = " & (Mn_YLD1 * mcvM).ToString("0.00"))
            AddCalcDetails("Mn YLD zz = " & (Mn_YLD2 * mcvM).ToString("0.00"))
        End If
        AddCalcDetails("")

    End Sub
    ''' <summary>
    ''' Returns the nominal LTB moment: -1 when LTB is skipped, and 0 after the message for unequal
    ''' legs on geometric axes. It finds an elastic moment Me2 and a yield moment Mny for the chosen
    ''' axis case, then applies one of two transition formulas.
    ''' </summary>
    Private Function F10_Mn_LTB() As Double
        Dim mF10_Mn_LTB As Double = 0, dum_bf As Double, Me1 As Double, Me2 As Double, Mny As Double, b_t As Double
        Dim arg As Double
        AddCalcDetails("F10.2 LTB")
        AddCalcDetails("Lb = " & mF10_L.ToString("0.00") & "    Cb = " & mF10_Cb.ToString("0.00"))


        'Determine if the LTB stength is to be considered.
        Dim Lb As Double
        Lb = mF10_L
        ' Continuous restraint or a zero length marks LTB as not applicable. The -1 sentinel then
        ' skips the final formulas.
        If mF10_LTBcase = conLTB_continuous Or Lb = 0 Then
            mF10_Mn_LTB = -1
            AddCalcDetails("Continuous LTB support or Lb = zero. LTB not considered")
        Else

            If mUseGeometricAxesF10 Then
                If mIsEqualLeg Then
                    ' Any positive geometric stress at point 1 or 2 counts as a compressed toe and
                    ' uses the minus-one form of the elastic moment. Otherwise both toes are in
                    ' tension, and the plus-one form gives a larger Me.
                    AddCalcDetails("F10.2(i) (a) or (b)")
                    'Determine LTB strengths using F10.2 (i)
                    If mfbxx1 > 0 Or mfbyy1 > 0 Or mfbxx2 > 0 Or mfbyy2 > 0 Then
                        'Compression in a toe
                        Me1 = (19140 * (mS.Breadth ^ 4) * mS.thickness * mF10_Cb) / (Lb ^ 2)
                        dum_bf = Math.Sqrt(1 + 0.78 * ((Lb * mS.thickness / (mS.Breadth ^ 2)) ^ 2)) - 1
                        Me2 = Me1 * dum_bf
                        Mny = 0.8 * Math.Min(mS.Zxx1, mS.Zxx2) * mFy
                        AddCalcDetails("Compression in a toe (F10-4a)")
                    Else
                        'Tension in both toes
                        Me1 = 19140 * (mS.Breadth ^ 4) * mS.thickness * mF10_Cb / (Lb ^ 2)
                        dum_bf = Math.Sqrt(1 + 0.78 * ((Lb * mS.thickness / (mS.Breadth ^ 2)) ^ 2)) + 1
                        Me2 = Me1 * dum_bf
                        Mny = 0.8 * Math.Min(mS.Zxx1, mS.Zxx2) * mFy
                        AddCalcDetails("tension in both toes (F10-4b")
                    End If
                    'Redetermine Mn if LTB case 2 (1) is required- For intermediate lateral supports.
                    If mF10_LTBcase = conLTB_maxM Then
                        AddCalcDetails("F10.2(ii)")
                        ' Case 1 raises Me by 25% and uses the full yield moment instead of 0.8 of
                        ' it.
                        Me2 = 1.25 * Me2
                        Mny = Math.Min(mS.Zxx1, mS.Zxx2) * mFy
                    End If
                    AddCalcDetails("My (LTB) = " & (Mny * mcvM).ToString("0.00"))
                    AddCalcDetails("Me       = " & (Me2 * mcvM).ToString("0.00"))
                Else
                    'The geometric axes are not valid for F10
                    MsgBox("Cannot use geometric axes with unequal leg sections", MsgBoxStyle.Critical)
                    ' Returning here skips the final formulas and the trailing blank line.
                    ' Chapter_F10 then takes 0 as the LTB moment.
                    Return 0
                End If
            Else
                'Determine LTB strengths using F10.2 (iii) or (iv)
                'iii equal legs or toes in compression
                AddCalcDetails("F10.2(iii) or (iv)")
                ' Principal axes use the smaller absolute ww modulus for the yield moment in both
                ' sub-cases.
                Mny = Math.Min(Math.Abs(mS.Zuu1), Math.Abs(mS.Zuu2)) * mFy
                If mIsEqualLeg Then
                    AddCalcDetails("Using F10.2(iii) ")
                    Me2 = (13340 * (mS.Depth ^ 2) * (mS.thickness ^ 2) * mF10_Cb) / Lb
                Else
                    AddCalcDetails("Using F10.2 (iv)")
                    ' For unequal legs, the sign of the Bw term follows the combined bending
                    ' stress at point 1. A positive (compressive) mfb1 adds −Bw to the root term,
                    ' and tension adds +Bw.
                    If mfb1 > 0 Then
                        b_t = -mS.Bw
                    Else
                        b_t = mS.Bw
                    End If
                    arg = (Lb * mS.thickness) / mS.rvv
                    Me1 = (142100 * mS.Ivv * mF10_Cb) / (Lb ^ 2)
                    dum_bf = Math.Sqrt((mS.Bw ^ 2) + 0.052 * (arg ^ 2)) + b_t
                    Me2 = Me1 * dum_bf
                End If
                AddCalcDetails("My (LTB) = " & (Mny * mcvM).ToString("0.00"))
                AddCalcDetails("Me       = " & (Me2 * mcvM).ToString("0.00"))
            End If
        End If

        'Get mn(LTB)
        If mF10_Mn_LTB < 0 Then
            'LTB not considered
        ElseIf Me2 <= Mny Then
            ' Range Me ≤ My. With My = 100 and Me = 50, Mn = (0.92 − 0.085)·50 = 41.75.
            mF10_Mn_LTB = (0.92 - 0.17 * Me2 / Mny) * Me2
            AddCalcDetails("Mn LTB (F10-2) = " & (mF10_Mn_LTB * mcvM).ToString("0.00"))
        Else
            ' Range Me > My. My = 100 and Me = 400 give (1.92 − 1.17·0.5)·100 = 133.5, which is
            ' below the cap of 1.5·My = 150.
            mF10_Mn_LTB = (1.92 - 1.17 * Math.Sqrt(Mny / Me2)) * Mny
            mF10_Mn_LTB = Math.Min(mF10_Mn_LTB, 1.5 * Mny)
            AddCalcDetails("Mn LTB (F10-3) = " & (mF10_Mn_LTB * mcvM).ToString("0.00"))
        End If
        AddCalcDetails("") : Return mF10_Mn_LTB
    End Function
    ''' <summary>
    ''' Classifies each leg by width-to-thickness and returns, through ByRef, the leg local buckling
    ''' moments for the major and minor axes. A result of -1 means no limit applies.
    ''' </summary>
    Private Sub F10_Mn_LLB(ByRef Mn_LLB_major As Double, ByRef Mn_LLB_minor As Double)

        Dim My1, My2, Mn_LLB1, Mn_LLB2 As Double
        Dim b_as_t_at_1 As Short, b_as_t_at_2 As Short

        AddCalcDetails("F10.3 Leg local buckling")
        ' The leg at point 1 uses Depth and the leg at point 2 uses Breadth. Class 1 sets no
        ' limit, class 2 uses the linear formula and class 3 the inverse-square one. At Fy = 36
        ' the bounds are about 15.33 and 25.83, so b/t = 8 is class 1 and b/t = 20 is class 2.
        If mS.Depth / mS.thickness <= 0.54 * Math.Sqrt(mEyoung / mFy) Then
            b_as_t_at_1 = 1
        ElseIf mS.Depth / mS.thickness <= 0.91 * Math.Sqrt(mEyoung / mFy) Then
            b_as_t_at_1 = 2
        Else
            b_as_t_at_1 = 3
        End If

        If mS.Breadth / mS.thickness <= 0.54 * Math.Sqrt(mEyoung / mFy) Then
            b_as_t_at_2 = 1
        ElseIf mS.Breadth / mS.thickness <= 0.91 * Math.Sqrt(mEyoung / mFy) Then
            b_as_t_at_2 = 2
        Else
            b_as_t_at_2 = 3
        End If


        Dim fbx1 As Double, fbx2 As Double, fby1 As Double, fby2 As Double
        Dim Z As Double
        ' The stresses tested for compression follow the F10 axis choice. This differs from the
        ' combined stresses in GetSectionStresses, which follow the equal-leg flag.
        If mUseGeometricAxesF10 Then
            'Geomtrical axes
            fbx1 = mfbxx1
            fbx2 = mfbxx2
            fby1 = mfbyy1
            fby2 = mfbyy2
        Else
            'principal axes
            fbx1 = mfbuu1
            fbx2 = mfbuu2
            fby1 = mfbvv1
            fby2 = mfbvv2
        End If

        ' A point is checked only when its stress is positive (compression). Otherwise its moment
        ' is -1.
        If fbx1 > 0 Then
            If b_as_t_at_1 = 1 Then
                Mn_LLB1 = -1
            Else
                ' Equal legs on geometric axes use 0.8 of the geometric modulus. All other cases
                ' use the principal modulus.
                If mUseGeometricAxesF10 And mIsEqualLeg Then
                    Z = 0.8 * mS.Zxx1
                Else
                    Z = mS.Zuu1
                End If
                If b_as_t_at_1 = 2 Then
                    ' For example, Fy = 36, b/t = 20 and Z = 2 give 72·(2.43 − 1.72·20·0.0352),
                    ' which is about 72·1.218, or 87.7.
                    Mn_LLB1 = mFy * Z * (2.43 - 1.72 * (mS.Depth / mS.thickness) * Math.Sqrt(mFy / mEyoung))
                    AddCalcDetails("Mn LLB major axis (xx/ww), at 1 = " & (Mn_LLB1 * mcvM).ToString("0.00"))
                Else
                    ' Class 3 example: b/t = 30 and Z = 2 give 20590/900·2, about 45.8.
                    Mn_LLB1 = (20590 / (((mS.Depth / mS.thickness) ^ 2))) * Z
                    AddCalcDetails("Mn LLB major axis (xx/ww), at 1 = " & (Mn_LLB1 * mcvM).ToString("0.00"))
                End If
            End If
        Else
            AddCalcDetails("Mn LLB major axis (xx/ww), at 1. Not in compression")
            Mn_LLB1 = -1
        End If
        'Mn2
        If fbx2 > 0 Then
            ' Point 2 repeats the same steps with the Breadth class and the point 2 modulus.
            If b_as_t_at_2 = 1 Then
                Mn_LLB2 = -1
            Else
                If mUseGeometricAxesF10 And mIsEqualLeg Then
                    Z = 0.8 * mS.Zxx2
                Else
                    Z = mS.Zuu2
                End If
                If b_as_t_at_2 = 2 Then
                    Mn_LLB2 = mFy * Z * (2.43 - 1.72 * (mS.Breadth / mS.thickness) * (Math.Sqrt(mFy / mEyoung)))
                    AddCalcDetails("Mn LLB major axis (xx/ww), at 2 = " & (Mn_LLB2 * mcvM).ToString("0.00"))
                Else
                    Mn_LLB2 = (20590 / ((mS.Breadth / mS.thickness) ^ 2)) * Z
                    AddCalcDetails("Mn LLB major axis (xx/ww), at 2 = " & (Mn_LLB2 * mcvM).ToString("0.00"))
                End If
            End If
        Else
            AddCalcDetails("Mn LLB major axis (xx/ww), at 2. Not in compression")
            Mn_LLB2 = -1
        End If

        'Minor axes ry or rz
        If fby1 > 0 Then
            ' The minor-axis checks reuse the same leg classes, with the yy or vv moduli.
            If b_as_t_at_1 = 1 Then
                My1 = -1
            Else
                If mUseGeometricAxesF10 And mIsEqualLeg Then
                    Z = 0.8 * mS.Zyy1
                Else
                    Z = mS.Zvv1
                End If
                If b_as_t_at_1 = 2 Then
                    My1 = mFy * Z * (2.43 - 1.72 * (mS.Depth / mS.thickness) * (Math.Sqrt(mFy / mEyoung)))
                    AddCalcDetails("Mn LLB minor axis (yy/zz), at 1 = " & (My1 * mcvM).ToString("0.00"))
                Else
                    My1 = (20590 / (((mS.Depth / mS.thickness) ^ 2))) * Z
                    AddCalcDetails("Mn LLB minor axis (yy/zz), at 1 = " & (My1 * mcvM).ToString("0.00"))
                End If
            End If
        Else
            AddCalcDetails("Mn LLB minor axis (yy/zz), at 1. Not in compression")
            My1 = -1
        End If

        If fby2 > 0 Then
            If b_as_t_at_2 = 1 Then
                My2 = -1
            Else
                If mUseGeometricAxesF10 And mIsEqualLeg Then
                    Z = 0.8 * mS.Zyy2
                Else
                    Z = mS.Zvv2
                End If
                If b_as_t_at_2 = 2 Then
                    My2 = mFy * Z * (2.43 - 1.72 * (mS.Breadth / mS.thickness) * (Math.Sqrt(mFy / mEyoung)))
                    AddCalcDetails("Mn LLB minor axis (yy/zz), at 2 = " & (My2 * mcvM).ToString("0.00"))
                Else
                    My2 = (20590 / (((mS.Breadth / mS.thickness) ^ 2))) * Z
                    AddCalcDetails("Mn LLB minor axis (yy/zz), at 2 = " & (My2 * mcvM).ToString("0.00"))
                End If
            End If
        Else
            AddCalcDetails("Mn LLB minor axis (yy/zz), at 2. Not in compression")
            My2 = -1
        End If

        ' The smaller positive point value is returned, so a -1 from one point never wins over a
        ' positive value. When both are -1, LLB does not apply.
        If Mn_LLB1 < 0 And Mn_LLB2 < 0 Then
            Mn_LLB_major = -1
        ElseIf Mn_LLB1 > 0 And Mn_LLB2 > 0 Then
            Mn_LLB_major = Math.Min(Mn_LLB1, Mn_LLB2)
        ElseIf Mn_LLB1 > 0 Or Mn_LLB2 > 0 Then
            Mn_LLB_major = Math.Max(Mn_LLB1, Mn_LLB2)
        End If

        If My1 < 0 And My2 < 0 Then
            Mn_LLB_minor = -1
        ElseIf My1 > 0 And My2 > 0 Then
            Mn_LLB_minor = Math.Min(My1, My2)
        ElseIf My1 > 0 Or My2 > 0 Then
            Mn_LLB_minor = Math.Max(My1, My2)
        End If
    End Sub
    ''' <summary>
    ''' Nominal shear per leg is 0.6·Fy·leg length·thickness, using Breadth for X and Depth for Y.
    ''' For example, Fy = 36, Breadth = 4 and thickness = 0.5 give 43.2.
    ''' </summary>
    Private Sub Chapter_G()

#Region "Chapter G - Shear "
        AddCalcDetails("G4. Shear")

        'Note that the coefficient 1 in the following represents number of webs
        mVn_X = 0.6 * mFy * mS.Breadth * mS.thickness * 1
        mVn_Y = 0.6 * mFy * mS.Depth * mS.thickness * 1
        AddCalcDetails("Vn.x = " & (mVn_X * mcvP).ToString("0.00") & "    Vn.y = " & (mVn_Y * mcvP).ToString("0.00") & vbNewLine)
#End Region

    End Sub
    ''' <summary>
    ''' Applies the resistance factors to the nominal strengths, then forms the interaction ratios.
    ''' Geometric axes use moments with a 0.2 axial threshold, principal axes use stresses at each
    ''' point, and shear ratios are added for both.
    ''' </summary>
    Private Sub Chapter_H()

        AddCalcDetails("Chapter H")
        AddCalcDetails("Design is to AISC 360-10 " & mDesignMethod)
        AddCalcDetails("E5 end restraint is case (" & mE5_case & ")")
        If mE5_case = "c" Then
            AddCalcDetails("E5. use principal axes")
        Else
            AddCalcDetails("E5. use geometric axes")
        End If
        If mF10_LTBcase = 0 Then
            AddCalcDetails("Angle has continuous LTB support.")
        End If

        If mUseGeometricAxesF10 Then
            AddCalcDetails("F10. use geometric axes")
        Else
            AddCalcDetails("F10. use principal axes")
        End If

        ' Each factor is phi for LRFD or 1/omega otherwise, so one set of products serves both
        ' methods.
        Dim phi_b As Double, phi_c As Double, phi_t As Double, phi_v As Double
        'Resistant factors.  Gives phi or 1 / omega
        If mDesignMethod.ToUpper = "LRFD" Then
            phi_t = mPhi_t
            phi_c = mPhi_c
            phi_b = mPhi_b
            phi_v = mPhi_v
        Else
            phi_t = 1 / mOmega_t
            phi_c = 1 / mOmega_c
            phi_b = 1 / mOmega_b
            phi_v = 1 / mOmega_v
        End If

        mPc_c = phi_c * mPnc
        mPc_t = phi_t * mPnt
        ' Axial strength follows the force sign. A positive force (compression) uses Pnc, and zero
        ' or negative uses Pnt.
        If mPax > 0 Then
            mH1_Pc = phi_c * mPnc
        Else
            mH1_Pc = phi_t * mPnt
        End If
        mH1_Mcx = phi_b * mF10_Mn1
        mH1_Mcy = phi_b * mF10_Mn2

        mH2_Fbw1 = phi_b * mF10_fbuu1
        mH2_Fbw2 = phi_b * mF10_fbuu2
        mH2_Fbw3 = phi_b * mF10_fbuu3

        mH2_Fbz1 = phi_b * mF10_fbvv1
        mH2_Fbz2 = phi_b * mF10_fbvv2
        mH2_Fbz3 = phi_b * mF10_fbvv3


        mG_Vc_X = phi_v * mVn_X
        mG_Vc_Y = phi_v * mVn_Y

        'Bending maximum will be at either point 1, 2 or 3. Thus 3 possible interactions.
        mIR(1) = Math.Abs(mPax / mH1_Pc)  'Note IR is always +
        ' The axial ratio uses an absolute value, so tension and compression both give a positive
        ' ratio.
        If mUseGeometricAxesF10 Then
            ' At an axial ratio of 0.2 or more, the bending ratios are scaled by 8/9. Below it,
            ' the axial ratio is halved and bending stays full, so an axial ratio of 0.1 becomes
            ' 0.05.
            If mIR(1) >= 0.2 Then
                mIR(2) = 8 / 9 * Math.Abs(mMxx) / mH1_Mcx
                mIR(3) = 8 / 9 * Math.Abs(mMyy) / mH1_Mcy
            Else
                mIR(1) = mIR(1) / 2
                mIR(2) = Math.Abs(mMxx) / mH1_Mcx
                mIR(3) = Math.Abs(mMyy) / mH1_Mcy
            End If

            AddCalcDetails("H1. Available strengths.")
            AddCalcDetails("Pc = " & (mH1_Pc * mcvP).ToString("0.0"))
            AddCalcDetails("Mcx = " & (mH1_Mcx * mcvM).ToString("0.0") & "    Mcy = " & (mH1_Mcy * mcvM).ToString("0.0"))

            AddCalcDetails("IR axial = " & mIR(1).ToString("0.00"))
            AddCalcDetails("IR major = " & mIR(2).ToString("0.00"))
            AddCalcDetails("IR minor =  " & mIR(3).ToString("0.00"))
            AddCalcDetails("IR Sum =  " & (mIR(1) + mIR(2) + mIR(3)).ToString("0.00"))
            AddCalcDetails("")
        Else
            'Principal axes
            mIR(1) = Math.Abs(mPax / mH1_Pc)  'Note IR is always +
            'Bending maximum will be at either point 1, 2 or 3. Thus 3 possible interactions.
            mIR(12) = mfbuu1 / mH2_Fbw1
            ' Principal-axis ratios keep their sign, as stress over available stress, so a tensile
            ' stress gives a negative ratio. The reported sums take the absolute value of the
            ' axial term plus both bending terms at each point.
            mIR(13) = mfbvv1 / mH2_Fbz1
            mIR(22) = mfbuu2 / mH2_Fbw2
            mIR(23) = mfbvv2 / mH2_Fbz2
            mIR(32) = mfbuu3 / mH2_Fbw3
            mIR(33) = mfbvv3 / mH2_Fbz3

            ' Fa is only reported. It is the chosen axial strength divided by the area.
            Dim Fa As Double = mH1_Pc / mS.Area
            AddCalcDetails("H2. Available stresses = Mn.ww or zz / min(el mod.ww or zz).")
            AddCalcDetails("Fa = " & (Fa * mcvF).ToString("0.0"))
            AddCalcDetails("Fbw1 = " & (mH2_Fbw1 * mcvF).ToString("0.0") & "    Fbz1 = " & (mH2_Fbz1 * mcvF).ToString("0.0"))
            AddCalcDetails("Fbw2 = " & (mH2_Fbw2 * mcvF).ToString("0.0") & "    Fbz2 = " & (mH2_Fbz2 * mcvF).ToString("0.0"))
            AddCalcDetails("Fbw3 = " & (mH2_Fbw3 * mcvF).ToString("0.0") & "    Fbz3 = " & (mH2_Fbz3 * mcvF).ToString("0.0"))

            AddCalcDetails("IR axial (at all points) = " & mIR(1).ToString("0.00"))
            AddCalcDetails("IR major 1 = " & mIR(12).ToString("0.00"))
            AddCalcDetails("IR minor 1 =  " & mIR(13).ToString("0.00"))
            AddCalcDetails("IR Sum 1 =  " & Math.Abs(mIR(1) + mIR(12) + mIR(13)).ToString("0.00"))
            AddCalcDetails("IR major 2 = " & mIR(22).ToString("0.00"))
            AddCalcDetails("IR minor 2 =  " & mIR(23).ToString("0.00"))
            AddCalcDetails("IR Sum 2 =  " & Math.Abs(mIR(1) + mIR(22) + mIR(23)).ToString("0.00"))
            AddCalcDetails("IR major 3 = " & mIR(32).ToString("0.00"))
            AddCalcDetails("IR minor 3 =  " & mIR(33).ToString("0.00"))
            AddCalcDetails("IR Sum 3 =  " & Math.Abs(mIR(1) + mIR(32) + mIR(33)).ToString("0.00"))
            AddCalcDetails("")
        End If

        '---------------------------------------Shear ---------------------------
        mIR(10) = mFvv_x / mG_Vc_X
        ' Shear ratios divide the signed applied shears by the available shears, so they carry the
        ' signs of Fvv_X and Fvv_Y.
        mIR(11) = mFvv_Y / mG_Vc_Y

        AddCalcDetails("IR shear Fx =  " & mIR(10).ToString("0.00"))
        AddCalcDetails("IR shear Fy =  " & mIR(11).ToString("0.00"))

    End Sub

#End Region

    ''' <summary>
    ''' Appends one report line ending in CRLF. An empty argument adds a blank separator line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails &= s & vbCrLf
    End Sub

End Class
