' Exposes the main form's state to outside callers through properties that mostly just read or
' write private fields: resistance factors, wave and ring data, the licensing client and file
' name, and application details. Two members go further: setting SectionObject stores the section
' and then calls PassInputData, and RunCodeCheck calls PassInputData on whatever section is
' already stored. The moment setters store nothing in fields; they write formatted text into input
' text boxes, and HaveInvalidData switches the print menu on or off.
Imports SecureOnCloudClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public WithEvents label fields let other code on the form read and set their text directly,
    ''' and let handlers attach to them through Handles clauses.
    ''' </summary>
    Public WithEvents lblCodeCheck_23 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_24 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_5 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_4 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_3 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_0 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_4 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_9 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_8 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_7 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_6 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_5 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_14 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_13 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_12 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_11 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_10 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_19 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_18 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_17 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_16 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_15 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_0 As System.Windows.Forms.Label
    Public WithEvents lblYieldRatioMin As System.Windows.Forms.Label
    Public WithEvents lblYieldRatioMax As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_8 As System.Windows.Forms.Label

#Region " Declarations "
    ' Used to maintain a list of most recently used files.
    Private WithEvents m_MruList As cMruList

#End Region

#Region " Properties "

    ''' <summary>
    ''' The setter assigns mS before calling PassInputData, so that call sees the new section.
    ''' Assigning the same object again still calls PassInputData again.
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

    ''' <summary>
    ''' Only the formatted text in txtInput_8 keeps the value, rounded to two decimals with no
    ''' thousands separator. For example, 1234.5 becomes "1234.50" and 0.5 becomes "0.50".
    ''' </summary>
    Public WriteOnly Property MomentMajor() As Double
        Set(ByVal Value As Double)
            txtInput_8.Text = Format(Value, "#0.00")
        End Set
    End Property

    ''' <summary>
    ''' Works the same way as MomentMajor but writes to txtInput_9, so any more precise value is
    ''' reduced to two decimals.
    ''' </summary>
    Public WriteOnly Property MomentMinor() As Double
        Set(ByVal Value As Double)
            txtInput_9.Text = Format(Value, "#0.00")
        End Set
    End Property

    ''' <summary>
    ''' CSng narrows the Double to Single, so digits beyond about seven significant figures are lost
    ''' before the value is stored in mFy.
    ''' </summary>
    Public WriteOnly Property Fyield() As Double
        Set(ByVal Value As Double)
            mFy = CSng(Value)
        End Set
    End Property

    ''' <summary>
    ''' The picture's visibility simply follows the flag: True shows picPhiNonstandard and False
    ''' hides it.
    ''' </summary>
    Public WriteOnly Property PhiOmegaNonStandard() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                picPhiNonstandard.Visible = True
            Else
                picPhiNonstandard.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each of the four phi setters and the four omega setters below stores its value unchanged in
    ''' its own field. None of them validates the value, so zero or negative values are kept as
    ''' given.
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
    ''' These two flags are only stored here. Nothing in this file reads them back or acts on them
    ''' when they are set.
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

    ''' <summary>
    ''' The wave, depth and spacing setters copy the value straight into Single fields, with no
    ''' range check or unit conversion.
    ''' </summary>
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

    ''' <summary>
    ''' The ring type is kept as the exact string passed in, including Nothing or an empty string.
    ''' </summary>
    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property

    ''' <summary>
    ''' The four ring dimension setters each store one Single unchanged.
    ''' </summary>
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
    ''' mCrun is returned typed as Object, so a caller must cast it before using any of its members.
    ''' </summary>
    Public ReadOnly Property CodeCheckObject() As Object
        Get
            Return mCrun
        End Get
    End Property

    ''' <summary>
    ''' These three lengths can only be read from outside the form. Changes to them have to come
    ''' from code inside the form that writes mLb, mLcolx and mLcoly.
    ''' </summary>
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
    ''' Only the reference to the client is stored, with no null check, so later use of mClient
    ''' relies on a caller having set it.
    ''' </summary>
    Public WriteOnly Property Client() As SOCClient
        Set(ByVal value As SOCClient)
            mClient = value
        End Set
    End Property

    Public WriteOnly Property LicenceDataFile() As String
        Set(ByVal value As String)
            mLicenceDataFileName = value
        End Set
    End Property

    Public ReadOnly Property LoadUnits() As String
        Get
            Return mLoadUnits
        End Get
    End Property

    Public ReadOnly Property HomeDirectory() As String
        Get
            Return mAppHomeDirectory
        End Get
    End Property

    Public ReadOnly Property AppVersionDate() As String
        Get
            Return mAppVersionDate
        End Get
    End Property

    Public ReadOnly Property AppVersion() As String
        Get
            Return mAppVersion
        End Get
    End Property

    Public ReadOnly Property AppName() As String
        Get
            Return mAppName
        End Get
    End Property

    ''' <summary>
    ''' Apart from SectionObject, this is the only property that callers can both read and write.
    ''' </summary>
    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    Public ReadOnly Property AppHelpFile() As String
        Get
            Return mAppHelpFileName
        End Get
    End Property
    ''' <summary>
    ''' The two cases cover both Boolean values. True disables mnuprintM and False enables it, so
    ''' the menu's enabled state is always the opposite of the flag.
    ''' </summary>
    Public WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal Value As Boolean)
            Select Case Value
                Case Is = False
                    mnuprintM.Enabled = True
                Case Is = True
                    mnuprintM.Enabled = False
            End Select
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Does the same as the SectionObject setter without replacing mS, so it reruns PassInputData
    ''' on the section stored most recently.
    ''' </summary>
    Public Sub RunCodeCheck()
        Call PassInputData()
    End Sub

#End Region

End Class
