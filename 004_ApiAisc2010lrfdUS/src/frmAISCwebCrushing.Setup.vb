' Checks a steel section's flanges and webs under concentrated forces, using either the 1989 ASD
' rules or the 360 rules as chosen by mDesignCode. Callers set the section, the yield stress, the
' units, the design code and the method through write-only properties before the form is shown.
' The Load handler then titles the five check frames, resets every phi and omega factor to its
' default, fills the inputs, reads the section data file and calls RecalculateAll. Values are held
' in US units (inch, ksi, kip) and are multiplied by the mcv factors only when written to a label
' or textbox. DisplayResults writes the unit captions and then hands off to Display1989 or
' Display360.
Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblMyeild As System.Windows.Forms.Label
#End Region
#Region "Properties"

    ''' <summary>
    ''' Converts a non-inch section by calling ConvertUnits on the object passed in. Unlike
    ''' SectionObject, it neither sets the k distance nor recalculates, so it suits setup before
    ''' Load, which does both.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value
            If mS.Units <> "inch" Then mS.ConvertUnits("mm_in")
        End Set
    End Property
    ''' <summary>
    ''' One value feeds both flange and web yield stress, held in ksi. After Load the user can
    ''' change them separately in txtFyf and txtFyw.
    ''' </summary>
    Public WriteOnly Property Fy() As Double
        Set(ByVal Value As Double)
            mFyf = Value
            mFyw = Value
        End Set
    End Property
    ''' <summary>
    ''' Any value other than "US", in any letter case, is treated as SI. "US" sets the mcv
    ''' conversion factors to 1, SI to its factors. Stored values stay in US units and are only
    ''' multiplied by these factors for display.
    ''' </summary>
    Public WriteOnly Property Units_US_UK() As String
        Set(ByVal Value As String)

            ' Used only as a source of the SI conversion factors.
            Dim modUnit As New cCodeUnitConvert

            Select Case UCase(Value)
                Case Is = "US"
                    mcvL = 1.0#
                    mcvA = 1.0#
                    mcvP = 1.0#
                    mcvF = 1.0#
                    mcvM = 1.0#
                    mLoadUnits = "US"
                Case Else
                    mcvL = modUnit.inch_mm
                    mcvA = modUnit.inch2_mm2
                    mcvP = modUnit.kip_kN
                    mcvF = modUnit.ksi_MPa
                    mcvM = modUnit.kipin_kNm
                    mLoadUnits = "SI"
            End Select
        End Set

    End Property
    ''' <summary>
    ''' Expected to be "360" or "1989". Load checks for "360", while DisplayResults checks for
    ''' "1989".
    ''' </summary>
    Public WriteOnly Property DesignCode_1989_360() As String
        Set(ByVal Value As String)
            mDesignCode = Value

        End Set
    End Property
    ''' <summary>
    ''' "LRFD" selects optLRFD and the phi warning text. Any other value is treated as ASD.
    ''' </summary>
    Public WriteOnly Property DesignMethod_LRFD_ASD() As String
        Set(ByVal Value As String)
            mDesignMethod = Value

        End Set
    End Property
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property
    Public Property SectionObject() As cSectionProperties
        Get
            Return mS
        End Get


        Set(ByVal Value As cSectionProperties)
            ' The same inch conversion as Section, followed by a k update and a full
            ' recalculation, so this setter can swap sections while the form is open.
            mS = Value
            If mS.Units <> "inch" Then mS.ConvertUnits("mm_in")
            ' k is the flange thickness plus the root radius. For example, Tflange1 = 0.5 and
            ' radius = 0.4 give 0.9, which shows as "0.90" with the US factor of 1.
            mkflange = mS.Tflange1 + mS.radius
            txtDistanceK.Text = Format(mkflange * mcvL, "0.00")
            RecalculateAll()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property
