' Main form code for the API/AISC allowable-stress check: the public properties that calling forms
' use, the load and close handlers, the buttons that open helper forms and the section pickers.
' Calling forms push wave, ring, factor and section data through write-only properties and read
' back lengths, units and the code-check object. On load, units, steel grade and section file are
' restored from the registry under "API_AISC_2005", and on close they are saved there again. Any
' change of section, hydro data or a SectionObject assignment ends in PassInputData, which reruns
' the check.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports SecureOnCloudClient
#End Region

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents lblYieldRatioMin As System.Windows.Forms.Label
    Public WithEvents lblYieldRatioMax As System.Windows.Forms.Label
    Public WithEvents lblYieldRatioShear As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_8 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Recent-files list; frmMain_Load creates it under the "API_AISC_2005" settings key, attached
    ''' to mnuFileM and holding five entries.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

#Region "Public Interface to calling object forms"
    ''' <summary>
    ''' Holds the licence client; FormClosing unregisters it only when it has been set.
    ''' </summary>
    Public WriteOnly Property Client() As SecureOnCloudClient.SOCClient            'The Licence client
        Set(ByVal Value As SecureOnCloudClient.SOCClient)
            mClient = Value
        End Set
    End Property
    ''' <summary>
    ''' FormClosing tries to unregister the client only when this path names an existing file.
    ''' </summary>
    Public WriteOnly Property LicenceDataFile() As String                          'The Licence data file
        Set(ByVal Value As String)
            mLicenceDataFileName = Value
        End Set
    End Property
    Public ReadOnly Property LoadUnits() As String
        Get
            Return mLoadUnits
        End Get
    End Property
    Public ReadOnly Property HomeDirectory() As String                              'Home location for the application
        Get
            Return mAppHomeDirectory
        End Get
    End Property
    Public ReadOnly Property AppVersionDate() As String                             'The date of the version
        Get
            Return mAppVersionDate
        End Get
    End Property
    Public ReadOnly Property AppVersion() As String                                 'The current version
        Get
            Return mAppVersion
        End Get
    End Property
    Public ReadOnly Property AppName() As String                                    'The application name
        Get
            Return mAppName
        End Get
    End Property
    Public Property RegisteredUser() As String                                      'The licence holder for this installation
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property
    Public ReadOnly Property AppHelpFile() As String                                'The path and file name on disc for chm file for help
        Get
            Return mAppHelpFileName
        End Get
    End Property
    ''' <summary>
    ''' Only toggles the Print menu: invalid data disables printing and valid data enables it again.
    ''' </summary>
    Public WriteOnly Property HaveInvalidData() As Boolean                          'Does the form have invalid data?
        Set(ByVal Value As Boolean)
            Select Case Value
                Case Is = False
                    mnuprintM.Enabled = True
                Case Is = True
                    mnuprintM.Enabled = False
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Writes the value into the major-moment input box with two decimals, so 1234.5 shows as
    ''' "1234.50" and 0.5 as "0.50" because of the "#0" part of the mask.
    ''' </summary>
    Public WriteOnly Property MomentMajor() As Double
        Set(ByVal Value As Double)
            txtInput_8.Text = VB.Format(Value, "#0.00")
        End Set
    End Property
    Public WriteOnly Property MomentMinor() As Double
        Set(ByVal Value As Double)
            txtInput_9.Text = VB.Format(Value, "#0.00")
        End Set
    End Property

    Public WriteOnly Property Fyield() As Double
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property
    ''' <summary>
    ''' Shows or hides the warning picture whose tooltip, set in frmMain_Load, says a phi or omega
    ''' factor differs from its AISC 360 value.
    ''' </summary>
    Public WriteOnly Property PhiOmegaNonStandard() As Boolean                  'Set a flag to indicate if there is a non-std value 
        Set(ByVal Value As Boolean)
            If Value = True Then
                picPhiNonstandard.Visible = True
            Else
                picPhiNonstandard.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' This property and the wave and ring properties below only store values in fields; none of
    ''' them starts a recalculation.
    ''' </summary>
    Public WriteOnly Property HydroDataLoaded() As Boolean                           'Is hydro data available?
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property

    Public WriteOnly Property WaveLength() As Single                                 'Regular wave data
        Set(ByVal Value As Single)
            mWaveL = Value
        End Set
    End Property
    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal Value As Single)
            mWaveH = Value
        End Set
    End Property
    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal Value As Single)
            mSWD = Value
        End Set
    End Property
    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal Value As Single)
            mMemberDepth = Value
        End Set
    End Property
    Public WriteOnly Property RingSpacing() As Single
        Set(ByVal Value As Single)
            mRingSpacing = Value
        End Set
    End Property
    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    Public WriteOnly Property RingWebT() As Single
        Set(ByVal Value As Single)
            mRingtw = Value
        End Set
    End Property
    Public WriteOnly Property RingWebD() As Single
        Set(ByVal Value As Single)
            mRingWebD = Value
        End Set
    End Property
    Public WriteOnly Property RingFlangeT() As Single
        Set(ByVal Value As Single)
            mRingTf = Value
        End Set
    End Property
    Public WriteOnly Property RingFlangeB() As Single
        Set(ByVal Value As Single)
            mRingBf = Value
        End Set
    End Property

    Public WriteOnly Property AddHydrostaticEndForce() As Boolean                   'add  hydrostatic end force  at supports for continuous beam
        Set(ByVal value As Boolean)
            mAddHydroEndForce = value
        End Set
    End Property


    ''' <summary>
    ''' Setting a section reruns the check at once through PassInputData, so the input boxes must
    ''' already hold usable values.
    ''' </summary>
    Public Property SectionObject() As cSectionProperties
        Get
            Return mS
        End Get
        Set(ByVal Value As cSectionProperties)
            mS = Value
            PassInputData()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property
    Public WriteOnly Property FbxAllow() As Double
        Set(ByVal Value As Double)
            mFbxAllow = Value
        End Set
    End Property
    ''' <summary>
    ''' Returned as Object, so callers use late binding on mCrun for its code-check members and
    ''' properties.
    ''' </summary>
    Public ReadOnly Property CodeCheckObject() As Object                            'Calling objects that intend to call the method and property calls to do code check need this property
        Get
            Return mCrun
        End Get
    End Property

    Public ReadOnly Property BeamLb() As Single
        Get
            Return mLb
        End Get
    End Property
    Public ReadOnly Property BeamLcolMajor() As Single
        Get
            Return mLcolx
        End Get
    End Property
    Public ReadOnly Property BeamLcolMinor() As Single
        Get
            Return mLcoly
        End Get
    End Property

    ''' <summary>
    ''' These phi setters and the omega setters below replace the defaults of 0.9 and 1.67 that
    ''' frmMain_Load assigns.
    ''' </summary>
    Public WriteOnly Property PhiAISC_t() As Single                                     'factors to be applied to the code check. Useful for testing
        Set(ByVal value As Single)
            mPhi_t = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_c() As Single
        Set(ByVal value As Single)
            mPhi_c = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_b() As Single
        Set(ByVal value As Single)
            mPhi_b = value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_v() As Single
        Set(ByVal value As Single)
            mPhi_v = value
        End Set
    End Property
    '--LRFD omega values ---
    Public WriteOnly Property Omega_t() As Single                                       'Omega factors to be applied to the code check. Useful for testing
        Set(ByVal value As Single)
            mOmega_t = value
        End Set
    End Property
    Public WriteOnly Property Omega_c() As Single
        Set(ByVal value As Single)
            mOmega_c = value
        End Set
    End Property
    Public WriteOnly Property Omega_b() As Single
        Set(ByVal value As Single)
            mOmega_b = value
        End Set
    End Property
    Public WriteOnly Property Omega_v() As Single
        Set(ByVal value As Single)
            mOmega_v = value
        End Set
    End Property

    ''' <summary>
    ''' Lets a calling form rerun the check after it has pushed new data through the write-only
    ''' properties.
    ''' </summary>
    Public Sub RunCodeCheck()
        PassInputData()
    End Sub
