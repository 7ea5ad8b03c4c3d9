' Fills and clears the main form's results screen and routes its events. The AISC and ductility
' check objects feed label rows 0 to 6, the error and warning list boxes, and the graph cursor
' readouts. Rows 0 to 3 hold code check results and rows 4 to 6 hold ductility results, so the two
' clearing routines differ in which rows they reset. RunDuctilityCheck must create and run
' mcDuctilityCheck before the display and the ductility print menus read it. Most print menus
' reset the print flags, raise one content flag and call PrintOutput; AISC and ductility printing
' instead call methods on their own objects.
#Region "Imports statements"
Imports System.Math
#End Region
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Results screen routines"
    'Display procedures (called from ClearResultsScreen)
    '--------------------------------------------------
    '   Code Check
    '   Ductility Check
    '   Output error & warnings
#Region "Code check result "

#Region "Display AISC results"
    ''' <summary>
    ''' Reads finished results from mCodeCheck and mPu and writes them to rows 0 to 3, lblCodeError
    ''' and lblCodeWarning. Each interaction ratio goes to DisplayPassFail to set the pass/fail
    ''' marker. It only displays, so the check must already have been run.
    ''' </summary>
    Private Sub DisplayAISCresults()

        With Me
            ' For a compact or noncompact X section, row 3's clause label describes the phi
            ' setting. For any other section, the web status goes to lblCodeError.
            If mCodeCheck.SectionIsCompactX Or mCodeCheck.SectionIsNonCompactX Then
                If mCodeCheck.PhiFactorsSetToOne Then
                    lblCodeClause_3.Text = Chr(248) & " are all 1.0"
                Else
                    lblCodeClause_3.Text = Chr(248) & " are normal"
                End If
                If mCodeCheck.UseFullPlasticMoment Then
                    ' Appends to the text set just above, so the phi wording must be written
                    ' first.
                    lblCodeClause_3.Text = lblCodeClause_3.Text & ". Mn=Mod.pl*Fy"
                Else
                    'nothing
                End If
            Else
                ' A plate-girder web takes priority, and its message replaces any web warning. A
                ' warning gets a yellow background with black text. If neither applies,
                ' lblCodeError is left unchanged here.
                If mCodeCheck.WebIsPG = True Then
                    .lblCodeError.Text = "Appx G2. web SL"
                ElseIf mCodeCheck.WebWarning <> "" Then
                    .lblCodeError.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 0))
                    .lblCodeError.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 0))
                    .lblCodeError.Text = mCodeCheck.WebWarning
                End If
            End If

            'Nominal shear strength
            If mS.Shape = "O" Then
                ' Only the clause wording depends on shape "O"; both branches show IR10. The
                ' format "#0.0#" gives at least one decimal and at most two: 0.5 shows "0.5" and
                ' 0.456 shows "0.46".
                .lblCodeClause_0.Text = "fv / " & Chr(216) & "v.Fv   = "
                .lblCodeOut_0.Text = Format(mCodeCheck.IR10, "#0.0#")
            Else
                .lblCodeClause_0.Text = "Vu / " & Chr(216) & "v.Vn "
                .lblCodeOut_0.Text = Format(mCodeCheck.IR10, "#0.0#")
            End If
            .lblPassFail_0.Visible = True
            DisplayPassFail(.lblPassFail_0, mCodeCheck.IR10)

            ' Scratch sum reused for each row, so it is reassigned before every display.
            Dim IR1_2 As Double

            'Axial plus bending
            If mCodeCheck.AppendixHUsed Then
                ' Appendix H uses two rows: IR1+IR2 on row 1 and IR3+IR4 on row 2. Row 2 is filled
                ' only on this path. For example, IR1=0.4 and IR2=0.3 show "0.70".
                IR1_2 = mCodeCheck.IR1 + mCodeCheck.IR2
                .lblCodeClause_1.Text = "(A-H3-1)"
                .lblCodeOut_1.Text = Format(IR1_2, "#0.00")
                .lblPassFail_1.Visible = True
                DisplayPassFail(.lblPassFail_1, IR1_2)

                IR1_2 = mCodeCheck.IR3 + mCodeCheck.IR4
                .lblCodeClause_2.Text = "(A-H3-2)"
                .lblCodeOut_2.Text = Format(IR1_2, "#0.00")
                .lblPassFail_2.Visible = True
                DisplayPassFail(.lblPassFail_2, IR1_2)
            Else
                ' Without Appendix H, one row shows the three-ratio sum. For example, 0.3+0.2+0.15
                ' shows "0.65". The sign of mPu then picks only the clause wording: negative is
                ' tension, and zero or positive is compression.
                IR1_2 = mCodeCheck.IR1 + mCodeCheck.IR2 + mCodeCheck.IR3
                If mPu < 0 Then 'tension
                    ' mPu is negative in this branch, so the ratio is taken by its size. At or
                    ' above 0.2 the label reads (H1-1a), otherwise (H1-1b). Only the label
                    ' changes; the value shown is always the IR1_2 sum.
                    If Math.Abs(mPu / (mCodeCheck.PhiAISC_t * mCodeCheck.Pnt)) >= 0.2 Then
                        .lblCodeClause_1.Text = "(H1-1a)tension,"
                    Else
                        .lblCodeClause_1.Text = "(H1-1b)tension"
                    End If
                    .lblCodeOut_1.Text = Format(IR1_2, "#0.00")
                    .lblPassFail_1.Visible = True
                    DisplayPassFail(.lblPassFail_1, IR1_2)
                Else
                    ' mPu is zero or positive here, so no absolute value is taken. Example:
                    ' mPu=100, PhiAISC_c=0.9, Pn_min=500 gives 100/450=0.222, which is at least
                    ' 0.2, so the label is (H1-1a). mPu=0 gives 0 and selects (H1-1b).
                    If (mPu / (mCodeCheck.PhiAISC_c * mCodeCheck.Pn_min)) >= 0.2 Then
                        .lblCodeClause_1.Text = "(H1-1a)  comp."
                    Else
                        .lblCodeClause_1.Text = "(H1-1b)  comp."
                    End If
                    .lblCodeOut_1.Text = Format(IR1_2, "#0.00")
                    .lblPassFail_1.Visible = True
                    DisplayPassFail(.lblPassFail_1, IR1_2)
                End If
            End If

        End With

        'Display the Lp value underneath the warning message label
        DisplayWarning(lblCodeWarning, "Limit unbraced length, Lp=" & Format(mCodeCheck.Lp, "0.0"))

    End Sub
#End Region

    ''' <summary>
    ''' Prepares the code check panel for the code in mCodeToUse by resetting input captions,
    ''' default factors and visibility. It then blanks rows 0 to 3 and both message labels. The
    ''' ductility rows 4 to 6 are not touched.
    ''' </summary>
    Private Sub SetScreenForCodeCheck()

        'Called from cmdClearCodeCheck_Click
        'Called from SetResultsVariablesToNothing

        'Make certain labels visible or invisible depending on the code being used
        lblgeneral_0.Visible = True
        cmdRunCodeCheck.Enabled = True
        cmdViewCodeCheck.Enabled = True

        'set default values and visibility of individual items
        Select Case mCodeToUse
            ' BS5950 defaults n, mx and my to 1 and shows input 10. Any mCodeToUse value matching
            ' neither case leaves the captions and inputs as they were.
            Case "BS5950"
                chkAISCphi.Visible = False
                lbl5950In_0.Text = "n"
                txtCodeCheckIn_0.Text = 1
                lbl5950In_1.Text = "mx"
                txtCodeCheckIn_1.Text = 1
                lbl5950In_2.Text = "my"
                txtCodeCheckIn_2.Text = 1
                lbl5950In_10.Visible = True
                txtCodeCheckIn_10.Visible = True
            ' Both AISC variants share one setup: Cb=1, Cmx=Cmy=0.85, input 10 hidden and the phi
            ' checkbox shown.
            Case "AISC2005LRFD", "AISC2005ASD"
                'Clear any error messages in lblCodeError
                DisplayError(lblCodeError, "clear")
                chkAISCphi.Visible = True
                ' The checkbox caption is built from the form's phi and omega character fields.
                chkAISCphi.Text = "Set " & mchrPhi & " =1, " & mchrOmega & " = 1.5"
                lbl5950In_0.Text = "Cb"
                txtCodeCheckIn_0.Text = 1
                lbl5950In_1.Text = "Cmx"
                txtCodeCheckIn_1.Text = 0.85
                lbl5950In_2.Text = "Cmy"
                txtCodeCheckIn_2.Text = 0.85
                lbl5950In_10.Visible = False
                txtCodeCheckIn_10.Visible = False
        End Select

        'Clear certain labels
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

        'message displayed after each code check is run: (units)
        'message displayed after each code check is run: (moving sdof)
        DisplayWarning(lblCodeWarning, "clear")
        DisplayError(lblCodeError, "clear")

    End Sub

    ''' <summary>
    ''' Clears every result row, 0 to 6, and both message labels. Unlike SetScreenForCodeCheck, it
    ''' leaves the input captions and default values alone.
    ''' </summary>
    Private Sub ClearCodeCheckResultsScreen()

        'Clear certain labels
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

        'message displayed after each code check is run: (units)
        'message displayed after each code check is run: (moving sdof)
        DisplayWarning(lblCodeWarning, "clear")
        DisplayError(lblCodeError, "clear")

        ' Hides the beam shear pass/fail markers and disables the beam shear command and its print
        ' menu. Something else must enable them again before a new beam shear check can be run or
        ' printed.
        lblPassFailBeamShear_0.Visible = False
        lblPassFailBeamShear_1.Visible = False
        lblVer103_8.Text = ""
        lblVer103_9.Text = ""
        cmdCheckBeamShear.Enabled = False
        mnuPrintBeamCheck.Enabled = False

    End Sub
