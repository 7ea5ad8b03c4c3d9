Option Strict Off
Option Explicit On

Imports SecureOnCloudClient

Imports ExtendedRichTextBox
Imports devDeptShared
Imports AISC_360_16_10.clsUtility
Imports UserData_NET


Namespace AISC_360_16_10
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

#Region " frmMain.frm"
    'static form, no dynamic controls created

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim Text_File_Name As String = ""
        Dim RHS_Chk As Boolean
        Dim CHS_Chk As Boolean

        ' While this flag is True, the grade and Fy text handlers exit at once, so selecting the
        ' steel code below does not yet reset the grade or Fy.
        mLoadingForm = True

        RHS_Chk = True
        CHS_Chk = False

        mAppName = My.Application.Info.ProductName
        ' The version is built as Major.Minor.Build.Revision, for example 1.2.0.5.
        mAppVersion = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString & "." & My.Application.Info.Version.Revision.ToString
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\Aisc360.chm"

        mTitle = "AISC 360-16 Torsion DG9"
        Me.Text = mTitle

        ' Files saved through mnuSave are added to this list. Opening a file does not add it.
        m_MruList = New cMruList("AISC_360Torsion", "frmMainMRU", mnuFileM, 5)

        mDesignMethod = "LRFD"

        ' This is a starting value only; GetFy replaces it near the end of the load.
        mFy = 1

        mCb = 1

        mCmx = 1

        mCmy = 1

        'set for no change
        mIsRolled = True
        mIsWelded = False

        'now output section.

        txtInput_0.Text = Format(mCb, "0.00")

        mnuFactors.Text = "Set " & mchrPhi

        lblPhiNonstandard.Visible = False
        lblPhiNonstandard.Text = mchrPhi & " changed"
        ToolTip1.SetToolTip(Me.lblPhiNonstandard, "Warning: One or more " & mchrPhi & " values are not their AISC 360 value ")

        'member design
        mPhi_t = 0.9
        mPhi_c = 0.9
        mPhi_b = 0.9
        mPhi_v = 0.9
        mOmega_t = 1.67
        mOmega_c = 1.67
        mOmega_b = 1.67
        mOmega_v = 1.67

        i = Val(GetSetting("AISC_360Torsion", "Units", "idx", "0"))
        ' A stored value other than 0 or 1 matches no case, so neither option is checked and
        ' mLoadUnits keeps its earlier value.
        Select Case i
            Case 0
                mLoadUnits = "US"
                optUnits_0.Checked = True
            Case 1
                mLoadUnits = "UK"
                optUnits_1.Checked = True
        End Select

        SetScreenForUnits()

        Dim objSteelYield As New cSteelYield
        'load list of all valid steel codes
        objSteelYield.LoadListBoxSteelCodes(lstSteel, False)

        'yield stress variant
        'get length units from AISC_360, then set combo boxes to user's last values
        i = Val(GetSetting("AISC_360Torsion", "SteelCode", "idx", "0"))
        ' A saved index of -1 (nothing selected at close) is clamped to 0. An index past the end
        ' of the list throws and is caught below.
        If i < 0 Then i = 0

        Try
            lstSteel.SelectedIndex = i
        Catch exc As Exception
            MsgBox(Text_File_Name & vbCrLf & exc.ToString)
        End Try

        ' The flag is cleared before the grade is selected, so the grade handler can run from here
        ' on.
        mLoadingForm = False

        Try
            lstSteelGrade.SelectedIndex = 0
        Catch exc As Exception
            MsgBox(Text_File_Name & vbCrLf & exc.ToString)
        End Try

        'always do this last to get variables set
        mSectPropsData.LoadSectionFiles(cboSectionFile)

        ' A saved choice of "Your data file" is not restored at start-up. The "American" file is
        ' used instead.
        Dim strSectionFile As String = GetSetting("AISC_360Torsion", "Sectionfile", "datafile", "American")
        If strSectionFile = "Your data file" Then
            strSectionFile = "American"
        End If
        ' When the text matches a listed file, the selection change runs
        ' cboSectionFile_SelectedIndexChanged. That handler reads the file and fills cboSections.
        cboSectionFile.Text = strSectionFile

        ' Selecting index 0 throws if the chosen file gave no sections, and nothing here catches
        ' it.
        cboSections.SelectedIndex = 0

        mGrade = lstSteelGrade.Text

        GetFy()

        lblGrade.Text = mGrade
        lbl_Fy.Text = mFy.ToString("0.0")

        'setup the output datagridview
        Setup_lsvLoadCases()
        SetUp_dgv_output(dgvResults)
        SetUp_dgv_output(dgvTop10)

    End Sub
    ''' <summary>
    ''' The grid must already define at least six columns, indexes 0 to 5.
    ''' </summary>
    Private Sub SetUp_dgv_output(ByRef dgv As DataGridView)
        With dgv
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            .RowHeadersVisible = False

            ' Column 1 holds the combined warping and bending normal stress. Columns 2 and 3 hold
            ' the summed shear stresses in the flange and the web.
            .Columns(1).HeaderText = mchrSigma & "w + " & mchrSigma & "b"
            .Columns(2).HeaderText = "Flange" & vbCrLf & mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b"
            .Columns(3).HeaderText = "Web" & vbCrLf & mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b"
            .Columns(4).HeaderText = "IR max"

            .Columns(0).Width = 60
            .Columns(1).Width = 75
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 40
            .Columns(5).Width = 25

        End With

    End Sub

    ''' <summary>
    ''' Each item's image index equals its position, and lsvLoadCases_SelectedIndexChanged uses that
    ''' position as mLoadCase.
    ''' </summary>
    Private Sub Setup_lsvLoadCases()
        Try
            lsvLoadCases.View = View.SmallIcon
            lsvLoadCases.LargeImageList = imgListLoadCases
            lsvLoadCases.SmallImageList = imgListLoadCases
            lsvLoadCases.Items.Add("Support conditions ", 0)
            lsvLoadCases.Items.Add("Case 1. Point torque applied at the free end", 1)
            lsvLoadCases.Items.Add("Case 2. T applied to member end, which can rotate about Z.", 2)
            lsvLoadCases.Items.Add("Case 3.                                                     ", 3)
            lsvLoadCases.Items.Add("Case 4. T as a UDL.                                        ", 4)
            lsvLoadCases.Items.Add("Case 5.                                                    ", 5)
            lsvLoadCases.Items.Add("Case 6.                                                    ", 6)
            lsvLoadCases.Items.Add("Case 7. As for 1 but fixed support.                        ", 7)
            lsvLoadCases.Items.Add("Case 8.                                                     ", 8)
            lsvLoadCases.Items.Add("Case 9.                                                     ", 9)
            lsvLoadCases.Items.Add("Case 10. T as linearly varying distributed load. ", 10)

        Catch ex As Exception
            MessageBox.Show("error : " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' These settings are read back in frmMain_Load. Units are stored as 0 = US and 1 = UK, and the
    ''' steel code as its list index.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Short
        'save current yield stress
        If optUnits_0.Checked Then
            i = 0
        Else
            i = 1
        End If
        SaveSetting("AISC_360Torsion", "Units", "idx", CStr(i))

        SaveSetting("AISC_360Torsion", "SteelCode", "idx", CStr(lstSteel.SelectedIndex))

        ' The section file is also saved every time it changes, not only on close.
        SaveSetting("AISC_360Torsion", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unregistering is attempted only when the licence data file exists and a client was
        ' created.
        If System.IO.File.Exists(mLicenceDataFileName) Then
            Try
                If mClient IsNot Nothing Then
                    mClient.Unregister()
                End If
            Catch ex As Exception
                ' End stops the process immediately, so no further closing code or events run
                ' after this message.
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End
            End Try
        End If
    End Sub

    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click
        ' The same frmCodeData instance is refilled and reused on each click.
        With frmCodeData
            .txtData.Text = mSectPropsData.ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With

    End Sub

    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click

        ' A new plot form is created on each click, so several sections can be viewed at once.
        Dim frm As New frmPlotSection

        With frm
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With

    End Sub



    Private Sub cboSections_SelectedIndexChanged()

        If cboSections.SelectedItem = "" Then Exit Sub

        ' GetFy and DisplaySectionData run only after mS holds the newly selected section.
        Call SetSections()

        Call GetFy()
        Call DisplaySectionData()

    End Sub

    Private Sub SetSections()

        ' mS is replaced before the lookup. If SectionByID throws, mS stays a blank section rather
        ' than keeping the previously selected one.
        mS = New cSectionProperties

        Try
            mS = mSectPropsData.SectionByID(Trim(cboSections.SelectedItem.ToString))

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        End Try

    End Sub


    Private Sub lstSteel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteel.SelectedIndexChanged
        If IsInitialising Then Exit Sub

        Dim objSteelYield As New cSteelYield

        Dim i As Integer

        ' These indexes must follow the order in which LoadListBoxSteelCodes fills lstSteel. Any
        ' other index leaves the grade list unchanged.
        Select Case lstSteel.SelectedIndex
            Case 0
                mSteelThicknessCode = "US"
                objSteelYield.LoadListBoxAISC(lstSteelGrade)
            Case 1
                mSteelThicknessCode = "EN"
                objSteelYield.LoadListBoxEN10025(lstSteelGrade)
            Case 2
                mSteelThicknessCode = "BS"
                objSteelYield.LoadListBoxBS5950_2000(lstSteelGrade)
        End Select
        'set the steel grade to have the first index
        lstSteelGrade.SelectedIndex = 0

    End Sub
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged

        If IsInitialising Then Exit Sub
        If mLoadingForm = True Then Exit Sub

        ' Clearing the box fires txt_Fy_TextChanged, which marks a user Fy, sets mGrade to "n.a."
        ' and sets mFy to Val("") = 0. The lines below must come after this clear so they can undo
        ' that.
        txt_Fy.Text = ""
        mIsUserFy = False
        lbl_Fy_set.Enabled = False
        lblGeneral_0.Enabled = True

        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade

        GetFy()

    End Sub
    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        GetCalculator()
    End Sub
    Private Sub mnuConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConvert.Click
        frm_convert_units.Show()
    End Sub
    Private Sub mnuFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFactors.Click
        frmAISC360_phi_omega.DesignMethod_ASD_LRFD = mDesignMethod
        frmAISC360_phi_omega.Show()
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
        Me.Close()
    End Sub


    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        If IsInitialising Then Exit Sub
        If mLoadingForm = True Then Exit Sub

        ' A typed Fy detaches the result from any listed grade.
        mGrade = "n.a."
        lblGrade.Text = ""

        mIsUserFy = True

        ' Val reads leading digits only: "345 MPa" gives 345, and empty or non-numeric text gives
        ' 0.
        mFy = Val(txt_Fy.Text)
        lbl_Fy.Text = CStr(mFy)

    End Sub

    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
        Call Got_focus_txt(txt_Fy)

        lbl_Fy_set.Enabled = True

    End Sub
    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
        Call Lost_focus_txt(txt_Fy)

    End Sub
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
        Call KeyPress_TAB(eventArgs)
    End Sub
    Private Sub optUnits_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_0.CheckedChanged
        If IsInitialising Then Exit Sub

        'CheckedChanged is triggered for all so test if checked
        If optUnits_0.Checked = True Then
            mLoadUnits = "US"

            Call GetInputLoadFactors()

            DisplaySectionData()

            SetScreenForUnits()

        End If

    End Sub

    Private Sub optUnits_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_1.CheckedChanged
        If IsInitialising Then Exit Sub

        'CheckedChanged is triggered for all so test if checked
        If optUnits_1.Checked = True Then
            mLoadUnits = "UK"

            Call GetInputLoadFactors()

            DisplaySectionData()

            SetScreenForUnits()

        End If

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Call PrintOutput(False)

    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call PrintOutput(True)

    End Sub

    Private Sub mnuPrintWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'writing to Word would be very useful
        'but time consuming

    End Sub
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'create a dic for the user manual pages
        mCrun.DataDisplayContents = "codedata"

    End Sub
    Private Sub txtInput_0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.GotFocus
        Call Got_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.LostFocus
        Call Lost_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
        'Cb
        Call InputTextChanged(0)

    End Sub
    Private Sub txtInput_3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lb_LTB.GotFocus
        Call Got_focus_txt(txt_Lb_LTB)
    End Sub
    Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Lb_LTB.KeyPress
        Call KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lb_LTB.LostFocus
        Call Lost_focus_txt(txt_Lb_LTB)
    End Sub
    Private Sub txtInput_3_TextChanged() Handles txt_Lb_LTB.TextChanged
        'B1 and B3 (B2 is the plate inertia)
        Call InputTextChanged(3)
    End Sub
    Private Sub txtMz_Torsion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Mz
        Call InputTextChanged(12)
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        frmTorsionHelp.Show()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'open existing data file
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call FileRead(.FileName)
            End If
        End With

    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With dlgSave
            'code checks - AISC 360 convention, e.g. F2-2 means torsion for rectangular plates and box sections
            .Title = "Save code check data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call FileSave(.FileName)
                ' Only files saved here enter the recent-files list.
                m_MruList.Add(.FileName)

            End If

        End With

    End Sub
    Private Sub optDesignLRFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsInitialising Then Exit Sub

        ' Switching methods fires both option handlers. Only the checked one sets mDesignMethod,
        ' but SetScreenForDesignMethod runs for each.
        If optDesignLRFD.Checked Then mDesignMethod = "LRFD"
        Call SetScreenForDesignMethod()

    End Sub

    Private Sub optDesignASD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsInitialising Then Exit Sub

        If optDesignASD.Checked Then mDesignMethod = "ASD"
        Call SetScreenForDesignMethod()

    End Sub

    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intSections As Integer
        ' The count of loaded sections decides the outcome. On zero, mSelectedShape keeps the
        ' previous shape, so the reverse button reloads that shape.
        intSections = mSectPropsData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If intSections = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If

    End Sub
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intSections As Integer
        intSections = mSectPropsData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If intSections = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If

    End Sub

    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intSections As Integer

        ' The order flag toggles on each press. Choosing a new section file resets it to False and
        ' resets the shape to "ALL".
        mReverseOrder = Not mReverseOrder
        intSections = mSectPropsData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

    End Sub


    Private Sub cboSectionFile_SelectedIndexChanged() Handles cboSectionFile.SelectedIndexChanged

        Dim intSections As Integer

        ' The file name is resolved first, and the section data is read from it before the combo
        ' box is refilled.
        mSectionDataFile = mSectPropsData.SectionsListBoxSelected(Me.cboSectionFile.Text, Me.dlgOpen)
        mSectPropsData.Read_Input_File(mSectionDataFile, Me.dlgOpen, False)

        mSelectedShape = "ALL"
        mReverseOrder = False

        intSections = mSectPropsData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

        ' This throws if the file gave no sections.
        cboSections.SelectedIndex = 0

        SaveSetting("AISC_360Torsion", "Sectionfile", "datafile", Me.cboSectionFile.Text)

    End Sub

    Private Sub txtTorque_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'P
        Call Got_focus_txt(txtTorque)
        lbl_Fy_set.Enabled = True

    End Sub

    Private Sub txtTorque_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'P
        Call Lost_focus_txt(txtTorque)

    End Sub
    Private Sub txtTorque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtTorque_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InputTextChanged(1)

    End Sub

    Private Sub txtZ_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'P
        Call Got_focus_txt(txtAlphaL)
        lbl_Fy_set.Enabled = True

    End Sub

    Private Sub txtZ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'P
        Call Lost_focus_txt(txtAlphaL)

    End Sub

    Private Sub txtZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'B
        Call InputTextChanged(2)

    End Sub
    Private Sub txtSpan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call Got_focus_txt(txtSpan)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtSpan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'P
        Call Lost_focus_txt(txtSpan)

    End Sub
    Private Sub txtSpan_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InputTextChanged(4)
    End Sub
    Private Sub btnRunCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUseCheckPointsTable = True
        Call RunCheck()
    End Sub
    Private Sub btnDGVdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each row As DataGridViewRow In Me.dgvFlexPoints.SelectedRows
            Try
                dgvFlexPoints.Rows.Remove(row)
            Catch ex As Exception
                'in this case there is no problem so ignore it and move on to the next one
            End Try
        Next

    End Sub
    Private Sub btnDGVsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SaveCheckPointsCollection()
    End Sub

    Private Sub lsvLoadCases_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lngItemNo As Integer

        ' Item 0 is the support-conditions picture, not a load case. For items from 1 on, the list
        ' index is both the case number and the image index.
        If lsvLoadCases.FocusedItem.Index > 0 Then
            lngItemNo = lsvLoadCases.FocusedItem.Index
            mLoadCase = lngItemNo
            picLoadcase.Image = imgListLoadCases.Images(lsvLoadCases.FocusedItem.Index)
            lblLoadCase.Visible = False
            lblSelectedCase.Text = "Case " & mLoadCase

            Select Case mLoadCase
                Case 3, 5
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                ' Cases 1 and 7 apply the torque at the member end, so alpha is forced to 1 and
                ' locked.
                Case 1, 7
                    txtAlphaL.Text = 1
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
                ' Other cases disable alpha but keep whatever value it last held.
                Case Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
            End Select

        End If

    End Sub

    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmUserSection.CallingObject = Me
        frmUserSection.Show()
        ' The user-section form offers only the shapes and symmetry this check supports. Its units
        ' follow the current load units.
        frmUserSection.optShape_CHS.Enabled = False
        frmUserSection.optShape_RHS.Enabled = False
        frmUserSection.optSymmetry_1.Enabled = False

        If mLoadUnits = "US" Then
            frmUserSection.CodeCheckUnits = "in"
        Else
            frmUserSection.CodeCheckUnits = "mm"
        End If

    End Sub

    Private Sub btnRun2Danalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The 2D path does not use the check points table. Analysis checking becomes available
        ' only after Run2D has been called.
        mUseCheckPointsTable = False
        Call Run2D()
        btnAnalyse2D.Enabled = True

    End Sub

    Private Sub btnAnalyse2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Run2DAnalysisCheck()
    End Sub

    Private Sub btnHelp2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strHelp As String

        strHelp = "Press the 'Run 2D analysis' button to see the analysis form." & vbCrLf
        strHelp = strHelp & "Enter the (non-torsional) beam loading and when done press the 'Code check results' button. This will then display the output." & vbCrLf
        strHelp = strHelp & "It is not necessary to close the 2D analysis form before pressing the 'Code check the analysis' button."

        MsgBox(strHelp, MsgBoxStyle.Information, "Help on 2D")

    End Sub

    Private Sub dgvTop10_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs)
        ' Cells are compared as numbers, so 9.2 sorts before 10.5, unlike a text sort. Any cell
        ' that CSng cannot convert throws here.
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True

    End Sub
    Private Sub dgvResults_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs)
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True

    End Sub

    Private Sub dgvTop10_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' The grid toggles between expanded and normal layouts. Both keep the bottom edge at 261
        ' (0 + 261 and 82 + 179).
        ew = Not ew
        With dgvTop10
            .BringToFront()
            If ew Then
                .Top = 0
                .Height = 261
            Else
                .Top = 82
                .Height = 179
            End If
        End With

    End Sub

    Private Sub dgvFlexPoints_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Each click on a cell toggles between the tall layout at the top and the normal position.
        ex = Not ex
        With dgvFlexPoints
            .BringToFront()
            If ex Then
                .Top = 0
                .Height = 260
            Else
                .Top = 60
                .Height = 161
            End If
        End With

    End Sub
    Private Sub dgvResults_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Both layouts keep the bottom edge at 622 (36 + 586 and 416 + 206).
        ey = Not ey
        With dgvResults
            .BringToFront()
            If ey Then
                .Top = 36
                .Height = 586
            Else
                .Top = 416
                .Height = 206
            End If
        End With

    End Sub


#End Region 'frmMain.frm

End Class
End Namespace
