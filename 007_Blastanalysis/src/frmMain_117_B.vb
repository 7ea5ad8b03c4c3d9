' Lays out the single-degree-of-freedom oscillator results for output in three ways: a one-page
' printed summary, a Word document built by late-bound automation, and a multi-page printed table
' of the time-step response. All three read the same form-level results (mass, stiffness, damping,
' period, elastic limits, the load time history, the response array and the result pictures), so
' those must be filled before any of them runs. The printed table pages itself across successive
' PrintPage events, using the cc field and the caller's ByRef PageCount to carry the next row
' between calls.
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index in mResponse where the next continuation page of the response table starts; set
    ''' when a page fills and read only when PageCount is above zero.
    ''' </summary>
    Private cc As Integer

    ''' <summary>
    ''' Draws the summary page: parameters, the load history table, the peak displacements and three
    ''' pictures, all on one page with no overflow check.
    ''' </summary>
    Private Sub PrintUserSDOFoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '------------------------------------------------------------
        ' Code to print user output in a copy/paste-able format.
        ' 14 Sep 07
        '------------------------------------------------------------
        Dim InchIncrement As Integer = e.MarginBounds.Width / 10
        Dim X1 As Integer = e.MarginBounds.X
        Dim X2 As Single = X1 + InchIncrement
        Dim X3 As Single = X1 + 2 * InchIncrement
        Dim X4 As Single = X1 + 3 * InchIncrement
        Dim X5 As Single = X1 + 4 * InchIncrement
        Dim X6 As Single = X1 + 5 * InchIncrement
        Dim X7 As Single = X1 + 6 * InchIncrement
        Dim X8 As Single = X1 + 7 * InchIncrement
        Dim X9 As Single = X1 + 8 * InchIncrement
        Dim X10 As Single = X1 + 9 * InchIncrement

        Dim BodyFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim BoldFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = BodyFont.GetHeight(e.Graphics)
        Dim StartPoint As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim rF As New RectangleF

        Dim ContentHeight As Single
        ' The header routine's result decides whether to continue; on False the fonts are released
        ' before leaving, since the normal disposal at the end is skipped.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
            ' Body text starts at a fixed offset of 180 below the page top, below the header.
            ContentHeight = 180
        Else
            BodyFont.Dispose()
            BoldFont.Dispose()
            Exit Sub
        End If
        '---------------------------
        ' SDOF oscillator parameters
        '---------------------------
        e.Graphics.DrawString("SDOF oscillator.", BoldFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Mass                  (kg) = " & Format(mUserSDOFMass, "0.0"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Stiffness            (N/m) = " & Format(mUserKe, "0.00"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Damping                (%) = " & Format(mUserDampingPercent, "0.00"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Period                 (s) = " & Format(mSDOFperiod, "0.0000"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Elastic load limit +ve (N) = " & Format(mUserElasticLoadLimitC, "0.0"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Elastic load limit -ve (N) = " & Format(mUserElasticLoadLimitT, "0.0"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + 2 * LineHeight

        '---------------------------
        ' Applied loading
        '---------------------------
        e.Graphics.DrawString("Applied loading", BoldFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("time (s)", BodyFont, Brushes.Black, X1, ContentHeight)
        e.Graphics.DrawString("F(t)  (kN)", BodyFont, Brushes.Black, X3, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        Dim i As Integer
        ' Rows start at 1, so row 0 of mLoadTimeHistory is not printed; column 1 is time and
        ' column 2 is force divided by 1000 to show kN.
        For i = 1 To UBound(mLoadTimeHistory, 1)
            e.Graphics.DrawString(mLoadTimeHistory(i, 1), BodyFont, Brushes.Black, X1, ContentHeight)
            e.Graphics.DrawString(mLoadTimeHistory(i, 2) / 1000, BodyFont, Brushes.Black, X3, ContentHeight)
            ContentHeight = ContentHeight + LineHeight
        Next i
        ContentHeight = ContentHeight + LineHeight

        '---------------------------
        ' SDOF Response
        '---------------------------
        e.Graphics.DrawString("SDOF response.", BoldFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Displacements (mm)", BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        ' Displacements are held in metres and scaled by 1000 to print in millimetres, e.g.
        ' 0.01234 becomes "12.34".
        e.Graphics.DrawString("Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000"), BodyFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight

        ' The load history picture is placed at a fixed Y of 250 in the right-hand columns, beside
        ' the parameter block.
        rF.X = X7
        rF.Y = 250
        rF.Width = 200
        ' The height keeps the image's aspect ratio: a 400 by 300 picture drawn 200 wide becomes
        ' 150 high.
        rF.Height = rF.Width * picLoadHistory.Image.Height / picLoadHistory.Image.Width
        e.Graphics.DrawImage(picLoadHistory.Image, rF)

        rF.X = X1
        ' The two result pictures go three lines below the last text line, side by side at X1 and
        ' X6.
        rF.Y = ContentHeight + 3 * LineHeight
        rF.Width = 300
        rF.Height = rF.Width * picResults_0.Image.Height / picResults_0.Image.Width
        e.Graphics.DrawImage(picResults_0.Image, rF)

        ' picResults_1 reuses the rectangle sized from picResults_0, so it is drawn at that
        ' picture's aspect ratio.
        rF.X = X6
        e.Graphics.DrawImage(picResults_1.Image, rF)

        BodyFont.Dispose()
        BoldFont.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the same summary as text in a new Word document so it can be copied and pasted, then
    ''' pastes the two result pictures.
    ''' </summary>
    Private Sub PrintUserSDOFoutputWord()
        '------------------------------------------------------------
        ' Code to print user output in a copy/paste-able format.
        '
        ' 14 Sep 07
        '------------------------------------------------------------
        Dim CalcRef As String, mPageTotal As String, mClientRef As String
        Dim PrintedYet As Boolean = False
        ' Late binding through CreateObject means every Word call below is resolved at run time.
        mobjWord = CreateObject("Word.application") ' Updated 11 Dec 03 to work with Word 2003
        If Not mobjWord Is Nothing Then mobjWord.Visible = True

        ' The document is created from the toolkit.dot template in the application folder.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        ' PrintedYet comes back ByRef from the header routine; True means stop, so the new
        ' document is closed and nothing else is written.
        General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, PrintedYet, CalcRef, mPageTotal, mClientRef, "")
        If PrintedYet = True Then
            mobjDoc.Close()
            Exit Sub
        End If

        Dim mobjsel As Object ' Updated 11 Dec 03
        mobjsel = mobjWord.Selection ' Updated 11 Dec 03

        Dim i As Short
        ' Clearing the tab stops and setting a fixed-pitch font keeps the padded "name = value"
        ' labels aligned.
        mobjsel.Paragraphs(1).tabstops.clearall()
        mobjsel.font.Name = "courier"
        mobjsel.font.SIZE = 10
        mobjsel.typetext(vbCrLf)
        '-----------------------------
        ' SDOF oscillator parameters
        '-----------------------------
        mobjsel.font.Bold = True
        mobjsel.typetext("SDOF oscillator." & vbCrLf)
        mobjsel.font.Bold = False
        mobjsel.typetext("Mass                  (kg) = " & Format(mUserSDOFMass, "0.0") & vbCrLf)
        mobjsel.typetext("Stiffness            (N/m) = " & Format(mUserKe, "0.00") & vbCrLf)
        mobjsel.typetext("Damping                (%) = " & Format(mUserDampingPercent, "0.00") & vbCrLf)
        mobjsel.typetext("Period                 (s) = " & Format(mSDOFperiod, "0.0000") & vbCrLf)
        mobjsel.typetext("Elastic load limit +ve (N) = " & Format(mUserElasticLoadLimitC, "0.0") & vbCrLf)
        mobjsel.typetext("Elastic load limit -ve (N) = " & Format(mUserElasticLoadLimitT, "0.0") & vbCrLf)
        mobjsel.typetext(vbCrLf)

        ' A tab stop at 70 points separates the time and force columns of the load table typed
        ' next.
        mobjsel.Paragraphs.tabstops.Add(position:=70)

        '-----------------------------
        ' Applied loading.
        '-----------------------------
        mobjsel.font.Bold = True
        mobjsel.typetext("Applied loading" & vbCrLf)
        mobjsel.font.Bold = False
        mobjsel.typetext("time (s)" & vbTab & "F(t)  (kN)" & vbCrLf)
        ' As in the printed version, row 0 is skipped and force is shown in kN.
        For i = 1 To UBound(mLoadTimeHistory, 1)
            mobjsel.typetext(mLoadTimeHistory(i, 1) & vbTab)
            mobjsel.typetext((mLoadTimeHistory(i, 2) / 1000) & vbCrLf)
        Next i
        mobjsel.typetext(vbCrLf)
        '-----------------------------
        ' SDOF response.
        '-----------------------------
        mobjsel.font.Bold = True
        mobjsel.typetext("SDOF response." & vbCrLf)
        mobjsel.font.Bold = False
        mobjsel.typetext("Displacements (mm)" & vbCrLf)
        mobjsel.typetext("Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
        mobjsel.typetext("Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)
        mobjsel.typetext("Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000") & vbCrLf)
        mobjsel.typetext(vbCrLf)

        ' Break type 7 is a page break, so the pictures start on a new page.
        mobjsel.InsertBreak(Type:=7)

        ' Each picture is passed through the system clipboard, replacing whatever the user had
        ' copied.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picResults_0.Image)
        mobjsel.pastespecial()
        ' Twenty blank lines push the second picture below the first.
        For i = 1 To 20
            mobjsel.typetext(vbCrLf)
        Next i
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picResults_1.Image)
        mobjsel.pastespecial()

        mobjsel = Nothing ' Updated 11 Dec 03
    End Sub

    ''' <summary>
    ''' Prints one page of the full response table per call; the print handler must call it again
    ''' while HasMorePages is set and keep the same PageCount variable, starting from 0.
    ''' </summary>
    Private Sub PrintSDOFResultTable(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef PageCount As Integer)
        '------------------------------------------------------------------------------
        ' Prints out the SDOF response calcs
        ' 20 Oct 05
        '------------------------------------------------------------------------------
        Dim InchIncrement As Integer = e.MarginBounds.Width / 10
        Dim X1 As Integer = e.MarginBounds.X
        Dim X2 As Single = X1 + InchIncrement
        Dim X3 As Single = X1 + 2 * InchIncrement
        Dim X4 As Single = X1 + 3 * InchIncrement
        Dim X5 As Single = X1 + 4 * InchIncrement
        Dim X6 As Single = X1 + 5 * InchIncrement
        Dim X7 As Single = X1 + 6 * InchIncrement
        Dim X8 As Single = X1 + 7 * InchIncrement
        Dim X9 As Single = X1 + 8 * InchIncrement
        Dim X10 As Single = X1 + 9 * InchIncrement
        Dim X11 As Single = X1 + 10 * InchIncrement

        Dim BodyFont As New Font("Courier New", 8, FontStyle.Regular)
        Dim BoldFont As New Font("Courier New", 8, FontStyle.Bold)
        Dim LineHeight As Single = BodyFont.GetHeight(e.Graphics)
        Dim StartPoint As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim rF As New RectangleF

        Dim sFormat_t As String = "0.0"
        Dim sFormat_F As String = "0.00"
        Dim sFormat_d As String = "0.000"
        Dim sFormat_Tp As String = "0.0000"
        Dim sFormat_Exp As String = "0.000E-00"

        Dim Emin As Integer

        Dim ContentHeight As Single
        ' Only the first page gets the full header and starts at row 0; later pages get the
        ' continuation header and resume at cc.
        If PageCount = 0 Then
            If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
                ContentHeight = 180
            Else
                BodyFont.Dispose()
                BoldFont.Dispose()
                Exit Sub
            End If
            Emin = 0
        Else
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            ContentHeight = 180
            Emin = cc
        End If

        '---------------------------
        ' Beam check
        '---------------------------
        e.Graphics.DrawString("Beam check", BoldFont, Brushes.Black, X1, ContentHeight)
        ContentHeight = ContentHeight + LineHeight
        e.Graphics.DrawString("t", BodyFont, Brushes.Black, X1, ContentHeight)
        e.Graphics.DrawString("F(t)", BodyFont, Brushes.Black, X2, ContentHeight)
        e.Graphics.DrawString("Accel", BodyFont, Brushes.Black, X3, ContentHeight)
        e.Graphics.DrawString("Vel.", BodyFont, Brushes.Black, X4, ContentHeight)
        e.Graphics.DrawString("Disp.", BodyFont, Brushes.Black, X5, ContentHeight)
        e.Graphics.DrawString("Plast.", BodyFont, Brushes.Black, X6, ContentHeight)
        e.Graphics.DrawString("Spring F", BodyFont, Brushes.Black, X7, ContentHeight)
        e.Graphics.DrawString("React 1", BodyFont, Brushes.Black, X8, ContentHeight)
        e.Graphics.DrawString("React 2", BodyFont, Brushes.Black, X9, ContentHeight)
        ContentHeight = ContentHeight + LineHeight

        e.Graphics.DrawString("(s)", BodyFont, Brushes.Black, X1, ContentHeight)
        e.Graphics.DrawString("(kN)", BodyFont, Brushes.Black, X2, ContentHeight)
        e.Graphics.DrawString("(m/s/s)", BodyFont, Brushes.Black, X3, ContentHeight)
        e.Graphics.DrawString("(m/s)", BodyFont, Brushes.Black, X4, ContentHeight)
        e.Graphics.DrawString("(m)", BodyFont, Brushes.Black, X5, ContentHeight)
        e.Graphics.DrawString("(m)", BodyFont, Brushes.Black, X6, ContentHeight)
        e.Graphics.DrawString("(kN)", BodyFont, Brushes.Black, X7, ContentHeight)
        e.Graphics.DrawString("(kN)", BodyFont, Brushes.Black, X8, ContentHeight)
        e.Graphics.DrawString("(kN)", BodyFont, Brushes.Black, X9, ContentHeight)
        ContentHeight = ContentHeight + LineHeight

        Dim nInc As Integer
        ' Columns printed are 1 to 7, 9 and 10 of mResponse; column 8 is left out, and force
        ' columns (2, 7, 9, 10) are divided by 1000 for kN.
        For nInc = Emin To UBound(mResponse, 1)
            e.Graphics.DrawString(Format(mResponse(nInc, 1), "0.0000"), BodyFont, Brushes.Black, X1, ContentHeight)
            ' The "0.000E-00" format shows three decimals in scientific form, e.g. 0.0123 prints
            ' as "1.230E-02".
            e.Graphics.DrawString(Format(mResponse(nInc, 2) / 1000, sFormat_Exp), BodyFont, Brushes.Black, X2, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 3), sFormat_Exp), BodyFont, Brushes.Black, X3, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 4), sFormat_Exp), BodyFont, Brushes.Black, X4, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 5), sFormat_Exp), BodyFont, Brushes.Black, X5, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 6), sFormat_Exp), BodyFont, Brushes.Black, X6, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 7) / 1000, sFormat_Exp), BodyFont, Brushes.Black, X7, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 9) / 1000, sFormat_Exp), BodyFont, Brushes.Black, X8, ContentHeight)
            e.Graphics.DrawString(Format(mResponse(nInc, 10) / 1000, sFormat_Exp), BodyFont, Brushes.Black, X9, ContentHeight)

            ContentHeight = ContentHeight + LineHeight ' Page end check
            ' A page ends once the text reaches 90% of the bottom margin, e.g. 900 when Bottom is
            ' 1000; the last row never starts a new page because no rows would remain.
            If ContentHeight >= 0.9 * e.MarginBounds.Bottom And nInc < UBound(mResponse, 1) Then
                e.HasMorePages = True
                ' Saves the next row and counts the page so the next PrintPage call takes the
                ' continuation branch.
                cc = nInc + 1
                PageCount = PageCount + 1
                BodyFont.Dispose()
                BoldFont.Dispose()
                Exit Sub
            End If
        Next nInc
        BodyFont.Dispose()
        BoldFont.Dispose()
    End Sub

End Class