#End Region

#Region "MainFormEvent Handlers"
    ''' <summary>
    ''' Saves the unit choice as index 0 for US and 1 for UK, the steel-code list index and the
    ''' section-file name, which frmMain_Load reads back on the next start.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)
        Dim idx As Short

        If optUnits_0.Checked = True Then
            idx = 0
        Else
            idx = 1
        End If
        SaveSetting("API_AISC_2005", "Units", "idx", CStr(idx))
        SaveSetting("API_AISC_2005", "SteelCode", "idx", CStr(lstSteel.SelectedIndex))
        SaveSetting("API_AISC_2005", "Sectionfile", "datafile", Combo_sect.Text)
    End Sub

    ''' <summary>
    ''' Form closing
    ''' Check in the licence
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An exception while unregistering shows a message box, and End then stops the whole
        ' application at once, without further closing steps.
        If System.IO.File.Exists(mLicenceDataFileName) Then
            Try
                If Not mClient Is Nothing Then
                    mClient.Unregister()
                Else
                    'nop
                End If
            Catch Ex As Exception
                System.Windows.Forms.MessageBox.Show("FormClosing event. Exception: " _
                    & Ex.Message, "Licence Client", _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Error)
                End
            End Try
        End If
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SectionFile As String
        Dim Steelcode As cSteelYield
        Dim ee As Exception

        ' Skips the whole setup while the designer is still building the form, because the
        ' controls it touches may not exist yet.
        If IsInitialising Then Exit Sub
        Dim Trial As Boolean = True                                                 'Trial should be false when release occurs
        Trial = False                                                                   'do not prompt
        If Trial = False Then Main()
        'Record the use for diagnosis
        RecordUse("ValmeTro2000_2010", mRegisteredUser)

        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\" & "AiscApiWSD2005.chm"
        ' Stays True until the section file is chosen, so handlers raised by the setup below can
        ' tell the form is still loading.
        mLoadingForm = True
        'Set the captions
        mTitle = "API 2007 + AISC 360-10 (Allowable stress)  Code check.   ver " & mAppVersion
        Me.Text = mTitle
        'Initialise the MRU add in Class
        m_MruList = New cMruList("API_AISC_2005", "frmMainMRU", mnuFileM, 5)
        ' Starting state for a new session: no hydro data, ASD design, Cb = 1, Cmx = Cmy = 0.85
        ' and allowable safety factor 1.0. The input boxes below show the same values.
        mTubularsToAPI = True
        mApplyAPIhydro = False
        mHaveHydroData = False
        mAddHydroEndForce = True
        mDesignMethod = "ASD"
        mFy = 1.0#
        mCb = 1
        mCmx = 0.85
        mCmy = 0.85
        mAllowSF = 1.0
        mIsRolled = True
        mIPmoment = "X"

        ' The menu caption and the tooltip use the omega symbol held in mchrOmega, since this form
        ' uses allowable stress design.
        mnuFactors.Text = "Set " & mchrOmega
        mPhi_t = 0.9
        mPhi_c = 0.9
        mPhi_b = 0.9
        mPhi_v = 0.9

        mOmega_t = 1.67
        mOmega_c = 1.67
        mOmega_b = 1.67
        mOmega_v = 1.67

        ToolTip1.SetToolTip(picPhiNonstandard, "Warning: One or more " & mchrOmega & " values are not their AISC 360 value ")

        mPax = 0.0#
        mMx = 0.0#
        mMy = 0.0#
        mVy = 0.0#
        txtInput_0.Text = VB.Format(mCb, "#0.00")
        txtInput_1.Text = VB.Format(mCmx, "#0.00")
        txtInput_2.Text = VB.Format(mCmy, "#0.00")
        txtInput_6.Text = VB.Format(mAllowSF, "#0.0")
        Dim idx As Short
        ' A missing registry entry gives "0", so US units are the default on first start.
        idx = Val(GetSetting("API_AISC_2005", "Units", "idx", "0")) 'US first

        '  Trap for suppressed menu option
        Select Case idx
            Case 0
                mLoadUnits = "US"
                optUnits_0.Checked = True
            Case 1
                mLoadUnits = "UK"
                optUnits_1.Checked = True
        End Select
        ' Runs after the unit option is set, so the screen follows the chosen unit system.
        SetScreenForUnits()

        'Move the section table into the list box.
        Steelcode = New cSteelYield()
        ' The steel list must be filled before its saved index is applied below.
        Steelcode.LoadListBoxSteelCodes(lstSteel, False)
        '---------------
        'Initialise the section form. get it from the registry
        'if you failed to find  the value in the past, set the listbox to the first item
        idx = Val(GetSetting("API_AISC_2005", "SteelCode", "idx", "0"))
        ' A list with no selection reports SelectedIndex as -1, and FormClosed saves that value;
        ' it is reset to 0 here so the first steel code gets selected.
        If idx < 0 Then
            idx = 0
        End If

        lstSteel.SelectedIndex = idx
        Try
            ' Selects the first grade of the chosen steel code; any exception is shown in a
            ' message box and loading carries on.
            lstSteelGrade.SelectedIndex = 0

        Catch ee
            MsgBox(ee.ToString)
        End Try

        modSectionPropertiesData.LoadSectionFiles(Combo_sect)
        ' "British" is used when no file was saved. A saved "Your data file" becomes "American",
        ' so a user file is not reopened on its own at start-up.
        SectionFile = GetSetting("API_AISC_2005", "Sectionfile", "datafile", "British")
        If SectionFile = "Your data file" Then SectionFile = "American"
        Combo_sect.Text = SectionFile
        mLoadingForm = False
        lstSections.SelectedIndex = 0                                   'it calls PassInput data which crashes if the form is not fully loaded.  
        '---------------
    End Sub


