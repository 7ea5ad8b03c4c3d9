' Checks a Tee section, sized by the user, against AISC 360-10 in LRFD or ASD, and shows its
' properties, stresses and pass or fail markers. Every edit to an input box stores the value and
' calls RecalculateAll. That routine validates the inputs, rebuilds the cSectionProperties object,
' redraws the section bitmap, runs cAISC2010 on inch-based values and fills the result labels. The
' unit choice is saved between sessions and sets the multipliers that turn metric input into those
' inch-based values. The section is converted to inches for the check and back to millimetres
' afterwards. Printing reuses the last section and check object to lay out a one-page calculation
' sheet.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class frmAISC360_Tee
    ''' <summary>
    ''' Code-check object, created anew by each RunCodeCheck. DisplayResults, the print routines and
    ''' the calculation-details button all read its results, so it is Nothing until the first valid
    ''' recalculation.
    ''' </summary>
    Private mCC As cAISC2010
    ''' <summary>
    ''' Passed to cAISC2010 as the design basis; CodeToUse replaces the default.
    ''' </summary>
    Private mCodeToUse As String = "LRFD"

    Private IsInitialising As Boolean

    ''' <summary>
    ''' Section built from the four Tee dimensions. GenerateSection replaces it on each valid
    ''' recalculation, and its Units string tells RunCodeCheck whether a conversion to inches is
    ''' needed.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Tee dimensions in the current display units, read from txtTeeIn_0 to txtTeeIn_3 by
    ''' InputDims.
    ''' </summary>
    Private mDepth As Double
    Private mBreadth As Double
    Private mTflange As Double
    Private mTstem As Double

    ''' <summary>
    ''' Material and length inputs in display units. RunCodeCheck multiplies copies of them by the
    ''' mcv factors and leaves these fields as typed, so the printout shows the values the user
    ''' entered.
    ''' </summary>
    Private mFy As Double
    Private mLb As Double
    Private mLcolx As Double
    Private mLcoly As Double
    ''' <summary>
    ''' Design actions in display units. mMuy is passed to the check and printed with the others.
    ''' </summary>
    Private mPu As Double
    Private mMux As Double
    Private mMuy As Double
    Private mVuy As Double

    ''' <summary>
    ''' Heading for both the form caption and the printed sheet.
    ''' </summary>
    Private mTitle As String      'print
    ''' <summary>
    ''' Kept only for the printed header, where Print_Output hands it to
    ''' General1.PrintCalcSheetHeaderNET.
    ''' </summary>
    Private mRegistereduser As String

    ''' <summary>
    ''' Either "US" or "UK"; the screen labels show "UK" input as mm, MPa, kN and kNm, and "US"
    ''' input as inch, ksi, kip and kip-in.
    ''' </summary>
    Private mUnits As String

    ''' <summary>
    ''' Multipliers for lengths, areas, forces, stresses and moments. SetScreenForUnits sets all
    ''' five to 1.0 for US input and takes them from cCodeUnitConvert for UK input.
    ''' </summary>
    Private mcvL As Single
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single


    ' Inputs
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegistereduser = Value
        End Set
    End Property
    Public WriteOnly Property CodeToUse() As String
        Set(ByVal Value As String)
            mCodeToUse = Value
            ' The test is exact and case-sensitive, so any value other than "LRFD" gives the ASD
            ' title here, while the same string still goes to cAISC2010 as DesignBasis_LRFDorASD.
            If mCodeToUse = "LRFD" Then
                mTitle = "AISC 360-10 LRFD.  Check Tee section"
            Else
                mTitle = "AISC 360-10 ASD.  Check Tee section"
            End If
            ' Setting the caption here lets it take effect even when the property is set before
            ' the form is shown.
            Me.Text = mTitle
        End Set
    End Property


#Region "Events, form print print, close, option units change"
    Private Sub frmAISC360_Tee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This sets the default heading only when no LRFD or ASD title was set through CodeToUse
        ' before loading. The printout heading uses mTitle.
        If mTitle Is Nothing Then mTitle = "AISC 360-10 Check Tee section"

        ' The saved choice defaults to "UK" on first run. Checking a radio button here raises its
        ' CheckedChanged handler, which sets and saves mUnits again, refreshes the labels and
        ' recalculates.
        mUnits = GetSetting("Toolkit", "AISC_Tee", "mUnits", "UK")
        If mUnits = "UK" Then
            optUnits_SI.Checked = True
        Else : optUnits_US.Checked = True
        End If

        ' Clearing the property labels leaves the panel blank until a valid set of inputs produces
        ' a section.
        ClearSectionProps()
        SetScreenForUnits()
    End Sub
#End Region

#Region "Input checking"
    ''' <summary>
    ''' Index maps to txtIn_0 to txtIn_6. An index outside 0 to 6 stores nothing but still triggers
    ''' a recalculation.
    ''' </summary>
    Private Sub Input(ByVal index As Short)
        Select Case index
            ' Val reads the leading numeric part of the text and gives 0 for empty or non-numeric
            ' text. For example "12x" stores 12, and a cleared Fy box stores 0, which CheckData
            ' then rejects.
            Case 0 : mFy = Val(txtIn_0.Text)
            Case 1 : mLb = Val(txtIn_1.Text)
            Case 2 : mLcolx = Val(txtIn_2.Text)
            Case 3 : mLcoly = Val(txtIn_3.Text)
            Case 4 : mPu = Val(txtIn_4.Text)
            Case 5 : mMux = Val(txtIn_5.Text)
            Case 6 : mVuy = Val(txtIn_6.Text)
        End Select
        ' Every keystroke in any input box leads to a full validation, redraw and code check.
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Same pattern as Input for the section dimensions. A zero from Val is caught by the CheckData
    ''' tests on depth, breadth and thicknesses.
    ''' </summary>
    Private Sub InputDims(ByVal index As Short)
        Select Case index
            Case 0 : mDepth = Val(txtTeeIn_0.Text)
            Case 1 : mBreadth = Val(txtTeeIn_1.Text)
            Case 2 : mTflange = Val(txtTeeIn_2.Text)
            Case 3 : mTstem = Val(txtTeeIn_3.Text)
        End Select
        RecalculateAll()
    End Sub


    ''' <summary>
    ''' Order matters here. The section must exist before drawing, the check must run before
    ''' DisplayResults reads mCC, and RunCodeCheck must finish its conversion back to millimetres
    ''' before the labels show section values.
    ''' </summary>
    Private Sub RecalculateAll()
        Dim HaveError As Boolean
        CheckData(HaveError)
        ' On invalid input nothing after this line runs. The picture, mS, mCC and the result
        ' labels keep their last valid state while the error label shows.
        If HaveError Then Exit Sub

        GenerateSection()

        ' Draw the section and calculate the properties.
        Dim oldImage As Image = Me.picPlot.Image
        ' The new bitmap is assigned before the old one is disposed, so the picture box never
        ' refers to a disposed image. At this point mS is still in display units, but only the
        ' ratios of dimensions matter for drawing.
        Me.picPlot.Image = DrawSectionBMP(True, Me.picPlot.Width, Me.picPlot.Height)
        If oldImage IsNot Nothing Then oldImage.Dispose()

        ' Run the code check
        RunCodeCheck()

        ' Display results
        DisplayResults()
    End Sub