#End Region
#Region "Form Loading and Calculations"

  
    ''' <summary>
    ''' Runs after the properties have been set, so mDesignCode, mDesignMethod, mLoadUnits, mS and
    ''' mFyf must already hold values here.
    ''' </summary>
    Private Sub frmAISCwebCrushing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim FileNotExisting As Boolean

        ' Only the 360 code offers the LRFD/ASD choice. The 1989 branch hides the moment input,
        ' the method frame and the end checkboxes for flange bending and compression buckling.
        If mDesignCode = "360" Then
            mTitle = "ANSI/AISC 360-10. Section J10. Flanges and webs with concentrated forces "
            fra1_.Text = "J10.1. Flange local bending"
            fra2_.Text = "J10.2. Web local yielding"
            fra3_.Text = "J10.3. Web crippling"
            fra4_.Text = "J10.4. Web sidesway buckling"
            fra5_.Text = "J10.5. Web compression buckling"
            If mDesignMethod = "LRFD" Then
                lblPhiNonstandard.Text = Chr(216) & " changed"
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & Chr(216) & " values are not their AISC 360 value ")
            Else
                lblPhiNonstandard.Text = "ω changed"
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more ω values are not their AISC 360 value ")
            End If

        Else
            mTitle = "AISC ASD 1989. Section K1.  Webs and flanges under concentrated forces"
            fra1_.Text = "K1.2. Local flange bending"
            fra2_.Text = "K1.3. Local web yielding"
            fra3_.Text = "K1.4. Web crippling"
            fra4_.Text = "K1.5. Sidesway web buckling"
            fra5_.Text = "K1.6. Compression buckling of the web"
            lblMa_u.Visible = False
            lblMdesU.Visible = False
            txtMua_WSB.Visible = False
            fraMethod.Visible = False
            chkFLBend.Visible = False
            chkCBWend.Visible = False
        End If

        Me.Text = mTitle
        ' These defaults must match the constants CheckFactors compares against. If they differ,
        ' the nonstandard warning would flag untouched factors.
        mPhi_1 = 0.9
        mOmega_1 = 1.67
        mPhi_2 = 1
        mOmega_2 = CONOmega_2
        mPhi_3 = CONPhi_3
        mOmega_3 = 2
        mPhi_4 = CONPhi_4
        mOmega_4 = CONOmega_4
        mPhi_5 = 0.9
        mOmega_5 = 1.67
        txtPhi_1.Text = Format(mPhi_1, "0.00")
        txtOmega_1.Text = Format(mOmega_1, "0.00")
        txtPhi_2.Text = Format(mPhi_2, "0.00")
        txtOmega_2.Text = Format(mOmega_2, "0.00")
        txtPhi_3.Text = Format(mPhi_3, "0.00")
        txtOmega_3.Text = Format(mOmega_3, "0.00")
        txtPhi_4.Text = Format(mPhi_4, "0.00")
        txtOmega_4.Text = Format(mOmega_4, "0.00")
        txtPhi_5.Text = Format(mPhi_5, "0.00")
        txtOmega_5.Text = Format(mOmega_5, "0.00")

        If mLoadUnits = "US" Then optUnitsUS.Checked = True Else optUnitsSI.Checked = True
        If mDesignMethod = "LRFD" Then optLRFD.Checked = True Else optASD.Checked = True

        ' Bearing length, unbraced length, flange force and moment all start at zero on every
        ' load.
        mUnbraced_L = 0.0
        mNbearing = 0
        mFlangeForce = 0.0
        mMua_WSB = 0.0

        lblSectionD.Text = Format(mS.Depth * mcvL, "0.00")
        lblSectionB.Text = Format(mS.Bflange1 * mcvL, "0.00")
        lblSectionTf.Text = Format(mS.Tflange1 * mcvL, "0.00")
        lblSectiontw.Text = Format(mS.tweb * mcvL, "0.00")
        txtFyf.Text = Format(mFyf * mcvF, "0.00")
        txtFyw.Text = Format(mFyw * mcvF, "0.00")
        ' Same k rule as SectionObject, so k is correct even when the section came through the
        ' Section property.
        mkflange = mS.Tflange1 + mS.radius
        txtDistanceK.Text = Format(mkflange * mcvL, "0.00")

        ' If the data file is missing, End terminates the whole application rather than just this
        ' form. The cursor is reset first because no code after End runs.
        modSectionPropertiesData.Read_Input_File("Sect_UK.dat", dlgOpen, FileNotExisting)
        If FileNotExisting Then
            Cursor.Current = Cursors.Default
            End
        End If
        modSectionPropertiesData.LoadSectionsListbox(lstSections)
        modSectionPropertiesData.LoadSectionFiles(Combo_sect)
        ' Recalculation runs only after every input and list has been filled.
        RecalculateAll()


    End Sub
    ''' <summary>
    ''' The factor fields change only when every textbox passes CheckFactors. Otherwise the old
    ''' factors stay and the frame remains open to show the errors.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        Dim HaveError As Boolean
        CheckFactors(HaveError)
        If HaveError = False Then
            mPhi_1 = Val(txtPhi_1.Text)
            mPhi_2 = Val(txtPhi_2.Text)
            mPhi_3 = Val(txtPhi_3.Text)
            mPhi_4 = Val(txtPhi_4.Text)
            mPhi_5 = Val(txtPhi_5.Text)
            mOmega_1 = Val(txtOmega_1.Text)
            mOmega_2 = Val(txtOmega_2.Text)
            mOmega_3 = Val(txtOmega_3.Text)
            mOmega_4 = Val(txtOmega_4.Text)
            mOmega_5 = Val(txtOmega_5.Text)
            fraPhiOmega.Visible = False
            ' mIsNonStandard was just refreshed by CheckFactors, so the warning label follows the
            ' accepted values.
            If Me.mIsNonStandard Then lblPhiNonstandard.Visible = True Else lblPhiNonstandard.Visible = False
            RecalculateAll()
        End If
    End Sub
    ''' <summary>
    ''' HaveError is only ever set to True here, never reset. The caller must pass in False, as
    ''' cmdApply's fresh local does.
    ''' </summary>
    Private Sub CheckFactors(ByRef HaveError As Boolean)
        DisplayError(lblErrorFactors, "CLEAR")
        ' Val returns 0 for blank or non-numeric text, so such entries fail the "<= 0" test along
        ' with zero and negative values.
        If Val(txtPhi_1.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.1. phi <= 0")
            HaveError = True
        End If
        If Val(txtPhi_2.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.2. phi <= 0")
            HaveError = True
        End If
        If Val(txtPhi_3.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.3. phi <= 0")
            HaveError = True
        End If
        If Val(txtPhi_4.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.4. phi <= 0")
            HaveError = True
        End If
        If Val(txtPhi_5.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.5. phi <= 0")
            HaveError = True
        End If

        If Val(txtOmega_1.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.1.omega <= 0")
            HaveError = True
        End If
        If Val(txtOmega_2.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.2.omega <= 0")
            HaveError = True
        End If
        If Val(txtOmega_3.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.3.omega <= 0")
            HaveError = True
        End If
        If Val(txtOmega_4.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.4.omega <= 0")
            HaveError = True
        End If
        If Val(txtOmega_5.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.5.omega <= 0")
            HaveError = True
        End If

        ' Any factor that differs from its Load default marks the set as nonstandard. The test is
        ' exact equality on the parsed value, so "0.90" matches 0.9 but "0.89" does not. This flag
        ' is updated even when HaveError is True.
        mIsNonStandard = False
        If Val(txtPhi_1.Text) <> 0.9 Then mIsNonStandard = True
        If Val(txtPhi_2.Text) <> 1 Then mIsNonStandard = True
        If Val(txtPhi_3.Text) <> CONPhi_3 Then mIsNonStandard = True
        If Val(txtPhi_4.Text) <> CONPhi_4 Then mIsNonStandard = True
        If Val(txtPhi_5.Text) <> 0.9 Then mIsNonStandard = True


        If Val(txtOmega_1.Text) <> 1.67 Then mIsNonStandard = True
        If Val(txtOmega_2.Text) <> CONOmega_2 Then mIsNonStandard = True
        If Val(txtOmega_3.Text) <> 2 Then mIsNonStandard = True
        If Val(txtOmega_4.Text) <> CONOmega_4 Then mIsNonStandard = True
        If Val(txtOmega_5.Text) <> 1.67 Then mIsNonStandard = True
    End Sub
    ''' <summary>
    ''' Looks up the file for the chosen combo entry through dlgOpen, reads it and refills
    ''' lstSections. No recalculation happens here.
    ''' </summary>
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim SectionFile As String = ""
        Dim FileNotExisting As Boolean = False
        Dim Message As String = ""
        SectionFile = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, dlgOpen)
        modSectionPropertiesData.Read_Input_File(SectionFile, dlgOpen, False)
        modSectionPropertiesData.LoadSectionsListbox(lstSections)
    End Sub


    ''' <summary>
    ''' Repeats the section dimensions because SectionObject can change mS after Load. Every
    ''' displayed value is the stored US value times its mcv factor.
    ''' </summary>
    Private Sub DisplayResults()

        lblSection.Text = mS.UserDescription
        lblSectionD.Text = Format(mS.Depth * mcvL, "0.00")
        lblSectionB.Text = Format(mS.Bflange1 * mcvL, "0.00")
        lblSectionTf.Text = Format(mS.Tflange1 * mcvL, "0.00")
        lblSectiontw.Text = Format(mS.tweb * mcvL, "0.00")

        ' The yield moment is scaled by mcvM, which is the kip-in factor in US and
        ' modUnit.kipin_kNm in SI.
        lblMyeild.Text = Format(mMyield * mcvM, "0.00")


        Select Case mLoadUnits
            Case Is = "US"
                lblFyfU.Text = "(ksi)"
                lblFywU.Text = "(ksi)"
                lblNbearU.Text = "(in)"
                lblkU.Text = "(in)"
                lblUnbrlU.Text = "(in)"
                lblFdesU.Text = "(kip)"
                lblMdesU.Text = "(kip-in)"
            Case Else
                lblFyfU.Text = "(" & "MPa" & ")"
                lblFywU.Text = "(" & "MPa" & ")"
                lblNbearU.Text = "(" & "mm" & ")"
                lblkU.Text = "(" & "mm" & ")"
                lblUnbrlU.Text = "(" & "mm" & ")"
                lblFdesU.Text = "(" & "kN" & ")"
                lblMdesU.Text = "(" & "kN-m" & ")"
        End Select
        ' Any code other than "1989" is displayed with the 360 layout.
        If mDesignCode = "1989" Then
            Display1989()
        Else
            Display360()
        End If
    End Sub
    ''' <summary>
    ''' Each check shows a capacity scaled by mcvP, an IR value, and a pass/fail label from
    ''' DisplayPassFail. The end/span checkboxes choose which stored result is shown.
    ''' </summary>
    Private Sub Display1989()

        lblFlangeBending1.Text = "Section capacity (K1-1) ="
        lblFlangeBending2.Text = Format(mPlimLFB * mcvP, "0.00")
        lblIR_LFB.Text = Format(mIR_LFB, "IR = 0.00")
        DisplayPassFail(lblPassFail_LFB, mIR_LFB)

        ' Written with the end capacity first, then overwritten with the span capacity in the Else
        ' branch when the end box is unchecked.
        lblWebYielding2.Text = Format(mPlimLWYend * mcvP, "0.00")
        If chkLWYend.CheckState = System.Windows.Forms.CheckState.Checked Then

            lblWebYielding1.Text = "Web capacity (K1-3)  (end) ="
            lblIR_LWY.Text = Format(mIR_LWYend, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYend)
        Else
            lblWebYielding1.Text = "Web capacity (K1-2)  (span) ="
            lblWebYielding2.Text = Format(mPlimLWYspan * mcvP, "0.00")
            lblIR_LWY.Text = Format(mIR_LWYspan, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYspan)
        End If

        If chkWCend.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblWebCrippling1.Text = "Web capacity (K1-5) (end) ="
            lblWebCrippling2.Text = Format(mPlimWCend1 * mcvP, "0.00")
            lblIR_WC.Text = Format(mIR_WCend1, "IR = 0.00")
            DisplayPassFail(lblPassFail_WC, mIR_WCend1)

        Else
            lblWebCrippling1.Text = "Web capacity (K1-4) (span) ="
            lblWebCrippling2.Text = Format(mPlimWCspan * mcvP, "0.00")
            lblIR_WC.Text = Format(mIR_WCspan, "IR = 0.00")
            DisplayPassFail(lblPassFail_WC, mIR_WCspan)
        End If

        lblWSBnote.Visible = False
        ' The restrained box selects the WSB1 results and the 2.3 note threshold. When
        ' unrestrained, WSB2 and 1.7 apply. mEq_6_7_notreq only controls whether the note appears.
        If chkWSBrestrained.CheckState = System.Windows.Forms.CheckState.Checked Then
            If mEq_6_7_notreq Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbNewLine & " (h/tw)/(l/bf) >2.3" & vbNewLine & " Check not required"
            End If
            ' A negative capacity is shown as "infinity." instead of a number. The pass/fail label
            ' still uses the stored IR value.
            If mPlimWSB1 < 0 Then
                lblWSB1.Text = "Web capacity (K1-6) ="
                lblWSB2.Text = "infinity."
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)

            Else
                lblWSB1.Text = "Web capacity (K1-7) ="
                lblWSB2.Text = Format(mPlimWSB1 * mcvP, "0.00")
                lblIR_WSB.Text = Format(mIR_WSB1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)
            End If
        Else
            If mEq_6_7_notreq Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbNewLine & " (h/tw)/(l/bf) >1.7" & vbNewLine & " Check not required"
            End If
            If mPlimWSB2 < 0 Then
                lblWSB1.Text = "Web capacity (K1-7) ="
                lblWSB2.Text = "infinity."
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            Else
                lblWSB1.Text = "Web capacity (K1-7) ="
                lblWSB2.Text = Format(mPlimWSB2 * mcvP, "0.00")
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            End If
        End If

        ' The checkbox changes only the caption. The same mPlimCBW and mIR_CBW are shown in both
        ' cases, so any end/span difference must already be in those values.
        If chkCBWend.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblCompressionBuckling1.Text = "Web capacity (K1-8) (end) ="
        Else
            lblCompressionBuckling1.Text = "Web capacity (K1-8) (span) ="
        End If

        lblCompressionBuckling2.Text = Format(mPlimCBW * mcvP, "0.00")
        lblIR_CBW.Text = Format(mIR_CBW, "IR = 0.00")
        DisplayPassFail(lblPassFail_CBW, mIR_CBW)
    End Sub

#End Region
End Class
