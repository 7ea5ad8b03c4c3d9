Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Drawing.Printing
''' <summary>
''' Runs the NORSOK N-004 check for one member: it collects inputs, validates them, builds a
''' cNorsokCHS to do the check, and shows the results on frmMain. It also saves and restores the
''' inputs and prints or exports a calculation sheet. Only circular hollow sections ("O") get code
''' check results.
''' </summary>
Friend Class cNorsok2004run

    ''' <summary>
    ''' Passed to the page header routine of the printed calculation sheet. The Word sheet takes the
    ''' registered user from frmMain instead, so setting this property does not change the Word
    ''' header.
    ''' </summary>
    Private mRegisteredUser As String
    ''' <summary>
    ''' Late bound (Object), so every mCC member is resolved at run time. It always holds a
    ''' cNorsokCHS created in CreateCodeCheckObject.
    ''' </summary>
    Private mCC As Object
    ''' <summary>
    ''' Receives the Boolean converted from the text given to CodeCheckClassError.
    ''' </summary>
    Private mHaveClassInputError As Boolean
    ''' <summary>
    ''' Shared with the check object through its Section property, and written field by field by
    ''' RestoreInputData. InputData must therefore have supplied a section before a restore, because
    ''' the first property assignment there needs a section object to write into.
    ''' </summary>
    Private mS As cSectionProperties

    ''' <summary>
    ''' True means mFy came from the user and must pass the range check. False means RecalculateAll
    ''' replaces mFy with the grade and thickness lookup. It also decides whether the grade appears
    ''' on both calculation sheets.
    ''' </summary>
    Private mIsUserFy As Boolean

    Private mInputunits As String
    ''' <summary>
    ''' Fy in MPa, going by the 100 to 800 range check and the "MPa" printouts. It is written by
    ''' InputData, by the grade lookup in RecalculateAll and by the "Fy     = " line read in
    ''' RestoreInputData, whichever ran last.
    ''' </summary>
    Private mFy As Double
    Private mFu As Double
    Private mGrade As String
    Private mSteelThicknessCode As String
    Private mLb As Double
    Private mLcolMajor As Double
    Private mLcolMinor As Double
    ''' <summary>
    ''' Design loads in kN and kNm, as the printouts label them. The sign of mNsd picks the path
    ''' everywhere: below zero is tension, and zero or above is compression.
    ''' </summary>
    Private mNsd As Double
    Private mMysd As Double
    Private mMzsd As Double
    Private mMtsd As Double
    Private mVux As Double
    Private mVsd As Double
    ''' <summary>
    ''' RestoreInputData sets these two together, with mWelded the opposite of mRolled. Only mRolled
    ''' is written back by SaveInputData.
    ''' </summary>
    Private mRolled As Boolean
    Private mWelded As Boolean
    ''' <summary>
    ''' CheckInputData accepts these moment factors only above 0 and up to 1.0 inclusive.
    ''' </summary>
    Private mCmy As Double
    Private mCmz As Double
    Private mGammaM0 As Double
    Private mGammaM1 As Double
    ''' <summary>
    ''' The material factor shown and printed is read from mCC.GammaM, not from these three fields.
    ''' </summary>
    Private mGammaM As Double
    Private mUseALSgammaM As Boolean

    Private mHaveHydroData As Boolean
    ''' <summary>
    ''' Shown on screen as kPa. The value is kept while hydro is off, and CreateCodeCheckObject then
    ''' passes zero to the check instead.
    ''' </summary>
    Private mHydroPressure As Double
    Private mRingSpacing As Double
    ''' <summary>
    ''' Only "INT" and "EXT" produce a ring position line on the sheets. Any other text prints no
    ''' ring position.
    ''' </summary>
    Private mRingType As String
    Private mRingTf As Double
    Private mRingtw As Double
    Private mRingWebD As Double
    Private mRingBf As Double
    ''' <summary>
    ''' Chooses the hydrostatic branches in the screen display and in both calculation sheets.
    ''' RecalculateAll also tests it against a positive pressure.
    ''' </summary>
    Private mApplyHydro As Boolean
    ''' <summary>
    ''' True labels the check Method B, with the cap load inside N.Sd. False labels it Method A, and
    ''' the separate cap force is printed.
    ''' </summary>
    Private mHydroCapForceInNsd As Boolean
    Private mHydroCapForce As Double

    ''' <summary>
    ''' Passed to the check object and also read directly by the sheet headings. A change therefore
    ''' shows in the headings at once but reaches the results only at the next RecalculateAll.
    ''' </summary>
    Private mHaveALSload As Boolean = False

    ''' <summary>
    ''' Late-bound Word application and document, created by PrintOutputWord. Every Word helper
    ''' types through mobjWord.selection, so PrintOutputWord must set this before calling them.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object
    ''' <summary>
    ''' Detail text from the last CodeCheck, which DataDisplayContents shows for "CODEDATA".
    ''' RecalculateAll empties it once the basic input checks pass.
    ''' </summary>
    Private mCalcDetails As String
    Private mVersion As String
    Private mVersionDate As String
    Private mAppName As String
    Private mAppAboutMessage As String

    ''' <summary>
    ''' Set only by RingWebT. The sheets use it to print ring dimensions, while the ring result
    ''' lines use the check object's own RingExists.
    ''' </summary>
    Private mRingExists As Boolean = False

    Private Const mGravity As Double = 9.81
    ''' <summary>
    ''' In N/mm² (MPa), the same unit as the Fy values shown in MPa.
    ''' </summary>
    Private Const mE_Young As Integer = 210000
    ''' <summary>
    ''' Placed before "M" to label the material factor on screen and on both sheets.
    ''' </summary>
    Private mchrGamma As String = "Ɣ"
    ''' <summary>
    ''' Passed to the Word header routine and typed as the last three lines of the Word sheet. The
    ''' printed sheet takes its footers from General1 instead.
    ''' </summary>
    Private mFooter2 As String
    Private mFooter1 As String
    Private mFooter3 As String
    '-------------------------------------------------------------------------
    Public Property HaveALSload() As Boolean
        Get
            HaveALSload = mHaveALSload

        End Get
        Set(ByVal value As Boolean)
            mHaveALSload = value

        End Set
    End Property
    '-------------------------------------------------------------------------

    Public ReadOnly Property CodeCheckUsed() As String

        Get
            ' Fixed name of the code this class checks against. There is no setter.
            CodeCheckUsed = "NORSOK_N004"
        End Get

    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property YoungsModulus() As Double

        Get
            ' Returns the constant 210000 N/mm² as a Double.
            YoungsModulus = mE_Young

        End Get

    End Property
    '-------------------------------------------------------------------------
    Public WriteOnly Property GammaM() As Double

        Set(ByVal Value As Double)

            mGammaM = Value

        End Set

    End Property
    '-------------------------------------------------------------------------
    Public WriteOnly Property GammaM0() As Double

        Set(ByVal Value As Double)

            mGammaM0 = Value

        End Set

    End Property
    '-------------------------------------------------------------------------
    Public WriteOnly Property GammaM1() As Double

        Set(ByVal Value As Double)

            mGammaM1 = Value

        End Set

    End Property
    ''' <summary>
    ''' Results change only at the next RecalculateAll, but the sheet routines read mApplyHydro
    ''' directly. Printing before recalculating therefore pairs the new flag with the previous check
    ''' results.
    ''' </summary>
    Public WriteOnly Property ApplyHydrostaticLoad() As Boolean

        Set(ByVal Value As Boolean)

            mApplyHydro = Value

        End Set

    End Property
    ''' <summary>
    ''' When hydro is applied, RecalculateAll rejects a zero or negative value with an error.
    ''' </summary>
    Public WriteOnly Property HydrostaticPressure() As Double

        Set(ByVal Value As Double)

            mHydroPressure = Value

        End Set

    End Property

    ''' <summary>
    ''' Read by the check object after the next recalculation, and read directly by the Method A/B
    ''' labels on screen and on both sheets.
    ''' </summary>
    Public WriteOnly Property HydrostaticCapForceInNsd() As Boolean

        Set(ByVal Value As Boolean)

            mHydroCapForceInNsd = Value

        End Set

    End Property

    ''' <summary>
    ''' Cap force in kN, as printed in the Method A text.
    ''' </summary>
    Public WriteOnly Property HydrostaticCapForce() As Double

        Set(ByVal Value As Double)

            mHydroCapForce = Value

        End Set

    End Property
    ''' <summary>
    ''' The print routines compare this with "INT" and "EXT" case-sensitively.
    ''' </summary>
    Public WriteOnly Property RingType() As String

        Set(ByVal Value As String)

            mRingType = Value

        End Set

    End Property
    ''' <summary>
    ''' Printed in mm with two decimals under the hydrostatic heading of both sheets.
    ''' </summary>
    Public WriteOnly Property RingSpacing() As Double

        Set(ByVal Value As Double)

            mRingSpacing = Value

        End Set

    End Property
    Public WriteOnly Property RingWebT() As Double

        Set(ByVal Value As Double)

            mRingtw = Value
            ' mRingExists follows the latest web thickness, so a later zero web thickness clears
            ' it. It decides whether ring dimensions are printed.
            mRingExists = (Value > 0)

        End Set

    End Property
    ''' <summary>
    ''' Ring dimensions are only stored here. They reach the check object in CreateCodeCheckObject
    ''' and are printed as entered.
    ''' </summary>
    Public WriteOnly Property RingWebD() As Double

        Set(ByVal Value As Double)

            mRingWebD = Value

        End Set

    End Property
    Public WriteOnly Property RingFlangeT() As Double

        Set(ByVal Value As Double)

            mRingTf = Value

        End Set

    End Property
    Public WriteOnly Property RingFlangeB() As Double

        Set(ByVal Value As Double)

            mRingBf = Value

        End Set

    End Property
    '
    '----------------------------------------------------------------------------------
    Public WriteOnly Property DataDisplayContents() As String

        Set(ByVal Value As String)
            ' UCase makes the match case-insensitive. Values not listed are ignored.
            Select Case UCase(Value)

                ' This value is accepted but triggers no action.
                Case "REVISIONRECORD"

                Case "CODEDATA"
                    ' Shows the detail text captured from the last successful CodeCheck.
                    Call Me.ShowfrmCodeData(mCalcDetails, "Code check detail calculations")
            End Select

        End Set

    End Property
    '-------------------------------------------------------------------------
    Public Property RegisteredUser() As String

        Get
            RegisteredUser = mRegisteredUser

        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set

    End Property
    Public WriteOnly Property CodeCheckClassError() As String
        Set(ByVal Value As String)
            ' The string is converted to Boolean on assignment. "True", "False" or numeric text
            ' convert; any other text throws InvalidCastException.
            mHaveClassInputError = Value
        End Set
    End Property
    '----------------------------------------------------------------------------------------
    Private Sub ShowfrmCodeData(ByRef txt As String, ByRef caption_ As String)

        ' A new non-modal form opens on each call. Earlier ones stay open.
        Dim frm As New frmCodeData
        ' The text and caption are set after Show. The ByRef arguments are only read and are never
        ' changed.
        With frm
            .Show()
            .BringToFront()
            .txtData.Text = txt
            .Text = caption_
        End With

    End Sub
    '-----------------------------------------------------------------------------------------
    Public Sub InputData(ByRef SectionObject As cSectionProperties,
                         ByVal IsUserFy As Boolean, ByVal Fy As Double, ByVal Grade As String,
                         ByVal Lcolmajor As Double, ByVal Lcolminor As Double, ByVal Nsd As Double,
                         ByVal MySd As Double, ByVal MzSd As Double, ByVal MtSd As Double, ByVal VSd As Double,
                         ByVal Cmy As Double, ByVal Cmz As Double, ByRef InputUnits As String, ByRef SteelThicknessCode As String)

        ' All fields are stored before RecalculateAll, which reads them. mLb, mFu and the rolled
        ' flag are not set here.
        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mLcolMajor = Lcolmajor
        mLcolMinor = Lcolminor

        mNsd = Nsd
        mMysd = MySd
        mMzsd = MzSd
        mMtsd = MtSd
        mVsd = VSd
        mCmy = Cmy
        mCmz = Cmz
        mInputunits = InputUnits
        mSteelThicknessCode = SteelThicknessCode

        ' InputData is the usual entry point, since it stores the inputs and recalculates in one
        ' call. Values set later through the write-only properties count only at the next
        ' RecalculateAll.
        Call RecalculateAll()

    End Sub
    '-------------------------------------------------------------------
    Private Sub DisplayResults()
        '---------------------------------------------------

        Call DisplaySectionData()

        ' Warnings are cleared on every run, so only this run's slenderness warnings remain.
        Call Me.DisplayListWarning(frmMain.lstWarnings, "CLEAR")

        ' Slenderness over 250 is only a warning and does not stop the check.
        If mLcolMajor / mS.rmajor > 250 Then
            ' Slenderness is column length over radius of gyration. For example, 6000 over 20
            ' gives 300 and adds this warning.
            Call Me.DisplayListWarning(frmMain.lstWarnings, "Ly/iy > 250")
        End If

        If mLcolMinor / mS.rminor > 250 Then
            Call Me.DisplayListWarning(frmMain.lstWarnings, "Lz/iz > 250")
        End If

        ' Nsd, moments, shear and torque are all taken as absolute values, so a negative load on
        ' its own also shows the code check results.
        If Abs(mNsd) > 0 Or Abs(mMysd) > 0 Or Abs(mMzsd) > 0 Or Abs(mVsd) > 0 Or Abs(mMtsd) > 0 Then


            ' Shapes other than "O" skip the ratios, and the result labels keep whatever an
            ' earlier run wrote.
            Select Case mS.Shape

                Case "O"
                    Call Me.DisplayCodeCheckResultsCHS()
                Case Else

            End Select

        End If

        With frmMain
            ' Fyield receives the Fy used in this run, after any grade lookup.
            .Fyield = mFy
            Select Case mS.Shape

                Case "O"
                    .lblCapacities.Visible = False
                    .CapacitiesSecondLabel.Visible = False

                    ' The resistances are read from mCC, so this must run after CodeCheck, and
                    ' RecalculateAll keeps that order. They appear even when every load is zero,
                    ' because only the ratios above depend on a non-zero load.
                    .lblSecRd_0.Text = "Section Resistances kN, kNm"
                    .lblSecRd_1.Text = "Nt.Rd   = " & Format(mCC.TensionResistance, "0.00")
                    .lblSecRd_2.Text = "Ncy.Rd = " & Format(mCC.CompressionResistanceY, "0.00")
                    .lblSecRd_3.Text = "Ncz.Rd = " & Format(mCC.CompressionResistanceZ, "0.00")
                    .lblSecRd_4.Text = "M.Rd     = " & Format(mCC.MbendRd, "0.00")
                    .lblSecRd_5.Text = "Mt.Rd   = " & Format(mCC.MtorsionRd, "0.00")
                    .lblSecRd_6.Text = "V.Rd      = " & Format(mCC.ShearResistance, "0.00")
                    .lblSecRd_7.Text = "Material factor :"
                    .lblSecRd_8.Text = mchrGamma & "M  = " & Format(mCC.GammaM, "0.000")

                    ' The test is on the stored pressure, not on mApplyHydro, so these lines also
                    ' show while hydro is switched off. With zero pressure the three labels keep
                    ' their earlier text.
                    If mHydroPressure > 0 Then
                        .lbl_add_data_1.Text = "Hydro p.Sd (kPa) = " & Format(mHydroPressure, "0.00")
                        .lbl_add_data_2.Text = "Cap load  (kN) = " & Format(mHydroCapForce, "0.00")

                        If mHydroCapForceInNsd = True Then
                            .lbl_add_data_3.Text = "Cap load is in N.Sd"
                        Else
                            .lbl_add_data_3.Text = "Cap load is not in N.Sd"
                        End If
                    End If

                Case Else


            End Select

        End With

    End Sub

    Private Sub DisplaySectionData()
        '-------------------------
        Dim buff As String
        Dim Fmt As String = "00.00E+00"

        With frmMain

            ' ID, grade and Fy are written for every shape. lbl_Fy shows mCC.Fy, the value the
            ' check object was given.
            .lblsection.Text = mS.ID
            .lblGrade.Text = mGrade
            .lbl_Fy.Text = mCC.Fy

            ' All four pictures are hidden first so that only the one matching the shape is shown.
            ' A shape outside these four leaves none visible.
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False

            Select Case mS.Shape
            Case "I" : .imgShape_0.Visible = True

            Case "[" : .imgShape_1.Visible = True

            Case "[]" : .imgShape_2.Visible = True


            Case "O" : .imgShape_3.Visible = True

        End Select

        .lbl_sec_data_0.Text = "Moduli         y-y                  z-z"

        .lbl_sec_data_16.Text = "Wel"
        .lbl_sec_data_17.Text = "Zpl"

        ' The circular branch fills only the first three dimension labels, so lbl_sec_data_4 keeps
        ' any text from an earlier non-circular section. For a 323.9 by 12.5 tube, D/t shows as
        ' 25.9.
        If mS.Shape = "O" Then

            buff = "D = " & mS.Depth

            .lbl_sec_data_1.Text = buff

            buff = "t = " & mS.tweb

            .lbl_sec_data_2.Text = buff

            buff = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")

            .lbl_sec_data_3.Text = buff


        Else

            ' Non-circular sections show four plate dimensions: depth, flange width, flange
            ' thickness and web thickness.
            buff = "D = " & mS.Depth
            .lbl_sec_data_1.Text = buff

            buff = "B = " & mS.Bflange
            .lbl_sec_data_2.Text = buff

            buff = "T = " & mS.Tflange
            .lbl_sec_data_3.Text = buff

            buff = "tw = " & mS.tweb
            .lbl_sec_data_4.Text = buff


        End If

        buff = "Area = " & Format(mS.Area, Fmt)
        .lbl_sec_data_5.Text = buff

        ' Ixx is shown as Iy and Iyy as Iz, matching the y-y and z-z axis naming used elsewhere.
        buff = "Iy = " & Format(mS.Ixx, Fmt)
        .lbl_sec_data_6.Text = buff

        buff = "Iz = " & Format(mS.Iyy, Fmt)
        .lbl_sec_data_7.Text = buff

        ' Only the label text changes by shape; both branches show rxx and ryy.
        If mS.Shape = "I" Or mS.Shape = "[" Then

            buff = "iy = " & Format(mS.rxx, "####.## ")
            .lbl_sec_data_8.Text = buff

            buff = "iz = " & Format(mS.ryy, "####.## ")

            .lbl_sec_data_9.Text = buff
        Else
            buff = "ry = " & Format(mS.rxx, "####.## ")

            .lbl_sec_data_8.Text = buff

            buff = "rz = " & Format(mS.ryy, "####.## ")

            .lbl_sec_data_9.Text = buff

        End If


        ' Area in mm² times 7850 kg/m³ divided by 10^6 gives kg/m. For example, 10000 mm² gives
        ' 78.5 kg/m.
        buff = "section weight = " & Format((mS.Area * 7850) / 1000000, "0.0") & " kg/m"
        .lbl_sec_data_13.Text = buff

        ' The two moduli rows take Zxx/Zyy and Sxx/Syy, in the same scientific format as area and
        ' inertia.
        buff = Format(mS.Zxx, Fmt)
        .lbl_sec_data_11.Text = buff

        buff = Format(mS.Zyy, Fmt)

        .lbl_sec_data_12.Text = buff

        buff = Format(mS.Sxx, Fmt)

        .lbl_sec_data_14.Text = buff

        buff = Format(mS.Syy, Fmt)

        .lbl_sec_data_15.Text = buff


    End With

End Sub

    Private Sub DisplayCodeCheckResultsCHS()
        ' Each sum is the value that one pass/fail light tests. All of them are recomputed from
        ' mCC on every call.
        Dim sum1, sum3, sum4, sum6, sum7 As Double

        With frmMain


            ' In the hydro branch only V.Sd/V.Rd is labelled and lbl_res_3 is left as it was. The
            ' light below still includes InteractionRatio11.
            Select Case mApplyHydro
                Case True
                    .lbl_res_0.Text = "6.3.5 Shear"
                    .lbl_res_1.Text = "V.Sd / V.Rd            = "
                    .lbl_res_2.Text = Format(mCC.InteractionRatio10, "0.00")
                Case Else
                    .lbl_res_0.Text = "6.3.5 Shear, 6.3.8.4 Shear interaction"
                    .lbl_res_1.Text = "V.Sd / V.Rd            = "
                    .lbl_res_2.Text = Format(mCC.InteractionRatio10, "0.00")
                    ' The wording follows Msg1 from the check object. "(6.32)" shows a moment
                    ' ratio, and any other message shows the M term over V term ratio.
                    If mCC.Msg1 = "(6.32)" Then
                        .lbl_res_3.Text = "M.Sd / M.Rd  " & mCC.Msg1 & "   =  " & Format(mCC.InteractionRatio11, "0.00")
                    Else
                        .lbl_res_3.Text = mCC.Msg1 & "  M term / V term   =  " & Format(mCC.InteractionRatio11, "0.00")
                    End If

            End Select

            ' One light covers both shear ratios: the larger of V.Sd/V.Rd and the interaction
            ' ratio decides pass or fail.
            Call PassFail(.lblPass_Fail_0, Max(mCC.InteractionRatio10, mCC.InteractionRatio11))

            ' Negative Nsd is treated as tension and zero or positive as compression, here and in
            ' every print routine.
            If mNsd < 0 Then

                If mApplyHydro = False Then

                    .lbl_res_4.Text = "6.3.8.1 Axial tension and bending"
                    .lbl_res_5.Text = "(6.26)  No hydrostatic"
                    ' The two interaction ratios are added. For example, 0.62 + 0.31 = 0.93 lights
                    ' green, while 0.62 + 0.45 = 1.07 lights red with an X.
                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                    .lbl_res_6.Text = ""
                    .lbl_res_7.Text = Format(mCC.InteractionRatio1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.InteractionRatio2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")

                    Call PassFail(.lblPass_Fail_1, sum1)

                Else


                    .lbl_res_4.Text = "6.3.9.1 Axial tension and bending"
                    If mHydroCapForceInNsd = False Then
                        ' Msg2 from the check object names the equation used, placed in front of
                        ' the method text.
                        .lbl_res_5.Text = mCC.Msg2 & " Hydrostatic, method A"

                    Else
                        .lbl_res_5.Text = mCC.Msg2 & " Hydrostatic, method B"
                    End If

                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2

                    .lbl_res_6.Text = ""

                    .lbl_res_7.Text = Format(mCC.InteractionRatio1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.InteractionRatio2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")

                    Call PassFail(.lblPass_Fail_1, sum1)


                    ' In tension, hoop buckling is shown only under hydro. Its ratio is tested on
                    ' its own by the second light.
                    .lbl_res_11.Text = "6.3.6.1 Hoop buckling (6.15)"
                    sum3 = mCC.InteractionRatio21

                    .lbl_res_12.Text = "(6.15)   "
                    .lbl_res_13.Text = "fp.Sd  /"
                    .lbl_res_14.Text = "fh.Rd ="
                    .lbl_res_15.Text = Format(sum3, "0.00")

                    Call PassFail(.lblPass_Fail_2, sum3)
                End If


            Else
                ' compression

                If mApplyHydro = False Then
                    ' Compression without hydro shows two equations, (6.27) and (6.28), each with
                    ' its own light.
                    .lbl_res_4.Text = "6.8.3.2 Axial compression and bending"
                    .lbl_res_5.Text = "(6.27) No hydrostatic"
                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2

                    .lbl_res_6.Text = ""

                    .lbl_res_7.Text = Format(mCC.InteractionRatio1, "0.00") & " + "
                    .lbl_res_8.Text = Format(mCC.InteractionRatio2, "0.00") & " = "
                    .lbl_res_9.Text = Format(sum1, "0.00")

                    Call PassFail(.lblPass_Fail_1, sum1)


                    .lbl_res_11.Text = "(6.28)"
                    sum3 = mCC.InteractionRatio4 + mCC.InteractionRatio5

                    .lbl_res_12.Text = ""
                    .lbl_res_13.Text = Format(mCC.InteractionRatio4, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.InteractionRatio5, "0.00") & " = "
                    .lbl_res_15.Text = Format(sum3, "0.00")

                    Call PassFail(.lblPass_Fail_2, sum3)

                Else
                    ' Unlike the tension branch, this method text carries no Msg2 prefix. Msg2
                    ' goes to lbl_res_6 only when the first sum is shown.
                    .lbl_res_4.Text = "6.3.9.2 Axial compression and bending"
                    If mHydroCapForceInNsd = False Then
                        .lbl_res_5.Text = " Hydrostatic, method A"
                    Else
                        .lbl_res_5.Text = " Hydrostatic, method B"
                    End If

                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2

                    ' The first interaction equation is shown only when its sum is positive, so a
                    ' zero sum leaves these labels as they were.
                    If sum1 > 0 Then
                        .lbl_res_6.Text = mCC.Msg2
                        .lbl_res_7.Text = Format(mCC.InteractionRatio1, "0.00") & " + "
                        .lbl_res_8.Text = Format(mCC.InteractionRatio2, "0.00") & " = "
                        .lbl_res_9.Text = Format(sum1, "0.00")

                        Call PassFail(.lblPass_Fail_1, sum1)
                    End If

                    ' Msg3 from the check object labels the second equation. lbl_res_12 is not
                    ' written in this branch.
                    .lbl_res_11.Text = mCC.Msg3
                    sum3 = mCC.InteractionRatio4 + mCC.InteractionRatio5

                    .lbl_res_13.Text = Format(mCC.InteractionRatio4, "0.00") & " + "
                    .lbl_res_14.Text = Format(mCC.InteractionRatio5, "0.00") & " = "
                    .lbl_res_15.Text = Format(sum3, "0.00")

                    Call PassFail(.lblPass_Fail_2, sum3)

                    ' In compression, hoop buckling uses the third row and light, because the
                    ' first two rows hold the interaction equations.
                    .lbl_res_16.Text = "6.3.6.1 Hoop buckling"
                    sum4 = mCC.InteractionRatio21

                    .lbl_res_17.Text = "(6.15)   "
                    .lbl_res_18.Text = "fp.Sd /"
                    .lbl_res_19.Text = "fh.Rd = "
                    .lbl_res_20.Text = Format(sum4, "0.00")

                    Call PassFail(.lblPass_Fail_3, sum4)

                End If

            End If

            ' Torsion is shown on every path, even with zero torque.
            .lbl_res_21.Text = "(6.14) Torsion"
            .lbl_res_22.Text = "Mt.Sd/"
            .lbl_res_23.Text = "Mt.Rd = "
            .lbl_res_24.Text = Format(mCC.InteractionRatio12, "0.00")

            Call PassFail(.lblPass_Fail_4, mCC.InteractionRatio12)

            ' Equation 6.41 is shown only when the check object reports it applied.
            If mCC.Hydro_6_41_Used = True Then
                sum6 = mCC.InteractionRatio7 + mCC.InteractionRatio8
                .lbl_res_34.Text = "fc.Sd > 0.5*fhe/gM, fcle > 0.5*fhe"
                .lbl_res_26.Text = "(6.41)"
                .lbl_res_27.Text = Format(mCC.InteractionRatio7, "0.00") & " + "
                .lbl_res_28.Text = Format(mCC.InteractionRatio8, "0.00") & " = "
                .lbl_res_29.Text = Format(sum6, "0.00")
                Call PassFail(.lblPass_Fail_5, sum6)
            End If

            ' Rings

            sum7 = mCC.InteractionRatio20

            ' A zero ring ratio is taken as no ring check, and the row is not shown.
            If sum7 > 0 Then

                ' When its condition fails, neither this row nor the 6.41 row is blanked, so each
                ' keeps the text of an earlier run.
                .lbl_res_30.Text = "(6.3.6.2)"
                .lbl_res_31.Text = "Ic/Iring"
                .lbl_res_32.Text = "="
                .lbl_res_33.Text = Format(sum7, "#0.00")


                Call PassFail(.lblPass_Fail_6, sum7)
            End If

        End With

    End Sub

    ''' <summary>
    ''' DataError is an output. It starts False and any failed rule sets it, and every message is
    ''' collected so all problems show together.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False

        Call Me.DisplayListError(frmMain.lstErrors, "CLEAR")
        '
        ' general checks
        If (mCmz <= 0 Or mCmy <= 0 Or mCmz > 1 Or mCmy > 1) Then
            ' A factor of exactly 0 is rejected and exactly 1.0 is accepted. One message covers
            ' both factors.
            Call Me.DisplayListError(frmMain.lstErrors, "Cm(z,y) is  < 0   or > 1.0")
            DataError = True
        End If
        ' The D/t limit and the 6 mm minimum use tweb for every shape, and every failed rule adds
        ' its own message and beep.
        If (mS.Depth / mS.tweb > 120) Then
            ' For example, 1000 over 8 gives 125 and fails, while 1200 over 10 gives exactly 120
            ' and passes.
            Beep()
            Call Me.DisplayListError(frmMain.lstErrors, "D/t > 120")
            DataError = True
        End If
        ' The limit of 6 is compared with tweb as stored, in the section's own units.
        If (mS.tweb < 6) Then
            Beep()
            Call Me.DisplayListError(frmMain.lstErrors, "t < 6mm")
            DataError = True
        End If

        '
        Select Case mS.Shape

            Case "O"

            Case Else


        End Select

        ' This final beep comes on top of the per-rule beeps. A Cm failure alone beeps once, and a
        ' D/t or thickness failure beeps at least twice.
        If DataError Then
            Beep()

        End If

    End Sub

