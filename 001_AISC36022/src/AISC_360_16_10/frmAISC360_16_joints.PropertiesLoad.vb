' Holds the joint-check form's option and section-file controls and its setup. The write-only
' properties store the registered user, units and design method in form fields: Units also
' refreshes the unit setup at once, and DesignMethod ticks the matching radio button. The Load
' handler sizes the per-member arrays, sets defaults, applies joint type 0, and only then clears
' mIsLoading. AddCalcDetails builds up the calculation report one line at a time.
Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    Public WithEvents Label2 As Label
    Public WithEvents lblMop As Label
    Public WithEvents lblMip As Label
    Public WithEvents lblAxial As Label
    Public WithEvents lblerror As Label
    Public WithEvents optJoint_0 As RadioButton
    Public WithEvents optJoint_1 As RadioButton
    Public WithEvents optJoint_2 As RadioButton
    Public WithEvents optJoint_3 As RadioButton
    Public WithEvents optJoint_4 As RadioButton
    Public WithEvents Frame1 As GroupBox
    Public WithEvents cboSectionFile As ComboBox
    Public WithEvents Label1 As Label

    Private WithEvents m_MruList As cMruList


    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)
            mUnits = Value
            SetUpUnits()
        End Set
    End Property

    ''' <summary>
    ''' Any value other than exactly "LRFD", including an empty string, selects ASD.
    ''' </summary>
    Public WriteOnly Property DesignMethod() As String
        Set(ByVal Value As String)
            mDesignMethod = Value
            If mDesignMethod = "LRFD" Then
                optDesignMethodLRFD.Checked = True
            Else
                optDesignMethodASD.Checked = True
            End If
        End Set
    End Property

    Private Sub frmAISC360_joints_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ReDim to 3 gives indices 0 to 3; mIR becomes a 4 by 6 array.
        ReDim mB(3)
        ReDim mH(3)
        ReDim mt(3)
        ReDim mFy(3)
        ReDim mSect(3)
        ReDim mTheta(3)
        ReDim mNeta(3)
        ReDim mBeta(3)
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
        ReDim mIR(3, 5)

        mAppName = "AISC 360-16 Chapter K "
        mVersion = "2.1.0"
        mVersionDate = "5 January 2019"
        ' The title uses whatever design method was set before Load, so it ends without a method
        ' if the property was never set.
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle

        lblGen_5.Text = "Ɵ"

        m_MruList = New cMruList("AISC360_MRU", "frmJoint", mnuFileM, 5)

        mMr_ip(1) = 0
        mMr_op(1) = 0
        mMr_ip(2) = 0
        mMr_op(2) = 0

        mIsCHS = True
        lblUse_360_10.Visible = False
        mIs_TY = True

        optSectionCHS.Checked = True

        optJoint_0.Checked = True
        ' Joint type 0 is applied while mIsLoading has not yet been cleared, so the arrays sized
        ' above must already exist.
        optJoint_Changed(0)
        mIsLoading = False

        txtIn_01.Focus()

        SetScreenForUnits()
        SetUpUnits()
        ' Any units value other than "US" ticks the UK option.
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
        ' Index 0 makes "British" the default section file.
        cboSectionFile.SelectedIndex = 0

    End Sub

    Private Sub AddCalcDetails(ByRef s As String)
        ' Each call appends the text followed by a carriage return and line feed; s itself is left
        ' unchanged.
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

End Class
End Namespace
