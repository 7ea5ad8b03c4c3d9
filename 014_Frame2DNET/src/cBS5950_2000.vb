' Checks a steel member against BS5950-1:2000 design rules. The caller sets the section, lengths,
' moment factors, strengths and forces through write-only properties, then calls CodeCheck, which
' runs the clause routines in a fixed order. Results come back through read-only properties:
' capacities, IR values, messages, error and warning collections, and a text log built with
' AddCalcDetails. The routines share state through the fields and through the cSectionProperties
' object mS, into which they write the section class and effective area and moduli.
Imports System.Math
Partial Friend Class cBS5950_2000
    Public Event InputDataError As InputDataErrorEventHandler
    ''' <summary>
    ''' CodeCheck writes the section class and effective properties back into this object, so the
    ''' caller's section is modified by a check.
    ''' </summary>
    Private mS As cSectionProperties
    Private mcElements As Collection
    Private mColdFormed As Boolean, mRolled As Boolean, mWelded As Boolean
    ''' <summary>
    ''' Lengths, moment factors, strengths, forces and most results are held as Object, so
    ''' arithmetic and comparisons on them are late-bound at run time.
    ''' </summary>
    Private mLe, mLcolX, mLcolY, mmLT, mcolmx, mcolmy, mcolmyx As Object
    Private mFy, mFyCode, mFu, mEpsilon, mFc, mMxx, mMyy, mFv As Object
    '.....................................
    'variables for results:
    Private mSectionClassification As Object
    ''' <summary>
    ''' True when a CHS's diameter-to-thickness ratio exceeds 80ε². CodeCheck reads it to decide
    ''' whether to call SetCHSpropsClass4.
    ''' </summary>
    Private mCHSisClass4_Axial As Boolean
    Private mWebIsClass4BendingXX As Boolean
    Private mWebIsClass4BendingYY As Boolean
    Private mEccy_xx, mEccy_yy, mfax, mfbxx, mfbyy, mPv, mSv, mPt, mPcx, mPcy, mMcx As Object
    Private mMcy, mMbx, mMby As Object
    Private mLTBcheckRequired As Boolean
    Private mEqLTB, mEqColBuckl, mEqYield As Object
    Private mIR9, mIR7, mIR5, mIR3, mIR1, mIR2, mIR4, mIR6, mIR8, mIR10, mIR16, mIR14, mIR12 As Object
    Private mIR11, mIR13, mIR15, mIR17, mIR22, mIR21, mIR23 As Object
    ''' <summary>
    ''' Running text log. CodeCheck clears it and AddCalcDetails appends to it. CalculationDetails
    ''' returns it.
    ''' </summary>
    Private mCalcDetails, mMsg4, mMsg2, mMsg1, mMsg3 As String
    Private mMsg5 As String
    Private mS_4_8_2_3_used As Boolean
    ''' <summary>
    ''' Created once in the constructor. The properties below return these same instances, so a
    ''' caller holding one sees later additions.
    ''' </summary>
    Private mcErrors, mcWarnings As Collection
    Private mTitle As String
    '
    Private Const mE_Young As Integer = 205000
    Private Const mGshear As Integer = 78846
    Private Const mPi As Double = 3.14159265
    ''' <summary>
    ''' Called from the constructor so the error and warning collections exist before any check can
    ''' add to them.
    ''' </summary>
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
    ''' Must be set before CodeCheck, because the classification and section routines read and write
    ''' mS directly.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property
    Public ReadOnly Property YoungsModulus() As Object
        Get
            YoungsModulus = mE_Young
        End Get
    End Property
    Public WriteOnly Property ColdFormed() As Boolean
        Set(ByVal value As Boolean)
            mColdFormed = value
        End Set
    End Property
    Public WriteOnly Property Rolled() As Boolean
        Set(ByVal value As Boolean)
            mRolled = value
        End Set
    End Property
    Public WriteOnly Property Welded() As Boolean
        Set(ByVal value As Boolean)
            mWelded = value
        End Set
    End Property
    Public WriteOnly Property Le() As Object
        Set(ByVal value As Object)
            mLe = value
        End Set
    End Property
    Public WriteOnly Property LcolX() As Object
        Set(ByVal value As Object)
            mLcolX = value
        End Set
    End Property
    Public WriteOnly Property LcolY() As Object
        Set(ByVal value As Object)
            mLcolY = value
        End Set
    End Property
    Public WriteOnly Property MLT() As Object
        Set(ByVal value As Object)
            mmLT = value
        End Set
    End Property
    Public WriteOnly Property mX_column() As Object
        Set(ByVal value As Object)
            mcolmx = value
        End Set
    End Property
    Public WriteOnly Property mY_column() As Object
        Set(ByVal value As Object)
            mcolmy = value
        End Set
    End Property
    Public WriteOnly Property mYX_column() As Object
        Set(ByVal value As Object)
            mcolmyx = value
        End Set
    End Property
    Public Property Fy() As Object
        Get
            Fy = mFy
        End Get
        Set(ByVal value As Object)
            mFy = value
        End Set
    End Property
    Public Property Fu() As Object
        Get
            Fu = mFu
        End Get
        Set(ByVal value As Object)
            mFu = value
        End Set
    End Property
    Public WriteOnly Property Fcaxial() As Object
        Set(ByVal value As Object)
            mFc = value
        End Set
    End Property
    Public WriteOnly Property Mxx() As Object
        Set(ByVal value As Object)
            mMxx = value
        End Set
    End Property
    Public WriteOnly Property Myy() As Object
        Set(ByVal value As Object)
            mMyy = value
        End Set
    End Property
    Public WriteOnly Property MTorsion() As Object
        Set(ByVal value As Object)

        End Set
    End Property
    Public WriteOnly Property Fv_Renamed() As Object
        Set(ByVal value As Object)
            mFv = value
        End Set
    End Property
    '/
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
    Public ReadOnly Property SectionClassUsed() As Object
        Get
            SectionClassUsed = mSectionClassification
        End Get
    End Property
    Public ReadOnly Property Pv_Renamed() As Object
        Get
            Pv_Renamed = mPv
        End Get
    End Property
    Public ReadOnly Property Sv() As Object
        Get
            Sv = mSv
        End Get
    End Property
    Public ReadOnly Property Pt() As Object
        Get
            Pt = mPt
        End Get
    End Property
    Public ReadOnly Property Pcx() As Object
        Get
            Pcx = mPcx
        End Get
    End Property

    Public ReadOnly Property Pcy() As Object
        Get
            Pcy = mPcy
        End Get
    End Property

    Public ReadOnly Property Mcx() As Object
        Get
            Mcx = mMcx
        End Get
    End Property

    Public ReadOnly Property Mcy() As Object
        Get
            Mcy = mMcy
        End Get
    End Property

    Public ReadOnly Property Mbx() As Object
        Get
            Mbx = mMbx
        End Get
    End Property

    Public ReadOnly Property mBy() As Object
        Get
            mBy = mMby
        End Get
    End Property

    Public ReadOnly Property IR1() As Object
        Get
            IR1 = mIR1
        End Get
    End Property

    Public ReadOnly Property IR2() As Object
        Get
            IR2 = mIR2
        End Get
    End Property

    Public ReadOnly Property IR3() As Object
        Get
            IR3 = mIR3
        End Get
    End Property

    Public ReadOnly Property IR4() As Object
        Get
            IR4 = mIR4
        End Get
    End Property

    Public ReadOnly Property IR5() As Object
        Get
            IR5 = mIR5
        End Get
    End Property

    Public ReadOnly Property IR6() As Object
        Get
            IR6 = mIR6
        End Get
    End Property

    Public ReadOnly Property IR7() As Object
        Get
            IR7 = mIR7
        End Get
    End Property

    Public ReadOnly Property IR8() As Object
        Get
            IR8 = mIR8
        End Get
    End Property

    Public ReadOnly Property IR9() As Object
        Get
            IR9 = mIR9
        End Get
    End Property

    Public ReadOnly Property IR10() As Object
        Get
            IR10 = mIR10
        End Get
    End Property

    Public ReadOnly Property IR11() As Object
        Get
            IR11 = mIR11
        End Get
    End Property

    Public ReadOnly Property IR12() As Object
        Get
            IR12 = mIR12
        End Get
    End Property

    Public ReadOnly Property IR13() As Object
        Get
            IR13 = mIR13
        End Get
    End Property

    Public ReadOnly Property IR14() As Object
        Get
            IR14 = mIR14
        End Get
    End Property

    Public ReadOnly Property IR15() As Object
        Get
            IR15 = mIR15
        End Get
    End Property

    Public ReadOnly Property IR16() As Object
        Get
            IR16 = mIR16
        End Get
    End Property

    Public ReadOnly Property IR17() As Object
        Get
            IR17 = mIR17
        End Get
    End Property

    Public ReadOnly Property IR21() As Object
        Get
            IR21 = mIR21
        End Get
    End Property

    Public ReadOnly Property IR22() As Object
        Get
            IR22 = mIR22
        End Get
    End Property

    Public ReadOnly Property IR23() As Object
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
            Msg2 = mMsg2
        End Get
    End Property

    Public ReadOnly Property Msg3() As String
        Get
            Msg3 = mMsg3
        End Get
    End Property

    Public ReadOnly Property Msg4() As String
        Get
            Msg4 = mMsg4
        End Get
    End Property

    Public ReadOnly Property Msg5() As String
        Get
            Msg5 = mMsg5
        End Get
    End Property

    ''' <summary>
    ''' Returns the live collection rather than a copy.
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
    '..............
    'temporary read-only property.....................
    Public ReadOnly Property PassBackValue1() As Object
        Get
            PassBackValue1 = "Passback value 1"
        End Get
    End Property

    Public ReadOnly Property PassBackValue2() As Object
        Get
            PassBackValue2 = "Passback value 2"
        End Get
    End Property

    Public ReadOnly Property PassBackValue3() As Object
        Get
            PassBackValue3 = "Passback value 3"
        End Get
    End Property

    Public ReadOnly Property PassBackValue4() As Object
        Get
            PassBackValue4 = "Passback value 4"
        End Get
    End Property

    Public ReadOnly Property PassBackValue5() As Object
        Get
            PassBackValue5 = "Passback value 5"
        End Get
    End Property

    '....................
    Public Sub CodeCheck()
        ' Clearing the log first means a run that stops at the input check returns an empty log.
        ' Results from an earlier run stay in their fields.
        mCalcDetails = ""
        '
        mEpsilon = Sqrt(275 / mFy)
        Dim InputError As Boolean
        ' CheckInputData reports failure through its ByRef argument. This line runs after ε, which
        ' it does not need.
        Call CheckInputData(InputError)
        If InputError Then Exit Sub 'Input data not OK
        '
        AddCalcDetails(mTitle)
        AddCalcDetails("Section = " & mS.ID)
        AddCalcDetails("Fy  = " & mFy)
        AddCalcDetails("epsilon = " & Format(mEpsilon, "0.000") & vbNewLine)
        ' The yield strength used by the code rules starts as the input value and is kept in its
        ' own field.
        mFyCode = mFy
        ' Elastic stresses are computed first. Classification then reads the same force fields to
        ' pick the governing class.
        Call ElasticStresses()
        Call S_3_5_Classification()
        ' Must follow classification, because S_3_5_Classification ends by resetting EffArea and
        ' EffZxx to gross values. Calling this earlier would have its reductions overwritten.
        If mCHSisClass4_Axial Then Call SetCHSpropsClass4()
        ' For a class 4 section this replaces the effective area and moduli again, including any
        ' values SetCHSpropsClass4 just stored.
        Call S_3_6_SlenderXsections()  'Clause 3.6 Slender cross-sections
        Call S_4_2_3_ShearCapacity()  'Clause 4.2.3 Shear capacity
        Call S_4_2_5_MomentCapacity()
        Call S_4_3_6_2_LTB()
        Call S_4_6_TensionMembers()
        Call S_4_7_CompressionMembers()
        Call S_4_8_CombinedMandP()
    End Sub


    ''' <summary>
    ''' Reduces a class 4 CHS's effective area by √(80/(D/t)·275/fy) and its elastic modulus by
    ''' (140/(D/t)·275/fy)^0.25, capped at 1. For example, D/t = 100 and fy = 275 give area × 0.894,
    ''' while Zxx is unchanged because 1.4^0.25 &gt; 1.
    ''' </summary>
    Private Sub SetCHSpropsClass4()
        With mS
            ' t is the diameter-to-thickness ratio, not a thickness.
            Dim t As Double = .Depth / .tweb
            .EffArea = .Area * (80 / t * 275 / mFy) ^ 0.5
            .EffZxx = .Zxx * Min(1.0, CDbl((140 / t * 275 / mFy) ^ 0.25))
        End With
    End Sub
    '***********************************************************************' 
    Private Sub S_3_6_SlenderXsections()
        'Clause 3.6 Slender cross-sections
        AddCalcDetails("Section 3.6 Slender cross-sections")
        Dim Area As Double, t As Double
        Dim Z_Major, Z_Minor As Double
        With mS
            ' Only class 4 changes the effective properties here. Other classes keep the values
            ' set at the end of classification.
            If .SectionClass = 4 Then
                Area = fncReducedArea()
                AddCalcDetails(" reduced Area =" & Format(Area, "0.0") & "   [" & Format(.Area, "0") & "]")
                ' A CHS uses closed-form expressions. Other shapes use the fncReduced routines.
                If .Shape = "O" Then
                    t = .Depth / .tweb
                    Z_Major = .Zxx * (140 / t * 275 / mFy) ^ 0.25  'BS5950 3.6.2 exp 19
                    ' The CHS is axisymmetric, so the minor modulus equals the major one.
                    Z_Minor = Z_Major  'BS5950 3.6.2 exp 20
                Else
                    Z_Major = fncReducedZmajor()
                    Z_Minor = fncReducedZminor()
                End If
                ' These three assignments overwrite anything SetCHSpropsClass4 stored earlier in
                ' CodeCheck.
                .EffArea = Area
                .EffZxx = Z_Major
                .EffZyy = Z_Minor
                AddCalcDetails(" reduced Zxx =" & Format(Z_Major, "0.0") & "   [" & Format(.Zxx, "0") & "]")
                AddCalcDetails(" reduced Zyy =" & Format(Z_Minor, "0.0") & "   [" & Format(.Zyy, "0") & "]" & vbNewLine)
            End If
        End With

    End Sub


    ''' <summary>
    ''' Assigns the section class, then seeds the effective properties from gross ones and reduces
    ''' the plastic moduli for class 3. A CHS is classed directly from D/t. Other shapes are split
    ''' into elements, each element is classed per axis, and the governing class is chosen from
    ''' which loads are present.
    ''' </summary>
    Private Sub S_3_5_Classification()
        Dim t, doublec As Double
        Dim e As cElement
        AddCalcDetails("Section 3.5 Classification of cross-sections")
        '
        AddCalcDetails("Section 3.5.2 Classification")
        If mS.Shape = "O" Then
            ' D/t ratio. With fy = 355 the limits are ≈ 31.0, 38.7 and 108.5, so D/t = 50 gives
            ' class 3.
            t = mS.Depth / mS.tweb
            doublec = t 'just for clarity in the code, double c = depth of web
            '
            If doublec < 40 * mEpsilon ^ 2 Then
                'CHS Class 1
                mS.SectionClassMajor = 1
            ElseIf doublec < 50 * mEpsilon ^ 2 Then
                'CHS Class 2
                mS.SectionClassMajor = 2
            ElseIf doublec < 140 * mEpsilon ^ 2 Then
                'CHS Class 3
                mS.SectionClassMajor = 3
            Else     'CHS Class 4
                mS.SectionClassMajor = 4

            End If
            ' Axial class 4 uses a separate 80ε² limit. For D/t = 50 and fy = 355 the limit is ≈
            ' 62.0, so that tube is not class 4 for axial load.
            If t > 80 * mEpsilon ^ 2 Then
                mCHSisClass4_Axial = True
            Else
                mCHSisClass4_Axial = False
            End If
            AddCalcDetails(" Section class, major axis (x-x) =" & mS.SectionClassMajor)
            ' A CHS has one class, used as the governing one. SectionClassMinor is not set on this
            ' path.
            mS.SectionClass = mS.SectionClassMajor
        Else  'not CHS
            ' Element classes depend on the element list built here, so SetSectionElements must
            ' run before the two class routines.
            SetSectionElements()
            '
            SetElementClassMajorAxis()
            SetElementClassMinorAxis()
            ' Both start at 0 and take in every element's class through mMaximum.
            Dim Scx As Double = 0
            Dim Scy As Double = 0
            ' This instance is discarded, because the For Each loop reassigns e from mcElements.
            e = New cElement
            For Each e In Me.mcElements
                Scx = mMaximum(Scx, e.ClassMajor, Nothing, Nothing)
                Scy = mMaximum(Scy, e.ClassMinor, Nothing, Nothing)
            Next e
            mS.SectionClassMajor = Scx
            mS.SectionClassMinor = Scy
            AddCalcDetails(" Section class, major axis (x-x) =" & mS.SectionClassMajor)
            AddCalcDetails(" Section class, minor axis (y-y) =" & mS.SectionClassMinor)
            ' Find governing class and use this one ..............

            If Abs(mFc) = 0 And mMxx = 0 And mMyy = 0 Then
                ' With no axial force and no moments the section is reported as class 1.
                mS.SectionClass = 1
            ElseIf (Abs(mFc) > 0 Or Abs(mMxx) > 0) And mMyy = 0 Then
                ' Axial force or major moment with Myy exactly 0 uses the major-axis class.
                mS.SectionClass = Scx
            ElseIf Abs(mFc) = 0 And mMxx = 0 And mMyy > 0 Then
                ' Only a positive Myy qualifies here. For example, Fc = 0, Mxx = 0, Myy = 5 gives
                ' Scy. A negative Myy with the other two zero falls to the last branch.
                mS.SectionClass = Scy
            Else
                ' Mixed loading combines both axis classes through mMaximum.
                mS.SectionClass = mMaximum(Scx, Scy, Nothing, Nothing)
            End If
            '
            AddCalcDetails(" Section classification =" & mS.SectionClass)
        End If
        '
        mS.EffArea = mS.Area
        ' Gross values are copied in first, so every later reduction, whether class 3 here or
        ' class 4 in SetCHSpropsClass4 and S_3_6, starts from gross properties.
        mS.EffZxx = mS.Zxx
        mS.EffZyy = mS.Zyy
        mS.EffSxx = mS.Sxx
        mS.EffSyy = mS.Syy

        ' Keyed on the major-axis class, not on the governing SectionClass, so a section governed
        ' by another class can still get a reduced Sxx.
        If mS.SectionClassMajor = 3 Then
            If mS.Shape = "I" Then
                mS.EffSxx = fncReducedSxxUB()
            ElseIf mS.Shape = "[]" Then
                mS.EffSxx = fncReducedS_RHS("XX")
            ElseIf mS.Shape = "O" Then
                ' Worked example: D/t = 100 and fy = 275 give 1.485 × (√1.4 − 1) ≈ 0.272, so
                ' Sx,eff = Zxx + 0.272(Sxx − Zxx).
                mS.EffSxx = mS.Zxx + 1.485 * ((140 / t * 275 / mFy) ^ 0.5 - 1) * (mS.Sxx - mS.Zxx) 'BS5950  3.5 exp 15
                ' CHS symmetry lets the minor plastic modulus take the same reduced value.
                mS.EffSyy = mS.EffSxx
            End If
            AddCalcDetails("3.5.6  class 3, Sx=" & Format(mS.Sxx, "0") & ",  Sx,eff=" & Format(mS.EffSxx, "0"))
        End If

        ' The CHS path is not handled here, since its minor value is already set above and this
        ' branch reads SectionClassMinor, which that path does not set.
        If mS.SectionClassMinor = 3 Then
            If mS.Shape = "I" Then
                mS.EffSyy = fncReducedSyyUB()
            ElseIf mS.Shape = "[]" Then
                mS.EffSyy = fncReducedS_RHS("YY")
            End If
            AddCalcDetails("3.5.6  class 3, Sy=" & Format(mS.Syy, "0") & ",  Sy,eff=" & Format(mS.EffSyy, "0"))
        End If
        AddCalcDetails("")
        '.............
    End Sub
End Class
