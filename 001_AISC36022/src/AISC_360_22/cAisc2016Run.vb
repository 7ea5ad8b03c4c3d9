' Drives one AISC steel member check and reports it on screen, on a printer or in a Word document.
' InputData stores the section, lengths, moment factors and loads, sets the unit factors with
' GetInputLoadFactors, then calls RecalculateAll. RecalculateAll resolves Fy, converts the shared
' section object to inches and builds a fresh cAISC2016 object with every input scaled to inch-kip
' units. It then runs Codecheck and converts the section back before DisplayResults fills frmMain.
' The print paths read only the stored inputs and the last mCC results, so they show the most
' recent RecalculateAll.
Namespace AISC_360_22
''' <summary>
''' All inputs live in private fields so that RecalculateAll, the display routines and the print
''' routines can be called again later without passing the data a second time.
''' </summary>
Class cAisc2016Run
    ''' <summary>
    ''' The caller's section object, held by reference. RecalculateAll converts its units in place,
    ''' so the caller sees inch values during a check and input units afterwards.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Starts as an empty check object so that reading its results before the first run does not
    ''' fail on a null reference. CreateCodeCheckObject replaces it on every recalculation, which
    ''' discards earlier results, errors and warnings.
    ''' </summary>
    Private mCC As cAISC2016 = New cAISC2016
    Private mCodeToUse As String
    ''' <summary>
    ''' Kept in input units (ksi for US input, MPa otherwise). It is multiplied by mcvF only when
    ''' handed to the check object.
    ''' </summary>
    Private mFy As Single
    Private mGrade As String
    Private mIsUserFy As Boolean 'true if Fy not derived by grade
    ''' <summary>
    ''' Chooses which thickness-dependent yield table RecalculateAll asks cSteelYield for: "US",
    ''' "EN" or "BS". Any other value shows a message and leaves mFy unchanged.
    ''' </summary>
    Private mSteelThicknessCode As String 'SteelCodeType
    ''' <summary>
    ''' Moment factors Cmx and Cmy must lie in (0, 1], and Cb must be above zero, or CheckInputData
    ''' stops the run.
    ''' </summary>
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    ''' <summary>
    ''' Effective and unbraced lengths are stored in input units (mm or inches) and scaled by mcvL
    ''' in CreateCodeCheckObject.
    ''' </summary>
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mLcolz As Single
    ''' <summary>
    ''' Used by the check object for every shape, but printed only for the "O" shape.
    ''' </summary>
    Private mG5_Lv As Single

    ''' <summary>
    ''' Moments and shear are stored as absolute values by InputData. Only mPu keeps its sign,
    ''' because a negative value marks tension throughout the display and print code.
    ''' </summary>
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    Private mVuy As Double
    Private mMuz As Double
    Private mIPmoment As String
    ''' <summary>
    ''' Copied to the check object on each run. It also decides whether the print routines list the
    ''' B1-amplified moments.
    ''' </summary>
    Private mUseAppx8 As Boolean

    Private mUnits As String 'Units of input data
    ''' <summary>
    ''' Filled by GetInputLoadFactors and used as multipliers from input units to the check object's
    ''' inch-kip units. All are 1 for US input.
    ''' </summary>
    Private mcvL As Single 'unit converion factors for input data
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single


    ''' <summary>
    ''' Stored and returned through PhiFactorsSetToOne; nothing shown here reads it during a check.
    ''' </summary>
    Private mPhiFactorsSetToOne As Boolean = False
    Private mRegisteredUser As String
    Private mCurrentInputDataFile As String


    ''' <summary>
    ''' Glyphs used as prefixes in labels and printed headings for safety and resistance factors and
    ''' for the P-delta note.
    ''' </summary>
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrdelta As String = "δ"

    ''' <summary>
    ''' LRFD resistance factors passed to every new check object unless a caller overrides them
    ''' through the PhiAISC_* setters.
    ''' </summary>
    Private mPhi_t As Single = 0.9
    Private mPhi_c As Single = 0.9
    Private mPhi_b As Single = 0.9
    Private mPhi_v As Single = 0.9
    ''' <summary>
    ''' ASD safety factors handed on in the same way as the phi values above.
    ''' </summary>
    Private mOmega_t As Single = 1.67
    Private mOmega_c As Single = 1.67
    Private mOmega_b As Single = 1.67
    Private mOmega_v As Single = 1.67
    ''' <summary>
    ''' Late-bound Word automation objects, created in Print_OutputWord and used by every *Word
    ''' print routine through mobjWord.selection.
    ''' </summary>
    Private mobjWord
    Private mobjDoc


    ''' <summary>
    ''' Takes effect only at the next RecalculateAll, because CreateCodeCheckObject copies it into
    ''' the new check object.
    ''' </summary>
    Public WriteOnly Property UseAppendix_8 As Boolean
        Set(value As Boolean)
            mUseAppx8 = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other factor setters, this one only updates the stored value. The check object sees
    ''' it when CreateCodeCheckObject next runs.
    ''' </summary>
    Public WriteOnly Property PhiAISC_t As Single
        Set(value As Single)
            mPhi_t = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_c As Single
        Set(value As Single)
            mPhi_c = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_b As Single
        Set(value As Single)
            mPhi_b = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_v As Single
        Set(value As Single)
            mPhi_v = value
        End Set
    End Property
    Public WriteOnly Property Omega_t As Single
        Set(value As Single)
            mOmega_t = value
        End Set
    End Property
    Public WriteOnly Property Omega_c As Single
        Set(value As Single)
            mOmega_c = value
        End Set
    End Property
    Public WriteOnly Property Omega_b As Single
        Set(value As Single)
            mOmega_b = value
        End Set
    End Property
    Public WriteOnly Property Omega_v As Single
        Set(value As Single)
            mOmega_v = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed tag identifying which code family this runner checks against.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed As String
        Get
            Return "AISC"
        End Get

    End Property
    Public Property PhiFactorsSetToOne As Boolean
        Get
            PhiFactorsSetToOne = mPhiFactorsSetToOne
        End Get
        Set(ByVal Value As Boolean)
            mPhiFactorsSetToOne = Value
        End Set
    End Property
    ''' <summary>
    ''' Printed as a "file:" line in the Word report, but only when it is not empty.
    ''' </summary>
    Public Property CurrentInputDataFile As String
        Get
            CurrentInputDataFile = mCurrentInputDataFile
        End Get
        Set(ByVal value As String)
            mCurrentInputDataFile = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the page-header routines of both the printer and the Word output.
    ''' </summary>
    Public Property RegisteredUser As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Fy in input units. When the grade is used, this is the value looked up in
    ''' RecalculateAll rather than the one passed to InputData.
    ''' </summary>
    Public ReadOnly Property YieldStress As Single
        Get
            YieldStress = mFy
        End Get
    End Property
    ''' <summary>
    ''' The match is case-insensitive. "REVISIONRECORD" is accepted but does nothing, "CODEDATA"
    ''' opens the check object's calculation log in an editor window, and any other value is
    ''' ignored.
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
    ''' Opens a new editor window on each call and puts the text in its rich text box, so repeated
    ''' calls leave several windows open.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim frmMainTextEditor1 As New frmMainTextEditor
        With frmMainTextEditor1
            .Show()
            .BringToFront()
            .rtbDoc.Text = txt
        End With
    End Sub
    ''' <summary>
    ''' Resets the shape pictures and result labels before the four display routines write their
    ''' values. The ordering ensures that results from an earlier run never stay on screen.
    ''' </summary>
    Public Sub DisplayResults()
        With frmMain
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            ' Shows only the picture matching the section shape code. An unknown code leaves all
            ' four hidden and shows a message.
            Select Case mS.Shape
                Case "I" ' ("UB", "UC", "IPE", "HE")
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

            ' With a user-entered Fy the grade is shown as "n.a". Otherwise the grade name is
            ' shown next to the looked-up Fy.
            If mIsUserFy Then
                .lblGrade.Text = "n.a"
                .lbl_Fy.Text = Format(mFy, "0.00")
            Else
                .lblGrade.Text = mGrade
                .lbl_Fy.Text = Format(mFy, "0.00")
            End If
            'overwitten later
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
        ' DisplayWarnings has to run before DisplayCodeCheckResults here. RecalculateAll clears
        ' the error list first, and this call then adds the check object's errors to it.
        DisplaySectionData()
        DisplayWarnings()
        DisplayCodeCheckResults()
        DisplayAdditionalData()


    End Sub
    ''' <summary>
    ''' Fills the secondary panels of frmMain with the factors used, the governing flexure
    ''' equations, slenderness ratios, ASD elastic stresses, yield ratios, available strengths and
    ''' web-to-flange shear flows.
    ''' </summary>
    Private Sub DisplayAdditionalData()
        Dim txt As String
        Dim chrSigma As String
        Dim YR_max As Double
        Dim YR_min As Double
        Dim YR_Shear As Double
        Dim UnitFactorLengthSectionData As Single
        ' For US input, moments are held in kip-in, so dividing by 12 shows kip-ft. For example,
        ' 1200 kip-in is shown as 100.0.
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If


        With frmMain
            'PhiFactors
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

            'Show flexure Equation used
            .lbl_add_data_2.Text = "Mc(x-x) from  " & mCC.FlexureEquationXX
            .lbl_add_data_3.Text = "Mc(y-y) from  " & mCC.FlexureEquationYY
            'Show lx/rx
            txt = "Kx.L/rx = " & Format(mLcolx / mS.rxx, "###0.0")
            .lbl_add_data_4.Text = txt

            'Show ly/ry
            txt = "Ky.L/ry = " & Format(mLcoly / mS.ryy, "###0.0")
            .lbl_add_data_5.Text = txt
            ' Elastic stresses are shown only for ASD. For LRFD these labels keep whatever text
            ' they already had.
            If mCC.DesignBasis_LRFDorASD = "ASD" Then
                .lblMemberStresses_0.Text = "Elastic stresses"
                .lblMemberStresses_1.Text = "fac = " & Format(mCC.FcActual, "0.00")
                .lblMemberStresses_2.Text = "fbx top = " & Format(mCC.FbxTopActual, "0.00")
                .lblMemberStresses_3.Text = "fbx bot = " & Format(mCC.FbxBottomActual, "0.00")
                .lblMemberStresses_4.Text = "fby = " & Format(mCC.FbyActual, "0.00")
                .lblMemberStresses_5.Text = "fv = " & Format(mCC.FvyActual, "0.00")
            End If


            'show stress ratios
            YR_max = mCC.FmaxStress / mFy
            YR_min = mCC.FminStress / mFy
            YR_Shear = mCC.FvyActual / mFy
            If YR_max > 1 Then
                .lblStressRatio1.BackColor = Color.Orange
            Else
                .lblStressRatio1.BackColor = Color.LimeGreen
            End If
            ' The minimum stress may be negative, so its magnitude is compared with 1.
            If Math.Abs(YR_min) > 1 Then
                .lblStressRatio2.BackColor = Color.Orange
            Else
                .lblStressRatio2.BackColor = Color.LimeGreen
            End If
            ' The shear ratio is compared with 1/√3 ≈ 0.577, the von Mises shear yield ratio. For
            ' example, fv 30 on Fy 50 gives 0.60 and turns the label orange.
            If Math.Abs(YR_Shear) > 1 / Math.Sqrt(3) Then
                .lblStressRatio3.BackColor = Color.Orange
            Else
                .lblStressRatio3.BackColor = Color.LimeGreen
            End If
            chrSigma = "σ"
            .lblYieldRatioMax.Text = "Max " & chrSigma & "/Fy = " & YR_max.ToString("0.00")
            .lblYieldRatioMin.Text = "Min " & chrSigma & "/Fy = " & YR_min.ToString("0.00")
            .lblYieldRatioShear.Text = "Shear " & chrSigma & "v/Fy = " & YR_Shear.ToString("0.00")

            .lblCapacities.Text = "Available strengths"
            ' The slender-in-compression note is never shown for the round "O" shape, whatever the
            ' check object reports.
            If mS.Shape <> "O" Then
                If mCC.SectionIsSlenderInCompression Then
                    .lbl_axial_SL.Text = "Section is SL in uniform compression"
                Else
                    .lbl_axial_SL.Text = ""
                End If
            Else
                .lbl_axial_SL.Text = ""
            End If

            ' Marks the lower of the two compression capacities as governing, and marks x-x when
            ' they are equal. The final branch is reached only when both comparisons fail, for
            ' example with a NaN capacity.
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
            'show capacities


            Dim UnitFactorLength As Single
            If mUnits = "US" Then
                UnitFactorLength = 12
            Else
                UnitFactorLength = 1
            End If
            ' Axial and shear capacities are shown as stored. Moment capacities are divided by 12
            ' for US input so that they read in kip-ft.
            .lbl_Px_dat.Text = Format(mCC.Pncx_cap, "##,##0.0")
            .lbl_Py_dat.Text = Format(mCC.Pncy_cap, "##,##0.0")
            .lbl_Pt_dat.Text = Format(mCC.Pnt_cap, "##,##0.0")
            .lbl_Mx_dat.Text = Format(mCC.Mnx_cap / UnitFactorLengthSectionData, "##,##0.0")
            .lbl_My_dat.Text = Format(mCC.Mny_cap / UnitFactorLengthSectionData, "##,##0.0")
            .lbl_Pv_dat.Text = Format(mCC.Vn_cap, "##,##0.0")


            'shear flows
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
    ''' Clears every pass/fail marker and result label, then fills them only when at least one load
    ''' is nonzero. A case with no load therefore leaves the results area empty.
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
            ' Pu is compared with zero without taking its absolute value, so a tension-only case
            ' still counts as loaded.
            If mPu <> 0 Or mMux <> 0 Or mMuy <> 0 Or mVuy <> 0 Or mMuz <> 0 Then
                DisplayAISCresults()
                DisplayAISCcodeCheckResults()
            End If

        End With
    End Sub
    ''' <summary>
    ''' Copies the check object's errors and warnings into the two list boxes, then adds slenderness
    ''' warnings based on the sign of the axial load.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim err As New cAISC2022.stcMessage
        Dim col As New Collection
        With frmMain
            ' Only the warning list is cleared here. The error list is cleared by RecalculateAll,
            ' so this routine only appends to it.
            DisplayListWarning(.lstWarnings, "CLEAR")
            col = mCC.ErrorsCollection
            For Each thing In col
                err = thing
                DisplayListError(.lstErrors, err.Message)
            Next
            ' Beeps once when the check object reported at least one error.
            If col.Count > 0 Then Beep()
            col = mCC.WarningsCollection
            For Each thing In col
                err = thing
                DisplayListWarning(.lstWarnings, err.Message)
            Next
            ' Zero or positive Pu counts as compression and is warned above KL/r 200, while
            ' tension is warned above 300. For example, a ratio of 240 warns in compression but
            ' not in tension.
            Select Case mPu
                Case Is >= 0
                    If (mLcolx / mS.rxx) > 200 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                    If (mLcoly / mS.ryy) > 200 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                Case Is < 0
                    If (mLcolx / mS.rxx) > 300 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                    If (mLcoly / mS.ryy) > 300 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Shows the shear ratio with its pass/fail marker and the combined interaction terms with
    ''' their sum and marker.
    ''' </summary>
    Private Sub DisplayAISCcodeCheckResults()
        Dim CCstring As String = " "
        Dim sum1 As Single
        With frmMain
            'combined shear and tension/compression
            .lblShear_0.Text = "Shear.      Vc = " & Format(mCC.Vn_cap, "0.00")
            .lblShear_1.Text = mCC.Vc_eqn
            ' ir10 holds the required-to-available shear ratio. DisplayPassFail turns its marker
            ' lime at or below 1 and red with an "X" above 1.
            .lblShear_2.Text = "Vr / Vc   = " & Format(mCC.ir10, "#0.0#")
            DisplayPassFail(.lblPass_Fail_0, mCC.ir10)
            ' The equation name comes from the check object. The sign of Pu adds "Tension" or
            ' "Compression", and an unrecognised name leaves a single space.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then CCstring = "H1-1a - Tension" Else CCstring = "H1-1a - Compression"
            ElseIf mCC.CodeCheckEquation = "H1-1b" Then
                If mPu < 0 Then CCstring = "H1-1b - Tension" Else CCstring = "H1-1b - Compression"
            ElseIf mCC.CodeCheckEquation = "H3-6" Then
                ' The doubled ampersand displays as one "&" because a label treats a single "&" as
                ' a mnemonic prefix.
                CCstring = "H3-6 Torsion, shear, flexure && axial."
            End If
            ' The pass/fail decision uses the plain sum of the three interaction terms, whichever
            ' equation governs.
            sum1 = CSng(mCC.ir1 + mCC.ir2 + mCC.ir3)
            .lblCodeCheck_0.Text = CCstring
            ' For H3-6 the first two terms are shown as one group, matching the (Pr/Pc + Mr/Mc)
            ' bracket. For example, 0.40, 0.30 and 0.20 display as "0.70 + 0.20 = 0.90".
            If mCC.CodeCheckEquation = "H3-6" Then
                .lblCodeCheck_1.Text = Format(mCC.ir1 + mCC.ir2, "#0.00")
                .lblCodeCheck_2.Text = " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(sum1, "#0.00")
            Else
                'display capacity ratio
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(sum1, "#0.00")
            End If
            DisplayPassFail(.lblPass_Fail_1, sum1)
        End With
    End Sub
    Private Sub DisplaySectionData()
        Dim txt As String
        Dim t As String
        With frmMain
            'Erase lables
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

            'Input data
            '***************************
            .lblsection.Text = mS.UserDescription
            ' Scientific format string shared by the area, inertia and modulus labels, so large mm
            ' values stay readable.
            t = "00.00E+00"
            ' A round section has only a diameter and wall thickness, taken from Depth and tweb.
            ' D/t is computed from these two values.
            If mS.Shape = "O" Then
                txt = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = txt
                txt = "t = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_2.Text = txt
                txt = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00")
                .Lbl_sec_data_3.Text = txt
            Else
                If mS.IsSingleSymmetricI Then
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
                    txt = Format(mS.ZmajorTop, t) & " (t)"
                    .Lbl_sec_data_11.Text = txt
                    txt = Format(mS.ZmajorBot, t) & " (b)"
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
                    txt = Format(mS.Zxx, t)
                    .Lbl_sec_data_11.Text = txt
                End If
            End If

            'continue properties
            txt = "Area = " & Format(mS.Area, t)
            .Lbl_sec_data_5.Text = txt
            txt = "Ix = " & Format(mS.Ixx, t)
            .Lbl_sec_data_6.Text = txt
            txt = "Iy = " & Format(mS.Iyy, t)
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

            ' Weight per unit length from area alone. For example, 10000 mm² gives 10000·7850/1e6
            ' = 78.5 kg/m, and 14.4 in² gives 14.4/144·7.85·62.5 ≈ 49.1 lb/ft. Any units other
            ' than "UK" take the imperial formula.
            If mUnits = "UK" Then
                txt = "section weight = " & Format(mS.Area * 7850 / 1000000, "######.0") & " kg/m"
            Else
                txt = "section weight = " & Format(mS.Area / 144 * 7.85 * 62.5, "######.0") & " lb/ft"
            End If
            .Lbl_sec_data_13.Text = txt
            txt = Format(mS.Zyy, t)
            .Lbl_sec_data_12.Text = txt
            txt = Format(mS.Sxx, t)
            .Lbl_sec_data_14.Text = txt
            txt = Format(mS.Syy, t)
            .Lbl_sec_data_15.Text = txt
        End With
    End Sub
    ''' <summary>
    ''' Fills the Chapter F summary with the moment capacities and the axial capacities that apply
    ''' to the sign of Pu.
    ''' </summary>
    Private Sub DisplayAISCresults()
        Dim UnitFactorLengthSectionData As Single = 1
        If mUnits = "US" Then UnitFactorLengthSectionData = 12
        With frmMain
            .lbl_res_1.Text = "Chapter F"
            .lbl_res_2.Text = "Mcx ="
            .lbl_res_3.Text = Format(mCC.Mnx_cap / UnitFactorLengthSectionData, "0.0")
            .lbl_res_4.Text = "Mcy  ="
            .lbl_res_5.Text = Format(mCC.Mny_cap / UnitFactorLengthSectionData, "0.0")
            .lbl_res_6.Text = "Axial strengths"
            ' Tension (negative Pu) shows only Pt. Compression or zero load shows the capacities
            ' about both axes.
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
    ''' Prints or previews the one-page calculation sheet. Cancelling the printer dialog returns
    ''' without printing.
    ''' </summary>
    Public Sub PrintOutput(ByRef PrintDialog1 As PrintDialog, ByRef PrintPreviewDialog1 As PrintPreviewDialog, _
                           ByVal mIsPrintPreview As Boolean)

        Dim pd As New System.Drawing.Printing.PrintDocument

        ' The standard controller prints without the status dialog that a PrintDocument shows by
        ' default.
        pd.PrintController = New System.Drawing.Printing.StandardPrintController
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. Origin at margins makes drawing coordinates
            ' start at the top-left margin corner.
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 15, 10)
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Return
        End If
        ' The handler is attached only for this print job and detached afterwards. The preview
        ' dialog is modal, so rendering has finished by the time RemoveHandler runs.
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
    ''' Draws the whole sheet as one page. It never sets HasMorePages, so content that runs past the
    ''' footer is not continued on another page.
    ''' </summary>
    Sub Print_Output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single
        ' If the header routine reports failure, the page is left blank apart from nothing drawn
        ' here.
        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Return
        ' Body text starts at 180 hundredths of an inch, below the header.
        y = 180
        ' The printable width is split into ten columns. For example, a width of 760 gives columns
        ' 76 wide, and x_pos_5 sits 304 to the right of the margin.
        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        ' Each print routine creates its own fonts and disposes of them at its end, so nothing
        ' font-related is shared between calls.
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_bold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '
        e.Graphics.DrawString(mCC.title, prFont_bold, Brushes.Black, x_pos_1, y)
        y += LineHeight
        '*******************
        PrintDesignLoads(e, y)
        PrintSectionData(e, y)
        '******************
        If mS.Shape <> "O" Then
            ' A stiffener spacing of zero means an unstiffened web. Round sections print no web
            ' line.
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString("Web unstiffened", prFont, Brushes.Black, x_pos_1, y)
            Else
                e.Graphics.DrawString("Web stiffeners at " & mS.WebStiffenerCentres & " centres", prFont, Brushes.Black, x_pos_1, y)
            End If
        End If
        y += 2 * LineHeight

        If mS.Shape = "I" Or mS.Shape = "[" Then
            If mUnits = "US" Then
                e.Graphics.DrawString("Shear flow, web to flanges kip/in", prFont, Brushes.Black, x_pos_1, y)
            Else
                e.Graphics.DrawString("Shear flow, web to flanges N/mm", prFont, Brushes.Black, x_pos_1, y)
            End If
            y += LineHeight
            Dim txt As String
            txt = "Top flange = " & Format(mCC.ShearFlowTopFlange, "0.00")
            e.Graphics.DrawString(txt, prFont, Brushes.Black, x_pos_1, y)
            txt = "Bottom flange = " & Format(mCC.ShearFlowBottomFlange, "0.00")
            e.Graphics.DrawString(txt, prFont, Brushes.Black, x_pos_5, y)
            y += 2 * LineHeight
        End If
        PrintAISCoutput(e, y)

        y += 2 * LineHeight
        PrintCodeCheckInterActionRatios(e, y)

        ' The footer position is measured up from the bottom margin and does not depend on y.
        y = e.MarginBounds.Bottom - 4 * LineHeight
        e.Graphics.DrawString(Footer1, prFont, Brushes.Black, x_pos_1, y)
        y += LineHeight
        e.Graphics.DrawString(Footer2, prFont, Brushes.Black, x_pos_1, y)
        y += LineHeight
        e.Graphics.DrawString(Footer3, prFont, Brushes.Black, x_pos_1, y)
        prFont.Dispose()
        prFont_bold.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the effective lengths, section description and Fy, then shape-specific dimensions and
    ''' properties, radii of gyration, slenderness and, for non-round shapes, the warping constant.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_bold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '
        Dim UnitLength As String
        Dim UnitArea As String
        Dim UnitInertia As String
        Dim UnitSectModulus As String
        Dim UnitWarpage As String
        Dim UnitStress As String
        Dim txt As String
        Dim SectionDescription As String
        Dim UnitFactorLengthSectionData As Single

        ' For US input, lengths held in inches are divided by 12 so the effective lengths print in
        ' feet. For example, Lb = 180 prints as 15.00.
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If

        If mUnits = "UK" Then
            UnitLength = "mm"
            UnitArea = " mm2"
            UnitSectModulus = " mm3"
            UnitInertia = " mm4"
            UnitWarpage = " mm6"
            UnitStress = " MPa"

            ' Same weight formulas as the screen display, rounded to whole kg/m or lb/ft.
            txt = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            UnitLength = "in"
            UnitArea = " in2"
            UnitSectModulus = " in3"
            UnitInertia = " in4"
            UnitWarpage = " in6"
            UnitStress = " ksi"
            txt = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        e.Graphics.DrawString("Effective lengths ", prFont_bold, Brushes.Black, x_pos_1, y)
        y += LineHeight
        e.Graphics.DrawString("Lb = " & (mLb / UnitFactorLengthSectionData).ToString("0.00"), prFont, Brushes.Black, x_pos_1, y)
        e.Graphics.DrawString("Lx = " & (mLcolx / UnitFactorLengthSectionData).ToString("0.00"), prFont, Brushes.Black, x_pos_3, y)
        e.Graphics.DrawString("Ly = " & (mLcoly / UnitFactorLengthSectionData).ToString("0.00"), prFont, Brushes.Black, x_pos_5, y)
        e.Graphics.DrawString("Lz = " & (mLcolz / UnitFactorLengthSectionData).ToString("0.00"), prFont, Brushes.Black, x_pos_7, y)


        ' Lv is printed only for round sections, in the column to the right of Lz.
        If mS.Shape = "O" Then e.Graphics.DrawString("Lv = " & (mG5_Lv / UnitFactorLengthSectionData).ToString("0.00"), prFont, Brushes.Black, x_pos_9, y)
        y += 2 * LineHeight
        e.Graphics.DrawString("Section", prFont_bold, Brushes.Black, x_pos_1, y)
        SectionDescription = mS.UserDescription & "  "
        ' Fabricated sections are described as "welded" and all others as "rolled".
        If mS.Fabricated Then
            SectionDescription = SectionDescription & "welded"
        Else
            SectionDescription &= "rolled"
        End If
        e.Graphics.DrawString(SectionDescription, prFont, Brushes.Black, x_pos_2, y)
        ' A user Fy prints alone. A grade-derived Fy prints after the grade name, one column
        ' further right.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & UnitStress, prFont, Brushes.Black, x_pos_6, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, prFont, Brushes.Black, x_pos_6, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & UnitStress, prFont, Brushes.Black, x_pos_8, y)

        End If
        y += LineHeight
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), prFont, Brushes.Black, x_pos_5, y)
            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), prFont, Brushes.Black, x_pos_8, y)
            y += LineHeight
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & UnitArea, prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString(txt, prFont, Brushes.Black, x_pos_5, y)

            y += LineHeight
            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & UnitSectModulus, prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
            e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") & UnitSectModulus, prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight
        Else
            If mS.IsSingleSymmetricI Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), prFont, Brushes.Black, x_pos_1, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), prFont, Brushes.Black, x_pos_3, y)

                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), prFont, Brushes.Black, x_pos_7, y)
                y += LineHeight
                ' A CompressionFlangeIs value of 1 means the top flange; any other value is
                ' reported as the bottom flange.
                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", prFont, Brushes.Black, x_pos_1, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", prFont, Brushes.Black, x_pos_1, y)
                End If
                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), prFont, Brushes.Black, x_pos_7, y)
                y += LineHeight
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), prFont, Brushes.Black, x_pos_1, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), prFont, Brushes.Black, x_pos_3, y)

                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), prFont, Brushes.Black, x_pos_7, y)
                y += LineHeight
                If mS.Shape = "[]" Then
                    e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") & UnitSectModulus, prFont, Brushes.Black, x_pos_1, y)
                    y += LineHeight

                End If
            End If


            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & UnitArea, prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, "0.00") & UnitInertia, prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
            ' "scientific" is a named VB format, so the inertias print in exponent form whatever
            ' their size.
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, "scientific"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Iy = " & Format(mS.Iyy, "scientific") & UnitInertia, prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & UnitSectModulus, prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & UnitSectModulus, prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
        End If
        e.Graphics.DrawString("rx = " & Format(mS.rxx, "###0.0 "), prFont, Brushes.Black, x_pos_1, y)
        e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 ") & UnitLength, prFont, Brushes.Black, x_pos_5, y)

        y += LineHeight
        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), prFont, Brushes.Black, x_pos_1, y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), prFont, Brushes.Black, x_pos_5, y)
        ' The warping constant is printed only for non-round shapes, and only then is y advanced
        ' past the slenderness line.
        If mS.Shape <> "O" Then
            e.Graphics.DrawString("Cw =" & mS.Iwarping.ToString("0.###E+00") & UnitWarpage, prFont, Brushes.Black, x_pos_7, y)
            y += LineHeight
        Else

        End If
        prFont.Dispose()
        prFont_bold.Dispose()
    End Sub
    ''' <summary>
    ''' Word-document version of the section-data block, typed at the current selection of the open
    ''' document. Tab stops are set in points so that the values line up in columns.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim UnitLength As String
        Dim UnitArea As String
        Dim UnitInertia As String
        Dim UnitSectModulus As String
        Dim UnitWarpage As String
        Dim UnitStress As String
        Dim txt As String
        Dim UnitFactorLengthSectionData As Single

        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If

        If mUnits = "UK" Then
            UnitLength = "mm"
            UnitArea = " mm2"
            UnitSectModulus = " mm3"
            UnitInertia = " mm4"
            UnitWarpage = " mm6"
            UnitStress = " MPa"

            txt = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            UnitLength = "in"
            UnitArea = " in2"
            UnitSectModulus = " in3"
            UnitInertia = " in4"
            UnitWarpage = " in6"
            UnitStress = " ksi"
            txt = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If
        'Section data
        With mobjWord.selection
            ' Starts a new paragraph so that the tab stops set below apply to this block only.
            .typeparagraph()
            .Font.Bold = True
            .typetext("Effective lengths " & vbCrLf)
            .Font.Bold = False
            ' Clears the inherited tab stops and sets two columns for the effective-length line.
            .paragraphs(1).tabstops.clearall()
            .paragraphs.tabstops.Add(position:=100)
            .paragraphs.tabstops.Add(position:=230)

            ' Lb, Lx and Ly share one tabbed line and Lz starts the next. Lengths are divided by
            ' 12 for US input, the same as on the printed page.
            .typetext(" Lb = " & (mLb / UnitFactorLengthSectionData).ToString("0.00") & _
                      vbTab & "Lx = " & (mLcolx / UnitFactorLengthSectionData).ToString("0.00") & vbTab & "Ly = " & _
                      (mLcoly / UnitFactorLengthSectionData).ToString("0.00") & vbCrLf & "Lz = " & (mLcolz / UnitFactorLengthSectionData).ToString("0.00") & _
                      vbCrLf & vbCrLf)

            ' Resets to three columns for the section-data rows that follow.
            .paragraphs(1).tabstops.clearall()
            .paragraphs.tabstops.Add(position:=150)
            .paragraphs.tabstops.Add(position:=260)
            .paragraphs.tabstops.Add(position:=360)

            .Font.Bold = True
            .typetext("Section Data " & vbCrLf)
            .Font.Bold = False
            .typetext(mS.UserDescription & vbTab)
            If mS.Fabricated Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)

            End If
            If mIsUserFy Then
                .typetext("Fy =" & Format(mFy, "0.0") & UnitStress & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & UnitStress & vbCrLf)
            End If
            ' The same shape branches as the printed sheet. Here the web-stiffener note is typed
            ' after Cw for non-round shapes.
            If mS.Shape = "O" Then
                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & _
                          Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & UnitArea & vbTab & txt & vbCrLf)

                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & _
                Format(mS.Sxx, "###,###,###") & vbTab)

                .typetext("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###") & UnitSectModulus & vbCrLf)
            Else
                If mS.IsSingleSymmetricI Then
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
                    If mS.Shape = "[]" Then
                        .typetext("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###") & UnitSectModulus & vbCrLf)
                    End If

                End If
                .typetext("Area = " & Format(mS.Area, "###,### ") & UnitArea & vbTab & "J = " & Format(mS.Jtorsion, "0.00") & UnitInertia & vbCrLf)
                .typetext("Ix = " & Format(mS.Ixx, "scientific") & UnitInertia & vbTab)
                .typetext("Iy = " & Format(mS.Iyy, "scientific") & UnitInertia & vbCrLf)
                .typetext("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###") & vbTab & vbTab)
                .typetext("Plastic Mod x-x = " & _
                Format(mS.Sxx, "###,###,###") & "  " & UnitSectModulus & vbCrLf)
                .typetext("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & vbTab & vbTab)
                .typetext("Plastic mod y-y = " & _
                Format(mS.Syy, "##,###,###") & "  " & UnitSectModulus & vbCrLf)
            End If
            .typetext("rx = " & Format(mS.rxx, "###0.0 ") & vbTab)
            .typetext("ry = " & Format(mS.ryy, "###0.0 ") & UnitLength & vbCrLf)
            .typetext("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 ") & vbTab)
            .typetext("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 ") & vbCrLf)
            ' Cw and the web-stiffener line apply only to non-round shapes. A spacing of zero is
            ' reported as an unstiffened web.
            If mS.Shape <> "O" Then
                .typetext("Cw =" & mS.Iwarping.ToString("0.###E+00") & UnitWarpage & vbCrLf)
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
    ''' Prints the design loads with their force and moment unit headings. When Appendix 8 is on, it
    ''' also prints the B1-amplified moments from the check object.
    ''' </summary>
    Public Sub PrintDesignLoads( _
                    ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        '
        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_bold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim UnitLength As String
        Dim UnitForce As String
        Dim UnitMoment As String

        ' Moments are stored in kip-in for US input, so dividing by 12 matches the "kip-ft"
        ' heading.
        Dim UnitFactorLengthSectionData As Single
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If
        If mUnits = "UK" Then
            UnitLength = "m"
            UnitForce = "kN"
            UnitMoment = "kN-m"


        Else
            UnitLength = "ft"
            UnitForce = "kip"
            UnitMoment = "kip-ft"

        End If

        'design loads
        y += LineHeight

        ' The heading names the design basis from mCodeToUse: "ASD", or LRFD for any other value.
        If mCodeToUse = "ASD" Then
            e.Graphics.DrawString("Design loads (ASD)", prFont_bold, Brushes.Black, x_pos_1, y)
        Else
            e.Graphics.DrawString("Design loads (LRFD)", prFont_bold, Brushes.Black, x_pos_1, y)
        End If
        y += LineHeight
        e.Graphics.DrawString(UnitForce, prFont, Brushes.Black, x_pos_3, y)
        e.Graphics.DrawString(UnitMoment, prFont, Brushes.Black, x_pos_7, y)

        y += LineHeight

        ' Axial and shear loads are printed as entered, in input units and with their stored sign.
        ' Pu alone may be negative.
        e.Graphics.DrawString("Axial load (Pr)  = " & Format(mPu, "##,##0.00"), prFont, Brushes.Black, x_pos_1, y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMux / UnitFactorLengthSectionData, "##,##0.00"), prFont, Brushes.Black, x_pos_5, y)
        y += LineHeight
        ' For round sections the shear is labelled as a vector sum; other shapes label it as the
        ' y-direction shear.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVuy, "##,##0.00"), prFont, Brushes.Black, x_pos_1, y)
        Else
            e.Graphics.DrawString("Shear load (Vry) = " & Format(mVuy, "##,##0.00"), prFont, Brushes.Black, x_pos_1, y)
        End If
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMuy / UnitFactorLengthSectionData, "##,##0.00"), prFont, Brushes.Black, x_pos_5, y)
        y += LineHeight
        e.Graphics.DrawString("Moment z-z (Tr)  = " & Format(mMuz / UnitFactorLengthSectionData, "##,##0.00"), prFont, Brushes.Black, x_pos_5, y)
        y += 2 * LineHeight

        ' Only the B1 moments are printed here. The text states that B2 is taken as zero.
        If mUseAppx8 Then
            e.Graphics.DrawString("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero.", prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight
            e.Graphics.DrawString("Mrx = " & Format(mCC.B1_Mux / UnitFactorLengthSectionData, "##,##0.00"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Mry = " & Format(mCC.B1_Muy / UnitFactorLengthSectionData, "##,##0.00"), prFont, Brushes.Black, x_pos_5, y)
            e.Graphics.DrawString(UnitMoment, prFont, Brushes.Black, x_pos_7, y)
            y += 2 * LineHeight

        End If
        prFont.Dispose()
        prFont_bold.Dispose()

    End Sub
    ''' <summary>
    ''' Word version of the design-load block. It uses two tab stops so that the force and moment
    ''' columns line up.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()

        '

        Dim UnitForce As String
        Dim UnitMoment As String
        Dim UnitFactorLengthSectionData As Single
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If
        If mUnits = "UK" Then
            UnitForce = "kN"
            UnitMoment = "kN-m"


        Else
            UnitForce = "kip"
            UnitMoment = "kip-ft"

        End If

        'design loads
        With mobjWord.selection
            .Font.Bold = True
            .typetext(vbCrLf & "Design loads" & vbCrLf)
            .Font.Bold = False
            ' Tab stops at 72 and 288 points hold the force and moment columns. They are added
            ' without clearing those already on the paragraph.
            .paragraphs.tabstops.Add(position:=72)
            .paragraphs.tabstops.Add(position:=288)
            .typetext(vbTab & UnitForce & vbTab & "       " & UnitMoment & vbCrLf)
            .typetext(" Axial load (Pr)  = " & Format(mPu, "##,##0.00") & vbTab)

            .typetext(" Moment x-x (Mrx) = " & Format((mMux / UnitFactorLengthSectionData), "##,##0.00") & vbCrLf)
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVuy, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vry) = " & Format(mVuy, "##,##0.00") & vbTab)
            End If
            .typetext(" Moment y-y (Mry) = " & Format((mMuy / UnitFactorLengthSectionData), "##,##0.00") & vbCrLf)

            .typetext(vbTab & vbTab)
            .typetext(" Moment z-z (Tr)  = " & Format((mMuz / UnitFactorLengthSectionData), "##,##0.00") & vbCrLf)

            ' The amplified moments end with a fixed unit string chosen directly from mUnits
            ' rather than from UnitMoment.
            If mUseAppx8 Then
                .typetext("Required capacity moments (Appendix 8.2.1 for P-" & mchrdelta & " effects). B2 is taken as zero." & vbCrLf)
                .typetext(" Mrx = " & Format(mCC.B1_Mux / UnitFactorLengthSectionData, "##,##0.00") & vbTab)
                .typetext(" Mry = " & Format(mCC.B1_Muy / UnitFactorLengthSectionData, "##,##0.00"))
                If mUnits = "UK" Then
                    .typetext("   kN-m")
                Else
                    .typetext("   kip-ft")
                End If
            End If
            .typeparagraph()

        End With

    End Sub
    ''' <summary>
    ''' Types the interaction equation and results into Word, then a bold verdict that is underlined
    ''' when the section passes.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()

        Dim sum1 As Single
        Dim sum2 As Single
        Dim sum3 As Single
        Dim total As Single
        ' The helper sets sum1 to the sum of the three interaction terms and leaves sum2 and sum3
        ' at zero.
        PrintAISCCodeCheckInterActionRatiosWord(sum1, sum2, sum3)

        With mobjWord.selection
            .typetext(vbCrLf)
            .typetext(vbCrLf)

            ' sum2, sum3 and total stay zero here, so the verdict rests on sum1 and the shear
            ' ratio ir10. Both must be at most 1 for a pass.
            If sum1 <= 1 And sum2 <= 1 And sum3 <= 1 And total <= 1 And mCC.ir10 <= 1 Then

                .typetext(vbTab)
                .Font.Bold = True
                .Font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription)
                .Font.underline = False
                .Font.Bold = False
            Else
                .Font.Bold = True
                .typetext(vbTab & "Section fails")
                .Font.Bold = False
            End If
            .typetext(vbCrLf)
            .typetext(vbCrLf)
        End With


    End Sub
    ''' <summary>
    ''' Prints the interaction results and then the pass or fail verdict four lines lower, in bold
    ''' underlined text.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_underline As Font = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim sum1 As Single
        Dim sum2 As Single
        Dim sum3 As Single
        Dim total As Single

        ' Draws the equation, Cb, the terms and the shear ratio, and returns the interaction sum
        ' in sum1.
        PrintAISCCodeCheckInterActionRatios(sum1, sum2, sum3, e, y)

        y += 4 * LineHeight

        ' The pass rule is the same as in the Word version: sum1 and ir10 must each be at most 1,
        ' while the other sums stay zero.
        If sum1 <= 1 And sum2 <= 1 And sum3 <= 1 And total <= 1 And mCC.ir10 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, prFont_underline, Brushes.Black, x_pos_4, y)

        Else
            e.Graphics.DrawString("Section fails", prFont_underline, Brushes.Black, x_pos_4, y)
        End If
        prFont.Dispose()
        prFont_underline.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the code-check block. It prints Cb, the equation name and formula text, the individual
    ''' terms with their sum, and the shear ratio, and returns the sum in sum1.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatios( _
                    ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, _
                    ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_1 As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim CCstring As String = ""
        Dim CCstring_2 As String


        ' The outputs are reset so that a caller never sees values left over from an earlier page.
        sum1 = 0
        sum2 = 0
        sum3 = 0

        'code check results
        e.Graphics.DrawString("Code check results", prFont_1, Brushes.Black, x_pos_1, y)
        y += LineHeight
        With mCC


            ' The printed formula text follows the equation chosen by the check object. For
            ' compression the note says B2 is zero, matching the Appendix 8 remark on the loads.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then CCstring = "H1-1a - Tension" Else CCstring = "H1-1a - Compression. B2 = 0"
                CCstring_2 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
            ElseIf mCC.CodeCheckEquation = "H1-1b" Then
                If mPu < 0 Then CCstring = "H1-1b - Tension" Else CCstring = "H1-1b - Compression. B2 = 0"
                CCstring_2 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
            ElseIf mCC.CodeCheckEquation = "H3-6" Then
                CCstring = "H3-6 Combined torsion, shear, flexure and axial force."
                CCstring_2 = " (Pr/Pc + Mr/Mc) + (Vr/Vc + Tr/Tc)^2"
            End If
            ' Cb prints with default number formatting and no rounding.
            e.Graphics.DrawString("Cb = " & mCb, prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight

            e.Graphics.DrawString(CCstring, prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight
            e.Graphics.DrawString(CCstring_2, prFont, Brushes.Black, x_pos_1, y)
            ' For example, terms 0.50, 0.30 and 0.10 give sum1 = 0.90, printed as "0.50 + 0.30 +
            ' 0.10 = 0.90" at column 5.
            sum1 = CSng(.ir1 + .ir2 + .ir3)

            ' For H3-6 the first two terms are printed as one value at column 6, which leaves room
            ' for the longer formula text.
            If mCC.CodeCheckEquation = "H3-6" Then
                CCstring = Format(.ir1 + .ir2, "#0.00") & " + " & _
                    Format(.ir3, "#0.00") & " = " & _
                    Format(sum1, "#0.00")
                e.Graphics.DrawString(CCstring, prFont, Brushes.Black, x_pos_6, y)
            Else
                'display capacity ratio
                CCstring = Format(.ir1, "#0.00") & " + " & _
                    Format(.ir2, "#0.00") & " + " & _
                    Format(.ir3, "#0.00") & " = " & _
                    Format(sum1, "#0.00")
                e.Graphics.DrawString(CCstring, prFont, Brushes.Black, x_pos_5, y)
            End If


            '***********************
        End With
        y += 2 * LineHeight
        ' The shear equation reference and the shear ratio are printed below the interaction line,
        ' separated by a blank line.
        e.Graphics.DrawString("Shear.   " & mCC.Vc_eqn, prFont, Brushes.Black, x_pos_1, y)
        y += LineHeight

        e.Graphics.DrawString("Vr/Vc  = " & Format(mCC.ir10, "#0.00"), prFont, Brushes.Black, x_pos_1, y)
        prFont.Dispose()
        prFont_1.Dispose()


    End Sub
    ''' <summary>
    ''' Word counterpart of the printed code-check block, with the same sum1 result and the same
    ''' zeroed sum2 and sum3.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatiosWord( _
                     ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single)


        Dim CCstring As String
        Dim CCstring_2 As String

        sum1 = 0
        sum2 = 0
        sum3 = 0


        If mCC.CodeCheckEquation = "H1-1a" Then
            If mPu < 0 Then CCstring = "H1-1a - Tension" Else CCstring = "H1-1a - Compression. B2 = 0"
            CCstring_2 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
        ElseIf mCC.CodeCheckEquation = "H1-1b" Then
            If mPu < 0 Then CCstring = "H1-1b - Tension" Else CCstring = "H1-1b - Compression. B2 = 0"
            CCstring_2 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
        ElseIf mCC.CodeCheckEquation = "H3-6" Then
            CCstring = "H3-6 Combined torsion, shear, flexure and axial force."
            CCstring_2 = " (Pr/Pc + Mr/Mc) + (Vr/Vc + Tr/Tc)^2"
        End If

        With mobjWord.selection
            'code check results
            .typetext("Cb = " & mCb & vbCrLf)
            .typetext(CCstring & vbCrLf)
            .typetext(CCstring_2 & vbTab)
            ' The interaction sum is the plain total of the three terms, so H3-6 and H1 give the
            ' same kind of value.
            sum1 = CSng(mCC.ir1 + mCC.ir2 + mCC.ir3)

            If mCC.CodeCheckEquation = "H3-6" Then

                .typetext(Format(mCC.ir1 + mCC.ir2, "#0.00") & " + ")
                .typetext(Format(mCC.ir3, "#0.00") & " = ")
                .typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)
            Else
                .typetext(Format(mCC.ir1, "#0.00") & " + ")
                .typetext(Format(mCC.ir2, "#0.00") & " + ")
                .typetext(Format(mCC.ir3, "#0.00") & " = ")
                .typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)
            End If
            '***********************
            .typetext(mCC.Vc_eqn & "     Shear." & vbCrLf)
            .typetext("Vr/Vc  = " & Format(mCC.ir10, "#0.00") & vbCrLf)
        End With
    End Sub
    ''' <summary>
    ''' Prints the lateral-torsional limits, nominal moments, the resistance or safety factors in
    ''' use, and the axial, moment, torsion and shear capacities.
    ''' </summary>
    Private Sub PrintAISCoutput( _
                     ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim Col_Width As Integer = e.MarginBounds.Width / 10
        Dim x_pos_1 As Single = e.MarginBounds.X
        Dim x_pos_2 As Single = x_pos_1 + Col_Width
        Dim x_pos_3 As Single = x_pos_1 + 2 * Col_Width
        Dim x_pos_4 As Single = x_pos_1 + 3 * Col_Width
        Dim x_pos_5 As Single = x_pos_1 + 4 * Col_Width
        Dim x_pos_6 As Single = x_pos_1 + 5 * Col_Width
        Dim x_pos_7 As Single = x_pos_1 + 6 * Col_Width
        Dim x_pos_8 As Single = x_pos_1 + 7 * Col_Width
        Dim x_pos_9 As Single = x_pos_1 + 8 * Col_Width
        Dim x_pos_10 As Single = x_pos_1 + 9 * Col_Width
        Dim prFont As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim prFont_1 As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = prFont.GetHeight(e.Graphics)
        Dim uipso As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim UnitLength As String
        Dim UnitStress As String
        Dim UnitMoment As String
        Dim UnitFactorLengthSectionData As Single
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If

        If mUnits = "UK" Then
            UnitLength = "mm"
            UnitStress = " MPa"
            UnitMoment = "kN-m"
        Else
            UnitLength = "in"
            UnitStress = " ksi"
            UnitMoment = "kip-ft"
        End If
        With mCC
            ' Lp and Lr are left out for round sections.
            If Not mS.Shape = "O" Then
                e.Graphics.DrawString("Lp = " & Format(.Lp, "0.0"), prFont, Brushes.Black, x_pos_1, y)
                e.Graphics.DrawString("Lr = " & Format(.Lr, "0.0"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString(UnitLength, prFont, Brushes.Black, x_pos_7, y)
                y += LineHeight
            End If
            ' Nominal moments before any factor. For US input they are divided by 12 to read in
            ' kip-ft.
            e.Graphics.DrawString("Mn(x) = " & Format(.Mnx / UnitFactorLengthSectionData, "0.0"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Mn(y) = " & Format(.Mny / UnitFactorLengthSectionData, "0.0"), prFont, Brushes.Black, x_pos_5, y)
            ' Torsion values appear only for round and box ("[]") shapes, which moves the moment
            ' unit label one column pair to the right.
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                e.Graphics.DrawString("Tn(z) = " & Format(.Mnz / UnitFactorLengthSectionData, "0.0"), prFont, Brushes.Black, x_pos_7, y)
                e.Graphics.DrawString(UnitMoment, prFont, Brushes.Black, x_pos_9, y)
            Else
                e.Graphics.DrawString(UnitMoment, prFont, Brushes.Black, x_pos_7, y)
            End If
            'capacities
            y += 2 * LineHeight
            ' LRFD lists Phi factors under φ·Rn. Any other basis lists Omega factors under Rn/Ω.
            If mCodeToUse = "LRFD" Then
                e.Graphics.DrawString("Member resistance capacity (" & mchrPhi & ".Rn)", prFont_1, Brushes.Black, x_pos_1, y)
                y += LineHeight
                e.Graphics.DrawString(mchrPhi & ".t = " & mCC.PhiAISC_t.ToString("0.00"), prFont, Brushes.Black, x_pos_1, y)
                e.Graphics.DrawString(mchrPhi & ".c = " & mCC.PhiAISC_c.ToString("0.00"), prFont, Brushes.Black, x_pos_3, y)
                e.Graphics.DrawString(mchrPhi & ".b = " & mCC.PhiAISC_b.ToString("0.00"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString(mchrPhi & ".v = " & mCC.PhiAISC_v.ToString("0.00"), prFont, Brushes.Black, x_pos_7, y)
                ' The torsion factor is drawn 5 units left of column 9, so that it stays on the
                ' line next to the other four factors.
                If mS.Shape = "O" Or mS.Shape = "[]" Then e.Graphics.DrawString(mchrPhi & ".T = " & mCC.PhiAISC_Tor.ToString("0.00"), prFont, Brushes.Black, x_pos_9 - 5, y)
            Else
                e.Graphics.DrawString("Member resistance capacity ( Rn/" & mchrOmega & ")", prFont_1, Brushes.Black, x_pos_1, y)
                y += LineHeight
                e.Graphics.DrawString(mchrOmega & ".t = " & mCC.Omega_t.ToString("0.00"), prFont, Brushes.Black, x_pos_1, y)
                e.Graphics.DrawString(mchrOmega & ".c = " & mCC.Omega_c.ToString("0.00"), prFont, Brushes.Black, x_pos_3, y)
                e.Graphics.DrawString(mchrOmega & ".b = " & mCC.Omega_b.ToString("0.00"), prFont, Brushes.Black, x_pos_5, y)
                e.Graphics.DrawString(mchrOmega & ".v = " & mCC.Omega_v.ToString("0.00"), prFont, Brushes.Black, x_pos_7, y)
                If mS.Shape = "O" Or mS.Shape = "[]" Then e.Graphics.DrawString(mchrOmega & ".T = " & mCC.Omega_tor.ToString("0.00"), prFont, Brushes.Black, x_pos_9 - 5, y)
            End If
            y += 2 * LineHeight
            e.Graphics.DrawString("Axial", prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight

            ' Both tension and compression capacities are printed, whatever the sign of the load.
            e.Graphics.DrawString("Pc(t)=" & Format(.Pnt_cap, "0.00"), prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Pc(c)=" & Format(.Pnc_cap, "0.00"), prFont, Brushes.Black, x_pos_5, y)
            y += LineHeight
            e.Graphics.DrawString("Moment", prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight

            ' Each moment capacity is followed by the flexure equation the check object reported
            ' for that axis.
            e.Graphics.DrawString("Mc(x) = " & Format(.Mnx_cap / UnitFactorLengthSectionData, "0.0") & "     Eqn " & mCC.FlexureEquationXX, prFont, Brushes.Black, x_pos_1, y)
            e.Graphics.DrawString("Mc(y) = " & Format(.Mny_cap / UnitFactorLengthSectionData, "0.0") & "     Eqn " & mCC.FlexureEquationYY, prFont, Brushes.Black, x_pos_5, y)
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                y += LineHeight
                ' The torsion capacity is divided by the same factor as the moments.
                e.Graphics.DrawString("Tc (z) = " & Format(.Tor_cap / UnitFactorLengthSectionData, "0.0"), prFont, Brushes.Black, x_pos_1, y)
            End If
            y += LineHeight
            e.Graphics.DrawString("Shear", prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight
            e.Graphics.DrawString("Vc = " & Format(.Vn_cap, "0.0") & "     Eqn " & mCC.Vc_eqn, prFont, Brushes.Black, x_pos_1, y)
            y += LineHeight
        End With
        prFont.Dispose()
        prFont_1.Dispose()
    End Sub
    ''' <summary>
    ''' Word version of the capacities block, typed on lines with one tab stop at 150 points.
    ''' </summary>
    Private Sub PrintAISCoutputWord()
        Dim UnitLength As String
        Dim UnitStress As String
        Dim UnitMoment As String
        Dim UnitFactorLengthSectionData As Single
        If mUnits = "US" Then
            UnitFactorLengthSectionData = 12
        Else
            UnitFactorLengthSectionData = 1
        End If

        If mUnits = "UK" Then
            UnitLength = "mm"
            UnitStress = " MPa"
            UnitMoment = "kN-m"
        Else
            UnitLength = "in"
            UnitStress = " ksi"
            UnitMoment = "kip-ft"
        End If


        ' Clears inherited tab stops so that the single stop at 150 points sets the column for
        ' every row in this block.
        mobjWord.selection.paragraphs(1).tabstops.clearall()
        mobjWord.selection.paragraphs.tabstops.Add(position:=150)

        'end section properties
        With mCC
            If Not mS.Shape = "O" Then
                mobjWord.selection.typetext("Lp = " & Format(mCC.Lp, "0.0") & vbTab & "Lr = " & Format(mCC.Lr, "0.0") & UnitLength & vbCrLf)
            End If
            mobjWord.selection.typetext("Mn(x) = " & Format(.Mnx / UnitFactorLengthSectionData, "0.0") & vbTab & "Mn(y) = " & Format(.Mny / UnitFactorLengthSectionData, "0.0") & UnitMoment & vbCrLf)

            If mCodeToUse = "LRFD" Then
                mobjWord.selection.Font.Bold = True
                mobjWord.selection.typetext(vbCrLf & "Member resistance capacity (" & mchrPhi & ".Rn)" & vbCrLf)
                mobjWord.selection.Font.Bold = False
                mobjWord.selection.typetext(mchrPhi & ".t = " & mCC.PhiAISC_t.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".c = " & mCC.PhiAISC_c.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".b = " & mCC.PhiAISC_b.ToString("0.00") & vbTab)
                If mS.Shape = "O" Or mS.Shape = "[]" Then mobjWord.selection.typetext(mchrPhi & ".T = " & mCC.PhiAISC_Tor.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrPhi & ".v = " & mCC.PhiAISC_v.ToString("0.00") & vbCrLf & vbCrLf)
            Else
                mobjWord.selection.Font.Bold = True
                mobjWord.selection.typetext(vbCrLf & "Member resistance capacity ( Rn/" & mchrOmega & ")" & vbCrLf)
                mobjWord.selection.Font.Bold = False
                mobjWord.selection.typetext(mchrOmega & ".t = " & mCC.Omega_t.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".c = " & mCC.Omega_c.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".b = " & mCC.Omega_b.ToString("0.00") & vbTab)
                If mS.Shape = "O" Or mS.Shape = "[]" Then mobjWord.selection.typetext(mchrOmega & ".T = " & mCC.Omega_tor.ToString("0.00") & vbTab)
                mobjWord.selection.typetext(mchrOmega & ".v = " & mCC.Omega_v.ToString("0.00") & vbCrLf & vbCrLf)
            End If

            mobjWord.selection.typetext("Axial" & vbCrLf)
            mobjWord.selection.typetext("Pc(t)=" & Format(.Pnt_cap, "0.00") & vbTab)
            mobjWord.selection.typetext("Pc(c)=" & Format(.Pnc_cap, "0.00") & vbCrLf)
            mobjWord.selection.typetext("Moment" & vbCrLf)

            mobjWord.selection.typetext("Mc(x) = " & Format(.Mnx_cap / UnitFactorLengthSectionData, "0.0") & "     Eqn " & mCC.FlexureEquationXX & vbTab)
            mobjWord.selection.typetext("Mc(y) = " & Format(.Mny_cap / UnitFactorLengthSectionData, "0.0") & "     Eqn " & mCC.FlexureEquationYY & vbCrLf)
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                ' The torsion capacity is typed as stored, with two decimals.
                mobjWord.selection.typetext("Tc (z) = " & mCC.Tor_cap.ToString("0.00") & vbCrLf)
            End If
            mobjWord.selection.typetext("Shear" & vbCrLf)
            mobjWord.selection.typetext("Vc = " & Format(.Vn_cap, "0.0") & "     Eqn " & mCC.Vc_eqn & vbCrLf)

        End With
    End Sub
    ''' <summary>
    ''' Builds the report in a visible Word instance from the toolkit.dot template in the program
    ''' folder. It writes the header, title, file name, loads, section data, capacities, code-check
    ''' results and three footer lines.
    ''' </summary>
    Public Sub Print_OutputWord()

        Dim DataError As Boolean
        Dim Footer1 As String = ""
        Dim Footer2 As String = ""
        Dim Footer3 As String = ""

        ' Word is started through late-bound COM automation, so every later call on mobjWord is
        ' resolved at run time.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If

        ' New document based on the template next to the executable. Its absence makes this call
        ' fail.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        ' The header routine writes the sheet header, sets DataError when it cannot, and returns
        ' the three footer strings by reference.
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, DataError, Footer1, Footer2, Footer3, "")
        ' When the header fails, the new document is closed and the Word application is left open.
        If DataError Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Return
        End If
        With mobjWord.selection
            .paragraphs(1).tabstops.clearall()
            ' Sets Arial 10 for everything typed afterwards.
            .font.Name = "arial" : .font.SIZE = 10
            .typetext(vbCrLf)
            .typetext(mCC.title)
            .typetext(vbCrLf)
            If Len(mCurrentInputDataFile) > 0 Then
                .typetext("file: " & mCurrentInputDataFile & vbCrLf)
            End If

            ' The helpers type into the same selection, so their call order is the order of
            ' sections in the document.
            PrintDesignLoadsWord()
            PrintSectionDataWord()

            PrintAISCoutputWord()
            .typeparagraph()
            .Font.Bold = True
            .typetext("Code check results")
            .Font.Bold = False

            .typeparagraph()
            PrintCodeCheckInterActionRatiosWord()
            .typetext(Footer1)
            .typeparagraph()

            .typetext(Footer2)
            .typeparagraph()
            .typetext(Footer3)

        End With
    End Sub


    ''' <summary>
    ''' Checks the moment factors before any calculation. Errors go to the main form's error list
    ''' and the flag returns as true.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False

        DisplayListError(frmMain.lstErrors, "Clear")

        ' Cb must be above zero, so a Cb of 0 is rejected as well as negative values.
        If mCb <= 0 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0")
            DataError = True
        End If
        ' Cmx and Cmy must each lie in (0, 1]. For example, 1.0 passes, while 0 or 1.05 fail.
        If (mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1) Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If

        If DataError Then
            Beep()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Runs a full check with the stored inputs, in this order: validate, resolve Fy, convert the
    ''' section to inches, build and run the check object, convert back, then display.
    ''' </summary>
    Public Sub RecalculateAll()

        Dim DataError As Boolean
        DisplayListError(frmMain.lstErrors, "CLEAR")


        ' DataError carries over from here. The Fy checks below can only add to it, never clear
        ' it.
        CheckInputData(DataError)

        'set fy_
        If mIsUserFy = False Then
            ' The grade lookup is asked for US output. Its result is divided by mcvF below, so
            ' that mFy stays in input units.
            Dim Syield As New cSteelYield
            Syield.OutputUnits = "US"
            Syield.Grade = mGrade
            ' The thickness that selects the yield band is the wall for round sections and the
            ' flange for all other shapes.
            Select Case mS.Shape
                Case "O"
                    Syield.thickness = mS.tweb
                Case Else
                    Syield.thickness = mS.Tflange

            End Select
            ' Inch thicknesses are multiplied by 25.4, so the lookup always receives millimetres.
            If mS.Units = "inch" Then Syield.thickness *= 25.4
            Select Case mSteelThicknessCode
                Case "US"
                    ' Dividing by mcvF here cancels the multiplication in CreateCodeCheckObject,
                    ' so the check receives the looked-up value.
                    mFy = Syield.FyByMaterialCode("AISC") / mcvF
                Case "EN"
                    mFy = Syield.FyByMaterialCode("EN10025") / mcvF
                Case "BS"
                    mFy = Syield.FyByMaterialCode("BS5950_2000") / mcvF
                ' With no recognised table, a message is shown and mFy keeps its previous value.
                ' The run then continues.
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

            ' Pushes the grade-derived Fy back to the main form so that its input field matches
            ' the value used.
            frmMain.Fyield = mFy
        Else
            ' User Fy must lie in (15, 150] for US input and in (65, 1000] for metric input. For
            ' example, 345 MPa passes, while 60 MPa fails.
            If mUnits = "US" Then
                If mFy <= 15 Or mFy > 150 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                    DataError = True
                End If
            Else
                'metric
                If mFy <= 65 Or mFy > 1000 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                    DataError = True
                End If
            End If
        End If

        'exit streaight away if input data error
        If DataError Then Return



        'need units US,  convert if necessary  
        If mS.Units <> "inch" Then
            ' The check object works in inches, so a millimetre section is converted in place
            ' before the check runs.
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        ' Must run after the conversion above, because it hands over mS itself and not a copy of
        ' its values.
        CreateCodeCheckObject()
        mCC.Codecheck()
        ' On this error the section is restored to mm for UK input, and the warnings and errors
        ' are shown. The results display is skipped, so the old result labels remain.
        If mCC.HaveF13error Then
            If mUnits = "UK" Then
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            ' Fills the lists so that the message box can point the user to them.
            DisplayWarnings()
            Dim msg = "The section proportions are outside the code limits." & vbNewLine & _
                        "Check the error messages"
            MsgBox(msg, MsgBoxStyle.Critical)
            Return
        End If
        'convert any units back to input units
        If mUnits = "UK" Then
            ' Only UK input is converted back. With US input the section stays in inches, even if
            ' it arrived in mm.
            mS.ConvertUnits("in_mm")
            mS.Units = "mm"
        End If
        ' Shows results only after the section is back in input units, because DisplaySectionData
        ' prints mS dimensions directly.
        DisplayResults()

    End Sub
    ''' <summary>
    ''' Builds a new check object for each run and fills it with every input multiplied by its unit
    ''' factor. The Phi and Omega values set through the properties are copied in too.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cAISC2016
        With mCC
            .DesignBasis_LRFDorASD = mCodeToUse
            .Section = mS
            ' Lengths are multiplied by mcvL. For US input the factor is 1, so Lb = 180 in passes
            ' unchanged.
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Lcolz = mLcolz * mcvL
            .G5_Lv = mG5_Lv * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            ' For example, with US input mFy 50 × mcvF 1 gives Fy 50. For UK input mFy in MPa is
            ' scaled by the MPa-to-ksi factor.
            .Fy = mFy * mcvF
            ' Axial force keeps its sign, so the check object can tell tension from compression.
            .Paxial = mPu * mcvP
            .Mxx = mMux * mcvM
            .Myy = mMuy * mcvM
            .Mzz = mMuz * mcvM
            ' Shear is a force, so it uses the force factor mcvP.
            .Vshear = mVuy * mcvP
            .UseAppendix_8 = mUseAppx8
            .InputUnits = mUnits
            ' Both sets of factors are always passed on. The design basis decides which of them
            ' the check object applies.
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
    ''' Entry point for a new check. It stores all inputs, sets the unit factors, then runs the full
    ''' recalculation and display.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, _
                         ByVal IsUserFy As Boolean, ByVal Fy As Single, ByVal Grade As String, ByVal Cb As Single, _
                         ByVal Cmx As Single, ByVal Cmy As Single, ByVal IPmoment As String, ByVal Lb As Single, _
                         ByVal LcolMajor As Single, ByVal LcolMinor As Single, ByVal LcolZ_LTB As Single, _
                         ByVal G5_Lv As Single, _
                         ByVal Pu As Double, ByVal Mux As Double, ByVal Muy As Double, ByVal Muz As Double, ByVal Vuy As Double, _
                         ByRef InputUnits As String, ByRef CodeToUse As String, ByRef SteelThicknessCode As String)


        ' The section is held by reference, so later unit conversions in RecalculateAll act on the
        ' caller's object.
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
        ' Pu is stored with its sign, since negative means tension in every label and in the
        ' slenderness limits.
        mPu = Pu
        ' Only magnitudes of moments and shear are kept. For example, a moment of −150 is checked
        ' as 150.
        mMux = Math.Abs(Mux)
        mMuy = Math.Abs(Muy)
        mMuz = Math.Abs(Muz)
        mVuy = Math.Abs(Vuy)
        mCodeToUse = CodeToUse
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode
        ' The unit factors must be set before RecalculateAll, which uses mcvF for Fy and every
        ' factor in CreateCodeCheckObject.
        GetInputLoadFactors()
        RecalculateAll()


    End Sub
    ''' <summary>
    ''' Writes the main section properties to the debug output, which appears only in debug builds.
    ''' </summary>
    Private Sub PrintSectionToDebug()

        Debug.Print("** cSectionProperties")
        With mS
            Debug.Print("Description " & .UserDescription)
            Debug.Print("ID " & .ID)
            Debug.Print("Depth " & .Depth)
            Debug.Print("Bflange " & .Bflange)
            Debug.Print("Bflange1 " & .Bflange1)
            'B at bottom
            Debug.Print("Bflange2 " & .Bflange2)
            'T
            Debug.Print("Tflange " & .Tflange)
            'T at top
            Debug.Print("Tflange1 " & .Tflange1)
            'T bottom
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
    ''' Shows a pass/fail marker for an interaction ratio. The value −99 is treated as "not
    ''' computed" and hides the marker.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Object, ByRef IR As Double)

        ' The exact match against −99 means only that sentinel value hides the label; other
        ' negative ratios show as passing.
        If IR = -99.0# Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            ' A ratio of exactly 1.0 still passes. For example, 1.00 gives a lime label and 1.01
            ' gives a red label marked "X".
            If IR <= 1# Then
                lbl.BackColor = System.Drawing.Color.Lime
                lbl.text = ""
            Else
                lbl.BackColor = System.Drawing.Color.Red
                lbl.text = "X"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passing "CLEAR" in any case resets the label to a plain, borderless state. Any other text is
    ''' shown on yellow with a border.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.text = ""
        Else
            lbl.BackColor = Drawing.Color.Yellow
            lbl.ForeColor = Drawing.Color.Black
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lbl.text = txt
        End If
    End Sub
    ''' <summary>
    ''' Passing "CLEAR" in any case hides and empties the error list and its caption. Any other text
    ''' is appended and makes both visible, so a message reading "clear" would itself clear the
    ''' list.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)

        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True
                .BackColor = Drawing.Color.White
                .ForeColor = Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With


    End Sub
    ''' <summary>
    ''' Same behaviour as DisplayListError, but it applies to the warning list and its caption
    ''' label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)

        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.Lbl_LstWarnings.Visible = True
                .BackColor = Drawing.Color.White
                .ForeColor = Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With


    End Sub
    ''' <summary>
    ''' Sets the factors that convert input units to the check object's inch-kip units. Any value
    ''' other than "US" or "UK" leaves the factors unchanged, which means zero before the first
    ''' successful call.
    ''' </summary>
    Private Sub GetInputLoadFactors()

        Dim CCU As New cCodeUnitConvert

        'input required in cCodes LRFD or AISC units


        'set unit factors for imported shape
        Select Case mUnits
            ' US input is already in inches, kips, ksi and kip-in, so every factor is 1.
            Case "US"
                'input in inches
                mcvL = 1
                mcvA = 1
                mcvP = 1    'kips
                mcvF = 1    'ksi
                mcvM = 1    'kip.in
            ' Metric input takes its factors from cCodeUnitConvert, and each is applied by
            ' multiplication in CreateCodeCheckObject.
            Case "UK"
                'input in mm
                'conversion factors to cCode units
                mcvL = CCU.mm_inch
                mcvA = CCU.mm2_inch2
                mcvP = CCU.kN_kip
                mcvF = CCU.MPa_ksi
                mcvM = CCU.kNm_kipin
        End Select
    End Sub

    ''' <summary>
    ''' Runs a fixed sequence of Word housekeeping calls on the given application and document.
    ''' Every error is ignored, so a failing step is skipped without notice.
    ''' </summary>
    Private Sub PreventWordDeath(ByRef moWord As Object, ByRef objDoc As Object)
        ' Any failing call in the sequence below is skipped, and the routine carries on to the
        ' next line.
        On Error Resume Next

        ' Lets pending window messages run before and after the Word calls, so the interface stays
        ' responsive while Word works.
        System.Windows.Forms.Application.DoEvents()
        ' *** Prevent Word 97 Crash ***
        objDoc.UndoClear()
        ' Forces Word to lay out the pages now; automatic pagination is then turned off.
        objDoc.Repaginate()
        System.Windows.Forms.Application.DoEvents()
        moWord.Options.Pagination = False

        ' Switching screen updating on, refreshing, then off again forces one redraw. Updating is
        ' left off when the routine ends.
        With moWord.Application
            .ScreenUpdating = True
            .ScreenRefresh()
            .ScreenUpdating = False
        End With

        System.Windows.Forms.Application.DoEvents()
        ' *** End Prevent Word 97 Crash ***

    End Sub
End Class
End Namespace