#End Region

#Region "Moving SDOF system, Ductility Check "
    ''' <summary>
    ''' For an elastic response the ductility frame is hidden and its print menu disabled. Otherwise
    ''' rows 4 to 6 are filled from mcDuctilityCheck, so RunDuctilityCheck must have set that field
    ''' first.
    ''' </summary>
    Private Sub DisplayDuctilityCheckResults()
        'called from RunDuctilityCheck
        'Called from ClearResultsScreen

        If mResponseType = RESP_ELASTIC Then 'elastic results
            fraDuctilityCheck.Visible = False
            mnuPrintDuctility.Enabled = False
        Else
            fraDuctilityCheck.Visible = True
            mnuPrintDuctility.Enabled = True
            ' Setting this local copy to Nothing at the end releases only the local reference. The
            ' field mcDuctilityCheck still holds the object for the ductility print menus.
            Dim ductilityCheck As cDuctilityCheckFABIG = Me.mcDuctilityCheck 'to avoid array notation
            'clear the Pass Fail marker for the 3 clause checks - set to -99
            DisplayPassFail(lblPassFail_4, -99)
            lblCodeClause_4.Text = " "
            lblCodeOut_4.Text = ""
            DisplayPassFail(lblPassFail_5, -99)
            lblCodeClause_5.Text = " "
            lblCodeOut_5.Text = ""
            DisplayPassFail(lblPassFail_6, -99)
            lblCodeClause_6.Text = " "
            lblCodeOut_6.Text = ""
            'put the results onto the 3 lines
            lblCodeClause_4.Text = "Beam ductility IR"
            lblCodeOut_4.Text = Format(ductilityCheck.IRBeamDuctility, "0.00")
            DisplayPassFail(lblPassFail_4, ductilityCheck.IRBeamDuctility)
            lblCodeClause_5.Text = "Local buckling."
            lblCodeOut_5.Text = Format(ductilityCheck.IRSectionPostYieldCompactness, "0.00")
            DisplayPassFail(lblPassFail_5, ductilityCheck.IRSectionPostYieldCompactness) 'the max. of the flange and web IR
            ' Max Le is informational, so its marker stays at the -99 clear value. The format
            ' "0.00 mm" appends the unit as literal text: 1234.5 shows "1234.50 mm".
            lblCodeClause_6.Text = "Maximum permitted Le "
            lblCodeOut_6.Text = Format(ductilityCheck.MaxLe, "0.00 mm")
            DisplayPassFail(lblPassFail_6, -99)
            ductilityCheck = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Creates a new check object on every run, so earlier results are discarded. It loads the
    ''' inputs, runs the check and then displays it. PerformDuctilityCheck must come before
    ''' DisplayDuctilityCheckResults because the display reads the IR properties the check produces.
    ''' </summary>
    Private Sub RunDuctilityCheck()
        'called from the Ductility tab
        '- no - from cmdViewDuctilityCheck_Click

        'Initialise the object
        mcDuctilityCheck = New cDuctilityCheckFABIG
        With mcDuctilityCheck
            ' When strain effects are included, the strain-adjusted yield stress mFyStrain
            ' replaces mFy.
            If mStrainEffectsIncluded Then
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
#End Region

