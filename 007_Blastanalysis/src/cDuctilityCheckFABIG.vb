''' <summary>
''' Checks the ductility of a steel beam section and reports the result as a text log, as printed
''' pages or as text typed into a Word document. Callers set the section, yield stress, beam type
''' code and ductility demand through the write-only properties, then call PerformDuctilityCheck.
''' That call fills the result fields in a fixed order: the unrestrained flange length limit, the
''' BS5950 section class, the beam ductility capacity with its demand/capacity ratio, and the
''' post-yield compactness ratio. Each step appends lines to one shared calculation log, which
''' CalculationDetails returns. The print and Word methods only read the result fields, so they show
''' computed values only after PerformDuctilityCheck has run.
''' </summary>
Class cDuctilityCheckFABIG
    Private mS As cSectionProperties      'Steel section
    Private mFy As Single                 'The yield stress
    ''' <summary>
    ''' Used only to turn the yield stress into a yield strain in percent; with Fy = 275 this gives
    ''' 275 * 100 / 200000 = 0.1375 %.
    ''' </summary>
    Private mYoungsModulus As Double = 200000    'The modulus of elasticity (stiffness)
    ''' <summary>
    ''' Set by PerformDuctilityCheck as ryy times the factor from PostYieldLateralBucklingLeMax, and
    ''' printed with a "mm" suffix.
    ''' </summary>
    Private mPlasticMaxLe As Single      'The maximum unrestrained length of compression flange in post yield
    ''' <summary>
    ''' BeamDuctilityCapacity matches this value only against the constants valued 0 to 10 below;
    ''' any other value matches no case.
    ''' </summary>
    Private mBeamType As Short         'Type of loading on the beam - udl(0), point load at centre(4),
    'point loads at third points {5}
    Private mBeamDuctilityDemand As Single   'Ductility demand on the beam/plastic hinge
    ''' <summary>
    ''' Starts at zero and is overwritten only when mBeamType matches one of the load cases, so an
    ''' unmatched type keeps the previous value.
    ''' </summary>
    Private mBeamDuctilityCap As Single     'Beam ductility capacity to EC3 - NSD
    ''' <summary>
    ''' The sum of the squared flange and web slenderness ratios over their limits, or 99 when the
    ''' ductility demand is above 5.
    ''' </summary>
    Private mIRSectionPostYieldCompactness As Single    'Post yield compactness of section to FABIG tech.note 4. Table 2
    ''' <summary>
    ''' Demand divided by capacity; every report prints FAIL when it is above 1 and OK otherwise.
    ''' </summary>
    Private mIRBeamDuctility As Single   'Ductility capacity to demand ratio
    ''' <summary>
    ''' These three hold the C_ constants; the larger number is the less compact class, and the
    ''' section class takes the larger of flange and web.
    ''' </summary>
    Private mFlangeClass As Short
    Private mWebClass As Short
    Private mSectionClassX As Short
    ''' <summary>
    ''' The values rise from most to least compact so that a plain numeric comparison in
    ''' GetSectionCompactnessBS5950_2000 picks the governing class.
    ''' </summary>
    Private Const C_PLASTIC As Short = 1
    Private Const C_COMPACT As Short = 2
    Private Const C_SEMICOMPACT As Short = 3
    Private Const C_SLENDER As Short = 4

    'FABIG ductility
    Private Const PP_UDL As Short = 0
    ''' <summary>
    ''' These values are the codes a caller passes through BeamType; each selects one capacity
    ''' formula in BeamDuctilityCapacity.
    ''' </summary>
    Private Const PP_CENTRE As Short = 1
    Private Const PP_THIRD As Short = 2
    Private Const PF_UDL As Short = 3
    Private Const PF_CENTRE As Short = 4
    Private Const PF_THIRD As Short = 5
    Private Const FF_UDL As Short = 6
    Private Const FF_CENTRE As Short = 7
    Private Const FF_THIRD As Short = 8
    Private Const CA_END As Short = 9
    Private Const CA_UDL As Short = 10

    Private Const RES_ELASTIC As Short = 1
    Private Const RES_ELASTOPLASTIC As Short = 2
    Private Const RES_PLASTIC As Short = 3

    ''' <summary>
    ''' Inserted into the calculation log text for the ductility ratio line.
    ''' </summary>
    Private mchrMu As String = "μ"
    'Calc details
    Private mCalcDetails As String
    ''' <summary>
    ''' Late-bound Word objects, kept as fields by PrintDuctilityCheckResultsWord so that the
    ''' document it opens stays referenced after the method returns.
    ''' </summary>
    Dim mobjWord As Object
    Dim mobjDoc As Object
    Public Sub New()
        ' Debug.Print output appears only in debug builds, so this line has no effect on release
        ' behaviour.
        Debug.Print("cDuctilityCheck initiated at " & Format(Now, "hh.mm.ss"))
    End Sub
    ''' <summary>
    ''' Every calculation step reads section dimensions and moduli from this object, so it must be
    ''' set before PerformDuctilityCheck.
    ''' </summary>
    Public WriteOnly Property SectionObject() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            'Sets the object to deal with (value changed by.....)
            mS = value
        End Set
    End Property
    Public WriteOnly Property YieldStress() As Double
        'The yield stress of the section
        Set(ByVal value As Double)
            ' The Double is stored as Single, and all later arithmetic uses that reduced
            ' precision.
            mFy = value
        End Set
    End Property
    'Type of beam loading - uniform loading(point_load = 0), point load at centre (= 1)
    Public WriteOnly Property BeamType() As Short
        Set(ByVal value As Short)

            ' The value is stored without any check; an unknown code leaves the ductility capacity
            ' unset.
            mBeamType = value
        End Set
    End Property
    Public WriteOnly Property BeamDuctilityDemand() As Double
        'The plastic strain demand on the section (%)
        Set(ByVal value As Double)
            ' This value is the numerator of the beam ductility ratio, and it also chooses the
            ' limit band in SectionPostYieldCompactness, stored as Single.
            mBeamDuctilityDemand = value
        End Set
    End Property
    Public ReadOnly Property IRSectionPostYieldCompactness() As Single
        'The post yield IR to FABIG tech note 4, Table 2
        Get
            Return mIRSectionPostYieldCompactness
        End Get
    End Property
    Public ReadOnly Property IRBeamDuctility() As Double
        'The IR of beam ductility capacity
        Get
            Return mIRBeamDuctility
        End Get
    End Property
    Public ReadOnly Property MaxLe() As Double
        Get
            Return mPlasticMaxLe
        End Get
    End Property
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' Requires SectionObject, YieldStress, BeamType and BeamDuctilityDemand to be set first. The
    ''' order of the three steps decides the order of the log sections; the results do not depend on
    ''' each other.
    ''' </summary>
    Public Sub PerformDuctilityCheck()
        'Calculates the plastic strain in limit state ultimate given deflection (mm)
        '1. Calcs max. unrestained length of beam compression flange for post-yield
        AddCalcDetails("Ductility check to FABIG Technical note, June 1996 (SCI-P-112)" & vbNewLine)
        ' ryy times a slenderness factor interpolated on yield stress; for example a factor of 30
        ' at Fy below 275 gives 30 * ryy.
        mPlasticMaxLe = mS.ryy * PostYieldLateralBucklingLeMax(mFy)
        '2. Calcs ductility capacity based on F.E.A. results 
        BeamDuctilityCapacity()
        '3. Calcs s'n post yield compactness
        SectionPostYieldCompactness()
    End Sub
    ''' <summary>
    ''' Classifies the section, maps its class to a plastic strain limit, and turns that limit into
    ''' a capacity using the load case formula. It also sets mIRBeamDuctility as demand over
    ''' capacity and logs the inputs and results.
    ''' </summary>
    Private Sub BeamDuctilityCapacity()
        'Calculates the beam ductility capacity
        'Get the section class to BS5950 - 2000
        GetSectionCompactnessBS5950_2000()
        'Yield strain
        Dim sngPlasticStrain As Single
        Dim sngYieldStrain As Single
        Dim f As cSectionProperties
        ' Strain in percent, so it shares units with the plastic strain limits below.
        sngYieldStrain = mFy * 100 / mYoungsModulus
        '
        'plastic strain limits, FABIG SCI-P-112, Table 3.6,3.7
        Select Case mSectionClassX
            Case = C_PLASTIC
                sngPlasticStrain = 5
            Case = C_COMPACT
                sngPlasticStrain = 3
            Case = C_SEMICOMPACT
                sngPlasticStrain = 1
            Case = C_SLENDER
                sngPlasticStrain = 0.17
        End Select
        '
        f = mS
        ' Each case scales the ratio of plastic to yield strain by a factor tied to the load case,
        ' times a shape term built from Zxx/Sxx. Because the elastic modulus is below the plastic
        ' one, 1 - Zxx/Sxx is positive.
        Select Case mBeamType

            Case PP_UDL
                ' Same form as the next cases, but with the square root of the shape term and a
                ' factor of 1.2. For example, class 1, Fy 275 and Zxx/Sxx 0.88 give 1 + 1.2 *
                ' 36.36 * 0.346 = 16.1.
                mBeamDuctilityCap = 1 + 1.2 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx) ^ 0.5
            Case PP_CENTRE
                ' For example, class 1 at Fy 275 gives 5 / 0.1375 = 36.36; with Zxx/Sxx = 0.88 the
                ' capacity is 1 + 1.5 * 36.36 * 0.12 = 7.55.
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
            Case PP_THIRD
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
            Case PF_UDL
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
            Case PF_CENTRE
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
            Case PF_THIRD
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
            Case FF_UDL
                ' Unlike the other cases, the shape term here is 1 - 0.707 * sqrt(1 + Zxx/Sxx),
                ' with a factor of 4.
                mBeamDuctilityCap = 1 + 4 * sngPlasticStrain / sngYieldStrain * (1 - 0.707 * (1 + f.Zxx / f.Sxx) ^ 0.5)
            Case FF_CENTRE
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx) ^ 0.5
            Case FF_THIRD
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx) ^ 0.5
            Case CA_UDL
                mBeamDuctilityCap = 1 + 4 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx) ^ 0.5
            Case CA_END
                mBeamDuctilityCap = 1 + 1.5 * sngPlasticStrain / sngYieldStrain * (1 - f.Zxx / f.Sxx)
        End Select
        '
        'IR for ductility analysis
        f = Nothing

        '
        mIRBeamDuctility = mBeamDuctilityDemand / mBeamDuctilityCap
        'Details
        AddCalcDetails("Beam ductility")
        AddCalcDetails("SCI-P-112, Table 3.6 and 3.7, strain limits.")
        AddCalcDetails("plastic strain  = " & Format(sngPlasticStrain, "0.00") & " %")
        AddCalcDetails("yield strain     = " & Format(sngYieldStrain, "0.00") & " %")
        AddCalcDetails("Zx (elastic) = " & Format(mS.Zxx, "0.00"))
        AddCalcDetails("Sx (plastic) = " & Format(mS.Sxx, "0.00"))
        AddCalcDetails("beam duct. capacity = " & Format(mBeamDuctilityCap, "0.00"))
        AddCalcDetails("beam duct. demand  = " & Format(mBeamDuctilityDemand, "0.00"))
        AddCalcDetails("beam duct. IR   = " & Format(mIRBeamDuctility, "0.00"))
        AddCalcDetails(vbNewLine)
    End Sub
    ''' <summary>
    ''' Picks flange and web slenderness limits from the band the ductility demand falls in, then
    ''' adds the squared ratios of actual to limit slenderness to get an interaction ratio. A demand
    ''' above 5 has no band and gets 99.
    ''' </summary>
    Private Sub SectionPostYieldCompactness()
        'Calculates the section post yield compactness based on FABIG tech. note
        'Reduce the appropriate strain limit for the post yield compactness. 
        'These limit are attained through a 'tri-linear' relationship of the 
        'flange/web outstand to plastic ductility relationships
        'The actual strain limit is then compared to the loading demand. 
        'The type of tri-linear relationship is defined by the
        'loading demand/ductility capacity ratio
        'Used in influence for calulation - uses ductility demand/ductility capacity relationship
        Dim sngDLRatio As Single                'Ductility demand to load ratio
        Dim sngFlangeBT As Single               'Flange ratio b/t to BS5950-2000
        Dim sngWebDT As Single                  'Web ratio d/t to BS5950-2000
        Dim sngWebLimit As Single                'Web limit to d/t
        Dim sngFlangeLimit As Single              'Flange limit to b/t
        Dim intLimType As Integer               'Limit type


        ' The demand value is used directly as the band selector.
        sngDLRatio = mBeamDuctilityDemand
        ' Both ratios are kept squared so they can be added with the squared limits as an
        ' interaction sum; the log shows their square roots.
        sngFlangeBT = (mS.Bflange / (2 * mS.Tflange)) ^ 2
        sngWebDT = ((mS.Depth - (2 * mS.Tflange)) / mS.tweb) ^ 2
        '
        'Get web and flange outstand limits
        AddCalcDetails("FABIG Section 7.2 Local buckling.")
        AddCalcDetails("Section post yield compactness.")
        AddCalcDetails("flange b/T =" & Format(Math.Sqrt(sngFlangeBT), "0.00"))
        AddCalcDetails("web     d/t =" & Format(Math.Sqrt(sngWebDT), "0.00"))
        AddCalcDetails("Ductility ratio  ( " & mchrMu & " )  = " & Format(mBeamDuctilityDemand, "0.00"))
        'Check the demand strain limit
        If sngDLRatio <= 1 Then     'Section class 1
            ' Limits shrink as sqrt(Fy) grows. At Fy 275, sqrt is 16.58, so the flange limit is
            ' (229 / 16.58)^2 = 190.7 and the web limit is (1479 / 16.58)^2 = 7955.
            sngFlangeLimit = (229 / Math.Sqrt(mFy)) ^ 2
            sngWebLimit = (1479 / Math.Sqrt(mFy)) ^ 2
            AddCalcDetails("Using eq (1)")
            intLimType = 1
        ElseIf sngDLRatio <= 3 Then   'Section class 2
            sngFlangeLimit = (200 / Math.Sqrt(mFy)) ^ 2
            sngWebLimit = (1289 / Math.Sqrt(mFy)) ^ 2
            AddCalcDetails("Using eq (2)")
            intLimType = 3
        ElseIf sngDLRatio <= 5 Then   'Section class 3
            sngFlangeLimit = (181 / Math.Sqrt(mFy)) ^ 2
            sngWebLimit = (1170 / Math.Sqrt(mFy)) ^ 2
            AddCalcDetails("Using eq (3)")
            intLimType = 5
        Else                        'Fail sect
            ' Only its sign is tested below; the values 1, 3 and 5 above serve only to mark that a
            ' band was found.
            intLimType = 0
            AddCalcDetails("Ductility ratio = " & sngDLRatio.ToString("0.0") & "  > 5")
        End If
        'IR for section compactness
        If intLimType > 0 Then
            ' For example, at Fy 275 with b/T = 8 and d/t = 40: 64 / 190.7 + 1600 / 7955 = 0.34 +
            ' 0.20 = 0.54.
            mIRSectionPostYieldCompactness = sngFlangeBT / sngFlangeLimit + sngWebDT / sngWebLimit
            AddCalcDetails("(flange ratio)^2 =" & Format(sngFlangeBT / sngFlangeLimit, "0.00"))
            AddCalcDetails("(web ratio)^2     =" & Format(sngWebDT / sngWebLimit, "0.00"))
            AddCalcDetails("Total IR     = " & Format(mIRSectionPostYieldCompactness, "0.00"))
            AddCalcDetails(vbNewLine)
        Else
            ' The printers test the demand above 5 before reading this field, so 99 reaches only
            ' the calculation log.
            mIRSectionPostYieldCompactness = 99
            AddCalcDetails("Total IR     = 99")
            AddCalcDetails(vbNewLine)
        End If
    End Sub
    ''' <summary>
    ''' Looks up a slenderness factor for the compression flange against yield stress in a four-row
    ''' table, holding the end values outside the table range and handing values inside a row pair
    ''' to LinearInterp.
    ''' </summary>
    Private Function PostYieldLateralBucklingLeMax(ByRef Fydash As Single) As Double
        'Gets the (post-yield) maximum unrestrained length of compression flange
        'as a fn. of member stability
        '1. Fydash is the post yield yield stress in N/mm2
        Dim i As Short
        Dim sngPostYieldLbLeMax As Double
        ' Only rows 1 to 4 and columns 1 and 2 are filled: column 1 is the yield stress and column
        ' 2 the factor. UBound of the first dimension is 4.
        Dim sngTableData(4, 4) As Single
        sngTableData(1, 1) = 275
        sngTableData(1, 2) = 30
        sngTableData(2, 1) = 355
        sngTableData(2, 2) = 26.4

        sngTableData(3, 1) = 415
        sngTableData(3, 2) = 24.4

        sngTableData(4, 1) = 475
        sngTableData(4, 2) = 22.8
        '
        For i = 1 To UBound(sngTableData, 1) - 1
            ' Below 275, every iteration sets the first row's factor, 30.
            If Fydash < sngTableData(1, 1) Then
                'Define lower boundary limit
                sngPostYieldLbLeMax = sngTableData(1, 2)
            ElseIf Fydash >= sngTableData(i, 1) And Fydash < sngTableData(i + 1, 1) Then
                sngPostYieldLbLeMax = LinearInterp(sngTableData(i, 1), sngTableData(i, 2), sngTableData(i + 1, 1), sngTableData(i + 1, 2), Fydash)
            ElseIf Fydash >= sngTableData(UBound(sngTableData, 1), 1) Then
                sngPostYieldLbLeMax = sngTableData(UBound(sngTableData, 1), 2)
            End If
        Next
        Return sngPostYieldLbLeMax
    End Function
    ''' <summary>
    ''' Classifies the flange and the web separately against limits scaled by sqrt(275 / Fy), then
    ''' takes the worse class as the section class used by BeamDuctilityCapacity.
    ''' </summary>
    Private Sub GetSectionCompactnessBS5950_2000()
        'Gets the section compactness to BS5950 - 2000 (Table 11)
        'Get section compactness, BS5950 2000, table 11
        Dim sngFlangeOutstand As Single
        Dim sngWebDepth As Single
        Dim sngPivot As Single
        Dim sngTf, sngTw As Single
        '
        sngPivot = Math.Sqrt(275 / mFy)

        sngFlangeOutstand = mS.Bflange / 2
        sngTf = mS.Tflange
        sngWebDepth = mS.Depth - 2 * sngTf
        sngTw = mS.tweb
        'Get class limits - BS5950-2000 Table 11
        '-flange (x = flange outstand, t = flange thickness)
        '-web (Use worst scenario for cold formed i.e. N.A at mid depth)
        'Class 1
        If Not mS.Fabricated Then                      'Rolled
            If sngFlangeOutstand / sngTf <= 9 * sngPivot Then
                mFlangeClass = C_PLASTIC
            ElseIf sngFlangeOutstand / sngTf <= 10 * sngPivot Then
                mFlangeClass = C_COMPACT
            ElseIf sngFlangeOutstand / sngTf <= 15 * sngPivot Then
                mFlangeClass = C_SEMICOMPACT
            Else
                mFlangeClass = C_SLENDER
            End If
        Else                                            'Fabricated
            If sngFlangeOutstand / sngTf <= 8 * sngPivot Then
                mFlangeClass = C_PLASTIC
            ElseIf sngFlangeOutstand / sngTf <= 9 * sngPivot Then
                mFlangeClass = C_COMPACT
            ElseIf sngFlangeOutstand / sngTf <= 13 * sngPivot Then
                mFlangeClass = C_SEMICOMPACT
            Else
                mFlangeClass = C_SLENDER
            End If
        End If
        '
        'WEB
        If sngWebDepth / sngTw <= 80 * sngPivot Then
            mWebClass = C_PLASTIC
        ElseIf sngWebDepth / sngTw <= 100 * sngPivot Then
            mWebClass = C_COMPACT
        ElseIf sngWebDepth / sngTw <= 120 * sngPivot Then
            mWebClass = C_SEMICOMPACT
        Else
            mWebClass = C_SLENDER
        End If
        'Classifiy s'n
        If mFlangeClass > mWebClass Then
            mSectionClassX = mFlangeClass
        Else
            mSectionClassX = mWebClass
        End If
        AddCalcDetails("Section compactness to BS5950-2000, table 11")
        AddCalcDetails("flange, compression element = " & mFlangeClass)
        AddCalcDetails("web, N-A at mid depth = " & mWebClass)
        AddCalcDetails("class used = " & mSectionClassX)
        AddCalcDetails(vbNewLine)
    End Sub

    ''' <summary>
    ''' Draws the same report as PrintDuctilityCheckResultsOUT, but starts at the caller's y and has
    ''' no page header. Because y is ByRef, the caller gets the position after the last advance and
    ''' can continue drawing below.
    ''' </summary>
    Public Sub PrintDuctilityCheckResultsBody(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'Prints the body for the ductility check
        Dim printFont As System.Drawing.Font
        Dim myFontTitle As Font
        Dim intUnitWidth, x1 As Integer
        Dim strResult As String
        Dim sngTab1, sngTab2, sngTab3, sngTab4, sngTab5, _
        sngTab6, sngTab7, sngTab8, sngTab9 As Single
        intUnitWidth = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        sngTab1 = x1 + intUnitWidth
        sngTab2 = x1 + 2 * intUnitWidth
        sngTab3 = x1 + 3 * intUnitWidth
        sngTab4 = x1 + 4 * intUnitWidth
        sngTab5 = x1 + 5 * intUnitWidth
        sngTab6 = x1 + 6 * intUnitWidth
        sngTab7 = x1 + 7 * intUnitWidth
        sngTab8 = x1 + 8 * intUnitWidth
        sngTab9 = x1 + 9 * intUnitWidth
        '
        printFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        myFontTitle = New Font("Courier New", 10, FontStyle.Bold)
        Dim s As String
        Dim sngLineHeight As Single
        Dim szeSize As SizeF
        ' Every line advances y by this height in the page's own units, so the spacing follows the
        ' printer's resolution.
        sngLineHeight = printFont.GetHeight(e.Graphics)
        szeSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim myRect As New RectangleF
        e.Graphics.DrawString("Ductility check", myFontTitle, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = "Plastic hinge formation assumed. SDOF ductility demand on this hinge is " & Format(mBeamDuctilityDemand, "0.00")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString("(a) Post yield compactness.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = " Ref. Steel Construction Institute, FABIG, Technical note 4, June 1996. Section 7.2."
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        ' Uses the same threshold as SectionPostYieldCompactness, so the 99 sentinel value is
        ' never printed.
        If mBeamDuctilityDemand > 5 Then
            s = " The ductility demand is > 5. Section fails local compactness check."
            e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
            y = y + sngLineHeight
        Else

            s = " Compactness ratio is " & Format(mIRSectionPostYieldCompactness, "0.00")
            e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
            y = y + sngLineHeight
            ' The pass mark is 1, independent of the band label chosen below.
            If mIRSectionPostYieldCompactness > 1 Then strResult = "FAIL" Else strResult = "OK"
            ' The label follows the value of the ratio. A ratio of 1 or less prints "(7.2 (3))",
            ' up to 3 prints "(7.2 (2))", and up to 5 prints "(7.2 (1))".
            Select Case mIRSectionPostYieldCompactness
                Case Is <= 1
                    e.Graphics.DrawString("  (7.2 (3))    " & strResult, printFont, Brushes.Black, x1, y)
                Case Is <= 3
                    e.Graphics.DrawString("  (7.2 (2))    " & strResult, printFont, Brushes.Black, x1, y)
                Case Is <= 5
                    e.Graphics.DrawString("  (7.2 (1))    " & strResult, printFont, Brushes.Black, x1, y)
                ' A ratio between 5 and 99 prints no label and leaves an extra blank line instead.
                Case Else
                    y = y + sngLineHeight
            End Select
        End If
        y = y + sngLineHeight
        e.Graphics.DrawString("(b) Beam ductility.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" Ref. Steel Construction Institute, FABIG, SCI-P-112, amendt. 1. Section 3.5.5.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" The beam's ductility capacity is based on the plastic strain limit", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" together with the loading pattern and boundary conditions.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight

        s = " For the beam analysed, the available ductility ratio = " & Format(mBeamDuctilityCap, "0.00")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        If mIRBeamDuctility > 1 Then strResult = "FAIL" Else strResult = "OK"
        s = " (Beam ductility capacity) / (SDOF ductility demand) = " & Format(mIRBeamDuctility, "0.00") & "   " & strResult
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = " N.B The max. allowed unrestrained length of compression flange is " & Format(mPlasticMaxLe, "0.00 mm")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        ' Both fonts are created on each call, so they are disposed here once all lines are drawn.
        printFont.Dispose()
        myFontTitle.Dispose()
    End Sub
    ''' <summary>
    ''' Types the report at the current selection of the given Word application, so the caller
    ''' controls what comes before it, such as a header. It uses the same text and rules as the
    ''' printed report, with some lines run together.
    ''' </summary>
    Public Sub PrintDuctilityCheckResultsBodyWord(ByRef objWord As Object)
        Dim strResult As String
        With objWord.Selection
            .Paragraphs(1).tabstops.clearall()
            .font.Name = "arial"
            .font.Size = 10
            .typetext(vbNewLine)
            .font.Bold = True
            .typetext("Ductility check")
            .font.Bold = False
            .typetext(vbNewLine)
            .typetext("Plastic hinge formation assumed. SDOF ductility demand on this hinge is " & Format(mBeamDuctilityDemand, "0.00"))
            .typetext(vbNewLine)
            .typetext("(a) Post yield compactness.")
            .typetext(" Ref. Steel Construction Institute, FABIG, Technical note 4, June 1996. Section 7.2.")
            ' Same demand threshold as SectionPostYieldCompactness; unlike the printed report, a
            ' ratio above 5 types no label and no extra line.
            If mBeamDuctilityDemand > 5 Then
                .typetext(" The ductility demand is > 5. Section fails local compactness check.")
            Else
                .typetext(" Compactness ratio is " & Format(mIRSectionPostYieldCompactness, "0.00"))
                If mIRSectionPostYieldCompactness > 1 Then strResult = "FAIL" Else strResult = "OK"
                Select Case mIRSectionPostYieldCompactness
                    Case Is <= 1
                        .typetext("   (7.2 (3))    " & strResult)
                    Case Is <= 3
                        .typetext("   (7.2 (2))    " & strResult)
                    Case Is <= 5
                        .typetext("   (7.2 (1))    " & strResult)
                End Select
                .typetext(vbNewLine)
            End If
            .typetext(vbNewLine)
            .typetext("(b) Beam ductility.")
            .typetext(" Ref. Steel Construction Institute, FABIG, SCI-P-112, amendment 1. Section 3.5.5.")
            .typetext(" The beam's ductility capacity is based on the plastic strain limit")
            .typetext(" together with the loading pattern and boundary conditions.")
            .typetext(vbNewLine)
            .typetext(" For the beam analysed, the available ductility ratio = " & Format(mBeamDuctilityCap, "0.00"))
            .typetext(vbNewLine)
            If mIRBeamDuctility > 1 Then strResult = "FAIL" Else strResult = "OK"
            .typetext(" (Beam ductility capacity) / (SDOF ductility demand) = " & Format(mIRBeamDuctility, "0.00") & "   " & strResult)
            .typetext(vbNewLine)
            .typetext(" N.B The max. allowed unrestrained length of compression flange is " & Format(mPlasticMaxLe, "0.00 mm"))
        End With

    End Sub
    ''' <summary>
    ''' Prints the report or shows it in a preview after the user confirms a printer; cancelling the
    ''' dialog returns without printing anything.
    ''' </summary>
    Public Sub PrintDuctilityCheckResults(ByVal dlgPrint As PrintDialog, ByRef dlgPrintPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim tmpDoc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without showing the framework's page-progress dialog.
        tmpDoc.PrintController = New System.Drawing.Printing.StandardPrintController
        If dlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            tmpDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, with a wider left margin. OriginAtMargins
            ' moves the drawing origin to the margin corner.
            tmpDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 10, 10)
            tmpDoc.OriginAtMargins = True
        Else
            tmpDoc = Nothing
            Exit Sub
        End If
        ' The handler is attached for this document only and removed after printing, so repeated
        ' calls do not stack handlers.
        AddHandler tmpDoc.PrintPage, AddressOf PrintDuctilityCheckResultsOUT
        If IsPrintPreview Then
            dlgPrintPreview.Document = tmpDoc
            dlgPrintPreview.UseAntiAlias = True                     'Helps the preview look less pixelated
            dlgPrintPreview.WindowState = FormWindowState.Maximized 'Maximises the window
            ' The preview is modal and raises PrintPage itself to render, so the handler must stay
            ' attached until ShowDialog returns.
            dlgPrintPreview.ShowDialog()
        Else
            tmpDoc.Print()
        End If
        RemoveHandler tmpDoc.PrintPage, AddressOf PrintDuctilityCheckResultsOUT
    End Sub
    ''' <summary>
    ''' PrintPage handler that draws the page header and then the report on a single page;
    ''' e.HasMorePages is never set, so the document always ends after this page.
    ''' </summary>
    Private Sub PrintDuctilityCheckResultsOUT(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Prints the results to graphics
        Dim printFont As System.Drawing.Font
        Dim myFontTitle As Font
        Dim intUnitWidth, x1 As Integer
        Dim strResult As String
        Dim sngTab1, sngTab2, sngTab3, sngTab4, sngTab5, _
        sngTab6, sngTab7, sngTab8, sngTab9 As Single
        intUnitWidth = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        sngTab1 = x1 + intUnitWidth
        sngTab2 = x1 + 2 * intUnitWidth
        sngTab3 = x1 + 3 * intUnitWidth
        sngTab4 = x1 + 4 * intUnitWidth
        sngTab5 = x1 + 5 * intUnitWidth
        sngTab6 = x1 + 6 * intUnitWidth
        sngTab7 = x1 + 7 * intUnitWidth
        sngTab8 = x1 + 8 * intUnitWidth
        sngTab9 = x1 + 9 * intUnitWidth
        '
        printFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        myFontTitle = New Font("Courier New", 10, FontStyle.Bold)
        Dim y As Single
        Dim PageAdded As Boolean

        Dim s As String
        Dim sngLineHeight As Single
        Dim szeSize As SizeF
        sngLineHeight = printFont.GetHeight(e.Graphics)
        szeSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim myRect As New RectangleF

        ' The header routine decides whether the body is drawn; on False, the page gets only what
        ' the header itself drew.
        PageAdded = PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False)
        If PageAdded Then
            ' Fixed start below the header, in page units measured from the margin origin.
            y = 180         'New page so start at top
        Else
            ' The fonts are created before the header check, so they must be disposed on this
            ' early exit too.
            printFont.Dispose()
            myFontTitle.Dispose()
            Exit Sub
        End If
        e.Graphics.DrawString("Ductility check", myFontTitle, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = "Plastic hinge formation assumed. SDOF ductility demand on this hinge is " & Format(mBeamDuctilityDemand, "0.00")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString("(a) Post yield compactness.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = " Ref. Steel Construction Institute, FABIG, Technical note 4, June 1996. Section 7.2."
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        If mBeamDuctilityDemand > 5 Then
            s = " The ductility demand is > 5. Section fails local compactness check."
            e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
            y = y + sngLineHeight
        Else

            s = " Compactness ratio is " & Format(mIRSectionPostYieldCompactness, "0.00")
            e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
            y = y + sngLineHeight
            If mIRSectionPostYieldCompactness > 1 Then strResult = "FAIL" Else strResult = "OK"
            Select Case mIRSectionPostYieldCompactness
                Case Is <= 1
                    e.Graphics.DrawString("  (7.2 (3))    " & strResult, printFont, Brushes.Black, x1, y)
                Case Is <= 3
                    e.Graphics.DrawString("  (7.2 (2))    " & strResult, printFont, Brushes.Black, x1, y)
                Case Is <= 5
                    e.Graphics.DrawString("  (7.2 (1))    " & strResult, printFont, Brushes.Black, x1, y)
                Case Else
                    y = y + sngLineHeight
            End Select
        End If
        y = y + sngLineHeight
        e.Graphics.DrawString("(b) Beam ductility.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" Ref. Steel Construction Institute, FABIG, SCI-P-112, amendt. 1. Section 3.5.5.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" The beam's ductility capacity is based on the plastic strain limit", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        e.Graphics.DrawString(" together with the loading pattern and boundary conditions.", printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight

        s = " For the beam analysed, the available ductility ratio = " & Format(mBeamDuctilityCap, "0.00")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        If mIRBeamDuctility > 1 Then strResult = "FAIL" Else strResult = "OK"
        s = " (Beam ductility capacity) / (SDOF ductility demand) = " & Format(mIRBeamDuctility, "0.00") & "   " & strResult
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        y = y + sngLineHeight
        s = " N.B The max. allowed unrestrained length of compression flange is " & Format(mPlasticMaxLe, "0.00 mm")
        e.Graphics.DrawString(s, printFont, Brushes.Black, x1, y)
        printFont.Dispose()
        myFontTitle.Dispose()

    End Sub
    ''' <summary>
    ''' Starts Word, opens a new document from the toolkit.dot template in the application folder,
    ''' writes a header, then types the report. It repeats the text of
    ''' PrintDuctilityCheckResultsBodyWord.
    ''' </summary>
    Public Sub PrintDuctilityCheckResultsWord()
        'Calls up sub. to print to msword
        ''Word
        mobjWord = CreateObject("Word.application", "")

        Dim theUser, theCompany, theprojectNumber, strResult As String
        Dim blnFlag As Boolean
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If

        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        ' blnFlag starts False, so only the header routine can turn it True. The user, company and
        ' project variables are passed in unset.
        Call PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, blnFlag, theUser, theCompany, theprojectNumber, "")
        ' When the flag is True the new document is closed and the report is skipped; Word itself
        ' stays open and visible.
        If blnFlag Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        Else
            ''MSWORD format the page
            With mobjWord.Selection
                .Paragraphs(1).tabstops.clearall()
                .font.Name = "arial"
                .font.Size = 10
                .typetext(vbNewLine)
                .font.Bold = True
                .typetext("Ductility check")
                .font.Bold = False
                .typetext(vbNewLine)
                .typetext("Plastic hinge formation assumed. SDOF ductility demand on this hinge is " & Format(mBeamDuctilityDemand, "0.00"))
                .typetext(vbNewLine)
                .typetext("(a) Post yield compactness.")
                .typetext(" Ref. Steel Construction Institute, FABIG, Technical note 4, June 1996. Section 7.2.")
                If mBeamDuctilityDemand > 5 Then
                    .typetext(" The ductility demand is > 5. Section fails local compactness check.")
                Else
                    .typetext(" Compactness ratio is " & Format(mIRSectionPostYieldCompactness, "0.00"))
                    If mIRSectionPostYieldCompactness > 1 Then strResult = "FAIL" Else strResult = "OK"
                    Select Case mIRSectionPostYieldCompactness
                        Case Is <= 1
                            .typetext("   (7.2 (3))    " & strResult)
                        Case Is <= 3
                            .typetext("   (7.2 (2))    " & strResult)
                        Case Is <= 5
                            .typetext("   (7.2 (1))    " & strResult)
                    End Select
                    .typetext(vbNewLine)
                End If
                .typetext(vbNewLine)
                .typetext("(b) Beam ductility.")
                .typetext(" Ref. Steel Construction Institute, FABIG, SCI-P-112, amendment 1. Section 3.5.5.")
                .typetext(" The beam's ductility capacity is based on the plastic strain limit")
                .typetext(" together with the loading pattern and boundary conditions.")
                .typetext(vbNewLine)
                .typetext(" For the beam analysed, the available ductility ratio = " & Format(mBeamDuctilityCap, "0.00"))
                .typetext(vbNewLine)
                If mIRBeamDuctility > 1 Then strResult = "FAIL" Else strResult = "OK"
                .typetext(" (Beam ductility capacity) / (SDOF ductility demand) = " & Format(mIRBeamDuctility, "0.00") & "   " & strResult)
                .typetext(vbNewLine)
                .typetext(" N.B The max. allowed unrestrained length of compression flange is " & Format(mPlasticMaxLe, "0.00 mm"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Appends the text plus a line break. Passing vbNewLine alone leaves a blank line that
    ''' separates the log sections.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
End Class
