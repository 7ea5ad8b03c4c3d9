' Button handlers for the main form of an SDOF blast response program. They cover loading
' time-history entry, user-defined oscillator runs, code, ductility and beam shear checks, text
' viewers, copying plots to the clipboard, and licence release on close. cmdLoadingHistory builds
' mLoadTimeHistory and sets mLoadingDataApplied, which cmdProceed and the time-history path of
' cmdUserSDOF require before they continue. cmdUserSDOF configures mOsc, fills mResponse and then
' hands off to shared display and ductility routines that read module-level fields. Tab pages are
' enabled and disabled so that the steps are taken in order.
Option Strict Off
Option Explicit On
Imports SecureOnCloudClient
Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Checks beam shear at both supports against AISC capacity, writes capacity and ratio labels,
	''' and stores the figures in mBeamCheckResults for printing.
	''' </summary>
	Private Sub CheckBeamShear()
		' Check Beam Shear
		Dim Fy As Double = Val(Me.txtBeamCheckFy.Text)
		' Val returns 0 for blank or non-numeric text, so a missing Fy ends here before any label
		' is reset.
		If Fy <= 0.0# Then
			Call DisplayError(lblCodeError, "Fy not set")
			Exit Sub
		End If
		Dim code As String
		' Any code string containing "LRFD" selects LRFD; every other value, including an empty
		' one, falls back to ASD.
		If InStr(mBeamCheckCode, "LRFD") > 0 Then code = "LRFD" Else code = "ASD"

		' Both pass/fail labels are first set with -99 and the result texts blanked, so values
		' from an earlier run do not stay on screen.
		Call DisplayPassFail(lblPassFailBeamShear_0, -99)
		Call DisplayPassFail(lblPassFailBeamShear_1, -99)
		lblPassFailBeamShear_0.Visible = True : lblPassFailBeamShear_1.Visible = True
		lblVer103_8.Text = "" : lblVer103_9.Text = ""

		Dim VR1, VR1c As Double
		Dim VcT, IRT, VcR, IRR As Double
		' The design shear at each end is the larger magnitude of the max and min total reactions,
		' e.g. max 12000 and min -15000 gives 15000; the sign is dropped.
		VR1 = Math.Max(Math.Abs(mMaxTotReaction1), Math.Abs(mMinTotReaction1))
		VR1c = Math.Max(Math.Abs(mMaxTotReaction2), Math.Abs(mMinTotReaction2))

		' Run code classes
		mCCRunAISCBeamCheck = New cAisc2005RunBLAST
		' CBool of a CheckState is False only when unchecked; checked and indeterminate both give
		' True.
		mCCRunAISCBeamCheck.PhiFactorsSetToOne = CBool(Me.chkBeamCheckPhi.CheckState)
		With mCCRunAISCBeamCheck
			' The same object is fed twice, with only the shear argument changed, and its capacity
			' and ratio are read straight after each call because the second InputData overwrites
			' them. The other force arguments are zero and the lengths are 1, so only the shear
			' result is used.
			.InputData(mS, True, Fy, "n.a", 1, 1, 1, "X", 0, 0, 0, 0, 0, 0, VR1 / 1000, "UK", code, "US")
			VcT = .ShearCapacity : IRT = .ShearIR
			.InputData(mS, True, Fy, "n.a", 1, 1, 1, "X", 0, 0, 0, 0, 0, 0, VR1c / 1000, "UK", code, "US")
			VcR = .ShearCapacity : IRR = .ShearIR
		End With

		' Support 1 results go to the first label pair and support 2 results to the second.
		lblVer103_8.Text = "At 1.   Vc = " & Format(VcT, "0.00") & "    Vr/Vc = " & Format(IRT, "0.00")
		Call DisplayPassFail(lblPassFailBeamShear_0, IRT)
		lblVer103_9.Text = "At 2.   Vc = " & Format(VcR, "0.00") & "    Vr/Vc = " & Format(IRR, "0.00")
		Call DisplayPassFail(lblPassFailBeamShear_1, IRR)
		' ReDim discards earlier results. Row 1 holds support 1 plus Fy and the phi checkbox
		' state, row 2 holds support 2, and index 0 is unused.
		ReDim mBeamCheckResults(2, 4)
		mBeamCheckResults(1, 1) = VcT : mBeamCheckResults(1, 2) = IRT : mBeamCheckResults(1, 3) = Fy : mBeamCheckResults(1, 4) = Me.chkBeamCheckPhi.CheckState
		mBeamCheckResults(2, 1) = VcR : mBeamCheckResults(2, 2) = IRR
		' Printing is offered only after the results array has been filled.
		mnuPrintBeamCheck.Enabled = True

	End Sub

    Private Sub cmdBeamcheckviewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBeamcheckviewCalcDetails.Click
        Call mnuViewDataM_Click(Me.mnuViewDataM, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Shows a fixed explanation of how the bending moment diagram is built, in the shared
    ''' frmCodeData window.
    ''' </summary>
    Private Sub cmdBMDcaveat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBMDcaveat.Click

        Dim st As String
        st = "The BMD is an approximation and should be treated as indicative rather than absolute and is only valid for elastic response." & vbCrLf
        st = st & "It is constructed from 2D analyses; one of the beam mass loading pattern and another of a unit blast load pattern." & vbCrLf & vbCrLf
        st = st & "The blast BM is the unit load BM scaled by (the SDOF equivalent model dynamic displacement)/(2D analysis unit load displacement)." & vbCrLf
        st = st & "The combined BM = BM(static) + D(SDOF blast)/D(unit blast) * unit blast BM" & vbCrLf & vbCrLf
        st = st & "The final BM is the above scaled by the effective ductility, to reflect the ratio of M(max)/M(elastic limit)" & vbCrLf
        st = st & "Beams with elasto-plastic response are plotted as plastic as a hinge has formed somewhere on the beam." & vbCrLf & vbCrLf
        st = st & "When SDOF yeilds using elastic properties (Rm, K) it will sometimes respond elastically when subsequently using plastic properties." & vbCrLf
        st = st & "In this case assume Mp at point of maximum moment." & vbCrLf & vbCrLf
        st = st & "The elastic shape of the BMD is always correct but the numerical accuracy depends upon the accuracy of the SDOF equivalent model." & vbCrLf
        ' frmCodeData is shared with the other viewers, so its title and text are overwritten each
        ' time and the window is resized after it is shown.
        With frmCodeData
            .Text = "BMD explanation"
            .Show()
            .txtData.Text = st
            .SetBounds(80, 40, 1100, 400)
        End With

    End Sub

    ''' <summary>
    ''' The button reruns whichever check is selected in the combo by calling the combo's own change
    ''' handler.
    ''' </summary>
    Private Sub cmdCheckBeamShear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckBeamShear.Click
        Call cboBeamShearCheck_SelectedIndexChanged(Me.cboBeamShearCheck, New System.EventArgs())

    End Sub

    Private Sub cmdCopyBMD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyBMD.Click
        ' 20150217
        My.Computer.Clipboard.Clear()
        ' Clear followed by SetImage replaces the clipboard contents with the bitmap of the plot.
        My.Computer.Clipboard.SetImage(Me.picBMD.Image)

    End Sub

    Private Sub cmdCopyForce_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyForce.Click
        ' 20150217
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picResults_0.Image)

    End Sub

    Private Sub cmdCopyResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResult.Click
        ' 20150217
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(Me.picResults_1.Image)

    End Sub

    Private Sub cmdHelp_Fy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp_Fy.Click
        Dim st As String
        st = "Strain rate effects (if selected) are applied to Fy for beams in elasto-plastic or plastic states." & vbCrLf
        st = st & "The program uses FABIG Tech Note 4 to calculate Fy(strain rate)." & vbCrLf & vbCrLf
        st = st & "ASCE ('Design of blast resistant buildings in petrochemical plants', 1997) " & vbCrLf
        st = st & "SIF and DIF effects are best applied by entering an enhanced Fy which includes these " & vbCrLf
        st = st & "effects (Fy*SIF*DIF) and not selecting the strain rate checkbox. " & vbCrLf

        Call MsgBox(st, MsgBoxStyle.Information, "Strain rate")

    End Sub

    ''' <summary>
    ''' Reads up to five time/force rows into mLoadTimeHistory and derives the duration, peak force
    ''' and rise ratio before validation.
    ''' </summary>
    Private Sub cmdLoadingHistory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadingHistory.Click
        Dim i, ACTIVEROWS As Short
        Dim LoadingHist(,) As Double
        Dim Errs As Boolean
        ' The flag is reset first, so a history that fails validation leaves Proceed and the
        ' time-history SDOF run blocked.
        mLoadingDataApplied = False
        Call DisplayError(lblErrorProceed, "CLEAR")
        ReDim LoadingHist(5, 2)
        ' Column 1 is time and column 2 is force scaled by 1000; a blank box reads as 0.
        LoadingHist(1, 1) = Val(txtLoadT_1.Text) : LoadingHist(1, 2) = Val(txtLoadF_1.Text) * 1000
        LoadingHist(2, 1) = Val(txtLoadT_2.Text) : LoadingHist(2, 2) = Val(txtLoadF_2.Text) * 1000
        LoadingHist(3, 1) = Val(txtLoadT_3.Text) : LoadingHist(3, 2) = Val(txtLoadF_3.Text) * 1000
        LoadingHist(4, 1) = Val(txtLoadT_4.Text) : LoadingHist(4, 2) = Val(txtLoadF_4.Text) * 1000
        LoadingHist(5, 1) = Val(txtLoadT_5.Text) : LoadingHist(5, 2) = Val(txtLoadF_5.Text) * 1000

        ' ACTIVEROWS counts the non-empty time boxes, and rows 1 to ACTIVEROWS are copied in order
        ' below.
        If txtLoadT_1.Text <> "" Then ACTIVEROWS = 1
        If txtLoadT_2.Text <> "" Then ACTIVEROWS = ACTIVEROWS + 1
        If txtLoadT_3.Text <> "" Then ACTIVEROWS = ACTIVEROWS + 1
        If txtLoadT_4.Text <> "" Then ACTIVEROWS = ACTIVEROWS + 1
        If txtLoadT_5.Text <> "" Then ACTIVEROWS = ACTIVEROWS + 1

        '------------------
        ' Modify Load hist
        '-----------------
        mtdur = 0.0#
        mF1_Biggs = 0.0#
        ' The stored history is sized to the active rows, and its index 0 is not used.
        ReDim mLoadTimeHistory(ACTIVEROWS, 2)
        For i = 1 To ACTIVEROWS
            mLoadTimeHistory(i, 1) = LoadingHist(i, 1) : mLoadTimeHistory(i, 2) = LoadingHist(i, 2)
            ' td is the time of the first zero-force point after row 1; once it is set, later
            ' zeros are ignored. For example, (0,0) (0.005,100) (0.02,0) (0.03,0) gives td = 0.02.
            If i > 1 And mtdur = 0.0# Then If mLoadTimeHistory(i, 2) = 0.0# Then mtdur = mLoadTimeHistory(i, 1)
            ' The peak force is the largest stored force and stays 0 if no force is positive.
            If mLoadTimeHistory(i, 2) > mF1_Biggs Then mF1_Biggs = mLoadTimeHistory(i, 2)
        Next
        ' A non-zero force at the first point means the load starts instantly with no rise.
        ' Otherwise rise/td = t2/td, for example (0,0) (0.005,100) (0.02,0) gives 0.005/0.02 =
        ' 0.25. With fewer than two rows or no later zero-force point (td = 0) the ratio is left
        ' at 0, and the check below judges the history.
        If ACTIVEROWS < 2 OrElse mtdur = 0.0# OrElse mLoadTimeHistory(1, 2) > 0.0# Then
            mRiseTime_td = 0.0#
        Else
            mRiseTime_td = mLoadTimeHistory(2, 1) / mtdur
        End If

        ' CheckLoadingDataArray reports problems through Errs; only a clean history is marked
        ' applied and plotted.
        Call CheckLoadingDataArray(Errs)
        If Errs Then Exit Sub
        mLoadingDataApplied = True
        Call PlotTimeHistoryInput()

    End Sub

    Private Sub cmdPlotDLF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotDLF.Click
    End Sub

    ''' <summary>
    ''' Proceed needs an applied load history and a chosen loading pattern (mLoading &gt;= 0). For
    ''' the built-in model it opens only the structure tab and focuses its first entry box; in user
    ''' SDOF mode it does nothing further.
    ''' </summary>
    Private Sub cmdProceed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProceed.Click
        Dim ProceedOK As Boolean = False
        If mLoadingDataApplied = False Then Call DisplayError(lblErrorProceed, "Load time-history not applied.") : Exit Sub
        If mLoading < 0 Then Call DisplayError(lblErrorProceed, "Select a loading pattern.") : Exit Sub

        Call DisplayError(lblErrorProceed, "clear")
        If mUserSDOF = False Then
            Me.SSTabMain.TabPages.Item(1).Enabled = True
            Me.SSTabMain.TabPages.Item(2).Enabled = False
            Me.SSTabMain.TabPages.Item(3).Enabled = False
            Me.SSTabMain.TabPages.Item(4).Enabled = False
            Me.SSTabSection.SelectedIndex = 0
            Me.SSTabMain.SelectedIndex = 1
            Me.txtStructure_0.Focus()

        End If

    End Sub

    ''' <summary>
    ''' All four clause rows and the messages are cleared before any check runs.
    ''' </summary>
    Private Sub cmdRunCodeCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunCodeCheck.Click
        Me.lblCodeClause_0.Text = "" : Me.lblCodeOut_0.Text = "" : Me.lblPassFail_0.Visible = False
        Me.lblCodeClause_1.Text = "" : Me.lblCodeOut_1.Text = "" : Me.lblPassFail_1.Visible = False
        Me.lblCodeClause_2.Text = "" : Me.lblCodeOut_2.Text = "" : Me.lblPassFail_2.Visible = False
        Me.lblCodeClause_3.Text = "" : Me.lblCodeOut_3.Text = "" : Me.lblPassFail_3.Visible = False
        Call DisplayWarning(lblCodeWarning, "clear")
        Call DisplayError(lblCodeError, "clear")
        ' Printing is enabled even when nothing runs, but the AISC menu is enabled again only
        ' after an AISC run.
        mnuPrintCodeCheck.Enabled = True
        mnuAISC.Enabled = False
        ' For BS5950 the outputs stay cleared, nothing runs here and mLastCodeCheck is left
        ' unchanged.
        If mCodeToUse = "BS5950" Then Exit Sub
        If mCodeToUse = "AISC2005LRFD" Or mCodeToUse = "AISC2005ASD" Then
            Call RunAISC2005()
            mLastCodeCheck = "AISC"
            mnuAISC.Enabled = True
        End If

    End Sub

    Private Sub cmdRunDuctility_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunDuctility.Click
        ' The print menu is enabled as soon as the check returns.
        Call RunDuctilityCheck()
        mnuPrintDuctility.Enabled = True

    End Sub

    ''' <summary>
    ''' Validates the user oscillator inputs, runs the SDOF response with either a forcing function
    ''' or the load history, and fills the result labels and the calculation log.
    ''' </summary>
    Private Sub cmdUserSDOF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSDOF.Click
        Dim OscPeriod As Double
        Call DisplayError(lblUserSDOFerror, "clear")
        ' Check data & send to oscillator
        If Val(Me.txtUserSDOF_0.Text) <= 0 Then Call DisplayError(lblUserSDOFerror, "Mass is missing or negative") : Exit Sub
        If Val(Me.txtUserSDOF_1.Text) <= 0 Then Call DisplayError(lblUserSDOFerror, "Stiffness is missing or negative") : Exit Sub
        If Val(Me.txtUserSDOF_2.Text) < 0 Then Call DisplayError(lblUserSDOFerror, "Damping is negative") : Exit Sub
        If Val(Me.txtUserSDOF_3.Text) <= 0 Then Call DisplayError(lblUserSDOFerror, "Yield force (+ve) missing or negative") : Exit Sub
        If Val(Me.txtUserSDOF_4.Text) >= 0 Then Call DisplayError(lblUserSDOFerror, "Yield force (-ve) must be negative") : Exit Sub
        ' A zero time step is accepted and leaves the oscillator's own step unchanged (see the
        ' .TimeStep assignment below).
        If Val(Me.txtUserSDOF_5.Text) < 0 Then Call DisplayError(lblUserSDOFerror, "time step must be positive") : Exit Sub
        ' The forcing-function option needs F and a period; otherwise the applied load history is
        ' required.
        If Me.optF_Useforce.Checked = True Then
            If Val(Me.txtForceF.Text) <= 0 Then Call DisplayError(lblUserSDOFerror, "Forcing function F must be > zero") : Exit Sub
            If Val(Me.txtForceT.Text) <= 0 Then Call DisplayError(lblUserSDOFerror, "Forcing function period must be > zero") : Exit Sub
        Else
            If mLoadingDataApplied = False Then Call DisplayError(lblUserSDOFerror, "Apply the loading time history") : Exit Sub
        End If
        mUserSDOFMass = Val(Me.txtUserSDOF_0.Text)
        mUserKe = Val(Me.txtUserSDOF_1.Text)
        mUserDampingPercent = Val(Me.txtUserSDOF_2.Text)
        mUserElasticLoadLimitC = Val(Me.txtUserSDOF_3.Text)
        ' The negative yield force is stored as minus its magnitude, so it is always below zero.
        mUserElasticLoadLimitT = -Math.Abs(Val(Me.txtUserSDOF_4.Text))
        mUserTimestep = Val(Me.txtUserSDOF_5.Text)

        If Me.optF_Useforce.Checked = True Then
            ' The static displacement F/k uses F scaled by 1000 and is later used as the DAF
            ' denominator.
            mStaticDisplacement = (mForcingF * 1000) / mUserKe
        End If

        ' T = 2π√(m/k); for example, m = 1000 and k = 1e6 give T ≈ 0.199 s, so a step above about
        ' 0.0199 s only raises a warning and the run continues.
        OscPeriod = 6.28318 * Math.Sqrt(mUserSDOFMass / mUserKe)
        If mUserTimestep > CDbl(OscPeriod) / 10 Then Call DisplayWarning(lblUserSDOFerror, "time step > period/10")
        ' Every early exit happens above this point, so the wait cursor is always reset at the
        ' end.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The calculation log is restarted for this run.
        mCalcDetails = ""
        Call AddCalcDetails("User SDOF")
        Call AddCalcDetails("Run on " & Format(Now, "yyyy-MMM-dd") & vbCrLf)
        ' All four analysis tabs are locked during the run; tabs 2 and 3 are opened again once
        ' results exist.
        Me.SSTabMain.TabPages.Item(1).Enabled = False
        Me.SSTabMain.TabPages.Item(2).Enabled = False
        Me.SSTabMain.TabPages.Item(3).Enabled = False
        Me.SSTabMain.TabPages.Item(4).Enabled = False

        ' When mIsASCEosc is set, the existing mOsc is reused; the properties assigned below still
        ' overwrite its mass, stiffness, damping and limits.
        If mIsASCEosc = True Then
            ' its done already.
        Else
            mOsc = New cOscillator
        End If

        With mOsc
            ' The load history is assigned on both paths, even though the forcing path passes its
            ' own amplitude and period.
            .LoadTimeHistoryArray = mLoadTimeHistory
            .mass = mUserSDOFMass : .Stiffness = mUserKe
            ' Damping is entered as a percentage and passed as a ratio, e.g. 5 becomes 0.05.
            .DampingRatio = mUserDampingPercent / 100#
            .ElasticLoadLimitC = mUserElasticLoadLimitC : .ElasticLoadLimitT = mUserElasticLoadLimitT
            If mUserTimestep > 0.0# Then .TimeStep = mUserTimestep

            If Me.optF_Useforce.Checked = True Then
                ' The forcing amplitude is scaled by 1000, like the force rows of the load
                ' history.
                .CalculateForcingFunctionResponse(mForcingF * 1000, mForcingT, mResponse)
            Else
                .CalculateResponse(mResponse)
            End If

            ' The period is read only after the response has been calculated.
            mSDOFperiod = .Period

            Call DisplayResponseArray()
            Call PlotResponseForces()
            Me.lblX_1.Text = "" : Me.lblY_1.Text = ""
            ' The combo text and the plot drawn use the same selection constant, so the shown
            ' choice matches the plot.
            Me.cboPlot.Text = CBO_ST_DISP : Call PlotResponse(CBO_ST_DISP)
            Me.fraStructureData.Visible = False : Me.fraSectionData.Visible = False
            Me.SSTabMain.TabPages.Item(1).Enabled = False
            Me.SSTabMain.TabPages.Item(2).Enabled = True
            Me.SSTabMain.TabPages.Item(3).Enabled = True
            Me.SSTabMain.TabPages.Item(4).Enabled = False
            Call AddCalcDetails("Mass = " & Format(mUserSDOFMass, "0.00"))
            Call AddCalcDetails("k (stiffness) = " & Format(mUserKe, "0.00"))
            Call AddCalcDetails("Damping % = " & Format(mUserDampingPercent, "0.00"))
            Call AddCalcDetails("Damping co-eff C = " & Format(.DampingC, "0.00000"))
            Call AddCalcDetails("T (sec)  = " & Format(mOsc.Period, "0.000"))
            Call AddCalcDetails("Elastic limit (Comp.) = " & Format(mUserElasticLoadLimitC, "0.00"))
            Call AddCalcDetails("Elastic limit (Tens.) = " & Format(mUserElasticLoadLimitT, "0.00"))
            Call AddCalcDetails("Ductility = " & Format(mOsc.Ductility, "0.000"))

            ' Called before the labels below, which read the module-level displacement and
            ' ductility fields.
            Call GetDuctilityResults()
            Me.fraResponseData.Text = " User SDOF results "
            Me.lblResultsText_0.Text = "Mass         (kg) = " & Format(.mass, "0.0")
            Me.lblResultsText_1.Text = "Stiffness k (N/m) = " & Format(.Stiffness, "0,0.00")
            Me.lblResultsText_2.Text = "Damping %        = " & Format(mUserDampingPercent, "0.00")
            Me.lblResultsText_3.Text = "Damping co-eff C = " & Format(.DampingC, "scientific")
            Me.lblResultsText_4.Text = "Period        (s) = " & Format(.Period, "0.0000")
            Me.lblResultsText_5.Text = "Elastic load limit +ve (N)= " & Format(.ElasticLoadLimitC, "0.00")
            Me.lblResultsText_6.Text = "Elastic load limit -ve (N)= " & Format(.ElasticLoadLimitT, "0.00")
            ' Displacements are multiplied by 1000 to show millimetres.
            Me.lblResultsText_7.Text = "Max. plastic disp. (mm)  = " & Format(mPlasticDisplacement * 1000, "0.000")
            Me.lblResultsText_8.Text = "Maximum  disp. (mm) = " & Format(mMaxDynamicDisplacement * 1000, "0.00")
            Me.lblResultsText_9.Text = "Min (after max.) disp. (mm)= " & Format(mMinDynamicDisplacement * 1000, "0.00")
            Me.lblResultsText_10.Text = "Ductility,(max) " & mchrMu & " = " & Format(mMuMaximum, "0.00")

            If Me.optF_Useforce.Checked = True Then
                Me.lblResultsText_11.Text = "Static displacement (F/k, mm)= " & Format(mStaticDisplacement * 1000, "0.00")
                Me.lblResultsText_12.Text = "Forcing period / SDOF period = " & Format(mForcingT / .Period, "0.00")
                ' DAF is peak dynamic over static displacement; for example, 3 mm over 2 mm gives
                ' 1.5.
                Me.lblResultsText_13.Text = "DAF = " & Format(mMaxDynamicDisplacement / mStaticDisplacement, "0.00")
            Else
                Me.lblResultsText_11.Text = " " : Me.lblResultsText_12.Text = " " : Me.lblResultsText_13.Text = " "
            End If
            Me.mnuPrintSDOF.Enabled = True : Me.mnuPrintSDOFtable.Enabled = True
        End With

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows whatever has been appended to mCalcDetails since it was last cleared.
    ''' </summary>
    Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
        With frmCodeData
            .Text = "Calculation details"
            .Show()
            .txtData.Text = mCalcDetails
        End With

    End Sub

    ''' <summary>
    ''' Chooses the viewer from mLastCodeCheck. The AISC path only sets a property on mCCRunAISC
    ''' rather than filling frmCodeData, and any other value does nothing.
    ''' </summary>
    Private Sub cmdViewCodeCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCodeCheck.Click
        Dim st As String

        st = mLastCodeCheck
        Select Case st
            Case Is = "BS5950"
                With frmCodeData
                    .Text = "Code check data"
                    .Show()
                    .txtData.Text = mCodeCheck.CalculationDetails
                End With
            Case Is = "AISC"
                mCCRunAISC.DataDisplayContents = "codedata"

        End Select

    End Sub

    Private Sub cmdViewDuctility_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewDuctility.Click
        With frmCodeData
            .Text = "Ductility check data"
            .Show()
            .txtData.Text = mcDuctilityCheck.CalculationDetails
        End With

    End Sub

    ''' <summary>
    ''' Unregisters the licence client only when the licence file exists and a client was created.
    ''' On an exception it shows the message and End stops the application at once.
    ''' </summary>
    Private Sub frmMain_117_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If System.IO.File.Exists(mLicenceDataFileName) Then
            Try
                If mClient IsNot Nothing Then
                    mClient.Unregister()
                Else
                    ' Do nada.
                End If
            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
    End Sub

End Class
