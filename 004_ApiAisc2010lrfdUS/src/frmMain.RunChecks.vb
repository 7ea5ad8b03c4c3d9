' Clears the form's result displays, then runs a design check on the current section, mS. The
' shape decides which run object, mCrun, is built: shape "O" goes through RunAPI to a
' cApiLrfdRunUS, and every other shape goes through RunAISC to a cAisc2010Run. Because Option
' Strict is Off, the calls on mCrun are resolved at run time against whichever object it holds.
' SaveData writes the section and design inputs to a text file, one value per line in a fixed
' order, adds the file to the recently used list and shows its name in the title bar; picking that
' list entry reloads the file through RestoreData.
Option Strict Off
Option Explicit On

Imports System.IO
Imports ApiAisc2010lrfdUS.SectionPropertiesManagerClass

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Resets every result, ratio and pass/fail label on each call, so no earlier run's output
    ''' stays on screen; the shape-dependent steps that follow run only once the form has finished
    ''' loading.
    ''' </summary>
    Private Sub PassInputData()
        HaveInvalidData = False
        lblPass_Fail_0.Visible = False
        lblPass_Fail_1.Visible = False
        lblPass_Fail_2.Visible = False
        lblPass_Fail_3.Visible = False
        lblPass_Fail_4.Visible = False
        lblPass_Fail_5.Visible = False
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
        lbl_add_data_8.Text = ""
        ' While mLoadingForm is True, only the reset above happens: no run object is created and
        ' Registereduser is not set.
        If Not mLoadingForm Then
            fraSingleSymBendingC.Visible = False
            ' Only shape "O" hides the rolled/welded frame together with lblGeneral_8 and
            ' txtInput_3; every other shape shows them.
            Select Case (mS.Shape)
                Case "O"
                    fraRolledWelded.Visible = False
                    lblGeneral_8.Visible = False
                    txtInput_3.Visible = False
                Case Else
                    fraRolledWelded.Visible = True
                    lblGeneral_8.Visible = True
                    txtInput_3.Visible = True
            End Select

            ' Shape "O" enables the hydrostatic controls and shows the Cmx/Cmy inputs before
            ' calling RunAPI; any other shape disables and hides them and calls RunAISC.
            If mS.Shape = "O" Then
                fraHydrostatic.Enabled = True
                cmdHydroData.Enabled = True
                optHydro_0.Enabled = True
                optHydro_1.Enabled = True
                lblCmx.Visible = True
                lblCmy.Visible = True
                txtInput_1.Visible = True
                txtInput_2.Visible = True
                Me.RunAPI()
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
                Me.RunAISC()
            End If

            ' This runs after either branch has replaced mCrun, so the flag goes onto the run
            ' object just created rather than onto an earlier one.
            mCrun.Registereduser = mRegisteredUser
        End If
    End Sub

    ''' <summary>
    ''' Creates a new run object each time, so no setting carries over from a previous run.
    ''' </summary>
    Private Sub RunAPI()
        mCrun = New cApiLrfdRunUS

        ' give the data to the run object
        With mCrun
            .UseAPIforCHS = mTubularsToAPI
            ' The hydrostatic, wave and ring values are copied only when the shape is "O" and
            ' mTubularsToAPI is True; in any other case these properties stay as the new object
            ' sets them.
            If mS.Shape = "O" And mTubularsToAPI Then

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

        ' The arguments are positional, so their order must match InputData's parameter list.
        ' Unlike RunAISC, this call passes no mDesignMethod.
        mCrun.InputData(mS, _
                        mIsUserFy, _
                        mFy, _
                        mGrade, _
                        mCb, _
                        mCmx, _
                        mCmy, _
                        mIPmoment, _
                        mLb, _
                        mLcolx, _
                        mLcoly, _
                        mPu, _
                        mMux, _
                        mMuy, _
                        mVuy, _
                        mLoadUnits, _
                        mSteelThicknessCode)

    End Sub
    Private Sub RunAISC()
        ' A rolled section is marked not fabricated; any other choice marks mS as fabricated
        ' before it is handed to InputData.
        If mIsRolled = True Then
            mS.Fabricated = False
        Else
            mS.Fabricated = True
        End If

        mCrun = New cAisc2010Run

        ' give the LRFD  and ASD factors to the run object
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

        ' Same argument order as in RunAPI, with mDesignMethod added just before
        ' mSteelThicknessCode.
        mCrun.InputData(mS, _
                        mIsUserFy, _
                        mFy, _
                        mGrade, _
                        mCb, _
                        mCmx, _
                        mCmy, _
                        mIPmoment, _
                        mLb, _
                        mLcolx, _
                        mLcoly, _
                        mPu, _
                        mMux, _
                        mMuy, _
                        mVuy, _
                        mLoadUnits, _
                        mDesignMethod, _
                        mSteelThicknessCode)

    End Sub

    ''' <summary>
    ''' Writes one value per line in a fixed order: a header line, the section fields, the design
    ''' inputs and then a final "1.0". Any code that reads these files must read them back in
    ''' exactly this order.
    ''' </summary>
    Private Sub SaveData(ByVal fname As String)
        Dim fnum As Short

        ' FreeFile returns a file number not yet in use, and OpenMode.Output creates the file or
        ' overwrites an existing one.
        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Output)

        ' print the name of the code we used for this data
        PrintLine(fnum, "AISC 360 " & mDesignMethod)

        ' print the section data
        With mS
            PrintLine(fnum, .UserDescription)
            PrintLine(fnum, .ID)
            PrintLine(fnum, .Shape)
            PrintLine(fnum, .Depth)
            PrintLine(fnum, .Bflange1)
            PrintLine(fnum, .Bflange2)
            PrintLine(fnum, .Tflange1)
            PrintLine(fnum, .Tflange2)
            PrintLine(fnum, .tweb)
            PrintLine(fnum, .Area)
            PrintLine(fnum, .Ixx)
            PrintLine(fnum, .Iyy)
            PrintLine(fnum, .Zmajor)
            PrintLine(fnum, .Zminor)
            PrintLine(fnum, .Smajor)
            PrintLine(fnum, .Sminor)
            PrintLine(fnum, .Jtorsion)
            PrintLine(fnum, .Iwarping)
            PrintLine(fnum, .WebStiffenerCentres)
            PrintLine(fnum, .rsc_y)
            PrintLine(fnum, .Fabricated)
        End With

        ' The design inputs follow the section block. mDesignMethod appears here and also in the
        ' header line.
        PrintLine(fnum, mFy)
        PrintLine(fnum, mCb)
        PrintLine(fnum, mCmx)
        PrintLine(fnum, mCmy)
        PrintLine(fnum, mLb)
        PrintLine(fnum, mLcolx)
        PrintLine(fnum, mLcoly)
        PrintLine(fnum, mPu)
        PrintLine(fnum, mMux)
        PrintLine(fnum, mMuy)
        PrintLine(fnum, mVuy)
        PrintLine(fnum, mLoadUnits)
        PrintLine(fnum, mDesignMethod)
        PrintLine(fnum, mSteelThicknessCode)
        ' The constant "1.0" is always written as the file's last line.
        PrintLine(fnum, "1.0")

        ' The file is closed before its name goes into the recently used list, so the record on
        ' disk is complete by then.
        FileClose(fnum)

        m_MruList.Add(fname)

        ' display the file name is the form's title
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
    End Sub

    ''' <summary>
    ''' Choosing an entry from the recently used list always reloads it, even if that file is
    ''' already open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Open this file in spite of whether it has
        ' already been opened.
        RestoreData(file_name)
    End Sub

End Class
