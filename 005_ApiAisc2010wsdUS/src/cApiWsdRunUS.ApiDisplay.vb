' Shows a steel member's code-check results on the main form and prints them as a calc sheet, with
' all values read from mCC and the mPax, mLcolx, mLcoly and mS fields. DisplayAPIhydro and
' DisplayAPI choose which interaction-ratio rows to fill by the sign of mPax, where negative is
' treated as tension. Each ratio shown is also passed to PassFail with its own result label.
' DisplayWarnings refills the error and warning list boxes from mCC's collections and adds
' slenderness warnings. PrintOutput asks for a printer, attaches Print_Output to PrintPage,
' previews or prints, then detaches it; Print_Output draws the header, sections and footers down a
' running vertical position.
Imports System.Drawing.Printing

Partial Friend Class cApiWsdRunUS

    'Private Declarations

    Private Sub DisplayAPIhydro()

        Dim slhold As Single, lblHold As Label

        With frmMain

            ' A negative axial load is taken as tension, and only the single (3.3.3-1) row is
            ' written, from the first three ratios.
            If mPax < 0 Then  'tension

                .lblCodeCheck_0.Text = "(3.3.3-1)   hydro tension "
                ' The three terms are summed before formatting, so the total is exact rather than
                ' a sum of rounded labels; e.g. 0.404 + 0.304 + 0.204 shows as 0.40, 0.30, 0.20
                ' and = 0.91.
                slhold = mCC.ir1 + mCC.ir2 + mCC.ir3
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " = "
                .lblCodeCheck_4.Text = Format(slhold, "#0.00")
                PassFail(.lblPass_Fail_1, slhold)

            Else 'compression

                slhold = mCC.ir1 + mCC.ir2 + mCC.ir3
                ' In compression the (3.3.3-1) row and lblPass_Fail_1 are written only when the
                ' three ratios sum above zero; otherwise this method leaves them untouched.
                If slhold > 0 Then
                    .lblCodeCheck_0.Text = "(3.3.3-1)   hydro comp. (fb > fa + 0.5 fh) "
                    .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                    .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                    .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " = "
                    .lblCodeCheck_4.Text = Format(slhold, "#0.00")
                    PassFail(.lblPass_Fail_1, slhold)
                End If

                ' The (3.3.4-1) row is written for every compression case, whatever the first
                ' row's sum was.
                slhold = mCC.ir4 + mCC.ir5
                .lblCodeCheck_5.Text = "(3.3.4-1)"
                .lblCodeCheck_6.Text = Format(mCC.ir4, "#0.00") & " +"
                .lblCodeCheck_7.Text = Format(mCC.ir5, "#0.00")
                .lblCodeCheck_8.Text = " = "
                .lblCodeCheck_9.Text = Format(slhold, "#0.00")
                PassFail(.lblPass_Fail_2, slhold)


                slhold = mCC.ir6
                .lblCodeCheck_10.Text = "(3.3.4-2)"
                ' (3.3.4-2) has one ratio, so the term and sign labels are blanked and only the
                ' result column carries a value.
                .lblCodeCheck_11.Text = ""
                .lblCodeCheck_12.Text = ""
                .lblCodeCheck_13.Text = ""
                .lblCodeCheck_14.Text = Format(slhold, "#0.00")
                PassFail(.lblPass_Fail_3, slhold)

                ' As with the first row, the (3.3.4-3) row and lblPass_Fail_4 are set only when
                ' IR7 + IR8 is positive.
                slhold = mCC.IR7 + mCC.IR8
                If slhold > 0 Then  '*** use strength equasions for stress ratio
                    .lblCodeCheck_15.Text = "(3.3.4-3)"
                    .lblCodeCheck_16.Text = Format(mCC.IR7, "#0.00") & " +"
                    .lblCodeCheck_17.Text = Format(mCC.IR8, "#0.00")
                    .lblCodeCheck_18.Text = "="
                    .lblCodeCheck_19.Text = Format(slhold, "#0.00")
                    PassFail(.lblPass_Fail_4, slhold)
                End If
            End If

            ' This check runs after both branches, so it can appear for tension and compression
            ' alike, but only when ir20 is positive.
            slhold = mCC.ir20
            If slhold > 0 Then 'only display if web has a ring plate
                .lblCodeCheck_20.Text = "(3.2.5-7) Ring I value"
                .lblCodeCheck_21.Text = "Ic /"
                .lblCodeCheck_22.Text = "I ring"
                .lblCodeCheck_23.Text = "="
                .lblCodeCheck_24.Text = Format(slhold, "#0.00")
                PassFail(.lblPass_Fail_5, slhold)
            End If

        End With

    End Sub
    Private Sub DisplayAPI()

        Dim slhold As Single

        With frmMain

            'tension         *** should this be here? 
            If mPax < 0 Then

                ' Here ir3 is printed as the total, while PassFail is given ir1 + ir2 computed at
                ' this point.
                .lblCodeCheck_0.Text = "(3.3.1-2)   tension "
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.0#") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.0#")
                .lblCodeCheck_3.Text = " = "
                .lblCodeCheck_4.Text = Format(mCC.ir3, "#0.0#")
                ' Blanking labels 5 to 9 keeps only one row visible in the tension case.
                .lblCodeCheck_5.Text = ""
                .lblCodeCheck_6.Text = ""
                .lblCodeCheck_7.Text = ""
                .lblCodeCheck_8.Text = ""
                .lblCodeCheck_9.Text = ""
                PassFail(.lblPass_Fail_1, mCC.ir1 + mCC.ir2)

                'compression
            ElseIf mCC.ir4 <= 0.15 Then  'should this be 0.2 ???

                ' This branch is chosen by ir4 alone; e.g. ir4 = 0.12 shows only the (3.3.1-3)
                ' row, while ir4 = 0.16 falls to the two-row Else.
                .lblCodeCheck_0.Text = "(3.3.1-3)   fa/Fa <= 0.15"
                .lblCodeCheck_1.Text = Format(mCC.ir4, "#0.0#") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir5, "#0.0#")
                .lblCodeCheck_3.Text = " = "
                .lblCodeCheck_4.Text = Format(mCC.ir6, "#0.0#")
                PassFail(.lblPass_Fail_1, mCC.ir6)


            Else

                ' With a larger axial ratio both (3.3.1-2) and (3.3.1-4) rows are shown, each
                ' judged by its own pass/fail label using ir3 and ir6.
                .lblCodeCheck_0.Text = "(3.3.1-2)"
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.0#") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.0#")
                .lblCodeCheck_3.Text = " = "
                .lblCodeCheck_4.Text = Format(mCC.ir3, "#0.0#")
                .lblCodeCheck_5.Text = "(3.3.1-4)"
                .lblCodeCheck_6.Text = Format(mCC.ir4, "#0.0#") & " +"
                .lblCodeCheck_7.Text = Format(mCC.ir5, "#0.0#")
                .lblCodeCheck_8.Text = " = "
                .lblCodeCheck_9.Text = Format(mCC.ir6, "#0.0#")
                PassFail(.lblPass_Fail_1, mCC.ir3)
                PassFail(.lblPass_Fail_2, mCC.ir6)
            End If
        End With

    End Sub

    Private Sub DisplayWarnings()

        Dim lMessage As New cMessage
        Dim colMessage As New Collection 'of cMessage
        Dim dPax As Double

        'Displays warnings in both list and text format

        With frmMain
            'Show error and Warning messages
            Call DisplayListWarning(.lstWarnings, "CLEAR")
            ' Both lists receive "CLEAR" before any message from mCC is added to them.
            Call DisplayListError(.lstErrors, "CLEAR")

            'get error and warning collection from ConnectCalc Loads dll
            colMessage = mCC.ErrorsCollection
            'populate error listbox
            For Each lMessage In colMessage
                Call DisplayListError(.lstErrors, lMessage.Message)
            Next lMessage

            ' The beep sounds only when errors exist; warnings alone never trigger it.
            If colMessage.Count > 0 Then
                Beep()
            End If

            colMessage = mCC.WarningsCollection
            'populate warning listbox
            For Each lMessage In colMessage
                Call DisplayListWarning(.lstWarnings, lMessage.Message)
            Next lMessage

            ' Slenderness limits depend on load sign: 200 for compression or zero load, 300 for
            ' tension; e.g. Lx = 240 with rx = 1 warns as "Lx/rx = 240 > 200" in compression but
            ' not in tension.
            dPax = mPax

            If dPax >= 0 Then
                If (mLcolx / mS.rxx) > 200 Then
                    ' The "###0" format rounds the ratio to a whole number in the message only;
                    ' the test uses the unrounded value.
                    Call DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                End If
                If (mLcoly / mS.ryy) > 200 Then
                    Call DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                End If

            ElseIf dPax < 0 Then
                If (mLcolx / mS.rxx) > 300 Then
                    Call DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                End If
                If (mLcoly / mS.ryy) > 300 Then
                    Call DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
                End If
            End If
        End With

    End Sub

    Public Sub PrintOutput(ByVal dlgPrint As System.Windows.Forms.PrintDialog, ByVal dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog, ByVal IsPrintPreview As Boolean)

        Dim myPrintDocument As PrintDocument

        myPrintDocument = New PrintDocument

        ' StandardPrintController replaces the default controller, which shows a printing-progress
        ' dialog.
        myPrintDocument.PrintController = New StandardPrintController

        ' If the user cancels the printer dialog, nothing is printed or previewed and no handler
        ' is attached.
        If dlgPrint.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            myPrintDocument.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch (left 40, right 10, top 15, bottom 10), and
            ' OriginAtMargins moves the drawing origin to the top-left margin corner.
            myPrintDocument.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            myPrintDocument.OriginAtMargins = True

        Else
            myPrintDocument = Nothing
            Exit Sub
        End If

        ' Add our handler to the document to do the printing
        AddHandler myPrintDocument.PrintPage, AddressOf Print_Output

        If IsPrintPreview = True Then
            ' The preview renders pages by raising PrintPage, so the handler must already be
            ' attached when the document is assigned and shown.
            dlgPrintPreview.Document = myPrintDocument  'MUST set dlgPrintPreview property "UseAntiAlias = true"

            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized

            ' ShowDialog is modal and Print runs synchronously, so the handler is removed only
            ' after all pages have been drawn.
            dlgPrintPreview.ShowDialog()
        Else
            ' Print the document
            myPrintDocument.Print()
        End If

        ' Remove the event handler since we are using AddHandler
        RemoveHandler myPrintDocument.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' HasMorePages is never set, so each print or preview produces exactly one page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim dLine As Single
        ' When the header routine returns False, the page is left with only whatever it drew;
        ' otherwise body text starts at vertical position 180.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then dLine = 180 Else Return 'User selected cancel on unapproved option 

        ' The margin width is split into ten equal columns; e.g. a width of 750 gives dCol = 75,
        ' so dCol6 = dLeft + 525.
        Dim dCol As Integer = e.MarginBounds.Width / 10
        Dim dLeft As Integer = e.MarginBounds.X
        Dim dCol0 As Single = dLeft + dCol
        Dim dCol1 As Single = dLeft + dCol * 2
        Dim dCol2 As Single = dLeft + dCol * 3
        Dim dCol3 As Single = dLeft + dCol * 4
        Dim dCol4 As Single = dLeft + dCol * 5
        Dim dCol5 As Single = dLeft + dCol * 6
        Dim dCol6 As Single = dLeft + dCol * 7
        Dim dCol7 As Single = dLeft + dCol * 8
        Dim dCol8 As Single = dLeft + dCol * 9


        ' Both fonts are Courier New, created for this page and disposed at the end of this
        ' handler.
        Dim ArialFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim ArialFontBold As New Font("Courier New", 10, FontStyle.Bold)
        '====================================================================


        Dim PrintHeight As Single = ArialFont.GetHeight(e.Graphics)

        Dim ptUpperLeft As New SizeF(e.MarginBounds.X, e.MarginBounds.Y) 'MUST be SizeF

        '=====================================================
        '
        '   Print Calc Sheet Header
        '
        '=====================================================
        e.Graphics.DrawString(CStr(mCC.title), ArialFontBold, Brushes.Black, dLeft, dLine)
        ' The version string shares the title's line, starting at the seventh column.
        e.Graphics.DrawString("(ver " & frmMain.AppVersion & ")", ArialFontBold, Brushes.Black, dCol6, dLine)
        dLine += PrintHeight

        '=====================================================
        '
        '   PrintDesignLoads
        '
        '=====================================================

        PrintDesignLoads(e, dLine)

        '=====================================================
        '
        '   PrintSection
        '
        '=====================================================

        PrintSection(e, dLine)

        '=====================================================
        '
        '   PrintStresses
        '
        '=====================================================

        PrintStresses(e, dLine)

        '=====================================================
        '
        '   PrintCodeCheckInterActionRatios
        '
        '=====================================================

        PrintCodeCheckInterActionRatios(e, dLine)

        ' The footers follow the section routines after one blank line, each Footer string one
        ' font-height below the previous.
        dLine += PrintHeight
        e.Graphics.DrawString(Footer1, ArialFont, Brushes.Black, dLeft, dLine)
        dLine += PrintHeight
        e.Graphics.DrawString(Footer2, ArialFont, Brushes.Black, dLeft, dLine)
        dLine += PrintHeight
        e.Graphics.DrawString(Footer3, ArialFont, Brushes.Black, dLeft, dLine)


        ' The fonts are released here because a new pair is created every time a page is printed.
        ArialFont.Dispose()
        ArialFontBold.Dispose()
    End Sub


End Class
