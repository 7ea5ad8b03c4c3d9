Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports UserData_NET
Imports ValmeTro.Utilities


Partial Friend Class frmAngleSection
	Inherits System.Windows.Forms.Form
	

	' - frmSI is part of program UserInput
	' - The forms and every other part of the program comply and respect
	'   the AISC Specifications (AISC Specification for Structural Steel
	'   Buildings - Allowable Stress Design and Plastic Design, June 1, 1989).
	'
	' - PROPERTIES  must be set when the form loads:
	'     registeredUser
	'     BoxCoordinates
	'     ProgramName
	'     ProgramDescription
	'     Units*
	'     ASF_Rho_Omega
	'     CodeCheck_Or_Calculate_Allowable_Pn_Mnx_Mny
	'     LRFD_or_ASD
	'     ************
	'     SectionsFileName
	'     DataForReport
	' - OTHER PROPERTIES to make available for other applications:
	'     Pax_Mx_My
	'     Fx_Fy_Fz_Mx_My_Mz
	'     FxR_FyR_FzR_fax
	'     dxy_dzx_drst
	' - PROCEDURES/SUBS called by the applications using this program:
	'     mCodeCheck.CodeCheckInput (for now just passes properties
	'                                to cAngleCalcs.vb
	'
	' - PROPERTIES from cAngleCalcs.vb
	'     Section
	'     Fy
	'     SectionIsUser (defined in cAngleCalcs.vb)
	'     Coeff (defined in cAngleCalcs.vb)
	'     Pn
	'     Mnx
	'     Mny
	'     Fcr
	'     FbX
	'     FbY
	'     Bendingfactors
	'     Length_x
	'     Length_y
	'     CodeCheck (checks b/t, KL/r, h/tw(2), c1x, and c1y)
	'
	' - AUXILIARY SOFTWARE SHARED PROPERTIES
	'      SectionsData ( = ("SectionsFormDefined.dat")
	'      SectionsFolder  ('C:\Program Files\ElementCalculator\")

	Public WithEvents cmdRun As System.Windows.Forms.Button
	Public WithEvents txtUserData_2 As System.Windows.Forms.TextBox
	Public WithEvents txtUserData_1 As System.Windows.Forms.TextBox
	Public WithEvents txtUserData_0 As System.Windows.Forms.TextBox
	Public WithEvents lblAngle_2 As System.Windows.Forms.Label
	Public WithEvents lblAngle_1 As System.Windows.Forms.Label
	Public WithEvents lblAngle_0 As System.Windows.Forms.Label


	Public WriteOnly Property registeredUser() As String
		Set(ByVal Value As String)
			mRegisteredUser = Value
		End Set
	End Property


	Public WriteOnly Property SectionsFileName() As String
		Set(ByVal Value As String)
			mSectionsFileName = Value
		End Set
	End Property


	Public WriteOnly Property CheckToAISC_WSD() As Boolean
		Set(ByVal Value As Boolean)
			' Setting either code flag always sets the other to the opposite value.
			mCodeCheckToAISC_WSD = Value
			mCodeCheckToAISC_LRFD = Not Value
			Me.Text = "Single angles - AISC - WSD 9th Ed"
		End Set
	End Property


	Public WriteOnly Property CheckToAISC_LRFD() As Boolean
		Set(ByVal Value As Boolean)
			mCodeCheckToAISC_LRFD = Value
			mCodeCheckToAISC_WSD = Not Value
			Me.Text = "Single angles - AISC - LRFD, Nov 2000"
			'only in WSD obsolete format
			lblGeneral_4.Visible = False
			txtInput_6.Visible = False
		End Set
	End Property


	Public WriteOnly Property UnitsToUse() As String 'US or UK
		Set(ByVal Value As String)
			mUnits = Value
			If mUnits = "US" Then
				optUnits_0.Checked = True
			Else
				optUnits_1.Checked = True
			End If
		End Set
	End Property


	Public WriteOnly Property ASF() As Double
		Set(ByVal Value As Double)
			txtInput_6.Text = CStr(Value)
		End Set
	End Property

	Public WriteOnly Property Pax() As Double
		Set(ByVal Value As Double)
			txtInput_7.Text = CStr(Value)
		End Set
	End Property

	Public WriteOnly Property Mxx() As Double
		Set(ByVal Value As Double)
			txtInput_8.Text = CStr(Value)
		End Set
	End Property

	Public WriteOnly Property Myy() As Double
		Set(ByVal Value As Double)
			txtInput_9.Text = CStr(Value)
		End Set
	End Property

	Public WriteOnly Property Fv_() As Double
		Set(ByVal Value As Double)
			txtInput_10.Text = CStr(Value)
		End Set
	End Property



	Private Sub cmdRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRun.Click
		' The Run button switches to the user-entered dimensions. Selecting a listed section
		' switches back.
		mUserSection = True
		RecalculateAll()
	End Sub

	Private Sub frmAngleSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If Me.IsInitializing Then Return
		Dim bError As Boolean
		Dim i As Short
		Dim Msg As String

		Try
			mRegisteredUser = frmMain.RegisteredUser
			mAppName = "Single angle section design"
			mAppAboutMessage = " "
			mAppVersion = "1.0.0.0"
			mAppVersionDate = "25 Mar 2008"


			'600933 - adding ASD to form title
			mCodeCheckToAISC_WSD = Not mCodeCheckToAISC_LRFD
			If mCodeCheckToAISC_LRFD Then
				lblGeneral_4.Visible = False
				txtInput_6.Visible = False
				Me.Text = "Single angles - AISC - LRFD 2000"
			Else
				Me.Text = "Single angles - AISC - WSD 9th Ed"
			End If

			If mUnits = "" Then mUnits = "US" 'comes in from frmMain as "US" or "UK"


			'must be before the SetScreenForUnits
			mLoadingTheForm = True

			SetScreenForUnits()

			mFy = 36
			mGrade = "A36"
			lblGrade.Text = mGrade

			lstGrade.Items.Add("A36")
			lstGrade.Items.Add("A529")
			lstGrade.Items.Add("A242")
			lstGrade.Items.Add("A441")
			lstGrade.Items.Add("A572/42")
			lstGrade.Items.Add("A572/50")
			lstGrade.Items.Add("A572/60")
			lstGrade.Items.Add("A572/65")
			lblGrade.Text = mGrade

			'(LFRD) slender
			mCb = 1
			mCmu = 0.85
			mCmv = 0.85
			mASF = 1
			mPax = 0
			mMx = 0
			mMy = 0
			mFv = 0

			txtInput_0.Text = "1.0"
			txtInput_1.Text = "0.85"
			txtInput_2.Text = "0.85"

			' Each input box is passed through its TextChanged handler while mLoadingTheForm is
			' True, so any RecalculateAll reached from there returns at once.
			For i = 0 To 10
				txtInput_TextChanged(i)
			Next i

			bError = False
			mSectionsFileName = "Sect_ANG.dat"
			modAngleSectionPropertiesData.Read_Input_File(mSectionsFileName, CMDialog1Open, bError)
			If bError Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Else
				Read_Input_File(mSectionsFileName, bError)
				modAngleSectionPropertiesData.LoadSectionsListbox(lstSections)
				lstSections.SelectedIndex = 1
			End If
			mLoadingTheForm = False

		Catch ex As Exception

			If ex.InnerException IsNot Nothing Then
				Msg = ex.InnerException.ToString()
			Else
				Msg = ex.ToString()
			End If
			mLoadingTheForm = False
			MsgBox(Msg)

		End Try

		' This runs after mLoadingTheForm is cleared. Moving the selection from index 1 to 0
		' raises SelectedIndexChanged, and that triggers the first full recalculation.
		lstSections.SelectedIndex = 0
	End Sub

	Private Sub DisplayCodeCheckResults()
		Dim dTotal As Double
		Dim s As String = "Output, Code check" & vbNewLine 'used to transfer between English or French

		ClearCodeCheckLabels()
		lblOut_13.Visible = True
		lblOut_15.Visible = True
		lblOut_17.Visible = True
		lblOut_33.Visible = True
		lblOut_35.Visible = True
		lblOut_37.Visible = True
		lblOut_49.Visible = True
		lblOut_50.Visible = True

		' A negative mfax selects the H2-1 layout using mIR(11..13), (21..23) and (31..33).
		' Otherwise the H1 rows use mIR(14..16), (24..26) and (34..36), plus the 11..33 terms for
		' H1-2.
		If mfax < 0 Then
			'COMPRESSION
			dTotal = mIR(11) + mIR(12) + mIR(13)
			lblOut_11.Visible = True
			lblOut_12.Text = CStr(Format(mIR(11), "0.00"))
			lblOut_14.Text = CStr(Format(mIR(12), "0.00"))
			lblOut_16.Text = CStr(Format(mIR(13), "0.00"))
			lblOut_18.Text = CStr(Format(dTotal, "0.00"))
			lblOut_19.Text = "(H2-1)"
			Call PassFail(lblPassFail_11, dTotal)

			'TENSION
			dTotal = mIR(21) + mIR(22) + mIR(23)
			lblOut_31.Visible = True
			lblOut_32.Text = CStr(Format(mIR(21), "0.00"))
			lblOut_34.Text = CStr(Format(mIR(22), "0.00"))
			lblOut_36.Text = CStr(Format(mIR(23), "0.00"))
			lblOut_38.Text = CStr(Format(dTotal, "0.00"))
			lblOut_39.Text = "(H2-1)"
			Call PassFail(lblPassFail_21, dTotal)

			'COMBINED TENSION + BENDING
			dTotal = mIR(31) + mIR(32) + mIR(33)
			lblOut_49.Visible = True
			lblOut_50.Text = "(H2-1)"
			lblOut_51.Text = CStr(Format(mIR(31), "0.00"))
			lblOut_53.Text = CStr(Format(mIR(32), "0.00"))
			lblOut_55.Text = CStr(Format(mIR(33), "0.00"))
			lblOut_57.Text = CStr(Format(dTotal, "0.00"))
			Call PassFail(lblPassFail_31, dTotal)
		Else
			'COMPRESSION
			dTotal = mIR(14) + mIR(15) + mIR(16)
			lblOut_11.Visible = True
			lblOut_12.Text = CStr(Format(mIR(14), "0.00"))
			lblOut_14.Text = CStr(Format(mIR(15), "0.00"))
			lblOut_16.Text = CStr(Format(mIR(16), "0.00"))
			lblOut_18.Text = CStr(Format(dTotal, "0.00"))
			Call PassFail(lblPassFail_11, dTotal)

			'TENSION
			dTotal = mIR(24) + mIR(25) + mIR(26)
			lblOut_31.Visible = True
			lblOut_32.Text = CStr(Format(mIR(24), "0.00"))
			lblOut_34.Text = CStr(Format(mIR(25), "0.00"))
			lblOut_36.Text = CStr(Format(mIR(26), "0.00"))
			lblOut_38.Text = CStr(Format(dTotal, "0.00"))
			Call PassFail(lblPassFail_21, dTotal)

			'COMBINED TENSION + BENDING
			dTotal = mIR(34) + mIR(35) + mIR(36)
			lblOut_49.Visible = True
			lblOut_51.Text = CStr(Format(mIR(34), "0.00"))
			lblOut_53.Text = CStr(Format(mIR(35), "0.00"))
			lblOut_55.Text = CStr(Format(mIR(36), "0.00"))
			lblOut_57.Text = CStr(Format(dTotal, "0.00"))
			Call PassFail(lblPassFail_31, dTotal)

			' This is the AISC ASD rule: when the axial ratio fa/Fa is above 0.15, H1-1 and H1-2
			' apply, otherwise H1-3. mIR(14) holds that axial term.
			If (mIR(14) > 0.15) Then
				lblOut_19.Text = "(H1-1)"
				lblOut_39.Text = "(H1-1)"
				lblOut_50.Text = "(H1-1)"
			Else
				lblOut_19.Text = "(H1-3)"
				lblOut_39.Text = "(H1-3)"
				lblOut_50.Text = "(H1-3)"
			End If

			lblOut_21.Visible = True
			lblOut_23.Visible = True
			lblOut_25.Visible = True
			lblOut_27.Visible = True
			lblOut_41.Visible = True
			lblOut_43.Visible = True
			lblOut_45.Visible = True
			lblOut_52.Visible = True
			lblOut_54.Visible = True
			lblOut_56.Visible = True
			lblOut_60.Visible = True
			lblOut_62.Visible = True
			lblOut_64.Visible = True

			'X-subscript WL
			dTotal = mIR(11) + mIR(12) + mIR(13)
			lblOut_20.Text = CStr(Format(mIR(11), "0.00"))
			lblOut_22.Text = CStr(Format(mIR(12), "0.00"))
			lblOut_24.Text = CStr(Format(mIR(13), "0.00"))
			lblOut_26.Text = CStr(Format(dTotal, "0.00"))
			lblOut_27.Text = "(H1-2)"
			Call PassFail(lblPassFail_12, dTotal)

			'Y-subscript WL
			dTotal = mIR(21) + mIR(22) + mIR(23)
			lblOut_40.Text = CStr(Format(mIR(21), "0.00"))
			lblOut_42.Text = CStr(Format(mIR(22), "0.00"))
			lblOut_44.Text = CStr(Format(mIR(23), "0.00"))
			lblOut_46.Text = CStr(Format(dTotal, "0.00"))
			lblOut_47.Text = "(H1-2)"
			Call PassFail(lblPassFail_22, dTotal)

			'TENSION + BENDING
			dTotal = mIR(31) + mIR(32) + mIR(33)
			lblOut_58.Text = "(H1-2)"
			lblOut_59.Text = CStr(Format(mIR(31), "0.00"))
			lblOut_61.Text = CStr(Format(mIR(32), "0.00"))
			lblOut_63.Text = CStr(Format(mIR(33), "0.00"))
			lblOut_65.Text = CStr(Format(dTotal, "0.00"))
			Call PassFail(lblPassFail_32, dTotal)
		End If

		' mIR(50) is shown and given pass or fail in both branches.
		lblResults_0.Text = CStr(Format(mIR(50), "0.00"))
		Call PassFail(lblPassFail_0, mIR(50))
	End Sub

	Private Sub lstGrade_SelectedIndexChanged() Handles lstGrade.SelectedIndexChanged
		If Me.IsInitializing Then Exit Sub
		' Choosing a grade discards any user-set Fy, and RecalculateAll then calls SetFy to take
		' Fy from the grade.
		lblSetFy.Enabled = False
		mUserSetFy = False

		mGrade = lstGrade.Text
		lblGrade.Text = mGrade 'also displayed on the output screen


		RecalculateAll()
	End Sub

	Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
		If Me.IsInitializing Then Return
		'User input is canceled and replaced by a standard section
		mUserSection = False
		RecalculateAll()
	End Sub

	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		mnuFileExit_Click(mnuFileExit, New System.EventArgs())
	End Sub

	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Me.Close()
	End Sub

	Private Sub optUnits_CheckedChanged(ByVal index As Short)
		'- Sets the screen for US or UK units

		If Me.IsInitializing Then Exit Sub
		Select Case index
			Case 0
				mUnits = "US"
			Case 1
				' Any option other than 0 is handled as UK units.
				mUnits = "UK" ' or SI units, handled the same as UK
		End Select

		SetScreenForUnits()
		RecalculateAll()
	End Sub


	Private Sub Read_Input_File(ByRef fname As String, ByRef FileError As Boolean)
		'----- "Read_Input_File"
		' -REVISED  17 Mar 95 - Section property names changed to comply with AISC property names
		' --- Reads in the available properties file

		Dim InUnit As Short
		Dim i As Short, t As String, NumSect As Short


		' The SECTION PROPERTY FILE INPUT FORMAT:
		'        Variable = mSectID(i)
		'        Variable = mProp(i,2), mProp(i,3), Mprop(i,4), .......,mProp(i,14)
		'        FORMAT for variable mProp(i,j) is chosen so that either SI units
		'        (mm, kg/m, 10^6 mm^3, etc....) or US units (in, lb/in, in^3, etc...)
		'        may be used. No units are specified in the input file, but the
		'        program assumes input data has units consistent with Dim As Short Units.


		InUnit = FreeFile()
		FileOpen(InUnit, fname, OpenMode.Input)

		NumSect = 0
		' COUNT Section records for redimensioning arrays
		On Error Resume Next
		Do While Not EOF(InUnit)
