' Holds the inputs, factors and results of an AISC 360-10 member check and exposes them as
' properties around the Codecheck routine in the other part of the class. Callers set the section,
' Fy, design loads, lengths and moment factors, choose LRFD or ASD and the units, then run
' Codecheck, which fills the private result fields read back here. Setters store values as given
' and nothing converts them, so the calculation works in kip, inch and ksi; the conversion factors
' scale only what the getters and the report return. Resistance and safety factors start at 0.9
' and 1.67 and can be changed singly or reset together.
Partial Friend Class cAISC2010

    ''' <summary>
    ''' Section geometry read by every calculation step; it must be assigned through Section before
    ''' Codecheck, and some steps write results back into it, such as effective moduli and the
    ''' torsional constant.
    ''' </summary>
    Private mS As cSectionProperties
    Private mFy As Single
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mLcolz As Single
    Private mMuy As Single
    Private mPu As Single
    Private mMux As Single
    Private mVuy As Single
    Private mMuz As Double
    Private mIPmoment As String
    ''' <summary>
    ''' When True, Codecheck amplifies Mx and My by B1 from Appendix_8; otherwise the moments pass
    ''' through unchanged into mB1_Mux and mB1_Muy.
    ''' </summary>
    Private mUseAppx8 As Boolean
    ''' <summary>
    ''' Moments used by the Chapter H interaction; Codecheck fills them before any capacity step
    ''' runs.
    ''' </summary>
    Private mB1_Mux As Single
    Private mB1_Muy As Single
    Private mLoadUnits As String

    Private mcvL As Single     'conversion factor - length
    Private mcvA As Single     'conversion factor - area
    Private mcvP As Single     'conversion factor - force
    Private mcvF As Single     'conversion factor - force/area
    Private mcvM As Single     'conversion factor - moment

    ''' <summary>
    ''' The setter always sets one of these True and the other False, and they start as LRFD; LRFD
    ''' multiplies nominal strengths by the Φ factors, ASD divides them by the Ω factors.
    ''' </summary>
    Private mIsLRFD As Boolean = True
    Private mIsASD As Boolean = False
    ''' <summary>
    ''' Stored exactly as given for the report heading, even when it matches neither LRFD nor ASD.
    ''' </summary>
    Private mDesignMethod As String

    ''' <summary>
    ''' Records the last value given to PhiOmegaFactorsSetToOne so the report can note it.
    ''' </summary>
    Private mPhiFactersAreSetToOne As Boolean = False
    Private mUseFullPlasticMoment As Boolean = False


    ''' <summary>
    ''' Default LRFD resistance factors; the torsion pair is read only by H3_.
    ''' </summary>
    Private mPhi_t As Single = 0.9
    Private mPhi_c As Single = 0.9
    Private mPhi_b As Single = 0.9
    Private mPhi_v As Single = 0.9
    Private mPhi_tor As Single = 0.9
    ''' <summary>
    ''' Default ASD safety factors, divided into nominal strengths.
    ''' </summary>
    Private mOmega_t As Single = 1.67
    Private mOmega_c As Single = 1.67
    Private mOmega_b As Single = 1.67
    Private mOmega_v As Single = 1.67
    Private mOmega_tor As Single = 1.67

    ''' <summary>
    ''' Unbraced-length limits from whichever lateral-torsional buckling step ran last (F2_2, F4_ or
    ''' F5_), in inches.
    ''' </summary>
    Private mLp As Double
    Private mLr As Double


    ''' <summary>
    ''' True when F13_ rejected the section proportions, in which case no capacities were computed
    ''' in that run.
    ''' </summary>
    Private mHaveF13error As Boolean
    ''' <summary>
    ''' Interaction ratios: mIR1 to mIR3 hold the axial and bending terms from H1_, H2_ or H3_, and
    ''' mIR10 the shear ratio from Chapt_G.
    ''' </summary>
    Private mIR2, mIR1, mIR3, mIR5, mIR4, mIR6, mIR8, mIR7, mIR10 As Single
    Private mTitle As String = "Code check to ANSI/AISC 360-10 : 2010"
    ''' <summary>
    ''' Report text built line by line by AddCalcDetails; nothing shown clears it, so repeated
    ''' Codecheck calls on one instance add to the same text.
    ''' </summary>
    Private mCalcDetails As String
    ''' <summary>
    ''' Both collections hold stcMessage items, added by AddError and AddWarning.
    ''' </summary>
    Private mcErrors As New Collection
    Private mcWarnings As New Collection

    '   symbols used in the calculation report
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrdelta As String = "δ"    '   small delta

    ''' <summary>
    ''' Steel elastic and shear moduli in ksi, matching the kip and inch units the calculation runs
    ''' in.
    ''' </summary>
    Private Const mE_Young As Double = 29000.0#
    Private Const mGshear As Double = 11200.0#
    Private Const mPi As Double = 3.14159265


    ''' <summary>
    ''' Square root of E/Fy, cached at the start of Codecheck and read by most slenderness limits;
    ''' at Fy = 50 it is sqrt(580) ≈ 24.08.
    ''' </summary>
    Private msqrE_Fy As Double


    ''' <summary>
    ''' Starts in US units with every conversion factor at 1, so results come back in kip, inch and
    ''' ksi until InputUnits says otherwise.
    ''' </summary>
    Public Sub New()
        mcvL = 1
        mcvA = 1
        mcvP = 1
        mcvF = 1
        mcvM = 1
        mLoadUnits = "US"
    End Sub


    Public ReadOnly Property title() As String
        Get
            Return Me.mTitle
        End Get
    End Property

    Public WriteOnly Property UseAppendix_8() As Boolean
        Set(ByVal value As Boolean)
            Me.mUseAppx8 = value
        End Set
    End Property

    Public Property PhiAISC_t() As Single
        Get
            Return mPhi_t
        End Get
        Set(ByVal value As Single)
            Me.mPhi_t = value
        End Set
    End Property
    Public Property PhiAISC_c() As Single
        Get
            Return mPhi_c
        End Get
        Set(ByVal value As Single)
            Me.mPhi_c = value
        End Set
    End Property

    Public Property PhiAISC_b() As Single
        Get
            Return mPhi_b
        End Get
        Set(ByVal value As Single)
            Me.mPhi_b = value
        End Set
    End Property

    Public Property PhiAISC_v() As Single
        Get
            Return mPhi_v
        End Get
        Set(ByVal value As Single)
            Me.mPhi_v = value
        End Set
    End Property

    Public Property PhiAISC_Tor() As Single
        Get
            Return mPhi_tor
        End Get
        Set(ByVal value As Single)
            Me.mPhi_tor = value
        End Set
    End Property

    Public Property Omega_t() As Single
        Get
            Return mOmega_t
        End Get
        Set(ByVal value As Single)
            Me.mOmega_t = value
        End Set
    End Property
    Public Property Omega_c() As Single
        Get
            Return mOmega_c
        End Get
        Set(ByVal value As Single)
            Me.mOmega_c = value
        End Set
    End Property

    Public Property Omega_b() As Single
        Get
            Return mOmega_b
        End Get
        Set(ByVal value As Single)
            Me.mOmega_b = value
        End Set
    End Property

    Public Property Omega_v() As Single
        Get
            Return mOmega_v
        End Get
        Set(ByVal value As Single)
            Me.mOmega_v = value
        End Set
    End Property


    Public Property Omega_tor() As Single
        Get
            Return mOmega_tor
        End Get
        Set(ByVal value As Single)
            Me.mOmega_tor = value
        End Set
    End Property


    ''' <summary>
    ''' Select Case True returns the label of the first flag that is True, so with the defaults it
    ''' reports LRFD even if the setter was never called.
    ''' </summary>
    Public Property DesignBasis_LRFDorASD() As String
        Get
            Select Case True
                Case Me.mIsLRFD
                    Return "LRFD"
                Case Me.mIsASD
                    Return "ASD"
                Case Else
                    Return "Not set"
            End Select
        End Get
        Set(ByVal value As String)
            mDesignMethod = value
            ' The text is matched case-insensitively; any other value keeps the flags and the
            ' title as they were.
            Select Case UCase(value)
                Case "LRFD"
                    Me.mIsLRFD = True
                    Me.mIsASD = False
                    mTitle = "Code check to ANSI/AISC 360-10 : 2010 (LRFD)"
                Case "ASD"
                    Me.mIsLRFD = False
                    Me.mIsASD = True
                    mTitle = "Code check to ANSI/AISC 360-10 : 2010 (ASD)"
            End Select
        End Set
    End Property
    Public WriteOnly Property InputUnits() As String
        Set(ByVal value As String)
            Dim c As New cCodeUnitConvert
            ' Each branch sets the conversion factors, so choosing US after SI puts them back to 1.
            Select Case UCase(value)
                Case "US"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                    Me.mLoadUnits = "US"
                ' Any text other than US, in any letter case, selects the SI factors.
                Case Else
                    '   Namely, SI
                    mcvL = c.inch_mm
                    mcvA = c.inch2_mm2
                    mcvP = c.kip_kN
                    mcvF = c.ksi_MPa
                    mcvM = c.kipin_kNm
                    mLoadUnits = "SI"
            End Select
        End Set
    End Property

    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property

    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get
    End Property

    Public Property Fy() As Single
        Get
            ' The getter scales by the force/area factor; the setter keeps the value unscaled for
            ' the ksi-based formulas.
            Return mFy * mcvF
        End Get
        Set(ByVal value As Single)
            mFy = value
        End Set
    End Property

    Public WriteOnly Property Paxial() As Double
        Set(ByVal value As Double)
            ' Positive is compression; a negative value makes H1_, H2_ and H3_ compare against the
            ' tension capacity and stops Appendix_8 from amplifying.
            mPu = value
        End Set
    End Property

    Public WriteOnly Property Mxx() As Double
        '   bending about x-x axis (i.e. depth direction)
        Set(ByVal value As Double)
            ' The sign matters for tees: F9_ treats a positive value as stem in compression, and
            ' zero or negative as stem in tension.
            mMux = value
        End Set
    End Property

    Public WriteOnly Property Myy() As Double
        '   Bending about the y-y axis
        Set(ByVal value As Double)
            mMuy = value
        End Set
    End Property

    Public WriteOnly Property Mzz() As Double
        '   Torsion moment about the z-z axis
        Set(ByVal value As Double)
            ' H3_ uses the magnitude, and Chapt_H skips the torsion check entirely when this is
            ' zero.
            mMuz = value
        End Set
    End Property

    Public WriteOnly Property Vshear() As Double
        Set(ByVal value As Double)
            ' Chapt_G divides this by the shear area and the design shear strength, and Codecheck
            ' uses it for the flange shear flows.
            mVuy = value
        End Set
    End Property


    Public WriteOnly Property IPmoment() As String
        Set(ByVal value As String)
            mIPmoment = value
        End Set
    End Property

    Public WriteOnly Property Lb() As Single
        '   Length between braces
        Set(ByVal value As Single)
            ' F2_, F4_ and F5_ compare it with Lp and Lr; zero skips lateral-torsional buckling in
            ' F2_ and selects a closed form in F9_.
            mLb = value
        End Set
    End Property
    Public WriteOnly Property Lcolx() As Single
        '   Column buckling length about major axis (x-x)
        Set(ByVal value As Single)
            ' Zero makes Chapt_E take Fcrx = Fy and Appendix_8 take B1 = 1 about x.
            mLcolx = value
        End Set
    End Property
    Public WriteOnly Property Lcoly() As Single
        Set(ByVal value As Single)
            mLcoly = value
        End Set
    End Property
    Public WriteOnly Property Lcolz() As Single
        Set(ByVal value As Single)
            mLcolz = value
        End Set
    End Property

    Public WriteOnly Property Cb() As Single
        Set(ByVal value As Single)
            ' Multiplies the interpolated and elastic lateral-torsional buckling strengths in F2,
            ' F4 and F5 before they are capped; Cb = 1.14 raises an interpolated 800 kip-in to 912
            ' before the cap applies.
            mCb = value
        End Set
    End Property

    Public WriteOnly Property Cmx() As Single
        Set(ByVal value As Single)
            ' Cm factor for the x-axis B1 amplifier; Appendix_8 divides it by (1 − α·Pr/Pe1).
            mCmx = value
        End Set
    End Property

    Public WriteOnly Property Cmy() As Single
        Set(ByVal value As Single)
            mCmy = value
        End Set
    End Property


    Public WriteOnly Property PhiOmegaFactorsSetToOne() As Boolean
        Set(ByVal value As Boolean)
            'reset code variables
            mPhiFactersAreSetToOne = value
            If value = True Then
                mPhi_t = 1
                mPhi_c = 1
                mPhi_b = 1
                mPhi_v = 1
                mOmega_t = 1.5
                mOmega_c = 1.5
                mOmega_b = 1.5
                mOmega_v = 1.5
            Else
                mPhi_t = 0.9
                mPhi_c = 0.9
                mPhi_b = 0.9
                mPhi_v = 0.9
                mOmega_t = 1.67
                mOmega_c = 1.67
                mOmega_b = 1.67
                mOmega_v = 1.67
            End If
        End Set
    End Property

    Public ReadOnly Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactersAreSetToOne
        End Get
    End Property

    Public Property UseFullPlasticMoment() As Boolean
        Get
            Return mUseFullPlasticMoment
        End Get
        Set(ByVal value As Boolean)
            mUseFullPlasticMoment = value
        End Set
    End Property

    Public ReadOnly Property B1_Mux() As Double
        Get
            ' Moment after B1 amplification in output units; it equals the scaled input moment
            ' when Appendix 8 is off.
            Return (mB1_Mux * mcvM)
        End Get
    End Property

    Public ReadOnly Property B1_Muy() As Double
        Get
            Return (mB1_Muy * mcvM)
        End Get
    End Property
    Public ReadOnly Property FmaxStress() As Double
        Get
            ' Extreme fibre stresses from CalcSectionStresses, positive in compression.
            Return mf_max * mcvF
        End Get
    End Property

    Public ReadOnly Property FminStress() As Double
        Get
            Return mf_min * mcvF
        End Get
    End Property

    Public ReadOnly Property FbxTopActual() As Double
        Get
            Return mfbx1 * mcvF
        End Get
    End Property
    Public ReadOnly Property FbxBottomActual() As Double
        Get
            Return mfbx2 * mcvF
        End Get
    End Property

    Public ReadOnly Property FbyActual() As Double
        Get
            Return mfby * mcvF
        End Get
    End Property


    Public ReadOnly Property FcActual() As Double
        Get
            Return mfac * mcvF
        End Get
    End Property
    Public ReadOnly Property FvyActual() As Double
        Get
            Return mFv * mcvF
        End Get
    End Property

    '   Compression capacity
    Public ReadOnly Property Pnc() As Double
        Get
            ' Nominal compression strength, the lower of the x and y buckling values from Chapt_E;
            ' the _cap properties below carry the design values.
            Return mPnc * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncx() As Double
        Get
            Return mPncx * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncy() As Double
        Get
            Return mPncy * mcvP
        End Get
    End Property

    '   Tension capacity
    Public ReadOnly Property Pnt() As Double
        Get
            Return mPnt * mcvP
        End Get
    End Property

    ' Moment capacity
    Public ReadOnly Property Mnx() As Double
        Get
            Return mMnx * mcvM
        End Get
    End Property

    '   Bending about the y-y axis
    Public ReadOnly Property Mny() As Double
        Get
            Return mMny * mcvM
        End Get
    End Property

    '   Torsion about the z-z axis
    Public ReadOnly Property Mnz() As Double
        Get
            Return mTn * mcvM
        End Get
    End Property

    'capacity
    Public ReadOnly Property Pncx_cap() As Double
        Get
            ' Design strengths: Φ × nominal under LRFD, nominal ÷ Ω under ASD, scaled to output
            ' units.
            Return mPncx_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncy_cap() As Double
        Get
            Return mPncy_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Pnc_cap() As Double
        Get
            Return mPnc_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Pnt_cap() As Double
        Get
            Return mPnt_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Mnx_cap() As Double
        Get
            Return mMnx_cap * mcvM
        End Get
    End Property
    Public ReadOnly Property Mny_cap() As Double
        Get
            Return mMny_cap * mcvM
        End Get
    End Property

    Public ReadOnly Property Tor_cap() As Double
        Get
            Return mT_cap * mcvM
        End Get
    End Property

    Public ReadOnly Property Vn_cap() As Double
        Get
            Return mVn_cap * mcvP
        End Get
    End Property
    Public ReadOnly Property Lp() As Single
        Get
            ' Values from the last of F2_2, F4_ or F5_ to run; zero if none ran for this section.
            Return mLp * mcvL
        End Get
    End Property

    Public ReadOnly Property Lr() As Single
        Get
            Return mLr * mcvL
        End Get
    End Property

    '   Output strings
    '       Identifies the governing equation for flexural strength about the x-x and y-y axes
    Public ReadOnly Property FlexureEquationXX() As String
        Get
            Return mChaptF_eqn
        End Get
    End Property

    Public ReadOnly Property FlexureEquationYY() As String
        Get
            Return mChaptF_eqnY
        End Get
    End Property

    Public ReadOnly Property CodeCheckEquation() As String
        Get
            Return mChaptH_eqn
        End Get
    End Property

    '   Chapter G shear equation
    Public ReadOnly Property Vc_eqn() As String
        Get
            Return mVc_eqn
        End Get
    End Property

    '   DC-Ratios
    Public ReadOnly Property ir1() As Single
        Get
            ' The meaning depends on CodeCheckEquation: Pr/Pc for H1-1a and H3-6, Pr/(2Pc) for
            ' H1-1b, fa/Fa for H2-1.
            Return mIR1
        End Get
    End Property
    Public ReadOnly Property ir2() As Single
        Get
            Return mIR2
        End Get
    End Property
    Public ReadOnly Property ir3() As Single
        Get
            Return mIR3
        End Get
    End Property
    Public ReadOnly Property ir4() As Single
        Get
            Return mIR4
        End Get
    End Property
    Public ReadOnly Property ir5() As Single
        Get
            Return mIR5
        End Get
    End Property

    Public ReadOnly Property ir6() As Single
        Get
            Return mIR6
        End Get
    End Property

    Public ReadOnly Property IR7() As Single
        Get
            Return mIR7
        End Get
    End Property
    Public ReadOnly Property IR8() As Single
        Get
            Return mIR8
        End Get
    End Property
    Public ReadOnly Property ir10() As Single
        Get
            ' Shear demand over design shear strength, capped at 99.99 and set to 99.99 when Vn is
            ' zero.
            Return mIR10
        End Get
    End Property

    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property
    Public ReadOnly Property HaveF13error() As Boolean
        Get
            ' When True, Codecheck skipped the capacity steps, so capacity and ratio properties
            ' still hold whatever they held before.
            Return mHaveF13error
        End Get
    End Property
    Public ReadOnly Property WarningsCollection() As Collection
        Get
            ' Items are stcMessage structures; read their Message field.
            Return mcWarnings
        End Get
    End Property

    Public ReadOnly Property ErrorsCollection() As Collection
        Get
            Return mcErrors
        End Get
    End Property

    Public ReadOnly Property SectionIsSlenderInCompression() As Boolean
        Get
            ' Q is set and capped at 1 in Chapt_E, so the result reflects the section only after
            ' Codecheck; Q below 1 means a slender element reduced the compression strength.
            If mQ_sa < 1 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ShearFlowTopFlange() As Double
        Get
            ' Flange-to-web shear flow as force per length, scaled by the stress and length
            ' factors to give kip/in or N/mm.
            Return (mShearFlowTopFlange * mcvF * mcvL)
        End Get
    End Property

    Public ReadOnly Property ShearFlowBottomFlange() As Double
        Get
            Return (mShearFlowBottomFlange * mcvF * mcvL)
        End Get
    End Property

End Class
