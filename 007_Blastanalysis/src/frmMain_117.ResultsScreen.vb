' Fills and resets the code-check and ductility result rows of the main form, and routes its
' menus, option buttons, text boxes, plots and scroll bar to helpers elsewhere in the form.
' Results come from mCodeCheck and from mcDuctilityCheck, which RunDuctilityCheck builds from the
' form's yield stress, section, loading and ductility demand before it calls
' DisplayDuctilityCheckResults. Each result row is a trio of clause label, value label and
' pass/fail label, numbered 0 to 6, and SetScreenForCodeCheck and ClearCodeCheckResultsScreen
' blank these rows before new results are written. The print menu handlers call
' ResetPrintingFlags, set mIsPrintPreview and one output flag, then call PrintOutput. The AISC and
' ductility menus instead hand printing to their own result objects.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System

Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

#Region "Paint and Resize codes for combat base graph"


    ''' <summary>
    ''' Writes the AISC results held in mCodeCheck into result rows 0 to 2, puts either a phi note
    ''' on row 3 or a web message on the error label, and ends with a warning giving Lp. It reads
    ''' only mCodeCheck and mPu, so mCodeCheck must already hold a finished check when this runs.
    ''' </summary>
    Private Sub DisplayAISCresults()
        Dim tSng As Double

        With Me
            ' For a section that is compact or noncompact about X, row 3's clause label gets the
            ' phi note, with the plastic moment note appended when UseFullPlasticMoment is set.
            ' Any other section sends its message to the error label instead.
            If mCodeCheck.SectionIsCompactX Or mCodeCheck.SectionIsNonCompactX Then
                If mCodeCheck.PhiFactorsSetToOne Then
                    lblCodeClause_3.Text = Chr(248) & " are all 1.0"
                Else
                    lblCodeClause_3.Text = Chr(248) & " are normal"
                End If

                If mCodeCheck.UseFullPlasticMoment Then
                    lblCodeClause_3.Text = lblCodeClause_3.Text & ". Mn=Mod.pl*Fy"
                Else
                End If
            Else
                ' WebIsPG is checked before WebWarning. An empty WebWarning leaves the error label
                ' untouched, and the Appx G2 text is written with whatever colours the label
                ' already has.
                If mCodeCheck.WebIsPG = True Then
                    .lblCodeError.Text = "Appx G2. web SL"
                Else
                    If mCodeCheck.WebWarning <> "" Then
                        ' The warning is shown as black text on yellow; the VB RGB values are
                        ' passed through FromOle to turn them into Color values.
                        .lblCodeError.BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(255, 255, 0))
                        .lblCodeError.ForeColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(0, 0, 0))
                        .lblCodeError.Text = mCodeCheck.WebWarning
                    End If
                End If

            End If

            'Shear
            If mS.Shape = "O" Then
                ' Only the label depends on the shape: a shape code of "O" gets a stress-ratio
                ' label and any other code gets a force-ratio label. Both show IR10 with one or
                ' two decimals, so 0.853 shows as 0.85 and 0.8 shows as 0.8.
                .lblCodeClause_0.Text = "fv / " & Chr(216) & "v.Fv   = "
                .lblCodeOut_0.Text = VB.Format(mCodeCheck.IR10, "#0.0#")
            Else
                .lblCodeClause_0.Text = "Vu / " & Chr(216) & "v.Vn "
                .lblCodeOut_0.Text = VB.Format(mCodeCheck.IR10, "#0.0#")
            End If
            ' The pass/fail label is made visible before DisplayPassFail judges IR10, because
            ' SetScreenForCodeCheck and ClearCodeCheckResultsScreen hide it.
            .lblPassFail_0.Visible = True
            DisplayPassFail(Me.lblPassFail_0, mCodeCheck.IR10)

            ' With Appendix H, each row shows the sum of one pair of ratios. For example, IR1 =
            ' 0.40 and IR2 = 0.35 give 0.75 on row 1, and IR3 + IR4 go to row 2 in the same way.
            If mCodeCheck.AppendixHUsed Then
                'Combined biaxial bending (AISC 360-05 Clause A-H3))
                '(A-H3-1)
                tSng = mCodeCheck.IR1 + mCodeCheck.IR2
                .lblCodeClause_1.Text = "(A-H3-1)"
                .lblCodeOut_1.Text = VB.Format(tSng, "#0.00")
                .lblPassFail_1.Visible = True
                DisplayPassFail(Me.lblPassFail_1, tSng)

                '(A-H3-2)
                tSng = mCodeCheck.IR3 + mCodeCheck.IR4
                .lblCodeClause_2.Text = "(A-H3-2)"
                .lblCodeOut_2.Text = VB.Format(tSng, "#0.00")
                .lblPassFail_2.Visible = True
                DisplayPassFail(Me.lblPassFail_2, tSng)
            Else
                'Combined biaxial bending and compression(AISC 360-05 H1.1)
                '(H1-1a)
                tSng = mCodeCheck.IR1 + mCodeCheck.IR2 + mCodeCheck.IR3
                ' Without Appendix H, row 1 always shows IR1 + IR2 + IR3. The sign of mPu only
                ' chooses the tension or compression branch, and the 0.2 ratio only chooses the
                ' clause label, not the value shown. A negative mPu counts as tension; zero and
                ' positive values count as compression.
                If mPu < 0 Then 'tension
                    ' The absolute value is taken because mPu is negative in this branch. For
                    ' example, mPu = -50 with PhiAISC_t = 0.9 and Pnt = 200 gives 50 / 180 = 0.28,
                    ' which is at least 0.2, so the (H1-1a) label is used.
                    If Math.Abs(mPu / (mCodeCheck.PhiAISC_t * mCodeCheck.Pnt)) >= 0.2 Then
                        .lblCodeClause_1.Text = "(H1-1a)tension,"
                    Else
                        .lblCodeClause_1.Text = "(H1-1b)tension"
                    End If
                    .lblCodeOut_1.Text = VB.Format(tSng, "#0.00")
                    .lblPassFail_1.Visible = True
                    DisplayPassFail(Me.lblPassFail_1, tSng)
                Else
                    ' The ratio is taken against the minimum capacity Pn_min. For example, mPu =
                    ' 30 with PhiAISC_c = 0.9 and Pn_min = 200 gives 30 / 180 = 0.17, which is
                    ' below 0.2, so the (H1-1b) label is used.
                    If (mPu / (mCodeCheck.PhiAISC_c * mCodeCheck.Pn_min)) >= 0.2 Then
                        .lblCodeClause_1.Text = "(H1-1a)  comp."
                    Else
                        .lblCodeClause_1.Text = "(H1-1b)  comp."
                    End If
                    .lblCodeOut_1.Text = VB.Format(tSng, "#0.00")
                    .lblPassFail_1.Visible = True
                    DisplayPassFail(Me.lblPassFail_1, tSng)
                End If

            End If

        End With
        ' The Lp warning is written on every call, whichever branches ran above, with Lp formatted
        ' to one decimal.
        DisplayWarning(Me.lblCodeWarning, "Limit unbraced length, Lp=" & VB.Format(mCodeCheck.Lp, "0.0"))
    End Sub

    ''' <summary>
    ''' Prepares the code-check panel for the code named in mCodeToUse. It enables the run and view
    ''' buttons, relabels the three input boxes and loads their defaults, then blanks result rows 0
    ''' to 3 and clears the warning and error labels. A code matching neither case leaves the input
    ''' labels and defaults as they were, but the rows are still blanked.
    ''' </summary>
    Private Sub SetScreenForCodeCheck()

        lblgeneral_0.Visible = True
        cmdRunCodeCheck.Enabled = True
        cmdViewCodeCheck.Enabled = True

        Select Case mCodeToUse
            ' BS5950 uses the inputs n, mx and my, each defaulting to 1, shows input box 10 and
            ' hides the phi checkbox.
            Case "BS5950"
                chkAISCphi.Visible = False
                lbl5950In_0.Text = "n"
                txtCodeCheckIn_0.Text = CStr(1)
                lbl5950In_1.Text = "mx"
                txtCodeCheckIn_1.Text = CStr(1)
                lbl5950In_2.Text = "my"
                txtCodeCheckIn_2.Text = CStr(1)
                lbl5950In_10.Visible = True
                txtCodeCheckIn_10.Visible = True

            ' Both AISC variants share the defaults Cb = 1 and Cmx = Cmy = 0.85, hide input box 10
            ' and show the phi checkbox. CStr(0.85) writes the decimal separator of the current
            ' culture.
            Case "AISC2005LRFD", "AISC2005ASD"
                DisplayError(Me.lblCodeError, "clear")
                chkAISCphi.Visible = True
                chkAISCphi.Text = "Set " & Chr(216) & ", Ω = 1.0"
                lbl5950In_0.Text = "Cb"
                txtCodeCheckIn_0.Text = CStr(1)
                lbl5950In_1.Text = "Cmx"
                txtCodeCheckIn_1.Text = CStr(0.85)
                lbl5950In_2.Text = "Cmy"
                txtCodeCheckIn_2.Text = CStr(0.85)
                lbl5950In_10.Visible = False
                txtCodeCheckIn_10.Visible = False
        End Select

        ' Only rows 0 to 3 are blanked here. Rows 4 to 6, which DisplayDuctilityCheckResults
        ' fills, keep their contents.
        lblCodeClause_0.Text = ""
        lblCodeOut_0.Text = ""
        lblPassFail_0.Visible = False

        lblCodeClause_1.Text = ""
        lblCodeOut_1.Text = ""
        lblPassFail_1.Visible = False

        lblCodeClause_2.Text = ""
        lblCodeOut_2.Text = ""
        lblPassFail_2.Visible = False

        lblCodeClause_3.Text = ""
        lblCodeOut_3.Text = ""
        lblPassFail_3.Visible = False

        DisplayWarning(Me.lblCodeWarning, "clear")
        DisplayError(Me.lblCodeError, "clear")

    End Sub

    ''' <summary>
    ''' Blanks all seven result rows and clears the warning and error labels. It also hides both
    ''' beam shear pass/fail labels, empties the two lblVer103 labels, and disables the beam-shear
    ''' button and the beam-check print menu, which stay off until other code enables them again.
    ''' </summary>
    Private Sub ClearCodeCheckResultsScreen()
        lblCodeClause_0.Text = ""
        lblCodeOut_0.Text = ""
        lblPassFail_0.Visible = False

        lblCodeClause_1.Text = ""
        lblCodeOut_1.Text = ""
        lblPassFail_1.Visible = False

        lblCodeClause_2.Text = ""
        lblCodeOut_2.Text = ""
        lblPassFail_2.Visible = False

        lblCodeClause_3.Text = ""
        lblCodeOut_3.Text = ""
        lblPassFail_3.Visible = False

        lblCodeClause_4.Text = ""
        lblCodeOut_4.Text = ""
        lblPassFail_4.Visible = False

        lblCodeClause_5.Text = ""
        lblCodeOut_5.Text = ""
        lblPassFail_5.Visible = False

        lblCodeClause_6.Text = ""
        lblCodeOut_6.Text = ""
        lblPassFail_6.Visible = False

        DisplayWarning(Me.lblCodeWarning, "clear")
        DisplayError(Me.lblCodeError, "clear")

        lblPassFailBeamShear_0.Visible = False
        lblPassFailBeamShear_1.Visible = False
        lblVer103_8.Text = ""
        lblVer103_9.Text = ""

        cmdCheckBeamShear.Enabled = False

        mnuPrintBeamCheck.Enabled = False

    End Sub

    ''' <summary>
    ''' Shows the ductility results only when mMuMaximum exceeds 1.0; a demand of exactly 1.0 or
    ''' less hides the frame and disables its print menu. Rows 4 to 6 are first reset with -99 and
    ''' blank text, then filled from mcDuctilityCheck, so that object must hold a completed check.
    ''' </summary>
    Private Sub DisplayDuctilityCheckResults()

        If mMuMaximum > 1.0# Then
            fraDuctilityCheck.Visible = True
            mnuPrintDuctility.Enabled = True
            With mcDuctilityCheck
                DisplayPassFail(Me.lblPassFail_4, -99)
                lblCodeClause_4.Text = " "
                lblCodeOut_4.Text = ""
                DisplayPassFail(Me.lblPassFail_5, -99)
                lblCodeClause_5.Text = " "
                lblCodeOut_5.Text = ""
                DisplayPassFail(Me.lblPassFail_6, -99)
                lblCodeClause_6.Text = " "
                lblCodeOut_6.Text = ""

                'Ductility check
                lblCodeClause_4.Text = "Beam ductility IR"
                ' Rows 4 and 5 show their ratios to two decimals, and DisplayPassFail judges each
                ' row on its own ratio.
                lblCodeOut_4.Text = VB.Format(.IRBeamDuctility, "0.00")
                DisplayPassFail(Me.lblPassFail_4, .IRBeamDuctility)

                'Local buckling of section
                lblCodeClause_5.Text = "Local buckling."
                lblCodeOut_5.Text = VB.Format(.IRSectionPostYieldCompactness, "0.00")
                DisplayPassFail(Me.lblPassFail_5, .IRSectionPostYieldCompactness)

                'Max permitted Le
                lblCodeClause_6.Text = "Maximum permitted Le "
                lblCodeOut_6.Text = VB.Format(.MaxLe, "0.00 mm")
                ' Row 6 shows a length rather than a ratio, and its pass/fail label is given -99
                ' again instead of MaxLe.
                DisplayPassFail(Me.lblPassFail_6, -99)

            End With
        Else
            fraDuctilityCheck.Visible = False
            mnuPrintDuctility.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Creates a new cDuctilityCheckFABIG on every run, so its inputs come only from the form's
    ''' current values. The inputs are assigned first, PerformDuctilityCheck is called next, and
    ''' DisplayDuctilityCheckResults runs last, reading from the same object.
    ''' </summary>
    Private Sub RunDuctilityCheck()

        mcDuctilityCheck = New cDuctilityCheckFABIG

        With mcDuctilityCheck
            ' When strain effects are included, mFyStrain is passed as the yield stress instead of
            ' mFy.
            If mStrainEffectsIncluded = True Then
                .YieldStress = mFyStrain
            Else
                .YieldStress = mFy
            End If

            .SectionObject = mS
            .BeamType = mLoading
            .BeamDuctilityDemand = mMuMaximum

            .PerformDuctilityCheck()

            DisplayDuctilityCheckResults()
        End With

    End Sub

    ''' <summary>
    ''' Passing "clear" in any letter case hides the list and its caption label and empties the
    ''' list. Any other text is appended and shown, so messages pile up until the next clear, and a
    ''' message reading "clear" can never itself be listed.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        'Place remarks about interface in listboxes for this purpose.

        With lst
            If UCase(txt) = "CLEAR" Then
                lbl_lstErrors.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_lstErrors.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Follows the same pattern as DisplayListError for the warnings list, but shows or hides
    ''' Lbl_LstWarnings instead of lbl_lstErrors.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        'Place remarks about interface in listboxes for this purpose.

        With lst
            If UCase(txt) = "CLEAR" Then
                Lbl_LstWarnings.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                Lbl_LstWarnings.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Converts the cursor's pixel position into the first graph's units, using offsets and scales
    ''' that the drawing code must already have set. Y is negated because screen Y grows downward:
    ''' with mOffsetY_0 = 200 and mScaleY_0 = 0.5, e.Y = 150 gives -(150 - 200) / 0.5 = 100 kN. With
    ''' mOffsetX_0 = 40 and mScaleX_0 = 2000, e.X = 240 gives 0.1 s.
    ''' </summary>
    Private Sub picResults_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picResults_0.MouseMove


        Dim X As Single
        Dim Y As Single

        X = (e.X - mOffsetX_0) / mScaleX_0
        Y = -(e.Y - mOffsetY_0) / mScaleY_0

        lblX_0.Text = " t(s) = " & VB.Format(X, "0.0000")
        lblY_0.Text = " F(kN) = " & VB.Format(Y, "0.0")

    End Sub


    ''' <summary>
    ''' Uses the same conversion for the second graph, but the label wording and the number of
    ''' decimals follow the curve chosen in cboPlot. Text matching none of the five constants leaves
    ''' both labels unchanged.
    ''' </summary>
    Private Sub picResults_1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picResults_1.MouseMove

        Dim X As Single
        Dim Y As Single

        X = (e.X - mOffsetX_1) / mScaleX_1
        Y = -(e.Y - mOffsetY_1) / mScaleY_1

        Select Case cboPlot.Text
            Case CBO_ST_DISP
                lblX_1.Text = " t (s)= " & VB.Format(X, "0.0000")
                lblY_1.Text = " Disp (mm)= " & VB.Format(Y, "0.0")

            Case CBO_ST_VEL
                lblX_1.Text = " t (s)= " & VB.Format(X, "0.0000")
                lblY_1.Text = " Vel. (m/s)= " & VB.Format(Y, "0.000")

            Case CBO_ST_ACCEL
                lblX_1.Text = " t (s)= " & VB.Format(X, "0.0000")
                lblY_1.Text = " Accel (m/s/s)= " & VB.Format(Y, "0.000")

            Case CBO_ST_SPRINGF
                ' The spring force curve is plotted against displacement, so X is shown as a
                ' displacement here instead of a time.
                lblX_1.Text = " D(mm) = " & VB.Format(X, "0.00")
                lblY_1.Text = " Spring F (kN)= " & VB.Format(Y, "0.00")

            Case CBO_ST_REACT
                lblX_1.Text = " t (s) = " & VB.Format(X, "0.00")
                lblY_1.Text = " R (kN)= " & VB.Format(Y, "0.00")
        End Select

    End Sub


    ''' <summary>
    ''' Passes the bar position to hscBMD_Change only on EndScroll, so dragging the thumb gives one
    ''' call with the final value instead of one call per intermediate position.
    ''' </summary>
    Private Sub hscBMD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hscBMD.Scroll

        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                hscBMD_Change(eventArgs.NewValue)

        End Select

    End Sub


    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile(Me, mAppHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

    ''' <summary>
    ''' The SDOF print and preview handlers differ only in mIsPrintPreview. mUserSDOF decides
    ''' whether the user SDOF flag or the standard SDOF flag is raised before PrintOutput runs.
    ''' </summary>
    Private Sub mnuSDOFPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFPrint.Click
        ResetPrintingFlags()
        mIsPrintPreview = False
        If mUserSDOF = True Then
            mPrintUserSDOFoutput = True
        Else
            mPrintSDOFoutput = True
        End If
        PrintOutput()
    End Sub

    Private Sub mnuSDOFPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFPrintPreview.Click
        ResetPrintingFlags()
        mIsPrintPreview = True
        If mUserSDOF = True Then
            mPrintUserSDOFoutput = True
        Else
            mPrintSDOFoutput = True
        End If
        PrintOutput()
    End Sub

    ''' <summary>
    ''' The Word export does not use the printing flags; it calls the Word routine directly, again
    ''' choosing by mUserSDOF.
    ''' </summary>
    Private Sub mnuSDOFMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFMSWord.Click

        If mUserSDOF = True Then
            PrintUserSDOFoutputWord()
        Else
            PrintSDOFoutputWORD()
        End If
    End Sub

    ''' <summary>
    ''' The result table has no user variant, so only mPrintSDOFResultTable is raised before
    ''' PrintOutput.
    ''' </summary>
    Private Sub mnuSDOFtablePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFtablePrint.Click
        ResetPrintingFlags()
        mIsPrintPreview = False
        mPrintSDOFResultTable = True
        PrintOutput()
    End Sub

    Private Sub mnuSDOFtablePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFtablePrintPreview.Click
        ResetPrintingFlags()
        mIsPrintPreview = True
        mPrintSDOFResultTable = True
        PrintOutput()
    End Sub

    Private Sub mnuSDOFtableMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDOFtableMSWord.Click
        PrintSDOFResultTableWord()
    End Sub


    ''' <summary>
    ''' Beam-check printing raises mPrintBeamCheckResults after the reset, in the same way as the
    ''' SDOF handlers.
    ''' </summary>
    Private Sub mnuBeamCheckPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeamCheckPrint.Click
        ResetPrintingFlags()
        mIsPrintPreview = False
        mPrintBeamCheckResults = True
        PrintOutput()
    End Sub

    Private Sub mnuBeamCheckPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeamCheckPrintPreview.Click
        ResetPrintingFlags()
        mIsPrintPreview = True
        mPrintBeamCheckResults = True
        PrintOutput()
    End Sub

    Private Sub mnuBeamcheckMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeamcheckMSWord.Click
        PrintBeamCheckResultsWORD()
    End Sub

    ''' <summary>
    ''' AISC output is printed by mCCRunAISC itself. The last argument is False here for printing
    ''' and True in the preview handler.
    ''' </summary>
    Private Sub mnuAISCPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAISCPrint.Click
        mCCRunAISC.PrintOutput(dlgPrint, dlgPrintPreview, False)
    End Sub

    Private Sub mnuAISCPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAISCPrintPreview.Click
        mCCRunAISC.PrintOutput(dlgPrint, dlgPrintPreview, True)
    End Sub

    Private Sub mnuAISCMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAISCMSWord.Click
        mCCRunAISC.Print_OutputWord()
    End Sub

    ''' <summary>
    ''' Ductility output goes through mcDuctilityCheck, the object that RunDuctilityCheck creates.
    ''' The print and preview handlers differ only in the preview argument.
    ''' </summary>
    Private Sub mnuDuctPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuctPrint.Click
        mcDuctilityCheck.PrintDuctilityCheckResults(dlgPrint, dlgPrintPreview, False)
    End Sub

    Private Sub mnuDuctPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuctPrintPreview.Click
        mcDuctilityCheck.PrintDuctilityCheckResults(dlgPrint, dlgPrintPreview, True)
    End Sub

    Private Sub mnuDuctMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuctMSWord.Click
        mcDuctilityCheck.PrintDuctilityCheckResultsWord()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the option that is cleared and for the one that is selected,
    ''' so the Checked test makes SetLoading run once, for the newly selected loading. The loading,
    ''' mass and gravity handlers below all use this pattern.
    ''' </summary>
    Private Sub optLoad_0_CheckedChanged() Handles optLoad_0.CheckedChanged
        If optLoad_0.Checked Then SetLoading(eBeamLoading.IMPULSIVE_C)
    End Sub

    Private Sub optLoad_1_CheckedChanged() Handles optLoad_1.CheckedChanged
        If optLoad_1.Checked Then SetLoading(eBeamLoading.IMPULSIVE_T)
    End Sub

    Private Sub optLoad_2_CheckedChanged() Handles optLoad_2.CheckedChanged
        If optLoad_2.Checked Then SetLoading(eBeamLoading.IMPULSIVE)
    End Sub

    Private Sub optLoad_3_CheckedChanged() Handles optLoad_3.CheckedChanged
        If optLoad_3.Checked Then SetLoading(eBeamLoading.IMPULSIVE_UDL_2SIDE)
    End Sub

    Private Sub optLoad_4_CheckedChanged() Handles optLoad_4.CheckedChanged
        If optLoad_4.Checked Then SetLoading(eBeamLoading.IMPULSIVE_UDL)
    End Sub

    Private Sub optLoad_5_CheckedChanged() Handles optLoad_5.CheckedChanged
        If optLoad_5.Checked Then SetLoading(eBeamLoading.UDL_STATIC)
    End Sub

    Private Sub optLoad_6_CheckedChanged() Handles optLoad_6.CheckedChanged
        If optLoad_6.Checked Then SetLoading(eBeamLoading.CONC_SHOCK_C5)
    End Sub

    Private Sub optLoad_7_CheckedChanged() Handles optLoad_7.CheckedChanged
        If optLoad_7.Checked Then SetLoading(eBeamLoading.SHOCK_TRI_C5)
    End Sub

    Private Sub optLoad_8_CheckedChanged() Handles optLoad_8.CheckedChanged
        If optLoad_8.Checked Then SetLoading(eBeamLoading.CONC_BLAST)
    End Sub

    Private Sub optLoad_9_CheckedChanged() Handles optLoad_9.CheckedChanged
        If optLoad_9.Checked Then SetLoading(eBeamLoading.SHOCK_TRI_BLAST)
    End Sub

    Private Sub optLoad_10_CheckedChanged() Handles optLoad_10.CheckedChanged
        If optLoad_10.Checked Then SetLoading(eBeamLoading.IMPULSIVE_UDL_INTERNAL)
    End Sub

    Private Sub optLoad_11_CheckedChanged() Handles optLoad_11.CheckedChanged
        If optLoad_11.Checked Then SetLoading(eBeamLoading.IMPULSIVE_UDL_DETO)
    End Sub

    Private Sub optMass_0_CheckedChanged() Handles optMass_0.CheckedChanged
        ' Mass option n passes index n to SetMassFactors, and only when that option becomes
        ' selected.
        If optMass_0.Checked Then SetMassFactors(0)
    End Sub

    Private Sub optMass_1_CheckedChanged() Handles optMass_1.CheckedChanged
        If optMass_1.Checked Then SetMassFactors(1)
    End Sub

    Private Sub optMass_2_CheckedChanged() Handles optMass_2.CheckedChanged
        If optMass_2.Checked Then SetMassFactors(2)
    End Sub

    Private Sub optMass_3_CheckedChanged() Handles optMass_3.CheckedChanged
        If optMass_3.Checked Then SetMassFactors(3)
    End Sub

    Private Sub optGravityEffect_0_CheckedChanged() Handles optGravityEffect_0.CheckedChanged
        ' Gravity option n passes index n to GravityEffect, guarded by the same Checked test.
        If optGravityEffect_0.Checked Then GravityEffect(0)
    End Sub

    Private Sub optGravityEffect_1_CheckedChanged() Handles optGravityEffect_1.CheckedChanged
        If optGravityEffect_1.Checked Then GravityEffect(1)
    End Sub

    Private Sub optGravityEffect_2_CheckedChanged() Handles optGravityEffect_2.CheckedChanged
        If optGravityEffect_2.Checked Then GravityEffect(2)
    End Sub

    Private Sub cmdApplySectionData_0_Click() Handles cmdApplySectionData_0.Click
        ' Each apply button passes its own index to ApplySectionData.
        ApplySectionData(0)
    End Sub

    Private Sub cmdApplySectionData_1_Click() Handles cmdApplySectionData_1.Click
        ApplySectionData(1)
    End Sub

    Private Sub txtStructure_0_Enter() Handles txtStructure_0.Enter
        ' Each structure text box sends Enter, Leave and KeyPress to shared helpers, and sends
        ' TextChanged to StructureInput with the box's own index.
        Got_focus_txt(txtStructure_0)

    End Sub

    Private Sub txtStructure_0_Leave() Handles txtStructure_0.Leave
        Lost_focus_txt(txtStructure_0)

    End Sub

    Private Sub txtStructure_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_0.KeyPress
        KeyPress_TAB(e)

    End Sub

    Private Sub txtStructure_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStructure_0.TextChanged
        ' StructureInput runs on every change to the text, including changes made from code, not
        ' only when the user leaves the box.
        StructureInput(0)

    End Sub

    Private Sub txtStructure_1_Enter() Handles txtStructure_1.Enter
        Got_focus_txt(txtStructure_1)

    End Sub

    Private Sub txtStructure_1_Leave() Handles txtStructure_1.Leave
        Lost_focus_txt(txtStructure_1)

    End Sub

    Private Sub txtStructure_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_1.KeyPress
        KeyPress_TAB(e)

    End Sub

    Private Sub txtStructure_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStructure_1.TextChanged
        StructureInput(1)

    End Sub

    Private Sub txtStructure_3_Enter() Handles txtStructure_3.Enter
        Got_focus_txt(txtStructure_3)

    End Sub

    Private Sub txtStructure_3_Leave() Handles txtStructure_3.Leave
        Lost_focus_txt(txtStructure_3)

    End Sub

    Private Sub txtStructure_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_3.KeyPress
        KeyPress_TAB(e)

    End Sub

    Private Sub txtStructure_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStructure_3.TextChanged
        StructureInput(3)

    End Sub

    Private Sub txtStructure_4_Enter() Handles txtStructure_4.Enter
        Got_focus_txt(txtStructure_4)

    End Sub

    Private Sub txtStructure_4_Leave() Handles txtStructure_4.Leave
        Lost_focus_txt(txtStructure_4)

    End Sub

    Private Sub txtStructure_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_4.KeyPress
        KeyPress_TAB(e)

    End Sub

    Private Sub txtStructure_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStructure_4.TextChanged
        StructureInput(4)

    End Sub

    Private Sub txtSection_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_0.Enter
        ' Section box 0 uses the same focus helper as the structure boxes.
        Got_focus_txt(txtSection_0)

    End Sub


#End Region


End Class
