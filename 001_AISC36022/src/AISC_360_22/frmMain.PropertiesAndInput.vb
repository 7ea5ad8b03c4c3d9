' The form exposes properties through which calling code pushes section, material,
' resistance-factor, hydrostatic and ring data into private fields, and reads back member lengths
' and the code-check object. Assigning SectionObject or calling RunCodeCheck goes through
' PassInputData. PassInputData blanks every result label, sets the torsion and flange controls for
' the section shape, then calls RunAISC unless the form is still loading. SaveData writes the
' current inputs one value per line and adds the file to the MRU list; picking an MRU entry calls
' RestoreData. Fields shared across the partial class, such as mS, mDesignMethod and mLoadingForm,
' carry state between these steps.
Option Strict Off
Option Explicit On

Imports System.IO
Imports SecureOnCloudClient
Namespace AISC_360_22
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	Public WithEvents txt_KzL As System.Windows.Forms.TextBox
	Public WithEvents lbl_KzL As System.Windows.Forms.Label
	''' <summary>
	''' PassInputData enables this box only for shapes "O" and "[]"; for any other shape it disables
	''' the box and sets its text to 0.
	''' </summary>
	Public WithEvents txtMz_Torsion As System.Windows.Forms.TextBox
	Public WithEvents lblMz_Torsion As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents txtG5_Lv As System.Windows.Forms.TextBox
	''' <summary>
	''' PassInputData enables this label only when the section shape is "O".
	''' </summary>
	Public WithEvents lblG5_Lv As System.Windows.Forms.Label
	
	'Identifies the section to be analysed
	

	Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Write-only, so callers cannot read the client back through this property; it is only stored
    ''' in mClient.
    ''' </summary>
    Public WriteOnly Property Client() As SOCClient
        Set(ByVal Value As SOCClient)
            mClient = Value
        End Set
    End Property
    Public WriteOnly Property LicenceDataFile() As String
        Set(ByVal Value As String)
            mLicenceDataFileName = Value
        End Set
    End Property
    Public ReadOnly Property HomeDirectory() As String
        Get
            ' Assigning to the property name sets the value the getter returns; the same pattern
            ' is used by the other getters here.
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
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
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
    ''' <summary>
    ''' True disables the print menu and False enables it. PassInputData sets False at its start, so
    ''' printing is re-enabled on every recalculation until something sets True again.
    ''' </summary>
    Public WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal Value As Boolean)
            Select Case Value
                Case True
                    mnuprintM.Enabled = False
                Case False
                    mnuprintM.Enabled = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the section and immediately recalculates, so assigning a section
    ''' refreshes every result. Once the form has loaded, PassInputData reads mS.Shape, so the
    ''' section must not be Nothing by then.
    ''' </summary>
    Public Property SectionObject() As cSectionProperties
        Get
            SectionObject = mS
        End Get
        Set(ByVal newS As cSectionProperties)
            mS = newS
            PassInputData()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property
    Public WriteOnly Property MomentMajor() As Double
        Set(ByVal Value As Double)
            ' Formats to two decimals before display, for example 3.14159 shows as "3.14" and 0.5
            ' as "0.50".
            txtInput_8.Text = Format(Value, "#0.00")
        End Set
    End Property
    Public WriteOnly Property MomentMinor() As Double
        Set(ByVal Value As Double)
            txtInput_9.Text = Format(Value, "#0.00")
        End Set
    End Property
    Public WriteOnly Property Fyield() As Double
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property
    Public WriteOnly Property PhiOmegaNonStandard() As Boolean
        Set(ByVal Value As Boolean)
            ' Only the flag for the current mDesignMethod changes; the flag for the other method
            ' keeps its old value. If mDesignMethod is neither "LRFD" nor "ASD", neither flag
            ' changes, but the label is still shown or hidden.
            If Value = True Then
                If mDesignMethod = "LRFD" Then mPhiNonstandard = True
                If mDesignMethod = "ASD" Then mOmegaNonstandard = True
                lblPhiNonstandard.Visible = True
            Else
                If mDesignMethod = "LRFD" Then mPhiNonstandard = False
                If mDesignMethod = "ASD" Then mOmegaNonstandard = False
                lblPhiNonstandard.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' The phi and omega setters only store values; nothing is recalculated until PassInputData
    ''' runs again.
    ''' </summary>
    Public WriteOnly Property PhiAISC_t() As Single
        Set(ByVal Value As Single)
            mPhi_t = Value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_c() As Single
        Set(ByVal Value As Single)
            mPhi_c = Value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_b() As Single
        Set(ByVal Value As Single)
            mPhi_b = Value
        End Set
    End Property
    Public WriteOnly Property PhiAISC_v() As Single
        Set(ByVal Value As Single)
            mPhi_v = Value
        End Set
    End Property
    Public WriteOnly Property Omega_t() As Single
        Set(ByVal Value As Single)
            mOmega_t = Value
        End Set
    End Property
    Public WriteOnly Property Omega_c() As Single
        Set(ByVal Value As Single)
            mOmega_c = Value
        End Set
    End Property
    Public WriteOnly Property Omega_b() As Single
        Set(ByVal Value As Single)
            mOmega_b = Value
        End Set
    End Property
    Public WriteOnly Property Omega_v() As Single
        Set(ByVal Value As Single)
            mOmega_v = Value
        End Set
    End Property
    ''' <summary>
    ''' These hydrostatic, wave and ring setters only store values and do not trigger a
    ''' recalculation.
    ''' </summary>
    Public WriteOnly Property HydroDataLoaded() As Boolean
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property
    Public WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal Value As Boolean)
            mAddHydroEndForce = Value
        End Set
    End Property
    Public WriteOnly Property WaveLength() As Single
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

    ''' <summary>
    ''' Returned as Object, so callers use its members through late binding, which Option Strict Off
    ''' permits.
    ''' </summary>
    Public ReadOnly Property CodeCheckObject() As Object
        Get
            CodeCheckObject = mCrun
        End Get
    End Property
    Public ReadOnly Property BeamLb() As Single
        Get
            BeamLb = mLb
        End Get
    End Property
    Public ReadOnly Property BeamLcolMajor() As Single
        Get
            BeamLcolMajor = mLcolx
        End Get
    End Property
    Public ReadOnly Property BeamLcolMinor() As Single
        Get
            BeamLcolMinor = mLcoly
        End Get
    End Property
    ''' <summary>
    ''' Public entry point that reruns the whole clear-and-check sequence with the current inputs.
    ''' </summary>
    Public Sub RunCodeCheck()
        PassInputData()
    End Sub
    Private Sub PassInputData()
        '   ******************************************************************************
        '   An allowable stress analysis. It may be used to "code check" a number of different
        '   sections, using the same input data. The intention is to allow the
        '   values of Lb, Cb, Lcolx and Lcoly to be varied, so the effect on the
        '   code checks can be seen. This is handled by TEXT INPUT BOXES on this
        '   data entry screen. When the text changes in those boxes, the results
        '   are calculated again and immediate feededback provided to the user.
        '
        '   The routine STRESS performs the calculations, and provides code check objects
        '   which deliver the acceptance ratios and our comments in passing.
        '   ******************************************************************************
        HaveInvalidData = False
        ' Every result, pass/fail, ratio and extra-data display is cleared first. This keeps stale
        ' figures from an earlier section on screen only if RunAISC is not reached, for example
        ' while loading.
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
        ' While mLoadingForm is set, only the clearing above happens: shape-dependent controls are
        ' left as they are and RunAISC is not called.
        If Not mLoadingForm Then
            ' Torsion input applies only to "O" and "[]" shapes. Resetting it to 0 for other
            ' shapes stops a torsion value typed for an earlier section from carrying into the
            ' check.
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                txtMz_Torsion.Enabled = True
                txtMz_Torsion.Enabled = True
                lblMz_Torsion.Enabled = True
                If mS.Shape = "O" Then
                    lblG5_Lv.Enabled = True
                Else
                    lblG5_Lv.Enabled = False
                End If
            Else
                txtMz_Torsion.Enabled = False
                ' Assigning the number 0 to Text relies on the implicit conversion allowed by
                ' Option Strict Off, giving "0".
                txtMz_Torsion.Text = 0
                lblMz_Torsion.Enabled = False
                lblG5_Lv.Enabled = False
            End If
            ' For a singly symmetric I, the option buttons choose which flange is in compression:
            ' optBendingFlange_0 checked gives 1, otherwise 2. This is set on the section before
            ' RunAISC reads it.
            If mS.IsSingleSymmetricI Then
                'Single symmetric I sections
                fraSingleSymBendingC.Enabled = True
                Select Case optBendingFlange_0.Checked
                    Case True
                        mS.CompressionFlangeIs = 1
                    Case False
                        mS.CompressionFlangeIs = 2
                End Select
            Else
                ' For other sections the frame is disabled and CompressionFlangeIs is left as it
                ' was.
                fraSingleSymBendingC.Enabled = False
            End If
            ' Runs last, so it sees the updated control states and compression-flange choice.
            RunAISC()
        End If
    End Sub

    ''' <summary>
    ''' Writes one value per line in a fixed order, so any reader must read the fields in exactly
    ''' this sequence; adding a field anywhere but the end shifts every later value.
    ''' </summary>
    Private Sub SaveData(ByVal fname As String)
        'Save data used for the code check. This file is used to pass input data
        'to the Hydrodynamic loading program
        Dim fnum As Short

        ' FreeFile returns a file number not already open, which the legacy file functions below
        ' use.
        fnum = FreeFile()

        ' Output mode creates the file or overwrites an existing one.
        FileOpen(fnum, fname, OpenMode.Output)

        ' The design method is written both in this header line and again later as its own field.
        PrintLine(fnum, "AISC 360 " & mDesignMethod)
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
            PrintLine(fnum, .AISCtorsion_Eo)
            PrintLine(fnum, .Fabricated)
        End With

        ' Material, moment factors and effective lengths follow the section geometry.
        PrintLine(fnum, mFy)
        PrintLine(fnum, mCb)
        PrintLine(fnum, mCmx)
        PrintLine(fnum, mCmy)
        PrintLine(fnum, mLb)
        PrintLine(fnum, mLcolx)
        PrintLine(fnum, mLcoly)

        ' Applied axial force, major and minor moments, and shear come next.
        PrintLine(fnum, mPu)
        PrintLine(fnum, mMux)
        PrintLine(fnum, mMuy)
        PrintLine(fnum, mVuy)

        PrintLine(fnum, mLoadUnits)
        PrintLine(fnum, mDesignMethod)
        PrintLine(fnum, mSteelThicknessCode)

        ' This format version follows the fields above. A reader can use it to tell which layout of
        ' those fields it has.
        PrintLine(fnum, "1.0") 'MODEL VERSION NUMBER

        ' Lc.z, Mrz and G5 Lv come after the version line, so the fields above keep their places.
        PrintLine(fnum, mLcolz)
        ' Written after the version line, so a reader that stops at the version line still finds
        ' all earlier fields in their places.
        PrintLine(fnum, mMuz)
        PrintLine(fnum, mG5_Lv)

        ' The file is closed before the MRU list and caption are updated, so a failure while
        ' writing leaves both unchanged.
        FileClose(fnum)

        'SET THE CAPTION TO REFLECT THE LATEST SAVEDATA FUNCTION
        m_MruList.Add(fname)
        ' The caption shows only the file name, for example a path ending in beam.dat gives mTitle
        ' followed by "   File: beam.dat".
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)

    End Sub

    ''' <summary>
    ''' Selecting an entry in the MRU list reloads that file through RestoreData.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        RestoreData(file_name)
    End Sub
End Class
End Namespace
