' Event handlers for the main form's buttons, menus, lists and Fy box, plus the routine that
' restores a saved design from a text file. They share the form's fields: the current section mS,
' the unit system mLoadUnits ("US" or "UK"), yield stress, moment factors, lengths, factored loads
' and the Φ/Ω factors. Most handlers update these fields and then call PassInputData to refresh
' the results. The Load handler sets defaults and reads the units index, steel code index and
' section file name from saved settings. The FormClosed handler writes those same three settings
' back.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports ApiAisc2010lrfdUS.cis_Common.Module_Data_Files
Imports ApiAisc2010lrfdUS.modSectionPropertiesData
Imports ApiAisc2010lrfdUS.General1


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmd_calc_loads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_calc_loads.Click
        Dim conv As cAISC2010 = New cAISC2010
        Dim frmUnits As frmBeamAnalysisUnits = New frmBeamAnalysisUnits
        With frmUnits
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser
            .BeamSection = mS
            .Units = mLoadUnits
            Select Case mLoadUnits
                Case "US"
                    ' The beam form works in feet: E in kip/ft² (144 = 12²) and I in ft⁴ (12⁴).
                    .YoungsModulus = conv.YoungsModulus * 144.0#
                    Select Case mS.Units
                        Case "inch"
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx / 12 ^ 4
                            .SectionIyy = mS.Iyy / 12 ^ 4
                        Case "mm"
                            ' Dividing by 645.16 (25.4²) and 416231.4256 (25.4⁴) turns mm² and mm⁴
                            ' into in² and in⁴. For example, Ixx = 416231425.6 mm⁴ gives 1000 in⁴,
                            ' which divided by 20736 is about 0.0482 ft⁴.
                            .SectionArea = mS.Area / 645.16
                            .SectionIxx = mS.Ixx / 416231.4255999999 / 12 ^ 4
                            .SectionIyy = mS.Iyy / 416231.4255999999 / 12 ^ 4
                        Case "m"
                            .SectionArea = mS.Area / 0.00064516
                            .SectionIxx = mS.Ixx / 0.00064516 ^ 2 / 12 ^ 4
                            .SectionIyy = mS.Iyy / 0.00064516 ^ 2 / 12 ^ 4
                    End Select
                Case "UK"
                    .YoungsModulus = conv.YoungsModulus * 6895
                    Select Case mS.Units
                        Case "inch"
                            ' 0.00064516 is m² per in², so in⁴ times its square gives m⁴.
                            .SectionArea = mS.Area * 0.00064516
                            .SectionIxx = mS.Ixx * 0.00064516 * 0.00064516
                            .SectionIyy = mS.Iyy * 0.00064516 * 0.00064516
                        Case "mm"
                            .SectionArea = mS.Area / 1000000.0
                            .SectionIxx = mS.Ixx / 1000000000000.0
                            .SectionIyy = mS.Iyy / 1000000000000.0
                        Case "m"
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx
                            .SectionIyy = mS.Iyy
                    End Select
            End Select
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' Reads a saved design one value per line, in a fixed order that must match the writer. The
    ''' order is: a header line holding the design method, 10 section lines (text and dimensions),
    ''' then 11 stored properties, the fabricated flag, 7 material and factor values, 4 loads, and
    ''' the load units, method and steel thickness code.
    ''' </summary>
    Private Sub RestoreData(ByVal fname As String)
        Dim iFileNo As Short
        Dim dum As ApiAisc2010lrfdUS.cSectionProperties = New cSectionProperties
        iFileNo = FreeFile()
        FileOpen(iFileNo, fname, OpenMode.Input)
        Try
        Dim gg As String
        gg = LineInput(iFileNo)
        ' The header passes when it contains mDesignMethod anywhere. Otherwise the user may stop
        ' here, and the file is closed before leaving.
        If InStr(gg, mDesignMethod) <= 0 Then
            Dim msg As String
            msg = "This AISC 360 is to " & mDesignMethod & "." & vbCrLf
            ' The text after the first nine characters is shown as the file's method; a shorter
            ' header shows none.
            msg = msg & "The data file is to " & Mid(gg, 10) & vbCrLf
            msg = msg & "Do you wish to continue?" & vbCrLf
            Dim iMsg As DialogResult = MessageBox.Show(msg, "DATA WARNING", MessageBoxButtons.YesNo)
            If iMsg = DialogResult.No Then
                FileClose(iFileNo)
                Exit Sub
            End If
        End If
        With dum
            .UserDescription = LineInput(iFileNo).Trim
            .ID = LineInput(iFileNo).Trim
            .Shape = LineInput(iFileNo).Trim
            .Depth = CDbl(LineInput(iFileNo).Trim)
            .Bflange1 = CDbl(LineInput(iFileNo).Trim)
            .Bflange2 = CDbl(LineInput(iFileNo).Trim)
            .Tflange1 = CDbl(LineInput(iFileNo).Trim)
            .Tflange2 = CDbl(LineInput(iFileNo).Trim)
            .tweb = CDbl(LineInput(iFileNo).Trim)
            ' The dimensions are applied before the stored properties are read, so the file's
            ' Area, Ixx and other values are what remain in those properties afterwards.
            dum.SetDimensionsByShape(dum.Shape, dum.Depth, dum.Bflange1, dum.Tflange1, dum.Bflange2, dum.Tflange2, dum.tweb)
            .Area = CDbl(LineInput(iFileNo).Trim)
            .Ixx = CDbl(LineInput(iFileNo).Trim)
            .Iyy = CDbl(LineInput(iFileNo).Trim)
            .Zmajor = CDbl(LineInput(iFileNo).Trim)
            .Zminor = CDbl(LineInput(iFileNo).Trim)
            .Smajor = CDbl(LineInput(iFileNo).Trim)
            .Sminor = CDbl(LineInput(iFileNo).Trim)
            .Jtorsion = CDbl(LineInput(iFileNo).Trim)
            .Iwarping = CDbl(LineInput(iFileNo).Trim)
            .WebStiffenerCentres = CDbl(LineInput(iFileNo).Trim)
            .rsc_y = CDbl(LineInput(iFileNo).Trim)
            .Fabricated = CBool(LineInput(iFileNo).Trim)
        End With

        ' These lengths and moments are kept in the file's own units, which is inches and kip-in
        ' when the load units are "US".
        mFy = CDbl(LineInput(iFileNo).Trim)
        mCb = CDbl(LineInput(iFileNo).Trim)
        mCmx = CDbl(LineInput(iFileNo).Trim)
        mCmy = CDbl(LineInput(iFileNo).Trim)
        mLb = CDbl(LineInput(iFileNo).Trim)
        mLcolx = CDbl(LineInput(iFileNo).Trim)
        mLcoly = CDbl(LineInput(iFileNo).Trim)

        mPu = CDbl(LineInput(iFileNo).Trim)
        mMux = CDbl(LineInput(iFileNo).Trim)
        mMuy = CDbl(LineInput(iFileNo).Trim)
        mVuy = CDbl(LineInput(iFileNo).Trim)
        mLoadUnits = LineInput(iFileNo).Trim
        mDesignMethod = LineInput(iFileNo).Trim
        mSteelThicknessCode = LineInput(iFileNo).Trim

        ' A missing line or a value that CDbl/CBool cannot parse throws. The Catch closes the file
        ' and rethrows, so the MRU list, title and form fields stay unchanged.
        FileClose(iFileNo)        'Close file.
        Catch ex As Exception
            FileClose(iFileNo)
            Throw
        End Try
        ' Only a fully read file is added to the recent-files menu.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
        ' Radii of gyration are derived rather than stored: rxx = √(Ixx/A). A zero area gives a
        ' non-finite value here, not an exception.
        dum.rxx = Math.Sqrt(dum.Ixx / dum.Area)
        dum.ryy = Math.Sqrt(dum.Iyy / dum.Area)

        ' The file carries no section unit, so it follows the load units: inch for "US", mm for
        ' anything else.
        If mLoadUnits = "US" Then
            dum.Units = "inch"
            optUnits_0.Checked = True
        Else
            dum.Units = "mm"
            optUnits_1.Checked = True
        End If
        ' mIsUserFy is set because the yield stress comes from the file, not from a grade in the
        ' list.
        mS = dum.CopySection
        mIsUserFy = True

        If mS.Fabricated Then
            optManufacture_1.Checked = True
        Else
            optManufacture_0.Checked = True
        End If
        txtInput_0.Text = CStr(mCb)
        txtInput_1.Text = CStr(mCmx)
        txtInput_2.Text = CStr(mCmy)
        ' The file holds inches and kip-in; in US units the boxes show feet and kip-ft (their
        ' TextChanged multiplies by 12 again).
        Dim cvFt As Double = 1
        If mLoadUnits = "US" Then cvFt = 12
        ' For example, a stored mLb of 120 in shows as 10, and an mMux of 1200 kip-in shows as
        ' 100.
        txtInput_3.Text = CStr(mLb / cvFt)
        txtInput_4.Text = CStr(mLcolx / cvFt)
        txtInput_5.Text = CStr(mLcoly / cvFt)

        txtInput_7.Text = CStr(mPu)
        txtInput_8.Text = CStr(mMux / cvFt)
        txtInput_9.Text = CStr(mMuy / cvFt)
        txtInput_10.Text = CStr(mVuy)

        Call PassInputData()
    End Sub

    ''' <summary>
    ''' Opens the batch analysis form with metric inputs. In "US", Fy is converted by the ksi→MPa
    ''' factor and lengths by the inch→mm factor; in "UK" the values pass through unchanged. The
    ''' method is fixed to LRFD, but the Ω factors are passed as well.
    ''' </summary>
    Private Sub cmdBatchAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBatchAnalysis.Click
        Dim conv As New cCodeUnitConvert
        Dim ksi As Double : ksi = conv.ksi_MPa
        Dim cmtr As Double : cmtr = conv.inch_mm

        With frmBatchAnalysis
            .BeamSection = mS
            If mLoadUnits = "US" Then
                .Fy = mFy * ksi
                .BeamLb = mLb * cmtr
                .Col_KLx = mLcolx * cmtr
                .col_KLy = mLcoly * cmtr
            Else
                .Fy = mFy
                .BeamLb = mLb
                .Col_KLx = mLcolx
                .col_KLy = mLcoly
            End If
            .Beam_Cb = mCb
            .Col_Cmx = mCmx
            .col_Cmy = mCmy
            .DesignMethod_LRFD_ASD = "LRFD"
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
    ''' <summary>
    ''' Shows the current section's property listing in the shared frmCodeData window.
    ''' </summary>
    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click
        With frmCodeData
            .txtData.Text = ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so PassInputData runs only after the hydrodynamic data dialog closes.
    ''' </summary>
    Private Sub cmdHydroData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHydroData.Click
        frmHydroData.InputUnits = mLoadUnits
        frmHydroData.ShowDialog()
        PassInputData()
    End Sub

    ''' <summary>
    ''' Clears the length and load boxes but keeps the Cb/Cm factor boxes, then puts the cursor in
    ''' the first length box.
    ''' </summary>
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
    ''' <summary>
    ''' Opens the user-section form and tells it to work in inches for "US" loads and millimetres
    ''' otherwise.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        frmUserSection.CallingObject = Me
        frmUserSection.Show()
        If mLoadUnits = "US" Then
            frmUserSection.CodeCheckUnits = "in"
        Else
            frmUserSection.CodeCheckUnits = "mm"
        End If
        If Not mUserSectionCancelled Then
            Call PassInputData()
        End If
    End Sub

    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        Dim pltWebFrm As frmPlotSection = New frmPlotSection()
        With pltWebFrm
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Loads the section file matching the combo text, then lists all of its shapes in file order.
    ''' The count it returns is not used.
    ''' </summary>
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        mSectionDataFile = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, Me.dlgOpen)
        modSectionPropertiesData.Read_Input_File(mSectionDataFile, Me.dlgOpen)
        mSelectedShape = "ALL"
        mReverseOrder = False
        Dim iTot As Integer
        iTot = LoadSectionsListBoxByShape(mSelectedShape, Me.lstSections, mReverseOrder)
    End Sub

    ''' <summary>
    ''' The licence client is unregistered only when the licence data file exists. If unregistering
    ''' fails, the message is shown and End stops the application at once.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If File.Exists(mLicenceDataFileName) Then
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

    ''' <summary>
    ''' mLoadingForm stays True while defaults are set. Because dbl is forced to False, Main is
    ''' always called.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mLoadingForm = True
        Dim iUnits As Short
        Dim sPrevUsed As String
        Dim dbl As Boolean = True
        dbl = False
        If Not dbl Then
            Call Main()
        End If
        RecordUse("ApiAiscLRFD2003_2010", mRegisteredUser)
        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\" & "AiscApiLRFD2005.chm"
        mTitle = "API 2003 + AISC 360-10 (LRFD) capacity loads and code check.   ver " & mAppVersion

        Me.Text = mTitle
        m_MruList = New cMruList("API_AISC_2005", "frmMainMRU", Me.mnuFileM, 5)
        mTubularsToAPI = True
        mApplyAPIhydro = False
        mHaveHydroData = False
        mAddHydroEndForce = True
        mDesignMethod = "LRFD"

        'reset
        mFy = 1
        mCb = 1
        mCmx = 0.85
        mCmy = 0.85
        mIsRolled = True
        mIsWelded = False

        mMux = 0
        mIPmoment = "X"
        txtInput_0.Text = Format(mCb, "0.00")
        txtInput_1.Text = Format(mCmx, "0.00")
        txtInput_2.Text = Format(mCmy, "0.00")
        mnuFactors.Text = "Set Φ"
        ToolTip1.SetToolTip(Me.picPhiNonstandard, "Warning: One or more Φ values are not their AISC 360 value ")
        ' Defaults: Φ = 0.9 and Ω = 1.67 for all four actions.
        mPhi_t = 0.9
        mPhi_c = 0.9
        mPhi_b = 0.9
        mPhi_v = 0.9
        mOmega_t = 1.67
        mOmega_c = 1.67
        mOmega_b = 1.67
        mOmega_v = 1.67

        mPu = 0
        mMux = 0
        mMuy = 0
        mVuy = 0
        mLb = 0
        mLcolx = 0
        mLcoly = 0
        lblMemberStresses_0.Text = ""
        ' A saved units index of 0 selects US and 1 selects UK. Any other value leaves mLoadUnits
        ' and the option buttons as they were.
        iUnits = Val(GetSetting("API_AISC_2005", "Units", "idx", "0"))
        Select Case iUnits
            Case 0
                mLoadUnits = "US"
                optUnits_0.Checked = True
            Case 1
                mLoadUnits = "UK"
                optUnits_1.Checked = True

        End Select
        SetScreenForUnits()             'Convert units textboxes.
        'Load the Steel code names list.
        Dim cy As cSteelYield = New cSteelYield
        Call cy.LoadListBoxSteelCodes(lstSteel, False)
        ' The variable is reused for the saved steel code index, and a negative value is clamped
        ' to 0.
        iUnits = Val(GetSetting("API_AISC_2005", "SteelCode", "idx", "0"))
        If iUnits < 0 Then iUnits = 0
        lstSteel.SelectedIndex = iUnits

        ' Load the default Steel in the cmb_Fy drop down list.
        Try
            lstSteelGrade.SelectedIndex = 0
        Catch exi As Exception
            MsgBox(exi.ToString)
        End Try
        Call modSectionPropertiesData.LoadSectionFiles(Combo_sect)
        sPrevUsed = GetSetting("API_AISC_2005", "Sectionfile", "datafile", "American")
        ' "Your data file" is not restored as a saved choice; the American file is used instead.
        If sPrevUsed = "Your data file" Then sPrevUsed = "American"
        Combo_sect.Text = sPrevUsed

        mLoadingForm = False
        lstSections.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Writes the three settings that the Load handler reads back.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim iUnit As Short
        If optUnits_0.Checked = True Then iUnit = 0 Else iUnit = 1
        SaveSetting("API_AISC_2005", "Units", "idx", CStr(iUnit))
        SaveSetting("API_AISC_2005", "SteelCode", "idx", CStr(lstSteel.SelectedIndex))
        SaveSetting("API_AISC_2005", "Sectionfile", "datafile", Combo_sect.Text)
    End Sub

    ''' <summary>
    ''' An empty selection is ignored. mS is reset to a blank section first, so if the lookup
    ''' throws, PassInputData still runs with the blank section.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
        If lstSections.SelectedItem = "" Then Exit Sub
        mS = New cSectionProperties
        Try
            mS = modSectionPropertiesData.SectionByID(Trim(lstSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
        Call PassInputData()
    End Sub

    ''' <summary>
    ''' Index 0, 1 and 2 load the AISC, EN 10025 and BS 5950 grade lists and set the thickness code
    ''' to match. Selecting grade 0 then fires the grade handler.
    ''' </summary>
    Private Sub lstSteel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteel.SelectedIndexChanged
        If IsInitialising Then Exit Sub
        'Loads the Steel listbox.
        Dim cy As cSteelYield = New cSteelYield
        Select Case lstSteel.SelectedIndex
            Case 0
                mSteelThicknessCode = "US"
                Call cy.LoadListBoxAISC(lstSteelGrade)
            Case 1
                mSteelThicknessCode = "EN"
                Call cy.LoadListBoxEN10025(lstSteelGrade)
            Case 2
                mSteelThicknessCode = "BS"
                Call cy.LoadListBoxBS5950_2000(lstSteelGrade)
        End Select
        lstSteelGrade.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clearing txt_Fy can fire its TextChanged handler, which sets mIsUserFy True and mFy to
    ''' Val("") = 0. The next line resets the flag so the listed grade applies.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged
        txt_Fy.Text = ""
        mIsUserFy = False
        lbl_Fy_set.Enabled = False
        lblGeneral_0.Enabled = True
        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade
        Call PassInputData()
    End Sub

    Public Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        Call GetCalculator()
    End Sub

    Public Sub mnuAngleSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAngleSection.Click
        Dim anglefrm As frmAISC_360_angle = New frmAISC_360_angle
        With anglefrm
            .Show()
            .DesignMethod_ASD_LRFD = mDesignMethod
            .UnitsToUse = mLoadUnits
        End With
    End Sub

    Public Sub mnuConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConvert.Click
        frm_convert_units.Show()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause. It routes to mnuFileExit_Click, which closes the form
    ''' and so raises FormClosing and FormClosed.
    ''' </summary>
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call mnuFileExit_Click(mnufileExit, New System.EventArgs())
    End Sub

    Public Sub mnuFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFactors.Click
        frmAISC360_phi_omega.DesignMethod_ASD_LRFD = "LRFD"
        frmAISC360_phi_omega.Show()
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
        Me.Close()
    End Sub

    Public Sub mnuWebCrippling_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebCrippling.Click
        Dim conv As cCodeUnitConvert = New cCodeUnitConvert

        If mS.Shape = "I" Then
            Dim MPA As Double = conv.MPa_ksi
            With frmAISCwebCrushing
                .Units_US_UK = mLoadUnits
                .Section = mS
                If mLoadUnits <> "US" Then
                    .Fy = (mFy * MPA)
                Else
                    .Fy = mFy
                End If
                .DesignCode_1989_360 = "360"
                .DesignMethod_LRFD_ASD = "LRFD"
                .Show()
            End With
        Else
            Beep()
            MsgBox("Section is not I shape", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the lstSteel handler, this one clears the grade list before loading it, and it
    ''' handles only index 0 (US) and 1 (EN).
    ''' </summary>
    Private Sub optSteel_Click(ByRef Index As Short)
        'Loads the Steel listbox.
        Dim cy As cSteelYield = New cSteelYield
        Select Case Index
            Case 0
                mSteelThicknessCode = "US"
                lstSteelGrade.Items.Clear()
                Call cy.LoadListBoxAISC(lstSteelGrade)
            Case 1
                mSteelThicknessCode = "EN"
                lstSteelGrade.Items.Clear()
                Call cy.LoadListBoxEN10025(lstSteelGrade)
        End Select
    End Sub

    ''' <summary>
    ''' Any edit marks Fy as user-set and the grade as "n.a.". Val reads the leading number, so text
    ''' with no number gives 0.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        If IsInitialising Then Exit Sub
        mGrade = "n.a."
        mIsUserFy = True
        mFy = Val(txt_Fy.Text)
        Call PassInputData()
    End Sub

    ''' <summary>
    ''' Entering the box enables the label marking Fy as user-set.
    ''' </summary>
    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
        Got_focus_txt(txt_Fy)
        lbl_Fy_set.Enabled = True
    End Sub

    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
        Lost_focus_txt(txt_Fy)
    End Sub

    ''' <summary>
    ''' Key presses are passed to KeyPress_TAB.
    ''' </summary>
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub


End Class