#End Region


#Region "Run the code check for section specified with given code"
    ''' <summary>
    ''' Feeds cAISC2010 with inch-based section and input values, then returns mS to display units.
    ''' Because mCC is replaced here, every later read of results sees this run only.
    ''' </summary>
    Private Sub RunCodeCheck()
        mCC = New cAISC2010

        With mCC
            .DesignBasis_LRFDorASD = mCodeToUse

            ' Set up the section
            If Not mS.Units = "inch" Then
                ' In UK mode GenerateSection labels the section "mm", so it is converted here. In
                ' US mode it is already "inch" and is left alone.
                mS.ConvertUnits("mm_in")
                mS.Units = "inch"
            End If

            .Section = mS

            'Set up the Design -required parameters
            .Lb = CSng(mLb * mcvL)
            ' Each input is scaled by its factor, so US values pass unchanged because all factors
            ' are 1.0. Lengths use mcvL, Fy uses mcvF, axial and shear forces use mcvP, and both
            ' moments use mcvM.
            .Lcolx = CSng(mLcolx * mcvL)
            .Lcoly = CSng(mLcoly * mcvL)
            .Fy = CSng(mFy * mcvF)
            .Paxial = mPu * mcvP
            .Mxx = mMux * mcvM
            .Myy = mMuy * mcvM
            .Vshear = mVuy * mcvP

            .InputUnits = mUnits

            ' Run the code check
            .Codecheck()
        End With

        ' In UK mode the section goes back to millimetres so that DisplayResults and the printout
        ' show metric properties. In US mode it was never converted.
        If mUnits = "US" Then Exit Sub
        mS.ConvertUnits("in_mm")
        mS.Units = "mm"
    End Sub
#End Region


