Partial Friend Class cBS5950_2000

    'Code check follows BS5950-1:2000

    Dim mFyCode                         'For Yield stress dependent on thickness <16mm, >=16mm & <40mm and >=40mm

    Dim mSectionClassification          'Section Classification
    Dim mCHSisClass4_Axial As Boolean   'Set for class 4 CHS under axial load

    Dim mMby                            'Member moment capacity, minor axis

    Dim mEqLTB                          'Equivalent uniform moment factor - lateral torsional buckling
    Dim mEqColBuckl                     'Equivalent uniform moment factor - column buckling
    Dim mEqYield                        'Equivalent uniform moment factor - yielding at high support moments

    Dim mTitle As String                'Code title

    ''' <summary>
    ''' Shear modulus follows from E / (2(1 + v)) with v = 0.3: 205000 / 2.6 = 78846 N/mm2.
    ''' </summary>
    Private Const mE_Young As Integer = 205000      'Young's modulus (N/mm2)
    Private Const mGshear As Integer = 78846        'Shear modulus (N/mm2)

    Public Event InputDataError As InputDataErrorEventHandler

    Private Sub Class_Initialize_Renamed()
        mcErrors = New Collection
        mcWarnings = New Collection
        mTitle = "BS5950-1:2000"

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    Private Sub Class_Terminate_Renamed()
        mS = Nothing
        mcElements = Nothing

    End Sub

    ''' <summary>
    ''' Must be set before CodeCheck. The classification and slender-section steps write effective
    ''' properties into this object.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value
        End Set
    End Property

    Public ReadOnly Property YoungsModulus()
        Get
            YoungsModulus = mE_Young
        End Get
    End Property

    Public WriteOnly Property ColdFormed() As Boolean
        Set(ByVal Value As Boolean)
            mColdFormed = Value
        End Set
    End Property

    Public WriteOnly Property Rolled() As Boolean
        Set(ByVal Value As Boolean)
            mRolled = Value
        End Set
    End Property

    Public WriteOnly Property Welded() As Boolean
        Set(ByVal Value As Boolean)
            mWelded = Value
        End Set
    End Property

    Public WriteOnly Property Le()
        Set(ByVal Value)
            mLe = Value
        End Set
    End Property

    Public WriteOnly Property LcolX()
        Set(ByVal Value)
            mLcolX = Value
        End Set
    End Property

    Public WriteOnly Property LcolY()
        Set(ByVal Value)
            mLcolY = Value
        End Set
    End Property

    Public WriteOnly Property MLT()
        Set(ByVal Value)
            mmLT = Value
        End Set
    End Property

    Public WriteOnly Property mX_column()
        Set(ByVal Value)
            mcolmx = Value
        End Set
    End Property

    Public WriteOnly Property mY_column()
        Set(ByVal Value)
            mcolmy = Value
        End Set
    End Property

    Public WriteOnly Property mYX_column()
        Set(ByVal Value)
            mcolmyx = Value
        End Set
    End Property

    Public Property Fy()
        Set(ByVal Value)
            mFy = Value
        End Set
        Get
            Fy = mFy
        End Get
    End Property

    Public Property Fu()
        Set(ByVal Value)
            mFu = Value
        End Set
        Get
            Fu = mFu
        End Get
    End Property

    Public WriteOnly Property Fcaxial()
        Set(ByVal Value)
            mFc = Value
        End Set
    End Property

    Public WriteOnly Property Mxx()
        Set(ByVal Value)
            mMxx = Value
        End Set
    End Property

    Public WriteOnly Property Myy()
        Set(ByVal Value)
            mMyy = Value
        End Set
    End Property

    Public WriteOnly Property MTorsion()
        Set(ByVal Value)
        End Set
    End Property

    Public WriteOnly Property Fv_Renamed()
        Set(ByVal Value)
            mFv = Value
        End Set
    End Property

    Public ReadOnly Property title() As String
        Get
            title = mTitle
        End Get
    End Property

    Public ReadOnly Property CalculationDetails() As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property

    Public ReadOnly Property SectionClassUsed()
        Get
            SectionClassUsed = mSectionClassification
        End Get
    End Property

    Public ReadOnly Property Pv_Renamed()
        Get
            Pv_Renamed = mPv
        End Get
    End Property

    Public ReadOnly Property Sv()
        Get
            Sv = mSv
        End Get
    End Property

    Public ReadOnly Property Pt()
        Get
            Pt = mPt
        End Get
    End Property

    Public ReadOnly Property Pcx()
        Get
            Pcx = mPcx
        End Get
    End Property

    Public ReadOnly Property Pcy()
        Get
            Pcy = mPcy
        End Get
    End Property

    Public ReadOnly Property Mcx()
        Get
            Mcx = mMcx
        End Get
    End Property

    Public ReadOnly Property Mcy()
        Get
            Mcy = mMcy
        End Get
    End Property

    Public ReadOnly Property Mbx()
        Get
            Mbx = mMbx
        End Get
    End Property

    Public ReadOnly Property mBy()
        Get
            mBy = mMby
        End Get
    End Property

    Public ReadOnly Property IR1()
        Get
            IR1 = mIR1
        End Get
    End Property

    Public ReadOnly Property IR2()
        Get
            IR2 = mIR2
        End Get
    End Property

    Public ReadOnly Property IR3()
        Get
            IR3 = mIR3
        End Get
    End Property

    Public ReadOnly Property IR4()
        Get
            IR4 = mIR4
        End Get
    End Property

    Public ReadOnly Property IR5()
        Get
            IR5 = mIR5
        End Get
    End Property

    Public ReadOnly Property IR6()
        Get
            IR6 = mIR6
        End Get
    End Property

    Public ReadOnly Property IR7()
        Get
            IR7 = mIR7
        End Get
    End Property

    Public ReadOnly Property IR8()
        Get
            IR8 = mIR8
        End Get
    End Property

    Public ReadOnly Property IR9()
        Get
            IR9 = mIR9
        End Get
    End Property

    Public ReadOnly Property IR10()
        Get
            IR10 = mIR10
        End Get
    End Property

    Public ReadOnly Property IR11()
        Get
            IR11 = mIR11
        End Get
    End Property

    Public ReadOnly Property IR12()
        Get
            IR12 = mIR12
        End Get
    End Property

    Public ReadOnly Property IR13()
        Get
            IR13 = mIR13
        End Get
    End Property

    Public ReadOnly Property IR14()
        Get
            IR14 = mIR14
        End Get
    End Property

    Public ReadOnly Property IR15()
        Get
            IR15 = mIR15
        End Get
    End Property

    Public ReadOnly Property IR16()
        Get
            IR16 = mIR16
        End Get
    End Property

    Public ReadOnly Property IR17()
        Get
            IR17 = mIR17
        End Get
    End Property

    Public ReadOnly Property IR21()
        Get
            IR21 = mIR21
        End Get
    End Property

    Public ReadOnly Property IR22()
        Get
            IR22 = mIR22
        End Get
    End Property

    Public ReadOnly Property IR23()
        Get
            IR23 = mIR23
        End Get
    End Property

    Public ReadOnly Property S_4_8_2_3_Used() As Boolean
        Get
            S_4_8_2_3_Used = mS_4_8_2_3_used
        End Get
    End Property

    Public ReadOnly Property LTBcheckRequired() As Boolean
        Get
            LTBcheckRequired = mLTBcheckRequired
        End Get
    End Property

    Public ReadOnly Property msg1() As String
        Get
            msg1 = mMsg1
        End Get
    End Property

    Public ReadOnly Property Msg2() As String
        Get
            'A text message extracted by Torreza whenever the section is a tapered section
            Msg2 = mMsg2
        End Get
    End Property

    Public ReadOnly Property Msg3() As String
        Get
            'A text message extracted by Torreza whenever the section is a tapered section
            Msg3 = mMsg3
        End Get
    End Property

    Public ReadOnly Property Msg4() As String
        Get
            'A text message extracted by Torreza whenever the section is a tapered section
            Msg4 = mMsg4
        End Get
    End Property

    Public ReadOnly Property Msg5() As String
        Get
            'A text message extracted by Torreza whenever the section is a tapered section
            Msg5 = mMsg5
        End Get
    End Property

    ''' <summary>
    ''' Returns the live collection, so anything a caller adds or removes is seen by this object
    ''' too.
    ''' </summary>
    Public ReadOnly Property WarningsCollection() As Collection
        Get
            WarningsCollection = mcWarnings
        End Get
    End Property

    Public ReadOnly Property ErrorsCollection() As Collection
        Get
            ErrorsCollection = mcErrors
        End Get
    End Property

    Public ReadOnly Property PassBackValue1()
        Get
            'currently not used
            PassBackValue1 = "Passback value 1"
        End Get
    End Property

    Public ReadOnly Property PassBackValue2()
        Get
            'currently not used
            PassBackValue2 = "Passback value 2"
        End Get
    End Property

    Public ReadOnly Property PassBackValue3()
        Get
            'currently not used
            PassBackValue3 = "Passback value 3"
        End Get
    End Property

    Public ReadOnly Property PassBackValue4()
        Get
            'currently not used
            PassBackValue4 = "Passback value 4"
        End Get
    End Property

    Public ReadOnly Property PassBackValue5()
        Get
            'currently not used
            PassBackValue5 = "Passback value 5"
        End Get
    End Property

    Sub CodeCheck()
        'Code check follows BS5950-1:2000

        Dim bDataError As Boolean                 'Flag value

        ' Only the calculation log is cleared here. Capacities, classes and flags from an earlier
        ' run stay in the fields until the steps below overwrite them.
        mCalcDetails = ""

        'Calculate epsilon
        mEpsilon = Math.Sqrt(275 / (mFy))

        'Check data
        CheckInputData(bDataError)
        ' On bad input no capacity is recalculated, so the result properties still hold the
        ' previous run's values.
        If bDataError Then
            Exit Sub
        End If

        'Add input data to calculation details text
        AddCalcDetails(mTitle)
        AddCalcDetails("Section = " & mS.ID)
        AddCalcDetails("Fy  = " & mFy)
        AddCalcDetails("epsilon = " & Format(mEpsilon, "0.000") & vbNewLine)

        'Identify the steel yield stress to be used (Fy depends on thickness in some cases)
        mFyCode = mFy

        ElasticStresses()
        
        'Applicability if Clause 4.2; All cross-sections are checked for:
        '   classification
        '   compression resistance (Pc)
        '   axial tension resistance (Pt)
        '   shear under load (Pv)

        '   bending and axial load

        '-------------------------------------------------------------------------------------

        'Section 3.5 Classification of cross-sections:

        'Classify the section
        S_3_5_Classification()

        'CHS with D/t > 80epsilon**2 are class 4 under axial loads
        If mCHSisClass4_Axial = True Then
            ' This must run after classification, because classification resets EffArea and EffZxx
            ' to the gross values. Run earlier, the reduction would be wiped.
            SetCHSpropsClass4()
        End If

        ' For a class 4 section this overwrites EffArea and EffZxx again. For a class 4 tube, the
        ' axial reduction made just above is replaced by fncReducedArea.
        S_3_6_SlenderXsections()

        '-------------------------------------------------------------------------------------

        'Section 4.2 Strength of cross-sections:

        'Determine plastic and elastic section properties
        S_4_2_3_ShearCapacity()               'Section 4.2.3 Shear capacity
        S_4_2_5_MomentCapacity()              'Section 4.2.5 Moment capacity

        '-------------------------------------------------------------------------------------

        'Section 4.3 Buckling resistance of members

        S_4_3_6_2_LTB()                     'Section 4.3.6 Lateral torsional buckling

        '-------------------------------------------------------------------------------------

        'Section 4.6 Tension members

        S_4_6_TensionMembers()

        '-------------------------------------------------------------------------------------

        'Section 4.7 Compression members

        S_4_7_CompressionMembers()

        '-------------------------------------------------------------------------------------

        'Section 4.8 Members subjected to combined bending, shear (if any) and axial load
        S_4_8_CombinedMandP()

    End Sub

    ''' <summary>
    ''' Used when D/t &gt; 80 epsilon^2. Inside that range (80 / (D/t)) * 275 / Fy is below 1, so
    ''' the area factor is always under 1. Example at Fy = 275 and D/t = 200: area factor =
    ''' sqrt(0.4) = 0.632, Zxx factor = 0.7^0.25 = 0.915.
    ''' </summary>
    Private Sub SetCHSpropsClass4()
        'Width to thickness ratio
        Dim b_to_t_ratio
        b_to_t_ratio = mS.Depth / mS.tweb

        'Reduce section properties if tube is class 4
        mS.EffArea = mS.Area * ((80 / b_to_t_ratio) * 275 / mFy) ^ 0.5
        mS.EffZxx = mS.Zxx * Math.Min(1.0, CDbl(((140 / b_to_t_ratio) * 275 / mFy) ^ 0.25))
    End Sub

    Private Sub S_3_6_SlenderXsections()
        'Section 3.6 Slender cross-sections

        'In this version, any section subjected to 'pure compression' is checked to determine its section class.

        'If the class is 4 then reduced section properties are calculated

        AddCalcDetails("Section 3.6 Slender cross-sections")

        ' The test uses the overall SectionClass chosen from the load case, not the per-axis
        ' classes. A section that is class 4 only about an unloaded axis gets no reduction.
        If mS.SectionClass <> 4 Then
            'Do nothing
        Else                                'Section is class 4
            Dim ReducedArea
            Dim b_to_t_ratio

            Dim ReducedZmajor
            Dim ReducedZminor

            'Calculate reduced area
            ReducedArea = fncReducedArea()
            AddCalcDetails(" reduced Area =" & Format(ReducedArea, "0.0") & "   [" & Format(mS.Area, "0") & "]")

            If mS.Shape = "O" Then

                'Width to thickness ratio
                b_to_t_ratio = mS.Depth / mS.tweb

                ' Same factor as in SetCHSpropsClass4, so a class 4 tube ends with the same EffZxx
                ' from either path.
                ReducedZmajor = mS.Zxx * ((140 / b_to_t_ratio) * 275 / mFy) ^ 0.25 'Alternative method for calculating l_red from axial load (per CL 3.6.1.3)
                ' A tube is symmetric, so both axes get the same reduced modulus.
                ReducedZminor = ReducedZmajor               'Tubes can have slender webs, bending in any direction will cause local buckling of hoop
            Else
                ReducedZmajor = fncReducedZmajor()
                ReducedZminor = fncReducedZminor()          'Sections that are not tubes can't have effective capacity in minor axis
                'unless the section is class 3 elastic

            End If

            mS.EffArea = ReducedArea
            mS.EffZxx = ReducedZmajor
            mS.EffZyy = ReducedZminor

            AddCalcDetails(" reduced Zxx =" & Format(ReducedZmajor, "0.0") & "   [" & Format(mS.Zxx, "0") & "]")
            AddCalcDetails(" reduced Zyy =" & Format(ReducedZminor, "0.0") & "   [" & Format(mS.Zyy, "0") & "]" & vbNewLine)


        End If

    End Sub

    Private Sub S_3_5_Classification()
        'Section 3.5 Classification of cross-sections:

        Dim b_to_t_ratio

        AddCalcDetails("Section 3.5 Classification of cross-sections")
        AddCalcDetails("Section 3.5.2 Classification")

        'Asssign elements to web and flange
        If mS.Shape = "O" Then

            'Width to thickness ratio
            b_to_t_ratio = mS.Depth / mS.tweb

            ' The limits scale with epsilon^2 = 275 / Fy. At Fy = 355 (epsilon^2 = 0.775) they are
            ' 31.0, 38.7 and 108.5. The comparisons are strict, so a ratio exactly on a limit
            ' falls into the next class.
            If b_to_t_ratio < 40 * (mEpsilon) ^ 2 Then                      'Class 1 plastic
                mS.SectionClassMajor = 1
            ElseIf b_to_t_ratio < 50 * (mEpsilon) ^ 2 Then                  'Class 2 Compact
                mS.SectionClassMajor = 2
            ElseIf b_to_t_ratio < 140 * (mEpsilon) ^ 2 Then                 'Class 3 Semi-Compact
                mS.SectionClassMajor = 3
            Else
                mS.SectionClassMajor = 4
            End If

            ' This flag is separate from the bending class. Because 80 lies between 50 and 140, a
            ' tube can be class 2 or 3 here and still be treated as class 4 under axial load.
            If b_to_t_ratio > 80 * (mEpsilon) ^ 2 Then
                mCHSisClass4_Axial = True
            Else
                mCHSisClass4_Axial = False
            End If

            AddCalcDetails(" Section class, major axis (x-x) =" & CStr(mS.SectionClassMajor))

            'Set section class for use in the combined bending and axial load check
            mS.SectionClass = mS.SectionClassMajor

        Else

            mCHSisClass4_Axial = False

            ' The element list must be built before the per-axis element classes are set and read
            ' below.
            SetSectionElements()

            'Set the element classifications for the major and minor axis
            SetElementClassMajorAxis()
            SetElementClassMinorAxis()

            'Set the smallest section classification
            Dim Max_ClassMajor As Object = 0
            Dim Max_ClassMinor As Object = 0
            Dim [mE] As New cElement

            For Each [mE] In mcElements
                Max_ClassMajor = mMaximum(Max_ClassMajor, [mE].ClassMajor, Nothing, Nothing)
                Max_ClassMinor = mMaximum(Max_ClassMinor, [mE].ClassMinor, Nothing, Nothing)
            Next
            mS.SectionClassMajor = Max_ClassMajor
            mS.SectionClassMinor = Max_ClassMinor

            AddCalcDetails(" Section class, major axis (x-x) =" & CStr(mS.SectionClassMajor))
            AddCalcDetails(" Section class, minor axis (y-y) =" & CStr(mS.SectionClassMinor))

            ' The class used for the combined check depends on which loads are present. With no
            ' load it is class 1. With axial load or a non-zero major moment and no minor moment,
            ' it is the major-axis class. With only a positive minor moment, it is the minor-axis
            ' class. Any other mix takes the higher of the two classes.
            If Math.Abs(mFc) = 0 And mMxx = 0 And mMyy = 0 Then
                mS.SectionClass = 1
            ElseIf ((Math.Abs(mFc)) > 0 Or Math.Abs(mMxx) > 0) And (mMyy = 0) Then
                mS.SectionClass = Max_ClassMajor
            ElseIf (Math.Abs(mFc) = 0 And mMxx = 0 And mMyy > 0) Then
                mS.SectionClass = Max_ClassMinor
            Else
                mS.SectionClass = mMaximum(Max_ClassMajor, Max_ClassMinor, Nothing, Nothing)
            End If

            AddCalcDetails(" Section classification =" & CStr(mS.SectionClass))


        End If

        '----
        'Define CSA variables, ignore code offsets
        mS.EffArea = mS.Area
        mS.EffZxx = mS.Zxx
        mS.EffZyy = mS.Zyy
        mS.EffSxx = mS.Sxx
        mS.EffSyy = mS.Syy

        ' Class 3 plastic moduli are reduced only for I, [] and O shapes. Other shapes keep the
        ' gross Sxx.
        If mS.SectionClassMajor = 3 Then
            If mS.Shape = "I" Then
                mS.EffSxx = fncReducedSxxUB()               '1.5.7.7 only done for class 3 I-sections
            ElseIf mS.Shape = "[]" Then
                mS.EffSxx = fncReducedS_RHS("XX")
            ElseIf mS.Shape = "O" Then
                ' This interpolates between Zxx at the class 3/4 limit and Sxx at the class 2/3
                ' limit. At D/t = 140 epsilon^2 the square root is 1, giving Zxx. At D/t = 50
                ' epsilon^2 it is sqrt(2.8) = 1.673, and 1.485 * 0.673 = 1.000, giving Sxx.
                ' b_to_t_ratio is always set here, because this branch is only reached for shape
                ' "O".
                mS.EffSxx = mS.Zxx + (1.485 * ((((140 / b_to_t_ratio) * 275 / mFy) ^ 0.5) - 1) * (mS.Sxx - mS.Zxx))
                ' A tube has no weak axis, so the minor-axis value copies the major-axis one.
                mS.EffSyy = mS.EffSxx


            End If
            AddCalcDetails("3.5.6  class 3, Sx=" & Format(mS.Sxx, "0") & ",  Sx,eff=" & Format(mS.EffSxx, "0"))
        End If

        ' For shape "O", EffSyy was already set with EffSxx above, and this block has no "O"
        ' branch.
        If mS.SectionClassMinor = 3 Then
            If mS.Shape = "I" Then
                mS.EffSyy = fncReducedSyyUB()               '1.5.7.7 only done for class 3 I-sections
            ElseIf mS.Shape = "[]" Then
                mS.EffSyy = fncReducedS_RHS("YY")
            End If
            AddCalcDetails("3.5.6  class 3, Sy=" & Format(mS.Syy, "0") & ",  Sy,eff=" & Format(mS.EffSyy, "0"))
        End If

        AddCalcDetails("")

    End Sub


End Class
