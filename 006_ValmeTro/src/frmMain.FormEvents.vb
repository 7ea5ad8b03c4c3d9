' Loads, edits and saves the inputs for an allowable-stress steel member code check, and keeps the
' calculation in step with the form. The module-level m-variables are the shared state: the
' section mS, yield stress mFy, moment factors, lengths, loads and flags. Every handler that
' changes one of them ends by calling PassInputData, which pushes the current set into the check.
' Loading a section from a list, restoring a data file and typing into a text box all reach that
' call. frmMain_Load must run first to set defaults, the licence client and the section file list
' before the selection handlers have data to work on.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices


Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    '--------------------------------------------------------------------------------------------------------------
    '
    ' PROGRAM : valmetro: implementation of API RP2A and AISC ASD WSD code checks
    '                         for tubular and wide flange steel sections
    '
    ' PUPOSE  : This program combines the API WSD and the AISC WSD code checks in one.
    '
    ' DATE    :      ... begun January 2006   (23/01/06)
    '
    ' REVISION HISTORY:  Records the logic changes/additions/updates etc after each build
    '
    ' Ver. 2.0.0    23/2/06     ... recalc button does not re-initialise
    '
    ' Notes   : Strict assumptions are made on the load definitions
    '           and the workout of the code checks.
    '           Please refer to the program manual.
    '
    '*************************************************************************************
    '   For WSD allowable stress conditions
    '
    '           NOTES for UNITY CHECK calcs:
    '           ----------------------------
    '           (1) Each principal stress direction is checked independently by definition of request.
    '           (2) The uc's returned from the run module are tested for the highest value
    '                against unity
    '
    '********************************************************************************


