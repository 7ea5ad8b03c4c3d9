' Holds the main form's property accessors and button handlers for a beam or member check. Setters
' store inputs in the form's private fields, and getters return application details and the
' current run object. Button handlers open other forms: the beam analysis form gets the section
' converted to its units, the batch form gets the current design values, and the hydrostatic
' dialog is followed by a re-run. PassInputData is the central step: it clears old results, sets
' the frames shown for the section shape, sets the fabricated flag and rt, then builds a fresh
' cValmeTroRun from every stored field. SaveData writes those fields one per line to a text file
' and records the path in the MRU list, whose OpenFile event reopens it through RestoreData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Form Maintenance"

    Public WithEvents cmdViewSection As System.Windows.Forms.Button
#End Region
    ''' <summary>
    ''' Declared WithEvents so its OpenFile event reaches m_MruList_OpenFile; SaveData adds each
    ''' saved path to it.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    WriteOnly Property Client() As SecureOnCloudClient.SOCClient
        Set(ByVal Value As SecureOnCloudClient.SOCClient)
            mClient = Value
        End Set
    End Property
    WriteOnly Property LicenceDataFile() As String
        Set(ByVal Value As String)
            mLicenceDataFileName = Value
        End Set
    End Property
  
    ''' <summary>
    ''' Returns the constant "UK" rather than a stored value.
    ''' </summary>
    Public ReadOnly Property LoadUnits() As String
        Get
            LoadUnits = "UK"
        End Get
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
    Property RegisteredUser() As String
        Get
            Return mRegisteredUser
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
#Region "Properties used by cBatchAnalysis"
    ''' <summary>
    ''' Besides storing mMx, writes the value into txtInput_8 so the screen shows it; CStr formats
    ''' with the current culture.
    ''' </summary>
    WriteOnly Property MomentMajor() As Double
        Set(ByVal Value As Double)
            mMx = Value
            txtInput_8.Text = CStr(Value)
        End Set
    End Property
    WriteOnly Property MomentMinor() As Double
        Set(ByVal Value As Double)
            mMy = Value
            txtInput_9.Text = CStr(Value)
        End Set
    End Property
    ''' <summary>
    ''' False enables the mnuprintM menu item and True disables it; the second Case compares Value
    ''' against the local True.
    ''' </summary>
    WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal Value As Boolean)
            Dim invalid As Boolean = True
            Select Case Value
                Case Is = False
                    mnuprintM.Enabled = True
                Case invalid
                    mnuprintM.Enabled = False
            End Select
        End Set
    End Property
    WriteOnly Property HydroDataLoaded() As Boolean
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property
    WriteOnly Property WaveLength() As Double
        Set(ByVal Value As Double)
            mWaveL = Value
        End Set
    End Property
    WriteOnly Property WaveHeight() As Double
        Set(ByVal Value As Double)
            mWaveH = Value
        End Set
    End Property
    WriteOnly Property StillWaterDepth() As Double
        Set(ByVal Value As Double)
            mSWD = Value
        End Set
    End Property
    WriteOnly Property MemberDepth() As Double
        Set(ByVal Value As Double)
            mMemberDepth = Value
        End Set
    End Property
    WriteOnly Property RingSpacing() As Double
        Set(ByVal Value As Double)
            mRingSpacing = Value
        End Set
    End Property
    WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    WriteOnly Property RingWebT() As Double
        Set(ByVal Value As Double)
            mRingtw = Value
        End Set
    End Property
    WriteOnly Property RingWebD() As Double
        Set(ByVal Value As Double)
            mRingWebD = Value
        End Set
    End Property
    WriteOnly Property RingFlangeT() As Double
        Set(ByVal Value As Double)
            mRingTf = Value
        End Set
    End Property
    ''' <summary>
    ''' Takes text and converts it with CDbl, so text that is not a number for the current culture
    ''' throws an InvalidCastException.
    ''' </summary>
    WriteOnly Property RingFlangeB() As String
        Set(ByVal Value As String)
            mRingBf = CDbl(Value)
        End Set
    End Property
    WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal Value As Boolean)
            mAddHydroEndForce = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a section at once runs PassInputData, so a new run object is built from it unless
    ''' mLoadingForm is set.
    ''' </summary>
    Property SectionObject() As cSectionProperties
        Get
            SectionObject = mS
        End Get
        Set(ByVal Value As cSectionProperties)
            mS = Value
            Call PassInputData()
        End Set
    End Property
    WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property
    WriteOnly Property Fyield() As Double
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property
    WriteOnly Property FbxAllow() As Double
        Set(ByVal Value As Double)
            mFbxAllow = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns mCrun as a late-bound Object; each PassInputData call replaces mCrun, so a reference
    ''' taken earlier keeps pointing at the previous run.
    ''' </summary>
    ReadOnly Property CodeCheckObject() As Object
        Get
            CodeCheckObject = mCrun
        End Get
    End Property
    ''' <summary>
    ''' CSng narrows the stored length to Single, keeping about seven significant digits.
    ''' </summary>
    ReadOnly Property BeamLb() As Single
        Get
            BeamLb = CSng(mLb)
        End Get
    End Property
    ReadOnly Property BeamLcolMajor() As Single
        Get
            BeamLcolMajor = CSng(mLcolx)
        End Get
    End Property
    ReadOnly Property BeamLcolMinor() As Single
        Get
            BeamLcolMinor = CSng(mLcoly)
        End Get
    End Property
#End Region
    Private Sub cmd_calc_loads_Click() Handles cmd_calc_loads.Click
        '
        ' Purpose: Launch beam analysis form
        ' Date: 5/27/14
        Dim uconvert As cAiscWSDUnits
        uconvert = New cAiscWSDUnits()
        '
        Dim loadform As frmBeamAnalysisUnits = New frmBeamAnalysisUnits()
        '
        With loadform
            ' The beam form gets the run object as it is at this click; a later PassInputData
            ' builds a new mCrun that this form does not see.
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser
            .BeamSection = mS
            .Units = mLoadUnits
            '
            ' units in US customary = uconvert.YoungsModulus
            ' units in SI =  uconvert.YoungsModulus  * 6895 pa
            Select Case mLoadUnits
                ' If mLoadUnits is neither "US" nor "UK", no modulus or section values are set
                ' before the form is shown.
                Case Is = "US"
                    ' The beam form works in feet: E in kip/ft² (144 = 12²) and I in ft⁴ (12⁴).
                    .YoungsModulus = uconvert.YoungsModulus * 144.0#
                    'Section is in inch units
                    '
                    Select Case mS.Units
                        ' A section unit other than inch, mm or m leaves the form's area and
                        ' inertias unset while the modulus is still assigned.
                        Case Is = "inch"
                            .SectionArea = mS.Area
                            ' Example: Ixx of 1200 in⁴ divided by 12⁴ = 20736 gives about 0.0579
                            ' ft⁴.
                            .SectionIxx = mS.Ixx / 12 ^ 4
                            .SectionIyy = mS.Iyy / 12 ^ 4
                        Case Is = "mm"
                            ' Area divided by 25.4² = 645.16 gives in²; for the inertias, 1e8 mm⁴
                            ' / 416231.4256 ≈ 240.25 in⁴, then / 20736 ≈ 0.01159 ft⁴.
                            .SectionArea = mS.Area / (25.4 ^ 2)
                            .SectionIxx = mS.Ixx / 416231.4256 / 12 ^ 4 '(25.4^4)
                            .SectionIyy = mS.Iyy / 416231.4256 / 12 ^ 4
                        ' The factor 39.37 in per m is used; 1e-4 m⁴ × 39.37⁴ ≈ 240.24 in⁴ before
                        ' the division by 12⁴.
                        Case Is = "m"
                            '
                            .SectionArea = mS.Area * (39.37 ^ 2)
                            '
                            .SectionIxx = mS.Ixx * (39.37 ^ 4) / 12 ^ 4
                            .SectionIyy = mS.Iyy * (39.37 ^ 4) / 12 ^ 4
                    End Select

                Case Is = "UK"
                    '
                    ' units in SI =  uconvert.YoungsModulus  * 6895 pa
                    .YoungsModulus = uconvert.YoungsModulus * 6895
                    Select Case mS.Units
                        Case Is = "inch" 'units must be converted to meters
                            .SectionArea = mS.Area * 25.4 ^ 2 / 1000 ^ 2
                            ' Example: 100 in⁴ × 25.4⁴ / 1000⁴ ≈ 4.162e-5 m⁴.
                            .SectionIxx = mS.Ixx * 25.4 ^ 4 / 1000 ^ 4
                            .SectionIyy = mS.Iyy * 25.4 ^ 4 / 1000 ^ 4
                        Case Is = "mm"
                            '
                            .SectionArea = mS.Area / 1000 ^ 2
                            ' Example: 1e8 mm⁴ / 1000⁴ = 1e-4 m⁴.
                            .SectionIxx = mS.Ixx / 1000 ^ 4
                            .SectionIyy = mS.Iyy / 1000 ^ 4
                        Case Is = "m" 'units in meters are OK
                            '
                            .SectionArea = mS.Area
                            .SectionIxx = mS.Ixx
                            .SectionIyy = mS.Iyy
                    End Select

            End Select
            ' Shown modeless, so this handler returns at once and the beam form runs beside the
            ' main form.
            .Show()
        End With


    End Sub

    Private Sub cmd_test_sec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_test_sec.Click
        '
        ' Purpose: This button handle is used to display
        '          clinametric data in various text boxes.
        '         This code is used for testing underlying modules and code

    End Sub


    Private Sub cmdBatchAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBatchAnalysis.Click


        ' The default form instance is shown first and only then given the section and design
        ' values, so its load-time code runs before these assignments.
        With frmBatchAnalysis
            .Show()
            .BeamSection = mS 'Pass beam section to batch processing form
            .Fy = mFy
            .BeamLb = mLb
            .Col_KLx = mLcolx
            .col_KLy = mLcoly
            .Beam_Cb = mCb
            .Col_Cmx = mCmx
            .col_Cmy = mCmy
            .AllowStressFactor = mAllowSF
        End With


    End Sub


    Private Sub cmdHydroData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHydroData.Click
        '
        ' Purpose: display dialog for input of hydrostatic
        '          data
        ' Date: 8/31/12
        With frmHydroData
            ' ShowDialog is modal, so PassInputData below runs only after the dialog closes and
            ' picks up any hydrostatic fields changed meanwhile.
            .ShowDialog()
        End With
        ' 
        Call PassInputData()
    End Sub
    ''' <summary>
    ''' Sets the display mode on whichever run object mCrun holds now.
    ''' </summary>
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoreData.Click
        '
        ' Purpose: This button handle is used to display
        '          extra code data in various text boxes.
        '
        ' 5/10/09
        mCrun.DataDisplayContents = "codedata"
    End Sub
    ''' <summary>
    ''' Runs only when mLoadingForm is False, so property setters used while the form loads do not
    ''' build run objects early.
    ''' </summary>
    Private Sub PassInputData()
        '
        ' Purpose: Pass data to module of same name
        ' this basModule is used to store
        ' response data to be sent out
        ' Date: 8/31/09
        ' Date: 8/31/12

        If mLoadingForm = False Then

            ' Re-enables the print menu item through the HaveInvalidData setter before the new run
            ' is made.
            HaveInvalidData = False

            ' Old pass/fail marks and result text are cleared so they are never shown against the
            ' new input.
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
            lblShear_0.Text = ""

            If mS.Shape = "I" Then
                fraRT.Visible = True
            Else
                fraRT.Visible = False
            End If
            fraRT.Visible = False
            fraHydrostatic.Visible = False


            ' Net effect by shape: "O" shows and enables the hydrostatic frame; "I" shows and
            ' enables the rt frame; any other shape, e.g. "[", shows the rt frame disabled.
            If mS.Shape = "O" Then 'Tubular is selected
                fraHydrostatic.Visible = True 'Display hydrostatic input
                fraHydrostatic.Enabled = True
            ElseIf mS.Shape = "I" Then
                fraRT.Visible = True
                fraRT.Enabled = True
            Else
                fraRT.Visible = True
                fraRT.Enabled = False
            End If

            ' Fabricated is always the opposite of mIsRolled.
            If mIsRolled Then
                mS.Fabricated = False
            Else
                mS.Fabricated = True
            End If

            ' For "I" the rt formula depends on optRT_F1_3; the other formula takes the unbraced
            ' length mLb. Channels use the channel value; every other shape gets 0.
            If mS.Shape = "I" Then
                If optRT_F1_3.Checked Then
                    mS.rt = mS.rtSymmetricIbeam
                Else
                    mS.rt = mS.rtAISC_WSD_SymmetricIbeam(mLb) '<-new one
                End If

            ElseIf mS.Shape = "[" Then
                mS.rt = mS.rtSymmetricChannel
            Else
                mS.rt = 0 'no shear in other members
            End If


            ' communicate unit input data to units
            ' run object
            mCrun = New cValmeTroRun()


            With mCrun
                .RegisteredUser = mRegisteredUser  'Pass registered user name
                .UseAPIforCHS = mTubularsToAPI
                ' Hydrostatic and ring values are passed only for tubular "O" sections with
                ' mTubularsToAPI set; other cases leave them at the run's own defaults.
                If mS.Shape = "O" And mTubularsToAPI Then 'Tubular is selected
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
            ' All stored section, material, length, load and unit values go in through this one
            ' call; the argument order has to match InputData's parameter list.
            mCrun.InputData(mS, mIsUserFy, mFy, mGrade, mCb, mCmx, mCmy, mAllowSF, mLb, mLcolx, mLcoly, mPax, mMx, mMy, mVy, mLoadUnits)
        End If
    End Sub
    ''' <summary>
    ''' Writes one value per line in a fixed order, and that order is the file layout, so adding or
    ''' moving a line changes the format of every file written afterwards.
    ''' </summary>
    Private Sub SaveData(ByVal fname As String)
        ' PURPOSE: SAVE VARIABLES TO DISK
        Dim ff As Short
        ' FREE UP A FILE NUMBER

        ff = FreeFile()

        ' OPEN THE FILE FOR OUTPUT

        FileOpen(ff, fname, OpenMode.Output)


        ' The header joins "AISC 9th" with mDesignMethod directly, and mDesignMethod is written
        ' again near the end of the file.
        PrintLine(ff, "AISC 9th" & mDesignMethod)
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
            PrintLine(ff, .AISCtorsion_Eo)
            ' Booleans are written as their text form, True or False.
            PrintLine(ff, .Fabricated)

        End With

        ' Design values follow the section block, ending with units, design method and allowable
        ' stress factor.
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
        PrintLine(ff, mAllowSF)


        ' After closing, the path joins the MRU list and the title shows only the file name, e.g.
        ' a path ending in \beam1.txt gives "File: beam1.txt".
        FileClose(ff)
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
    End Sub
    ''' <summary>
    ''' Raised when an entry in the MRU list is chosen; the chosen path is reloaded through
    ''' RestoreData.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

        RestoreData(file_name)
    End Sub
End Class