#Region "Error/Warning display functions "
    ''' <summary>
    ''' The text "clear", in any letter case, hides the list and its caption and empties it. Any
    ''' other text is appended as a new item, so messages build up until a clear. As a result, the
    ''' word "clear" itself can never be shown as a message.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)

        With lst
            If UCase$(txt) = "CLEAR" Then 'allow clear screen
                lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_lstErrors.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same pattern as DisplayListError, using the warnings caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)

        With lst
            If UCase$(txt) = "CLEAR" Then 'allow clear screen
                Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                Lbl_LstWarnings.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub
#End Region

#End Region

#Region "Events & processing procedures"

#Region "Events "

#Region "procedures responding to mouse move-over graph "
    ''' <summary>
    ''' Converts the pointer's pixel position to graph units using the offsets and scales stored
    ''' when the graph was drawn. Y is negated because screen Y grows downward. Example:
    ''' mOffsetX_0=50, mScaleX_0=1000 and e.X=150 give t=0.1, shown as "0.1000".
    ''' </summary>
    Private Sub picResults_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picResults_0.MouseMove
        Dim x, y As Single

        x = (e.X - mOffsetX_0) / mScaleX_0
        y = -(e.Y - mOffsetY_0) / mScaleY_0
        lblX_0.Text = " t(s) = " & Format(x, "0.0000")
        lblY_0.Text = " F(kN) = " & Format(y, "0.0")

    End Sub

    ''' <summary>
    ''' Same conversion as graph 0, but the axis labels follow the plot selected in cboPlot. The
    ''' spring force plot has displacement on its x axis. Text matching no case leaves the labels
    ''' unchanged.
    ''' </summary>
    Private Sub picResults_1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picResults_1.MouseMove
        Dim x, y As Single

        x = (e.X - mOffsetX_1) / mScaleX_1
        y = -(e.Y - mOffsetY_1) / mScaleY_1
        Select Case cboPlot.Text
            Case CBO_ST_DISP
                lblX_1.Text = " t (s)= " & Format(x, "0.0000")
                lblY_1.Text = " Disp (mm)= " & Format(y, "0.0")
            Case CBO_ST_VEL
                lblX_1.Text = " t (s)= " & Format(x, "0.0000")
                lblY_1.Text = " Vel. (m/s)= " & Format(y, "0.000")
            Case CBO_ST_ACCEL
                lblX_1.Text = " t (s)= " & Format(x, "0.0000")
                lblY_1.Text = " Accel (m/s/s)= " & Format(y, "0.000")
            Case CBO_ST_SPRINGF
                lblX_1.Text = " D(mm) = " & Format(x, "0.00")
                lblY_1.Text = " Spring F (kN)= " & Format(y, "0.00")
            Case CBO_ST_REACT
                lblX_1.Text = " t (s) = " & Format(x, "0.00")
                lblY_1.Text = " R (kN)= " & Format(y, "0.00")
        End Select

    End Sub

