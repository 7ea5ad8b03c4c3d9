' Holds the inputs and display logic for a form that checks a wide-flange section against the AISC
' 360-22 J10 concentrated-force limit states. All internal values stay in US units (inch, kip,
' ksi), and the mcv factors convert them only when text is displayed. Units_US_UK therefore has to
' be set before the form loads or SectionObject is assigned, because those paths already multiply
' by mcvL and mcvF. Load sets the default resistance factors, fills the controls, reads the
' section database and calls RecalculateAll. Apply validates and stores the factors, and
' DisplayResults, through Display360, picks which J10 equation result to show for each of the five
' checks.
Namespace AISC_360_22
Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblMyeild As System.Windows.Forms.Label

    ''' <summary>
    ''' Stays Nothing until form Load creates it for the file menu with a limit of five entries.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            ' The section is only stored and converted here; k is not derived and nothing is
            ' recalculated, unlike SectionObject, so Load computes k later.
            mS = Value
            'Convert section from inch to mm if not inch
            If mS.Units <> "inch" Then mS.ConvertUnits("mm_in")
        End Set
    End Property
    ''' <summary>
    ''' Flange and web yield stresses both start from this one value. Since the displays multiply it
    ''' by mcvF (a ksi-to-MPa factor), it is expected in ksi.
    ''' </summary>
    Public WriteOnly Property Fy() As Double
        Set(ByVal Value As Double)
            mFyf = Value
            mFyw = Value
        End Set
    End Property
    Public WriteOnly Property Units_US_UK() As String
        Set(ByVal Value As String)
            Dim U As New cCodeUnitConvert

            ' UCase makes the match case-insensitive, and any value other than "US", including an
            ' empty string, falls through to the SI factors.
            Select Case UCase(Value)
                ' US sets every factor to 1 and exits before the SI factors are assigned.
                Case "US"
                    mcvL = 1.0#
                    mcvA = 1.0#
                    mcvP = 1.0#
                    mcvF = 1.0#
                    mcvM = 1.0#
                    mLoadUnits = "US"
                    Exit Property
                Case Else
            End Select

            ' Each factor converts an internal US quantity to the matching SI display unit, so
            ' display code always writes value times factor whatever the unit system.
            mcvL = U.inch_mm
            mcvA = U.inch2_mm2
            mcvP = U.kip_kN
            mcvF = U.ksi_MPa
            mcvM = U.kipin_kNm

            mLoadUnits = "SI"
        End Set
    End Property
    Public WriteOnly Property DesignMethod_LRFD_ASD() As String
        Set(ByVal Value As String)
            ' Load and the factor labels compare this against the exact string "LRFD", so any
            ' other value is treated as ASD.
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
            SectionObject = mS
        End Get
        Set(ByVal Value As cSectionProperties)
            mS = Value
            If mS.Units <> "inch" Then mS.ConvertUnits("mm_in")
            ' k is flange thickness plus root radius, in inches. For example, Tflange1 0.5 and
            ' radius 0.4 give k = 0.9, shown as 0.90 in US or 0.9 times inch_mm in SI.
            mkflange = mS.Tflange1 + mS.radius
            txtDistanceK.Text = Format(mkflange * mcvL, "0.00")

            ' Unlike the write-only Section property, this setter refreshes every limit state
            ' immediately.
            RecalculateAll()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property
    ''' <summary>
    ''' Initializes user form
    ''' </summary>
    Private Sub frmAISCwebCrushing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Read_Input_File sets this when the default database cannot be opened.
        Dim CancelProg As Boolean

        mTitle = "ANSI/AISC 360-22. Section J10. Flanges and webs with concentrated forces. " & vbCrLf
        mTitle = mTitle & "WF shapes only. Qf in J10.3 and J10.5 is set to 1.0"
        'Set output frames to AISC 360 section & description
        fra1_.Text = "J10.1. Flange local bending"
        fra2_.Text = "J10.2. Web local yielding"
        fra3_.Text = "J10.3. Web local crippling"
        fra4_.Text = "J10.4. Web sidesway buckling"
        fra5_.Text = "J10.5. Web compression buckling"

        ' Only the symbol in the warning label changes with the design method; its visibility is
        ' set in cmdApply_Click.
        If mDesignMethod = "LRFD" Then
            lblPhiNonstandard.Text = Chr(216) & " changed"
            ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & Chr(216) & " values are not their AISC 360 value ")
        Else
            lblPhiNonstandard.Text = "ω changed"
            ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more ω values are not their AISC 360 value ")
        End If

        Text = mTitle 'display title in Window's taskbar
        ' Save most recently used files in registry
        m_MruList = New cMruList("AISC_360", "frm_J10", mnuFileM, 5)

        'resistance factors
        mPhi_1 = 0.9
        ' The defaults here mix literals with CON constants, and CheckFactors compares against the
        ' same values. Changing a default in one place but not the other makes the non-standard
        ' warning appear for untouched factors.
        mOmega_1 = 1.67
        mPhi_2 = 1.0
        mOmega_2 = CONOmega_2
        mPhi_3 = CONPhi_3
        mOmega_3 = 2.0
        mPhi_4 = CONPhi_4
        mOmega_4 = CONOmega_4
        mPhi_5 = 0.9
        mOmega_5 = 1.67

        'display default resistance factors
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

        'load unit set radio button
        If mLoadUnits = "US" Then
            optUnitsUS.Checked = True
        Else
            optUnitsSI.Checked = True
        End If

        If mDesignMethod = "LRFD" Then
            optLRFD.Checked = True
        Else
            optASD.Checked = True
        End If
        'init variables
        mUnbraced_L = 0.0#
        mNbearing = 0.0#
        mFlangeForce = 0.0#
        mMua_WSB = 0.0#

        'display in current units
        lblSectionD.Text = Format(mS.Depth * mcvL, "0.00")
        lblSectionB.Text = Format(mS.Bflange1 * mcvL, "0.00")
        lblSectionTf.Text = Format(mS.Tflange1 * mcvL, "0.00")
        lblSectiontw.Text = Format(mS.tweb * mcvL, "0.00")
        txtFyf.Text = Format(mFyf * mcvF, "0.00")
        txtFyw.Text = Format(mFyw * mcvF, "0.00")

        mkflange = mS.Tflange1 + mS.radius
        txtDistanceK.Text = Format(mkflange * mcvL, "0.00")

        'load user database values and store in Shared array variables
        Call mSectPropsData.Read_Input_File("Sect_UK.dat", dlgFileOpen, CancelProg)
        ' End terminates the whole application, not just this form, so a missing database stops
        ' the program.
        If CancelProg Then 'error opening SECT_UK file
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End
        End If

        Call mSectPropsData.LoadSectionsListbox(lstSections)

        'load combo box with db file names
        Call mSectPropsData.LoadSectionFiles(Combo_sect)

        ' This runs last, so the results use the section, units, factors and zeroed loads set
        ' above.
        Call RecalculateAll()

    End Sub
    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click

        ' It starts False, and CheckFactors can only set it to True, so one bad factor blocks the
        ' whole apply.
        Dim HaveError As Boolean 'true if error found on form

        Call CheckFactors(HaveError)

        If HaveError = True Then Exit Sub

        'apply phi's
        mPhi_1 = Val(txtPhi_1.Text)
        mPhi_2 = Val(txtPhi_2.Text)
        mPhi_3 = Val(txtPhi_3.Text)
        mPhi_4 = Val(txtPhi_4.Text)
        mPhi_5 = Val(txtPhi_5.Text)
        'apply omegas
        mOmega_1 = Val(txtOmega_1.Text)
        mOmega_2 = Val(txtOmega_2.Text)
        mOmega_3 = Val(txtOmega_3.Text)
        mOmega_4 = Val(txtOmega_4.Text)
        mOmega_5 = Val(txtOmega_5.Text)

        ' mIsNonStandard was just recomputed by CheckFactors, so the warning matches the values
        ' being applied.
        fraPhiOmega.Visible = False
        If mIsNonStandard = True Then
            lblPhiNonstandard.Visible = True
        Else
            lblPhiNonstandard.Visible = False
        End If
        RecalculateAll()
    End Sub
    ''' <summary>
    ''' Checks values in phi and omega text boxes
    ''' </summary>
    ''' <param name="HaveError">True if error is found in factor</param>
    Private Sub CheckFactors(ByRef HaveError As Boolean)

        ' Every factor is checked rather than stopping at the first failure, and any failure
        ' leaves HaveError True.
        DisplayError(lblErrorFactors, "CLEAR")

        If Val(txtPhi_1.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.1. " & mchrPhi & " <= 0")
            HaveError = True
        End If

        If Val(txtPhi_2.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.2. " & mchrPhi & " <= 0")
            HaveError = True
        End If

        If Val(txtPhi_3.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.3. " & mchrPhi & " <= 0")
            HaveError = True
        End If

        If Val(txtPhi_4.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.4. " & mchrPhi & " <= 0")
            HaveError = True
        End If

        If Val(txtPhi_5.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.5. " & mchrPhi & " <= 0")
            HaveError = True
        End If

        If Val(txtOmega_1.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.1." & mchrOmega & " <= 0")
            HaveError = True
        End If
        If Val(txtOmega_2.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.2." & mchrOmega & " <= 0")
            HaveError = True
        End If
        If Val(txtOmega_3.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.3." & mchrOmega & " <= 0")
            HaveError = True
        End If
        If Val(txtOmega_4.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.4." & mchrOmega & " <= 0")
            HaveError = True
        End If
        If Val(txtOmega_5.Text) <= 0 Then
            DisplayError(lblErrorFactors, "J10.5." & mchrOmega & " <= 0")
            HaveError = True
        End If
        ' Exact equality works for the defaults because Load writes them with "0.00", and for
        ' example "0.90" parses back to 0.9. Any edit differing in value, even 0.901, flags
        ' non-standard factors.
        mIsNonStandard = False
        If Val(txtPhi_1.Text) <> 0.9 Then mIsNonStandard = True
        If Val(txtPhi_2.Text) <> 1.0 Then mIsNonStandard = True
        If Val(txtPhi_3.Text) <> CONPhi_3 Then mIsNonStandard = True
        If Val(txtPhi_4.Text) <> CONPhi_4 Then mIsNonStandard = True
        If Val(txtPhi_5.Text) <> 0.9 Then mIsNonStandard = True
        If Val(txtOmega_1.Text) <> 1.67 Then mIsNonStandard = True
        If Val(txtOmega_2.Text) <> CONOmega_2 Then mIsNonStandard = True
        If Val(txtOmega_3.Text) <> 2.0 Then mIsNonStandard = True
        If Val(txtOmega_4.Text) <> CONOmega_4 Then mIsNonStandard = True
        If Val(txtOmega_5.Text) <> 1.67 Then mIsNonStandard = True

    End Sub
    ''' <summary>
    ''' Read in section data and display on form for current section 
    ''' </summary>
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged

        'read in section
        Dim Section As String = ""
        Dim ReadOK As Boolean = False
        Dim Message As String = ""

        'locate selected section file
        Section = mSectPropsData.SectionsListBoxSelected(Combo_sect.Text, dlgFileOpen)
        'read in data line values
        Call mSectPropsData.Read_Input_File(Section, dlgFileOpen, False)

        'display all described sections in listbox
        Call mSectPropsData.LoadSectionsListbox(lstSections)

    End Sub

    ''' <summary>
    ''' Display results on form for current units and design method
    ''' </summary>
    Private Sub DisplayResults()

        'display values from current section object
        lblSection.Text = mS.UserDescription

        'dimensions
        lblSectionD.Text = Format(mS.Depth * mcvL, "0.00")
        lblSectionB.Text = Format(mS.Bflange1 * mcvL, "0.00")
        lblSectionTf.Text = Format(mS.Tflange1 * mcvL, "0.00")
        lblSectiontw.Text = Format(mS.tweb * mcvL, "0.00")

        ' The yield moment is stored in kip-in and converted with mcvM for display.
        lblMyeild.Text = Format(mMyield * mcvM, "0.00")

        'Display labels in new units
        Select Case mLoadUnits
            Case "US" 'Display in US units
                lblFyfU.Text = "(ksi)"
                lblFywU.Text = "(ksi)"

                lblNbearU.Text = "(in)"
                lblkU.Text = "(in)"
                lblUnbrlU.Text = "(in)"

                lblFdesU.Text = "(kip)"
                lblMdesU.Text = "(kip-in)"

            Case Else
                lblFyfU.Text = "(MPa)"
                lblFywU.Text = "(MPa)"

                lblNbearU.Text = "(mm)"
                lblkU.Text = "(mm)"
                lblUnbrlU.Text = "(mm)"

                lblFdesU.Text = "(kN)"
                lblMdesU.Text = "(kN-m)"

        End Select

        'display in new units
        Call Display360()

    End Sub
    ''' <summary>
    ''' Display AISC 360 J10 calculations
    ''' </summary>
    Private Sub Display360()

        Dim Temp As Double

        'flange local bending
        If chkFLBend.CheckState = CheckState.Checked Then
            lblFlangeBending1.Text = "Section capacity (J10-1) (end) ="
        Else
            lblFlangeBending1.Text = "Section capacity (J10-1) (span) ="
        End If

        lblFlangeBending2.Text = Format(mPlimLFB * mcvP, "0.00")
        lblIR_LFB.Text = Format(mIR_LFB, "IR = 0.00")
        DisplayPassFail(lblPassFail_LFB, mIR_LFB)

        'web yielding
        lblWebYielding2.Text = Format(mPlimLWYend * mcvP, "0.00")
        If chkLWYend.CheckState = CheckState.Checked Then
            lblWebYielding1.Text = "Web capacity (J10-3)  (end) ="
            lblIR_LWY.Text = Format(mIR_LWYend, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYend)
        Else
            lblWebYielding1.Text = "Web capacity (J10-2)  (span) ="
            lblWebYielding2.Text = Format(mPlimLWYspan * mcvP, "0.00")
            lblIR_LWY.Text = Format(mIR_LWYspan, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYspan)
        End If

        'web crippling
        If chkWCend.CheckState = CheckState.Checked Then

            ' The bearing length to depth ratio selects the end equation. For example, N = 2 in on
            ' a 12 in section gives 0.167, so J10-5a applies; N = 3 in gives 0.25, so J10-5b
            ' applies. A zero depth gives Infinity or NaN, and both fall to J10-5b.
            Temp = mNbearing / mS.Depth
            If Temp <= 0.2 Then
                'J10-5a
                lblWebCrippling1.Text = "Web capacity (J10-5a) (end) ="
                lblWebCrippling2.Text = Format(mPlimWCend1 * mcvP, "0.00")

                lblIR_WC.Text = "For Qf = 1, IR = " & mIR_WCend1.ToString("0.00")

                DisplayPassFail(lblPassFail_WC, mIR_WCend1)
            Else

                'J10-5b
                lblWebCrippling1.Text = "Web capacity (J10-5b) (end) ="
                lblWebCrippling2.Text = Format(mPlimWCend2 * mcvP, "0.00")

                lblIR_WC.Text = "For Qf = 1, IR = " & mIR_WCend2.ToString("0.00")

                DisplayPassFail(lblPassFail_WC, mIR_WCend2)
            End If

        Else

            'J10-4
            lblWebCrippling1.Text = "Web capacity (J10-4) (span) ="
            lblWebCrippling2.Text = Format(mPlimWCspan * mcvP, "0.00")

            lblIR_WC.Text = Format(mIR_WCspan, "For Qf = 1, IR = 0.00")

            DisplayPassFail(lblPassFail_WC, mIR_WCspan)

        End If

        ' The note is hidden on every redraw and shown again only when mEq_6_7_notreq is set, so
        ' it never lingers after the inputs change.
        lblWSBnote.Visible = False
        'web sidesway buckling
        If chkWSBrestrained.CheckState = CheckState.Checked Then

            If mEq_6_7_notreq = True Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbCrLf & " (h/tw)/(l/bf) >2.3" & vbCrLf & " Check not required"
            End If

            ' A negative capacity is used as a marker for unlimited capacity, so "infinity" is
            ' shown instead of a converted number, while the interaction ratio is still shown and
            ' judged.
            If mPlimWSB1 < 0 Then
                'J10-6
                lblWSB1.Text = "Web capacity (J10-6) ="
                lblWSB2.Text = "infinity."
                lblIR_WSB.Text = Format(mIR_WSB1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)
            Else
                lblWSB1.Text = "Web capacity (J10-6) ="
                lblWSB2.Text = Format(mPlimWSB1 * mcvP, "0.00")
                lblIR_WSB.Text = Format(mIR_WSB1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)
            End If

        Else
            If mEq_6_7_notreq = True Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbCrLf & " (h/tw)/(l/bf) >1.7" & vbCrLf & " Check not required"
            End If

            'J10-7
            If mPlimWSB2 < 0 Then
                lblWSB1.Text = "Web capacity (J10-7) ="
                lblWSB2.Text = "infinity."
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            Else
                lblWSB1.Text = "Web capacity (J10-7) ="
                lblWSB2.Text = Format(mPlimWSB2 * mcvP, "0.00")
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            End If
        End If

        ' As with flange bending, the end/span choice changes only the caption; one mPlimCBW value
        ' is shown for both.
        If chkCBWend.CheckState = CheckState.Checked Then
            lblCompressionBuckling1.Text = "Web capacity (J10-8) (end) ="
        Else
            lblCompressionBuckling1.Text = "Web capacity (J10-8) (span) ="
        End If

        lblCompressionBuckling2.Text = Format(mPlimCBW * mcvP, "0.00")
        lblIR_CBW.Text = "For Qf = 1, IR = " & mIR_CBW.ToString("0.00")
        DisplayPassFail(lblPassFail_CBW, mIR_CBW)

    End Sub

End Class
End Namespace
