' Event handlers of the main form tie its controls to the shared calculation state and to the
' calculation object mCrun. Option buttons and some text boxes write form fields such as mRolled,
' mFy or mCmyBSEN19902 and then call PassInputData. Most numbered text boxes instead hand a fixed
' field index to InputData, and their focus and key events go to General1 helpers. Menu items and
' buttons drive printing, help, open and save, fill lstSections by section shape, and open the
' section plot, span analysis and resistance factor forms.
Option Explicit On

Imports ExtendedRichTextBox
Imports SecureOnCloudClient
Imports System.IO
Imports UserData_NET


Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "to be moved"	
    ' Use a section properties object to hold the geometric properties of the steel section section
#End Region
	' Note BCRun must be DIM'd as late bound to avoid circular reference chaos

	Private Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		' Print, preview and Word output all go through mCrun. This handler and the preview
		' handler pass the same two dialogs and differ only in the last argument, False here.
		mCrun.PrintOutput(PrintDialog1, PrintPreviewDialog1, False)
	End Sub
	Private Sub mnuPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPreview.Click
		' True is the only difference from mnuPrint_Click, so both menu items share one output
		' routine.
		mCrun.PrintOutput(PrintDialog1, PrintPreviewDialog1, True)
	End Sub
	Private Sub mnuPrintWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintMSWord.Click
		' Word output takes no dialogs, so nothing on the form shapes it beyond what mCrun already
		' holds.
		mCrun.PrintOutputWord()
	End Sub
	Private Sub optManufacture_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optManufacture_0.CheckedChanged
		' Exits before any field changes, so setting Checked while IsInitialising is true neither
		' alters mRolled or mWelded nor calls PassInputData.
		If IsInitialising Then Exit Sub
        ' CheckedChanged also fires on the button being cleared. The Checked test lets only the
        ' newly set button act, so one switch between rolled and welded calls PassInputData once.
        If optManufacture_0.Checked Then
            ' mRolled and mWelded are always written as a pair of opposite values, here rolled and
            ' in the next handler welded.
            mRolled = True : mWelded = False
            PassInputData()
        End If
    End Sub
	Private Sub optManufacture_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optManufacture_1.CheckedChanged
		If IsInitialising Then Exit Sub
        If optManufacture_1.Checked Then
            ' The mirror of optManufacture_0: the same two fields are set the other way round, and
            ' recalculation goes through the same PassInputData call.
            mRolled = False : mWelded = True
            PassInputData()
        End If
    End Sub
    Private Sub optHydro_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHydro_0.CheckedChanged
        If IsInitialising Then Exit Sub
        If optHydro_0.Checked Then
            ' mApplyHydrostaticLoad is a single Boolean that this pair of buttons sets to True or
            ' False. Each handler acts only when its button becomes checked.
            mApplyHydrostaticLoad = True
            PassInputData()
        End If
    End Sub
    Private Sub optHydro_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHydro_1.CheckedChanged
        If IsInitialising Then Exit Sub
        If optHydro_1.Checked Then
            mApplyHydrostaticLoad = False
            PassInputData()
        End If
    End Sub
	Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
		' Skipped during initialisation, so loading a value into txt_Fy does not mark the yield
		' strength as user supplied.
		If IsInitialising Then Exit Sub
		' Any edit to txt_Fy replaces a chosen grade: mGrade becomes "n.a." and mIsUserFy is set,
		' so the typed value takes over.
		mGrade = "n.a."
		mIsUserFy = True
		' Val reads only the leading number, so "275MPa" gives 275, while "" or "abc" gives 0. The
		' 0 is still stored and passed on.
		mFy = Val(txt_Fy.Text)
		PassInputData()
	End Sub
	Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
		' Besides the shared focus helper, entering txt_Fy enables lbl_Fy_set and disables
		' lblGeneral_0. Nothing in this file reverses that when focus leaves.
		General1.Got_focus_txt(txt_Fy)
		lbl_Fy_set.Enabled = True
		lblGeneral_0.Enabled = False
	End Sub
	Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
		' Key handling for every input box goes through General1.KeyPress_TAB with the event
		' arguments, so any change to keystroke behaviour is made there once.
		General1.KeyPress_TAB(eventArgs)
	End Sub
	Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
		' Focus loss is likewise delegated, giving each box the same pair of Got_focus_txt and
		' Lost_focus_txt calls.
		General1.Lost_focus_txt(txt_Fy)
	End Sub
    Private Sub txtInput_0_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_0.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    ''' <summary>
    ''' GotFocus and LostFocus handlers here take no parameters. VB allows this relaxed signature
    ''' for Handles, and it does not affect what is passed to General1.
    ''' </summary>
    Private Sub txtInput_0_GotFocus() Handles txtInput_0.GotFocus
        General1.Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_LostFocus() Handles txtInput_0.LostFocus
        General1.Lost_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_0.TextChanged
        ' The number passed to InputData identifies the field. txtInput_0 to txtInput_13 pass
        ' their own suffix, but txtLcrT and txtVyEd use 20 and 21. So the index is not always the
        ' control's name suffix, and any new box needs its own unused number.
        InputData(0)
    End Sub
    Private Sub txtInput_1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_1_GotFocus() Handles txtInput_1.GotFocus
        General1.Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_LostFocus() Handles txtInput_1.LostFocus
        General1.Lost_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_1.TextChanged
        InputData(1)
    End Sub
    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
        General1.Got_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
        General1.Lost_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_2.TextChanged
        InputData(2)
    End Sub
    ''' <summary>
    ''' Same pattern as boxes 0 to 2, declared without parameters. The text is read inside
    ''' InputData, not passed from here.
    ''' </summary>
    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
        InputData(3)
    End Sub
    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
        General1.Got_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
        General1.Lost_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
        InputData(4)
    End Sub
    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_4_GotFocus() Handles txtInput_4.GotFocus
        General1.Got_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_4_LostFocus() Handles txtInput_4.LostFocus
        General1.Lost_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
        InputData(5)
    End Sub
    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_5.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_5_GotFocus() Handles txtInput_5.GotFocus
        General1.Got_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_LostFocus() Handles txtInput_5.LostFocus
        General1.Lost_focus_txt(txtInput_5)
    End Sub
    Private Sub txtLcrT_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLcrT.TextChanged
        ' txtLcrT sits among the numbered boxes but uses index 20. InputData must map 20 to this
        ' control for the value to be read.
        InputData(20)
    End Sub
    Private Sub txtLcrT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtLcrT.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtLcrT_GotFocus() Handles txtLcrT.GotFocus
        General1.Got_focus_txt(txtLcrT)
    End Sub
    Private Sub txtLcrT_LostFocus() Handles txtLcrT.LostFocus
        General1.Lost_focus_txt(txtLcrT)
    End Sub
    Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged
        InputData(6)
    End Sub
    Private Sub txtInput_6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_6.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_6_GotFocus() Handles txtInput_6.GotFocus
        General1.Got_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_6_LostFocus() Handles txtInput_6.LostFocus
        General1.Lost_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
        InputData(7)
    End Sub
    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_7.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_7_GotFocus() Handles txtInput_7.GotFocus
        General1.Got_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_7_LostFocus() Handles txtInput_7.LostFocus
        General1.Lost_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
        InputData(8)
    End Sub
    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_8.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_8_GotFocus() Handles txtInput_8.GotFocus
        General1.Got_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_8_LostFocus() Handles txtInput_8.LostFocus
        General1.Lost_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        InputData(9)
    End Sub
    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_9.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_9_GotFocus() Handles txtInput_9.GotFocus
        General1.Got_focus_txt(txtInput_9)
    End Sub
    Private Sub txtInput_9_LostFocus() Handles txtInput_9.LostFocus
        General1.Lost_focus_txt(txtInput_9)
    End Sub
    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
        InputData(10)
    End Sub
    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_10.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_10_GotFocus() Handles txtInput_10.GotFocus
        General1.Got_focus_txt(txtInput_10)
    End Sub
    Private Sub txtInput_10_LostFocus() Handles txtInput_10.LostFocus
        General1.Lost_focus_txt(txtInput_10)
    End Sub
    Private Sub txtInput_11_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_11.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_11_GotFocus() Handles txtInput_11.GotFocus
        General1.Got_focus_txt(txtInput_11)
    End Sub
    Private Sub txtInput_11_LostFocus() Handles txtInput_11.LostFocus
        General1.Lost_focus_txt(txtInput_11)
    End Sub
    ''' <summary>
    ''' Boxes 11 to 13 follow the same four-handler pattern. Only the index passed to InputData
    ''' changes.
    ''' </summary>
    Private Sub txtInput_11_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_11.TextChanged
        InputData(11)
    End Sub
    Private Sub txtInput_12_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_12.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_12_GotFocus() Handles txtInput_12.GotFocus
        General1.Got_focus_txt(txtInput_12)
    End Sub
    Private Sub txtInput_12_LostFocus() Handles txtInput_12.LostFocus
        General1.Lost_focus_txt(txtInput_12)
    End Sub
    Private Sub txtInput_12_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_12.TextChanged
        InputData(12)
    End Sub
    Private Sub txtInput_13_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInput_13.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_13_GotFocus() Handles txtInput_13.GotFocus
        General1.Got_focus_txt(txtInput_13)
    End Sub
    Private Sub txtInput_13_LostFocus() Handles txtInput_13.LostFocus
        General1.Lost_focus_txt(txtInput_13)
    End Sub
    Private Sub txtInput_13_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtInput_13.TextChanged
        InputData(13)
    End Sub
	Private Sub txtVyEd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVyEd.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	Private Sub txtVyEd_GotFocus() Handles txtVyEd.GotFocus
		General1.Got_focus_txt(txtVyEd)
	End Sub
	Private Sub txtVyEd_LostFocus() Handles txtVyEd.LostFocus
		General1.Lost_focus_txt(txtVyEd)
	End Sub
	Private Sub txtVyEd_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtVyEd.TextChanged
		' Index 21 belongs to txtVyEd. Together with 20 for txtLcrT, these are the only indices
		' outside 0 to 13 in this file.
		InputData(21)
	End Sub
    Private Sub cmdViewCalcData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcData.Click
        ' Only sets mCrun.DataDisplayContents to "codedata". Whatever display follows is driven by
        ' that property.
        mCrun.DataDisplayContents = "codedata"
    End Sub
    Private Sub txtCHSinput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCHSinput_0.TextChanged
        ' The two CHS boxes skip InputData and the IsInitialising guard. They write mCmyBSEN19902
        ' or mCmzBSEN19902 directly via Val, where "" becomes 0, then call PassInputData.
        mCmyBSEN19902 = Val(txtCHSinput_0.Text)
        PassInputData()
    End Sub
    Private Sub txtCHSInput_0_GotFocus() Handles txtCHSinput_0.GotFocus
        General1.Got_focus_txt(txtCHSinput_0)
    End Sub
    Private Sub txtCHSInput_0_LostFocus() Handles txtCHSinput_0.LostFocus
        General1.Lost_focus_txt(txtCHSinput_0)
    End Sub
    Private Sub txtCHSinput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCHSinput_1.TextChanged
        ' Mirrors txtCHSinput_0 for the other coefficient, mCmzBSEN19902.
        mCmzBSEN19902 = Val(txtCHSinput_1.Text)
        PassInputData()
    End Sub
    Private Sub txtCHSInput_1_GotFocus() Handles txtCHSinput_1.GotFocus
        General1.Got_focus_txt(txtCHSinput_1)
    End Sub
    Private Sub txtCHSInput_1_LostFocus() Handles txtCHSinput_1.LostFocus
        General1.Lost_focus_txt(txtCHSinput_1)
    End Sub
    Private Sub cmdViewSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewSection.Click
        ' A new frmPlotSection is created on every click, so repeated clicks open separate plot
        ' windows.
        Dim f As New frmPlotSection
        ' If CHS section, ensure 'minor' axis names are cleared
        ' so that the minor axis is not dimensioned in the plot
        If mS.Shape = "O" Then
            ' The axis names are written onto mS itself, not onto a copy made here, so the change
            ' stays on the form's section object after the plot opens. A CHS gets two spaces for
            ' both names.
            mS.AxisMajor = "  " : mS.AxisMinor = "  "
        Else ' Use yy and zz for all non-CHS sections
            mS.AxisMajor = "yy" : mS.AxisMinor = "zz"
        End If
        With f
            ' assign the section data
            .SectionObject = mS
            ' title the plot window with the section name
            .Text = mS.UserDescription
            ' SectionObject and Text are assigned before Show, so the plot form already has mS and
            ' its title when it first appears.
            .Show()
            .BringToFront()
        End With
    End Sub
    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ' Help and About only pass form-level settings such as mAppHelpFileName and
        ' mRegisteredUser to shared routines.
        ShowHelpFile(Me, mAppHelpFileName)
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppHelpAboutMessage, mRegisteredUser)
    End Sub
    Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        ' dlgOpen is reconfigured on each use. RestoreData runs only when the user confirms with
        ' OK, and a cancel leaves the current data untouched.
        With dlgOpen
            ' initialize the dialog box
            .Title = "Open existing data file"
            ' Any file type can be chosen, so RestoreData receives whatever file is picked.
            .Filter = "All files (*.*)|*.*"
            ' restore the data if OK button was clicked
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then RestoreData(.FileName)
        End With
    End Sub

    Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            ' initialize the dialog box
            .Title = "Save code check data"
            ' save the data if OK button was clicked
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' SaveData runs before the file is added to m_MruList. If SaveData throws, the
                ' name is never added, and cancelling the dialog does neither.
                SaveData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    Private Sub cmdShape_I_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_I.Click
        Dim SectionsLoaded As Integer
        ' LoadSectionsListBoxByShape fills lstSections for a shape code ("I", "[", "[]", "O" or
        ' "ALL") and returns how many sections it loaded. It also uses mReverseOrder for the
        ' current ordering.
        SectionsLoaded = LoadSectionsListBoxByShape("I", lstSections, mReverseOrder) 'list all i sections available
        ' check that sections were found
        If SectionsLoaded = 0 Then
            ' When nothing loads, mSelectedShape keeps its previous value. A later reverse then
            ' reloads the last shape that did load.
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub
    Private Sub cmdShape_C_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_C.Click
        Dim SectionsLoaded As Integer
        ' The channel shape code is "[". It must match the code LoadSectionsListBoxByShape
        ' searches for, and it is the value stored in mSelectedShape.
        SectionsLoaded = LoadSectionsListBoxByShape("[", lstSections, mReverseOrder)
        ' check that sections were found
        If SectionsLoaded = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub
    Private Sub cmdShape_RHS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_RHS.Click
        Dim SectionsLoaded As Integer
        ' RHS/HSS use "[]", a different code from the channel's "[", so the two shapes are listed
        ' separately.
        SectionsLoaded = LoadSectionsListBoxByShape("[]", lstSections, mReverseOrder)
        ' check that sections were found
        If SectionsLoaded = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If
    End Sub
    Private Sub cmdShape_CHS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_CHS.Click
        Dim SectionsLoaded As Integer
        ' "O" is the CHS code, the same value cmdViewSection_Click tests on mS.Shape to blank the
        ' axis names.
        SectionsLoaded = LoadSectionsListBoxByShape("O", lstSections, mReverseOrder)
        ' check that sections were found
        If SectionsLoaded = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If
    End Sub
    Private Sub cmdShape_All_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_All.Click
        Dim SectionsLoaded As Integer
        ' "ALL" is passed through like any shape code and is stored in mSelectedShape if any
        ' section loads.
        SectionsLoaded = LoadSectionsListBoxByShape("ALL", lstSections, mReverseOrder)
        ' check that sections were found
        If SectionsLoaded = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub
    Private Sub cmdShape_reverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShape_reverse.Click
        ' The flag is toggled before reloading, so each click flips the order of the currently
        ' selected shape. For example, false becomes true and the list is reloaded in the reverse
        ' order.
        mReverseOrder = Not mReverseOrder
        Dim SectionsLoaded As Integer
        ' The count is not checked here, so an empty reload shows no message, unlike the shape
        ' buttons.
        SectionsLoaded = LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)
    End Sub
    Private Sub cmdContinuousBeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinuousBeam.Click
        ' A new span analysis form is created per click, and each one is given this form as its
        ' caller.
        Dim F As New frmSpanAnalysis
        With F
            ' show the form modelessly
            .Show()
            ' tell form who called it and show it was called from the standalone exe
            .CallingForm = Me
            ' CallingForm, IsCalledFromExe and Units are assigned after Show has already run. Code
            ' in the span form's Load event therefore runs before they are set.
            .IsCalledFromExe = True
            .Units = "SI"
            ' unit control is handled by the calculator
            .fraUnits.Visible = False
            ' default capacities are equated to the maximum action effects from
            ' the span analysis. Capacities may also be imported by the user into
            ' the span analysis form manually
            .cmdUseMomentValue.Visible = True
            ' These buttons are shown so results can be passed back to this calculator. The form
            ' reaches it through the CallingForm reference set above.
            .cmdUseShearValue.Visible = True
        End With
    End Sub
    Private Sub mnuResistanceFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuResistanceFactors.Click
        ' No New form is created here. Show and the CallingForm assignment go to the existing
        ' frm19902_Resistance_gammas object, with CallingForm set after Show as in the span
        ' analysis handler.
        frm19902_Resistance_gammas.Show()
        frm19902_Resistance_gammas.CallingForm = Me
    End Sub
End Class
