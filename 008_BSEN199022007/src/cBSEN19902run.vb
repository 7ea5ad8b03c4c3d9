' Runs a BS EN ISO 19902 tubular member check for one section, then shows the results on frmMain,
' prints them or types them into a Word document. Callers first set the hydrostatic, ring and
' partial factor values through write-only properties. They then call InputData, which stores
' section, loads and lengths and calls RecalculateAll. RecalculateAll validates input, settles Fy
' from the user or from a thickness-based lookup, builds a new cBSEN19902 from the stored fields,
' runs CodeCheck and refreshes the form. The display, printer and Word routines all read results
' back from that check object. SaveInputData and RestoreInputData write and read a plain text file
' holding the section block and Fy.
Option Strict Off
Option Explicit On
Friend Class cBSEN19902run
    ''' <summary>
    ''' Held as Object but exposed through the String RegisteredUser property; Print_Output passes
    ''' it to the calculation sheet header routine.
    ''' </summary>
    Private mRegisteredUser As Object
    ''' <summary>
    ''' Replaced by a new instance on every recalculation that passes the input checks. All display
    ''' and print routines read results from it, so RecalculateAll must have completed at least once
    ''' before any of them runs.
    ''' </summary>
    Private mCC As cBSEN19902
    Private mHaveClassInputError As Boolean
    Private mS As cSectionProperties
    ''' <summary>
    ''' When True, mFy is kept as given and range-checked in RecalculateAll; when False,
    ''' RecalculateAll overwrites mFy with a lookup by grade and thickness.
    ''' </summary>
    Private mIsUserFy As Boolean
    Private mInputunits As String
    Private mFy As Double
    Private mFu As Double
    Private mGrade As String
    Private mSteelThicknessCode As String
    Private mLb As Double
    Private mLcolMajor As Double
    Private mLcolMinor As Double
    ''' <summary>
    ''' A negative mPd selects the tension branches everywhere in this class; zero or a positive
    ''' value takes the compression branches.
    ''' </summary>
    Private mPd As Double = 0.0
    Private mMdy As Double = 0.0
    Private mMdz As Double = 0.0
    Private mMdtor As Double = 0.0
    Private mVd As Double = 0.0
    ''' <summary>
    ''' Set by RestoreInputData and written by SaveInputData; wherever RestoreInputData sets it,
    ''' mWelded is given the opposite value.
    ''' </summary>
    Private mRolled As Boolean
    Private mWelded As Boolean
    Private mCmy As Double
    Private mCmz As Double
    Private mWaveL As Single
    Private mWaveH As Single
    Private mSWD As Single
    Private mMemberDepth As Single
    Private mHaveHydroData As Boolean
    Private mApplyHydrostaticLoad As Boolean
    ''' <summary>
    ''' Typed Single but set from a Boolean, so False is stored as 0 and True as a nonzero value;
    ''' the code tests it both with "= 0" and directly as a condition, and both forms agree.
    ''' </summary>
    Private mHydroCapForceIsInPd As Single
    Private mGammafG1 As Single
    Private mGammaRt As Double
    Private mGammaRc As Double
    Private mGammaRb As Double
    Private mGammaRv As Double
    Private mGammaRh As Double
    ''' <summary>
    ''' Ring geometry is held as Single; the Double setters narrow each value with CSng before it is
    ''' passed on to the check object.
    ''' </summary>
    Private mRingSpacing As Single
    Private mRingType As String
    Private mRingtw As Single
    Private mRingWebD As Single
    Private mRingTf As Single
    Private mRingBf As Single
    ''' <summary>
    ''' Late-bound Word application and document, created only by PrintOutputWord; every Word helper
    ''' types through mobjWord.Selection and assumes it already exists.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object
    ''' <summary>
    ''' Filled from mCC.CalcDetails after each successful CodeCheck and shown by DataDisplayContents
    ''' with "CODEDATA".
    ''' </summary>
    Private mCalcDetails As String
    Private mVersion As String
    Private mVersionDate As String
    Private mAppName As String
    Private mAppAboutMessage As String
    ''' <summary>
    ''' Turned True by RingWebT when the web thickness is positive; nothing in this class sets it
    ''' back to False. It decides whether ring type and dimensions appear in the printed and Word
    ''' section data.
    ''' </summary>
    Private mRingExists As Boolean = False
    Private Const mGravity As Double = 9.81 'ms^-2
    Private Const mE_Young As Integer = 210000
    Private mFooter2 As String
    Private mFooter1 As String
    Private mFooter3 As String

    ''' <summary>
    ''' The partial resistance factors are only stored here. They reach the calculation when
    ''' CreateCodeCheckObject copies them, so they must be set before InputData or RecalculateAll is
    ''' called.
    ''' </summary>
    Public WriteOnly Property GammaRt() As Double
        Set(ByVal Value As Double)
            mGammaRt = Value
        End Set
    End Property
    Public WriteOnly Property GammaRc() As Double
        Set(ByVal Value As Double)
            mGammaRc = Value
        End Set
    End Property
    Public WriteOnly Property GammaRb() As Double
        Set(ByVal Value As Double)
            mGammaRb = Value
        End Set
    End Property
    Public WriteOnly Property GammaRv() As Double
        Set(ByVal Value As Double)
            mGammaRv = Value
        End Set
    End Property
    Public WriteOnly Property GammaRh() As Double
        Set(ByVal Value As Double)
            mGammaRh = Value
        End Set
    End Property

    Public ReadOnly Property CodeCheckUsed() As String
        Get
            CodeCheckUsed = "BSEN19902"
        End Get
    End Property
    Public ReadOnly Property YoungsModulus() As Double
        Get
            YoungsModulus = mE_Young
        End Get
    End Property
    ''' <summary>
    ''' Read only by DisplayResults, where hydrostatic load counts as a load case only when both
    ''' this flag and ApplyHydrostatic are True.
    ''' </summary>
    Public WriteOnly Property HydroDataLoaded() As Boolean
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the hydrostatic branches in the screen, printer and Word output, and is also passed
    ''' to the check object so the calculation follows the same choice.
    ''' </summary>
    Public WriteOnly Property ApplyHydrostatic() As Boolean
        Set(ByVal Value As Boolean)
            mApplyHydrostaticLoad = Value
        End Set
    End Property
    ''' <summary>
    ''' Wave and depth values are passed unchanged to the check object and echoed in the printed
    ''' load data with a " m" suffix.
    ''' </summary>
    Public WriteOnly Property WaveLength() As Single
        Set(ByVal Value As Single)
            mWaveL = Value
        End Set
    End Property
    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal Value As Single)
            mWaveH = Value
        End Set
    End Property
    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal Value As Single)
            mSWD = Value
        End Set
    End Property
    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal Value As Single)
            mMemberDepth = Value
        End Set
    End Property
    Public WriteOnly Property GammafG1() As Single
        Set(ByVal Value As Single)
            mGammafG1 = Value
        End Set
    End Property
    ''' <summary>
    ''' The Boolean is stored in a Single field; see mHydroCapForceIsInPd for how the stored value
    ''' is tested.
    ''' </summary>
    Public WriteOnly Property HydrostaticEndForceIsInPd() As Boolean
        Set(ByVal Value As Boolean)
            mHydroCapForceIsInPd = Value
        End Set
    End Property

    ''' <summary>
    ''' Only "INT" and "EXT" produce a ring position line in the printed and Word output; any other
    ''' value prints nothing for the position.
    ''' </summary>
    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    Public WriteOnly Property RingSpacing() As Double
        Set(ByVal Value As Double)
            mRingSpacing = CSng(Value)
        End Set
    End Property
    ''' <summary>
    ''' A positive web thickness is the only thing in this class that marks a ring as present; zero
    ''' or a negative value leaves mRingExists as it was.
    ''' </summary>
    Public WriteOnly Property RingWebT() As Double
        Set(ByVal Value As Double)
            mRingtw = CSng(Value)
            If Value > 0.0 Then mRingExists = True
        End Set
    End Property
    Public WriteOnly Property RingWebD() As Double
        Set(ByVal Value As Double)
            mRingWebD = CSng(Value)
        End Set
    End Property
    Public WriteOnly Property RingFlangeT() As Double
        Set(ByVal Value As Double)
            mRingTf = CSng(Value)
        End Set
    End Property
    Public WriteOnly Property RingFlangeB() As Double
        Set(ByVal Value As Double)
            mRingBf = CSng(Value)
        End Set
    End Property

    ''' <summary>
    ''' Acts as a command rather than a stored value. The text is matched without regard to case:
    ''' "CODEDATA" opens a window holding the detail text of the last check, and "REVISIONRECORD" or
    ''' any other text does nothing.
    ''' </summary>
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal Value As String)
            Select Case UCase(Value)
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    ' mCalcDetails is emptied early in each recalculation that passes
                    ' CheckInputData and refilled only after CodeCheck, so a run stopped by the Fy
                    ' range check shows an empty window here.
                    ShowfrmCodeData(txt:=mCalcDetails, caption_:="Code check detail calculations")
            End Select
        End Set
    End Property
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property
    Public WriteOnly Property CodeCheckClassError() As Boolean
        Set(ByVal Value As Boolean)
            mHaveClassInputError = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens a new, non-modal frmCodeData on each call, so repeated requests open separate windows.
    ''' The text and caption are set after Show, while the form is already visible.
    ''' </summary>
    Private Sub ShowfrmCodeData(ByRef txt As String, ByRef caption_ As String)

        'Load Code details form.
        Dim frmdata As New frmCodeData
        With frmdata
            .Show()
            .BringToFront()
            .txtData.Text = txt
            .Text = caption_
        End With
    End Sub

    ''' <summary>
    ''' Stores every editable value and recalculates at once. The hydrostatic, ring and gamma
    ''' properties must already be set, because RecalculateAll reads them through
    ''' CreateCodeCheckObject during this call.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Double, _
                         ByVal Grade As String, ByVal Lcolmajor As Double, ByVal Lcolminor As Double, _
                         ByVal Nsd As Double, ByVal MySd As Double, ByVal MzSd As Double, ByVal MtSd As Double, ByVal VSd As Double, _
                         ByVal Cmy As Double, ByVal Cmz As Double, ByVal InputUnits As String, ByVal SteelThicknessCode As String)
        'Get the section data and editable data from the main form.
        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mLcolMajor = Lcolmajor
        mLcolMinor = Lcolminor
        mPd = Nsd
        mMdy = MySd
        mMdz = MzSd
        mMdtor = MtSd
        mVd = VSd
        mCmy = Cmy
        mCmz = Cmz
        mInputunits = InputUnits
        mSteelThicknessCode = SteelThicknessCode

        ' Each call re-runs validation and the full check, so the screen always follows the latest
        ' inputs unless a data error stops the run.
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Refreshes frmMain from mCC. It fills section data and warnings first, then the unity-check
    ''' block only when there is load, then the elastic stresses and the hydrostatic note.
    ''' RecalculateAll calls it right after CodeCheck, so mCC always matches the current inputs
    ''' here.
    ''' </summary>
    Private Sub DisplayResults()
        Dim i As Integer
        DisplaySectionData()
        DisplayWarnings()
        ' The results block is filled only when some load is present. Axial, moments, shear and
        ' torsion use Math.Abs, so negative values count as well. Hydrostatic load
        ' counts only if hydro data has also been loaded. When this is skipped, the result labels
        ' keep what they showed before.
        If Math.Abs(mPd) > 0.0 Or Math.Abs(mMdy) > 0.0 Or Math.Abs(mMdz) > 0.0 Or Math.Abs(mVd) > 0.0 Or Math.Abs(mMdtor) > 0.0 Or (mApplyHydrostaticLoad And mHaveHydroData) Then
            DisplayCodeCheckResultsCHS()
        End If
        ' Fyield receives the Fy the check actually used, which in the lookup case can differ from
        ' the value typed on the form.
        With frmMain
            .Fyield = mFy
            .lblCapacities.Visible = False
            .lblCapacities_1.Visible = False

            .lbl_add_data_1.Text = ""
            .lbl_add_data_2.Text = ""
            .lbl_add_data_3.Text = ""

            ' The stresses are always written from mCC, even when the results block above was
            ' skipped because no load was present.
            .lbl_add_data_4.Text = "Section elastic stresses"
            .lbl_add_data_5.Text = " axial = " & Format(mCC.StressD_fdax, "0.00")
            .lbl_add_data_6.Text = " bend y-y = " & Format(mCC.StressD_fdmy, "0.00")
            .lbl_add_data_7.Text = " bend z-z = " & Format(mCC.StressD_fdmz, "0.00")
            .lbl_add_data_8.Text = " bend max = " & Format(mCC.StressD_fdbres, "0.00")
            .lbl_add_data_9.Text = " shear beam = " & Format(mCC.StressD_fdvb, "0.00")
            .lbl_add_data_10.Text = " shear torsion = " & Format(mCC.StressD_fdvt, "0.00")

            ' The section resistance labels are blanked on every refresh; nothing in this check
            ' fills them.
            .lblSecRd_0.Text = " "
            .lblSecRd_1.Text = " "
            .lblSecRd_2.Text = " "
            .lblSecRd_3.Text = " "
            .lblSecRd_4.Text = " "
            .lblSecRd_5.Text = " "
            .lblSecRd_6.Text = " "
            .lblSecRd_7.Text = " "
            .lblSecRd_8.Text = " "

            ' The hydrostatic note appears only when the computed design pressure is positive;
            ' otherwise the three labels stay blank from the reset above.
            If mCC.HydroDesignPressure > 0 Then
                .lbl_add_data_1.Text = "Hydrostatic load applied"
                .lbl_add_data_2.Text = "(13.2-20) p (kPa) = " & Format(mCC.HydroDesignPressure, "0.00")
                ' Zero means the cap-force Boolean was False when it was set.
                If mHydroCapForceIsInPd = 0 Then
                    .lbl_add_data_3.Text = "Cap load is not in P"
                Else
                    .lbl_add_data_3.Text = "Cap load is in P"
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies section geometry and properties into frmMain. The shape code picks which outline
    ''' image is shown. Pipe shape "O" gets diameter, wall and D/t in place of the flange and web
    ''' dimensions.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim s As String
        Dim f As String = "00.00E+00"
        With frmMain
            .lblsection.Text = mS.ID
            .lblGrade.Text = mGrade
            ' Shows the Fy held by the check object, that is the value after any lookup.
            .lbl_Fy.Text = mCC.Fy

            ' All four outline images are hidden first so that only the matching one shows; a
            ' shape code other than "I", "[", "[]" or "O" leaves all of them hidden.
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
            .lbl_sec_data_16.Text = "Ze"
            .lbl_sec_data_17.Text = "Zp"

            If mS.Shape = "O" Then 'Pipe

                s = "D = " & mS.Depth
                .lbl_sec_data_1.Text = s

                s = "t = " & mS.tweb
                .lbl_sec_data_2.Text = s

                ' For example, D = 323.9 and t = 12.7 give 25.5. The "##.#" pattern drops the
                ' leading zero, so a ratio below 1 shows as ".5".
                s = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")
                .lbl_sec_data_3.Text = s

            Else
                s = "D = " & mS.Depth
                .lbl_sec_data_1.Text = s

                s = "B = " & mS.Bflange
                .lbl_sec_data_2.Text = s

                s = "T = " & mS.Tflange
                .lbl_sec_data_3.Text = s

                s = "tw = " & mS.tweb
                .lbl_sec_data_4.Text = s

            End If
            s = "Area = " & Format(mS.Area, f)
            .lbl_sec_data_5.Text = s

            s = "Iy = " & Format(mS.Ixx, f)
            .lbl_sec_data_6.Text = s

            s = "Iz = " & Format(mS.Iyy, f)
            .lbl_sec_data_7.Text = s

            ' Shapes "I" and "[" use the i labels; every other shape shows the same two radii
            ' under r labels.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                s = "iy = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = s

                s = "iz = " & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = s
            Else
                s = "ry = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = s

                s = "rz = " & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = s
            End If

            ' Area in mm² times 7850 kg/m³, divided by 10^6, gives kg/m; for example, 10000 mm²
            ' gives 78.5 kg/m.
            s = "section weight = " & Format(mS.Area * 7850.0 / 1000000, "0.0") & " kg/m"
            .lbl_sec_data_13.Text = s

            s = Format(mS.Zxx, f)
            .lbl_sec_data_11.Text = s

            s = Format(mS.Zyy, f)
            .lbl_sec_data_12.Text = s

            s = Format(mS.Sxx, f)
            .lbl_sec_data_14.Text = s

            s = Format(mS.Syy, f)
            .lbl_sec_data_15.Text = s

        End With
    End Sub
    ''' <summary>
    ''' Fills the result rows and pass/fail markers. Tension (mPd &lt; 0) or compression, each with
    ''' or without hydrostatic load, decides which clauses and sums appear. Each interaction sum
    ''' adds two ratios from mCC; for example, ir1 = 0.45 and ir2 = 0.30 give 0.75, which PassFail
    ''' marks as passing.
    ''' </summary>
    Private Sub DisplayCodeCheckResultsCHS()
        Dim sum1 As Double, sum2 As Double, sum3 As Double, sum4 As Double, sum5 As Double
        With frmMain
            .lbl_res_0.Text = "13.2.5 Shear"

            .lbl_res_1.Text = "(13.2-17)   Um,b       = "
            .lbl_res_2.Text = Format(mCC.ir10, "0.00")

            .lbl_res_3.Text = "(13.2-19)   Um,t       = "
            .lblVy_IR.Text = Format(mCC.ir11, "0.00")
            ' One marker covers both shear ratios by taking the larger; for example, 0.62 and 0.80
            ' give 0.80.
            PassFail(.lblPass_Fail_0, Math.Max(mCC.ir10, mCC.ir11))

            ' Zero axial load falls through to the compression branch.
            If mPd < 0.0 Then 'TENSION
                If Not mApplyHydrostaticLoad Then
                    .lbl_res_4.Text = "13.3.2 Axial Tension and bending"

                    .lbl_res_5.Text = "(13.3-2)"
                    ' The 13.3-2 row shows both terms and their sum, for example 0.40 + 0.35 =
                    ' 0.75.
                    sum1 = mCC.ir1 + mCC.ir2
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")

                    PassFail(.lblPass_Fail_1, sum1)

                Else
                    ' Hydrostatic load applied
                    .lbl_res_4.Text = "13.4.2 Axial, Tension, bend && hydro"
                    sum1 = mCC.ir1 + mCC.ir2
                    .lbl_res_5.Text = "(13.4-12)"
                    .lbl_res_7.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")
                    PassFail(.lblPass_Fail_1, sum1)

                    .lbl_res_16.Text = "13.2.6.2 Hoop buckling"

                    ' Hoop buckling reports a single ratio from mCC rather than a sum of two.
                    sum3 = mCC.ir15

                    .lbl_res_17.Text = "(13.2-22)"
                    .lbl_res_18.Text = "fh*gR,h/"
                    .lbl_res_19.Text = "fh ="
                    .lbl_res_20.Text = Format(sum3, "0.00")
                    PassFail(.lblPass_Fail_3, sum3)

                End If
            Else
                ' Compression loading
                If Not mApplyHydrostaticLoad Then
                    .lbl_res_4.Text = "13.3.3 Axial compression and bending"

                    .lbl_res_5.Text = "(13.3-7)"
                    ' Compression has two interaction equations, each a sum of two mCC ratios and
                    ' each with its own pass/fail marker.
                    sum1 = mCC.ir1 + mCC.ir2
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")
                    PassFail(.lblPass_Fail_1, sum1)

                    .lbl_res_11.Text = "(13.3-8)"
                    sum2 = mCC.ir3 + mCC.ir4
                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = Format(mCC.ir3, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.ir4, "0.00") & " = "
                    .lbl_res_15.Text = Format(sum2, "0.00")
                    PassFail(.lblPass_Fail_2, sum2)

                Else ' Hydrostatic load applied
                    ' Check 13.4-19 Tubular Members
                    .lbl_res_4.Text = "13.4.3 Axial Comp, bend && hydro"

                    sum1 = mCC.ir1 + mCC.ir2
                    .lbl_res_5.Text = "(13.4-19)"
                    .lbl_res_7.Text = Format(mCC.ir1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.ir2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")
                    PassFail(.lblPass_Fail_1, sum1)

                    .lbl_res_11.Text = "(13.4-20)"
                    sum2 = mCC.ir3 + mCC.ir4
                    .lbl_res_13.Text = Format(mCC.ir3, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.ir4, "0.00") & " = "
                    .lbl_res_15.Text = Format(sum2, "0.00")
                    PassFail(.lblPass_Fail_2, sum2)

                    ' Check - sec 13.2.6.2 hoop buckling
                    .lbl_res_16.Text = "13.2.6.2 Hoop buckling"

                    sum3 = mCC.ir15

                    .lbl_res_17.Text = "(13.2-31) "
                    .lbl_res_18.Text = "fh*gR,h/"
                    .lbl_res_19.Text = "fh = "
                    .lbl_res_20.Text = Format(sum3, "0.00")
                    PassFail(.lblPass_Fail_3, sum3)

                End If
            End If

            ' The 13.4-18 row is added whenever the check object reports that this condition
            ' applied, whichever tension or compression branch ran above.
            If mCC.Hydro_13_4_17_Used Then
                sum5 = mCC.ir5 + mCC.ir6
                .lbl_res_27.Text = "fx > 0.5*fhe/gR,h, fxe/gR,c > 0.5*fhe/gR,h"
                .lbl_res_28.Text = "(13.4-18)"
                .lbl_res_29.Text = Format(mCC.ir5, "0.00") & " + "
                .lbl_res_30.Text = Format(mCC.ir6, "0.00") & " = "
                .lbl_res_31.Text = Format(sum5, "0.00")
                PassFail(.lblPass_Fail_5, sum5)
            End If

            ' A ring ratio of zero or less is treated as having no ring result, and the ring row
            ' and its marker are left untouched.
            sum4 = mCC.ir20
            If sum4 > 0 Then
                ' Check 13.2.6.3 - Ring stiffener design
                ' 13.2-34 I.ring = I.cs for min spacing
                .lbl_res_32.Text = "(13.2-33,34)"
                .lbl_res_34.Text = "Ic/Iring"
                .lbl_res_35.Text = "="
                .lbl_res_36.Text = Format(sum4, "#0.00")

                PassFail(.lblPass_Fail_6, sum4)

            End If


        End With
    End Sub

    ''' <summary>
    ''' Clears the error list, then adds one line for each failed rule and sets DataError.
    ''' RecalculateAll stops on any error, so mCC and the displayed results stay as they were after
    ''' the previous successful run.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)
        DataError = False

        DisplayListError(frmMain.lstErrors, "CLEAR")

        ' Both moment factors must lie in (0, 1]; for example, 0.85 passes, while 0 or 1.2 fails.
        If mCmz <= 0.0 Or mCmy <= 0.0 Or mCmz > 1.0 Or mCmy > 1.0 Then
            DisplayListError(frmMain.lstErrors, "Cm(z,y) is  < 0   or > 1.0")
            DataError = True
        End If

        ' For example, 1000/8 = 125 fails and 1000/10 = 100 passes. With a positive depth and a
        ' zero thickness, the Double division gives infinity, which also fails.
        If mS.Depth / mS.tweb > 120 Then
            DisplayListError(frmMain.lstErrors, "D/t > 120")
            DataError = True
        End If

        If mS.tweb < 6.0 Then
        End If

        If mS.Shape = "O" Then '(Pipe section telescoping checks)
        End If

        ' A single beep sounds however many rules failed.
        If DataError Then Beep()

    End Sub

    ''' <summary>
    ''' Runs the whole pipeline in order: input checks, Fy selection, a new cBSEN19902 filled from
    ''' the stored fields, CodeCheck, capture of the detail text and the frmMain refresh. Any early
    ''' exit leaves the earlier check object and screen in place.
    ''' </summary>
    Public Sub RecalculateAll()
        Dim DataError As Boolean
        Dim e As cSteelYield = New cSteelYield

        CheckInputData(DataError)

        If DataError = True Then Exit Sub

        ' Cleared before the Fy step, so a run that stops there leaves no detail text from an
        ' earlier check.
        mCalcDetails = ""

        If mIsUserFy = True Then
            ' A user Fy must lie in (100, 800]; for example, 355 passes, while 100 and 900 fail.
            ' The message joins the error list that CheckInputData has just cleared.
            If mFy <= 100.0 Or mFy > 800 Then
                DisplayListError(frmMain.lstErrors, "Fy is < 100   or > 800")
                DataError = True
                Exit Sub
            End If
        Else

            e = New cSteelYield 'Get Fy by thickness according to the standard selected.

            e.OutputUnits = "UK" 'All input data should be in mm units with mm2 section areas.
            e.Grade = mGrade

            ' The thickness used for the lookup is the wall for pipe shape "O" and the flange for
            ' every other shape.
            If mS.Shape = "O" Then
                e.thickness = mS.tweb 'Assume pipe wall thickness governs.
            Else
                e.thickness = mS.Tflange ' Assume thickness = flange
            End If

            ' Any unit string other than "mm" is treated as inches; for example, 0.5 becomes 12.7
            ' mm.
            If mS.Units <> "mm" Then
                e.thickness *= 25.4 'e.thickness must be in mm for the yield functions to work (conversion from inches).
            End If

            ' The thickness code picks the rule set that FyByMaterialCode applies. An unrecognised
            ' code only shows a message; mFy keeps the value it already held and the run goes on.
            Select Case mSteelThicknessCode
                Case "US"
                    mFy = e.FyByMaterialCode("AISC")
                Case "EN"
                    mFy = e.FyByMaterialCode("EN10025")
                Case "BS"
                    mFy = e.FyByMaterialCode("BS5950_2000")
                Case "NK" 'Norsok
                    mFy = e.FyByMaterialCode("NORSOK")
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

        End If

        ' Must come after the Fy step, because the new object takes mFy as its Fy.
        CreateCodeCheckObject()

        mCC.CodeCheck() 'Perform design strength checks.

        ' Taken after CodeCheck, so DataDisplayContents shows the details of this run.
        mCalcDetails = mCC.CalcDetails

        ' DisplayResults reads the new mCC, so it must follow CodeCheck.
        DisplayResults()

    End Sub

    ''' <summary>
    ''' Builds a new check object on each call, so no result from an earlier run carries over. Every
    ''' value the check uses is copied from this class's fields at this moment, and accidental limit
    ''' state loading is always switched off here.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cBSEN19902
        With mCC

            .Section = mS
            .Pdaxial = mPd
            .MdMajor = mMdy
            .MdMinor = mMdz
            .MdTorsion = mMdtor
            .VSd = mVd
            .HaveALSload = False


            .ApplyHydrostaticLoad = mApplyHydrostaticLoad
            .WaveLength = mWaveL
            .WaveHeight = mWaveH
            .StillWaterDepth = mSWD
            .MemberDepth = mMemberDepth
            .GammafG1 = mGammafG1
            .ApplyHydrostaticLoad = mApplyHydrostaticLoad
            .HydrostaticCapForceIsInPd = mHydroCapForceIsInPd
            .GammaRt = mGammaRt
            .GammaRc = mGammaRc
            .GammaRb = mGammaRb
            .GammaRv = mGammaRv
            .GammaRh = mGammaRh
            .RingSpacing = mRingSpacing
            .RingType = mRingType
            .RingWebT = mRingtw
            .RingWebD = mRingWebD
            .RingFlangeT = mRingTf
            .RingFlangeB = mRingBf
            .Cmy = mCmy
            .Cmz = mCmz
            .LcolY = mLcolMajor
            .LcolZ = mLcolMinor
            .Fy = mFy

        End With
    End Sub


    ''' <summary>
    ''' Reads a file in the layout SaveInputData writes: two header lines, the ID, the rolled flag,
    ''' the shape and eleven section values, then the trailing labelled lines. Only Fy is taken from
    ''' the trailing lines. Values go straight into mS and frmMain, and no recalculation is started.
    ''' </summary>
    Public Sub RestoreInputData(ByVal fname As String)
        'Open filename for reading
        Dim line As String
        Dim indx As Short
        Dim slen As String
        Dim i As Short

        ' FreeFile supplies an unused file number; LineInput raises an error if the file holds
        ' fewer lines than this fixed layout reads.
        i = FreeFile()
        FileOpen(i, fname, OpenMode.Input)

        ' The first two lines are the "*" header lines and are discarded.
        line = LineInput(i)
        line = LineInput(i)
        line = LineInput(i)
        mS.ID = RTrim(LTrim(line))
        line = LineInput(i)
        ' SaveInputData uses TAB(11) to put the rolled flag at column 11, so Mid from position 11
        ' picks it up. Text other than True or False leaves both flags and both option buttons
        ' unchanged.
        slen = RTrim(LTrim(Mid(line, 11, 20)))
        Select Case UCase(slen)
            Case "TRUE"
                mRolled = True
                mWelded = False
                frmMain.optManufacture_0.Checked = True
                frmMain.optManufacture_1.Checked = False
            Case "FALSE"
                mRolled = False
                mWelded = True
                frmMain.optManufacture_0.Checked = False
                frmMain.optManufacture_1.Checked = True
        End Select
        line = LineInput(i)
        mS.Shape = RTrim(LTrim(line))
        line = LineInput(i)
        ' Val reads the leading number on the line and returns 0 when there is none.
        mS.Depth = Val(line)
        line = LineInput(i)
        mS.Bflange = Val(line)
        line = LineInput(i)
        mS.Tflange = Val(line)
        line = LineInput(i)
        mS.tweb = Val(line)
        line = LineInput(i)
        mS.Area = Val(line)
        line = LineInput(i)
        mS.Imajor = Val(line)
        line = LineInput(i)
        mS.Iminor = Val(line)
        line = LineInput(i)
        mS.Sxx = Val(line)
        line = LineInput(i)
        mS.Syy = Val(line)
        line = LineInput(i)
        mS.Jtorsion = Val(line)
        line = LineInput(i)
        mS.Iwarping = Val(line)

        ' After the section block, lines starting with "*" are skipped and not counted. Each other
        ' line raises indx until it reaches 8, and every counted line after that overwrites mFy,
        ' so the last one wins. The loop body runs at least once, and LineInput raises an error if
        ' it reads past the end of the file.
        indx = 0
        Do
            line = LineInput(i)
            Do While Left(LTrim(line), 1) = "*"
                line = LineInput(i)
            Loop
            If indx < 8 Then
                indx += 1
            ElseIf indx = 8 Then
                ' With the layout SaveInputData writes, the counted lines are Lb, Lyy, Lzz, ASF,
                ' Nsd, MySd, MzSd and Vsd, so the Fy line is the first one read with indx = 8. In
                ' "Fy     = 355" the value starts at character 10, giving 355.
                mFy = Val(Mid(line, 10, 20))
            End If
        Loop Until EOF(i)

        FileClose(i)

        ' The restored Fy goes to both the input box and the label without the range check that
        ' RecalculateAll applies.
        frmMain.lblsection.Text = mS.ID
        frmMain.txt_Fy.Enabled = True
        frmMain.txt_Fy.Text = mFy
        frmMain.lbl_Fy.Text = mFy


    End Sub

    ''' <summary>
    ''' Writes the section block, then the labelled lengths, loads and Fy. RestoreInputData depends
    ''' on this line order and on the "Fy     = " prefix being nine characters long.
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)
        'Open filename for output
        Dim i As Short
        i = FreeFile()
        FileOpen(i, fname, OpenMode.Output)
        With mS
            ' Lines that start with "*" are the ones RestoreInputData skips or discards.
            PrintLine(i, "* file = " & fname)
            PrintLine(i, "* data - AISC/API - LRFD ")
            PrintLine(i, .ID)
            ' TAB(11) aims the rolled flag at column 11, which is where RestoreInputData reads it.
            PrintLine(i, .Descriptor, TAB(11), mRolled)
            PrintLine(i, .Shape)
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
        PrintLine(i, "Lb     = " & mLb)
        PrintLine(i, "Lyy    = " & mLcolMajor)
        PrintLine(i, "Lzz    = " & mLcolMinor)
        PrintLine(i, "ASF    = ")
        PrintLine(i, "* loads ")
        PrintLine(i, "Nsd    = " & mPd)
        PrintLine(i, "MySd   = " & mMdy)
        PrintLine(i, "MzSd   = " & mMdz)
        PrintLine(i, "Vsd    = " & mVd)
        ' Fy must stay the ninth line after the section block that does not start with "*", or
        ' RestoreInputData reads a different value.
        PrintLine(i, "Fy     = " & mFy)

        FileClose(i)
    End Sub


    ''' <summary>
    ''' Asks for a printer, then either previews or prints a single page drawn by Print_Output.
    ''' Cancelling the dialog returns without printing. The page handler is attached only while this
    ''' call runs.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As System.Windows.Forms.PrintDialog, ByVal dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim pdoc As Drawing.Printing.PrintDocument = New Drawing.Printing.PrintDocument

        ' StandardPrintController prints without the default printing status dialog.
        pdoc.PrintController = New Drawing.Printing.StandardPrintController
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pdoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margin values are in hundredths of an inch; with OriginAtMargins set, drawing
            ' coordinates start at the top-left margin.
            pdoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pdoc.OriginAtMargins = True
        Else
            pdoc = Nothing
            Exit Sub
        End If


        ' The document raises PrintPage for each page, both in preview and when printing.
        AddHandler pdoc.PrintPage, AddressOf Print_Output


        If IsPrintPreview Then
            dlgPrintPreview.Document = pdoc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = System.Windows.Forms.FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            pdoc.Print()
        End If


        ' Runs after ShowDialog or Print has returned, so the handler stays attached for the whole
        ' preview or print.
        RemoveHandler pdoc.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' Draws the whole calculation sheet on one page: header, title, loads, section data, results
    ''' and a three-line footer. The y cursor is passed ByRef, so each Print routine carries on from
    ''' where the previous one stopped.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single
        Dim colwidth As Integer
        Dim col1 As Single, col2 As Single, col3 As Single, col4 As Single
        Dim col5 As Single, col6 As Single, col7 As Single, col8 As Single
        Dim col9 As Single, col10 As Single
        Dim ph As System.Drawing.Font
        Dim BoldFont As System.Drawing.Font
        Dim lineheight As Single
        Dim paperpos As New SizeF

        ' If the header routine returns False, nothing else is drawn; otherwise the body starts at
        ' y = 170, below the header.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            y = 170
        Else
            Exit Sub
        End If

        ' Ten equal columns span the printable width, and assigning to an Integer rounds the
        ' width. For example, a width of 765 gives 76 (76.5 rounds to the even 76), and col5 sits
        ' 4 × 76 = 304 to the right of the margin.
        colwidth = e.MarginBounds.Width / 10
        col1 = e.MarginBounds.X
        col2 = col1 + colwidth
        col3 = col1 + 2 * colwidth
        col4 = col1 + 3 * colwidth
        col5 = col1 + 4 * colwidth
        col6 = col1 + 5 * colwidth
        col7 = col1 + 6 * colwidth
        col8 = col1 + 7 * colwidth
        col9 = col1 + 8 * colwidth
        col10 = col1 + 9 * colwidth

        ph = New Font("Courier New", 10, FontStyle.Regular)
        BoldFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
        lineheight = ph.GetHeight(e.Graphics)


        paperpos = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' The title comes from mCC, so printing needs a completed recalculation.
        e.Graphics.DrawString("Code check to " & mCC.Title, BoldFont, Brushes.Black, col1, y)
        y += lineheight

        PrintLoadData(e:=e, y:=y)

        PrintSectionData(e:=e, y:=y)

        PrintCodeCheckResultsCHS(e:=e, y:=y)

        lineheight = ph.GetHeight(e.Graphics)
        ' Footer lines are placed upward from the bottom margin, however far the body reached.
        y = e.MarginBounds.Bottom - 4 * lineheight
        e.Graphics.DrawString(General1.Footer1, ph, Brushes.Black, e.MarginBounds.Left, y)
        y += lineheight
        e.Graphics.DrawString(General1.Footer2, ph, Brushes.Black, e.MarginBounds.Left, y)
        y += lineheight
        e.Graphics.DrawString(General1.Footer3, ph, Brushes.Black, e.MarginBounds.Left, y)
    End Sub

    ''' <summary>
    ''' Prints the stresses and shear ratios. It then prints either the hydrostatic results through
    ''' PrintCodeCheckResultsCHShydro or the plain tension or compression sums. It ends with the
    ''' overall verdict from mCC.MemberPassesUnityChecks.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHS(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim colwidth As Integer
        Dim col1 As Single, col2 As Single, col3 As Single, col4 As Single
        Dim col5 As Single, col6 As Single, col7 As Single, col8 As Single
        Dim col9 As Single, col10 As Single
        Dim ph As System.Drawing.Font
        Dim BoldFont As System.Drawing.Font
        Dim ItalicFont As System.Drawing.Font
        Dim ItalicBoldUnderlineFont As System.Drawing.Font
        Dim lineheight As Single
        Dim paperpos As New System.Drawing.SizeF
        Dim s As String
        ' The sums exist only to format the printed equations; nothing outside this routine and
        ' its helper reads them.
        Dim sum1 As Double = 0.0
        Dim sum2 As Double = 0.0
        Dim sum3 As Double = 0.0
        Dim sum4 As Double = 0.0
        Dim sum5 As Double = 0.0

        colwidth = e.MarginBounds.Width / 10
        col1 = e.MarginBounds.X
        col2 = col1 + colwidth
        col3 = col1 + 2 * colwidth
        col4 = col1 + 3 * colwidth
        col5 = col1 + 4 * colwidth
        col6 = col1 + 5 * colwidth
        col7 = col1 + 6 * colwidth
        col8 = col1 + 7 * colwidth
        col9 = col1 + 8 * colwidth
        col10 = col1 + 9 * colwidth

        ph = New Font("Courier New", 10, FontStyle.Regular)
        BoldFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
        ItalicFont = New Drawing.Font("Courier New", 10, FontStyle.Italic)
        ItalicBoldUnderlineFont = New Drawing.Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        lineheight = ph.GetHeight(e.Graphics)
        paperpos = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        e.Graphics.DrawString("Section stress under design loads   (MPa)", BoldFont, Brushes.Black, col1, y)
        y += lineheight

        s = "fax  = " & Format(mCC.StressD_fdax, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
        s = "fmy = " & Format(mCC.StressD_fdmy, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col5, y)
        s = "fmz = " & Format(mCC.StressD_fdmz, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col7, y)
        y += lineheight

        s = "fv, b  = " & Format(mCC.StressD_fdvb, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
        s = "fv, t  = " & Format(mCC.StressD_fdvt, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col5, y)
        y += 2 * lineheight

        e.Graphics.DrawString("Code check results", BoldFont, Brushes.Black, col1, y)
        y += lineheight

        e.Graphics.DrawString("13.2.5 Shear", ItalicFont, Brushes.Black, col1, y)
        y += lineheight


        e.Graphics.DrawString("(13.2-17)", ph, Brushes.Black, col1, y)
        s = "Um, b  = " & Format(mCC.ir10, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
        y += lineheight


        e.Graphics.DrawString("(13.2-19)", ph, Brushes.Black, col1, y)
        s = "Um, t  = " & Format(mCC.ir11, "0.00")
        e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
        y += 2 * lineheight

        If mApplyHydrostaticLoad Then 'Hydrostatic load applied
            ' The helper advances y through its ByRef argument and fills the sums the same way.
            PrintCodeCheckResultsCHShydro(e:=e, y:=y, sum1:=sum1, sum2:=sum2, sum3:=sum3, sum4:=sum4, sum5:=sum5)
            y += lineheight
        Else
            ' As on screen, zero axial load counts as compression.
            If mPd < 0.0 Then 'Tension axial no hydrostatic
                e.Graphics.DrawString("13.3.2 Axial Tension and bending without hydro", ItalicFont, Brushes.Black, col1, y)
                y += lineheight
                sum1 = mCC.ir1 + mCC.ir2
                e.Graphics.DrawString("(13.3-2)    ", ph, Brushes.Black, col1, y)
                s = Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00")
                e.Graphics.DrawString(s, ph, Brushes.Black, col2, y)

            Else 'Compression
                e.Graphics.DrawString("13.3.3  Axial Compression and bending without hydro", ItalicFont, Brushes.Black, col1, y)
                y += lineheight
                e.Graphics.DrawString("Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00"), ph, Brushes.Black, col1, y)
                y += lineheight

                sum1 = mCC.ir1 + mCC.ir2
                e.Graphics.DrawString("(13.3-7)", ph, Brushes.Black, col1, y)
                s = Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00")
                e.Graphics.DrawString(s, ph, Brushes.Black, col2, y)
                y += lineheight

                sum2 = mCC.ir3 + mCC.ir4
                e.Graphics.DrawString("(13.3-8)", ph, Brushes.Black, col1, y)
                s = Format(mCC.ir3, "0.00") & " + " & Format(mCC.ir4, "0.00") & " = " & Format(sum2, "0.00")
                e.Graphics.DrawString(s, ph, Brushes.Black, col2, y)
                y += lineheight
            End If

        End If
        y += 2 * lineheight

        ' The verdict comes from the check object, not from the sums printed above.
        If mCC.MemberPassesUnityChecks Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, ItalicBoldUnderlineFont, Brushes.Black, col5, y)
        Else
            e.Graphics.DrawString("Section fails", ItalicBoldUnderlineFont, Brushes.Black, col5, y)
        End If
    End Sub

    ''' <summary>
    ''' Prints the hydrostatic interaction rows for tension or compression, then the 13.4-18 row
    ''' when mCC reports it, hoop buckling and the ring check. Computed sums go back through the
    ''' ByRef arguments, and y moves on past everything drawn.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHShydro(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double, ByRef sum3 As Double, ByRef sum4 As Double, ByRef sum5 As Double)

        Dim colwidth As Integer
        Dim col1 As Single, col2 As Single, col3 As Single, col4 As Single
        Dim col5 As Single, col6 As Single, col7 As Single, col8 As Single
        Dim col9 As Single, col10 As Single
        Dim ph As System.Drawing.Font
        Dim ItalicFont As System.Drawing.Font
        Dim ItalicBoldUnderlineFont As System.Drawing.Font
        Dim lineheight As Single
        Dim paperpos As New System.Drawing.SizeF
        Dim s As String

        colwidth = e.MarginBounds.Width / 10
        col1 = e.MarginBounds.X
        col2 = col1 + colwidth
        col3 = col1 + 2 * colwidth
        col4 = col1 + 3 * colwidth
        col5 = col1 + 4 * colwidth
        col6 = col1 + 5 * colwidth
        col7 = col1 + 6 * colwidth
        col8 = col1 + 7 * colwidth
        col9 = col1 + 8 * colwidth
        col10 = col1 + 9 * colwidth

        ph = New Font("Courier New", 10, FontStyle.Regular)
        ItalicFont = New Drawing.Font("Courier New", 10, FontStyle.Italic)
        ItalicBoldUnderlineFont = New Drawing.Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        lineheight = ph.GetHeight(e.Graphics)
        paperpos = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        If mPd < 0.0 Then 'TENSION
            e.Graphics.DrawString("13.4.2 axial tension and bending with hydrostatic loading.", ItalicFont, Brushes.Black, col1, y)
            y += lineheight

            ' Zero means the cap-force Boolean was False when it was set.
            If mHydroCapForceIsInPd = 0 Then
                e.Graphics.DrawString("  hydro end load is not in design axial load", ItalicFont, Brushes.Black, col1, y)
            Else
                e.Graphics.DrawString("  hydro end load is in design axial load", ItalicFont, Brushes.Black, col1, y)
            End If
            y += lineheight
            sum1 = mCC.ir1 + mCC.ir2

            e.Graphics.DrawString("(13.4-12)", ph, Brushes.Black, col1, y)
            s = Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00")
            e.Graphics.DrawString(s, ItalicFont, Brushes.Black, col2, y)
            y += lineheight
        Else 'COMPRESSION
            s = "Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00")
            e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
            y += lineheight

            e.Graphics.DrawString("13.4.3 axial compression and bending with hydrostatic loading.", ItalicFont, Brushes.Black, col1, y)
            y += lineheight

            If mHydroCapForceIsInPd = 0 Then
                e.Graphics.DrawString("  hydro end load is not in design axial load", ItalicFont, Brushes.Black, col1, y)
            Else
                e.Graphics.DrawString("  hydro end load is in design axial load", ItalicFont, Brushes.Black, col1, y)
            End If
            y += lineheight
            sum1 = mCC.ir1 + mCC.ir2
            sum2 = mCC.ir3 + mCC.ir4
            ' The 13.4-19 row prints only for a positive sum; the 13.4-20 row below always prints.
            If sum1 > 0.0 Then
                e.Graphics.DrawString("(13.4-19)", ph, Brushes.Black, col1, y)
                s = Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00")
                e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
                y += lineheight
            End If

            e.Graphics.DrawString("(13.4-20)", ph, Brushes.Black, col1, y)
            s = Format(mCC.ir3, "0.00") & " + " & Format(mCC.ir4, "0.00") & " = " & Format(sum2, "0.00")
            e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
            y += lineheight

        End If

        If mCC.Hydro_13_4_17_Used Then
            y += lineheight
            sum5 = mCC.ir5 + mCC.ir6

            e.Graphics.DrawString("fx > 0.5 * fhe / gR,h & fxe/gR,c > 0.5 * fhe/gR,h", ItalicFont, Brushes.Black, col1, y)
            y += lineheight
            e.Graphics.DrawString("(13.4-18)", ph, Brushes.Black, col1, y)
            s = Format(mCC.ir5, "0.00") & " + " & Format(mCC.ir6, "0.00") & " = " & Format(sum5, "0.00")
            e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
            y += lineheight

        End If

        y += lineheight

        e.Graphics.DrawString("13.2.6.2 hoop buckling", ItalicFont, Brushes.Black, col1, y)
        y += lineheight
        ' Hoop buckling is always printed in the hydrostatic case, whichever axial branch ran.
        sum3 = mCC.ir15
        e.Graphics.DrawString("(13.2-22)", ph, Brushes.Black, col1, y)
        e.Graphics.DrawString("fp /(gM,h * fh.Rd)  = " & Format(sum3, "0.00"), ph, Brushes.Black, col3, y)
        y += lineheight


        y += lineheight
        e.Graphics.DrawString("13.2.6.3 Ring stiffener design", ItalicFont, Brushes.Black, col1, y)
        y += lineheight

        ' Uses the check object's RingExists, not this class's mRingExists, to decide whether a
        ' ring ratio is printed.
        If mCC.RingExists Then

            sum4 = mCC.ir20
            e.Graphics.DrawString("(13.2-33,34)", ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("Ic/Iring  = " & Format(sum4, "0.00"), ph, Brushes.Black, col3, y)
        Else
            e.Graphics.DrawString("No rings used", ph, Brushes.Black, col1, y)
        End If

        y += 2 * lineheight
    End Sub

    ''' <summary>
    ''' Prints the section as a tube, using Depth as diameter and tweb as wall, plus slenderness
    ''' ratios from the effective lengths. Ring details follow only when hydrostatic load is
    ''' applied.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim colwidth As Integer
        Dim col1 As Single, col2 As Single, col3 As Single, col4 As Single
        Dim col5 As Single, col6 As Single, col7 As Single, col8 As Single
        Dim col9 As Single, col10 As Single
        Dim ph As System.Drawing.Font
        Dim BoldFont As System.Drawing.Font
        Dim lineheight As Single
        Dim paperpos As New System.Drawing.SizeF
        Dim s As String

        Dim UnitWt As Double


        colwidth = e.MarginBounds.Width / 10
        col1 = e.MarginBounds.X
        col2 = col1 + colwidth
        col3 = col1 + 2 * colwidth
        col4 = col1 + 3 * colwidth
        col5 = col1 + 4 * colwidth
        col6 = col1 + 5 * colwidth
        col7 = col1 + 6 * colwidth
        col8 = col1 + 7 * colwidth
        col9 = col1 + 8 * colwidth
        col10 = col1 + 9 * colwidth

        ph = New Font("Courier New", 10, FontStyle.Regular)
        BoldFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
        lineheight = ph.GetHeight(e.Graphics)

        paperpos = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' Uses the same kg/m conversion as the screen; the printout rounds it to whole kilograms.
        UnitWt = mS.Area * 7850.0 / 1000000
        With mS
            e.Graphics.DrawString("Section data ", BoldFont, Brushes.Black, col1, y)
            ' The grade is printed only when Fy came from the grade lookup.
            If mIsUserFy = True Then
                s = "    Fy =" & Format(mFy, "0.0 MPa")
            Else
                s = "    Grade : " & mGrade & "    Fy =" & Format(mFy, "0.0 MPa")
            End If
            e.Graphics.DrawString(s, ph, Brushes.Black, col3, y)
            y += lineheight

            e.Graphics.DrawString("Dia  = " & Format(.Depth, "0.0"), ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("t.wall = " & Format(.tweb, "0.0"), ph, Brushes.Black, col4, y)
            e.Graphics.DrawString("D / t = " & Format(.Depth / .tweb, "####.#"), ph, Brushes.Black, col6, y)
            y += lineheight

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### "), ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("w = " & Format(UnitWt, "0"), ph, Brushes.Black, col4, y)
            y += lineheight

            e.Graphics.DrawString("Ix,y = " & Format(mS.Ixx, "###0.0 "), ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("rx,y = " & Format(mS.rxx, "###0.0 "), ph, Brushes.Black, col4, y)
            y += lineheight

            e.Graphics.DrawString("Ze.y,z = " & Format(mS.Zxx, "###,###,###") & "  mm3", ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("Zp.y,z = " & Format(mS.Sxx, "###,###,###") & "  mm3", ph, Brushes.Black, col4, y)
            y += lineheight

            e.Graphics.DrawString("ry    = " & Format(.rmajor, "###0.0 "), ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("k.Ly  = " & mLcolMajor, ph, Brushes.Black, col4, y)
            ' For example, k.Ly = 6000 with ry = 100 prints 60.0.
            e.Graphics.DrawString("k.Ly/ry = " & Format(mLcolMajor / .rmajor, "###0.0 "), ph, Brushes.Black, col7, y)
            y += lineheight

            e.Graphics.DrawString("rz    = " & Format(.rminor, "###0.0 "), ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("k.Lz  = " & mLcolMinor, ph, Brushes.Black, col4, y)
            e.Graphics.DrawString("k.Lz/rz = " & Format(mLcolMinor / .rminor, "###0.0 "), ph, Brushes.Black, col7, y)
            y += lineheight

            If mApplyHydrostaticLoad Then 'Hydrostatic load applied
                s = "13.2.6.3 Ring stiffener,   Ring spacing Lr = " & Format(mRingSpacing, "0.00") & "  mm"
                e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
                y += lineheight

                ' Ring type and dimensions print only after a positive web thickness has been set
                ' through RingWebT.
                If mRingExists Then

                    Select Case mRingType
                        Case "INT"
                            e.Graphics.DrawString("Ring is internal.", ph, Brushes.Black, col1, y)
                        Case "EXT"
                            e.Graphics.DrawString("Ring is external.", ph, Brushes.Black, col1, y)
                    End Select

                    y += lineheight

                    s = "web H =" & mRingWebD & "    web T =" & mRingtw & _
                    "    flange B =" & mRingBf & "    flange T =" & mRingTf
                    e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
                End If
                y += lineheight
            End If

        End With

        y += lineheight
    End Sub


    ''' <summary>
    ''' Prints the design forces under kN and kNm column headings. With hydrostatic load it also
    ''' prints the wave and depth inputs, plus the design head and pressure read from mCC.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim colwidth As Integer
        Dim col1 As Single, col2 As Single, col3 As Single, col4 As Single
        Dim col5 As Single, col6 As Single, col7 As Single, col8 As Single
        Dim col9 As Single, col10 As Single
        Dim ph As System.Drawing.Font
        Dim BoldFont As System.Drawing.Font
        Dim lineheight As Single
        Dim paperpos As New System.Drawing.SizeF
        Dim d As String
        Dim s As String


        colwidth = e.MarginBounds.Width / 10
        col1 = e.MarginBounds.X
        col2 = col1 + colwidth
        col3 = col1 + 2 * colwidth
        col4 = col1 + 3 * colwidth
        col5 = col1 + 4 * colwidth
        col6 = col1 + 5 * colwidth
        col7 = col1 + 6 * colwidth
        col8 = col1 + 7 * colwidth
        col9 = col1 + 8 * colwidth
        col10 = col1 + 9 * colwidth

        ph = New Font("Courier New", 10, FontStyle.Regular)
        BoldFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
        lineheight = ph.GetHeight(e.Graphics)


        paperpos = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Unit suffix appended to the depth and wave values below.
        d = " m"

        y += lineheight
        e.Graphics.DrawString("Design loads (limit state)", BoldFont, Brushes.Black, col1, y)
        y += lineheight
        e.Graphics.DrawString("kN", ph, Brushes.Black, col3, y)
        e.Graphics.DrawString("kNm", ph, Brushes.Black, col7, y)
        y += lineheight

        e.Graphics.DrawString("Axial load   = " & Format(mPd, "##,##0.00"), ph, Brushes.Black, col1, y)
        e.Graphics.DrawString("Moment y-y  = " & Format(mMdy, "##,##0.00"), ph, Brushes.Black, col5, y)
        y += lineheight

        e.Graphics.DrawString("Shear (vect sum)   = " & Format(mVd, "##,##0.00"), ph, Brushes.Black, col1, y)
        e.Graphics.DrawString("Moment z-z  = " & Format(mMdz, "##,##0.00"), ph, Brushes.Black, col5, y)
        y += lineheight
        e.Graphics.DrawString("Moment x-x  = " & Format(mMdtor, "##,##0.00"), ph, Brushes.Black, col5, y)
        y += lineheight

        If mApplyHydrostaticLoad Then
            y += lineheight

            e.Graphics.DrawString("Still water depth = " & mSWD & d, ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("Depth to member = " & mMemberDepth & d, ph, Brushes.Black, col4, y)
            y += lineheight

            e.Graphics.DrawString("Wave height = " & mWaveH & d, ph, Brushes.Black, col1, y)
            e.Graphics.DrawString("wave length = " & mWaveL & d, ph, Brushes.Black, col4, y)
            y += lineheight

            e.Graphics.DrawString("Design head Hz (m) = " & Format(mCC.HydroHz, "0.00"), ph, Brushes.Black, col1, y)
            y += lineheight

            s = "Hydrostatic pressure (13.2-20) (kPa) = " & Format(mCC.HydroDesignPressure, "##,##0.00")
            e.Graphics.DrawString(s, ph, Brushes.Black, col1, y)
            y += lineheight

            ' A nonzero Single value reads as True here, so this agrees with the "= 0" tests
            ' elsewhere.
            If mHydroCapForceIsInPd Then
                e.Graphics.DrawString(" Axial load includes the member end hydrostatic cap load.", ph, Brushes.Black, col1, y)
                y += lineheight
            Else
                e.Graphics.DrawString(" Axial load excludes the member end hydrostatic cap load", ph, Brushes.Black, col1, y)
                y += lineheight
            End If

        End If

        y += lineheight
    End Sub

    ''' <summary>
    ''' Starts Word, opens a document based on toolkit.dot and lets the header routine fill the
    ''' footers or cancel. Each Word helper types at the current selection, so the order of the
    ''' calls below is the order of the document.
    ''' </summary>
    Public Sub PrintOutputWord()
        Dim cancel As Boolean

        ' CreateObject with Option Strict Off means every Word member used below is resolved at
        ' run time.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If

        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        ' The header routine sets cancel and fills mFooter1 to mFooter3, which are typed at the
        ' end of the document.
        General1.PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, cancel, mFooter1, mFooter2, mFooter3, "")

        ' On cancel the new document is closed, but Word itself stays open and visible.
        If cancel Then
            mobjDoc.Close()
        Else
            With mobjWord.Selection
                .Paragraphs(1).tabstops.clearall()
                .font.Name = "arial"
                .font.SIZE = 10
                .typetext("Code check to BS EN ISO 19902:2007" & vbNewLine)
                PrintLoadDataWord()
                PrintSectionDataWord()
                PrintSectionStressesWord()
                PrintCodeCheckResultsCHSWord()

                .typetext(mFooter1)
                .typeparagraph()
                .typetext(mFooter2)
                .typeparagraph()
                .typetext(mFooter3)
            End With
        End If
    End Sub


    Private Sub PrintLoadDataWord()
        With mobjWord.Selection
            .font.Bold = True
            .typetext(vbNewLine & "Design loads (limit state)" & vbNewLine)
            .font.Bold = False
            ' Word tab positions are in points, so 72 and 288 place the columns at 1 and 4 inches.
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)

            .typetext(vbTab & "kN" & vbTab & "       kN-m" & vbNewLine)

            .typetext(" Axial load   = " & Format(mPd, "##,##0.00") & vbTab)
            .typetext(" Moment y-y   = " & Format(mMdy, "##,##0.00") & vbNewLine)

            .typetext(" Shear (vect sum) = " & Format(mVd, "##,##0.00") & vbTab)
            ' Two tabs push the torsion moment into the moment column.
            .typetext(" Moment z-z   = " & Format(mMdz, "##,##0.00") & vbNewLine & vbTab & vbTab)
            .typetext(" Moment x-x   = " & Format(mMdtor, "##,##0.00") & vbNewLine)
            .typetext(vbNewLine)

            If mApplyHydrostaticLoad Then
                .typetext(" Still water depth (m) = " & mSWD & "    Depth to member (m) = " & mMemberDepth & vbNewLine)
                .typetext(" Wave height (m)       = " & Format(mWaveH, "0.00") & "   Length (m) = " & Format(mWaveL, "0.00") & vbNewLine)

                .typetext(" Hydrostatic pressure (13.2-20)  (kPa) = " & Format(mCC.HydroDesignPressure, "##,##0.00"))
                .typetext("    Hz (m) = " & Format(mCC.HydroHz, "0.00") & vbNewLine)
                If mHydroCapForceIsInPd Then
                    .typetext("Axial load includes the member end hydrostatic cap load." & vbNewLine)
                Else
                    .typetext(" Axial load excludes the member end hydrostatic cap load" & vbNewLine)
                End If
            End If
        End With
    End Sub

    Private Sub PrintSectionDataWord()
        ' Same kg/m conversion as the screen; the Fy typed below is mCC.Fy, the value the check
        ' ran with.
        Dim UnitWt As Double = mS.Area * 7850.0 / 1000000
        With mobjWord.Selection
            .typeparagraph()
            .font.Bold = True
            .typetext("Section data " & vbNewLine)
            .font.Bold = False
            ' Earlier tab stops are cleared, then stops at 125, 255 and 415 points lay out the
            ' section rows.
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=125)
            .Paragraphs.tabstops.Add(position:=255)
            .Paragraphs.tabstops.Add(position:=415)
            If mIsUserFy = True Then
                ' The section ID and grade are typed only in the lookup case.
                .typetext(vbTab & "Fy =" & mCC.Fy & " MPa" & vbTab & "w = " & Format(UnitWt, "0") & " kg/m")
            Else
                .typetext(mS.ID & vbTab & "Grade = " & mGrade & vbTab & "Fy =" & mCC.Fy & " MPa" & vbTab & "w = " & Format(UnitWt, "0") & " kg/m")
            End If
            .typetext(vbNewLine)
            .typetext(" Dia = " & mS.Depth & vbTab)
            .typetext("t =" & mS.tweb & vbTab & "D/t = " & Format(mS.Depth / mS.tweb, "0.00") & vbNewLine)
            .typetext(" Area = " & Format(mS.Area, "###,### ") & "   mm2" & vbTab & vbTab & "Iy,z = " & Format(mS.Imajor, "###,### ") & "  mm4" & vbNewLine)
            .typetext("Ze y,z  = " & Format(mS.Wely, "###,###,###") & vbTab & vbTab & "Zp y,z  = " & Format(mS.Wply, "###,###,###") & "  mm3" & vbNewLine)
            .typetext("iy    = " & Format(mS.rmajor, "###0.0 ") & _
                        vbTab & "Ly-y  = " & mLcolMajor & _
                        vbTab & "Ly/ry = " & Format(mLcolMajor / mS.rmajor, "###0.0 ") & vbNewLine)
            .typetext("rz    = " & Format(mS.rminor, "###0.0 ") & _
                        vbTab & "Lz-z  = " & mLcolMinor & _
                        vbTab & "Lz/rz = " & Format(mLcolMinor / mS.rminor, "###0.0 ") & vbNewLine)

            If mApplyHydrostaticLoad Then
                .typetext("13.2.6.3 Ring stiffener,   spacing Lr = " & Format(mRingSpacing, "0.00") & "  mm" & vbNewLine)
                If mRingExists Then

                    Select Case mRingType
                        Case "INT"
                            .typetext("Ring is internal.")
                        Case "EXT"
                            .typetext("Ring is external.")
                    End Select

                    .typetext("web H =" & mRingWebD & "      web T =" & mRingtw & _
                    "      flange B =" & mRingBf & "      flange T =" & mRingTf)
                End If
            End If

            .typetext(vbNewLine)
            .typetext(vbNewLine)
        End With
    End Sub

    ''' <summary>
    ''' Types the elastic design stresses from mCC as two tab-separated rows.
    ''' </summary>
    Private Sub PrintSectionStressesWord()

        With mobjWord.Selection

            .typeparagraph()
            .font.Bold = True
            .typetext("Section stresses under design loads  (MPa)" & vbNewLine)
            .font.Bold = False
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=300)
            .typetext("fax  = " & Format(mCC.StressD_fdax, "0.00") & vbTab & _
                        "fmy = " & Format(mCC.StressD_fdmy, "0.00") & vbTab & _
                        "fmz = " & Format(mCC.StressD_fdmz, "0.00") & vbNewLine)
            .typetext("fv, b  = " & Format(mCC.StressD_fdvb, "0.00") & vbTab & _
                        "fv, t  = " & Format(mCC.StressD_fdvt, "0.00") & vbNewLine)
            .typetext(vbNewLine)
        End With

    End Sub

    ''' <summary>
    ''' The Word version of PrintCodeCheckResultsCHS, with the same branches on hydrostatic load and
    ''' on the sign of mPd, and the same verdict from mCC.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHSWord()
        Dim sum1 As Double = 0.0
        Dim sum2 As Double = 0.0
        Dim sum3 As Double = 0.0
        Dim sum4 As Double = 0.0
        Dim sum5 As Double = 0.0
        With mobjWord.Selection

            .font.Bold = True
            .typetext("Code check results" & vbNewLine)
            .font.Bold = False

            .font.italic = True
            .typetext("13.2.5 Shear" & vbNewLine)
            .font.italic = False
            .typetext("(13.2-17)" & vbTab & " Um, b  = " & Format(mCC.ir10, "0.00") & vbNewLine)
            .typetext("(13.2-19)" & vbTab & " Um, t  = " & Format(mCC.ir11, "0.00") & vbNewLine)
            .typetext(vbNewLine)

            If mApplyHydrostaticLoad Then 'Hydrostatic load applied
                PrintCodeCheckResultsCHShydroWord(sum1:=sum1, sum2:=sum2, sum3:=sum3, sum4:=sum4, sum5:=sum5)
            Else
                If mPd < 0.0 Then 'Tension axial no hydrostatic
                    .font.italic = True
                    .typetext("13.3.2 Axial Tension and bending without hydro" & vbNewLine)
                    .font.italic = False
                    sum1 = mCC.ir1 + mCC.ir2
                    .typetext("(13.3-2)    ")
                    .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)
                Else 'Compression
                    .typetext(vbNewLine)
                    .font.italic = True
                    .typetext("13.3.3  Axial Compression and bending without hydro" & vbNewLine)
                    .font.italic = False
                    .typetext(vbNewLine)
                    .typetext("Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00") & vbNewLine)
                    .typetext(vbNewLine)
                    sum1 = mCC.ir1 + mCC.ir2

                    .typetext("(13.3-7)" & vbTab)
                    .typetext(Format(mCC.ir1, "0.00") & " + " & Format(mCC.ir2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)
                    sum2 = mCC.ir3 + mCC.ir4
                    .typetext("(13.3-8)" & vbTab)
                    .typetext(Format(mCC.ir3, "0.00") & " + " & Format(mCC.ir4, "0.00") & " = " & Format(sum2, "0.00") & vbNewLine)
                    .typetext(vbNewLine)
                End If
            End If
            .typetext(vbNewLine)
            .typetext(vbNewLine)
            .typetext(vbTab)
            If mCC.MemberPassesUnityChecks Then
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription & vbNewLine)
                .font.underline = False
                .font.Bold = False
            Else
                .font.Bold = True
                .typetext("Section fails" & vbNewLine)
                .font.Bold = False
            End If


        End With
    End Sub

    ''' <summary>
    ''' The Word version of PrintCodeCheckResultsCHShydro. Unlike the printer version, it types the
    ''' 13.4-19 row in compression whatever the sum.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHShydroWord(ByRef sum1 As Double, ByRef sum2 As Double, ByRef sum3 As Double, ByRef sum4 As Double, ByRef sum5 As Double)

        Dim tabwidth As Short = 25

        With mobjWord.Selection

            If mPd < 0.0 Then
                .font.italic = True
                .typetext("13.4.2 axial tension and bending with hydrostatic loading." & vbNewLine)
                ' Tested as a condition, so any nonzero stored value reads as included.
                If mHydroCapForceIsInPd Then
                    .typetext("  hydro end load is in design axial load" & vbNewLine)
                Else
                    .typetext("  hydro end load is not in design axial load" & vbNewLine)
                End If
                .font.italic = False
                sum1 = mCC.ir1 + mCC.ir2
                .typetext("(13.4-12)" & vbTab)
                .typetext(Format(mCC.ir1, "0.00") & " + ")
                .typetext(Format(mCC.ir2, "0.00") & " = ")
                .typetext(Format(sum1, "0.00") & vbNewLine)

            Else

                .font.italic = True
                .typetext("13.4.3 axial compression and bending with hydrostatic loading." & vbNewLine)
                If mHydroCapForceIsInPd Then
                    .typetext("  hydro end load is in design axial load" & vbNewLine)
                Else
                    .typetext("  hydro end load is not in design axial load" & vbNewLine)
                End If
                .font.italic = False
                .typetext(vbNewLine)
                .typetext("Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00") & vbNewLine)
                .typetext(vbNewLine)

                sum1 = mCC.ir1 + mCC.ir2
                sum2 = mCC.ir3 + mCC.ir4

                .typetext("(13.4-19)" & vbTab)
                .typetext(Format(mCC.ir1, "0.00") & " + ")
                .typetext(Format(mCC.ir2, "0.00") & " = ")
                .typetext(Format(sum1, "0.00") & vbNewLine)

                .typetext("(13.4-20)" & vbTab)
                .typetext(Format(mCC.ir3, "0.00") & " + ")
                .typetext(Format(mCC.ir4, "0.00") & " = ")
                .typetext(Format(sum2, "0.00") & vbNewLine)
            End If

            If mCC.Hydro_13_4_17_Used Then
                .typetext(vbNewLine)
                sum5 = mCC.ir5 + mCC.ir6
                .font.italic = True
                .typetext("fx > 0.5 * fhe / gR,h & fxe/gR,c > 0.5 * fhe/gR,h" & vbNewLine)
                .font.italic = False
                .typetext("(13.4-18)" & vbTab & Format(mCC.ir5, "0.00") & " + ")
                .typetext(Format(mCC.ir6, "0.00") & " = ")
                .typetext(Format(sum5, "0.00") & vbNewLine)
            End If

            .typetext(vbNewLine)

            .font.italic = True
            .typetext("13.2.6.2 hoop buckling" & vbNewLine)
            .font.italic = False
            sum3 = mCC.ir15
            .typetext("(13.2-22)" & vbTab & "fp /(gM,h * fh.Rd)  = " & Format(sum3, "0.00") & vbNewLine)
            .typetext(vbNewLine)


            .font.italic = True
            .typetext("13.2.6.3 Ring stiffener design" & vbNewLine)
            .font.italic = False


            ' As in the printed version, the ring ratio depends on mCC.RingExists.
            If mCC.RingExists Then
                sum4 = mCC.ir20
                .typetext("(13.2-33,34)" & vbTab & "Ic/Iring  = " & Format(sum4, "0.00") & vbNewLine)
            Else
                .typetext("No rings used" & vbNewLine)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Marks a ratio: 1.0 or below gives a blank green label, and above 1.0 gives a red label with
    ''' an X. For example, 1.00 passes and 1.01 fails.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)
        With lbl
            .Visible = True
            If IR <= 1.0 Then
                .BackColor = System.Drawing.Color.Lime
                .Text = ""
            Else
                .BackColor = System.Drawing.Color.Red
                .Text = "X"
            End If
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds both lists. It clears errors and warnings, adds the check object's errors (beeping
    ''' once if there are any) and its warnings, then adds the slenderness and wall thickness
    ''' warnings computed here.
    ''' </summary>
    Private Sub DisplayWarnings()
        Dim limitratio As Double
        Dim wMsg As cMessage = New cMessage
        Dim ErrCollection As New Collection
        With frmMain
            'Clear error and warning list box on form
            'Else the list gets filled with error/warning messages and is not reinitialised.

            DisplayListWarning(.lstWarnings, "CLEAR")
            ' This also removes messages left by CheckInputData, which reaches this point only
            ' when it found none.
            DisplayListError(.lstErrors, "CLEAR")

            ErrCollection = mCC.ErrorsCollection

            For Each wMsg In ErrCollection
                DisplayListError(.lstErrors, wMsg.Message)
            Next

            If ErrCollection.Count > 0 Then Beep()

            ErrCollection = mCC.WarningsCollection

            For Each wMsg In ErrCollection
                DisplayListWarning(.lstWarnings, wMsg.Message)
            Next

            'check slenderness values.

            limitratio = 200.0
            ' For example, L = 12000 with r = 50 gives 240, which raises a warning; both axes use
            ' the same limit of 200.
            If (mLcolMajor / mS.rmajor > limitratio) Then
                DisplayListWarning(.lstWarnings, "Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0") & _
                         " > " & limitratio)
            End If

            limitratio = 200.0
            If (mLcolMinor / mS.rminor > limitratio) Then
                DisplayListWarning(.lstWarnings, "Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0") & _
                         " > " & limitratio)
            End If

            ' For tubes tweb is the wall; below 6 this gives a warning, not an error.
            If mS.tweb < 6.0 Then
                DisplayListWarning(.lstWarnings, "t < 6mm")
            End If

        End With
    End Sub
    ''' <summary>
    ''' The text "CLEAR", in any letter case, empties and hides the list and its caption; any other
    ''' text is appended and makes both visible.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True 'Display error list descriptor.
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Works like DisplayListError, but on the warnings list and its own caption.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)

        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else

                frmMain.Lbl_LstWarnings.Visible = True 'Display warning list descriptor.
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Types a gamma by switching to the Symbol font, where "g" shows as γ, two points larger. It
    ''' then restores Arial at the original size and types s after it.
    ''' </summary>
    Private Sub PrintGammaWord(ByRef s As String)
        With mobjWord.Selection
            .font.Name = "symbol"
            .font.SIZE = .font.SIZE + 2
            .typetext("g")
            .font.Name = "arial"
            .font.SIZE = .font.SIZE - 2
            .typetext(s)
        End With
    End Sub

End Class
