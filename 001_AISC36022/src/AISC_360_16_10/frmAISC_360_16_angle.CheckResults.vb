' Single-angle design check form that gathers the design method, units, steel grade, section and
' loads, runs them through cAISC_360_16_angle, and shows the interaction ratios with pass/fail
' colours. Load fills defaults while mLoadingTheForm blocks recalculation, then calls
' RecalculateAll once. RecalculateAll is the single path: validate a user section, CreateSection,
' set Fy, DataCheckOK, PerformCodeCheck, convert the section to mm for UK, then DisplayResults.
' Shared state is mS (section), mA (checker), mIR (interaction ratios), mcMessages (form messages)
' and the mcv conversion factors set by SetScreenForUnits, which PerformCodeCheck applies to every
' dimensional input.
Option Strict Off
Option Explicit On

Imports ExtendedRichTextBox

Namespace AISC_360_16_10
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the form can handle the list's events; it is created in Load against
    ''' the mnuFileM menu.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    Public WriteOnly Property registeredUser As String
        Set(value As String)
            mRegisteredUser = value
        End Set
    End Property

    Public WriteOnly Property SectionsFileName As String
        Set(value As String)
            mSectionsFileName = value
        End Set
    End Property

    ''' <summary>
    ''' The value is compared after ToUpper, so "asd" and "Lrfd" are accepted, but mDesignMethod
    ''' keeps the caller's casing and is passed that way to the checker; set this before showing the
    ''' form, because Load copies mTitle into the caption.
    ''' </summary>
    Public WriteOnly Property DesignMethod_ASD_LRFD As String
        Set(value As String)
            mDesignMethod = value
            If mDesignMethod.ToUpper = "ASD" Then
                mTitle = "Single angles - AISC 360-16 ASD"
                Me.Text = mTitle
                optDesignMethodASD.Checked = True
            ElseIf mDesignMethod.ToUpper = "LRFD" Then
                mTitle = "Single angles - AISC 360-16 LRFD"
                Me.Text = mTitle
                optDesignMethodLRFD.Checked = True
            Else
                ' End terminates the whole application, not just this form, so an unrecognised
                ' method stops the program.
                MsgBox("AISC360 single angle. Design method not set", MsgBoxStyle.Critical)
                End
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the exact, case-sensitive string "US" selects the first units option; any other value,
    ''' including lower case or empty, selects the second.
    ''' </summary>
    Public WriteOnly Property UnitsToUse As String
        Set(value As String)
            mUnits = value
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
    ''' Sets defaults and fills the lists with mLoadingTheForm raised, so that any RecalculateAll
    ''' triggered while controls change returns early; one full calculation runs at the end.
    ''' </summary>
    Private Sub frmAISC_360_angle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            mAppVersionDate = "6 October 2018"
            ' An empty value means UnitsToUse was never called, so US units are the default.
            If mUnits = "" Then mUnits = "US"

            mF10_LTBcase = 2

            mLoadingTheForm = True
            Me.Text = mTitle

            Me.lblError.BackColor = SystemColors.Control

            m_MruList = New cMruList("AISC360_MRU", "frmAngle", mnuFileM, 5)

            ' Labels and conversion factors must be set before any value is read or calculated,
            ' since PerformCodeCheck multiplies inputs by the factors.
            SetScreenForUnits()

            mF10_Cb = 1
            txtF10_Cb.Text = mF10_Cb.ToString("0.0")

            ' Starting Fy and grade; unless the user chooses their own Fy, SetFy replaces this
            ' from grade and thickness on every recalculation.
            mFy = 36
            mGrade = "A36"
            lblGrade.Text = mGrade
            Me.optF10_Rest_N.Checked = True

            lstGrade.Items.Add("A36")
            lstGrade.Items.Add("A529")
            lstGrade.Items.Add("A242")
            lstGrade.Items.Add("A441")
            lstGrade.Items.Add("A572/42")
            lstGrade.Items.Add("A572/50")
            lstGrade.Items.Add("A572/60")
            lstGrade.Items.Add("A572/65")

            ' The list of section files is loaded into cboSection, and "British" is preselected by
            ' its text.
            modAngleSectionPropertiesData.LoadSectionFiles(cboSection)
            cboSection.Text = "British"
            TabControl1.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, mTitle)
        End Try
        ' The flag is cleared outside the Try, so a failure during loading still leaves the form
        ' able to recalculate.
        mLoadingTheForm = False
        ' These are set after the flag is cleared, so they are not blocked by the loading guard.
        optE5_other.Checked = True
        lstSections.SelectedIndex = 0
        RecalculateAll()
    End Sub

    Private Sub DisplayHelp()
        Dim s As String = ""
        s = "This program uses AISC 360-16, Chapter E5. and Chapter F10." & vbCrLf
        s = s & "to check the design of single angles." & vbCrLf
        s = s & "Within F10.2. the methods of F10.2.(1) are used and the design axes are the principal axes. F10.2.(2) is not used." & vbCrLf
        MsgBox(s, MsgBoxStyle.Information, "HELP")
    End Sub

    ''' <summary>
    ''' The Select uses UCase, so unit text is matched without case here; a value other than US or
    ''' UK changes neither labels nor factors.
    ''' </summary>
    Private Sub SetScreenForUnits()
        Dim CC As cCodeUnitConvert = New cCodeUnitConvert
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
                ' In US units every factor is 1, so PerformCodeCheck passes inputs to the checker
                ' unchanged.
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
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
                ' For UK units these cCodeUnitConvert factors are what PerformCodeCheck multiplies
                ' the mm, kN, kN-m and MPa inputs by before the check.
                mcvL = CC.mm_inch
                mcvA = CC.mm2_inch2
                mcvP = CC.kN_kip
                mcvF = CC.MPa_ksi
                mcvM = CC.kNm_kipin
        End Select
    End Sub

    ''' <summary>
    ''' Every input change funnels here; the order matters because CreateSection must produce mS
    ''' before Fy, the E5 options and the check can use it.
    ''' </summary>
    Private Sub RecalculateAll()
        If IsInitializing = True Then Exit Sub
        If mLoadingTheForm = True Then Exit Sub
        cmdViewCalcs.Enabled = True
        ' A new collection each run stops messages from earlier runs accumulating; DataCheckOK
        ' adds its warnings to it.
        mcMessages = New Collection
        DisplayError("CLEAR")

        If mIsUserSection = True Then
            ' Val returns 0 for blank or non-numeric text, so any unreadable dimension counts as
            ' missing and the check is skipped.
            If Val(txtUserData_0.Text) = 0 Or Val(txtUserData_1.Text) = 0 Or Val(txtUserData_2.Text) = 0 Then
                DisplayError("Dimensions missing")
                Beep()
                Exit Sub
            End If
            ' D is the longer leg, so a user section with D smaller than B is rejected rather than
            ' swapped.
            If Val(txtUserData_0.Text) < Val(txtUserData_1.Text) Then
                DisplayError("D < B")
                Beep()
                Exit Sub
            End If
        End If

        CreateSection()
        chkE5_shortleg.Enabled = True
        ' The short-leg connection choice is meaningless for an equal angle and is not used in E5
        ' case "c", so the box is disabled for both.
        If mS.IsEqualAngle = True Or mE5_case = "c" Then
            chkE5_shortleg.Enabled = False
        End If
        ' Case "c" takes the Lc.z length directly, while the other cases take the working-point
        ' length, so only one input is shown at a time.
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

        If mIsUserFy = False Then
            SetFy()
        End If

        Me.lblShowFy.Text = mFy.ToString("0.0")

        ' On failed validation the previous results stay on screen, with the error shown in the
        ' error label.
        If DataCheckOK() = False Then
            Exit Sub
        End If

        PerformCodeCheck()

        ' For UK units the section is converted to mm only after the check, so the results display
        ' and the section report show mm.
        Select Case mUnits
            Case Is = "US"
            Case Is = "UK"
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
        End Select

        DisplayResults()
    End Sub
    ''' <summary>
    ''' Hides every result label, so DisplayResults and DisplayResults_stresses can show just the
    ''' rows that apply to the current angle.
    ''' </summary>
    Private Sub ClearDisplay()
        Me.lblGeneral_12.Visible = False
        Me.lblShear1.Visible = False
        Me.lblShear2.Visible = False
        Me.lblResults_Fvx.Visible = False
        Me.lblResults_Fvy.Visible = False
        Me.lblPassFail_Fvx.Visible = False
        Me.lblPassFail_Fvy.Visible = False
        Me.lblChapter_H.Visible = False
        Me.lblChapter_H_1.Visible = False
        Me.lblOut_12.Visible = False
        Me.lblOut_13.Visible = False
        Me.lblOut_14.Visible = False
        Me.lblOut_15.Visible = False
        Me.lblOut_16.Visible = False
        Me.lblOut_17.Visible = False
        Me.lblOut_18.Visible = False
        Me.lblPassFail_11.Visible = False
        Me.lblChapter_H_2.Visible = False
        Me.lblOut_20.Visible = False
        Me.lblOut_21.Visible = False
        Me.lblOut_22.Visible = False
        Me.lblOut_23.Visible = False
        Me.lblOut_24.Visible = False
        Me.lblOut_25.Visible = False
        Me.lblOut_26.Visible = False
        Me.lblPassFail_12.Visible = False
        Me.lblChapter_H_3.Visible = False
        Me.lblOut_32.Visible = False
        Me.lblOut_33.Visible = False
        Me.lblOut_34.Visible = False
        Me.lblOut_35.Visible = False
        Me.lblOut_36.Visible = False
        Me.lblOut_37.Visible = False
        Me.lblOut_38.Visible = False
        Me.lblPassFail_13.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the form's messages and then the checker's as one numbered sequence, and fills the
    ''' shear and combined-action rows from mIR.
    ''' </summary>
    Private Sub DisplayResults()
        Dim s As String = ""
        Dim m As cMessage = New cMessage
        Dim ActionRequired As Boolean = False
        txtMessages.BackColor = Color.White

        Dim a As Short = 1
        For Each m In mcMessages
            s = s & a & " " & m.Message & vbCrLf & vbCrLf
            a = a + 1S
            ' InStr returns the match position, which Option Strict Off treats as True when
            ' non-zero; any message containing "warning" in any case turns the message box light
            ' yellow.
            If InStr(m.Message.ToUpper, "WARNING") Then ActionRequired = True
        Next m
        For Each m In mA.MessagesCollection
            s = s & a & " " & m.Message & vbCrLf & vbCrLf
            a = a + 1S
            If InStr(m.Message.ToUpper, "WARNING") Then ActionRequired = True
        Next m
        txtMessages.Text = s
        If ActionRequired = True Then
            txtMessages.BackColor = Color.LightYellow
        End If

        ClearDisplay()


        ' Indexes 10 and 11 carry the two shear ratios; their pass/fail uses the raw value, not
        ' the absolute value.
        Me.lblResults_Fvx.Text = mIR(10).ToString("0.00")
        Me.lblResults_Fvy.Text = mIR(11).ToString("0.00")
        DisplayPassFail(lblPassFail_Fvx, mIR(10))
        DisplayPassFail(lblPassFail_Fvy, mIR(11))

        Me.lblGeneral_12.Visible = True
        Me.lblShear1.Visible = True
        Me.lblShear2.Visible = True
        Me.lblResults_Fvx.Visible = True
        Me.lblResults_Fvy.Visible = True
        Me.lblPassFail_Fvx.Visible = True
        Me.lblPassFail_Fvy.Visible = True


        Me.lblChapter_H.Visible = True
        Me.lblChapter_H_1.Visible = True
        Me.lblOut_12.Visible = True
        Me.lblOut_13.Visible = True
        Me.lblOut_14.Visible = True
        Me.lblOut_15.Visible = True
        Me.lblOut_16.Visible = True
        Me.lblOut_17.Visible = True
        Me.lblOut_18.Visible = True
        Me.lblPassFail_11.Visible = True


        Dim MomentRatio As Double
        ' Both branches add the same ratios mIR(1) to mIR(3); only the chapter labels differ.
        ' Example: 0.30 + 0.40 + 0.20 = 0.90, shown green. For an equal angle, mIR(1) of at least
        ' 0.2 labels the row H1-1a, otherwise H1-1b.
        If mS.IsEqualAngle = True Then
            Me.lblChapter_H.Text = "Chapter H1. Singly symmetric shape"
            If mIR(1) >= 0.2 Then Me.lblChapter_H_1.Text = "(H1-1a)" Else Me.lblChapter_H_1.Text = "(H1-1b)"
            Me.lblOut_17.Text = "="
            MomentRatio = mIR(1) + mIR(2) + mIR(3)
            Me.lblOut_12.Text = mIR(1).ToString("0.00")
            Me.lblOut_14.Text = mIR(2).ToString("0.00")
            Me.lblOut_16.Text = mIR(3).ToString("0.00")
            Me.lblOut_18.Text = MomentRatio.ToString("0.00")
            ' The absolute value is judged, so a total of -1.20 is still shown red.
            DisplayPassFail(lblPassFail_11, Math.Abs(MomentRatio))
        Else
            Me.lblChapter_H.Text = "Chapter H2. unsymmetric shape"
            Me.lblChapter_H_1.Text = "(H2-1)"
            Me.lblOut_17.Text = "="
            MomentRatio = mIR(1) + mIR(2) + mIR(3)
            Me.lblOut_12.Text = mIR(1).ToString("0.00")
            Me.lblOut_14.Text = mIR(2).ToString("0.00")
            Me.lblOut_16.Text = mIR(3).ToString("0.00")
            Me.lblOut_18.Text = MomentRatio.ToString("0.00")
            DisplayPassFail(lblPassFail_11, Math.Abs(MomentRatio))
        End If

    End Sub

    ''' <summary>
    ''' Variant display that, for an unequal angle, checks three points separately: the axial ratio
    ''' mIR(1) is added to the pair at each point, mIR(12)/(13), mIR(22)/(23) and mIR(32)/(33). It
    ''' numbers messages but does not colour the message box.
    ''' </summary>
    Private Sub DisplayResults_stresses()
        Dim s As String = ""
        Dim m As cMessage = New cMessage
        Dim a As Short = 1
        For Each m In mcMessages
            s = s & a & " " & m.Message & vbCrLf & vbCrLf
            a = a + 1S
        Next m
        For Each m In mA.MessagesCollection
            s = s & a & " " & m.Message & vbCrLf & vbCrLf
            a = a + 1S
        Next m
        txtMessages.Text = s

        ClearDisplay()

        Me.lblResults_Fvx.Text = mIR(10).ToString("0.00")
        Me.lblResults_Fvy.Text = mIR(11).ToString("0.00")
        DisplayPassFail(lblPassFail_Fvx, mIR(10))
        DisplayPassFail(lblPassFail_Fvy, mIR(11))

        Me.lblGeneral_12.Visible = True
        Me.lblShear1.Visible = True
        Me.lblShear2.Visible = True
        Me.lblResults_Fvx.Visible = True
        Me.lblResults_Fvy.Visible = True
        Me.lblPassFail_Fvx.Visible = True
        Me.lblPassFail_Fvy.Visible = True

        Me.lblChapter_H.Visible = True
        Me.lblChapter_H_1.Visible = True
        Me.lblOut_12.Visible = True
        Me.lblOut_13.Visible = True
        Me.lblOut_14.Visible = True
        Me.lblOut_15.Visible = True
        Me.lblOut_16.Visible = True
        Me.lblOut_17.Visible = True
        Me.lblOut_18.Visible = True
        Me.lblPassFail_11.Visible = True


        Dim MomentRatio As Double
        If mS.IsEqualAngle = True Then
            Me.lblChapter_H.Text = "Chapter H1. Singly symmetric shape"
            If mIR(1) >= 0.2 Then Me.lblChapter_H_1.Text = "(H1-1a)" Else Me.lblChapter_H_1.Text = "(H1-1b)"
            Me.lblOut_17.Text = "="
            MomentRatio = mIR(1) + mIR(2) + mIR(3)
            Me.lblOut_12.Text = mIR(1).ToString("0.00")
            Me.lblOut_14.Text = mIR(2).ToString("0.00")
            Me.lblOut_16.Text = mIR(3).ToString("0.00")
            Me.lblOut_18.Text = MomentRatio.ToString("0.00")
            DisplayPassFail(lblPassFail_11, Math.Abs(MomentRatio))
        Else
            Me.lblOut_17.Text = "| ="
            Me.lblChapter_H.Text = "Chapter H2. Principal axes are used"
            Me.lblChapter_H_1.Text = "At 1    |"
            Me.lblChapter_H_2.Text = "At 2    |"
            Me.lblChapter_H_3.Text = "At 3    |"

            ' Each point's total is taken as an absolute value. Example: 0.50 + (-0.90) + 0.10 =
            ' -0.30, shown as 0.30 and green.
            MomentRatio = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            Me.lblOut_12.Text = mIR(1).ToString("0.00")
            Me.lblOut_14.Text = mIR(12).ToString("0.00")
            Me.lblOut_16.Text = mIR(13).ToString("0.00")
            Me.lblOut_18.Text = MomentRatio.ToString("0.00")
            DisplayPassFail(lblPassFail_11, Math.Abs(MomentRatio))

            Dim MomentRatio_2 As Double = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            Me.lblOut_20.Text = mIR(1).ToString("0.00")
            Me.lblOut_22.Text = mIR(22).ToString("0.00")
            Me.lblOut_24.Text = mIR(23).ToString("0.00")
            Me.lblOut_26.Text = MomentRatio_2.ToString("0.00")
            DisplayPassFail(lblPassFail_12, Math.Abs(MomentRatio_2))

            Dim MomentRatio_3 As Double = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            Me.lblOut_32.Text = mIR(1).ToString("0.00")
            Me.lblOut_34.Text = mIR(32).ToString("0.00")
            Me.lblOut_36.Text = mIR(33).ToString("0.00")
            Me.lblOut_38.Text = MomentRatio_3.ToString("0.00")
            DisplayPassFail(lblPassFail_13, Math.Abs(MomentRatio_3))

            Me.lblChapter_H_2.Visible = True
            Me.lblOut_20.Visible = True
            Me.lblOut_21.Visible = True
            Me.lblOut_22.Visible = True
            Me.lblOut_23.Visible = True
            Me.lblOut_24.Visible = True
            Me.lblOut_25.Visible = True
            Me.lblOut_26.Visible = True
            Me.lblPassFail_12.Visible = True

            Me.lblChapter_H_3.Visible = True
            Me.lblOut_32.Visible = True
            Me.lblOut_33.Visible = True
            Me.lblOut_34.Visible = True
            Me.lblOut_35.Visible = True
            Me.lblOut_36.Visible = True
            Me.lblOut_37.Visible = True
            Me.lblOut_38.Visible = True
            Me.lblPassFail_13.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Only a ratio strictly above 1 fails, so exactly 1.00 is green, and so is any negative value
    ''' passed in directly.
    ''' </summary>
    Private Sub DisplayPassFail(lbl As Label, IR As Double)
        If IR > 1 Then lbl.BackColor = Color.Red Else lbl.BackColor = Color.LimeGreen
    End Sub

    ''' <summary>
    ''' Builds a text report of mS's properties into mSectionData; the units header follows mUnits,
    ''' while the numbers are whatever units mS currently holds.
    ''' </summary>
    Private Sub GetSectionProperties_nu()
        Dim s As String = "Output, section props" & vbCrLf
        s = s & mS.ID & vbCrLf
        If mUnits = "US" Then
            s = s & "Units : inches, kips, ksi" & vbCrLf
        Else
            s = s & "Units : mm, kN, kN-m, MPa" & vbCrLf
        End If
        s = s & "D = " & Format(mS.Depth, "0.00") & "   B = " & Format(mS.Breadth, "0.00") & "   tw = " & Format(mS.thickness, "0.00") & vbCrLf

        s = s & "area = " & Format(mS.Area, "#,0.00") & vbCrLf
        s = s & "Ixx  = " & Format(mS.Ixx, "#,0.00") & vbCrLf
        s = s & "Iyy  = " & Format(mS.Iyy, "#,0.00") & vbCrLf
        s = s & "Ixy   = " & Format(mS.Ixy, "#,0.00") & vbCrLf
        ' theta is held in radians and is printed in degrees.
        s = s & "theta (deg) = " & Format(mS.theta * 180 / Math.PI, "0.00") & vbCrLf
        ' The uu and vv properties are printed under the w-w and z-z labels.
        s = s & "Iw-w = " & Format(mS.Iuu, "#,0.000") & vbCrLf
        s = s & "Iz-z = " & Format(mS.Ivv, "#,0.000") & vbCrLf
        s = s & "rww = " & Format(mS.ruu, "#,0.000") & vbCrLf
        s = s & "rzz = " & Format(mS.rvv, "#,0.000") & vbCrLf

        s = s & "Elastic section moduli at points" & vbCrLf
        s = s & "xx1 = " & Format(mS.Zxx1, "#,0.000") & vbCrLf
        s = s & "xx2 = " & Format(mS.Zxx2, "#,0.000") & vbCrLf

        s = s & "yy1 = " & Format(mS.Zyy1, "#,0.000") & vbCrLf
        s = s & "yy2 = " & Format(mS.Zyy2, "#,0.000") & vbCrLf

        s = s & "ww1 = " & Format(mS.Zuu1, "#,0.000") & vbCrLf
        s = s & "ww2 = " & Format(mS.Zuu2, "#,0.000") & vbCrLf
        s = s & "ww3 = " & Format(mS.Zuu3, "#,0.000") & vbCrLf

        s = s & "zz1 = " & Format(mS.Zvv1, "#,0.000") & vbCrLf
        s = s & "zz2 = " & Format(mS.Zvv2, "#,0.000") & vbCrLf
        s = s & "zz3 = " & Format(mS.Zvv3, "#,0.000") & vbCrLf

        s = s & "Z0 = " & Format(mS.Z0, "#,0.000") & vbCrLf
        s = s & "r0 = " & Format(mS.r0, "#,0.000") & vbCrLf
        s = s & "w0 = " & Format(mS.w0, "#,0.000") & vbCrLf

        s = s & "Bw = " & Format(mS.Bw, "#,0.000") & vbCrLf

        s = s & vbCrLf
        mSectionData = s
    End Sub

