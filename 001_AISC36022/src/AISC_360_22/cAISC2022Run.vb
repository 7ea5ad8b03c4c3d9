' Checks one steel member against the AISC 360-22 design rules and shows the result on the main
' form, a printed page and a Word document. InputData stores the section, lengths, loads and
' design basis, sets the unit multipliers and then calls RecalculateAll. RecalculateAll validates
' the input, fixes Fy, moves the section into inches and builds a fresh cAISC2022 object from the
' stored fields. After the check it moves the section back to millimetres for UK input and fills
' the form. The print and Word routines only read mS and the last mCC, so RecalculateAll must have
' run first.
Imports AISC_360_22.General1

Namespace AISC_360_22
Public Class cAISC2022Run
    Private mS As cSectionProperties                    ' section object
    Private mCC As cAISC2022                           ' AISC code check object
    Private mCodeToUse As String
    Private mFy As Single
    Private mGrade As String
    Private mIsUserFy As Boolean
    Private mSteelThicknessCode As String
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mLcolz As Single                        ' LTB length input by user
    Private mG5_Lv As Single                        ' length of shear element NCCI SN012a-EN-EU
    ''' <summary>
    ''' InputData stores the moments and the shear as absolute values. Only mPu keeps its sign,
    ''' because a negative value selects the tension branches in the warnings, the displays and the
    ''' printouts.
    ''' </summary>
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    Private mVuy As Double
    Private mMuz As Double
    Private mIPmoment As String                     ' controls whether Mlt ratio is input or calculated
    Private mUseAppx8 As Boolean                    ' Use appendix 8 (direct analysis method)
    Private mUnits As String
    ''' <summary>
    ''' GetInputLoadFactors sets these multipliers. CreateCodeCheckObject multiplies the stored
    ''' input by them, which turns UK input into the inch-kip values given to mCC; for US input
    ''' every multiplier is 1.
    ''' </summary>
    Private mcvL As Single                          'multipliers for unit conversion
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single
    Private mPhiFactorsSetToOne As Boolean = False
    Private mRegisteredUser As String
    Private mCurrentInputDataFile As String
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrdelta As String = "δ"
    ''' <summary>
    ''' Default resistance and safety factors, used until a caller sets the write-only properties
    ''' below. They are copied into each new cAISC2022 object, so a change takes effect only at the
    ''' next RecalculateAll.
    ''' </summary>
    Private mPhi_t As Single = 0.9
    Private mPhi_c As Single = 0.9
    Private mPhi_b As Single = 0.9
    Private mPhi_v As Single = 0.9
    Private mOmega_t As Single = 1.67
    Private mOmega_c As Single = 1.67
    Private mOmega_b As Single = 1.67
    Private mOmega_v As Single = 1.67
    ''' <summary>
    ''' Late-bound Word application and document. Print_OutputWord creates both, and every *Word
    ''' routine writes through mobjWord.selection.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object

    ''' <summary>
    ''' Copied into mCC on each run. When it is True, the load printouts also list the B1-amplified
    ''' moments from mCC.
    ''' </summary>
    Public WriteOnly Property UseAppendix_8 As Boolean
        Set(ByVal value As Boolean)
            mUseAppx8 = value
        End Set
    End Property

    ''' <summary>
    ''' Phi and omega setters only store values. CreateCodeCheckObject passes them on, while the
    ''' displays read the factors back from mCC, so the form shows what the check actually used.
    ''' </summary>
    Public WriteOnly Property PhiAISC_t() As Single
        Set(ByVal value As Single)
            mPhi_t = value
        End Set
    End Property

    Public WriteOnly Property PhiAISC_c() As Single
        Set(ByVal value As Single)
            mPhi_c = value
        End Set
    End Property

    Public WriteOnly Property PhiAISC_b() As Single
        Set(ByVal value As Single)
            mPhi_b = value
        End Set
    End Property

    Public WriteOnly Property PhiAISC_v() As Single
        Set(ByVal value As Single)
            mPhi_v = value
        End Set
    End Property

    Public WriteOnly Property Omega_t() As Single
        Set(ByVal value As Single)
            mOmega_t = value
        End Set
    End Property
    Public WriteOnly Property Omega_c() As Single
        Set(ByVal value As Single)
            mOmega_c = value
        End Set
    End Property
    Public WriteOnly Property Omega_b() As Single
        Set(ByVal value As Single)
            mOmega_b = value
        End Set
    End Property
    Public WriteOnly Property Omega_v() As Single
        Set(ByVal value As Single)
            mOmega_v = value
        End Set
    End Property

    ''' <summary>
    ''' Always returns the fixed text "AISC", whatever design basis is chosen.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed() As String
        Get
            Return "AISC"
        End Get
    End Property

    ''' <summary>
    ''' Only stored and returned here; no routine in this class reads it while computing or
    ''' displaying.
    ''' </summary>
    Public Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactorsSetToOne
        End Get
        Set(ByVal Value As Boolean)
            mPhiFactorsSetToOne = Value
        End Set
    End Property

    Public Property CurrentInputDataFile() As String
        Get
            CurrentInputDataFile = mCurrentInputDataFile
        End Get
        Set(ByVal Value As String)
            mCurrentInputDataFile = Value
        End Set
    End Property

    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Fy of the last run. When no user Fy is given, RecalculateAll replaces the
    ''' caller's value with the one found from grade and thickness.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Single
        Get
            Return mFy
        End Get
    End Property

    ''' <summary>
    ''' Only "CODEDATA" does anything, and it opens a text window with mCC's calculation text. This
    ''' needs a previous RecalculateAll that built mCC. The match ignores case because of UCase;
    ''' "REVISIONRECORD" is accepted and ignored.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal Value As String)
            Select Case UCase(Value)
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    DisplayData(mCC.CalculationDetails, "Code check detail calculations")
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Opens a new editor window on each call and fills its rich text box with the given text.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim frmM As frmMainTextEditor = New frmMainTextEditor
        With frmM
            .Show()
            .BringToFront()
            .rtbDoc.Text = txt
        End With
    End Sub

    ''' <summary>
    ''' Fills the main form after a successful check. It hides all four shape pictures and shows the
    ''' one matching mS.Shape, then blanks the result and shear labels so no values from a previous
    ''' run remain. Last, it calls the four display routines.
    ''' </summary>
    Public Sub DisplayResults()
        With frmMain
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            ' Shape codes used throughout the class are "I", "[", "[]" and "O". Any other code
            ' leaves every picture hidden and shows a message box.
            Select Case mS.Shape
                Case "I" : .imgShape_0.Visible = True
                Case "[" : .imgShape_1.Visible = True
                Case "[]" : .imgShape_2.Visible = True
                Case "O" : .imgShape_3.Visible = True

                Case Else : MsgBox("Displayresults, imgShape, no index")
            End Select
            ' With a user-given Fy there is no grade to show, so the grade label reads "n.a"; Fy
            ' is shown in both cases.
            If mIsUserFy Then
                .lblGrade.Text = "n.a"
                .lbl_Fy.Text = Format(mFy, "0.00")
            Else
                .lblGrade.Text = mGrade
                .lbl_Fy.Text = Format(mFy, "0.00")
            End If

            .lbl_res_1.Text = ""
            .lbl_res_2.Text = ""
            .lbl_res_3.Text = ""
            .lbl_res_4.Text = ""
            .lbl_res_5.Text = ""
            .lbl_res_6.Text = ""
            .lbl_res_7.Text = ""
            .lbl_res_8.Text = ""
            .lbl_res_9.Text = ""
            .lbl_res_10.Text = ""
            .lbl_res_11.Text = ""
            .lbl_res_12.Text = ""
            .lbl_res_13.Text = ""
            .lbl_res_14.Text = ""

            .lblShear_0.Text = ""
            .lblShear_1.Text = ""
            .lblShear_2.Text = ""
            .lblShear_3.Text = ""
        End With
        ' Order matters only for the list boxes. DisplayWarnings adds the code-check errors and
        ' slenderness warnings, and the result routines then fill their own labels.
        DisplaySectionData()                ' section data
        DisplayWarnings()                   ' show warning messages
        DisplayCodeCheckResults()           ' code check results
        DisplayAdditionalData()             ' additional outputs
    End Sub

    Private Sub DisplayAdditionalData()
        Dim Units As Single
        Dim sStress, s1, s2 As String
        Dim maxRatio, minRatio, shearRatio As Double
        ' Moments are shown divided by 12 for US units and by 1 otherwise. For example, an Mnx_cap
        ' of 1200 is shown as 100.0 for US input.
        If mUnits = "US" Then Units = 12 Else Units = 1
        ' additional data 
        With frmMain
            If mCodeToUse = "ASD" Then
                .lblPhiOmega_0.Text = "Values of " + mchrOmega + " used."
                .lblPhiOmega_1.Text = mchrOmega + ".t = " & mCC.Omega_t
                .lblPhiOmega_2.Text = mchrOmega + ".c = " & mCC.Omega_c
                .lblPhiOmega_3.Text = mchrOmega + ".b = " & mCC.Omega_b
                .lblPhiOmega_4.Text = mchrOmega + ".v = " & mCC.Omega_v
            Else
                .lblPhiOmega_0.Text = "Values of " + mchrPhi + " used."
                .lblPhiOmega_1.Text = mchrPhi + ".t = " & mCC.PhiAISC_t
                .lblPhiOmega_2.Text = mchrPhi + ".c = " & mCC.PhiAISC_c
                .lblPhiOmega_3.Text = mchrPhi + ".b = " & mCC.PhiAISC_b
                .lblPhiOmega_4.Text = mchrPhi + ".v = " & mCC.PhiAISC_v
            End If

            .lbl_add_data_2.Text = "Mc(x-x) from  " & mCC.FlexureEquationXX
            .lbl_add_data_3.Text = "Mc(y-y) from  " & mCC.FlexureEquationYY

            ' The slenderness ratio uses the input-unit length over the section's rxx. This holds
            ' only because RecalculateAll has already moved a UK section back to millimetres
            ' before this runs. Example: 3000 / 50 shows 60.0.
            s1 = "Kx.L/rx = " & Format(mLcolx / mS.rxx, "###0.0")
            .lbl_add_data_4.Text = s1
            s1 = "Ky.L/ry = " & Format(mLcoly / mS.ryy, "###0.0")
            .lbl_add_data_5.Text = s1

            ' Elastic stresses are listed only for ASD; for LRFD these labels keep whatever text
            ' they had.
            If mCC.DesignBasis_LRFDorASD = "ASD" Then
                .lblMemberStresses_0.Text = "Elastic stresses"
                .lblMemberStresses_1.Text = "fac = " & Format(mCC.FcActual, "0.00")
                .lblMemberStresses_2.Text = "fbx top = " & Format(mCC.FbxTopActual, "0.00")
                .lblMemberStresses_3.Text = "fbx bot = " & Format(mCC.FbxBottomActual, "0.00")
                .lblMemberStresses_4.Text = "fby = " & Format(mCC.FbyActual, "0.00")
                .lblMemberStresses_5.Text = "fv = " & Format(mCC.FvyActual, "0.00")
            End If
            ' Each stress is divided by Fy to give a yield ratio. Example: FmaxStress 30 with Fy
            ' 36 gives 0.83, so the label turns lime green.
            maxRatio = mCC.FmaxStress / mFy
            minRatio = mCC.FminStress / mFy
            shearRatio = mCC.FvyActual / mFy
            If maxRatio > 1.0# Then .lblStressRatio1.BackColor = Color.Orange Else .lblStressRatio1.BackColor = Color.LimeGreen
            If Math.Abs(minRatio) > 1.0# Then .lblStressRatio2.BackColor = Color.Orange Else .lblStressRatio2.BackColor = Color.LimeGreen
            ' Shear turns orange above 1/√3 ≈ 0.577, the shear yield limit under the von Mises
            ' criterion. Example: fv 20 with Fy 36 gives 0.556, which stays green.
            If Math.Abs(shearRatio) > 1.0# / Math.Sqrt(3.0#) Then .lblStressRatio3.BackColor = Color.Orange Else .lblStressRatio3.BackColor = Color.LimeGreen
            sStress = "σ"
            .lblYieldRatioMax.Text = "Max " & sStress & "/Fy = " & maxRatio.ToString("0.00")
            .lblYieldRatioMin.Text = "Min " & sStress & "/Fy = " & minRatio.ToString("0.00")
            .lblYieldRatioShear.Text = "Shear " & sStress & "v/Fy = " & shearRatio.ToString("0.00")

            .lblCapacities.Text = "Available strengths"
            ' Round tubes never get the slender-in-compression note; for the other shapes it
            ' follows mCC.
            If Not mS.Shape = "O" Then
                If mCC.SectionIsSlenderInCompression Then
                    .lbl_axial_SL.Text = "Section is SL in uniform compression"
                Else : .lbl_axial_SL.Text = ""
                End If
            Else : .lbl_axial_SL.Text = ""
            End If

            ' Marks the smaller of the two compression strengths with "(min)". The final Else is
            ' reached only when neither comparison holds, for instance when a value is NaN, and
            ' then neither label is marked.
            If mCC.Pncx_cap <= mCC.Pncy_cap Then
                .lbl_Px.Text = "Pcx (min)"
                .lbl_Py.Text = "Pcy"
            ElseIf (mCC.Pncx_cap > mCC.Pncy_cap) Then
                .lbl_Px.Text = "Pcx"
                .lbl_Py.Text = "Pcy (min)"
            Else
                .lbl_Px.Text = "Pcx"
                .lbl_Py.Text = "Pcy"
            End If

            .lbl_Pt.Text = "Pct"
            .lbl_Mx.Text = "Mcx"
            .lbl_My.Text = "Mcy"
            .lbl_Pv.Text = "Vc"
            Dim units_ As Single
            If mUnits = "US" Then units_ = 12 Else units_ = 1
            .lbl_Px_dat.Text = Format(mCC.Pncx_cap, "##,##0.0")
            .lbl_Py_dat.Text = Format(mCC.Pncy_cap, "##,##0.0")
            .lbl_Pt_dat.Text = Format(mCC.Pnt_cap, "##,##0.0")
            ' Only the two moment strengths are divided by the unit divisor. The axial, tension
            ' and shear strengths are shown as mCC returns them.
            .lbl_Mx_dat.Text = Format(mCC.Mnx_cap / Units, "##,##0.0")
            .lbl_My_dat.Text = Format(mCC.Mny_cap / Units, "##,##0.0")

            .lbl_Pv_dat.Text = Format(mCC.Vn_cap, "##,##0.0")

            If mS.Shape = "I" Or mS.Shape = "[" Then
                If mUnits = "US" Then .lbl_add_data_6.Text = "Shear flow, web to flanges kip/in" Else .lbl_add_data_6.Text = "Shear flow, web to flanges N/mm"
                s1 = "Top flange     = " + Format(mCC.ShearFlowTopFlange, "0.00")
                .lbl_add_data_7.Text = s1
                s1 = "Bottom flange = " + Format(mCC.ShearFlowBottomFlange, "0.00")
                .lbl_add_data_8.Text = s1
            Else
                .lbl_add_data_7.Text = ""
                .lbl_add_data_8.Text = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets every pass/fail marker and code-check label, then fills them only when some load is
    ''' non-zero.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()
        With frmMain
            .lblPass_Fail_0.Visible = False
            .lblPass_Fail_1.Visible = False
            .lblPass_Fail_2.Visible = False
            .lblPass_Fail_3.Visible = False
            .lblPass_Fail_4.Visible = False

            .lblShear_0.Text = ""
            .lblShear_1.Text = ""
            .lblShear_2.Text = ""
            .lblShear_3.Text = ""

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
            .lblCodeCheck_16.Text = ""
            .lblCodeCheck_17.Text = ""
            .lblCodeCheck_18.Text = ""
            .lblCodeCheck_19.Text = ""

            ' With all five loads at zero there is nothing to check against, so the labels stay
            ' blank and the pass/fail markers stay hidden.
            If mPu = 0 And mMux = 0 And mMuy = 0 And mVuy = 0 And mMuz = 0 Then
                'nothing to do here
            Else
                DisplayAISCresults()
                DisplayAISCcodeCheckResults()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears only the warnings list. The errors list is not cleared here, so errors that
    ''' RecalculateAll already listed stay, and those from mCC are added after them.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim mse As cAISC2022.stcMessage = Nothing
        Dim myCol As New Collection
        With frmMain
            DisplayListWarning(.lstWarnings, "CLEAR")
            ' Each item of both collections is a cAISC2022.stcMessage whose Message text goes to
            ' the matching list box.
            myCol = mCC.ErrorsCollection
            For Each mse In myCol
                DisplayListError(.lstErrors, mse.Message)
            Next
            ' Beeps once if the code check reported at least one error.
            If myCol.Count > 0 Then Beep()
            myCol = mCC.WarningsCollection
            For Each mse In myCol
                DisplayListWarning(.lstWarnings, mse.Message)
            Next
            ' The slenderness limit depends on the sign of the axial load: 200 when Pu is zero or
            ' positive (compression), 300 when Pu is negative. Example: Lx/rx = 240 gives a
            ' warning in compression but not in tension.
            Select Case mPu
                Case Is >= 0 ' compression or zero
                    If mLcolx / mS.rxx > 200 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                    If mLcoly / mS.ryy > 200 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                Case Is < 0 ' tension

                    If mLcolx / mS.rxx > 300 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                    If mLcoly / mS.ryy > 300 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
            End Select
        End With
    End Sub

    ' AISC 360 code check
    Private Sub DisplayAISCcodeCheckResults()
        ' Shows the shear ratio ir10 and the interaction sum ir1 + ir2 + ir3, each with a
        ' pass/fail marker.
        Dim IR As Single
        Dim c As String = " "
        With frmMain
            .lblShear_0.Text = "Shear.      Vc = " & Format(mCC.Vn_cap, "0.00")
            .lblShear_1.Text = mCC.Vc_eqn
            ' ir10 is the required-to-available shear ratio; DisplayPassFail colours its marker.
            .lblShear_2.Text = "Vr / Vc   = " & Format(mCC.ir10, "#0.0#") : DisplayPassFail(.lblPass_Fail_0, mCC.ir10)

            ' The label names the interaction equation mCC chose, with tension or compression
            ' taken from the sign of mPu. H3-6 has no tension or compression variant.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then
                    c = "H1-1a - Tension"
                Else
                    c = "H1-1a - Compression"
                End If
            ElseIf mCC.CodeCheckEquation = "H1-1b" Then
                If mPu < 0 Then
                    c = "H1-1b - Tension"
                Else
                    c = "H1-1b - Compression"
                End If
            ElseIf mCC.CodeCheckEquation = "H3-6" Then
                ' "&&" is how a WinForms label shows a single ampersand, because a lone "&" would
                ' be read as a mnemonic marker.
                c = "H3-6 Torsion, shear, flexure && axial."
            End If

            ' The total is always the plain sum of the three ratios. Example: 0.30 + 0.40 + 0.20
            ' gives 0.90, which passes.
            IR = mCC.ir1 + mCC.ir2 + mCC.ir3

            .lblCodeCheck_0.Text = c

            ' For H3-6 the first two ratios appear as one term. With the numbers above the label
            ' reads "0.70 + 0.20 = 0.90".
            If mCC.CodeCheckEquation = "H3-6" Then
                .lblCodeCheck_1.Text = Format(mCC.ir1 + mCC.ir2, "#0.00")
                .lblCodeCheck_2.Text = " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(IR, "#0.00")
            Else
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") + " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") + " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") + " ="
                .lblCodeCheck_4.Text = Format(IR, "#0.00")
            End If
            DisplayPassFail(.lblPass_Fail_1, IR)


        End With
    End Sub

    ''' <summary>
    ''' Blanks all eighteen section labels, then shows the dimensions for a round tube, a singly
    ''' symmetric I, or any other shape, followed by properties common to all shapes.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim s1, s2, Units As String
        With frmMain
            .Lbl_sec_data_1.Text = ""
            .Lbl_sec_data_2.Text = ""
            .Lbl_sec_data_3.Text = ""
            .Lbl_sec_data_4.Text = ""
            .Lbl_sec_data_5.Text = ""
            .Lbl_sec_data_6.Text = ""
            .Lbl_sec_data_7.Text = ""
            .Lbl_sec_data_8.Text = ""
            .Lbl_sec_data_9.Text = ""
            .Lbl_sec_data_10.Text = ""
            .Lbl_sec_data_11.Text = ""
            .Lbl_sec_data_12.Text = ""
            .Lbl_sec_data_13.Text = ""
            .Lbl_sec_data_14.Text = ""
            .Lbl_sec_data_15.Text = ""
            .Lbl_sec_data_16.Text = ""
            .Lbl_sec_data_17.Text = ""
            .Lbl_sec_data_18.Text = ""
            .lblsection.Text = mS.UserDescription
            ' Here Units is a format mask, not a unit name; it shows large section properties in
            ' exponent form.
            Units = "00.00E+00"
            ' A round tube is described by diameter and wall thickness. Its D/t ratio uses tweb as
            ' the wall thickness, e.g. D 219.1 and t 8 give 27.39.
            If mS.Shape = "O" Then
                s1 = "D = " & Format(mS.Depth, "0.00") : .Lbl_sec_data_1.Text = s1
                s1 = "t = " & Format(mS.tweb, "0.00") : .Lbl_sec_data_2.Text = s1
                s1 = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00") : .Lbl_sec_data_3.Text = s1
            ElseIf mS.IsSingleSymmetricI Then
                s1 = "D = " & Format(mS.Depth, "0.00") : .Lbl_sec_data_1.Text = s1
                s1 = "tw = " & Format(mS.tweb, "0.00") : .Lbl_sec_data_4.Text = s1
                s1 = "B top = " & Format(mS.Bflange1, "0.00") : .Lbl_sec_data_2.Text = s1
                s1 = "T top= " & Format(mS.Tflange1, "0.00") : .Lbl_sec_data_3.Text = s1
                s1 = "B bot = " & Format(mS.Bflange2, "0.00") : .Lbl_sec_data_16.Text = s1
                s1 = "T bot= " & Format(mS.Tflange2, "0.00") : .Lbl_sec_data_17.Text = s1
                s1 = Format(mS.ZmajorTop, Units) + " (t)" : .Lbl_sec_data_11.Text = s1
                s1 = Format(mS.ZmajorBot, Units) + " (b)" : .Lbl_sec_data_18.Text = s1
            Else
                s1 = "D = " & Format(mS.Depth, "0.00") : .Lbl_sec_data_1.Text = s1
                s1 = "B = " & Format(mS.Bflange, "0.00") : .Lbl_sec_data_2.Text = s1
                s1 = "T = " & Format(mS.Tflange, "0.00") : .Lbl_sec_data_3.Text = s1
                s1 = "tw = " & Format(mS.tweb, "0.00") : .Lbl_sec_data_4.Text = s1
                s1 = Format(mS.Zxx, Units) : .Lbl_sec_data_11.Text = s1
            End If
            s1 = "Area = " & Format(mS.Area, Units) : .Lbl_sec_data_5.Text = s1
            s1 = "Ix = " & Format(mS.Ixx, Units) : .Lbl_sec_data_6.Text = s1
            s1 = "Iy = " & Format(mS.Iyy, Units) : .Lbl_sec_data_7.Text = s1
            If mS.Shape = "I" Or mS.Shape = "[" Then
                s1 = "rx = " & Format(mS.rxx, "###0.## ") : .Lbl_sec_data_8.Text = s1
                s1 = "ry = " & Format(mS.ryy, "###0.## ") : .Lbl_sec_data_9.Text = s1
            Else
                s1 = "rx = " & Format(mS.rxx, "###0.## ") : .Lbl_sec_data_8.Text = s1
                s1 = "ry = " & Format(mS.ryy, "###0.## ") : .Lbl_sec_data_9.Text = s1
            End If
            ' Weight per length from the area. UK: 10000 mm² × 7850 / 1000000 = 78.5 kg/m.
            ' Otherwise: 10 in² / 144 × 7.85 × 62.5 ≈ 34.1 lb/ft.
            If mUnits = "UK" Then
                s1 = "section weight = " + Format(mS.Area * 7850 / 1000000, "######.0") & " kg/m"
            Else
                s1 = "section weight = " + Format(mS.Area / 144 * 7.85 * 62.5, "######.0") & " lb/ft"
            End If
            .Lbl_sec_data_13.Text = s1

            s1 = Format(mS.Zyy, Units) : .Lbl_sec_data_12.Text = s1
            s1 = Format(mS.Sxx, Units) : .Lbl_sec_data_14.Text = s1
            s1 = Format(mS.Syy, Units) : .Lbl_sec_data_15.Text = s1
        End With
    End Sub

    ''' <summary>
    ''' Fills the fourteen result labels with the flexure strengths and with either the tension
    ''' strength or the two compression strengths.
    ''' </summary>
    Private Sub DisplayAISCresults()
        ' AISC 360 section quantities and design strengths
        Dim cvl As Single
        ' Same divisor as in DisplayAdditionalData: 12 for US, so the moments appear in kip-ft; 1
        ' for other units.
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        With frmMain
            .lbl_res_1.Text = "Chapter F"
            .lbl_res_2.Text = "Mcx ="
            .lbl_res_3.Text = Format(mCC.Mnx_cap / cvl, "0.0")
            .lbl_res_4.Text = "Mcy  ="
            .lbl_res_5.Text = Format(mCC.Mny_cap / cvl, "0.0")


            .lbl_res_6.Text = "Axial strengths"
            ' A negative Pu means tension, so only Pt is shown. Otherwise both Pcx and Pcy are
            ' shown, and the unused labels are blanked so no values from a previous run remain.
            If mPu < 0 Then
                .lbl_res_7.Text = "Pt ="
                .lbl_res_8.Text = Format(mCC.Pnt_cap, "0.0")
                .lbl_res_9.Text = ""
                .lbl_res_10.Text = ""
                .lbl_res_11.Text = ""
                .lbl_res_12.Text = ""
                .lbl_res_13.Text = ""
                .lbl_res_14.Text = ""

            Else
                .lbl_res_7.Text = "Pcx ="
                .lbl_res_8.Text = Format(mCC.Pncx_cap, "0.0")
                .lbl_res_9.Text = "Pcy ="
                .lbl_res_10.Text = Format(mCC.Pncy_cap, "0.0")
                .lbl_res_11.Text = ""
                .lbl_res_12.Text = ""
                .lbl_res_13.Text = ""
                .lbl_res_14.Text = ""

            End If
        End With
    End Sub


    ''' <summary>
    ''' Asks for a printer and then either previews or prints one page drawn by Print_Output.
    ''' Cancelling the dialog returns before any handler is attached.
    ''' </summary>
    Public Sub PrintOutput(ByRef PrintDialog1 As System.Windows.Forms.PrintDialog, ByRef PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog, ByVal mIsPrintPreview As Boolean)
        Dim pd As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
        ' A StandardPrintController prints without the progress dialog that WinForms shows by
        ' default.
        pd.PrintController = New System.Drawing.Printing.StandardPrintController()
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch (left, right, top, bottom). With
            ' OriginAtMargins the drawing origin moves to the top-left margin corner.
            Dim A5 As New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pd.DefaultPageSettings.Margins = A5
            pd.OriginAtMargins = True
        Else Exit Sub
        End If
        ' The handler is attached only for this print or preview and detached afterwards, so
        ' repeated calls never draw the page twice.
        AddHandler pd.PrintPage, AddressOf Print_Output
        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf Print_Output
    End Sub

    ''' <summary>
    ''' Draws the whole calculation sheet on one page. The shared y position is passed ByRef to each
    ''' helper, which moves it down as it draws. Drawing starts at y = 180 under the header, and the
    ''' footers are placed from the bottom margin.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single
        Dim line, incx As Integer
        Dim i, ii As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        y = 0.0#

        ' If the header routine returns False nothing else is drawn, and the printed page stays
        ' empty.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then y = 180 Else Exit Sub

        ' The printable width is split into ten columns x, x1 … x9. Example: a width of 700 gives
        ' incx 70, so x4 lies 280 right of the margin.
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx

        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx
        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim height As Single = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        ' The order of blocks is title, design loads, section data, web stiffeners, shear flow,
        ' capacities, then the interaction ratios.
        e.Graphics.DrawString(mCC.title, mybfont, Brushes.Black, X, y)
        y = y + height
        PrintDesignLoads(e, y)

        PrintSectionData(e, y)

        ' Round tubes have no web, so the stiffener line is skipped for them. A spacing of 0 means
        ' the web is unstiffened.
        If mS.Shape <> "O" Then
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString("Web unstiffened", myfont, Brushes.Black, X, y)
            Else
                e.Graphics.DrawString("Web stiffeners at " & mS.WebStiffenerCentres & " centres", myfont, Brushes.Black, X, y)
            End If
        End If
        ' This advance happens for every shape, so a round tube also gets a blank gap here.
        y = y + 2 * height
        If mS.Shape = "I" Or mS.Shape = "[" Then
            If mUnits = "US" Then e.Graphics.DrawString("Shear flow, web to flanges kip/in", myfont, Brushes.Black, X, y) Else e.Graphics.DrawString("Shear flow, web to flanges N/mm", myfont, Brushes.Black, X, y)
            y = y + height
            Dim s As String = "Top flange = " + Format(mCC.ShearFlowTopFlange, "0.00")
            e.Graphics.DrawString(s, myfont, Brushes.Black, X, y)
            s = "Bottom flange = " + Format(mCC.ShearFlowBottomFlange, "0.00")
            e.Graphics.DrawString(s, myfont, Brushes.Black, x4, y)
            y = y + 2 * height
        End If
        ' now code check answers

        PrintAISCoutput(e, y)

        y = y + 2 * height
        PrintCodeCheckInterActionRatios(e, y)

        ' print footers
        y = e.MarginBounds.Bottom - 4 * height
        ' The footers are placed four lines above the bottom margin, whatever y the body reached.
        ' A long body can therefore overlap them.
        e.Graphics.DrawString(General1.Footer1, myfont, Brushes.Black, X, y)
        y = y + height
        e.Graphics.DrawString(General1.Footer2, myfont, Brushes.Black, X, y)
        y = y + height
        e.Graphics.DrawString(General1.Footer3, myfont, Brushes.Black, X, y)
    End Sub

    ''' <summary>
    ''' Draws the effective lengths and section block on the page and moves y down past it. The
    ''' lines drawn depend on shape: round tube, singly symmetric I, or other.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim line, incx As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx
        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx

        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim height As Single = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s, s2, s3, s4, s6, u1, section_weight, sSection As String
        Dim cvl As Single
        ' Lengths are divided by 12 for US input and by 1 otherwise; unit labels and the weight
        ' formula depend on whether mUnits is "UK".
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        If mUnits = "UK" Then
            u1 = "mm"
            s2 = " mm2"
            s3 = " mm3"
            s4 = " mm4"
            s6 = " mm6"
            s = " MPa"
            ' The printed weight is rounded to whole units: 10000 mm² gives 78.5 kg/m, which is
            ' shown as 79.
            section_weight = "w = " + Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            u1 = "in"
            s2 = " in2"
            s3 = " in3"
            s4 = " in4"
            s6 = " in6"
            s = " ksi"
            section_weight = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        e.Graphics.DrawString("Effective lengths ", mybfont, Brushes.Black, X, y)
        y = y + height
        ' All four effective lengths share one row, one column pair apart.
        e.Graphics.DrawString("Lb = " & (mLb / cvl).ToString("0.00"), myfont, Brushes.Black, X, y)
        e.Graphics.DrawString("Lx = " & (mLcolx / cvl).ToString("0.00"), myfont, Brushes.Black, x2, y)
        e.Graphics.DrawString("Ly = " & (mLcoly / cvl).ToString("0.00"), myfont, Brushes.Black, x4, y)
        e.Graphics.DrawString("Lz = " & (mLcolz / cvl).ToString("0.00"), myfont, Brushes.Black, x6, y)

        ' Lv is printed only for round tubes.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Lv = " & (mG5_Lv / cvl).ToString("0.00"), myfont, Brushes.Black, x8, y)
        End If
        y = y + 2 * height
        e.Graphics.DrawString("Section", mybfont, Brushes.Black, X, y)

        ' The description is followed by "welded" when the section is fabricated, otherwise by
        ' "rolled".
        sSection = mS.UserDescription + "  "
        If mS.Fabricated Then
            sSection = sSection & "welded"
        Else : sSection = sSection & "rolled"
        End If
        e.Graphics.DrawString(sSection, myfont, Brushes.Black, x1, y)
        ' With a user-given Fy no grade is printed; otherwise the grade sits in column 5 and Fy in
        ' column 7.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") + s, myfont, Brushes.Black, x5, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, myfont, Brushes.Black, x5, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") + s, myfont, Brushes.Black, x7, y)
        End If
        y = y + height
        ' Round tubes print diameter, wall, D/t, area, weight, the two moduli and the AISC torsion
        ' constant, each line moving y down by one line.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), myfont, Brushes.Black, x4, y)
            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), myfont, Brushes.Black, x7, y)
            y = y + height
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & s2, myfont, Brushes.Black, X, y)
            e.Graphics.DrawString(section_weight, myfont, Brushes.Black, x4, y)
            y = y + height
            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") + s3, myfont, Brushes.Black, x4, y)
            y = y + height
            e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") + s3, myfont, Brushes.Black, X, y)
            y = y + height
        Else
            If mS.IsSingleSymmetricI Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), myfont, Brushes.Black, X, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), myfont, Brushes.Black, x2, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), myfont, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), myfont, Brushes.Black, x6, y)
                y = y + height
                ' A CompressionFlangeIs value of 1 means the top flange is in flexural
                ' compression; any other value prints bottom.
                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", myfont, Brushes.Black, X, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", myfont, Brushes.Black, X, y)
                End If
                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), myfont, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), myfont, Brushes.Black, x6, y)
                y = y + height
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), myfont, Brushes.Black, X, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), myfont, Brushes.Black, x2, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), myfont, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), myfont, Brushes.Black, x6, y)
                y = y + height
                ' Only the box shape "[]" gets the torsion constant line among the non-round
                ' shapes.
                If mS.Shape = "[]" Then
                    e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") + s3, myfont, Brushes.Black, X, y)
                    y = y + height
                End If
            End If
            ' Area, J, the second moments and both moduli pairs are printed for every non-round
            ' shape. The "scientific" named format shows Ix and Iy in exponent form.
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & s2, myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, "0.00") & s4, myfont, Brushes.Black, x4, y)
            y = y + height
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, "scientific"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Iy = " & Format(mS.Iyy, "scientific") & s4, myfont, Brushes.Black, x4, y)
            y = y + height
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") + s3, myfont, Brushes.Black, x4, y)
            y = y + height
            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") + s3, myfont, Brushes.Black, x4, y)
            y = y + height
        End If
        e.Graphics.DrawString("rx = " & Format(mS.rxx, "###0.0 "), myfont, Brushes.Black, X, y)
        e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 ") & u1, myfont, Brushes.Black, x4, y)
        y = y + height
        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), myfont, Brushes.Black, X, y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), myfont, Brushes.Black, x4, y)
        ' The warping constant goes on the slenderness line for non-round shapes, and only then is
        ' y moved down. For round tubes the next block starts on this same y.
        If mS.Shape <> "O" Then
            e.Graphics.DrawString("Cw =" & mS.Iwarping.ToString("0.###E+00") + s6, myfont, Brushes.Black, x6, y)
            y = y + height
        End If
    End Sub

    ''' <summary>
    ''' Types the same section block as PrintSectionData into Word at the current selection. Tab
    ''' stops replace the page columns.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim section_weight, units, units_Iy, units_Cw, s1, s2, s3 As String
        Dim cvl As Single
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        If mUnits = "UK" Then
            units = "mm"
            s2 = " mm2"
            s3 = " mm3"
            units_Iy = " mm4"
            units_Cw = " mm6"
            s1 = " MPa"
            section_weight = "w = " + Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            units = "in"
            s2 = " in2"
            s3 = " in3"
            units_Iy = " in4"
            units_Cw = " in6"
            s1 = " ksi"
            section_weight = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        ' mobjWord is late bound, so every member here is resolved at run time. Print_OutputWord
        ' must have created it before this runs.
        With mobjWord.selection
            .typeparagraph()
            .font.Bold = True
            .typetext("Effective lengths " + vbCrLf)
            .font.Bold = False
            ' Tab stops are cleared and set anew for each block. Positions are in points, so 100
            ' and 230 place the second and third values.
            .Paragraphs(1).tabstops.clearall
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=230)
            ' Lb, Lx and Ly share one tabbed line and Lz gets its own line, each length divided by
            ' the unit divisor.
            .typetext(" Lb = " & (mLb / cvl).ToString("0.00") + vbTab + "Lx = " & (mLcolx / cvl).ToString("0.00") + vbTab + "Ly = " & (mLcoly / cvl).ToString("0.00") + vbCrLf + "Lz = " & (mLcolz / cvl).ToString("0.00") + vbCrLf + vbCrLf)
            .Paragraphs(1).tabstops.clearall
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=260)
            .Paragraphs.tabstops.Add(position:=360)

            .font.Bold = True
            .typetext("Section Data " + vbCrLf)
            .font.Bold = False
            .typetext(mS.UserDescription + vbTab)
            If mS.Fabricated Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)
            End If
            If mIsUserFy Then
                .typetext("Fy =" & Format(mFy, "0.0") + s1 + vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") + s1 + vbCrLf)
            End If
            If mS.Shape = "O" Then
                .typetext("Dia  = " & Format(mS.Depth, "0.0") + vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") + vbTab + "D / t = " & Format(mS.Depth / mS.tweb, "####.#") + vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & s2 + vbTab + section_weight + vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & vbTab)
                .typetext("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###") + s3 + vbCrLf)
            Else
                If mS.IsSingleSymmetricI Then
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbTab)
                    .typetext("Bf top = " & Format(mS.Bflange1, "0.0") & vbTab)
                    .typetext("Tf top = " & Format(mS.Tflange1, "0.0") + vbCrLf)
                    If mS.CompressionFlangeIs = 1 Then
                        .typetext("flex compression flange is top" + vbTab + vbTab)
                    Else
                        .typetext("flex compression flange is bottom" + vbTab + vbTab)
                    End If

                    .typetext("Bf bot = " & Format(mS.Bflange2, "0.0") & vbTab)
                    .typetext("Tf bot = " & Format(mS.Tflange2, "0.0") + vbCrLf)
                Else
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("Bf = " & Format(mS.Bflange, "0.0") & vbTab)
                    .typetext("Tf = " & Format(mS.Tflange, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") + vbCrLf)
                    If mS.Shape = "[]" Then
                        .typetext("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###") + s3 + vbCrLf)
                    End If
                End If
                .typetext("Area = " & Format(mS.Area, "###,### ") + s2 + vbTab + "J = " + Format(mS.Jtorsion, "0.00") + units_Iy + vbCrLf)
                .typetext("Ix = " & Format(mS.Ixx, "scientific") + units_Iy + vbTab)
                .typetext("Iy = " & Format(mS.Iyy, "scientific") + units_Iy + vbCrLf)
                .typetext("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###") + vbTab + vbTab)
                .typetext("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") + "  " + s3 + vbCrLf)
                .typetext("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") + vbTab + vbTab)
                .typetext("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") + "  " + s3 + vbCrLf)
            End If
            .typetext("rx = " & Format(mS.rxx, "###0.0 ") + vbTab)
            .typetext("ry = " & Format(mS.ryy, "###0.0 ") + units + vbCrLf)
            .typetext("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 ") + vbTab)
            .typetext("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 ") + vbCrLf)
            ' For non-round shapes the warping constant and the stiffener line close the block; a
            ' spacing of 0 reads as an unstiffened web.
            If mS.Shape <> "O" Then
                .typetext("Cw =" & mS.Iwarping.ToString("0.###E+00") + units_Cw + vbCrLf)
                If mS.WebStiffenerCentres = 0 Then
                    .typetext("Web unstiffened" + vbCrLf)
                Else
                    .typetext("Web stiffeners at " & mS.WebStiffenerCentres & " centres" + vbCrLf)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the design loads with the ASD or LRFD heading and, when Appendix 8 is in use, the
    ''' B1-amplified moments from mCC. It moves y down past all of it.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim line, incx As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx
        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx
        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim height As Single = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s3, s1, s4 As String
        Dim cvl As Single
        ' Moments are divided by 12 for US, so a stored Mux of 1200 prints as 100.00 under the
        ' kip-ft heading. Axial and shear loads are printed unchanged.
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        If mUnits = "UK" Then
            s4 = "m"
            s3 = "kN"
            s1 = "kN-m"
        Else

            s4 = "ft"
            s3 = "kip"
            s1 = "kip-ft"
        End If

        ' A blank line is left above the heading by moving y before drawing.
        y = y + height
        If mCodeToUse = "ASD" Then
            e.Graphics.DrawString("Design loads (ASD)", mybfont, Brushes.Black, X, y)
        Else
            e.Graphics.DrawString("Design loads (LRFD)", mybfont, Brushes.Black, X, y)
        End If
        y = y + height
        e.Graphics.DrawString(s3, myfont, Brushes.Black, x2, y)
        e.Graphics.DrawString(s1, myfont, Brushes.Black, x6, y)

        y = y + height
        e.Graphics.DrawString("Axial load (Pr)  = " + Format(mPu, "##,##0.00"), myfont, Brushes.Black, X, y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " + Format(mMux / cvl, "##,##0.00"), myfont, Brushes.Black, x4, y)
        y = y + height
        ' For round tubes the shear is labelled as a vector sum; other shapes label it Vry.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " + Format(mVuy, "##,##0.00"), myfont, Brushes.Black, X, y)
        Else : e.Graphics.DrawString("Shear load (Vry) = " & Format(mVuy, "##,##0.00"), myfont, Brushes.Black, X, y)
        End If
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMuy / cvl, "##,##0.00"), myfont, Brushes.Black, x4, y)
        y = y + height
        e.Graphics.DrawString("Moment z-z (Tr)  = " & Format(mMuz / cvl, "##,##0.00"), myfont, Brushes.Black, x4, y)

        y = y + 2 * height
        ' The Appendix 8 moments are printed divided by cvl, as the moments above.
        If mUseAppx8 Then
            ' The note states that B2 is taken as zero, so only the B1 amplification is shown.
            e.Graphics.DrawString("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero.", myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString("Mrx = " + Format(mCC.B1_Mux / cvl, "##,##0.00"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Mry = " + Format(mCC.B1_Muy / cvl, "##,##0.00"), myfont, Brushes.Black, x4, y)
            e.Graphics.DrawString(s1, myfont, Brushes.Black, x6, y)
            y = y + 2 * height
        End If
    End Sub

    ''' <summary>
    ''' Types the design loads into Word in the same layout as PrintDesignLoads, with tab stops at
    ''' 72 and 288 points.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()
        Dim cvL As Single
        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf + "Design loads" + vbCrLf)
            .font.Bold = False
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)

            ' The same divisor of 12 for US is applied to all three moments and to the B1 moments
            ' below.
            If mUnits = "US" Then cvL = 12 Else cvL = 1
            If mUnits = "UK" Then
                .typetext(vbTab + "kN" + vbTab + "       kN-m" + vbCrLf)
            Else
                .typetext(vbTab + "kip" + vbTab + "       kip-ft" + vbCrLf)
            End If
            .typetext(" Axial load (Pr)  = " + Format(mPu, "##,##0.00") + vbTab)
            .typetext(" Moment x-x (Mrx) = " + Format(mMux / cvL, "##,##0.00") + vbCrLf)
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " + Format(mVuy, "##,##0.00") + vbTab)
            Else : .typetext(" Shear load (Vry) = " + Format(mVuy, "##,##0.00") + vbTab)
            End If
            .typetext(" Moment y-y (Mry) = " + Format(mMuy / cvL, "##,##0.00") + vbCrLf)
            .typetext(vbTab + vbTab)
            .typetext(" Moment z-z (Tr)  = " + Format(mMuz / cvL, "##,##0.00") + vbCrLf)
            If mUseAppx8 Then
                .typetext("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero." + vbCrLf)
                .typetext(" Mrx = " + Format(mCC.B1_Mux / cvL, "##,##0.00") + vbTab)
                .typetext(" Mry = " + Format(mCC.B1_Muy / cvL, "##,##0.00"))
                If mUnits = "UK" Then .typetext("   kN-m") Else .typetext("   kip-ft")
            End If
            .typeparagraph()

        End With
    End Sub

    ''' <summary>
    ''' Types the interaction ratios into Word and then a verdict line that reads either "Section
    ''' O.K." or "Section fails".
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()
        Dim s2, s3, s4, s5, nl As String
        Dim sum1, sum2, sum3, sum4 As Single

        ' The ratio routine fills sum1 with ir1 + ir2 + ir3 and sets sum2 and sum3 to zero. sum4
        ' and sum5 keep their default of zero, so the verdict follows sum1 and ir10.
        PrintAISCCodeCheckInterActionRatiosWord(sum1, sum2, sum3)
        Dim sum5 As Single
        nl = vbCrLf
        With mobjWord.selection
            .typetext(nl)
            .typetext(nl)

            ' Example: sum1 0.95 with ir10 1.02 gives "Section fails"; both at 1.00 or less gives
            ' "Section O.K." with the section name.
            If sum1 <= 1.0# And sum2 <= 1.0# And sum3 <= 1.0# And _
  sum4 <= 1.0# And sum5 <= 1.0# And mCC.ir10 <= 1.0# Then
                .typetext(vbTab)
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " + mS.UserDescription)
                .font.underline = False
                .font.Bold = False
            Else
                .font.Bold = True
                .typetext(vbTab + "Section fails")
                .font.Bold = False
            End If
            .typetext(nl)
            .typetext(nl)
        End With
    End Sub
    ''' <summary>
    ''' Page counterpart of PrintCodeCheckInterActionRatiosWord. It draws the ratios, moves four
    ''' lines down and draws the verdict in bold underlined type at column 3.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim line, incx As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        Dim height As Single
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx
        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx
        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        height = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s2, s3, s4, s5 As String
        Dim sum1, sum2, sum3, sum4 As Single
        ' This call draws the ratio lines and returns sum1 = ir1 + ir2 + ir3, with sum2 and sum3
        ' at zero.
        PrintAISCCodeCheckInterActionRatios(sum1, sum2, sum3, e, y)

        y = y + 4 * height
        Dim sum5 As Single

        ' Same verdict rule as the Word version: every sum and the shear ratio must be at most 1.0
        ' for the section to pass.
        If sum1 <= 1.0# And sum2 <= 1.0# And sum3 <= 1.0# And _
    sum4 <= 1.0# And sum5 <= 1.0# And mCC.ir10 <= 1.0# Then
            e.Graphics.DrawString("Section O.K.    use  " + mS.UserDescription, mybfont, Brushes.Black, x3, y)
        Else : e.Graphics.DrawString("Section fails", mybfont, Brushes.Black, x3, y)
        End If
    End Sub

    ''' <summary>
    ''' Draws Cb, the chosen interaction equation with its formula, the three ratios and their
    ''' total, then the shear equation and ratio. sum1 returns the total to the caller.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatios(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim Iy, Pl, Pv, Pw As Single
        Dim T As Double
        Dim line, incx As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx
        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx
        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim height As Single = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s2, s3 As String
        sum1 = 0.0#
        sum2 = 0.0#
        sum3 = 0.0#

        e.Graphics.DrawString("Code check results", mybfont, Brushes.Black, X, y)
        y = y + height
        With mCC
            ' The label and formula text follow mCC.CodeCheckEquation; compression labels add that
            ' B2 is zero.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then
                    s2 = "H1-1a - Tension"
                Else
                    s2 = "H1-1a - Compression. B2 = 0"
                End If
                s3 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
            ElseIf mCC.CodeCheckEquation = "H1-1b" Then
                If mPu < 0 Then
                    s2 = "H1-1b - Tension"
                Else
                    s2 = "H1-1b - Compression. B2 = 0"
                End If
                s3 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
            ElseIf mCC.CodeCheckEquation = "H3-6" Then
                s2 = "H3-6 Combined torsion, shear, flexure and axial force."
                s3 = " (Pr/Pc + Mrx/Mcx + Mry/Mcy) + (Vr/Vc + Tr/Tc)^2"
            End If
            e.Graphics.DrawString("Cb = " & mCb, myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString(s2, myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString(s3, myfont, Brushes.Black, X, y)
            ' The total is the plain sum of the three ratios whatever the equation. For H3-6 the
            ' first two are printed as one term, e.g. "0.70 + 0.20 = 0.90".
            sum1 = .ir1 + .ir2 + .ir3
            ' The H3-6 result starts at column 5 and the three-term form at column 4, keeping the
            ' longer line on the page.
            If mCC.CodeCheckEquation = "H3-6" Then
                s2 = Format(.ir1 + .ir2, "#0.00") + " + " + Format(.ir3, "#0.00") + " = " + Format(sum1, "#0.00")
                e.Graphics.DrawString(s2, myfont, Brushes.Black, x5, y)
            Else
                s2 = Format(.ir1, "#0.00") + " + " + Format(.ir2, "#0.00") + " + " + Format(.ir3, "#0.00") + " = " + Format(sum1, "#0.00")
                e.Graphics.DrawString(s2, myfont, Brushes.Black, x4, y)
            End If

            y = y + 2 * height
            e.Graphics.DrawString("Shear.   " + .Vc_eqn, myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString("Vr/Vc  = " + Format(.ir10, "#0.00"), myfont, Brushes.Black, X, y)
        End With
    End Sub

    ''' <summary>
    ''' Word counterpart of the page routine. It types the same equation text, ratios and shear
    ''' line, and returns the total in sum1.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatiosWord(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single)
        Dim Iy, Pl, Pv, Pw As Single
        Dim T As Double

        ' now code check answers
        sum1 = 0.0#
        sum2 = 0.0#
        sum3 = 0.0#

        Dim s2, s3 As String

        ' Same selection of label and formula by equation as on the page. The Cb line is typed
        ' before them.
        If mCC.CodeCheckEquation = "H1-1a" Then
            If mPu < 0 Then
                s2 = "H1-1a - Tension"
            Else
                s2 = "H1-1a - Compression. B2 = 0"
            End If
            s3 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
        ElseIf mCC.CodeCheckEquation = "H1-1b" Then
            If mPu < 0 Then
                s2 = "H1-1b - Tension"
            Else
                s2 = "H1-1b - Compression. B2 = 0"
            End If
            s3 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
        ElseIf mCC.CodeCheckEquation = "H3-6" Then
            s2 = "H3-6 Combined torsion, shear, flexure and axial force."
            s3 = " (Pr/Pc + Mrx/Mcx + Mry/Mcy) + (Vr/Vc + Tr/Tc)^2"
        End If


        With mobjWord.selection

            .typetext("Cb = " & mCb & vbCrLf)
            .typetext(s2 + vbCrLf)
            .typetext(s3 + vbTab)
            ' sum1 is formed here and typed at the end of the ratio line, after the three terms.
            sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3
            If mCC.CodeCheckEquation = "H3-6" Then
                .typetext(Format(mCC.ir1 + mCC.ir2, "#0.00") + " + ")
                .typetext(Format(mCC.ir3, "#0.00") + " = ")
                .typetext(Format(sum1, "#0.00") + vbCrLf + vbCrLf)
            Else
                .typetext(Format(mCC.ir1, "#0.00") + " + ")
                .typetext(Format(mCC.ir2, "#0.00") + " + ")
                .typetext(Format(mCC.ir3, "#0.00") + " = ")
                .typetext(Format(sum1, "#0.00") + vbCrLf + vbCrLf)
            End If
            .typetext(mCC.Vc_eqn + "     Shear." + vbCrLf)
            .typetext("Vr/Vc  = " + Format(mCC.ir10, "#0.00") + vbCrLf)

        End With
    End Sub

    ''' <summary>
    ''' Draws Lp and Lr, the nominal strengths, the resistance or safety factors and the available
    ''' strengths from mCC. It moves y down past each line.
    ''' </summary>
    Private Sub PrintAISCoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim line, incx, incy As Integer
        Dim X, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        incx = CInt(e.MarginBounds.Width / 10)
        X = e.MarginBounds.X
        x1 = X + incx
        x2 = X + 2 * incx
        x3 = X + 3 * incx
        x4 = X + 4 * incx
        x5 = X + 5 * incx
        x6 = X + 6 * incx
        x7 = X + 7 * incx
        x8 = X + 8 * incx
        x9 = X + 9 * incx
        Dim myfont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim mybfont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim height As Single = myfont.GetHeight(e.Graphics)
        Dim origin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim s, u3, u4, s1 As String
        Dim cvl As Single
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        If mUnits = "UK" Then
            u4 = "mm"
            s = " MPa"
            s1 = "kN-m"
        Else

            u4 = "in"
            s = " ksi"
            s1 = "kip-ft"
        End If

        With mCC
            ' Lp and Lr are not printed for round tubes.
            If mS.Shape <> "O" Then
                e.Graphics.DrawString("Lp = " + Format(mCC.Lp, "0.0"), myfont, Brushes.Black, X, y)
                e.Graphics.DrawString("Lr = " + Format(mCC.Lr, "0.0"), myfont, Brushes.Black, x4, y)

                e.Graphics.DrawString(u4, myfont, Brushes.Black, x6, y)
                y = y + height
            End If
            e.Graphics.DrawString("Mn(x) = " + Format(.Mnx / cvl, "0.0"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Mn(y) = " + Format(.Mny / cvl, "0.0"), myfont, Brushes.Black, x4, y)
            ' Round and box shapes also carry a torsion strength, so Tn goes in column 6 and the
            ' moment unit shifts to column 8.
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                e.Graphics.DrawString("Tn(z) = " + Format(.Mnz / cvl, "0.0"), myfont, Brushes.Black, x6, y)
                e.Graphics.DrawString(s1, myfont, Brushes.Black, x8, y)
            Else
                e.Graphics.DrawString(s1, myfont, Brushes.Black, x6, y)
            End If
            y = y + 2 * height
            ' LRFD lists phi factors under "Φ.Rn"; any other basis lists omega factors under
            ' "Rn/Ω". The torsion factor is added for round and box shapes.
            If mCodeToUse = "LRFD" Then
                e.Graphics.DrawString("Member resistance capacity (" & mchrPhi & ".Rn)", mybfont, Brushes.Black, X, y)
                y = y + height
                e.Graphics.DrawString(mchrPhi + ".t = " & mCC.PhiAISC_t.ToString("0.00"), myfont, Brushes.Black, X, y)
                e.Graphics.DrawString(mchrPhi + ".c = " & mCC.PhiAISC_c.ToString("0.00"), myfont, Brushes.Black, x2, y)
                e.Graphics.DrawString(mchrPhi + ".b = " & mCC.PhiAISC_b.ToString("0.00"), myfont, Brushes.Black, x4, y)
                e.Graphics.DrawString(mchrPhi + ".v = " & mCC.PhiAISC_v.ToString("0.00"), myfont, Brushes.Black, x6, y)
                If mS.Shape = "O" Or mS.Shape = "[]" Then
                    e.Graphics.DrawString(mchrPhi + ".T = " & mCC.PhiAISC_Tor.ToString("0.00"), myfont, Brushes.Black, x8 - 5, y)
                End If

            Else
                e.Graphics.DrawString("Member resistance capacity ( Rn/" & mchrOmega & ")", mybfont, Brushes.Black, X, y)
                y = y + height
                e.Graphics.DrawString(mchrOmega + ".t = " & mCC.Omega_t.ToString("0.00"), myfont, Brushes.Black, X, y)
                e.Graphics.DrawString(mchrOmega + ".c = " & mCC.Omega_c.ToString("0.00"), myfont, Brushes.Black, x2, y)
                e.Graphics.DrawString(mchrOmega + ".b = " & mCC.Omega_b.ToString("0.00"), myfont, Brushes.Black, x4, y)
                e.Graphics.DrawString(mchrOmega + ".v = " & mCC.Omega_v.ToString("0.00"), myfont, Brushes.Black, x6, y)
                If (mS.Shape = "O" Or mS.Shape = "[]") Then
                    e.Graphics.DrawString(mchrOmega + ".T = " & mCC.Omega_tor.ToString("0.00"), myfont, Brushes.Black, x8 - 5, y)
                End If

            End If

            y = y + 2 * height
            e.Graphics.DrawString("Axial", myfont, Brushes.Black, X, y)
            y = y + height
            ' The axial strengths and the shear strength are printed as mCC gives them; the moment
            ' and torsion strengths are divided by the unit divisor.
            e.Graphics.DrawString("Pc(t)=" + Format(.Pnt_cap, "0.00"), myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Pc(c)=" + Format(.Pnc_cap, "0.00"), myfont, Brushes.Black, x4, y)

            y = y + height
            e.Graphics.DrawString("Moment", myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString("Mc(x) = " + Format(.Mnx_cap / cvl, "0.0") + "     Eqn " + mCC.FlexureEquationXX, myfont, Brushes.Black, X, y)
            e.Graphics.DrawString("Mc(y) = " + Format(.Mny_cap / cvl, "0.0") + "     Eqn " + mCC.FlexureEquationYY, myfont, Brushes.Black, x4, y)
            If (mS.Shape = "O" Or mS.Shape = "[]") Then
                y = y + height
                e.Graphics.DrawString("Tc (z) = " + Format(.Tor_cap / cvl, "0.0"), myfont, Brushes.Black, X, y)
            End If

            y = y + height
            e.Graphics.DrawString("Shear", myfont, Brushes.Black, X, y)
            y = y + height
            e.Graphics.DrawString("Vc = " + Format(.Vn_cap, "0.0") + "     Eqn " & mCC.Vc_eqn, myfont, Brushes.Black, X, y)

            y = y + height
        End With
    End Sub

    ''' <summary>
    ''' Types the capacities block into Word in the same order as PrintAISCoutput, with a single tab
    ''' stop at 150 points.
    ''' </summary>
    Private Sub PrintAISCoutputWord()
        Dim s1, u3, u4 As String
        Dim cvl As Single
        If mUnits = "US" Then cvl = 12 Else cvl = 1
        If mUnits = "UK" Then
            u4 = "mm"
            s1 = " MPa"
            u3 = "kN-m"
        Else
            u4 = "in"
            s1 = " ksi"
            u3 = "kip-ft"
        End If


        With mobjWord
            ' The tab stops of the current paragraph are cleared first so stops from the previous
            ' block do not shift the columns.
            .selection.Paragraphs(1).tabstops.clearall
            .selection.Paragraphs.tabstops.Add(position:=150)
            With mCC
                If mS.Shape <> "O" Then
                    mobjWord.selection.typetext("Lp = " + Format(mCC.Lp, "0.0") + vbTab)
                    mobjWord.selection.typetext("Lr = " + Format(mCC.Lr, "0.0") + u4 + vbCrLf)
                End If
                mobjWord.selection.typetext("Mn(x) = " + Format(.Mnx / cvl, "0.0") + vbTab)
                mobjWord.selection.typetext("Mn(y) = " + Format(.Mny / cvl, "0.0") + u3 + vbCrLf)

                If mCodeToUse = "LRFD" Then
                    mobjWord.selection.font.Bold = True
                    mobjWord.selection.typetext(vbCrLf + "Member resistance capacity (" & mchrPhi & ".Rn)" + vbCrLf)
                    mobjWord.selection.font.Bold = False
                    mobjWord.selection.typetext(mchrPhi + ".t = " & mCC.PhiAISC_t.ToString("0.00") + vbTab)
                    mobjWord.selection.typetext(mchrPhi + ".c = " & mCC.PhiAISC_c.ToString("0.00") + vbTab)
                    mobjWord.selection.typetext(mchrPhi + ".b = " & mCC.PhiAISC_b.ToString("0.00") + vbTab)
                    If mS.Shape = "O" Or mS.Shape = "[]" Then

                        mobjWord.selection.typetext(mchrPhi + ".T = " & mCC.PhiAISC_Tor.ToString("0.00") + vbTab)

                    End If
                    mobjWord.selection.typetext(mchrPhi + ".v = " & mCC.PhiAISC_v.ToString("0.00") + vbCrLf + vbCrLf)
                Else
                    mobjWord.selection.font.Bold = True
                    mobjWord.selection.typetext(vbCrLf + "Member resistance capacity ( Rn/" & mchrOmega & ")" + vbCrLf)
                    mobjWord.selection.font.Bold = False
                    mobjWord.selection.typetext(mchrOmega + ".t = " & mCC.Omega_t.ToString("0.00") + vbTab)
                    mobjWord.selection.typetext(mchrOmega + ".c = " & mCC.Omega_c.ToString("0.00") + vbTab)
                    mobjWord.selection.typetext(mchrOmega + ".b = " & mCC.Omega_b.ToString("0.00") + vbTab)
                    If mS.Shape = "O" Or mS.Shape = "[]" Then
                        mobjWord.selection.typetext(mchrOmega + ".T = " & mCC.Omega_tor.ToString("0.00") + vbTab)

                    End If
                    mobjWord.selection.typetext(mchrOmega + ".v = " & mCC.Omega_v.ToString("0.00") + vbCrLf + vbCrLf)
                End If

                mobjWord.selection.typetext("Axial" + vbCrLf)
                mobjWord.selection.typetext("Pc(t)=" + Format(.Pnt_cap, "0.00") + vbTab)
                mobjWord.selection.typetext("Pc(c)=" + Format(.Pnc_cap, "0.00") + vbCrLf)
                mobjWord.selection.typetext("Moment" + vbCrLf)
                mobjWord.selection.typetext("Mc(x) = " + Format(.Mnx_cap / cvl, "0.0") + "     Eqn " + mCC.FlexureEquationXX + vbTab)
                mobjWord.selection.typetext("Mc(y) = " + Format(.Mny_cap / cvl, "0.0") + "     Eqn " + mCC.FlexureEquationYY + vbCrLf)
                ' The torsion strength is typed only for round and box shapes.
                If mS.Shape = "O" Or mS.Shape = "[]" Then
                    mobjWord.selection.typetext("Tc (z) = " + mCC.Tor_cap.ToString("0.00") + vbCrLf)
                End If

                mobjWord.selection.typetext("Shear" + vbCrLf)
                mobjWord.selection.typetext("Vc = " + Format(.Vn_cap, "0.0") + "     Eqn " & mCC.Vc_eqn + vbCrLf)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Starts Word, opens a new document from toolkit.dot in the program folder and types the
    ''' header. It then types the title, the input file name, loads, section, capacities, ratios and
    ''' verdict in that order.
    ''' </summary>
    Public Sub Print_OutputWord()
        Dim s1, s2, s3 As String
        Dim bPrintNotOK As Boolean
        s1 = "" : s2 = "" : s3 = ""
        ' Word is started through late-bound COM, so it has to be installed for this to work.
        mobjWord = CreateObject("Word.application", "")

        If Not (mobjWord Is Nothing) Then mobjWord.Visible = True
        ' The template is looked up in the application's own folder.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath + "\toolkit.dot")

        ' When the header routine sets bPrintNotOK, the new document is closed and nothing else is
        ' typed.
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, bPrintNotOK, s1, s2, s3, "")
        If bPrintNotOK = True Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If
        ' The selection is set to 10-point Arial with cleared tab stops before any body text, so
        ' every later block inherits them.
        With mobjWord.selection
            .Paragraphs(1).tabstops.clearall
            .font.Name = "arial"
            .font.SIZE = 10
            .typetext(vbCrLf)
            .typetext(mCC.title)
            .typetext(vbCrLf)
            ' The data file line is typed only when a file name has been recorded.
            If Len(mCurrentInputDataFile) > 0 Then .typetext("file: " & mCurrentInputDataFile & vbCrLf)

            ' The helpers write at the shared selection, so their call order is the order of
            ' blocks in the document.
            PrintDesignLoadsWord()
            PrintSectionDataWord()
            PrintAISCoutputWord()
            .typeparagraph()
            .font.Bold = True
            .typetext("Code check results")
            .font.Bold = False
            .typeparagraph()
            PrintCodeCheckInterActionRatiosWord()
            ' s1 to s3 start empty and are typed last, each on its own paragraph, after the
            ' verdict.
            .typetext(s1)
            .typeparagraph()
            .typetext(s2)
            .typeparagraph()
            .typetext(s3)

        End With
    End Sub

    ''' <summary>
    ''' Clears the errors list and flags input outside range. A positive Cb is required, and Cmx and
    ''' Cmy must each lie in (0, 1].
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)
        DataError = False
        With frmMain
            DisplayListError(.lstErrors, "Clear")
        End With
        ' Cb of exactly 0 is also rejected, because the test is <= 0.
        If mCb <= 0 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0")
            DataError = True
        End If
        ' Example: Cmx 0.85 and Cmy 1.0 pass; Cmy 1.2 or 0 raises the flag.
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1 Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If
        If DataError Then Beep()
    End Sub

    ''' <summary>
    ''' Runs one full check from the stored fields. It validates, fixes Fy, moves the section to
    ''' inches, builds and runs a fresh cAISC2022, moves the section back for UK input and then
    ''' fills the form. On a data error it returns before mCC is rebuilt.
    ''' </summary>
    Public Sub RecalculateAll()
        Dim IsDataError As Boolean = False
        Dim SteelYieldByThickness As cSteelYield
        Dim Msg As String
        ' The errors list is cleared here and again in CheckInputData; the UCase test accepts
        ' either spelling of "clear".
        DisplayListError(frmMain.lstErrors, "CLEAR")

        CheckInputData(IsDataError)

        ' Without a user Fy, Fy comes from the grade and a governing thickness: tweb for round
        ' tubes, Tflange for the other shapes.
        If mIsUserFy = False Then
            SteelYieldByThickness = New cSteelYield
            SteelYieldByThickness.OutputUnits = "US"
            SteelYieldByThickness.Grade = mGrade
            Select Case mS.Shape
                Case Is = "O"
                    SteelYieldByThickness.thickness = mS.tweb
                Case Else
                    SteelYieldByThickness.thickness = mS.Tflange
            End Select

            ' A section held in inches has its thickness multiplied by 25.4, e.g. 0.5 in becomes
            ' 12.7, so cSteelYield always receives millimetres.
            If mS.Units = "inch" Then SteelYieldByThickness.thickness = SteelYieldByThickness.thickness * 25.4#

            ' The material standard chosen by mSteelThicknessCode decides which table gives Fy.
            ' The result is divided by mcvF, and CreateCodeCheckObject multiplies it back. An
            ' unknown code shows a message and leaves mFy unchanged.
            Select Case mSteelThicknessCode
                Case Is = "US" : mFy = SteelYieldByThickness.FyByMaterialCode("AISC") / mcvF
                Case Is = "EN" : mFy = SteelYieldByThickness.FyByMaterialCode("EN10025") / mcvF
                Case Is = "BS" : mFy = SteelYieldByThickness.FyByMaterialCode("BS5950_2000") / mcvF

                Case Else : MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

            ' The derived Fy is written back to the main form.
            frmMain.Fyield = mFy
        Else
            ' A user Fy must satisfy 15 < Fy ≤ 150 for US input and 65 < Fy ≤ 1000 otherwise.
            ' Example: 36 passes for US, and 355 passes for UK input.
            If mUnits = "US" Then
                If mFy <= 15 Or mFy > 150 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                    IsDataError = True
                Else
                End If
            Else
                If mFy <= 65 Or mFy > 1000 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                    IsDataError = True
                Else
                End If
            End If
        End If

        ' On any data error the stale mCC and the form are left as they were, and no check runs.
        If IsDataError = True Then
            Exit Sub
        End If

        ' code check section imperial
        If Not mS.Units = "inch" Then
            ' The code check works on the section in inches, so a millimetre section is converted
            ' and marked as inches before mCC is built.
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        ' The object is rebuilt for every run, so no result of an earlier check carries over.
        CreateCodeCheckObject()
        mCC.Codecheck()
        ' On an F13 error only the messages are shown. The section goes back to mm on both
        ' paths, so it is never left in inches for UK input.
        If mCC.HaveF13error Then
            If mUnits = "UK" Then
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            DisplayWarnings()
            Msg = "The section proportions are outside the code limits." +
                                vbCrLf + "Check the error messages"
            MsgBox(Msg, MsgBoxStyle.Critical)
        Else
            ' Moving the section back to millimetres before DisplayResults keeps the UK
            ' slenderness ratios in consistent units with the millimetre lengths.
            If mUnits = "UK" Then    ' convert units
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            ' get results
            DisplayResults()
        End If

    End Sub

    ''' <summary>
    ''' Makes a new cAISC2022 and copies in the section, lengths, factors, Fy and loads, each scaled
    ''' by its unit multiplier.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cAISC2022
        With mCC
            ' The design basis string is passed as given; the print routines test it against
            ' "LRFD" and "ASD".
            .DesignBasis_LRFDorASD = mCodeToUse
            .Section = mS
            ' Lengths use mcvL, forces and shear mcvP, moments mcvM and Fy mcvF. For US input all
            ' are 1, so the values pass unchanged.
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Lcolz = mLcolz * mcvL
            .G5_Lv = mG5_Lv * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Paxial = mPu * mcvP
            .Mxx = mMux * mcvM
            .Myy = mMuy * mcvM
            .Mzz = mMuz * mcvM
            .Vshear = mVuy * mcvP
            .UseAppendix_8 = mUseAppx8
            .InputUnits = mUnits

            ' The factors come from the fields, which hold either their defaults or the last
            ' values set through the write-only properties.
            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v
            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v
        End With
    End Sub

    ''' <summary>
    ''' Entry point for a new check. It stores every input, sets the unit multipliers and
    ''' recalculates at once. LcolMajor, LcolMinor and LcolZ_LTB become the x, y and z effective
    ''' lengths.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Single,
                         ByVal Grade As String,
                         ByVal Cb As Single, ByVal Cmx As Single, ByVal Cmy As Single, ByVal IPmoment As String,
                          ByVal Lb As Single, ByVal LcolMajor As Single, ByVal LcolMinor As Single,
                          ByVal LcolZ_LTB As Single, ByVal G5_Lv As Single,
                          ByVal Pu As Double, ByVal Mux As Double, ByVal Muy As Double, ByVal Muz As Double,
                          ByVal Vuy As Double, ByRef InputUnits As String,
                          ByRef CodeToUse As String, ByRef SteelThicknessCode As String)

        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCb = Cb
        mCmx = Cmx
        mCmy = Cmy
        mIPmoment = IPmoment
        mLb = Lb
        mLcolx = LcolMajor
        mLcoly = LcolMinor
        mLcolz = LcolZ_LTB
        mG5_Lv = G5_Lv
        mPu = Pu
        ' Signs are dropped from the moments and the shear, so every later check treats them as
        ' magnitudes. Pu above keeps its sign.
        mMux = Math.Abs(Mux)
        mMuy = Math.Abs(Muy)
        mMuz = Math.Abs(Muz)
        mVuy = Math.Abs(Vuy)
        mCodeToUse = CodeToUse
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode
        ' The multipliers must be set before RecalculateAll, because both the Fy conversion and
        ' CreateCodeCheckObject use them.
        GetInputLoadFactors()
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Writes the main section properties to the debug output, one per line.
    ''' </summary>
    Private Sub PrintSectionToDebug()
        Debug.Print("** cSectionProperties")
        With mS
            Debug.Print("Description " & .UserDescription)
            Debug.Print("ID " & .ID)
            Debug.Print("Depth " & .Depth)
            Debug.Print("Bflange " & .Bflange)
            Debug.Print("Bflange1 " & .Bflange1)
            Debug.Print("Bflange2 " & .Bflange2)
            Debug.Print("Tflange " & .Tflange)
            Debug.Print("Tflange1 " & .Tflange1)
            Debug.Print("Tflange2 " & .Tflange2)

            Debug.Print("Area " & .Area)
            Debug.Print("Imajor " & .Imajor)
            Debug.Print("Iminor " & .Iminor)
            Debug.Print("Smajor " & .Smajor)
            Debug.Print("Sminor " & .Sminor)

            Debug.Print("Web stiff c/c " & .WebStiffenerCentres)
        End With
    End Sub
    ''' <summary>
    ''' Writes a plain text record of the current input to fname. It also records the file as the
    ''' current input file and shows it in the window title.
    ''' </summary>
    Public Sub SaveInputData_nu(ByVal fname As String)
        Dim ff As Short
        ' FreeFile supplies an unused file number for the legacy VB file calls that follow.
        ff = FreeFile()
        FileOpen(ff, fname, OpenMode.Output)
        mCurrentInputDataFile = fname
        frmMain.Text = "AISC / API LRFD Code check.       File: " + mCurrentInputDataFile
        With mS
            PrintLine(ff, "* file = " & fname)
            PrintLine(ff, "* data - AISC 2005")
            PrintLine(ff, .UserDescription)

            ' Shape and the fabricated flag share one line, with the flag starting at column 11;
            ' each section property that follows gets a line of its own.
            PrintLine(ff, .Shape, TAB(11), .Fabricated)
            PrintLine(ff, .Depth)
            PrintLine(ff, .Bflange)
            PrintLine(ff, .Tflange)
            PrintLine(ff, .tweb)
            PrintLine(ff, .Area)
            PrintLine(ff, .Ixx)
            PrintLine(ff, .Iyy)
            PrintLine(ff, .Sxx)
            PrintLine(ff, .Syy)
            PrintLine(ff, .Jtorsion)
            PrintLine(ff, .Iwarping)
        End With
        ' Member data and loads are written as "name = value" lines, with a "* loads" comment line
        ' between the two groups.
        PrintLine(ff, "Cb     = " & mCb)
        PrintLine(ff, "Cmx    = " & mCmx)
        PrintLine(ff, "Cmy    = " & mCmy)
        PrintLine(ff, "Lb     = " & mLb)
        PrintLine(ff, "Lx     = " & mLcolx)
        PrintLine(ff, "Ly     = " & mLcoly)
        PrintLine(ff, "* loads ")
        PrintLine(ff, "Pu     = " & mPu)
        PrintLine(ff, "Mux    = " & mMux)
        PrintLine(ff, "Muy    = " & mMuy)
        PrintLine(ff, "Vu     = " & mVuy)
        PrintLine(ff, "Fy     = " & mFy)
        FileClose(ff)
    End Sub

    ''' <summary>
    ''' Colours a pass/fail marker from an interaction ratio. -99 hides the marker, at most 1.0 is
    ''' lime and blank, above 1.0 is red with an "X". Example: 1.00 passes and 1.01 fails.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Object, ByRef IR As Double)
        ' -99 is the value this routine reads as "no ratio to show".
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1.0# Then
                lbl.BackColor = Color.Lime
                lbl.text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Label version of the list routines: "CLEAR" in any case resets the label to the control
    ''' colour with no border, and any other text is shown on yellow with a border.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = 0
            lbl.text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = 1
            lbl.text = txt
        End If
    End Sub

    ''' <summary>
    ''' "CLEAR" in any case hides and empties the errors list and its caption; any other text makes
    ''' both visible and appends the text as a new item.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            ' Each call appends one item, so callers clear first when a new run begins.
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
    ''' Same behaviour as DisplayListError, but for the warnings list and its caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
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
    ''' Sets the unit multipliers from mUnits. "US" sets all to 1, "UK" takes the factors from
    ''' cCodeUnitConvert. Any other string matches neither case, so the multipliers keep their
    ''' previous values, which are zero before any assignment.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim ccf As New cCodeUnitConvert
        Select Case mUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1

            Case "UK"
                mcvL = ccf.mm_inch
                mcvA = ccf.mm2_inch2
                mcvP = ccf.kN_kip
                mcvF = ccf.MPa_ksi
                mcvM = ccf.kNm_kipin
        End Select
    End Sub

    ''' <summary>
    ''' Gives Word time to settle: messages are pumped, the undo list is cleared, the document is
    ''' repaginated and the screen is refreshed. Any failing call is skipped.
    ''' </summary>
    Private Sub PreventWordDeath(ByRef moWord, ByRef objDoc) ' hangs if interop to Word
        ' With On Error Resume Next, any statement that fails is skipped, so the routine always
        ' runs to its end.
        On Error Resume Next
        Application.DoEvents()
        objDoc.UndoClear()
        objDoc.Repaginate()
        Application.DoEvents()

        With moWord
            ' Pagination is switched off, and screen updating is turned on briefly to force one
            ' refresh. It is left off at the end.
            .Options.Pagination = False
            With .Application
                .ScreenUpdating = True
                .ScreenRefresh()
                .ScreenUpdating = False
            End With
        End With
        Application.DoEvents()
    End Sub
End Class
End Namespace