#Region "recalc"
    '-------------------------------------------------------------------------------

    Public Sub RecalculateAll()
        '-----------------------------
        Dim DataError As Boolean
        Dim y As New cSteelYield

        ' Validation runs first and also fills the error list that the later checks extend.
        Call CheckInputData(DataError)

        ' CheckInputData has already cleared and refilled the error list, so the Fy and hydro
        ' checks below append to it and do not clear it.
        If DataError = True Then Exit Sub

        ' Cleared only after the first checks pass. An exit on the Fy or hydro checks below
        ' therefore leaves the details empty, while an exit above keeps the previous run's text.
        mCalcDetails = ""

        If mIsUserFy = True Then

            ' A user Fy must lie in (100, 800] MPa. Exactly 100 is rejected and exactly 800 is
            ' accepted.
            If mFy <= 100 Or mFy > 800 Then
                Call DisplayListError(frmMain.lstErrors, "Fy is < 100   or > 800")
                DataError = True
            End If
        Else

            y = New cSteelYield
            y.OutputUnits = "UK"
            y.Grade = mGrade

            ' The thickness that governs the yield lookup is the wall for a circular section and
            ' the flange for every other shape.
            Select Case mS.Shape

                Case "O"
                    y.thickness = mS.tweb
                Case Else
                    y.thickness = mS.Tflange
            End Select

            ' The grade tables are looked up by thickness in mm, so a section in inches is scaled
            ' by 25.4 (0.5 in gives 12.7 mm).
            If mS.Units <> "mm" Then y.thickness *= 25.4
            ' The thickness code picks the grade table: "US" for AISC, "EN" for EN10025, "BS" for
            ' BS5950_2000 and "NK" for NORSOK. The match is case-sensitive.
            Select Case mSteelThicknessCode

                Case "US"

                    mFy = y.FyByMaterialCode("AISC")


                Case "EN"

                    mFy = y.FyByMaterialCode("EN10025")

                Case "BS"

                    mFy = y.FyByMaterialCode("BS5950_2000")

                Case "NK"


                    mFy = y.FyByMaterialCode("NORSOK")

                Case Else
                    ' The run continues after this message, using whatever mFy held before.
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)

            End Select

        End If

        ' A hydrostatic check needs a positive pressure, or the pressure-dependent equations have
        ' nothing to check.
        If mApplyHydro = True And mHydroPressure <= 0 Then
            ' This error can appear together with a failed user Fy range, because neither check
            ' exits before the other.
            Call Me.DisplayListError(frmMain.lstErrors, "Hydro check but no hydro load applied")
            DataError = True
        End If

        ' An early exit keeps mCC from the last successful run, so the display and printouts still
        ' show those results until inputs pass again.
        If DataError Then Exit Sub


        ' The order matters. The new object receives its inputs before CodeCheck runs, and
        ' DisplayResults reads results from it, so the display comes last.
        Call Me.CreateCodeCheckObject()

        mCC.CodeCheck()
        ' CalcDetails is copied straight after CodeCheck, so the CODEDATA view shows this run.
        mCalcDetails = mCC.CalcDetails

        Call Me.DisplayResults()

    End Sub
    '-------------------------------------------------------------------------------------------------------------------

    Private Sub CreateCodeCheckObject()

        ' A new object is built on every recalculation, so no result from an earlier run can leak
        ' into this one.
        mCC = New cNorsokCHS

        ' mCC is late bound, so a misspelled property name below fails only at run time, when this
        ' block runs.
        With mCC
            .Section = mS
            .Pdaxial = mNsd
            .MdMajor = mMysd
            .MdMinor = mMzsd
            .MdTorsion = mMtsd
            .DesignShear = mVsd

            .HaveALSload = Me.mHaveALSload

            .ApplyHydrostaticLoad = mApplyHydro
            If mApplyHydro = True Then
                .HydrostaticPressure = mHydroPressure

            Else
                ' The stored pressure is kept when hydro is off, so switching hydro back on
                ' restores it without re-entry, while the check sees zero.
                .HydrostaticPressure = 0
            End If

            ' The cap force and ring data are passed whether or not hydro is on. With hydro off,
            ' the check receives zero pressure.
            .HydrostaticCapForceInNsd = mHydroCapForceInNsd
            .HydrostaticCapForce = mHydroCapForce
            .RingSpacing = mRingSpacing
            .RingType = mRingType
            .RingWebT = mRingtw
            .RingWebD = mRingWebD
            .RingFlangeT = mRingTf
            .RingFlangeB = mRingBf
            ' These factors have already passed the range check in CheckInputData.
            .MomentFactorY = mCmy
            .MomentFactorZ = mCmz
            ' Column lengths, the same values that DisplayResults divides by the radii of gyration
            ' for the slenderness warnings.
            .LcolY = mLcolMajor
            .LcolZ = mLcolMinor
            ' mFy is passed here, after RecalculateAll has set it from the user value or from the
            ' grade and thickness lookup.
            .Fy = mFy


        End With

    End Sub

