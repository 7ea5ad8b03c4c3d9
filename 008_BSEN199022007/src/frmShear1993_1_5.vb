' Windows form that checks an I-section web under shear and under transverse patch loading, using
' clause-numbered formulas that the calculation sheet labels BS EN 1993-1-5:2006, plus a separate
' flange-induced buckling check. Text boxes and the public write-only properties feed form-level
' fields on every text change, converting entered kN and kNm to internal units, and the Section
' setter derives the web depth hw. A run button calls RunApp, which restarts the calculation log
' and clears the result labels, then picks Run5 or Run6 from the selected tab and button code.
' Those routines call the Section routines, which pass results to each other through shared fields
' such as mLeff, mNeta2 and mVbwRd, so their call order matters. Results appear as coloured
' pass/fail labels, and the log and last-run fields feed the details window, the printed page and
' a Word document driven by late-bound calls, which Option Strict Off permits.
Option Strict Off
Option Explicit On

Imports System.Math

Friend Class frmShear1993_1_5
	Inherits System.Windows.Forms.Form
	
	Private mCC As Object
	Private mS As cSectionProperties
	
	''' <summary>
	''' Partial factors and eta are assigned only through the write-only properties, so a caller
	''' must set them before any run; until then they stay 0.
	''' </summary>
	Private mGammaM0 As Single
	Private mGammaM1 As Single
	Private mNeta As Single
	''' <summary>
	''' Set to 5 or 6 by RunApp from the selected tab; Section6_0 reads it to decide whether to
	''' prepend the 5.1 stiffener check.
	''' </summary>
	Private mRunningSection As Short
	''' <summary>
	''' Mirrors the check box; when True the spacing is ignored by fncKt, Run6 and Section5_4,
	''' whatever mAspacing still holds.
	''' </summary>
	Private mNoStiffeners As Boolean
	''' <summary>
	''' Button code of the last run ("5a" to "6c"); the print and Word routines use it to choose the
	''' picture and the block of results.
	''' </summary>
	Private mCalledFrom As String
	''' <summary>
	''' Web depth between flanges, derived only in the Section setter.
	''' </summary>
	Private mHw As Single
	Private mAspacing As Single
	Private mCend As Single
	Private mSs As Single
	''' <summary>
	''' Copied from the flange yield strength at the start of each run; drives epsilon and the 7.2
	''' interaction.
	''' </summary>
	Private mFy As Single
	Private mfyw As Single
	Private mfyf As Single
	''' <summary>
	''' Loads are held in internal units after TextChanged conversion, e.g. 150 kN typed into txtFed
	''' becomes 150000 and 200 kNm typed into txtMed becomes 200000000.
	''' </summary>
	Private mFed As Single
    Private mVed As Single
	Private mMed As Single
	Private mNed As Single
	Private mEpsilon As Single
	Private mFrd As Single
	Private mVbwRd As Single
	''' <summary>
	''' Result ratios persist between runs, so printing shows whatever the last run of each check
	''' left, and mIR8 changes only when Section8 runs.
	''' </summary>
	Private mNeta1 As Double
	Private mNeta2 As Double
	Private mNeta3 As Double
	Private mIR7_1 As Double
	Private mIR7_2 As Double
    Private mIR8 As Double
	Private mIRmessage5_1 As String
	Private mEndType As String
	Private mLoadType As String
	''' <summary>
	''' mKf is set by Run6 for the chosen load type before Section6_4 reads it; mLeff is written by
	''' Section6_4 and read by Section6_0.
	''' </summary>
	Private mKf As Single
	Private mLeff As Single
	Private mk8_1 As Single
	''' <summary>
	''' Used by the critical force in Section6_4, the c length in fnc6_5_ly and the limit in
	''' Section8.
	''' </summary>
	Private Const mEyoung As Integer = 210000 ' N/mm2
	''' <summary>
	''' Display value = internal value × mcvP, and entry value = typed value / mcvP, so 150 kN
	''' round-trips as 150000 internally.
	''' </summary>
	Private Const mcvP As Double = 0.001 '(kN)
	Private Const mcvF As Double = 1000 '(N)
	''' <summary>
	''' Same scheme for moments: 1 kNm typed becomes 1000000 internally and is multiplied back by
	''' mcvM for the log and printouts.
	''' </summary>
	Private Const mcvM As Double = 0.000001
	
	'calculation sheet
	Private mCalcDetails As String
	
	'Page footers for the calculation sheet
	Private mFooter1 As String
	Private mFooter2 As String
	Private mFooter3 As String
	Private Const mUnits As String = "UK"
	
	''' <summary>
	''' Character placed in front of the 7.1 and 7.2 labels in the calculation log.
	''' </summary>
	Private mchrNeta As String = "ƞ"
	
	''' <summary>
	''' Late-bound Word application and document kept at form level so PrintOutputWord can drive
	''' them through Object members.
	''' </summary>
	Private mobjWord As Object
	Private mobjDoc As Object
	
	
	''' <summary>
	''' Must be assigned before any run, since every check reads the section; hw = depth − 2·tf,
	''' e.g. 540 − 2×20 = 500.
	''' </summary>
	Public WriteOnly Property Section() As cSectionProperties
		Set(ByVal Value As cSectionProperties)
			mS = Value
			mHw = mS.Depth - 2 * mS.Tflange
			lblSection.Text = Value.UserDescription
		End Set
	End Property
	''' <summary>
	''' The Double argument is stored in a Single field, as with GammaM1 and Neta.
	''' </summary>
	Public WriteOnly Property GammaM0() As Double
		Set(ByVal Value As Double)
			mGammaM0 = Value
		End Set
	End Property
	Public WriteOnly Property GammaM1() As Double
		Set(ByVal Value As Double)
			mGammaM1 = Value
		End Set
	End Property
	Public WriteOnly Property Neta() As Double
		Set(ByVal Value As Double)
			mNeta = Value
		End Set
	End Property
	''' <summary>
	''' Only the text box is written here; txtFed_TextChanged does the kN conversion into mFed, and
	''' Ved, Med and Ned work the same way.
	''' </summary>
	Public WriteOnly Property Fed() As Double
		Set(ByVal Value As Double)
			txtFed.Text = CStr(Value)
		End Set
	End Property
    Public WriteOnly Property Ved() As Double
        Set(value As Double)
            txtVed.Text = CStr(value)
        End Set
    End Property
	Public WriteOnly Property Med() As Double
		Set(ByVal Value As Double)
			txtMed.Text = CStr(Value)
		End Set
	End Property
	Public WriteOnly Property Ned() As Double
		Set(ByVal Value As Double)
			txtNed.Text = CStr(Value)
		End Set
	End Property
	''' <summary>
	''' The field is set directly and again by txtfyw_TextChanged when the text changes, both to the
	''' same value.
	''' </summary>
	Public WriteOnly Property fyweb() As Double
		Set(ByVal Value As Double)
			mfyw = Value
			txtfyw.Text = CStr(Value)
		End Set
	End Property
	Public WriteOnly Property fyflange() As Double
		Set(ByVal Value As Double)
			mfyf = Value
			txtfyf.Text = CStr(Value)
		End Set
	End Property
	''' <summary>
	''' Entry point for every run button: restarts the log with the current inputs, resets messages
	''' and results, then dispatches by tab and code.
	''' </summary>
	Private Sub RunApp(ByRef CalledFrom As String)
		mCalcDetails = ""
		' mCalcDetails is emptied first so each run's log stands alone; loads are converted back
		' to kN and kNm for this header.
		Call AddCalcDetails("BS EN 1993-1-5:2006")
		Call AddCalcDetails("Section = " & mS.UserDescription)
		
		Call AddCalcDetails("Loads")
		Call AddCalcDetails("Ned = " & CStr(mNed * mcvP))
		Call AddCalcDetails("Med = " & CStr(mMed * mcvM))
		Call AddCalcDetails("Fed = " & CStr(mFed * mcvP))
		Call AddCalcDetails("Materials")
		Call AddCalcDetails("fyf = " & CStr(mfyf))
		Call AddCalcDetails("fyw = " & CStr(mfyw))
		
		Call AddCalcDetails("geometry")
		Call AddCalcDetails("Stiffener spacing, a = " & CStr(mAspacing))
		Call AddCalcDetails("End distance, C   = " & CStr(mCend))
		Call AddCalcDetails("Bearing length, Ss   = " & CStr(mSs) & vbCrLf)
		
		'clear error message
		Call DisplayErrorMessage(lblError, "CLEAR")
		
		' Results are hidden before dispatch, so a run that exits early on bad input leaves the
		' result area blank rather than stale.
		Call ClearResults()

        ' Flange yield is used for epsilon = √(235/fy), e.g. fy = 355 gives 0.814.
        mFy = mfyf '18Apr2011
        mEpsilon = Sqrt(235 / mFy)

		' Kept for the print and Word routines, which run later and need to know which case was
		' last computed.
		mCalledFrom = CalledFrom
		
		'Need a flag to know if we're running section 5 or 6
		If SSTab1.SelectedIndex = 0 Then
			' On tab 0, "5a" goes through the patch-load path with mRunningSection = 5, so
			' Section6_0 also adds the 5.1 check to the log.
			mRunningSection = 5
			Select Case CalledFrom
				Case "5a"
					Call Run6("c")
				Case "5b"
					Call Run5("b")
				Case "5c"
			End Select
		Else
			' Tab 1 selects one of the three load types a, b and c for Run6.
			mRunningSection = 6
			Select Case CalledFrom
				Case "6a"
					Call Run6("a")
				Case "6b"
					Call Run6("b")
				Case "6c"
					Call Run6("c")
				Case Else
					MsgBox("RunApp table 6.1: mLoadType not set")
			End Select
		End If
	End Sub
	''' <summary>
	''' Stores the end type that fnc5_2VbwRd tests, runs the shear checks, then shows mNeta3 against
	''' a limit of 1.
	''' </summary>
	Private Sub Run5(ByRef EndType As String)
		If EndType = "b" Then
			mEndType = EndType
			Call Section5_0()
		Else
			MsgBox("RunApp: mEndType not set")
		End If
		' Results are cleared after the calculation so only this run's labels are filled.
		Call ClearResults()
		lblRes1.Text = "Section 5.5    (5.10)  = "
		lblRes2.Text = Format(mNeta3, "0.00")
		Call PassFail(lblPass_Fail1, mNeta3, 1)
	End Sub
	''' <summary>
	''' Picks kF for the load type, then runs 6.6 and the section 7 interactions; the type letter is
	''' also stored for fnc6_5_ly.
	''' </summary>
	Private Sub Run6(ByRef LoadType As String)
		If LoadType = "a" Then
			mLoadType = "a"
			If mNoStiffeners Then
				mKf = 6
			Else
				' With stiffeners, e.g. hw = 500 and a = 1000 give 6 + 2×0.25 = 6.5.
				mKf = 6 + 2 * (mHw / mAspacing) ^ 2
			End If
		ElseIf LoadType = "b" Then
			mLoadType = "b"
			If mNoStiffeners Then
				mKf = 3.5
			Else
				' E.g. hw = 500 and a = 1000 give 3.5 + 2×0.25 = 4.0.
				mKf = 3.5 + 2 * (mHw / mAspacing) ^ 2
			End If
		ElseIf LoadType = "c" Then
			' Negative Ss or C stops the run with a message before kF changes, so no results are
			' shown.
			If mSs < 0 Then
				Call DisplayErrorMessage(lblError, "Bearing length Ss < zero")
				Exit Sub
			ElseIf mCend < 0 Then 
				Call DisplayErrorMessage(lblError, "End distance C < zero")
				Exit Sub
			End If
			mLoadType = "c"
			' E.g. Ss = 100, C = 50, hw = 500 give 2 + 6×150/500 = 3.8; once Ss + C reaches hw/1.5
			' the value passes 6 and is capped there.
			mKf = 2 + 6 * (mSs + mCend) / mHw
			If mKf > 6 Then mKf = 6
		Else
			MsgBox("RunApp: mLoadType not set")
		End If
		' Section6_0 must precede Section7, because 7.2 adds mNeta2, which Section6_0 produces.
		Call Section6_0()
		Call Section7()
		Call ClearResults()
		lblRes1.Text = "Section 6.6   (6.14)  = "
		lblRes2.Text = Format(mNeta2, "0.00")
		Call PassFail(lblPass_Fail1, mNeta2, 1)
		Call DisplaySection7()
	End Sub
	
	''' <summary>
	''' Empties all six result labels and hides the three pass/fail indicators; used before and
	''' after each calculation.
	''' </summary>
	Private Sub ClearResults()
		lblRes1.Text = ""
		lblRes2.Text = ""
		lblRes3.Text = ""
		lblRes4.Text = ""
		lblRes5.Text = ""
		lblRes6.Text = ""
		lblPass_Fail1.Visible = False
		lblPass_Fail2.Visible = False
		lblPass_Fail3.Visible = False
	End Sub
	''' <summary>
	''' 7.1 passes at or below 1.0 and 7.2 passes at or below 1.4.
	''' </summary>
	Private Sub DisplaySection7()
		lblRes3.Text = "Section 7.1    (7.1)  = "
		lblRes4.Text = Format(mIR7_1, "0.00")
		Call PassFail(lblPass_Fail2, mIR7_1, 1)
		lblRes5.Text = "Section 7.2    (7.2)  = "
		lblRes6.Text = Format(mIR7_2, "0.00")
		Call PassFail(lblPass_Fail3, mIR7_2, 1.4)
	End Sub
	
	''' <summary>
	''' Runs the 5.1 stiffener check and then the 5.4 resistance, which is also the order of their
	''' blocks in the log.
	''' </summary>
	Private Sub Section5_0()
		Call Section5_1()
		Call Section5_4()
	End Sub
	''' <summary>
	''' Compares hw/tw with a slenderness limit, logs the outcome and keeps a one-line message that
	''' the form label and both printouts reuse.
	''' </summary>
	Private Sub Section5_1()
		Dim mSection5_1 As Single
		Dim mIRLimit5_1 As Double
		Const strSection5_1 As String = "5.1 (2)"
		
		Call AddCalcDetails(strSection5_1)
		
		' Kt enters only the stiffened limit below, though it is logged in both cases.
		mSection5_1 = fncKt()
		Call AddCalcDetails("Epsilon = " & Format(mEpsilon, "0.000"))
		Call AddCalcDetails("Kt, Appendix A (A.3) = " & Format(mSection5_1, "0.00"))
		' This branch keys on mAspacing and on the check box, as fncKt does, so a spacing still
		' held from the disabled box takes the unstiffened limit.
		If mAspacing = 0 Or mNoStiffeners Then
			'No stiffeners
			Call AddCalcDetails("No stiffeners detected")
			' E.g. eta = 1.2 and epsilon = 0.814 give 72/1.2×0.814 = 48.8, so a web with hw/tw =
			' 50 is reported as needing end stiffeners.
			mIRLimit5_1 = (72 / mNeta * mEpsilon)
			If mHw / mS.tweb > mIRLimit5_1 Then
				Call AddCalcDetails("hw/t = " & Format(mHw / mS.tweb, "0.00") & " > " & Format(mIRLimit5_1, "0.00"))
				Call AddCalcDetails("End stiffeners should be provided" & vbCrLf)
				mIRmessage5_1 = "5.1 (2). hw/t = " & Format(mHw / mS.tweb, "0.00") & " > " & Format(mIRLimit5_1, "0.00") & ".  End stiffeners should be provided"
			Else
				Call AddCalcDetails("hw/t = " & Format(mHw / mS.tweb, "0.00") & " < " & Format(mIRLimit5_1, "0.00") & "  Stiffeners not required" & vbCrLf)
				mIRmessage5_1 = "5.1 (2). hw/t = " & Format(mHw / mS.tweb, "0.00") & " < " & Format(mIRLimit5_1, "0.00") & ".  End stiffeners not required"
			End If
			
		Else
			Call AddCalcDetails("Stiffeners detected at " & CStr(mAspacing) & " c/c")
			' E.g. Kt = 6.34, eta = 1.2, epsilon = 0.814 give 31/1.2×0.814×√6.34 ≈ 52.9.
			mIRLimit5_1 = (31 / mNeta * mEpsilon * Sqrt(mSection5_1))
			If mHw / mS.tweb > mIRLimit5_1 Then
				Call AddCalcDetails("hw/t = " & Format(mHw / mS.tweb, "0.00") & " > " & Format(mIRLimit5_1, "0.00"))
				Call AddCalcDetails("End stiffeners should be provided" & vbCrLf)
				mIRmessage5_1 = "5.1 (2). hw/t = " & Format(mHw / mS.tweb, "0.00") & " > " & Format(mIRLimit5_1, "0.00") & ".  End stiffeners should be provided"
			Else
				Call AddCalcDetails("hw/t = " & Format(mHw / mS.tweb, "0.00") & " < " & Format(mIRLimit5_1, "0.00") & "  Stiffeners not required" & vbCrLf)
				mIRmessage5_1 = "5.1 (2). hw/t = " & Format(mHw / mS.tweb, "0.00") & " < " & Format(mIRLimit5_1, "0.00") & "  End stiffeners not required"
			End If
		End If
		' Also left in mIRmessage5_1 for printing; runs that skip this routine leave the previous
		' message in place.
		lblSection5_1.Text = mIRmessage5_1
	End Sub
	''' <summary>
	''' Combines the web and flange shear contributions, caps them at the plastic web limit and sets
	''' mNeta3 = Fed / used resistance.
	''' </summary>
	Private Sub Section5_4()
		
		Dim mChi_f As Single
		Dim mVbfRd As Single
		Dim mMfRd As Single
		Dim mVbRd As Single
		Dim mVbRdlimit As Single
		Dim mVbRdUsed As Single
		Dim mFbred As Single
		Dim maW As Single
		
		' Also stored in the field; Section7 later recomputes and overwrites it.
		mVbwRd = fnc5_2VbwRd()
		
		If mNoStiffeners Then
			' Without stiffeners the panel length is taken as ten section depths, e.g. depth 540
			' gives 5400.
			maW = 10 * mS.Depth
		Else
			maW = mAspacing
		End If
		
		' Panel length scaled by 0.25 plus 1.6 times the ratio of flange stiffness (b·tf²·fyf) to
		' web stiffness (tw·hw²·fyw).
		mFbred = maW * (0.25 + 1.6 * mS.Bflange * mS.Tflange ^ 2 * mfyf / (mS.tweb * mHw ^ 2 * mfyw))
		mMfRd = fnc5_4_Mfrd
		
		' When |Med| exceeds Mf.Rd the bracket goes negative, and the clamp that follows sets the
		' flange contribution to zero.
		mChi_f = (mS.Bflange * mS.Tflange ^ 2 * mfyf) / (mFbred * mGammaM1) * (1 - (mMed / mMfRd) ^ 2)
		If mChi_f < 0 Then mChi_f = 0
		
		mVbfRd = mChi_f
		mVbRd = (mVbwRd + mVbfRd)
		' E.g. eta = 1.2, fyw = 355, hw = 500, tw = 10, gammaM1 = 1.0 give 1.2×355×5000/√3 ≈
		' 1229700, shown as 1229.7 kN.
		mVbRdlimit = (mNeta * mfyw * mHw * mS.tweb / (System.Math.Sqrt(3) * mGammaM1))
		If mVbRd > mVbRdlimit Then
			mVbRdUsed = mVbRdlimit
		Else
			mVbRdUsed = mVbRd
		End If
		
		' 5.5 Interaction
		
		mNeta3 = mFed / mVbRdUsed
		
		' Values are logged in kN by multiplying by mcvP.
		Call AddCalcDetails("Section 5.4")
		Call AddCalcDetails("Vbw.Rd  kN = " & Format(mVbwRd * mcvP, "0.00"))
		Call AddCalcDetails("Vbf.Rd  kN = " & Format(mChi_f * mcvP, "0.00"))
		Call AddCalcDetails("Vb.Rd limit kN = " & Format(mVbRdlimit * mcvP, "0.00"))
        Call AddCalcDetails("Vb.Rd used  kN  = " & Format(mVbRdUsed * mcvP, "0.00") & vbCrLf)
        Call AddCalcDetails("Section 5.5")
		Call AddCalcDetails("Neta3 = " & Format(mNeta3, "0.00") & vbCrLf)
	End Sub
	
	''' <summary>
	''' Returns the web shear contribution after choosing the reduction factor from the slenderness
	''' band; also logs eta, the slenderness and the factor.
	''' </summary>
	Private Function fnc5_2VbwRd() As Double
		Dim mKt As Single
		Dim ma51 As Single
		Dim meta As Single
		Dim mLambdabar_w As Single
		Dim mChiw As Short
		
		mKt = fncKt()
		' E.g. tw = 10, hw = 500 give 190000×0.0004 = 76.
		ma51 = 190000 * (mS.tweb / mHw) ^ 2
		
		' E.g. fyw = 355, ma51 = 76, Kt = 5.34 give 0.76×√(355/405.8) ≈ 0.711.
		meta = 0.76 * Sqrt(mfyw / (ma51 * mKt))
		' With eta = 1.2 the first band ends at 0.692, so 0.711 falls in the middle band and gives
		' 0.83/0.711 ≈ 1.167.
		If meta < 0.83 / mNeta Then
			mLambdabar_w = mNeta
		ElseIf meta < 1.08 Then 
			mLambdabar_w = 0.83 / meta
		Else
			' mEndType is assigned only in Run5, so on the Run6 path this branch follows whatever
			' an earlier Run5 stored.
			If UCase(mEndType) = "B" Then
				mLambdabar_w = 1.37 / (0.7 + meta)
			Else
				mLambdabar_w = 0.83 / meta
			End If
		End If
		
		Call AddCalcDetails("Neta = " & Format(mNeta, "0.00"))
		Call AddCalcDetails("Lambda_w = " & Format(meta, "0.00"))
		Call AddCalcDetails("Chi_w = " & Format(mLambdabar_w, "0.00") & vbCrLf)
		
		' E.g. factor 1.167, fyw = 355, hw = 500, tw = 10, gammaM1 = 1.0 give about 1196000, i.e.
		' 1196 kN.
		fnc5_2VbwRd = ((mLambdabar_w * mfyw * mHw * mS.tweb / (System.Math.Sqrt(3) * mGammaM1)))
		
	End Function
	''' <summary>
	''' Buckling coefficient: 5.34 when unstiffened, otherwise one of two formulas chosen by the
	''' aspect ratio a/hw.
	''' </summary>
	Private Function fncKt() As Double
		
		Dim mA41 As Single
		Dim mKt As Double
		' Table 5.1.  Mid-st = none, end-st = rigid
		' Mid-st = rigid, end-st = rigid
		
		If mAspacing = 0 Or mNoStiffeners Then
			mKt = (5.34)
		Else
			' E.g. hw = 500: a = 1000 gives 5.34 + 4×0.25 = 6.34, while a = 250 gives 4 + 5.34×4 =
			' 25.36.
			If mAspacing / mHw >= 1 Then
				mKt = (5.34 + 4 * (mHw / mAspacing) ^ 2)
			Else
				mKt = (4 + 5.34 * (mHw / mAspacing) ^ 2)
			End If
		End If
		fncKt = mKt
	End Function
	''' <summary>
	''' Flange-only moment resistance: effective flange width × tf × fyf × lever arm (depth − tf),
	''' reduced for axial load and divided by gammaM0.
	''' </summary>
	Private Function fnc5_4_Mfrd() As Double
		Dim mc1 As Single
		Dim mWeff As Single
		Dim mSig_x_Ed As Single
		Dim mMfRd As Single
		
		' The flange width counted is limited to 15·epsilon·tf, e.g. tf = 20, epsilon = 0.814 give
		' 244, so a 300 flange uses 244.
		mc1 = 15 * mEpsilon * mS.Tflange
		If mS.Bflange < mc1 Then
			mWeff = mS.Bflange
		Else
			mWeff = mc1
		End If
		
		' E.g. 244 × 20 × 355 × (540 − 20) ≈ 900800000, i.e. 900.8 kNm before the axial reduction.
		mMfRd = mWeff * mS.Tflange * mfyf * (mS.Depth - mS.Tflange)
		
		'COBRA 1.1.7. corrected sign of Ned (April 2010)
		mSig_x_Ed = 1 - mNed * mGammaM0 / (2 * mS.Bflange * mS.Tflange * mfyw)
		
		' E.g. Ned = 500000, gammaM0 = 1, b = 300, tf = 20, fyw = 355 give a factor of 1 −
		' 500000/4260000 ≈ 0.883.
		mMfRd = mMfRd * mSig_x_Ed
		mMfRd = mMfRd / mGammaM0
		
		fnc5_4_Mfrd = mMfRd
		
	End Function
	''' <summary>
	''' Computes the patch-load resistance F.Rd = fyw·Leff·tw/gammaM1 from Section6_4's Leff, then
	''' mNeta2 = Fed/F.Rd.
	''' </summary>
	Private Sub Section6_0()
		If mRunningSection = 5 Then Call Section5_1()
		Call Section6_4()
		' E.g. fyw = 355, Leff = 143.9, tw = 10, gammaM1 = 1.0 give about 510800, shown as 510.8
		' kN.
		mFrd = (mfyw * mLeff * mS.tweb / mGammaM1)
		mNeta2 = mFed / mFrd
		Call AddCalcDetails("6.6 Verification")
		Call AddCalcDetails("F.Rd kN = " & Format(mFrd * mcvP, "0.00"))
		Call AddCalcDetails("Neta2 = " & Format(mNeta2, "0.00") & vbCrLf)
	End Sub
	''' <summary>
	''' Derives the critical force, the loaded length ly and the reduction factor, and leaves the
	''' effective length in mLeff.
	''' </summary>
	Private Sub Section6_4()
		Dim mFcr As Single
		Dim mly As Single
		Dim mLambdabarF As Single
		Dim mChiF As Double
		
		' E.g. kF = 3.8, tw = 10, hw = 500 give 0.9×3.8×210000×1000/500 = 1436400.
		mFcr = 0.9 * mKf * mEyoung * mS.tweb ^ 3 / mHw
		'Get ly from statement in sec 6.5
		mly = fnc6_5_ly()
		' E.g. ly = 204.8 with tw = 10 and fyw = 355 gives √(727040/1436400) ≈ 0.711.
		mLambdabarF = Sqrt(mly * mS.tweb * mfyw / mFcr)
		
		'Calculate the current effective length
		mChiF = 0.5 / mLambdabarF
		If mChiF > 1 Then mChiF = 1
		' The factor 0.5/lambda is capped at 1; lambda = 0.711 gives 0.703, so Leff = 0.703 ×
		' 204.8 ≈ 143.9.
		mLeff = mChiF * mly
		
		Call AddCalcDetails("6.4 ChiF")
		Call AddCalcDetails("kF = " & Format(mKf, "0.00"))
		Call AddCalcDetails("Fcr MPa = " & Format(mFcr, "0.00"))
		Call AddCalcDetails("ly (from 6.5) mm = " & Format(mly, "0.00"))
		Call AddCalcDetails("Lambda_F = " & Format(mLambdabarF, "0.00"))
		Call AddCalcDetails("Chi_F = " & Format(mChiF, "0.00") & vbCrLf)
	End Sub
	
	''' <summary>
	''' Loaded length: one expression for load types a and b, the smaller of two lengths for type c;
	''' the extra s/tw term is held at 0 in both.
	''' </summary>
	Private Function fnc6_5_ly() As Single
		Dim mc As Single
		Dim mly1 As Single
		Dim mly2 As Single
		Dim mlyMin As Single
		Dim mb_t As Single
		Dim ms_tw As Single
		
		mb_t = mS.Bflange / mS.tweb
		If UCase(mLoadType) = "A" Or UCase(mLoadType) = "B" Then
			'3. from c = sS + 2tf( 1 + SQRT[ b/t + s/tw ] )
			ms_tw = 0
			' E.g. Ss = 100, tf = 20, b = 300, tw = 10 give 100 + 40×(1 + √30) ≈ 359.1, then
			' capped at the stiffener spacing when one is given.
			mc = mSs + 2 * mS.Tflange * (1 + Sqrt(mb_t + ms_tw))
			If mAspacing > 0 Then
				If mc > mAspacing Then mc = mAspacing
			End If
		Else
			'2. from c = kF * Eyoung * tw^2 / (2fyw*hw)
			mc = mKf * mEyoung * (mS.tweb ^ 2) / (2 * mfyw * mHw)
			' E.g. kF = 3.8, tw = 10, fyw = 355, hw = 500 give c ≈ 224.8, capped here at Ss + C =
			' 150.
			If mc > mSs + mCend Then mc = mSs + mCend
			
			'ly1 = c + tw * SQRT[ (b/tw)/2 + (c/tf)^2 + s/tw ]
			ms_tw = 0 'Temporary (
			' With c = 150, tf = 20, b/tw = 30: ly1 = 150 + 10×√(15 + 56.25) ≈ 234.4.
			mly1 = mc + mS.tweb * Sqrt(mb_t / 2 + (mc / mS.Tflange) ^ 2 + ms_tw)
			
			'ly2 = c + tw * SQRT[ b/tw + s/tw ]
			mly2 = mc + mS.tweb * (Sqrt((mb_t + ms_tw)))
			
			' ly2 = 150 + 10×√30 ≈ 204.8 is smaller, so 204.8 is returned.
			If mly1 < mly2 Then
				mlyMin = mly1
			Else
				mlyMin = mly2
			End If
			mc = mlyMin
		End If
		' The value returned is c itself for types a and b, and the smaller ly for type c.
		fnc6_5_ly = mc
	End Function
	''' <summary>
	''' Runs both section 7 interactions; 7.1 uses shear and moment ratios and 7.2 adds 0.8·eta1 to
	''' the mNeta2 left by Section6_0.
	''' </summary>
	Private Sub Section7()
		Dim mMplRd As Single
		Dim mMbar1 As Single
		Dim mVbar3 As Single
		Dim mMfRd As Single
		Dim meN As Double
		
		' Recomputing these appends the 5.2 lines to the log again and replaces mVbwRd.
		mVbwRd = fnc5_2VbwRd()
		mMfRd = fnc5_4_Mfrd()
		' Plastic moment taken as the section's Wply times web yield.
		mMplRd = (mS.Wply * mfyw)
		mMbar1 = mMed / mMplRd
		mVbar3 = (mVed / mVbwRd)
		
		' 7.1 applies only when the shear ratio exceeds 0.5 and the moment ratio reaches Mf/Mpl;
		' e.g. 0.6, 0.5, 0.75 give 0.6 + 0.5×0.25 = 0.725, otherwise 0.
		If mVbar3 > 0.5 And mMbar1 >= mMfRd / mMplRd Then
			mIR7_1 = mMbar1 + ((1 - (mMfRd / mMplRd)) * ((2 * mVbar3 - 1) ^ 2))
		Else
			mIR7_1 = 0
		End If
		
		Call AddCalcDetails("7.1 (1) Interaction")
		Call AddCalcDetails("Mpl.Rd  kNm = " & Format(mMplRd * mcvM, "0.00"))
		Call AddCalcDetails("Mf.Rd   kNm = " & Format(mMfRd * mcvM, "0.00"))
		Call AddCalcDetails(mchrNeta & "_bar1 = " & Format(mMbar1, "0.00"))
		Call AddCalcDetails(mchrNeta & "_bar3 = " & Format(mVbar3, "0.00"))
		Call AddCalcDetails("(7.1)  = " & Format(mIR7_1, "0.00") & vbCrLf)
		
		'7.2
		'In accordance with PD6958 section 16.1, since the compressive stresses do not vary linearly over the
		'gross cross section.
		meN = 0
		' With eN fixed at 0, eta1 = Ned·gammaM0/(fy·EffArea) + Med·gammaM0/(fy·Weffy).
		mNeta1 = (mNed * mGammaM0 / (mFy * mS.EffArea) + (mMed + mNed * meN) * mGammaM0 / (mFy * mS.Weffy))
		' E.g. mNeta2 = 0.7 and eta1 = 0.5 give 1.1, which passes against the 1.4 limit in
		' DisplaySection7.
		mIR7_2 = mNeta2 + 0.8 * mNeta1
		
		Call AddCalcDetails("7.2 (1) Interaction")
		Call AddCalcDetails(mchrNeta & "1 (4.14) = " & Format(mNeta1, "0.00"))
		Call AddCalcDetails(mchrNeta & "2 + 0.8*" & mchrNeta & "1 = " & Format(mIR7_2, "0.00") & vbCrLf)
	End Sub
	''' <summary>
	''' Flange-induced buckling, run from the combo box rather than RunApp; compares hw/tw with
	''' k·E/fyf·√(Aw/Afc) and shows the ratio.
	''' </summary>
	Private Sub Section8()
		Dim mIRChecksection8 As Single
		Dim mAw As Single
		Dim mAfc As Single
		Dim mRHS8_1 As Single
		
		' No selection means no k factor, so nothing is computed.
		If cboSection8.SelectedIndex < 0 Then Exit Sub
		
		Select Case cboSection8.SelectedIndex
			Case 0
				mk8_1 = 0.3
			Case 1
				mk8_1 = 0.4
			Case 2
				mk8_1 = 0.55
		End Select
		
		mAw = (mS.tweb * mHw)
		mAfc = (mS.Tflange * mS.Bflange)
		' E.g. k = 0.4, fyf = 355, Aw = 5000, Afc = 6000 give 236.6×0.913 ≈ 216.0; hw/tw = 50 then
		' gives a ratio of 0.23.
		mRHS8_1 = (mk8_1 * mEyoung / mfyf * System.Math.Sqrt(mAw / mAfc))
		mIR8 = (mHw / mS.tweb) / mRHS8_1
		
		'OUTPUT
		mCalcDetails = ""
		' The log is emptied just before this, so the details window shows only this check until
		' the next run rebuilds it.
		Call AddCalcDetails("8 (1) Flange induced buckling")
		Call AddCalcDetails("Aw = " & Format(mAw, "0.00"))
		Call AddCalcDetails("Afc = " & Format(mAfc, "0.00"))
		Call AddCalcDetails("RHS of (8.1) = " & Format(mRHS8_1, "0.00"))
		Call AddCalcDetails("hw/tw = " & Format((mHw / mS.tweb), "0.00"))
		Call AddCalcDetails("IR (8.1) LHS/RHS  = " & Format(mIR8, "0.00") & vbCrLf)
		
		lblRes8_1.Text = "(8.1) as Ratio   = "
		lblRes8_2.Text = Format(mIR8, "0.00")
		Call PassFail(lblPass_Fail8_1, mIR8, 1)
	End Sub
	''' <summary>
	''' Asks for a printer, then previews or prints one page drawn by Print_Output; a cancelled
	''' dialog prints nothing.
	''' </summary>
	Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
		'prints the output
		
		Dim Prn As New System.Drawing.Printing.PrintDocument
		
		' The standard controller prints without the default progress dialog.
		Prn.PrintController = New System.Drawing.Printing.StandardPrintController
		If dlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
			Prn.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
			Prn.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
			Prn.OriginAtMargins = True
		Else
			Prn = Nothing
			Exit Sub
		End If
		' The handler is attached per call and removed afterwards so repeated prints do not draw
		' the page twice.
		AddHandler Prn.PrintPage, AddressOf Me.Print_Output
		If IsPrintPreview Then
			dlgPrintPreview.Document = Prn
			dlgPrintPreview.UseAntiAlias = True
			dlgPrintPreview.WindowState = FormWindowState.Maximized
			dlgPrintPreview.ShowDialog()
		Else
			Prn.Print()
		End If
		RemoveHandler Prn.PrintPage,AddressOf Me.Print_Output
	End Sub
    ''' <summary>
    ''' Draws the calculation sheet from the last-run fields; the header routine decides whether the
    ''' body is drawn at all.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single 'vertical position on page

        ' The body starts 170 units down, below the header, only when the header routine returns
        ' True.
        If General1.PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False) Then
            y = 170
        Else
            Exit Sub
        End If

        ' Ten equal columns across the margin width; units are placed at x3 or x5 so they line up.
        Dim w As Integer = CInt(e.MarginBounds.Width / 10)
        Dim x1 As Integer = e.MarginBounds.X
        Dim x2 As Single = x1 + w
        Dim x3 As Single = x1 + 2 * w
        Dim x4 As Single = x1 + 3 * w
        Dim x5 As Single = x1 + 4 * w
        Dim x6 As Single = x1 + 5 * w
        Dim x7 As Single = x1 + 6 * w
        Dim x8 As Single = x1 + 7 * w
        Dim x9 As Single = x1 + 8 * w
        Dim x10 As Single = x1 + 9 * w

        Dim prnFont As System.Drawing.Font
        Dim prnFontB As System.Drawing.Font
        prnFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        prnFontB = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim TextHeight As Single 'based on graphics font
        TextHeight = prnFont.GetHeight(e.Graphics)

        Dim PrintLocation As New System.Drawing.SizeF(e.MarginBounds.X, CSng(e.MarginBounds.Y))

        e.Graphics.DrawString("BS EN 1993-1-5:2006", prnFont, Brushes.Black, x1, y)
        y = y + 2 * TextHeight

        e.Graphics.DrawString("Design loads", prnFontB, Brushes.Black, x1, y)
        y = y + TextHeight

        e.Graphics.DrawString(" Axial load (N.Ed)  = " & Format(mNed * mcvP, "##,##0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("kN", prnFont, Brushes.Black, x5, y)
        y = y + TextHeight

        e.Graphics.DrawString(" Moment y-y (My.Ed) = " & Format(mMed * mcvM, "##,##0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("kN-m", prnFont, Brushes.Black, x5, y)
        y = y + TextHeight

        e.Graphics.DrawString(" Shear      (F.Ed)  = " & Format(mFed * mcvP, "##,##0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("kN", prnFont, Brushes.Black, x5, y)
        y = y + 2 * TextHeight

        e.Graphics.DrawString("Material", prnFontB, Brushes.Black, x1, y)
        y = y + TextHeight

        e.Graphics.DrawString(" fyf = " & Format(mfyf, "0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("MPa", prnFont, Brushes.Black, x3, y)
        y = y + TextHeight

        e.Graphics.DrawString(" fyw = " & Format(mfyw, "0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("MPa", prnFont, Brushes.Black, x3, y)
        y = y + TextHeight

        e.Graphics.DrawString(" fy  = " & Format(mFy, "0.00"), prnFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("MPa", prnFont, Brushes.Black, x3, y)
        y = y + 2 * TextHeight

        e.Graphics.DrawString("Geometry", prnFontB, Brushes.Black, x1, y)
        y = y + TextHeight

        e.Graphics.DrawString(" End distance    C  = " & Format(mCend, "0.00"), prnFont, Brushes.Black, x1, y)
        y = y + TextHeight

        e.Graphics.DrawString(" Bearing length  Ss = " & Format(mSs, "0.00"), prnFont, Brushes.Black, x1, y)
        y = y + TextHeight

        If mNoStiffeners Then
            e.Graphics.DrawString(" No stiffeners", prnFont, Brushes.Black, x1, y)
        Else
            e.Graphics.DrawString(" Stiffeners at " & CStr(mAspacing) & " c/c", prnFont, Brushes.Black, x1, y)
        End If

        y = y + 2 * TextHeight
        Dim mScale As Short = 2
        ' The picture of the last-run case is drawn at twice the button's width and twice its
        ' image height.
        Select Case mCalledFrom
            Case "5a"
                e.Graphics.DrawImage(cmd_5a.Image, x1, y, mScale * cmd_5a.Width, mScale * cmd_5a.Image.Height)
            Case "5b"
                e.Graphics.DrawImage(cmd_5b.Image, x1, y, mScale * cmd_5b.Width, mScale * cmd_5b.Image.Height)
            Case "6a"
                e.Graphics.DrawImage(cmd_6a.Image, x1, y, mScale * cmd_6a.Width, mScale * cmd_6a.Image.Height)
            Case "6b"
                e.Graphics.DrawImage(cmd_6b.Image, x1, y, mScale * cmd_6b.Width, mScale * cmd_6b.Image.Height)
            Case "6c"
                e.Graphics.DrawImage(cmd_6c.Image, x1, y, mScale * cmd_6c.Width, mScale * cmd_6c.Image.Height)
        End Select

        ' Seven text lines are skipped to clear the picture before the code checks.
        y = y + 7 * TextHeight
        e.Graphics.DrawString("Code checks", prnFontB, Brushes.Black, x1, y)
        y = y + TextHeight
        e.Graphics.DrawString(mIRmessage5_1, prnFont, Brushes.Black, x1, y)
        y = y + TextHeight

        ' Patch-load runs print 6.6 and both section 7 results; "5b" prints only 5.5.
        Select Case mCalledFrom
            Case "5a", "6a", "6b", "6c"
                e.Graphics.DrawString("Section 6.6     (6.14)  = " & Format(mNeta2, "0.00"), prnFont, Brushes.Black, x1, y)
                y = y + TextHeight
                e.Graphics.DrawString("Section 7.1     (7.1)   = " & Format(mIR7_1, "0.00"), prnFont, Brushes.Black, x1, y)
                y = y + TextHeight
                e.Graphics.DrawString("Section 7.2     (7.2)   = " & Format(mIR7_2, "0.00"), prnFont, Brushes.Black, x1, y)
                y = y + TextHeight
            Case "5b"
                e.Graphics.DrawString("Section 5.5     (5.10)  = " & Format(mNeta3, "0.00"), prnFont, Brushes.Black, x1, y)
                y = y + TextHeight
        End Select
        ' Section 8 is always printed, showing 0 if it was never run.
        e.Graphics.DrawString("Section 8 as IR (8.1)   = " & Format(mIR8, "0.00"), prnFont, Brushes.Black, x1, y)
        y = y + TextHeight
        prnFont.Dispose()
        prnFontB.Dispose()

    End Sub
	''' <summary>
	''' Writes the same sheet into Word through late-bound calls, starting from toolkit.dot in the
	''' application folder.
	''' </summary>
	Private Sub PrintOutputWord()
		
		'try Word
		mobjWord = CreateObject("Word.application")
		If Not mobjWord Is Nothing Then mobjWord.Visible = True
		' The template path is taken from the application folder.
		mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
		
		Dim blnCancelled As Boolean = False
		General1.PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, blnCancelled, mFooter1, mFooter2, mFooter3, "")
		' If the header routine reports a cancel, the new document is closed and nothing else is
		' typed.
		If blnCancelled Then 'Cancelled
			mobjDoc.Close() 'SaveChanges:=False
			mobjDoc = Nothing
			Exit Sub
		End If
		
        With mobjWord.Selection
            .font.Name = "arial"
            .font.SIZE = 10
            .typetext(vbCrLf)
            .typetext("BS EN 1993-1-5:2006" & vbCrLf)
            .typetext(vbCrLf)

            'Set up the tab stops
            .Paragraphs(1).tabstops.clearall()
            ' Tab stops are in points, so 72 and 216 sit one and three inches from the margin.
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=216)

            .font.Bold = True
            .typetext("Design loads" & vbCrLf)
            .font.Bold = False
            .typetext(" Axial load " & vbTab & "(N.Ed)   = " & Format(mNed * mcvP, "##,##0.00") & vbTab & "kN" & vbCrLf)
            .typetext(" Moment y-y " & vbTab & "(My.Ed) = " & Format(mMed * mcvM, "##,##0.00") & vbTab & "kN-m" & vbCrLf)
            .typetext(" Shear      " & vbTab & "(F.Ed)   = " & Format(mFed * mcvP, "##,##0.00") & vbTab & "kN" & vbCrLf)
            .typetext(vbCrLf)
            .font.Bold = True
            .typetext("Material" & vbCrLf)
            .font.Bold = False

            .typetext(" fyf = " & Format(mfyf, "0.00") & vbTab & "MPa" & vbCrLf)
            .typetext(" fyw = " & Format(mfyw, "0.00") & vbTab & "MPa" & vbCrLf)
            .typetext(" fy  = " & Format(mFy, "0.00") & vbTab & "MPa" & vbCrLf)
            .typetext(vbCrLf)
            .font.Bold = True
            .typetext("Geometry" & vbCrLf)
            .font.Bold = False
            .typetext(" End distance    C  = " & Format(mCend, "0.00") & vbCrLf)

            .typetext(" Bearing length  Ss = " & Format(mSs, "0.00") & vbCrLf)
            If mNoStiffeners Then
                .typetext(" No stiffeners" & vbCrLf)
            Else
                .typetext(" Stiffeners at " & CStr(mAspacing) & " c/c" & vbCrLf)
            End If

            .typetext(vbCrLf)

            'paste objects on screen
            My.Computer.Clipboard.Clear()
            ' The case picture is put on the clipboard, which was emptied first, so the paste
            ' below inserts it.
            Select Case mCalledFrom
                Case "5a"
                    My.Computer.Clipboard.SetImage(pic5a.Image)
                Case "5b"
                    My.Computer.Clipboard.SetImage(pic5b.Image)
                Case "6a"
                    My.Computer.Clipboard.SetImage(pic6a.Image)
                Case "6b"
                    My.Computer.Clipboard.SetImage(pic6b.Image)
                Case "6c"
                    My.Computer.Clipboard.SetImage(pic6c.Image)
            End Select

            ' Pastes whatever is on the clipboard at the cursor.
            .pastespecial()

            Dim i As Short
            ' Five blank lines follow the picture before the checks.
            For i = 1 To 5
                .typetext(vbCrLf)
            Next i

            .font.Bold = True
            .typetext("Code checks" & vbCrLf)
            .font.Bold = False

            'Set up the tab stops
            .Paragraphs(1).tabstops.clearall()
            ' A wider first tab fits the "Section x.x" labels of the checks.
            .Paragraphs.tabstops.Add(position:=90.0)
            .Paragraphs.tabstops.Add(position:=216)

            .typetext(mIRmessage5_1 & vbCrLf)
            Select Case mCalledFrom
                Case "5a", "6a", "6b", "6c"
                    .typetext("Section 6.6  " & vbTab & "(6.14)  = " & Format(mNeta2, "0.00") & vbCrLf)
                    .typetext("Section 7.1  " & vbTab & "(7.1)    = " & Format(mIR7_1, "0.00") & vbCrLf)
                    .typetext("Section 7.2  " & vbTab & "(7.2)    = " & Format(mIR7_2, "0.00") & vbCrLf)
                Case "5b"
                    .typetext("Section 5.5  " & vbTab & "(5.10)  = " & Format(mNeta3, "0.00") & vbCrLf)
            End Select
            .typetext("Section 8 as IR " & vbTab & "(8.1)   = " & Format(mIR8, "0.00") & vbCrLf)
        End With

    End Sub
	''' <summary>
	''' Appends one line with CRLF to the log shown by cmdCalcDetails and rebuilt on each run.
	''' </summary>
	Private Sub AddCalcDetails(ByRef v As String)
		mCalcDetails = mCalcDetails & v & vbCrLf
	End Sub
    ''' <summary>
    ''' Section 8 recomputes whenever the k option changes.
    ''' </summary>
    Private Sub cboSection8_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSection8.SelectedIndexChanged
        Section8()
    End Sub


    ''' <summary>
    ''' Unticking re-reads the spacing and enables its box; ticking only disables the box and leaves
    ''' mAspacing as it was.
    ''' </summary>
    Private Sub chkNoStiffeners_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoStiffeners.CheckStateChanged

        If chkNoStiffeners.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            mNoStiffeners = False
            txtAspacing.Enabled = True
            ' Reloads the spacing because edits are not possible while the box is disabled.
            mAspacing = Val(txtAspacing.Text)
        Else
            mNoStiffeners = True
            txtAspacing.Enabled = False
        End If

    End Sub


    Private Sub cmd_5a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_5a.Click
        Call RunApp("5a")

    End Sub


    Private Sub cmd_5b_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_5b.Click
        Call RunApp("5b")

    End Sub


    Private Sub cmd_5c_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_5c.Click

    End Sub


    Private Sub cmd_6a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_6a.Click
        Call RunApp("6a")

    End Sub


    Private Sub cmd_6b_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_6b.Click
        Call RunApp("6b")

    End Sub


    Private Sub cmd_6c_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_6c.Click
        Call RunApp("6c")

    End Sub


    ''' <summary>
    ''' Shows the current log in frmCodeData; no recalculation happens here.
    ''' </summary>
    Private Sub cmdCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcDetails.Click
        With frmCodeData
            .txtData.Text = mCalcDetails
            .Show()
            .BringToFront()
        End With
    End Sub


    ''' <summary>
    ''' Fills the Section 8 options and starts in the unstiffened state.
    ''' </summary>
    Private Sub frmShear1993_1_5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call ClearResults()

        ' Item order must match the Case 0–2 k values in Section8.
        cboSection8.Items.Add("plastic rotation utilized (k=0.3)")
        cboSection8.Items.Add("plastic moment utilized   (k=0.4)")
        cboSection8.Items.Add("elastic moment utilized   (k=0.55)")

        ' The handler is called directly because setting an already-checked box raises no
        ' CheckStateChanged event.
        chkNoStiffeners.CheckState = System.Windows.Forms.CheckState.Checked
        chkNoStiffeners_CheckStateChanged(chkNoStiffeners, New System.EventArgs())

    End Sub

    Private Sub txtAspacing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAspacing.Enter

        Call Got_focus_txt(txtAspacing)

    End Sub

    Private Sub txtAspacing_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAspacing.Leave

        Call Lost_focus_txt(txtAspacing)

    End Sub

    Private Sub txtAspacing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAspacing.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    ''' <summary>
    ''' Val reads the leading number and yields 0 for empty or non-numeric text, so "12abc" gives
    ''' 12.
    ''' </summary>
    Private Sub txtAspacing_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAspacing.TextChanged

        mAspacing = Val(txtAspacing.Text)

    End Sub

    Private Sub txtCend_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCend.Enter

        Call Got_focus_txt(txtCend)

    End Sub

    Private Sub txtCend_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCend.Leave

        Call Lost_focus_txt(txtCend)

    End Sub

    Private Sub txtCend_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCend.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtCend_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCend.TextChanged

        mCend = Val(txtCend.Text)

    End Sub

    Private Sub txtfyf_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfyf.Enter

        Call Got_focus_txt(txtfyf)

    End Sub

    Private Sub txtfyf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfyf.Leave

        Call Lost_focus_txt(txtfyf)

    End Sub

    Private Sub txtfyf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtfyf.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtfyf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtfyf.TextChanged

        mfyf = Val(txtfyf.Text)

    End Sub

    Private Sub txtfyw_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfyw.Enter

        Call Got_focus_txt(txtfyw)

    End Sub

    Private Sub txtfyw_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfyw.Leave

        Call Lost_focus_txt(txtfyw)

    End Sub

    Private Sub txtfyw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtfyw.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtfyw_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtfyw.TextChanged

        mfyw = Val(txtfyw.Text)

    End Sub

    Private Sub txtFed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFed.Enter

        Call Got_focus_txt(txtFed)

    End Sub

    Private Sub txtFed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFed.Leave

        Call Lost_focus_txt(txtFed)

    End Sub

    Private Sub txtFed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFed.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtFed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFed.TextChanged

        ' Typed kN become internal units, e.g. 150 becomes 150000.
        mFed = Val(txtFed.Text) / mcvP

    End Sub

    Private Sub txtVed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVed.Enter

        Call Got_focus_txt(txtVed)

    End Sub

    Private Sub txtVed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVed.Leave

        Call Lost_focus_txt(txtVed)

    End Sub

    Private Sub txtVed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVed.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtVed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVed.TextChanged

        mVed = Val(txtVed.Text) / mcvP

    End Sub

    Private Sub txtMed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMed.Enter

        Call Got_focus_txt(txtMed)

    End Sub

    Private Sub txtMed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMed.Leave

        Call Lost_focus_txt(txtMed)

    End Sub

    Private Sub txtMed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMed.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtMed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMed.TextChanged

        ' Typed kNm become internal units, e.g. 200 becomes 200000000.
        mMed = Val(txtMed.Text) / mcvM

    End Sub

    Private Sub txtNed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNed.Enter

        Call Got_focus_txt(txtNed)

    End Sub

    Private Sub txtNed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNed.Leave

        Call Lost_focus_txt(txtNed)

    End Sub

    Private Sub txtNed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNed.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtNed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNed.TextChanged

        ' The sign is dropped, so "-50" and "50" both give 50000.
        mNed = Math.Abs(Val(txtNed.Text)) / mcvP

    End Sub

    Private Sub txtSbearing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSbearing.Enter

        Call Got_focus_txt(txtSbearing)

    End Sub

    Private Sub txtSbearing_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSbearing.Leave

        Call Lost_focus_txt(txtSbearing)

    End Sub

    Private Sub txtSbearing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSbearing.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtSbearing_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSbearing.TextChanged

        mSs = Val(txtSbearing.Text)

    End Sub

    ''' <summary>
    ''' Shows the indicator green with empty text when IR ≤ limit, otherwise red with its text
    ''' unchanged.
    ''' </summary>
    Private Sub PassFail(ByRef c As System.Windows.Forms.Control, ByRef IR As Double, ByRef IRlimit As Single)

        c.Visible = True
        If IR <= IRlimit Then
            c.BackColor = System.Drawing.Color.Lime
            c.Text = ""
        Else
            c.BackColor = System.Drawing.Color.Red
        End If

    End Sub
    ''' <summary>
    ''' "CLEAR" in any case resets the label; any other text is shown highlighted in yellow.
    ''' </summary>
    Private Sub DisplayErrorMessage(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Yellow
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = BorderStyle.Fixed3D
            lbl.Text = txt
        End If

    End Sub
    Private Sub mnuExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub

    Private Sub mnuPrintMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintMSWord.Click
        PrintOutputWord()
    End Sub
End Class
