' Responds to the choice of steel standard, clears the results display and sends the current
' section to one of two check engines. PassInputData resets every result label and sets up the
' input controls for the section shape. It then calls RunAPI for shape "O" or RunAISC for any
' other shape, and each of these replaces mCrun with a new run object. SaveData writes the
' section, material and load values to a text file one value per line and adds the path to the
' recent-files list. Opening an entry from that list passes its path to RestoreData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Math
Imports UserData_NET

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub lstSteel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteel.SelectedIndexChanged
		
		' Skips reloading the grade list while the form is still being set up.
		If IsInitialising Then Exit Sub
		
		Dim br As New cSteelYield
		' Index 0 selects the "US" code with AISC grades, 1 selects "EN" with EN 10025 grades and
		' 2 selects "BS" with BS 5950 grades; any other index leaves the code and the list as they
		' were.
		Select Case lstSteel.SelectedIndex
			Case 0
				mSteelThicknessCode = "US"
				br.LoadListBoxAISC(lstSteelGrade)
			Case 1
				mSteelThicknessCode = "EN"
				br.LoadListBoxEN10025(lstSteelGrade)
			Case 2
				mSteelThicknessCode = "BS"
				br.LoadListBoxBS5950_2000(lstSteelGrade)
		End Select
		' Resets the grade choice to the first entry of the list just loaded.
		lstSteelGrade.SelectedIndex = 0
		
	End Sub
	
	Private Sub PassInputData()
		
		' While the form loads, no check runs and the existing mCrun is left as it is.
		If mLoadingForm Then Exit Sub
		
		fraSingleSymBendingC.Visible = False
		
		HaveInvalidData = False
		lblPass_Fail_0.Visible = False
		lblPass_Fail_1.Visible = False
		lblPass_Fail_2.Visible = False
		lblPass_Fail_3.Visible = False
		lblPass_Fail_4.Visible = False
		lblPass_Fail_5.Visible = False
		
		' Results from the previous run are blanked so that nothing stale stays on screen if the
		' new run leaves a field empty.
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
		
		lblPhiOmega_0.Text = ""
		lblPhiOmega_1.Text = ""
		lblPhiOmega_2.Text = ""
		lblPhiOmega_3.Text = ""
		lblPhiOmega_4.Text = ""
		
		lblMemberStresses_0.Text = ""
		lblMemberStresses_1.Text = ""
		lblMemberStresses_2.Text = ""
		lblMemberStresses_3.Text = ""
		lblMemberStresses_4.Text = ""
		lblMemberStresses_5.Text = ""
		
		lblYieldRatioShear.Text = ""
		lblYieldRatioMax.Text = ""
		lblYieldRatioMin.Text = ""
		
		lblStressRatio1.Visible = False
		lblStressRatio2.Visible = False
		lblStressRatio3.Visible = False
		
		lbl_add_data_1.Text = ""
		lbl_add_data_2.Text = ""
		lbl_add_data_3.Text = ""
		lbl_add_data_4.Text = ""
		lbl_add_data_5.Text = ""
		lbl_add_data_6.Text = ""
		lbl_add_data_7.Text = ""
		
		' Shape "O" enables the hydrostatic controls and hides txtInput_3 with its label; every
		' other shape does the reverse.
		If mS.Shape = "O" Then
			fraHydrostatic.Enabled = True
			cmdHydroData.Enabled = True
			optHydro_0.Enabled = True
			optHydro_1.Enabled = True
			lblGen_8.Visible = False
			txtInput_3.Visible = False
		Else
			fraHydrostatic.Enabled = False
			cmdHydroData.Enabled = False
			optHydro_0.Enabled = False
			optHydro_1.Enabled = False
			lblGen_8.Visible = True
			txtInput_3.Visible = True
		End If
		
		Select Case mS.Shape
			Case "O"
				fraRolledWelded.Visible = False
				fraInPlaneMoment.Visible = False
			Case Else
				fraRolledWelded.Visible = True
				fraInPlaneMoment.Visible = True
		End Select
		
		' Shape "O" also shows the Cmx and Cmy inputs and takes the API route; other shapes hide
		' those inputs and take the AISC route.
		If mS.Shape = "O" Then
			
			fraHydrostatic.Enabled = True
			cmdHydroData.Enabled = True
			optHydro_0.Enabled = True
			optHydro_1.Enabled = True
			
			lblCmx.Visible = True
			lblCmy.Visible = True
			txtInput_1.Visible = True
			txtInput_2.Visible = True
			
			RunAPI()
			
		Else
			
			fraHydrostatic.Enabled = False
			cmdHydroData.Enabled = False
			optHydro_0.Enabled = False
			optHydro_1.Enabled = False
			
			lblCmx.Visible = False
			lblCmy.Visible = False
			txtInput_1.Visible = False
			txtInput_2.Visible = False
			
			If mS.IsSingleSymmetricI Then
				fraSingleSymBendingC.Visible = True
				If optBendingFlange_0.Checked Then
					mS.CompressionFlangeIs = 1
				Else
					mS.CompressionFlangeIs = 2
				End If
			Else
				fraSingleSymBendingC.Visible = False
			End If
			
			RunAISC()
			
		End If
		
		' Set after the run because RunAPI and RunAISC both assign a new object to mCrun, so
		' setting it earlier would be lost.
		mCrun.registereduser = mRegisteredUser
		
	End Sub
	
	Private Sub RunAPI()
		
		' A fresh object on every run, so no settings carry over from the previous check.
		mCrun = New cApiWsdRunUS
		
		With mCrun
			.UseAPIforCHS = mTubularsToAPI
			' Hydrostatic and ring settings are passed only for shape "O" with mTubularsToAPI set;
			' otherwise the new object keeps its own values.
			If mS.Shape = "O" And mTubularsToAPI = True Then
				.HydroDataLoaded = mHaveHydroData
				.ApplyAPIhydrostatic = mApplyAPIhydro
				.WaveLength = mWaveL
				.WaveHeight = mWaveH
				.StillWaterDepth = mSWD
				.MemberDepth = mMemberDepth
				.RingSpacing = mRingSpacing
				.RingType = mRingType
				.RingWebT = mRingtw
				.RingWebD = mRingWebD
				.RingFlangeT = mRingTf
				.RingFlangeB = mRingBf
				.AddHydrostaticEndForce = mAddHydroEndForce
			End If
		End With
		
		
		With mCrun
			' InputData is called last, after the properties are set; it takes mAllowSF in the
			' position where the AISC run takes mIPmoment.
			.InputData(mS, mIsUserFy, mFy, mGrade, mCb, mCmx, mCmy, mAllowSF, mLb, mLcolx, mLcoly, mPax, mMx, mMy, mVy, mLoadUnits, mSteelThicknessCode)
			
		End With
		
	End Sub
	
	Private Sub RunAISC()
		
		' mIsRolled maps inversely to Fabricated: a rolled section is not fabricated.
		If mIsRolled Then
			mS.Fabricated = False
		Else
			mS.Fabricated = True
		End If
		
		
		mCrun = New cAisc2010Run
		
		' Phi and Omega factors are set before InputData so the run has them when it starts.
		With mCrun
			.PhiAISC_t = mPhi_t
			.PhiAISC_c = mPhi_c
			.PhiAISC_b = mPhi_b
			.PhiAISC_v = mPhi_v
			
			.Omega_t = mOmega_t
			.Omega_c = mOmega_c
			.Omega_b = mOmega_b
			.Omega_v = mOmega_v
		End With
		
		With mCrun
			' The design method is passed as the literal "ASD", not as mDesignMethod.
			.InputData(mS, mIsUserFy, mFy, mGrade, mCb, mCmx, mCmy, mIPmoment, mLb, mLcolx, mLcoly, mPax, mMx, mMy, mVy, mLoadUnits, "ASD", mSteelThicknessCode)
		End With
		
		
	End Sub
	
	Private Sub SaveData(ByVal fname As String)
		
		Dim ff As Short
		' FreeFile supplies an unused file number, and Output mode overwrites any existing file.
		ff = FreeFile()
		FileOpen(ff, fname, OpenMode.Output)
		
		' A header line carrying the design method comes first, then one value per line in the
		' fixed order below.
		PrintLine(ff, "AISC 360 " & mDesignMethod)
		
		With mS
			PrintLine(ff, .UserDescription)
			PrintLine(ff, .ID)
			PrintLine(ff, .Shape)
			PrintLine(ff, .Depth)
			PrintLine(ff, .Bflange1)
			PrintLine(ff, .Bflange2)
			PrintLine(ff, .Tflange1)
			PrintLine(ff, .Tflange2)
			PrintLine(ff, .tweb)
			PrintLine(ff, .Area)
			PrintLine(ff, .Ixx)
			PrintLine(ff, .Iyy)
			PrintLine(ff, .Zmajor)
			PrintLine(ff, .Zminor)
			PrintLine(ff, .Smajor)
			PrintLine(ff, .Sminor)
			PrintLine(ff, .Jtorsion)
			PrintLine(ff, .Iwarping)
			PrintLine(ff, .WebStiffenerCentres)
			PrintLine(ff, .rsc_y)
			
			
			PrintLine(ff, .Fabricated)
		End With
		
		
		PrintLine(ff, mFy)
		PrintLine(ff, mCb)
		PrintLine(ff, mCmx)
		PrintLine(ff, mCmy)
		PrintLine(ff, mLb)
		PrintLine(ff, mLcolx)
		PrintLine(ff, mLcoly)
		PrintLine(ff, mPax)
		PrintLine(ff, mMx)
		PrintLine(ff, mMy)
		PrintLine(ff, mVy)
		PrintLine(ff, mLoadUnits)
		PrintLine(ff, mDesignMethod)
		PrintLine(ff, mSteelThicknessCode)
		PrintLine(ff, mAllowSF)
		
		' The file is closed before the path is added to the recent-files list and the file name
		' is shown in the title.
		FileClose(ff)
		Call m_MruList.Add(fname)
		
		Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
		
	End Sub
	
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		' Choosing a recent file reloads it through RestoreData.
		RestoreData(file_name)
	End Sub
End Class
