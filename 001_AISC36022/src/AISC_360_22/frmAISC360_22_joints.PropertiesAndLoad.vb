' A joint-design form's properties and startup code. The three write-only properties store the
' user name, units and design method and update the related controls. The Load handler sizes the
' per-member calculation arrays, sets the caption and recently-used file list, and applies the
' default section, joint, units, design-method and section-file choices. AddCalcDetails builds the
' calculation text one line at a time.
Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblMop As System.Windows.Forms.Label
    Public WithEvents lblMip As System.Windows.Forms.Label
    Public WithEvents lblAxial As System.Windows.Forms.Label
    Public WithEvents lblerror As System.Windows.Forms.Label
    Public WithEvents optJoint_0 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_2 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_3 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_4 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cboSectionFile As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label

    '----------------------------------------------------------------------
    ' Calculation variables  (2 = brace2, 1 = brace1, 0 = chord)
    '----------------------------------------------------------------------

    '----------------------------------------------------------------------
    ' Design Code variables 
    '----------------------------------------------------------------------

    '----------------------------------------------------------------------
    ' Report generation variables
    '----------------------------------------------------------------------
    ' Version and copyright message variables


    Private WithEvents m_MruList As cMruList        ' manage the most recently used list

    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Units calls SetUpUnits straight away, so a change made after the form has loaded
    ''' takes effect at once.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)
            mUnits = Value
            SetUpUnits()
        End Set
    End Property

    Public WriteOnly Property DesignMethod() As String
        Set(ByVal Value As String)
            mDesignMethod = Value
            ' Any value other than "LRFD" selects the ASD option.
            If mDesignMethod = "LRFD" Then optDesignMethodLRFD.Checked = True Else optDesignMethodASD.Checked = True
        End Set
    End Property


    ''' <summary>
    ''' The caption is built from mDesignMethod here, so DesignMethod must be set before the form
    ''' loads for the method to appear in the title; the setter does not update the caption.
    ''' </summary>
    Private Sub frmAISC360_joints_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The flag stays True while the default section and joint options are applied and is
        ' cleared before the units controls are set.
        mIsLoading = True

        ' ReDim(3) gives indices 0 to 3, four slots, enough for the chord (0) and both braces (1
        ' and 2).
        ReDim mB(3)
        ReDim mH(3)
        ReDim mt(3)
        ReDim mFy(3)

        ReDim mSect(3)
        ReDim mBeta(3)
        ReDim mBe_b(3)
        ReDim mBe_p(3)
        ReDim mB_eoi(3)
        ReDim mB_eov(3)
        ReDim mTheta(3)
        ReDim mNeta(3)
        ReDim mBeta_eop(3)
        ReDim mBe_b(3)

        ReDim mP_r(3)
        ReDim mMr_ip(3)
        ReDim mMr_op(3)

        ReDim mP_c(3)
        ReDim mP_c_case(3)
        ReDim mMc_ip(3)
        ReDim mMc_op(3)
        ReDim mMc_ip_case(3)
        ReDim mMc_op_case(3)

        ' Two-dimensional, giving 4 by 6 slots, indices 0 to 3 and 0 to 5.
        ReDim mIR(3, 5)

        '----------------------------------------------------------------------
        ' Report generation variables
        '----------------------------------------------------------------------
        mAppName = "AISC 360-22 Chapter K "
        mVersion = "2.2.0"
        mVersionDate = "14 December 2024"
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle

        lblGen_5.Text = "Ɵ"

        ' Get the most recent File list
        m_MruList = New cMruList("AISC360_MRU", "frmJoint", mnuFileM, 5)

        '----------------------------------------------------------------------
        ' Initialise general member variables 
        '----------------------------------------------------------------------
        mIsCHS = True
        mIs_TY = True

        optSectionCHS.Checked = True

        optJoint_0.Checked = True
        ' The handler is called directly with index 0 so the first joint type's settings are
        ' applied even if checking the button raises no change.
        optJoint_Changed(0)


        mIsLoading = False

        txtIn_01.Focus()

        ' Set the controls for the standard units
        SetScreenForUnits()
        SetUpUnits()

        If mUnits = "US" Then
            optUnits_US.Checked = True
        Else
            optUnits_UK.Checked = True
        End If
        If mDesignMethod = "LRFD" Then
            optDesignMethodLRFD.Checked = True
        Else
            optDesignMethodASD.Checked = True
        End If

        cboSectionFile.Items.Add("British")
        cboSectionFile.Items.Add("American")
        ' Index 0 selects the first entry added, "British".
        cboSectionFile.SelectedIndex = 0

        mIsLoading = False

        ' Required moments and axial loads for the chord and both braces start at zero.
        mMr_ip(0) = 0.0
        mMr_op(0) = 0.0
        mMr_ip(1) = 0.0
        mMr_op(1) = 0.0
        mMr_ip(2) = 0.0
        mMr_op(2) = 0.0
        mP_r(0) = 0.0
        mP_r(1) = 0.0
        mP_r(2) = 0.0

    End Sub

    ''' <summary>
    ''' The text is appended followed by a new line, so an empty string adds a blank line; s is
    ''' passed ByRef but is not changed.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub


End Class
End Namespace