#End Region
    '
    '---------------------------------------------------------------------------
#Region "Print"
    ''' <summary>
    ''' Restores section properties and Fy only. Loads, lengths and Cm factors in the file are read
    ''' past but not applied.
    ''' </summary>
    Public Sub RestoreInputData(ByVal fname As String)
        '-----------------------------------------------------
        Dim fnum As Short = FreeFile()
        ' Counts non-comment lines after the Iwarping line, stopping at 11.
        Dim cnt As Short
        Dim buff As String
        Dim intbuff As String

        ' The file is opened before the Try, so a failed open throws before the cursor changes,
        ' and no file needs closing.
        FileOpen(fnum, fname, OpenMode.Input)
        Cursor.Current = Cursors.WaitCursor
        Try

        ' ID 	Rolled?	Shape	  D	    tf	   T2	    B     A	        Ix   	Iy    	Sx	        Sy	        J 	    Iw	
        buff = LineInput(fnum)       '* data - AISC/API - imperial - WSD
        ' The first two lines are read and discarded whatever they hold. SaveInputData writes two
        ' "*" lines there.
        buff = LineInput(fnum)       '* data - AISC/API - LRFD 
        buff = LineInput(fnum)
        ' The third line gives the ID, with spaces trimmed on both sides.
        mS.ID = RTrim(LTrim(buff))

        ' The fourth line holds the descriptor and the rolled flag. Only the flag is restored.
        buff = LineInput(fnum)

        ' SaveInputData writes the rolled flag at TAB(11), so columns 11 to 30 hold "True" or
        ' "False". Any other text leaves mRolled, mWelded and both option buttons as they were.
        intbuff = RTrim(LTrim(Mid(buff, 11, 20)))
        Select Case UCase(intbuff)

            Case Is = "TRUE"
                mRolled = True
                mWelded = False

                frmMain.ManufactureOptionFirst.Checked = True
                frmMain.ManufactureOptionSecond.Checked = False

            Case Is = "FALSE"

                mRolled = False
                mWelded = True

                frmMain.ManufactureOptionFirst.Checked = False
                frmMain.ManufactureOptionSecond.Checked = True
        End Select

        buff = LineInput(fnum)
        ' The shape code must match exactly, such as "O", for the display and the sheets to take
        ' their circular branches.
        mS.Shape = RTrim(LTrim(buff))

        buff = LineInput(fnum)
        ' Val stops at the first character it cannot read and ignores regional settings, so "12,5"
        ' gives 12.
        mS.Depth = Val(buff)

        buff = LineInput(fnum)
        mS.Bflange = Val(buff)

        buff = LineInput(fnum)
        mS.Tflange = Val(buff)


        buff = LineInput(fnum)
        mS.tweb = Val(buff)

        buff = LineInput(fnum)
        mS.Area = Val(buff)

        buff = LineInput(fnum)
        ' SaveInputData writes Ixx and Iyy in these two positions, and they are read back into
        ' Imajor and Iminor.
        mS.Imajor = Val(buff)

        buff = LineInput(fnum)
        mS.Iminor = Val(buff)

        buff = LineInput(fnum)
        mS.Sxx = Val(buff)

        buff = LineInput(fnum)
        mS.Syy = Val(buff)

        buff = LineInput(fnum)
        mS.Jtorsion = Val(buff)

        buff = LineInput(fnum)
        mS.Iwarping = Val(buff)

        cnt = 0

        Do
            ' Lines whose first non-blank character is "*" are skipped, so "* loads" does not
            ' count towards cnt.
            Do
                ' LineInput throws if the file ends inside this inner loop. The Finally still
                ' closes the file, but the form is not updated.
                buff = LineInput(fnum)
            Loop While Left(LTrim(buff), 1) = "*"

            If cnt <= 10 And Left(buff, 9) <> "Fy     = " Then
                cnt += 1

            Else

                ' The "Fy     = " line, the twelfth non-comment line after the Iwarping line, and
                ' every non-comment line after it set mFy, because cnt stops counting at 11. Mid from
                ' column 10 skips the nine-character "Fy     = " prefix, so "Fy     = 355" gives 355.
                mFy = Val(Mid(buff, 10, 20))


            End If

        Loop While Not EOF(fnum)

        Finally
        ' Runs both on success and on a read error, so the file number is released and the cursor
        ' reset either way.
        FileClose(fnum)
        Cursor.Current = Cursors.Default
        End Try

        With frmMain

            ' Only the ID and Fy reach the form. RecalculateAll is not called, so the results on
            ' screen stay from the previous run until the next recalculation.
            .lblsection.Text = mS.ID

            ' The Fy box is enabled and filled so the restored value can be edited before
            ' recalculating.
            .txt_Fy.Enabled = True
            .txt_Fy.Text = mFy
            .lbl_Fy.Text = mFy

        End With

    End Sub
    ''' <summary>
    ''' OpenMode.Output replaces any existing file. The layout must stay in step with
    ''' RestoreInputData, which reads values by line position.
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)
        '----------------------------------------------------------
        Dim fnum As Short = FreeFile()

        FileOpen(fnum, fname, OpenMode.Output)

        With mS

            ' Written as a "*" line, and RestoreInputData discards it as one of its two header
            ' lines.
            PrintLine(fnum, "* file = " & fname)

            PrintLine(fnum, "* data - AISC/API - LRFD ")

            ' From here the line order must match the LineInput sequence in RestoreInputData: ID,
            ' descriptor with flag, shape, then eleven numeric section lines.
            PrintLine(fnum, .ID)

            ' TAB(11) puts the rolled flag at column 11, where RestoreInputData reads it with
            ' Mid(buff, 11, 20).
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

        ' Each value follows a nine-character "name   = " prefix, which the restore reads from
        ' column 10.
        PrintLine(fnum, "Lb     = " & mLb)

        ' Lengths, the ASF line and the loads are written to the file. The restore counts past
        ' them and applies only the Fy line.
        PrintLine(fnum, "Lyy    = " & mLcolMajor)
        PrintLine(fnum, "Lzz    = " & mLcolMinor)
        ' ASF is written with an empty value.
        PrintLine(fnum, "ASF    = " & "")

        PrintLine(fnum, "* loads ")

        ' Numbers are joined with "&", which uses the current culture's decimal separator, while
        ' Val on restore reads only a point.
        PrintLine(fnum, "Nsd    = " & mNsd)

        PrintLine(fnum, "MySd   = " & mMysd)
        PrintLine(fnum, "MzSd   = " & mMzsd)

        PrintLine(fnum, "Vsd    = " & mVsd)
        ' Mtsd is not written to the file.
        PrintLine(fnum, "Fy     = " & mFy)

        FileClose(fnum)

    End Sub

    ''' <summary>
    ''' The dialog result decides everything. OK copies the printer and sets margins, and any other
    ''' result abandons the document.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As PrintDialog, ByVal dlgPrintPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        '--------------------------------------------------------------------
        Dim docToPrint As Printing.PrintDocument = New Printing.PrintDocument()

        ' StandardPrintController prints without the page-progress dialog.
        docToPrint.PrintController = New System.Drawing.Printing.StandardPrintController()

        ' Cancelling the dialog returns without printing or previewing.
        If dlgPrint.ShowDialog() = DialogResult.OK Then
            ' Only the printer name is copied from the dialog. Its other settings are not carried
            ' over to this document.
            docToPrint.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName

            ' Setting the margins
            docToPrint.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 15, 10)

            ' With OriginAtMargins True, the page's drawing coordinates start at the top-left
            ' margin corner.
            docToPrint.OriginAtMargins = True

        Else

            docToPrint = Nothing
            Exit Sub

        End If

        ' Print_Output draws the page each time the document prints or the preview renders it.
        AddHandler docToPrint.PrintPage, AddressOf Me.Print_Output

        If IsPrintPreview Then

            dlgPrintPreview.Document = docToPrint

            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview is closed, so the handler is still attached
            ' while the preview renders pages.
            dlgPrintPreview.ShowDialog()

        Else

            ' Print returns only after the page has been produced, so the handler below is removed
            ' after printing.
            docToPrint.Print()

        End If

        ' Detached here so this document holds no reference to Me after printing.
        RemoveHandler docToPrint.PrintPage, AddressOf Me.Print_Output

    End Sub

    ''' <summary>
    ''' Draws a single page; HasMorePages is never set, so content past the bottom margin is cut
    ''' off.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' y is the running vertical position. It is handed ByRef to each section routine so that
        ' each continues below the last.
        Dim y As Single
        'std margin setup
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then

            'headers
            y = 170
        Else
            ' If the header routine returns False, nothing more is drawn on the page.
            Exit Sub
        End If

        ' Ten equal columns across the margin width. A 750-unit width gives Tab = 75, so h4X sits
        ' 225 units in from the left margin.
        Dim Tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim L1 As Integer = e.MarginBounds.X
        Dim LeftX As Single = L1
        Dim h2X As Single = L1 + Tab
        Dim h3X As Single = L1 + 2 * Tab
        Dim h4X As Single = L1 + 3 * Tab
        Dim h5X As Single = L1 + 4 * Tab
        Dim h6X As Single = L1 + 5 * Tab
        Dim h7X As Single = L1 + 6 * Tab
        Dim h8X As Single = L1 + 7 * Tab
        Dim h9X As Single = L1 + 8 * Tab
        Dim h10X As Single = L1 + 9 * Tab


        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim printFontbold As New Font("Courier New", 10, FontStyle.Bold)
        Dim lineH As Single = printFont.GetHeight(e.Graphics)
        Dim blank As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' The title comes from the check object, so at least one successful recalculation must
        ' have created mCC before printing.
        e.Graphics.DrawString("Code check to " & mCC.Title, printFontbold, Brushes.Black, CSng(L1), CSng(y))
        y += lineH

        ' Load data, section data and results are drawn in this order, and each advances y.
        Call PrintLoadData(e, y)
        Call PrintSectionData(e, y)

        ' Only circular sections print results. Other shapes get only the title, loads and section
        ' data.
        Select Case mS.Shape

            Case "O"
                Call PrintCodeCheckResultsCHS(e, y)
            Case Else

        End Select


        lineH = printFont.GetHeight(e.Graphics)

        ' The three footer lines are anchored four lines above the bottom margin, whatever the
        ' height of the content above.
        y = e.MarginBounds.Bottom - (4 * lineH)

        ' The footers come from General1, not from the mFooter fields used by the Word sheet.
        e.Graphics.DrawString(General1.Footer1, printFont, Brushes.Black, e.MarginBounds.Left, CSng(y))
        y += lineH
        e.Graphics.DrawString(General1.Footer2, printFont, Brushes.Black, e.MarginBounds.Left, CSng(y))
        y += lineH
        e.Graphics.DrawString(General1.Footer3, printFont, Brushes.Black, e.MarginBounds.Left, CSng(y))
        ' The fonts are disposed at the end of each page draw. Each helper creates and disposes
        ' its own.
        printFont.Dispose()
        printFontbold.Dispose()

    End Sub
    '-------------------------------------------------------------------

#Region "ccheck details print"
    '
    '------------------------------------------------------------------------------------------------
    Private Sub PrintCodeCheckResultsCHS(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '-------------------------------------------------------------------
        Dim Tab As Integer = CInt(e.MarginBounds.Width / 10)
        ' The ten-column grid is built the same way as in Print_Output, so x positions line up
        ' across the routines.
        Dim L1 As Integer = e.MarginBounds.X

        Dim LeftX As Single = L1
        Dim h2X As Single = L1 + Tab
        Dim h3X As Single = L1 + 2 * Tab
        Dim h4X As Single = L1 + 3 * Tab
        Dim h5X As Single = L1 + 4 * Tab
        Dim h6X As Single = L1 + 5 * Tab
        Dim h7X As Single = L1 + 6 * Tab
        Dim h8X As Single = L1 + 7 * Tab
        Dim h9X As Single = L1 + 8 * Tab
        Dim h10X As Single = L1 + 9 * Tab

        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim printFontbold As New Font("Courier New", 10, FontStyle.Bold)
        Dim ftItalic As New Font("Courier New", 10, FontStyle.Italic)
        Dim ftBoldI As New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)

        Dim lineH As Single = printFont.GetHeight(e.Graphics)
        Dim blank As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim mystr As String
        ' Five sums feed the final verdict. Each path fills only the sums it evaluates.
        Dim sum1, sum2, sum3, sum4, sum5 As Double

        sum1 = 0.0
        sum2 = 0.0
        sum3 = 0.0
        sum4 = 0.0
        sum5 = 0.0

        e.Graphics.DrawString("Section Design Resistances   (kN, kNm)", printFontbold, Brushes.Black, CSng(L1), CSng(y))
        y += lineH
        ' The resistances are set in three columns, at the first, fourth and seventh grid
        ' positions.
        e.Graphics.DrawString("Nt.Rd  = " & Format(mCC.TensionResistance, "0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))
        e.Graphics.DrawString("Ncy.Rd = " & Format(mCC.CompressionResistanceY, "0.00"), printFont, Brushes.Black, CSng(h4X), CSng(y))
        e.Graphics.DrawString("Ncz.Rd = " & Format(mCC.CompressionResistanceZ, "0.00"), printFont, Brushes.Black, CSng(h7X), CSng(y))
        y += lineH

        e.Graphics.DrawString("M.Rd   = " & Format(mCC.MbendRd, "0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))
        e.Graphics.DrawString("Mt.Rd  = " & Format(mCC.MtorsionRd, "0.00"), printFont, Brushes.Black, CSng(h4X), CSng(y))
        e.Graphics.DrawString("V.Rd   = " & Format(mCC.ShearResistance, "0.00"), printFont, Brushes.Black, CSng(h7X), CSng(y))

        y += 2 * lineH

        e.Graphics.DrawString("Code check results", printFontbold, Brushes.Black, CSng(L1), CSng(y))
        y += lineH

        ' The heading follows mHaveALSload directly, while the printed factor is the one the check
        ' object used.
        If mHaveALSload = True Then
            e.Graphics.DrawString("Load case is ALS or SLS and  " & mchrGamma & ".M is either 1.0 or from 6.3.7/1.15 (= " & Format(mCC.GammaM, "0.00") & ")", printFont, Brushes.Black, CSng(L1), CSng(y))
        Else
            e.Graphics.DrawString("Load case is ULS and  " & mchrGamma & ".M is either 1.15 or from 6.3.7 (= " & Format(mCC.GammaM, "0.00") & ")", printFont, Brushes.Black, CSng(L1), CSng(y))
        End If
        y += 2 * lineH

        If mApplyHydro = True Then
            e.Graphics.DrawString("6.3.5 Shear", ftItalic, Brushes.Black, CSng(L1), CSng(y))
        Else
            e.Graphics.DrawString("6.3.5 Shear, 6.3.8.3,4 Shear interaction", ftItalic, Brushes.Black, CSng(L1), CSng(y))
        End If
        y += lineH

        ' Both branches print V.Sd/Vpl.Rd and Msg1. Only the no-hydro branch adds the interaction
        ' ratio on the same line.
        If mApplyHydro = True Then

            e.Graphics.DrawString("(6.13)", printFont, Brushes.Black, CSng(L1), CSng(y))
            e.Graphics.DrawString(" V.Sd / Vpl.Rd  = " & Format(mCC.InteractionRatio10, "0.00"), printFont, Brushes.Black, CSng(h3X), CSng(y))
            e.Graphics.DrawString(mCC.Msg1, printFont, Brushes.Black, CSng(h6X), CSng(y))

        Else

            e.Graphics.DrawString("(6.13)", printFont, Brushes.Black, CSng(L1), CSng(y))
            e.Graphics.DrawString(" V.Sd / Vpl.Rd  = " & Format(mCC.InteractionRatio10, "0.00"), printFont, Brushes.Black, CSng(h3X), CSng(y))
            e.Graphics.DrawString(mCC.Msg1, printFont, Brushes.Black, CSng(h6X), CSng(y))

            If mCC.Msg1 = "(6.32)" Then
                e.Graphics.DrawString("M.Sd / M.Rd     = " & Format(mCC.InteractionRatio11, "0.00"), printFont, Brushes.Black, CSng(h7X), CSng(y))
            Else
                e.Graphics.DrawString("M term / V term = " & Format(mCC.InteractionRatio11, "0.00"), printFont, Brushes.Black, CSng(h7X), CSng(y))
            End If

        End If

        y += lineH

        ' sum4 holds the torsion ratio so that the verdict tests it. The hydro routine may raise
        ' it to the ring ratio.
        sum4 = mCC.InteractionRatio12

        e.Graphics.DrawString("(6.14) ", ftItalic, Brushes.Black, CSng(L1), CSng(y))
        e.Graphics.DrawString("Mt.Sd / Mt.Rd = " & Format(mCC.InteractionRatio12, "0.00"), printFont, Brushes.Black, CSng(h3X), CSng(y))


        y += 2 * lineH

        If mApplyHydro = True Then

            ' The hydro routine fills the sums ByRef, so the verdict below includes its equations.
            Call PrintCodeCheckResultsCHShydro(e, y, sum1, sum2, sum3, sum4, sum5)

        Else

            ' Tension without hydro has one equation. Compression has two, printed below the Cm
            ' factors.
            If mNsd < 0 Then

                e.Graphics.DrawString("6.3.8.1 axial tension and bending without hydrostatic loading", ftItalic, Brushes.Black, CSng(L1), CSng(y))
                y += lineH
                sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                e.Graphics.DrawString("(6.26)", ftItalic, Brushes.Black, CSng(L1), CSng(y))
                e.Graphics.DrawString(Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00"), printFont, Brushes.Black, CSng(h3X), CSng(y))

            Else


                e.Graphics.DrawString("6.8.3.2  axial compression and bending without hydrostatic load", ftItalic, Brushes.Black, CSng(L1), CSng(y))

                y += lineH
                e.Graphics.DrawString("Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))

                y += lineH
                sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                e.Graphics.DrawString("(6.27)", printFont, Brushes.Black, CSng(L1), CSng(y))
                mystr = (Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00"))

                e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))
                y += lineH

                ' sum2 is set only on this compression path, so in tension it stays 0 and passes.
                sum2 = mCC.InteractionRatio4 + mCC.InteractionRatio5
                e.Graphics.DrawString("(6.28)", printFont, Brushes.Black, CSng(L1), CSng(y))
                mystr = Format(mCC.InteractionRatio4, "0.00") & " + " & Format(mCC.InteractionRatio5, "0.00") & " = " & Format(sum2, "0.00")

                e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))

            End If

        End If

        ' Space before the verdict. For example, sum1 = 0.80 with sum2 = 1.02 prints "Section
        ' fails", even though (6.27) passes.
        y += 3 * lineH

        ' Each sum starts at 0, so an equation that was not evaluated on this path counts as
        ' passing. The hoop ratio InteractionRatio21 is tested even when no hydrostatic load is
        ' applied.
        If sum1 <= 1 And sum2 <= 1.0 And sum3 <= 1.0 And sum4 <= 1.0 And sum5 <= 1 _
                    And mCC.InteractionRatio10 <= 1 And mCC.InteractionRatio11 <= 1 And mCC.InteractionRatio21 <= 1 Then

            ' The pass text names the section by its ID, in bold underlined type.
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, ftBoldI, Brushes.Black, CSng(h5X), CSng(y))
        Else
            e.Graphics.DrawString("Section fails", printFontbold, Brushes.Black, CSng(h5X), CSng(y))
        End If
        printFont.Dispose()
        printFontbold.Dispose()
        ftItalic.Dispose()
        ftBoldI.Dispose()


    End Sub
    ''' <summary>
    ''' sum1 and sum3 are always set here, sum2 only in compression and sum5 only when 6.41 applies.
    ''' sum4 is only ever raised, when rings exist.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHShydro(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single,
                                              ByRef sum1 As Double, ByRef sum2 As Double, ByRef sum3 As Double, ByRef sum4 As Double, ByRef sum5 As Double)
        '--------------------------------------------------------------------------------------------------

        Dim Tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim L1 As Integer = e.MarginBounds.X

        Dim LeftX As Single = L1
        Dim h2X As Single = L1 + Tab
        Dim h3X As Single = L1 + 2 * Tab
        Dim h4X As Single = L1 + 3 * Tab
        Dim h5X As Single = L1 + 4 * Tab
        Dim h6X As Single = L1 + 5 * Tab
        Dim h7X As Single = L1 + 6 * Tab
        Dim h8X As Single = L1 + 7 * Tab
        Dim h9X As Single = L1 + 8 * Tab
        Dim h10X As Single = L1 + 9 * Tab

        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim printFontbold As New Font("Courier New", 10, FontStyle.Bold)
        Dim ftItalic As New Font("Courier New", 10, FontStyle.Italic)
        Dim ftBoldI As New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)


        Dim lineH As Single = printFont.GetHeight(e.Graphics)
        Dim blank As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim mystr As String

        ' The same tension/compression split as on screen, on the sign of mNsd.
        If mNsd < 0 Then
            e.Graphics.DrawString(" 6.3.9.1 axial tension and bending with hydrostatic loading.", ftItalic, Brushes.Black, CSng(L1), CSng(y))


            If mHydroCapForceInNsd = False Then
                mystr = "Method A"

            Else
                mystr = "Method B"

            End If

            y += lineH


            e.Graphics.DrawString(mystr, ftItalic, Brushes.Black, CSng(L1), CSng(y))

            ' Two line steps leave a blank line before the equation.
            y += 2 * lineH

            sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
            e.Graphics.DrawString(mCC.Msg2, ftItalic, Brushes.Black, CSng(L1), CSng(y))
            mystr = (Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00"))


            e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))

        Else


            mystr = "6.3.9.2 axial compression and bending with hydrostatic loading."

            e.Graphics.DrawString(mystr, ftItalic, Brushes.Black, CSng(L1), CSng(y))

            If mHydroCapForceInNsd = False Then
                mystr = "Method A"

            Else
                mystr = "Method B"

            End If

            y += lineH
            e.Graphics.DrawString(mystr, ftItalic, Brushes.Black, CSng(L1), CSng(y))

            y += lineH
            e.Graphics.DrawString("Cmy = " & Format(mCmy, "0.00") & "       Cmz = " & Format(mCmz, "0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))

            y += lineH
            sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
            sum2 = mCC.InteractionRatio4 + mCC.InteractionRatio5
            ' Skipped when the first sum is zero, as on screen. y then does not advance, so the
            ' Msg3 line takes its place.
            If sum1 > 0 Then
                e.Graphics.DrawString(mCC.Msg2, printFont, Brushes.Black, CSng(L1), CSng(y))

                mystr = Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00")

                e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))
                y += lineH
            End If

            e.Graphics.DrawString(mCC.Msg3, printFont, Brushes.Black, CSng(L1), CSng(y))

            mystr = Format(mCC.InteractionRatio4, "0.00") & " + " & Format(mCC.InteractionRatio5, "0.00") & " = " & Format(sum2, "0.00")

            e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))

        End If

        y += lineH

        ' 6.41 prints only when the check object reports it used. Otherwise sum5 stays 0.
        If mCC.Hydro_6_41_Used = True Then
            sum5 = mCC.InteractionRatio7 + mCC.InteractionRatio8

            e.Graphics.DrawString("fc.Sd > 0.5 * fhe / " & mchrGamma & ".M & fcle > 0.5 * fhe", ftItalic, Brushes.Black, CSng(L1), CSng(y))
            y += lineH
            e.Graphics.DrawString("(6.41)", printFont, Brushes.Black, CSng(L1), CSng(y))
            mystr = Format(mCC.InteractionRatio7, "0.00") & " + " & Format(mCC.InteractionRatio8, "0.00") & " = " & Format(sum5, "0.00")
            e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))
            y += lineH

        End If


        y += lineH

        e.Graphics.DrawString("6.3.6.1 hoop buckling", ftItalic, Brushes.Black, CSng(L1), CSng(y))
        y += lineH
        ' Hoop buckling always prints under hydro. sum3 carries its ratio to the verdict, which
        ' also tests InteractionRatio21 directly.
        sum3 = mCC.InteractionRatio21

        e.Graphics.DrawString("(6.15)", printFont, Brushes.Black, CSng(L1), CSng(y))

        mystr = "fp.Sd/fh.Rd  = " & Format(sum3, "0.00")
        e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))
        y += 2 * lineH

        e.Graphics.DrawString("6.3.6.2 Ring stiffener design", ftItalic, Brushes.Black, CSng(L1), CSng(y))
        y += lineH

        ' Uses the check object's RingExists, not mRingExists, which governs the ring dimension
        ' lines in the section data.
        If mCC.RingExists = True Then
            ' When rings exist, sum4 takes the larger of the torsion ratio stored earlier and the
            ' ring ratio, so the caller's verdict tests both.
            sum4 = Max(sum4, mCC.InteractionRatio20)
            ' For example, a torsion ratio of 0.40 and a ring ratio of 1.10 give sum4 = 1.10, so
            ' the verdict fails on the ring.
            e.Graphics.DrawString("(6.21)", printFont, Brushes.Black, CSng(L1), CSng(y))
            mystr = "Ic/Iring  = " & Format(mCC.InteractionRatio20, "0.00")
        Else
            mystr = "No rings used"
        End If

        e.Graphics.DrawString(mystr, printFont, Brushes.Black, CSng(h3X), CSng(y))
        y += lineH
        printFont.Dispose()
        printFontbold.Dispose()
        ftItalic.Dispose()
        ftBoldI.Dispose()

    End Sub
