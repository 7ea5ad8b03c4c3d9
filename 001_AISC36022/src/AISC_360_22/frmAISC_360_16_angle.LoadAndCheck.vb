' Runs a single-angle member check from this form: a load step fills defaults and grade and
' section lists, then every recalculation builds the section in inches, validates the entries and
' hands them to the angle code-check object in US units. The design method and units setters pick
' the title, option buttons and unit factors (mcvL, mcvA, mcvP, mcvF, mcvM), and those factors
' convert each screen entry before the check. Results come back as an array of interaction ratios
' (mIR) plus a message collection, and the display routines turn them into numbered messages and
' coloured pass/fail labels. The mLoadingTheForm flag keeps recalculation from running until the
' load step has finished.
Option Explicit On

Imports UserData_NET
Imports SecureOnCloudClient

Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''' SHELL HANDLER VARIABLES '''''''''''''''''''''''''''
    Private WithEvents m_MruList As cMruList
    ''''''''''''''''''''''''''' USER DATA
    Public WriteOnly Property registeredUser As String
        Set(value As String)
            mRegisteredUser = value
        End Set
    End Property
    ''''''''''''''''''''' SECTION NAME FILES '''''''''''''''''''''''''
    Public WriteOnly Property SectionsFileName As String
        Set(value As String)
            mSectionsFileName = value
        End Set
    End Property

    ''''''''''''''''''''' DESIGN CODE VARIABLES '''''''''''''''''''''
    Public WriteOnly Property DesignMethod_ASD_LRFD As String
        Set(value As String)
            ' Sets the window title and the matching design-method option from the value given; a
            ' Nothing value would throw at ToUpper rather than reach the Else branch.
            mDesignMethod = value
            ' ToUpper makes the match case-insensitive, so "asd" and "Lrfd" are accepted as well.
            Select Case mDesignMethod.ToUpper
                Case "ASD"
                    mTitle = "Single angles - AISC 360-22 ASD"
                    Text = mTitle
                    optDesignMethodASD.Checked = True
                Case "LRFD"
                    mTitle = "Single angles - AISC 360-22 LRFD"
                    Text = mTitle
                    optDesignMethodLRFD.Checked = True
                Case Else
                    ' Any other text, including an empty string, shows the message and then End
                    ' stops the whole application, not just this form.
                    MsgBox("AISC360 single angle. Design method not set", vbCritical)
                    End
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Chooses the units option button; SetScreenForUnits reads mUnits later to set labels and
    ''' conversion factors.
    ''' </summary>
    Public WriteOnly Property UnitsToUse As String
        Set(value As String)
            mUnits = value
            ' Exact, case-sensitive match: only "US" selects option 0, and every other value,
            ' including "UK" or "us", selects option 1.
            If mUnits = "US" Then
                optUnits_0.Checked = True
                optUnits_0.TabStop = False
            Else
                optUnits_1.Checked = True
                optUnits_1.TabStop = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order matters here: units default first, then labels and factors, then material and section
    ''' lists, and only after the flag is cleared a first RecalculateAll.
    ''' </summary>
    Private Sub frmAISC_360_angle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            mAppVersionDate = " 11 December 2024 "

            ''''''''''''''''''''' FORMS VARIABLES '''''''''''''''''''''
            If String.IsNullOrEmpty(mUnits) Then mUnits = "US"
            mF10_LTBcase = 2
            ''''''''''''''' DISPLAY FORM PREFERENCES '''''''''''''''''
            mLoadingTheForm = True
            Text = mTitle
            lblError.BackColor = SystemColors.Control

            m_MruList = New cMruList("AISC360_MRU", "frmAngle", mnuFileM, 5)
            ' Needs mUnits, which the line above makes sure is never empty by defaulting it to
            ' "US".
            SetScreenForUnits()
            '''''''''''''''''''''' LOAD FLAGS, COMBOS '''''''''''''''''
            mF10_Cb = 1.0
            ' Shown with one decimal, so the default Cb of 1 appears as "1.0".
            txtF10_Cb.Text = mF10_Cb.ToString("0.0")
            ' Fy 36 pairs with grade A36 as a starting value; RecalculateAll replaces mFy through
            ' SetFy unless the user has chosen to enter Fy.
            mFy = 36
            mGrade = "A36"
            lblGrade.Text = mGrade
            optF10_Rest_N.Checked = True

            'By code or by my preference
            lstGrade.Items.Add("A36")
            lstGrade.Items.Add("A529")
            lstGrade.Items.Add("A242")
            lstGrade.Items.Add("A441")
            lstGrade.Items.Add("A572/42")
            lstGrade.Items.Add("A572/50")
            lstGrade.Items.Add("A572/60")
            lstGrade.Items.Add("A572/65")

            ' Fills the section-file combo first, so the text set next can pick one of the loaded
            ' entries.
            Call LoadSectionFiles(cboSection)
            cboSection.Text = "British"
            TabControl1.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical)
            Exit Sub
        End Try
        ' Cleared after End Try, only once loading has succeeded. While it is set,
        ' RecalculateAll returns at once, so filling the controls above does not start a check on
        ' a half-built form.
        mLoadingTheForm = False
        ' Set after the loading flag is cleared, and together with the first list entry they give
        ' the explicit RecalculateAll below a complete set of inputs.
        optE5_other.Checked = True
        lstSections.SelectedIndex = 0

        Call RecalculateAll()
    End Sub
    ''' <summary>
    ''' Shows a fixed text naming the code chapters used; nothing on the form changes.
    ''' </summary>
    Private Sub DisplayHelp()
        Dim msg As String = ""
        msg = "This program uses AISC 360-22, Chapter E5. and Chapter F10." & vbNewLine
        msg += "to check the design of single angles." & vbNewLine
        msg += "Within F10.2. the methods of F10.2.(1) are used and the design axes are the principal axes. F10.2.(2) is not used." & vbNewLine
        MsgBox(msg, vbInformation, "HELP")
    End Sub
    ''' <summary>
    ''' Writes unit captions on the input labels and sets the factors that PerformCodeCheck
    ''' multiplies into each entry. A value other than US or UK, after UCase, leaves both labels and
    ''' factors as they were.
    ''' </summary>
    Private Sub SetScreenForUnits()
        Dim scUnits As New cCodeUnitConvert
        Select Case UCase(mUnits)
            Case "US"
                lblSetFy.Text = "Specify Fy yourself      (ksi)"
                lblE5_L1.Text = "L wp-wp       (in)"
                lblE5_L2.Text = "Lc.z  (KL/rz) (in)"
                lblF10_L.Text = "Unbraced Lb (in)"

                lblGen_0.Text = "Axial load     Pr          (kip)     compression is +ve"
                lblGen_1.Text = "Moment x-x     Mrx    (kip-in)"
                lblGen_2.Text = "Moment y-y     Mry    (kip-in)"
                lblTorsion.Text = "Torsion           Mrt     (kip-in)"
                lblGen_3.Text = "Fx (on short leg)  Frx  (kip)"
                lblGen_4.Text = "Fy (on long leg)   Fry  (kip)"

                lblAngle_0.Text = "D (>=B) (in)"
                lblAngle_1.Text = "B (<=D) (in)"
                lblAngle_2.Text = "T         (in)"

                '''''''''' SWITCH OFF UNITS CONVERSION FACTORS
                mcvL = 1.0
                ' With every factor at 1.0, entries in inches, kips and ksi reach the code check
                ' unchanged.
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0

            Case "UK"

                lblSetFy.Text = "Specify Fy yourself      (MPa)"
                lblE5_L1.Text = "L wp-wp       (mm)"
                lblE5_L2.Text = "Lc.z  (KL/rz) (mm)"
                lblF10_L.Text = "Unbraced Lb (mm)"

                lblGen_0.Text = "Axial load     Pr          (kN)     compression is +ve"
                lblGen_1.Text = "Moment x-x     Mrx    (kN-m)"
                lblGen_2.Text = "Moment y-y     Mry    (kN-m)"
                lblTorsion.Text = "Torsion           Mrt     (kN-m)"
                lblGen_3.Text = "Fx (on short leg)  Frx  (kN)"
                lblGen_4.Text = "Fy (on long leg)   Fry  (kN)"

                lblAngle_0.Text = "D (>=B) (mm)"
                lblAngle_1.Text = "B (<=D) (mm)"
                lblAngle_2.Text = "T         (mm)"

                ' Factors come from cCodeUnitConvert; each mm, kN, kN-m or MPa entry is multiplied
                ' by one of them in PerformCodeCheck before the check runs.
                mcvL = scUnits.mm_inch
                mcvA = scUnits.mm2_inch2
                mcvP = scUnits.kN_kip
                mcvF = scUnits.MPa_ksi
                mcvM = scUnits.kNm_kipin

        End Select
    End Sub
    ''' <summary>
    ''' Full recalculation: guards, user-section checks, building the section, E5 control states,
    ''' Fy, data checks, the code check, and finally the display. Any failed step shows an error and
    ''' returns early, leaving the earlier results on screen.
    ''' </summary>
    Private Sub RecalculateAll()

        If IsInitializing Then Exit Sub
        If mLoadingTheForm Then Exit Sub
        cmdViewCalcs.Enabled = True

        ' A new collection each run, so messages such as the Cb warning from an earlier run are
        ' not shown again.
        mcMessages = New Collection

        Dim err As Boolean
        DisplayError("CLEAR")

        If mIsUserSection Then
            ' Val gives 0 for empty or non-numeric text, so a blank or "abc" dimension is reported
            ' as missing.
            If Val(txtUserData_0.Text) = 0 Or Val(txtUserData_1.Text) = 0 Or Val(txtUserData_2.Text) = 0 Then
                DisplayError("Dimensions missing")
                err = True
                Beep()
                Exit Sub
            End If

            ' For example D = 4 and B = 6 is rejected, because D must be the longer leg.
            If Val(txtUserData_0.Text) < Val(txtUserData_1.Text) Then
                DisplayError("D < B")
                err = True
                Beep()
                Exit Sub
            End If
        End If

        ' CreateSection always leaves mS in inches; a zero or negative area is treated as a failed
        ' section lookup.
        Call CreateSection()
        If mS.Area <= 0 Then
            DisplayError("Section not found")
            Exit Sub
        End If


        '''''''''''''''''''''''''''''''''''' CHAPTER E5
        '''''  Enabling of angle leg to welding
        chkE5_shortleg.Enabled = True
        ' The short-leg option is switched off for equal angles and for E5 case "c".
        If mS.IsEqualAngle Or mE5_case = "c" Then
            chkE5_shortleg.Enabled = False
        End If

        ' Case "c" uses the Lc.z length (L2) and hides Lwp-wp (L1); every other case shows L1 and
        ' hides L2.
        If mE5_case = "c" Then
            txtE5_L1.Visible = False
            lblE5_L1.Visible = False
            txtE5_L2.Visible = True
            lblE5_L2.Visible = True
        Else
            txtE5_L1.Visible = True
            lblE5_L1.Visible = True
            txtE5_L2.Visible = False
            lblE5_L2.Visible = False
        End If

        ' Needs mS from CreateSection, because the grade's Fy depends on the section thickness.
        If mIsUserFy = False Then
            Call SetFy()
        End If
        lblShowFy.Text = mFy.ToString("0.0")

        ' Runs after mFy is final, so the Fy > 0 test sees the value that will be used.
        If DataCheckOK() = False Then Exit Sub
        Call PerformCodeCheck()

        Select Case mUnits
            Case "US"

            Case "UK"
                ' Only after the check has run on inch properties is mS switched to mm, so the
                ' section figures shown afterwards match the UK screen units.
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
        End Select

        Call DisplayResults()

    End Sub
    ''' <summary>
    ''' Hides every result row so the display routines can show again only the rows that apply; rows
    ''' 2 and 3 stay hidden unless DisplayResults_stresses shows them.
    ''' </summary>
    Private Sub ClearDisplay()

        ''''''''''''''''''''' CLEAR THE DISPLAY
        lblGeneral_12.Visible = False


        lblShear1.Visible = False
        lblShear2.Visible = False

        lblResults_Fvx.Visible = False
        lblResults_Fvy.Visible = False
        lblPassFail_Fvx.Visible = False
        lblPassFail_Fvy.Visible = False

        lblChapter_H.Visible = False
        lblChapter_H_1.Visible = False
        lblOut_12.Visible = False
        lblOut_13.Visible = False
        lblOut_14.Visible = False
        lblOut_15.Visible = False
        lblOut_16.Visible = False
        lblOut_17.Visible = False
        lblOut_18.Visible = False
        lblPassFail_11.Visible = False

        lblChapter_H_2.Visible = False
        lblOut_20.Visible = False
        lblOut_21.Visible = False
        lblOut_22.Visible = False
        lblOut_23.Visible = False
        lblOut_24.Visible = False
        lblOut_25.Visible = False
        lblOut_26.Visible = False
        lblPassFail_12.Visible = False

        lblChapter_H_3.Visible = False
        lblOut_32.Visible = False
        lblOut_33.Visible = False
        lblOut_34.Visible = False
        lblOut_35.Visible = False
        lblOut_36.Visible = False
        lblOut_37.Visible = False
        lblOut_38.Visible = False
        lblPassFail_13.Visible = False

    End Sub
    ''' <summary>
    ''' Lists the form's messages and then the code-check object's messages, and shows shear and
    ''' combined ratios for both equal and unequal angles.
    ''' </summary>
    Private Sub DisplayResults()

        Dim Stot As Double
        Dim Sx, Sy As Double

        ''''''''''''''''''''''''''''''''' DISPLAY MESSAGEs
        Dim str As String = ""
        Dim msg As New cMessage

        Dim somethingwrong As Boolean = False
        txtMessages.BackColor = Color.White

        ' One counter runs across both collections: two form messages and one from mA are numbered
        ' 1, 2 and 3.
        Dim i As Short = 1

        For Each msg In mcMessages
            str = str & i & " " & msg.Message & vbNewLine & vbNewLine
            i = i + 1

            ' InStr returns the position, and any non-zero position counts as True; ToUpper makes
            ' "Warning" and "warning" both match.
            If InStr(msg.Message.ToUpper, "WARNING") Then
                somethingwrong = True
            End If
        Next

        ''''''''''' WRITE OUT MESSAGES FROM THE SECTION CLASS
        For Each msg In mA.MessagesCollection
            str = str & i & " " & msg.Message & vbNewLine & vbNewLine
            i = i + 1

            If InStr(msg.Message.ToUpper, "WARNING") Then
                somethingwrong = True
            End If
        Next
        txtMessages.Text = str
        ' A yellow box marks that at least one message holds the word warning, such as the Cb >
        ' 1.5 note added by DataCheckOK.
        If somethingwrong Then txtMessages.BackColor = Color.LightYellow
        ' Hidden first and then shown below, so a row left visible by DisplayResults_stresses on
        ' an earlier run is hidden again.
        ClearDisplay()


        ''''''''''''''''''''' SHOW SHEAR RESULTS
        lblResults_Fvx.Text = mIR(10).ToString("0.00")
        lblResults_Fvy.Text = mIR(11).ToString("0.00")
        Call DisplayPassFail(lblPassFail_Fvx, mIR(10))
        Call DisplayPassFail(lblPassFail_Fvy, mIR(11))


        lblGeneral_12.Visible = True

        lblShear1.Visible = True
        lblShear2.Visible = True

        lblResults_Fvx.Visible = True
        lblResults_Fvy.Visible = True
        lblPassFail_Fvx.Visible = True
        lblPassFail_Fvy.Visible = True
        lblChapter_H.Visible = True

        lblChapter_H_1.Visible = True
        lblOut_12.Visible = True
        lblOut_13.Visible = True
        lblOut_14.Visible = True
        lblOut_15.Visible = True
        lblOut_16.Visible = True
        lblOut_17.Visible = True
        lblOut_18.Visible = True
        lblPassFail_11.Visible = True

        If mS.IsEqualAngle Then
            lblChapter_H.Text = "Chapter H1. Singly symmetric shape"
            ' Only the label depends on this test; both cases add the same three ratios, so mIR(1)
            ' = 0.25 shows "(H1-1a)" and 0.15 shows "(H1-1b)".
            If mIR(1) >= 0.2 Then
                lblChapter_H_1.Text = "(H1-1a)"
            Else
                lblChapter_H_1.Text = "(H1-1b)"
            End If
            lblOut_17.Text = "="

            ' Signed sum, judged by its absolute value: 0.3 + 0.4 + 0.2 = 0.90 passes, and -0.6 -
            ' 0.5 + 0.0 = -1.10 fails.
            Stot = mIR(1) + mIR(2) + mIR(3)
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(2).ToString("0.00")
            lblOut_16.Text = mIR(3).ToString("0.00")
            lblOut_18.Text = Stot.ToString("0.00")
            Call DisplayPassFail(lblPassFail_11, Math.Abs(Stot))
        Else
            ' Unequal angles show the same three-term sum under the H2 heading.
            lblChapter_H.Text = "Chapter H2. unsymmetric shape"

            lblChapter_H_1.Text = "(H2-1)"
            lblOut_17.Text = "="

            Stot = mIR(1) + mIR(2) + mIR(3)
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(2).ToString("0.00")
            lblOut_16.Text = mIR(3).ToString("0.00")
            lblOut_18.Text = Stot.ToString("0.00")
            Call DisplayPassFail(lblPassFail_11, Math.Abs(Stot))
        End If

    End Sub
    ''' <summary>
    ''' Like DisplayResults, but for unequal angles it shows three points, each adding the axial
    ''' ratio mIR(1) to its own pair of bending ratios. No message is tested for warnings here.
    ''' </summary>
    Private Sub DisplayResults_stresses()

        Dim Stot As Double
        Dim S10, S20, S30 As Double
        ''''''''''''''''''''''''''''''''' DISPLAY MESSAGEs
        Dim str As String = ""
        Dim msg As New cMessage

        Dim i As Short = 1

        For Each msg In mcMessages
            str = str & i & " " & msg.Message & vbNewLine & vbNewLine
            i = i + 1
        Next

        ''''''''''' WRITE OUT MESSAGES FROM THE SECTION CLASS
        For Each msg In mA.MessagesCollection
            str = str & i & " " & msg.Message & vbNewLine & vbNewLine
            i = i + 1
        Next

        txtMessages.Text = str

        ClearDisplay()


        ''''''''''''''''''''' SHOW SHEAR RESULTS
        lblResults_Fvx.Text = mIR(10).ToString("0.00")
        lblResults_Fvy.Text = mIR(11).ToString("0.00")
        Call DisplayPassFail(lblPassFail_Fvx, mIR(10))
        Call DisplayPassFail(lblPassFail_Fvy, mIR(11))


        lblGeneral_12.Visible = True

        lblShear1.Visible = True
        lblShear2.Visible = True

        lblResults_Fvx.Visible = True
        lblResults_Fvy.Visible = True
        lblPassFail_Fvx.Visible = True
        lblPassFail_Fvy.Visible = True
        lblChapter_H.Visible = True

        lblChapter_H_1.Visible = True
        lblOut_12.Visible = True
        lblOut_13.Visible = True
        lblOut_14.Visible = True
        lblOut_15.Visible = True
        lblOut_16.Visible = True
        lblOut_17.Visible = True
        lblOut_18.Visible = True
        lblPassFail_11.Visible = True

        If mS.IsEqualAngle Then
            lblChapter_H.Text = "Chapter H1. Singly symmetric shape"
            If mIR(1) >= 0.2 Then
                lblChapter_H_1.Text = "(H1-1a)"
            Else
                lblChapter_H_1.Text = "(H1-1b)"
            End If
            lblOut_17.Text = "="

            Stot = mIR(1) + mIR(2) + mIR(3)
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(2).ToString("0.00")
            lblOut_16.Text = mIR(3).ToString("0.00")
            lblOut_18.Text = Stot.ToString("0.00")
            Call DisplayPassFail(lblPassFail_11, Math.Abs(Stot))
        Else
            lblOut_17.Text = "| ="
            lblChapter_H.Text = "Chapter H2. Principal axes are used"
            lblChapter_H_1.Text = "At 1    |"
            lblChapter_H_2.Text = "At 2    |"
            lblChapter_H_3.Text = "At 3    |"

            ' Point 1 uses indices 12 and 13, point 2 uses 22 and 23, and point 3 uses 32 and 33:
            ' 0.2 + (-0.7) + 0.1 gives |-0.4| = 0.40.
            S10 = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(12).ToString("0.00")
            lblOut_16.Text = mIR(13).ToString("0.00")
            lblOut_18.Text = S10.ToString("0.00")
            Call DisplayPassFail(lblPassFail_11, Math.Abs(S10))

            S20 = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            lblOut_20.Text = mIR(1).ToString("0.00")
            lblOut_22.Text = mIR(22).ToString("0.00")
            lblOut_24.Text = mIR(23).ToString("0.00")
            lblOut_26.Text = S20.ToString("0.00")
            Call DisplayPassFail(lblPassFail_12, Math.Abs(S20))

            S30 = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            lblOut_32.Text = mIR(1).ToString("0.00")
            lblOut_34.Text = mIR(32).ToString("0.00")
            lblOut_36.Text = mIR(33).ToString("0.00")
            lblOut_38.Text = S30.ToString("0.00")
            Call DisplayPassFail(lblPassFail_13, Math.Abs(S30))

            lblChapter_H_2.Visible = True

            lblOut_20.Visible = True
            lblOut_21.Visible = True
            lblOut_22.Visible = True
            lblOut_23.Visible = True
            lblOut_24.Visible = True
            lblOut_25.Visible = True
            lblOut_26.Visible = True
            lblPassFail_12.Visible = True

            lblChapter_H_3.Visible = True
            lblOut_32.Visible = True
            lblOut_33.Visible = True
            lblOut_34.Visible = True
            lblOut_35.Visible = True
            lblOut_36.Visible = True
            lblOut_37.Visible = True
            lblOut_38.Visible = True
            lblPassFail_13.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Red only above 1.0: a ratio of exactly 1.00 is green, and so is any negative ratio passed in
    ''' directly.
    ''' </summary>
    Private Sub DisplayPassFail(ByVal lbl As Label, ByVal IR As Double)
        If IR > 1.0 Then
            lbl.BackColor = Color.Red
        Else
            lbl.BackColor = Color.LimeGreen
        End If
    End Sub
    ''' <summary>
    ''' Builds a plain-text list of the section properties into mSectionData; the figures are in
    ''' whatever units mS holds when it is called.
    ''' </summary>
    Private Sub GetSectionProperties_nu()
        Dim s As String = "Output, section props" & vbNewLine

        s = s & mS.ID & vbNewLine
        If mUnits = "US" Then
            s += "Units : inches, kips, ksi" & vbNewLine
        Else
            s += "Units : mm, kN, kN-m, MPa" & vbNewLine
        End If
        s = s & "D = " & Format(mS.Depth, "0.00") & "   B = " &
            Format(mS.Breadth, "0.00") & "   tw = " & Format(mS.thickness, "0.00") & vbNewLine
        s = s & "area = " & Format(mS.Area, "#,0.00") & vbNewLine
        s = s & "Ixx  = " & Format(mS.Ixx, "#,0.00") & vbNewLine
        s = s & "Iyy  = " & Format(mS.Iyy, "#,0.00") & vbNewLine
        s = s & "Ixy   = " & Format(mS.Ixy, "#,0.00") & vbNewLine

        ' theta is held in radians and printed in degrees, so π/4 prints as 45.00.
        s = s & "theta (deg) = " & Format(mS.theta * 180 / Math.PI, "0.00") & vbNewLine
        s = s & "Iw-w = " & Format(mS.Iuu, "#,0.000") & vbNewLine
        s = s & "Iz-z = " & Format(mS.Ivv, "#,0.000") & vbNewLine

        s = s & "rww = " & Format(mS.ruu, "#,0.000") & vbNewLine
        s = s & "rzz = " & Format(mS.rvv, "#,0.000") & vbNewLine
        s = s & "Elastic section moduli at points" & vbNewLine
        s = s & "xx1 = " & Format(mS.Zxx1, "#,0.000") & vbNewLine
        s = s & "xx2 = " & Format(mS.Zxx2, "#,0.000") & vbNewLine
        s = s & "yy1 = " & Format(mS.Zyy1, "#,0.000") & vbNewLine
        s = s & "yy2 = " & Format(mS.Zyy2, "#,0.000") & vbNewLine

        s = s & "ww1 = " & Format(mS.Zuu1, "#,0.000") & vbNewLine
        s = s & "ww2 = " & Format(mS.Zuu2, "#,0.000") & vbNewLine
        s = s & "ww3 = " & Format(mS.Zuu3, "#,0.000") & vbNewLine
        s = s & "zz1 = " & Format(mS.Zvv1, "#,0.000") & vbNewLine
        s = s & "zz2 = " & Format(mS.Zvv2, "#,0.000") & vbNewLine
        s = s & "zz3 = " & Format(mS.Zvv3, "#,0.000") & vbNewLine
        s = s & "Z0 = " & Format(mS.Z0, "#,0.000") & vbNewLine
        s = s & "r0 = " & Format(mS.r0, "#,0.000") & vbNewLine
        s = s & "w0 = " & Format(mS.w0, "#,0.000") & vbNewLine
        s = s & "Bw = " & Format(mS.Bw, "#,0.000") & vbNewLine
        s = s & vbNewLine

        mSectionData = s
    End Sub
    ''' <summary>
    ''' Copies the form's inputs into a new cAISC_360_16_angle, converts each value to US units with
    ''' the mcv factors, runs Codecheck, and reads back the principal-axis moments and the ratio
    ''' array.
    ''' </summary>
    Private Sub PerformCodeCheck()

        ''''''''''''''''''''''''''''''''''''''''' RUN CODE CLASS
        mA = New cAISC_360_16_angle
        ' Holds indices 0 to 50 until it is replaced by the object's InterActionRatios below.
        mIR = New Single(50) {}
        With mA
            .AngleSection = mS
            ' mFy is kept in screen units, so multiplying by mcvF gives the check the same figure
            ' SetFy obtained from cSteelYield.
            .Fy = mFy * mcvF

            .DesignMethod_ASD_LRFD = mDesignMethod

            ''''''''''''''''''''''''''''''''''''''' Chapter E5 axial
            .E5_case = mE5_case
            .E5_IsShortlegConnection = mE5_IsShortlegConnection
            .E5_L1 = mE5_L1 * mcvL
            .E5_L2 = mE5_L2 * mcvL

            ''''''''''''''''''''''''''''''''''''''' F10 CODE CHECK
            .F10_Cb = mF10_Cb
            ' Cb and the LTB case number have no units and are passed without a factor; the
            ' lengths and loads below are multiplied by theirs.
            .F10_Lb = mF10_L * mcvL
            .F10_LTBcase = mF10_LTBcase

            .Pax = mPax * mcvP
            .Mxx = mMxx * mcvM
            .Myy = mMyy * mcvM
            .Mtorsion = mMtorsion * mcvM
            .Fvv_X = mFvv_X * mcvP
            .Fvv_Y = mFvv_Y * mcvP
            .Units = mUnits
            ' Muu, Mvv and InterActionRatios are read only after Codecheck has run.
            .Codecheck()
            mMuu = .Muu
            mMvv = .Mvv
            mIR = .InterActionRatios
        End With
    End Sub
    ''' <summary>
    ''' Tests the inputs in a fixed order and reports only the first failure. A Cb above 1.5 is only
    ''' a warning and lets the check go on.
    ''' </summary>
    Private Function DataCheckOK() As Boolean

        DisplayError("clear")

        If mFy <= 0 Then
            DisplayError("Fy <= zero")
            Return False
        End If
        If mF10_Cb <= 0 Then
            DisplayError("Cb <= zero")
            Return False
        End If

        ' The warning is both shown in the error label and added to mcMessages, which is why
        ' DisplayResults later marks the message box yellow.
        If mF10_Cb > 1.5 Then
            DisplayError("Warning Cb > 1.5 (F10-4)")
            Dim MR As New cMessage
            MR.Message = "Warning Cb > 1.5 (F10-4)"
            mcMessages.Add(MR)
        End If

        ' Zero lengths pass; only negative Lb, Lwp-wp or Lc.z stop the check.
        If mF10_L < 0 Then
            DisplayError("Lb < 0")
            Return False
        End If

        If mE5_L1 < 0 Then
            DisplayError("E5. Lwp-wp < 0")
            Return False
        End If
        If mE5_L2 < 0 Then
            DisplayError("E5. Lc.z < 0")
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Gets Fy for the selected grade and thickness from cSteelYield, and stores it in screen
    ''' units.
    ''' </summary>
    Private Sub SetFy()

        Dim sy As New cSteelYield
        sy.Grade = mGrade

        ' Thickness goes to cSteelYield in inches; when called from RecalculateAll, CreateSection
        ' has just set Units to "inch", so the value passes unchanged.
        If mS.Units <> "inch" Then
            sy.thickness = mS.thickness / 25.4
        Else
            sy.thickness = mS.thickness
        End If

        mFy = sy.FyAISC()
        ' Dividing by mcvF means mFy * mcvF in PerformCodeCheck gives back exactly the FyAISC
        ' value.
        mFy = mFy / mcvF

    End Sub
    ''' <summary>
    ''' Always makes a new mS in inches, either from the three typed dimensions or from the section
    ''' list, and sets the section label.
    ''' </summary>
    Private Sub CreateSection()

        mS = New cSectionAngle

        If mIsUserSection Then

            Dim sectionname As String

            Dim U2F As Single
            Select Case mUnits
                Case "US"
                    U2F = 1.0
                Case "UK"
                    ' Typed mm values are turned into inches: a 100 mm leg is stored as about
                    ' 3.937 in.
                    U2F = 1 / 25.4
            End Select

            mS.Depth = Val(txtUserData_0.Text) * U2F
            mS.Breadth = Val(txtUserData_1.Text) * U2F
            mS.thickness = Val(txtUserData_2.Text) * U2F
            mS.SetProperties()

            ' Uses the typed text for D and Val for B and T, so entries 150, 90 and 10 give
            ' "150x90x10 RSA".
            sectionname = txtUserData_0.Text & "x" & Val(txtUserData_1.Text) & "x" & Val(txtUserData_2.Text) & " RSA"
            mS.ID = sectionname
            lblSection.Text = sectionname
            mS.Units = "inch"
        Else
            ''''''''''''''''''''''''''''''''''''''''''''''''
            '   mS is the section used in the AISC code
            Try
                ' A failed lookup only shows the message; RecalculateAll then reports "Section not
                ' found" when the area is not positive.
                mS = SectionByID(lstSections.SelectedItem.ToString)
            Catch ex As Exception
                MsgBox(lstSections.SelectedItem.ToString.Trim & vbCrLf & ex.ToString)
            End Try

            ' Library sections held in other units are converted so the code check always receives
            ' inch properties.
            If mS.Units <> "inch" Then
                mS.ConvertUnits("mm_in")
            End If
            mS.Units = "inch"
            lblSection.Text = mS.ID
        End If

    End Sub
End Class
End Namespace
