' Runs one Eurocode 3 member check and presents its results on the main form, on paper and in
' Word. InputData stores every input in fields and calls RecalculateAll, which validates the data
' and settles the yield stress. It then builds a fresh cEurocode3_2005 engine through
' CreateCodeCheckObject, runs CodeCheck and hands over to DisplayResults. DisplayResults fills the
' frmMain labels and lists and rebuilds the interaction-ratio collection and the pass flag. The
' print and Word routines read the same fields, the engine held in mCC and that pass flag, so they
' report whatever the last completed run left behind. InputData (or RecalculateAll) must therefore
' run before any display or print call, because mCC is only created there.
Imports Microsoft.VisualBasic
Imports System.Math
Imports UserData_NET.cUserData
Imports Microsoft.VisualBasic.FileIO
Imports LicenceVB_DLL.clsRegisteredCodeUser

''' <summary>
''' Holds one member's inputs as fields that mirror the InputData arguments, plus the engine and
''' results of the latest run; nothing is recomputed when a field changes until RecalculateAll is
''' called again.
''' </summary>
Friend Class cEurocode3_2005_Run
    ''' <summary>
    ''' Typed Object but only ever filled through the String RegisteredUser property, and passed as
    ''' is to the printed calc-sheet header.
    ''' </summary>
    Private mRegisteredUser As Object
    ''' <summary>
    ''' Replaced by a new engine on every recalculation, so results from an earlier run are dropped
    ''' once CreateCodeCheckObject has run again.
    ''' </summary>
    Private WithEvents mCC As cEurocode3_2005


    Private mHaveClassInputError As Boolean

    ''' <summary>
    ''' Holds the caller's section object by reference, so changes made here reach the caller:
    ''' CreateCodeCheckObject sets its Fabricated flag and RecalculateAll may convert its units in
    ''' place.
    ''' </summary>
    Private mS As cSectionProperties

    ''' <summary>
    ''' When True, mFy is used as entered after a range check; when False, RecalculateAll overwrites
    ''' mFy with a value looked up by grade and thickness.
    ''' </summary>
    Private mIsUserFy As Boolean
    ''' <summary>
    ''' Yield stress used by the engine, which may differ from the value passed to InputData once
    ''' the grade lookup has run.
    ''' </summary>
    Private mFy As Double
    Private mFu As Double
    Private mGrade As String
    Private mCmLT As Double
    Private mCmy As Double
    Private mCmz As Double
    ''' <summary>
    ''' Must be greater than 0.5 or CheckInputData stops the whole recalculation.
    ''' </summary>
    Private mC1LTB As Double
    Private mC2LTB As Double
    Private mkcLTB As Double

    Private mkLTB As Double
    Private mLb As Double
    ''' <summary>
    ''' Divided by the section radius of gyration to give the slenderness ratio that DisplayWarnings
    ''' compares with 180.
    ''' </summary>
    Private mLcolMajor As Double
    Private mLcolMinor As Double
    Private mLcolTorFlex As Double

    ''' <summary>
    ''' Selects the thickness table used for yield stress: "US", "EN", "BS" or "NK"; any other value
    ''' only raises a message box.
    ''' </summary>
    Private mSteelThicknesscode As String

    Private mIs_Use_6322_4 As Boolean = False
    Private mIs_Use_6312_4 As Boolean = False

    ''' <summary>
    ''' Loads are stored as entered, in kN and kNm, and are scaled to N and Nmm only when copied
    ''' into the engine.
    ''' </summary>
    Private mNed As Double
    Private mMyed As Double
    Private mMzed As Double
    Private mVed As Double
    Private mVyEd As Double
    Private mRolled As Boolean
    ''' <summary>
    ''' Also drives mS.Fabricated, which the print routines use to label the section welded or
    ''' rolled.
    ''' </summary>
    Private mWelded As Boolean
    Private mFr As Double
    Private mWebStiffCentres As Double

    Private mGammaM0 As Double
    Private mGammaM1 As Double
    Private mGammaMj As Double
    Private mNeta As Double

    Private mAlphaLT_a As Double
    Private mAlphaLT_b As Double
    Private mAlphaLT_c As Double
    Private mAlphaLT_d As Double

    ''' <summary>
    ''' Emptied at the start of each recalculation and refilled from the engine after CodeCheck, so
    ''' a run that stops early leaves it empty.
    ''' </summary>
    Private mCalcDetails As String
    ''' <summary>
    ''' Written only by the result-display routines and read by the print and Word routines, which
    ''' never recompute it.
    ''' </summary>
    Private mCodeCheckPassed As Boolean

    ''' <summary>
    ''' Recreated by each results display and keyed by ratio description; it stays Nothing until a
    ''' run with a nonzero load has been displayed.
    ''' </summary>
    Private mcolIRs As Collection

    Private mShearBucklingCheckRequired As Boolean
    Private mLTBcheckNotRequired As Boolean = False
    Private mColBucklingNotRequired As Boolean = False
    ''' <summary>
    ''' Greek sigma character used to build a stress-ratio label.
    ''' </summary>
    Private mchrSigma As String = "σ"
    Private mFooter1 As String
    Private mFooter2 As String
    Private mFooter3 As String


    Private Const mUnits As String = "UK" ' required for the cSteelYield class

#Region "printing variables"
    ''' <summary>
    ''' Late-bound Word application created by PrintOutputWord; the other Word helpers type through
    ''' its selection and only work after it has been set.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object
#End Region
#Region "amalgamation"
    ''' <summary>
    ''' Fixed identifier for the design code this class applies.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed() As String
        Get
            Return "EC3_2005"
        End Get
    End Property
    ''' <summary>
    ''' Only the text "CODEDATA", in any letter case, opens the calculation-detail viewer, because
    ''' UCase is applied first: "codedata" becomes "CODEDATA", falls out of the Select and reaches
    ''' DisplayData; every other value leaves the property at once.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal value As String)
            Select Case UCase(value)
                Case "REVISIONRECORD"
                    Exit Property
                Case "CODEDATA"
                Case Else
                    Exit Property
            End Select   ' this does nothing but allow compilation of the code

            DisplayData(mCalcDetails, "Code check detail calculations")
        End Set
    End Property


    ''' <summary>
    ''' Stores the text in an Object field and returns it converted back to String.
    ''' </summary>
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the live collection reference; because each run creates a new collection, a caller
    ''' that kept an earlier reference still sees the earlier run's ratios.
    ''' </summary>
    Public ReadOnly Property InteractionRatios() As Collection
        Get
            InteractionRatios = mcolIRs
        End Get
    End Property
#End Region


