' Handles the events of a web-crushing check form. Choosing a section, design code, ASD/LRFD
' method or unit system, or typing an input, updates form-level fields and then calls
' RecalculateAll. Typed values are divided by the matching unit factor (mcvL, mcvP, mcvF or mcvM),
' so stored values stay in inches, kips and ksi, while printed results are multiplied back by the
' same factor. The J10 limit-state check boxes only show or hide their pass/fail labels, whereas
' the companion "end" and "restrained" boxes change which case applies and trigger a
' recalculation. Print360 draws the J10.1 to J10.5 results on a print page, small helpers colour
' labels and collect calculation text, and two plain data classes for batch analysis follow the
' form.
Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    ' Declare the variables required

    ' Design Details

    ' AISC J10 variable

    ' Set the default factors as per AISC 10.1 and 15.1 ie a resistance factor
    ' of 1.0 for ASD, 1.0 for all limit states
    ' and a resistance factor for LRFD

    ' Interaction ratio's (IR = 1 is at capacity)

    'UPGRADE_WARNING: Event chkCBW.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkCBW_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCBW.CheckStateChanged
        ' Returns early while IsInitialising is True, so a state change made during form setup
        ' leaves the label untouched; past that point, visibility simply mirrors the box.
        If IsInitialising = True Then Exit Sub
        ' This box only toggles the J10.5 pass/fail label and never calls RecalculateAll, so
        ' ticking or clearing it leaves every stored result unchanged.
        If chkCBW.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblPassFail_CBW.Visible = True
        Else
            lblPassFail_CBW.Visible = False
        End If
    End Sub

    'UPGRADE_WARNING: Event chkCBWend.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkCBWend_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCBWend.CheckStateChanged
        ' The end box picks which J10.5 case applies (Print360 reports the load as within or
        ' beyond d/2 of the beam end), so a change must recompute rather than only redraw.
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event chkFLB.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkFLB_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFLB.CheckStateChanged
        ' Checked shows lblPassFail_LFB and unchecked hides it; as with the other limit-state
        ' boxes, no recalculation happens here.
        If chkFLB.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblPassFail_LFB.Visible = True
        Else
            lblPassFail_LFB.Visible = False
        End If
    End Sub

    'UPGRADE_WARNING: Event chkFLBend.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkFLBend_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFLBend.CheckStateChanged
        ' Switches flange local bending between the within-10.tf-of-end case and the span case,
        ' which changes the resistance, so everything is recomputed.
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event chkLWY.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkLWY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLWY.CheckStateChanged
        ' Only the visibility of the web local yielding label follows this box; the values behind
        ' it are left as they are.
        If chkLWY.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblPassFail_LWY.Visible = True
        Else
            lblPassFail_LWY.Visible = False
        End If
    End Sub

    'UPGRADE_WARNING: Event chkLWYend.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkLWYend_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLWYend.CheckStateChanged
        ' Selects between the J10-3 end resistance and the J10-2 span resistance that Print360
        ' reports, so the results must be rebuilt.
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event chkWC.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkWC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWC.CheckStateChanged
        ' Shows or hides the web crippling pass/fail label to match the box, without touching the
        ' calculation.
        If chkWC.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblPassFail_WC.Visible = True
        Else
            lblPassFail_WC.Visible = False
        End If
    End Sub

    'UPGRADE_WARNING: Event chkWCend.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkWCend_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWCend.CheckStateChanged
        ' Moves web crippling between the span formula J10-4 and the end formulas J10-5a/J10-5b,
        ' so a recalculation is needed.
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event chkWSB.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkWSB_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWSB.CheckStateChanged
        ' Shows or hides the sidesway buckling label to match the box; no values change.
        If chkWSB.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblPassFail_WSB.Visible = True
        Else
            lblPassFail_WSB.Visible = False
        End If
    End Sub

    'UPGRADE_WARNING: Event chkWSBrestrained.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkWSBrestrained_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWSBrestrained.CheckStateChanged
        ' Restrained selects J10-6 and unrestrained selects J10-7 for web sidesway buckling, so
        ' the check is recomputed for the new case.
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event lstSections.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged

        ' Fetch section properties

        mS = New cSectionProperties

        ' A fresh section object is filled for every selection, so nothing from the previously
        ' chosen section carries over; the list's SelectedIndex is the only key passed to the
        ' lookup.
        modSectionPropertiesData.CalculateSectionProps(mS, lstSections.SelectedIndex, "")

        ' Downstream code works in inches, so section data in any other unit is converted with the
        ' "mm_in" mode, while data already marked "in" is used as is.
        If mS.Units <> "in" Then
            mS.ConvertUnits("mm_in")
        End If

        ' Adopt the default value as per AISC J10.1
        mkflange = mS.Tflange1 + mS.radius
        ' The default k is flange thickness plus root radius, shown in display units; e.g.
        ' Tflange1 0.6 and radius 0.45 give 1.05 in, shown as "1.05" in US units. When the text
        ' changes, txtDistanceK_TextChanged parses it back and divides by mcvL, so the stored k
        ' becomes the two-decimal shown value rather than the exact sum.
        txtDistanceK.Text = Format(mkflange * mcvL, "0.00")

        ' Recalculate
        RecalculateAll()
    End Sub


    ''' <summary>
    ''' Closes the form directly, with no prompt or saving step in this handler.
    ''' </summary>
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only reveals the panel holding the phi and omega boxes; the factors in use change only
    ''' through the Apply or Reset buttons.
    ''' </summary>
    Public Sub mnuSetFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetFactors.Click
        fraPhiOmega.Visible = True
    End Sub

    Private Sub opt1989_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt1989.CheckedChanged
        ' Both radio buttons of a group raise CheckedChanged when the selection moves, so testing
        ' Checked makes only the newly selected one set the code and recalculate, avoiding a
        ' second pass for the one being cleared.
        If eventSender.Checked Then
            mDesignCode = "1989"
            RecalculateAll()
        End If
    End Sub

    Private Sub opt360_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt360.CheckedChanged
        ' Same Checked test as the 1989 option: only the button being turned on stores "360" and
        ' triggers the rebuild.
        If eventSender.Checked Then
            mDesignCode = "360"
            RecalculateAll()
        End If
    End Sub

    'UPGRADE_WARNING: Event optASD.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub optASD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optASD.CheckedChanged
        ' The method string "ASD" is stored before RecalculateAll runs, so the recalculation uses
        ' the newly chosen method.
        If eventSender.Checked Then
            mDesignMethod = "ASD"
            RecalculateAll()
        End If
    End Sub


    'UPGRADE_WARNING: Event optLRFD.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub optLRFD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLRFD.CheckedChanged
        ' Mirrors the ASD handler, storing "LRFD" only when this button becomes the selected one.
        If eventSender.Checked Then
            mDesignMethod = "LRFD"
            RecalculateAll()
        End If
    End Sub

    'UPGRADE_WARNING: Event optUnitsUS.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub optUnitsUS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnitsUS.CheckedChanged
        ' US units use a factor of 1 for length, area, force, stress and moment, so shown values
        ' equal the stored US values.
        If eventSender.Checked Then
            mLoadUnits = "US"
            ' Only the factors change here; this handler does not rewrite any input box, so
            ' existing text stays as typed while stored values are already in US units.
            mcvL = 1
            mcvA = 1
            mcvP = 1
            mcvF = 1
            mcvM = 1
            RecalculateAll()
        End If
    End Sub

    Private Sub optUnitsSI_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnitsSI.CheckedChanged
        If eventSender.Checked Then

            ' A new converter is created on each switch, and only its five factor properties are
            ' read.
            Dim uconv As New cCodeUnitConvert

            ' Each factor is multiply-to-display and divide-to-store; e.g. if the length factor
            ' were 25.4, typing 254 in a length box would store 10 inches, and a stored 10 would
            ' print as 254.
            mcvL = uconv.inch_mm
            mcvA = uconv.inch2_mm2
            mcvP = uconv.kip_kN
            mcvF = uconv.ksi_MPa
            mcvM = uconv.kipin_kNm

            ' The unit label is set after all five factors, so RecalculateAll never sees SI
            ' selected with US factors still in place.
            mLoadUnits = "SI"
            RecalculateAll()
        End If
    End Sub

    Private Sub txtBearingN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBearingN.GotFocus
        ' The same three helpers (got focus, key press, lost focus) are wired to every numeric
        ' input box, so their editing behaviour is shared in one place.
        Got_focus_txt(txtBearingN)
    End Sub

    Private Sub txtBearingN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBearingN.KeyPress
        ' All key handling for this box is passed to KeyPress_TAB with the event arguments, so any
        ' key suppression happens there.
        KeyPress_TAB(e)
    End Sub

    Private Sub txtBearingN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBearingN.LostFocus
        ' Paired with Got_focus_txt above; any change to focus styling should keep the two helpers
        ' consistent.
        Lost_focus_txt(txtBearingN)
    End Sub

    'UPGRADE_WARNING: Event txtBearingN.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtBearingN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBearingN.TextChanged
        ' Val reads only the leading numeric part and returns 0 for text with none, e.g. "12abc"
        ' gives 12 and "" gives 0; the sign is kept for bearing length.
        mNbearing = Val(txtBearingN.Text) / mcvL
        RecalculateAll()
    End Sub

    Private Sub txtDistanceK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistanceK.GotFocus
        Got_focus_txt(txtDistanceK)
    End Sub

    Private Sub txtDistanceK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDistanceK.KeyPress
        ' Uses the same key handling as the other inputs, so keyboard behaviour stays uniform
        ' across boxes.
        KeyPress_TAB(e)
    End Sub

    Private Sub txtDistanceK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistanceK.LostFocus
        Lost_focus_txt(txtDistanceK)
    End Sub

    'UPGRADE_WARNING: Event txtDistanceK.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtDistanceK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDistanceK.TextChanged
        ' Typing k replaces the default set from the section; choosing another section later
        ' overwrites this value again.
        mkflange = Val(txtDistanceK.Text) / mcvL
        RecalculateAll()
    End Sub

    Private Sub txtFBForce_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBForce.GotFocus
        Got_focus_txt(txtFBForce)
    End Sub

    Private Sub txtFBForce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBForce.KeyPress
        ' Same key routing as the other numeric boxes.
        KeyPress_TAB(e)
    End Sub

    Private Sub txtFBForce_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBForce.LostFocus
        Lost_focus_txt(txtFBForce)
    End Sub


    'UPGRADE_WARNING: Event txtFBForce.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtFBForce_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFBForce.TextChanged
        ' No Math.Abs here, so a negative flange force is stored with its sign, unlike the yield
        ' stresses, moment and unbraced length.
        mFlangeForce = Val(txtFBForce.Text) / mcvP ' Convert to US units. P in Kips.
        RecalculateAll()
    End Sub

    Private Sub txtFyf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFyf.GotFocus
        Got_focus_txt(txtFyf)
    End Sub

    Private Sub txtFyf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFyf.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtFyf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFyf.LostFocus
        Lost_focus_txt(txtFyf)
    End Sub


    'UPGRADE_WARNING: Event txtFyf.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtFyf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFyf.TextChanged
        ' Math.Abs makes the sign irrelevant, so "-50" and "50" both store 50 (before the stress
        ' conversion).
        mFyf = Math.Abs(Val(txtFyf.Text)) / mcvF ' Convert to US units
        RecalculateAll()
    End Sub

    Private Sub txtFyw_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFyw.GotFocus
        Got_focus_txt(txtFyw)
    End Sub

    Private Sub txtFyw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFyw.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtFyw_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFyw.LostFocus
        Lost_focus_txt(txtFyw)
    End Sub


    'UPGRADE_WARNING: Event txtFyw.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtFyw_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFyw.TextChanged
        ' Treated the same way as the flange yield stress: absolute value, then divided by the
        ' stress factor.
        mFyw = Math.Abs(Val(txtFyw.Text)) / mcvF ' Convert to US units
        RecalculateAll()
    End Sub

    Private Sub txtMua_WSB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMua_WSB.GotFocus
        Got_focus_txt(txtMua_WSB)
    End Sub

    Private Sub txtMua_WSB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMua_WSB.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtMua_WSB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMua_WSB.LostFocus
        Lost_focus_txt(txtMua_WSB)
    End Sub


    'UPGRADE_WARNING: Event txtMua_WSB.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtMua_WSB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMua_WSB.TextChanged
        ' The moment is converted with the moment factor mcvM, so in SI the typed value is read in
        ' the unit that factor maps from.
        mMua_WSB = Math.Abs(Val(txtMua_WSB.Text)) / mcvM ' Convert to US units
        RecalculateAll()
    End Sub

    Private Sub txtUnbracedL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnbracedL.GotFocus
        Got_focus_txt(txtUnbracedL)
    End Sub

    Private Sub txtUnbracedL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnbracedL.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtUnbracedL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnbracedL.LostFocus
        Lost_focus_txt(txtUnbracedL)
    End Sub


    'UPGRADE_WARNING: Event txtUnbracedL.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtUnbracedL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUnbracedL.TextChanged
        ' Unbraced length is made positive and converted with the length factor like the other
        ' lengths.
        mUnbraced_L = Math.Abs(Val(txtUnbracedL.Text)) / mcvL
        RecalculateAll()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hides the factor panel without calling the Apply handler, so the factors in use stay as
        ' they were.
        fraPhiOmega.Visible = False
    End Sub

    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        ' Set the default factors as per AISC 10.1 and 15.1 ie a resistance factor
        ' of 1.0 for ASD, 1.0 for all limit states
        ' and a resistance factor for LRFD

        ' Flange Local bending - AISC J10.1 - not strictly an Omega_1/Phi_1 factor , but use it anyway.
        txtPhi_1.Text = Format(0.9, "0.00")     ' Resistance factor
        ' Flange local bending uses 0.90 for LRFD and 1.67 for ASD, written as two-decimal text
        ' like every reset value.
        txtOmega_1.Text = Format(1.67, "0.00")  ' Safety factor

        ' Web Local Yielding
        txtPhi_2.Text = Format(1.0, "0.00")     ' Resistance factor
        ' The web local yielding safety factor comes from CONOmega_2 rather than a literal,
        ' formatted to two decimals.
        txtOmega_2.Text = Format(CONOmega_2, "0.00")  ' Safety factor - Yielding in tension

        ' Web Crippling
        txtPhi_3.Text = Format(CONPhi_3, "0.00")     ' Resistance factor
        ' Web crippling pairs the CONPhi_3 resistance factor with a fixed safety factor of 2.00.
        txtOmega_3.Text = Format(2.0, "0.00")   ' Safety factor

        ' Web Sidesway Buckling
        txtPhi_4.Text = Format(CONPhi_4, "0.00")     ' Resistance factor
        ' Both sidesway buckling factors come from named constants, not literals.
        txtOmega_4.Text = Format(CONOmega_4, "0.00")   ' Safety factor

        ' Web Compressive Buckling
        txtPhi_5.Text = Format(0.9, "0.00")     ' Resistance factor
        ' Web compression buckling resets to 0.90 and 1.67, the same pair as flange local bending.
        txtOmega_5.Text = Format(1.67, "0.00")   ' Safety factor

        ' Running the Apply button's handler makes the reset figures take effect through the same
        ' path a user's Apply uses, rather than only being shown in the boxes.
        cmdApply_Click(cmdApply, New System.EventArgs())

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Print and Print Preview share one routine and differ only in the Boolean passed.
        PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        ' True selects the preview path of PrintOutput.
        PrintOutput(True)
    End Sub

    Private Sub cmdUserSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUserSection.Click
        With frmUserSection
            ' Passing this form as CallingObject gives the dialog a reference back to this form.
            .CallingObject = Me
            ' The C, CHS and RHS shape options are disabled, so none of those shapes can be picked
            ' from this form.
            .optShape_C.Enabled = False
            .optShape_CHS.Enabled = False
            .optShape_RHS.Enabled = False

            ' ShowDialog is modal, so this handler waits until the user-section dialog closes.
            .ShowDialog()
        End With
    End Sub

    Private Sub cmdVeiwCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVeiwCalcDetails.Click

        ' Each click opens a new window, so several can be open at once, each showing mCalcDetails
        ' as it stood at that click.
        Dim frmCD As New frmCodeData
        With frmCD
            .Show()
            .Text = "Calculation details"
            .txtData.Text = mCalcDetails
            .BringToFront()
        End With

    End Sub

#Region "Sub to print calculation"

    ''' <summary>
    ''' Draws the J10 results from vertical position y and advances y by one font line height per
    ''' printed line, so the caller continues below. Each limit state appears only when its box is
    ''' ticked, but the 2*k gap before each section is added regardless.
    ''' </summary>
    Private Sub Print360(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Writes a chapter of the calculations e.g. flexure,.....

        Dim ScaleWidth, tab0 As Integer
        Dim k, tab1, tab2, tab25, tab3, tab4, tab5, tab6, tab7, tab8 As Single
        Dim drawfont1, drawfont2, Font1 As Font
        Dim drawBrush, blueBrush As SolidBrush
        Dim drawpen, bluePen As Pen
        Dim sizeF1 As SizeF

        ' ScaleWidth is an Integer, so a tenth of the margin width is rounded; e.g. a width of 650
        ' gives 65, and tab3, where OK/XX is drawn, sits 195 past the left margin.
        ScaleWidth = e.MarginBounds.Width / 10
        tab0 = e.MarginBounds.X
        tab1 = tab0 + ScaleWidth
        tab2 = tab0 + 2 * ScaleWidth
        tab3 = tab0 + 3 * ScaleWidth
        tab4 = tab0 + 4 * ScaleWidth
        tab5 = tab0 + 5 * ScaleWidth
        tab6 = tab0 + 6 * ScaleWidth
        tab7 = tab0 + 7 * ScaleWidth
        tab8 = tab0 + 8 * ScaleWidth
        ' Despite its name, tab25 is the ninth tenth of the width, after tab8.
        tab25 = tab0 + 9 * ScaleWidth

        ' Fonts, pens and brushes are created on each call and disposed at the end, so each page
        ' releases its GDI objects.
        drawfont1 = New Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        drawfont2 = New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        drawpen = New Pen(Drawing.Color.Black, 1)
        bluePen = New Pen(Drawing.Color.Red, 1)
        Font1 = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        blueBrush = New SolidBrush(Color.Red)
        drawBrush = New SolidBrush(Color.Black)

        ' Print to the page.
        k = drawfont1.GetHeight(e.Graphics)

        sizeF1 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim CurrentDate As Date = Today

        ' Print the details
        If chkFLB.Checked = True Then
            e.Graphics.DrawString("J10.1. Flange local bending ", drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k

            If chkFLBend.Checked = True Then
                e.Graphics.DrawString("Load is within 10.tf of beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
            Else
                e.Graphics.DrawString("Load is further than 10.tf from beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
            End If

            ' Resistances are stored in kips and multiplied by mcvP for display, while the
            ' unitless IR is printed as is.
            e.Graphics.DrawString("Resistance (J10-1) = " & Format(mPlimLFB * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k
            e.Graphics.DrawString("IR = " & Format(mIR_LFB, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
            ' An IR of exactly 1.00 prints OK, the same threshold DisplayPassFail uses for its
            ' green label.
            If mIR_LFB <= 1 Then
                e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
            Else
                e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
            End If
        End If

        ' ----------------------------------
        ' Web local yielding
        y = y + 2 * k
        If chkLWY.Checked = True Then
            e.Graphics.DrawString("J10.2. Web local yielding", drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k
            ' The end box selects which stored resistance and IR are printed:
            ' mPlimLWYend/mIR_LWYend or mPlimLWYspan/mIR_LWYspan.
            If chkLWYend.Checked = True Then
                e.Graphics.DrawString("Load is within d of beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("Resistance (J10-3) = " & Format(mPlimLWYend * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("IR = " & Format(mIR_LWYend, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                If mIR_LWYend <= 1 Then
                    e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                Else
                    e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                End If
            Else
                e.Graphics.DrawString("Load is further than d from beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("Resistance (J10-2) = " & Format(mPlimLWYspan * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("IR = " & Format(mIR_LWYspan, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                If mIR_LWYspan <= 1 Then
                    e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                Else
                    e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                End If
            End If
        End If

        ' _____________________________________________
        ' Web crippling
        y = y + 2 * k
        If chkWC.CheckState = CheckState.Checked Then
            e.Graphics.DrawString("J10.3. Web crippling", drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k
            If chkWCend.Checked = True Then
                e.Graphics.DrawString("Load is within d/2 of beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                ' The bearing-to-depth ratio selects the end formula; e.g. N 3 and d 18 give
                ' 0.167, printing J10-5a, while N 4 and d 18 give 0.222, printing J10-5b.
                If mNbearing / mS.Depth <= 0.2 Then
                    e.Graphics.DrawString("Resistance (J10-5a) = " & Format(mPlimWCend1 * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("IR = " & Format(mIR_WCend1, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    If mIR_WCend1 <= 1 Then
                        e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    Else
                        e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    End If
                Else
                    e.Graphics.DrawString("Resistance (J10-5b) = " & Format(mPlimWCend2 * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("IR = " & Format(mIR_WCend2, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    If mIR_WCend2 <= 1 Then
                        e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    Else
                        e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    End If
                End If
            Else
                ' In the span case the resistance line is drawn before the position line, so the
                ' order differs from the end case.
                e.Graphics.DrawString("Resistance (J10-4) = " & Format(mPlimWCspan * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("Load is further than d/2 from beam end.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                e.Graphics.DrawString("IR = " & Format(mIR_WCspan, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                If mIR_WCspan <= 1 Then
                    e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                Else
                    e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                End If
            End If
        End If

        ' ___________________________________________
        ' Web sideway buckling  - AISC J10.4
        ' mPlimWSB1 & mPlimWSB2 only calculated if IsTB select, else they are zero.
        y = y + 2 * k
        ' The full sidesway output appears only when mPlimWSB1 is greater than zero; otherwise
        ' only a not-required line is printed for the selected case.
        If mPlimWSB1 > 0 Then
            ' i.e. if there BX member
            If chkWSB.Checked = True Then
                e.Graphics.DrawString("J10.4.  Web sideway buckling  ", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                ' My and Cr share one line, with Cr starting at the tab4 column, and both are
                ' scaled to display units.
                e.Graphics.DrawString("My = " & Format(mMyield * mcvM, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                e.Graphics.DrawString("Cr = " & Format(mCr_J10 * mcvF, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab4, y)
                y = y + k
                If chkWSBrestrained.CheckState = CheckState.Checked Then
                    e.Graphics.DrawString("Compression flange is restrained.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("Resistance (J10-6) = " & Format(mPlimWSB1 * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("IR = " & Format(mIR_WSB1, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    If mIR_WSB1 <= 1 Then
                        e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    Else
                        e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    End If
                    y = y + k
                    ' The note goes on the line after the IR without a further advance, so the
                    ' next section's 2*k gap begins right below it.
                    If mEq_6_7_notreq Then
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >2.3, check not required", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    End If
                Else
                    e.Graphics.DrawString("Compression flange is not restrained.", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("Resistance (J10-7) = " & Format(mPlimWSB2 * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    y = y + k
                    e.Graphics.DrawString("IR = " & Format(mIR_WSB2, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    If mIR_WSB2 <= 1 Then
                        e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    Else
                        e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
                    End If
                    y = y + k
                    ' The unrestrained branch uses the 1.7 limit in its note, where the restrained
                    ' branch uses 2.3.
                    If mEq_6_7_notreq Then
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >1.7, check not required", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                    End If
                End If
            End If
        Else
            ' not a section that is prone to sidesway buckling.
            If chkWSB.CheckState = CheckState.Checked Then
                e.Graphics.DrawString("J10.4. Web sideway buckling", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
                If chkWSBrestrained.CheckState = CheckState.Checked Then
                    ' These lines do not advance y, so the following gap is measured from this
                    ' line.
                    e.Graphics.DrawString("(J10-6) :: (h/tw)/(l/bf) >2.3, check not required", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                Else
                    e.Graphics.DrawString("(J10-7) :: (h/tw)/(l/bf) >1.7, check not required", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                End If
            End If
        End If

        ' ______________________________________
        ' Web compression buckling  - AISC J10.5
        y = y + 2 * k
        If chkCBW.CheckState = CheckState.Checked Then
            e.Graphics.DrawString("J10.5. Web compression buckling ", drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k
            If chkCBWend.Checked = True Then
                ' The end box only changes the wording here; the same mPlimCBW and mIR_CBW are
                ' printed in either case.
                e.Graphics.DrawString("Load is with d/2 of beam end", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
            Else
                e.Graphics.DrawString("Load is further than d/2 from beam end", drawfont1, System.Drawing.Brushes.Black, tab0, y)
                y = y + k
            End If
            e.Graphics.DrawString("Resistance (J10-8) = " & Format(mPlimCBW * mcvP, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
            y = y + k
            e.Graphics.DrawString("IR = " & Format(mIR_CBW, "0.00"), drawfont1, System.Drawing.Brushes.Black, tab0, y)
            If mIR_CBW <= 1 Then
                e.Graphics.DrawString("OK", drawfont2, System.Drawing.Brushes.Black, tab3, y)
            Else
                e.Graphics.DrawString("XX", drawfont2, System.Drawing.Brushes.Black, tab3, y)
            End If
        End If

        ' Disposal happens only at the end of a normal run; each object is created again on the
        ' next call.
        drawfont1.Dispose()
        drawfont2.Dispose()
        Font1.Dispose()
        drawpen.Dispose()
        bluePen.Dispose()
        blueBrush.Dispose()
        drawBrush.Dispose()

    End Sub

#End Region

    Private Sub DisplayError(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)
        With lbl
            ' UCase makes the "CLEAR" keyword case-insensitive, so "clear" also hides the label
            ' instead of showing the word.
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                ' Any other text is shown as a white-on-red message, and the label is made visible
                ' even if it was hidden.
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Visible = True
                .Text = txt
            End If
        End With

    End Sub

    Private Sub DisplayPassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)
        ' -99 is the value that hides the label; any other IR makes it visible.
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            ' e.g. an IR of 0.85 gives a blank lime label, while 1.2 gives a red label with "X";
            ' exactly 1.0 still passes.
            If IR <= 1.0 Then
                lbl.BackColor = System.Drawing.Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub


    Private Sub AddCalcDetails(ByVal txt As String)
        ' Each call appends one line ending in CRLF, and cmdVeiwCalcDetails shows the accumulated
        ' text.
        mCalcDetails = mCalcDetails & txt & vbCrLf

    End Sub
End Class

' ---------------------------------------------
' Batch analysis classes
' ---------------------------------------------

Friend Class cBatchAnalysisData
    ''' <summary>
    ''' cBatchAnalysisData holds exactly nineteen string slots, Data1 to Data19, with no parsing or
    ''' validation in the class.
    ''' </summary>
    Public Data1 As String
    Public Data2 As String
    Public Data3 As String
    Public Data4 As String
    Public Data5 As String
    Public Data6 As String
    Public Data7 As String
    Public Data8 As String
    Public Data9 As String
    Public Data10 As String
    Public Data11 As String
    Public Data12 As String
    Public Data13 As String
    Public Data14 As String
    Public Data15 As String
    Public Data16 As String
    Public Data17 As String
    Public Data18 As String
    Public Data19 As String
End Class

Friend Class cBatchAnalysisLoad
    ''' <summary>
    ''' The row index is a Short, so it is limited to 32767.
    ''' </summary>
    Public Row_i As Short
    Public LoadID As String
    Public Description As String
    Public Loadcomb As String
    ''' <summary>
    ''' The numeric load fields are Doubles and default to 0 until assigned.
    ''' </summary>
    Public AllowableStressFactor As Double
    Public Axial As Double
    Public MomentMinor As Double
    Public LoadType As String
    Public LoadAxes As String
    Public LoadDirection As String
    Public LoadValue1 As Double
    Public LoadDistance_a As Double
    Public LoadValue2 As Double
    Public LoadDistance_b As Double
    Public MomentMajor As Double
    Public Shear As Double
    Public LoadKey As Short
    Public LoadFactor As Double
    Public LoadMminor As Double

    ''' <summary>
    ''' Makes a shallow copy; every field is a number or a string, and strings cannot be changed in
    ''' place, so the copy and the original can be changed independently.
    ''' </summary>
    Function CopyLoad() As cBatchAnalysisLoad
        ' MemberwiseClone returns Object, and assigning it to the function name narrows it
        ' implicitly to cBatchAnalysisLoad.
        CopyLoad = Me.MemberwiseClone
    End Function

End Class
