Imports SectionProperties
Imports CodeCheck
''' <summary>
''' Runs a CSA S16-09 beam-column check. It holds inputs in the user's units and passes them to
''' cCSA_S16_09 in N, mm and MPa. Results go to frmMain, a printed sheet or a Word document.
''' </summary>
Class cCSA_S16_09Run
    ''' <summary>
    ''' The section being checked, as passed to InputData. RecalculateAll converts its units in
    ''' place: to millimetres before the check, then back to inches afterwards for US input. Any
    ''' code that reads it between runs sees whichever units the last run left.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' mCC starts as an empty check object so its properties can be read before the first run.
    ''' CreateCodeCheckObject replaces it on every recalculation.
    ''' </summary>
    Private mCC As cCSA_S16_09 = New cCSA_S16_09()
    '-----------------------------
    Private mCodeToUse As String
    '-----------------------------
    Private mFy As Single
    ''' <summary>
    ''' The grade name is used only when mIsUserFy is False. It is handed to cSteelYield together
    ''' with a thickness, and it is shown beside Fy on the form and on both printed sheets.
    ''' </summary>
    Private mGrade As String
    ''' <summary>
    ''' When True, mFy is taken as entered and range-checked in RecalculateAll. When False,
    ''' RecalculateAll overwrites mFy with a value looked up from mGrade and the governing plate
    ''' thickness.
    ''' </summary>
    Private mIsUserFy As Boolean
    ''' <summary>
    ''' Selects which material table cSteelYield uses: "US", "EN" or "BS". Any other value raises a
    ''' message box and leaves mFy at the value given to InputData.
    ''' </summary>
    Private mSteelThicknessCode As String
    '-----------------------------------
    Private mOmega1y As Single
    ''' <summary>
    ''' The omega factors have no units. CheckInputData range-checks them and CreateCodeCheckObject
    ''' passes them to the check unchanged. The printed and Word sheets show them without a number
    ''' format.
    ''' </summary>
    Private mOmega1x As Single
    Private mOmega2 As Single
    ''' <summary>
    ''' The unbraced beam length in input units: mm for UK input, inches for US input.
    ''' CreateCodeCheckObject scales it by mcvL to reach millimetres.
    ''' </summary>
    Private mLb As Double
    ''' <summary>
    ''' The entered column lengths for each axis. The ratios shown as L/r on the form and the sheets
    ''' divide these directly by the radius of gyration, without Kx or Ky.
    ''' </summary>
    Private mLcolx As Double
    ''' <summary>
    ''' The effective length factors for x and y. CheckInputData rejects zero and negative values.
    ''' They reach the check unchanged, and the sheets print them as entered.
    ''' </summary>
    Private mLcol_Kx As Double
    Private mLcoly As Double
    Private mLcol_Ky As Double
    ''' <summary>
    ''' Only printed. CreateCodeCheckObject sends mLcoly as the torsional length instead.
    ''' </summary>
    Private mLcolz As Double
    ''' <summary>
    ''' The axial force keeps the sign it was entered with. A value of zero or more is treated as
    ''' compression; a negative value is treated as tension.
    ''' </summary>
    Private mCf As Double
    ''' <summary>
    ''' The design moments and shear are stored as absolute values by InputData, so a negative entry
    ''' gives the same result as a positive one.
    ''' </summary>
    Private mMfxx As Double
    Private mMfyy As Double
    Private mVf As Double
    ''' <summary>
    ''' The braced-frame flag is passed to the check. It also decides whether clause (a),
    ''' cross-section strength, is printed or reported as not applicable.
    ''' </summary>
    Private mIsBraced As Boolean
    ''' <summary>
    ''' Either "UK" (mm, kN, MPa, kN-m) or "US" (inches, kips, ksi, kip-in). With any other string,
    ''' GetInputLoadFactors leaves the conversion factors unchanged, and every label choice takes
    ''' its non-UK or non-US branch.
    ''' </summary>
    Private mUnits As String
    '------------------------------
    Private mcvL As Single
    ''' <summary>
    ''' The multipliers from input units to mm, mm2, N, MPa and N-mm. GetInputLoadFactors sets them
    ''' on every InputData call, before RecalculateAll reads them.
    ''' </summary>
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single
    '-------------------------------------------------
    Const mchrLambda As String = "λ"
    Const mchrBeta As String = "β"
    '-----------------------------
    Private mRegisteredUser As String
    ''' <summary>
    ''' When this is non-empty, the file name is typed under the title on the Word sheet; it is not
    ''' drawn on the printed sheet.
    ''' </summary>
    Private mCurrentInputDataFile As String
    '-----------------------------
    Private mobjWord As Object
    ''' <summary>
    ''' Late-bound Word objects created in Print_OutputWord. The Print*Word routines read
    ''' mobjWord.selection, so they work only after that routine has started Word.
    ''' </summary>
    Private mobjDoc As Object
    '-----------------------------
    ReadOnly Property CodeCheckUsed() As String
        Get
            ' A fixed identifier for this check, independent of any input.
            Return "CSA_S16_09"
        End Get
    End Property
    Property CurrentInputDataFile() As String
        Get
            CurrentInputDataFile = mCurrentInputDataFile
        End Get
        Set(ByVal Value As String)
            mCurrentInputDataFile = Value
        End Set
    End Property
    Property RegisteredUser() As String
        Get
            ' Passed to the printed-sheet header. The Word header reads frmMain.RegisteredUser
            ' instead.
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Fy in input units. With a grade, it is the thickness-based value from the last run.
    ''' </summary>
    ReadOnly Property YieldStress() As Single
        Get
            YieldStress = mFy
        End Get
    End Property
    ''' <summary>
    ''' The value is upper-cased before matching, so "codedata" and "CodeData" both open the detail
    ''' window. "REVISIONRECORD" and any unmatched value do nothing.
    ''' </summary>
    WriteOnly Property DataDisplayContents() As String
        Set(ByVal value As String)

            '--------------------------------------------------------
            Select Case UCase(value)
                Case "REVISIONRECORD"

                Case "CODEDATA"
                    ' Before the first run this shows CalculationDetails of the empty object
                    ' created with the field. After a run it shows the details of the latest
                    ' check.
                    DisplayData(mCC.CalculationDetails, "Code check detail calculations")

            End Select
            '---------------------------------------------------

        End Set
    End Property
    ''' <summary>
    ''' A new window is opened on every call, so repeated requests leave several windows open.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        ' A new frmCodeData instance is created on each call, and it is never reused or closed
        ' here.
        Dim frmDataPointer As CSA_S16_09.frmCodeData = New CSA_S16_09.frmCodeData
        '------------------------------------------------------------------
        With frmDataPointer
            ' Show is modeless, so this returns at once. The caption and text are set on a form
            ' that is already visible, and it is then raised above frmMain.
            .Show()

            .Text = caption_
            .txtData.Text = txt

            .BringToFront()

        End With

    End Sub
    ''' <summary>
    ''' Clears the result labels first so nothing from an earlier run or another shape stays. It
    ''' then fills section data, messages, check results and resistances, in that order.
    ''' </summary>
    Public Sub DisplayResults()
        '------------------------
        With frmMain
            ' All four shape pictures are hidden before one is chosen, so a change of shape
            ' between runs does not leave two pictures showing.
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            ' Exactly one shape picture is shown. An unknown shape code shows none and raises a
            ' message box.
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
            '--------------------------
            .Fyield = mFy
            ' Both branches format Fy the same way, to two decimals. Only the grade label differs:
            ' "n.a" for a user-entered Fy, otherwise the grade name.
            If mIsUserFy Then
                .lblGrade.Text = "n.a"
                .lbl_Fy.Text = Format(mFy, "0.00")
            Else
                .lblGrade.Text = mGrade
                .lbl_Fy.Text = Format(mFy, "0.00")
            End If
            '--------------------------
            .lbl_res_1.Text = ""
            ' The result labels are emptied here. The shear labels are emptied again in
            ' DisplayCodeCheckResults before any are refilled.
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
        '------------------------
        DisplaySectionData()
        ' The error list cleared at the start of RecalculateAll receives the check's own messages
        ' here, after the section labels are filled and before the ratios.
        DisplayWarnings()
        DisplayCodeCheckResults()
        DisplayAdditionalData()
        '--------------------------
    End Sub
    ''' <summary>
    ''' Fills the slenderness labels and the table of resistances from the latest check. mS and mCC
    ''' must both come from the same run.
    ''' </summary>
    Private Sub DisplayAdditionalData()
        Dim txt As String
        Dim cvm As Single '--convert kip-in into kip-ft for output
        '-------------------------------------------------------------------
        If mUnits = "US" Then cvm = 12 Else cvm = 1
        '-------------------------------------------------------------------
        With frmMain
            ' All eight labels are emptied, but only labels 4 and 5 are refilled below. A round
            ' tube leaves all eight blank.
            .lbl_add_data_1.Text = ""
            .lbl_add_data_2.Text = ""
            .lbl_add_data_3.Text = ""
            .lbl_add_data_4.Text = ""
            .lbl_add_data_5.Text = ""
            .lbl_add_data_6.Text = ""
            .lbl_add_data_7.Text = ""
            .lbl_add_data_8.Text = ""
            '-------------------------
            Select Case mS.Shape
                ' For example, with Lx = 6000 mm and rx = 120 mm, label 4 shows "Kx.L/rx = 50.0".
                Case "I", "[", "[]"
                    ' The ratio is the entered column length over the radius of gyration; Kx and
                    ' Ky are not applied here. Lengths and radii share a unit only because
                    ' RecalculateAll leaves the section in inches for US input and in mm
                    ' otherwise.
                    txt = "Kx.L/rx = " & Format((mLcolx / mS.rxx), "###0.0")
                    .lbl_add_data_4.Text = txt
                    txt = "Ky.L/ry = " & Format((mLcoly / mS.ryy), "###0.0")
                    .lbl_add_data_5.Text = txt
                ' Round tubes get no slenderness labels on the form.
                Case "O"

            End Select
            '-------------------------------------------------------------

            .lblCapacities.Text = "Available strengths"
            ' The captions are set on every call, even though the text never changes.
            .lbl_Px.Text = "Crx"
            .lbl_Py.Text = "Cry"
            .lbl_Pz.Text = "Crz"
            .lbl_Pyz.Text = "Cryz"
            .lbl_Tr.Text = "Tr"
            .lbl_Mx.Text = "Mrx"
            .lbl_My.Text = "Mry"
            .lbl_Pv.Text = "Vr"
            ' The format groups thousands and keeps one decimal, so 12345.67 shows as "12,345.7".
            .lbl_Px_dat.Text = Format(mCC.CrxAxial, "##,##0.0")
            .lbl_Py_dat.Text = Format(mCC.CryAxial, "##,##0.0")
            .lbl_Pz_dat.Text = Format(mCC.CrzAxial, "##,##0.0")
            .lbl_Pyz_dat.Text = Format(mCC.CryzAxial, "##,##0.0")
            .lbl_Tr_dat.Text = Format(mCC.TrAxial, "##,##0.0")
            ' Example: a US Mrxx of 1,200 kip-in displays as 100.0. Axial, tension and shear
            ' resistances are shown without conversion.
            .lbl_Mx_dat.Text = Format(mCC.Mrxx / cvm, "##,##0.0")
            ' Mryy uses the same divisor as Mrxx, so both moment resistances share the unit shown
            ' by the form.
            .lbl_My_dat.Text = Format(mCC.Mryy / cvm, "##,##0.0")
            .lbl_Pv_dat.Text = Format(mCC.VrShear, "##,##0.0")
        End With
    End Sub
    ''' <summary>
    ''' Hides every pass or fail marker and empties every ratio label. Ratios are filled only when
    ''' at least one design action is non-zero, so an all-zero load case shows a blank result area.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()

        '--------------------------------
        'N.B mCC is cCSA-S16_09 class
        '---------------------------------
        With frmMain
            'clear the data first ( at least as far 5 )
            '----------------------------------------------------
            .lblPass_Fail_0.Visible = False : .lblPass_Fail_1.Visible = False
            ' Each marker is shown again only by DisplayPassFail. A check that is not drawn, such
            ' as LTB for a box, keeps its marker hidden.
            .lblPass_Fail_2.Visible = False : .lblPass_Fail_3.Visible = False
            .lblPass_Fail_4.Visible = False
            .lblShear_0.Text = "" : .lblShear_1.Text = "" : .lblShear_2.Text = ""
            .lblShear_3.Text = ""

            ' All twenty labels are cleared because the two layouts use different slots. The
            ' tension layout leaves labels 1, 6, 11 and 16 empty, and the compression layout
            ' leaves label 16 empty. Without this, text from the other layout would stay on
            ' screen.
            .lblCodeCheck_0.Text = "" : .lblCodeCheck_1.Text = "" : .lblCodeCheck_2.Text = "" : .lblCodeCheck_3.Text = ""
            .lblCodeCheck_4.Text = "" : .lblCodeCheck_5.Text = "" : .lblCodeCheck_6.Text = "" : .lblCodeCheck_7.Text = ""
            .lblCodeCheck_8.Text = "" : .lblCodeCheck_9.Text = "" : .lblCodeCheck_10.Text = "" : .lblCodeCheck_11.Text = ""
            .lblCodeCheck_12.Text = "" : .lblCodeCheck_13.Text = "" : .lblCodeCheck_14.Text = "" : .lblCodeCheck_15.Text = ""
            .lblCodeCheck_16.Text = "" : .lblCodeCheck_17.Text = "" : .lblCodeCheck_18.Text = "" : .lblCodeCheck_19.Text = ""


            '-----------------------------------------
            If Not (mCf = 0 And mMfxx = 0 And mMfyy = 0 And mVf = 0) Then


                ' Reached when any of Cf, Mfxx, Mfyy or Vf is non-zero. Because the moments and
                ' shear are magnitudes, only Cf can be negative here.
                DisplayS16_09CodeCheckResults()

            End If

        End With

    End Sub
    ''' <summary>
    ''' Check errors are added to the list RecalculateAll cleared; the warning list is cleared
    ''' first. A beep marks any error.
    ''' </summary>
    Private Sub DisplayWarnings()
        ' Both objects are replaced at once, by the loop variable and by the assignment from mCC.
        Dim oErrors As New cMessage
        Dim coll As New Collection
        '----------------------------------------------
        With frmMain
            ' Only the warning list is cleared here. The error list was cleared earlier in
            ' RecalculateAll, so the check's errors are added to an empty list.
            DisplayListWarning(.lstWarnings, "CLEAR")
            '--------------------------------------------------------------
            coll = mCC.ErrorsCollection
            ' Each item is read as a cMessage, and its Message text is added as one line of the
            ' list.
            For Each oErrors In coll
                DisplayListError(.lstErrors, oErrors.Message)
            Next
            ' One beep for the whole list, however many errors there are.
            If coll.Count > 0 Then Beep()

            ' Warnings get no beep. They go to their own list, which becomes visible only when the
            ' first one is added.
            coll = mCC.WarningsCollection
            For Each oErrors In coll
                DisplayListWarning(.lstWarnings, oErrors.Message)
            Next
            '--------------------------------------------------------------
        End With

    End Sub
    ''' <summary>
    ''' Fills the ratio area from mCC. Each sum is rebuilt from its parts here rather than read from
    ''' the check, in the same way as PrintCodeCheckIR. Changing a formula in one place means
    ''' changing it in the other to keep screen and print in agreement.
    ''' </summary>
    Private Sub DisplayS16_09CodeCheckResults()
        Dim sum1 As Single, sum2 As Single, sum3 As Single, sum4 As Single, sumt As Single

        '-------------------------------------------------------------

        With frmMain
            ' lblShear_1 and lblShear_3 stay empty; only rows 0 and 2 are used.
            .lblShear_0.Text = "Shear.      Vr = " & Format(mCC.VrShear, "0.00")
            .lblShear_2.Text = "Vr / Vc   = " & Format(mCC.IRshear, "#0.0#")

            ' An IRshear of -99 hides the shear marker; otherwise it turns lime or red.
            Call DisplayPassFail(.lblPass_Fail_0, mCC.IRshear)

            ' The sign of Cf selects the layout. Compression (>= 0) shows three three-term sums
            ' and the additional moment check. Tension shows two 13.9.1 moment sums and two
            ' Clause13_9 differences.
            If mCf >= 0 Then

                ' Example: 0.45 + 0.30 + 0.20 gives 0.95, so lblPass_Fail_1 turns lime. 0.60 +
                ' 0.30 + 0.20 gives 1.10, so it turns red with an X.
                sum1 = (mCC.IRa1 + mCC.IRa2 + mCC.IRa3)
                .lblCodeCheck_0.Text = mCC.Clause13_8 & "   (a) Cross section strength"
                .lblCodeCheck_1.Text = Format(mCC.IRa1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.IRa2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.IRa3, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(sum1, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_1, sum1)

                sum2 = (mCC.IRb1 + mCC.IRb2 + mCC.IRb3)
                .lblCodeCheck_5.Text = "(b) overall member strength"
                .lblCodeCheck_6.Text = Format(mCC.IRb1, "#0.00") & " +"
                .lblCodeCheck_7.Text = Format(mCC.IRb2, "#0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.IRb3, "#0.00") & " ="
                .lblCodeCheck_9.Text = Format(sum2, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_2, sum2)

                If mS.Shape = "[" Or mS.Shape = "I" Then
                    sum3 = (mCC.IRc1 + mCC.IRc2 + mCC.IRc3)
                    .lblCodeCheck_10.Text = "(c) Lateral torsional buckling"
                    .lblCodeCheck_11.Text = Format(mCC.IRc1, "#0.00") & " +"
                    .lblCodeCheck_12.Text = Format(mCC.IRc2, "#0.00") & " +"
                    .lblCodeCheck_13.Text = Format(mCC.IRc3, "#0.00") & " ="
                    .lblCodeCheck_14.Text = Format(sum3, "#0.00")
                    Call DisplayPassFail(.lblPass_Fail_3, sum3)
                Else
                    .lblCodeCheck_10.Text = "(c) LTB not applicable for this shape"

                End If


                ' The additional moment sum is shown for every shape in compression. Its labels
                ' start at 17, so label 16 stays empty.
                sumt = (mCC.IRc5 + mCC.IRc6)
                .lblCodeCheck_15.Text = "Additional moment check"
                .lblCodeCheck_17.Text = Format(mCC.IRc5, "#0.00") & " +"
                .lblCodeCheck_18.Text = Format(mCC.IRc6, "#0.00") & " ="
                .lblCodeCheck_19.Text = Format(sumt, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_4, sumt)


            Else

                '------------------------------------------------------------------------------
                sum1 = (mCC.IRa1 + mCC.IRa2)
                ' The terms start at lblCodeCheck_2, leaving _1 empty. IRa1 is the first term of
                ' both 13.9.1 sums.
                .lblCodeCheck_0.Text = "13.9.1 Moments x-x"
                .lblCodeCheck_2.Text = Format(mCC.IRa1, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.IRa2, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(sum1, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_1, sum1)

                '-------------------------------------------------------------------------------------------------
                sum2 = (mCC.IRa1 + mCC.IRa3)
                ' sum2 reuses IRa1 and adds IRa3, so the y-y line shares its first term with the
                ' x-x line above.
                .lblCodeCheck_5.Text = "13.9.1 Moments y-y"
                .lblCodeCheck_7.Text = Format(mCC.IRa1, "#0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.IRa3, "#0.00") & " ="
                .lblCodeCheck_9.Text = Format(sum2, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_2, sum2)

                '----------------------------------------------------------------------------------------------------
                sum3 = (mCC.IRb1 - mCC.IRb2)
                ' This row is a difference, not a sum. For example, 0.80 - 0.30 gives 0.50 and
                ' passes. A negative result also passes, because DisplayPassFail tests only for at
                ' most 1 and for -99.
                .lblCodeCheck_10.Text = mCC.Clause13_9 & "  Moments x-x"
                .lblCodeCheck_12.Text = Format(mCC.IRb1, "#0.00") & " -"
                .lblCodeCheck_13.Text = Format(mCC.IRb2, "#0.00") & " ="
                .lblCodeCheck_14.Text = Format(sum3, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_3, sum3)

                '---------------------------------------------------------------------
                sum4 = (mCC.IRb3 - mCC.IRb4)
                ' The same difference form, using IRb3 and IRb4 for the y-y axis.
                .lblCodeCheck_15.Text = mCC.Clause13_9 & "  Moments y-y"
                .lblCodeCheck_17.Text = Format(mCC.IRb3, "#0.00") & " -"
                .lblCodeCheck_18.Text = Format(mCC.IRb4, "#0.00") & " ="
                .lblCodeCheck_19.Text = Format(sum4, "#0.00")
                Call DisplayPassFail(.lblPass_Fail_4, sum4)

            End If
        End With

    End Sub
    ''' <summary>
    ''' Empties all sixteen section labels, then fills them according to shape. Labels not used by a
    ''' shape stay blank, so values from a previous section do not remain.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim txt As String, suffix As String

        '-----------------------------------------------------------------------------
        With frmMain
            .lbl_sec_data_1.Text = ""
            .lbl_sec_data_2.Text = ""
            .lbl_sec_data_3.Text = ""
            .lbl_sec_data_4.Text = ""
            .lbl_sec_data_5.Text = ""
            .lbl_sec_data_6.Text = ""
            .lbl_sec_data_7.Text = ""
            .lbl_sec_data_8.Text = ""
            .lbl_sec_data_9.Text = ""
            .lbl_sec_data_10.Text = ""
            .lbl_sec_data_11.Text = ""
            .lbl_sec_data_12.Text = ""
            .lbl_sec_data_13.Text = ""
            .lbl_sec_data_14.Text = ""
            .lbl_sec_data_15.Text = ""
            .lbl_sec_data_16.Text = ""

            '----------------------------------------
            .lblsection.Text = mS.UserDescription
            ' Scientific format with two leading digits, e.g. 123,456,789 shows as 12.35E+07.
            suffix = "00.00E+00"
            '-------------------------------
            If mS.Shape = "O" Then
                ' The wall thickness of a round tube is held in tweb. For example, D = 168.3 and t
                ' = 7.1 show a D/t of 23.70.
                txt = "D = " & Format(mS.Depth, "0.00") : .lbl_sec_data_1.Text = txt
                txt = "t = " & Format(mS.tweb, "0.00") : .lbl_sec_data_2.Text = txt
                txt = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00") : .lbl_sec_data_3.Text = txt

            ElseIf mS.IsSingleSymmetricI Then
                txt = "D = " & Format(mS.Depth, "0.00") : .lbl_sec_data_1.Text = txt
                txt = "tw = " & Format(mS.tweb, "0.00") : .lbl_sec_data_4.Text = txt
                txt = "B top = " & Format(mS.Bflange1, "0.00") : .lbl_sec_data_2.Text = txt
                txt = "T top= " & Format(mS.Tflange1, "0.00") : .lbl_sec_data_3.Text = txt
                txt = "B bot = " & Format(mS.Bflange2, "0.00") : .lbl_sec_data_16.Text = txt
                txt = "T bot= " & Format(mS.Tflange2, "0.00")
                ' The elastic modulus of the top fibre goes to label 11 in the two-digit
                ' scientific format.
                txt = Format(mS.ZmajorTop, suffix) & " (t)" : .lbl_sec_data_11.Text = txt
                txt = Format(mS.ZmajorBot, suffix) & " (b)"
            Else
                txt = "D = " & Format(mS.Depth, "0.00") : .lbl_sec_data_1.Text = txt
                txt = "B = " & Format(mS.Bflange, "0.00") : .lbl_sec_data_2.Text = txt
                txt = "T = " & Format(mS.Tflange, "0.00") : .lbl_sec_data_3.Text = txt
                txt = "tw = " & Format(mS.tweb, "0.00") : .lbl_sec_data_4.Text = txt
                txt = Format(mS.Zxx, suffix) : .lbl_sec_data_11.Text = txt
            End If
            '--------------------------------
            txt = "Area = " & Format(mS.Area, suffix) : .lbl_sec_data_5.Text = txt
            ' The second moments of area use the same scientific format as the area. For example,
            ' 8.5E+07 mm4 shows as 85.00E+06.
            txt = "Ix = " & Format(mS.Ixx, suffix) : .lbl_sec_data_6.Text = txt
            txt = "Iy = " & Format(mS.Iyy, suffix) : .lbl_sec_data_7.Text = txt
            '-------------------------------------------------------------------

            If mS.Shape = "I" Or mS.Shape = "[" Then
                ' The trailing space in the format is printed, so 12.3456 shows as "rx = 12.35 ".
                txt = "rx = " & Format(mS.rxx, "###0.## ") : .lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "###0.## ") : .lbl_sec_data_9.Text = txt

            Else
                ' For any shape other than "I" or "[", label 11 is written here with Zxx. For a
                ' round tube this is the only place it is set.
                txt = "rx = " & Format(mS.rxx, "###0.## ") : .lbl_sec_data_8.Text = txt
                txt = "ry = " & Format(mS.ryy, "###0.## ") : .lbl_sec_data_9.Text = txt
                .lbl_sec_data_11.Text = Format(mS.Zxx, suffix)
            End If
            '-----------------------------------------------------------------------------------
            .lbl_sec_data_12.Text = Format(mS.Zyy, suffix)

            ' Sxx and Syy go to labels 14 and 15 with no caption text, in the same scientific
            ' format.
            .lbl_sec_data_14.Text = Format(mS.Sxx, suffix)
            .lbl_sec_data_15.Text = Format(mS.Syy, suffix)
            '---------------------------------------
            If mUnits = "UK" Then
                ' Weight from area. UK: mm2 x 7850 kg/m3 / 1,000,000 gives kg/m, so 10,000 mm2
                ' shows 78.5 kg/m. Otherwise: in2 / 144 gives ft2, and 7.85 x 62.5 is about 490.6
                ' lb/ft3, so 10 in2 shows about 34.1 lb/ft. Any unit string other than "UK" takes
                ' the second formula.
                txt = "section weight = " & Format(mS.Area * 7850 / 1000000, "0.0") & " kg/m"
            Else
                txt = "section weight = " & Format((mS.Area / 144 * 7.85 * 62.5), "0.0") & " lb/ft"

            End If
            ' The weight label is filled last, after whichever unit formula was chosen.
            .lbl_sec_data_13.Text = txt
        End With

    End Sub

    ''' <summary>
    ''' Shows the printer dialog, then previews or prints the one-page sheet drawn by Print_Output.
    ''' StandardPrintController suppresses the page-progress window that printing shows by default.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As PrintDialog, ByVal dlgPrintPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim CalcToPrint As New System.Drawing.Printing.PrintDocument()
        '-----------------------------------------------------------------------------------
        CalcToPrint.PrintController = New System.Drawing.Printing.StandardPrintController
        '------------------------------------------------------------------------------------------------------
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the printer name is copied from the dialog. Other choices made in it are not
            ' applied to the document.
            CalcToPrint.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.40 in left, 0.10 in right, 0.15 in top, 0.10
            ' in bottom.
            CalcToPrint.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10) '-- ( L , R , T ,B)
            ' Drawing coordinates are measured from the top-left corner of the margins.
            CalcToPrint.OriginAtMargins = True
        Else
            ' Cancelling the printer dialog ends here before the page handler is attached, so
            ' nothing prints or previews.
            CalcToPrint = Nothing : Exit Sub
        End If
        '--------------------------------------------------------------
        AddHandler CalcToPrint.PrintPage, AddressOf Me.Print_Output

        ' In preview mode the page is drawn while the preview window renders it; nothing is sent
        ' to the printer unless the user prints from that window.
        If IsPrintPreview Then
            dlgPrintPreview.Document = CalcToPrint
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            '------------------------------------------------------
            dlgPrintPreview.ShowDialog()
        Else
            ' Print raises PrintPage once, and Print_Output draws everything during that event.
            CalcToPrint.Print()

        End If
        ' ShowDialog and Print both return only after the pages are drawn, so the handler can be
        ' detached here.
        RemoveHandler CalcToPrint.PrintPage, AddressOf Me.Print_Output


    End Sub

    ''' <summary>
    ''' Draws the whole calculation sheet on one page: header, title, loads, section data and
    ''' ratios, then three footer lines fixed to the bottom margin. HasMorePages is never set, so
    ''' the sheet is always a single page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        ' y is the running vertical position in page units. It is passed by reference into each
        ' Print* routine, which moves it down.
        Dim y As Single  '--current printing height
        Dim normFont, boldFont As Font
        Dim fHeight As Single
        Dim ptUpperLeft As SizeF
        Dim leftX As Integer
        Dim minWidth As Integer
        Dim xCenter1 As Single, xCenter2 As Single, xCenter_3 As Single, xCenter_4 As Single
        Dim xCenter_5 As Single, xCenter_6 As Single, xCenter_7 As Single, xCenter_8 As Single
        Dim xCenter_9 As Single

        '--------------------------------------------------------
        'PRINT HEADER OF SHEET
        '--------------------------------------------------------
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            ' The body starts at 170 page units, below the header.
            y = 170
        Else
            ' If the header routine returns False, nothing more is drawn, so the page holds only
            ' what the header produced.
            Exit Sub
        End If
        '------------------------------------------------------------
        'Basic font details
        'N.B. make all fonts Courier New  (mono spaced font)
        'so that column alignment can be achieved when required
        '---------------------------------------------------------
        leftX = CInt(e.MarginBounds.Width / 10)
        '--------------------------------
        minWidth = e.MarginBounds.X
        ' The columns are tenths of the margin width. A margin width of 800 gives leftX = 80, so
        ' xCenter_4 lies 320 units to the right of MarginBounds.X.
        xCenter1 = minWidth + leftX
        xCenter2 = minWidth + 2 * leftX
        xCenter_3 = minWidth + 3 * leftX
        xCenter_4 = minWidth + 4 * leftX
        xCenter_5 = minWidth + 5 * leftX
        xCenter_6 = minWidth + 6 * leftX
        xCenter_7 = minWidth + 7 * leftX
        xCenter_8 = minWidth + 8 * leftX
        xCenter_9 = minWidth + 9 * leftX
        '------------------------------------
        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        ' GetHeight gives the line spacing for this font in the graphics' units, and every line
        ' advance below uses it.
        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        '------------------------
        ptUpperLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' '--------------------------------------------------------
        'PRINT TITLE for beam calcs
        e.Graphics.DrawString(mCC.title, boldFont, Brushes.Black, minWidth, y)
        ' The title sits on the first body line. PrintDesignLoads adds its own blank line before
        ' its heading.
        y = y + fHeight
        '***********************************
        Call PrintDesignLoads(e, y)
        '-----------------------------------
        y = y + 2 * fHeight
        ' Each section routine leaves y on its last drawn line, so the caller adds a gap of two
        ' lines before the next block.
        Call PrintSectionData(e, y)
        '---------------------------------------------
        y = y + 2 * fHeight
        Call PrintCodeCheckInterActionRatios(e, y)

        '-----------------------------------------------------------------------------------------------------------
        '  IF MORE THAN ONE PAGE IS REQUIRED THEN CHANGE THE -4 VALUE TO REFLECT NO OF LINES IN THE FOOTER

        '---------------------------------------------
        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        ' The footer position depends only on the bottom margin, not on y. Four line heights up
        ' leaves room for the three footer lines that follow.
        y = e.MarginBounds.Bottom - 4 * fHeight  '--last line of data
        '-----------------------------------------------
        e.Graphics.DrawString(General1.Footer1, normFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + fHeight
        e.Graphics.DrawString(General1.Footer2, normFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + fHeight
        e.Graphics.DrawString(General1.Footer3, normFont, Brushes.Black, e.MarginBounds.Left, y)
        ' The fonts created in this routine are disposed once drawing ends. Each helper disposes
        ' its own.
        normFont.Dispose() : boldFont.Dispose()
        '---------------------------------------------

        '------------------------------------------------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Prints lengths, the section with grade and Fy, geometry, slenderness, classification and web
    ''' stiffening. It advances y by reference.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Draws lengths, K factors, the section and its grade, geometry, L/r, classification and
        ' web stiffening, starting at y. Every line advance goes through the y reference, so the
        ' caller continues below.
        Dim leftX As Integer
        Dim cM_2_in As Single
        '------------------------------------------------
        leftX = CInt(e.MarginBounds.Width / 10)
        '--------------------------------
        Dim minWidth As Integer
        Dim xCenter1 As Single, xCenter2 As Single, xCenter_3 As Single, xCenter_4 As Single
        Dim xCenter_5 As Single, xCenter_6 As Single, xCenter_7 As Single, xCenter_8 As Single
        Dim xCenter_9 As Single
        Dim txt As String
        Dim normFont, boldFont As Font
        Dim fHeight As Single
        Dim ptUpperLeft As SizeF
        '-------------------------------------------------
        Dim Cmeter_2_ As String, Cmeter_3_ As String, Cmeter_4_ As String, Cmeter_6_ As String
        Dim CMeter_1_ As String, Cweight As String, CMM_2_ As String

        minWidth = e.MarginBounds.X
        xCenter1 = minWidth + leftX
        xCenter2 = minWidth + 2 * leftX
        xCenter_3 = minWidth + 3 * leftX
        xCenter_4 = minWidth + 4 * leftX
        xCenter_5 = minWidth + 5 * leftX
        xCenter_6 = minWidth + 6 * leftX
        xCenter_7 = minWidth + 7 * leftX
        xCenter_8 = minWidth + 8 * leftX
        xCenter_9 = minWidth + 9 * leftX
        '------------------------------------
        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        '------------------------
        ptUpperLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '--------------------------------------------------------
        '***************************************************************************
        If mUnits = "US" Then cM_2_in = 12 Else cM_2_in = 1
        '-------------------------------------------------------------------------
        If mUnits = "UK" Then
            ' The weight uses the same formula as the form but rounds to a whole number. For
            ' example, 20,000 mm2 prints "w = 157 kg/m".
            Cmeter_2_ = "mm" : Cmeter_3_ = " mm2" : Cmeter_4_ = " mm3" : Cmeter_6_ = " mm4"
            CMM_2_ = " mm6" : CMeter_1_ = " MPa" : Cweight = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"

        Else
            Cmeter_2_ = "in" : Cmeter_3_ = " in2" : Cmeter_4_ = " in3" : Cmeter_6_ = " in4"
            CMM_2_ = " in6" : CMeter_1_ = " ksi"
            Cweight = "w = " & Format((mS.Area / 144 * 7.85 * 62.5), "0") & " lb/ft"
        End If

        '-------------------------------------------------------
        '--------------------------------------------------

        If mUnits = "US" Then
            txt = "Lengths  (feet)"
        Else
            txt = "Lengths   (mm)"
        End If

        e.Graphics.DrawString(txt, boldFont, Brushes.Black, minWidth, y)
        '-----------------------------------------------------------------------
        y = y + fHeight
        txt = " Unbraced beam segment"
        e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
        ' Lengths are joined without a number format, so every decimal from the division appears;
        ' 100 in prints as 8.333 followed by all remaining digits.
        txt = "L = " & mLb / cM_2_in
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_4, y)
        '-------------------------------------------------------------------
        y = y + fHeight
        txt = " Column lengths"
        e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
        ' Lx, Ly and Lz share one row at columns 4, 6 and 8. For US input each is divided by 12,
        ' so 120 in prints as 10.
        txt = "Lx = " & mLcolx / cM_2_in
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_4, y)
        txt = "Ly = " & mLcoly / cM_2_in
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_6, y)
        txt = "Lz = " & mLcolz / cM_2_in
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_8, y)
        '-------------------------------------------------------------------
        y = y + fHeight
        txt = " Effective length factors"
        e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
        ' kx and ky are joined as raw numbers, so 0.85 prints as 0.85 and 1 prints as 1.
        txt = "kx = " & mLcol_Kx
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_4, y)
        txt = "ky = " & mLcol_Ky
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter_6, y)
        ' kz is printed as a fixed 1.0; no Kz value is held.
        e.Graphics.DrawString("kz = 1.0", normFont, Brushes.Black, xCenter_8, y)
        '-------------------------------------------------------------------
        y = y + fHeight + fHeight
        txt = "Section  "
        e.Graphics.DrawString(txt, boldFont, Brushes.Black, minWidth, y)
        ' Fabricated sections are labelled welded; all others are labelled rolled.
        If mS.Fabricated Then
            txt = mS.UserDescription & "  welded"
        Else
            txt = mS.UserDescription & "  rolled"
        End If

        ' For a user-entered Fy no grade is printed; Fy follows with one decimal and the unit,
        ' such as " MPa" or " ksi".
        If mIsUserFy Then
            txt = txt & "    Fy =" & Format(mFy, "0.0") & CMeter_1_
        Else
            txt = txt & "    Grade : " & mGrade & "    Fy =" & Format(mFy, "0.0") & CMeter_1_
        End If
        e.Graphics.DrawString(txt, normFont, Brushes.Black, xCenter2, y)
        '-------------------------------------------------------------------
        y = y + fHeight
        e.Graphics.DrawString("Section data", normFont, Brushes.Black, minWidth, y)

        '-------------------------------------------------------------------------------------------------
        y = y + fHeight
        '--------------------------------------------
        If mS.Shape = "O" Then
            ' A round tube prints a single r and a single modulus pair for both axes, using rxx,
            ' Zxx and Sxx.
            e.Graphics.DrawString(" Dia  = " & Format(mS.Depth, "0.0"), normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString("t.wall = " & Format(mS.tweb, "0.0"), normFont, Brushes.Black, xCenter_3, y)
            e.Graphics.DrawString("D / t = " & Format((mS.Depth / mS.tweb), "####.#"), normFont, Brushes.Black, xCenter_5, y)
            y = y + fHeight
            ' The area format drops decimals and groups thousands, so 1234.6 prints as "1,235 "
            ' followed by the unit.
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & Cmeter_3_, normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString(Cweight, normFont, Brushes.Black, xCenter_4, y)
            y = y + fHeight
            e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString(" Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###") & Cmeter_4_, normFont, Brushes.Black, xCenter_3, y)
            e.Graphics.DrawString("Plastic Mod x,y   = " & Format(mS.Sxx, "###,###,###") & Cmeter_4_, normFont, Brushes.Black, xCenter_6, y)
            y = y + fHeight
        Else
            e.Graphics.DrawString(" D = " & Format(mS.Depth, "0.0"), normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), normFont, Brushes.Black, xCenter2, y)
            e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), normFont, Brushes.Black, xCenter_4, y)
            e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), normFont, Brushes.Black, xCenter_6, y)
            y = y + fHeight
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & Cmeter_3_, normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString(Cweight, normFont, Brushes.Black, xCenter_4, y)
            y = y + fHeight
            e.Graphics.DrawString(" rx   = " & Format(mS.rxx, "###0.0 "), normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 "), normFont, Brushes.Black, xCenter_4, y)
            y = y + fHeight
            e.Graphics.DrawString(" Elastic Mod x,y = " & Format(mS.Zxx, "###,###,###") & Cmeter_4_, normFont, Brushes.Black, minWidth, y)
            e.Graphics.DrawString("Plastic Mod x,y = " & Format(mS.Sxx, "###,###,###") & Cmeter_4_, normFont, Brushes.Black, xCenter_4, y)
            '------------------------
            y = y + fHeight
        End If
        ' Lx/rx and Ly/ry use the entered lengths, not K times L.
        e.Graphics.DrawString(" Lx/rx = " & Format((mLcolx / mS.rxx), "###0.0 "), normFont, Brushes.Black, minWidth, y)
        ' Ly/ry is drawn at column 3 on the same row as Lx/rx.
        e.Graphics.DrawString("Ly/ry = " & Format((mLcoly / mS.ryy), "###0.0 "), normFont, Brushes.Black, xCenter_3, y)
        If Not mS.Shape = "O" Then
            ' Cw is converted to Single and joined without a format, so the number's default text
            ' form is printed, followed by the mm6 or in6 unit.
            e.Graphics.DrawString("Cw =" & CSng(mS.Iwarping) & CMM_2_, normFont, Brushes.Black, xCenter_6, y)
        End If
        y = y + fHeight

        '----------------------------------------------------------------------------
        txt = " Section classification x-x = " & mCC.SectionClassXX & ".      Section classification y-y = " & mCC.SectionClassYY
        ' The two class values are printed as mCC reports them, without any formatting.
        e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)

        y = y + fHeight
        If Not mS.Shape = "O" Then
            ' A WebStiffenerCentres of 0 is read as an unstiffened web.
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString(" Web unstiffened", normFont, Brushes.Black, minWidth, y)
            Else
                ' The stiffener spacing is joined as a raw number, with no unit text.
                e.Graphics.DrawString(" Web stiffeners at " & mS.WebStiffenerCentres & " centres", normFont, Brushes.Black, minWidth, y)
            End If
        End If
        ' Both fonts are disposed before return; y is left on the last line drawn.
        normFont.Dispose() : boldFont.Dispose()

    End Sub

    ''' <summary>
    ''' Word version of the section block, typed at the current selection. Tab stops are reset for
    ''' each group of lines.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        ' Types the same lengths and section block as PrintSectionData at Word's current
        ' selection. The lengths are not divided by 12 here.
        Dim Cmeter_2_ As String, Cmeter_3_ As String, Cmeter_4_ As String, Cmeter_6_ As String
        Dim CMeter_1_ As String, Cweight As String, CMM_2_ As String
        '----------------------------------------------------------------------------
        If mUnits = "UK" Then
            Cmeter_2_ = "mm" : Cmeter_3_ = " mm2" : Cmeter_4_ = " mm3" : Cmeter_6_ = " mm4"
            CMM_2_ = " mm6" : CMeter_1_ = " MPa"
            Cweight = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"

        Else
            Cmeter_2_ = "in" : Cmeter_3_ = " in2" : Cmeter_4_ = " in3" : Cmeter_6_ = " in4" : CMM_2_ = " in6"
            CMeter_1_ = " ksi"
            Cweight = "w = " & Format(((mS.Area / 144) * 7.85 * 62.5), "0") & " lb/ft"
        End If

        '--------------------------------------------------------------------------
        '--------------------------------------------------------------------------
        '-----------------------------------------------------------------------------

        With mobjWord.selection
            ' typeparagraph ends the previous paragraph first, so the heading starts on a line of
            ' its own.
            .typeparagraph
            .font.Bold = True
            .typetext("Lengths " & vbCrLf)
            .font.Bold = False
            ' Tab stops are cleared on the paragraph at the insertion point and then added. New
            ' paragraphs typed after it carry those stops on.
            .Paragraphs(1).tabstops.clearall
            ' Word tab stops are in points, so 150, 250 and 350 sit about 2.1, 3.5 and 4.9 inches
            ' from the margin.
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=250)
            .Paragraphs.tabstops.Add(position:=350)
            ' Lengths go to Word as held, without the conversion to feet used on the printed
            ' sheet.
            .typetext(" Unbraced beam segment" & vbTab & "L = " & mLb & vbCrLf)
            .typetext(" Column lengths" & vbTab & "Lx = " & mLcolx & vbTab & "Ly = " & mLcoly & vbTab & _
            "Lz = " & mLcolz & vbCrLf)
            .typetext(" Effective length factors" & vbTab & "kx = " & mLcol_Kx & vbTab & "ky = " & _
             mLcol_Ky & vbTab & "kz = 1.0" & vbCrLf)

            '-----------------------------------------------------------------------
            .typetext(vbCrLf)
            .Paragraphs(1).tabstops.clearall
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=260)
            .Paragraphs.tabstops.Add(position:=360)
            .font.Bold = True
            .typetext("Section Data " & vbCrLf)
            .font.Bold = False
            ' Description, rolled or welded, and grade are separated by tabs, so they land on the
            ' 150, 260 and 360 point stops set just above.
            .typetext(mS.UserDescription & vbTab)
            If mS.Fabricated Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)
            End If
            If mIsUserFy Then
                .typetext("Fy =" & Format(mFy, "0.0") & CMeter_1_ & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & CMeter_1_ & vbCrLf)
            End If
            If mS.Shape = "O" Then
                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                ' Unlike the printed sheet, the Word sheet gives the tube wall thickness to two
                ' decimals.
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format((mS.Depth / mS.tweb), "####.#") & vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & Cmeter_3_ & vbTab & Cweight & vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & Cmeter_4_ & vbCrLf)
            Else
                ' Only the Word sheet lists the top and bottom flanges of a single-symmetric I,
                ' together with which flange is in compression.
                If mS.IsSingleSymmetricI Then
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbTab)
                    .typetext("Bf top = " & Format(mS.Bflange1, "0.0") & vbTab)
                    .typetext("Tf top = " & Format(mS.Tflange1, "0.0") & vbCrLf)
                    ' A CompressionFlangeIs of 1 is reported as the top flange; any other value as
                    ' the bottom.
                    If mS.CompressionFlangeIs = 1 Then
                        ' Two tabs move the bottom-flange values past the long compression-flange
                        ' text to the later stops.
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
                ' The effective area and the torsion constant J appear only on the Word sheet. The
                ' mm4 or in4 unit follows J.
                .typetext("Area = " & Format(mS.Area, "###,### ") & vbTab & "Ae = " & Format(mS.EffArea, "###,### ") & Cmeter_3_ & vbTab & _
                      "J = " & Format(mS.Jtorsion, "0.00") & Cmeter_6_ & vbCrLf)
                ' "scientific" is a named format giving two decimals and an exponent, e.g.
                ' 1.23E+08.
                .typetext("Ix = " & Format(mS.Ixx, "scientific") & Cmeter_6_ & vbTab)
                .typetext("Iy = " & Format(mS.Iyy, "scientific") & Cmeter_6_ & vbCrLf)
                .typetext("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###") & vbTab & vbTab)
                .typetext("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & "  " & Cmeter_4_ & vbCrLf)
                .typetext("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & vbTab & vbTab)
                .typetext("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & "  " & Cmeter_4_ & vbCrLf)
            End If

            ' The unit is attached only after ry; rx is followed by a tab.
            .typetext("rx = " & Format(mS.rxx, "###0.0 ") & vbTab)
            .typetext("ry = " & Format(mS.ryy, "###0.0 ") & Cmeter_2_ & vbCrLf)
            .typetext("Lx/rx = " & Format((mLcolx / mS.rxx), "###0.0 ") & vbTab)
            .typetext("Ly/ry = " & Format((mLcoly / mS.ryy), "###0.0 ") & vbCrLf)
            If Not mS.Shape = "O" Then
                ' Cw and the web-stiffener line are skipped for round tubes, as on the printed
                ' sheet.
                .typetext("Cw =" & CSng(mS.Iwarping) & CMM_2_ & vbCrLf)
                If mS.WebStiffenerCentres = 0 Then
                    .typetext("Web unstiffened" & vbCrLf)
                Else
                    .typetext("Web stiffeners at " & mS.WebStiffenerCentres & " centres" & vbCrLf)
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Draws the design actions two to a row, after one blank line. y is passed by reference and
    ''' ends on the last row drawn.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Draws the four design actions in input units under unit headings. Cf is printed with its
        ' sign, while Mfx, Mfy and Vf are the magnitudes stored by InputData.
        Dim leftX As Integer
        '------------------------------------------------
        leftX = CInt(e.MarginBounds.Width / 10)
        '--------------------------------
        Dim minWidth As Integer
        Dim xCenter1 As Single, xCenter2 As Single, xCenter_3 As Single, xCenter_4 As Single
        Dim xCenter_5 As Single, xCenter_6 As Single, xCenter_7 As Single, xCenter_8 As Single
        Dim xCenter_9 As Single
        Dim normFont, boldFont As Font
        Dim fHeight As Single
        Dim ptUpperLeft As SizeF
        '-------------------------------------------------
        Dim Cmeter_2_ As String, kN_mm_2_ As String, VCft_2_ As String
        '--------------------------------------------------------
        minWidth = e.MarginBounds.X
        xCenter1 = minWidth + leftX
        xCenter2 = minWidth + 2 * leftX
        xCenter_3 = minWidth + 3 * leftX
        xCenter_4 = minWidth + 4 * leftX
        xCenter_5 = minWidth + 5 * leftX
        xCenter_6 = minWidth + 6 * leftX
        xCenter_7 = minWidth + 7 * leftX
        xCenter_8 = minWidth + 8 * leftX
        xCenter_9 = minWidth + 9 * leftX
        '------------------------------------
        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        '------------------------------------------------
        ptUpperLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '-------------------------------------------------------
        If mUnits = "UK" Then
            ' Only these unit strings depend on mUnits; the values are printed exactly as entered.
            Cmeter_2_ = "m" : kN_mm_2_ = "kN" : VCft_2_ = "kN-m"
        Else
            Cmeter_2_ = "ft" : kN_mm_2_ = "kip" : VCft_2_ = "kip-ft"
        End If
        '--------------------------------------------------------

        y = y + fHeight
        e.Graphics.DrawString("Design loads ", boldFont, Brushes.Black, minWidth, y)
        y = y + fHeight
        ' The force unit heads column 2 and the moment unit heads column 6 on the same row, above
        ' the two columns of values.
        e.Graphics.DrawString(kN_mm_2_, normFont, Brushes.Black, xCenter2, y)
        e.Graphics.DrawString(VCft_2_, normFont, Brushes.Black, xCenter_6, y)
        y = y + fHeight
        ' A tension load prints with a minus sign, for example "-120.00".
        e.Graphics.DrawString("Axial load (Cf)  = " & Format(mCf, "##,##0.00"), normFont, Brushes.Black, minWidth, y)
        e.Graphics.DrawString("Moment x-x (Mfx) = " & Format(mMfxx, "##,##0.00"), normFont, Brushes.Black, xCenter_4, y)

        y = y + fHeight
        ' For round tubes the entered shear is labelled as a vector sum.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVf, "##,##0.00"), normFont, Brushes.Black, minWidth, y)

        Else
            e.Graphics.DrawString("Shear load (Vf) = " & Format(mVf, "##,##0.00"), normFont, Brushes.Black, minWidth, y)

        End If
        ' Mfy shares the row with the shear value at column 4.
        e.Graphics.DrawString("Moment y-y (Mfy) = " & Format(mMfyy, "##,##0.00"), normFont, Brushes.Black, xCenter_4, y)
        normFont.Dispose() : boldFont.Dispose()

    End Sub
    ''' <summary>
    ''' Types the design-loads block into Word. The tab stops at 72 and 288 points are added without
    ''' clearing first, so they add to any stops already on the paragraph.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()

        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf & "Design loads" & vbCrLf)
            .font.Bold = False
            ' 72 and 288 points put the unit headings at 1 and 4 inches.
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)
            ' The unit headings are padded with spaces after the second tab so they sit over the
            ' moment values.
            If mUnits = "UK" Then
                .typetext(vbTab & "kN" & vbTab & _
                       "       kN-m" & vbCrLf)
            Else
                .typetext(vbTab & "kip" & vbTab & _
                      "       kip-ft" & vbCrLf)
            End If
            ' Cf and Mfx share a line, separated by one tab.
            .typetext(" Axial load (Cf)  = " & Format(mCf, "##,##0.00") & vbTab)
            .typetext(" Moment x-x (Mfx) = " & Format(mMfxx, "##,##0.00") & vbCrLf)
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVf, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vf) = " & Format(mVf, "##,##0.00") & vbTab)

            End If
            .typetext(" Moment y-y (Mfy) = " & Format(mMfyy, "##,##0.00") & vbCrLf)

        End With


    End Sub
    ''' <summary>
    ''' The verdict passes only if every sum and the shear ratio are at most 1.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Draws the ratio block, then the overall verdict for the printed sheet. y moves down
        ' three lines after the ratios before the verdict is drawn.
        Dim leftX As Integer
        '------------------------------------------------
        leftX = CInt(e.MarginBounds.Width / 10)
        '--------------------------------
        Dim minWidth As Integer
        Dim xCenter1 As Single, xCenter2 As Single, xCenter_3 As Single, xCenter_4 As Single
        Dim xCenter_5 As Single, xCenter_6 As Single, xCenter_7 As Single, xCenter_8 As Single
        Dim xCenter_9 As Single
        Dim normFont, boldFont As Font, UnderlineBoldFont As Font
        Dim fHeight As Single
        Dim ptUpperLeft As SizeF
        '-------------------------------------------------------------
        Dim sum1 As Single, sum2 As Single, sum3 As Single, sum4 As Single, suma As Single

        minWidth = e.MarginBounds.X
        xCenter1 = minWidth + leftX
        xCenter2 = minWidth + 2 * leftX
        xCenter_3 = minWidth + 3 * leftX
        xCenter_4 = minWidth + 4 * leftX
        xCenter_5 = minWidth + 5 * leftX
        xCenter_6 = minWidth + 6 * leftX
        xCenter_7 = minWidth + 7 * leftX
        xCenter_8 = minWidth + 8 * leftX
        xCenter_9 = minWidth + 9 * leftX
        '------------------------------------
        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        ' The underline-and-bold font is used only for the verdict line.
        UnderlineBoldFont = New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)

        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        ptUpperLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '------------------------
        e.Graphics.DrawString("Code check results", boldFont, Brushes.Black, minWidth, y)
        ' Two line heights separate the heading from the first clause.
        y = y + 2 * fHeight
        ' PrintCodeCheckIR fills sum1 to sum4 by reference, so the verdict below depends on this
        ' call coming first.
        Call PrintCodeCheckIR(e, y, sum1, sum2, sum3, sum4)
        y = y + 3 * fHeight
        '-------------------------
        If ((sum1 <= 1 And sum2 <= 1 And sum3 <= 1 And sum4 <= 1 And suma <= 1 And mCC.IRshear <= 1)) Then
            ' The section description is repeated in the passing verdict.
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, UnderlineBoldFont, Brushes.Black, xCenter_4, y)
        Else
            e.Graphics.DrawString("Section fails", UnderlineBoldFont, Brushes.Black, xCenter_4, y)
        End If
        normFont.Dispose() : boldFont.Dispose() : UnderlineBoldFont.Dispose()

    End Sub
    ''' <summary>
    ''' Types the Word ratio block and verdict. The four sums are filled by PrintCodeCheckIRWord, so
    ''' that call must come first.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()

        Dim sum1 As Single, sum2 As Single, sum3 As Single, sum4 As Single, sumt As Single

        ' Every sum is set to 0 inside the call before any is filled, so a check that is not typed
        ' never blocks a pass.
        Call PrintCodeCheckIRWord(sum1, sum2, sum3, sum4)

        With mobjWord.selection
            .typetext(vbCrLf)
            .typetext(vbCrLf)

            ' The pass line is bold and underlined. The fail line is bold only, with a leading tab
            ' in both cases.
            If (sum1 <= 1 And sum2 <= 1 And sum3 <= 1 And sum4 <= 1 And sumt <= 1 And mCC.IRshear <= 1) Then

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
    ''' Draws the interaction ratios and fills sum1 to sum4 for the verdict. Compression draws (a),
    ''' (b), (c) and the additional check; tension draws two 13.9.1 sums and two Clause13_9
    ''' differences; both then draw the shear ratio.
    ''' </summary>
    Private Sub PrintCodeCheckIR(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, _
                               ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByRef sum4 As Single)
        '--------------------------------------------------
        '   SUB PURPOSE   :   To print out the interaction ratios

        '   ARGUMENTS     :   sum = sum of interaction ratios
        '------------------------------------------------------------------------

        Dim leftX As Integer
        ' Moment resistances are divided by 12 for US input, as on the form.
        Dim cM_2_in As Single
        Dim Cmeter_2_ As String, DoF_ As String, VCft_2_ As String
        '------------------------------------------------
        leftX = CInt(e.MarginBounds.Width / 10)
        '--------------------------------
        Dim minWidth As Integer
        Dim xCenter1 As Single, xCenter2 As Single, xCenter_3 As Single, xCenter_4 As Single
        Dim xCenter_5 As Single, xCenter_6 As Single, xCenter_7 As Single, xCenter_8 As Single
        Dim xCenter_9 As Single
        Dim txt As String
        Dim normFont, boldFont As Font
        Dim fHeight As Single
        Dim ptUpperLeft As SizeF
        '-------------------------------------------------------------
        minWidth = e.MarginBounds.X
        xCenter1 = minWidth + leftX
        xCenter2 = minWidth + 2 * leftX
        xCenter_3 = minWidth + 3 * leftX
        xCenter_4 = minWidth + 4 * leftX
        xCenter_5 = minWidth + 5 * leftX
        xCenter_6 = minWidth + 6 * leftX
        xCenter_7 = minWidth + 7 * leftX
        xCenter_8 = minWidth + 8 * leftX
        xCenter_9 = minWidth + 9 * leftX
        '------------------------------------
        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)

        fHeight = normFont.GetHeight(e.Graphics)  '--height of each line
        ptUpperLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '------------------------------------------------------------------------
        'Clause
        '------------------------------------------------------------------------

        If mUnits = "US" Then cM_2_in = 12 Else cM_2_in = 1
        '-------------------------------------------------------------------------
        If mUnits = "UK" Then
            Cmeter_2_ = "m" : DoF_ = "kN" : VCft_2_ = "kN-m"
        Else
            Cmeter_2_ = "ft" : DoF_ = "kip" : VCft_2_ = "kip-in"
        End If
        '------------------------------------------------------------------------
        sum1 = 0 : sum2 = 0 : sum3 = 0 : sum4 = 0
        ' Each sum was reset to 0 just above, so an unbraced frame's (a) and a non-I shape's LTB
        ' add nothing and cannot fail the verdict.
        With mCC

            If mCf >= 0 Then
                ' The clause heading text comes from the check object, not from this class.
                e.Graphics.DrawString(.Clause13_8, normFont, Brushes.Black, minWidth, y)
                y = y + fHeight
                ' The omegas are joined as raw numbers; only beta gets a format, with three
                ' decimals.
                txt = "ω1(x) = " & mOmega1x & "    ω1(y) = " & mOmega1y & _
                                 "     ω2 = " & mOmega2 & "     beta = " & Format(mCC.Beta_13_8_2, "0.000")
                e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                y = y + fHeight
                ' Cross-section strength (a) is only evaluated for a braced frame.
                If mIsBraced Then
                    e.Graphics.DrawString("Frame is braced.", normFont, Brushes.Black, minWidth, y)
                    y = y + fHeight
                    e.Graphics.DrawString("(a) Cross section strength", normFont, Brushes.Black, minWidth, y)
                    ' The same three-term sum as shown on the form, for example 0.40 + 0.25 + 0.10
                    ' = 0.75.
                    sum1 = .IRa1 + .IRa2 + .IRa3
                    e.Graphics.DrawString(Format(mCC.IRa1, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                    e.Graphics.DrawString(Format(mCC.IRa2, "0.00") & " + ", normFont, Brushes.Black, xCenter_6, y)
                    e.Graphics.DrawString(Format(mCC.IRa3, "0.00") & " = ", normFont, Brushes.Black, xCenter_7, y)
                    e.Graphics.DrawString(Format(sum1, "0.00"), normFont, Brushes.Black, xCenter_8, y)
                    y = y + fHeight

                    ' The format "0.0)" carries the closing bracket as a literal, so 1234.56
                    ' prints as "1234.6)".
                    txt = "(Cr = " & Format(.CrYeild, "0.0") & "   Mrx = " & Format(.Mrxx_0 / cM_2_in, "0.0") & _
                                      "   Mry = " & Format(.Mryy_0 / cM_2_in, "0.0)")

                    ' Cr here is the check's CrYeild value. Moments are divided by cM_2_in, so US
                    ' values show one twelfth of the kip-in figure.
                    e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                    y = y + fHeight
                    txt = "(U1x = " & Format(.U1x_13_8_2_a, "0.0") & "   U1y = " & Format(.U1y_13_8_2_a, "0.0)")
                    e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)


                Else

                    ' sum1 stays 0 for an unbraced frame, so this line only reports that (a) does
                    ' not apply.
                    e.Graphics.DrawString("(a) not applicable as frame is unbraced", normFont, Brushes.Black, minWidth, y)
                End If
                y = y + fHeight + fHeight
                ' sum2 is filled for every compression case, braced or not.
                sum2 = .IRb1 + .IRb2 + .IRb3
                e.Graphics.DrawString("(b) overall member strength", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(.IRb1, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(.IRb2, "0.00") & " + ", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(.IRb3, "0.00") & " = ", normFont, Brushes.Black, xCenter_7, y)
                e.Graphics.DrawString(Format(sum2, "0.00"), normFont, Brushes.Black, xCenter_8, y)
                y = y + fHeight
                ' Clause (b) shows its own Cr, with the same Mrxx_0 and Mryy_0 used for (a).
                txt = "(Cr = " & Format(.Cr_13_8_2_b, "0.0") & "   Mrx = " & Format(.Mrxx_0 / cM_2_in, "0.0") & _
                                     "   Mry = " & Format(.Mryy_0 / cM_2_in, "0.0)")

                e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                y = y + fHeight
                txt = "(U1x = " & Format(.U1x_13_8_2_b, "0.0") & "   U1y = " & Format(.U1y_13_8_2_b, "0.0)")
                e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                '------------------------------------------------------------

                y = y + fHeight + fHeight
                If mS.Shape = "[" Or mS.Shape = "I" Then
                    sum3 = .IRc1 + .IRc2 + .IRc3
                    e.Graphics.DrawString("(c) Lateral torsional buckling", normFont, Brushes.Black, minWidth, y)
                    e.Graphics.DrawString(Format(mCC.IRc1, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                    e.Graphics.DrawString(Format(mCC.IRc2, "0.00") & " + ", normFont, Brushes.Black, xCenter_6, y)
                    e.Graphics.DrawString(Format(mCC.IRc3, "0.00") & " = ", normFont, Brushes.Black, xCenter_7, y)
                    e.Graphics.DrawString(Format(sum3, "0.00"), normFont, Brushes.Black, xCenter_8, y)
                    y = y + fHeight
                    '------------------------------------------------------------------------------------

                    txt = "(Cr = " & Format(.Cr_13_8_2_c, "0.0") & "   Mrx = " & Format(.Mrxx / cM_2_in, "0.0") & _
                                      "   Mry = " & Format(.Mryy_0 / cM_2_in, "0.0)")

                    ' Clause (c) prints Mrxx for Mrx, while Mry is still Mryy_0 as in (a) and (b).
                    e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                    y = y + fHeight
                    txt = "(U1x = " & Format(.U1x_13_8_2_c, "0.0") & "   U1y = " & Format(.U1y_13_8_2_c, "0.0)")
                    e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                    '----------------------------------------------------------------------------------------
                Else
                    e.Graphics.DrawString("(c) LTB not applicable", normFont, Brushes.Black, minWidth, y)
                End If
                y = y + fHeight + fHeight
                ' The additional moment sum uses IRc5 and IRc6 and is computed for every shape in
                ' compression.
                sum4 = .IRc5 + .IRc6
                e.Graphics.DrawString("Additional moment check", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(mCC.IRc5, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(mCC.IRc6, "0.00") & " =", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(sum4, "0.00"), normFont, Brushes.Black, xCenter_7, y)
                y = y + fHeight
                ' This line shows Mrxx and Mryy, not the _0 values used in (a) and (b).
                txt = "(Mrx = " & Format(.Mrxx / cM_2_in, "0.0") & "   Mry = " & Format(.Mryy / cM_2_in, "0.0)")
                e.Graphics.DrawString(txt, normFont, Brushes.Black, minWidth, y)
                y = y + 2 * fHeight
            Else
                ' Tension path: tensile resistance first, then the two 13.9.1 sums and the two
                ' Clause13_9 differences.
                e.Graphics.DrawString(" Tr = " & Chr(&HD8) & ".A.Fy = " & Format(mCC.TrAxial, "0.00") & " " & DoF_, normFont, Brushes.Black, minWidth, y)
                y = y + fHeight
                ' The tension sums use IRa1 in both lines, as on the form, with a blank line
                ' between rows.
                sum1 = mCC.IRa1 + mCC.IRa2
                e.Graphics.DrawString("13.9.1 Moments x-x", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(mCC.IRa1, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(mCC.IRa2, "0.00") & " = ", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(sum1, "0.00"), normFont, Brushes.Black, xCenter_7, y)
                y = y + 2 * fHeight
                sum2 = mCC.IRa1 + mCC.IRa3
                e.Graphics.DrawString("13.9.1 Moments y-y", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(mCC.IRa1, "0.00") & " + ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(mCC.IRa3, "0.00") & " = ", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(sum2, "0.00"), normFont, Brushes.Black, xCenter_7, y)
                y = y + 2 * fHeight
                ' This value is a difference. The verdict treats it like the sums, so anything at
                ' or below 1 passes.
                sum3 = mCC.IRb1 - mCC.IRb2
                e.Graphics.DrawString(mCC.Clause13_9 & "  Moments x-x", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(mCC.IRb1, "0.00") & " - ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(mCC.IRb2, "0.00") & " = ", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(sum3, "0.00"), normFont, Brushes.Black, xCenter_7, y)
                y = y + 2 * fHeight
                sum4 = mCC.IRb3 - mCC.IRb4
                e.Graphics.DrawString(mCC.Clause13_9 & "  Moments y-y", normFont, Brushes.Black, minWidth, y)
                e.Graphics.DrawString(Format(mCC.IRb3, "0.00") & " - ", normFont, Brushes.Black, xCenter_5, y)
                e.Graphics.DrawString(Format(mCC.IRb4, "0.00") & " = ", normFont, Brushes.Black, xCenter_6, y)
                e.Graphics.DrawString(Format(sum4, "0.00"), normFont, Brushes.Black, xCenter_7, y)
                y = y + 2 * fHeight
            End If
            ' The shear block follows either path, so it is drawn for compression and tension
            ' alike.
            e.Graphics.DrawString("Shear.", normFont, Brushes.Black, minWidth, y)
            y = y + fHeight
            ' The ratio is drawn first at column 5; the resistance is then drawn at the left
            ' margin on the same row.
            e.Graphics.DrawString("Vf/Vr  = " & Format(.IRshear, "#0.00"), normFont, Brushes.Black, xCenter_5, y)
            ' Vr and the shear ratio share a row: Vr at the left margin, the ratio at column 5.
            e.Graphics.DrawString("(Vr = " & Format(.VrShear, "0.00") & " " & DoF_ & ")", normFont, Brushes.Black, minWidth, y)
        End With
        normFont.Dispose() : boldFont.Dispose()
    End Sub
    ''' <summary>
    ''' Word version of PrintCodeCheckIR, with the same sums filled by reference. A check that does
    ''' not apply leaves its sum at 0.
    ''' </summary>
    Private Sub PrintCodeCheckIRWord(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByRef sum4 As Single)
        ' The Word twin of PrintCodeCheckIR, typed at the selection with a single tab stop at 250
        ' points. Typing the sheet must not move a value between sum slots, because the verdict
        ' reads them by position.
        Dim VCft_2_ As String, CMeter_2_ As String, DoF_ As String
        Dim cM_2_in As Single
        '-------------------------------------------------------
        If mUnits = "US" Then cM_2_in = 12 Else cM_2_in = 1
        '-------------------------------------------------------------------------
        If mUnits = "UK" Then
            CMeter_2_ = "m" : DoF_ = "kN" : VCft_2_ = "kN-m"
        Else
            CMeter_2_ = "ft" : DoF_ = "kip" : VCft_2_ = "kip-in"
        End If
        '---------------------------------------------------
        sum1 = 0 : sum2 = 0 : sum3 = 0 : sum4 = 0

        '--------------------------------------------------
        With mobjWord.selection
            ' One stop at 250 points lines up the ratio terms after each clause label.
            .Paragraphs(1).tabstops.clearall
            .Paragraphs.tabstops.Add(position:=250)

            ' Compression: the omega and beta line comes first here, followed by the clause
            ' heading, which is the reverse of the printed sheet.
            If mCf >= 0 Then
                .typetext("ω1(x) = " & mOmega1x & "    ω1(y) = " & mOmega1y & _
                    "     ω2 = " & mOmega2 & _
                    "     beta = " & Format(mCC.Beta_13_8_2, "0.000") & vbCrLf)
                .typetext(vbCrLf)
                .typetext(mCC.Clause13_8 & vbCrLf)
                If mIsBraced Then
                    sum1 = mCC.IRa1 + mCC.IRa2 + mCC.IRa3
                    .typetext(mCC.Clause13_8 & "(a) Cross section strength" & vbTab)
                    .typetext(Format(mCC.IRa1, "0.00") & " + ")
                    .typetext(Format(mCC.IRa2, "0.00") & " + ")
                    .typetext(Format(mCC.IRa3, "0.00") & " = ")
                    .typetext(Format(sum1, "0.00") & vbCrLf)
                    .typetext("(Cr = " & Format(mCC.CrYeild, "0.0") & "   Mrx = " & Format(mCC.Mrxx_0 / cM_2_in, "0.0") & _
                            "   Mry = " & Format(mCC.Mryy_0 / cM_2_in, "0.0)") & vbCrLf)
                    .typetext("(U1x = " & Format(mCC.U1x_13_8_2_a, "0.0") & "   U1y = " & Format(mCC.U1y_13_8_2_a, "0.0)") & vbCrLf)
                    .typetext(vbCrLf)
                Else
                    ' For an unbraced frame sum1 stays 0 and only this note is typed.
                    .typetext(mCC.Clause13_8 & "(a) not applicable as frame is unbraced" & vbCrLf)
                    .typetext(vbCrLf)
                End If
                sum2 = mCC.IRb1 + mCC.IRb2 + mCC.IRb3
                .typetext("(b) overall member strength" & vbTab)
                .typetext(Format(mCC.IRb1, "0.00") & " + ")
                .typetext(Format(mCC.IRb2, "0.00") & " + ")
                .typetext(Format(mCC.IRb3, "0.00") & " = ")
                .typetext(Format(sum2, "0.00") & vbCrLf)
                .typetext("(Cr = " & Format(mCC.Cr_13_8_2_b, "0.0") & "   Mrx = " & Format(mCC.Mrxx_0 / cM_2_in, "0.0") & _
                             "   Mry = " & Format(mCC.Mryy_0 / cM_2_in, "0.0)") & vbCrLf)
                .typetext("(U1x = " & Format(mCC.U1x_13_8_2_b, "0.0") & "   U1y = " & Format(mCC.U1y_13_8_2_b, "0.0)") & vbCrLf)
                .typetext(vbCrLf)
                If mS.Shape = "[" Or mS.Shape = "I" Then
                    sum3 = mCC.IRc1 + mCC.IRc2 + mCC.IRc3
                    .typetext("(c) Lateral torsional buckling" & vbTab)
                    .typetext(Format(mCC.IRc1, "0.00") & " + ")
                    .typetext(Format(mCC.IRc2, "0.00") & " + ")
                    .typetext(Format(mCC.IRc3, "0.00") & " = ")
                    .typetext(Format(sum3, "0.00") & vbCrLf)
                    .typetext("(Cr = " & Format(mCC.Cr_13_8_2_c, "0.0") & "   Mrx = " & Format(mCC.Mrxx / cM_2_in, "0.0") & _
                             "   Mry = " & Format(mCC.Mryy_0 / cM_2_in, "0.0)") & vbCrLf)
                    .typetext("(U1x = " & Format(mCC.U1x_13_8_2_c, "0.0") & "   U1y = " & Format(mCC.U1y_13_8_2_c, "0.0)") & vbCrLf)
                    .typetext(vbCrLf)
                Else
                    .typetext("(c) LTB not applicable for this shape" & vbCrLf)
                    .typetext(vbCrLf)
                End If
                sum4 = mCC.IRc5 + mCC.IRc6
                .typetext("Additional moment check" & vbTab)
                .typetext(Format(mCC.IRc5, "0.00") & " + ")
                .typetext(Format(mCC.IRc6, "0.00") & " =")
                .typetext(Format(sum4, "0.00") & vbCrLf)
                .typetext("(Mrx = " & Format(mCC.Mrxx / cM_2_in, "0.0") & "   Mry = " & Format(mCC.Mryy / cM_2_in, "0.0)") & vbCrLf)
                .typetext(vbCrLf)

            Else
                ' Tension: the tensile resistance line is typed first, followed by the two sums
                ' and the two differences.
                .typetext(vbCrLf)
                .typetext(" Tr = " & Chr(&HD8) & ".A.Fy = " & Format(mCC.TrAxial, "0.00") & " " & DoF_ & vbCrLf)
                .typetext(vbCrLf)

                sum1 = mCC.IRa1 + mCC.IRa2
                .typetext("13.9.1 Moments x-x" & vbTab)
                .typetext(Format(mCC.IRa1, "0.00") & " + ")
                .typetext(Format(mCC.IRa2, "0.00") & " = ")
                .typetext(Format(sum1, "0.00") & vbCrLf)
                .typetext(vbCrLf)
                sum2 = mCC.IRa1 + mCC.IRa3
                .typetext("13.9.1 Moments y-y" & vbTab)
                .typetext(Format(mCC.IRa1, "0.00") & " + ")
                .typetext(Format(mCC.IRa3, "0.00") & " = ")
                .typetext(Format(sum2, "0.00") & vbCrLf)
                .typetext(vbCrLf)
                sum3 = mCC.IRb1 - mCC.IRb2
                .typetext(mCC.Clause13_9 & "  Moments x-x" & vbTab)
                .typetext(Format(mCC.IRb1, "0.00") & " - ")
                .typetext(Format(mCC.IRb2, "0.00") & " = ")
                .typetext(Format(sum3, "0.00") & vbCrLf)
                .typetext(vbCrLf)
                sum4 = mCC.IRb3 - mCC.IRb4
                .typetext(mCC.Clause13_9 & "  Moments y-y" & vbTab)
                .typetext(Format(mCC.IRb3, "0.00") & " - ")
                .typetext(Format(mCC.IRb4, "0.00") & " = ")
                .typetext(Format(sum4, "0.00") & vbCrLf)
                .typetext(vbCrLf)
            End If
            ' The shear ratio closes the block for both paths.
            .typetext("Shear." & vbTab)
            .typetext("Vr/Vc  = " & Format(mCC.IRshear, "#0.00") & " " & DoF_ & vbCrLf)


        End With

    End Sub
    ''' <summary>
    ''' oCC is a second reference to mCC. Setting it to Nothing at the end drops only this
    ''' reference.
    ''' </summary>
    Private Sub PrintMemberCapacityWord()
        ' Types the table of axial, moment and shear resistances into Word. It reads the same mCC
        ' values as DisplayAdditionalData, with moments divided by 12 for US input.
        Dim cM_2_in As Single
        Dim CMeter_2_ As String, CMeter_1_ As String, VCft_2_ As String
        Dim oCC As cCSA_S16_09
        '-------------------------------------------------
        oCC = mCC
        '-----------------------------------------------
        If mUnits = "US" Then cM_2_in = 12 Else cM_2_in = 1
        If mUnits = "UK" Then
            CMeter_2_ = "mm" : CMeter_1_ = " MPa" : VCft_2_ = "kN-m"
        Else
            CMeter_2_ = "in" : CMeter_1_ = " ksi" : VCft_2_ = "kip-ft"
        End If
        '-------------------------------------------------
        With mobjWord

            .selection.Paragraphs(1).tabstops.clearall
            ' Four stops at 50, 80, 175 and 280 points hold the label and up to four values on
            ' each line.
            .selection.Paragraphs.tabstops.Add(position:=50)
            .selection.Paragraphs.tabstops.Add(position:=80)
            .selection.Paragraphs.tabstops.Add(position:=175)
            .selection.Paragraphs.tabstops.Add(position:=280)
            '-------------------------------------------------------------
            .selection.font.Bold = True
            .selection.typetext(vbCrLf & "Member resistance (" & Chr(&HD8) & " * Capacity) " & vbCrLf)
            .selection.font.Bold = False
            .selection.typetext("Axial  " & vbTab)
            .selection.typetext("Tr = " & Format(oCC.TrAxial, "0.00") & vbTab)
            .selection.typetext("Crx = " & Format(oCC.CrxAxial, "0.00") & vbTab)
            .selection.typetext("Cry = " & Format(oCC.CryAxial, "0.00") & vbTab)
            .selection.typetext("Crz = " & Format(oCC.CrzAxial, "0.00") & vbCrLf)
            '-----------------------------------------------------------------------
            .selection.typetext("Moment" & vbTab)
            ' For US input moments are divided by 12, the same conversion the form applies to
            ' Mrxx.
            .selection.typetext("Mr(x) = " & Format(oCC.Mrxx / cM_2_in, "0.0") & vbTab)
            .selection.typetext("Mr(y) = " & Format(oCC.Mryy / cM_2_in, "0.0") & vbCrLf)
            .selection.typetext("Shear" & vbTab)
            .selection.typetext("Vr = " & Format(oCC.VrShear, "0.0") & vbCrLf)
            .selection.typetext(vbCrLf)

        End With
        oCC = Nothing

    End Sub
    ''' <summary>
    ''' Word is driven through CreateObject and late binding, so no compile-time reference to Word
    ''' is needed, but Word must be installed. The document is based on toolkit.dot in the program
    ''' folder.
    ''' </summary>
    Sub Print_OutputWord()
        ' The three header parts start empty and are filled by the header routine before they are
        ' typed at the end.
        Dim strPartA As String = "", strPartC As String = "", strPartE As String = ""
        Dim blnDocClosed As Boolean = False
        '----------------------------------------------------------------------------------------
        'create word document
        '----------------------------------------------------------------------------------------
        mobjWord = CreateObject("Word.application")

        ' Word is shown as soon as it starts, so the document is built on screen.
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If
        ' The template is looked up in the program's own folder; the new document is based on it.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        ' The header routine fills strPartA, strPartC and strPartE, which are typed after the
        ' results. It sets blnDocClosed to stop the run.
        Call General1.PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, blnDocClosed, _
                                            strPartA, strPartC, strPartE, "")

        ' If the header routine reports the document closed, the document is closed and nothing is
        ' typed. Word itself is left running.
        If blnDocClosed Then
            mobjDoc.Close()
            Exit Sub
        Else
            With mobjWord.selection
                ' Tabs are cleared and the font is set to Arial 10 before any body text, and the
                ' body routines inherit these settings.
                .Paragraphs(1).tabstops.clearall
                .font.Name = "arial"
                .font.SIZE = 10
                '---------------------------------------------------------------------
                .typetext(vbCrLf)
                ' The title line carries the application version from frmMain after two tabs.
                .typetext(mCC.title & vbTab & vbTab & "(ver " & frmMain.AppVersion & ")" & vbCrLf)

                '------------------------------------------------
                If Len(mCurrentInputDataFile) > 0 Then
                    .typetext("file: " & mCurrentInputDataFile & vbCrLf)
                End If
                '---------------------------------------------------------------------
                Call PrintDesignLoadsWord()
                ' The blocks are typed in a fixed order: loads, section, the results heading,
                ' ratios and verdict, then the three header parts.
                Call PrintSectionDataWord()
                '--------------------------------------------------------------------------
                .typeparagraph()
                .font.Bold = True
                .typetext("Code check results")
                .font.Bold = False
                .typeparagraph()
                '--------------------------------------------------
                Call PrintCodeCheckInterActionRatiosWord()

                ' The header parts are typed after the results, each in its own paragraph.
                .typetext(strPartA)
                .typeparagraph()
                .typetext(strPartC)
                .typeparagraph()
                .typetext(strPartE)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets DataError when any factor is out of range and lists one line per failing rule. The flag
    ''' starts False, so only this call's checks decide it.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)
        DataError = False
        ' The error list is cleared here as well, so anything listed before this call is lost.
        DisplayListError(frmMain.lstErrors, "Clear")

        ' Accepted ranges: omega1 for each axis above 0 and up to 1.0, omega2 above 0 and up to
        ' 2.5, Kx and Ky above 0. Zero is rejected for all of them. Each failing rule adds its own
        ' line, so several errors can be listed at once.
        If mOmega1x <= 0 Or mOmega1x > 1 Then
            DisplayListError(frmMain.lstErrors, "Omega1x  < 0   or > 1.0")
            DataError = True
        End If
        If mOmega1y <= 0 Or mOmega1y > 1 Then
            DisplayListError(frmMain.lstErrors, "Omega1y  < 0   or > 1.0")
            DataError = True
        End If
        If mOmega2 <= 0 Or mOmega2 > 2.5 Then
            DisplayListError(frmMain.lstErrors, "Omega2 is  < 0   or > 2.5")
            DataError = True
        End If
        ' Kx and Ky share one test and one message, so either factor failing gives the same line.
        If mLcol_Kx <= 0 Or mLcol_Ky <= 0 Then
            DisplayListError(frmMain.lstErrors, "Kx or Ky is <= zero")
            DataError = True
        End If
        ' One beep marks any number of input errors.
        If DataError Then Beep()
    End Sub
    ''' <summary>
    ''' Runs one full cycle: check inputs, settle Fy, convert the section to mm, build and run the
    ''' check, restore the section units, and refresh the form. Every step after the input check
    ''' depends on the one before it.
    ''' </summary>
    Public Sub RecalculateAll()
        Dim bError As Boolean
        Dim oYield As cSteelYield
        '--------------------------------
        DisplayListError(frmMain.lstErrors, "CLEAR")
        ' CheckInputData clears the error list again before adding its own lines.
        Call CheckInputData(bError)
        '------------------------------------
        'based on thickness
        If Not mIsUserFy Then 'calc based on material thickness grade
            ' A new yield lookup is made on each run. Its output is in MPa and is divided by mcvF
            ' to return to input units, so 345 MPa becomes about 50 ksi for US input.
            oYield = New cSteelYield
            oYield.OutputUnits = "UK"
            oYield.Grade = mGrade

            Select Case mS.Shape
                Case "O"
                    oYield.thickness = mS.tweb
                Case Else
                    oYield.thickness = mS.Tflange
            End Select

            ' The lookup takes thickness in mm, so inch sections are scaled by 25.4. A 0.75 in
            ' flange is looked up as 19.05 mm.
            If Not mS.Units = "mm" Then oYield.thickness = oYield.thickness * 25.4  '--in mm

            '--------------------------------------
            ' as per values in code/standard.
            Select Case mSteelThicknessCode
                ' The thickness code picks the table: "US" uses the AISC table, "EN" uses EN10025
                ' and "BS" uses BS5950_2000.
                Case "US"
                    mFy = oYield.FyByMaterialCode("AISC") / mcvF
                Case "EN"
                    mFy = oYield.FyByMaterialCode("EN10025") / mcvF
                Case "BS"
                    mFy = oYield.FyByMaterialCode("BS5950_2000") / mcvF
                Case Else
                    ' With no matching thickness code, mFy keeps the value passed to InputData and
                    ' the check still runs with it.
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

        Else

            ' Only a user-entered Fy is range-checked. US input must lie above 15 and up to 150;
            ' metric input above 65 and up to 1000 MPa. A grade-derived Fy is not checked here.
            If mUnits = "US" Then
                ' For example, 50 ksi passes, while 15 ksi and 160 ksi are listed as errors.
                If mFy <= 15 Or mFy > 150 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                    bError = True
                End If
            Else 'metric
                ' For example, 350 MPa passes, while 65 MPa itself is rejected because the test is
                ' at most 65.
                If mFy <= 65 Or mFy > 1000 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                    bError = True
                End If
            End If

        End If

        ' Any input error stops here. The form keeps the results of the previous run while the
        ' error list shows what failed.
        If bError Then Exit Sub

        ' The check works in N, mm and MPa, so the section is brought to millimetres before the
        ' check object is built. Any section unit other than "mm" is converted as inches.
        If Not mS.Units = "mm" Then
            ' The unit label is set to mm by hand after the conversion, so the next run does not
            ' convert the section again.
            mS.ConvertUnits("in_mm")
            mS.Units = "mm"
        End If

        ' CreateCodeCheckObject reads mFy, so Fy must be settled above first, whether it comes
        ' from the grade or from the user.
        Call CreateCodeCheckObject()
        '----------------------------------------------------
        Call mCC.CodeCheck()
        '----------------------------------
        If mUnits = "US" Then
            ' Only US input converts back to inches. For any other unit setting the section stays
            ' in mm after the run.
            mS.ConvertUnits("mm_in")
            mS.Units = "in"
        End If
        '--------------------------------------------
        Call DisplayResults()
        '--------------------------------------------
    End Sub

    ''' <summary>
    ''' Builds a fresh check object from the stored inputs, scaled to N, mm and MPa. It must run
    ''' after GetInputLoadFactors and after Fy is settled.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        ' A new check object on every run, so no result from an earlier input set can carry into
        ' this one. Lengths and loads are scaled from input units to mm, N and N-mm. Kx, Ky and
        ' the omegas have no units and pass unchanged. Example for UK input: Cf = 250 kN reaches
        ' the check as 250,000 N, and Mfxx = 150 kN-m as 150,000,000 N-mm.
        mCC = New cCSA_S16_09
        '-----------------------------------
        With mCC
            ' The section object itself is passed in, already converted to mm by RecalculateAll.
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .LcolY = mLcoly * mcvL
            .Lcol_Kx = mLcol_Kx
            .Lcol_Ky = mLcol_Ky
            .LcolZ = mLcoly * mcvL    '--always assume z = y ( Lo = min radius of gyration)
            '-----------------------------------
            .Omega1x = mOmega1x
            .Omega1y = mOmega1y
            .Omega2 = mOmega2
            ' mLcolz is only shown on the printed and Word sheets; it does not reach the check.
            .FrameIsBraced = mIsBraced
            ' Fy reaches the check in MPa. For UK input mcvF is 1; for US input it is the
            ' ksi-to-MPa factor.
            .Fy = mFy * mcvF
            '-----------------------------------
            .Cfaxial = mCf * mcvP
            .Mfxx = mMfxx * mcvM
            .Mfyy = mMfyy * mcvM
            .Vf = mVf * mcvP
            .InputUnits = mUnits
        End With
    End Sub

    ''' <summary>
    ''' Takes one complete input set in the user's units and stores it. It then sets the conversion
    ''' factors and runs the whole check and display.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Single, ByVal Grade As String, _
              ByVal Omega1x As Single, ByVal Omega1y As Single, ByVal Omega2 As Single, ByVal FrameIsBraced As Boolean, _
              ByVal Lb As Single, ByVal Lcolmajor As Single, ByVal Lcolminor As Single, ByVal Lcolflextor As Single, _
               ByVal Col_Kx As Double, ByVal Col_Ky As Double, ByVal cf As Double, ByVal Mf_xx As Double, ByVal Mf_yy As Double, ByVal Vf As Double, _
               ByVal InputUnits As String, ByVal SteelThicknessCode As String)

        ' Every input is replaced on each call, so no value survives from an earlier input set
        ' apart from the conversion factors for an unmatched unit string.
        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        '-----------------------------------
        mOmega1x = Omega1x
        mOmega1y = Omega1y
        mOmega2 = Omega2
        mIsBraced = FrameIsBraced
        '-----------------------------------
        mLb = Lb
        mLcolx = Lcolmajor
        mLcoly = Lcolminor
        mLcolz = Lcolflextor
        mLcol_Kx = Col_Kx
        mLcol_Ky = Col_Ky
        mCf = cf
        ' Moments and shear are kept as magnitudes, but Cf keeps its sign. Cf >= 0 takes the
        ' compression path (the Clause13_8 checks) and a negative Cf takes the tension path (13.9)
        ' in every display and print routine.
        mMfxx = Math.Abs(Mf_xx)
        mMfyy = Math.Abs(Mf_yy)
        mVf = Math.Abs(Vf)
        '--------------------------------------
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode
        '--------------------------------------
        Call GetInputLoadFactors()
        Call RecalculateAll()
    End Sub
    ''' <summary>
    ''' Writes the main section properties to the debug output, one line each. It does not change
    ''' the form or the check.
    ''' </summary>
    Private Sub PrintSectionToDebug()
        Debug.Print("** cSectionProperties")
        With mS
            Debug.Print("Description " & .UserDescription)
            Debug.Print("ID " & .ID)
            Debug.Print("Depth " & .Depth)
            '----------------------------------------
            Debug.Print("Bflange " & .Bflange)
            Debug.Print("Bflange1 " & .Bflange1)
            Debug.Print("Bflange2 " & .Bflange2)
            Debug.Print("Tflange " & .Tflange)
            Debug.Print("Tflange1 " & .Tflange1)
            Debug.Print("Tflange2 " & .Tflange2)

            '----------------------------------------
            Debug.Print("Area " & .Area)
            Debug.Print("Imajor " & .Imajor)
            Debug.Print("Iminor " & .Iminor)
            Debug.Print("Smajor " & .Smajor)
            Debug.Print("Sminor " & .Sminor)
            Debug.Print("Web stiff c/c " & .WebStiffenerCentres)

        End With


    End Sub
    ''' <summary>
    ''' -99 marks a check that does not apply, and the indicator is hidden. A ratio of exactly 1.00
    ''' passes; anything above fails and shows a red X.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Windows.Forms.Label, ByRef IR As Double)
        ' The comparison is exact, so only a value of exactly -99 hides the marker; -98.9 would
        ' show a lime marker.
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = System.Drawing.Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = System.Drawing.Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the label when the text is "CLEAR" in any case; any other text shows it as a yellow
    ''' warning with a raised border.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Windows.Forms.Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Yellow
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = BorderStyle.Fixed3D
            lbl.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Any casing of "clear" empties and hides the list and its caption. Any other text is added as
    ''' a new line, and both are made visible.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Works like DisplayListError, but for the warning list and its own caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.Lbl_LstWarnings.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Sets the five conversion factors from mUnits. InputData calls this on every new input set,
    ''' before any calculation.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim c As New cCodeUnitConvert
        '----------------------------------------------------------------
        Select Case mUnits
            ' Internal units for the check are N, mm, MPa and N-mm. Example: Mf = 150 kN-m becomes
            ' 150 x 1,000,000 = 1.5E+08 N-mm.
            Case "UK"   'input is in mm, kN, MPa, kN-m
                ' For UK input lengths, areas and stresses are already in mm, mm2 and MPa, so only
                ' force and moment are scaled.
                mcvL = 1
                mcvA = 1
                mcvP = 1 * 1000  '-- convert input loading data (kN) into  N
                mcvF = 1
                mcvM = 1000000   '-- convert input loading data (kNm) into N-mm
            ' US factors come from cCodeUnitConvert. Lengths are taken in inches, forces in kips,
            ' stresses in ksi and moments in kip-in.
            Case "US"
                mcvL = c.inch_mm      '-- convert input loading data (inches) into mm
                mcvA = c.inch2_mm2     '-- convert input loading data (inch2) into mm2
                mcvP = c.kip_kN * 1000  '-- convert input loading data (1 kip = 4.4482 kN) into N
                mcvF = c.ksi_MPa '-- convert input loading data (ksi) into MPa
                mcvM = c.kipin_kNm * 1000000 '-- convert input loading data (inch kip) into Nmm
                ' The converter is released only in the US branch; for UK input it simply goes out
                ' of scope.
                c = Nothing
        End Select
        '----------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Every step runs under On Error Resume Next, so a failing call is skipped and the rest still
    ''' run. DoEvents lets pending window messages run between the Word calls.
    ''' </summary>
    Private Sub PreventWordDeath(ByRef moWord As Object, ByRef objDoc As Object)
        ' Clears the document's undo list, repaginates and toggles screen refresh, with DoEvents
        ' between steps so Word and the form both keep processing messages.
        Dim oWDApp As Object
        On Error Resume Next
        Application.DoEvents()

        ' Clearing the undo history means earlier typing can no longer be undone in Word.
        objDoc.UndoClear
        objDoc.Repaginate
        Application.DoEvents()
        ' Turning pagination off stops Word from repaginating in the background while text is
        ' typed.
        moWord.Options.Pagination = False
        oWDApp = moWord.Application
        ' Screen updating is turned on for one forced refresh, then left off.
        oWDApp.ScreenUpdating = True
        oWDApp.ScreenRefresh
        oWDApp.ScreenUpdating = False
        oWDApp = Nothing

        Application.DoEvents()
    End Sub

End Class