#Region "outputs"
    ''' <summary>
    ''' Assigns a String to a Boolean field through Visual Basic conversion, so "True", "False" or
    ''' numeric text convert, while other text raises an InvalidCastException.
    ''' </summary>
    Public WriteOnly Property CodeCheckClassError() As String
        Set(ByVal value As String)
            mHaveClassInputError = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the yield stress after any table lookup, not necessarily the value that was passed
    ''' in.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Double
        Get
            Return mFy
        End Get
    End Property

    ''' <summary>
    ''' Public wrappers let a caller's own PrintPage handler place these blocks; each one advances
    ''' the ByRef y by the height it drew.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintLoadData(e, y)
    End Sub
    Public Sub PrintSectionProperties(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintSectionData(e, y)
    End Sub
    Public Sub PrintcodeCheckInteractionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        PrintcodeCheckResults(e, y)
    End Sub
    ''' <summary>
    ''' Opens a new non-modal editor window on every call, so repeated requests leave several
    ''' windows open.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim rt As New frmMainTextEditor
        rt.Text = caption_
        rt.rtbDoc.Text = txt
        rt.Show()
    End Sub
#End Region

#Region "inputs"
    Public Sub InputData(ByRef SectionObject As cSectionProperties, _
                            ByVal IsUserFy As Boolean, _
                            ByVal Fy As Double, _
                            ByVal Grade As String, _
                            ByVal cMlt As Double, _
                            ByVal Cmy As Double, _
                            ByVal Cmz As Double, _
                            ByVal Rolled As Boolean, _
                            ByVal Welded As Boolean, _
                            ByVal Lb As Double, _
                            ByVal Lcolmajor As Double, _
                            ByVal Lcolminor As Double, _
                            ByVal LcolTorsion As Double, _
                            ByVal Nsd As Double, _
                            ByVal MySd As Double, _
                            ByVal MzSd As Double, _
                            ByVal VSd As Double, _
                            ByVal VyEd As Double, _
                            ByVal C1LTB As Double, _
                            ByVal C2LTB As Double, _
                            ByVal kcLTB As Double, _
                            ByVal kLTB As Double, _
                            ByVal GammaM0 As Double, _
                            ByVal GammaM1 As Double, _
                            ByVal Neta As Double, _
                            ByVal aLT_a As Double, _
                            ByVal aLT_b As Double, _
                            ByVal aLT_c As Double, _
                            ByVal aLT_d As Double, _
                            ByVal SteelThicknessCode As String, _
                            ByVal Use_6312_4 As Boolean, _
                            ByVal Use_6322_4 As Boolean)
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
        RecalculateAll()
    End Sub

#End Region
#Region "Display results"
    ''' <summary>
    ''' The label is late-bound, so its Caption member is resolved only at run time against whatever
    ''' object is passed.
    ''' </summary>
    Private Sub ClearWarningMessage(ByRef lbl As Object)
        lbl.BackColor = SystemColors.Control
        lbl.ForeColor = Color.Black
        lbl.Caption = ""
        lbl.Visible = False
    End Sub

    ''' <summary>
    ''' The colour built from 255, 255, 0 gives a yellow highlight behind the message text.
    ''' </summary>
    Private Sub ShowWarning(ByRef lbl As System.Windows.Forms.Label, ByRef s As String)
        lbl.Visible = True
        lbl.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(0, Byte))
        lbl.Text = s
    End Sub

    ''' <summary>
    ''' Fills the form in a fixed order: section data, then warnings and errors from the engine,
    ''' then ratios when any load is present, then the resistance summary.
    ''' </summary>
    Private Sub DisplayResults()
        DisplaySectionData()
        DisplayWarnings()
        ' N.Ed, moments and shears are tested by magnitude because each may be entered as a
        ' negative value. When this is skipped,
        ' mcolIRs and mCodeCheckPassed keep the values from the previous run, and print output
        ' reports those.
        If Abs(mNed) > 0 Or Abs(mMyed) > 0 Or Abs(mMzed) > 0 Or Abs(mVed) > 0 Or Abs(mVyEd) > 0 Then DisplayCodeCheckResults()

        ' Writes to the default frmMain instance, so the results always land on that one form.
        With frmMain

            .Fyield = mFy

            .lblCapacities.Visible = True
            .lblCapacities_1.Visible = True
            ' Section classes come from the engine run and are shown for both axes together with
            ' the class the checks used.
            .lbl_add_data_1.Text = "Section class.y-y = " & mCC.SectionClassMajor
            .lbl_add_data_2.Text = "Section class.z-z = " & mCC.SectionClassMinor
            .lbl_add_data_3.Text = "Section class.used = " & mCC.SectionClassUsed
            .lbl_add_data_4.Text = "Section elastic stresses"
            ' Stresses are formatted to two decimals, so 123.456 shows as "123.46".
            .lbl_add_data_5.Text = " axial = " & Format(mCC.ElasticStress_fax, "0.00")
            .lbl_add_data_6.Text = " bend y-y = " & Format(mCC.ElasticStress_fby, "0.00")
            .lbl_add_data_7.Text = " bend z-z = " & Format(mCC.ElasticStress_fbz, "0.00")
            .lbl_add_data_8.Text = " shear z  = " & Format(mCC.ElasticStress_fv, "0.00")
            .lbl_add_data_9.Text = " shear y  = " & Format(mCC.ElasticStress_fv_Y, "0.00")

            ' Resistances are shown as the engine returns them; the last label is emptied so no
            ' text from an earlier layout remains.
            .lblSecRd_1.Text = "Nt.Rd = " & Format(mCC.NtRd, "0.00")
            .lblSecRd_2.Text = "Nby.Rd = " & Format(mCC.NbyRd, "0.00")
            .lblSecRd_3.Text = "Nbz.Rd = " & Format(mCC.NbzRd, "0.00")
            .lblSecRd_4.Text = "Mcy.Rd = " & Format(mCC.McyRd, "0.00")
            .lblSecRd_5.Text = "Mcz.Rd = " & Format(mCC.MczRd, "0.00")
            .lblSecRd_6.Text = "Mby.Rd = " & Format(mCC.MbyRd, "0.00")
            .lblSecRd_7.Text = "Vz.Rd = " & Format(mCC.VczRd, "0.00")
            .lblSecRd_8.Text = "Vy.Rd = " & Format(mCC.VcyRd, "0.00")
            .lblSecRd_9.Text = ""


        End With

    End Sub
    ''' <summary>
    ''' Rebuilds both message lists from scratch: a clear empties and hides each list, and adding
    ''' the first message makes it visible again.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim msg As New cMessage
        Dim msgcol As New Collection
        With frmMain
            DisplayListWarning(.lstWarnings, "CLEAR")
            DisplayListError(.lstErrors, "CLEAR")

            ' Each item is read through a variable typed cMessage, so the loop expects the
            ' engine's collections to hold only cMessage objects.
            msgcol = mCC.ErrorsCollection
            For Each msg In msgcol
                DisplayListError(.lstErrors, msg.Message)
            Next
            ' Beeps once per run when the engine reported any error, however many errors there
            ' are.
            If msgcol.Count > 0 Then Beep()

            msgcol = mCC.WarningsCollection
            For Each msg In msgcol
                DisplayListWarning(.lstWarnings, msg.Message)
            Next

        End With
        ' slenderness check
        Dim LimitMajor As Double = 180
        ' Warns, without failing the check, when the effective length over radius exceeds 180; for
        ' example 6000 / 30 = 200 gives "Ly/iy = 200 > 180", while 5400 / 30 = 180 gives no
        ' warning because the test is strictly greater.
        If mLcolMajor / mS.rmajor > LimitMajor Then
            DisplayListWarning(frmMain.lstWarnings, "Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0") & " > " & CType(LimitMajor, String))
        End If

        Dim LimitMinor As Double = 180
        ' Same test for the minor axis, using its own length and radius.
        If mLcolMinor / mS.rminor > LimitMinor Then
            DisplayListWarning(frmMain.lstWarnings, "Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0") & " > " & CType(LimitMinor, String))
        End If

    End Sub

    ''' <summary>
    ''' Hides all four shape pictures first and then shows only the one matching the section shape,
    ''' so a shape code outside the four cases shows no picture.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim summary As String
        Dim fmt As String = "00.00E+00"
        With frmMain
            .lblsection.Text = mS.ID
            .lblGrade.Text = mGrade
            .lbl_Fy.Text = Format(mCC.Fy, "0")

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
                Case Else
            End Select


            ' Header row that positions the elastic and plastic moduli in two axis columns.
            .lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
            .lbl_sec_data_16.Text = "Wel"
            .lbl_sec_data_17.Text = "Wpl"


            ' Circular sections show diameter, wall thickness and D/t; every other shape shows
            ' depth, flange width, flange thickness and web thickness.
            If mS.Shape = "O" Then
                summary = "D = " & mS.Depth
                .lbl_sec_data_1.Text = summary
                summary = "t = " & mS.tweb
                .lbl_sec_data_2.Text = summary
                ' The "##.#" format gives one decimal, so 168.3 / 5 shows as "33.7".
                summary = "D / t " & " = " & Format(mS.Depth / mS.tweb, "##.#")
                .lbl_sec_data_3.Text = summary
            Else
                summary = "D = " & mS.Depth
                .lbl_sec_data_1.Text = summary
                summary = "B = " & mS.Bflange
                .lbl_sec_data_2.Text = summary
                summary = "T = " & mS.Tflange
                .lbl_sec_data_3.Text = summary
                summary = "tw = " & mS.tweb
                .lbl_sec_data_4.Text = summary
            End If

            ' Scientific format "00.00E+00" keeps large section properties to a fixed width in the
            ' labels.
            summary = "Area = " & Format(mS.Area, fmt)

            .lbl_sec_data_5.Text = summary

            summary = "Iy = " & Format(mS.Ixx, fmt)
            .lbl_sec_data_6.Text = summary

            summary = "Iz = " & Format(mS.Iyy, fmt)
            .lbl_sec_data_7.Text = summary
            If mS.Shape = "I" Or mS.Shape = "[" Then
                summary = "iy = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = summary


                summary = "iz = " & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = summary
            Else
                summary = "ry = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = summary


                summary = "rz = " & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = summary
            End If
            ' Area in mm² is multiplied by 7850 and divided by 1,000,000; an area of 10,000 gives
            ' 78.5 kg/m.
            summary = "section weight = " & Format(mS.Area * 7850 / 1000000, "######.0") & " kg/m"
            .lbl_sec_data_13.Text = summary

            summary = Format(mS.Zxx, fmt)
            .lbl_sec_data_11.Text = summary
            summary = Format(mS.Zyy, fmt)
            .lbl_sec_data_12.Text = summary

            summary = Format(mS.Sxx, fmt)
            .lbl_sec_data_14.Text = summary

            summary = Format(mS.Syy, fmt)
            .lbl_sec_data_15.Text = summary

        End With

    End Sub

    ''' <summary>
    ''' Shows both shear ratios, each with its own pass/fail marker.
    ''' </summary>
    Private Sub DisplayShear()
        With frmMain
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
    ''' Chooses the cross-section check by section class. Classes 1 and 2 add the three local-yield
    ''' ratios, for example 0.30 + 0.40 + 0.20 = 0.90, which passes. Classes 3 and 4 use the single
    ''' stress ratio ir21 and differ only in the reference recorded. Any other class records nothing
    ''' and leaves these labels unchanged.
    ''' </summary>
    Private Sub Display_621()
        Dim iR As Double
        With frmMain
            Select Case mS.SectionClass
                Case 1, 2
                    iR = mCC.ir1 + mCC.ir2 + mCC.ir3
                    ' Recorded under the key "6.2.1"; the collection refuses a second item with
                    ' the same key, so each key may be added only once per run.
                    AddInteractionRatio(mcolIRs, "6.2.1", iR, "(6.2)")

                    .lbl_res_4.Text = "6.2.1 General"
                    .lbl_res_5.Text = "(6.2) Local yield, conservative approximation"
                    .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                    .lbl_res_9.Text = Format(iR, "0.00")
                    PassFail(.lblPass_Fail_1, iR)
                Case 3
                    iR = mCC.ir21
                    AddInteractionRatio(mcolIRs, "6.2.9.2", iR, "(6.42)")

                    .lbl_res_4.Text = ""
                    .lbl_res_5.Text = "6.2.9.2 Class 3 section (6.42) "
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = ""
                    .lbl_res_8.Text = Format(mCC.ir21, "0.00") & " = "
                    .lbl_res_9.Text = Format(iR, "0.00")
                    PassFail(.lblPass_Fail_1, iR)
                Case 4
                    iR = mCC.ir21
                    AddInteractionRatio(mcolIRs, "6.2.9.3", iR, "(6.43)")

                    .lbl_res_4.Text = ""
                    .lbl_res_5.Text = "6.2.9.3 Class 4 section (6.43) "
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = ""
                    .lbl_res_8.Text = Format(mCC.ir21, "0.00") & " = "
                    .lbl_res_9.Text = Format(iR, "0.00")
                    PassFail(.lblPass_Fail_1, iR)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Starts a new ratio collection and shows the shear and cross-section checks. It then picks
    ''' one member check from the engine's load combination code and finally sets the overall pass
    ''' flag. Combinations 4 to 7 use the lower label block and add their ratios to the collection;
    ''' the other combinations use the upper block and are shown but not recorded in the collection.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()

        mcolIRs = New Collection
        Dim ir31 As Double, ir32 As Double
        ' Combination code chosen by the engine; it decides which branch below fills the labels.
        Dim lc As Integer = mCC.LoadCombination
        Dim lcdesc As String = mCC.LoadCombinationDescription
        With frmMain

            DisplayShear()
            Display_621()

            Select Case lc
                ' Adds the three ratios so that one sum is judged; for example 0.20 + 0.50 + 0.25
                ' = 0.95 passes.
                Case 20         '(6.5) + (6.12Y) + (6.12Z) || (6.43) + (6.65T) + (6.65Y)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.5) + (6.12Y) + (6.12Z)"
                    ir31 = mCC.ir6_5 + mCC.ir6_12_Y + mCC.ir6_12_Z
                    .lbl_res_12.Text = mCC.ir6_5.ToString("0.00")
                    .lbl_res_13.Text = mCC.ir6_12_Y.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Sum of the two bending ratios only, with the axial term label left empty.
                Case 21         '(6.12Y) + (6.12Z) || (6.65Y) + (6.65Z)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.12Y) + (6.12Z)"
                    ir31 = mCC.ir6_12_Y + mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir6_12_Y.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)
                ' Adds the tension ratio, the major-axis buckling-moment ratio and the minor-axis
                ' bending ratio into one figure.
                Case 1          '(6.5) + (6.54) + (6.12Z)  || (6.63) + (6.67Z)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.5) + (6.54) + (6.12Z)"
                    ir31 = mCC.ir6_5 + mCC.ir6_54 + mCC.ir6_12_Z
                    .lbl_res_12.Text = mCC.ir6_5.ToString("0.00") & " +"
                    .lbl_res_13.Text = mCC.ir6_54.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Shows ir21 + ir22 as a single sum, with the first term label blank.
                Case 2          '(6.41)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.41)"
                    ir31 = mCC.ir21 + mCC.ir22
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir21.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir22.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' A single ratio, so the label pair spells out the quotient and the result follows
                ' after "=".
                Case 3          '(6.5) ' only class1  2 || (6.13)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.5)"
                    ir31 = mCC.ir6_5
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = " Nt.Ed/"
                    .lbl_res_14.Text = "Nt.Rd"
                    .lbl_res_15.Text = " = " & Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Both interaction sums are shown and recorded; ir31 then takes the larger of the
                ' two so the final test sees the worse one, for example 0.80 and 1.05 give 1.05
                ' and the member fails.
                Case 4, 5   '(6.61)  , (6.62) while 6.3.1.1 or 6.3.1.2 conditions satisfied() || (6.63) , (6.64)
                    ir31 = mCC.ir4 + mCC.ir5 + mCC.ir6
                    AddInteractionRatio(mcolIRs, "6.3.3 1", ir31, "(6.61)")

                    .lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
                    .lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
                    .lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
                    .lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
                    .lbl_res_20.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_3, ir31)

                    ir32 = mCC.ir7 + mCC.ir8 + mCC.IR9
                    AddInteractionRatio(mcolIRs, "6.3.3 2", ir32, "(6.62)")

                    .lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
                    .lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
                    .lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
                    .lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
                    .lbl_res_25.Text = Format(ir32, "0.00")
                    PassFail(.lblPass_Fail_4, ir32)
                    ir31 = Max(ir31, ir32)

                ' With column buckling required, both axis buckling ratios are shown and the
                ' larger is kept; otherwise only the plain compression ratio is shown and ir32
                ' stays 0.
                Case 6, 7  ' compression - (6.9)
                    If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired Then
                        ir31 = mCC.ir6_46_Y
                        AddInteractionRatio(mcolIRs, "6.46Y", ir31, "(6.46)")

                        .lbl_res_16.Text = "6.3.1.1 Compression (6.46)"
                        .lbl_res_17.Text = ""
                        .lbl_res_18.Text = "N.Ed /"
                        .lbl_res_19.Text = "Ncy.Rd"
                        .lbl_res_20.Text = " = " & ir31.ToString("0.00")
                        PassFail(.lblPass_Fail_3, ir31)

                        ir32 = mCC.ir6_46_Z
                        AddInteractionRatio(mcolIRs, "6.46Z", ir32, "(6.46Z)")

                        .lbl_res_21.Text = "6.3.1.1 Compression (6.46)"
                        .lbl_res_22.Text = ""
                        .lbl_res_23.Text = "N.Ed /"
                        .lbl_res_24.Text = "Ncz.Rd="
                        .lbl_res_25.Text = " = " & Format(ir32, "0.00")
                        PassFail(.lblPass_Fail_4, ir32)
                        ir31 = Max(ir31, ir32)
                    Else
                        ir31 = mCC.ir6_9
                        AddInteractionRatio(mcolIRs, "6.9", ir31, "(6.9)")

                        .lbl_res_16.Text = "6.2.4 Compression (6.9)"
                        .lbl_res_17.Text = ""
                        .lbl_res_18.Text = "N.Ed /"
                        .lbl_res_19.Text = "N.Rd"
                        .lbl_res_20.Text = " = " & Format(ir31, "0.00")
                        PassFail(.lblPass_Fail_3, ir31)
                    End If

                ' Major-axis buckling-moment ratio plus minor-axis bending ratio, judged as one
                ' sum.
                Case 8          '(6.54) + (6.12Z) || (6.67Z)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.54) + (6.12Z)"
                    ir31 = mCC.ir6_54 + mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir6_54.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir6_12_Z.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Same two-term sum as combination 2, with the same label layout.
                Case 9          '(6.41) || (6.55)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.41)"
                    ir31 = mCC.ir21 + mCC.ir22
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = mCC.ir21.ToString("0.00") & " +"
                    .lbl_res_14.Text = mCC.ir22.ToString("0.00") & " ="
                    .lbl_res_15.Text = Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Single major-axis buckling-moment ratio.
                Case 10         '(6.54) || (6.65)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.54)"
                    ir31 = mCC.ir6_54
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "M.Ed/"
                    .lbl_res_14.Text = "Mb.Rd"
                    .lbl_res_15.Text = " = " & Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

                ' Single minor-axis bending ratio.
                Case 11         '(6.12) || (6.66)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.12)"
                    ir31 = mCC.ir6_12_Z
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "Mz.Ed/"
                    .lbl_res_14.Text = "Mcz.Rd"
                    .lbl_res_15.Text = " = " & Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)


                ' Single major-axis bending ratio.
                Case 12         '(6.12) || (6.66)
                    .lbl_res_10.Text = lcdesc
                    .lbl_res_11.Text = "(6.12)"
                    ir31 = mCC.ir6_12_Y
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = "My.Ed/"
                    .lbl_res_14.Text = "Mcy.Rd"
                    .lbl_res_15.Text = " = " & Format(ir31, "0.00")
                    PassFail(.lblPass_Fail_2, ir31)

            End Select
        End With
        ' ir32 is only set by load combinations 4 to 7; otherwise it stays 0 and ir31 decides
        ' alone. Both shear ratios must also be within 1. Class 1 and 2 sections must keep the
        ' (6.2) local yield sum within 1, and class 3 and 4 sections the stress ratio ir21. A
        ' combination code not handled above leaves both ratios at 0, and the check then counts as
        ' passed.
        If ir31 <= 1 And ir32 <= 1 And mCC.ir6_17_Z <= 1 And mCC.ir6_17_Y <= 1 Then
            ' For example, a class 2 section with ir31 = 0.90 and both shears at 0.50 still fails
            ' when ir1 + ir2 + ir3 = 1.10, because this sum is tested again here.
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
    ''' Lays out results by the sign of the axial load rather than by the engine's combination code:
    ''' negative, zero and positive axial load each get their own set of checks. The run passes only
    ''' when every ratio it computed is at most 1.
    ''' </summary>
    Private Sub DisplayCodeCheckResults_old()
        ' Every ratio starts at 0, so a check that a branch skips cannot cause a failure in the
        ' final test.
        Dim ir22 As Double = 0, ir31 As Double = 0, ir32 As Double = 0
        Dim ir33 As Double = 0
        Dim ir24 As Double = 0
        Dim ir6_17_Z As Double = 0 ' Vz
        Dim ir6_17_Y As Double = 0 ' Vy
        mcolIRs = New Collection
        With frmMain
            .lbl_res_0.Text = "6.2.6 Shear"

            .lbl_res_1.Text = "Vz.Ed / Vz.Rd = "
            .lbl_res_2.Text = Format(mCC.ir6_17_Z, "0.00")
            ir6_17_Z = mCC.ir6_17_Z
            PassFail(.lblPass_Fail_0, ir6_17_Z)

            .lbl_res_3.Text = "Vy.Ed / Vy.Rd = "
            .lblVy_IR.Text = Format(mCC.ir6_17_Y, "0.00")
            ir6_17_Y = mCC.ir6_17_Y
            PassFail(.lblPass_Fail_Vy, ir6_17_Y)

            ' Negative axial load shows local yield, the tension ratio and the bending-with-axial
            ' check, whose layout depends on the equation name the engine reports.
            If mNed < 0 Then '  compression
                ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                AddInteractionRatio(mcolIRs, "6.2.1", ir22, "(6.2)")

                .lbl_res_4.Text = "6.2.1 General"
                .lbl_res_5.Text = "(6.2) Local yield"
                .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                .lbl_res_9.Text = Format(ir22, "0.00")
                PassFail(.lblPass_Fail_1, ir22)

                .lbl_res_10.Text = "6.2.3  Tension"
                .lbl_res_11.Text = "(6.5)"
                ir24 = mCC.ir6_5
                AddInteractionRatio(mcolIRs, "6.2.3", ir24, "(6.5)")

                .lbl_res_12.Text = " N.Ed / "
                .lbl_res_13.Text = "Nt.Rd"
                .lbl_res_14.Text = ""
                .lbl_res_15.Text = Format(ir24, "0.00")
                PassFail(.lblPass_Fail_2, ir24)

                .lbl_res_16.Text = "6.2.9 Bending and axial force. (" & mCC.EqYield & ")"
                ir31 = mCC.ir21 + mCC.ir22 + mCC.ir23
                AddInteractionRatio(mcolIRs, "6.2.9", ir31, "(6.41)")
                ' With the two-term equation the third term is not printed, but ir31 still
                ' includes ir23 in its sum.
                If mCC.EqYield = "6.41" Then
                    .lbl_res_17.Text = Format(mCC.ir21, "0.00") & " + "
                    .lbl_res_18.Text = Format(mCC.ir22, "0.00") & " = "
                    .lbl_res_20.Text = Format(ir31, "0.00")
                Else
                    .lbl_res_17.Text = "fx.Ed / Fy"
                    .lbl_res_18.Text = ""
                    .lbl_res_19.Text = " = "
                    .lbl_res_20.Text = Format(mCC.ir21, "0.00")
                End If
                PassFail(.lblPass_Fail_3, mCC.ir21)

            ElseIf mNed = 0 Then ' only bending
                ' With zero axial load, box and circular sections are checked by section class,
                ' and every other shape gets local yield plus both member interaction sums.
                If mS.Shape = "[]" Or mS.Shape = "O" Then
                    If (mS.SectionClass <= 2) Then
                        ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                        AddInteractionRatio(mcolIRs, "6.2.1", ir22, "(6.2)")

                        .lbl_res_4.Text = "6.2.1 General"
                        .lbl_res_5.Text = "(6.2) Local yield"
                        .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                        .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                        .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                        .lbl_res_9.Text = Format(ir22, "0.00")
                        PassFail(.lblPass_Fail_1, ir22)

                        ir31 = mCC.ir21 + mCC.ir22
                        AddInteractionRatio(mcolIRs, "6.2.9", ir31, "(6.41)")

                        .lbl_res_10.Text = "6.2.9  Bending and axial"
                        .lbl_res_11.Text = "(6.41)"
                        .lbl_res_13.Text = Format(mCC.ir21, "0.00") & " + "
                        .lbl_res_14.Text = Format(mCC.ir22, "0.00") & " = "
                        .lbl_res_15.Text = Format(ir31, "0.00")
                        PassFail(.lblPass_Fail_2, ir31)
                    Else
                        ' Class 3 uses the single stress ratio, and class 4 and above use a
                        ' three-term sum.
                        If (mS.SectionClass = 3) Then
                            ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                            AddInteractionRatio(mcolIRs, "6.2.1", ir22, "(6.2)")

                            .lbl_res_4.Text = "6.2.1 General"
                            .lbl_res_5.Text = "(6.2) Local yield"
                            .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                            .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                            .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                            .lbl_res_9.Text = Format(ir22, "0.00")
                            PassFail(.lblPass_Fail_1, ir22)

                            ir31 = mCC.ir21
                            AddInteractionRatio(mcolIRs, "6.2.9", ir31, "(6.42)")

                            .lbl_res_10.Text = "6.2.9  Bending and axial (class 3)"
                            .lbl_res_11.Text = "(6.42)"
                            .lbl_res_12.Text = ""
                            .lbl_res_13.Text = mchrSigma & "x.Ed /"
                            .lbl_res_14.Text = " fy = "
                            .lbl_res_15.Text = Format(ir31, "0.00")
                            PassFail(.lblPass_Fail_2, ir31)
                        Else
                            ir31 = mCC.ir21 + mCC.ir22 + mCC.ir23
                            AddInteractionRatio(mcolIRs, "6.2.9", ir31, "(6.44)")

                            .lbl_res_10.Text = "6.2.9  Bending and axial  (class 4)"
                            .lbl_res_11.Text = "(6.44)"
                            .lbl_res_12.Text = mCC.ir21.ToString("0.00") & " + "
                            .lbl_res_13.Text = mCC.ir22.ToString("0.00") & " + "
                            .lbl_res_14.Text = mCC.ir23.ToString("0.00") & " = "
                            .lbl_res_15.Text = Format(ir31, "0.00")
                            PassFail(.lblPass_Fail_2, ir31)

                        End If
                    End If

                Else
                    ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                    AddInteractionRatio(mcolIRs, "6.2.1", ir22, "(6.2)")

                    .lbl_res_4.Text = "6.2.1 General"
                    .lbl_res_5.Text = "(6.2) Local yield"
                    .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                    .lbl_res_9.Text = Format(ir22, "0.00")
                    PassFail(.lblPass_Fail_1, ir22)

                    ir32 = mCC.ir4 + mCC.ir5 + mCC.ir6
                    AddInteractionRatio(mcolIRs, "6.3.3 1", ir32, "(6.61)")

                    .lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
                    .lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
                    .lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
                    .lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
                    .lbl_res_20.Text = Format(ir32, "0.00")
                    PassFail(.lblPass_Fail_3, ir32)

                    ir33 = mCC.ir7 + mCC.ir8 + mCC.IR9
                    AddInteractionRatio(mcolIRs, "6.3.3 2", ir33, "(6.62)")

                    .lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
                    .lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
                    .lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
                    .lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
                    .lbl_res_25.Text = Format(ir33, "0.00")
                    PassFail(.lblPass_Fail_4, ir33)

                End If

            Else
                ' Positive axial load shows every check: local yield, bending with axial force and
                ' both member interaction sums.
                ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                AddInteractionRatio(mcolIRs, "6.2.1", ir22, "(6.2)")

                .lbl_res_4.Text = "6.2.1 General"
                .lbl_res_5.Text = "(6.2) Local yield"
                .lbl_res_6.Text = Format(mCC.ir1, "0.00") & " + "
                .lbl_res_7.Text = Format(mCC.ir2, "0.00") & " + "
                .lbl_res_8.Text = Format(mCC.ir3, "0.00") & " = "
                .lbl_res_9.Text = Format(ir22, "0.00")
                PassFail(.lblPass_Fail_1, ir22)


                .lbl_res_10.Text = "6.2.9 Bending and axial force. "
                .lbl_res_11.Text = "(" & mCC.EqYield & ")"
                ir31 = mCC.ir21 + mCC.ir22 + mCC.ir23
                AddInteractionRatio(mcolIRs, "6.2.9", ir31, "(6.41)")
                If mCC.EqYield = "6.41" Then
                    .lbl_res_13.Text = Format(mCC.ir21, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.ir22, "0.00") & " = "
                    .lbl_res_15.Text = Format(ir31, "0.00")
                Else
                    .lbl_res_12.Text = Format(mCC.ir21, "0.00") & " + "
                    .lbl_res_13.Text = Format(mCC.ir22, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.ir23, "0.00") & " = "
                    .lbl_res_15.Text = Format(ir31, "0.00")
                End If
                PassFail(.lblPass_Fail_2, ir31)

                ir32 = mCC.ir4 + mCC.ir5 + mCC.ir6
                AddInteractionRatio(mcolIRs, "6.3.3 1", ir32, "(6.61)")

                .lbl_res_16.Text = "6.3.3 Bending and axial (6.61)"
                .lbl_res_17.Text = Format(mCC.ir4, "0.00") & " + "
                .lbl_res_18.Text = Format(mCC.ir5, "0.00") & " + "
                .lbl_res_19.Text = Format(mCC.ir6, "0.00") & " = "
                .lbl_res_20.Text = Format(ir32, "0.00")
                PassFail(.lblPass_Fail_3, ir32)

                ir33 = mCC.ir7 + mCC.ir8 + mCC.IR9
                AddInteractionRatio(mcolIRs, "6.3.3 2", ir33, "(6.62)")

                .lbl_res_21.Text = "6.3.3 Bending and axial (6.62)"
                .lbl_res_22.Text = Format(mCC.ir7, "0.00") & " + "
                .lbl_res_23.Text = Format(mCC.ir8, "0.00") & " + "
                .lbl_res_24.Text = Format(mCC.IR9, "0.00") & " = "
                .lbl_res_25.Text = Format(ir33, "0.00")
                PassFail(.lblPass_Fail_4, ir33)

            End If
        End With
        ' All five ratios must be at most 1; any ratio a branch did not set is still 0 and
        ' therefore passes.
        If ir22 <= 1 And ir31 <= 1 And ir32 <= 1 And _
                ir33 <= 1 And ir24 <= 1 Then
            mCodeCheckPassed = True
        Else
            mCodeCheckPassed = False
        End If
    End Sub
    ''' <summary>
    ''' The text "CLEAR", in any letter case, resets the label; any other text replaces the label
    ''' content and highlights it yellow with a 3D border.
    ''' </summary>
    Private Sub DisplayErrorMessage(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = BorderStyle.Fixed3D
            lbl.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Unlike the error label, warnings are appended with a line break, so several warnings build
    ''' up until a "CLEAR" call.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = BorderStyle.Fixed3D
            lbl.Text += txt & vbCrLf
        End If
    End Sub
    ''' <summary>
    ''' Clears the error list and applies the single input rule: C1 must exceed 0.5. For example C1
    ''' = 0.5 is reported and sets DataError, while 0.51 passes.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False
        DisplayListError(frmMain.lstErrors, "clear")
        If mC1LTB <= 0.5 Then
            DisplayListError(frmMain.lstErrors, "C1 is <= 0.5")
            DataError = True
            Beep()
        End If
    End Sub
#End Region
#Region "calcs"
    Public Sub RecalculateAll()
        Dim DataError As Boolean
        Dim SteelYield As New cSteelYield
        Dim msg As String = ""

        Dim endYield As String

        ' errors must be cleared  before call to check input data
        DisplayListError(frmMain.lstErrors, "CLEAR")
        ' A failed input check stops the run before anything else changes, so the previous engine
        ' and its displayed results stay in place.
        CheckInputData(DataError)
        If DataError = True Then Exit Sub

        'Errors and Warnings should be cleared but this is already done as part of the checkinput data test
        mCalcDetails = ""

        ' Target passed to the section's unit conversion, which runs only when the section is in
        ' inches.
        endYield = "in_mm"
        If mIsUserFy = True Then
            ' A user yield stress of exactly 100 is rejected and 800 is accepted; the run stops
            ' after the calculation details were already emptied, while the old engine remains.
            If mFy <= 100 Or mFy > 800 Then
                DisplayListError(frmMain.lstErrors, "Fy is < 100  or > 800")
                Exit Sub
            End If
        Else
            SteelYield = New cSteelYield
            SteelYield.OutputUnits = mUnits
            SteelYield.Grade = mGrade
            If mS.Units = "inch" Then mS.ConvertUnits(endYield)

            ' The thickness used for the table lookup is the wall for circular sections and the
            ' flange for all others, because the looked-up yield stress depends on it.
            If mS.Shape = "O" Then
                SteelYield.thickness = mS.tweb
            Else
                SteelYield.thickness = mS.Tflange
            End If

            ' Maps the short code to the material standard name the lookup expects; for an unknown
            ' code, mFy keeps whatever value it held, and the run carries on unless that value is
            ' 0.
            Select Case mSteelThicknesscode
                Case "US"
                    mFy = SteelYield.FyByMaterialCode("AISC")

                Case "EN"
                    mFy = SteelYield.FyByMaterialCode("EN10025")

                Case "BS"
                    mFy = SteelYield.FyByMaterialCode("BS5950_2000")

                Case "NK"
                    mFy = SteelYield.FyByMaterialCode("NORSOK")

                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

            ' A lookup result of 0 is treated as a thickness beyond the table, and the run stops
            ' so no check is made with a zero yield stress.
            If mFy = 0 Then
                msg = "A steel thickness is greater then EN 10025-2:2019 Table 7." & vbCrLf & " Specify your design value of Fy in the User Fy input box"
                MsgBox(msg, MsgBoxStyle.Critical, "Steel thickness error")
                Exit Sub
            End If
        End If


        ' The engine must be built and run before its details are copied and before DisplayResults
        ' reads its results.
        CreateCodeCheckObject()
        mCC.CodeCheck()
        mCalcDetails = mCC.CalcDetails

        DisplayResults()

    End Sub
    ''' <summary>
    ''' Creates a new engine on every run so no results carry over, sets the shared section's
    ''' fabricated flag from the welded input, and copies every input into the engine.
    ''' </summary>
    Private Sub CreateCodeCheckObject()

        mCC = New cEurocode3_2005

        If mWelded Then
            mS.Fabricated = True
        Else
            mS.Fabricated = False
        End If
        With mCC
            .Section = mS
            .Rolled = mRolled
            .Welded = mWelded

            .GammaM0 = mGammaM0
            .GammaM1 = mGammaM1
            .aLT_a = mAlphaLT_a
            .aLT_b = mAlphaLT_b
            .aLT_c = mAlphaLT_c
            .aLT_d = mAlphaLT_d

            .Lb = mLb
            .LcolY = mLcolMajor
            .LcolZ = mLcolMinor
            .LcolTorsion = mLcolTorFlex

            .cMlt = mCmLT
            .Cmy = mCmy
            .Cmz = mCmz
            .C1LTB = mC1LTB
            .C2LTB = mC2LTB
            .kcLTB = mkcLTB
            .kLTB = mkLTB
            .Neta = mNeta
            .Fy = mFy
            .Fu = mFu
            ' Forces go from kN to N by × 1000 and moments from kNm to Nmm by × 1,000,000; for
            ' example My.Ed = 150 kNm becomes 150,000,000.
            .Pdaxial = mNed * 1000
            .MdMajor = mMyed * 1000000
            .MdMinor = mMzed * 1000000
            .VSd = mVed * 1000
            .VyEd = mVyEd * 1000  'from kN to N
            .Use_6_3_1_2__4_COL = mIs_Use_6312_4
            .Use_6_3_2_2__4_LTB = mIs_Use_6322_4

        End With
    End Sub
#End Region

#Region "save inputs for VBA interface"
    ''' <summary>
    ''' Writes a plain text file, replacing any existing file of that name. Lines starting with "*"
    ''' act as headings. The section properties follow one value per line in a fixed order, then
    ''' labelled lines for lengths, loads and yield stress.
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)

        Dim fnum As Short

        ' FreeFile supplies an unused file number so this file does not clash with others open in
        ' the program.
        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Output)


        PrintLine(fnum, "* file = " & fname)

        PrintLine(fnum, "* data -EC3 ")

        With mS
            PrintLine(fnum, .ID)
            ' TAB(11) puts the rolled flag at column 11 on the same line as the descriptor.
            PrintLine(fnum, .Descriptor, TAB(11), mRolled)
            PrintLine(fnum, .Shape)
            PrintLine(fnum, .Depth)
            PrintLine(fnum, .Bflange)
            PrintLine(fnum, .Tflange)
            PrintLine(fnum, .tweb)


            PrintLine(fnum, .Area)
            PrintLine(fnum, .Ixx)
            PrintLine(fnum, .Iyy)

            PrintLine(fnum, .Sxx)
            PrintLine(fnum, .Syy)

            PrintLine(fnum, .Jtorsion)
            PrintLine(fnum, .Iwarping)
        End With

        PrintLine(fnum, "Lb     = " & mLb)
        PrintLine(fnum, "Lyy    = " & mLcolMajor)     ' full length
        PrintLine(fnum, "Lzz    = " & mLcolMinor)     ' full length 
        PrintLine(fnum, "ASF    = ")

        PrintLine(fnum, "* loads ")
        PrintLine(fnum, "Nsd    = " & mNed)
        PrintLine(fnum, "MySd   = " & mMyed)
        PrintLine(fnum, "MzSd   = " & mMzed)
        PrintLine(fnum, "Vsd    = " & mVed)
        PrintLine(fnum, "Fy     = " & mFy)

        FileClose(fnum)

    End Sub


#End Region
#Region "print results"
    ''' <summary>
    ''' Prints or previews through a standard PrintDocument. Cancelling the printer dialog returns
    ''' without printing. Margins are in hundredths of an inch, and OriginAtMargins moves the
    ''' drawing origin to the top-left margin.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As System.Windows.Forms.PrintDialog, ByVal dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without showing the usual progress dialog.
        pd.PrintController = New System.Drawing.Printing.StandardPrintController

        'Set printer to use
        If dlgPrint.ShowDialog() = DialogResult.OK Then
            pd.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If
        ' The page handler is attached only for this job and removed afterwards, so repeated calls
        ' never stack several handlers on one document.
        AddHandler pd.PrintPage, AddressOf Me.Print_Output
        If IsPrintPreview = True Then
            dlgPrintPreview.Document = pd
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf Me.Print_Output
    End Sub
    ''' <summary>
    ''' Draws the whole report on a single page, because HasMorePages is never set. If the header
    ''' routine returns False, the page is left blank apart from whatever that routine drew.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'An example that prints the results of this program
        Dim y As Single
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
            ' Content starts 170 units below the margin origin, leaving room for the header drawn
            ' above.
            y = 170
        Else
            Exit Sub
        End If
        ' set up pixel widths for printing proportionally spaced results
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        ' Columns are tenths of the margin width; Integer conversion rounds half to even, so a
        ' width of 755 gives 75.5, which becomes a column width of 76.
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth


        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        ' Line height for the regular font; every block below advances y by it.
        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString(mCC.Title, myfont_bold, Brushes.Black, lt, y)
        y += h


        ' Blocks are drawn in order, and each one moves the shared y down by the space it used.
        PrintLoadData(e, y)

        PrintSectionData(e, y)

        PrintDesignResistances(e, y)


        PrintcodeCheckResults(e, y)

        ' footers
        h = myFont.GetHeight(e.Graphics)

        ' Footer lines start four line heights above the bottom margin, so they sit at the page
        ' foot whatever y has reached.
        y = e.MarginBounds.Bottom - 4 * h
        e.Graphics.DrawString(General1.Footer1, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y += h
        e.Graphics.DrawString(General1.Footer2, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y += h
        e.Graphics.DrawString(General1.Footer3, myFont, Brushes.Black, e.MarginBounds.Left, y)
        myFont.Dispose()
        myfont_bold.Dispose()


    End Sub

    ''' <summary>
    ''' Prints the engine's resistances in three columns, with the heading giving their units, and
    ''' leaves a blank line after the block.
    ''' </summary>
    Private Sub PrintDesignResistances(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth

        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString("Section Design Resistances   (kN, kNm)", myfont_bold, Brushes.Black, lt, y)
        y += h
        e.Graphics.DrawString("Nt.Rd   = " & Format(mCC.NtRd, "0.00"), myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("Nby.Rd  = " & Format(mCC.NbyRd, "0.00"), myFont, Brushes.Black, pos3, y)
        e.Graphics.DrawString("Nbz.Rd  = " & Format(mCC.NbzRd, "0.00"), myFont, Brushes.Black, pos6, y)
        y += h
        e.Graphics.DrawString("Mply.Rd = " & Format(mCC.MplyRd, "0.00"), myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("Mplz.Rd = " & Format(mCC.MplzRd, "0.00"), myFont, Brushes.Black, pos3, y)
        e.Graphics.DrawString("Mby.Rd  = " & Format(mCC.MbyRd, "0.00"), myFont, Brushes.Black, pos6, y)
        y += h
        e.Graphics.DrawString("Mcy.Rd  = " & Format(mCC.McyRd, "0.00"), myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("Mcz.Rd  = " & Format(mCC.MczRd, "0.00"), myFont, Brushes.Black, pos3, y)
        y += h
        e.Graphics.DrawString("Vz.Rd   = " & Format(mCC.VczRd, "0.00"), myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("Vy.Rd   = " & Format(mCC.VcyRd, "0.00"), myFont, Brushes.Black, pos3, y)
        y += 2 * h
        myFont.Dispose()
        myfont_bold.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the partial factors, then the equivalent-moment and buckling factors. It adds a note
    ''' for each buckling check the engine skipped, then the shear ratios and the class 3 or 4
    ''' stress line, then the member checks. The final verdict reads the stored pass flag instead of
    ''' recomputing it.
    ''' </summary>
    Private Sub PrintcodeCheckResults(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth

        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim myfont_italic As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Italic)
        Dim myfont_BoldUl As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)

        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString("Code check results", myfont_bold, Brushes.Black, lt, y)
        y += h
        e.Graphics.DrawString("NAD factors:", myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("ɣ.M0 = " & Format(mCC.GammaM0, "0.00"), myFont, Brushes.Black, pos3, y)
        e.Graphics.DrawString("ɣ.M1 = " & Format(mCC.GammaM1, "0.00"), myFont, Brushes.Black, pos5, y)
        e.Graphics.DrawString("ɳ = " & Format(mCC.Neta, "0.00"), myFont, Brushes.Black, pos7, y)

        y += h
        e.Graphics.DrawString("Equivalent moment factors:", myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("CmLT = " & mCmLT, myFont, Brushes.Black, pos3, y)
        e.Graphics.DrawString("Cmy = " & mCmy, myFont, Brushes.Black, pos5, y)
        e.Graphics.DrawString("Cmz = " & mCmz, myFont, Brushes.Black, pos7, y)
        y += h

        e.Graphics.DrawString("Buckling moment factors:", myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("C1 = " & mC1LTB, myFont, Brushes.Black, pos3, y)
        e.Graphics.DrawString("C2 = " & mC2LTB, myFont, Brushes.Black, pos5, y)
        e.Graphics.DrawString("kc = " & mkcLTB, myFont, Brushes.Black, pos7, y)
        y += h


        ' Each note is printed only when the engine reports that check as not required, and each
        ' printed note takes a line.
        If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired = False Then
            e.Graphics.DrawString("6.3.1.2(4) Col buckling effects may be ignored", myFont, Brushes.Black, lt, y)
            y += h
        End If
        If mCC.c6_3_2_2_LTBcheckIsRequired = False Then
            e.Graphics.DrawString("6.3.2.2(4) LTB effects may be ignored", myFont, Brushes.Black, lt, y)
            y += h
        End If

        y += h


        e.Graphics.DrawString("6.2.6 Shear", myfont_italic, Brushes.Black, lt, y)
        y += h

        e.Graphics.DrawString("Vz.Ed / Vz.Rd = " & Format(mCC.ir6_17_Z, "0.00"), myFont, Brushes.Black, lt, y)   ' Vz
        e.Graphics.DrawString("Vy.Ed / Vy.Rd = " & Format(mCC.ir6_17_Y, "0.00"), myFont, Brushes.Black, pos5, y)    'Vy
        y += 2 * h


        Dim IR9 As Double, ir22 As Double, ir24 As Double, ir31 As Double, ir32 As Double
        ' Only class 3 and class 4 sections print a stress-ratio line here; classes 1 and 2 print
        ' nothing in this block.
        Select Case mS.SectionClass
            Case 3
                e.Graphics.DrawString("6.2.9.2 Class 3 cross-section", myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.42)", myFont, Brushes.Black, lt, y)
                Dim s As String = Format(mCC.ir21, "0.00")

                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += 2 * h
            Case 4

                e.Graphics.DrawString("6.2.9.3 Class 4 cross-section", myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.43)", myFont, Brushes.Black, lt, y)
                Dim s As String = Format(mCC.ir21, "0.00")

                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += 2 * h
        End Select
        PrintIRs(e, y)
        y += 2 * h
        ' The verdict comes from the last screen display run, so it matches what the form showed.
        If mCodeCheckPassed = True Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, myfont_BoldUl, Brushes.Black, pos4, y)
        Else
            e.Graphics.DrawString("Section fails", myfont_BoldUl, Brushes.Black, pos4, y)
        End If
        myFont.Dispose()
        myfont_bold.Dispose()
        myfont_italic.Dispose()
        myfont_BoldUl.Dispose()
    End Sub

    ''' <summary>
    ''' Repeats the screen's branch on load combination and rebuilds the same sums for printing; a
    ''' code outside these cases prints nothing.
    ''' </summary>
    Private Sub PrintIRs(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth

        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim myfont_italic As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Italic)
        Dim myfont_BoldUl As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)

        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s As String
        Dim ir24, ir31 As Double
        Select Case CInt(mCC.LoadCombination)

            ' (6.5) + (6.12Y) + (6.12Z) of (6.43) + (6.65T) + (6.65Y)
            Case 20
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h

                e.Graphics.DrawString("(6.5)+(6.12Y)+(6.12Z)", myfont_italic, Brushes.Black, lt, y)
                ' Adds the three ratios so the printed total matches the screen; for example 0.20,
                ' 0.50 and 0.25 print as "0.20 + 0.50 + 0.25 = 0.95".
                ir24 = mCC.ir6_5 + mCC.ir6_12_Y + mCC.ir6_12_Z
                s = Format(mCC.ir6_5, "0.00") _
                        & " + " & Format(mCC.ir6_12_Y, "0.00") _
                        & " + " & Format(mCC.ir6_12_Z, "0.00") _
                        & " = " & Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ' (6.12Y) + (6.12Z) or  (6.65Y) + (6.65Z)
            Case 21
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h

                e.Graphics.DrawString("(6.12Y)+(6.12Z)", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_12_Y + mCC.ir6_12_Z
                s = Format(Format(mCC.ir6_12_Y, "0.00") & " + " & _
                        Format(mCC.ir6_12_Z, "0.00") & " = " & _
                        Format(ir24, "0.00"), "")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h
                ' (6.5) + (6.54) + (6.12Z)  or (6.63) + (6.67Z)
            Case 1
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h

                e.Graphics.DrawString("(6.5)+(6.54)+(6.12)", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_5 + mCC.ir6_54 + mCC.ir6_12_Z
                s = Format(mCC.ir6_5, "0.00") & " + " & _
                        Format(mCC.ir6_54, "0.00") & " + " & _
                        Format(mCC.ir6_12_Z, "0.00") & " = " & _
                        Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ' (6.41)  or (6.55)
            Case 2
                e.Graphics.DrawString("6.2.9.1 Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h

                e.Graphics.DrawString("(6.41)", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir21 + mCC.ir22
                s = Format(mCC.ir21, "0.00") & " + " & _
                        Format(mCC.ir22, "0.00") & " = " & _
                        Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ' (6.5) ' only class1 2 section  or (6.13)
            Case 3
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h

                e.Graphics.DrawString("(6.5)    Nt.Ed/Nt.Rd", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_5
                s = Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ' (6.61)  , (6.62) while 6.3.1.1 or 6.3.1.2 conditions satisfied() or (6.63) , (6.64)
            Case 4, 5

                e.Graphics.DrawString("6.3.3 Bending and axial", myfont_italic, Brushes.Black, lt, y)
                y += h
                ' Prints the three equivalent moment factors to two decimals before the two
                ' interaction sums.
                s = "CmLT = " & Format(mCmLT, "0.00") & "    Cmy = " & Format(mCmy, "0.00") & "    Cmz = " & Format(mCmz, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, lt, y)
                y += 2 * h
                ir24 = mCC.ir4 + mCC.ir5 + mCC.ir6
                e.Graphics.DrawString(" (6.61)", myFont, Brushes.Black, lt, y)

                s = Format(mCC.ir4, "0.00") & " + " & _
                        Format(mCC.ir5, "0.00") & " + " & _
                        Format(mCC.ir6, "0.00") & " = " & _
                        Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ir31 = mCC.ir7 + mCC.ir8 + mCC.IR9
                e.Graphics.DrawString(" (6.62)", myFont, Brushes.Black, lt, y)
                s = Format(mCC.ir7, "0.00") & " + " & _
                        Format(mCC.ir8, "0.00") & " + " & _
                        Format(mCC.IR9, "0.00") & " = " & _
                        Format(ir31, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

                ' Keeps the larger of the two sums, as the screen display does.
                ir24 = Max(ir24, ir31)

                ' compression  (6.9)  using N.Ed / N.Rd (no buckling checks)
            Case 6, 7
                ' The test is written the other way round from the screen display but chooses the
                ' same branch for each value.
                If mCC.c6_3_1_2_ColumnBucklingCheckIsRequired = False Then
                    ir24 = mCC.ir6_9
                    e.Graphics.DrawString("6.2.4 Compression (6.9))", myFont, Brushes.Black, lt, y)
                    y += h

                    e.Graphics.DrawString("(6.9)   N.Ed / Nc.Rd", myFont, Brushes.Black, lt, y)
                    s = Format(mCC.ir6_9, "0.00")

                    e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                    y += h
                Else
                    ir24 = mCC.ir6_46_Y
                    e.Graphics.DrawString("6.3.1.1 Compression (6.46)", myFont, Brushes.Black, lt, y)
                    y += h

                    e.Graphics.DrawString("N.Ed / Ncy.Rd", myFont, Brushes.Black, lt, y)

                    s = mCC.ir6_46_Y.ToString("0.00")
                    e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                    y += h

                    ir31 = mCC.ir6_46_Z
                    e.Graphics.DrawString("6.3.1.1 Compression (6.46)", myFont, Brushes.Black, lt, y)
                    y += h

                    e.Graphics.DrawString("N.Ed / Ncz.Rd", myFont, Brushes.Black, lt, y)
                    s = mCC.ir6_46_Z.ToString("0.00")
                    e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                    y += h

                    ir24 = Max(ir24, ir31)

                End If

            Case 8    '(6.54) + (6.12Z) || (6.67Z)
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.54) + (6.12)", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_54 + mCC.ir6_12_Z
                s = Format(mCC.ir6_54, "0.00") & " + " & _
                        Format(mCC.ir6_12_Z, "0.00") & " = " & _
                        Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

            Case 9          '(6.41) || (6.55)
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.41)", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir21 + mCC.ir22
                s = Format(mCC.ir21, "0.00") & " + " & _
                        Format(mCC.ir22, "0.00") & " = " & _
                        Format(ir24, "0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

            Case 10         '(6.54) || (6.65)
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.54)  M.Ed / Mb.Rd", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_54
                s = ir24.ToString("0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

            Case 11         '(6.12) || (6.66)

                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.12)  Mz.Ed / Mcz.Rd ", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_12_Z
                s = ir24.ToString("0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

            Case 12         '(6.12) || (6.66)
                e.Graphics.DrawString("Loading is " & mCC.LoadCombinationDescription, myfont_italic, Brushes.Black, lt, y)
                y += h
                e.Graphics.DrawString("(6.12)  My.Ed / Mcy.Rd", myfont_italic, Brushes.Black, lt, y)
                ir24 = mCC.ir6_12_Y
                s = ir24.ToString("0.00")
                e.Graphics.DrawString(s, myFont, Brushes.Black, pos5, y)
                y += h

        End Select
        myFont.Dispose()
        myfont_bold.Dispose()
        myfont_italic.Dispose()
        myfont_BoldUl.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the section heading line, then either the circular layout or the flanged layout, and
    ''' leaves a blank line after the block.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth

        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim wt As Double
        Dim Str As String


        ' Same weight rule as the screen: an area of 10,000 mm² gives 78.5 kg/m.
        wt = mS.Area * 7850 / 1000000


        e.Graphics.DrawString("Section data ", myfont_bold, Brushes.Black, lt, y)
        ' Fabricated was set from the welded input when the engine was created, so the label
        ' follows that input.
        If mS.Fabricated Then
            Str = mS.UserDescription & "  welded"
        Else
            Str = mS.UserDescription & "  rolled"
        End If
        Dim aSec As cSectionProperties = mS
        ' With a user yield stress the header line shows the weight; otherwise it shows the grade
        ' used for the lookup.
        If mIsUserFy = True Then
            Str = Str & "    Fy =" & Format(mFy, "0.0 MPa") & "     w = " & Format(wt, "0") & " kg/m"
        Else
            Str = Str & "    Grade : " & mGrade & "    Fy =" & Format(mFy, "0.0 MPa")
        End If
        e.Graphics.DrawString(Str, myFont, Brushes.Black, pos2, y)
        y += h


        If aSec.Shape = "O" Then

            e.Graphics.DrawString("Dia  = " & Format(aSec.Depth, "0.0"), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("t.wall = " & Format(aSec.tweb, "0.0"), myFont, Brushes.Black, pos3, y)
            ' D/t is printed to one decimal, for example 168.3 / 5 prints "33.7".
            e.Graphics.DrawString("D / t = " & Format(aSec.Depth / aSec.tweb, "####.#"), myFont, Brushes.Black, pos5, y)
            y += h

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & "  mm2", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("w = " & Format(wt, "0"), myFont, Brushes.Black, pos3, y)
            y += h

            e.Graphics.DrawString("Ix,y = " & Format(mS.Ixx, "###0.0 "), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("rx,y = " & Format(mS.rxx, "###0.0 "), myFont, Brushes.Black, pos3, y)
            y += h

            e.Graphics.DrawString("Wel.y,z   = " & Format(mS.Zxx, "###,###,###") & "  mm3", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Wpl.y,z  = " & Format(mS.Sxx, "###,###,###") & "  mm3", myFont, Brushes.Black, pos3, y)
            y += h
            e.Graphics.DrawString("iy    = " & Format(aSec.rmajor, "###0.0 "), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Ly-y  = " & mLcolMajor, myFont, Brushes.Black, pos3, y)
            e.Graphics.DrawString("Ly/iy = " & Format(mLcolMajor / aSec.rmajor, "###0.0 "), myFont, Brushes.Black, pos6, y)
            y += h

            e.Graphics.DrawString("iz    = " & Format(aSec.rminor, "###0.0 "), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Lz-z  = " & mLcolMinor, myFont, Brushes.Black, pos3, y)
            e.Graphics.DrawString("Lz/iz = " & Format(mLcolMinor / aSec.rminor, "###0.0 "), myFont, Brushes.Black, pos6, y)
            y += h

        Else

            e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), myFont, Brushes.Black, pos2, y)
            e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), myFont, Brushes.Black, pos3 + charwidth, y)
            e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), myFont, Brushes.Black, pos6, y)
            y += h

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & " mm2", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("w = " & Format(wt, "0 kg/m"), myFont, Brushes.Black, pos3 + charwidth, y)
            y += h

            e.Graphics.DrawString("J = " & Format(aSec.Jtorsion, "00.00E+00") & " mm4", myFont, Brushes.Black, lt, y)
            y += h

            e.Graphics.DrawString("Iy      = " & Format(aSec.Imajor, "###,### ") & " mm4", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Iz = " & Format(aSec.Iminor, "###,### ") & " mm4", myFont, Brushes.Black, pos3 + charwidth, y)
            y += h

            e.Graphics.DrawString("Wel.y   = " & Format(mS.Wely, "###,###,###") & "  mm3", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Wel.z  = " & Format(mS.Welz, "###,###,###") & "  mm3", myFont, Brushes.Black, pos3 + charwidth, y)
            y += h

            e.Graphics.DrawString("Wpl.y   = " & Format(mS.Wply, "###,###,###") & "  mm3", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Wpl.z  = " & Format(mS.Wplz, "###,###,###") & "  mm3", myFont, Brushes.Black, pos3 + charwidth, y)
            y += h


            e.Graphics.DrawString("Iw      =" & Format(aSec.Iwarping, "00.00E+00") & " mm6", myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Lb    = " & mLb, myFont, Brushes.Black, pos3 + charwidth, y)
            y += h

            e.Graphics.DrawString("iy    = " & Format(aSec.rmajor, "###0.0 "), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Ly-y  = " & mLcolMajor, myFont, Brushes.Black, pos3, y)
            e.Graphics.DrawString("Ly/iy = " & Format(mLcolMajor / aSec.rmajor, "###0.0 "), myFont, Brushes.Black, pos6, y)
            y += h

            e.Graphics.DrawString("iz    = " & Format(aSec.rminor, "###0.0 "), myFont, Brushes.Black, lt, y)
            e.Graphics.DrawString("Lz-z  = " & mLcolMinor, myFont, Brushes.Black, pos3, y)
            e.Graphics.DrawString("Lz/iz = " & Format(mLcolMinor / aSec.rminor, "###0.0 "), myFont, Brushes.Black, pos6, y)
            y += h

            If aSec.Shape <> "O" Then
                ' A spacing of 0 is read as an unstiffened web.
                If mS.WebStiffenerCentres = 0 Then
                    e.Graphics.DrawString(" Web unstiffened", myFont, Brushes.Black, lt, y)
                Else
                    e.Graphics.DrawString(" Web stiffeners at " & mS.WebStiffenerCentres & " centres", myFont, Brushes.Black, lt, y)
                End If
            End If
        End If
        aSec = Nothing
        myFont.Dispose()
        myfont_bold.Dispose()

        y += 2 * h


    End Sub

    ''' <summary>
    ''' Prints a blank line, a bold heading and the unit row, then the five design actions. The
    ''' "##,##0.00" format turns 1234.5 into "1,234.50".
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim charwidth As Integer = e.MarginBounds.Width / 10
        Dim lt As Integer = e.MarginBounds.X
        Dim pos1 As Single = lt + charwidth
        Dim pos2 As Single = lt + 2 * charwidth
        Dim pos3 As Single = lt + 3 * charwidth
        Dim pos4 As Single = lt + 4 * charwidth
        Dim pos5 As Single = lt + 5 * charwidth
        Dim pos6 As Single = lt + 6 * charwidth
        Dim pos7 As Single = lt + 7 * charwidth
        Dim pos8 As Single = lt + 8 * charwidth
        Dim pos9 As Single = lt + 9 * charwidth

        Dim myFont As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim myfont_bold As System.Drawing.Font = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim h As Single = myFont.GetHeight(e.Graphics)
        Dim PageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        y += h

        e.Graphics.DrawString("Design loads (limit state)", myfont_bold, Brushes.Black, lt, y)
        y += h
        e.Graphics.DrawString("kN", myFont, Brushes.Black, pos2, y)
        e.Graphics.DrawString("kNm", myFont, Brushes.Black, pos6, y)
        y += h
        e.Graphics.DrawString("Axial load (N.Ed) = " & Format(mNed, "##,##0.00"), myFont, Brushes.Black, lt, y)

        y += h

        e.Graphics.DrawString("Shear (Vz.Ed)     = " & Format(mVed, "##,##0.00"), myFont, Brushes.Black, lt, y)

        e.Graphics.DrawString("Moment y-y (My.Ed) = " & Format(mMyed, "##,##0.00"), myFont, Brushes.Black, pos4, y)

        y += h
        e.Graphics.DrawString("Shear (Vy.Ed)     = " & Format(mVyEd, "##,##0.00"), myFont, Brushes.Black, lt, y)
        e.Graphics.DrawString("Moment z-z (Mz.Ed) = " & Format(mMzed, "##,##0.00"), myFont, Brushes.Black, pos4, y)
        y += 2 * h
        myFont.Dispose()
        myfont_bold.Dispose()

    End Sub
#End Region
#Region "print output to Word"
    ''' <summary>
    ''' Starts Word through COM automation and opens a new document from the toolkit.dot template in
    ''' the program folder. It writes the calc header, then the loads, section data and results at
    ''' the selection, and finally the three header strings that the header call returned. If the
    ''' header call reports an error, the document is closed and nothing more is written.
    ''' </summary>
    Public Sub PrintOutputWord()


        Dim IsError As Boolean, strPrName As String = Nothing, strPrintedBy As String = Nothing, strProjectDescription As String = Nothing

        'Create Word Object
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then mobjWord.Visible = True

        ' The template must exist in the program folder for the document to open.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        'print the calc header
        General1.PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, IsError, strPrName, strPrintedBy, strProjectDescription, "")
        If IsError Then
            mobjDoc.Close()
            Exit Sub
        End If

        ' Every helper below types at this same selection, so text appears in the order the
        ' helpers are called.
        With mobjWord.selection

            'Insert print data here
            .Paragraphs(1).tabstops.clearall()


            .font.Name = "arial"
            .font.SIZE = 10

            .typetext(vbCrLf)
            .typetext(mCC.Title & vbCrLf)
            .typetext(vbCrLf)

            PrintDesignLoadsWord()
            PrintSectionDataWord()

            PrintCodeCheckResultsWord()


            .typetext(strPrName)
            .typeparagraph()
            .typetext(strPrintedBy)
            .typeparagraph()
            .typetext(strProjectDescription)
        End With


    End Sub
    ''' <summary>
    ''' Writes the design loads through the Word selection; tab stops are in points, so the two
    ''' columns start at 72 and 288.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()
        Dim mm As String, kN As String, kNm As String

        Dim IsError As Boolean = True
        mm = "m"
        kN = "kN"
        kNm = "kn-m"

        With mobjWord.selection

            .font.Bold = True
            .typetext("Design loads" & vbCrLf)
            .font.Bold = False
            .Paragraphs.tabstops.Add(Position:=72)
            .Paragraphs.tabstops.Add(Position:=288)
            Dim abc As Boolean = True

            .typetext(vbTab & kN & vbTab & "       kN-m" & vbCrLf)
            .typetext(" Axial load (N.Ed)  = " & Format(mNed, "##,##0.00") & vbTab)
            .typetext(" Moment y-y (My.Ed) = " & Format(mMyed, "##,##0.00") & vbCrLf)
            ' For circular sections the shear value is labelled as a vector sum; other shapes
            ' label it as the z shear.
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVed, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vz.Ed) = " & Format(mVed, "##,##0.00") & vbTab)
            End If

            .typetext(" Moment z-z (Mz.Ed) = " & Format(mMzed, "##,##0.00") & vbCrLf & vbCrLf)
        End With


    End Sub
    ''' <summary>
    ''' Writes effective lengths and section data. The first paragraph's tab stops are cleared
    ''' before each group gets its own stops, so the columns of one group do not carry into the
    ''' next.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim mm As String, mm2 As String, mm3 As String, mm4 As String, mm6 As String, MPa As String
        Dim Section As String

        Dim IsError As Boolean = True
        mm = "mm"
        mm2 = " mm2"
        mm3 = " mm3"
        mm4 = " mm4"
        mm6 = " mm6"
        MPa = " MPa"


        ' Same weight rule as the screen with the steps reordered: 10,000 mm² gives "79" once
        ' formatted to whole kilograms.
        Section = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"

        With mobjWord.selection

            .typeparagraph()
            .font.Bold = True
            .typetext("Effective lengths " & vbCrLf)
            .font.Bold = False

            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(Position:=100)
            .Paragraphs.tabstops.Add(Position:=230)

            .typetext(" Lb = " & mLb & vbTab & "Ly = " & mLcolMajor & vbTab & "Lz = " & mLcolMinor & vbCrLf & vbCrLf)

            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(Position:=150)
            .Paragraphs.tabstops.Add(Position:=260)
            .Paragraphs.tabstops.Add(Position:=360)

            .font.Bold = True
            .typetext("Section Data " & vbCrLf)
            .font.Bold = False
            .typetext(mS.UserDescription & vbTab)
            If mS.Fabricated = True Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)
            End If
            If mIsUserFy = True Then
                .typetext("Fy =" & Format(mFy, "0.0") & MPa & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & MPa & vbCrLf)
            End If
            If mS.Shape = "O" Then

                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & mm2 & vbTab & Section & vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & mm3 & vbCrLf)
            Else
                .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("Bf = " & Format(mS.Bflange, "0.0") & vbTab)
                .typetext("Tf = " & Format(mS.Tflange, "0.0") & vbTab)
                .typetext("tw = " & Format(mS.tweb, "0.0") & vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,### ") & mm2 & vbTab & "J = " & Format(mS.Jtorsion, "0.00") & mm4 & vbCrLf)
                ' "scientific" is a named Visual Basic format, so large second moments appear as
                ' mantissa and exponent.
                .typetext("Iy = " & Format(mS.Imajor, "scientific") & mm4 & vbTab)
                .typetext("Iz = " & Format(mS.Iminor, "scientific") & mm4 & vbCrLf)

                .typetext("Wel.y = " & Format(mS.Wely, "###,###,###") & vbTab & vbTab)
                .typetext("Wpl.y= " & Format(mS.Wply, "###,###,###") & "  " & mm3 & vbCrLf)
                .typetext("Wel.z = " & Format(mS.Welz, "##,###,###") & vbTab & vbTab)
                .typetext("Wpl.z = " & Format(mS.Wplz, "##,###,###") & "  " & mm3 & vbCrLf)


            End If
            .typetext("iy = " & Format(mS.rmajor, "0.0 ") & vbTab)
            .typetext("iz = " & Format(mS.rminor, "0.0 ") & mm & vbCrLf)
            .typetext("Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0.0 ") & vbTab)
            .typetext("Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0.0 ") & vbCrLf)
            If mS.Shape <> "O" Then
                ' CSng reduces the warping constant to single precision before converting it to
                ' text.
                .typetext("Cw =" & CStr(CSng(mS.Iwarping)) & mm6 & vbCrLf)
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
    ''' Writes the results by the sign of the axial load, as the alternative screen layout does,
    ''' rather than by the engine's combination code. The closing verdict uses the stored pass flag,
    ''' not the sums computed here.
    ''' </summary>
    Private Sub PrintCodeCheckResultsWord()
        Dim UC As Double
        Dim ir22 As Double, ir31 As Double, ir32 As Double, ir24 As Double

        Dim Str As String
        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf & "Code check results" & vbCrLf)
            .font.Bold = False


            Str = "NAD material factors:     " & vbTab & "ɣ.M0 = " & Format(mCC.GammaM0, "##0.00") & vbTab & "ɣ.M1 = " & Format(mCC.GammaM1, "##0.00") & vbTab & "ɳ = " & Format(mCC.Neta, "##0.00")
            .typetext(Str & vbCrLf)

            Str = "Equivalent moment factors:  " & vbTab & "CmLT  = " & mCmLT & vbTab & "Cmy = " & mCmy & vbTab & "CMz = " & mCmz
            .typetext(Str & vbCrLf)

            Str = "Buckling moment factors:    " & vbTab & "C1  = " & mC1LTB & vbTab & "C2 = " & mC2LTB & vbTab & "kc = " & mkcLTB
            .typetext(Str & vbCrLf)


            .typetext(vbCrLf)
            .typetext("6.2.6 Shear" & vbCrLf)
            .typetext("V.Ed / Vc.Rd = " & Format(mCC.ir6_17_Z, "0.00") & vbCrLf)  ' Vz

            .typetext(vbCrLf)

            If mNed < 0 Then ' compression
                .typetext("6.2.1 General" & vbCrLf)
                .typetext("(6.2) Local yield" & vbTab)
                ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ir22, "0.00") & vbCrLf)
                .typetext(vbCrLf)

                .typetext("6.2.3  Tension" & vbCrLf)
                ir24 = mCC.ir6_5
                .typetext("N.Ed / Nt.Rd =   " & Format(ir24, "0.00") & vbCrLf)
                .typetext(vbCrLf)

                .typetext("6.2.9 Bending and axial force. " & vbCrLf)
                .typetext("(" & mCC.EqYield & ")" & vbTab)
                ir31 = mCC.ir21 + mCC.ir22 + mCC.ir23
                If mCC.EqYield = "6.41" Then
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(ir31, "0.00") & vbCrLf)
                Else
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " + " & Format(mCC.ir23, "0.00") & " = " & Format(ir31, "0.00") & vbCrLf)
                End If

            ElseIf mNed = 0 Then  'just bending
                .typetext("6.2.1 General" & vbCrLf)
                .typetext("(6.2) Local yield" & vbTab)
                ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & "+ " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ir22, "0.00") & vbCrLf)

                ' The buckling-moment line appears only when the engine says lateral-torsional
                ' buckling must be checked.
                If mCC.c6_3_2_2_LTBcheckIsRequired Then
                    .typetext("6.3.2  Uniform members in bending" & vbCrLf)
                    .typetext("(6.54)" & vbTab)
                    ir24 = mCC.ir6_54
                    .typetext("My.Ed / Mb.Rd = " & Format(ir24, "0.00") & vbCrLf)
                    .typetext(vbCrLf)
                End If

            Else ' combined loading
                .typetext("6.2.1 General" & vbCrLf)
                .typetext("(6.2) Local yield" & vbTab)
                ir22 = mCC.ir1 + mCC.ir2 + mCC.ir3
                .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " + " & Format(mCC.ir3, "0.00") & " = " & Format(ir22, "0.00") & vbCrLf)

                .typetext(vbCrLf)


                .typetext("6.2.9 Bending and axial force. " & vbCrLf)
                .typetext("(" & mCC.EqYield & ")" & vbTab)
                ir31 = mCC.ir21 + mCC.ir22 + mCC.ir23
                If mCC.EqYield = "6.41" Then
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " = " & Format(ir31, "0.00") & vbCrLf)
                Else
                    .typetext(Format(mCC.ir21, "0.00") & " + " & Format(mCC.ir22, "0.00") & " + " & Format(mCC.ir23, "0.00") & " = " & Format(ir31, "0.00") & vbCrLf)
                End If
                .typetext(vbCrLf)

                .typetext("6.3.3 Bending and axial" & vbTab)
                .typetext("  CmLT = " & Format(mCmLT, "0.00") & "    Cmy = " & Format(mCmy, "0.00") & "    Cmz = " & Format(mCmz, "0.00") & vbCrLf)
                .typetext(vbCrLf)
                .typetext("  (6.61)" & vbTab)
                ir32 = mCC.ir4 + mCC.ir5 + mCC.ir6


                .typetext(Format(mCC.ir4, "0.00") & " + " & Format(mCC.ir5, "0.00") & " + " & Format(mCC.ir6, "0.00") & " = " & Format(ir32, "0.00") & vbCrLf)


                .typetext("  (6.62)" & vbTab)
                UC = mCC.ir7 + mCC.ir8 + mCC.IR9
                .typetext(Format(mCC.ir7, "0.00") & " + " & Format(mCC.ir8, "0.00") & " + " & Format(mCC.IR9, "0.00") & " = " & Format(UC, "0.00") & vbCrLf)


            End If
            .typetext(vbCrLf)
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
#End Region
#Region "general"
    ''' <summary>
    ''' A ratio at or below 1 gives a green blank marker and anything above gives a red "X"; 1.004
    ''' fails even though its label rounds to "1.00".
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)
        lbl.Visible = True
        If IR <= 1 Then

            lbl.BackColor = Color.Lime
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Red
            lbl.Text = "X"
        End If
    End Sub
#End Region
#Region "localised library versions"
    ''' <summary>
    ''' Opens the settings dialog modally, so the caller waits until it is closed.
    ''' </summary>
    Public Sub ShowfrmSettings()
        frmNADSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves both to reset and to add: "CLEAR", in any letter case, empties and hides the list and
    ''' its caption, and any other text shows both and appends one line.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True

                .Items.Add(txt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same reset-or-append behaviour as the error list, applied to the warnings list and its
    ''' caption.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False

                .Items.Clear()
            Else
                frmMain.Lbl_LstWarnings.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True

                .Items.Add(txt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Wraps one ratio with its description and reference and adds it keyed by description; a
    ''' repeated key would raise an error, so each key is used only once per run, and every run
    ''' starts from a new collection.
    ''' </summary>
    Private Sub AddInteractionRatio(ByRef IRcol As Collection, ByRef Desc As String, ByRef v As Double, ByRef ref As String)
        Dim newIR As New cInteractionRatio
        With newIR
            .Description = Desc
            .Value = v
            .Reference = ref
        End With

        ' need to use Desc as key value
        IRcol.Add(newIR, newIR.Description)
    End Sub
#End Region
End Class
