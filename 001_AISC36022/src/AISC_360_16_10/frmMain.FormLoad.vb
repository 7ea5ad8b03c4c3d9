Option Explicit On

Imports LORVARA.CodeSectionDB
Imports LORVARA.MruList
Imports LORVARA.General1

Namespace AISC_360_16_10
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'This form is the main form for the AISC_360 program.

    Private Sub RestoreData(ByVal fname As String)

        Dim fno As Short
        Dim line As String
        Dim S As New LORVARA.CodeSectionDB.cSectionProperties

        fno = FreeFile()
        FileOpen(fno, fname, OpenMode.Input)
        line = LineInput(fno)
        If InStr(line, mDesignMethod) <= 0 Then
            Dim Msg As String
            Msg = "This AISC 360 is to " & mDesignMethod & "." & vbCrLf
            Msg = Msg & "The data file is to " & line.ToString.Substring(9, line.Length - 9) & vbCrLf
            Msg &= "Do you wish to continue?" & vbCrLf
            Dim Result As DialogResult = MessageBox.Show(Msg, "DATA WARNING", MessageBoxButtons.YesNo)
            If Result = DialogResult.No Then
                Dim f(0) As Integer
                f(0) = fno
                FileClose(f)
                Exit Sub
            End If
        End If

        With S
            .UserDescription = LineInput(fno).Trim
            .ID = LineInput(fno).Trim
            .Shape = LineInput(fno).Trim
            .Depth = LineInput(fno).Trim
            .Bflange1 = LineInput(fno).Trim
            .Bflange2 = LineInput(fno).Trim
            .Tflange1 = LineInput(fno).Trim
            .Tflange2 = LineInput(fno).Trim
            .tweb = LineInput(fno).Trim
        End With
        S.SetDimensionsByShape(S.Shape, S.Depth, S.Bflange1, S.Tflange1, S.Bflange2, S.Tflange2, S.tweb)
        With S
            .Area = LineInput(fno).Trim
            .Ixx = LineInput(fno).Trim
            .Iyy = LineInput(fno).Trim
            .Zmajor = LineInput(fno).Trim
            .Zminor = LineInput(fno).Trim
            .Smajor = LineInput(fno).Trim
            .Sminor = LineInput(fno).Trim
            .Jtorsion = LineInput(fno).Trim
            .Iwarping = LineInput(fno).Trim
            .WebStiffenerCentres = LineInput(fno).Trim
            .AISCtorsion_Eo = LineInput(fno).Trim
            .Fabricated = LineInput(fno).Trim
        End With

        mFy = LineInput(fno).Trim
        mCb = LineInput(fno).Trim
        mCmx = LineInput(fno).Trim
        mCmy = LineInput(fno).Trim
        mLb = LineInput(fno).Trim
        mLcolx = LineInput(fno).Trim
        mLcoly = LineInput(fno).Trim

        mPu = LineInput(fno).Trim
        mMux = LineInput(fno).Trim
        mMuy = LineInput(fno).Trim
        mVuy = LineInput(fno).Trim
        mLoadUnits = LineInput(fno).Trim
        mDesignMethod = LineInput(fno).Trim
        mSteelThicknessCode = LineInput(fno).Trim
        ' The model version line, then Lc.z, Mrz and G5 Lv, which files saved before they were
        ' kept do not hold.
        If Not EOF(fno) Then LineInput(fno)
        If Not EOF(fno) Then
            mLcolz = LineInput(fno).Trim
            mMuz = LineInput(fno).Trim
            mG5_Lv = LineInput(fno).Trim
        End If
        Dim f1(0) As Integer
        f1(0) = fno
        FileClose(f1)

        m_MruList.Add(fname)
        ' Name of the file in the caption bar. 
        Text = CStr(mTitle) & "   File: " & System.IO.Path.GetFileName(fname)


        'Add rx and ry
        With S
            .rxx = Math.Sqrt(.Ixx / .Area)
            .ryy = Math.Sqrt(.Iyy / .Area)
        End With


        If mLoadUnits = "US" Then
            S.Units = "inch"
            optUnits_0.Checked = True
        Else
            S.Units = "mm"
            optUnits_1.Checked = True
        End If
        mS = S.CopySection
        mIsUserFy = True

        If mS.Fabricated Then optManufacture_1.Checked = True Else optManufacture_0.Checked = True

        ' load screen
        txtInput_0.Text = mCb
        txtInput_1.Text = mCmx
        txtInput_2.Text = mCmy
        ' US lengths and moments are held in inches and kip-in but typed in feet and kip-ft.
        Dim cvShow As Single = If(mLoadUnits = "US", 12, 1)
        txtInput_3.Text = mLb / cvShow
        txtInput_4.Text = mLcolx / cvShow
        txtInput_5.Text = mLcoly / cvShow


        txtInput_7.Text = mPu
        txtInput_8.Text = mMux / cvShow
        txtInput_9.Text = mMuy / cvShow
        txtInput_10.Text = mVuy
        txt_KzL.Text = mLcolz / cvShow
        txtMz_Torsion.Text = mMuz / cvShow
        txtG5_Lv.Text = mG5_Lv

        Call PassInputData()
    End Sub

    Private Sub InputTextChanged(ByVal Index As Short)
        If IsInitialising Then Exit Sub
        Select Case Index
            Case 0 : mCb = Val(txtInput_0.Text)
            Case 1 : mCmx = Val(txtInput_1.Text)
            Case 2 : mCmy = Val(txtInput_2.Text)
            Case 3
                If mLoadUnits = "US" Then
                    mLb = Val(txtInput_3.Text) * 12.0#
                Else
                    mLb = Val(txtInput_3.Text)
                End If
            Case 4
                If mLoadUnits = "US" Then
                    mLcolx = Val(txtInput_4.Text) * 12.0#
                Else
                    mLcolx = Val(txtInput_4.Text)
                End If
            Case 5
                If mLoadUnits = "US" Then
                    mLcoly = Val(txtInput_5.Text) * 12.0#
                Else
                    mLcoly = Val(txtInput_5.Text)
                End If
            Case 7 : mPu = Val(txtInput_7.Text)
            Case 8
                If mLoadUnits = "US" Then
                    mMux = Val(txtInput_8.Text) * 12.0#
                Else
                    mMux = Val(txtInput_8.Text)
                End If
            Case 9
                If mLoadUnits = "US" Then
                    mMuy = Val(txtInput_9.Text) * 12.0#
                Else
                    mMuy = Val(txtInput_9.Text)
                End If
            Case 10 : mVuy = Val(txtInput_10.Text)
            Case 11
                If mLoadUnits = "US" Then
                    mLcolz = Val(txt_KzL.Text) * 12.0#
                Else
                    mLcolz = Val(txt_KzL.Text)
                End If
            Case 12
                If mLoadUnits = "US" Then
                    mMuz = Val(txtMz_Torsion.Text) * 12.0#
                Else
                    mMuz = Val(txtMz_Torsion.Text)
                End If
            Case 13 : mG5_Lv = Val(txtG5_Lv.Text)

        End Select
        Call PassInputData()
    End Sub


    Private Sub SetScreenForDesignMethod()

        Select Case mDesignMethod
            Case "LRFD"
                If mUseSpec_1 Then
                    mTitle = CStr("AISC 360-16 (LRFD) ")
                Else
                    mTitle = CStr("AISC 360-10 (LRFD) ")
                End If
                Text = CStr(mTitle)
                mnuFactors.Text = "Set " & mchrPhi
                If mPhiNonstandard Then
                    lblPhiNonstandard.Visible = True
                Else
                    lblPhiNonstandard.Visible = False
                End If
                lblPhiNonstandard.Text = mchrPhi & " changed"
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & mchrPhi & " values are not their AISC 360 value ")

            Case "ASD"
                If mUseSpec_1 Then
                    mTitle = CStr("AISC 360-16 (ASD) ")
                Else
                    mTitle = CStr("AISC 360-10 (ASD) ")
                End If
                Text = CStr(mTitle)
                mnuFactors.Text = "Set " & mchrOmega
                If mOmegaNonstandard Then
                    lblPhiNonstandard.Visible = True
                Else
                    lblPhiNonstandard.Visible = False
                End If
                lblPhiNonstandard.Text = mchrOmega & " changed"
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & mchrOmega & " values are not their AISC 360 value ")

            Case Else
                MsgBox("Fall through in SetScreenForDesignMethod")
        End Select
    End Sub

    Private Sub SetScreenForUnits()

        Select Case UCase(mLoadUnits)

            Case "US"
                lbl_Fy_set.Text = "Specify Fy yourself" & "   (ksi)"
                lblGeneral_7.Text = "Effective lengths " & " (feet)"
                lblGeneral_12.Text = "Axial load   Pr" & "  kips"
                lblGeneral_14.Text = "Moment  Mrx" & "    kip-ft"
                lblGeneral_15.Text = "Moment  Mry" & "    kip-ft"
                lblMz_Torsion.Text = "Torsion   Mrz" & "    kip-ft"
                lblGeneral_16.Text = "Shear  Vry" & "        kips" & "    (vector sum for tubulars)"

                lblGeneral_24.Text = "kip"
                lblGeneral_25.Text = "kip"
                lblGeneral_26.Text = "kip"
                lblGeneral_27.Text = "kip-ft"
                lblGeneral_28.Text = "kip-ft"
                lblGeneral_29.Text = "kip"


            Case "UK"
                lbl_Fy_set.Text = "Specify Fy yourself" & "   (MPa)"
                lblGeneral_7.Text = "Effective lengths " & " (mm)"
                lblGeneral_12.Text = "Axial load " & "   Pr" & "  kN"
                lblGeneral_14.Text = "Moment  Mrx" & "     kNm"
                lblGeneral_15.Text = "Moment  Mry" & "     kNm"
                lblMz_Torsion.Text = "Torsion   Mrz" & "     kNm"
                lblGeneral_16.Text = "Shear  Vry" & "       kN" & "    (vector sum for tubulars)"

                lblGeneral_24.Text = "kN"
                lblGeneral_25.Text = "kN"
                lblGeneral_26.Text = "kN"
                lblGeneral_27.Text = "kNm"
                lblGeneral_28.Text = "kNm"
                lblGeneral_29.Text = "kN"

        End Select

        Call PassInputData()


    End Sub

    Private Sub frmMain_Load(eventSender As Object, eventArgs As System.EventArgs) Handles MyBase.Load

        Const SpeedUpInDebug = True
        Dim ErrMsg As String = ""

        mFormHeight = Me.Height
        mFormWidth = Me.Width

        rs.FindAllControls(Me)

        mLoadingForm = True


        ' Form Load event is activated before the form is fully rendered !
        Dim IsNotDebug As Boolean = True
