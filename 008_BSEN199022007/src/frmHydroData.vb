' Collects wave, water-depth and ring-stiffener inputs for a member, checks them and passes them
' to frmMain. Each text box's TextChanged handler parses its text with Val into a private field,
' so the fields follow whatever is typed, and option buttons set the ring type and the end-force
' flag. The unit setting picks the label units (metres and millimetres for "UK", feet and inches
' otherwise) and decides whether the wave-length calculation converts feet. The length button
' writes a computed wave length into its text box, which updates that box's field through its own
' handler. Apply runs Checkdata and copies the fields to frmMain only if the check passes.
Imports UserData_NET.General1
Friend Class frmHydroData
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Field values stay in the units shown on the labels; cmdApplyData passes them on as they are,
	''' apart from narrowing to Single.
	''' </summary>
	Private mWaveL As Double
	Private mWaveH As Double
	Private mSWD As Double
	Private mMemberDepth As Double
	Private mGammafG1 As Double
	Private mRingSpacing As Double
	Private mRingType As String
	Private mRingTf As Double
	Private mRingtw As Double
	Private mRingWebD As Double
	Private mRingBf As Double
	''' <summary>
	''' True when optEndForce_1 is chosen, False when optEndForce_0 is chosen or the form loads.
	''' </summary>
	Private mHydroCapForceIsInPd As Boolean
	
	Private mUnits As String 'Unit control
	
	''' <summary>
	''' Upper-cases the value and relabels the screen at once. Anything other than "UK" gets the
	''' ft/in labels, but cmdCalcLength converts only for exactly "US", so a value such as "METRIC"
	''' shows feet without any conversion.
	''' </summary>
	Public WriteOnly Property InputUnits() As String
		Set(ByVal Value As String)
			mUnits = UCase(Value)
			SetScreenForUnits()
		End Set
	End Property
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
	
	Private Sub cmdCalcLength_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcLength.Click
		'get Length
		Dim WaveLength As Single
		Dim WaveHeight As Single
		Dim WavePeriod As Single
		Dim SWD As Single
		Dim FtToM As Single
		
		' Val reads only a leading number, so blank or non-numeric text gives 0 and is treated as
		' missing, like any negative entry.
		If Val(txtInput_0.Text) <= 0 Then
			MsgBox("Enter still water depth.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
		If Val(txtInput_2.Text) <= 0 Then
			MsgBox("Enter wave height.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
		If Val(txtPeriod.Text) <= 0 Then
			MsgBox("Enter wave period.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
		
		Dim GWaveCalc As New cWaterWaveCalculations
		WaveHeight = CSng(Val(txtInput_2.Text))
		WavePeriod = CSng(Val(txtPeriod.Text))
		SWD = CSng(Val(txtInput_0.Text))
		' Dividing by this factor turns feet into metres, and multiplying turns metres back into
		' feet. For example, 32.808 ft becomes 10 m.
		FtToM = 3.2808
		''Converts to m
		If mUnits = "US" Then
			WaveHeight = WaveHeight / FtToM
			SWD = SWD / FtToM
		End If
		'Sets parameters for calculation
		GWaveCalc.WaveHeight = WaveHeight
		GWaveCalc.WavePeriod = WavePeriod
		GWaveCalc.StillWaterDepth = SWD
		'performs wave calculation
		GWaveCalc.CalculateWaveData()
		' On an input error the message replaces the theory text and WaveLength keeps its initial
		' 0, so the box below is set to "0" and mWaveL becomes 0.
		If GWaveCalc.HaveInputDataError = True Then
			lblTheory.Text = GWaveCalc.InputDataErrorMessage
		Else
			lblTheory.Text = "Theory used is " & GWaveCalc.WaveTheory
			WaveLength = CSng(GWaveCalc.WaveLength)
		End If
		
		'This bit makes the answer feed back into the system of units being used
		If mUnits = "US" Then WaveLength = WaveLength * FtToM
		' The "0" format rounds to a whole number, for example 123.6 shows as "124". Writing the
		' box raises txtInput_3_TextChanged, which stores the rounded value in mWaveL.
		txtInput_3.Text = Format(WaveLength, "0") 'sets wave length
		
		If Val(txtInput_0.Text) <= 0 Then
			MsgBox("Enter still water depth.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
		If Val(txtInput_2.Text) <= 0 Then
			MsgBox("Enter wave height.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
		If Val(txtPeriod.Text) <= 0 Then
			MsgBox("Enter wave period.", MsgBoxStyle.Critical, "Input missing")
			Exit Sub
		End If
	End Sub
	
	Private Sub frmHydroData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Sets defaults
		mHydroCapForceIsInPd = False
		' A string that was never assigned compares equal to "" in Visual Basic, so this default
		' also applies when InputUnits was never set.
		If mUnits = "" Then mUnits = "UK"
		' Default load factor. Any later change to txtGammafG1 overwrites it through its
		' TextChanged handler.
		mGammafG1 = 1.3
        SetScreenForUnits()
    End Sub
	
	Private Sub txtGammafG1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGammafG1.TextChanged
		mGammafG1 = Val(txtGammafG1.Text)
	End Sub
	
	''' <summary>
	''' HaveError is only ever set to True here, never cleared, so the caller must pass in False.
	''' The label is reset first so an earlier red error does not linger after a passing check.
	''' </summary>
	Private Sub Checkdata(ByRef HaveError As Boolean)
		Dim ErrorPrompt As String
		Dim IsFlangeSelected As Boolean
		Dim IsWebSelected As Boolean
		lblError.BackColor = System.Drawing.SystemColors.Control
		lblError.Text = ""
		'check input here
		If mWaveL <= 0 Then
			ErrorPrompt = "Wave length not entered."
		ElseIf mWaveH <= 0 Then 
			ErrorPrompt = "Wave height not entered."
		ElseIf mSWD <= 0 Then 
			ErrorPrompt = "Still water depth not entered"
		ElseIf mMemberDepth <= 0 Then 
			ErrorPrompt = "Water depth to member not entered"
		ElseIf mGammafG1 <= 0 Then 
			ErrorPrompt = "Gamma f.G1 is <= 0"
		End If
		
		' A zero value means the part was left blank. Only a positive value below 10mm (or its inch
		' equivalent) is rejected.
		Dim MinThick As Double = If(mUnits = "UK", 10.0, 10.0 / 25.4)
		If mRingtw > 0 And mRingtw < MinThick Then ErrorPrompt = "Web thickness < 10mm"
		If mRingTf > 0 And mRingTf < MinThick Then ErrorPrompt = "Flange thickness < 10mm"
		
		IsFlangeSelected = False
		IsWebSelected = False
		' A web counts as present if either web value is positive, and then both must be positive.
		' The flange follows the same rule, and a flange also needs a web.
		If mRingtw > 0 Or mRingWebD > 0 Then
			IsWebSelected = True
			If mRingtw <= 0 Or mRingWebD <= 0 Then ErrorPrompt = "Web dimension missing."
		End If
		If mRingBf > 0 Or mRingTf > 0 Then
			IsFlangeSelected = True
			If mRingBf <= 0 Or mRingTf <= 0 Then ErrorPrompt = "Flange dimension missing."
		End If
		If IsFlangeSelected = True And IsWebSelected = False Then ErrorPrompt = "You have a flange but no web."
		' Any ring part, web or flange, makes a positive ring spacing mandatory. With no ring
		' parts at all, spacing is not checked.
		If IsFlangeSelected = True Or IsWebSelected = True Then
			If mRingSpacing <= 0 Then ErrorPrompt = "Ring detected, but no ring spacing entered."
		End If
		
		
		' ErrorPrompt starts as Nothing, and Len of Nothing is 0, so no message means the data
		' passed.
		If Len(ErrorPrompt) > 0 Then
			HaveError = True
			lblError.BackColor = System.Drawing.Color.Red
			lblError.Text = ErrorPrompt
		End If
	End Sub
	
	''' <summary>
	''' Both end-force handlers act only on the button that became checked, so the deselect event of
	''' the other button leaves the flag alone.
	''' </summary>
	Private Sub optEndForce_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEndForce_0.CheckedChanged
		If optEndForce_0.Checked = True Then
			mHydroCapForceIsInPd = False
		End If
	End Sub
	
	Private Sub optEndForce_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEndForce_1.CheckedChanged
		If optEndForce_1.Checked = True Then
			mHydroCapForceIsInPd = True
		End If
	End Sub
	
	''' <summary>
	''' Unlike the end-force handlers, the ring-type handlers do not test Checked, so they run on
	''' both selection and deselection. mRingType stays unset until one of them fires, and it is
	''' passed to frmMain in that state.
	''' </summary>
	Private Sub optRingType_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRingType_0.CheckedChanged
		mRingType = "EXT"
	End Sub
	
	Private Sub optRingType_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optRingType_1.CheckedChanged
		mRingType = "INT"
	End Sub
	
	Private Sub cmdApplyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyData.Click
		Dim HaveDataError As Boolean
		Checkdata(HaveDataError)
		If HaveDataError = True Then Exit Sub
		' Copies every value and then marks the data as loaded and selects optHydro_0 on frmMain,
		' so the main form knows hydro input is present.
		With frmMain
			.GammafG1 = CSng(mGammafG1)
			.WaveLength = CSng(mWaveL)
			.WaveHeight = CSng(mWaveH)
			.StillWaterDepth = CSng(mSWD)
			.MemberDepth = CSng(mMemberDepth)
			.RingSpacing = CSng(mRingSpacing)
			.RingType = mRingType
			.RingWebT = CSng(mRingtw)
			.RingWebD = CSng(mRingWebD)
			.RingFlangeT = CSng(mRingTf)
			.RingFlangeB = CSng(mRingBf)
			.HydroCapForceIsInPd = mHydroCapForceIsInPd
			.HydroDataLoaded = True
			.optHydro_0.Checked = True
		End With
		' Hiding rather than closing keeps this instance and its fields, so reopening shows the
		' last entries.
		Me.Hide()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		' Leaves frmMain untouched, but the typed values stay in the fields and boxes for the next
		' showing.
		Me.Hide()
	End Sub
	
    ''' <summary>
    ''' Each input box sends key presses and focus changes to the shared helpers KeyPress_TAB,
    ''' Got_focus_txt and Lost_focus_txt. Its TextChanged handler keeps the matching field in step
    ''' with the text.
    ''' </summary>
    Private Sub txtRingInput_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_4.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_4_GotFocus() Handles txtRingInput_4.GotFocus
        Got_focus_txt(txtRingInput_4)
    End Sub
    Private Sub txtRingInput_4_LostFocus() Handles txtRingInput_4.LostFocus
        Lost_focus_txt(txtRingInput_4)
    End Sub
	Private Sub txtRingInput_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRingInput_4.TextChanged
		' Ring spacing, in mm for UK or inches otherwise. Checkdata requires it whenever a web or
		' flange is given.
		mRingSpacing = Val(txtRingInput_4.Text)
	End Sub
	
    Private Sub txtRingInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_0_GotFocus() Handles txtRingInput_0.GotFocus
        Got_focus_txt(txtRingInput_0)
    End Sub
    Private Sub txtRingInput_0_LostFocus() Handles txtRingInput_0.LostFocus
        Lost_focus_txt(txtRingInput_0)
    End Sub

	Private Sub txtRingInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRingInput_0.TextChanged
		' Web depth feeds the web-present test in Checkdata together with web thickness.
		mRingWebD = Val(txtRingInput_0.Text)
	End Sub

    Private Sub txtRingInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_1_GotFocus() Handles txtRingInput_1.GotFocus
        Got_focus_txt(txtRingInput_1)
    End Sub
    Private Sub txtRingInput_1_LostFocus() Handles txtRingInput_1.LostFocus
        Lost_focus_txt(txtRingInput_1)
    End Sub

	Private Sub txtRingInput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRingInput_1.TextChanged
		' Web thickness is checked against the 10 mm (or inch equivalent) minimum only when
		' positive.
		mRingtw = Val(txtRingInput_1.Text)
	End Sub

    Private Sub txtRingInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_2_GotFocus() Handles txtRingInput_2.GotFocus
        Got_focus_txt(txtRingInput_2)
    End Sub
    Private Sub txtRingInput_2_LostFocus() Handles txtRingInput_2.LostFocus
        Lost_focus_txt(txtRingInput_2)
    End Sub

	Private Sub txtRingInput_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRingInput_2.TextChanged
		' Flange width must be positive whenever a flange thickness is given, and the reverse also
		' holds.
		mRingBf = Val(txtRingInput_2.Text)
	End Sub

    Private Sub txtRingInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRingInput_3.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRingInput_3_GotFocus() Handles txtRingInput_3.GotFocus
        Got_focus_txt(txtRingInput_3)
    End Sub
    Private Sub txtRingInput_3_LostFocus() Handles txtRingInput_3.LostFocus
        Lost_focus_txt(txtRingInput_3)
    End Sub

	Private Sub txtRingInput_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRingInput_3.TextChanged
		' Flange thickness is subject to the same minimum-thickness rule as the web.
		mRingTf = Val(txtRingInput_3.Text)
	End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_0_GotFocus() Handles txtInput_0.GotFocus
        Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_LostFocus() Handles txtInput_0.LostFocus
        Lost_focus_txt(txtInput_0)
    End Sub
	Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
		' Still water depth is read again directly from the box by cmdCalcLength, so the field and
		' the calculation use the same text.
		mSWD = Val(txtInput_0.Text)
	End Sub

    Private Sub txtInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_1_GotFocus() Handles txtInput_1.GotFocus
        Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_LostFocus() Handles txtInput_1.LostFocus
        Lost_focus_txt(txtInput_1)
    End Sub
	Private Sub txtInput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.TextChanged
		' Depth from the surface to the member. It is required by Checkdata but not used by the
		' wave-length calculation.
		mMemberDepth = Val(txtInput_1.Text)
	End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
        Got_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
        Lost_focus_txt(txtInput_2)
    End Sub
	Private Sub txtInput_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.TextChanged
		' Wave height is used both by the calculation button and by Checkdata.
		mWaveH = Val(txtInput_2.Text)
	End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
        Got_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
        Lost_focus_txt(txtInput_3)
    End Sub
	Private Sub txtInput_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_3.TextChanged
		' Runs both when the user types and when cmdCalcLength writes its rounded result, so
		' mWaveL always matches the displayed wave length.
		mWaveL = Val(txtInput_3.Text)
	End Sub
End Class
