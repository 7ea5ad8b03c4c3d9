' The partial form takes the program's inputs through write-only properties: app settings, phi and
' omega factors, hydrostatic and wave data, and ring dimensions are stored in backing fields for
' other parts of the class to use. Read-only properties hand back app details and the lengths and
' check object that the run leaves in mLb, mLcolx, mLcoly and mCrun. Setting SectionObject or
' calling RunCodeCheck both go through PassInputData. PassInputData clears every result label and
' hides the pass/fail markers. Then, unless mLoadingForm is set, it adapts the torsion and
' compression-flange controls to mS and calls RunAISC.
Imports UserData_NET

Namespace AISC_360_16_10

    Partial Public Class frmMain
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' lbl_KzL's caption is rewritten by PassInputData for open sections, and the wording
        ''' depends on mUseSpec_1.
        ''' </summary>
        Public WithEvents txt_KzL As System.Windows.Forms.TextBox
        Public WithEvents lbl_KzL As System.Windows.Forms.Label
        ''' <summary>
        ''' Enabled only for the closed shapes "O" and "[]". For any other shape PassInputData
        ''' disables it and writes zero into it.
        ''' </summary>
        Public WithEvents txtMz_Torsion As System.Windows.Forms.TextBox
        Public WithEvents lblMz_Torsion As System.Windows.Forms.Label
        Public WithEvents Label6 As System.Windows.Forms.Label
        Public WithEvents txtG5_Lv As System.Windows.Forms.TextBox
        Public WithEvents lblG5_Lv As System.Windows.Forms.Label

        '2014

        '2014
        ''' <summary>
        ''' Declared WithEvents so its events can be handled in this form.
        ''' </summary>
        Private WithEvents m_MruList As cMruList

        ''' <summary>
        ''' The value is only stored in mClient. With no getter, callers can't read it back through
        ''' this property.
        ''' </summary>
        Public WriteOnly Property Client() As SecureOnCloudClient.SOCClient
            Set(ByVal value As SecureOnCloudClient.SOCClient)
                mClient = value
            End Set
        End Property

        Public WriteOnly Property LicenceDataFile() As String
            Set(ByVal value As String)
                mLicenceDataFileName = value
            End Set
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

        Public Property RegisteredUser() As String
            Get
                Return mRegisteredUser
            End Get
            Set(ByVal value As String)
                mRegisteredUser = value
            End Set
        End Property

        Public ReadOnly Property AppHelpFile() As String
            Get
                Return mAppHelpFileName
            End Get
        End Property

        ''' <summary>
        ''' True disables the print menu and False enables it. Nothing here records the flag, so its
        ''' state can only be inferred from mnuprintM.Enabled.
        ''' </summary>
        Public WriteOnly Property HaveInvalidData() As Boolean
            Set(ByVal value As Boolean)
                Select Case value
                    Case True
                        '2013
                        mnuprintM.Enabled = False


                    Case False
                        '2013
                        mnuprintM.Enabled = True
                End Select
            End Set
        End Property


        ''' <summary>
        ''' The setter calls PassInputData straight away, so assigning a section clears the results
        ''' and re-runs the check unless the form is loading. In that path mS.Shape is read, so the
        ''' section must not be Nothing once mLoadingForm is False.
        ''' </summary>
        Public Property SectionObject() As cSectionProperties
            Get
                Return mS
            End Get
            Set(ByVal value As cSectionProperties)
                mS = value
                PassInputData()
            End Set
        End Property
        '2014
        Public WriteOnly Property UserSectionCancelled() As Boolean
            Set(ByVal value As Boolean)
                mUserSectionCancelled = value
            End Set
        End Property
        '2014

        Public WriteOnly Property MomentMajor() As Double
            Set(ByVal value As Double)
                ' Writes the value into the input box rounded to two decimals, e.g. 3.14159
                ' becomes "3.14" and 0.5 becomes "0.50". No check is run; call RunCodeCheck to use
                ' it.
                txtInput_8.Text = Format(value, "#0.00")
            End Set
        End Property
        Public WriteOnly Property MomentMinor() As Double
            Set(ByVal value As Double)
                ' Same two-decimal formatting as MomentMajor, but into txtInput_9.
                txtInput_9.Text = Format(value, "#0.00")
            End Set
        End Property
        Public WriteOnly Property Fyield() As Double
            Set(ByVal value As Double)
                ' Only stored; nothing is recalculated until the next check run.
                mFy = value
            End Set
        End Property

        Public WriteOnly Property PhiOmegaNonStandard() As Boolean
            Set(ByVal value As Boolean)
                ' Only the flag for the current mDesignMethod changes, so the design method must
                ' be set before this property. If mDesignMethod is neither exactly "LRFD" nor
                ' "ASD", no flag changes, but the label is still shown or hidden.
                If value = True Then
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

        Public WriteOnly Property PhiAISC_t() As Single
            Set(ByVal value As Single)
                ' These resistance factors are kept as Single and take effect only when a later
                ' run reads them.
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
        'Vessel kits 2011
        Public WriteOnly Property Omega_t() As Single
            Set(ByVal value As Single)
                ' The omega counterparts of the phi setters, also stored without triggering a run.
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
        'amended to this in 2008
        Public WriteOnly Property HydroDataLoaded() As Boolean
            Set(ByVal value As Boolean)
                ' This and the following wave, depth and ring setters only fill fields for use
                ' elsewhere in the class. None of them validates its value or starts a check.
                mHaveHydroData = value
            End Set
        End Property
        Public WriteOnly Property AddHydrostaticEndForce() As Boolean
            Set(ByVal value As Boolean)
                mAddHydroEndForce = value
            End Set
        End Property
        Public WriteOnly Property WaveLength() As Single
            Set(ByVal value As Single)
                mWaveL = value
            End Set
        End Property
        Public WriteOnly Property WaveHeight() As Single
            Set(ByVal value As Single)
                mWaveH = value
            End Set
        End Property
        Public WriteOnly Property StillWaterDepth() As Single
            Set(ByVal value As Single)
                mSWD = value
            End Set
        End Property
        Public WriteOnly Property MemberDepth() As Single
            Set(ByVal value As Single)
                mMemberDepth = value
            End Set
        End Property
        Public WriteOnly Property RingSpacing() As Single
            Set(ByVal value As Single)
                mRingSpacing = value
            End Set
        End Property
        Public WriteOnly Property RingType() As String
            Set(ByVal value As String)
                mRingType = value
            End Set
        End Property
        Public WriteOnly Property RingWebT() As Single
            Set(ByVal value As Single)
                mRingtw = value
            End Set
        End Property
        Public WriteOnly Property RingWebD() As Single
            Set(ByVal value As Single)
                mRingWebD = value
            End Set
        End Property
        Public WriteOnly Property RingFlangeT() As Single
            Set(ByVal value As Single)
                mRingTf = value
            End Set
        End Property
        Public WriteOnly Property RingFlangeB() As Single
            Set(ByVal value As Single)
                mRingBf = value
            End Set
        End Property
        ''' <summary>
        ''' Returns mCrun typed as Object, so callers must cast it to the type the run stored there.
        ''' </summary>
        ReadOnly Property CodeCheckObject() As Object
            Get
                Return mCrun
            End Get
        End Property
        ReadOnly Property BeamLb() As Single
            Get
                ' The value is whatever the last run left in mLb; it reads zero if no run has set
                ' it yet.
                Return mLb
            End Get
        End Property
        ReadOnly Property BeamLcolMajor() As Single
            Get
                Return mLcolx
            End Get
        End Property
        ReadOnly Property BeamLcolMinor() As Single
            Get
                Return mLcoly
            End Get
        End Property

        Public Sub RunCodeCheck()
            ' Public entry point for re-running the check after inputs were changed through the
            ' write-only properties.
            PassInputData()
        End Sub

        Private Sub PassInputData()
            ' Re-enables printing at the start of every pass, so a print block left from a
            ' previous run is lifted before new results exist.
            HaveInvalidData = False ' ugly!
            ' The pass/fail markers are hidden first, so stale verdicts don't stay visible if
            ' RunAISC is skipped during loading.
            lblPass_Fail_0.Visible = False
            lblPass_Fail_1.Visible = False
            lblPass_Fail_2.Visible = False
            lblPass_Fail_3.Visible = False
            lblPass_Fail_4.Visible = False
            lblPass_Fail_5.Visible = False

            ' Every result, stress, shear and ratio label is blanked here rather than in RunAISC.
            ' Labels that a run doesn't rewrite therefore stay empty instead of showing old
            ' numbers.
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


            ' While the form is loading, only the clearing above happens. mS isn't touched and
            ' RunAISC isn't called, so controls can be initialised before a section exists.
            If mLoadingForm = False Then
                '2014 For 2009 10 "O" or "[]"
                'It is only when it is a closed tube that Mz is active.  It can also require Kz for round corners.
                'Not needed if it is an open section as Mz is zero.
                If mS.Shape = "O" Or mS.Shape = "[]" Then
                    txtMz_Torsion.Enabled = True
                    txtMz_Torsion.Enabled = True
                    lblMz_Torsion.Enabled = True
                Else
                    txtMz_Torsion.Enabled = False
                    ' Assigning the number 0 relies on implicit conversion to the text "0", so a
                    ' later read of the box gives zero torsion for open sections.
                    txtMz_Torsion.Text = 0
                    lblMz_Torsion.Enabled = False
                    ' The caption is changed only in this open-section branch. A closed section
                    ' keeps whichever caption the box last had.
                    If mUseSpec_1 = True Then
                        lbl_KzL.Text = "Lc.z  col z-z (E4.)" ' 2013 was “Lb z-z misplaced with effective length”!
                    Else
                        lbl_KzL.Text = "Kz.L  col LTB (E4.)" ' 2013 was “Lb z-z misplaced with effective length”!
                    End If


                End If

                ' For a singly symmetric I, the compression flange code comes from the radio
                ' buttons: 1 when optBendingFlange_0 is checked, otherwise 2.
                If mS.IsSingleSymmetricI Then
                    fraSingleSymBendingC.Enabled = True
                    If optBendingFlange_0.Checked = True Then
                        mS.CompressionFlangeIs = 1 ' Steel
                    Else
                        mS.CompressionFlangeIs = 2 'Concrete
                    End If
                Else
                    ' The frame is disabled for other sections, and CompressionFlangeIs keeps its
                    ' previous value.
                    fraSingleSymBendingC.Enabled = False
                End If
                ' Runs last, so the check sees the torsion input and compression flange set just
                ' above.
                RunAISC()
            End If

        End Sub

    End Class

End Namespace
