' Drives the main form of a steel member check tool titled as a Norsok N-004 plus BS EN
' 1993-1-1:2005 check. On load it sets the default factors, the zeroed loads and the steel and
' section lists, and it saves two of those choices to the registry on close. The handlers share
' form-level state, chiefly _section and the m-prefixed load, length and factor fields, and pass
' it to helper forms. SaveData and RestoreData write and read a plain text file one value per line
' in the same fixed order, so both must change together. Selecting a section or restoring a file
' ends in PassInputData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports LicenceVB_DLL       'ONLY USE IF USER HAS A LICENCE TO ACCESS THE SERVER
Imports SecureOnCloudClient 'ONLY USE IF USER HAS A LICENCE TO ACCESS THE SERVER
Imports System.Diagnostics
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Menu events"
    '------------------------------------------------------------------------------
#Region "Button events"
    ''' <summary>
    ''' Empties only the length and load textboxes; the Cm, C1/C2 and kc factor boxes and the
    ''' m-prefixed fields are not touched by this handler.
    ''' </summary>
    Private Sub cmdReset_Click(
           ByVal eventSender As System.Object,
           ByVal eventArgs As System.EventArgs) _
           Handles cmdReset.Click
        '------------------------------------------------------------------------------
        'Resets the variables to a zero load case
        '------------------------------------------------------------------------------
        '1 clear the input data textboxes
        '2 set focus to Lb
        '------------------------------------------------------------------------------
        LbInput.Text = ""  'Lb
        LcolMajorInput.Text = ""  'Lcol Major
        LcolMinorInput.Text = ""  'Lcol Minor
        NsdInput.Text = ""  'Nsd
        MysdInput.Text = ""  'Mysd
        MzsdInput.Text = ""  'Mzsd
        VsdInput.Text = "" 'Vsd
        ' Focus goes back to the first length box so a new load case can be typed straight away.
        LbInput.Focus()

    End Sub
    Private Sub cmdSN003_Click(
            ByVal eventSender As System.Object,
            ByVal eventArgs As System.EventArgs) _
            Handles cmdSN003.Click
        ' The My.Forms default instance is reused on each click rather than a new window being
        ' opened, and the icon is copied after Show.
        My.Forms.frmC1C2.Show()
        My.Forms.frmC1C2.Icon = Me.Icon
    End Sub
    Private Sub cmdUserSection_Click(
        ByVal eventSender As System.Object,
        ByVal eventArgs As System.EventArgs) _
        Handles cmdUserSection.Click

        ' The form is given Me as its calling object, and its units frame is disabled so units
        ' cannot be changed from there.
        With My.Forms.frmUserSection
            .CallingObject = Me
            .fraUnits.Enabled = False
            .Show()
        End With
        ' Show is modeless and returns at once, so this tests the flag as it stood before the
        ' user-section form is used.
        If mIsUserSection Then PassInputData()

    End Sub
    Private Sub cmdBetaFactors_Click(
        ByVal eventSender As System.Object,
        ByVal eventArgs As System.EventArgs) _
        Handles cmdBetaFactors.Click
        ' Opened modelessly through its default instance, with no data passed to it.
        My.Forms.frmCm_EC3_2005.Show()
    End Sub
    Private Sub cmdCalcCm_Click(
        ByVal eventSender As System.Object,
        ByVal eventArgs As System.EventArgs) _
        Handles cmdCalcCm.Click
        ' Axial force, area, effective lengths and radii of gyration are set before ShowDialog;
        ' ShowDialog blocks, so the moment plot frame is hidden only after the dialog closes,
        ' ready for the next time the same default instance is shown.
        With My.Forms.frmCmFactors
            .NcSd = mNsd
            .Area = _section.Area
            .kLy = mLcolMajor
            .kLz = mLcolMinor
            .ry = _section.rmajor
            .rz = _section.rminor
            .ShowDialog()
            .fraMomentPlot.Visible = False
        End With

    End Sub
    Private Sub cmdBeamAnalysis_Click(
        ByVal eventSender As System.Object,
        ByVal eventArgs As System.EventArgs) _
        Handles cmdBeamAnalysis.Click
        ' This object is created only to read its YoungsModulus, which is scaled by 1000 before it
        ' is passed on.
        Dim NorsokRun As New cNorsok2004run
        Dim frm As New frmBeamAnalysisUnits
        With frm
            ' A new analysis form is made on each click and is told the units are "UK" regardless
            ' of mLoadUnits.
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser
            .BeamSection = _section
            .Units = "UK"
            .YoungsModulus = NorsokRun.YoungsModulus * 1000.0#
            'Section properties are passed in metres
            Select Case _section.Units
                ' 1 in² = 0.0254² m² = 0.00064516 m², and the second moment scales by that factor
                ' twice. For example, an area of 10 in² becomes 0.0064516 m².
                Case "inch"
                    .SectionArea = _section.Area * 0.00064516
                    .SectionIxx = _section.Ixx * 0.00064516 * 0.00064516
                    .SectionIyy = _section.Iyy * 0.00064516 * 0.00064516
                ' 1 m² = 1E6 mm² and 1 m⁴ = 1E12 mm⁴, so 5000 mm² becomes 0.005 m².
                Case "mm"
                    .SectionArea = _section.Area / 1000000.0#
                    .SectionIxx = _section.Ixx / 1.0E+12
                    .SectionIyy = _section.Iyy / 1.0E+12
                ' Any units value other than these three sets none of the section properties, and
                ' the analysis form keeps its own values.
                Case "m"
                    .SectionArea = _section.Area
                    .SectionIxx = _section.Ixx
                    .SectionIyy = _section.Iyy
            End Select
            .Show()
        End With
    End Sub
