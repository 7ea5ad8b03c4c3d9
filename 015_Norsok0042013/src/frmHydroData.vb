' Collects hydrostatic pressure, load factor, end-cap option and ring-stiffener dimensions in a
' dialog, and copies them into frmMain when Apply is pressed. Each text box writes its parsed
' value into a private field on every text change. Apply re-reads the pressure and factor,
' validates everything in Checkdata, pushes ring data, the factored pressure and the cap-force
' flag to frmMain, and closes with OK. An optional wave helper derives an unfactored pressure from
' depth and wave data and writes it into the pressure box, whose TextChanged handler then updates
' mHydroPressure. Cancel closes without touching frmMain.
Option Strict Off
Option Explicit On

Friend Class frmHydroData
    Inherits System.Windows.Forms.Form
	
	Private mRingType As String 'internal/external ring
	''' <summary>
	''' Ring fields are filled by the TextChanged handlers below: txtRingInput_0 is web depth, _1
	''' web thickness, _2 flange breadth, _3 flange thickness and _4 spacing; a value of 0 means not
	''' entered.
	''' </summary>
	Private mRingSpacing As Single
	Private mRingtw As Single
	Private mRingWebD As Single
	Private mRingTf As Single
	Private mRingBf As Single
	'The water pressure
	Private mHydroPressure As Double
	'Load factor applied to the above hydrostatic pressure
	Private mHydroLoadFactor As Double
    ''is the end cap force included in the (global) axial compression N.Sd ?
    Private mHydroCapForceInNsd As Boolean
	'The (unfactored) cap load if mHydroCapForceInNsd is set to false
	Private mHydroCapForce As Double
    ''' <summary>
    ''' Pi to eight decimals, used only to turn the wave length into a wave number.
    ''' </summary>
    Private Const mPi As Double = 3.14159265
	
    ''' <summary>
    ''' Derives the maximum pressure head at the member from linear wave theory and shows it,
    ''' rounded, as the unfactored pressure.
    ''' </summary>
    Private Sub cmdAPI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAPI.Click
        Dim cAPI As cWaterWaveCalculations
        Dim H, d, T, lambda, Ymax, Pmax, k, Sh As Double
        'get water depth
        d = Val(txtAPI_0.Text)
        H = Val(txtAPI_1.Text)
        Sh = Val(txtAPI_2.Text)
        T = Val(txtAPI_3.Text)

        ' Checks run in order (still-water depth, depth to member, wave height, period) and the
        ' first failure shows a message and stops. A member exactly at the seabed (H = d) is
        ' accepted.
        If d <= 0 Then
            MsgBox("Enter still water depth.", MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        Else
            If H > 0 Then
                ' Check that the member is not below the seabed
                If H > d Then
                    MsgBox("The member is below the seabed !", MsgBoxStyle.Critical, "Wave input data error")
                    Exit Sub
                End If
            Else
                MsgBox("Enter depth to member.", MsgBoxStyle.Critical, "Input missing")
                Exit Sub
            End If
        End If
        If Sh <= 0 Then
            MsgBox("Enter wave height.", MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        End If
        If T <= 0 Then
            MsgBox("Enter wave period.", MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        End If

        ' The wave class picks the theory and wave length from height, period and depth; only its
        ' wave length is used here.
        cAPI = New cWaterWaveCalculations
        cAPI.WaveHeight = Sh
        cAPI.WavePeriod = T
        cAPI.StillWaterDepth = d
        cAPI.CalculateWaveData()
        ' On an input error the message replaces the theory label and the pressure box is left
        ' unchanged.
        If cAPI.HaveInputDataError Then
            ' Error in input data
            lblTheory.Text = cAPI.InputDataErrorMessage
            Exit Sub
        Else
            lblTheory.Text = "Theory used is " & cAPI.WaveTheory
            lambda = cAPI.WaveLength
        End If

        ' Wave profile
        k = 2 * mPi / lambda
        Dim e1 As Double = k * (d - H)

        Dim em1 As Double = k * d
        ' Head = depth to member + half the wave height times cosh(k(d-H))/cosh(kd), since the
        ' ratio of exponential sums equals the cosh ratio. Example: d=100, H=20, λ=200, Sh=10
        ' gives k≈0.0314, cosh(2.513)/cosh(3.142)≈6.21/11.59≈0.536, so Ymax≈20+5×0.536≈22.68.
        Ymax = H + Sh / 2 * (System.Math.Exp(e1) + System.Math.Exp(-e1)) / (System.Math.Exp(em1) + System.Math.Exp(-em1))

        On Error GoTo 0

        ' Scales the head by 10.05; with Ymax≈22.68 this gives ≈227.9, shown as "228". Setting the
        ' text also updates mHydroPressure through its TextChanged handler.
        Pmax = Ymax * 10.05
        txtHydroPresUnfact.Text = Format(Pmax, "0")
    End Sub

    ''' <summary>
    ''' Index 0 is Cancel and index 1 is Apply. HaveError starts False and only Checkdata can set
    ''' it.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal Index As Short)
        Dim HaveError As Boolean
        Select Case Index
            Case 0
                ' Setting DialogResult ends the dialog and keeps the form and its entries for the
                ' next showing (Hide left the main form disabled under Mono).
                ' Cancel writes nothing back to frmMain.
                Me.DialogResult = DialogResult.Cancel
            Case 1
                ' Do some checking and update data in the parent dialog
                mHydroLoadFactor = Val(txtLoadFactor.Text)
                mHydroPressure = Val(txtHydroPresUnfact.Text)
                Call Checkdata(HaveError)
                If HaveError = True Then Exit Sub
                ' Option 0 means the cap force is not part of N.Sd; any other state, including
                ' option 1, sets it to True.
                If optCapForce_0.Checked = True Then
                    mHydroCapForceInNsd = False
                Else
                    mHydroCapForceInNsd = True
                End If
                ' Update the data in the frmMain dialog
                'this is rather clumsy, making interface exits between the
                'two forms
                With My.Forms.frmMain
                    ' Ring values go across as stored, after Checkdata has set negatives to 0.
                    .RingSpacing = mRingSpacing
                    .RingType = mRingType
                    .RingWebT = mRingtw
                    .RingWebD = mRingWebD
                    .RingFlangeT = mRingTf
                    .RingFlangeB = mRingBf
                    ' frmMain gets only the factored pressure, e.g. 228 × 1.3 = 296.4; the
                    ' unfactored value and the factor stay in this form.
                    .HydrostaticPressure = mHydroPressure * mHydroLoadFactor
                    .HydrostaticCapForceInNsd = mHydroCapForceInNsd
                    'the check box changes to NO state
                    'if the hydrostatic data are modified
                    .HydroOptionFirst.Checked = True
                End With
                ' Reached only when validation passed, so an error leaves the dialog open with its
                ' entries intact.
                Me.DialogResult = DialogResult.OK
        End Select
    End Sub

    ''' <summary>
    ''' Sets the default ring type to "INT" no matter which ring-type option starts checked.
    ''' </summary>
    Private Sub frmHydroData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Initialisation for frmHydroData
        mRingType = "INT" 'default
    End Sub

    ''' <summary>
    ''' Builds at most one message: s is never cleared, so each failing check overwrites earlier
    ''' ones and only the last one found is shown. Ring fields that are negative are set to 0 as a
    ''' side effect, but their text boxes keep the old text.
    ''' </summary>
    Private Sub Checkdata(ByRef HaveError As Boolean)
        Dim s As String
        'check for correct input data
        If mHydroPressure <= 0 Then
            s = "Hydrostatic pressure not set"
        End If
        If mHydroLoadFactor <= 0 Then
            s = "Hydrostatic load factor not set"
        End If

        If mRingtw <= 0 Then
            mRingtw = 0
        End If

        If mRingWebD <= 0 Then
            mRingWebD = 0
        End If

        If mRingTf <= 0 Then
            mRingTf = 0
        End If

        If mRingBf <= 0 Then
            mRingBf = 0
        End If

        If mRingSpacing <= 0 Then
            mRingSpacing = 0
        End If

        Dim HaveWeb As Boolean = False
        Dim HaveFlange As Boolean = False

        ' A web needs both thickness and depth; entering only one gives "Web dimension missing.".
        If mRingtw > 0 Or mRingWebD > 0 Then
            'got a web
            HaveWeb = True
            If mRingtw <= 0 Or mRingWebD <= 0 Then
                s = "Web dimension missing."
            End If
        End If

        ' A flange likewise needs both breadth and thickness.
        If mRingBf > 0 Or mRingTf > 0 Then
            HaveFlange = True
            If mRingBf <= 0 Or mRingTf <= 0 Then
                s = "Flange dimension missing."
            End If
        End If

        ' With spacing > 0 this message is replaced by the check at 184, which fires for any ring
        ' without a web.
        If HaveFlange = True And HaveWeb = False Then
            s = "You have a flange but no web."
        End If
        ' Any web or flange value needs a spacing. A spacing with no web is the reverse case,
        ' handled next.
        If HaveFlange = True Or HaveWeb = True Then
            If mRingSpacing <= 0 Then
                s = "Ring detected, but no ring spacing entered."
            End If
        End If
        If mRingSpacing > 0 Then
            ' Check ring data
            If HaveWeb = False Then
                s = "Ring detected but no web or flange dimensions."
            End If
        End If

        ' Len of an unassigned string is 0, so no message means no error and HaveError stays as
        ' the caller set it.
        If Len(s) > 0 Then
            HaveError = True
            MsgBox(s, MsgBoxStyle.Critical, "Data missing")
        End If

    End Sub

    Private Sub txtHydroPresUnfact_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHydroPresUnfact.Enter
        Call General1.Got_focus_txt(txtHydroPresUnfact)
    End Sub
    Private Sub txtHydroPresUnfact_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHydroPresUnfact.Leave
        Call General1.Lost_focus_txt(txtHydroPresUnfact)
    End Sub
    Private Sub txtHydroPresUnfact_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHydroPresUnfact.TextChanged
        ' Keeps mHydroPressure in step with every edit, including text written by the wave helper.
        mHydroPressure = Val(txtHydroPresUnfact.Text)
    End Sub

    Private Sub txtLoadFactor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoadFactor.Enter
        Call General1.Got_focus_txt(txtLoadFactor)
    End Sub
    Private Sub txtLoadFactor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoadFactor.Leave
        Call General1.Lost_focus_txt(txtLoadFactor)
    End Sub

    Private Sub txtLoadFactor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLoadFactor.TextChanged
        mHydroLoadFactor = Val(txtLoadFactor.Text)
    End Sub

    Private Sub optCapForce_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCapForce_0.CheckedChanged
        ' Option 0 hides the cap-load box and shows Frame5; option 1 reverses this and moves focus
        ' to the cap-load box. Only the option state is read on Apply.
        If optCapForce_0.Checked = True Then
            'code check with method A, no need to check cap force
            txtCapLoad.Visible = False
            Frame5.Visible = True
        End If
    End Sub
    Private Sub optCapForce_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCapForce_1.CheckedChanged
        If optCapForce_1.Checked = True Then
            'code check with method B, need to set cap force
            txtCapLoad.Visible = True
            txtCapLoad.Focus()
            Frame5.Visible = False
        End If
    End Sub

    Private Sub optRingType_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optRingType_0.CheckedChanged
        ' Option 0 selects an external ring and option 1 an internal one.
        If optRingType_0.Checked = True Then mRingType = "EXT"
    End Sub

    Private Sub optRingType_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optRingType_1.CheckedChanged
        If optRingType_1.Checked = True Then mRingType = "INT"
    End Sub

    ''' <summary>
    ''' Each ring box sends key presses and focus changes to the shared General1 helpers and stores
    ''' its parsed value on every text change.
    ''' </summary>
    Private Sub txtRingInput_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_4.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_4_GotFocus() Handles txtRingInput_4.GotFocus
        Call General1.Got_focus_txt(txtRingInput_4)
    End Sub
    Private Sub txtRingInput_4_LostFocus() Handles txtRingInput_4.LostFocus
        Call General1.Lost_focus_txt(txtRingInput_4)
    End Sub
    Private Sub txtRingInput_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRingInput_4.TextChanged
        ' Spacing; a value above zero tells Checkdata a ring is present.
        mRingSpacing = Val(txtRingInput_4.Text)
    End Sub

    Private Sub txtRingInput_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_0.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_0_GotFocus() Handles txtRingInput_0.GotFocus
        Call General1.Got_focus_txt(txtRingInput_0)
    End Sub
    Private Sub txtRingInput_0_LostFocus() Handles txtRingInput_0.LostFocus
        Call General1.Lost_focus_txt(txtRingInput_0)
    End Sub
    Private Sub txtRingInput_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRingInput_0.TextChanged
        mRingWebD = Val(txtRingInput_0.Text)
    End Sub

    Private Sub txtRingInput_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_1.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_1_GotFocus() Handles txtRingInput_1.GotFocus
        Call General1.Got_focus_txt(txtRingInput_1)
    End Sub
    Private Sub txtRingInput_1_LostFocus() Handles txtRingInput_1.LostFocus
        Call General1.Lost_focus_txt(txtRingInput_1)
    End Sub
    Private Sub txtRingInput_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRingInput_1.TextChanged
        mRingtw = Val(txtRingInput_1.Text)
    End Sub

    Private Sub txtRingInput_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_2.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_2_GotFocus() Handles txtRingInput_2.GotFocus
        Call General1.Got_focus_txt(txtRingInput_2)
    End Sub
    Private Sub txtRingInput_2_LostFocus() Handles txtRingInput_2.LostFocus
        Call General1.Lost_focus_txt(txtRingInput_2)
    End Sub
    Private Sub txtRingInput_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRingInput_2.TextChanged
        mRingBf = Val(txtRingInput_2.Text)
    End Sub

    Private Sub txtRingInput_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_3.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_3_GotFocus() Handles txtRingInput_3.GotFocus
        Call General1.Got_focus_txt(txtRingInput_3)
    End Sub
    Private Sub txtRingInput_3_LostFocus() Handles txtRingInput_3.LostFocus
        Call General1.Lost_focus_txt(txtRingInput_3)
    End Sub
    Private Sub txtRingInput_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRingInput_3.TextChanged
        mRingTf = Val(txtRingInput_3.Text)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel and Apply both go through cmdExit_Click, with index 0 and 1.
        cmdExit_Click(0)
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        cmdExit_Click(1)
    End Sub
    ''' <summary>
    ''' The four wave-input boxes share the same General1 focus and key-press helpers. They store
    ''' nothing until the wave button reads them.
    ''' </summary>
    Private Sub txtAPI_0_Enter() Handles txtAPI_0.Enter
        Call General1.Got_focus_txt(txtAPI_0)
    End Sub
    Private Sub txtAPI_0_Leave() Handles txtAPI_0.Leave
        Call General1.Lost_focus_txt(txtAPI_0)
    End Sub
    Private Sub txtAPI_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAPI_0.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtAPI_1_Enter() Handles txtAPI_1.Enter
        Call General1.Got_focus_txt(txtAPI_1)
    End Sub
    Private Sub txtAPI_1_Leave() Handles txtAPI_1.Leave
        Call General1.Lost_focus_txt(txtAPI_1)
    End Sub
    Private Sub txtAPI_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAPI_1.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtAPI_2_Enter() Handles txtAPI_2.Enter
        Call General1.Got_focus_txt(txtAPI_2)
    End Sub
    Private Sub txtAPI_2_Leave() Handles txtAPI_2.Leave
        Call General1.Lost_focus_txt(txtAPI_2)
    End Sub
    Private Sub txtAPI_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAPI_2.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtAPI_3_Enter() Handles txtAPI_3.Enter
        Call General1.Got_focus_txt(txtAPI_3)
    End Sub
    Private Sub txtAPI_3_Leave() Handles txtAPI_3.Leave
        Call General1.Lost_focus_txt(txtAPI_3)
    End Sub
    Private Sub txtAPI_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAPI_3.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub
End Class