#Region "Perform code check"
    ''' <summary>
    ''' A new checker is built on each run, so no result carries over; every input must be set
    ''' before Codecheck, after which the moments and ratios are read back.
    ''' </summary>
    Private Sub PerformCodeCheck()
        mA = New cAISC_360_16_angle
        ' This empty 0 to 50 array is replaced by the checker's own array once Codecheck has run.
        ReDim mIR(50)
        With mA
            .AngleSection = mS
            ' Fy and the lengths, forces and moments are multiplied by their unit factors, while
            ' Cb and the LTB case have no units and pass unchanged.
            .Fy = mFy * mcvF
            .DesignMethod_ASD_LRFD = mDesignMethod
            .E5_case = mE5_case
            .E5_IsShortlegConnection = mE5_IsShortlegConnection
            .E5_L1 = mE5_L1 * mcvL
            .E5_L2 = mE5_L2 * mcvL
            .F10_Cb = mF10_Cb
            .F10_Lb = mF10_L * mcvL
            .F10_LTBcase = mF10_LTBcase
            .Pax = mPax * mcvP
            .Mxx = mMxx * mcvM
            .Myy = mMyy * mcvM
            .Mtorsion = mMtorsion * mcvM
            .Fvv_X = mFvv_X * mcvP
            .Fvv_Y = mFvv_Y * mcvP

            .Units = mUnits

            .Codecheck()

            mMuu = .Muu
            mMvv = .Mvv
            mIR = .InterActionRatios
        End With

    End Sub