#End Region

#Region "Main Form controls Event handlers"


    Private Sub cmd_calc_loads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_calc_loads.Click
        Dim ch As cAISC2010

        Dim f As frmBeamAnalysisUnits

        ' Used only to supply Young's modulus for the conversion below.
        ch = New cAISC2010     'default US units form

        f = New frmBeamAnalysisUnits
        With f
            .CallingObject = mCrun                                      'pass a reference of this instance of form to the form
            .RegisteredUser = mCrun.RegisteredUser
            .BeamSection = mS
            .Units = mLoadUnits
            Select Case mLoadUnits
                Case Is = "US"
                    ' The beam form works in feet: E in kip/ft² (144 = 12²) and I in ft⁴ (12⁴).
                    .YoungsModulus = ch.YoungsModulus * 144.0#
                    Select Case mS.Units
                        Case Is = "inch"
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx / 12 ^ 4
                            .SectionIyy = mS.Iyy / 12 ^ 4
                        Case Is = "mm"
                            ' The section is stored in inches, mm or m, but US loads need in² and
                            ' ft⁴. 1 in = 25.4 mm, so 645.16 mm² becomes 1 in², and Ixx is divided
                            ' by 25.4 to the fourth power, then by 12 to the fourth power.
                            .SectionArea = mS.Area / 25.4 ^ 2
                            .SectionIxx = mS.Ixx / 25.4 ^ 4 / 12 ^ 4
                            .SectionIyy = mS.Iyy / 25.4 ^ 4 / 12 ^ 4
                        Case Is = "m"
                            .SectionArea = mS.Area / 0.0254 ^ 2
                            .SectionIxx = mS.Ixx / 0.0254 ^ 4 / 12 ^ 4
                            .SectionIyy = mS.Iyy / 0.0254 ^ 4 / 12 ^ 4
                    End Select
                Case Is = "UK"
                    ' 6895 is the kPa in one ksi, so the metric beam form gets E in kN/m².
                    .YoungsModulus = ch.YoungsModulus * 6895
                    Select Case mS.Units
                        Case Is = "inch"
                            ' 0.00064516 is the m² in one in², and its square is the factor from
                            ' in⁴ to m⁴. For example, Ixx = 100 in⁴ becomes about 4.16e-5 m⁴.
                            .SectionArea = mS.Area * 0.00064516
                            .SectionIxx = mS.Ixx * 0.00064516 ^ 2
                            .SectionIyy = mS.Iyy * 0.00064516 ^ 2
                        Case Is = "mm"
                            ' mm² to m² divides by 10^6, and mm⁴ to m⁴ divides by 10^12.
                            .SectionArea = mS.Area / 1000000
                            .SectionIxx = mS.Ixx / 1000000000000.0
                            .SectionIyy = mS.Iyy / 1000000000000.0
                        Case Is = "m"
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx
                            .SectionIyy = mS.Iyy
                    End Select
            End Select
            ' Modal, so this handler does not return until the beam-analysis dialog is closed.
            .ShowDialog()
        End With
    End Sub


    ''' <summary>
    ''' Fills the batch form with the current section, material, lengths, moment factors and
    ''' phi/omega factors, then shows it without blocking this form.
    ''' </summary>
    Private Sub cmdBatchAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBatchAnalysis.Click
        Dim unitConvert As cCodeUnitConvert

        unitConvert = New cCodeUnitConvert
        Dim ksiToMPa As Double = unitConvert.ksi_MPa
        Dim inchToMm As Double = unitConvert.inch_mm
        With frmBatchAnalysis
            .BeamSection = mS
            ' The batch form receives metric values: in US mode, Fy is multiplied by the ksi_MPa
            ' factor and the three lengths by inch_mm. In UK mode the stored values pass through
            ' unchanged.
            If mLoadUnits = "US" Then
                .Fy = mFy * ksiToMPa
                .BeamLb = mLb * inchToMm
                .Col_KLx = mLcolx * inchToMm
                .col_KLy = mLcoly * inchToMm
            Else
                .Fy = mFy
                .BeamLb = mLb
                .Col_KLx = mLcolx
                .col_KLy = mLcoly

            End If
            .Beam_Cb = mCb
            .Col_Cmx = mCmx
            .col_Cmy = mCmy
            ' The batch design method is always sent as "ASD", matching mDesignMethod set on load.
            .DesignMethod_LRFD_ASD = "ASD"
            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v
            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v

            ' Non-modal, so later edits on this form do not reach the batch form until this button
            ' is pressed again.
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' The hydro dialog gets the current unit system and runs modally, so the check reruns only
    ''' after it is closed and picks up any new hydro data.
    ''' </summary>
    Private Sub cmdHydroData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHydroData.Click

        frmHydroData.InputUnits = mLoadUnits
        frmHydroData.ShowDialog()
        PassInputData()

    End Sub

    ''' <summary>
    ''' Only sets which content mCrun displays; nothing is recalculated here.
    ''' </summary>
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoreData.Click
        mCrun.DataDisplayContents = "codedata"
    End Sub

    ''' <summary>
    ''' Clears inputs 3 to 10 but puts 6 back to "1.0", the default allowable safety factor. Inputs
    ''' 0 to 2, which hold Cb, Cmx and Cmy, are kept. Focus returns to the first cleared box.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        txtInput_3.Text = ""
        txtInput_4.Text = ""
        txtInput_5.Text = ""
        txtInput_6.Text = "1.0"
        txtInput_7.Text = ""
        txtInput_8.Text = ""
        txtInput_9.Text = ""
        txtInput_10.Text = ""
        txtInput_3.Focus()
    End Sub

    ''' <summary>
    ''' Passes this form as the host, so the user-section form can send its section back through
    ''' SectionObject. Its units follow the load units: "in" for US and "mm" otherwise.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        frmUserSection.CallingObject = Me       'Host calling this form
        frmUserSection.Show()
        If mLoadUnits = "US" Then frmUserSection.CodeCheckUnits = "in" Else frmUserSection.CodeCheckUnits = "mm"
        ' The check reruns here unless UserSectionCancelled has been set to True.
        If mUserSectionCancelled = False Then PassInputData()
    End Sub
    ''' <summary>
    ''' A new plot window opens on each click, titled with the section's user description.
    ''' </summary>
    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        Dim form1 As New frmPlotSection
        With form1
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With
    End Sub