#End Region

    ''' <summary>
    ''' Prints the section data with tube labels, "Dia" and "t.wall", whatever the shape.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim Tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim L1 As Integer = e.MarginBounds.X

        Dim LeftX As Single = L1
        Dim h2X As Single = L1 + Tab
        Dim h3X As Single = L1 + 2 * Tab
        Dim h4X As Single = L1 + 3 * Tab
        Dim h5X As Single = L1 + 4 * Tab
        Dim h6X As Single = L1 + 5 * Tab
        Dim h7X As Single = L1 + 6 * Tab
        Dim h8X As Single = L1 + 7 * Tab
        Dim h9X As Single = L1 + 8 * Tab
        Dim h10X As Single = L1 + 9 * Tab


        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim printFontbold As New Font("Courier New", 10, FontStyle.Bold)

        Dim lineH As Single = printFont.GetHeight(e.Graphics)

        Dim blank As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim buff As String

        Dim temp As Double

        ' Weight is area in mm² times 7850 kg/m³, over 10^6. For example, 10000 mm² gives 78.5,
        ' printed below as 79.
        temp = mS.Area * 7850 / 1000000

        With mS

            e.Graphics.DrawString("Section data ", printFontbold, Brushes.Black, CSng(L1), CSng(y))

            ' With a user Fy the grade is left out, because the grade did not set Fy.
            If mIsUserFy = True Then
                buff = "    Fy =" & Format(mFy, "0.0 MPa")

            Else
                buff = "    Grade : " & mGrade & "    Fy =" & Format(mFy, "0.0 MPa")

            End If

            e.Graphics.DrawString(buff, printFont, Brushes.Black, CSng(h3X), CSng(y))
            y += lineH

            e.Graphics.DrawString("Dia  = " & Format(.Depth, "0.0"), printFont, Brushes.Black, CSng(L1), CSng(y))
            e.Graphics.DrawString("t.wall = " & Format(.tweb, "0.0"), printFont, Brushes.Black, CSng(h4X), CSng(y))
            e.Graphics.DrawString("D / t = " & Format(.Depth / .tweb, "####.#"), printFont, Brushes.Black, CSng(h6X), CSng(y))

            y += lineH

            ' The "###,### " format prints an empty number for zero area.
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & "  mm2", printFont, Brushes.Black, CSng(L1), CSng(y))
            ' Weight in kg/m, rounded to a whole number.
            e.Graphics.DrawString("w = " & Format(temp, "0"), printFont, Brushes.Black, CSng(h4X), CSng(y))

            y += lineH
            ' Only Ixx is printed, as one value for both axes.
            e.Graphics.DrawString("Ix,y = " & Format(mS.Ixx, "###0.0 "), printFont, Brushes.Black, CSng(L1), CSng(y))
            y += lineH
            e.Graphics.DrawString("Wel.y,z = " & Format(.Wely, "###,###,###") & "  mm3", printFont, Brushes.Black, CSng(L1), CSng(y))
            e.Graphics.DrawString("Wpl.y,z = " & Format(.Wply, "###,###,###") & "  mm3", printFont, Brushes.Black, CSng(h4X), CSng(y))

            y += lineH

            ' k.Ly prints as entered, and the ratio is length over radius. For example, 6000 / 100
            ' prints 60.0.
            e.Graphics.DrawString("iy    = " & Format(.rmajor, "###0.0 "), printFont, Brushes.Black, CSng(L1), CSng(y))

            e.Graphics.DrawString("k.Ly  = " & CStr(mLcolMajor), printFont, Brushes.Black, CSng(h4X), CSng(y))
            e.Graphics.DrawString("k.Ly/iy = " & Format(mLcolMajor / .rmajor, "###0.0 "), printFont, Brushes.Black, CSng(h7X), CSng(y))
            y += lineH

            e.Graphics.DrawString("iz    = " & Format(.rminor, "###0.0 "), printFont, Brushes.Black, CSng(L1), CSng(y))

            e.Graphics.DrawString("k.Lz  = " & CStr(mLcolMinor), printFont, Brushes.Black, CSng(h4X), CSng(y))
            e.Graphics.DrawString("k.Lz/iz = " & Format(mLcolMinor / .rminor, "###0.0 "), printFont, Brushes.Black, CSng(h7X), CSng(y))
            y += lineH

            ' This block prints only with hydro applied. The ring spacing line prints whether or
            ' not a ring exists.
            If mApplyHydro = True Then
                buff = "6.3.6 Hydrostatic pressure,   Ring spacing Lr = " & Format(mRingSpacing, "0.00") & "  mm"
                e.Graphics.DrawString(buff, printFont, Brushes.Black, CSng(L1), CSng(y))
                y += lineH

                ' Ring details print only after a positive web thickness has been set through
                ' RingWebT.
                If mRingExists = True Then

                    Select Case mRingType

                        Case "INT"
                            e.Graphics.DrawString("Ring is internal.", printFont, Brushes.Black, CSng(L1), CSng(y))
                        Case "EXT"
                            e.Graphics.DrawString("Ring is external.", printFont, Brushes.Black, CSng(L1), CSng(y))
                    End Select

                    ' The line advances even when the ring type is neither "INT" nor "EXT" and
                    ' nothing was drawn.
                    y += lineH

                    buff = "web H =" & mRingWebD & "    web T =" & mRingtw & "    flange B =" & mRingBf & "    flange T =" & mRingTf
                    e.Graphics.DrawString(buff, printFont, Brushes.Black, CSng(L1), CSng(y))
                End If
                ' Advances after the ring block even when no ring data was drawn, leaving a blank
                ' line.
                y += lineH
            End If

        End With

        y += lineH
        printFont.Dispose()
        printFontbold.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the load table. y first advances one line to separate the table from the title.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim Tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim L1 As Integer = e.MarginBounds.X

        Dim LeftX As Single = L1
        Dim h2X As Single = L1 + Tab
        Dim h3X As Single = L1 + 2 * Tab
        Dim h4X As Single = L1 + 3 * Tab
        Dim h5X As Single = L1 + 4 * Tab
        Dim h6X As Single = L1 + 5 * Tab
        Dim h7X As Single = L1 + 6 * Tab
        Dim h8X As Single = L1 + 7 * Tab
        Dim h9X As Single = L1 + 8 * Tab
        Dim h10X As Single = L1 + 9 * Tab


        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim printFontBold As New Font("Courier New", 10, FontStyle.Bold)

        Dim lineH As Single = printFont.GetHeight(e.Graphics)
        Dim blank As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim units As String = " m"

        y += lineH


        If mHaveALSload = True Then
            e.Graphics.DrawString("Design loads (ALS / SLS)", printFontBold, Brushes.Black, CSng(L1), CSng(y))

        Else
            e.Graphics.DrawString("Design loads (ULS)", printFontBold, Brushes.Black, CSng(L1), CSng(y))

        End If
        y += lineH

        ' Unit captions above the force and moment columns.
        e.Graphics.DrawString("kN", printFont, Brushes.Black, CSng(h3X), CSng(y))
        e.Graphics.DrawString("kNm", printFont, Brushes.Black, CSng(h7X), CSng(y))
        y += lineH

        ' The "##,##0.00" format groups thousands, so -1234.5 prints as -1,234.50.
        e.Graphics.DrawString("Axial load  (N.Sd)  = " & Format(mNsd, "##,##0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))
        e.Graphics.DrawString("Moment y-y  (My.Sd) = " & Format(mMysd, "##,##0.00"), printFont, Brushes.Black, CSng(h5X), CSng(y))
        y += lineH

        e.Graphics.DrawString("Shear (vect sum)    = " & Format(mVsd, "##,##0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))
        e.Graphics.DrawString("Moment z-z  (Mz.Sd) = " & Format(mMzsd, "##,##0.00"), printFont, Brushes.Black, CSng(h5X), CSng(y))
        y += lineH

        ' Torsion prints in the moment column on its own line, for every shape.
        e.Graphics.DrawString("Moment x-x  (Mt.Sd) = " & Format(mMtsd, "##,##0.00"), printFont, Brushes.Black, CSng(h5X), CSng(y))
        y += lineH

        ' This checks the stored pressure, not mApplyHydro, so hydro lines can print while hydro
        ' is switched off. The Word version checks mApplyHydro.
        If mS.Shape = "O" And mHydroPressure > 0 Then

            ' The pressure is printed as entered, without a unit.
            e.Graphics.DrawString(" Hydrostatic pressure (p.Sd) = " & Format(mHydroPressure, "##,##0.00"), printFont, Brushes.Black, CSng(L1), CSng(y))
            y += lineH

            If mHydroCapForceInNsd = True Then

                e.Graphics.DrawString(" N.Sd includes the member end hydrostatic cap load.", printFont, Brushes.Black, CSng(L1), CSng(y))
                y += lineH
                e.Graphics.DrawString(" Code check uses section 6.3.9, Method B", printFont, Brushes.Black, CSng(L1), CSng(y))
                y += lineH
            Else

                ' The cap force comes from the check object, which was given mHydroCapForce.
                e.Graphics.DrawString(" N.Sd excludes the member end hydrostatic cap load of " & Format(mCC.HydrostaticCapForce, "0.00") & " kN", printFont, Brushes.Black, CSng(L1), CSng(y))
                y += lineH
                e.Graphics.DrawString(" Code check uses section 6.3.9, Method A", printFont, Brushes.Black, CSng(L1), CSng(y))
                y += lineH

            End If

        End If


        y += lineH
        Dim strTemp As String ' buffer string
        printFont.Dispose()
        printFontBold.Dispose()


    End Sub

    ''' <summary>
    ''' Builds the same sheet as Print_Output, in the same block order, but typed at the selection
    ''' of a live Word document.
    ''' </summary>
    Public Sub PrintOutputWord()

        ' Late-bound COM, so Word must be installed. Visible is set before the document is added.
        mobjWord = CreateObject("Word.application")

        ' This test guards only the Visible setting. Documents.Add below runs either way.
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True ' provided to the user, so they can check things.
        End If
        ' The template is loaded from the application folder and must sit beside the executable.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        Dim IsNotOk As Boolean

        ' IsNotOk is the header routine's failure flag and is tested next.
        Call General1.PrintCalcSheetHeaderMSWord(mobjWord, My.Forms.frmMain.RegisteredUser, IsNotOk, Me.mFooter1, Me.mFooter2, Me.mFooter3, "")

        ' On a header failure the document is closed but Word stays open and visible.
        If IsNotOk = True Then

            mobjDoc.Close()
            mobjDoc = Nothing
            GoTo ExitPrint

        End If

        ' All text goes in at the selection, so the call order below is the order on the page.
        With mobjWord.selection

            ' Tab stops are cleared before each block sets its own; otherwise stops from the
            ' template or an earlier block would also apply.
            .Paragraphs(1).tabstops.clearall()
            ' Arial 10 set here stays for the rest of the document, since no later block changes
            ' the font name or size.
            .font.Name = "arial"
            .font.SIZE = 10
            ' The title is fixed text here, while the printed sheet takes it from mCC.Title.
            .typetext("Code check to NORSOK N-004 rev 2 2004" & vbNewLine & vbNewLine)

            Call PrintLoadDataWord()
            Call PrintSectionDataWord()
            Call PrintDesignResistancesWord()

            Select Case mS.Shape

                Case "O"
                    Call PrintCodeCheckResultsCHSWord()
                Case Else

            End Select
            'footers
            .typetext(Me.mFooter1)
            ' The three footers are separated by paragraph breaks and follow the last result block
            ' directly.
            .typeparagraph()
            .typetext(Me.mFooter2)

            .typeparagraph()
            .typetext(Me.mFooter3)

        End With

' A header failure jumps here, past all typing, after the document reference has been cleared.
ExitPrint:

    End Sub

    Private Sub PrintLoadDataWord()

        With mobjWord.selection

            ' Bold is on for the heading only and off again before the table rows.
            .font.Bold = True
            If Me.mHaveALSload = True Then
                .typetext("Design loads (ALS / SLS)" & vbNewLine)

            Else
                .typetext("Design loads (ULS)" & vbNewLine)

            End If
            .font.Bold = False
            ' Word tab stop positions are in points, and 72 points is one inch.
            .Paragraphs.tabstops.Add(position:=72)
            ' 288 points places the second column four inches from the left edge of the text.
            .Paragraphs.tabstops.Add(position:=288)
            .typetext(vbTab & "kN" & vbTab & "       kN-m" & vbNewLine)
            .typetext(" Axial load (N.Sd)  = " & Format(mNsd, "##,##0.00") & vbTab)
            .typetext(" Moment y-y (My.Sd) = " & Format(mMysd, "##,##0.00") & vbNewLine)

            ' The shear label depends on shape: a vector sum for a tube, Vy.Sd otherwise.
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVsd, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vy.Sd) = " & Format(mVsd, "##,##0.00") & vbTab)
            End If

            .typetext(" Moment z-z (Mz.Sd) = " & Format(mMzsd, "##,##0.00") & vbNewLine)

            ' Torsion is typed only for circular sections, while the printed sheet shows it for
            ' every shape.
            If mS.Shape = "O" Then
                .typetext(" Moment x-x (Mt.Sd) = " & Format(mMtsd, "##,##0.00") & vbNewLine)
            End If

            .typetext(vbNewLine)

            ' This block types only the method text, not the pressure value.
            If mApplyHydro = True Then

                If mHydroCapForceInNsd = True Then
                    .typetext(" N.Sd includes the member end hydrostatic cap load." & vbNewLine)

                    .typetext(" Code check uses section 6.3.9, Method B")
                Else
                    ' Shown when the cap force is not in N.Sd, so the reader can see the separate
                    ' load used by Method A.
                    .typetext(" N.Sd excludes the member end hydrostatic cap load of " & Format(mHydroCapForce, "0.00") & " kN" & vbNewLine)
                    .typetext(" Code check uses section 6.3.9, Method A")
                End If
                .typetext(vbNewLine & vbNewLine)
            End If

        End With

    End Sub

    Private Sub PrintSectionDataWord()
        Dim temp As Double

        ' The same weight formula as on screen and on the printed sheet, in kg/m.
        temp = mS.Area * 7850 / 1000000

        With mobjWord.selection

            .typeparagraph()
            .font.Bold = True
            .typetext("Section data " & vbNewLine)

            .font.Bold = False
            ' Tab stops at 100, 230 and 360 points replace any earlier ones for the section lines.
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=230)
            .Paragraphs.tabstops.Add(position:=360)

            ' Fy comes from mCC.Fy here, the value the check used, while the printed sheet shows
            ' mFy.
            If mIsUserFy = True Then
                .typetext(vbTab & "Fy =" & mCC.Fy & " MPa" & vbTab & "w = " & Format(temp, "0") & " kg/m")

            Else
                .typetext(mS.ID & vbTab & "Grade = " & mGrade & vbTab & "Fy =" & mCC.Fy & " MPa" & vbTab & "w = " & Format(temp, "0") & " kg/m")

            End If

            .typetext(vbNewLine & vbNewLine)

            ' Non-circular shapes get only the Fy and weight line from this block.
            If mS.Shape = "O" Then

                .typetext(" Dia = " & mS.Depth & vbTab)
                .typetext("t =" & (mS.tweb) & vbTab & "D/t = " & Format(mS.Depth / mS.tweb, "0.00") & vbNewLine)

                ' Inertia here is Imajor, while the printed sheet shows Ixx.
                .typetext(" Area = " & Format(mS.Area, "###,### ") & "   mm2" & vbTab & vbTab & "Iy,z = " & Format(mS.Imajor, "###,### ") & "  mm4" & vbNewLine)
                .typetext("Wel.y,z  = " & Format(mS.Wely, "###,###,###") & vbTab & vbTab & "Wpl.y,z  = " & Format(mS.Wply, "###,###,###") & "  mm3" & vbNewLine)
                .typetext("iy    = " & Format(mS.rmajor, "###0.0 ") & vbTab & "Ly-y  = " & mLcolMajor & vbTab & "Ly/iy = " & Format(mLcolMajor / mS.rmajor, "###0.0 ") & vbNewLine)
                .typetext("iz    = " & Format(mS.rminor, "###0.0 ") & vbTab & "Lz-z  = " & mLcolMinor & vbTab & "Lz/iz = " & Format(mLcolMinor / mS.rminor, "###0.0 ") & vbNewLine)

                If mApplyHydro = True Then
                    .typetext(" 6.3.6 Hydrostatic pressure,   Ring spacing Lr = " & Format(mRingSpacing, "0.00") & "  mm" & vbNewLine)
                    ' The ring position and dimensions are typed with no line break between them,
                    ' so both share one line.
                    If mRingExists = True Then

                        Select Case mRingType
                            Case "INT"
                                .typetext("Ring is internal.")
                            Case "EXT"
                                .typetext("Ring is external.")

                        End Select

                        .typetext("      web H =" & mRingWebD & "      web T =" & mRingtw & _
                                  "       flange B =" & mRingBf & "      flange T =" & mRingTf)

                    End If
                End If

            Else
            End If

            .typetext(vbNewLine)

        End With

    End Sub

    Private Sub PrintDesignResistancesWord()

        With mobjWord.selection

            ' Resistances are typed for every shape, read from the check object.
            .typeparagraph()

            .font.Bold = True
            .typetext("Section Design Resistances   (kN, kNm)" & vbNewLine)
            .font.Bold = False
            .Paragraphs(1).tabstops.clearall()
            ' Stops at 150 and 300 points give three columns of resistances.
            .Paragraphs.tabstops.Add(position:=150)

            .Paragraphs.tabstops.Add(position:=300)


            .typetext("Nt.Rd   = " & Format(mCC.TensionResistance, "0.00") & vbTab & "Ncy.Rd  = " & Format(mCC.CompressionResistanceY, "0.00") & vbTab & "Ncz.Rd  = " & Format(mCC.CompressionResistanceZ, "0.00") & vbNewLine)
            .typetext("M.Rd = " & Format(mCC.MbendRd, "0.00") & vbTab & "Mt.Rd = " & Format(mCC.MtorsionRd, "0.00") & vbTab & "V.Rd  = " & Format(mCC.ShearResistance, "0.00") & vbNewLine)


            .typetext(vbNewLine)


        End With

    End Sub

    Private Sub PrintCodeCheckResultsCHSWord()
        ' The same five sums as on the printed sheet, reset to 0 so that unevaluated equations
        ' pass.
        Dim sum1, sum2, sum3, sum4, sum5 As Double

        sum1 = 0.0
        sum2 = 0.0
        sum3 = 0.0
        sum4 = 0.0
        sum5 = 0.0

        With mobjWord.selection

            .font.Bold = True
            .typetext("Code check results" & vbNewLine)
            .font.Bold = False

            ' The heading reads mHaveALSload, and the factor is read from mCC.GammaM.
            If Me.mHaveALSload = True Then
                .typetext("Load case is ALS or SLS and  " & mchrGamma & ".M is either 1.0 or from 6.3.7/1.15 (= " & Format(mCC.GammaM, "0.00") & ")" & vbNewLine)
            Else
                .typetext("Load case is ULS and  " & mchrGamma & ".M is either 1.15 or from 6.3.7 (= " & Format(mCC.GammaM, "0.00") & ")" & vbNewLine)

            End If

            .typetext(vbNewLine)
            'shear
            .font.italic = True

            If mApplyHydro = True Then
                .typetext("6.3.5 Shear" & vbNewLine)

            Else
                .typetext("6.3.5 Shear, 6.3.8.3 Shear interaction" & vbNewLine)

            End If


            .font.italic = False

            If mApplyHydro = True Then
                .typetext("(6.13)" & vbTab & " V.Sd / Vpl.Rd  = " & Format(mCC.InteractionRatio10, "0.00") & vbTab & mCC.Msg1 & vbNewLine)

            Else
                .typetext("(6.13)" & vbTab & " V.Sd / Vpl.Rd  = " & Format(mCC.InteractionRatio10, "0.00") & vbTab & mCC.Msg1 & vbNewLine)

                If mCC.Msg1 = "(6.32)" Then
                    .typetext("M.Sd / M.Rd     = " & Format(mCC.InteractionRatio11, "0.00") & vbNewLine)
                Else
                    .typetext("M term / V term = " & Format(mCC.InteractionRatio11, "0.00") & vbNewLine)
                End If

            End If

            ' As on the printed sheet, sum4 starts as the torsion ratio.
            sum4 = mCC.InteractionRatio12
            .typetext("(6.14)  Torsion " & vbTab)
            .typetext("Mt.Sd / Mt.Rd = " & Format(mCC.InteractionRatio12, "0.00") & vbNewLine)

            .typetext(vbNewLine)

            If mApplyHydro = True Then
                ' The hydro routine types its own headings and fills the sums ByRef.
                Call PrintCodeCheckResultsCHShydroWord(sum1, sum2, sum3, sum4, sum5)
            Else
                If mNsd < 0 Then

                    .font.italic = True
                    .typetext("6.3.8.1 axial tension and bending without hydrostatic loading" & vbNewLine)
                    .font.italic = False
                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                    .typetext("(6.26)" & vbTab & Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)

                Else

                    .font.italic = True
                    .typetext("6.8.3.2  axial compression and bending without hydrostatic load" & vbNewLine)
                    .font.italic = False

                    .typetext("Cmy = " & Format(mCmy, "0.00") & vbTab & "Cmz = " & Format(mCmz, "0.00") & vbNewLine)

                    .typetext(vbNewLine)

                    sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2

                    .typetext("(6.27)" & vbTab & Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)
                    .typetext(vbNewLine)

                    sum2 = mCC.InteractionRatio4 + mCC.InteractionRatio5
                    .typetext("(6.28)" & vbTab & Format(mCC.InteractionRatio4, "0.00") & " + " & Format(mCC.InteractionRatio5, "0.00") & " = " & Format(sum2, "0.00") & vbNewLine)
                    .typetext(vbNewLine)

                End If

            End If

            ' Blank lines and a tab set the verdict apart and indent it.
            .typetext(vbNewLine & vbNewLine)
            .typetext(vbTab)

            ' Same verdict as the printed sheet: sums not set on this path stay 0 and pass. In the
            ' hydro path, sum4 holds the larger of the torsion and ring ratios.
            If sum1 <= 1 And sum2 <= 1.0 And sum3 <= 1.0 And sum4 <= 1.0 And sum5 <= 1 _
            And mCC.InteractionRatio10 <= 1 And mCC.InteractionRatio11 <= 1 And mCC.InteractionRatio21 <= 1 Then
                'O.K.

                .font.Bold = True
                .font.underline = True
                ' The Word sheet names the section by UserDescription, while the printed sheet
                ' uses ID.
                .typetext("Section O.K.    use  " & mS.UserDescription & vbNewLine)
                .font.underline = False
                .font.Bold = False

            Else
                'fails

                .font.Bold = True
                .typetext("Section fails" & vbNewLine)
                .font.Bold = False


            End If

        End With

    End Sub
    ''' <summary>
    ''' The Word version of the printed hydro routine, following the same rules for the sums.
    ''' </summary>
    Private Sub PrintCodeCheckResultsCHShydroWord(ByRef sum1 As Double, ByRef sum2 As Double,
                                                  ByRef sum3 As Double, ByRef sum4 As Double, ByRef sum5 As Double)

        With mobjWord.selection

            ' The method is typed on the heading line here, while the printed sheet puts it on the
            ' next line.
            If mNsd < 0 Then

                .font.italic = True
                .typetext("6.3.9.1 axial tension and bending with hydrostatic loading.")
                If mHydroCapForceInNsd = False Then
                    .typetext("   Method A")

                Else
                    .typetext("   Method B")

                End If
                .font.italic = False
                .typetext(vbNewLine & vbNewLine)
                sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                .typetext(mCC.Msg2 & vbNewLine)
                .typetext(Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)
            Else

                .font.italic = True
                .typetext("6.3.9.2 axial compression and bending with hydrostatic loading.")

                If mHydroCapForceInNsd = False Then

                    .typetext("  Method A.")
                Else

                    .typetext("  Method B.")

                End If

                .font.italic = False
                .typetext(vbNewLine)

                .typetext("Cmy = " & Format(mCmy, "0.00") & vbTab & "Cmz = " & Format(mCmz, "0.00") & vbNewLine)
                .typetext(vbNewLine)
                sum1 = mCC.InteractionRatio1 + mCC.InteractionRatio2
                ' sum2 is always set in compression, so the verdict tests the second equation even
                ' when the first is skipped.
                sum2 = mCC.InteractionRatio4 + mCC.InteractionRatio5
                ' The first equation is typed only when its sum is positive, matching the
                ' on-screen display.
                If sum1 > 0 Then
                    .typetext(mCC.Msg2 & vbTab)
                    .typetext(Format(mCC.InteractionRatio1, "0.00") & " + " & Format(mCC.InteractionRatio2, "0.00") & " = " & Format(sum1, "0.00") & vbNewLine)

                End If

                .typetext(mCC.Msg3 & vbTab)


                .typetext(Format(mCC.InteractionRatio4, "0.00") & " + " & Format(mCC.InteractionRatio5, "0.00") & " = " & Format(sum2, "0.00") & vbNewLine)
            End If

            ' sum5 is set only when 6.41 applies, so otherwise it stays 0 and passes.
            If mCC.Hydro_6_41_Used = True Then
                .typetext(vbNewLine)
                sum5 = mCC.InteractionRatio7 + mCC.InteractionRatio8

                .font.italic = True
                .typetext("fc.Sd > 0.5 * fhe / " & mchrGamma & ".M & fcle > 0.5 * fhe" & vbNewLine)
                .font.italic = False
                .typetext("(6.41)" & vbTab & Format(mCC.InteractionRatio7, "0.00") & " + ")
                .typetext(Format(mCC.InteractionRatio8, "0.00") & " = ")
                .typetext(Format(sum5, "0.00") & vbNewLine)
            End If

            .typetext(vbNewLine)

            .font.italic = True
            .typetext("6.3.6.1 hoop buckling" & vbNewLine)
            .font.italic = False

            ' The hoop ratio goes into sum3 for the caller's verdict.
            sum3 = mCC.InteractionRatio21
            .typetext("(6.15)" & vbTab & "fp.Sd/fh.Rd  = " & Format(sum3, "0.00") & vbNewLine)
            .typetext(vbNewLine)

            .font.italic = True
            .typetext("6.3.6.2 Ring stiffener design" & vbNewLine)
            .font.italic = False

            ' The ring ratio raises sum4 only when the check object reports rings.
            If mCC.RingExists = True Then
                sum4 = Max(sum4, mCC.InteractionRatio20)
                .typetext("(6.21)" & vbTab & "Ic/Iring  = " & Format(mCC.InteractionRatio20, "0.00") & vbNewLine)
            Else
                .typetext("No rings used" & vbNewLine)
            End If

        End With

    End Sub
#End Region

    ''' <summary>
    ''' A ratio of exactly 1.0 passes. The "X" marks a failure without relying on colour alone.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Double)

        ' Makes the light visible even if it was hidden before. Lime with no text means a pass.
        With lbl

            .Visible = True

            ' The test uses the unrounded ratio. For example, 1.004 formats as "1.00" on the
            ' result label yet lights red.
            If IR <= 1.0 Then

                .BackColor = Color.Lime
                .Text = ""

            Else

                .BackColor = Color.Red
                .Text = "X"

            End If

        End With

    End Sub
    ''' <summary>
    ''' Each call without "CLEAR" appends one line, so messages accumulate until the next "CLEAR".
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        '-------------------------------------------------------------------------
        With lst

            ' "CLEAR", in any case, empties and hides the list, so that text can never be added as
            ' a message.
            If UCase(txt) = "CLEAR" Then
                ' Clearing also hides the caption label that goes with the list.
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
    ''' DisplayResults clears this list before adding its slenderness warnings, so warnings never
    ''' carry over between runs.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        '---------------------------------------------------------------------
        With lst

            ' The warning list follows the same "CLEAR" rule as the error list.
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
