' Runs one Eurocode 3 member check and reports it on frmMain, on a printed page and in a Word
' document. InputData copies the section, steel, buckling, factor and load inputs into fields and
' calls RecalculateAll at once. RecalculateAll checks C1 and Fy, taking Fy from a cSteelYield
' thickness lookup when no user value is given. It then builds a new cEurocode3_2005 in mCC, runs
' CodeCheck and refreshes the form. The form routines fill mcolIRs and set mCodeCheckPassed, which
' the print and Word reports read later, so the reports reflect the last on-screen refresh. Loads
' are held in kN and kNm and converted to N and N.mm only when handed to mCC.
Option Strict Off
Imports System.Math
Friend Class cEurocode3_2005_Run
    ''' <summary>
    ''' Declared without a type, so it holds an Object. It is set through RegisteredUser and passed
    ''' to PrintCalcSheetHeaderNET when a page is printed.
    ''' </summary>
    Dim mRegisteredUser
    ''' <summary>
    ''' The code check engine. CreateCodeCheckObject replaces it on every successful recalculation,
    ''' so no result carries over between runs. The form, print and Word routines read its ratios
    ''' and resistances, so they need at least one completed RecalculateAll before they are called.
    ''' </summary>
    Private WithEvents mCC As cEurocode3_2005
    ''' <summary>
    ''' Set only through CodeCheckClassError, where the late-bound conversion turns the incoming
    ''' string into a Boolean.
    ''' </summary>
    Private mHaveClassInputError As Boolean
    '=========================
    '  Section properties
    Private mS As cSectionProperties
    ''' <summary>
    ''' True means mFy is taken as entered and only range-checked. False means RecalculateAll
    ''' overwrites mFy from the grade and thickness lookup.
    ''' </summary>
    Private mIsUserFy As Boolean
    ''' <summary>
    ''' mFy is in MPa: it is printed with the MPa unit and must lie above 100 and up to 800 when
    ''' user-entered.
    ''' </summary>
    Private mFy, mFu As Double
    ''' <summary>
    ''' Passed to cSteelYield as the grade for the Fy lookup, and printed beside Fy whenever the
    ''' lookup is used.
    ''' </summary>
    Private mGrade As String
    '=========================
    Private mCmLT As Double
    ''' <summary>
    ''' Equivalent moment factors about y-y and z-z. They are passed to mCC and echoed on the
    ''' printed results and the Word report.
    ''' </summary>
    Private mCmy As Double, mCmz As Double
    ''' <summary>
    ''' CheckInputData rejects any C1 of 0.5 or less, and that stops the whole recalculation before
    ''' mCC is built.
    ''' </summary>
    Private mC1LTB As Double, mC2LTB As Double
    ''' <summary>
    ''' Passed straight to mCC as kcLTB and shown on the report as kc.
    ''' </summary>
    Private mkcLTB As Double
    ''' <summary>
    ''' Passed to mCC as kLTB; it is not otherwise read here.
    ''' </summary>
    Private mkLTB As Double
    '---------------------
    '  Buckling lengths
    Private mLb As Double
    ''' <summary>
    ''' Column buckling lengths per axis plus the torsional-flexural length. The two axis lengths
    ''' are also divided by the section radii of gyration for the slenderness warnings and
    ''' printouts.
    ''' </summary>
    Private mLcolMajor As Double, mLcolMinor As Double, mLcolTorFlex As Double
    '---------------------
    '  Steel thickness
    Private mSteelThicknesscode As String
    ''' <summary>
    ''' Handed to mCC as Use_6_3_2_2__4_LTB.
    ''' </summary>
    Private mIs_Use_6322_4 As Boolean = False
    ''' <summary>
    ''' Handed to mCC as Use_6_3_1_2__4_COL.
    ''' </summary>
    Private mIs_Use_6312_4 As Boolean = False
    '---------------------
    '  Loads
    Private mNed As Double, mMyed As Double, mMzed As Double, mVed As Double, mVyEd As Double
    ''' <summary>
    ''' mWelded also decides mS.Fabricated, which the reports turn into the words "welded" or
    ''' "rolled".
    ''' </summary>
    Private mRolled As Boolean, mWelded As Boolean
    Private mFr As Double

    '=================================================================================
    '   Output
    '---------------------
    '  Design resistances
    '  Fully factored steel design resistances
    Private mWebStiffCentres As Double
    ''' <summary>
    ''' Partial factors and the neta factor handed to mCC. The reports print the values read back
    ''' from mCC, not these fields.
    ''' </summary>
    Private mGammaM0 As Double, mGammaM1 As Double, mGammaMj As Double, mNeta As Double
    ''' <summary>
    ''' Lateral-torsional buckling imperfection factors for the four curves, passed to mCC
    ''' unchanged.
    ''' </summary>
    Private mAlphaLT_a As Double, mAlphaLT_b As Double, mAlphaLT_c As Double, mAlphaLT_d As Double
    ''' <summary>
    ''' Emptied after the C1 check passes and refilled from mCC.CalcDetails once CodeCheck has run.
    ''' If the Fy checks stop the run, it stays empty. DataDisplayContents shows it in an editor
    ''' window.
    ''' </summary>
    Private mCalcDetails As String
    ''' <summary>
    ''' Set by DisplayCodeCheckResults, or by the alternative routine, from the interaction ratios.
    ''' The printed and Word reports use it for the final "Section O.K." or "Section fails" line
    ''' without recomputing it.
    ''' </summary>
    Private mCodeCheckPassed As Boolean
    ''' <summary>
    ''' Rebuilt as a new Collection on each results display. It holds cInteractionRatio items keyed
    ''' by description, and InteractionRatios hands out this same instance. It is Nothing until
    ''' results have been displayed once with a nonzero load.
    ''' </summary>
    Private mcolIRs As Collection
    Private mShearBucklingCheckRequired As Boolean
    Private mLTBcheckNotRequired As Boolean = False
    Private mColBucklingNotRequired As Boolean = False
    ''' <summary>
    ''' The Greek sigma character, used to build a stress label in the alternative results layout.
    ''' </summary>
    Private mchrSigma As String = ChrW(&H3C3)
    Private mFooter1 As String, mFooter2 As String, mFooter3 As String
    ''' <summary>
    ''' Passed to cSteelYield as the output unit system for the Fy lookup.
    ''' </summary>
    Const mUnits As String = "UK"

    ''' <summary>
    ''' Fixed identifier of the code check this class runs, so callers can tell which checker
    ''' produced a result.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed() As String
        Get
            CodeCheckUsed = "EC3_2005"
        End Get
    End Property
    ''' <summary>
    ''' The match ignores case: "codedata" and "CODEDATA" both open the detailed calculation text in
    ''' a new editor window. "REVISIONRECORD" and any other value do nothing.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal Value As String)
            Select Case UCase(Value)
            Case "REVISIONRECORD"
            Case "CODEDATA"
                DisplayData(mCalcDetails, "Code check detail calculations")
            Case Else
            End Select
        End Set
    End Property
    '===========================================================
    '  Get/set RegisteredUser
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get

        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    ' Return Interaction Ratios
    Public ReadOnly Property InteractionRatios() As Collection
        Get
            InteractionRatios = mcolIRs
        End Get
    End Property
    '===========================================================
    Public WriteOnly Property CodeCheckClassError() As String
        Set(ByVal Value As String)
            mHaveClassInputError = Value
        End Set
    End Property
    ''' <summary>
    ''' After a recalculation in grade mode this is the looked-up value, not the one passed to
    ''' InputData.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Double
        '===========================================================
        ' Steel Yield
        Get
            YieldStress = mFy
        End Get
    End Property

    ''' <summary>
    ''' Lets a caller lay the load block onto its own page; y is advanced past the rows drawn so the
    ''' next block can follow directly.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintLoadData(e, y)
    End Sub
    ''' <summary>
    ''' Same contract as PrintDesignLoads, but for the section data block, and y comes back
    ''' advanced.
    ''' </summary>
    Public Sub PrintSectionProperties(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintSectionData(e, y)
    End Sub
    ''' <summary>
    ''' Draws the factor, shear, cross-section and load combination lines plus the pass or fail
    ''' verdict, advancing y.
    ''' </summary>
    Public Sub PrintcodeCheckInteractionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintcodeCheckResults(e, y)
    End Sub
    ''' <summary>
    ''' Opens a new non-modal editor window on each call, so repeated requests open several windows.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)

        Dim fr As New frmMainTextEditor
        fr.Text = caption_
        fr.rtbDoc.Text = txt
        fr.Show()

    End Sub
    ''' <summary>
    ''' Copies every argument into its field and then calls RecalculateAll, so each call checks the
    ''' input, runs the code check and refreshes frmMain immediately. Loads arrive in kN and kNm.
    ''' Nsd, MySd, MzSd and VSd are stored as mNed, mMyed, mMzed and mVed, and LcolTorsion becomes
    ''' mLcolTorFlex.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Double, ByVal Grade As String, ByVal cMlt As Double, ByVal Cmy As Double, ByVal Cmz As Double, ByVal Rolled As Boolean, ByVal Welded As Boolean, ByVal Lb As Double, ByVal Lcolmajor As Double, ByVal Lcolminor As Double, ByVal LcolTorsion As Double, ByVal Nsd As Double, ByVal MySd As Double, ByVal MzSd As Double, ByVal VSd As Double, ByVal VyEd As Double, ByVal C1LTB As Double, ByVal C2LTB As Double, ByVal kcLTB As Double, ByVal kLTB As Double, ByVal GammaM0 As Double, ByVal GammaM1 As Double, ByVal Neta As Double, ByVal aLT_a As Double, ByVal aLT_b As Double, ByVal aLT_c As Double, ByVal aLT_d As Double, ByVal SteelThicknessCode As String, ByVal Use_6312_4 As Boolean, ByVal Use_6322_4 As Boolean)

        mS = SectionObject

        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCmLT = cMlt
        mCmy = Cmy
        mCmz = Cmz
        mRolled = Rolled
        mWelded = Welded
        mLb = Lb
        mLcolMajor = Lcolmajor
        mLcolMinor = Lcolminor
        mLcolTorFlex = LcolTorsion
        mNed = Nsd
        mMyed = MySd
        mMzed = MzSd
        mVed = VSd
        mVyEd = VyEd
        mC1LTB = C1LTB
        mC2LTB = C2LTB
        mkcLTB = kcLTB
        mkLTB = kLTB
        mGammaM0 = GammaM0
        mGammaM1 = GammaM1
        mNeta = Neta
        mAlphaLT_a = aLT_a
        mAlphaLT_b = aLT_b
        mAlphaLT_c = aLT_c
        mAlphaLT_d = aLT_d
        mSteelThicknesscode = SteelThicknessCode
        mIs_Use_6312_4 = Use_6312_4
        mIs_Use_6322_4 = Use_6322_4
        ' Runs last so the check sees the full set of new inputs rather than a mix of old and new
        ' values.
        RecalculateAll()
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so every member access here is late-bound and is resolved at run
    ''' time against the object actually passed.
    ''' </summary>
    Private Sub ClearWarningMessage(ByRef lbl)
        lbl.BackColor = System.Drawing.SystemColors.Control
        lbl.ForeColor = System.Drawing.Color.Black
        lbl.Caption = ""
        lbl.Visible = False

    End Sub
    ''' <summary>
    ''' Shows the label with a yellow background and the given text. The fore colour is left as it
    ''' was.
    ''' </summary>
    Private Sub ShowWarning(ByRef lbl As System.Windows.Forms.Label, ByRef s As String)

        lbl.Visible = True

        lbl.BackColor = System.Drawing.Color.FromArgb(255, 255, 0)       'yellow
        lbl.Text = s
    End Sub
    ''' <summary>
    ''' Refreshes frmMain after mCC.CodeCheck has run. Section data goes first, then warnings, then
    ''' the result rows, then the capacity and section class labels that are read directly from mCC.
    ''' </summary>
    Private Sub DisplayResults()

        DisplaySectionData()

        DisplayWarnings()
        ' Axial load, moments and shears count in either sign. If all of them are zero, the
        ' result rows, mcolIRs and mCodeCheckPassed are not rebuilt and keep whatever the
        ' previous run left.
        If Math.Abs(mNed) > 0 Or Math.Abs(mMyed) > 0 Or Math.Abs(mMzed) > 0 Or Math.Abs(mVed) > 0 Or Math.Abs(mVyEd) > 0 Then
            DisplayCodeCheckResults()
        End If

        ' Uses the default form instance, so every label written here belongs to the single main
        ' window.
        Dim thefrm As frmMain = My.Forms.frmMain

        ' Pushes the Fy actually used back to the form, which matters when the thickness lookup
        ' replaced the entered value.
        thefrm.Fyield = mFy

        thefrm.lblCapacities.Visible = True
        thefrm.CapacitiesSecondLabel.Visible = True
        ' Section classes about each axis and the class the check used, as mCC reports them.
        thefrm.lbl_add_data_1.Text = "Section class.y-y = " & mCC.SectionClassMajor
        thefrm.lbl_add_data_2.Text = "Section class.z-z = " & mCC.SectionClassMinor
        thefrm.lbl_add_data_3.Text = "Section class.used = " & mCC.SectionClassUsed
        thefrm.lbl_add_data_4.Text = "Section elastic stresses"
        ' Elastic stresses from mCC, rounded to two decimals; for example 123.456 shows as
        ' "123.46".
        thefrm.lbl_add_data_5.Text = " axial = " & Format(mCC.ElasticStress_fax, "0.00")
        thefrm.lbl_add_data_6.Text = " bend y-y = " & Format(mCC.ElasticStress_fby, "0.00")
        thefrm.lbl_add_data_7.Text = " bend z-z = " & Format(mCC.ElasticStress_fbz, "0.00")
        thefrm.lbl_add_data_8.Text = " shear z  = " & Format(mCC.ElasticStress_fv, "0.00")
        thefrm.lbl_add_data_9.Text = " shear y  = " & Format(mCC.ElasticStress_fv_Y, "0.00")


        ' Design resistances as mCC reports them, in kN and kNm. The printed page adds the plastic
        ' moments, which the form does not show.
        thefrm.lblSecRd_1.Text = "Nt.Rd = " & Format(mCC.NtRd, "0.00")
        thefrm.lblSecRd_2.Text = "Nby.Rd = " & Format(mCC.NbyRd, "0.00")
        thefrm.lblSecRd_3.Text = "Nbz.Rd = " & Format(mCC.NbzRd, "0.00")

        thefrm.lblSecRd_4.Text = "Mcy.Rd = " & Format(mCC.McyRd, "0.00")
        thefrm.lblSecRd_5.Text = "Mcz.Rd = " & Format(mCC.MczRd, "0.00")

        thefrm.lblSecRd_6.Text = "Mby.Rd = " & Format(mCC.MbyRd, "0.00")


        thefrm.lblSecRd_7.Text = "Vz.Rd = " & (Format(mCC.VczRd, "0.00"))
        thefrm.lblSecRd_8.Text = "Vy.Rd = " & (Format(mCC.VcyRd, "0.00"))
        ' The ninth slot has no resistance assigned, so it is blanked to clear any text left from
        ' earlier content.
        thefrm.lblSecRd_9.Text = ""
    End Sub
    ''' <summary>
    ''' Clears both lists, then adds mCC's errors and beeps once if there are any, then adds mCC's
    ''' warnings. Last it adds a slenderness warning for each axis whose buckling length over radius
    ''' of gyration exceeds 180. Example: a 6000 length over a radius of 30 gives 200, so "Ly/iy =
    ''' 200 &gt; 180" is listed.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim EstimatedLb_y As Double, EstimatedLb_z As Double, c As Double
        ' Only the declared type matters: the For Each loops below reassign msg to each item of
        ' mCC's collections.
        Dim msg As New cMessage
        ' The New instance is discarded at once, because colMessages is reassigned to mCC's error
        ' and then warning collection.
        Dim colMessages As New Collection

        With My.Forms.frmMain
            DisplayListWarning(.lstWarnings, "CLEAR")
            DisplayListError(.lstErrors, "CLEAR")

            colMessages = mCC.ErrorsCollection
            For Each msg In colMessages
                DisplayListError(.lstErrors, msg.Message)
            Next
            ' One beep per refresh however many errors exist; warnings alone make no sound.
            If colMessages.Count > 0 Then Beep()

            colMessages = mCC.WarningsCollection
            For Each msg In colMessages
                DisplayListWarning(.lstWarnings, msg.Message)
            Next

            ' The same limit of 180 is applied to both axes.
            c = CDbl(180)

            If mLcolMajor / mS.rmajor > c Then
                DisplayListWarning(.lstWarnings, "Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0") & " > " & CStr(c))
            End If

            c = CDbl(180)

            If mLcolMinor / mS.rminor > c Then
                DisplayListWarning(.lstWarnings, "Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0") & " > " & CStr(c))
            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes the section name, grade and the Fy held by mCC, shows the one picture that matches
    ''' mS.Shape, then the plate dimensions and the section properties.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim k1 As String, k2 As String, stg As String
        ' Scientific format with two integer digits: 12345 shows as "12.35E+03".
        Dim sfmt As String = "00.00E+00"

        With My.Forms.frmMain
            .lblsection.Text = mS.ID
            .lblGrade.Text = mGrade
            .lbl_Fy.Text = Format(mCC.Fy, "0")
            ' All four pictures are hidden first. A shape other than "I", "[", "[]" or "O"
            ' therefore shows no picture.
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False

            Select Case mS.Shape
                Case "I"
                    .imgShape_0.Visible = True
                Case "["
                    .imgShape_1.Visible = True
                Case "[]"
                    .imgShape_2.Visible = True
                Case "O"
                    .imgShape_3.Visible = True
            End Select


            .lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
            .lbl_sec_data_16.Text = "Wel"
            .lbl_sec_data_17.Text = "Wpl"
            ' A circular section shows only its diameter, its wall thickness (held in tweb) and
            ' D/t. The fourth dimension label is not written in this branch and keeps its earlier
            ' text.
            If mS.Shape = "O" Then
                stg = "D = " & mS.Depth
                .lbl_sec_data_1.Text = stg

                stg = "t = " & mS.tweb
                .lbl_sec_data_2.Text = stg
                ' D/t with one decimal; for example 168.3 / 6.3 shows as "26.7".
                stg = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")
                .lbl_sec_data_3.Text = stg
            Else
                stg = "D = " & mS.Depth
                .lbl_sec_data_1.Text = stg

                stg = "B = " & mS.Bflange
                .lbl_sec_data_2.Text = stg
                stg = "T = " & mS.Tflange
                .lbl_sec_data_3.Text = stg
                stg = "tw = " & mS.tweb
                .lbl_sec_data_4.Text = stg


            End If

            stg = "Area = " & Format(mS.Area, sfmt)
            .lbl_sec_data_5.Text = stg

            ' The section's x-x properties are shown as the y-y axis and its y-y properties as the
            ' z-z axis, the axis names used throughout this check.
            stg = "Iy = " & Format(mS.Ixx, sfmt)
            .lbl_sec_data_6.Text = stg

            stg = "Iz = " & Format(mS.Iyy, sfmt)
            .lbl_sec_data_7.Text = stg

            ' Only the prefix differs between shapes; both branches show the same rxx and ryy
            ' values.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                k1 = "iy = "
                k2 = "iz = "
                stg = k1 & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = stg

                stg = k2 & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = stg
            Else
                k1 = "ry = "
                k2 = "rz = "
                stg = k1 & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = stg

                stg = k2 & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = stg
            End If

            ' Area in mm² times a steel density of 7850 kg/m³, divided by 10^6 to give kg/m. For
            ' example, 6000 mm² gives 47.1 kg/m.
            stg = "section weight = " & Format(mS.Area * 7850 / (1000 ^ 2), "######.0") & " kg/m"
            .lbl_sec_data_13.Text = stg


            ' Elastic moduli Zxx and Zyy fill the "Wel" row; plastic moduli Sxx and Syy fill the
            ' "Wpl" row.
            stg = Format(mS.Zxx, sfmt)
            .lbl_sec_data_11.Text = stg


            stg = Format(mS.Zyy, sfmt)
            .lbl_sec_data_12.Text = stg


            stg = Format(mS.Sxx, sfmt)
            .lbl_sec_data_14.Text = stg

            stg = Format(mS.Syy, sfmt)
            .lbl_sec_data_15.Text = stg


        End With


    End Sub
    ''' <summary>
    ''' Writes both shear ratios with their pass markers. A ratio of 1.00 still passes, because
    ''' PassFail fails only values above 1.
    ''' </summary>
    Private Sub DisplayShear()

        With My.Forms.frmMain

            .lbl_res_0.Text = "6.2.6 Shear"
            .lbl_res_1.Text = "Vz.Ed / Vz.Rd = "
            .lbl_res_2.Text = Format(mCC.ir6_17_Z, "0.00")
            PassFail(.lblPass_Fail_0, mCC.ir6_17_Z)

            .lbl_res_3.Text = "Vy.Ed / Vy.Rd = "
            .lblVy_IR.Text = Format(mCC.ir6_17_Y, "0.00")
            PassFail(.lblPass_Fail_Vy, mCC.ir6_17_Y)

        End With

    End Sub
    ''' <summary>
    ''' Chooses the cross-section check by section class and adds its ratio to mcolIRs. Classes 1
    ''' and 2 use the three-part sum (6.2). Classes 3 and 4 both use mCC.ir21 but carry different
    ''' clause labels and keys. Any other class value adds nothing and leaves these labels
    ''' unchanged.
    ''' </summary>
    Private Sub Display_621()
        Dim IR As Double

        With My.Forms.frmMain

            Select Case mS.SectionClass
                Case 1, 2
                    ' For example, 0.30 + 0.40 + 0.20 = 0.90, which passes.
                    IR = mCC.ir1 + mCC.ir2 + mCC.ir3
                    AddInteractionRatio(mcolIRs, "6.2.1", IR, "(6.2)")

                    .lbl_res_4.Text = "6.2.1 General"
                    .lbl_res_5.Text = "(6.2) Local yield, conservative approximation"

                    .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                    .lbl_res_9.Text = Format(IR, "0.00")

                    PassFail(.lblPass_Fail_1, IR)

                Case 3
                    IR = mCC.ir21
                    AddInteractionRatio(mcolIRs, "6.2.9.2", IR, "(6.42)")

                    .lbl_res_4.Text = ""
                    .lbl_res_5.Text = "6.2.9.2 Class 3 section (6.42) "
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = ""
                    .lbl_res_8.Text = Format(mCC.ir21, "0.00") & " = "
                    .lbl_res_9.Text = Format(IR, "0.00")
                    PassFail(.lblPass_Fail_1, IR)

                Case 4
                    IR = mCC.ir21
                    AddInteractionRatio(mcolIRs, "6.2.9.3", IR, "(6.43)")

                    .lbl_res_4.Text = ""
                    .lbl_res_5.Text = "6.2.9.3 Class 4 section (6.43) "
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = ""
                    .lbl_res_8.Text = Format(mCC.ir21, "0.00") & " = "
                    .lbl_res_9.Text = Format(IR, "0.00")
                    PassFail(.lblPass_Fail_1, IR)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the result rows on frmMain from mCC's load combination code. Each case writes its
    ''' rows and sets IR1, and the member buckling cases also set IR2. Only the buckling and
    ''' compression cases add entries to mcolIRs beyond the cross-section check that Display_621
    ''' adds.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()
        Dim IR1 As Double, IR2 As Double
        Dim LC As Integer, LCdesc As String

        ' A new collection each run keeps the keys from the last run from colliding, because
        ' AddInteractionRatio keys items by description and a duplicate key raises an error.
        mcolIRs = New Collection

        LC = mCC.LoadCombination
        LCdesc = mCC.LoadCombinationDescription

        With My.Forms.frmMain

            DisplayShear()
            Display_621()

            ' A code not listed here writes no combination rows and leaves IR1 and IR2 at zero, so
            ' only the shear and cross-section checks decide the result.
            Select Case LC
                Case 20 ' biaxial bending and axial
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.5) + (6.12Y) + (6.12Z)"
                    ' Example: 0.20 + 0.50 + 0.10 = 0.80, which passes.
                    IR1 = mCC.ir6_5 + mCC.ir6_12_Y + mCC.ir6_12_Z
                    .lbl_res_12.Text = mCC.ir6_5.ToString("0.00")
                    .lbl_res_13.Text = mCC.ir6_12_Y.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 21 ' biaxial bending no axial
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.12Y) + (6.12Z)"
                    IR1 = mCC.ir6_12_Y + mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir6_12_Y.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 1  '  uniaxial bending and axial about z-z
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.5) + (6.54) + (6.12Z)"
                    IR1 = mCC.ir6_5 + mCC.ir6_54 + mCC.ir6_12_Z
                    .lbl_res_12.Text = mCC.ir6_5.ToString("0.00") & " +"
                    .lbl_res_13.Text = mCC.ir6_54.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 2  ' uniaxial bending only
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.41)"
                    ' Equation (6.41) shown as the sum of two parts, mCC.ir21 and mCC.ir22.
                    IR1 = mCC.ir21 + mCC.ir22
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir21.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir22.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)
                Case 3  ' axial only
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.5)"
                    IR1 = mCC.ir6_5
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = " Nt.Ed/"
                    .lbl_res_14.Text = "Nt.Rd"
                    .lbl_res_15.Text = " = " & Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)
                ' Both member buckling interaction lines are written to the lower rows. Rows 10 to
                ' 15 are not touched by this case and keep their previous text.
                Case 4, 5

                    IR1 = mCC.ir4 + mCC.ir5 + mCC.ir6
                    AddInteractionRatio(mcolIRs, "6.3.3 1", IR1, "(6.61)")
                    .lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
                    .lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
                    .lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
                    .lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
                    .lbl_res_20.Text = Format(IR1, "0.00")

                    PassFail(.lblPass_Fail_3, IR1)

                    IR2 = mCC.ir7 + mCC.ir8 + mCC.IR9
                    AddInteractionRatio(mcolIRs, "6.3.3 2", IR2, "(6.62)")
                    .lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
                    .lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
                    .lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
                    .lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
                    .lbl_res_25.Text = Format(IR2, "0.00")
                    PassFail(.lblPass_Fail_4, IR2)

                    ' Folds the worse of the two lines into IR1. For example, 0.85 and 0.92 give
                    ' 0.92. IR2 is still tested separately in the pass decision.
                    IR1 = Math.Max(IR1, IR2)

                Case 6, 7
                    ' When mCC requires column buckling, both axes are checked by (6.46).
                    ' Otherwise only the cross-section compression ratio (6.9) is shown, and IR2
                    ' stays zero.
                    If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired = True Then

                        IR1 = mCC.ir6_46_Y
                        AddInteractionRatio(mcolIRs, "6.46Y", IR1, "(6.46)")

                        .lbl_res_16.Text = "6.3.1.1 Compression (6.46)"
                        .lbl_res_17.Text = ""
                        .lbl_res_18.Text = "N.Ed /"
                        .lbl_res_19.Text = "Ncy.Rd"
                        .lbl_res_20.Text = " = " & IR1.ToString("0.00")
                        PassFail(.lblPass_Fail_3, IR1)

                        IR2 = mCC.ir6_46_Z
                        AddInteractionRatio(mcolIRs, "6.46Z", IR2, "(6.46Z)")
                        .lbl_res_21.Text = "6.3.1.1 Compression (6.46)"
                        .lbl_res_22.Text = ""
                        .lbl_res_23.Text = "N.Ed /"
                        .lbl_res_24.Text = "Ncz.Rd="
                        .lbl_res_25.Text = " = " & Format(IR2, "0.00")
                        PassFail(.lblPass_Fail_4, IR2)

                        IR1 = Math.Max(IR1, IR2)
                    Else
                        IR1 = mCC.ir6_9

                        AddInteractionRatio(mcolIRs, "6.9", IR1, "(6.9)")

                        .lbl_res_16.Text = "6.2.4 Compression (6.9)"
                        .lbl_res_17.Text = ""
                        .lbl_res_18.Text = "N.Ed /"
                        .lbl_res_19.Text = "N.Rd"
                        .lbl_res_20.Text = " = " & Format(IR1, "0.00")
                        PassFail(.lblPass_Fail_3, IR1)

                    End If
                ' Lateral-torsional buckling ratio plus minor-axis bending ratio, added.
                Case 8
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.54) + (6.12Z)"
                    IR1 = mCC.ir6_54 + mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir6_54.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 9
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.41)"
                    IR1 = mCC.ir21 + mCC.ir22
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir21.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir22.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                ' Single-term cases: lateral-torsional buckling only, or bending about z-z only
                ' (case 11), or about y-y only (case 12).
                Case 10
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.54)"
                    IR1 = mCC.ir6_54
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "M.Ed/"
                    .lbl_res_14.Text = "Mb.Rd"
                    .lbl_res_15.Text = " = " & Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 11
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.12)"
                    IR1 = mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "Mz.Ed/"
                    .lbl_res_14.Text = "Mcz.Rd"
                    .lbl_res_15.Text = " = " & Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)

                Case 12
                    .lbl_res_10.Text = LCdesc
                    .lbl_res_11.Text = "(6.12)"
                    IR1 = mCC.ir6_12_Y
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "My.Ed/"
                    .lbl_res_14.Text = "Mcy.Rd"
                    .lbl_res_15.Text = " = " & Format(IR1, "0.00")
                    PassFail(.lblPass_Fail_2, IR1)
            End Select
        End With

        ' IR1 and IR2 start at zero on every call. Load cases that set only IR1 leave IR2 at zero,
        ' so IR1 alone decides them. Both shear ratios must also be within 1. Class 1 and 2
        ' sections must keep the (6.2) local yield sum within 1, and class 3 and 4 sections must
        ' keep mCC.ir21 within 1, the cross-section check shown by Display_621, before the run
        ' counts as passed.
        If IR1 <= 1 And IR2 <= 1 And mCC.ir6_17_Z <= 1 And mCC.ir6_17_Y <= 1 Then
            If mS.SectionClass <= 2 Then
                mCodeCheckPassed = (mCC.ir1 + mCC.ir2 + mCC.ir3 <= 1)

            Else
                If mCC.ir21 <= 1 Then
                    mCodeCheckPassed = True
                Else
                    mCodeCheckPassed = False

                End If

            End If
        Else
            mCodeCheckPassed = False

        End If
    End Sub
    ''' <summary>
    ''' An alternative results layout that branches on the sign of mNed instead of on mCC's load
    ''' combination code. Negative means tension, zero depends on shape and class, and positive adds
    ''' the 6.3.3 member checks. It sets mCodeCheckPassed from its own five ratios.
    ''' </summary>
    Private Sub DisplayCodeCheckResults_old()
        Dim ir1 As Double = 0
        Dim ir2 As Double = 0
        Dim ir3 As Double = 0
        Dim ir4 As Double = 0
        Dim ir5 As Double = 0
        Dim Vratio As Double = 0

        Dim IRvy As Double = 0

        mcolIRs = New Collection

        Dim e As frmMain = My.Forms.frmMain

        e.lbl_res_0.Text = "6.2.6 Shear"
        e.lbl_res_1.Text = "Vz.Ed / Vz.Rd = "
        e.lbl_res_2.Text = Format(mCC.ir6_17_Z, "0.00")

        Vratio = mCC.ir6_17_Z
        PassFail(e.lblPass_Fail_0, Vratio)


        e.lbl_res_3.Text = "Vy.Ed / Vy.Rd = "
        e.lblVy_IR.Text = Format(mCC.ir6_17_Y, "0.00")
        IRvy = mCC.ir6_17_Y
        PassFail(e.lblPass_Fail_Vy, IRvy)

        '------------------------------
        If mNed < 0 Then
            ir1 = mCC.ir1 + mCC.ir2 + mCC.ir3
            AddInteractionRatio(mcolIRs, "6.2.1", ir1, "(6.2)")

            e.lbl_res_4.Text = "6.2.1 General"
            e.lbl_res_5.Text = "(6.2) Local yield"

            e.lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
            e.lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
            e.lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
            e.lbl_res_9.Text = Format(ir1, "0.00")

            PassFail(e.lblPass_Fail_1, ir1)

            e.lbl_res_10.Text = "6.2.3  Tension"
            e.lbl_res_11.Text = "(6.5)"

            ir2 = mCC.ir6_5
            AddInteractionRatio(mcolIRs, "6.2.3", ir2, "(6.5)")

            e.lbl_res_12.Text = " N.Ed / "
            e.lbl_res_13.Text = "Nt.Rd"
            e.lbl_res_14.Text = ""
            e.lbl_res_15.Text = Format(ir2, "0.00")
            PassFail(e.lblPass_Fail_2, ir2)

            e.lbl_res_16.Text = "6.2.9 Bending and axial force. (" & mCC.EqYield & ")"
            ir3 = mCC.ir21 + mCC.ir22 + mCC.ir23
            AddInteractionRatio(mcolIRs, "6.2.9", ir3, "(6.41)")

            If mCC.EqYield = "6.41" Then
                e.lbl_res_17.Text = Format(mCC.ir21, "0.00") & " + "
                e.lbl_res_18.Text = Format(mCC.ir22, "0.00") & " = "
                e.lbl_res_20.Text = Format(ir3, "0.00")
            Else
                e.lbl_res_17.Text = "fx.Ed / Fy"
                e.lbl_res_18.Text = ""
                e.lbl_res_19.Text = " = "
                e.lbl_res_20.Text = Format(mCC.ir21, "0.00")


            End If
            PassFail(e.lblPass_Fail_3, mCC.ir21)

        ElseIf mNed = 0 Then
            If mS.Shape = "[]" Or mS.Shape = "O" Then
                If mS.SectionClass <= 2 Then

                    ir1 = mCC.ir1 + mCC.ir2 + mCC.ir3
                    AddInteractionRatio(mcolIRs, "6.2.1", ir1, "(6.2)")

                    e.lbl_res_4.Text = "6.2.1 General"
                    e.lbl_res_5.Text = "(6.2) Local yield"

                    e.lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                    e.lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                    e.lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                    e.lbl_res_9.Text = Format(ir1, "0.00")
                    PassFail(e.lblPass_Fail_1, ir1)

                    ir3 = mCC.ir21 + mCC.ir22
                    AddInteractionRatio(mcolIRs, "6.2.9", ir3, "(6.41)")

                    e.lbl_res_10.Text = "6.2.9  Bending and axial"
                    e.lbl_res_11.Text = "(6.41)"

                    e.lbl_res_13.Text = Format(mCC.ir21, "0.00") & " + "
                    e.lbl_res_14.Text = Format(mCC.ir22, "0.00") & " = "
                    e.lbl_res_15.Text = Format(ir3, "0.00")

                    PassFail(e.lblPass_Fail_2, ir3)


                Else
                    If mS.SectionClass = 3 Then
                        ir1 = mCC.ir1 + mCC.ir2 + mCC.ir3
                        AddInteractionRatio(mcolIRs, "6.2.1", ir1, "(6.2)")

                        e.lbl_res_4.Text = "6.2.1 General"
                        e.lbl_res_5.Text = "(6.2) Local yield"

                        e.lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                        e.lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                        e.lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                        e.lbl_res_9.Text = Format(ir1, "0.00")
                        PassFail(e.lblPass_Fail_1, ir1)

                        ir3 = mCC.ir21
                        AddInteractionRatio(mcolIRs, "6.2.9", ir3, "(6.42)")

                        e.lbl_res_10.Text = "6.2.9  Bending and axial (class 3)"
                        e.lbl_res_11.Text = "(6.42)"
                        e.lbl_res_12.Text = ""
                        e.lbl_res_13.Text = mchrSigma & "x.Ed /"
                        e.lbl_res_14.Text = " fy = "
                        e.lbl_res_15.Text = Format(ir3, "0.00")
                        PassFail(e.lblPass_Fail_2, ir3)
                    Else
                        ir3 = mCC.ir21 + mCC.ir22 + mCC.ir23
                        AddInteractionRatio(mcolIRs, "6.2.9", ir3, "(6.44)")

                        e.lbl_res_10.Text = "6.2.9  Bending and axial  (class 4)"
                        e.lbl_res_11.Text = "(6.44)"
                        e.lbl_res_12.Text = mCC.ir21.ToString("0.00") & " + "
                        e.lbl_res_13.Text = mCC.ir22.ToString("0.00") & " + "
                        e.lbl_res_14.Text = mCC.ir23.ToString("0.00") & " = "
                        e.lbl_res_15.Text = Format(ir3, "0.00")
                        PassFail(e.lblPass_Fail_2, ir3)
                    End If
                End If
            Else
                ir1 = mCC.ir1 + mCC.ir2 + mCC.ir3
                AddInteractionRatio(mcolIRs, "6.2.1", ir1, "(6.2)")

                e.lbl_res_4.Text = "6.2.1 General"
                e.lbl_res_5.Text = "(6.2) Local yield"

                e.lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                e.lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                e.lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                e.lbl_res_9.Text = Format(ir1, "0.00")
                PassFail(e.lblPass_Fail_1, ir1)

                ir4 = mCC.ir4 + mCC.ir5 + mCC.ir6
                AddInteractionRatio(mcolIRs, "6.3.3 1", ir4, "(6.61)")
                e.lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
                e.lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
                e.lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
                e.lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
                e.lbl_res_20.Text = Format(ir4, "0.00")
                PassFail(e.lblPass_Fail_3, ir4)

                ir5 = mCC.ir7 + mCC.ir8 + mCC.IR9
                AddInteractionRatio(mcolIRs, "6.3.3 2", ir5, "(6.62)")
                e.lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
                e.lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
                e.lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
                e.lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
                e.lbl_res_25.Text = Format(ir5, "0.00")
                PassFail(e.lblPass_Fail_4, ir5)
            End If
        Else
            ir1 = mCC.ir1 + mCC.ir2 + mCC.ir3
            AddInteractionRatio(mcolIRs, "6.2.1", ir1, "(6.2)")

            e.lbl_res_4.Text = "6.2.1 General"
            e.lbl_res_5.Text = "(6.2) Local yield"

            e.lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
            e.lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
            e.lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
            e.lbl_res_9.Text = Format(ir1, "0.00")
            PassFail(e.lblPass_Fail_1, ir1)

            e.lbl_res_10.Text = "6.2.9 Bending and axial force. "
            e.lbl_res_11.Text = "(" & mCC.EqYield & ")"

            ir3 = mCC.ir21 + mCC.ir22 + mCC.ir23
            AddInteractionRatio(mcolIRs, "6.2.9", ir3, "(6.41)")
            If mCC.EqYield = "6.41" Then

                e.lbl_res_13.Text = Format(mCC.ir21, "0.00") & " + "
                e.lbl_res_14.Text = Format(mCC.ir22, "0.00") & " = "
                e.lbl_res_15.Text = Format(ir3, "0.00")
            Else
                e.lbl_res_12.Text = Format(mCC.ir21, "0.00") & " + "
                e.lbl_res_13.Text = Format(mCC.ir22, "0.00") & " + "
                e.lbl_res_14.Text = Format(mCC.ir23, "0.00") & " = "
                e.lbl_res_15.Text = Format(ir3, "0.00")
            End If

            PassFail(e.lblPass_Fail_2, ir3)

            ir4 = mCC.ir4 + mCC.ir5 + mCC.ir6
            AddInteractionRatio(mcolIRs, "6.3.3 1", ir4, "(6.61)")
            e.lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
            e.lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
            e.lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
            e.lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
            e.lbl_res_20.Text = Format(ir4, "0.00")
            PassFail(e.lblPass_Fail_3, ir4)

            ir5 = mCC.ir7 + mCC.ir8 + mCC.IR9
            AddInteractionRatio(mcolIRs, "6.3.3 2", ir5, "(6.62)")
            e.lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
            e.lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
            e.lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
            e.lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
            e.lbl_res_25.Text = Format(ir5, "0.00")
            PassFail(e.lblPass_Fail_4, ir5)
        End If
        '------------------------------

        If ir1 <= 1 And ir3 <= 1 And ir4 <= 1 And ir5 <= 1 And ir2 <= 1 Then
            mCodeCheckPassed = True
        Else
            mCodeCheckPassed = False

        End If
    End Sub
    ''' <summary>
    ''' "CLEAR" in any letter case resets the label. Any other text replaces the label's content and
    ''' highlights it in yellow.
    ''' </summary>
    Private Sub DisplayErrorMessage(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Yellow
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

            lbl.Text = txt
        End If

    End Sub
    ''' <summary>
    ''' Unlike DisplayErrorMessage, this appends each text with a line break, so warnings build up
    ''' until a "CLEAR" call empties the label.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Yellow
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

            lbl.Text += txt & vbNewLine
        End If

    End Sub


    ''' <summary>
    ''' Clears the error list, then flags C1 values of 0.5 or less. For example, C1 = 0.5 is
    ''' rejected and C1 = 1.0 passes. A rejection makes RecalculateAll stop before mCC is rebuilt.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False
        DisplayListError(My.Forms.frmMain.lstErrors, "clear")

        If mC1LTB <= 0.5 Then

            DisplayListError(My.Forms.frmMain.lstErrors, "C1 is <= 0.5")
            DataError = True
            Beep()
        End If

    End Sub
    ''' <summary>
    ''' Validates the inputs, settles Fy, builds mCC, runs the check and refreshes the form, in that
    ''' order. Every early exit leaves mCC and the result rows from the previous run in place.
    ''' </summary>
    Public Sub RecalculateAll()
        Dim dataError As Boolean
        Dim oSteel As New cSteelYield
        Dim msg As String = ""
        '------------------------------------------------------
        ' EC3 General code check method
        '------------------------------------------------------
        'Clear Warning message
        DisplayListError(My.Forms.frmMain.lstErrors, "CLEAR")

        ' This check runs before mCalcDetails is emptied, so a C1 error keeps the previous detail
        ' text.
        CheckInputData(dataError)
        If dataError = True Then Exit Sub

        mCalcDetails = ""

        Dim emsg As String = ""
        If mIsUserFy = True Then
            ' 100 itself is rejected and 800 is accepted; 355, for example, passes.
            If mFy <= 100 Or mFy > 800 Then

                DisplayListError(My.Forms.frmMain.lstErrors, "Fy is < 100  or > 800")

                Exit Sub
            End If
        Else
            oSteel = New cSteelYield
            With oSteel
                .OutputUnits = mUnits
                .Grade = mGrade
                ' Converts an inch-based section in place before its thickness is read, so the
                ' lookup and every later step see the converted values.
                If mS.Units = "inch" Then mS.ConvertUnits(emsg)
                ' Flange thickness governs for open shapes and wall thickness for circular ones.
                If mS.Shape <> "O" Then
                    .thickness = mS.Tflange
                Else
                    .thickness = mS.tweb
                End If
                ' Maps the thickness code to the material standard name passed to the lookup. In
                ' the Case Else branch mFy keeps the value given to InputData, and the run goes on
                ' unless that value is zero.
                Select Case mSteelThicknesscode
                    Case "US"
                        mFy = .FyByMaterialCode("AISC")
                    Case "EN"
                        mFy = .FyByMaterialCode("EN10025")
                    Case "BS"
                        mFy = .FyByMaterialCode("BS5950_2000")
                    Case "NK"
                        mFy = .FyByMaterialCode("NORSOK")
                    Case Else
                        MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
                End Select
            End With ' oSteel
            ' A zero result means the lookup found no yield value for this grade and thickness, so
            ' the run stops and asks for a user Fy.
            If (mFy = 0.0) Then
                msg = "A steel thickness is greater then EN 10025-2:2019 Table 7." & vbNewLine & " Specify your design value of Fy in the User Fy input box"
                MsgBox(msg, MsgBoxStyle.Critical, "Steel thickness error")
                Exit Sub
            End If
        End If

        ' The engine must be created and loaded before CodeCheck, and CodeCheck must run before
        ' its details and ratios are read.
        CreateCodeCheckObject()


        mCC.CodeCheck()

        mCalcDetails = mCC.CalcDetails

        'Display results in form
        DisplayResults()

    End Sub
    ''' <summary>
    ''' Builds a fresh engine each time and loads every stored input into it. The only inputs
    ''' changed on the way are the loads, which are scaled to N and N.mm.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cEurocode3_2005

        ' Marks the section as fabricated for welded members. The reports later read this flag to
        ' print "welded" or "rolled".
        If mWelded Then
            mS.Fabricated = True
        Else
            mS.Fabricated = False
        End If


        With mCC
            ' Load c/s into object
            .Section = mS

            .Rolled = mRolled
            .Welded = mWelded

            ' Set material factors and buckling parameters in code check object
            .GammaM0 = mGammaM0
            .GammaM1 = mGammaM1


            .aLT_a = mAlphaLT_a
            .aLT_b = mAlphaLT_b
            .aLT_c = mAlphaLT_c
            .aLT_d = mAlphaLT_d

            '------------------------------------------------------
            ' EC3 User inputed effective lengths and design loads
            '------------------------------------------------------
            .Lb = mLb
            .LcolY = mLcolMajor
            .LcolZ = mLcolMinor
            .LcolTorsion = mLcolTorFlex

            ' Equivalent uniform bending factors
            .cMlt = mCmLT
            .Cmy = mCmy
            .Cmz = mCmz

            .C1LTB = mC1LTB
            .C2LTB = mC2LTB
            .kcLTB = mkcLTB

            .kLTB = mkLTB

            .Neta = mNeta

            ' Set user input design loads

            .Fy = mFy
            .Fu = mFu

            ' kN × 1000 gives N, and kNm × 10^6 gives N.mm; for example, 150 kNm becomes
            ' 150,000,000 N.mm.
            .Pdaxial = mNed * 1000 ' convert to N
            .MdMajor = mMyed * 1000 * 1000 ' convert to N.mm
            .MdMinor = mMzed * 1000 * 1000 ' convert to N.mm
            .VSd = mVed * 1000       ' convert to N
            .VyEd = mVyEd * 1000

            .Use_6_3_1_2__4_COL = mIs_Use_6312_4
            .Use_6_3_2_2__4_LTB = mIs_Use_6322_4

        End With


    End Sub
    ''' <summary>
    ''' Writes a plain text record: two header lines starting with "*", one section property per
    ''' line, then the lengths, the loads and Fy as "name = value" lines. OpenMode.Output replaces
    ''' any existing file of that name.
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)
        Dim filenum As Short

        filenum = FreeFile()
        FileOpen(filenum, fname, OpenMode.Output)

        Dim s As cSectionProperties = mS
        PrintLine(filenum, "* file = " & fname)
        PrintLine(filenum, "* data -EC3 ")

        PrintLine(filenum, s.ID)
        ' TAB(11) places the rolled flag from column 11 on the same line as the descriptor.
        PrintLine(filenum, s.Descriptor, TAB(11), mRolled)
        PrintLine(filenum, s.Shape)
        PrintLine(filenum, s.Depth)
        PrintLine(filenum, s.Bflange)
        PrintLine(filenum, s.Tflange)
        PrintLine(filenum, s.tweb)
        PrintLine(filenum, s.Area)
        PrintLine(filenum, s.Ixx)
        PrintLine(filenum, s.Iyy)
        PrintLine(filenum, s.Sxx)
        PrintLine(filenum, s.Syy)
        PrintLine(filenum, s.Jtorsion)
        PrintLine(filenum, s.Iwarping)
        ' Clears only the local reference; mS still points at the section.
        s = Nothing

        PrintLine(filenum, "Lb     = " & CStr(mLb))
        PrintLine(filenum, "Lyy    = " & CStr(mLcolMajor))
        PrintLine(filenum, "Lzz    = " & CStr(mLcolMinor))
        ' Written as a label with no value after it.
        PrintLine(filenum, "ASF    = ")

        PrintLine(filenum, "* loads ")
        PrintLine(filenum, "Nsd    = " & CStr(mNed))
        PrintLine(filenum, "MySd   = " & CStr(mMyed))
        PrintLine(filenum, "MzSd   = " & CStr(mMzed))
        PrintLine(filenum, "Vsd    = " & CStr(mVed))
        PrintLine(filenum, "Fy     = " & CStr(mFy))
        FileClose(filenum)

    End Sub

    ''' <summary>
    ''' If the print dialog is cancelled, nothing is printed. StandardPrintController prints without
    ''' the page progress dialog. The margins are in hundredths of an inch, and OriginAtMargins
    ''' moves the drawing origin to the margin corner.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As PrintDialog, ByVal dlgPrintPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim doc As New System.Drawing.Printing.PrintDocument
        Dim printController As System.Drawing.Printing.PrintController = New System.Drawing.Printing.StandardPrintController()
        doc.PrintController = printController

        'Set the printer to the selected printer in the print dialog box
        If dlgPrint.ShowDialog() = DialogResult.OK Then
            doc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            doc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            doc.OriginAtMargins = True
        Else
            doc = Nothing
            Exit Sub
        End If

        ' Set the event handler
        AddHandler doc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            dlgPrintPreview.Document = doc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = System.Windows.Forms.FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            doc.Print()

        End If

        RemoveHandler doc.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Renders the whole report on one page, because HasMorePages is never set. The header comes
    ''' first, and if it fails nothing else is drawn. The load, section, resistance and result
    ''' blocks then follow, each advancing Y, and the footer lines are drawn near the bottom margin.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '===================================================================
        Dim Y As Single
        '-------------------------------------------------------------------

        'Print the Header.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then
            Exit Sub
        End If

        ' Fixed start below the header block.
        Y = 170.0F

        ' Ten equal columns; C2 to C10 are the left edges of columns 2 to 10. For example, a
        ' margin width of 750 gives columns 75 wide and puts C6 at LeftM + 375.
        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Print the Title    
        e.Graphics.DrawString(mCC.Title, fmtBold, Brushes.Black, LeftM, Y)

        Y += rowHt
        PrintLoadData(e, Y)
        '=====================================================================
        PrintSectionData(e, Y)

        '=====================================================================
        PrintDesignResistances(e, Y)
        '---------------------------------------------------------------------
        ' Print IR results

        PrintcodeCheckResults(e, Y)


        Dim FooterHt As Single

        FooterHt = fmtHead.GetHeight(e.Graphics)
        ' Starts four rows above the bottom margin, so the three footer lines end one row clear of
        ' it.
        Y = e.MarginBounds.Bottom - 4 * FooterHt


        e.Graphics.DrawString(Footer1, fmtHead, Brushes.Black, e.MarginBounds.Left, Y)
        Y += FooterHt
        e.Graphics.DrawString(Footer2, fmtHead, Brushes.Black, e.MarginBounds.Left, Y)
        Y += FooterHt
        e.Graphics.DrawString(Footer3, fmtHead, Brushes.Black, e.MarginBounds.Left, Y)
        fmtHead.Dispose()
        fmtBold.Dispose()
    End Sub
    ''' <summary>
    ''' Resistances in kN and kNm, in three columns at LeftM, C3 and C6, followed by one blank row.
    ''' </summary>
    Private Sub PrintDesignResistances(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '===================================================================
        '------------------------------------------------------------------

        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        With e.Graphics
            .DrawString("Section Design Resistances   (kN, kNm)", fmtBold, Brushes.Black, LeftM, y)
            y += rowHt
            .DrawString("Nt.Rd   = " & Format(mCC.NtRd, "0.00"), fmtHead, Brushes.Black, LeftM, y)
            .DrawString("Nby.Rd  = " & Format(mCC.NbyRd, "0.00"), fmtHead, Brushes.Black, C3, y)
            .DrawString("Nbz.Rd  = " & Format(mCC.NbzRd, "0.00"), fmtHead, Brushes.Black, C6, y)
            y += rowHt


            .DrawString("Mply.Rd = " & Format(mCC.MplyRd, "0.00"), fmtHead, Brushes.Black, LeftM, y)
            .DrawString("Mplz.Rd = " & Format(mCC.MplzRd, "0.00"), fmtHead, Brushes.Black, C3, y)
            .DrawString("Mby.Rd  = " & Format(mCC.MbyRd, "0.00"), fmtHead, Brushes.Black, C6, y)
            y += rowHt

            .DrawString("Mcy.Rd  = " & Format(mCC.McyRd, "0.00"), fmtHead, Brushes.Black, LeftM, y)
            .DrawString("Mcz.Rd  = " & Format(mCC.MczRd, "0.00"), fmtHead, Brushes.Black, C3, y)
            y += rowHt

            .DrawString("Vz.Rd   = " & Format(mCC.VczRd, "0.00"), fmtHead, Brushes.Black, LeftM, y)
            .DrawString("Vy.Rd   = " & Format(mCC.VcyRd, "0.00"), fmtHead, Brushes.Black, C3, y)
            y += 2 * rowHt

        End With
        fmtHead.Dispose()
        fmtBold.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the partial and moment factors, a note for each check mCC says may be ignored, and
    ''' the shear ratios. Class 3 or 4 sections get their cross-section line, then PrintIRs adds the
    ''' load combination lines. The verdict uses mCodeCheckPassed as set by the last on-screen
    ''' refresh, not a value recomputed here.
    ''' </summary>
    Private Sub PrintcodeCheckResults(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '===================================================================
        '------------------------------------------------------------------
        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)

        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim fmtItalic As New Font("Courier New", 10, FontStyle.Italic)
        Dim fmtBU As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)


        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        With e.Graphics
            .DrawString("Code check results", fmtBold, Brushes.Black, LeftM, y)
            y += rowHt

            .DrawString("NAD factors:", fmtHead, Brushes.Black, LeftM, y)
            .DrawString("ɣ.M0 = " & Format(mCC.GammaM0, "0.00"), fmtHead, Brushes.Black, C4, y)
            .DrawString("ɣ.M1 = " & Format(mCC.GammaM1, "0.00"), fmtHead, Brushes.Black, C6, y)
            .DrawString("ɳ = " & Format(mCC.Neta, "0.00"), fmtHead, Brushes.Black, C8, y)
            y += rowHt
            .DrawString("Equivalent moment factors:", fmtHead, Brushes.Black, LeftM, y)
            .DrawString("CmLT = " & CStr(mCmLT), fmtHead, Brushes.Black, C4, y)
            .DrawString("Cmy = " & CStr(mCmy), fmtHead, Brushes.Black, C6, y)
            .DrawString("Cmz = " & CStr(mCmz), fmtHead, Brushes.Black, C8, y)

            y += rowHt

            ' buckling moment factors
            .DrawString("Buckling moment factors:", fmtHead, Brushes.Black, LeftM, y)
            .DrawString("C1 = " & CStr(mC1LTB), fmtHead, Brushes.Black, C4, y)
            .DrawString("C2 = " & CStr(mC2LTB), fmtHead, Brushes.Black, C6, y)
            .DrawString("kc = " & CStr(mkcLTB), fmtHead, Brushes.Black, C8, y)

            y += rowHt

            ' Each note takes a row only when mCC reports that its check is not required.
            If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired = False Then
                .DrawString("6.3.1.2(4) Col buckling effects may be ignored", fmtHead, Brushes.Black, LeftM, y)
                y += rowHt
            End If
            If mCC.c6_3_2_2_LTBcheckIsRequired = False Then
                .DrawString("6.3.2.2(4) LTB effects may be ignored", fmtHead, Brushes.Black, LeftM, y)
                y += rowHt
            End If

            y += rowHt

            .DrawString("6.2.6 Shear", fmtItalic, Brushes.Black, LeftM, y)
            y += rowHt

            .DrawString("Vz.Ed / Vz.Rd = " & Format(mCC.ir6_17_Z, "0.00"), fmtHead, Brushes.Black, LeftM, y)
            .DrawString("Vy.Ed / Vy.Rd = " & Format(mCC.ir6_17_Y, "0.00"), fmtHead, Brushes.Black, C6, y)
            y += 2 * rowHt

            Dim strLineHead As String, strLineIRs As String
            Dim IR1 As Double, IR2 As Double, IR3 As Double
            ' Only classes 3 and 4 print a cross-section line here; classes 1 and 2 print none at
            ' this point.
            Select Case mS.SectionClass
                Case 3
                    .DrawString("6.2.9.2 Class 3 cross-section", fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.42)", fmtHead, Brushes.Black, LeftM, y)


                    strLineIRs = Format(mCC.ir21, "0.00")
                    .DrawString(strLineIRs, fmtHead, Brushes.Black, C6, y)
                    y += 2 * rowHt

                Case 4
                    .DrawString("6.2.9.3 Class 4 cross-section", fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.43)", fmtHead, Brushes.Black, LeftM, y)

                    strLineIRs = Format(mCC.ir21, "0.00")
                    .DrawString(strLineIRs, fmtHead, Brushes.Black, C6, y)
                    y += 2 * rowHt

            End Select

            '   Display IR lines
            PrintIRs(e, y)

            y += 2 * rowHt

            If mCodeCheckPassed Then
                .DrawString("Section O.K.    use  " & mS.UserDescription, fmtBU, Brushes.Black, C5, y)
            Else
                .DrawString("Section fails", fmtBU, Brushes.Black, C5, y)

            End If

        End With
        fmtHead.Dispose()
        fmtBold.Dispose()
        fmtItalic.Dispose()
        fmtBU.Dispose()

    End Sub


    ''' <summary>
    ''' Prints the same load combination cases as DisplayCodeCheckResults, as text lines with the
    ''' equation label at the left and the ratio arithmetic at C6. A code not listed prints nothing.
    ''' </summary>
    Private Sub PrintIRs(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '========================================================================
        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim fmtItalic As New Font("Courier New", 10, FontStyle.Italic)
        Dim fmtBU As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)


        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        With e.Graphics
            Dim strLine As String
            Dim IR1 As Double, IR2 As Double
            Dim LC As Integer = mCC.LoadCombination
            Dim LCdesc As String = mCC.LoadCombinationDescription
            Select Case LC
                Case 20 ' biaxial bending and axial
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt

                    .DrawString("(6.5)+(6.12Y)+(6.12Z)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir6_5 + mCC.ir6_12_Y + mCC.ir6_12_Z
                    strLine = Format(mCC.ir6_5, "0.00") & " + " & Format(mCC.ir6_12_Y, "0.00") & " + " & Format(mCC.ir6_12_Z, "0.00") & " = " & Format(IR, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt
                Case 21 ' biaxial bending no axial
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.12Y)+(6.12Z)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir6_12_Y + mCC.ir6_12_Z
                    strLine = Format(CStr(Format(mCC.ir6_12_Y, "0.00") & " + " & Format(mCC.ir6_12_Z, "0.00") & " = " & Format(IR, "0.00")), "")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt
                Case 1 '  uniaxial bending and axial about z-z
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.5)+(6.54)+(6.12)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir6_5 + mCC.ir6_54 + mCC.ir6_12_Z
                    strLine = Format(mCC.ir6_5, "0.00") & " + " & Format(mCC.ir6_54, "0.00") & " + " & Format(mCC.ir6_12_Z, "0.00") & " = " & Format(IR, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt
                Case 2 ' uniaxial bending only

                    .DrawString("6.2.9.1 Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.41)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir21 + mCC.ir22
                    strLine = Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(IR, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt
                Case 3 ' axial only

                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.5)    Nt.Ed/Nt.Rd", fmtItalic, Brushes.Black, LeftM, y)


                    strLine = Format(mCC.ir6_5, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                Case 4, 5
                    .DrawString("6.3.3 Bending and axial", fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt

                    strLine = "CmLT = " & Format(mCmLT, "0.00") & "    Cmy = " & Format(mCmy, "0.00") & "    Cmz = " & Format(mCmz, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, LeftM, y)
                    y += 2 * rowHt

                    IR1 = mCC.ir4 + mCC.ir5 + mCC.ir6
                    .DrawString(" (6.61)", fmtHead, Brushes.Black, LeftM, y)
                    strLine = Format(mCC.ir4, "0.00") & " + " & Format(mCC.ir5, "0.00") & " + " & Format(mCC.ir6, "0.00") & " = " & Format(IR1, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                    IR2 = mCC.ir7 + mCC.ir8 + mCC.IR9

                    .DrawString(" (6.62)", fmtHead, Brushes.Black, LeftM, y)
                    strLine = Format(mCC.ir7, "0.00") & " + " & Format(mCC.ir8, "0.00") & " + " & Format(mCC.IR9, "0.00") & " = " & Format(IR2, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                    ' Same worst-of-two rule as on screen: 0.85 and 0.92 give 0.92.
                    IR1 = Math.Max(IR1, IR2)
                Case 6, 7
                    ' The condition is tested the opposite way round from the screen routine, but
                    ' the same two outcomes follow: (6.9) alone, or (6.46) for both axes.
                    If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired = False Then
                        IR1 = mCC.ir6_9

                        .DrawString("6.2.4 Compression (6.9))", fmtHead, Brushes.Black, LeftM, y)
                        y += rowHt
                        .DrawString("(6.9)   N.Ed / Nc.Rd", fmtHead, Brushes.Black, LeftM, y)
                        strLine = Format(mCC.ir6_9, "0.00")
                        .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                        y += rowHt
                    Else
                        IR1 = mCC.ir6_46_Y
                        .DrawString("6.3.1.1 Compression (6.46)", fmtHead, Brushes.Black, LeftM, y)
                        y += rowHt
                        .DrawString("N.Ed / Ncy.Rd", fmtHead, Brushes.Black, LeftM, y)
                        strLine = mCC.ir6_46_Y.ToString("0.00")
                        .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                        y += rowHt

                        IR2 = mCC.ir6_46_Z
                        .DrawString("6.3.1.1 Compression (6.46)", fmtHead, Brushes.Black, LeftM, y)
                        y += rowHt
                        .DrawString("N.Ed / Ncz.Rd", fmtHead, Brushes.Black, LeftM, y)
                        strLine = mCC.ir6_46_Z.ToString("0.00")
                        .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                        y += rowHt

                        IR1 = Math.Max(IR1, IR2)
                    End If

                Case 8
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.54) + (6.12)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir6_54 + mCC.ir6_12_Z
                    strLine = Format(mCC.ir6_54, "0.00") & " + " & Format(mCC.ir6_12_Z, "0.00") & " = " & Format(IR, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                Case 9
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.41)", fmtItalic, Brushes.Black, LeftM, y)
                    Dim IR As Double = mCC.ir21 + mCC.ir22
                    strLine = Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(IR, "0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                Case 10
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.54)  M.Ed / Mb.Rd", fmtItalic, Brushes.Black, LeftM, y)

                    IR1 = mCC.ir6_54
                    strLine = IR1.ToString("0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                Case 11
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.12)  Mz.Ed / Mcz.Rd ", fmtItalic, Brushes.Black, LeftM, y)

                    IR1 = mCC.ir6_12_Z
                    strLine = IR1.ToString("0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt

                Case 12
                    .DrawString("Loading is " & LCdesc, fmtItalic, Brushes.Black, LeftM, y)
                    y += rowHt
                    .DrawString("(6.12)  My.Ed / Mcy.Rd", fmtItalic, Brushes.Black, LeftM, y)

                    IR1 = mCC.ir6_12_Y
                    strLine = IR1.ToString("0.00")
                    .DrawString(strLine, fmtHead, Brushes.Black, C6, y)
                    y += rowHt
            End Select
        End With
        fmtHead.Dispose()
        fmtBold.Dispose()
        fmtItalic.Dispose()
        fmtBU.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the description with "welded" or "rolled" taken from mS.Fabricated, then Fy. Grade
    ''' mode adds the grade, while a user Fy adds the weight instead. The dimensions, properties,
    ''' lengths and slenderness follow, in a layout that depends on whether the shape is circular.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '====================================================================
        '--------------------------------------------------------------------
        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)

        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Print the Section Properties
        Dim wt As Double = mS.Area * 7850 / (1000 ^ 2)     ' kg/m
        e.Graphics.DrawString("Section data ", fmtBold, Brushes.Black, LeftM, y)

        Dim strLine As String
        If mS.Fabricated Then
            strLine = mS.UserDescription & "  welded"
        Else
            strLine = mS.UserDescription & "  rolled"
        End If
        With mS

            If mIsUserFy = True Then
                strLine += "    Fy =" & Format(mFy, "0.0 MPa") & "     w = " & Format(wt, "0") & " kg/m"
            Else
                strLine += "    Grade : " & mGrade & "    Fy =" & Format(mFy, "0.0 MPa")
            End If

            e.Graphics.DrawString(strLine, fmtHead, Brushes.Black, C3, y)       ' mS.UserDescription
            y += rowHt
            ' second line
            If .Shape = "O" Then
                e.Graphics.DrawString("Dia  = " & Format(.Depth, "0.0"), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("t.wall = " & Format(.tweb, "0.0"), fmtHead, Brushes.Black, C4, y)
                e.Graphics.DrawString("D / t = " & Format(.Depth / .tweb, "####.#"), fmtHead, Brushes.Black, C6, y)

                y += rowHt

                e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & "  mm2", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("w = " & Format(wt, "0"), fmtHead, Brushes.Black, C4, y)

                y += rowHt
                e.Graphics.DrawString("Ix,y = " & Format(mS.Ixx, "###0.0 "), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("rx,y = " & Format(mS.rxx, "###0.0 "), fmtHead, Brushes.Black, C4, y)
                y += rowHt

                e.Graphics.DrawString("Wel.y,z   = " & Format(mS.Zxx, "###,###,###") & "  mm3", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Wpl.y,z  = " & Format(mS.Sxx, "###,###,###") & "  mm3", fmtHead, Brushes.Black, C4, y)

                y += rowHt
                e.Graphics.DrawString("iy    = " & Format(.rmajor, "###0.0 "), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Ly-y  = " & CStr(mLcolMajor), fmtHead, Brushes.Black, C4, y)
                e.Graphics.DrawString("Ly/iy = " & Format(mLcolMajor / .rmajor, "###0.0 "), fmtHead, Brushes.Black, C7, y)
                y += rowHt

                e.Graphics.DrawString("iz    = " & Format(.rminor, "###0.0 "), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Lz-z  = " & CStr(mLcolMinor), fmtHead, Brushes.Black, C4, y)
                e.Graphics.DrawString("Lz/iz = " & Format(mLcolMinor / .rminor, "###0.0 "), fmtHead, Brushes.Black, C7, y)
                y += rowHt
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), fmtHead, Brushes.Black, C3, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), fmtHead, Brushes.Black, C5, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), fmtHead, Brushes.Black, C7, y)
                y += rowHt

                e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & " mm2", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("w = " & Format(wt, "0 kg/m"), fmtHead, Brushes.Black, C5, y)
                y += rowHt
                ' Torsion constant in scientific form with two integer digits, for example
                ' "12.35E+03".
                e.Graphics.DrawString("J = " & Format(.Jtorsion, "00.00E+00") & " mm4", fmtHead, Brushes.Black, LeftM, y)
                y += rowHt

                e.Graphics.DrawString("Iy      = " & Format(.Imajor, "###,### ") & " mm4", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Iz = " & Format(.Iminor, "###,### ") & " mm4", fmtHead, Brushes.Black, C5, y)
                y += rowHt

                e.Graphics.DrawString("Wel.y   = " & Format(mS.Wely, "###,###,###") & "  mm3", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Wel.z  = " & Format(mS.Welz, "###,###,###") & "  mm3", fmtHead, Brushes.Black, C5, y)

                y += rowHt

                e.Graphics.DrawString("Wpl.y   = " & Format(mS.Wply, "###,###,###") & "  mm3", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Wpl.z  = " & Format(mS.Wplz, "###,###,###") & "  mm3", fmtHead, Brushes.Black, C5, y)

                y += rowHt

                e.Graphics.DrawString("Iw      =" & Format(.Iwarping, "00.00E+00") & " mm6", fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Lb    = " & CStr(mLb), fmtHead, Brushes.Black, C5, y)
                y += rowHt

                e.Graphics.DrawString("iy    = " & Format(.rmajor, "###0.0 "), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Ly-y  = " & CStr(mLcolMajor), fmtHead, Brushes.Black, C4, y)
                e.Graphics.DrawString("Ly/iy = " & Format(mLcolMajor / .rmajor, "###0.0 "), fmtHead, Brushes.Black, C7, y)
                y += rowHt

                e.Graphics.DrawString("iz    = " & Format(.rminor, "###0.0 "), fmtHead, Brushes.Black, LeftM, y)
                e.Graphics.DrawString("Lz-z  = " & CStr(mLcolMinor), fmtHead, Brushes.Black, C4, y)
                e.Graphics.DrawString("Lz/iz = " & Format(mLcolMinor / .rminor, "###0.0 "), fmtHead, Brushes.Black, C7, y)
                y += rowHt
                ' third line
                If (mS.Shape <> "O") Then
                    If mS.WebStiffenerCentres = 0 Then
                        e.Graphics.DrawString(" Web unstiffened", fmtHead, Brushes.Black, LeftM, y)
                    Else
                        e.Graphics.DrawString(" Web stiffeners at " & CStr(mS.WebStiffenerCentres) & " centres", fmtHead, Brushes.Black, LeftM, y)
                    End If
                End If
            End If
        End With
        y += 2 * rowHt
        fmtHead.Dispose()
        fmtBold.Dispose()
    End Sub
    ''' <summary>
    ''' Leaves one blank row, then prints the heading, the kN and kNm column captions and the axial
    ''' load. Each shear is paired with one moment on its row, and y ends two rows past the last
    ''' line.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '==========================================================
        '------------------------------------------------------------

        Dim Colwidth As Integer = CInt(e.MarginBounds.Width / 10)

        Dim LeftM As Integer = e.MarginBounds.X

        Dim C2 As Single = LeftM + Colwidth
        Dim C3 As Single = LeftM + 2 * Colwidth
        Dim C4 As Single = LeftM + 3 * Colwidth
        Dim C5 As Single = LeftM + 4 * Colwidth
        Dim C6 As Single = LeftM + 5 * Colwidth
        Dim C7 As Single = LeftM + 6 * Colwidth
        Dim C8 As Single = LeftM + 7 * Colwidth
        Dim C9 As Single = LeftM + 8 * Colwidth
        Dim C10 As Single = LeftM + 9 * Colwidth
        Dim fmtHead As New Font("Courier New", 10, FontStyle.Regular)
        Dim fmtBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim rowHt As Single = fmtHead.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Print the Title
        y += rowHt


        e.Graphics.DrawString("Design loads (limit state)", fmtBold, Brushes.Black, LeftM, y)
        y += rowHt
        e.Graphics.DrawString("kN", fmtHead, Brushes.Black, C3, y)
        e.Graphics.DrawString("kNm", fmtHead, Brushes.Black, C7, y)
        y += rowHt

        e.Graphics.DrawString("Axial load (N.Ed) = " & Format(mNed, "##,##0.00"), fmtHead, Brushes.Black, LeftM, y)
        y += rowHt
        e.Graphics.DrawString("Shear (Vz.Ed)     = " & Format(mVed, "##,##0.00"), fmtHead, Brushes.Black, LeftM, y)
        e.Graphics.DrawString("Moment y-y (My.Ed) = " & Format(mMyed, "##,##0.00"), fmtHead, Brushes.Black, C5, y)
        y += rowHt
        e.Graphics.DrawString("Shear (Vy.Ed)     = " & Format(mVyEd, "##,##0.00"), fmtHead, Brushes.Black, LeftM, y)
        e.Graphics.DrawString("Moment z-z (Mz.Ed) = " & Format(mMzed, "##,##0.00"), fmtHead, Brushes.Black, C5, y)
        y += 2 * rowHt
        fmtHead.Dispose()
        fmtBold.Dispose()

    End Sub
    ''' <summary>
    ''' Late-bound Word application and document, kept in fields so the Word helper routines type
    ''' into the same selection.
    ''' </summary>
    Dim mobjWord
    Dim mobjDoc

    ''' <summary>
    ''' Starts Word through COM automation and makes it visible. It opens a new document from
    ''' toolkit.dot in the program folder and writes the header, which also supplies the footer
    ''' text. The title, loads, section data and results are then typed at the current selection,
    ''' with the footers last.
    ''' </summary>
    Public Sub PrintOutputWord()
        Dim RptErr As Boolean
        Dim FooterLine1 As String, FooterLine2 As String, FooterLine3 As String

        mobjWord = CreateObject("Word.application", "")
        If mobjWord Is Nothing = False Then mobjWord.Visible = True
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        PrintCalcSheetHeaderMSWord(mobjWord, My.Forms.frmMain.RegisteredUser, RptErr, FooterLine1, FooterLine2, FooterLine3, "")
        ' If the header fails, the new document is closed and Word is left running with nothing
        ' typed.
        If RptErr = True Then
            mobjDoc.Close()
            Exit Sub
        End If

        With mobjWord.selection
            .Paragraphs(1).tabstops.clearall() 'remove any existing tabs

            .font.Name = "arial"
            .font.SIZE = 10

            .typetext(vbCrLf)
            .typetext(mCC.Title & vbCrLf)
            .typetext(vbCrLf)

            PrintDesignLoadsWord()
            PrintSectionDataWord()
            PrintCodeCheckResultsWord()

            'Print the footer
            .typetext(FooterLine1)
            .typeparagraph()
            .typetext(FooterLine2)
            .typeparagraph()
            .typetext(FooterLine3)
        End With

    End Sub
    ''' <summary>
    ''' Relies on mobjWord having been set by PrintOutputWord. The tab stops are in points, so the
    ''' second column starts 4 inches in. A circular section labels its shear as a vector sum.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()
        Dim txtForce As String, txtMoment As String
        Dim fntBold As Boolean

        txtForce = "m"
        txtForce = "kN"
        txtMoment = "kn-m"

        With mobjWord.selection
            .font.Bold = True
            .typetext("Design loads" & vbCrLf)
            .font.Bold = False
            .Paragraphs.tabstops.Add(Position:=72)
            .Paragraphs.tabstops.Add(Position:=288)
            fntBold = True

            .typetext(vbTab & txtForce & vbTab & "       kN-m" & vbCrLf)


            .typetext(" Axial load (N.Ed)  = " & Format(mNed, "##,##0.00") & vbTab)
            .typetext(" Moment y-y (My.Ed) = " & Format(mMyed, "##,##0.00") & vbCrLf)


            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVed, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vz.Ed) = " & Format(mVed, "##,##0.00") & vbTab)
            End If

            .typetext(" Moment z-z (Mz.Ed) = " & Format(mMzed, "##,##0.00") & vbCrLf & vbCrLf)

        End With
    End Sub
    ''' <summary>
    ''' Types the effective lengths, then the section block with new tab stops at 150, 260 and 360
    ''' points. Each block clears the previous tab stops first, so stops do not build up.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim txtUnitsSmall As String, txtUnitsBig As String, txtUnitsMoment As String, txtUnitsInertia As String, txtUnitsWarping As String, txtUnitsStress As String
        Dim line09 As String
        Dim fntBold As Boolean

        fntBold = True
        txtUnitsSmall = "mm"
        txtUnitsBig = " mm2"
        txtUnitsMoment = " mm3"
        txtUnitsInertia = " mm4"
        txtUnitsWarping = " mm6"

        txtUnitsStress = " MPa"

        ' Same 7850 kg/m³ weight rule as on screen, rounded to a whole kg/m.
        line09 = "w = " & Format(mS.Area / (1000 ^ 2) * 7850, "0") & " kg/m"

        With mobjWord.selection

            .typeparagraph()

            .font.Bold = True
            .typetext("Effective lengths " & vbCrLf)
            .font.Bold = False


            .Paragraphs(1).tabstops.clearall() 'remove any existing tabs
            .Paragraphs.tabstops.Add(Position:=100)
            .Paragraphs.tabstops.Add(Position:=230)


            .typetext(" Lb = " & CStr(mLb) & vbTab & "Ly = " & CStr(mLcolMajor) & vbTab &
                        "Lz = " & CStr(mLcolMinor) & vbCrLf & vbCrLf)

            .Paragraphs(1).tabstops.clearall() 'remove any existing tabs
            .Paragraphs.tabstops.Add(Position:=150)
            .Paragraphs.tabstops.Add(Position:=260)
            .Paragraphs.tabstops.Add(Position:=360)

            .font.Bold = True
            .typetext("Section Data " & vbCrLf)
            .font.Bold = False
            .typetext(mS.UserDescription & vbTab)
            If mS.Fabricated Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)
            End If
            If mIsUserFy = True Then
                .typetext("Fy =" & Format(mFy, "0.0") & txtUnitsStress & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & txtUnitsStress & vbCrLf)
            End If

            If mS.Shape = "O" Then
                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)

                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & txtUnitsBig & vbTab & line09 & vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & txtUnitsMoment & vbCrLf)
            Else
                .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("Bf = " & Format(mS.Bflange, "0.0") & vbTab)
                .typetext("Tf = " & Format(mS.Tflange, "0.0") & vbTab)
                .typetext("tw = " & Format(mS.tweb, "0.0") & vbCrLf)

                .typetext("Area = " & Format(mS.Area, "###,### ") & txtUnitsBig & vbTab & "J = " & Format(mS.Jtorsion, "0.00") & txtUnitsInertia & vbCrLf)
                ' The named "scientific" format gives two decimals, for example 123000000 as
                ' "1.23E+08".
                .typetext("Iy = " & Format(mS.Imajor, "scientific") & txtUnitsInertia & vbTab)
                .typetext("Iz = " & Format(mS.Iminor, "scientific") & txtUnitsInertia & vbCrLf)
                .typetext("Wel.y = " & Format(mS.Wely, "###,###,###") & vbTab & vbTab)
                .typetext("Wpl.y= " & Format(mS.Wply, "###,###,###") & "  " & txtUnitsMoment & vbCrLf)
                .typetext("Wel.z = " & Format(mS.Welz, "##,###,###") & vbTab & vbTab)
                .typetext("Wpl.z = " & Format(mS.Wplz, "##,###,###") & "  " & txtUnitsMoment & vbCrLf)

            End If

            .typetext("iy = " & Format(mS.rmajor, "0.0 ") & vbTab)
            .typetext("iz = " & Format(mS.rminor, "0.0 ") & txtUnitsSmall & vbCrLf)
            .typetext("Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0.0 ") & vbTab)
            .typetext("Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0.0 ") & vbCrLf)

            If mS.Shape <> "O" Then
                ' Converting to Single shortens the printed warping constant to about seven
                ' significant digits.
                .typetext("Cw =" & CStr(CSng(mS.Iwarping)) & txtUnitsWarping & vbCrLf)
                If mS.WebStiffenerCentres = 0 Then
                    .typetext("Web unstiffened" & vbCrLf)
                Else
                    .typetext("Web stiffeners at " & mS.WebStiffenerCentres & " centres" & vbCrLf)
                End If

            Else


            End If

        End With
    End Sub

    ''' <summary>
    ''' Branches on the sign of mNed like the alternative screen layout. Negative prints tension and
    ''' 6.2.9. Zero prints local yield, plus (6.54) when mCC requires lateral-torsional buckling.
    ''' Positive adds 6.2.9 and both 6.3.3 lines. Only the z shear ratio is typed, and the verdict
    ''' uses mCodeCheckPassed.
    ''' </summary>
    Private Sub PrintCodeCheckResultsWord()
        '===========================
        Dim s As String
        Dim ComboIR As Double, Combo1 As Double, Combo2 As Double

        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf & "Code check results" & vbCrLf)
            .font.Bold = False

            s = "NAD material factors:     " & vbTab & "ɣ.M0 = " & Format(mCC.GammaM0, "##0.00") & vbTab &
                "ɣ.M1 = " & Format(mCC.GammaM1, "##0.00") & vbTab &
                "ɳ = " & Format(mCC.Neta, "##0.00")
            .typetext(s & vbCrLf)

            s = "Equivalent moment factors:  " & vbTab & "CmLT  = " & CStr(mCmLT) & vbTab &
                "Cmy = " & CStr(mCmy) & vbTab &
                "CMz = " & CStr(mCmz)
            .typetext(s & vbCrLf)

            s = "Buckling moment factors:    " & vbTab & "C1  = " & CStr(mC1LTB) & vbTab &
                "C2 = " & CStr(mC2LTB) & vbTab &
                "kc = " & CStr(mkcLTB)
            .typetext(s & vbCrLf)
            .typetext(vbCrLf)

            .typetext("6.2.6 Shear" & vbCrLf)
            .typetext("V.Ed / Vc.Rd = " & Format(mCC.ir6_17_Z, "0.00") & vbCrLf)

            .typetext(vbCrLf)
            '------------------------------------------------------------------
            ' Tension/compression and/or bending cases.
            '  IR
            '------------------------------------------------------------------
            If mNed < 0 Then
                .typetext("6.2.1 General" & vbCrLf)

                .typetext("(6.2) Local yield" & vbTab)
                ComboIR = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)

                .typetext(vbCrLf)

                .typetext("6.2.3  Tension" & vbCrLf)

                Combo1 = mCC.ir6_5
                .typetext("N.Ed / Nt.Rd =   " & Format(Combo1, "0.00") & vbCrLf)
                .typetext(vbCrLf)

                .typetext("6.2.9 Bending and axial force. " & vbCrLf)
                .typetext("(" & mCC.EqYield & ")" & vbTab)
                ComboIR = mCC.ir21 + mCC.ir22 + mCC.ir23
                If mCC.EqYield = "6.41" Then
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)


                Else
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " + " & Format(mCC.ir23, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)

                End If

            ElseIf mNed = 0 Then

                .typetext("6.2.1 General" & vbCrLf)

                .typetext("(6.2) Local yield" & vbTab)
                ComboIR = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & "+ " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)

                If mCC.c6_3_2_2_LTBcheckIsRequired = True Then

                    .typetext("6.3.2  Uniform members in bending" & vbCrLf)
                    .typetext("(6.54)" & vbTab)
                    Combo1 = mCC.ir6_54
                    .typetext("My.Ed / Mb.Rd = " & Format(Combo1, "0.00") & vbCrLf)
                    .typetext(vbCrLf)
                End If

            Else
                .typetext("6.2.1 General" & vbCrLf)
                .typetext("(6.2) Local yield" & vbTab)
                ComboIR = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)

                .typetext(vbCrLf)

                .typetext("6.2.9 Bending and axial force. " & vbCrLf)
                .typetext("(" & mCC.EqYield & ")" & vbTab)
                ComboIR = mCC.ir21 + mCC.ir22 + mCC.ir23
                If mCC.EqYield = "6.41" Then
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)
                Else
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " + " & Format(mCC.ir23, "0.00") & " = " & Format(ComboIR, "0.00") & vbCrLf)

                End If

                .typetext(vbCrLf)
                .typetext("6.3.3 Bending and axial" & vbTab)
                .typetext("  CmLT = " & Format(mCmLT, "0.00") & "    Cmy = " & Format(mCmy, "0.00") & "    Cmz = " & Format(mCmz, "0.00") & vbCrLf)
                .typetext(vbCrLf)

                .typetext("  (6.61)" & vbTab)
                Combo1 = mCC.ir4 + mCC.ir5 + mCC.ir6
                .typetext(Format(mCC.ir4, "0.00") & " + " & Format(mCC.ir5, "0.00") & " + " & Format(mCC.ir6, "0.00") & " = " & Format(Combo1, "0.00") & vbCrLf)

                .typetext("  (6.62)" & vbTab)
                Combo2 = mCC.ir7 + mCC.ir8 + mCC.IR9
                .typetext(Format(mCC.ir7, "0.00") & " + " & Format(mCC.ir8, "0.00") & " + " & Format(mCC.IR9, "0.00") & " = " & Format(Combo2, "0.00") & vbCrLf)


            End If
            .typetext(vbCrLf)
            '--------------------------------------------------------
            '              PASS Test
            '--------------------------------------------------------
            .typetext(vbCrLf)
            If mCodeCheckPassed = True Then
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription & vbCrLf)
                .font.underline = False
                .font.Bold = False
            Else
                .font.Bold = True
                .typetext("Section fails" & vbCrLf)
                .font.Bold = False

            End If

            .typetext(vbCrLf)

        End With

    End Sub

    ''' <summary>
    ''' Ratios up to and including 1 get a green blank marker, and larger ones a red "X": 1.00
    ''' passes and 1.01 fails. NaN fails, because the comparison with 1 is false.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)

        lbl.Visible = True
        If IR <= 1 Then
            lbl.BackColor = System.Drawing.Color.Lime
            lbl.Text = ""

        Else    'fail
            lbl.BackColor = System.Drawing.Color.Red
            lbl.Text = "X"

        End If

    End Sub
    ''' <summary>
    ''' Opens the NAD settings form modally; this call waits until it closes.
    ''' </summary>
    Public Sub ShowfrmSettings()
        My.Forms.frmNADSettings.ShowDialog()
    End Sub
    ''' <summary>
    ''' "CLEAR" in any letter case empties and hides the list and its caption. Any other text is
    ''' appended as a new item and shows both, so messages build up until the next clear.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        Dim e As System.Windows.Forms.ListBox
        e = lst

        If UCase(txt) = "CLEAR" Then
            My.Forms.frmMain.lbl_lstErrors.Visible = False
            e.BackColor = System.Drawing.SystemColors.Control
            e.Visible = False
            e.Items.Clear()
        Else
            My.Forms.frmMain.lbl_lstErrors.Visible = True

            e.BackColor = System.Drawing.Color.White
            e.ForeColor = System.Drawing.Color.Black
            e.Visible = True

            e.Items.Add(txt)
        End If

        e = Nothing

    End Sub
    ''' <summary>
    ''' Same behaviour as DisplayListError, but applied to the warnings list and its caption.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)

        Dim e As System.Windows.Forms.ListBox
        e = lst

        If UCase(txt) = "CLEAR" Then
            My.Forms.frmMain.Lbl_LstWarnings.Visible = False
            e.BackColor = System.Drawing.SystemColors.Control
            e.Visible = False
            e.Items.Clear()
        Else
            My.Forms.frmMain.Lbl_LstWarnings.Visible = True

            e.BackColor = System.Drawing.Color.White
            e.ForeColor = System.Drawing.Color.Black
            e.Visible = True

            e.Items.Add(txt)
        End If

        e = Nothing
    End Sub
    ''' <summary>
    ''' Wraps one ratio in a cInteractionRatio and adds it with its description as the key.
    ''' Collection keys must be unique, so a second item with the same description in one run raises
    ''' an error. The keys used, such as "6.46Y" and "6.46Z", are distinct within each load case.
    ''' </summary>
    Private Sub AddInteractionRatio(ByRef IRcol As Collection, ByRef Desc As String, ByRef v As Double, ByRef ref As String)
        Dim IR As New cInteractionRatio
        IR.Description = Desc
        IR.Value = v
        IR.Reference = ref
        IRcol.Add(IR, IR.Description)
    End Sub
End Class