#If DEBUG Then
        If SpeedUpInDebug Then IsNotDebug = False
#End If

        ErrMsg = "AISC 360-16 loading form" & vbCrLf
        If IsNotDebug Then
            Call modAISC_360.Main()
        End If
        ErrMsg = ErrMsg & "After from security check" & vbCrLf

        ' Record use of this copy if AISC_360 in the registry
        Call General1.RecordUse("AISC 360", mRegisteredUser)
        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\Aisc360.chm"
        mUseSpec_1 = True
        mTitle = "AISC 360-16 (LRFD) "
        Me.Text = CStr(mTitle)
        '.............................................................
        'Set up MRU file list
        ' sets the maximum MRI list number to five
        'File name for initialsation settings in registry
        'label property with popup text
        'and the form object
        m_MruList = New cMruList("AISC_360", "frmMainMRU", mnuFileM, 5)
        '.............................................................


        mTubularsToAPI = True
        mApplyAPIhydro = False
        mHaveHydroData = False
        mAddHydroEndForce = True

        'set default to LRFD for nondesign code input boxes
        mDesignMethod = "LRFD"
        mFy = 1.0!
        mCb = 1.0!
        mCmx = 1.0!
        mCmy = 1.0!

        mIsRolled = True
        mIsWelded = False
        mMux = 0.0#
        mIPmoment = "X"
        mUseAppx8 = False

        'set default to LRFt Phi values
        txtInput_0.Text = Format(mCb, "0.00")
        txtInput_1.Text = Format(mCmx, "0.00")
        txtInput_2.Text = Format(mCmy, "0.00")
        mnuFactors.Text = "Set " & CStr(mchrPhi)
        lblPhiNonstandard.Visible = False
        lblPhiNonstandard.Text = CStr(mchrPhi) & " changed"
        ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & CStr(mchrPhi) & " values are not their AISC 360 value ")

        'Set default phi factors
        mPhi_t = 0.9!
        mPhi_c = 0.9!
        mPhi_b = 0.9!
        mPhi_v = 0.9!

        mOmega_t = 1.67!
        mOmega_c = 1.67!
        mOmega_b = 1.67!
        mOmega_v = 1.67!

        'set to compression required
        mPu = 0.0#

        mMux = 0.0#
        mMuy = 0.0#
        mVuy = 0.0#
        mLb = 0.0!
        mLcolx = 0.0!
        mLcoly = 0.0!
        lblMemberStresses_0.Text = ""

        Dim r0 As Short = Val(GetSetting("AISC_360", "Units", "idx", "0"))
        Select Case r0
            Case 0
                mLoadUnits = "US"
                optUnits_0.Checked = True
            Case 1
                mLoadUnits = "UK"
                optUnits_1.Checked = True
        End Select
        Call SetScreenForUnits()

        'Load the available isolated steel codes
        Dim ys As New cSteelYield()
        ys.LoadListBoxSteelCodes(lstSteel, False)
        r0 = Val(GetSetting("AISC_360", "SteelCode", "idx", "0"))
        If r0 < 0 Then r0 = 0
        Try
            lstSteel.SelectedIndex = r0
        Catch ex As Exception
            MsgBox(CStr(ErrMsg) & vbCrLf & ex.ToString)
        End Try

        Application.DoEvents()


        Try
            lstSteelGrade.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(CStr(ErrMsg) & vbCrLf & ex.ToString)
        End Try

        mSectData.LoadSectionFiles(Combo_sect)

        Dim DataFileToLoad As String = GetSetting("AISC_360", "Sectionfile", "datafile", "American")
        If DataFileToLoad = "Your data file" Then DataFileToLoad = "American"
        Combo_sect.Text = DataFileToLoad


        mLoadingForm = False

        lstSections.SelectedIndex = 0
        optSpec_1.Checked = True

    End Sub

    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim r0 As Short
        If optUnits_0.Checked Then
            r0 = 0
        Else
            r0 = 1
        End If
        SaveSetting("AISC_360", "Units", "idx", CStr(r0))
        SaveSetting("AISC_360", "SteelCode", "idx", lstSteel.SelectedIndex)
        SaveSetting("AISC_360", "Sectionfile", "datafile", Combo_sect.Text)


    End Sub


    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'PT1 is a test to see if we have run before. If the LicenceDataFileName file does not 
        'exist then it has not run before.
        If IO.File.Exists(mLicenceDataFileName) Then
            Try
                If Not mClient Is Nothing Then
                    mClient.Unregister()
                End If
            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If


    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize



    End Sub

    Private Sub frmMain_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick

    End Sub


    Private Sub cmd_calc_loads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_calc_loads.Click


        Dim basic As New cAISC2016

        'load this form
        Dim frm As New frmBeamAnalysisUnits


        With frm
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser


            .BeamSection = mS
            .Units = mLoadUnits

            Select Case mLoadUnits
                Case "US"
                    .YoungsModulus = basic.YoungsModulus * 144.0
                    Select Case mS.Units
                        Case "inch"
                            .SectionArea = mS.Area / 12.0 ^ 2
                            .SectionIxx = mS.Ixx / 12.0 ^ 4
                            .SectionIyy = mS.Iyy / 12.0 ^ 4
                        Case "mm"
                            .SectionArea = mS.Area / mm_inch ^ 2 / 12.0 ^ 2
                            .SectionIxx = mS.Ixx / (mm_inch ^ 4) / 12.0 ^ 4
                            .SectionIyy = mS.Iyy / (mm_inch ^ 4) / 12.0 ^ 4
                        Case "m"
                            .SectionArea = mS.Area * (1000 / 25.4) ^ 2 / 12.0 ^ 2
                            .SectionIxx = mS.Ixx * (1000 / 25.4) ^ 4 / 12.0 ^ 4
                            .SectionIyy = mS.Iyy * (1000 / 25.4) ^ 4 / 12.0 ^ 4
                    End Select
                Case "UK"
                    .YoungsModulus = basic.YoungsModulus * 6895.0
                    Select Case mS.Units
                        Case "inch"
                            .SectionArea = mS.Area * 645.16 / (1000.0 ^ 2)
                            .SectionIxx = mS.Ixx * mm_inch ^ 4 / (1000.0 ^ 4)
                            .SectionIyy = mS.Iyy * mm_inch ^ 4 / (1000.0 ^ 4)
                        Case "mm"
                            .SectionArea = mS.Area / (1000.0 ^ 2)
                            .SectionIxx = mS.Ixx / (1000.0 ^ 4)
                            .SectionIyy = mS.Iyy / (1000.0 ^ 4)
                        Case "m"
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx
                            .SectionIyy = mS.Iyy
                    End Select

            End Select
            .Show()
        End With


    End Sub

    Private Sub cmdBatchAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBatchAnalysis.Click

        Dim cu As New cCodeUnitConvert
        Dim ksi_MPa As Double = cu.ksi_MPa
        Dim inch_mm As Double = cu.inch_mm

        With frmBatchAnalysis
            .BeamSection = mS
            If mLoadUnits = "US" Then
                .Fy = mFy * ksi_MPa
                .BeamLb = mLb * inch_mm
                .Col_KLx = mLcolx * inch_mm
                .col_KLy = mLcoly * inch_mm
            Else
                .Fy = mFy
                .BeamLb = mLb
                .Col_KLx = mLcolx
                .col_KLy = mLcoly
            End If

            .Beam_Cb = mCb
            .Col_Cmx = mCmx
            .col_Cmy = mCmy

            .DesignMethod_LRFD_ASD = mDesignMethod
            .DesignToAISConly = True

            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v

            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v
            .Show()
        End With

    End Sub


    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click


        With frmCodeData
            .txtData.Text = mSectData.ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With


    End Sub

    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        txtInput_3.Text = ""
        txtInput_4.Text = ""
        txtInput_5.Text = ""

        txtInput_7.Text = ""
        txtInput_8.Text = ""
        txtInput_9.Text = ""
        txtInput_10.Text = ""


        txtInput_3.Focus()

    End Sub

    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        With frmUserSection
            .CallingObject = Me
            .Show()
            If mLoadUnits = "US" Then
                .CodeCheckUnits = "in"
            Else
                .CodeCheckUnits = "mm"
            End If
        End With
        lstSections.SelectionMode = SelectionMode.None
        lstSections.SelectionMode = SelectionMode.One
        If Not mUserSectionCancelled Then Call PassInputData()

    End Sub

    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        'Views the section shape
        With New frmPlotSection()
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With

    End Sub

End Class
End Namespace