#End Region

#Region "Scroll Bending moment resultant"
    ''' <summary>
    ''' Only EndScroll is forwarded, so hscBMD_Change runs once when a drag or click finishes rather
    ''' than on every intermediate scroll event.
    ''' </summary>
    Private Sub hscBMD_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hscBMD.Scroll
        Select Case eventArgs.Type
            Case ScrollEventType.EndScroll
                hscBMD_Change(eventArgs.NewValue)
        End Select
    End Sub
#End Region

#Region "Help menu: all items"
    ''' <summary>
    ''' Help and About are delegated to General1 with the form and the application's stored details.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        Call General1.ShowHelpFile(Me, mAppHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        Call General1.DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub
#End Region

#Region "Print SDOF results"
    ''' <summary>
    ''' ResetPrintingFlags runs before the flags are set, so it cannot undo them. mUserSDOF decides
    ''' whether the user SDOF output or the standard SDOF output is flagged for PrintOutput.
    ''' </summary>
    Private Sub mnuSDOFPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFPrint.Click
        ResetPrintingFlags()
        mIsPrintPreview = False
        If mUserSDOF Then
            mPrintUserSDOFoutput = True
        Else
            mPrintSDOFoutput = True
        End If
        PrintOutput()
    End Sub
    ''' <summary>
    ''' Same as the print handler except that mIsPrintPreview is True.
    ''' </summary>
    Private Sub mnuSDOFPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFPrintPreview.Click
        ResetPrintingFlags()
        mIsPrintPreview = True
        If mUserSDOF Then
            mPrintUserSDOFoutput = True
        Else
            mPrintSDOFoutput = True
        End If
        PrintOutput()
    End Sub
    ''' <summary>
    ''' Word export calls the export routines directly and does not use the print flags.
    ''' </summary>
    Private Sub mnuSDOFMSWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFMSWord.Click
        If mUserSDOF Then
            PrintUserSDOFoutputWord()
        Else
            PrintSDOFoutputWORD()
        End If
    End Sub