#Region "Basic Form Events"

    ''' <summary>
    ''' Restores a saved check from a text file that holds one value per line, each read by
    ''' position. The order is header, section strings, section dimensions, section properties, the
    ''' fabricated flag, then the code-check values. A file whose lines are shifted or missing puts
    ''' values into the wrong fields or fails in CDbl.
    ''' </summary>
    Private Sub RestoreData(ByVal fname As String)

        Dim fileNum As Short
        Dim header As String
        Dim oSect As New cSectionProperties

        fileNum = FreeFile()
        FileOpen(fileNum, fname, OpenMode.Input)

        'Check the file header for the right application
        header = LineInput(fileNum)

        Dim msg As String
        Dim answer As DialogResult

        ' InStr returns 0 when the marker is absent, so any header without it needs the user's
        ' consent before reading goes on. Answering Yes reads the rest with the same positional
        ' layout anyway.
        If InStr(header, "AISC 9th") <= 0 Then
            msg = "This data file is not compatible with this application." & vbCrLf
            msg &= "Do you wish to continue?" & vbCrLf
            answer = MessageBox.Show(msg, "DATA WARNING", MessageBoxButtons.YesNo)
            If answer = DialogResult.No Then
                FileClose(fileNum)
                Exit Sub
            End If
        End If

        'Section data
        With oSect
            .UserDescription = LineInput(fileNum).Trim()
            .ID = LineInput(fileNum).Trim()
            .Shape = LineInput(fileNum).Trim()
            .Depth = CDbl(LineInput(fileNum).Trim())
            .Bflange1 = CDbl(LineInput(fileNum).Trim())
            .Bflange2 = CDbl(LineInput(fileNum).Trim())
            .Tflange1 = CDbl(LineInput(fileNum).Trim())
            .Tflange2 = CDbl(LineInput(fileNum).Trim())
            .tweb = CDbl(LineInput(fileNum).Trim())
            ' Area and the properties below are assigned after this call, so any values the call
            ' gives them are replaced by the file lines read next.
            oSect.SetDimensionsByShape(oSect.Shape, oSect.Depth, oSect.Bflange1, oSect.Tflange1, oSect.Bflange2, oSect.Tflange2, oSect.tweb)
            .Area = CDbl(LineInput(fileNum).Trim())
            .Ixx = CDbl(LineInput(fileNum).Trim())
            .Iyy = CDbl(LineInput(fileNum).Trim())
            .Zmajor = CDbl(LineInput(fileNum).Trim())
            .Zminor = CDbl(LineInput(fileNum).Trim())
            .Smajor = CDbl(LineInput(fileNum).Trim())
            .Sminor = CDbl(LineInput(fileNum).Trim())
            .Jtorsion = CDbl(LineInput(fileNum).Trim())
            .Iwarping = CDbl(LineInput(fileNum).Trim())
            .WebStiffenerCentres = CDbl(LineInput(fileNum).Trim())
            .AISCtorsion_Eo = CDbl(LineInput(fileNum).Trim())
            .Fabricated = CBool(LineInput(fileNum).Trim())
        End With

        'Code check data
        mFy = CDbl(LineInput(fileNum).Trim())
        ' The code-check values follow the section block in a fixed order ending with the
        ' allowable safety factor. mFy comes first and is not put back into txt_Fy.
        mCb = CDbl(LineInput(fileNum).Trim())
        mCmx = CDbl(LineInput(fileNum).Trim())
        mCmy = CDbl(LineInput(fileNum).Trim())
        mLb = CDbl(LineInput(fileNum).Trim())
        mLcolx = CDbl(LineInput(fileNum).Trim())
        mLcoly = CDbl(LineInput(fileNum).Trim())
        mPax = CDbl(LineInput(fileNum).Trim())
        mMx = CDbl(LineInput(fileNum).Trim())
        mMy = CDbl(LineInput(fileNum).Trim())
        mVy = CDbl(LineInput(fileNum).Trim())
        mLoadUnits = LineInput(fileNum).Trim()
        mDesignMethod = LineInput(fileNum).Trim()
        mAllowSF = CDbl(LineInput(fileNum).Trim())

        FileClose(fileNum)

        ' The file is added to the recent-files list and shown in the title only after it has been
        ' read and closed.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

        'Radii of gyration
        oSect.rxx = Math.Sqrt(oSect.Ixx / oSect.Area)
        oSect.ryy = Math.Sqrt(oSect.Iyy / oSect.Area)

        ' Only the exact string "US" selects inch units; any other load-units text, including
        ' "UK", gives mm.
        If mLoadUnits = "US" Then
            oSect.Units = "inch"
        Else
            oSect.Units = "mm"
        End If

        ' mIsUserFy is set so that the restored mFy counts as a directly supplied yield stress,
        ' the same state txt_Fy_TextChanged sets, rather than one taken from the grade list.
        mS = oSect.CopySection()
        mIsUserFy = True

        ' Checking a radio button raises its CheckedChanged handler, which updates mIsRolled and
        ' calls PassInputData.
        If mS.Fabricated Then
            optIsWelded.Checked = True
        Else
            optIsRolled.Checked = True
        End If

        'pass variables to the form
        txtInput_0.Text = CStr(mCb)
        txtInput_1.Text = CStr(mCmx)
        txtInput_2.Text = CStr(mCmy)
        txtInput_3.Text = CStr(mLb)
        txtInput_4.Text = CStr(mLcolx)
        txtInput_5.Text = CStr(mLcoly)
        txtInput_6.Text = CStr(mAllowSF)
        txtInput_7.Text = CStr(mPax)
        txtInput_8.Text = CStr(mMx)
        txtInput_9.Text = CStr(mMy)
        txtInput_10.Text = CStr(mVy)

        ' This final call runs the check with every restored value in place, after the partial
        ' runs raised by the assignments above.
        PassInputData()

    End Sub

    ''' <summary>
    ''' Clears the lengths and loads and puts the safety factor back to 1.0. Cb, Cmx and Cmy are
    ''' left as they are.
    ''' </summary>
    Private Sub cmdReset_Click() Handles cmdReset.Click

        'Reset some boxes and give focus
        txtInput_3.Text = ""   'Lb
        ' Each cleared box fires txt_Input, where Val("") gives 0, so the matching m-variable
        ' becomes 0 and PassInputData runs again.
        txtInput_4.Text = ""   'Lcolx
        txtInput_5.Text = ""   'Lcoly
        txtInput_6.Text = "1.0"   'Allow Safety factor
        txtInput_7.Text = ""   'Pa
        txtInput_8.Text = ""   'Mx
        txtInput_9.Text = ""   'My
        txtInput_10.Text = ""   'Vy


        txtInput_3.Focus()

    End Sub

    Private Sub cmdUserSection_Click() Handles cmdUserSection.Click

        ' The user-section form is given this form as its caller and has its units frame disabled
        ' before it is shown.
        frmUserSection.CallingObject = Me
        frmUserSection.fraUnits.Enabled = False
        frmUserSection.Show()

        ' The cancel flag is read right after Show returns; PassInputData runs only when it is not
        ' set.
        If mUserSectionCancelled = True Then Exit Sub
        PassInputData()

    End Sub


    ''' <summary>
    ''' Reads the section file chosen in the combo box and refills the section list with every shape
    ''' in normal order. This discards any shape filter or reverse order chosen before.
    ''' </summary>
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged

        If IsInitializing Then Exit Sub

        'Get the selected section file
        Dim slistboxtext As String = ""
        slistboxtext = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, dlgOpen)

        ' The section data must be read from the file before the list is filled, because
        ' LoadSectionsListBoxByShape lists what was read.
        modSectionPropertiesData.Read_Input_File(slistboxtext, dlgOpen, False)

        'Load the section listbox;  Set the module wide selection variable ready
        mSelectedShape = "ALL"
        mReverseOrder = False
        Dim nsects As Integer = LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)

    End Sub


    ''' <summary>
    ''' Runs on every close request, before FormClosed.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'NOTES:
        '   If the form is Modal, then only the code in this Form_Closing event is executed
        '   when the close [X] button is clicked, NOT the code from the Form_Close event

        'unregister the component when the component is no longer needed.
        If File.Exists(mLicenceDataFileName) = True Then
            ' The licence client is unregistered only when the licence data file exists and a
            ' client object was created.
            Try

                If mClient Is Nothing = False Then
                    mClient.Unregister()
                End If

            Catch ex As Exception
                ' After the message, End stops the process at once. FormClosed does not run on
                ' this path, so the registry settings are not saved.
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", _
                                MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End    'VB6 format statement to force an unconditional program abort
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Sets up the application at start-up. Licence client, usage record, title, MRU list, default
    ''' flags, factors and loads, grade list and section files are set in that order. Selecting the
    ''' first section at the end runs the first check.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        If IsInitializing Then Exit Sub

        Dim s As String
        Dim oSteelYield As cSteelYield

        'This switch runs the license locally instead of going through the whole thing
        Dim IsTestingMode As Boolean = True
        ' The flag is set False straight after its declaration, so Main is called on every load
        ' that gets past the IsInitializing test.
        IsTestingMode = False
        If IsTestingMode = False Then

            Main()  'to set the secure-on client licence properties

        End If

        ' mLoadingForm stays True while defaults are written to the controls and is cleared just
        ' before the first section is selected.
        mLoadingForm = True


        'Record the date/time data for API_WSD programs.....
        RecordUse("ValmeTro2000_1989", mRegisteredUser)

        mAppName = My.Application.Info.ProductName
        ' Builds the version string as Major.Minor.Build.Revision joined by dots.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & _
                      My.Application.Info.Version.Build & "." & _
                      My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\valmetro.chm"

        mTitle = "API 2007 + AISC 1989 (Allowable stress)  Safe load and code check. ver " & mAppVersion
        Me.Text = mTitle

        'Class to supply Most Recently Used (MRU) list on File menu
        m_MruList = New cMruList("API_AISC_WSD1", "frmMain", Me.mnuFileM, 5)

        mTubularsToAPI = True

        'Initialise add hydrostatic allowance flag
        mApplyAPIhydro = False
        mHaveHydroData = False
        mAddHydroEndForce = True

        'Default Design code method
        mDesignMethod = "ASD"

        'Default code check factors
        mFy = 1    ' place holder to force calc in class module
        mCb = 1
        mCmx = 0.85
        mCmy = 0.85

        'Default geometric values
        mAllowSF = 1.0
        mIsRolled = True

        'Default loads
        mPax = 0
        mMx = 0
        mMy = 0
        mVy = 0

        'pass variables to the form
        txtInput_0.Text = Format(mCb, "#0.00")
        txtInput_1.Text = Format(mCmx, "#0.00")
        txtInput_2.Text = Format(mCmy, "#0.00")

        txtInput_6.Text = Format(mAllowSF, "#0.0")

        ' The defaults are UK load units and grade 43, which is shown in lblGrade before the grade
        ' list is filled.
        mLoadUnits = "UK"
        mGrade = 43
        lblGrade.Text = mGrade

        '---------------------------------------
        'load Steel yield stress listbox section
        oSteelYield = New cSteelYield
        oSteelYield.LoadListBoxBS4360(lstSteelGrade)

        '--------------------------------------------------------------
        'Load the sectionfile combobox; all files in the data directory
        modSectionPropertiesData.LoadSectionFiles(Combo_sect)

        'Return value: sets the combobox set by registry, or if the file has been deleted
        s = GetSetting("API_AISC_WSD1", "Sectionfile", "datafile", "American")
        If s = "Your data file" Then s = "American"  'the INI file might have been edited
        Combo_sect.Text = s

        mLoadingForm = False

        'Pick the first I section - the default - you are now ready to run
        lstSections.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Saves the grade index and the section file name under the same key and section names that
    ''' the load and close code use. The "Sectionfile/datafile" value is what frmMain_Load reads
    ''' back.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Write relevant variables to the registry
        SaveSetting("API_AISC_WSD1", "SteelGrade", "idx", lstSteelGrade.SelectedIndex)
        SaveSetting("API_AISC_WSD1", "Sectionfile", "datafile", Combo_sect.Text)

    End Sub

    ''' <summary>
    ''' Loads the chosen section into mS and reruns the check.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged

        If IsInitializing Then Exit Sub


        ' With Option Strict Off this is a late-bound string comparison in which Nothing equals
        ' "", so both no selection and a blank entry leave mS unchanged.
        If lstSections.SelectedItem = "" Then
            Exit Sub
        End If

        ' mS is replaced before the lookup. If SectionByID throws, mS stays as this new empty
        ' section and PassInputData still runs with it after the message.
        mS = New cSectionProperties


        'Load the sectiom according to that selected AND post the result directly to the form display
        Try

            mS = modSectionPropertiesData.SectionByID(Trim(lstSections.SelectedItem.ToString))

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        PassInputData()

    End Sub


    ''' <summary>
    ''' Makes the grade chosen in the list the source of yield stress, in place of any typed value.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged

        If IsInitializing Then Exit Sub

        'reset the user supplied TEXT value
        txt_Fy.Text = ""
        lbl_set_Fy.Enabled = False
        lblGen_1.Enabled = True

        mIsUserFy = False

        'and the listbox value
        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade


        PassInputData()

    End Sub

    Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click

        GetCalculator()

    End Sub


    Private Sub mnuAngleSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAngleSection.Click


        ' Shows the angle-section form set for the AISC allowable-stress check in UK units. It is
        ' seeded with the current safety factor and loads, and Vy is passed as Fv_.
        With frmAngleSection
            .Show()
            .CheckToAISC_WSD = True
            .UnitsToUse = "UK"

            .ASF = mAllowSF
            .Pax = mPax
            .Mxx = mMx
            .Myy = mMy
            .Fv_ = mVy

            .txtInput_3.Focus()
        End With


    End Sub

    Sub mnuAPIpunch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAPIpunch.Click


    End Sub

    Sub mnuBoltPrying_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBoltPrying.Click
    End Sub
    Sub mnuDeflection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeflection.Click
    End Sub

    ''' <summary>
    ''' Only a section whose Shape is "O" gets past this test; any other shape shows the error and
    ''' returns.
    ''' </summary>
    Sub mnuDent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDent.Click

        ' Need a CHS section
        If mS.Shape <> "O" Then
            MsgBox("Section must be a tubular (CHS)", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If


    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub


    Private Sub optRT_C_F1_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRT_C_F1_1.CheckedChanged
        PassInputData()
    End Sub
    Private Sub optRT_F1_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRT_F1_3.CheckedChanged

        If IsInitializing Then Exit Sub

        PassInputData()

    End Sub


    ''' <summary>
    ''' Makes a typed yield stress override the grade list.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged

        If IsInitializing Then Exit Sub

        'reset the listcombo value, which pre-empts that TEXT value in CLASS
        mGrade = "n.a."

        'set the flag to check the user direct input data entry
        mIsUserFy = True

        'NOTE: at this stage just set the MEMBER STRESS variable.
        'The user defined Fy will be set into the class FY property, in PassInputData
        mFy = Val(txt_Fy.Text)
        PassInputData()

    End Sub

    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter

        lbl_set_Fy.Enabled = True
        Got_focus_txt(txt_Fy)

    End Sub

    ''' <summary>
    ''' Key handling is delegated to the shared KeyPress_TAB helper, which every input box on this
    ''' form also uses.
    ''' </summary>
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress


        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
        Lost_focus_txt(txt_Fy)
    End Sub

    ''' <summary>
    ''' Maps text box index 0 to 10 onto its m-variable: Cb, Cmx, Cmy, Lb, Lcolx, Lcoly, AllowSF,
    ''' Pax, Mx, My, Vy. Val turns blank or non-numeric text into 0. An index outside 0 to 10
    ''' changes nothing but still calls PassInputData.
    ''' </summary>
    Private Sub txt_Input(ByVal index As Short)

        If IsInitializing Then Exit Sub

        Select Case index
            Case 0
                mCb = Val(txtInput_0.Text)
            Case 1
                mCmx = Val(txtInput_1.Text)
            Case 2
                mCmy = Val(txtInput_2.Text)
            Case 3
                mLb = Val(txtInput_3.Text)
            Case 4
                mLcolx = Val(txtInput_4.Text)
            Case 5
                mLcoly = Val(txtInput_5.Text)
            Case 6
                mAllowSF = Val(txtInput_6.Text)
            Case 7
                mPax = Val(txtInput_7.Text)
            Case 8
                mMx = Val(txtInput_8.Text)
            Case 9
                mMy = Val(txtInput_9.Text)
            Case 10
                mVy = Val(txtInput_10.Text)
        End Select

        PassInputData()  ' having set these varibles, double check on them....

    End Sub

    ''' <summary>
    ''' Shows a warning in the given label as black text on a yellow background, replacing its text.
    ''' </summary>
    Private Sub DisplayWarning(ByRef obj As Label, ByRef sWarning As String)

        obj.BackColor = Color.Yellow
        obj.ForeColor = Color.Black
        obj.Text = sWarning

    End Sub


#End Region   'Basic form events
#Region "Extra code from modular version of code (1-3-06)"


    ''' <summary>
    ''' Unlike most handlers here, this one has no IsInitializing test, so it also runs while the
    ''' form is being set up.
    ''' </summary>
    Private Sub optHydro_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optHydro_0.CheckedChanged

        If optHydro_0.Checked Then

            mApplyAPIhydro = True
        Else

            mApplyAPIhydro = False
        End If

        PassInputData()

    End Sub

    Private Sub optHydro_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optHydro_1.CheckedChanged

        If IsInitializing Then Exit Sub

        If optHydro_1.Checked Then


            mApplyAPIhydro = False
        Else
            mApplyAPIhydro = False


        End If

        PassInputData()

    End Sub

    ''' <summary>
    ''' Only the checked state is acted on. When the user picks the other option, optIsWelded's
    ''' handler sets the flag instead; both handlers fire on a switch, so PassInputData runs twice.
    ''' </summary>
    Private Sub optIsRolled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIsRolled.CheckedChanged

        If IsInitializing Then Exit Sub

        If optIsRolled.Checked Then
            mIsRolled = True
        End If

        PassInputData()

    End Sub

    ''' <summary>
    ''' Has no IsInitializing test, unlike optIsRolled_CheckedChanged.
    ''' </summary>
    Private Sub optIsWelded_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIsWelded.CheckedChanged

        If optIsWelded.Checked Then
            mIsRolled = False
        End If

        PassInputData()

    End Sub

    ''' <summary>
    ''' Each of the eleven input boxes has the same four handlers. GotFocus and LostFocus go to the
    ''' shared focus helpers, KeyPress goes to KeyPress_TAB, and TextChanged passes the box's index
    ''' to txt_Input.
    ''' </summary>
    Private Sub txtInput_0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_0.GotFocus

        Got_focus_txt(txtInput_0)

    End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_0.LostFocus

        Lost_focus_txt(txtInput_0)

    End Sub

    Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged

        txt_Input(0)

    End Sub

    Private Sub txtInput_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_1.GotFocus

        Got_focus_txt(txtInput_1)

    End Sub

    Private Sub txtInput_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_1.LostFocus

        Lost_focus_txt(txtInput_1)

    End Sub

    Private Sub txtInput_1_TextChanged() Handles txtInput_1.TextChanged

        txt_Input(1)

    End Sub

    Private Sub txtInput_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_2.GotFocus

        Got_focus_txt(txtInput_2)

    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_2.LostFocus

        Lost_focus_txt(txtInput_2)

    End Sub

    Private Sub txtInput_2_TextChanged() Handles txtInput_2.TextChanged

        txt_Input(2)

    End Sub

    Private Sub txtInput_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_3.GotFocus

        Got_focus_txt(txtInput_3)

    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_3.LostFocus

        Lost_focus_txt(txtInput_3)

    End Sub

    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged

        txt_Input(3)

    End Sub

    Private Sub txtInput_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_4.GotFocus

        Got_focus_txt(txtInput_4)

    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_4.LostFocus

        Lost_focus_txt(txtInput_4)

    End Sub

    Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged

        txt_Input(4)

    End Sub

    Private Sub txtInput_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_5.GotFocus

        Got_focus_txt(txtInput_5)

    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_5.LostFocus

        Lost_focus_txt(txtInput_5)

    End Sub

    Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged

        txt_Input(5)

    End Sub

    Private Sub txtInput_6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_6.GotFocus

        Got_focus_txt(txtInput_6)

    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_6.LostFocus

        Lost_focus_txt(txtInput_6)

    End Sub

    Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged

        txt_Input(6)

    End Sub

    Private Sub txtInput_7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_7.GotFocus

        Got_focus_txt(txtInput_7)

    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_7.LostFocus

        Lost_focus_txt(txtInput_7)

    End Sub

    Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged

        txt_Input(7)

    End Sub

    Private Sub txtInput_8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_8.GotFocus

        Got_focus_txt(txtInput_8)

    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_8.LostFocus

        Lost_focus_txt(txtInput_8)

    End Sub

    Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged

        txt_Input(8)

    End Sub

    Private Sub txtInput_9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_9.GotFocus

        Got_focus_txt(txtInput_9)

    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_9.LostFocus

        Lost_focus_txt(txtInput_9)

    End Sub

    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged

        txt_Input(9)

    End Sub

    Private Sub txtInput_10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_10.GotFocus

        Got_focus_txt(txtInput_10)

    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtInput_10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput_10.LostFocus

        Lost_focus_txt(txtInput_10)

    End Sub

    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged

        txt_Input(10)

    End Sub

    ''' <summary>
    ''' The joint-check forms are opened through their default instances, so each menu item reuses
    ''' one window.
    ''' </summary>
    Private Sub mnuJoint2000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJoint2000.Click

        frmApiPunchWSD_2000.Show()

    End Sub

    Private Sub mnuJoint2007_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJoint2007.Click

        frmApiPunchWSD_2014.Show()

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        ' The last argument chooses between printing directly (False) and showing a print preview
        ' (True).
        mCrun.PrintOutput(dlgPrint, dlgPrintPreview, False)

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click

        mCrun.PrintOutput(dlgPrint, dlgPrintPreview, True)

    End Sub

    ''' <summary>
    ''' A new plot form is made on each click, so several section plots can be open at once.
    ''' </summary>
    Private Sub cmdViewSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewSection.Click

        Dim oPlot As New frmPlotSection

        With oPlot

            ' The section object is set before the window is shown.
            .SectionObject = mS  'set object BEFORE next statement
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        ShowHelpFile(Me, mAppHelpFileName)

    End Sub

    Private Sub mnuWebLoads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebLoads.Click

        Dim oCode As cCodeUnitConvert
        oCode = New cCodeUnitConvert

        Dim ones As Double
        ones = oCode.MPa_ksi

        Dim oWebCrushing As frmAISCwebCrushing

        ' The unit conversion object is created before this shape test, so it is created even for
        ' shapes that exit here.
        If mS.Shape <> "I" Then Exit Sub

        oWebCrushing = frmAISCwebCrushing

        oWebCrushing.Units_US_UK = "UK"
        oWebCrushing.Section = mS

        ' With US load units mFy is passed unchanged. Otherwise it is multiplied by the MPa_ksi
        ' factor from cCodeUnitConvert.
        If mLoadUnits = "US" Then
            oWebCrushing.Fy = mFy
        Else
            oWebCrushing.Fy = mFy * ones
        End If

        oWebCrushing.DesignCode_1989_360 = "1989"
        oWebCrushing.mnuSetFactors.Visible = False

        oWebCrushing.Show()

    End Sub

    Private Sub mnuJoint1989_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJoint1989.Click

        frmApiPunchWSD_1993.Show()

    End Sub

    ''' <summary>
    ''' Any file can be picked; RestoreData checks the header and asks before reading one from
    ''' another application.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                RestoreData(.FileName)
            End If

        End With

    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

        With dlgSave
            .Title = "Save code check data"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                SaveData(.FileName)
                ' The file is added to the recent-files list only after SaveData returns, so a
                ' failed save adds nothing.
                m_MruList.Add(.FileName)
            End If

        End With

    End Sub

    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click

        Dim nsects As Integer = LoadSectionsListBoxByShape("I", lstSections, mReverseOrder)
        If nsects = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
            Exit Sub
        Else
            mSelectedShape = "I"
        End If

    End Sub

#End Region
End Class
