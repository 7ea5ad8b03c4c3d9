' Runs an AISC 2010 member check for one steel section and shows the outcome on frmMain, on a
' printed page or in a Word document. InputData stores the section, lengths, loads, unit choice
' and code choice, sets the unit conversion factors and then calls RecalculateAll. RecalculateAll
' validates the inputs, settles Fy, converts the section to inches, builds a fresh cAISC2010 in
' mCC through CreateCodeCheckObject and runs its Codecheck. After the check the section goes back
' to millimetres for metric input, and either the warning lists or the full DisplayResults chain
' is refreshed. The display, print and Word routines only read mS, mCC and the stored inputs, and
' moments are divided by 12 for US input wherever they are shown.
Imports UserData_NET
Imports System.Math
''' <summary>
''' Holds one case at a time: each run replaces mCC and rewrites the shared frmMain controls, so
''' only the latest case is on screen.
''' </summary>
Friend Class cAisc2010Run

    ''' <summary>
    ''' Section being checked. InputData stores the reference it is handed, and RecalculateAll
    ''' converts it to inches before the check and back to millimetres afterwards for UK input, so
    ''' its units depend on when it is read.
    ''' </summary>
    Dim mS As cSectionProperties
    ''' <summary>
    ''' Replaced by a new cAISC2010 each time CreateCodeCheckObject runs. The display and print
    ''' routines read capacities, ratios and messages from it, so it stays Nothing until a
    ''' recalculation gets past the input checks.
    ''' </summary>
    Dim mCC As cAISC2010
    ''' <summary>
    ''' Only the exact text "ASD" selects the Omega labels on screen, and any other value falls to
    ''' the Phi branch, while PrintAISCoutput tests for "LRFD" instead.
    ''' </summary>
    Dim mCodeToUse As String                'ASD or LRFD
    ''' <summary>
    ''' Held in input units (ksi labels for US, MPa labels otherwise). RecalculateAll overwrites it
    ''' from the grade lookup unless mIsUserFy is set, and CreateCodeCheckObject scales it by mcvF.
    ''' </summary>
    Dim mFy As Single
    Dim mGrade As String
    ''' <summary>
    ''' True means mFy was typed by the user and is only range-checked. False means RecalculateAll
    ''' looks it up from mGrade and the flange or wall thickness.
    ''' </summary>
    Dim mIsUserFy As Boolean
    ''' <summary>
    ''' Chooses the material table for the grade lookup. "US", "EN" and "BS" are recognised;
    ''' anything else raises a critical message and leaves mFy as entered.
    ''' </summary>
    Dim mSteelThicknessCode As String

    ''' <summary>
    ''' CheckInputData requires mCmx and mCmy to lie above 0 and at most 1, and mCb to be above 0.
    ''' </summary>
    Dim mCmx As Single
    Dim mCb As Single
    Dim mCmy As Single
    ''' <summary>
    ''' Lengths in input units. They are divided by mS.rxx and mS.ryy for the KL/r figures that are
    ''' shown and printed, and multiplied by mcvL when they are passed to mCC.
    ''' </summary>
    Dim mLcolx, mLb, mLcoly As Single
    Dim mMuy As Double                      'this var is used in displayresults
    ''' <summary>
    ''' Axial load keeps its sign: the display and print branches here treat a negative value as
    ''' tension and zero or positive as compression.
    ''' </summary>
    Dim mPu As Double
    ''' <summary>
    ''' InputData stores these as absolute values, so the sign of the applied moment or shear never
    ''' reaches the check.
    ''' </summary>
    Dim mMux, mVuy As Double
    Dim mIPmoment As String
    Private mUseAppx8 As Boolean
    Dim mUnits As String
    ''' <summary>
    ''' Factors that CreateCodeCheckObject multiplies the stored inputs by: mcvL for lengths, mcvP
    ''' for axial and shear, mcvF for stress and mcvM for moments.
    ''' </summary>
    Dim mcvL, mcvA, mcvP, mcvF, mcvM As Single

    Dim mPhiFactorsSetToOne As Boolean
    Dim mRegisteredUser As String
    Dim mCurrentInputDataFile As String
    ''' <summary>
    ''' Greek symbols spliced into the labels and printed captions for the ASD and LRFD factor lines
    ''' and the P-delta note.
    ''' </summary>
    Dim mchrOmega As String = "Ω"
    Dim mchrPhi As String = "Φ"
    Dim mchrdelta As String = "δ"
    Public WriteOnly Property UseAppendix_8() As Boolean
        Set(ByVal value As Boolean)
            mUseAppx8 = value
        End Set
    End Property
    ''' <summary>
    ''' Default factors handed to mCC by CreateCodeCheckObject. The setters below only take effect
    ''' on the next RecalculateAll, because the copy in mCC is made when mCC is built.
    ''' </summary>
    Dim mPhi_t As Single = 0.9, mPhi_c As Single = 0.9, mPhi_b As Single = 0.9, mPhi_v As Single = 0.9
    Dim mOmega_t As Single = 1.67, mOmega_c As Single = 1.67, mOmega_b As Single = 1.67, mOmega_v As Single = 1.67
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
    ''' Reports a fixed label, whatever mCodeToUse holds.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed() As String
        Get
            Return "AISC"
        End Get
    End Property

    Public Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactorsSetToOne
        End Get
        Set(ByVal value As Boolean)
            mPhiFactorsSetToOne = value
        End Set
    End Property
    ''' <summary>
    ''' Set by SaveInputData_nu, and typed into the Word report when it is not empty.
    ''' </summary>
    Public Property CurrentInputDataFile() As String
        Get
            Return mCurrentInputDataFile
        End Get
        Set(ByVal value As String)
            mCurrentInputDataFile = value
        End Set
    End Property
    ''' <summary>
    ''' Passed to the header routines for both the printed sheet and the Word sheet.
    ''' </summary>
    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property
    ''' <summary>
    ''' Gives the value after RecalculateAll, which can differ from the Fy passed to InputData when
    ''' a grade lookup replaced it.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Single
        Get
            Return mFy
        End Get
    End Property


    ''' <summary>
    ''' Acts as a command rather than a stored value. The text is upper-cased and matched, so
    ''' "codedata" opens mCC's detailed calculation text in a new window, and unmatched text does
    ''' nothing. It needs mCC to exist, so a RecalculateAll must have passed its input checks.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal value As String)
            Dim id As String
            Dim caption_, txt As String
            id = UCase$(value)
            Select Case id
                Case "REVISIONRECORD"

                Case "CODEDATA"
                    txt = mCC.CalculationDetails
                    caption_ = "Code check detail calculations"
                    DisplayData(txt, caption_)

            End Select
        End Set
    End Property
    ''' <summary>
    ''' Each call opens a separate modeless frmCodeData. Show runs before the text is set, so the
    ''' window appears first and is then filled and brought forward.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim data As New frmCodeData
        With data
            .Show()
            .Text = caption_
            .txtData.Text = txt
            .BringToFront()
        End With
    End Sub


    ''' <summary>
    ''' Refreshes the whole results panel. It shows the one shape picture that matches mS.Shape,
    ''' sets grade and Fy, blanks the result and shear labels, then fills the panel in the order
    ''' section data, warnings, code check, additional data. The blanking comes first because
    ''' DisplayAISCresults only rewrites the result labels when there are loads.
    ''' </summary>
    Public Sub DisplayResults()

        With frmMain
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            ' Shape codes other than "I", "[", "[]" and "O" leave all four pictures hidden and
            ' raise a message box.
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
                    MsgBox("Displayresults, imgShape, no index")
            End Select
            ' A user-supplied Fy has no grade, so the grade label shows "n.a". Fy is shown to two
            ' decimals in both cases.
            If mIsUserFy = True Then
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
        DisplaySectionData()
        DisplayWarnings()
        DisplayCodeCheckResults()
        DisplayAdditionalData()
    End Sub
    ''' <summary>
    ''' Fills the factor, stress-ratio, capacity and shear-flow labels. Moment capacities are
    ''' divided by denom, so with US input an Mnx_cap of 1,800 shows as 150.0; axial and shear
    ''' capacities are shown unscaled.
    ''' </summary>
    Private Sub DisplayAdditionalData()
        Dim txt As String

        Dim denom As Single
        Dim f1, f2 As Double
        Dim fv As Double
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If

        With frmMain
            ' Only "ASD" shows the Omega factors. Any other code string shows the Phi factors,
            ' read back from mCC rather than from the local defaults.
            If mCodeToUse = "ASD" Then
                .lblPhiOmega_0.Text = "Values of " & mchrOmega & " used."
                .lblPhiOmega_1.Text = mchrOmega & ".t = " & mCC.Omega_t
                .lblPhiOmega_2.Text = mchrOmega & ".c = " & mCC.Omega_c
                .lblPhiOmega_3.Text = mchrOmega & ".b = " & mCC.Omega_b
                .lblPhiOmega_4.Text = mchrOmega & ".v = " & mCC.Omega_v
            Else
                .lblPhiOmega_0.Text = "Values of " & mchrPhi & " used."
                .lblPhiOmega_1.Text = mchrPhi & ".t = " & mCC.PhiAISC_t
                .lblPhiOmega_2.Text = mchrPhi & ".c = " & mCC.PhiAISC_c
                .lblPhiOmega_3.Text = mchrPhi & ".b = " & mCC.PhiAISC_b
                .lblPhiOmega_4.Text = mchrPhi & ".v = " & mCC.PhiAISC_v

            End If

            .lbl_add_data_2.Text = "Mc(x-x) from  " & mCC.FlexureEquationXX
            .lbl_add_data_3.Text = "Mc(y-y) from  " & mCC.FlexureEquationYY
            ' Slenderness is length over radius: mLcolx 240 with rxx 4.0 shows "Kx.L/rx = 60.0".
            txt = "Kx.L/rx = " & Format(mLcolx / mS.rxx, "###0.0")
            .lbl_add_data_4.Text = txt
            txt = "Ky.L/ry = " & Format(mLcoly / mS.ryy, "###0.0")
            .lbl_add_data_5.Text = txt

            ' Elastic stresses follow mCC's own design basis rather than mCodeToUse, so they
            ' appear only when mCC was built for ASD.
            If mCC.DesignBasis_LRFDorASD = "ASD" Then
                .lblMemberStresses_0.Text = "Elastic stresses"
                .lblMemberStresses_1.Text = "fac = " & Format(mCC.FcActual, "0.00")
                .lblMemberStresses_2.Text = "fbx top = " & Format(mCC.FbxTopActual, "0.00")
                .lblMemberStresses_3.Text = "fbx bot = " & Format(mCC.FbxBottomActual, "0.00")
                .lblMemberStresses_4.Text = "fby = " & Format(mCC.FbyActual, "0.00")
                .lblMemberStresses_5.Text = "fv = " & Format(mCC.FvyActual, "0.00")
            End If

            ' Stress ratios against Fy: f1 for the largest stress, f2 for the smallest (its sign
            ' kept in the text, its magnitude used for the colour), fv for shear. FmaxStress 40
            ' with Fy 36 gives 1.11 and an orange label.
            f1 = mCC.FmaxStress / mFy
            f2 = mCC.FminStress / mFy
            fv = mCC.FvyActual / mFy


            If f1 > 1 Then
                .lblStressRatio1.BackColor = Drawing.Color.Orange
            Else
                .lblStressRatio1.BackColor = Drawing.Color.LimeGreen
            End If

            If Abs(f2) > 1 Then
                .lblStressRatio2.BackColor = Drawing.Color.Orange
            Else
                .lblStressRatio2.BackColor = Drawing.Color.LimeGreen
            End If

            ' The shear ratio turns orange above 1/Sqrt(3), about 0.577; fv of 0.50 stays green.
            If Abs(fv) > 1 / Sqrt(3) Then
                .lblStressRatio3.BackColor = Drawing.Color.Orange
            Else
                .lblStressRatio3.BackColor = Drawing.Color.LimeGreen
            End If

            Dim ss As String = "σ"

            .lblYieldRatioMax.Text = "Max " & ss & "/Fy = " & f1.ToString("0.00")
            .lblYieldRatioMin.Text = "Min " & ss & "/Fy = " & f2.ToString("0.00")
            .lblYieldRatioShear.Text = "Shear " & ss & "v/Fy = " & fv.ToString("0.00")

            .lblCapacities.Text = "Available strengths"
            ' The slender-in-compression note applies to shapes other than the pipe "O"; for the
            ' pipe the label is blanked.
            If mS.Shape <> "O" Then
                If mCC.SectionIsSlenderInCompression Then .lbl_axial_SL.Text = "Section is SL in uniform compression" Else .lbl_axial_SL.Text = ""
            Else
                .lbl_axial_SL.Text = ""

            End If

            ' Marks the smaller of the two compression capacities with "(min)"; equal values mark
            ' Pcx.
            If mCC.Pncx_cap <= mCC.Pncy_cap Then
                .lbl_Px.Text = "Pcx (min)"
                .lbl_Py.Text = "Pcy"
            ElseIf mCC.Pncx_cap > mCC.Pncy_cap Then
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

            Dim denom1 As Single
            If mUnits = "US" Then
                denom1 = 12
            Else
                denom1 = 1
            End If

            .lbl_Px_dat.Text = Format(mCC.Pncx_cap, "##,##0.0")
            .lbl_Py_dat.Text = Format(mCC.Pncy_cap, "##,##0.0")
            .lbl_Pt_dat.Text = Format(mCC.Pnt_cap, "##,##0.0")
            .lbl_Mx_dat.Text = Format(mCC.Mnx_cap / denom, "##,##0.0")
            .lbl_My_dat.Text = Format(mCC.Mny_cap / denom, "##,##0.0")
            .lbl_Pv_dat.Text = Format(mCC.Vn_cap, "##,##0.0")

            ' Shear flow between web and flanges is reported only for "I" and "[" shapes; other
            ' shapes blank the two value lines.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                If mUnits = "US" Then
                    .lbl_add_data_6.Text = "Shear flow, web to flanges kip/in"
                Else
                    .lbl_add_data_6.Text = "Shear flow, web to flanges N/mm"
                End If

                txt = "Top flange     = " & Format(mCC.ShearFlowTopFlange, "0.00")
                .lbl_add_data_7.Text = txt
                txt = "Bottom flange = " & Format(mCC.ShearFlowBottomFlange, "0.00")
                .lbl_add_data_8.Text = txt
            Else
                .lbl_add_data_7.Text = ""
                .lbl_add_data_8.Text = ""

            End If

        End With
    End Sub
    ''' <summary>
    ''' Hides the pass/fail markers and blanks the shear and code-check labels. It fills them only
    ''' when at least one of mPu, mMux, mMuy and mVuy is non-zero, so an all-zero load case leaves
    ''' them empty and hidden.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()

        Dim a, b, c, d, e As Single
        Dim txt As String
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

            If mPu = 0 And mMux = 0 And mMuy = 0 And mVuy = 0 Then

            Else
                DisplayAISCresults()

                DisplayAISCcodeCheckResults()
            End If
        End With

    End Sub
    ''' <summary>
    ''' Rebuilds the warning list from scratch but only appends to the error list, which
    ''' RecalculateAll has already cleared, so CheckInputData errors and mCC errors appear together.
    ''' A beep marks any errors reported by mCC.
    ''' </summary>
    Private Sub DisplayWarnings()

        Dim Err_k As cAISC2010.stcMessage
        Dim wrn_k As cAISC2010.stcMessage
        Dim err_col As Collection
        Dim wrn_col As Collection
        Dim k As Double
        Dim txt As String
        With frmMain

            DisplayListWarning(.lstWarnings, "CLEAR")

            err_col = mCC.ErrorsCollection
            For Each Err_k In err_col
                DisplayListError(.lstErrors, Err_k.Message)
            Next Err_k
            If err_col.Count > 0 Then Beep()

            wrn_col = mCC.WarningsCollection
            For Each wrn_k In wrn_col
                DisplayListWarning(.lstWarnings, wrn_k.Message)
            Next wrn_k

            ' The slenderness warning limit depends on the axial sign: 200 when mPu is zero or
            ' compressive, 300 when it is tensile. A Lcolx/rxx of 250 warns under compression but
            ' not under tension.
            k = mPu
            If k >= 0 Then
                If mLcolx / mS.rxx > 200 Then
                    DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                End If
                If mLcoly / mS.ryy > 200 Then
                    DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                End If
            ElseIf k < 0 Then
                If mLcolx / mS.rxx > 300 Then
                    Call DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                End If
                If mLcoly / mS.ryy > 300 Then
                    Call DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Shows the shear ratio ir10 and the combined interaction sum ir1 + ir2 + ir3, each with a
    ''' pass/fail marker. Any CodeCheckEquation other than "H1-1a" is titled H1-1b, and the tension
    ''' or compression wording follows the sign of mPu.
    ''' </summary>
    Private Sub DisplayAISCcodeCheckResults()

        Dim Title, txt As String
        Dim sum1 As Single
        With frmMain
            .lblShear_0.Text = "Shear.      Vc = " & Format(mCC.Vn_cap, "0.00")
            .lblShear_1.Text = mCC.Vc_eqn
            ' ir10 is shown as Vr / Vc with up to two decimals.
            .lblShear_2.Text = "Vr / Vc   = " & Format(mCC.ir10, "#0.0#")
            Call DisplayPassFail(.lblPass_Fail_0, mCC.ir10)
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then
                    Title = "H1-1a - Tension"
                Else
                    Title = "H1-1a - Compression"
                End If
            Else
                If mPu < 0 Then
                    Title = "H1-1b - Tension"
                Else
                    Title = "H1-1b - Compression"
                End If
            End If
            ' The same three-term sum is used by the printed and Word reports, so all three places
            ' show the same total; 0.42 + 0.31 + 0.12 gives 0.85 and a green marker.
            sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3
            .lblCodeCheck_0.Text = Title
            .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
            .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
            .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " ="
            .lblCodeCheck_4.Text = Format(sum1, "#0.00")
            Call DisplayPassFail(.lblPass_Fail_1, sum1)
        End With
    End Sub
    Private Sub DisplaySectionData()
        Dim txt, fmt As String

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
            ' Two digits before the point in exponent form, so 1234 appears as 12.34E+02.
            fmt = "00.00E+00"


            If mS.Shape = "O" Then
                txt = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = txt

                txt = "t = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_2.Text = txt
                txt = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00")
                .Lbl_sec_data_3.Text = txt

            ElseIf mS.IsSingleSymmetricI = True Then

                txt = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = txt
                txt = "tw = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_4.Text = txt
                txt = "B top = " & Format(mS.Bflange1, "0.00")
                .Lbl_sec_data_2.Text = txt
                txt = "T top= " & Format(mS.Tflange1, "0.00")
                .Lbl_sec_data_3.Text = txt
                txt = "B bot = " & Format(mS.Bflange2, "0.00")
                .Lbl_sec_data_16.Text = txt
                txt = "T bot= " & Format(mS.Tflange2, "0.00")
                .Lbl_sec_data_17.Text = txt

                txt = Format(mS.ZmajorTop, fmt) & " (t)"
                .Lbl_sec_data_11.Text = txt
                txt = Format(mS.ZmajorBot, fmt) & " (b)"
                .Lbl_sec_data_18.Text = txt


            Else
                txt = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = txt
                txt = "B = " & Format(mS.Bflange, "0.00")
                .Lbl_sec_data_2.Text = txt
                txt = "T = " & Format(mS.Tflange, "0.00")
                .Lbl_sec_data_3.Text = txt
                txt = "tw = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_4.Text = txt

                txt = Format(mS.Zxx, fmt)
                .Lbl_sec_data_11.Text = txt
            End If

            txt = "Area = " & Format(mS.Area, fmt)
            .Lbl_sec_data_5.Text = txt


            txt = "Ix = " & Format(mS.Ixx, fmt)
            .Lbl_sec_data_6.Text = txt
            txt = "Iy = " & Format(mS.Iyy, fmt)
            .Lbl_sec_data_7.Text = txt

            If mS.Shape = "I" Or mS.Shape = "[" Then
                txt = "rx = " & Format(mS.rxx, "###0.## ")
                .Lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "###0.## ")
                .Lbl_sec_data_9.Text = txt
            Else

                txt = "rx = " & Format(mS.rxx, "###0.## ")
                .Lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "###0.## ")
                .Lbl_sec_data_9.Text = txt
            End If


            ' Weight comes from the area with fixed factors. For UK input an Area of 10,000 gives
            ' 10000 × 7850 / 1,000,000 = 78.5 kg/m; for US input an Area of 14.4 gives 14.4 / 144
            ' × 7.85 × 62.5 ≈ 49.1 lb/ft.
            If mUnits = "UK" Then
                txt = "section weight = " & Format(mS.Area * 7850 / 1000000.0, "######.0") & " kg/m"
            Else
                txt = "section weight = " & Format((mS.Area / 144.0) * 7.85 * 62.5, "######.0") & " lb/ft"
            End If
            .Lbl_sec_data_13.Text = txt

            txt = Format(mS.Zyy, fmt)
            .Lbl_sec_data_12.Text = txt


            txt = Format(mS.Sxx, fmt)
            .Lbl_sec_data_14.Text = txt
            txt = Format(mS.Syy, fmt)
            .Lbl_sec_data_15.Text = txt

        End With
    End Sub
    ''' <summary>
    ''' Fills the fourteen result labels. A negative mPu shows only the tension capacity, otherwise
    ''' both compression capacities are shown, and the unused labels are blanked. Moment capacities
    ''' use the same divide-by-12 rule for US input.
    ''' </summary>
    Private Sub DisplayAISCresults()
        Dim Const_block As Single
        Dim denom As Single = 1
        If mUnits = "US" Then denom = 12
        With frmMain
            .lbl_res_1.Text = "Chapter F"
            .lbl_res_2.Text = "Mcx ="
            .lbl_res_3.Text = Format(mCC.Mnx_cap / denom, "0.0")
            .lbl_res_4.Text = "Mcy  ="
            .lbl_res_5.Text = Format(mCC.Mny_cap / denom, "0.0")

            .lbl_res_6.Text = "Axial strengths"
            If mPu < 0 Then                                                     'tension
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
    ''' Prints the calculation sheet to a chosen printer or to a preview. The PrintPage handler is
    ''' attached only for this call and removed afterwards, so repeated calls never stack
    ''' Print_Output twice. A cancelled printer dialog returns before anything is attached.
    ''' </summary>
    Public Sub PrintOutput(ByRef PrintDialog1 As Windows.Forms.PrintDialog, ByRef PrintPreviewDialog1 As Windows.Forms.PrintPreviewDialog, ByVal mIsPrintPreview As Boolean)

        'show the Windows print Dialog 

        Dim pdc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the page-progress dialog.
        pdc.PrintController = New System.Drawing.Printing.StandardPrintController()

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'assign selected printer to PrintDocument Object 
            pdc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, given as left, right, top, bottom;
            ' OriginAtMargins makes drawing coordinates start at the margin corner.
            pdc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pdc.OriginAtMargins = True

        Else
            pdc = Nothing
            Exit Sub
        End If

        AddHandler pdc.PrintPage, AddressOf Me.Print_Output
        ' A preview is shown maximised with anti-aliasing; otherwise the document goes straight to
        ' the printer.
        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = pdc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            pdc.Print()
        End If
        RemoveHandler pdc.PrintPage, AddressOf Me.Print_Output

    End Sub

    ''' <summary>
    ''' Draws one page in this order: header, title, loads, section data, web stiffener note, shear
    ''' flow, capacities, interaction result, then three footer lines. The helpers take y ByRef and
    ''' advance it, so their call order sets the vertical layout. Nothing here sets HasMorePages, so
    ''' the output is a single page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim bOK As Boolean
        ' If the header routine reports failure, the page keeps only what the header drew;
        ' otherwise the body starts at y = 180.
        bOK = General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        Dim y As Single                         'current line position on page
        If bOK = True Then
            y = 180
        Else
            Exit Sub
        End If
        ' Get margin rectanglew.
        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        ' The margin width is cut into ten columns, so a width of 750 gives 75 and puts x_5 at X +
        ' 300.
        Dim x_left As Integer = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(marginBounds.X, marginBounds.Y)

        ' mCC.title heads the body in bold, and y then moves down one line before the load block.
        e.Graphics.DrawString(mCC.title, font10Bold, Brushes.Black, x_left, y)
        y = y + Lineheigth          'make space for title
        PrintDesignLoads(e, y)
        PrintSectionData(e, y)

        ' The web stiffener note is drawn for every shape except the pipe, and y then advances two
        ' lines in both cases.
        If mS.Shape <> "O" Then
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString("Web unstiffened", font10, Brushes.Black, x_left, y)
            Else
                e.Graphics.DrawString("Web stiffeners at " & mS.WebStiffenerCentres & " centres", font10, Brushes.Black, x_left, y)
            End If
        End If
        y = y + 2 * Lineheigth

        Dim str As String
        ' US input labels the shear flow kip/in; other units label it N/mm.
        If mS.Shape = "I" Or mS.Shape = "[" Then
            If mUnits = "US" Then
                e.Graphics.DrawString("Shear flow, web to flanges kip/in", font10, Brushes.Black, x_left, y)
            Else
                e.Graphics.DrawString("Shear flow, web to flanges N/mm", font10, Brushes.Black, x_left, y)
            End If
            y = y + Lineheigth
            str = "Top flange = " & Format(mCC.ShearFlowTopFlange, "0.00")
            e.Graphics.DrawString(str, font10, Brushes.Black, x_left, y)
            str = "Bottom flange = " & Format(mCC.ShearFlowBottomFlange, "0.00")
            e.Graphics.DrawString(str, font10, Brushes.Black, x_5, y)
            y = y + 2 * Lineheigth
        End If
        PrintAISCoutput(e, y)
        y = y + 2 * Lineheigth
        PrintCodeCheckInterActionRatios(e, y)

        ' The footer position comes from the bottom margin, not from y, so the footer lands in the
        ' same place whatever the body height.
        y = e.MarginBounds.Bottom - 4 * Lineheigth
        e.Graphics.DrawString(General1.Footer1, font10, Brushes.Black, x_left, y)
        y = y + Lineheigth
        e.Graphics.DrawString(General1.Footer2, font10, Brushes.Black, x_left, y)
        y = y + Lineheigth
        e.Graphics.DrawString(General1.Footer3, font10, Brushes.Black, x_left, y)

    End Sub
    ''' <summary>
    ''' Draws effective lengths, section identity, Fy, dimensions and properties, radii, slenderness
    ''' and the warping constant, advancing y one line per row. Lengths are divided by denom, while
    ''' dimensions and properties are printed as stored in mS.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
   ByRef y As Single)

        Dim denom As Single
        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        Dim x_left As Single = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim txt_3, uni, str_area, uni_i As String
        Dim txt, str_cw, txt_4, txt_5 As String
        Dim str As String

        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        ' "UK" gets millimetre units and MPa; any other mUnits gets inch units and ksi. Weight is
        ' rounded to a whole number here, so an Area of 12,000 mm2 prints w = 94 kg/m.
        If mUnits = "UK" Then
            uni = "mm"
            str_area = " mm2"
            uni_i = " mm3"
            txt_3 = " mm4"
            str_cw = " mm6"
            txt_4 = " MPa"
            txt_5 = "w = " & Format(mS.Area / 1000000.0 * 7850, "0") & " kg/m"
        Else
            uni = "in"
            str_area = " in2"
            uni_i = " in3"
            txt_3 = " in4"
            str_cw = " in6"
            txt_4 = " ksi"
            txt_5 = "w = " & Format((mS.Area / 144.0) * 7.85 * 62.5, "0") & " lb/ft"
        End If

        e.Graphics.DrawString("Effective lengths ", font10Bold, Brushes.Black, x_left, y)
        y = y + Lineheigth
        e.Graphics.DrawString("Lb = " & (mLb / denom).ToString("0.00"), font10, Brushes.Black, x_left, y)
        e.Graphics.DrawString("Lx = " & (mLcolx / denom).ToString("0.00"), font10, Brushes.Black, X_3rd, y)
        e.Graphics.DrawString("Ly = " & (mLcoly / denom).ToString("0.00"), font10, Brushes.Black, x_5, y)

        y = y + 2 * Lineheigth
        e.Graphics.DrawString("Section", font10Bold, Brushes.Black, x_left, y)
        txt = mS.UserDescription & "  "

        ' Fabricated sections are tagged welded, others rolled.
        If mS.Fabricated = True Then
            txt = txt & "welded"
        Else
            txt = txt & "rolled"
        End If

        e.Graphics.DrawString(txt, font10, Brushes.Black, X_2nd, y)

        ' With a grade lookup, the grade and Fy share the row at X_6th and X_8; a user Fy takes
        ' the place of the grade.
        If mIsUserFy = True Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & txt_4, font10, Brushes.Black, X_6th, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, font10, Brushes.Black, X_6th, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & txt_4, font10, Brushes.Black, X_8, y)

        End If

        y = y + Lineheigth

        If mS.Shape = "O" Then            'pipe
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), font10, _
                Brushes.Black, x_left, y)

            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), font10, _
                Brushes.Black, x_5, y)

            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), font10, _
            Brushes.Black, X_8, y)

            y = y + Lineheigth
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & str_area, font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString(txt_5, font10, Brushes.Black, x_5, y)

            y = y + Lineheigth
            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & uni_i, font10, Brushes.Black, x_5, y)

            y = y + Lineheigth
        Else

            If mS.IsSingleSymmetricI = True Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), font10, _
                    Brushes.Black, x_left, y)

                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), font10, _
                Brushes.Black, X_3rd, y)

                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), font10, _
                Brushes.Black, x_5, y)

                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), font10, _
                Brushes.Black, X_7, y)

                y = y + Lineheigth
                ' CompressionFlangeIs = 1 is printed as the top flange; any other value prints
                ' bottom.
                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", font10, _
                        Brushes.Black, x_left, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", font10, _
                        Brushes.Black, x_left, y)
                End If

                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), font10, _
                Brushes.Black, x_5, y)

                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), font10, _
                Brushes.Black, X_7, y)

                y = y + Lineheigth

            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), font10, _
                    Brushes.Black, x_left, y)

                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), font10, _
                Brushes.Black, X_3rd, y)

                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), font10, _
                Brushes.Black, x_5, y)

                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), font10, _
                Brushes.Black, X_7, y)

                y = y + Lineheigth
            End If

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & str_area, font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, "0.00") & txt_3, font10, Brushes.Black, x_5, y)

            y = y + Lineheigth
            ' The named format "scientific" prints values such as 2.35E+03.
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, "scientific"), font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("Iy = " & Format(mS.Iyy, "scientific") & txt_3, font10, Brushes.Black, x_5, y)

            y = y + Lineheigth
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & uni_i, font10, Brushes.Black, x_5, y)
            y = y + Lineheigth

            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###"), font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & uni_i, font10, Brushes.Black, x_5, y)
            y = y + Lineheigth

        End If

        e.Graphics.DrawString("rx = " & Format(mS.rxx, "###0.0 "), font10, _
            Brushes.Black, x_left, y)
        e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 ") & uni, font10, _
       Brushes.Black, x_5, y)
        y = y + Lineheigth


        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), font10, _
                      Brushes.Black, x_left, y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), font10, _
        Brushes.Black, x_5, y)

        ' The warping constant line is added only for non-pipe shapes, and only then does y move
        ' below the Lx/rx row.
        If mS.Shape <> "O" Then
            e.Graphics.DrawString("Cw =" & mS.Iwarping.ToString("0.###E+00") & str_cw, font10, _
            Brushes.Black, X_7, y)
            y = y + Lineheigth
        Else

        End If


    End Sub
    ''' <summary>
    ''' Word counterpart of PrintSectionData. It types at mobjWord's current selection and uses tab
    ''' stops instead of x columns, so it must run after Print_OutputWord has created mobjWord.
    ''' Unlike the printed page, it also types the web stiffener note.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim denom As Single
        Dim txt_3, uni, str_area, uni_i As String
        Dim str_cw, txt_4, txt_5 As String
        Dim str As String
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        If mUnits = "UK" Then
            uni = "mm"
            str_area = " mm2"
            uni_i = " mm3"
            txt_3 = " mm4"
            str_cw = " mm6"
            txt_4 = " MPa"
            txt_5 = "w = " & Format(mS.Area / 1000000.0 * 7850, "0") & " kg/m"
        Else
            uni = "in"
            str_area = " in2"
            uni_i = " in3"
            txt_3 = " in4"
            str_cw = " in6"
            txt_4 = " ksi"
            txt_5 = "w = " & Format((mS.Area / 144.0) * 7.85 * 62.5, "0") & " lb/ft"
        End If
        With mobjWord.selection
            .typeparagraph()
            .font.Bold = True
            .typetext("Effective lengths " & vbCrLf)

            .font.Bold = False

            ' Tab stops are cleared before each block so the columns of one block do not carry
            ' into the next; positions are in points.
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=230)
            .typetext(" Lb = " & (mLb / denom).ToString("0.00") & vbTab & "Lx = " & (mLcolx / denom).ToString("0.00") & vbTab & _
             "Ly = " & (mLcoly / denom).ToString("0.00") & vbCrLf & vbCrLf)

            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=260)
            .Paragraphs.tabstops.Add(position:=360)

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
                .typetext("Fy =" & Format(mFy, "0.0") & txt_4 & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & txt_4 & vbCrLf)
            End If

            ' Same shape split as the printed version: pipe, singly symmetric I, or flanged shape.
            If mS.Shape = "O" Then            'pipe
                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & _
             "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)

                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & str_area & vbTab & txt_5 & vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & uni_i & vbCrLf)

            Else

                If mS.IsSingleSymmetricI = True Then
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbTab)
                    .typetext("Bf top = " & Format(mS.Bflange1, "0.0") & vbTab)
                    .typetext("Tf top = " & Format(mS.Tflange1, "0.0") & vbCrLf)
                    If mS.CompressionFlangeIs = 1 Then
                        .typetext("flex compression flange is top" & vbTab & vbTab)
                    Else
                        .typetext("flex compression flange is bottom" & vbTab & vbTab)
                    End If

                    .typetext("Bf bot = " & Format(mS.Bflange2, "0.0") & vbTab)
                    .typetext("Tf bot = " & Format(mS.Tflange2, "0.0") & vbCrLf)

                Else
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("Bf = " & Format(mS.Bflange, "0.0") & vbTab)
                    .typetext("Tf = " & Format(mS.Tflange, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbCrLf)
                End If

                .typetext("Area = " & Format(mS.Area, "###,### ") & str_area & vbTab & "J = " & Format(mS.Jtorsion, "0.00") & txt_3 & vbCrLf)

                .typetext("Ix = " & Format(mS.Ixx, "scientific") & txt_3 & vbTab)
                .typetext("Iy = " & Format(mS.Iyy, "scientific") & txt_3 & vbCrLf)

                .typetext("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###") & vbTab & vbTab)
                .typetext("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & "  " & uni_i & vbCrLf)

                .typetext("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & vbTab & vbTab)
                .typetext("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & "  " & uni_i & vbCrLf)

            End If

            .typetext("rx = " & Format(mS.rxx, "###0.0 ") & vbTab)
            .typetext("ry = " & Format(mS.ryy, "###0.0 ") & uni & vbCrLf)

            .typetext("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 ") & vbTab)
            .typetext("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 ") & vbCrLf)


            If mS.Shape <> "O" Then
                .typetext("Cw =" & mS.Iwarping.ToString("0.###E+00") & str_cw & vbCrLf)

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
    ''' Prints the design loads block. Axial load and shear are unscaled, and moments are divided by
    ''' denom to match the kip-ft or kN-m header. With Appendix 8, the amplified moments B1_Mux and
    ''' B1_Muy from mCC follow on their own row.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
    ByRef y As Single)

        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        Dim x_left As Single = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim denom As Single
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        Dim uni1, uni2, uni3 As String
        If mUnits = "UK" Then
            uni1 = "m"
            uni2 = "kN"
            uni3 = "kN-m"
        Else
            uni1 = "ft"
            uni2 = "kip"
            uni3 = "kip-ft"
        End If

        ' Any code other than "ASD" is headed LRFD.
        y = y + Lineheigth
        If mCodeToUse = "ASD" Then
            e.Graphics.DrawString("Design loads (ASD)", font10Bold, Brushes.Black, x_left, y)
        Else
            e.Graphics.DrawString("Design loads (LRFD)", font10Bold, Brushes.Black, x_left, y)
        End If

        y = y + Lineheigth
        e.Graphics.DrawString(uni2, font10, Brushes.Black, X_3rd, y)
        e.Graphics.DrawString(uni3, font10, Brushes.Black, X_7, y)
        y = y + Lineheigth
        e.Graphics.DrawString("Axial load (Pr)  = " & Format(mPu, "##,##0.00"), font10, Brushes.Black, x_left, y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMux / denom, "##,##0.00"), font10, Brushes.Black, x_5, y)
        y = y + Lineheigth

        ' For the pipe, the shear is labelled as a vector sum; other shapes label it as the y
        ' shear. Both print the same stored mVuy.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVuy, "##,##0.00"), font10, Brushes.Black, x_left, y)
        Else
            e.Graphics.DrawString("Shear load (Vry) = " & Format(mVuy, "##,##0.00"), font10, Brushes.Black, x_left, y)
        End If
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMuy / denom, "##,##0.00"), font10, Brushes.Black, x_5, y)

        y = y + 2 * Lineheigth

        ' The note states that B2 is taken as zero, and only the B1-amplified moments from mCC are
        ' listed.
        If mUseAppx8 = True Then

            e.Graphics.DrawString("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero.", font10, Brushes.Black, x_left, y)
            y = y + Lineheigth
            e.Graphics.DrawString("Mrx = " & Format(mCC.B1_Mux / denom, "##,##0.00"), font10, Brushes.Black, x_left, y)
            e.Graphics.DrawString("Mry = " & Format(mCC.B1_Muy / denom, "##,##0.00"), font10, Brushes.Black, x_5, y)
            e.Graphics.DrawString(uni3, font10, Brushes.Black, X_7, y)
            y = y + 2 * Lineheigth

        End If

    End Sub
    ''' <summary>
    ''' Word version of the loads block. Its Appendix 8 moments are typed without dividing by denom
    ''' and labelled kip-in for US input, so they read on a different scale from the kip-ft load
    ''' moments above them: 1,800.00 kip-in beside 150.00 kip-ft.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()

        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf & "Design loads" & vbCrLf)

            .font.Bold = False
            ' Tab stops at 72 and 288 points set the two columns.
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)
            Dim denom As Single
            If mUnits = "US" Then
                denom = 12
            Else
                denom = 1
            End If

            If mUnits = "UK" Then
                .typetext(vbTab & "kN" & vbTab & "       kN-m" & vbCrLf)
            Else
                .typetext(vbTab & "kip" & vbTab & "       kip-ft" & vbCrLf)
            End If

            .typetext(" Axial load (Pr)  = " & Format(mPu, "##,##0.00") & vbTab)
            .typetext(" Moment x-x (Mrx) = " & Format(mMux / denom, "##,##0.00") & vbCrLf)

            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVuy, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vry) = " & Format(mVuy, "##,##0.00") & vbTab)
            End If
            .typetext(" Moment y-y (Mry) = " & Format(mMuy / denom, "##,##0.00") & vbCrLf)

            If mUseAppx8 = True Then

                .typetext("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero." & vbCrLf)
                .typetext(" Mrx = " & Format(mCC.B1_Mux, "##,##0.00") & vbTab)
                .typetext(" Mry = " & Format(mCC.B1_Muy, "##,##0.00"))
                If mUnits = "UK" Then
                    .typetext("   kN-m")
                Else
                    .typetext("   kip-in")
                End If

            End If
            .typeparagraph()
        End With
    End Sub
    ''' <summary>
    ''' Types the interaction block, then a verdict line. The verdict is Section O.K. only when the
    ''' interaction sum returned by the helper and mCC.ir10 are each at most 1; a sum of 0.85 with a
    ''' shear ratio of 1.05 gives Section fails.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()

        Dim sum_ir1, sum_ir2, sum_ir3, sum_ir4, sum_igeometry, sum_ir6, sum_ir10 As Single

        ' The helper types Cb, the equation and the shear ratio, and returns the interaction total
        ' in sum_ir1 before the verdict is typed.
        PrintAISCCodeCheckInterActionRatiosWord(sum_ir1, sum_ir2, sum_ir3)
        Dim sum_ir4a, sum_Reduced_section_area_AISC, sum_block_shear, sum_bearing, sum_weld_stress, sum_weld_stress_by_pass_plates As Single

        With mobjWord.selection
            .typetext(vbCrLf)
            .typetext(vbCrLf)
            If sum_ir1 <= 1 And sum_ir2 <= 1 And sum_ir3 <= 1 And sum_ir4a <= 1 And sum_ir6 <= 1 And mCC.ir10 <= 1 Then
                .typetext(vbTab)
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription)
                .font.underline = False
                .font.Bold = False

            Else
                .font.Bold = True
                .typetext(vbTab & "Section fails")
                .font.Bold = False

            End If
            .typetext(vbCrLf)
            .typetext(vbCrLf)
        End With

    End Sub
    ''' <summary>
    ''' Printed counterpart of the Word verdict. The bold-underlined font is used only for the
    ''' verdict line, placed four lines below the shear ratio.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
   ByRef y As Single)

        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        Dim x_left As Single = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim sum_ir1, sum_ir2, sum_ir3, sum_ir4a, sum_ir6 As Single

        PrintAISCCodeCheckInterActionRatios(sum_ir1, sum_ir2, sum_ir3, e, y)

        y = y + 4 * Lineheigth
        ' Same pass rule as the Word version: the helper's sum and mCC.ir10 must each be at most
        ' 1.
        If sum_ir1 <= 1 And sum_ir2 <= 1 And sum_ir3 <= 1 And sum_ir4a <= 1 And sum_ir6 <= 1 And mCC.ir10 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, font10Bold, Brushes.Black, x_4, y)
        Else
            e.Graphics.DrawString("Section fails", font10Bold, Brushes.Black, x_4, y)
        End If

    End Sub
    ''' <summary>
    ''' Prints Cb, the equation title and its formula, the three interaction terms with their sum,
    ''' and the shear ratio. sum1 carries the total back to the caller, while sum2 and sum3 are set
    ''' to zero. Any CodeCheckEquation other than "H1-1a" is printed with the H1-1b formula.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatios(ByRef sum1 As Single, ByRef sum2 As Single, _
                ByRef sum3 As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                ByRef y As Single)

        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        Dim x_left As Single = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim title As String
        Dim str As String
        sum1 = 0
        sum2 = 0
        sum3 = 0

        e.Graphics.DrawString("Code check results", font10Bold, _
        Brushes.Black, x_left, y)
        y = y + Lineheigth
        With mCC
            If mCC.CodeCheckEquation = "H1-1a" Then

                If mPu < 0 Then
                    title = "H1-1a - Tension"
                Else
                    title = "H1-1a - Compression. B2 = 0"
                End If
                str = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
            Else

                If mPu < 0 Then
                    title = "H1-1b - Tension"
                Else
                    title = "H1-1b - Compression. B2 = 0"
                End If
                str = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
            End If
            e.Graphics.DrawString("Cb = " & mCb, font10, _
             Brushes.Black, x_left, y)

            y = y + Lineheigth

            e.Graphics.DrawString(title, font10, _
             Brushes.Black, x_left, y)
            y = y + Lineheigth

            e.Graphics.DrawString(str, font10, _
             Brushes.Black, x_left, y)

            ' With ir1 0.40, ir2 0.30 and ir3 0.10 this prints "0.40 + 0.30 + 0.10 = 0.80".
            sum1 = .ir1 + .ir2 + .ir3
            str = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00") & _
                " + " & Format(.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(str, font10, _
             Brushes.Black, x_5, y)

            y = y + 2 * Lineheigth
            e.Graphics.DrawString("Shear.   " & .Vc_eqn, font10, _
             Brushes.Black, x_left, y)
            y = y + Lineheigth
            e.Graphics.DrawString("Vr/Vc  = " & Format(.ir10, "#0.00"), font10, _
                 Brushes.Black, x_left, y)
        End With

    End Sub
    ''' <summary>
    ''' Types the same content into Word. sum1 carries the interaction total back to
    ''' PrintCodeCheckInterActionRatiosWord for its verdict.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatiosWord(ByRef sum1 As Single, ByRef sum2 As Single, _
                ByRef sum3 As Single)

        sum1 = 0
        sum2 = 0
        sum3 = 0
        Dim Str, title As String
        If mCC.CodeCheckEquation = "H1-1a" Then

            If mPu < 0 Then
                title = "H1-1a - Tension"
            Else
                title = "H1-1a - Compression. B2 = 0"
            End If
            Str = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
        Else

            If mPu < 0 Then
                title = "H1-1b - Tension"
            Else
                title = "H1-1b - Compression. B2 = 0"
            End If
            Str = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
        End If

        With mobjWord.selection
            .typetext("Cb = " & mCb & vbCrLf)
            .typetext(title & vbCrLf)
            .typetext(Str & vbTab)
            sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3

            .typetext(Format(mCC.ir1, "#0.00") & " + ")
            .typetext(Format(mCC.ir2, "#0.00") & " + ")
            .typetext(Format(mCC.ir3, "#0.00") & " = ")

            .typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)
            .typetext(mCC.Vc_eqn & "     Shear." & vbCrLf)
            .typetext("Vr/Vc  = " & Format(mCC.ir10, "#0.00") & vbCrLf)
        End With

    End Sub

    ''' <summary>
    ''' Prints Lp and Lr, the nominal moments, the resistance factors, and the available axial,
    ''' moment and shear strengths with their equation references. Moments are divided by denom; the
    ''' axial and shear values are not.
    ''' </summary>
    Private Sub PrintAISCoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
ByRef y As Single)

        Dim denom As Single
        Dim marginBounds As Rectangle = e.MarginBounds
        ' Divides the width in 10 parts
        Dim sectionHeight As Integer = marginBounds.Width / 10
        Dim x_left As Single = marginBounds.X
        Dim X_2nd As Single = x_left + sectionHeight
        Dim X_3rd As Single = x_left + 2 * sectionHeight
        Dim x_4 As Single = x_left + 3 * sectionHeight
        Dim x_5 As Single = x_left + 4 * sectionHeight
        Dim X_6th As Single = x_left + 5 * sectionHeight
        Dim X_7 As Single = x_left + 6 * sectionHeight
        Dim X_8 As Single = x_left + 7 * sectionHeight
        Dim X_9 As Single = x_left + 8 * sectionHeight
        Dim X_10 As Single = x_left + 9 * sectionHeight

        Dim font10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim Lineheigth As Single = font10.GetHeight(e.Graphics)
        Dim layoutSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If

        Dim uni, txt_4, uni_m As String

        If mUnits = "UK" Then
            uni = "mm"
            txt_4 = " MPa"
            uni_m = "kN-m"
        Else
            uni = "in"
            txt_4 = " ksi"
            uni_m = "kip-ft"
        End If

        With mCC

            ' Lp and Lr are printed for every shape except the pipe, with the length unit beside
            ' them.
            If mS.Shape <> "O" Then
                e.Graphics.DrawString("Lp = " & Format(.Lp, "0.0"), font10, _
                    Brushes.Black, x_left, y)
                e.Graphics.DrawString("Lr = " & Format(.Lr, "0.0"), font10, _
                 Brushes.Black, x_5, y)
                e.Graphics.DrawString(uni, font10, _
                Brushes.Black, X_7, y)
                y = y + Lineheigth
            End If
            e.Graphics.DrawString("Mn(x) = " & Format(.Mnx / denom, "0.0"), font10, _
            Brushes.Black, x_left, y)

            e.Graphics.DrawString("Mn(y) = " & Format(.Mny / denom, "0.0"), font10, _
          Brushes.Black, x_5, y)
            e.Graphics.DrawString(uni_m, font10, _
                Brushes.Black, X_7, y)
            y = y + 2 * Lineheigth

            ' Tests for "LRFD" exactly, so any other code string prints the Omega factors, the
            ' opposite default to DisplayAdditionalData, which tests for "ASD".
            If mCodeToUse = "LRFD" Then
                e.Graphics.DrawString("Member resistance capacity (" & mchrPhi & ".Rn)", font10Bold, _
                    Brushes.Black, x_left, y)
                y = y + Lineheigth
                e.Graphics.DrawString(mchrPhi & ".t = " & .PhiAISC_t.ToString("0.00"), font10, _
                    Brushes.Black, x_left, y)

                e.Graphics.DrawString(mchrPhi & ".c = " & .PhiAISC_c.ToString("0.00"), font10, _
                 Brushes.Black, X_3rd, y)

                e.Graphics.DrawString(mchrPhi & ".b = " & .PhiAISC_b.ToString("0.00"), font10, _
                Brushes.Black, x_5, y)

                e.Graphics.DrawString(mchrPhi & ".v = " & .PhiAISC_v.ToString("0.00"), font10, _
                Brushes.Black, X_7, y)
            Else
                e.Graphics.DrawString("Member resistance capacity ( Rn/" & mchrOmega & ")", font10Bold, _
                  Brushes.Black, x_left, y)
                y = y + Lineheigth
                e.Graphics.DrawString(mchrOmega & ".t = " & .Omega_t.ToString("0.00"), font10, _
                    Brushes.Black, x_left, y)

                e.Graphics.DrawString(mchrOmega & ".c = " & .Omega_c.ToString("0.00"), font10, _
                Brushes.Black, X_3rd, y)

                e.Graphics.DrawString(mchrOmega & ".b = " & .Omega_b.ToString("0.00"), font10, _
                Brushes.Black, x_5, y)

                e.Graphics.DrawString(mchrOmega & ".v = " & .Omega_v.ToString("0.00"), font10, _
                Brushes.Black, X_7, y)
            End If

            y = y + 2 * Lineheigth
            e.Graphics.DrawString("Axial", font10, _
            Brushes.Black, x_left, y)
            y = y + Lineheigth
            e.Graphics.DrawString("Pc(t)=" & Format(.Pnt_cap, "0.00"), font10, _
                  Brushes.Black, x_left, y)

            ' Pc(c) is the single compression capacity Pnc_cap, not the per-axis Pncx_cap and
            ' Pncy_cap shown on screen.
            e.Graphics.DrawString("Pc(c)=" & Format(.Pnc_cap, "0.00"), font10, _
            Brushes.Black, x_5, y)
            y = y + Lineheigth


            e.Graphics.DrawString("Moment", font10, _
        Brushes.Black, x_left, y)
            y = y + Lineheigth
            ' Each capacity is followed by the equation reference that mCC reports.
            e.Graphics.DrawString("Mc(x) = " & Format(.Mnx_cap / denom, "0.0") & _
                "     Eqn " & mCC.FlexureEquationXX, font10, _
                  Brushes.Black, x_left, y)

            e.Graphics.DrawString("Mc(y) = " & Format(.Mny_cap / denom, "0.0") & _
            "     Eqn " & mCC.FlexureEquationYY, font10, _
            Brushes.Black, x_5, y)
            y = y + Lineheigth

            e.Graphics.DrawString("Shear", font10, _
            Brushes.Black, x_left, y)
            y = y + Lineheigth
            e.Graphics.DrawString("Vc = " & Format(.Vn_cap, "0.0") & _
               "     Eqn " & mCC.Vc_eqn, font10, _
            Brushes.Black, x_left, y)
            y = y + Lineheigth

        End With

    End Sub
    ''' <summary>
    ''' Word version of PrintAISCoutput, typed at mobjWord's selection with the same unit strings
    ''' and the same divide-by-denom rule for moments.
    ''' </summary>
    Private Sub PrintAISCoutputWord()
        Dim denom As Single
        Dim uni, txt_4, uni_m As String
        Dim str As String
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        If mUnits = "UK" Then
            uni = "mm"
            txt_4 = " MPa"
            uni_m = "kN-m"
        Else
            uni = "in"
            txt_4 = " ksi"
            uni_m = "kip-ft"
        End If
        ' Tab stops are cleared and a single stop at 150 points is set for the two-column rows.
        mobjWord.selection.Paragraphs(1).tabstops.clearall()
        mobjWord.selection.Paragraphs.tabstops.Add(position:=150)
        With mCC
            If mS.Shape <> "O" Then
                mobjWord.selection.typetext("Lp = " & Format(mCC.Lp, "0.0") & vbTab & "Lr = " & Format(mCC.Lr, "0.0") & uni & vbCrLf)

            End If
            mobjWord.selection.typetext("Mn(x) = " & Format(.Mnx / denom, "0.0") & vbTab & "Mn(y) = " & Format(.Mny / denom, "0.0") & uni_m & vbCrLf)
            If mCodeToUse = "LRFD" Then

                mobjWord.selection.font.Bold = True
                mobjWord.selection.typetext(vbCrLf & "Member resistance capacity (" & mchrPhi & ".Rn)" & vbCrLf)
                mobjWord.selection.font.Bold = False
                mobjWord.selection.typetext(mchrPhi & ".t = " & .PhiAISC_t.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".c = " & .PhiAISC_c.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".b = " & .PhiAISC_b.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".v = " & .PhiAISC_v.ToString("0.00") & vbCrLf & vbCrLf)
            Else
                mobjWord.selection.font.Bold = True
                mobjWord.selection.typetext(vbCrLf & "Member resistance capacity ( Rn/" & mchrOmega & ")" & vbCrLf)
                mobjWord.selection.font.Bold = False
                mobjWord.selection.typetext(mchrOmega & ".t = " & .Omega_t.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".c = " & .Omega_c.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".b = " & .Omega_b.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".v = " & .Omega_v.ToString("0.00") & vbCrLf & vbCrLf)
            End If
            mobjWord.selection.typetext("Axial" & vbCrLf)

            mobjWord.selection.typetext("Pc(t)=" & Format(.Pnt_cap, "0.00") & vbTab)
            mobjWord.selection.typetext("Pc(c)=" & Format(.Pnc_cap, "0.00") & vbCrLf)

            mobjWord.selection.typetext("Moment" & vbCrLf)
            mobjWord.selection.typetext("Mc(x) = " & Format(.Mnx_cap / denom, "0.0") & _
                "     Eqn " & mCC.FlexureEquationXX & vbTab)

            mobjWord.selection.typetext("Mc(y) = " & Format(.Mny_cap / denom, "0.0") & _
            "     Eqn " & mCC.FlexureEquationYY & vbCrLf)

            mobjWord.selection.typetext("Shear" & vbCrLf)
            mobjWord.selection.typetext("Vc = " & Format(.Vn_cap, "0.0") & _
               "     Eqn " & mCC.Vc_eqn & vbCrLf)

        End With

    End Sub
    ''' <summary>
    ''' COM objects shared by Print_OutputWord and the helpers whose names end in Word. They are
    ''' late-bound, so member names are resolved only at run time.
    ''' </summary>
    Dim mobjWord As Object
    Dim mobjDoc As Object
    ''' <summary>
    ''' Builds the calculation sheet in a new document based on toolkit.dot. The header and footer
    ''' text come from General1, followed by the title, the input file name, loads, section data,
    ''' capacities and interaction results in that order. If the header step is cancelled, the
    ''' document is closed and nothing more is written.
    ''' </summary>
    Public Sub Print_OutputWord()

        Dim footerLine1 As String = ""
        Dim footerLine2 As String = ""
        Dim footerLine3 As String = ""

        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True ' The process for manipulating header doesn't like to run in background.
        End If
        ' The template is looked for in the application's own folder.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        Dim IsCancelled As Boolean
        ' footerLine1 to footerLine3 start empty and are passed to the header routine; whatever
        ' they hold afterwards is typed at the end of the body.
        General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, IsCancelled, footerLine1, footerLine2, footerLine3, "")
        If IsCancelled Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If

        With mobjWord.selection
            .Paragraphs(1).tabstops.clearall()

            With .font
                .Name = "arial"
                .SIZE = 10
            End With


            .typetext(vbCrLf)
            .typetext(mCC.title)
            .typetext(vbCrLf)
            ' The file line is added only when an input file name has been set.
            If Len(mCurrentInputDataFile) > 0 Then
                .typetext("file: " & mCurrentInputDataFile & vbCrLf)
            End If
            ' Each helper types at the current selection, so this call order is the order of the
            ' document.
            PrintDesignLoadsWord()
            PrintSectionDataWord()

            PrintAISCoutputWord()

            .typeparagraph()
            .font.Bold = True
            .typetext("Code check results")
            .font.Bold = False
            .typeparagraph()
            PrintCodeCheckInterActionRatiosWord()


            .typetext(footerLine1)
            .typeparagraph()
            .typetext(footerLine2)
            .typeparagraph()
            .typetext(footerLine3)

        End With

    End Sub
    ''' <summary>
    ''' Validates the factors held in fields and reports each failure in the error list. The two
    ''' checks are independent, so both messages can appear, and DataError is True if either fails.
    ''' Cb 1.0, Cmx 0.85, Cmy 1.2 fails only the Cm test.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False
        DisplayListError(frmMain.lstErrors, "Clear")
        If mCb <= 0 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0")
            DataError = True
        End If
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1 Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If

        If DataError = True Then Beep()

    End Sub

    ''' <summary>
    ''' Runs the full check from the stored inputs. The order matters: errors are cleared, inputs
    ''' validated and Fy settled, and only then is the section converted to inches, mCC rebuilt and
    ''' Codecheck run. Any input error returns before mCC is replaced, so the earlier results stay
    ''' on screen.
    ''' </summary>
    Public Sub RecalculateAll()

        Dim datareset As Boolean
        Dim obj As cSteelYield      'SteelThicknessCodeCheck
        Dim str1, str2 As String

        Dim thickness As Single
        ' Clearing first means every error shown afterwards belongs to this run.
        DisplayListError(frmMain.lstErrors, "CLEAR")
        Call CheckInputData(datareset)
        ' Grade lookup: the thickness given to cSteelYield is the wall for a pipe and the flange
        ' otherwise.
        If mIsUserFy = False Then
            obj = New cSteelYield
            obj.OutputUnits = "US"
            obj.Grade = mGrade
            str1 = mS.Shape
            If str1 = "O" Then 'pipe
                obj.thickness = mS.tweb
            Else
                obj.thickness = mS.Tflange
            End If

            ' An inch section's thickness is multiplied by 25.4 to give millimetres before the
            ' lookup.
            If mS.Units = "inch" Then obj.thickness = obj.thickness * 25.4
            str1 = mSteelThicknessCode
            If str1 = "US" Then
                ' The result is divided by mcvF so that mFy is back in input units;
                ' CreateCodeCheckObject multiplies it by mcvF again. For US input mcvF is 1 and
                ' the value passes unchanged.
                mFy = obj.FyByMaterialCode("AISC") / mcvF
            ElseIf str1 = "EN" Then
                mFy = obj.FyByMaterialCode("EN10025") / mcvF
            ElseIf str1 = "BS" Then
                mFy = obj.FyByMaterialCode("BS5950_2000") / mcvF
            Else
                ' An unrecognised thickness code shows the message, and the run continues with mFy
                ' as it was.
                MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End If

            frmMain.Fyield = mFy
        Else
            ' User Fy range: for US input it must be above 15 and at most 150, otherwise above 65
            ' and at most 1000. 36 passes for US, 355 passes for metric, and 10 fails both.
            If mUnits = "US" Then               '9-8-10
                If mFy <= 15 Or mFy > 150 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                    datareset = True
                End If
            Else
                If mFy <= 65 Or mFy > 1000 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                    datareset = True
                End If
            End If
        End If


        If datareset = True Then Exit Sub

        ' The section is converted only if it is not already in inches, so an inch section is
        ' passed as it is.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If

        Call CreateCodeCheckObject()

        ' Codecheck works on the values copied in by CreateCodeCheckObject, so later changes to
        ' the fields need another RecalculateAll.
        mCC.Codecheck()


        ' On a section-proportion error only the warning and error lists are refreshed and a
        ' critical message is shown; the result labels keep their previous content.
        If mCC.HaveF13error Then
            If mUnits = "UK" Then
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            Call DisplayWarnings()
            str1 = "The section proportions are outside the code limits." & _
            vbCrLf & "Check the error messages"
            MsgBox(str1, MsgBoxStyle.Critical)
        Else
            ' The section goes back to millimetres after the check, so DisplayResults reads
            ' dimensions in the input units.
            If mUnits = "UK" Then
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            Call DisplayResults()
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh cAISC2010 and copies in the inputs: lengths times mcvL, Fy times mcvF, axial
    ''' and shear times mcvP, moments times mcvM. For US input all these factors are 1, so an mLb of
    ''' 240 is passed as 240. The section goes in as the mS reference, already in inches.
    ''' </summary>
    Private Sub CreateCodeCheckObject()

        mCC = New cAISC2010
        With mCC
            .DesignBasis_LRFDorASD = mCodeToUse
            .Section = mS
            .Lb = mLb * mcvL            '7-30-10
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Paxial = mPu * mcvP
            .Mxx = mMux * mcvM
            .Myy = mMuy * mcvM
            .Vshear = mVuy * mcvP
            .UseAppendix_8 = mUseAppx8

            .InputUnits = mUnits

            ' Both the Phi set and the Omega set are copied, whichever code is in use.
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
    ''' Entry point for a new case. It stores all inputs, then calls GetInputLoadFactors and
    ''' RecalculateAll in that order, because the conversion factors must be set before
    ''' CreateCodeCheckObject reads them.
    ''' </summary>
    Public Sub InputData( _
    ByRef SectionObject As cSectionProperties, _
    ByVal IsUserFy As Boolean, _
    ByVal Fy As Single, ByVal Grade As String, ByVal Cb As Single, ByVal Cmx As Single, ByVal Cmy As Single, ByVal IPmoment As String, _
     ByVal Lb As Single, ByVal LcolMajor As Single, ByVal LcolMinor As Single, _
    ByVal Pu As Double, ByVal Mux As Double, ByVal Muy As Double, ByVal Vuy As Double _
    , ByRef InputUnits As String, _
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
        mPu = Pu

        ' Moments and shear lose their sign here, while Pu keeps it for the tension or compression
        ' choice; an Mux of -120 is checked as 120.
        mMux = Abs(Mux)
        mMuy = Abs(Muy)
        mVuy = Abs(Vuy)
        mCodeToUse = CodeToUse
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode
        Call GetInputLoadFactors()

        Call RecalculateAll()

    End Sub
    ''' <summary>
    ''' Writes the section fields to the debug output; Debug.Print calls run only in debug builds.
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
    ''' Writes the current inputs as a plain text file: two header lines, the section description,
    ''' shape and fabrication flag, the section dimensions and properties one per line, then
    ''' factors, lengths, loads and Fy as labelled lines. It also records fname as the current file
    ''' and shows it in the main window caption.
    ''' </summary>
    Public Sub SaveInputData_nu(ByVal fname As String)

        Dim i As Short
        ' FreeFile supplies an unused file number, and opening for output overwrites any existing
        ' file of that name.
        i = FreeFile()
        FileOpen(i, fname, OpenMode.Output)
        mCurrentInputDataFile = fname
        frmMain.Text = "AISC / API LRFD Code check.       File: " & mCurrentInputDataFile
        With mS

            PrintLine(i, "* file = " & fname)
            PrintLine(i, "* data - AISC 2005")

            PrintLine(i, .UserDescription)
            ' Shape and fabrication flag share a line, with the flag starting at column 11.
            PrintLine(i, .Shape, TAB(11), .Fabricated)
            PrintLine(i, .Depth)
            PrintLine(i, .Bflange)
            PrintLine(i, .Tflange)
            PrintLine(i, .tweb)
            PrintLine(i, .Area)
            PrintLine(i, .Ixx)
            PrintLine(i, .Iyy)
            PrintLine(i, .Sxx)
            PrintLine(i, .Syy)
            PrintLine(i, .Jtorsion)
            PrintLine(i, .Iwarping)
        End With


        PrintLine(i, "Cb     = " & mCb)
        PrintLine(i, "Cmx    = " & mCmx)
        PrintLine(i, "Cmy    = " & mCmy)

        PrintLine(i, "Lb     = " & mLb)
        PrintLine(i, "Lx     = " & mLcolx)
        PrintLine(i, "Ly     = " & mLcoly)

        PrintLine(i, "* loads ")
        ' Moments and shear are written as the absolute values that InputData stored.
        PrintLine(i, "Pu     = " & mPu)
        PrintLine(i, "Mux    = " & mMux)
        PrintLine(i, "Muy    = " & mMuy)
        PrintLine(i, "Vu     = " & mVuy)
        PrintLine(i, "Fy     = " & mFy)

        FileClose(i)

    End Sub

    ''' <summary>
    ''' Sets a pass/fail marker: -99 hides it, a ratio up to and including 1 gives a blank lime
    ''' label, and anything larger gives a red label with X. A ratio of 1.00 passes and 1.01 fails.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Object, ByRef IR As Double)
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = Drawing.Color.Lime
                lbl.text = ""
            Else
                lbl.BackColor = Drawing.Color.Red
                lbl.text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Late-bound label helper. The text "clear", in any case, resets the label to the control
    ''' colour with no border; other text is shown in black on yellow with a border.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.Control)
            lbl.BorderStyle = 0
            lbl.text = ""
        Else
            lbl.BackColor = Drawing.Color.Yellow
            lbl.ForeColor = Drawing.Color.Black
            lbl.BorderStyle = 1
            lbl.text = txt
        End If

    End Sub
    ''' <summary>
    ''' The word "clear", in any case, empties and hides the list and its caption label; any other
    ''' text shows both and appends the text. A message that reads "clear" therefore clears the list
    ''' instead of being shown.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Same protocol as DisplayListError, applied to the warnings list and its caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.Lbl_LstWarnings.Visible = True

                .BackColor = System.Drawing.Color.White
                .ForeColor = Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the factors that CreateCodeCheckObject multiplies the inputs by: all 1 for "US", values
    ''' from cCodeUnitConvert for "UK". Any other mUnits leaves the factors as they were, which on a
    ''' fresh instance is zero.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim c As cCodeUnitConvert
        c = New cCodeUnitConvert
        Select Case mUnits

            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1

            Case "UK"
                mcvL = c.mm_inch
                mcvA = c.mm2_inch2
                mcvP = c.kN_kip
                mcvF = c.MPa_ksi
                mcvM = c.kNm_kipin
        End Select

    End Sub
    ''' <summary>
    ''' Best-effort adjustments to the automation objects: it clears undo, repaginates, turns
    ''' pagination off and toggles screen updating, pumping the message loop between steps. On Error
    ''' Resume Next lets any step fail without stopping the rest.
    ''' </summary>
    Private Sub PreventWordDeath(ByRef moWord, ByRef objDoc)

        On Error Resume Next

        Application.DoEvents()
        objDoc.UndoClear
        objDoc.Repaginate
        Application.DoEvents()

        moWord.Options.Pagination = False
        With moWord.Application
            .ScreenUpdating = True
            .ScreenRefresh()
            .ScreenUpdating = False
        End With

        Application.DoEvents()

    End Sub
End Class
