' Collects wave, water depth and optional ring-stiffener dimensions, checks them, and hands them
' to frmMain. Each text box's TextChanged handler parses its text with Val into a Single field, so
' those fields track the boxes as the user types; option buttons set the ring type and the
' end-force flag. Apply runs CheckData on the fields and, only if it passes, copies them onto
' frmMain and closes the dialog with OK. Calculate reads depth, height and period straight from
' the boxes, lets cWaterWaveCalculations derive a wave length, and writes it into the wave length
' box, which updates mWaveL through its own TextChanged handler.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmHydroData
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Numeric fields below are filled by TextChanged handlers through Val, so blank or non-numeric
    ''' text gives 0, which CheckData treats as not entered.
    ''' </summary>
    Private mWaveL As Single
    Private mWaveH As Single
    Private mSWD As Single
    Private mMemberDepth As Single
    Private mRingSpacing As Single
    ''' <summary>
    ''' Set to "EXT" or "INT" only by the ring type option handlers and passed to frmMain unchecked,
    ''' so it stays Nothing if neither handler has run.
    ''' </summary>
    Private mRingType As String
    Private mRingtw As Single
    Private mRingWebD As Single
    Private mRingTf As Single
    Private mRingBf As Single
    ''' <summary>
    ''' Set True on load, then overwritten by the end-force option handlers, which fire on every
    ''' CheckedChanged without testing Checked, so the value is whatever the last handler to run
    ''' wrote.
    ''' </summary>
    Private mAddHydroEndForce As Boolean
    ''' <summary>
    ''' "UK" selects metric captions and anything else imperial ones; cmdCalcLength converts only
    ''' when the value is exactly "US".
    ''' </summary>
    Private mUnits As String

    ''' <summary>
    ''' Upper-casing lets "uk" or "us" match the exact tests in SetScreenForUnits and cmdCalcLength;
    ''' the labels change at once.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        Set(ByVal Value As String)
            mUnits = UCase(Value)
            SetScreenForUnits()
        End Set
    End Property
    ''' <summary>
    ''' Only label captions change; numbers already typed in the boxes are not converted.
    ''' </summary>
    Private Sub SetScreenForUnits()
        Select Case mUnits
            Case "UK"
                lblGeneral_1.Text = "surface to sea bed   (m)"
                lblGeneral_2.Text = "surface to member    (m)"
                lblGeneral_4.Text = "height    (m)"
                lblGeneral_5.Text = "length    (m)"
                lblGeneral_6.Text = "Ring spacing  (mm)"
                lblGeneral_18.Text = "web depth       (mm)"
                lblGeneral_19.Text = "web thickness (mm)"
                lblGeneral_20.Text = "flange width     (mm)"
                lblGeneral_7.Text = "flange thick.    (mm)"
            Case Else
                lblGeneral_1.Text = "surface to sea bed   (ft)"
                lblGeneral_2.Text = "surface to member    (ft)"
                lblGeneral_4.Text = "height    (ft)"
                lblGeneral_5.Text = "length    (ft)"
                lblGeneral_6.Text = "Ring spacing  (in)"
                lblGeneral_18.Text = "web depth       (in)"
                lblGeneral_19.Text = "web thickness (in)"
                lblGeneral_20.Text = "flange width     (in)"
                lblGeneral_7.Text = "flange thick.    (in)"
        End Select
    End Sub

    ''' <summary>
    ''' Reads the text boxes directly rather than the mirrored fields; each required input must give
    ''' Val &gt; 0 or the click stops with a message.
    ''' </summary>
    Private Sub cmdCalcLength_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcLength.Click

        Dim WaterDepth As Single
        Dim WaveHeight As Single
        Dim WavePeriod As Single
        Dim WaveLength As Single
        Dim ConversionFactor As Single

        If Val(txtInput_0.Text) > 0 Then
            ' Continue
        Else
            MsgBox("Enter still water depth.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        End If

        If Val(txtInput_2.Text) > 0 Then
            ' Continue
        Else
            MsgBox("Enter wave height.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        End If

        If Val(txtPeriod.Text) > 0 Then
            '  Continue
        Else
            MsgBox("Enter wave period.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Input missing")
            Exit Sub
        End If

        Dim wave As New cWaterWaveCalculations

        WaveHeight = CSng(VB.Val(txtInput_2.Text))
        WavePeriod = CSng(VB.Val(txtPeriod.Text))
        WaterDepth = CSng(VB.Val(txtInput_0.Text))
        ' Feet per metre: with US units a 32.808 ft depth becomes 10 m before calculation, and the
        ' resulting length is scaled back to feet.
        ConversionFactor = 3.2808

        ' Only height and depth are converted; period goes through unchanged, and for any units
        ' other than "US" nothing is converted.
        If mUnits = "US" Then
            WaveHeight = WaveHeight / ConversionFactor
            WaterDepth = WaterDepth / ConversionFactor
        End If

        wave.WaveHeight = WaveHeight
        wave.WavePeriod = WavePeriod
        wave.StillWaterDepth = WaterDepth
        wave.CalculateWaveData()

        ' On an input error WaveLength is never assigned and stays 0, so the box shows "0" and
        ' mWaveL becomes 0, which CheckData then rejects as wave length not entered.
        If wave.HaveInputDataError Then
            lblTheory.Text = wave.InputDataErrorMessage
        Else
            lblTheory.Text = "Theory used is " & wave.WaveTheory
            WaveLength = wave.WaveLength
        End If

        If mUnits = "US" Then
            WaveLength = WaveLength * ConversionFactor
        End If

        ' Format "0" rounds to a whole number, e.g. 156.4 shows as "156"; setting the text fires
        ' txtInput_3_TextChanged, so mWaveL takes the rounded value.
        txtInput_3.Text = VB.Format(WaveLength, "0")
    End Sub

    ''' <summary>
    ''' Unlike InputUnits, the units from frmMain.LoadUnits are not upper-cased here, so they must
    ''' already match "UK" or "US" exactly.
    ''' </summary>
    Private Sub frmHydroData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mAddHydroEndForce = True
        mUnits = frmMain.LoadUnits
        SetScreenForUnits()
    End Sub

    ''' <summary>
    ''' HaveError is only ever set True, never reset, so callers must pass False; cmdApplyData
    ''' passes a fresh local. Later rules overwrite ErrMsg, so only the last failing rule is
    ''' reported.
    ''' </summary>
    Private Sub CheckData(ByRef HaveError As Boolean)
        Dim ErrMsg As String
        Dim HaveWeb As Boolean
        Dim HaveFlange As Boolean

        ErrMsg = ""

        ' The ElseIf chain reports just the first missing wave input, and a later ring message can
        ' still replace it.
        If mWaveL <= 0.0# Then
            ErrMsg = "Wave length not entered."
        ElseIf mWaveH <= 0 Then
            ErrMsg = "Wave height not entered."
        ElseIf mSWD <= 0 Then
            ErrMsg = "Still water depth not entered"
        ElseIf mMemberDepth <= 0 Then
            ErrMsg = "Water depth to member not entered"
        End If

        ' Zero or negative ring values are clamped to 0 so they count as absent below; this
        ' changes the fields but not the text in the boxes.
        If mRingtw > 0 Then
            ' OK  
        Else
            mRingtw = 0
        End If

        If mRingWebD > 0 Then
            'OK
        Else
            mRingWebD = 0
        End If

        If mRingTf > 0 Then
            'OK
        Else
            mRingTf = 0
        End If

        If mRingBf > 0 Then
            'OK
        Else
            mRingBf = 0
        End If

        If mRingSpacing > 0 Then
            ' OK
        Else
            mRingSpacing = 0
        End If

        HaveWeb = False
        HaveFlange = False

        ' A web needs both thickness and depth: tw 10 with web depth 0 marks a web present and
        ' reports a missing dimension.
        If mRingtw > 0 Or mRingWebD > 0 Then
            HaveWeb = True
            If mRingtw <= 0 Or mRingWebD <= 0 Then
                ErrMsg = "Web dimension missing."
            End If
        End If

        ' Same rule for the flange: width and thickness must both be positive once either is.
        If mRingBf > 0 Or mRingTf > 0 Then
            HaveFlange = True
            If mRingBf <= 0 Or mRingTf <= 0 Then
                ErrMsg = "Flange dimension missing."
            End If
        End If

        If HaveFlange = True And HaveWeb = False Then
            ErrMsg = "You have a flange but no web."
        End If

        ' Any ring part needs a spacing: if wave length is 0 and only a flange of width 100 and
        ' thickness 10 is entered with no spacing, the wave length message is overwritten twice,
        ' and "Ring detected, but no ring spacing entered." is the one shown.
        If HaveFlange Or HaveWeb Then
            If mRingSpacing <= 0 Then
                ErrMsg = "Ring detected, but no ring spacing entered."
            End If
        End If

        ' One message box at most, whatever the number of failures.
        If Len(ErrMsg) > 0 Then
            HaveError = True
            MsgBox(ErrMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Data missing")
        End If
    End Sub

    ''' <summary>
    ''' These two handlers and the ring type pair below do not test Checked, so each runs when its
    ''' button is either checked or unchecked.
    ''' </summary>
    Private Sub optEndForce_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optEndForce_0.CheckedChanged
        mAddHydroEndForce = False
    End Sub
    Private Sub optEndForce_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optEndForce_1.CheckedChanged
        mAddHydroEndForce = True
    End Sub

    Private Sub optRingType_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRingType_0.CheckedChanged
        mRingType = "EXT"
    End Sub
    Private Sub optRingType_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRingType_1.CheckedChanged
        mRingType = "INT"
    End Sub

    ''' <summary>
    ''' HaveError starts False as a new local, which CheckData's one-way flag requires.
    ''' </summary>
    Private Sub cmdApplyData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApplyData.Click
        Dim HaveError As Boolean

        CheckData(HaveError)
        If HaveError Then Exit Sub

        ' frmMain is only written after CheckData passes, so a failed apply leaves its previous
        ' hydro data untouched.
        With frmMain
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
            ' Marks the data as loaded and selects optHydro_0 on the main form.
            .HydroDataLoaded = True
            .optHydro_0.Checked = True
        End With
        ' DialogResult ends ShowDialog and gives the owner back; a form shown modally is hidden,
        ' not closed, so this instance keeps its entries for the next time it is shown.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Cancel leaves frmMain unchanged; the fields keep whatever was typed for the next showing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Every text box on the form wires the same three General1 helpers for KeyPress, GotFocus and
    ''' LostFocus, and its TextChanged handler updates exactly one field.
    ''' </summary>
    Private Sub txtRingInput_4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_4.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtRingInput_4_GotFocus() Handles txtRingInput_4.GotFocus
        General1.Got_focus_txt(txtRingInput_4)
    End Sub
    Private Sub txtRingInput_4_LostFocus() Handles txtRingInput_4.LostFocus
        General1.Lost_focus_txt(txtRingInput_4)
    End Sub
    Private Sub txtRingInput_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRingInput_4.TextChanged
        ' Val reads only the leading number, so "12.5mm" gives 12.5 and "abc" gives 0; this box
        ' feeds the ring spacing.
        mRingSpacing = CType(Val(txtRingInput_4.Text), Single)
    End Sub
    Private Sub txtRingInput_0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_0.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtRingInput_0_GotFocus() Handles txtRingInput_0.GotFocus
        General1.Got_focus_txt(txtRingInput_0)
    End Sub
    Private Sub txtRingInput_0_LostFocus() Handles txtRingInput_0.LostFocus
        General1.Lost_focus_txt(txtRingInput_0)
    End Sub
    Private Sub txtRingInput_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRingInput_0.TextChanged
        ' Web depth, paired with web thickness in CheckData's web rule.
        mRingWebD = CType(Val(txtRingInput_0.Text), Single)
    End Sub
    Private Sub txtRingInput_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_1.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtRingInput_1_GotFocus() Handles txtRingInput_1.GotFocus
        General1.Got_focus_txt(txtRingInput_1)
    End Sub
    Private Sub txtRingInput_1_LostFocus() Handles txtRingInput_1.LostFocus
        General1.Lost_focus_txt(txtRingInput_1)
    End Sub
    Private Sub txtRingInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRingInput_1.TextChanged
        ' Web thickness.
        mRingtw = CType(Val(txtRingInput_1.Text), Single)
    End Sub
    Private Sub txtRingInput_2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_2.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtRingInput_2_GotFocus() Handles txtRingInput_2.GotFocus
        General1.Got_focus_txt(txtRingInput_2)
    End Sub
    Private Sub txtRingInput_2_LostFocus() Handles txtRingInput_2.LostFocus
        General1.Lost_focus_txt(txtRingInput_2)
    End Sub
    Private Sub txtRingInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRingInput_2.TextChanged
        ' Flange width, paired with flange thickness in CheckData's flange rule.
        mRingBf = CType(Val(txtRingInput_2.Text), Single)
    End Sub
    Private Sub txtRingInput_3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_3.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtRingInput_3_GotFocus() Handles txtRingInput_3.GotFocus
        General1.Got_focus_txt(txtRingInput_3)
    End Sub
    Private Sub txtRingInput_3_LostFocus() Handles txtRingInput_3.LostFocus
        General1.Lost_focus_txt(txtRingInput_3)
    End Sub
    Private Sub txtRingInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRingInput_3.TextChanged
        ' Flange thickness.
        mRingTf = CType(Val(txtRingInput_3.Text), Single)
    End Sub
    Private Sub txtInput_0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtInput_0_GotFocus() Handles txtInput_0.GotFocus
        General1.Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_LostFocus() Handles txtInput_0.LostFocus
        General1.Lost_focus_txt(txtInput_0)
    End Sub
    ''' <summary>
    ''' Still water depth; cmdCalcLength reads this same box directly instead of mSWD.
    ''' </summary>
    Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
        mSWD = CType(Val(txtInput_0.Text), Single)
    End Sub
    Private Sub txtInput_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtInput_1_GotFocus() Handles txtInput_1.GotFocus
        General1.Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_LostFocus() Handles txtInput_1.LostFocus
        General1.Lost_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.TextChanged
        ' Depth from the surface to the member, checked only for being positive.
        mMemberDepth = CType(Val(txtInput_1.Text), Single)
    End Sub
    Private Sub txtInput_2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
        General1.Got_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
        General1.Lost_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.TextChanged
        ' Wave height; also read directly by cmdCalcLength.
        mWaveH = CType(Val(txtInput_2.Text), Single)
    End Sub
    Private Sub txtInput_3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
        General1.Got_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
        General1.Lost_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.TextChanged
        ' Wave length, typed by the user or written by cmdCalcLength; CheckData's first rule tests
        ' it.
        mWaveL = CType(Val(txtInput_3.Text), Single)
    End Sub

    ''' <summary>
    ''' The period is held in no field; only cmdCalcLength reads txtPeriod, so it is never passed to
    ''' frmMain.
    ''' </summary>
    Private Sub txtPeriod_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPeriod.TextChanged

    End Sub
End Class