#End Region
    ''' <summary>
    ''' Stops at the first hard error and returns False; zero lengths are accepted and only negative
    ''' ones are rejected.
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
        ' A Cb above 1.5 does not stop the check; the message goes into mcMessages, and because it
        ' contains "Warning" DisplayResults colours the message box yellow.
        If mF10_Cb > 1.5 Then
            DisplayError("Warning Cb > 1.5 (F10-4)")
            Dim Message As New cMessage
            Message.Message = "Warning Cb > 1.5 (F10-4)"
            ' mcMessages must already exist; RecalculateAll creates it before calling this
            ' function.
            mcMessages.Add(Message)
        End If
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
    ''' Looks up Fy from the grade and the angle thickness, then returns it in the units shown on
    ''' screen.
    ''' </summary>
    Private Sub SetFy()
        'Set the value for Fy
        Dim sy As New cSteelYield
        sy.Grade = mGrade
        ' Any unit other than "inch" is taken as mm and divided by 25.4 mm per inch, so
        ' cSteelYield always receives an inch thickness; for example, 12.7 mm becomes 0.5 in.
        If mS.Units <> "inch" Then
            sy.thickness = mS.thickness / 25.4
        Else
            sy.thickness = mS.thickness
        End If

        mFy = sy.FyAISC()
        ' Dividing by mcvF turns the lookup result back into display units, so mFy is held in the
        ' units shown on screen, and PerformCodeCheck multiplies it again.
        mFy = mFy / mcvF
    End Sub


End Class
End Namespace