#End Region

#Region "Print result table (SDOF)"

    ''' <summary>
    ''' The result table uses the same reset, set flag, PrintOutput sequence, with
    ''' mPrintSDOFResultTable as the only content flag raised here.
    ''' </summary>
    Private Sub mnuSDOFtablePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFtablePrint.Click
        'Called from the form
        ResetPrintingFlags()
        mIsPrintPreview = False
        mPrintSDOFResultTable = True
        PrintOutput()
    End Sub
    Private Sub mnuSDOFtablePrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFtablePrintPreview.Click
        'Called from the form
        ResetPrintingFlags()
        mIsPrintPreview = True
        mPrintSDOFResultTable = True
        PrintOutput()
    End Sub
    Private Sub mnuSDOFtableMSWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSDOFtableMSWord.Click
        'Called from the form
        PrintSDOFResultTableWord()
    End Sub
#End Region

#Region "Print Beam Shear Check results"

    ''' <summary>
    ''' The beam check print follows the same flag sequence with mPrintBeamCheckResults.
    ''' </summary>
    Private Sub mnuBeamCheckPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeamCheckPrint.Click
        'Called from the form
        ResetPrintingFlags()
        mIsPrintPreview = False
        mPrintBeamCheckResults = True
        PrintOutput()
    End Sub

    Private Sub mnuBeamCheckPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeamCheckPrintPreview.Click
        'Called from the form
        ResetPrintingFlags()
        mIsPrintPreview = True
        mPrintBeamCheckResults = True
        PrintOutput()
    End Sub
    Private Sub mnuBeamcheckMSWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeamcheckMSWord.Click
        'Called from the form
        PrintBeamCheckResultsWORD()
    End Sub
#End Region

#Region "AISC code check result printing"
    ''' <summary>
    ''' AISC printing is handed to mCCRunAISC with the form's print dialogs. The last argument
    ''' selects preview (True) or direct print (False), and the shared print flags are not used.
    ''' </summary>
    Private Sub mnuAISCPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAISCPrint.Click
        mCCRunAISC.PrintOutput(Me.dlgPrint, Me.dlgPrintPreview, False)

    End Sub

    Private Sub mnuAISCPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAISCPrintPreview.Click
        'Print preview
        mCCRunAISC.PrintOutput(Me.dlgPrint, Me.dlgPrintPreview, True)

    End Sub
    Private Sub mnuAISCMSWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAISCMSWord.Click
        mCCRunAISC.Print_OutputWord()
    End Sub
#End Region

#Region "Moving SDOF system Fabig 2009"

    ''' <summary>
    ''' Uses the object kept by RunDuctilityCheck. These menus are enabled only in the non-elastic
    ''' branch of DisplayDuctilityCheckResults.
    ''' </summary>
    Private Sub mnuDuctPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDuctPrint.Click
        mcDuctilityCheck.PrintDuctilityCheckResults(dlgPrint, dlgPrintPreview, False)
    End Sub

    Private Sub mnuDuctPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDuctPrintPreview.Click
        mcDuctilityCheck.PrintDuctilityCheckResults(dlgPrint, dlgPrintPreview, True)
    End Sub
    Private Sub mnuDuctMSWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDuctMSWord.Click
        mcDuctilityCheck.PrintDuctilityCheckResultsWord()
    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being selected. The
    ''' Checked guard ensures only the newly selected option calls SetLoading, passing its own
    ''' index, 0 to 11.
    ''' </summary>
    Private Sub optLoad_0_CheckedChanged() Handles optLoad_0.CheckedChanged
        If optLoad_0.Checked Then SetLoading(0)
    End Sub
    Private Sub optLoad_1_CheckedChanged() Handles optLoad_1.CheckedChanged
        If optLoad_1.Checked Then SetLoading(1)
    End Sub
    Private Sub optLoad_2_CheckedChanged() Handles optLoad_2.CheckedChanged
        If optLoad_2.Checked Then SetLoading(2)
    End Sub
    Private Sub optLoad_3_CheckedChanged() Handles optLoad_3.CheckedChanged
        If optLoad_3.Checked Then SetLoading(3)
    End Sub
    Private Sub optLoad_4_CheckedChanged() Handles optLoad_4.CheckedChanged
        If optLoad_4.Checked Then SetLoading(4)
    End Sub
    Private Sub optLoad_5_CheckedChanged() Handles optLoad_5.CheckedChanged
        If optLoad_5.Checked Then SetLoading(5)
    End Sub
    Private Sub optLoad_6_CheckedChanged() Handles optLoad_6.CheckedChanged
        If optLoad_6.Checked Then SetLoading(6)
    End Sub
    Private Sub optLoad_7_CheckedChanged() Handles optLoad_7.CheckedChanged
        If optLoad_7.Checked Then SetLoading(7)
    End Sub
    Private Sub optLoad_8_CheckedChanged() Handles optLoad_8.CheckedChanged
        If optLoad_8.Checked Then SetLoading(8)
    End Sub
    Private Sub optLoad_9_CheckedChanged() Handles optLoad_9.CheckedChanged
        If optLoad_9.Checked Then SetLoading(9)
    End Sub
    Private Sub optLoad_10_CheckedChanged() Handles optLoad_10.CheckedChanged
        If optLoad_10.Checked Then SetLoading(10)
    End Sub
    Private Sub optLoad_11_CheckedChanged() Handles optLoad_11.CheckedChanged
        If optLoad_11.Checked Then SetLoading(11)
    End Sub

    ''' <summary>
    ''' Same guard as the loading options. The index is passed as a Short to SetMassFactors.
    ''' </summary>
    Private Sub optMass_0_CheckedChanged() Handles optMass_0.CheckedChanged
        If optMass_0.Checked Then SetMassFactors(CShort(0))

    End Sub
    Private Sub optMass_1_CheckedChanged() Handles optMass_1.CheckedChanged
        If optMass_1.Checked Then SetMassFactors(CShort(1))

    End Sub
    Private Sub optMass_2_CheckedChanged() Handles optMass_2.CheckedChanged
        If optMass_2.Checked Then SetMassFactors(CShort(2))

    End Sub
    Private Sub optMass_3_CheckedChanged() Handles optMass_3.CheckedChanged
        If optMass_3.Checked Then SetMassFactors(CShort(3))

    End Sub

    ''' <summary>
    ''' Same guard. Each gravity option passes its own index, 0 to 2, to GravityEffect.
    ''' </summary>
    Private Sub optGravityEffect_0_CheckedChanged() Handles optGravityEffect_0.CheckedChanged
        If optGravityEffect_0.Checked Then Call GravityEffect(0)
    End Sub

    Private Sub optGravityEffect_1_CheckedChanged() Handles optGravityEffect_1.CheckedChanged
        If optGravityEffect_1.Checked Then Call GravityEffect(1)
    End Sub

    Private Sub optGravityEffect_2_CheckedChanged() Handles optGravityEffect_2.CheckedChanged
        If optGravityEffect_2.Checked Then Call GravityEffect(2)
    End Sub

    ''' <summary>
    ''' Each apply button passes its own index to ApplySectionData.
    ''' </summary>
    Private Sub cmdApplySectionData_0_Click() Handles cmdApplySectionData_0.Click
        ApplySectionData(0)
    End Sub

    Private Sub cmdApplySectionData_1_Click() Handles cmdApplySectionData_1.Click
        ApplySectionData(1)
    End Sub

    ''' <summary>
    ''' Focus entry and exit go to the shared General1 text box handlers. KeyPress is passed to
    ''' General1.KeyPress_TAB.
    ''' </summary>
    Private Sub txtStructure_0_Enter() Handles txtStructure_0.Enter
        Call General1.Got_focus_txt(txtStructure_0)
    End Sub
    Private Sub txtStructure_0_Leave() Handles txtStructure_0.Leave
        Call General1.Lost_focus_txt(txtStructure_0)
    End Sub
    Private Sub txtStructure_0_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_0.KeyPress
        Call General1.KeyPress_TAB(eventArgs)
    End Sub
    ''' <summary>
    ''' Fires on every text change, including each keystroke, so StructureInput(0) runs for partly
    ''' typed values too.
    ''' </summary>
    Private Sub txtStructure_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStructure_0.TextChanged
        StructureInput(0)
    End Sub

#Region "mBeam input "
    ''' <summary>
    ''' The structure boxes follow the same wiring as box 0, each passing its own index to
    ''' StructureInput.
    ''' </summary>
    Private Sub txtStructure_1_Enter() Handles txtStructure_1.Enter
        General1.Got_focus_txt(txtStructure_1)
    End Sub
    Private Sub txtStructure_1_Leave() Handles txtStructure_1.Leave
        General1.Lost_focus_txt(txtStructure_1)
    End Sub
    Private Sub txtStructure_1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_1.KeyPress
        Call General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtStructure_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStructure_1.TextChanged
        Call StructureInput(1)
    End Sub


    Private Sub txtStructure_3_Enter() Handles txtStructure_3.Enter
        Call General1.Got_focus_txt(txtStructure_3)
    End Sub
    Private Sub txtStructure_3_Leave() Handles txtStructure_3.Leave
        Call General1.Lost_focus_txt(txtStructure_3)
    End Sub
    Private Sub txtStructure_3_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_3.KeyPress
        Call General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtStructure_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStructure_3.TextChanged
        Call StructureInput(3)
    End Sub

    Private Sub txtStructure_4_Enter() Handles txtStructure_4.Enter
        Call General1.Got_focus_txt(txtStructure_4)
    End Sub
    Private Sub txtStructure_4_Leave() Handles txtStructure_4.Leave
        Call General1.Lost_focus_txt(txtStructure_4)
    End Sub
    Private Sub txtStructure_4_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStructure_4.KeyPress
        Call General1.KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtStructure_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStructure_4.TextChanged
        Call StructureInput(4)
    End Sub
#End Region

#Region "Section data"
    'This section data has nothing to do with the code checks
    Private Sub txtSection_0_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSection_0.Enter
        ' Only the focus entry handler is wired for this section box, through General1.
        Call General1.Got_focus_txt(txtSection_0)
    End Sub

#End Region

#End Region


#End Region


End Class
