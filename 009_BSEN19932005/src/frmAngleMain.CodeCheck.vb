' Runs the angle member check form: loading sets default steel, grade list, section catalogues and
' the recent-files list, and later edits call RecalculateAll. RecalculateAll checks user
' dimensions, builds the section, takes fy and fu from grade and thickness unless fy was typed,
' validates data, runs cBSEN_1993_AngleCheck and shows colour-coded ratios. The IsInitializing
' flag makes the grade and fy handlers skip work while the form loads. FileSave writes one input
' per line in a fixed order.
Option Strict Off
Option Explicit On
Imports System.IO 'To allow file writing
Imports System.Math

Partial Public Class frmAngleMain
	Inherits System.Windows.Forms.Form

	Public WithEvents lblResults_FvY As System.Windows.Forms.Label
	Public WithEvents lbl62_Resistance As System.Windows.Forms.Label
	Public WithEvents lbl62_N As System.Windows.Forms.Label
	Public WithEvents lblOut_13 As System.Windows.Forms.Label
	Public WithEvents lbl62_Muu As System.Windows.Forms.Label
	Public WithEvents lblOut_15 As System.Windows.Forms.Label
	Public WithEvents lbl62_Mvv As System.Windows.Forms.Label
	Public WithEvents lblOut_17 As System.Windows.Forms.Label
	Public WithEvents lbl62_sum As System.Windows.Forms.Label
	Public WithEvents lbl_6_2 As System.Windows.Forms.Label
	Public WithEvents lblPassFail_62 As System.Windows.Forms.Label
	Public WithEvents lblPassFail_FvY As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label

	Private Sub frmAngleMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim ex As Exception
		' Set first so that filling the grade list and controls cannot start a recalculation
		' before defaults exist.
		IsInitializing = True
		Try 'Get version number
			mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

			mAppAboutMessage = ""
			mAppVersionDate = "5 May 2023" 'Update this at each release

			mLoadingTheForm = True
			Me.Text = mTitle
			lblError.BackColor = System.Drawing.SystemColors.Control
			' Picking a recent file comes back through the OpenFile event handled by
			' m_MruList_OpenFile.
			m_MruList = New cMruList("BSEN1993Angle_MRU", "frmAngleMain", mnuFileM, 5)
			mJointIsBolted = True
			pnlBolted.Visible = True
			' These defaults for S 275 stay until RecalculateAll replaces fy and fu with values
			' for the grade and thickness.
			mFy = 275
			mFu = 410
			mGrade = "S 275"
			lstGrade.Items.Add("S 235")
			lstGrade.Items.Add("S 275")
			lstGrade.Items.Add("S 355")
			lstGrade.Items.Add("S 450")
			Call modAngleSectionPropertiesData.LoadSectionFiles(cboSection)
			cboSection.Text = "British"
			TabControl1.SelectedIndex = 0
		Catch ex
			MsgBox(ex.ToString)
			' On failure the flag is still cleared, but no section is selected.
			IsInitializing = False
			Exit Sub
		End Try
		IsInitializing = False
		lstSections.SelectedIndex = 1
	End Sub
	Private Sub cboSection_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSection.SelectedIndexChanged
		mcboSectionsIndex = cboSection.SelectedIndex
		' Reloads the chosen catalogue, refills the section list and selects its first entry, so
		' the catalogue must not be empty.
		Call modAngleSectionPropertiesData.Read_Input_File(modAngleSectionPropertiesData.SectionsListBoxSelected(cboSection.Text, dlgOpen), dlgOpen, False)
		Call LoadSectionListBoxByShape(lstSections)

		lstSections.SelectedIndex = 0
	End Sub
	Private Sub lstGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGrade.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		lblSetFy.Enabled = False
		' Picking a grade discards any typed fy, so RecalculateAll looks fy up from the grade
		' again.
		mIsUserFy = False
		mGrade = lstGrade.Text
		lblGrade.Text = mGrade
		Call RecalculateAll()
	End Sub
	Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged
		If IsInitializing Then Exit Sub
		mIsUserFy = True
		' Val reads only the leading number, so "abc" gives 0, which DataCheckOK rejects with "Fy
		' <= zero".
		mFy = Val(txtFy.Text)
		lblGrade.Text = "n.a." 'grade and fy input by user may not correlate
		lblShowFy.Text = mFy
		Call RecalculateAll()
	End Sub
	Private Sub RecalculateAll()
		If IsInitializing Then Exit Sub
		cmdViewCalcs.Enabled = True
		' Messages start empty on each pass so that only the current run's messages remain.
		mcMessages = New Collection
		Call DisplayError("CLEAR")
		If mIsUserSection Then
			' For example D=100, B=75, t=8 passes, while D=75, B=100 stops with "D < B", so D must
			' be the longer leg.
			If Val(txtUserData_D.Text) = 0 Or Val(txtUserData_B.Text) = 0 Or Val(txtUserData_t.Text) = 0 Then
				Call DisplayError("Dimensions missing")
				Dim Iserror As Boolean = True
				Beep()
				Exit Sub
			ElseIf Val(txtUserData_D.Text) < Val(txtUserData_B.Text) Then
				Call DisplayError("D < B")
				Dim Iserror As Boolean = True
				Beep()
				Exit Sub
			End If
		End If
		' Negative N_Ed counts as tension, and the bolt data is asked for only in that case.
		If mN_Ed < 0 Then fraTensionLoad.Visible = True Else fraTensionLoad.Visible = False

		Call CreateSection()
		' If the section lookup failed, the last results stay on screen and mIsCodeChecked is left
		' as it was.
		If Not mSectionFound Then Exit Sub
		' This must follow CreateSection, because the yield and ultimate strengths depend on the
		' new section's thickness.
		If Not mIsUserFy Then
			Dim s As New cSteelYield
			s.Grade = mGrade
			s.thickness = mS.thickness
			mFy = s.FyEN10025
			mFu = s.FuEN10025
		End If
		lblShowFy.Text = mFy.ToString("0.0")
		If Not DataCheckOK() Then Exit Sub
		Call PerformCodeCheck()

		Call DisplayResults()
		' Set only when every step above has passed.
		mIsCodeChecked = True
	End Sub
	Private mSectionFound As Boolean
	Private Sub CreateSection()
		Dim s As String
		mSectionFound = True
		mS = New cSectionAngle
		If mIsUserSection Then
			mS.Depth = CSng(Val(txtUserData_D.Text))
			mS.Breadth = CSng(Val(txtUserData_B.Text))
			mS.thickness = CSng(Val(txtUserData_t.Text))
			Call mS.SetProperties()

			' D is used as typed, and B and t pass through Val, so "100", "75", "8" give "100x75x8
			' RSA".
			s = txtUserData_D.Text & "x" & CStr(Val(txtUserData_B.Text)) & "x" & CStr(Val(txtUserData_t.Text)) & " RSA"
			mS.ID = s
			lblSection.Text = s
		Else
			Try
				' The catalogue section is found by its list text, and a failed lookup clears
				' mSectionFound so RecalculateAll stops.
				mS = modAngleSectionPropertiesData.SectionByID(CStr(lstSections.SelectedItem.ToString))
			Catch ex2 As Exception
				MsgBox(Trim(CStr(lstSections.SelectedItem)) & vbCrLf & ex2.ToString)
				mSectionFound = False
				Exit Sub
			End Try
			lblSection.Text = mS.ID
		End If
	End Sub
	Private Sub DisplayResults()
		lblMuuVal.Text = mAcheck.Muu_Ed.ToString("0.00")
		lblMvvVal.Text = mAcheck.Mvv_Ed.ToString("0.00")
		lblResults_FvY.Text = mAcheck.IR_6_17_Y.ToString("0.00")
		' A ratio of exactly 1 still passes.
		If mAcheck.IR_6_17_Y > 1 Then
			lblPassFail_FvY.BackColor = Drawing.Color.Red
		Else
			lblPassFail_FvY.BackColor = Drawing.Color.LightGreen
		End If
		lblResults_FvZ.Text = mAcheck.IR_6_17_Z.ToString("0.00")
		If mAcheck.IR_6_17_Z > 1 Then
			lblPassFail_FvZ.BackColor = Drawing.Color.Red
		Else
			lblPassFail_FvZ.BackColor = Drawing.Color.LightGreen
		End If

		' The three interaction terms are summed from unrounded values, so the shown sum can
		' differ from the sum of the shown terms; 0.40+0.35+0.20=0.95 shows green.
		Dim t As Double
		mIR_N_txt = mAcheck.IRtermN.ToString("0.00")
		t = mAcheck.IRtermN

		mIR_Muu_txt = mAcheck.IRtermMu.ToString("0.00")
		t = t + mAcheck.IRtermMu

		mIR_Mvv_txt = mAcheck.IRtermMv.ToString("0.00")
		t = t + mAcheck.IRtermMv

		mIRsum = t
		lbl62_N.Text = mIR_N_txt
		lbl62_Muu.Text = mIR_Muu_txt
		lbl62_Mvv.Text = mIR_Mvv_txt
		lbl62_sum.Text = t.ToString("0.00")
		If t <= 1 Then
			lblPassFail_62.BackColor = Drawing.Color.LightGreen
		Else
			lblPassFail_62.BackColor = Drawing.Color.Red
		End If
		Dim rgb As System.Drawing.Color
	End Sub
	Private Function DataCheckOK() As Boolean
		Call DisplayError("clear")
		If mFy <= 0 Then
			Call DisplayError("Fy <= zero")
			Return False
		ElseIf (mJointIsBolted And mN_Ed < 0) AndAlso (mJoint_Bolt_number <= 0 Or mJoint_d0 <= 0 Or mJoint_e2 <= 0 Or mJoint_pitch <= 0) Then
			Call DisplayError("Bolted joint data is missing")
			Return False
		ElseIf mIsAnnexBB Then
			If mLc_YY <= 0 Or mLc_ZZ <= 0 Then
				Call DisplayError("Column Lc.y or Lc.x <= 0")
				Return False
			End If
		End If
		Return True
	End Function


	Private Sub PerformCodeCheck()
		mAcheck = New cBSEN_1993_AngleCheck
		' The bolted setting is read from the option button each time a check runs.
		If optLegFixingBolted.Checked = True Then mJointIsBolted = True Else mJointIsBolted = False

		With mAcheck

			.AngleSection = mS
			.Fy = mFy
			.Fu = mFu
			.N_Ed = mN_Ed
			.Myy_Ed = mMyy_Ed
			.Mzz_Ed = mMzz_Ed
			.Fv_Y_Ed = mFv_Y_Ed
			.Fv_Z_Ed = mFv_Z_Ed
			.lcVV = mLc_VV
			.lcYY = mLc_YY
			.lcZZ = mLc_ZZ
			.IsAnnexBB = mIsAnnexBB
			.IsBolted = mJointIsBolted        'Angle section member in tension only
			.Joint_Bolt_number = mJoint_Bolt_number
			.Joint_d0 = mJoint_d0
			.Joint_e2 = mJoint_e2
			.Joint_pitch = mJoint_pitch

			' Runs only after every input is set, and DisplayResults then reads the ratios from
			' mAcheck.
			.CodeCheck()
		End With
	End Sub
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		OpenFile(file_name)
	End Sub
	Private Sub OpenFile(ByVal file_name As String)
		Call FileRead(file_name)

		' The file is added to the recent list only after FileRead returns.
		m_MruList.Add(file_name)
	End Sub
	Private Sub FileSave(ByVal fname As String)
		' Using closes the file even if a write fails, and the line order here is the file layout.
		Using sw As StreamWriter = New StreamWriter(fname)
			sw.WriteLine("BS EN 1993-1-1 angle code check")
			sw.WriteLine(Val(mIsUserSection))
			sw.WriteLine(mS.ID) 'Most important to allow the user to find the catalogue section after re-opening the file in VB
			sw.WriteLine(mS.Depth)
			sw.WriteLine(mS.Breadth)
			sw.WriteLine(mS.thickness)
			' The combo and list indices are saved so that the same catalogue entry can be
			' selected again.
			sw.WriteLine(mcboSectionsIndex)						'Combo box selected by the user
			sw.WriteLine(mlstSectionsSelectedIndex)		'List box selected by the user
			' Raw text box contents are saved rather than parsed values, so the file keeps exactly
			' what was typed.
			sw.WriteLine(txtLcYY.Text)
			sw.WriteLine(txtLcZZ.Text)
			sw.WriteLine(txtLcVV.Text)
			sw.WriteLine(txtPax.Text)
			sw.WriteLine(txtMyy.Text)
			sw.WriteLine(txtMzz.Text)
			sw.WriteLine(txtFvv_Y.Text)
			sw.WriteLine(txtFvv_Z.Text)
			sw.WriteLine(txtJointBolts.Text)
			sw.WriteLine(txtJointPitch.Text)
			sw.WriteLine(txtJointE2.Text)
			sw.WriteLine(txtJointD0.Text)
		End Using
	End Sub
End Class
