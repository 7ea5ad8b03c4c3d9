' Prints, previews and exports the calculation reports of this form, opens the other result
' windows, and forwards the debug text box's context menu commands. Each print menu item sets
' mIsPrintPreview and then calls one of three print routines. Each routine shows the print dialog,
' builds a PrintDocument, attaches the page handlers, and either previews or prints. It then
' detaches those handlers. The page handlers share mPageNumber and mPageCount across the PrintPage
' calls of one run; for the general report and the shear report, a BeginPrint handler clears both
' values.
Option Explicit On

Imports RoarkRings.General1
Imports RoarkRings.ROARK1

Partial Public Class frm_calc_forces
    Inherits System.Windows.Forms.Form

#Region " Printing related "

    ''' <summary>
    ''' The page state is cleared before the dialog is shown, so a cancelled run leaves it at zero.
    ''' </summary>
    Private Sub PrintGeneralReport()
        mPageNumber = 0
        mPageCount = 0

        Dim pd As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController suppresses the page progress window that the default controller
        ' would show while pages are spooled.
        pd.PrintController = New System.Drawing.Printing.StandardPrintController

        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.4 inch on the left and 0.1 inch on the other
            ' sides. With OriginAtMargins set, drawing coordinate (0,0) falls at the top-left
            ' margin corner rather than the paper edge.
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            pd.OriginAtMargins = True

        Else
            ' On cancel, no handlers have been attached yet, so leaving here needs no cleanup.
            pd = Nothing
            Exit Sub
        End If

        AddHandler pd.PrintPage, AddressOf PrintGenReport
        ' A preview renders the whole document once, and printing from the preview window starts a
        ' new run on the same document. Resetting at BeginPrint makes that second run start at
        ' sheet 0 again instead of at the last page state.
        AddHandler pd.BeginPrint, AddressOf ResetGenReportCounters

        If mIsPrintPreview Then
            Me.PrintPreviewDialog1.Document = pd
            Me.PrintPreviewDialog1.UseAntiAlias = True
            Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            Me.PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If

        ' Print and the modal preview both return only after the run ends, so the handlers can be
        ' detached here without cutting a run short.
        RemoveHandler pd.PrintPage, AddressOf PrintGenReport
        RemoveHandler pd.BeginPrint, AddressOf ResetGenReportCounters
    End Sub

    ''' <summary>
    ''' Fired for each page printed.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrintGenReport(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'fonts
        Const cFontSize As Single = 10  'points
        Dim mFont_reg As New Font("Courier New", cFontSize, FontStyle.Regular)
        Dim mFont_bold As New Font("Courier New", cFontSize, FontStyle.Bold)
        Dim mFontH As Single = mFont_reg.GetHeight(e.Graphics)   'in points
        Dim sz As New SizeF

        ' mPageNumber selects the sheet: 0 is the general sheet, 1 is the member actions, which
        ' can span several pages counted in mPageCount, and 2 is the final plots page.
        If mPageNumber = 0 Then
            'First sheet
            Call Print_GeneralReportRK(Me, e)

            ' Page 0 always asks for a further page, so a general report has at least two pages.
            e.HasMorePages = True
            mPageNumber += 1

        ElseIf mPageNumber = 1 Then
            'continuation sheet (2)
            PrintCalcSheetContinuationHeaderNET(e, False)   'no account info scheduled here

            Call Print_MemberActions(e, mPageCount)

            ' The run moves on to the plots page only when mPageCount is 0 after
            ' Print_MemberActions. Otherwise it stays on sheet 1, and whether another page follows
            ' depends on e.HasMorePages as that call leaves it.
            If mPageCount = 0 Then
                mPageNumber = 2
                e.HasMorePages = True
            End If


        ElseIf mPageNumber = 2 Then

            'continuation sheet (2)
            Call Print_ResultPlots(e, mPageCount)
            ' The plots page ends the job.
            e.HasMorePages = False

        End If

        ' The fonts are created on every PrintPage call and released before it returns.
        mFont_reg.Dispose()
        mFont_bold.Dispose()

    End Sub

    ''' <summary>
    ''' This handler is attached to BeginPrint for both the general report and the shear report.
    ''' </summary>
    Private Sub ResetGenReportCounters(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        mPageNumber = 0
        mPageCount = 0
    End Sub

    ''' <summary>
    ''' Print and print preview calling point for shear flow in ring printing
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintShearFlow()
        ' mPageNumber is reset here and again as each print or preview run begins. Print_ShearFlow
        ' is given it as its page position.
        mPageNumber = 0

        Dim pd As New System.Drawing.Printing.PrintDocument
        pd.PrintController = New System.Drawing.Printing.StandardPrintController

        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            pd.OriginAtMargins = True

        Else
            pd = Nothing
            Exit Sub
        End If

        AddHandler pd.PrintPage, AddressOf PrintShear
        AddHandler pd.BeginPrint, AddressOf ResetGenReportCounters

        If mIsPrintPreview Then
            Me.PrintPreviewDialog1.Document = pd
            Me.PrintPreviewDialog1.UseAntiAlias = True
            Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            Me.PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If

        RemoveHandler pd.PrintPage, AddressOf PrintShear
        RemoveHandler pd.BeginPrint, AddressOf ResetGenReportCounters
    End Sub

    ''' <summary>
    ''' Pass this to the shear printing module
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintShear(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' A page position of -1 draws nothing and leaves HasMorePages at its default of False,
        ' which ends the job.
        If mPageNumber = -1 Then Exit Sub

        ' Page layout and page advancing for the shear report are handled entirely inside
        ' Print_ShearFlow, which receives mPageNumber as its position.
        Call ROARK1.Print_ShearFlow(e, mPageNumber)

    End Sub

    ''' <summary>
    ''' Unlike the other two print routines, this one attaches no BeginPrint reset, and PrintDefns
    ''' does not use the page counters.
    ''' </summary>
    Private Sub PrintDefinitions()
        mPageNumber = 0

        Dim pd As New System.Drawing.Printing.PrintDocument
        pd.PrintController = New System.Drawing.Printing.StandardPrintController

        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            pd.OriginAtMargins = True

        Else
            pd = Nothing
            Exit Sub
        End If

        AddHandler pd.PrintPage, AddressOf PrintDefns

        If mIsPrintPreview Then
            Me.PrintPreviewDialog1.Document = pd
            Me.PrintPreviewDialog1.UseAntiAlias = True
            Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            Me.PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If

        RemoveHandler pd.PrintPage, AddressOf PrintDefns
    End Sub

    Private Sub PrintDefns(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Call DrawLoadingDefinitions(e)

    End Sub

    ''' <summary>
    ''' Menu driver
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mnuPrintFullReport_Click() Handles mnuFullReport.Click
        ' The flag must be set before calling PrintGeneralReport, because that routine reads it
        ' after the print dialog closes to choose between printing and preview.
        mIsPrintPreview = False
        Call PrintGeneralReport()
    End Sub

    ''' <summary>
    ''' Menu driver
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mnuPrintPreview_full_Click() Handles mnuPrintPreview_full.Click
        mIsPrintPreview = True
        Call PrintGeneralReport()
    End Sub

    Private Sub mnuPrintPreview_shear_Click() Handles mnuPrintPreview_shear.Click
        mIsPrintPreview = True
        Call PrintShearFlow()
    End Sub

    Private Sub mnuShearFlowInRing_Click() Handles mnuShearFlowInRing.Click
        mIsPrintPreview = False
        Call PrintShearFlow()
    End Sub

    Private Sub mnuDefinitionDiagrams_Click() Handles mnuDefinitionDiagrams.Click
        mIsPrintPreview = False
        Call PrintDefinitions()
    End Sub

    Private Sub mnuPrintPreview_definition_Click() Handles mnuPrintPreview_definition.Click
        mIsPrintPreview = True
        Call PrintDefinitions()
    End Sub

    Private Sub mnuMSWord_full_Click() Handles mnuMSWord_full.Click
        ' Print_Output_WORD takes mode 0 for the full report and mode 1 for the shear-only output.
        Dim mMode As Short = 0  'full report

        Call Print_Output_WORD(mMode)

    End Sub

    Private Sub mnuMSWord_shear_Click() Handles mnuMSWord_shear.Click
        Dim mMode As Short = 1  'shear only

        Call Print_Output_WORD(mMode)

    End Sub

#End Region

#Region " Other Results menu "

    Private Sub mnuResults_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_1.Click
        'all purpose text results printing utility.  For now return text results as rich text box content
        If IsNothing(gcRing.OuterRadius) Then
            MsgBox("There are no results to view.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        print_gen_rpt_to_RTF()

    End Sub

    Private Sub mnuResults_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_2.Click
        ' A new data window is created on each click; it is shown modally with the ring
        ' calculation details as its text.
        Dim mForm As New frmRingData

        With mForm
            .txtData.Text = gcRing.CalculationDetails
            .Text = "Ring property details"
            .ShowDialog()
        End With
    End Sub

    Private Sub mnuResults_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_3.Click
        ' The default instance of frmShearFactors is shown modally.
        frmShearFactors.ShowDialog()
    End Sub

    Private Sub mnuResults_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_4.Click

        LoadformSectionStresses()
    End Sub

#End Region

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' The form is passed along with AppHelpFileName to ShowHelpFile.
        Call ShowHelpFile(Me, AppHelpFileName)
    End Sub

#Region " Debugging menu for the 2D model "

    Private Sub mnuContexCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContexCut.Click
        ' The cut, copy and paste items act only on the 2D debug text box, whatever control has
        ' focus.
        txt2Ddebug.Cut()
    End Sub

    Private Sub mnuContextCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextCopy.Click
        txt2Ddebug.Copy()
    End Sub

    Private Sub mnuContextPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextPaste.Click
        txt2Ddebug.Paste()
    End Sub

#End Region

End Class