#End Region
    Private Sub Combo_sect_SelectedIndexChanged(
            ByVal eventSender As System.Object,
            ByVal eventArgs As System.EventArgs) _
            Handles Combo_sect.SelectedIndexChanged

        ' Skips the event while IsInitialising is set.
        If IsInitialising Then Return

        Dim sFileName As String = ""
        ' The combo text is turned into a file path through dlgOpen, and that section file is read
        ' before the list is rebuilt from it.
        sFileName = SectionsListBoxSelected(Combo_sect.Text, dlgOpen)
        Read_Input_File(sFileName, dlgOpen, False) 'Load the section file
        ' The shape filter and sort order go back to all shapes in normal order, so the new file's
        ' sections are listed in full.
        mSelectedShape = "ALL"                  'needs to be re-set
        mReverseOrder = False                   'sort order for listboxShapeArea
        Dim nSections As Integer = LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder) 'load required sections

    End Sub

    Private Sub frmMain_FormClosed(
            ByVal eventSender As System.Object,
            ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) _
            Handles Me.FormClosed

        ' Written on close and read back in frmMain_Load under the same app, section and key
        ' names. An index of -1 (nothing selected) is clamped to 0 there.
        SaveSetting("NORSOK_N004", "SteelCode", "idx", lstSteel.SelectedIndex)
        ' frmMain_Load swaps a stored "Your data file" for "British", so a user file is not
        ' reopened by name.
        SaveSetting("NORSOK_N004", "Sectionfile", "datafile", Combo_sect.Text)
    End Sub
    ''' <summary>
    ''' Releases the licence held for this machine. The relative LicenceDB.txt path is checked
    ''' against the current directory, and the second branch runs only when that file is absent.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '------------------------------------------------------------------------------------
        'FUNCTION: WHEN ALL THE FORMS HAVE CLOSED AND THE APPLICATION WINDOW IS CLOSED BY THE USER
        'THIS EVENT IS ALSO FIRED.
        'THE CODE BELOW REMOVES THE LICENCE KEY FROM THE SERVER BY RUNNING
        'cLicenceServer.DropLicence()
        '-------------------------------------------------------------------------------------
        'If the LicenceDB.txt file is using the encrypted licencing then the encrypted file will be present
        '-------------------------------------------------------------------------------------
        'USE THE BLOCK BELOW WHERE A LICENCE TO USE THE MFC SERVER HAS BEEN PURCHASED
        If IO.File.Exists("LicenceDB.txt") Then
            ' If no encrypted file path is found, the handler leaves and the form closes without a
            ' licence being dropped.
            Dim FilePath As String = GetEncrytedFilePath()
            '-----------------------------------------------------------------------------
            'The location of the encrypted licencing file is returned and this DLL passes the 
            'required arguements to the licencing server
            '-----------------------------------------------------------------------------
            If IsNothing(FilePath) Then Exit Sub
            ' The decrypted file contents, the file path and the machine name are all given to the
            ' licence server object before DropLicence is called.
            Dim objLicFile As New cRunEncryption
            objLicFile.FilePath = FilePath
            Dim DecryptedString As String = objLicFile.RunDecrypt
            Debug.Print("Closing. decrypted string obtained for passing the cLicenceServer")
            Dim objLicServer As New cLicenceServer
            objLicServer.PathToEncryptedFile = FilePath
            objLicServer.ComputerName = Environment.MachineName.ToString
            objLicServer.FileString = DecryptedString
            objLicServer.DropLicence()
            'END USING WHERE A LICENCE TO USE THE MFC SERVER HAS BEEN PURCHASED
            '-------------------------------------------------------------------------------------
        ElseIf IO.File.Exists(mLicenceDataFileName) Then
            'USE THE BLOCK BELOW WHEN THERE IS NO LICENCE FOR THE PRODUCT SERVER
            Try
                ' mClient is only unregistered when a client object was created.
                If Not mClient Is Nothing Then 'Unregister used only without encrypted file
                    mClient.Unregister()
                Else
                    'Unregister not required
                End If
            Catch ex As Exception
                ' The End statement that follows stops the application straight away after the
                ' message, with no further event handling.
                MessageBox.Show("FormClosing event. Exception: " & ex.Message,
                                "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
            'END USING WHEN THERE IS NO LICENCE FOR THE PRODUCT SERVER
            '-------------------------------------------------------------------------------------
        End If

    End Sub
#End Region
#Region "Load form events"
    Private Sub frmMain_Load(
            ByVal eventSender As System.Object,
            ByVal eventArgs As System.EventArgs) _
            Handles MyBase.Load

        ' Skips the event while IsInitialising is set.
        If IsInitialising Then Return

        ' True for the whole set-up below and cleared at the end, just before the first section is
        ' selected.
        mLoadingForm = True
        ' bUse is always False here, so modNorsok004.Main is called on every load.
        Dim bUse As Boolean = True
        bUse = False
        If Not bUse Then Call modNorsok004.Main()
        ' Records the run under this product key together with mRegisteredUser.
        RecordUse("Norsok_004_r3_2013_EC3_2005", mRegisteredUser)

        ' These are the same values GetNADsettings_nu falls back to when the registry holds none.
        mAlphaLT_a = 0.21
        mAlphaLT_b = 0.34
        mAlphaLT_c = 0.49
        mAlphaLT_d = 0.76
        ' ULS sets both gamma factors to 1.15 and mNeta to 1.2, but mNeta is reset to 1.0 further
        ' down, so it is 1.0 once Load finishes.
        SetGammaFactors("ULS")

        'HELP
        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." &
                           My.Application.Info.Version.Minor & "." &
                           My.Application.Info.Version.Build & "." &
                           My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        ' The help file is expected in the executable's own folder.
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\NorsokN004-2013.chm"
        mAppHomeDirectory = My.Application.Info.DirectoryPath()
        mTitle = "Norsok N-004 Rev3 Oct 2013 + BS EN 1993-1-1:2005"
        Me.Text = mTitle

        'Initialise settings for mnuFileMRU_Click
        m_MruList = New cMruList("NORSOK_N004", "frmMainMRU", mnuFileM, 5) 'initialises mru menu (main and child forms)

        '------------------------------------------------------------------------------
        'General Defaults
        mGrade = "S235"
        mCmLT = 1.0#
        mCmy = 0.9
        mCmz = 0.9
        ' Kept at full precision in the field, while the textbox below shows it rounded to two
        ' places.
        mC1LTB = 1.1320
        mC2LTB = 0.45
        _kcLtb = 1.0#
        mkLTB = 1.0#
        mNeta = 1.0#
        mCmy_N = 0.85
        mCmz_N = 0.85
        mRolled = True
        mWelded = False
        'These units need to be set
        mLoadUnits = "UK"
        ' "0.00" formatting shows 1.132 as "1.13" and 0.9 as "0.90"; RestoreData instead writes
        ' these boxes at full precision.
        CmLtInput.Text = Format(mCmLT, "0.00")
        CmyInput.Text = Format(mCmy, "0.00")
        CmzInput.Text = Format(mCmz, "0.00")
        C1LtbInput.Text = Format(mC1LTB, "0.00")
        C2LtbInput.Text = Format(mC2LTB, "0.00")
        KcLtbInput.Text = Format(_kcLtb, "0.00")
        ChsCmyInput.Text = Format(mCmy_N, "0.00")
        ChsCmzInput.Text = Format(mCmz_N, "0.00")
        '------------------------------------------------------------------------------
        mNsd = 0#
        mMysd = 0#
        mMzsd = 0#
        mMtsd = 0#
        mVsd = 0#
        mLb = 0#
        mLcolMajor = 0#
        mLcolMinor = 0#
        'Steel code
        mSteelThicknesscode = "EN"
        Dim CSteel As New cSteelYield
        Dim RequiredCode As String
        Dim IDX As Integer
        '------------------------------------------------------------------------------
        Call CSteel.LoadListBoxSteelCodes(lstSteel, True) 'All codes are listed alphabetically
        ' Val of the stored text gives 0 when the setting is missing, and a negative value is
        ' raised to 0.
        IDX = Val(GetSetting("NORSOK_N004", "SteelCode", "idx", "0"))
        If IDX < 0 Then IDX = 0
        lstSteel.SelectedIndex = IDX
        'Steel grade
        lstSteelGrade.SelectedIndex = 0 'fy=mfy

        ' Setting Text to an entry of the list selects it, which can raise
        ' Combo_sect_SelectedIndexChanged and load that section file.
        LoadSectionFiles(Combo_sect)
        RequiredCode = GetSetting("NORSOK_N004", "Sectionfile", "datafile", "British")
        If RequiredCode = "Your data file" Then RequiredCode = "British"
        Combo_sect.Text = RequiredCode

        mLoadingForm = False
        ' Selecting the first section raises lstSections_SelectedIndexChanged, which sets _section
        ' and calls PassInputData.
        lstSections.SelectedIndex = 0

    End Sub
#End Region
    ''' <summary>
    ''' ULS and ALS differ only in the gamma factors (1.15 against 1.0) and in the ALS load flag.
    ''' Any other code shows an error and leaves every value as it was.
    ''' </summary>
    Private Sub SetGammaFactors(ByVal code As String)
        '---------------------------------------------------------------------------------
        Select Case code
            '---------------------------------------------------------------------------------
            Case "ULS" 'Used
                mGammaM0 = 1.15
                mGammaM1 = 1.15
                mNeta = 1.2
                mHaveALSLoad = False
            Case "ALS"
                mGammaM0 = 1.0#
                mGammaM1 = 1.0#
                mNeta = 1.2
                mHaveALSLoad = True
            Case Else
                MsgBox("Fall through in SetGammaFactor", MsgBoxStyle.Critical, "ERROR")
        End Select
        '---------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Each value is read with Val, so a missing, non-numeric or zero entry gives 0 and is replaced
    ''' by the default, which is written back. For example, a stored "1.1" is kept, while a stored
    ''' "0" becomes 1.0 again.
    ''' </summary>
    Private Sub GetNADsettings_nu()
        'The settings are recovered and, if not present, set to BS EN 1993-1-1:2005 NA.D default values
        Dim TempSetting As Double
        'Gamma M0
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "GammaM0", ""))
        ' Val parses only a period as the decimal point. The later defaults are written with
        ' InvariantCulture, which always uses one, and the gamma default of 1.0 is written as "1"
        ' with no separator.
        If (TempSetting = 0) Then
            mGammaM0 = 1.0#
            SaveSetting("EC3_2005", "NAD", "GammaM0", mGammaM0)
        Else
            mGammaM0 = TempSetting
        End If
        'Gamma M1
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "GammaM1", ""))
        If (TempSetting = 0) Then
            mGammaM1 = 1.0#
            SaveSetting("EC3_2005", "NAD", "GammaM1", mGammaM1)
        Else
            mGammaM1 = TempSetting
        End If
        'Gamma Mj (eta)
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "GammaM5", ""))
        If (TempSetting = 0) Then
            mGammaM5 = 1.0#
            SaveSetting("EC3_2005", "NAD", "GammaM5", mGammaM5)
        Else
            mGammaM5 = TempSetting
        End If
        'Neta
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "Neta", ""))
        If (TempSetting = 0) Then
            mNeta = 1.2
            ' Written with InvariantCulture so the later Val read sees "1.2" and not a comma form.
            SaveSetting("EC3_2005", "NAD", "Neta", mNeta.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Else
            mNeta = TempSetting
        End If
        'alpha_LT_a
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "aLT_a", ""))
        If (TempSetting = 0) Then
            mAlphaLT_a = 0.21
            SaveSetting("EC3_2005", "NAD", "aLT_a", mAlphaLT_a.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Else
            mAlphaLT_a = TempSetting
        End If
        'alpha_LT_b
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "aLT_b", ""))
        If (TempSetting = 0) Then
            mAlphaLT_b = 0.34
            SaveSetting("EC3_2005", "NAD", "aLT_b", mAlphaLT_b.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Else
            mAlphaLT_b = TempSetting
        End If
        'alpha_LT_c
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "aLT_c", ""))
        If (TempSetting = 0) Then
            mAlphaLT_c = 0.49
            SaveSetting("EC3_2005", "NAD", "aLT_c", mAlphaLT_c.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Else
            mAlphaLT_c = TempSetting
        End If
        'alpha_LT_d
        TempSetting = Val(GetSetting("EC3_2005", "NAD", "aLT_d", ""))
        If (TempSetting = 0) Then
            mAlphaLT_d = 0.76
            SaveSetting("EC3_2005", "NAD", "aLT_d", mAlphaLT_d.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Else
            mAlphaLT_d = TempSetting
        End If
    End Sub
    ''' <summary>
    ''' Writes a header line, then the section, factors, lengths, loads and units, one value per
    ''' line. OpenMode.Output replaces any existing file, and RestoreData reads the lines back in
    ''' exactly this order.
    ''' </summary>
    Private Sub SaveData(ByVal fname As String)
        '----------------------------------------------------------------------------------
        'Save the USER_INPUT data to allow retrieval.
        '----------------------------------------------------------------------------------
        Dim unit1 As Short
        ' FreeFile gives an unused file number for the VB file functions.
        unit1 = FreeFile()
        FileOpen(unit1, fname, OpenMode.Output)
        PrintLine(unit1, "NorsokN004")
        Dim S As cSectionProperties = _section
        PrintLine(unit1, S.UserDescription)
        PrintLine(unit1, S.ID)
        PrintLine(unit1, S.Shape)
        PrintLine(unit1, S.Depth)
        PrintLine(unit1, S.Bflange1)
        PrintLine(unit1, S.Bflange2)
        PrintLine(unit1, S.Tflange1)
        PrintLine(unit1, S.Tflange2)
        PrintLine(unit1, S.tweb)
        PrintLine(unit1, S.Area)
        PrintLine(unit1, S.Ixx)
        PrintLine(unit1, S.Iyy)
        PrintLine(unit1, S.Zmajor)
        PrintLine(unit1, S.Zminor)
        PrintLine(unit1, S.Smajor)
        PrintLine(unit1, S.Sminor)
        PrintLine(unit1, S.Jtorsion)
        PrintLine(unit1, S.Iwarping)
        PrintLine(unit1, S.WebStiffenerCentres)
        PrintLine(unit1, S.AISCtorsion_Eo)
        PrintLine(unit1, S.Fabricated)
        ' Only the local reference is cleared, and _section itself stays as it is.
        S = Nothing

        PrintLine(unit1, mFy)
        PrintLine(unit1, mCmLT)
        PrintLine(unit1, mCmy)
        PrintLine(unit1, mCmz)
        PrintLine(unit1, mC1LTB)
        PrintLine(unit1, mC2LTB)

        PrintLine(unit1, mLb)
        PrintLine(unit1, mLcolMajor)
        PrintLine(unit1, mLcolMinor)
        PrintLine(unit1, mNsd)
        PrintLine(unit1, mMysd)
        PrintLine(unit1, mMzsd)
        PrintLine(unit1, mVsd)
        ' RestoreData uses "US" to choose inch section units and any other value to choose mm.
        PrintLine(unit1, mLoadUnits) 'US or UK
        PrintLine(unit1, mSteelThicknesscode)
        PrintLine(unit1, mCmy_N)
        PrintLine(unit1, mCmz_N)

        FileClose(unit1)
        '----------------------------------------------------------------------------------
        'Add the path to the file into the MRU menu
        '----------------------------------------------------------------------------------
        m_MruList.Add(fname)
        ' Only the file name is shown, so saving to C:\jobs\beam1.txt gives the title plus "
        ' File: beam1.txt".
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)

    End Sub
    ''' <summary>
    ''' Reads the lines in the order SaveData writes them, builds a new section, then fills the
    ''' fields and textboxes and calls PassInputData. Any failure closes the file and passes the
    ''' exception up.
    ''' </summary>
    Private Sub RestoreData(ByVal fname As String)
        Dim errormsg, input_line As String
        Dim unitID As Short

        Dim S As New cSectionProperties
        unitID = FreeFile()
        FileOpen(unitID, fname, OpenMode.Input)
        Try
        input_line = LineInput(unitID)
        ' A first line that contains the marker anywhere is accepted, and any other file is
        ' rejected with the file closed before leaving.
        If Not InStr(input_line, "NorsokN004") > 0 Then
            errormsg = "This file is not compatible with Norsok N004." & vbCrLf
            MsgBox(errormsg, MsgBoxStyle.Critical, "WRONG DATA")
            FileClose(unitID)
            Exit Sub
        Else
            Dim T As cSectionProperties = S
            T.UserDescription = LineInput(unitID).Trim
            T.ID = LineInput(unitID).Trim
            T.Shape = LineInput(unitID).Trim
            T.Depth = CDbl(LineInput(unitID).Trim)
            T.Bflange1 = CDbl(LineInput(unitID).Trim)
            T.Bflange2 = CDbl(LineInput(unitID).Trim)
            T.Tflange1 = CDbl(LineInput(unitID).Trim)
            T.Tflange2 = CDbl(LineInput(unitID).Trim)
            T.tweb = CDbl(LineInput(unitID).Trim)
            '---------
            S.SetDimensionsByShape(S.Shape, S.Depth, S.Bflange1, S.Tflange1, S.Bflange2, S.Tflange2, S.tweb)
            '---------
            T.Area = CDbl(LineInput(unitID).Trim)
            T.Ixx = CDbl(LineInput(unitID).Trim)
            T.Iyy = CDbl(LineInput(unitID).Trim)
            T.Zmajor = CDbl(LineInput(unitID).Trim)
            T.Zminor = CDbl(LineInput(unitID).Trim)
            T.Smajor = CDbl(LineInput(unitID).Trim)
            T.Sminor = CDbl(LineInput(unitID).Trim)
            T.Jtorsion = CDbl(LineInput(unitID).Trim)
            T.Iwarping = CDbl(LineInput(unitID).Trim)
            T.WebStiffenerCentres = CDbl(LineInput(unitID).Trim)
            T.AISCtorsion_Eo = CDbl(LineInput(unitID).Trim)
            ' CBool turns the stored "True" or "False" text back into the flag.
            T.Fabricated = CBool(LineInput(unitID).Trim)
            T = Nothing

            '-----------------------------------------------------------------------------
            mFy = CDbl(LineInput(unitID).Trim)
            mCmLT = CDbl(LineInput(unitID).Trim)
            mCmy = CDbl(LineInput(unitID).Trim)
            mCmz = CDbl(LineInput(unitID).Trim)
            mC1LTB = CDbl(LineInput(unitID).Trim)
            mC2LTB = CDbl(LineInput(unitID).Trim)
            mLb = CDbl(LineInput(unitID).Trim)
            mLcolMajor = CDbl(LineInput(unitID).Trim)
            mLcolMinor = CDbl(LineInput(unitID).Trim)
            mNsd = CDbl(LineInput(unitID).Trim)
            mMysd = CDbl(LineInput(unitID).Trim)
            mMzsd = CDbl(LineInput(unitID).Trim)
            mVsd = CDbl(LineInput(unitID).Trim)
            mLoadUnits = LineInput(unitID).Trim
            mSteelThicknesscode = LineInput(unitID).Trim
            mCmy_N = CDbl(LineInput(unitID).Trim)
            mCmz_N = CDbl(LineInput(unitID).Trim)
            '-----------------------------------------------------------------------------

            FileClose(unitID)

            '----------------------------------------------------------------------------------
            'Add the path to the file into the MRU menu
            '----------------------------------------------------------------------------------
            m_MruList.Add(fname)
            Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
            S.rxx = Math.Sqrt(S.Ixx / S.Area)
            S.ryy = Math.Sqrt(S.Iyy / S.Area)

            ' Units are set on S before CopySection, so the copy held in _section carries them.
            If mLoadUnits = "US" Then  'this has to come first
                S.Units = "inch"
            Else
                S.Units = "mm"
            End If
            _section = S.CopySection
            ' Set after mFy has been read from the file.
            mIsUserFy = True
            '-------------------------------------------------------------------------------------------------------------------
            If _section.Fabricated Then
                '---------------------------------------------------------------------------------------------
                ManufactureOptionSecond.Checked = True
                '-------
            Else
                'This is the default
                ManufactureOptionFirst.Checked = True
            End If
            '-------------------------------------------------------------------------------------------------------------------
            CmLtInput.Text = Convert.ToString(mCmLT, System.Globalization.CultureInfo.InvariantCulture)
            CmyInput.Text = Convert.ToString(mCmy, System.Globalization.CultureInfo.InvariantCulture)
            CmzInput.Text = Convert.ToString(mCmz, System.Globalization.CultureInfo.InvariantCulture)
            C1LtbInput.Text = Convert.ToString(mC1LTB, System.Globalization.CultureInfo.InvariantCulture)
            C2LtbInput.Text = Convert.ToString(mC2LTB, System.Globalization.CultureInfo.InvariantCulture)
            LbInput.Text = Convert.ToString(mLb, System.Globalization.CultureInfo.InvariantCulture)
            LcolMajorInput.Text = Convert.ToString(mLcolMajor, System.Globalization.CultureInfo.InvariantCulture)
            LcolMinorInput.Text = Convert.ToString(mLcolMinor, System.Globalization.CultureInfo.InvariantCulture)
            NsdInput.Text = Convert.ToString(mNsd, System.Globalization.CultureInfo.InvariantCulture)
            MysdInput.Text = Convert.ToString(mMysd, System.Globalization.CultureInfo.InvariantCulture)
            MzsdInput.Text = Convert.ToString(mMzsd, System.Globalization.CultureInfo.InvariantCulture)
            VsdInput.Text = Convert.ToString(mVsd, System.Globalization.CultureInfo.InvariantCulture)

            ChsCmyInput.Text = Convert.ToString(mCmy_N, System.Globalization.CultureInfo.InvariantCulture)
            ChsCmzInput.Text = Convert.ToString(mCmz_N, System.Globalization.CultureInfo.InvariantCulture)
            ' Runs only after _section and every textbox hold the restored values.
            PassInputData()
        End If
        Catch ex As Exception
            ' A non-numeric line or a read past the end of the file lands here. The file is closed
            ' and the exception rethrown, and any fields already assigned keep their new values.
            FileClose(unitID)
            Throw
        End Try
    End Sub
#Region "MRU Menu events"
    Private Sub m_MruList_OpenFile(
            ByVal file_name As String) _
            Handles m_MruList.OpenFile
        ' Any exception from RestoreData passes out of this handler unhandled.
        RestoreData(file_name)
    End Sub
#End Region
    Private Sub lstSections_SelectedIndexChanged(
            ByVal eventSender As System.Object,
            ByVal eventArgs As System.EventArgs) _
            Handles lstSections.SelectedIndexChanged

        ' Skips the event while IsInitialising is set.
        If IsInitialising Then Return

        ' With Option Strict Off, no selection (Nothing) also compares equal to "", so it exits
        ' here too.
        If lstSections.SelectedItem = "" Then
            Exit Sub
        End If

        ' If SectionByID throws, _section stays this empty object and PassInputData is not run
        ' with it.
        _section = New cSectionProperties
        Try
            _section = SectionByID(Trim(lstSections.SelectedItem.ToString))
        Catch ex As Exception
            ' Shows the full exception text, stack trace included, and leaves _section as the
            ' empty object.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' Reached only when the lookup succeeded, so the form is updated with the newly selected
        ' section.
        PassInputData()

    End Sub
End Class
