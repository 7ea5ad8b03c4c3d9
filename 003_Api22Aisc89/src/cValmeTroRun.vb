''' <summary>
''' Runs one steel member design check and shows its results. It gathers section, load and
''' hydrostatic inputs, turns them into inch and kip values, and hands them to a late-bound
''' code-check object. The results go to frmMain or to a printed sheet. Callers set the hydro
''' properties first and then call InputData, which stores the values, picks unit factors and runs
''' RecalculateAll. That routine validates the input, finds Fy, builds and runs the check object in
''' mCC, and finally calls DisplayResults. The display and print routines only read mCC and the
''' stored inputs, so they mean something only after a check has run.
''' </summary>
Friend Class cValmeTroRun
    ''' <summary>
    ''' Section being checked. CreateCodeCheckObject converts it in place to inches, and
    ''' RecalculateAll converts it back to millimetres only for UK loads, so its units depend on
    ''' when it is read.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Late-bound holder for either a cApiWsdUnits or a cAiscWSDUnits object built by
    ''' CreateCodeCheckObject. Every member read from it, such as ir1 to ir20, is resolved at run
    ''' time, and it is Nothing until the first check that passes input validation.
    ''' </summary>
    Private mCC As Object
    Private mGrade As String
    ''' <summary>
    ''' Yield stress, printed as MPa. It is either the user's value, which must lie above 115 and at
    ''' most 1000, or the grade-based value written by RecalculateAll. It is scaled by mcvF before
    ''' reaching the check.
    ''' </summary>
    Private mFy As Double
    ''' <summary>
    ''' True when Fy was typed by the user. In that case RecalculateAll range-checks it instead of
    ''' deriving it, and the printout omits the grade.
    ''' </summary>
    Private mIsUserFy As Boolean
    Private mCmx As Double
    Private mCb As Double
    Private mCmy As Double
    Private mLcolx As Double
    Private mLb As Double
    Private mLcoly As Double
    Private mMyy As Double
    Private mPax As Double
    Private mMxx As Double
    Private mVy As Double
    ''' <summary>
    ''' Allowable stress factor. CheckInputData rejects values below 1.0, and it is passed to the
    ''' check without unit scaling.
    ''' </summary>
    Private mAllowSF As Double
    Private mRegisteredUser As String
    'hydro
    Private mUseAPIforCHS As Boolean = True
    ''' <summary>
    ''' In CreateCodeCheckObject the wave and depth inputs are multiplied by mcvLhyd and the ring
    ''' sizes by mcvL. They reach the check only for a round section sent down the API route.
    ''' </summary>
    Private mWaveL As Double
    Private mWaveH As Double
    Private mSWD As Double
    Private mMemberDepth As Double
    Private mRingSpacing As Double
    Private mRingType As String
    Private mRingTf As Double
    Private mRingtw As Double
    Private mRingWebD As Double
    Private mRingBf As Double
    ''' <summary>
    ''' Selects the hydrostatic screen and print layouts. For an API round section it also makes
    ''' CheckInputData require mHaveHydroData to be True.
    ''' </summary>
    Private mApplyAPIhydro As Boolean = False
    Private mHaveHydroData As Boolean = False
    ''' <summary>
    ''' Passed straight to the API check object; nothing else in this class reads it.
    ''' </summary>
    Private mAddHydroEndForce As Boolean = True
    'end hydro
    Private mCodeUsed As String
    ''' <summary>
    ''' Chooses the factors in GetInputLoadFactors, the unit labels on the printout, and whether the
    ''' section goes back to millimetres after the check.
    ''' </summary>
    Private mLoadUnits As String  'US or UK
    'convert lengths for output
    Private mcvL As Double
    Private mcvA As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double
    ''' <summary>
    ''' Multiplier applied only to the wave, water depth and member depth inputs.
    ''' </summary>
    Private mcvLhyd As Double
    Private mCurrentInputDataFile As String
    Private mIsPrintPreview As Boolean    'true if printing in preview mode, otherwise print a file
    Private mPageNumber As Short
    Private mPageCount As Short

    ''' <summary>
    ''' Returns the fixed text "AISC" whichever check class mCC holds.
    ''' </summary>
    Public ReadOnly Property CodeCheckUsed() As String
        Get
            CodeCheckUsed = "AISC"
        End Get
    End Property
    Public WriteOnly Property UseAPIforCHS As Boolean
        Set(ByVal Value As Boolean)
            mUseAPIforCHS = Value
        End Set
    End Property
    ''' <summary>
    ''' CheckInputData treats a False value as an input error when a round section is checked by the
    ''' API route with the hydrostatic option on.
    ''' </summary>
    Public WriteOnly Property HydroDataLoaded As Boolean
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property
    Public WriteOnly Property ApplyAPIhydrostatic As Boolean
        Set(ByVal Value As Boolean)
            mApplyAPIhydro = Value
        End Set
    End Property
    Public WriteOnly Property WaveLength As Double
        Set(ByVal Value As Double)
            mWaveL = Value
        End Set
    End Property
    Public WriteOnly Property WaveHeight As Double
        Set(ByVal Value As Double)
            mWaveH = Value
        End Set
    End Property
    Public WriteOnly Property StillWaterDepth As Double
        Set(ByVal Value As Double)
            mSWD = Value
        End Set
    End Property
    Public WriteOnly Property MemberDepth As Double
        Set(ByVal Value As Double)
            mMemberDepth = Value
        End Set
    End Property
    Public WriteOnly Property RingSpacing As Double
        Set(ByVal Value As Double)
            mRingSpacing = Value
        End Set
    End Property
    Public WriteOnly Property RingType As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    Public WriteOnly Property RingWebT As Double
        Set(ByVal Value As Double)
            mRingtw = Value
        End Set
    End Property
    Public WriteOnly Property RingWebD As Double
        Set(ByVal Value As Double)
            mRingWebD = Value
        End Set
    End Property
    Public WriteOnly Property RingFlangeT As Double
        Set(ByVal Value As Double)
            mRingTf = Value
        End Set
    End Property
    Public WriteOnly Property RingFlangeB As Double
        Set(ByVal Value As Double)
            mRingBf = Value
        End Set
    End Property
    Public WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal Value As Boolean)
            mAddHydroEndForce = Value
        End Set
    End Property
    ''' <summary>
    ''' Opens a text window for the named content. The value is compared in upper case, so
    ''' "codedata" works as well. Only "CODEDATA" shows anything, and it reads mCC, so a check must
    ''' have run first; any other value does nothing.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String   'revision history or code check calcs
        Set(ByVal Value As String)
            Dim txt, cap As String
            Select Case UCase(Value)
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    txt = mCC.CalculationDetails
                    cap = "Code check detail calculations"
                    DisplayData(txt, cap)
            End Select
        End Set
    End Property
    Public Property CurrentInputDataFile() As String
        Get
            CurrentInputDataFile = mCurrentInputDataFile
        End Get
        Set(ByVal value As String)
            mCurrentInputDataFile = value
        End Set
    End Property
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the user's Fy or, after RecalculateAll, the value found from the grade.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Double
        Get
            YieldStress = mFy
        End Get
    End Property
    ''' <summary>
    ''' Shows the text in a new non-modal editor window, so each call opens another window.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim frm As New frmMainTextEditor
        With frm
            .Show()
            .BringToFront()
            .rtbDoc.Text = txt
        End With
    End Sub
    ''' <summary>
    ''' Refreshes the result areas of frmMain from mS and mCC. The shape picture is set first, then
    ''' the sub-displays run. Most of them blank their own labels before filling them, so a repeat
    ''' call after a new check leaves few stale values.
    ''' </summary>
    Public Sub DisplayResults()
        With frmMain
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            ' All four pictures are hidden first, so exactly one shows for a known shape code. Any
            ' other code leaves none visible and raises a message box.
            Select Case mS.Shape
                Case "I"
                    frmMain.imgShape_0.Visible = True
                Case "["
                    frmMain.imgShape_1.Visible = True
                Case "[]"
                    frmMain.imgShape_2.Visible = True
                Case "O"
                    frmMain.imgShape_3.Visible = True
                Case Else
                    MsgBox("Displayresults, imgShape, no index")
            End Select
            .lblGrade.Text = mGrade
            frmMain.lbl_Fy.Text = mFy
        End With
        DisplaySectionData()
        ' DisplayWarnings clears the error list. On the RecalculateAll path this loses nothing,
        ' because that path reaches here only when no input error was found.
        DisplayWarnings()
        DisplayLoadCapacities()
        DisplayCodeCheckResults()
        DisplayAdditionalData()
    End Sub
    ''' <summary>
    ''' Fills the shear line and, when any load is non-zero, the interaction rows and pass/fail
    ''' flags. Every flag is hidden and every ratio label blanked first, so a layout that fills only
    ''' some rows leaves the rest empty.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()
        With frmMain 'display how sums were derived
            .lblShear_0.Text = "Shear   Fv = "
            .lblShear_1.Text = Format(mCC.FvyAllow, "##,##0.00") & "  MPa"
            .lblShear_2.Text = mCC.FvEqn
            .lblShear_3.Text = "fv / Fv = "
            .lblShear_4.Text = Format(mCC.ir10, "#0.0#")
            .lblPass_Fail_0.Visible = False 'section force passed/failed
            .lblPass_Fail_1.Visible = False 'member stress passed/failed
            .lblPass_Fail_2.Visible = False 'weak axis member  stress passed /fail
            .lblPass_Fail_3.Visible = False 'API 6.28
            .lblPass_Fail_4.Visible = False 'API 6.29
            .lblPass_Fail_5.Visible = False 'ring rI
            .lblCodeCheck_0.Text = ""   'clear the code check display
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
            .lblCodeCheck_20.Text = ""
            .lblCodeCheck_21.Text = ""
            .lblCodeCheck_22.Text = ""
            .lblCodeCheck_23.Text = ""
            .lblCodeCheck_24.Text = ""
            frmMain.lblMemberStresses_1.Text = ""
            frmMain.lblMemberStresses_2.Text = ""
            frmMain.lblMemberStresses_3.Text = ""
            frmMain.lblMemberStresses_4.Text = ""
            '...........................section force ratio................................
            If mPax <> 0 Or mMxx <> 0 Or mMyy <> 0 Or mVy <> 0 Then
                ' The section flag reflects only the shear ratio ir10. With all four loads at
                ' zero, no flags or ratios appear at all.
                PassFail(.lblPass_Fail_0, mCC.ir10)
                ' Round sections use the API layout unless mUseAPIforCHS is off. This must match
                ' the class chosen in CreateCodeCheckObject, because the API and AISC layouts
                ' combine the ir values differently.
                If mS.Shape = "O" Then  'display API 6.26 Eqn
                    If mUseAPIforCHS Then
                        DisplayAPIcodecheck()
                    Else
                        DisplayAISCcodecheck()
                    End If
                Else
                    DisplayAISCcodecheck()
                End If
                'actual stresses for member design
                frmMain.lblMemberStresses_1.Text = "fac = " & Format(mCC.FcActual, "0.00")
                frmMain.lblMemberStresses_2.Text = "fbx = " & Format(mCC.FbxActual, "0.00")
                frmMain.lblMemberStresses_3.Text = "fby = " & Format(mCC.FbyActual, "0.00")
                frmMain.lblMemberStresses_4.Text = "fv  = " & Format(mCC.FvyActual, "0.00")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Labels the equation each allowable stress came from and shows slenderness ratios. Rows 1 to
    ''' 7 are blanked first, and row 8 is written in both branches below.
    ''' </summary>
    Private Sub DisplayAdditionalData()
        With frmMain
            Dim txt As String
            .lbl_add_data_1.Text = ""
            .lbl_add_data_2.Text = ""
            .lbl_add_data_3.Text = ""
            .lbl_add_data_4.Text = ""
            .lbl_add_data_5.Text = ""
            .lbl_add_data_6.Text = ""
            .lbl_add_data_7.Text = ""
            Select Case mS.Shape
                Case "I", "["
                    If ((mS.Depth - 2 * mS.Tflange) / mS.tweb) > (1996 / Math.Sqrt(mCC.FbxAllow)) Then
                        .lbl_add_data_1.Text = "F'bx  from  " & mCC.FbxEqn
                    Else
                        .lbl_add_data_1.Text = "Fbx   from  " & mCC.FbxEqn
                    End If
                    .lbl_add_data_2.Text = "Fby   from  " & mCC.FbyEqn
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn
                Case "[]"
                    .lbl_add_data_1.Text = "Fbx  from  " & mCC.FbxEqn
                    .lbl_add_data_2.Text = "Fby  from  " & mCC.FbyEqn
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn
                Case "O"
                    .lbl_add_data_1.Text = "Fbx,y    from " & mCC.FbxEqn
                    .lbl_add_data_2.Text = ""
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn
            End Select
            If mS.Shape = "I" Or mS.Shape = "[" Then
                txt = "Lcrit = " & Format(mCC.Lcritical, "#####.#")
                .lbl_add_data_5.Text = txt
                txt = "Lb/rt = " & Format(mLb / mS.rt, "###0.0")
                .lbl_add_data_6.Text = txt
                txt = "Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0")
                .lbl_add_data_7.Text = txt
                txt = "Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0")
                .lbl_add_data_8.Text = txt
            Else
                txt = "Lb/ry = " & Format(mLb / mS.ryy, "###0.0")
                .lbl_add_data_5.Text = txt
                txt = "Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0")
                .lbl_add_data_6.Text = txt
                txt = "Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0")
                .lbl_add_data_7.Text = txt
                .lbl_add_data_8.Text = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Chooses between the hydrostatic and the plain API layout; both read their ir values from the
    ''' API check object.
    ''' </summary>
    Private Sub DisplayAPIcodecheck()
        If mApplyAPIhydro Then
            DisplayAPIhydro()
        Else
            DisplayAPI()
        End If
    End Sub
    ''' <summary>
    ''' Shows the API hydrostatic checks. In tension only the 6.26 sum is shown. In compression the
    ''' 6.27 and 6.28 rows always appear, but 6.26 and 6.29 appear only when their sums are above
    ''' zero; a non-positive sum is taken as not applicable and its flag stays hidden. The ring
    ''' ratio ir20 follows the same rule in both cases.
    ''' </summary>
    Private Sub DisplayAPIhydro()
        With frmMain
            Dim s_i As Double '  (pass/ fail)
            ' A negative mPax means tension throughout this class; zero counts as compression.
            If mPax < 0 Then
                .lblCodeCheck_0.Text = "(6.26)   hydro tension "
                s_i = (mCC.ir1 + mCC.ir2 + mCC.ir3)
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " = "
                .lblCodeCheck_4.Text = Format(s_i, "#0.00")
                PassFail(.lblPass_Fail_1, s_i)
            Else    'compressive
                s_i = mCC.ir1 + mCC.ir2 + mCC.ir3
                If s_i > 0 Then
                    .lblCodeCheck_0.Text = "(6.26)   hydro comp. (fb > fa + 0.5 fh) "
                    .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                    .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                    .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " = "
                    .lblCodeCheck_4.Text = Format(s_i, "#0.00")
                    PassFail(.lblPass_Fail_1, s_i)
                End If
                s_i = mCC.ir4 + mCC.ir5
                .lblCodeCheck_5.Text = "(6.27)"
                .lblCodeCheck_6.Text = Format(mCC.ir4, "#0.00") & " +"
                .lblCodeCheck_7.Text = Format(mCC.ir5, "#0.00")
                .lblCodeCheck_8.Text = " = "
                .lblCodeCheck_9.Text = Format(s_i, "#0.00")
                PassFail(.lblPass_Fail_2, s_i)
                s_i = mCC.ir6
                .lblCodeCheck_10.Text = "(6.28)"
                .lblCodeCheck_11.Text = ""
                .lblCodeCheck_12.Text = ""
                .lblCodeCheck_13.Text = ""
                .lblCodeCheck_14.Text = Format(s_i, "#0.00")
                PassFail(.lblPass_Fail_3, s_i)
                s_i = mCC.IR7 + mCC.IR8
                If s_i > 0 Then
                    .lblCodeCheck_15.Text = "(6.29)"
                    .lblCodeCheck_16.Text = Format(mCC.IR7, "#0.00") & " +"
                    .lblCodeCheck_17.Text = Format(mCC.IR8, "#0.00")
                    .lblCodeCheck_18.Text = "="
                    .lblCodeCheck_19.Text = Format(s_i, "#0.00")
                    PassFail(.lblPass_Fail_4, s_i)
                End If
            End If
            s_i = mCC.ir20
            If s_i > 0 Then
                .lblCodeCheck_20.Text = "(6.19) Ring I value"
                .lblCodeCheck_21.Text = "Ic /"
                .lblCodeCheck_22.Text = "I ring"
                .lblCodeCheck_23.Text = "="
                .lblCodeCheck_24.Text = Format(s_i, "#0.00")
                PassFail(.lblPass_Fail_5, s_i)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows the plain API interaction checks for a round section. In tension, 6.21 is shown with
    ''' ir3 as its total, while the flag is judged on ir1 + ir2. In compression, ir4 picks the
    ''' layout: at or below 0.15 only 6.22 is shown and flagged on ir6. Above it, both 6.21 and 6.23
    ''' are shown, flagged on ir3 and ir6.
    ''' </summary>
    Private Sub DisplayAPI()
        With frmMain
            If mPax < 0 Then
                .lblCodeCheck_0.Text = "(6.21)   tension "
                .lblCodeCheck_1.Text = Format((mCC.ir1), "#0.0#") & " +"
                .lblCodeCheck_2.Text = Format((mCC.ir2), "#0.0#")
                .lblCodeCheck_3.Text = " = "
                .lblCodeCheck_4.Text = Format((mCC.ir3), "#0.0#")
                .lblCodeCheck_5.Text = ""
                .lblCodeCheck_6.Text = ""
                .lblCodeCheck_7.Text = ""
                .lblCodeCheck_8.Text = ""
                .lblCodeCheck_9.Text = ""
                PassFail(.lblPass_Fail_1, mCC.ir1 + mCC.ir2)
            Else    'compresssion
                ' Here ir4 is fa/Fa, so 0.15 exactly takes the 6.22 branch and 0.16 takes the
                ' two-equation branch. Labels 5 to 9 are not written in the 6.22 branch and stay
                ' blank from DisplayCodeCheckResults.
                If mCC.ir4 <= 0.15 Then
                    .lblCodeCheck_0.Text = "(6.22)   fa/Fa <= 0.15"
                    .lblCodeCheck_1.Text = Format((mCC.ir4), "#0.0#") & " +"
                    .lblCodeCheck_2.Text = Format((mCC.ir5), "#0.0#")
                    .lblCodeCheck_3.Text = " = "
                    .lblCodeCheck_4.Text = Format((mCC.ir6), "#0.0#")
                    PassFail(.lblPass_Fail_1, mCC.ir6)
                Else
                    .lblCodeCheck_0.Text = "(6.21)"
                    .lblCodeCheck_1.Text = Format((mCC.ir1), "#0.0#") & " +"
                    .lblCodeCheck_2.Text = Format((mCC.ir2), "#0.0#")
                    .lblCodeCheck_3.Text = " = "
                    .lblCodeCheck_4.Text = Format((mCC.ir3), "#0.0#")
                    .lblCodeCheck_5.Text = "(6.23)"
                    .lblCodeCheck_6.Text = Format((mCC.ir4), "#0.0#") & " +"
                    .lblCodeCheck_7.Text = Format((mCC.ir5), "#0.0#")
                    .lblCodeCheck_8.Text = " = "
                    .lblCodeCheck_9.Text = Format((mCC.ir6), "#0.0#")
                    PassFail(.lblPass_Fail_1, mCC.ir3)
                    PassFail(.lblPass_Fail_2, mCC.ir6)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows the AISC interaction sums, adding the ir terms here rather than reading totals from
    ''' mCC. Tension shows H2-1 (ir1 to ir3) and the bending-only H1-2 (ir5 + ir6), each with its
    ''' own flag.
    ''' </summary>
    Private Sub DisplayAISCcodecheck()
        With frmMain
            If mPax < 0 Then    'tension
                Dim i123 As Double = (mCC.ir1 + mCC.ir2 + mCC.ir3)
                .lblCodeCheck_0.Text = "(H2-1)    tension "
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(i123, "#0.00")
                'pass/fail as per aisc bending eqn H1-2
                Dim i56 As Double = (mCC.ir5 + mCC.ir6)
                .lblCodeCheck_5.Text = "(H1-2)    Bending terms only"
                .lblCodeCheck_6.Text = " "
                .lblCodeCheck_7.Text = Format(mCC.ir5, "#0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.ir6, "#0.00") & " ="
                .lblCodeCheck_9.Text = Format(i56, "#0.00")
                PassFail(.lblPass_Fail_1, i123)
                PassFail(.lblPass_Fail_2, i56)
            Else                'compressive
                ' Compression picks H1-3 when ir4, the fa/Fa ratio, is at most 0.15. For example,
                ' ir4 = 0.12, ir5 = 0.50 and ir6 = 0.30 give 0.92, a pass. Above 0.15 the same
                ' three terms form H1-1 and ir1 to ir3 form H1-2, each flagged separately.
                If mCC.ir4 <= 0.15 Then
                    Dim csum As Double = (mCC.ir4 + mCC.ir5 + mCC.ir6)
                    .lblCodeCheck_0.Text = "(H1-3)   fa/Fa <= 0.15"
                    .lblCodeCheck_1.Text = Format(mCC.ir4, "#0.00") & " +"
                    .lblCodeCheck_2.Text = Format(mCC.ir5, "#0.00") & " +"
                    .lblCodeCheck_3.Text = Format(mCC.ir6, "#0.00") & " ="
                    .lblCodeCheck_4.Text = Format(csum, "#0.00")
                    PassFail(.lblPass_Fail_1, csum)
                Else
                    Dim bend1 As Double = (mCC.ir4 + mCC.ir5 + mCC.ir6)
                    .lblCodeCheck_0.Text = "(H1-1)  buckling"
                    .lblCodeCheck_1.Text = Format(mCC.ir4, "#0.00") & " +"
                    .lblCodeCheck_2.Text = Format(mCC.ir5, "#0.00") & " +"
                    .lblCodeCheck_3.Text = Format(mCC.ir6, "#0.00") & " ="
                    .lblCodeCheck_4.Text = Format(bend1, "#0.00")
                    Dim bend2 As Double = (mCC.ir1 + mCC.ir2 + mCC.ir3)
                    .lblCodeCheck_5.Text = "(H1-2)  yield"
                    .lblCodeCheck_6.Text = Format(mCC.ir1, "#0.00") & " +"
                    .lblCodeCheck_7.Text = Format(mCC.ir2, "#0.00") & " +"
                    .lblCodeCheck_8.Text = Format(mCC.ir3, "#0.00") & " ="
                    .lblCodeCheck_9.Text = Format(bend2, "#0.00")
                    PassFail(.lblPass_Fail_1, bend1)
                    PassFail(.lblPass_Fail_2, bend2)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows member capacities and allowable stresses from mCC. The smaller of PcxSafe and PcySafe
    ''' gets the min tag; when they are equal, neither does.
    ''' </summary>
    Private Sub DisplayLoadCapacities()
        With frmMain
            If mCC.PcxSafe < mCC.PcySafe Then
                .lblGen_23.Text = "Pc(x)min"
                .lblGen_24.Text = "Pc(y)"
            ElseIf mCC.PcySafe < mCC.PcxSafe Then
                .lblGen_23.Text = "Pc(x)"
                .lblGen_24.Text = "Pc(y)min"
            Else
                .lblGen_23.Text = "Pc(x)"
                .lblGen_24.Text = "Pc(y)"
            End If
            .lblPcxsafe.Text = Format(mCC.PcxSafe, "##,##0.00")
            .lblPcysafe.Text = Format(mCC.PcySafe, "##,##0.00")
            .lblPat.Text = Format(mCC.Ptension, "##,##0.00")
            .lblPv.Text = Format(mCC.Pvy, "##,##0.00")
            .lblMbx.Text = Format(mCC.Mbx, "##,##0.00")
            .lblMby.Text = Format(mCC.Mby, "##,##0.00")
            'end pos data
            'const data
            .lbl_res_1.Text = "Allow. bending  stresses      (MPa)"
            .lbl_res_2.Text = "Fb(x-x)"
            .lbl_res_3.Text = Format(mCC.FbxAllow, "0.0")
            .lbl_res_4.Text = "Fb(y-y)"
            .lbl_res_5.Text = Format(mCC.FbyAllow, "0.0")
            .lbl_res_6.Text = "Allowable axial stresses (MPa)"
            .lbl_res_7.Text = "Facx" 'capital letter
            .lbl_res_8.Text = Format(mCC.FcxAllow, "0.0")
            .lbl_res_9.Text = "Facy"
            .lbl_res_10.Text = Format(mCC.FcyAllow, "0.0")
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the error and warning lists. Both are cleared, then the check object's errors and
    ''' warnings are listed, then slenderness warnings are added from the stored lengths and section
    ''' radii.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim msg As New cMessage
        Dim col As New Collection
        With frmMain
            'clear any previous warnings
            DisplayListWarning(.lstWarnings, "CLEAR")
            DisplayListError(.lstErrors, "CLEAR")
            col = mCC.ErrorsCollection()
            'add any current errors - colErrors(I) is a an object that is assigned a cMessage object
            'that has been created in  cSectionProperties and written to via DeclareError procedure in that cls
            For Each msg In col
                DisplayListError(.lstErrors, msg.Message)
            Next msg
            If col.Count > 0 Then
                'report program errors, these should have no zero values
                'and no negative values for some radii
                Beep()
            End If
            col = mCC.WarningsCollection
            For Each msg In col
                DisplayListWarning(.lstWarnings, msg.Message)
            Next
            ' The limit is 200 when the axial load is zero or compressive and 300 in tension. For
            ' example, Lx = 6000 with rx = 25 gives 240, which warns under compression but not
            ' under tension.
            If mPax >= 0 Then  'axial compression
                If mLcolx / mS.rxx > 200 Then
                    DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                End If
                If mLcoly / mS.ryy > 200 Then
                    DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                End If
            ElseIf mPax < 0 Then    'tension
                If mLcolx / mS.rxx > 300 Then
                    DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                End If
                If mLcoly / mS.ryy > 300 Then
                    DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Asks for a printer, then prints or previews one calculation sheet drawn by Print_Output.
    ''' Cancelling the printer dialog ends the call with nothing printed. The IsPrintPreview
    ''' argument, not the mIsPrintPreview field, decides between preview and direct print.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As PrintDialog, ByVal dlgPrintPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim pdoc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the page-progress dialog that a PrintDocument
        ' shows by default.
        pdoc.PrintController = New System.Drawing.Printing.StandardPrintController
        Dim rslt As DialogResult = dlgPrint.ShowDialog()
        If rslt = System.Windows.Forms.DialogResult.OK Then
            pdoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, so the left margin is 0.4 in, the top 0.15 in,
            ' and the right and bottom 0.1 in.
            pdoc.DefaultPageSettings.Margins = _
                New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pdoc.OriginAtMargins = True
        Else
            pdoc = Nothing
            Exit Sub
        End If
        ' The preview dialog is modal, so the handler stays attached while the preview renders
        ' pages and is removed only after the dialog closes.
        AddHandler pdoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            With dlgPrintPreview
                .Document = pdoc
                .UseAntiAlias = True
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With
        Else
            pdoc.Print()
        End If
        RemoveHandler pdoc.PrintPage, AddressOf Print_Output
    End Sub
    ''' <summary>
    ''' Draws the whole sheet on one page, since HasMorePages is never set and everything must fit.
    ''' Each section routine takes y by reference and moves it down, so the call order below sets
    ''' the top-to-bottom order of the sheet.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        Dim y As Single

        ' If the shared header routine reports failure, nothing else is drawn on the page.
        If Not General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Exit Sub
        y = 180  '3.5cm * 72 / 1.394
        ' The printable width is split into ten equal columns, X0 to X90, and each print routine
        ' rebuilds the same grid so their columns line up. For example, a margin area 750 wide
        ' gives deltaX = 75, so X30 sits 225 right of the margin.
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString(mCC.title, f10b, Brushes.Black, X0, y)
        e.Graphics.DrawString("(ver " & frmMain.AppVersion & ")", f10b, Brushes.Black, X70, y)
        y += lineHeight
        PrintDesignLoads(e, y)
        PrintSection(e, y)
        PrintStresses(e, y)
        'code check unity sums
        e.Graphics.DrawString("Code check results", f10b, Brushes.Black, X0, y)
        y += lineHeight
        PrintCodecheckInteractionRatios(e, y)
        y += lineHeight
        e.Graphics.DrawString(General1.Footer1, f10, Brushes.Black, X0, y)
        y += lineHeight
        e.Graphics.DrawString(General1.Footer2, f10, Brushes.Black, X0, y)
        y += lineHeight
        e.Graphics.DrawString(General1.Footer3, f10, Brushes.Black, X0, y)
    End Sub
    ''' <summary>
    ''' Prints the allowable stresses with the equation each came from, then the moment capacities
    ''' and the actual stresses. For the API hydrostatic case it also prints the hoop stress and
    ''' ring data. I, channel and box shapes list Fbx and Fby; any other shape gets a single Fb row
    ''' taken from FbxAllow.
    ''' </summary>
    Private Sub PrintStresses(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Allowable stresses   (MPa)", f10b, Brushes.Black, X0, y)
        y = y + lineHeight
        e.Graphics.DrawString("Allowable stress factor = " & Format(mAllowSF, "#0.00"), f10, Brushes.Black, X0, y)
        y = y + lineHeight
        Select Case mS.Shape
            Case "I", "[", "[]"
                e.Graphics.DrawString(" Fbx = " & Format(mCC.FbxAllow, "###.0"), f10, Brushes.Black, X0, y)
                e.Graphics.DrawString(mCC.FbxEqn, f10, Brushes.Black, X30, y)
                y = y + lineHeight
                e.Graphics.DrawString(" Fby = " & Format(mCC.FbyAllow, "###.0"), f10, Brushes.Black, X0, y)
                e.Graphics.DrawString(mCC.FbyEqn, f10, Brushes.Black, X30, y)
                y = y + lineHeight
            Case Else   'eg"o"
                e.Graphics.DrawString(" Fb = " & Format(mCC.FbxAllow, "###.0"), f10, Brushes.Black, X0, y)
                e.Graphics.DrawString(mCC.FbxEqn, f10, Brushes.Black, X30, y)
                y = y + lineHeight
        End Select
        e.Graphics.DrawString(" Facx = " & Format(mCC.FcxAllow, "##0.0"), f10, Brushes.Black, X0, y)
        e.Graphics.DrawString(mCC.FcxEqn, f10, Brushes.Black, X30, y)
        e.Graphics.DrawString("Facy = " & Format(mCC.FcyAllow, "##0.0"), f10, Brushes.Black, X50, y)
        e.Graphics.DrawString(mCC.FcyEqn, f10, Brushes.Black, X70, y)
        y = y + lineHeight
        e.Graphics.DrawString(" Fv(y)= " & Format(mCC.FvyAllow, "##0.0"), f10, Brushes.Black, X0, y)
        e.Graphics.DrawString(mCC.FvEqn, f10, Brushes.Black, X30, y)
        y = y + lineHeight
        ' The stiffener line is skipped for round sections, but y still advances below, which
        ' leaves a blank line. A spacing of 0 prints as an unstiffened web.
        If mS.Shape <> "O" Then
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString(" Web unstiffened", f10, Brushes.Black, X0, y)
            Else
                e.Graphics.DrawString(" Web stiffeners at " & mS.WebStiffenerCentres & "mm centres", f10, Brushes.Black, X0, y)
            End If
        End If
        y = y + lineHeight
        e.Graphics.DrawString(" Mb(x-x) = " & Format(mCC.Mbx, "###,###,###"), f10, Brushes.Black, X0, y)
        e.Graphics.DrawString("Mb(y-y) = " & Format(mCC.Mby, "##,###,### "), f10, Brushes.Black, X30, y)
        e.Graphics.DrawString("kN-m", f10, Brushes.Black, X50, y)
        y = y + 2 * lineHeight
        e.Graphics.DrawString("Actual stresses  (MPa)", f10b, Brushes.Black, X0, y)
        y = y + lineHeight
        e.Graphics.DrawString("fac= " & Format(mCC.FcActual, "0.00"), f10, Brushes.Black, X30, y)
        e.Graphics.DrawString("fbx= " & Format(mCC.FbxActual, "0.00"), f10, Brushes.Black, X50, y)
        e.Graphics.DrawString("fby= " & Format(mCC.FbyActual, "0.00"), f10, Brushes.Black, X70, y)
        y = y + lineHeight
        ' The hydrostatic block appears only when all three conditions hold. This matches the
        ' route chosen in CreateCodeCheckObject and PrintCodecheckInteractionRatios.
        If mS.Shape = "O" And mUseAPIforCHS And mApplyAPIhydro Then
            e.Graphics.DrawString("  fh = " & Format(mCC.FhActual, "##0.0"), f10, Brushes.Black, X0, y)
            y += lineHeight
            PrintHydroRing(e, y)
        End If
        y += lineHeight
    End Sub
    ''' <summary>
    ''' Prints effective lengths, the section description with grade and Fy, and the section's
    ''' sizes, properties and slenderness ratios. Round sections print diameter, wall and D/t; other
    ''' shapes print flange and web sizes.
    ''' </summary>
    Private Sub PrintSection(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Effective lengths    (mm)", f10b, Brushes.Black, X0, y)
        y = y + lineHeight
        e.Graphics.DrawString(" Lb = " & mLb, f10, Brushes.Black, X0, y)
        e.Graphics.DrawString("Lx = " & mLcolx, f10, Brushes.Black, X20, y)
        e.Graphics.DrawString("Ly = " & mLcoly, f10, Brushes.Black, X40, y)
        y = y + 2 * lineHeight
        e.Graphics.DrawString("Section  ", f10b, Brushes.Black, X0, y)
        ' With a user Fy no grade is printed, and Fy moves into the column the grade would use.
        If mIsUserFy = True Then
            e.Graphics.DrawString(mS.UserDescription, f10, Brushes.Black, X20, y)
            e.Graphics.DrawString("Fy =" & mFy & " MPa", f10, Brushes.Black, X40, y)
        Else
            e.Graphics.DrawString(mS.UserDescription, f10, Brushes.Black, X20, y)
            e.Graphics.DrawString("Grade : " & mGrade, f10, Brushes.Black, X40, y)
            e.Graphics.DrawString("Fy =" & mFy & " MPa", f10, Brushes.Black, X60, y)
        End If
        y = y + lineHeight
        e.Graphics.DrawString("Section data", f10, Brushes.Black, X0, y)
        y = y + lineHeight
        If mS.Shape = "O" Then
            e.Graphics.DrawString(" Dia  = " & mS.Depth, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb, f10, Brushes.Black, X30, y)
            e.Graphics.DrawString("D / t = " & Format(mS.Depth / mS.tweb, "####.#"), f10, Brushes.Black, X50, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", f10, Brushes.Black, X0, y)
            ' Mass per metre is Area divided by 1,000,000 and multiplied by 7850. For example, an
            ' area of 12,000 gives 94.2, printed as 94.
            e.Graphics.DrawString("w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m", f10, Brushes.Black, X40, y)
            y = y + lineHeight
            e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###") & "  mm^3", f10, Brushes.Black, X30, y)
            y = y + lineHeight
        Else  'not round hollow
            e.Graphics.DrawString(" D = " & mS.Depth, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("Bf = " & mS.Bflange, f10, Brushes.Black, X20, y)
            e.Graphics.DrawString("Tf = " & mS.Tflange, f10, Brushes.Black, X40, y)
            e.Graphics.DrawString("tw = " & mS.tweb, f10, Brushes.Black, X60, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m", f10, Brushes.Black, X40, y)
            y = y + lineHeight
            e.Graphics.DrawString(" rx   = " & Format(mS.rxx, "###0.0 "), f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 "), f10, Brushes.Black, X20, y)
        End If
        If mS.Shape = "I" Then
            e.Graphics.DrawString("rt = " & Format(mS.rt, "0.0 "), f10, Brushes.Black, X40, y)
            If frmMain.optRT_F1_3.Checked Then
                e.Graphics.DrawString("F1.3  mm", f10, Brushes.Black, X60, y)
            Else
                e.Graphics.DrawString("(C-F1-1) mm", f10, Brushes.Black, X60, y)
            End If
        ElseIf mS.Shape = "[" Then
            e.Graphics.DrawString("rt = " & Format(mS.rt, "###0.0 "), f10, Brushes.Black, X40, y)
            e.Graphics.DrawString("mm", f10, Brushes.Black, X50, y)
        ElseIf mS.Shape = "[]" Then
            e.Graphics.DrawString("mm", f10, Brushes.Black, X30, y)
        End If
        y = y + lineHeight
        ' Round sections already printed a combined modulus above, so the separate x and y rows
        ' and the slenderness line apply to other shapes only.
        If mS.Shape <> "O" Then
            e.Graphics.DrawString(" Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & "  mm^3", f10, Brushes.Black, X40, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), f10, Brushes.Black, X20, y)
            If mS.Shape = "I" Or mS.Shape = "[" Then
                e.Graphics.DrawString("Lb/rt = " & Format(mLb / mS.rt, "###0.0"), f10, Brushes.Black, X40, y)
                e.Graphics.DrawString("Lcrit = " & Format(mCC.Lcritical, "0.0"), f10, Brushes.Black, X60, y)
            End If
        End If
        y = y + 2 * lineHeight
    End Sub
    ''' <summary>
    ''' Prints the applied loads with unit labels chosen by mLoadUnits, plus the wave and depth
    ''' inputs and the design head for the API hydrostatic case. Any value other than "UK" gets the
    ''' US labels.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim lenUnit, linUnit, momUnit As String
        If mLoadUnits = "UK" Then   'linear loads kN/m, moments kN-m
            lenUnit = "m"
            linUnit = "kN"
            momUnit = "kN-m"
        Else
            lenUnit = "ft"
            linUnit = "kip"
            momUnit = "kip-in"
        End If
        y = y + lineHeight
        e.Graphics.DrawString("Applied loads ", f10b, Brushes.Black, X0, y)
        y = y + lineHeight
        e.Graphics.DrawString(linUnit, f10, Brushes.Black, X20, y)
        e.Graphics.DrawString(momUnit, f10, Brushes.Black, X60, y)

        y = y + lineHeight
        e.Graphics.DrawString("Axial load (Fx)  = " & Format(mPax, "##,##0.00"), f10, Brushes.Black, X0, y)
        e.Graphics.DrawString("Moment x-x (Mx) = " & Format(mMxx, "##,##0.00"), f10, Brushes.Black, X40, y)
        y = y + lineHeight
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVy, "##,##0.00"), f10, Brushes.Black, X0, y)
        Else
            e.Graphics.DrawString("Shear load (Vuy) = " & Format(mVy, "##,##0.00"), f10, Brushes.Black, X0, y)
        End If
        e.Graphics.DrawString("Moment y-y (My) = " & Format(mMyy, "##,##0.00"), f10, Brushes.Black, X40, y)

        y = y + lineHeight
        ' Hydro lengths are printed as entered, before the mcvLhyd scaling; the design head comes
        ' back from mCC.
        If mS.Shape = "O" And mUseAPIforCHS And mApplyAPIhydro Then
            y = y + lineHeight
            e.Graphics.DrawString("Still water depth = " & mSWD & lenUnit, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("Depth to member = " & mMemberDepth & lenUnit, f10, Brushes.Black, X30, y)   '( y +ve from water surface to water surface)
            y = y + lineHeight
            e.Graphics.DrawString("Wave height = " & mWaveH & lenUnit, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("wave length = " & mWaveL & lenUnit, f10, Brushes.Black, X30, y)
            ' compressive capacity of member assumes yield at the design head
            y = y + lineHeight
            e.Graphics.DrawString("Design head = " & Format((mCC.Headz), "###0.0") & lenUnit, f10, Brushes.Black, X0, y)
            y += lineHeight
        End If
        y += lineHeight
    End Sub
    ''' <summary>
    ''' Prints the interaction equations for the chosen route, then the shear ratio and the overall
    ''' verdict. The chosen routine fills the local sums by reference.
    ''' </summary>
    Public Sub PrintCodecheckInteractionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' These locals start at zero, and each routine fills only the sums it computes. Any sum
        ' left unset stays 0 and passes; for instance, the AISC H1-3 branch sets only sum2.
        Dim ir1 As Double = 0
        Dim ir2 As Double = 0
        Dim ir3 As Double = 0
        Dim ir4 As Double = 0
        ' This branch choice mirrors CreateCodeCheckObject and DisplayCodeCheckResults, so the
        ' printed equations match the ir values mCC produced.
        If mS.Shape = "O" Then
            If mUseAPIforCHS Then
                If mApplyAPIhydro Then
                    PrintAPIhydro(e, y, ir1, ir2, ir3, ir4)
                Else
                    PrintAPIcodecheck(e, y, ir1, ir2)
                End If
            Else
                PrintAISCcodecheck(e, y, ir1, ir2)
            End If
        Else
            PrintAISCcodecheck(e, y, ir1, ir2)
        End If
        y += lineHeight
        e.Graphics.DrawString(" Shear (y)::          fv / Fv   = " & Format(mCC.ir10, "#0.00"), f10, Brushes.Black, X0, y)
        y = y + 2 * lineHeight
        ' The verdict uses all four sums and the shear ratio. A ratio of exactly 1.0 passes.
        If ir1 <= 1 And ir2 <= 1 And ir3 <= 1 And ir4 <= 1 And mCC.ir10 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, f10b, Brushes.Black, X30, y)
        Else
            e.Graphics.DrawString("Section fails", f10b, Brushes.Black, X30, y)
        End If
        y = y + 2 * lineHeight
    End Sub
    ''' <summary>
    ''' Prints the AISC equations and returns totals through sum1 and sum2. Tension returns H2-1 in
    ''' sum1. Compression returns H1-3 or H1-1 in sum2 and, when fa/Fa is above 0.15, H1-2 in sum1.
    ''' </summary>
    Private Sub PrintAISCcodecheck(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        If mPax < 0 Then
            e.Graphics.DrawString("  Cb = " & mCb, f10, Brushes.Black, X0, y)
            y += lineHeight
            sum1 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
            e.Graphics.DrawString(" (H2-1)    tension ", f10, Brushes.Black, X0, y)
            y += lineHeight
            Dim str As String = " fa/Ft + fbx/Fbx + fby/Fby = " & Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            y += 2 * lineHeight
            e.Graphics.DrawString(" (H1-2)  bending terms only", f10, Brushes.Black, X0, y) : y += lineHeight
            ' The bending-only H1-2 total is printed but not returned, so the printed tension
            ' verdict rests on sum1 and the shear ratio.
            str = " fbx/Fbx + fby/Fby = " & Format(mCC.ir5, "#0.00") & " + " & Format(mCC.ir6, "#0.00") & " = " & Format(mCC.ir5 + mCC.ir6, "#0.00")
            e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            y += lineHeight
        Else
            e.Graphics.DrawString(" Cm(x) =" & mCmx & "     Cm(y) =" & mCmy & "     Cb =" & mCb, f10, Brushes.Black, X0, y)
            y += lineHeight
            If mCC.ir4 <= 0.15 Then
                sum2 = (mCC.ir4 + mCC.ir5 + mCC.ir6)
                e.Graphics.DrawString(" (H1-3)   fa/Fa <= 0.15", f10, Brushes.Black, X0, y)
                y += lineHeight
                Dim str As String = " fa/Fa" & "   + fbx/Fbx + fby/Fby = " & Format(mCC.ir4, "#0.00") & " +" & " " & Format(mCC.ir5, "#0.00") & " + " & Format(mCC.ir6, "#0.00") & " = " & Format(sum2, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            Else
                sum2 = (mCC.ir4 + mCC.ir5 + mCC.ir6)
                e.Graphics.DrawString(" (H1-1)  buckling", f10, Brushes.Black, X0, y) : y += lineHeight
                e.Graphics.DrawString(" fa/Fa + Cmx.fbx/[(magn.)Fbx] + ", f10, Brushes.Black, X0, y)
                y += lineHeight
                e.Graphics.DrawString("Cmy.fby/[(magn.)Fby] ", f10, Brushes.Black, X0, y)
                y += lineHeight
                Dim str As String = Format(mCC.ir4, "#0.00") & " + " & Format(mCC.ir5, "#0.00") & " + " & Format(mCC.ir6, "#0.00") & " = " & Format(sum2, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
                y = y + 2 * lineHeight
                sum1 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
                e.Graphics.DrawString(" (H1-2)  yield", f10, Brushes.Black, X0, y) : y += lineHeight
                e.Graphics.DrawString(" fa/0.6*Fy + fbx/Fbx + fby/Fby ", f10, Brushes.Black, X0, y)
                y += lineHeight
                str = Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            End If
        End If
        y = y + lineHeight
    End Sub

    ''' <summary>
    ''' Prints the API equations 6.21 to 6.23 for a round section, adding the ir terms here. Tension
    ''' returns 6.21 in sum1. Compression returns 6.22 in sum2 when fa/Fa is at most 0.15, otherwise
    ''' 6.21 in sum1 and 6.23 in sum2.
    ''' </summary>
    Private Sub PrintAPIcodecheck(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        If mPax < 0 Then
            sum1 = (mCC.ir1 + mCC.ir2)
            e.Graphics.DrawString(" (6.21)    tension ", f10, Brushes.Black, X0, y)
            y += lineHeight
            Dim str As String = " fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb = " & Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
        Else
            e.Graphics.DrawString(" Cm(x) = " & mCmx & "     " & "Cm(y) = " & mCmy, f10, Brushes.Black, X0, y)
            y += lineHeight
            If mCC.ir4 <= 0.15 Then
                sum2 = (mCC.ir4 + mCC.ir5)
                e.Graphics.DrawString(" (6.22)      fa/Fa <= 0.15", f10, Brushes.Black, X0, y)
                y += lineHeight
                Dim str As String = " fa/Fa + [fbx^2 + fby^2]^0.5 / Fb = " & Format(mCC.ir4, "#0.00") & " + " & Format(mCC.ir5, "#0.00") & " = " & Format(sum2, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            Else
                sum1 = (mCC.ir1 + mCC.ir2)
                e.Graphics.DrawString(" (6.21)", f10, Brushes.Black, X0, y)
                y += lineHeight
                e.Graphics.DrawString(" fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb ", f10, Brushes.Black, X0, y)
                y += lineHeight
                Dim str As String = " " & Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " = " & Format(sum1, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)

                y = y + 2 * lineHeight
                sum2 = (mCC.ir4 + mCC.ir5)
                e.Graphics.DrawString(" (6.23)", f10, Brushes.Black, X0, y)
                y += lineHeight
                str = " fa/Fa + {[Cmx.fbx/(magn.)]^2 + [Cmy.fby/[(magn.)]^2}^0.5 /Fb "
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
                y += lineHeight
                str = " " & Format(mCC.ir4, "#0.00") & " + " & Format(mCC.ir5, "#0.00") & " = " & Format(sum2, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            End If

        End If
        y = y + lineHeight
    End Sub
    ''' <summary>
    ''' Runs a full check from the stored inputs. Input errors are gathered first and Fy is fixed.
    ''' Only if nothing failed is a new check object built, run and displayed. On failure the
    ''' previous mCC and the earlier results on screen are left unchanged.
    ''' </summary>
    Public Sub RecalculateAll()
        Dim errorInInputData As Boolean
        Dim yield As cSteelYield

        DisplayListError(frmMain.lstErrors, "CLEAR")
        ' CheckInputData clears the error list itself, so the Fy error below must be added after
        ' this call or it would be wiped.
        CheckInputData(errorInInputData)
        ' Without a user Fy, the grade lookup needs the controlling thickness in inches: wall
        ' thickness for round sections, flange thickness otherwise. For example, a 20 mm flange is
        ' passed as 20 / 25.4, about 0.787.
        If Not mIsUserFy Then
            yield = New cSteelYield
            yield.Grade = mGrade
            Select Case mS.Shape
                Case "O"
                    yield.thickness = mS.tweb
                Case Else
                    yield.thickness = mS.Tflange
            End Select
            If mS.Units <> "inch" Then
                yield.thickness = yield.thickness / 25.4
            End If
            mFy = yield.FyBS4360()
        ElseIf mFy <= 115 Or mFy > 1000 Then
            DisplayListError(frmMain.lstErrors, "Fy is <115 MPa  or > 1000")
            errorInInputData = True
        End If
        If errorInInputData Then Exit Sub
        ' CreateCodeCheckObject leaves mS in inches. For UK loads it is returned to millimetres
        ' below; for US loads it stays in inches for display and printing.
        CreateCodeCheckObject()
        mCC.Codecheck()
        frmMain.FbxAllow = mCC.FbxAllow
        frmMain.Fyield = mFy
        If mLoadUnits = "UK" Then 'convert the section back to metric units
            mS.ConvertUnits("in_mm")
            mS.Units = "mm"
        End If
        DisplayResults()
    End Sub
    ''' <summary>
    ''' Validates the stored inputs, lists each problem, and returns DataError = True if any is
    ''' found. Every rule is tested, so several errors can be listed at once, and a beep marks a
    ''' failed check.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)
        DataError = False
        DisplayListError(frmMain.lstErrors, "CLEAR")
        ' Accepted ranges: an allowable stress factor of at least 1.0, Cb above 0 and at most 2.3,
        ' and Cmx and Cmy above 0 and at most 1. An exact 0 is rejected in each case.
        If mAllowSF < 1.0 Then
            DisplayListError(frmMain.lstErrors, "allowable stress factor < 1")
            DataError = True
        End If
        'Cb check
        If mCb <= 0 Or mCb > 2.3 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0   or > 2.3")
            DataError = True
        End If
        'cmx, cmy
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1 Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If
        ' A round section with D/t above 300 also sets frmMain.HaveInvalidData; this routine never
        ' clears that flag.
        If mS.Shape = "O" Then
            If (mS.Depth / mS.tweb) > 300 Then
                DisplayListError(frmMain.lstErrors, "D/t > 300. Change section dimensions.")
                DataError = True
                frmMain.HaveInvalidData = True
            End If
        End If
        ' The hydro-data flag is required only when the round section takes the API route with the
        ' hydrostatic check on.
        If mS.Shape = "O" And mUseAPIforCHS Then
            If mApplyAPIhydro Then
                If Not mHaveHydroData Then
                    DisplayListError(frmMain.lstErrors, "Hydro data not loaded")
                    DataError = True
                End If
            End If
        End If
        If DataError Then Beep()
    End Sub
    ''' <summary>
    ''' Reads a file in the SaveInputData layout and puts its values back. The first eleven data
    ''' lines go to txtInput_0 to txtInput_10 in order, and later lines set mFy. Each value is taken
    ''' from character 10 onward, up to 20 characters.
    ''' </summary>
    Public Sub RestoreInputData(ByVal fname As String)
        Dim fnum As Short
        Dim rec As String
        Dim count As Short
        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Input)
        count = 0
        ' The Finally closes the file even when CDbl fails on a non-numeric field; the exception
        ' still reaches the caller.
        Try
        Do
            ' Lines starting with * are skipped before each value is read. An empty line is not
            ' skipped, so it is parsed as data and CDbl fails on its empty value field.
            Do
                'find the next input line
                rec = LineInput(fnum)
            Loop While Left(rec, 1) = "*"
            ' count stops growing at 11, so every data line after the eleventh overwrites mFy and
            ' the last one read is kept; in a saved file that is the Fy line.
            If count <= 10 Then 'reading contents of the input textboxes
                Select Case count
                    Case 0
                        ' For example, in the saved line "Cb     = 1.5" the name and padding fill
                        ' nine characters, so Mid from 10 returns "1.5". The value passes through
                        ' CDbl, so "1.50" would come back as "1.5" in the textbox.
                        frmMain.txtInput_0.Text = CDbl(Mid(rec, 10, 20))
                    Case 1
                        frmMain.txtInput_1.Text = CDbl(Mid(rec, 10, 20))
                    Case 2
                        frmMain.txtInput_2.Text = CDbl(Mid(rec, 10, 20))
                    Case 3
                        frmMain.txtInput_3.Text = CDbl(Mid(rec, 10, 20))
                    Case 4
                        frmMain.txtInput_4.Text = CDbl(Mid(rec, 10, 20))
                    Case 5
                        frmMain.txtInput_5.Text = CDbl(Mid(rec, 10, 20))
                    Case 6
                        frmMain.txtInput_6.Text = CDbl(Mid(rec, 10, 20))
                    Case 7
                        frmMain.txtInput_7.Text = CDbl(Mid(rec, 10, 20))
                    Case 8
                        frmMain.txtInput_8.Text = CDbl(Mid(rec, 10, 20))
                    Case 9
                        frmMain.txtInput_9.Text = CDbl(Mid(rec, 10, 20))
                    Case 10
                        frmMain.txtInput_10.Text = CDbl(Mid(rec, 10, 20))
                End Select
                count += 1
            Else    'reading yield stress
                If count = 11 Then mFy = CDbl(Mid(rec, 10, 20))
            End If
        Loop While Not EOF(fnum)
        Finally
            FileClose(fnum)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current inputs in the layout RestoreInputData expects: two comment lines, seven
    ''' member inputs, a comment line, four loads and Fy. Each name is padded so its value starts at
    ''' character 10; changing the padding or the order breaks restoring.
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)
        Dim fnum As Short
        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Output)
        PrintLine(fnum, "* file = " & fname)
        PrintLine(fnum, "* data ")
        PrintLine(fnum, "Cb     = " & mCb)
        PrintLine(fnum, "Cmx    = " & mCmx)
        PrintLine(fnum, "Cmy    = " & mCmy)
        PrintLine(fnum, "Lb     = " & mLb)
        PrintLine(fnum, "Lx     = " & mLcolx)
        PrintLine(fnum, "Ly     = " & mLcoly)
        PrintLine(fnum, "ASF    = " & mAllowSF)
        PrintLine(fnum, "* loads ")
        PrintLine(fnum, "Fx     = " & mPax)
        PrintLine(fnum, "Mx     = " & mMxx)
        PrintLine(fnum, "My     = " & mMyy)
        PrintLine(fnum, "V      = " & mVy)
        ' Fy is written whether it was typed or found from the grade, and it is read back into mFy
        ' rather than into a textbox.
        PrintLine(fnum, "Fy     = " & mFy)                  'yield
        FileClose(fnum)
    End Sub
    ''' <summary>
    ''' Sets mFy from a steel grade and a thickness band, comparing the thickness in the units mS
    ''' currently holds. Flange thickness is used for I, channel and box shapes, and wall thickness
    ''' for round ones. Each band includes its upper bound, so grade 50 gives 355 at exactly 16 and
    ''' 345 at 20.
    ''' </summary>
    Private Sub Set_Fynu(ByRef Grade As String)
        ''Get Fy for BS56cl.2.3.2 based on section thickness,user tensile strength and selected design strength
        ''SHS data from flat plate data Bs EN 10025
        ''RHS data from strip data BS EN10025 and BS EN10210-1
        Dim th As Object
        Select Case mS.Shape
            Case "I", "[", "[]"
                th = mS.Tflange
                ' Grade must convert with CDbl; a grade other than 43, 50 or 55 leaves mFy
                ' unchanged.
                If CDbl(Grade) = 43 Then
                    If th <= 16 Then
                        mFy = 275
                    ElseIf th > 16 And th <= 40 Then
                        mFy = 265
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 255
                    ElseIf th > 63 And th <= 80 Then
                        mFy = 245
                    ElseIf th > 80 Then
                        mFy = 235
                    End If
                End If
                If CDbl(Grade) = 50 Then
                    If th <= 16 Then
                        mFy = 355
                    ElseIf th > 16 And th <= 40 Then
                        mFy = 345
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 340
                    ElseIf th > 63 Then
                        mFy = 325
                    End If
                End If
                If CDbl(Grade) = 55 Then
                    If th <= 16 Then
                        mFy = 450
                    ElseIf th > 16 And th <= 25 Then
                        mFy = 430
                    ElseIf th > 25 And th <= 40 Then
                        mFy = 415
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 400
                    ElseIf th > 63 Then
                        mFy = 400
                    End If
                End If
            Case "O"
                th = mS.tweb
                If CDbl(Grade) = 43 Then
                    If th <= 16 Then
                        mFy = 275
                    ElseIf th > 16 And th <= 40 Then
                        mFy = 265
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 255
                    ElseIf th > 63 And th <= 80 Then
                        mFy = 245
                    ElseIf th > 80 Then
                        mFy = 235
                    End If
                End If
                If CDbl(Grade) = 50 Then
                    If th <= 16 Then
                        mFy = 355
                    ElseIf th > 16 And th <= 40 Then
                        mFy = 345
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 340
                    ElseIf th > 63 Then
                        mFy = 325
                    End If
                End If
                If CDbl(Grade) = 55 Then
                    If th <= 16 Then
                        mFy = 450
                    ElseIf th > 16 And th <= 25 Then
                        mFy = 430
                    ElseIf th > 25 And th <= 40 Then
                        mFy = 415
                    ElseIf th > 40 And th <= 63 Then
                        mFy = 400
                    ElseIf th > 63 Then
                        mFy = 400
                    End If
                End If
            ' An unknown shape shows a message, and End then stops the whole application.
            Case Else
                MsgBox("Fall through in Set_Fy", MsgBoxStyle.OkOnly, "ERROR")
                End
        End Select
    End Sub
    ''' <summary>
    ''' Main entry for a new check: it stores every input, chooses unit factors and recalculates at
    ''' once. Hydro and CHS options must be set through their properties before this call, because
    ''' RecalculateAll uses them straight away.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, _
                        ByVal IsUserFy As Boolean, _
                        ByVal Fy As Double, _
                        ByVal Grade As String, _
                        ByVal Cb As Double, _
                        ByVal Cmx As Double, _
                        ByVal Cmy As Double, _
                        ByVal AllowableSF As Double, _
                        ByVal Lb As Double, _
                        ByVal Lcolmajor As Double, _
                        ByVal Lcolminor As Double, _
                        ByVal Pax As Double, _
                        ByVal Mxx As Double, _
                        ByVal Myy As Double, _
                        ByVal Vy As Double, _
                        ByRef InputUnits As String)
        ' This stored section is the one CreateCodeCheckObject and RecalculateAll later convert
        ' between millimetres and inches.
        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCb = Cb
        mCmx = Cmx
        mCmy = Cmy
        mAllowSF = AllowableSF
        mLb = Lb
        mLcolx = Lcolmajor
        mLcoly = Lcolminor
        mPax = Pax
        mMxx = Mxx
        mMyy = Myy
        mVy = Vy
        'UK = "m,kN,kn-m" = Length,shear,moment
        'USA = "ft,kip,kip-in  or kip-ft" = length,force,moment
        mLoadUnits = InputUnits
        ' Factors must be set before RecalculateAll, which scales the inputs by them in
        ' CreateCodeCheckObject.
        GetInputLoadFactors()
        RecalculateAll()
    End Sub
    ''' <summary>
    ''' Sets the multipliers that turn input values into the inch and kip values the check uses. US
    ''' input needs no change except the hydro lengths, printed as feet, which are multiplied by 12.
    ''' Any mLoadUnits value other than "US" or "UK" leaves the factors as they were.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim cu As New cCodeUnitConvert
        Select Case mLoadUnits
            Case "US"   'no conversion reqd
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
                mcvLhyd = 12
            Case "UK"
                'length
                mcvL = cu.mm_inch
                'area
                mcvA = cu.mm2_inch2
                'axial load
                mcvP = cu.kN_kip
                'yield stress
                mcvF = cu.MPa_ksi
                mcvM = cu.kNm_kipin
                mcvLhyd = cu.metre_inch
        End Select
    End Sub
    ''' <summary>
    ''' Builds a fresh check object and loads it with the inputs. Round sections use cApiWsdUnits
    ''' when mUseAPIforCHS is set; every other case uses cAiscWSDUnits. The section is switched to
    ''' inches first. Lengths, forces, moments and Fy are then scaled by the unit factors, while Cb,
    ''' Cm and the stress factor pass unscaled.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        'create the code check object using the data supplied
        With mS
            If .Shape = "O" Then    'code check will require  diameter mS.D, mS.t      
                If mUseAPIforCHS Then
                    mCC = New cApiWsdUnits
                Else
                    mCC = New cAiscWSDUnits
                End If
            Else
                mCC = New cAiscWSDUnits
            End If
            'make sure the section is in imperial units
            If .Units <> "inch" Then 'convert the section to Imperial units
                ' Both the geometry and the Units text change, so RecalculateAll's later Units
                ' test sees inches.
                .ConvertUnits("mm_in")
                .Units = "inch"
            End If
            'pass the section to the code check object
            With mCC
                .Section = mS
                'assign values as per United States usage (inch and kip)
                .Lb = mLb * mcvL
                .Lcolx = mLcolx * mcvL
                .Lcoly = mLcoly * mcvL
                .Cb = mCb
                .Cmx = mCmx
                .Cmy = mCmy
                'pass in yield and max load
                .Fy = mFy * mcvF
                ' Shear is scaled with the axial-load factor mcvP, as a force.
                .Pax = mPax * mcvP
                .Mxx = mMxx * mcvM
                .Myy = mMyy * mcvM
                .Vy = mVy * mcvP
                .AllowableSF = mAllowSF
                .InputUnits = mLoadUnits
                ' Hydro and ring values are set only on the API object; the AISC object never
                ' receives them.
                If mS.Shape = "O" Then    'circular hollow section
                    If mUseAPIforCHS Then
                        .ApplyAPIhydrostatic = mApplyAPIhydro
                        .WaveLength = mWaveL * mcvLhyd
                        .WaveHeight = mWaveH * mcvLhyd
                        .StillWaterDepth = mSWD * mcvLhyd
                        .MemberDepth = mMemberDepth * mcvLhyd
                        .RingSpacing = mRingSpacing * mcvL
                        .RingType = mRingType
                        ' Ring sizes are passed only when positive, so a zero or negative entry
                        ' leaves that property unset here.
                        If Val(CStr(mRingtw)) > 0 Then
                            .RingWebT = mRingtw * mcvL
                        End If
                        If Val(CStr(mRingWebD)) > 0 Then
                            .RingWebD = mRingWebD * mcvL
                        End If
                        If Val(CStr(mRingTf)) > 0 Then
                            .RingFlangeT = mRingTf * mcvL
                        End If
                        If Val(CStr(mRingBf)) > 0 Then
                            .RingFlangeB = mRingBf * mcvL
                        End If
                        .AddHydrostaticEndForce = mAddHydroEndForce
                    End If
                End If
            End With
        End With
    End Sub
    Private Sub DisplaySectionData()
        Dim txt, fmt1 As String
        With frmMain
            'this info displayed on left fixed column  - reset labels to blank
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
            .lblsection.Text = mS.ID
            fmt1 = "00.00E+00"
            If mS.Shape = "O" Then
                txt = "D = " & mS.Depth
                .Lbl_sec_data_1.Text = txt
                txt = "t = " & mS.tweb
                .Lbl_sec_data_2.Text = txt
                txt = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00")
                .Lbl_sec_data_3.Text = txt
            Else
                txt = "D = " & mS.Depth
                .Lbl_sec_data_1.Text = txt
                txt = "B = " & mS.Bflange
                .Lbl_sec_data_2.Text = txt
                txt = "T = " & mS.Tflange
                .Lbl_sec_data_3.Text = txt
                txt = "tw = " & mS.tweb
                .Lbl_sec_data_4.Text = txt
            End If
            txt = "Area = " & Format(mS.Area, fmt1)
            .Lbl_sec_data_5.Text = txt
            txt = "Ix = " & Format(mS.Ixx, fmt1)
            .Lbl_sec_data_6.Text = txt
            txt = "Iy = " & Format(mS.Iyy, fmt1)
            .Lbl_sec_data_7.Text = txt
            If mS.Shape = "I" Or mS.Shape = "[" Then
                txt = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = txt
                txt = "rt = " & Format(mS.rt, "####.## ")
                .Lbl_sec_data_10.Text = txt
            Else
                txt = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = txt
            End If
            ' Uses the same mass-per-metre rule as the printout, but with one decimal; an area of
            ' 12,000 shows 94.2.
            txt = "section weight = " & Format((mS.Area * 7850 / 1000000), "######.0") & " kg/m"
            .Lbl_sec_data_13.Text = txt
            txt = Format(mS.Zxx, fmt1)
            .Lbl_sec_data_11.Text = txt
            txt = Format(mS.Zyy, fmt1)
            .Lbl_sec_data_12.Text = txt
            txt = Format(mS.Sxx, fmt1)
            .Lbl_sec_data_14.Text = txt
            txt = Format(mS.Syy, fmt1)
            .Lbl_sec_data_15.Text = txt
        End With
    End Sub
    ''' <summary>
    ''' Shows a flag label: green and blank when the ratio is at most 1.0, red with an X above that,
    ''' matching the printed verdict.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Double)
        Dim outline As Color
        With lbl
            .Visible = True
            If IR <= 1.0 Then
                .Text = ""
                .BackColor = ColorTranslator.FromOle(RGB(5, 255, 5))
            Else
                .Text = "X"
                .BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            End If
        End With
    End Sub
    Private Sub PrintAPIhydroStresses_nu()
    End Sub
    ''' <summary>
    ''' Prints the ring stiffener inputs, the ring weight and the required-to-provided inertia ratio
    ''' ir20. A spacing of zero or less prints the member as unstiffened and skips the rest.
    ''' </summary>
    Private Sub PrintHydroRing(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString(" Ring stiffener properties  (mm, mm^4)", f10b, Brushes.Black, X0, y)
        y += lineHeight
        If mRingSpacing <= 0 Then
            e.Graphics.DrawString(" Member is unstiffened", f10, Brushes.Black, X0, y)
        Else
            Dim typ As String
            ' Only the exact upper-case text "EXT" counts as external; anything else, including
            ' "ext", prints as internal.
            If mRingType = "EXT" Then
                typ = "external"
            Else
                typ = "internal"
            End If
            Dim txt As String = "  ring stiffeners are " & typ & " at " & mRingSpacing & " mm centres"
            e.Graphics.DrawString(txt, f10, Brushes.Black, X0, y)
            y += lineHeight
            e.Graphics.DrawString("  web depth    = " & mRingWebD, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("web thickness    = " & mRingtw, f10, Brushes.Black, X50, y)
            y += lineHeight
            e.Graphics.DrawString("  flange width = " & mRingBf, f10, Brushes.Black, X0, y)
            e.Graphics.DrawString("flange thickness = " & mRingTf, f10, Brushes.Black, X50, y)
            y += lineHeight
            e.Graphics.DrawString("  ring weight (kg) = " & Format(mCC.RingWeight, "####0.##"), f10, Brushes.Black, X0, y)
            y += lineHeight
            e.Graphics.DrawString("  I required/I of ring = " & Format(mCC.ir20, "#0.00"), f10, Brushes.Black, X0, y)
        End If
        y += lineHeight
    End Sub
    ''' <summary>
    ''' Prints the API hydrostatic equations and returns their totals by reference. Tension returns
    ''' 6.26 in sum1. Compression assigns 6.27 to sum1, 6.28 to sum2, 6.29 to sum3 and 6.26 to sum4,
    ''' but prints 6.29 and 6.26 only when their sum is above zero.
    ''' </summary>
    Public Sub PrintAPIhydro(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double, ByRef sum3 As Double, ByRef sum4 As Double)
        Dim deltaX As Integer
        Dim X0 As Integer, X10 As Integer, X20 As Integer, X30 As Integer, X40 As Integer, X50 As Integer, X60 As Integer, X70 As Integer, X80 As Integer, X90 As Integer
        deltaX = CInt(e.MarginBounds.Width / 10)
        X0 = e.MarginBounds.X
        X10 = X0 + deltaX
        X20 = X0 + 2 * deltaX
        X30 = X0 + 3 * deltaX
        X40 = X0 + 4 * deltaX
        X50 = X0 + 5 * deltaX
        X60 = X0 + 6 * deltaX
        X70 = X0 + 7 * deltaX
        X80 = X0 + 8 * deltaX
        X90 = X0 + 9 * deltaX
        Dim f10 As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim f10b As Font = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = f10.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        If mPax < 0 Then
            sum1 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
            e.Graphics.DrawString(" (6.26)    tension ", f10, Brushes.Black, X0, y)
            y += lineHeight
            Dim str As String = " A^2 + B^2 +2v|A|B = " & Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(str, f10, Brushes.Black, X0, y)
            y += lineHeight
        Else
            ' The 6.27 total is formed here as ir4 + ir5, and its values are printed in the right
            ' half of the line at X50.
            sum1 = (mCC.ir4 + mCC.ir5)
            e.Graphics.DrawString(" (6.27)", f10, Brushes.Black, X0, y)
            y += lineHeight
            e.Graphics.DrawString(" [fa + .5fh](SFx)/Fxc + fb(SFb)/Fy = ", f10, Brushes.Black, X0, y)
            Dim str As String = Format(mCC.ir4, "#0.00") & " + " & Format(mCC.ir5, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(str, f10, Brushes.Black, X50, y)
            y += lineHeight
            sum2 = mCC.ir6
            e.Graphics.DrawString(" (6.28)", f10, Brushes.Black, X0, y)
            y += lineHeight
            e.Graphics.DrawString(" fh(SFh)/Fhc = " & Format(sum2, "#0.00"), f10, Brushes.Black, X0, y)
            y += lineHeight
            sum3 = (mCC.IR7 + mCC.IR8)
            If sum3 > 0 Then
                e.Graphics.DrawString(" (6.29)", f10, Brushes.Black, X0, y)
                y += lineHeight
                e.Graphics.DrawString(" (fx-.5Fha)/(Faa-.5Fha) + (fh/Fha)^2 = ", f10, Brushes.Black, X0, y)
                str = Format(mCC.IR7, "#0.00") & " + " & Format(mCC.IR8, "#0.00") & " = " & Format(sum3, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X50, y)
                y += lineHeight
            End If
            sum4 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
            If sum4 > 0 Then
                e.Graphics.DrawString(" (6.26)     (fb > fa + .5fh)", f10, Brushes.Black, X0, y)
                y += lineHeight
                e.Graphics.DrawString(" A^2 + B^2 +2v|A|B = ", f10, Brushes.Black, X0, y)
                str = Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum4, "#0.00")
                e.Graphics.DrawString(str, f10, Brushes.Black, X50, y)
                y += lineHeight
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a line to the error list and shows the list, or empties and hides it when the text is
    ''' "CLEAR" in any case. Because of that test, a message whose text is clear would empty the
    ''' list instead of being listed.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        Dim outline As Color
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
    ''' Does for the warning list what DisplayListError does for errors, with the same CLEAR rule,
    ''' and shows or hides the warnings caption.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        Dim outline As Color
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
End Class