#End Region

#Region "Section selection"
    'These are the same Combo1_selected and Lst1_selected as in the Special shapes but they have an extra line)
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim sect_file As String
        Dim sub_ret As Integer


        ' Skips the event while the designer is still building the form.
        If Me.IsInitialising Then Exit Sub                                                    'skip this event if the form is still initialising
        sect_file = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, dlgOpen)                               'set  the selected sections list

        ' Reads the chosen file so that LoadSectionsListBoxByShape below can list its sections.
        modSectionPropertiesData.Read_Input_File(sect_file, dlgOpen, False)
        mSelectedShape = "ALL"
        mReverseOrder = False
        ' Each file change resets the filter to all shapes in normal order, so a previous shape
        ' filter or reversed order does not carry over.
        sub_ret = LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)

    End Sub

    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged

        If Me.IsInitialising Then Exit Sub
        ' An empty selected item ends the handler before any section is built.
        If lstSections.SelectedItem = "" Then Exit Sub

        ' If SectionByID throws, the error is shown and mS stays this new empty section, and
        ' PassInputData still runs with it.
        mS = New cSectionProperties
        Try
            mS = modSectionPropertiesData.SectionByID(Trim(lstSections.SelectedItem.ToString))

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, Nothing)

        End Try

        ' Recalculates at once, so choosing a section in the list updates the results straight
        ' away.
        Me.PassInputData()

    End Sub
#End Region

End Class