Rd0:
			t = LineInput(InUnit)  'status prompt
			If Mid(t, 1, 1) = "*" Then Continue Do
			NumSect = NumSect + 1
		Loop
		On Error GoTo 0

		' The counting loop counts every non-comment line, so the upper bound is one less. For
		' example, three section lines give NumSect = 2 and arrays indexed 0 to 2.
		NumSect = NumSect - 1

		mSectID = New String(NumSect) {}
		' Properties are stored in columns 2 to 14 only. Columns 0 and 1 of each row are never
		' filled here.
		mProp = New Double(NumSect, 14) {}

		FileClose(InUnit)
		' Sequential input cannot seek back, so the file is closed and reopened to read it again
		' from the first line after counting.
		FileOpen(InUnit, fname, OpenMode.Input)

		' READ Sect_ID, Depth, Width, Gage, Thick ..... etc. into 1st
		' through 14th elements of mSectID(), mProp().
		i = 0
		Do
Rd1:
			t = LineInput(InUnit)  'status prompt

			If Mid(t, 1, 1) = "*" Then Continue Do 'skip commented input line

			' The record is fixed-column. The ID is in columns 1 to 16, and each following field
			' starts where the previous width ends (17+6=23, 23+6=29, and so on).
			mSectID(i) = Mid(t, 1, 16) 'a16

			' BLOCK ERROR
			mProp(i, 2) = Val(Mid(t, 17, 6)) 'f6.3 'd
			mProp(i, 3) = Val(Mid(t, 23, 6)) 'f6.3 'B
			mProp(i, 4) = Val(Mid(t, 29, 5)) 'f5.3 't
			'end of block error

			mProp(i, 5) = Val(Mid(t, 34, 5)) 'f5.3 'k
			mProp(i, 6) = Val(Mid(t, 39, 5)) 'f5.3
			mProp(i, 7) = Val(Mid(t, 44, 7)) 'e7.4 'A

			' BLOCK ERROR
			mProp(i, 8) = Val(Mid(t, 51, 7)) 'e7.4 'Ixx
			mProp(i, 9) = Val(Mid(t, 58, 6)) 'f6.3 'rx
			mProp(i, 10) = Val(Mid(t, 64, 6)) 'f6.3 'xbar
			mProp(i, 11) = Val(Mid(t, 70, 6)) 'f6.3 'ybar
			'end of block error

			mProp(i, 12) = Val(Mid(t, 76, 7)) 'e7.4 'Iy
			mProp(i, 13) = Val(Mid(t, 83, 7)) 'f7.4 'ry
			mProp(i, 14) = Val(Mid(t, 90, 7)) 'f7.4 'tanAZ

			i = i + 1
		Loop While Not EOF(InUnit)

		FileClose(InUnit)

		' LOAD section labels in list box
		lstSections.Items.Clear()
		For i = 0 To NumSect
			lstSections.Items.Insert(i, mSectID(i))
		Next i

		lstSections.SelectedIndex = 0
		' Setting SelectedIndex to the value it already holds raises no event, so the handler is
		' called directly to make sure mUserSection is reset.
		lstSections_SelectedIndexChanged(lstSections, New System.EventArgs()) 'for first time through
		lblSection.Text = mSectID(0)

		Call RecalculateAll()

	End Sub


	Private Sub RecalculateAll()

		' During Load, text and list events fire before the section data and defaults are ready,
		' so every recalculation is suppressed until mLoadingTheForm is cleared.
		If mLoadingTheForm Then
			Exit Sub
		End If

		If IsInitializing Then
			Return
		End If

		Dim CheckDataError As Boolean

		'clear the Output tab
		txtOut.Text = ""

		'clear the Error label
		Call DisplayError("CLEAR")

		'When using the custom user input data table, check that the section
		'dimensions are non-zero so as to not error out.
		If mUserSection = True Then
			' Val gives 0 for blank or non-numeric text, so an empty box counts as a missing
			' dimension.
			If (VB.Val(txtUserData_0.Text) = 0) Or (VB.Val(txtUserData_1.Text) = 0) Or (VB.Val(txtUserData_2.Text) = 0) Then
				DisplayError("Dimensions missing")
				CheckDataError = True
				VB.Beep()
				Exit Sub
			End If

			' The first dimension must be at least the second. Equal values pass.
			If VB.Val(txtUserData_0.Text) < VB.Val(txtUserData_1.Text) Then
				DisplayError("D < B")
				CheckDataError = True
				VB.Beep()
				Exit Sub
			End If
		End If

		Call SectionInputData() 'fills cAngle with data

		' The code checks will use the code or user supplied Fy
		If Not mUserSetFy Then Call SetFy()
		Me.lblShowFy.Text = CStr(mFy)

		' This runs after SetFy so the Fy that is validated is the one the code check will use.
		Call DataCheck(CheckDataError)
		If CheckDataError Then Exit Sub

		'- Set minimum lengths for compression members
		Call SetMinLengths()

		'- Call the calculations sub
		Call PerformCodeCheck()

		'- Convert Length units back to mm or in depending on US or UK/SI units.
		Select Case mUnits
			Case "US"


			Case "UK"
				Call mS.ConvertUnits("in_mm")
		End Select

		Call DisplaySectionProperties()

		txtOut.Text = txtOut.Text & mA.CalculationDetails

		' Exactly one of the WSD and LRFD flags is True after either setter, so only one result
		' layout is shown.
		If mCodeCheckToAISC_WSD Then
			Call DisplayCodeCheckResults()
		Else
			Call DisplayCodeCheckResultsLRFD()
		End If
	End Sub


	Private Sub DataCheck(ByRef DataError As Boolean)

		DataError = False

		Call DisplayError("clear")

		' Checks stop at the first failing value, so only one error message is shown at a time.
		If mFy <= 0 Then
			Call DisplayError("Fy <= zero")
			DataError = True
			Exit Sub
		End If

		If mCb <= 0 Then
			Call DisplayError("Cb <= zero")
			DataError = True
			Exit Sub
		End If

		If mCmu <= 0 Then
			Call DisplayError("Cmu <= zero")
			DataError = True
			Exit Sub
		End If

		If mCmv <= 0 Then
			Call DisplayError("Cmv <= zero")
			DataError = True
			Exit Sub
		End If

		' ASF is checked only for WSD, because the LRFD setter hides its input box.
		If mASF <= 0 Then
			If mCodeCheckToAISC_WSD Then
				Call DisplayError("Allowable stress factor <= zero")
				DataError = True
				Exit Sub
			Else 'leave blank
			End If
		End If

	End Sub

End Class