#Region "Support routines"
    ''' <summary>
    ''' Old results are cleared first because they were computed in the previous unit system. A
    ''' units value other than "US" or "UK" leaves the factors as they were and, through the second
    ''' test, shows the inch labels.
    ''' </summary>
    Private Sub SetScreenForUnits()
        ClearCodeResults()
        Dim CU As New cCodeUnitConvert
        Select Case mUnits
            Case "US"
                mcvL = 1.0#
                mcvA = 1.0#
                mcvP = 1.0#
                mcvF = 1.0#
                mcvM = 1.0#
            Case "UK"
                mcvL = CU.mm_inch
                mcvA = CU.mm2_inch2
                mcvP = CU.kN_kip
                mcvF = CU.MPa_ksi
                mcvM = CU.kNm_kipin
        End Select

        If mUnits = "UK" Then
            lblFy.Text = "Fy                 (MPa)"
            lblEffectiveLengths.Text = "Effective lengths (mm)"
            lblTeeSectionDims.Text = "Section dimensions  (mm)"
            lblDesignLoads.Text = "Design loads  (kN, kNm)"
        Else
            lblFy.Text = "Fy                 (ksi)"
            lblEffectiveLengths.Text = "Effective lengths (inch)"
            lblTeeSectionDims.Text = "Section dimensions  (inch)"
            lblDesignLoads.Text = "Design loads  (kip, kip-in)"
        End If
    End Sub

    ''' <summary>
    ''' Blanks the caption and value labels that DisplayResults fills, so no property shows before a
    ''' valid section exists.
    ''' </summary>
    Private Sub ClearSectionProps()
        lblS0.Text = ""
        lblS1.Text = ""
        lblS2.Text = ""
        lblS3.Text = ""
        lblS4.Text = ""
        lblS5.Text = ""
        lblS6.Text = ""
        lblS7.Text = ""
        lblS8.Text = ""
        lblS9.Text = ""
        lblS10.Text = ""
        lblS11.Text = ""
        lblS12.Text = ""
        lblS13.Text = ""

        lblSect_0.Text = ""
        lblSect_1.Text = ""
        lblSect_2.Text = ""
        lblSect_3.Text = ""
        lblSect_4.Text = ""
        lblSect_5.Text = ""
        lblSect_6.Text = ""
        lblSect_7.Text = ""
        lblSect_8.Text = ""
        lblSect_9.Text = ""
        lblSect_10.Text = ""
    End Sub

    ''' <summary>
    ''' Hides the pass/fail markers and blanks the check and stress labels. It runs on every units
    ''' change, and again when all three tested loads are zero.
    ''' </summary>
    Private Sub ClearCodeResults()
        With Me
            .lblPass_Fail_1.Visible = False
            .lblPass_Fail_2.Visible = False
            .lblPass_Fail_3.Visible = False

            .lblCodeCheck_0.Text = ""
            .lblCodeCheck_1.Text = ""
            .lblCodeCheck_2.Text = ""
            .lblCodeCheck_3.Text = ""
            .lblCodeCheck_4.Text = ""
            .lblCodeCheck_5.Text = ""
            .lblCodeCheck_6.Text = ""
            .lblCodeCheck_7.Text = ""
            .lblCodeCheck_8.Text = ""
            .lblCodeCheck_9.Text = ""
            .lblCodeCheck_10.Text = ""
            .lblCodeCheck_11.Text = ""
            .lblCodeCheck_12.Text = ""
            .lblCodeCheck_13.Text = ""
            .lblCodeCheck_14.Text = ""
            .lblCodeCheck_15.Text = ""

            lblStress_0.Text = ""
            lblStress_1.Text = ""
            lblStress_2.Text = ""
            lblStress_3.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Section values appear in the units mS holds after RunCodeCheck: millimetre-based for UK,
    ''' inch-based for US. Stress and ratio figures come straight from mCC.
    ''' </summary>
    Private Sub DisplayResults()
        ' Format pattern for the large second moments and moduli, shown in exponent form.
        Dim s66E2 As String = "00.00E+00"

        Dim SaveSect_11 As String = ""

        ' Display section properties
        lblS0.Text = "Properties"
        lblS1.Text = "Area"
        lblS2.Text = "Ixx"
        lblS3.Text = "Iyy"
        lblS4.Text = "rxx"
        lblS5.Text = "ryy"
        lblS6.Text = "J torsion"
        lblS7.Text = "Elastic moduli"
        lblS8.Text = "Flange"
        lblS9.Text = "Stem"
        lblS10.Text = "Plastic modulus x-x"
        lblS11.Text = "Distance to Elastic neutral axis x--x"
        lblS12.Text = "Top"
        lblS13.Text = "Bottom"

        lblSect_0.Text = Format(mS.Area, "0.0")
        lblSect_1.Text = Format(mS.Ixx, s66E2)
        lblSect_2.Text = Format(mS.Iyy, s66E2)
        lblSect_3.Text = Format(mS.rmajor, "0.0")
        lblSect_4.Text = Format(mS.rminor, "0.0")
        lblSect_5.Text = Format(mS.Jtorsion, s66E2)
        lblSect_6.Text = Format(mS.ZmajorTop, s66E2)
        lblSect_7.Text = Format(mS.ZmajorBot, s66E2)
        lblSect_8.Text = Format(mS.Smajor, s66E2)
        ' The top distance is depth minus xbar, so xbar is measured up from the stem end. For
        ' example, a depth of 200 and an xbar of 140 show 60.0 to the top and 140.0 to the bottom.
        lblSect_9.Text = Format(mS.Depth - mS.xbar, "0.0")
        lblSect_10.Text = Format(mS.xbar, "0.0")

        ' Only Pu, Mux and Vuy are tested. With all three zero the block is skipped, and the
        ' stress and check labels are cleared.
        If mPu <> 0.0# Or mMux <> 0.0# Or mVuy <> 0.0# Then

            lblStress_0.Text = "Section elastic stresses"
            lblStress_1.Text = "faxial    = " & Format(mCC.FcActual, "0.00")
            ' The bending stresses from mCC are shown with their signs reversed.
            lblStress_2.Text = "fbx flange = " & Format(-mCC.FbxTopActual, "0.00")
            lblStress_3.Text = "fbx stem   = " & Format(-mCC.FbxBottomActual, "0.00")

            ' Display code checks
            lblCodeCheck_0.Text = "Shear"
            lblCodeCheck_3.Text = "Vr/Vc = "
            ' ir10 is the shear ratio, and DisplayPassFail turns it into a green or red marker.
            lblCodeCheck_4.Text = Format(mCC.ir10, "#0.00")
            DisplayPassFail(lblPass_Fail_1, mCC.ir10)

            Dim ir As Double
            ' The equation name chosen by cAISC2010 picks the caption. The sign of mMux then adds
            ' whether the stem is in bending tension (negative) or compression (zero or positive).
            ' Any other equation name leaves the caption empty.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mMux < 0# Then SaveSect_11 = "H1-1a - Stem in bending tension" Else SaveSect_11 = "H1-1a - Stem in bending compression"
            ElseIf (mCC.CodeCheckEquation = "H1-1b") Then
                If mMux < 0# Then SaveSect_11 = "H1-1b - Stem in bending tension" Else SaveSect_11 = "H1-1b - Stem in bending compression"
            ElseIf (mCC.CodeCheckEquation = "H2-1") Then
                If mMux < 0# Then SaveSect_11 = "H2-1 - Stem in bending tension" Else SaveSect_11 = "H2-1 - Stem in bending compression"
            End If
            ' The interaction total is the sum of the three ratios. For example, 0.40 + 0.35 +
            ' 0.10 = 0.85, which passes.
            ir = mCC.ir1 + mCC.ir2 + mCC.ir3
            lblCodeCheck_5.Text = SaveSect_11
            lblCodeCheck_6.Text = Format(mCC.ir1, "#0.00") & " +"
            lblCodeCheck_7.Text = Format(mCC.ir2, "#0.00") & " +"
            lblCodeCheck_8.Text = Format(mCC.ir3, "#0.00") & " ="
            lblCodeCheck_9.Text = Format(ir, "#0.00")
            DisplayPassFail(lblPass_Fail_2, ir)

        Else
            ClearCodeResults()
        End If
    End Sub

    ''' <summary>
    ''' A ratio of -99 marks a result that doesn't apply and hides the marker. A ratio of exactly
    ''' 1.00 passes, shown in lime with no text, while 1.01 shows a red X. Both parameters are ByRef
    ''' but are only read.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)
        ' See if ratio or capacity is greater than 1.0 and 
        '  display results as a green tick or red cross
        If IR = -99.0# Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1.0# Then
                lbl.BackColor = Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub
#End Region

#Region "Generate Tee section "
    ''' <summary>
    ''' Builds the shape through the "I" routine with zeros in the two positions after the flange
    ''' thickness. It then sets Shape to "T" so that drawing and printing treat it as a Tee. The
    ''' description embeds the raw numbers: depth 200, breadth 150, flange 12 and stem 8 give "T
    ''' 200x150 12 / 8", which the printout quotes on a pass.
    ''' </summary>
    Private Sub GenerateSection()
        ' If there are no errors, generate the section from inputs
        mS = New cSectionProperties
        mS.ID = "UB"
        mS.UserDescription = "T " & mDepth & "x" & mBreadth & " " & mTflange & " / " & mTstem
        mS.SetDimensionsByShape("I", mDepth, mBreadth, mTflange, 0.0#, 0.0#, mTstem)     'Create Tee section

        ' Units must match mUnits, because RunCodeCheck converts only a section that isn't already
        ' in inches.
        Select Case mUnits
            Case "US" : mS.Units = "inch"
            Case "UK" : mS.Units = "mm"
        End Select

        mS.Shape = "T"
    End Sub
#End Region

#Region "Data checks and error messages"
    ' Check and display input errors
    Private Sub CheckData(ByRef HaveError As Boolean)

        ' Clearing first lets a corrected input remove the previous message, even when a different
        ' error now shows.
        DisplayError(lblError, "clear")

        ' Fy limits are compared in MPa, converted from ksi when US units are selected. Checks
        ' stop at the first failure, so only one message shows at a time.
        Dim CU As New cCodeUnitConvert
        Dim FyMPa As Double = mFy
        ' Fy typed in ksi is divided by the MPa_ksi factor so it can be compared with the MPa
        ' limits. In UK mode Fy is already in MPa, so 355 passes and the 0 from an empty box
        ' fails.
        If mUnits = "US" Then FyMPa = mFy / CU.MPa_ksi
        If FyMPa < 100.0# Or FyMPa > 800 Then
            DisplayError(lblError, "100 > Fy > 800 MPa")
            HaveError = True
            Exit Sub
        End If

        If mDepth <= 0.0# Then
            DisplayError(lblError, "Depth <= 0")
            HaveError = True
            Exit Sub
        End If

        If mBreadth <= 0.0# Then
            DisplayError(lblError, "Breadth <= 0")
            HaveError = True
            Exit Sub
        End If

        ' Equal breadth and stem thickness also fail, since the test uses <=.
        If mBreadth <= mTstem Then
            DisplayError(lblError, "Breadth < Stem T")
            HaveError = True
            Exit Sub
        End If

        If mTflange <= 0.0# Then
            DisplayError(lblError, "Flange T <= 0")
            HaveError = True
            Exit Sub
        End If

        ' A flange thickness equal to the depth passes this test.
        If mTflange > mDepth Then
            DisplayError(lblError, "Flange T > Depth")
            HaveError = True
            Exit Sub
        End If

        ' With a zero stem the breadth comparison above still passes, so this is the test that
        ' reports the zero.
        If mTstem <= 0.0# Then
            DisplayError(lblError, "Stem T <= 0")
            HaveError = True
            Exit Sub
        End If
    End Sub
#End Region

#Region "Drawing section and setting up graphics"
    ''' <summary>
    ''' Returns a new bitmap of the requested size for the caller to own and dispose. The section is
    ''' centred and scaled so its limiting dimension fills about 60 percent of the area, and the
    ''' elastic x-x axis is drawn when printaxes is set. The pens, brushes, fonts and Graphics
    ''' created here are disposed before returning.
    ''' </summary>
    Private Function DrawSectionBMP(ByVal printaxes As Boolean, _
                           ByVal wid As Integer, ByVal hgt As Integer) As System.Drawing.Bitmap

        Dim myBMP As Bitmap
        Dim g As Graphics
        Dim em As Single     ' internal multiplier
        Dim axis As Pen, outline As Pen

        Dim d As Single = CSng(mS.Depth)
        Dim b1 As Single = CSng(mS.Bflange1)
        Dim t1 As Single = CSng(mS.Tflange1)
        Dim b2 As Single = CSng(mS.Bflange2)
        Dim t2 As Single = CSng(mS.Tflange2)
        Dim tw As Single = CSng(mS.tweb)

        ' Intialize the output bitmap, with a white background, and its associated Graphics area
        myBMP = New Bitmap(wid, hgt)
        g = Graphics.FromImage(myBMP)
        g.Clear(Color.White)

        ' Set up the graphics area
        Dim maxDim As New SizeF(CSng(wid), CSng(hgt))  ' Size
        ' The origin moves to the bitmap centre below, so shapes are placed around (0,0), with y
        ' growing downward.
        Dim w As Long = wid, h As Long = hgt    ' offset by axes
        Dim X As Single, Y As Single = 0.0!      'pts
        Dim X0 As Single = 0.0!
        Dim Y1 As Single, RectW As Single, RectH As Single
        Dim X2 As Single, Y2 As Single
        Dim W2 As Single, H2 As Single
        Dim w1 As Single, h1 As Single
        Dim t2s As Single, tws As Single

        ' Translate the origin to the horizontal and vertical centre of the C or O.
        g.TranslateTransform(CSng(w / 2.0#), CSng(h / 2.0#))    ' translate centre 


        ' Set up standard pens
        axis = New Pen(Color.Black, 0.0!)    'define a dotted, thick pen to draw with
        ' Zero width on these pens gives the thinnest line GDI+ draws, whatever the scale. The
        ' axis pen is dashed with an arrow at its end, and the outline pen is dashed too.
        axis.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        axis.EndCap = Drawing2D.LineCap.ArrowAnchor
        outline = New Pen(Color.Black, 0.0!) 'define a dotted, thick pen to draw with
        outline.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash

        Dim stringFont2 As New Font("Arial", 8, _
                FontStyle.Regular)
        Dim redBrush As New SolidBrush(Color.Red)
        Dim blackBrush As New SolidBrush(Color.Black)
        Dim flangeBrush As New SolidBrush(Color.Red)
        Dim stemBrush As New SolidBrush(Color.Green)
        Dim whiteBrush As New SolidBrush(Color.White)

        ' The font height offsets the x labels so they sit vertically centred on the axis line.
        Dim iht As Single = stringFont2.GetHeight()
        ' Fraction of the drawing area that the section may fill.
        Dim Ratio As Double = 0.6     ' nom 0.6

        ' Draw the un-rotated section
        ' TEE
        Select Case mS.Shape

            ' These shapes have a vertical axis of symmetry and share the depth-or-width scaling.
            Case "I", "[", "[]", "T"
                ' SCALE 1 : axis of symmetry is vertical, reflect in Y axis (default direction)

                ' First consider scale based on the depth of the section to fill this
                '  Most will be based on this due to nature of design sections.  In most cases
                '  the widtth is less than the depth.  For drawing smaller sections, the depth is
                '  likely to be less than the drawing window or work space.  
                '  For larger sections, it is possible they will be width critical, ie their
                '  width could be larger than the work area, whereas their depth is not 
                '  too large.  Hence the following.
                Dim scaleH As Single = Ratio * h / d       ' Based on the ratio of depth of draw area to section depth
                ' Ls is the widest of the two flanges and the stem. For example, a 300 by 200
                ' picture and a Tee 10 deep and 8 wide give scaleH = 0.6 * 200 / 10 = 12 and
                ' scaleW = 0.6 * 300 / 8 = 22.5, so em is 12 and the depth sets the scale.
                Dim Ls As Single = System.Math.Max(System.Math.Max(b1, b2), tw)
                ' If this gives too large a scaling multiplier, 
                '  check the scale on the basis of the width,
                '  assuming no strong axis symmetry 
                '  (otherwise the multiple would be halved, ie biggest dimn on each side of axis of symmetry)
                If Ls > 0.0! Then
                    Dim scaleW As Single = Ratio * w / Ls
                    If (scaleH < scaleW) Then
                        em = scaleH
                    Else
                        em = scaleW
                    End If
                Else
                    ' With every width zero only the depth scale is available.
                    em = scaleH
                End If

            ' A round section is scaled by its diameter against the width of the area.
            Case "O"
                ' SCALE 2.  O section : scale is based on diameter of section
                em = Ratio * w / d

        End Select

        ' Scale all the dimns to multiplier.
        H2 = em * d
        w1 = em * b1
        h1 = em * t1      'Flange.
        W2 = em * b2
        t2s = em * t2
        tws = em * tw              ' thickness of stem 
        ' Both centroid distances are scaled like the dimensions; xbar places the x-x axis line.
        Dim xbar As Single = CType(em * mS.xbar, Single)
        Dim ybar As Single = CType(em * mS.ybar, Single)


        '  Draw the user specified section, 
        'ie drawing its principal axes as vertical and horizontal
        Select Case mS.Shape
            Case "I", "[", "T"
                If mS.Shape = "I" Or mS.Shape = "T" Then
                    ' draw the web / stem
                    X = X0 - tws / 2.0!
                    Y1 = Y - H2 / 2.0!
                    RectW = tws
                    RectH = H2
                    g.DrawRectangle(outline, X, Y1, RectW, RectH)
                    g.FillRectangle(blackBrush, X, Y1, RectW, RectH)
                Else
                    ' PFC : draw the web
                    X = X0 - w1 / 2.0!
                    Y1 = Y - H2 / 2.0!
                    RectW = tws
                    RectH = H2
                    g.DrawRectangle(outline, X, Y1, RectW, RectH)
                    g.FillRectangle(blackBrush, X, Y1, RectW, RectH)
                End If

                X = X0 - w1 / 2.0!       ' top flange
                Y1 = Y - H2 / 2.0!
                RectW = w1
                RectH = h1
                g.DrawRectangle(outline, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)

                X = X0 - W2 / 2.0!       ' bottom flange
                ' The bottom flange uses Bflange2 and Tflange2 and sits flush with the lower edge,
                ' with its top at H2/2 - t2s.
                Y1 = Y + H2 / 2.0! - t2s
                RectW = W2
                RectH = t2s
                g.DrawRectangle(outline, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)


            ' A box is drawn as two webs at the outer edges and two flanges of equal size taken
            ' from the top flange values.
            Case "[]"

                X = X0 - w1 / 2.0!       ' web (left)
                Y1 = Y - H2 / 2.0!
                RectW = tws
                RectH = H2
                g.DrawRectangle(Pens.Black, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)
                ' right
                X = X0 + w1 / 2.0! - tws
                g.DrawRectangle(Pens.Black, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)

                X = X0 - w1 / 2.0!
                Y1 = Y - H2 / 2.0!
                RectW = w1
                RectH = h1
                g.DrawRectangle(Pens.Black, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)

                X = X0 - w1 / 2.0!
                Y1 = Y + H2 / 2.0! - h1
                RectW = w1
                RectH = h1
                g.DrawRectangle(Pens.Black, X, Y1, RectW, RectH)
                g.FillRectangle(blackBrush, X, Y1, RectW, RectH)


            Case "O"
                Dim myPen As New Pen(Color.Black, 1)
                ' The ring is drawn only when the diameter exceeds twice the wall. Otherwise a red
                ' text replaces it.
                If d > 2 * tw Then
                    ' Outer circle.  center x, y.  diam H2
                    X = X0 - H2 / 2
                    Y1 = Y - H2 / 2
                    RectW = H2
                    RectH = H2
                    g.DrawEllipse(myPen, X, Y1, RectW, RectH)
                    g.FillEllipse(blackBrush, X, Y1, RectW, RectH)
                    ' Inner circle. 
                    X = X0 - H2 / 2 + tws
                    Y1 = Y - H2 / 2 + tws
                    RectW = H2 - 2 * tws
                    RectH = RectW
                    g.DrawEllipse(myPen, X, Y1, RectW, RectH)
                    g.FillEllipse(whiteBrush, X, Y1, RectW, RectH)

                Else
                    g.DrawString("ID>OD", stringFont2, redBrush, 0.0F, 0.0F)
                    stringFont2.Dispose()
                    redBrush.Dispose()
                End If
                myPen.Dispose()
        End Select

        ' Draw axes (in section rotated if reqd.
        If printaxes Then
            Select Case mS.Shape
                Case "O"
                    ' Vertical axis
                    X2 = CSng(0.5 * w - 10.0#)
                    g.DrawString("xx", stringFont2, Brushes.Black, _
                                 X2 - 25.0!, Y)
                    Y2 = CSng(-0.5 * w)
                    g.DrawLine(axis, X0, Y, X0, Y2)
                    g.DrawString("  yy", stringFont2, Brushes.Black, _
                                 X0, Y2)
                Case Else
                    ' Horizontal axis
                    X = CSng(-0.25 * wid)
                    ' The axis spans the middle half of the width, from -75 to 75 for a 300 pixel
                    ' bitmap. It sits at H2/2 - xbar below centre, so a section 120 pixels tall
                    ' with a scaled xbar of 40 has its axis 20 pixels below centre, 40 up from its
                    ' bottom edge.
                    Y1 = Y + H2 / 2.0! - xbar
                    X2 = CSng(0.25 * wid)
                    Y2 = Y1
                    g.DrawLine(outline, X, Y1, X2, Y2)
                    ' The x labels sit just outside each end of the axis line.
                    g.DrawString("x", stringFont2, Brushes.Black, _
                                 X - 5.0! - iht, Y1 - iht / 2.0!)
                    g.DrawString("x", stringFont2, Brushes.Black, _
                                 X2 + 5.0!, Y1 - iht / 2.0!)
            End Select
        End If
        g.Dispose()
        axis.Dispose()
        outline.Dispose()
        stringFont2.Dispose()
        redBrush.Dispose()
        blackBrush.Dispose()
        flangeBrush.Dispose()
        stemBrush.Dispose()
        whiteBrush.Dispose()
        Return myBMP
    End Function
#End Region

#Region "Printing _output"
    ''' <summary>
    ''' Entry point for both print and preview. It stops early when no section exists or the inputs
    ''' fail CheckData, so no sheet is laid out while an error is showing. The printed figures come
    ''' from mS and mCC as left by the last valid recalculation.
    ''' </summary>
    Public Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        ' If there's no calculation results, get out
        Dim area As Double
        Try
            ' Reading Area from an mS that is still Nothing throws, and the exception is caught to
            ' report that no section exists yet.
            area = mS.Area
        Catch ex As Exception
            DisplayError(lblError, "No section created yet")
            Exit Sub
        End Try
        Dim HaveError As Boolean
        CheckData(HaveError)
        If HaveError Then Exit Sub

        Dim PrintDoc As New PrintDocument
        ' StandardPrintController prints without the page-progress dialog.
        PrintDoc.PrintController = New Printing.StandardPrintController

        ' Get the user printer settings
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. With OriginAtMargins, the page graphics start
            ' at the top-left margin.
            PrintDoc.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        ' The handler is attached only for this job and removed once Print or the modal preview
        ' returns, so repeated prints don't stack handlers.
        AddHandler PrintDoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            Me.PrintPreviewDialog1.Document = PrintDoc
            Me.PrintPreviewDialog1.UseAntiAlias = True
            Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            Me.PrintPreviewDialog1.ShowDialog()
        Else
            PrintDoc.Print()    ' Print document to printer 
        End If
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Lays out the single page: header, title, loads, section data, check results and three footer
    ''' lines anchored to the bottom margin. Iy carries the vertical position and is passed ByRef to
    ''' the helpers, which advance it.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Iy As Single            ' y val for print line

        ' If the header routine returns False, nothing more is drawn on the page. Otherwise the
        ' body starts 180 units down, below the header.
        If General1.PrintCalcSheetHeaderNET(mRegistereduser, e, False) Then
            Iy = 180.0!
        Else
            Exit Sub
        End If

        ' Columns are tenths of the printable width. With a margin box 700 wide, W is 70, so X4 is
        ' the margin plus 280.
        Dim W As Integer = CInt(e.MarginBounds.Width / 10.0#)   'title width
        Dim XMargin As Integer = (e.MarginBounds.X)
        Dim X As Single = CInt((XMargin + W))
        Dim X2 As Single = CInt((XMargin + 2 * W))
        Dim X3 As Single = CInt((XMargin + 3 * W))
        Dim X4 As Single = CInt((XMargin + 4 * W))
        Dim X5 As Single = CInt((XMargin + 5 * W))
        Dim X6 As Single = CInt((XMargin + 6 * W))
        Dim X7 As Single = CInt((XMargin + 7 * W))
        Dim X8 As Single = CInt((XMargin + 8 * W))
        Dim X9 As Single = CInt((XMargin + 9 * W))

        ' A fixed-width font keeps padded captions such as "fbx stem   =" aligned from line to
        ' line.
        Dim constFont As New Font("Courier New", 10, _
                        FontStyle.Regular)
        Dim constboldFont As New Font("Courier New", 10, _
                        FontStyle.Bold)
        Dim constlineheight As Single = constFont.GetHeight(e.Graphics)

        Dim vT As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' Title
        e.Graphics.DrawString(mTitle, _
                constboldFont, Brushes.Black, CSng(XMargin), Iy)
        ' Leave blank line after heading
        Iy = Iy + (2 * constlineheight)

        ' Print input data  Use characters size for data
        PrintDesignLoads(e, Iy)
        Iy = Iy + (2 * constlineheight)

        ' Print section 
        PrintSectionData(e, Iy)

        ' Print the output results
        Iy = Iy + (2 * constlineheight)
        PrintAISCCodeCheckResults(e, Iy)

        Iy = Iy + (1 * constlineheight)

        ' Print footers at bottom of page
        Iy = Iy + (1 * constlineheight)
        ' The footer position ignores the running Iy and is measured up from the bottom margin,
        ' four lines high.
        Iy = e.MarginBounds.Bottom - (4 * constlineheight)
        e.Graphics.DrawString(General1.Footer1, constFont, Brushes.Black, CSng(XMargin), Iy)
        Iy = Iy + constlineheight
        e.Graphics.DrawString(General1.Footer2, constFont, Brushes.Black, CSng(XMargin), Iy)
        Iy = Iy + constlineheight
        e.Graphics.DrawString(General1.Footer3, constFont, Brushes.Black, CSng(XMargin), Iy)
        constFont.Dispose()
        constboldFont.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the four design actions as typed, then the Chapter C moments B1_Mux and B1_Muy from
    ''' mCC. Y is advanced for the caller.
    ''' </summary>
    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef Y As Single)
        Dim W As Integer = CInt(e.MarginBounds.Width / 10.0#)   'title width
        Dim XMargin As Integer = (e.MarginBounds.X)
        Dim X As Single = CInt((XMargin + W))
        Dim X2 As Single = CInt((XMargin + 2 * W))
        Dim X3 As Single = CInt((XMargin + 3 * W))
        Dim X4 As Single = CInt((XMargin + 4 * W))
        Dim X5 As Single = CInt((XMargin + 5 * W))
        Dim X6 As Single = CInt((XMargin + 6 * W))
        Dim X7 As Single = CInt((XMargin + 7 * W))
        Dim X8 As Single = CInt((XMargin + 8 * W))
        Dim X9 As Single = CInt((XMargin + 9 * W))

        Dim constFont As New Font("Courier New", 10, _
            FontStyle.Regular)
        Dim constboldFont As New Font("Courier New", 10, _
            FontStyle.Bold)
        Dim constlineheight As Single = constFont.GetHeight(e.Graphics)

        Dim vT As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim DimType As String, PLoad As String, MLoad As String
        ' These unit captions follow mUnits; they only label columns and don't convert any figure.
        If mUnits = "UK" Then
            DimType = "m" : PLoad = "kN" : MLoad = "kN-m"
        Else
            DimType = "ft" : PLoad = "kip" : MLoad = "kip-in"
        End If

        ' Print title for data 
        Y = Y + constlineheight
        e.Graphics.DrawString("Design loads ", _
                constboldFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        e.Graphics.DrawString(PLoad, constFont, Brushes.Black, X2, Y)
        e.Graphics.DrawString(MLoad, constFont, Brushes.Black, X6, Y)

        Y = Y + constlineheight

        e.Graphics.DrawString("Axial load (Pr)  = " & Format(mPu, "##,##0.00"), _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMux, "##,##0.00"), _
                constFont, Brushes.Black, X4, Y)
        Y = Y + (constlineheight)
        ' GenerateSection sets Shape to "T", so the Tee path prints the Vry caption.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVuy, "##,##0.00"), _
                    constFont, Brushes.Black, CSng(XMargin), Y)
        Else
            e.Graphics.DrawString("Shear load (Vry) = " & Format(mVuy, "##,##0.00"), _
                    constFont, Brushes.Black, CSng(XMargin), Y)
        End If
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMuy, "##,##0.00"), _
                constFont, Brushes.Black, X4, Y)

        Y = Y + (2 * constlineheight)
        e.Graphics.DrawString("Required capacity moments (Chapter C). B2 is taken as zero.", constFont, Brushes.Black, _
                CSng(XMargin), Y)
        Y = Y + constlineheight
        ' The Chapter C moments are read from mCC as computed by the last RunCodeCheck.
        e.Graphics.DrawString("Mr(x) = " & Format(mCC.B1_Mux, "##,##0.00"), _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Mr(y) = " & Format(mCC.B1_Muy, "##,##0.00"), _
                constFont, Brushes.Black, X4, Y)
        e.Graphics.DrawString(MLoad, constFont, Brushes.Black, X6, Y)
        constFont.Dispose()
        constboldFont.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the effective lengths, Fy, dimensions, section properties, slenderness ratios,
    ''' neutral axis distances and elastic stresses. Y advances for the caller as each line is
    ''' printed.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef Y As Single)
        Dim W As Integer = CInt(e.MarginBounds.Width / 10.0#)   'title width
        Dim XMargin As Integer = (e.MarginBounds.X)
        Dim X As Single = CInt((XMargin + W))
        Dim X2 As Single = CInt((XMargin + 2 * W))
        Dim X3 As Single = CInt((XMargin + 3 * W))
        Dim X4 As Single = CInt((XMargin + 4 * W))
        Dim X5 As Single = CInt((XMargin + 5 * W))
        Dim X6 As Single = CInt((XMargin + 6 * W))
        Dim X7 As Single = CInt((XMargin + 7 * W))
        Dim X8 As Single = CInt((XMargin + 8 * W))
        Dim X9 As Single = CInt((XMargin + 9 * W))

        Dim constFont As New Font("Courier New", 10, _
            FontStyle.Regular)
        Dim constboldFont As New Font("Courier New", 10, _
            FontStyle.Bold)
        Dim constlineheight As Single = constFont.GetHeight(e.Graphics)

        Dim vT As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim L1 As String, AreaLab As String, SectorMod As String, MomentInertia As String
        Dim Sixth As String, sUnits As String, wcomment As String
        If mUnits = "UK" Then
            L1 = "mm" : AreaLab = " mm2" : SectorMod = " mm3" : MomentInertia = " mm4" : Sixth = " mm6" _
            : sUnits = " MPa"
            ' Example: an area of 12000 mm2 gives 12000 / 1000000 * 7850 = 94.2, printed as 94
            ' kg/m.
            wcomment = "w = " & Format((mS.Area / 1000000.0 * 7850.0), "0") & " kg/m"
        Else
            L1 = "in" : AreaLab = " in2" : SectorMod = " in3" : MomentInertia = " in4" : Sixth = " in6" _
            : sUnits = " ksi"
            ' Example: an area of 10 in2 gives 10 / 144 * 7.85 * 62.5, about 34.1, printed as 34
            ' lb/ft.
            wcomment = "w = " & Format((mS.Area / 144.0 * 7.85 * 62.5), "0") & " lb/ft"
        End If

        ' Effecfive lengths
        e.Graphics.DrawString("Effective lengths ", _
                constboldFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        ' Effective lengths print as typed, with default number formatting.
        e.Graphics.DrawString("Lb = " & mLb, _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Lx = " & mLcolx, _
                constFont, Brushes.Black, X2, Y)
        e.Graphics.DrawString("Ly = " & mLcoly, _
                constFont, Brushes.Black, X4, Y)


        ' Section
        Y = Y + (2 * constlineheight)
        e.Graphics.DrawString("Section", _
                constboldFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & sUnits, _
                constFont, Brushes.Black, X4, Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("Depth = " & Format(mS.Depth, "0.0"), _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Breadth = " & Format(mS.Bflange1, "0.0"), _
                constFont, Brushes.Black, X2, Y)
        e.Graphics.DrawString("T flange = " & Format(mS.Tflange1, "0.0"), _
                constFont, Brushes.Black, X4, Y)
        e.Graphics.DrawString("t stem = " & Format(mS.tweb, "0.0"), _
                constFont, Brushes.Black, X7, Y)

        Y = Y + constlineheight
        ' The pattern groups thousands, so 12000 prints as "12,000 ".
        e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & AreaLab, _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("J = " & Format(mS.Jtorsion, "0.00") & MomentInertia, _
            constFont, Brushes.Black, X4, Y)
        Y = Y + constlineheight
        ' The named "scientific" format prints in exponent form with two decimals.
        e.Graphics.DrawString("Ix = " & Format(mS.Ixx, "scientific"), _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Iy = " & Format(mS.Iyy, "scientific") & MomentInertia, _
            constFont, Brushes.Black, X4, Y)

        Y = Y + (2 * constlineheight)
        ' The flange and stem moduli follow ZmajorTop and ZmajorBot, as on screen.
        e.Graphics.DrawString("Elastic Mod x-x flange = " & Format(mS.ZmajorTop, "###,###,###"), _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Elastic Mod x-x stem = " & Format(mS.ZmajorBot, "###,###,###"), _
            constFont, Brushes.Black, X4, Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###"), _
            constFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & SectorMod, _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & SectorMod, _
            constFont, Brushes.Black, X4, Y)


        Y = Y + (2 * constlineheight)
        e.Graphics.DrawString("rx = " & Format(mS.rxx, "###0.0 "), _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 ") & L1, _
            constFont, Brushes.Black, X4, Y)

        Y = Y + constlineheight
        ' Slenderness divides the typed lengths by the radii held by mS. In UK mode both are in
        ' millimetres once RunCodeCheck has converted back, and in US mode both are in inches.
        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), _
            constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), _
            constFont, Brushes.Black, X4, Y)

        Y = Y + (2 * constlineheight)
        e.Graphics.DrawString("Distances to elastic neutral axis", _
        constFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("Top (flange)", _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString(Format(mS.Depth - mS.xbar, "###0.0 "), _
                constFont, Brushes.Black, X3, Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("Bottom (stem)", _
                constFont, Brushes.Black, CSng(XMargin), Y)
        e.Graphics.DrawString(Format(mS.xbar, "###0.0 "), _
                constFont, Brushes.Black, X3, Y)

        Y = Y + (2 * constlineheight)
        e.Graphics.DrawString("Section elastic stresses", _
                constFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        ' The stresses repeat the values and sign reversal used on screen.
        e.Graphics.DrawString("faxial     = " & Format(mCC.FcActual, "0.00"), _
        constFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("fbx flange = " & Format(-mCC.FbxTopActual, "0.00"), _
        constFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight
        e.Graphics.DrawString("fbx stem   = " & Format(-mCC.FbxBottomActual, "0.00"), _
        constFont, Brushes.Black, CSng(XMargin), Y)
        constFont.Dispose()
        constboldFont.Dispose()
    End Sub

    ''' <summary>
    ''' Reprints the interaction equation chosen by cAISC2010 with its three ratios and total, then
    ''' the shear equation and ratio, and then an overall verdict.
    ''' </summary>
    Private Sub PrintAISCCodeCheckResults(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef Y As Single)
        Dim W As Integer = CInt(e.MarginBounds.Width / 10.0#)   'title width
        Dim XMargin As Integer = (e.MarginBounds.X)
        Dim X As Single = CInt((XMargin + W))
        Dim X2 As Single = CInt((XMargin + 2 * W))
        Dim X3 As Single = CInt((XMargin + 3 * W))
        Dim X4 As Single = CInt((XMargin + 4 * W))
        Dim X5 As Single = CInt((XMargin + 5 * W))
        Dim X6 As Single = CInt((XMargin + 6 * W))
        Dim X7 As Single = CInt((XMargin + 7 * W))
        Dim X8 As Single = CInt((XMargin + 8 * W))
        Dim X9 As Single = CInt((XMargin + 9 * W))

        Dim constFont As New Font("Courier New", 10, _
            FontStyle.Regular)
        Dim constboldFont As New Font("Courier New", 10, _
            FontStyle.Bold)
        Dim constboldundFont As New Font("Courier New", 10, _
                        FontStyle.Bold Or FontStyle.Underline)
        Dim constlineheight As Single = constFont.GetHeight(e.Graphics)

        Dim vT As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim Status As String = Nothing, SecCode As String = Nothing
        Dim im As Double

        ' Code Check results
        e.Graphics.DrawString("Code check results", _
                constboldFont, Brushes.Black, CSng(XMargin), Y)
        Y = Y + constlineheight

        With mCC
            ' Same equation and stem-sign logic as DisplayResults, plus the symbolic form of the
            ' equation printed beside the ratios.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mMux < 0.0# Then Status = "H1-1a - Stem in bending tension" Else Status = "H1-1a - Stem in bending compression"
                SecCode = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
            ElseIf (mCC.CodeCheckEquation = "H1-1b") Then
                If mMux < 0.0# Then Status = "H1-1b - Stem in bending tension" Else Status = "H1-1b - Stem in bending compression"
                SecCode = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
            ElseIf (mCC.CodeCheckEquation = "H2-1") Then
                If mMux < 0.0# Then Status = "H2-1 - Stem in bending tension" Else Status = "H2-1 - Stem in bending compression"
                SecCode = " fa/Fa + fbw/Fbw + fbz/Fbz = "
            End If
            e.Graphics.DrawString(Status, constFont, Brushes.Black, CSng(XMargin), Y)

            Y = Y + constlineheight
            e.Graphics.DrawString(SecCode, constFont, Brushes.Black, CSng(XMargin), Y)
            im = .ir1 + .ir2 + .ir3
            Status = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00") & " + " & _
                                    Format(.ir3, "#0.00") & " = " & Format(im, "#0.00")
            e.Graphics.DrawString(Status, constFont, Brushes.Black, CSng(X4), Y)

            ' Shear
            Y = Y + (2 * constlineheight)
            e.Graphics.DrawString("Shear.   " & .Vc_eqn, constFont, Brushes.Black, _
                    CSng(XMargin), Y)
            Y = Y + constlineheight
            e.Graphics.DrawString("Vr/Vc  = " & Format(.ir10, "#0.00"), constFont, Brushes.Black, _
                    CSng(XMargin), Y)

            Y = Y + (4 * constlineheight)
            ' The sheet says O.K. only when both the interaction total and the shear ratio are at
            ' most 1.00. For example, 0.85 with 0.40 passes, while 0.85 with 1.02 fails. The pass
            ' line quotes the section description.
            If im <= 1.0# And (mCC.ir10 <= 1.0!) Then
                e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, constboldundFont, Brushes.Black, _
                        CSng(X3), Y)
            Else
                e.Graphics.DrawString("Section fails", constboldundFont, Brushes.Black, _
                        CSng(X3), Y)
            End If
        End With
        constFont.Dispose()
        constboldFont.Dispose()
        constboldundFont.Dispose()
    End Sub

    ' Errors
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        ' Passing "clear" in any letter case hides the label; any other text shows white on red.
        ' Only one message shows at a time, as each call replaces the last.
        With lbl
            If txt.ToUpper = "CLEAR" Then
                .Visible = False
            Else
                .Visible = True
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Text = txt
            End If
        End With
    End Sub
#End Region


#Region "Textbox processing "
    Private Sub txtIn_0_Enter() Handles txtIn_0.Enter
        ' Focus entry and exit are handled by General1 helpers.
        General1.Got_focus_txt(txtIn_0)
    End Sub
    Private Sub txtIn_0_Leave() Handles txtIn_0.Leave
        General1.Lost_focus_txt(txtIn_0)
    End Sub
    Private Sub txtIn_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_0.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_0_TextChanged() Handles txtIn_0.TextChanged
        ' TextChanged also fires when the text is set in code, and each time it recalculates
        ' through Input.
        Input(0)
    End Sub

    Private Sub txtIn_1_Enter() Handles txtIn_1.Enter
        General1.Got_focus_txt(txtIn_1)
    End Sub
    Private Sub txtIn_1_Leave() Handles txtIn_1.Leave
        General1.Lost_focus_txt(txtIn_1)
    End Sub
    Private Sub txtIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_1.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_1_TextChanged() Handles txtIn_1.TextChanged
        Input(1)
    End Sub

    Private Sub txtIn_2_Enter() Handles txtIn_2.Enter
        General1.Got_focus_txt(txtIn_2)
    End Sub
    Private Sub txtIn_2_Leave() Handles txtIn_2.Leave
        General1.Lost_focus_txt(txtIn_2)
    End Sub
    Private Sub txtIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_2.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_2_TextChanged() Handles txtIn_2.TextChanged
        Input(2)
    End Sub

    Private Sub txtIn_3_Enter() Handles txtIn_3.Enter
        General1.Got_focus_txt(txtIn_3)
    End Sub
    Private Sub txtIn_3_Leave() Handles txtIn_3.Leave
        General1.Lost_focus_txt(txtIn_3)
    End Sub
    Private Sub txtIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_3.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_3_TextChanged() Handles txtIn_3.TextChanged
        Input(3)
    End Sub

    Private Sub txtIn_4_Enter() Handles txtIn_4.Enter
        General1.Got_focus_txt(txtIn_4)
    End Sub
    Private Sub txtIn_4_Leave() Handles txtIn_4.Leave
        General1.Lost_focus_txt(txtIn_4)
    End Sub
    Private Sub txtIn_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_4.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_4_TextChanged() Handles txtIn_4.TextChanged
        Input(4)
    End Sub

    Private Sub txtIn_5_Enter() Handles txtIn_5.Enter
        General1.Got_focus_txt(txtIn_5)
    End Sub
    Private Sub txtIn_5_Leave() Handles txtIn_5.Leave
        General1.Lost_focus_txt(txtIn_5)
    End Sub
    Private Sub txtIn_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_5.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_5_TextChanged() Handles txtIn_5.TextChanged
        Input(5)
    End Sub

    Private Sub txtIn_6_Enter() Handles txtIn_6.Enter
        General1.Got_focus_txt(txtIn_6)
    End Sub
    Private Sub txtIn_6_Leave() Handles txtIn_6.Leave
        General1.Lost_focus_txt(txtIn_6)
    End Sub
    Private Sub txtIn_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_6.KeyPress
        ' Allow only numbers, decimal points and control characters 
        ' (like backspace) to be entered
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_6_TextChanged() Handles txtIn_6.TextChanged
        Input(6)
    End Sub

    ' Tee dimns      *******************************************************************
    Private Sub txtTeeIn_0_Enter() Handles txtTeeIn_0.Enter
        ' The dimension boxes use the same focus and keypress helpers as the load boxes.
        General1.Got_focus_txt(txtTeeIn_0)
    End Sub
    Private Sub txtTeeIn_0_Leave() Handles txtTeeIn_0.Leave
        General1.Lost_focus_txt(txtTeeIn_0)
    End Sub
    Private Sub txtTeeIn_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeeIn_0.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtTeeIn_0_TextChanged() Handles txtTeeIn_0.TextChanged
        ' Each change rebuilds the section and reruns the check through InputDims.
        InputDims(0)
    End Sub

    Private Sub txtTeeIn_1_Enter() Handles txtTeeIn_1.Enter
        General1.Got_focus_txt(txtTeeIn_1)
    End Sub
    Private Sub txtTeeIn_1_Leave() Handles txtTeeIn_1.Leave
        General1.Lost_focus_txt(txtTeeIn_1)
    End Sub
    Private Sub txtTeeIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeeIn_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtTeeIn_1_TextChanged() Handles txtTeeIn_1.TextChanged
        InputDims(1)
    End Sub

    Private Sub txtTeeIn_2_Enter() Handles txtTeeIn_2.Enter
        General1.Got_focus_txt(txtTeeIn_2)
    End Sub
    Private Sub txtTeeIn_2_Leave() Handles txtTeeIn_2.Leave
        General1.Lost_focus_txt(txtTeeIn_2)
    End Sub
    Private Sub txtTeeIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeeIn_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtTeeIn_2_TextChanged() Handles txtTeeIn_2.TextChanged
        InputDims(2)
    End Sub

    Private Sub txtTeeIn_3_Enter() Handles txtTeeIn_3.Enter
        General1.Got_focus_txt(txtTeeIn_3)
    End Sub
    Private Sub txtTeeIn_3_Leave() Handles txtTeeIn_3.Leave
        General1.Lost_focus_txt(txtTeeIn_3)
    End Sub
    Private Sub txtTeeIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeeIn_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtTeeIn_3_TextChanged() Handles txtTeeIn_3.TextChanged
        InputDims(3)
    End Sub
#End Region


#Region "OptionButtons, Menu strip controls--print, print preview, print dialog, exit)"
    ''' <summary>
    ''' Switching units unchecks one button and checks the other, so both handlers run. Only the
    ''' checked one changes and saves mUnits, but each refreshes the labels and recalculates. Typed
    ''' values are kept and reinterpreted in the new units, not converted.
    ''' </summary>
    Private Sub optUnits_US_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_US.CheckedChanged
        If optUnits_US.Checked Then
            mUnits = "US"
            SaveSetting("Toolkit", "AISC_Tee", "mUnits", mUnits)
        End If
        SetScreenForUnits()
        RecalculateAll()
    End Sub

    Private Sub optUnits_SI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_SI.CheckedChanged
        ' "UK" is the value stored for SI input and read back at load.
        If optUnits_SI.Checked Then
            mUnits = "UK"
            SaveSetting("Toolkit", "AISC_Tee", "mUnits", mUnits)
        End If
        SetScreenForUnits()
        RecalculateAll()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutput(False)        ' call to printing sub
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)        ' call to printing sub
    End Sub

    ''' <summary>
    ''' Before any valid check mCC is Nothing, so reading CalculationDetails throws. The catch then
    ''' shows a message and closes the details form, which was created but not yet shown.
    ''' </summary>
    Private Sub cmdCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcDetails.Click
        Dim frmC As New frmCodeData
        Try
            Dim OutputStr As String = mCC.CalculationDetails
            With frmC
                .Show()
                .BringToFront()
                .txtData.Text = OutputStr
            End With
        Catch ex As Exception
            DisplayError(lblError, "No analysis done yet")
            ' Close the code info form and continue
            frmC.Close()
        End Try
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

#End Region


End Class
