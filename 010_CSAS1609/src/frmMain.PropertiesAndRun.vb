' Holds the form's state and runs the CSA S16-09 beam check from it. Setters for the section, the
' omega factors and the moments write formatted values into the input boxes; the section and omega
' setters also call PassInputData. PassInputData clears every result label and, once loading is
' over, calls RunS16_09, which hands all stored fields to a new run object. Load performs the
' security check, sets defaults and restores saved choices. FormClosing returns the licence,
' FormClosed saves settings, and SaveData writes a fixed line layout that RestoreData reads back
' when a recent file is chosen.
Option Strict Off
Option Explicit On

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	'===========================================================================
	' Purpose: frmMain sets up the user interface and calculates and verifies a beam designs and sections
	'
	' CSA S16-09 units
	'
	' UK - units -  kN, m, MPa, 
	' SI - units -  N, mm, MPa,
	'===========================================================================
	Public WithEvents cmdViewSection As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label

	''' <summary>
	''' Its OpenFile event is handled at the end of this file by reloading the chosen file.
	''' </summary>
	Private WithEvents m_MruList As cMruList 'Most recently used files

	Public WriteOnly Property HaveInvalidData() As Boolean
		Set(ByVal Value As Boolean)
			' The local is always True, so Case InputIsInvalid matches True: True disables the
			' print menu and False enables it.
			Dim InputIsInvalid As Boolean = True

			Select Case Value
				Case False
					Me.mnuprintM.Enabled = True
				Case InputIsInvalid
					Me.mnuprintM.Enabled = False
			End Select
		End Set
	End Property

	Public ReadOnly Property HomeDirectory() As String
		Get
			HomeDirectory = mAppHomeDirectory
		End Get
	End Property

	Public ReadOnly Property AppVersionDate() As String
		Get
			AppVersionDate = mAppVersionDate
		End Get
	End Property

	Public ReadOnly Property AppVersion() As String
		Get
			AppVersion = mAppVersion
		End Get
	End Property

	Public ReadOnly Property AppName() As String
		Get
			AppName = mAppName
		End Get
	End Property

	Public Property RegisteredUser() As String
		Get
			RegisteredUser = mRegisteredUser
		End Get
		Set(ByVal Value As String)
			mRegisteredUser = Value
		End Set
	End Property

	Public ReadOnly Property AppHelpFile() As String
		Get
			AppHelpFile = mAppHelpFileName
		End Get
	End Property

	''' <summary>
	''' The value is rounded to two decimals and its sign is dropped. For example, -12.3 formats to
	''' "-12.30", which converts back to -12.3 and is shown as "12.3".
	''' </summary>
	Public WriteOnly Property MomentMajor() As Double
		Set(ByVal Value As Double)
			'Moment is set in strong axis direction 
			txtInput_8.Text = CStr(Math.Abs(CDbl(Format(Value, "#0.00"))))
		End Set
	End Property

	Public WriteOnly Property MomentMinor() As Double
		Set(ByVal Value As Double)
			'Moment is set in weak axis direction
			txtInput_9.Text = CStr(Math.Abs(CDbl(Format(Value, "#0.00"))))
		End Set
	End Property

	''' <summary>
	''' Assigning a section clears the results and reruns the check, unless the form is still
	''' loading.
	''' </summary>
	Public Property SectionObject() As cSectionProperties
		Get
			SectionObject = mS
		End Get
		Set(ByVal Value As cSectionProperties)
			mS = Value
			Call PassInputData()
		End Set
	End Property

	Public WriteOnly Property UserSectionCancelled() As Boolean
		Set(ByVal Value As Boolean)
			mUserSectionCancelled = Value
		End Set
	End Property

	Public WriteOnly Property Omega1x() As Double
		Set(ByVal Value As Double)
			' The value is narrowed to Single, shown with two decimals, and then the check is
			' rerun.
			mOmega1x = CSng(Value)
			txtInput_0.Text = Format(mOmega1x, "0.00")
			Call PassInputData()
		End Set
	End Property

	Public WriteOnly Property Omega1y() As Double
		Set(ByVal Value As Double)
			mOmega1y = CSng(Value)
			txtInput_1.Text = Format(mOmega1y, "0.00")
			Call PassInputData()
		End Set
	End Property

	Public WriteOnly Property Omega2() As Double
		Set(ByVal Value As Double)
			mOmega2 = CSng(Value)
			txtInput_2.Text = Format(mOmega2, "0.00")
			Call PassInputData()
		End Set
	End Property

	'Code check related:
	Public ReadOnly Property CodeCheckObject() As Object
		Get
			' Each run replaces this with a new instance, so a reference taken earlier keeps the
			' old run's results.
			CodeCheckObject = mCrun
		End Get
	End Property

	Public ReadOnly Property BeamLb() As Single
		Get
			' The stored length is narrowed to Single for callers.
			BeamLb = CSng(mLb)
		End Get
	End Property

	Public ReadOnly Property BeamLcolMajor() As Single
		Get
			BeamLcolMajor = CSng(mLcolx)
		End Get
	End Property

	Public ReadOnly Property BeamLcolMinor() As Single
		Get
			BeamLcolMinor = CSng(mLcoly)
		End Get
	End Property

	Public Property Fyield() As Double
		Get
			Fyield = mFy
		End Get
		Set(ByVal Value As Double)
			mFy = Value
		End Set
	End Property

	Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The licence is handled only when Load found a licence data file, because that is the
		' only time Load stores mClient.
		If System.IO.File.Exists(mLicenceDataFileName) Then
			Try
				If mClient IsNot Nothing Then
					'Return the licence
					mClient.Unregister()
				Else
					'Do not return the licence
				End If
			Catch ex As Exception
				' After the message, End terminates the application at once.
				MessageBox.Show("FormClosing event. Exception: " + ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End
			End Try
		End If
	End Sub

	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim idx As Short
		Dim TestOff As Boolean = False
		Dim s1 As String
		Dim mSecChk As New UserData_NET.SecurityCheck

		mLoadingForm = True

		TestOff = False
		Dim mSteel As cSteelYield
		Dim s As Boolean
		' TestOff is always False here, so the security check always runs.
		If TestOff Then
			mRegisteredUser = "BelsaFen"
		Else
			s = False
			modSecurityCheck.SecurityCheck(s)
			' A failed check ends the application before any other set-up happens.
			If s = False Then
				End
			Else
				mRegisteredUser = modSecurityCheck.RegisteredUser

				If System.IO.File.Exists(modSecurityCheck.LicenceDataFileName) Then
					mClient = modSecurityCheck.Client
					mLicenceDataFileName = modSecurityCheck.LicenceDataFileName
				End If
			End If
		End If

		' Runs after the security step, so it gets the user name set there.
		RecordUse("CSA_S16_09", mRegisteredUser)


		mAppName = My.Application.Info.ProductName
		' Joins the four assembly version parts with dots, for example 1.2.3.4.
		mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
		mAppVersionDate = My.Application.Info.Description

		' The help file is expected beside the executable.
		mAppHelpFileName = My.Application.Info.DirectoryPath & "\CSAS1609.chm"


		mHelpAboutMessage = ""

		mCaption = "CSA S16-09  capacity loads and code check."
		Me.Text = mCaption


		m_MruList = New cMruList("CSA_S16_09", "frmMainMRU", mnuFileM, 5)

		'The following units are independent of the system of units
		lbl_w1x.Text = "ω1x"
		lbl_w1y.Text = "ω1y"
		lbl_w2.Text = "ω2"
		cmdGetOmega.Text = "Get ω"

		'Initialize  values that are common to all beam types. Unit independent
		'Section and steel grade are set almost independently

		' Set initial units to UK
		mLoadUnits = "UK"

		' Runs after mLoadUnits is set to "UK", so labels are laid out for kN and m.
		Call SetScreenForUnits()


		' Grades, Yield...set-up
		mGrade = CStr(43)
		mFy = 1

		'w1x,w1y,w2, are always set to one
		mOmega1x = 1
		mOmega1y = 1
		mOmega2 = 1

		mIsRolled = True
		mIsWelded = False
		mMfx = 0
		mIsBraced = True 'fixes bug that if application started first time mIsBraced = Value (False) not initialized

		'k factors
		mLcol_Kx = 1
		mLcol_Ky = 1

		txtInput_0.Text = Format(mOmega1x, "0.00")
		txtInput_1.Text = Format(mOmega1y, "0.00")
		txtInput_2.Text = Format(mOmega2, "0.00")



		' Set k factors
		txtCol_Kx.Text = Format(mLcol_Kx, "0.00")
		txtCol_Ky.Text = Format(mLcol_Ky, "0.00")


		mSteel = New cSteelYield
		'Initialise the steel grades. Load Web,flange yield, code centric data
		mSteel.LoadListBoxSteelCodes(lstSteel, False)

		'Note SelectedIndex is zero based
		idx = CShort(Val(GetSetting("CSA_S16_09", "SteelCode", "idx", "0")))
		If idx < 0 Then idx = 0
		lstSteel.SelectedIndex = idx
		lstSteelGrade.SelectedIndex = 0

		'Initialise Section properties stuff.
		LoadSectionFiles((Combo_sect))

		s1 = GetSetting("CSA_S16_09", "Sectionfile", "datafile", "American")
		' A user data file is never reopened automatically; the American file is used instead.
		If s1 = "Your data file" Then s1 = "American"
		Combo_sect.Text = s1

		' Cleared before the first section is selected, so any PassInputData call from then on can
		' reach RunS16_09.
		mLoadingForm = False
		lstSections.SelectedIndex = 0
	End Sub

	Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim units As Short

		' Units are stored as 0 when optUnits_0 is checked and 1 otherwise.
		If optUnits_0.Checked Then
			units = 0
		Else
			units = 1
		End If

		SaveSetting("CSA_S16_09", "Units", "idx", CStr(units))
		SaveSetting("CSA_S16_09", "SteelCode", "idx", CStr(lstSteel.SelectedIndex))
		SaveSetting("CSA_S16_09", "Sectionfile", "datafile", Combo_sect.Text)
	End Sub

	Private Sub PassInputData()
		' Resetting the flag re-enables the print menu before the new results are produced.
		HaveInvalidData = False
		lblPass_Fail_0.Visible = False
		lblPass_Fail_1.Visible = False
		lblPass_Fail_2.Visible = False
		lblPass_Fail_3.Visible = False
		lblPass_Fail_4.Visible = False
		lblPass_Fail_5.Visible = False


		'Clear output fields
		lbl_res_1.Text = ""
		lbl_res_2.Text = ""
		lbl_res_3.Text = ""
		lbl_res_4.Text = ""
		lbl_res_5.Text = ""
		lbl_res_6.Text = ""
		lbl_res_7.Text = ""
		lbl_res_8.Text = ""
		lbl_res_9.Text = ""
		lbl_res_10.Text = ""
		lbl_res_11.Text = ""
		lbl_res_12.Text = ""
		lbl_res_13.Text = ""
		lbl_res_14.Text = ""

		'code_check_labels
		lblCodeCheck_0.Text = ""
		lblCodeCheck_1.Text = ""
		lblCodeCheck_2.Text = ""
		lblCodeCheck_3.Text = ""
		lblCodeCheck_4.Text = ""
		lblCodeCheck_5.Text = ""
		lblCodeCheck_6.Text = ""
		lblCodeCheck_7.Text = ""
		lblCodeCheck_8.Text = ""
		lblCodeCheck_9.Text = ""
		lblCodeCheck_10.Text = ""
		lblCodeCheck_11.Text = ""
		lblCodeCheck_12.Text = ""
		lblCodeCheck_13.Text = ""
		lblCodeCheck_14.Text = ""
		lblCodeCheck_15.Text = ""
		lblCodeCheck_16.Text = ""
		lblCodeCheck_17.Text = ""
		lblCodeCheck_18.Text = ""
		lblCodeCheck_19.Text = ""
		lblCodeCheck_20.Text = ""
		lblCodeCheck_21.Text = ""
		lblCodeCheck_22.Text = ""
		lblCodeCheck_23.Text = ""
		lblCodeCheck_24.Text = ""

		lblShear_0.Text = ""
		lblShear_1.Text = ""
		lblShear_2.Text = ""
		lblShear_3.Text = ""

		lblMemberStresses_0.Text = ""
		lblMemberStresses_1.Text = ""
		lblMemberStresses_2.Text = ""
		lblMemberStresses_3.Text = ""
		lblMemberStresses_4.Text = ""


		' While loading, only the clearing happens, so no check runs on fields that are not yet
		' initialised.
		If mLoadingForm = True Then Exit Sub

		Call RunS16_09()
	End Sub

	Private Sub RunS16_09()
		' mS must already be set, because its Fabricated flag is derived here: rolled gives False
		' and anything else gives True.
		If (mIsRolled = True) Then
			mS.Fabricated = False
		Else
			mS.Fabricated = True
		End If

		' A fresh run object is built on every call, and lengths are narrowed to Single when
		' passed in.
		mCrun = New cCSA_S16_09Run
		mCrun.RegisteredUser = mRegisteredUser

		mCrun.InputData(mS, mIsUserFy, CSng(mFy), mGrade, mOmega1x, mOmega1y, mOmega2, mIsBraced, CSng(mLb), CSng(mLcolx), CSng(mLcoly), CSng(mLcolz), mLcol_Kx, mLcol_Ky, mCf, mMfx, mMfy, mVf, mLoadUnits, mSteelThicknessCode)
	End Sub

	''' <summary>
	''' Output mode overwrites the file. Layout: a "CSA_S16" header, then 21 section lines, then 16
	''' input lines, 38 lines in all. This order must match what RestoreData reads.
	''' </summary>
	Private Sub SaveData(ByVal fname As String)
		Dim ic As Short
		ic = FreeFile()
		FileOpen(ic, fname, OpenMode.Output)
		PrintLine(ic, "CSA_S16")

		With mS
			PrintLine(ic, .UserDescription)
			' ID reads back the description, so the section type goes in its place.
			PrintLine(ic, .Descriptor)
			PrintLine(ic, .Shape)
			PrintLine(ic, .Depth)
			PrintLine(ic, .Bflange1)
			PrintLine(ic, .Bflange2)
			PrintLine(ic, .Tflange1)
			PrintLine(ic, .Tflange2)
			PrintLine(ic, .tweb)
			PrintLine(ic, .Area)
			PrintLine(ic, .Ixx)
			PrintLine(ic, .Iyy)
			PrintLine(ic, .Zmajor)
			PrintLine(ic, .Zminor)
			PrintLine(ic, .Smajor)
			PrintLine(ic, .Sminor)
			PrintLine(ic, .Jtorsion)
			PrintLine(ic, .Iwarping)
			PrintLine(ic, .WebStiffenerCentres)
			PrintLine(ic, .AISCtorsion_Eo)
			PrintLine(ic, .Fabricated)
		End With

		' Only the yield is written with fixed decimals, for example 350 becomes "350.00". The
		' other values use default formatting.
		PrintLine(ic, mFy.ToString("0.00"))
		PrintLine(ic, mOmega1x)
		PrintLine(ic, mOmega1y)
		PrintLine(ic, mOmega2)
		PrintLine(ic, mLb)
		PrintLine(ic, mLcol_Kx)
		PrintLine(ic, mLcolx)
		PrintLine(ic, mLcol_Ky)
		PrintLine(ic, mLcoly)
		PrintLine(ic, mLcolz)


		PrintLine(ic, mCf)
		PrintLine(ic, mMfx)
		PrintLine(ic, mMfy)
		PrintLine(ic, mVf)
		' The units string goes in the file so the numbers above can be read in the right system.
		PrintLine(ic, mLoadUnits)
		PrintLine(ic, mSteelThicknessCode)

		FileClose(ic)
	End Sub

	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		' A file picked from the recent list is reloaded through the same reader that pairs with
		' SaveData.
		Call RestoreData(file_name)
	End Sub

End Class
