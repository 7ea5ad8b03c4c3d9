Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports VB = Microsoft.VisualBasic

Imports SectionProperties_NET
Imports AnalysisModules
Imports UserData_NET
Imports SecureOnCloud_NET

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Module constants, variables and properties"

#End Region

#Region "Menu event handlers"


#End Region

#Region "Printing code"


    ''' <summary>
    ''' Holds the next mResponse row index between PrintPage events, not a page count.
    ''' </summary>
    Private iPageNum As Integer                                                 'Used when printing the tables across more than one page

    Private Sub PrintUserSDOFoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim fnt As Font
        Dim fnt_bold As Font
        Dim fHeight As Single
        Dim point As SizeF
        Dim r1 As New RectangleF

        Dim p As Double                                                         'Left-hand end of table region of the printed page

        'Set character details for table layout
        Dim TwoChrs As Integer
        ' Divides the printable width into ten equal columns p to p9. For example, a margin width
        ' of 650 gives TwoChrs = 65 and p2 = X + 130.
        TwoChrs = CInt(e.MarginBounds.Width / 10)
        p = e.MarginBounds.X
        Dim p1 As Single = p + TwoChrs
        Dim p2 As Single = p + 2 * TwoChrs
        Dim p3 As Single = p + 3 * TwoChrs
        Dim p4 As Single = p + 4 * TwoChrs
        Dim p5 As Single = p + 5 * TwoChrs
        Dim p6 As Single = p + 6 * TwoChrs
        Dim p7 As Single = p + 7 * TwoChrs
        Dim p8 As Single = p + 8 * TwoChrs
        Dim p9 As Single = p + 9 * TwoChrs



        ' A fixed-pitch font keeps the space-padded labels aligned on their "=" signs.
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fnt_bold = New Font("Courier New", 10, FontStyle.Bold)
        fHeight = fnt.GetHeight(e.Graphics)
        point = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim YPos As Single                                                      'Print position on page

        'Produce print header, and initialize pagecount
        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            ' If the header routine returns False, nothing else is drawn on the page.
            fnt.Dispose()
            fnt_bold.Dispose()
            Exit Sub
        Else
            ' Body text starts at Y 180, below the header area.
            YPos = 180
        End If

        'SDOF details
        e.Graphics.DrawString("SDOF oscillator.", fnt_bold, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Mass                  (kg) = " & Format(mUserSDOFMass, "0.0"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Stiffness            (N/m) = " & Format(mUserKe, "0.00"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Damping                (%) = " & Format(mUserDampingPercent, "0.00"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Period                 (s) = " & Format(mSDOFperiod, "0.0000"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Elastic load limit +ve (N) = " & Format(mUserElasticLoadLimitC, "0.0"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Elastic load limit -ve (N) = " & Format(mUserElasticLoadLimitT, "0.0"), fnt, Brushes.Black, p, YPos)

        YPos += 2 * fHeight
        'Applied loading
        e.Graphics.DrawString("Applied loading", fnt_bold, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("time (s)", fnt, Brushes.Black, p, YPos)
        e.Graphics.DrawString("F(t)  (kN)", fnt, Brushes.Black, p2, YPos)
        YPos += fHeight

        For i1 = 1 To UBound(mLoadTimeHistory)
            e.Graphics.DrawString(mLoadTimeHistory(i1, 1), fnt, Brushes.Black, p, YPos)
            ' Forces are held in N and divided by 1000 to print as kN.
            e.Graphics.DrawString(mLoadTimeHistory(i1, 2) / 1000, fnt, Brushes.Black, p2, YPos)
            YPos += fHeight
        Next i1

        YPos += fHeight

        'Dynamic response results
        e.Graphics.DrawString("SDOF response.", fnt_bold, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Displacements (mm)", fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight
        e.Graphics.DrawString("Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000"), fnt, Brushes.Black, p, YPos)
        YPos += fHeight

        'Setup and print force-time history:
        r1.X = p6
        ' Fixed at Y 250 and column p6, so the load chart sits to the right of the text block
        ' rather than below it.
        r1.Y = 250
        r1.Width = 200
        'Tackle changes to printing related to aspect ratio by obtaining the height:width ratio of the image file and then multiplying the given width by it:
        r1.Height = r1.Width * picLoadHistory.Image.Height / picLoadHistory.Image.Width
        e.Graphics.DrawImage(picLoadHistory.Image, r1)

        'Setup and print displacement-time history:
        r1.X = p
        ' The displacement charts go three line heights below the last text line, so their
        ' position depends on the number of load rows.
        r1.Y = YPos + 3 * fHeight
        r1.Width = 300
        'Tackle changes to printing related to aspect ratio by obtaining the height:width ratio of the image file and then multiplying the given width by it:
        r1.Height = r1.Width * picResults_0.Image.Height / picResults_0.Image.Width
        e.Graphics.DrawImage(picResults_0.Image, r1)

        'Setup and print displacement-time history:
        r1.X = p5
        e.Graphics.DrawImage(picResults_1.Image, r1)

        fnt.Dispose()
        fnt_bold.Dispose()

    End Sub
    Private Sub PrintUserSDOFoutputWord()

        Dim bAlreadyPrinted As Boolean = False

        'Create Word (for printing)
        mobjWord = CreateObject("Word.application")

        'Add a new document to Word
        If Not mobjWord Is Nothing Then
            ' The document is left open in a visible Word window for the user to print or save.
            mobjWord.Visible = True
        End If

        ' The template toolkit.dot must be present in the application's directory.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        Dim sUnitsLength As String, sUnitsAxial As String, sUnitsStress As String
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, bAlreadyPrinted, sUnitsLength, sUnitsAxial, sUnitsStress, "")



        ' When the header routine reports the sheet as already printed, the new document is closed
        ' and nothing else is written.
        If bAlreadyPrinted = True Then
            mobjDoc.Close()
            Exit Sub
        End If

        'Refer also to the msword printing code for the original project (and that referred to there)

        With mobjWord.Selection
            'Reset the tabstops
            .Paragraphs(1).tabstops.clearall()

            'Set the cursor style to the required output type
            .font.Name = "courier"
            ' Courier keeps the padded labels aligned, as in the on-screen printout.
            .font.SIZE = 10
            .typetext(vbNewLine)

            'SDOF details
            .font.Bold = True
            .typetext("SDOF oscillator." & vbNewLine)
            .font.Bold = False
            .typetext("Mass                  (kg) = " & Format(mUserSDOFMass, "0.0") & vbNewLine)
            .typetext("Stiffness            (N/m) = " & Format(mUserKe, "0.00") & vbNewLine)
            .typetext("Damping                (%) = " & Format(mUserDampingPercent, "0.00") & vbNewLine)
            .typetext("Period                 (s) = " & Format(mSDOFperiod, "0.0000") & vbNewLine)
            .typetext("Elastic load limit +ve (N) = " & Format(mUserElasticLoadLimitC, "0.0") & vbNewLine)
            .typetext("Elastic load limit -ve (N) = " & Format(mUserElasticLoadLimitT, "0.0") & vbNewLine)

            .typetext(vbNewLine)

            'Applied load
            .Paragraphs.tabstops.Add(position:=70)
            .font.Bold = True
            .typetext("Applied loading" & vbNewLine)
            .font.Bold = False
            .typetext("time (s)" & vbTab & "F(t)  (kN)" & vbNewLine)


            ' The Short counter limits the loop to 32767 rows. A larger upper bound overflows.
            For i As Short = 1 To UBound(mLoadTimeHistory)
                ' Values are written with default number formatting, unlike the fixed formats used
                ' for the summary figures.
                .typetext(mLoadTimeHistory(i, 1) & vbTab)
                .typetext(mLoadTimeHistory(i, 2) / 1000 & vbNewLine)
            Next i


            .typetext(vbNewLine)

            'Dynamic response results
            .font.Bold = True
            .typetext("SDOF response." & vbNewLine)
            .font.Bold = False
            .typetext("Displacements (mm)" & vbNewLine)
            .typetext("Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbNewLine)
            .typetext("Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbNewLine)
            .typetext("Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000") & vbNewLine)

            .typetext(vbNewLine)

            'Print a page break
            .InsertBreak(Type:=7)

            'Now need to print results...

            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_0.Image)
            .pastespecial()
            ' Twenty blank lines separate the two pasted charts.
            For i1 As Short = 1 To 20
                .typetext(vbNewLine)    'This spaces between the two images
            Next i1

            'Rest of results
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_1.Image)
            .pastespecial()

        End With

    End Sub
    ''' <summary>
    ''' Prints one page of the response table per PrintPage event. PageCount 0 selects the full
    ''' header and starts at row 0. The caller must keep the incremented PageCount and call again
    ''' while e.HasMorePages is True.
    ''' </summary>
    Private Sub PrintSDOFResultTable(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef PageCount As Integer)

        'This sub prints the entries in the table 'tblResults'.

        Dim fnt As Font
        Dim fnt_bold As Font
        Dim fHeight As Single
        Dim point As SizeF                                      'Origin for page (would be zero, but for the fact that print margins probably have non-zero values)
        Dim r1 As New RectangleF

        Dim p As Double                                         'Left-hand end of table region of the printed page

        'Get required decimal places for the results, based on the specified section size
        Dim Format_1 As String
        Dim Format_2 As String
        Dim Format_3 As String
        Dim Format_4 As String
        Dim Format_E As String
        Format_1 = "0.0"
        Format_2 = "0.00"
        Format_3 = "0.000"
        Format_4 = "0.0000"
        Format_E = "0.000E-00"

        'Set character details for table layout
        Dim TwoChrs As Integer
        TwoChrs = CInt(e.MarginBounds.Width / 10)
        p = e.MarginBounds.X
        Dim p1 As Single = p + TwoChrs
        Dim p2 As Single = p + 2 * TwoChrs
        Dim p3 As Single = p + 3 * TwoChrs
        Dim p4 As Single = p + 4 * TwoChrs
        Dim p5 As Single = p + 5 * TwoChrs
        Dim p6 As Single = p + 6 * TwoChrs
        Dim p7 As Single = p + 7 * TwoChrs
        Dim p8 As Single = p + 8 * TwoChrs
        Dim p9 As Single = p + 9 * TwoChrs
        Dim p10 As Single = p + 10 * TwoChrs



        fnt = New Font("Courier New", 8, FontStyle.Regular)
        fnt_bold = New Font("Courier New", 8, FontStyle.Bold)
        fHeight = fnt.GetHeight(e.Graphics)
        point = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim YPos As Single                                                      'Print position on page
        Dim StartIndex As Integer                                               'Starting index for printing the table - to allow continuation from a previous page, in case table spans more than one
        'Produce print header, and initialize pagecount
        If PageCount = 0 Then
            If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
                fnt.Dispose()
                fnt_bold.Dispose()
                Exit Sub
            Else
                YPos = 180
                StartIndex = 0
            End If
        Else    'Then need continuation header
            PrintCalcSheetContinuationHeaderNET(e, False)
            YPos = 180
            ' On continuation pages the rows start at the index left in iPageNum by the previous
            ' page.
            StartIndex = iPageNum
        End If


        e.Graphics.DrawString("Beam check", fnt_bold, Brushes.Black, p, YPos)
        YPos += fHeight

        e.Graphics.DrawString("t", fnt, Brushes.Black, p, YPos)
        e.Graphics.DrawString("F(t)", fnt, Brushes.Black, p1, YPos)
        e.Graphics.DrawString("Accel", fnt, Brushes.Black, p2, YPos)
        e.Graphics.DrawString("Vel.", fnt, Brushes.Black, p3, YPos)
        e.Graphics.DrawString("Disp.", fnt, Brushes.Black, p4, YPos)
        e.Graphics.DrawString("Plast.", fnt, Brushes.Black, p5, YPos)
        e.Graphics.DrawString("Spring F", fnt, Brushes.Black, p6, YPos)
        e.Graphics.DrawString("React 1", fnt, Brushes.Black, p7, YPos)
        e.Graphics.DrawString("React 2", fnt, Brushes.Black, p8, YPos)
        YPos += fHeight
        e.Graphics.DrawString("(s)", fnt, Brushes.Black, p, YPos)
        e.Graphics.DrawString("(kN)", fnt, Brushes.Black, p1, YPos)
        e.Graphics.DrawString("(m/s/s)", fnt, Brushes.Black, p2, YPos)
        e.Graphics.DrawString("(m/s)", fnt, Brushes.Black, p3, YPos)
        e.Graphics.DrawString("(m)", fnt, Brushes.Black, p4, YPos)
        e.Graphics.DrawString("(m)", fnt, Brushes.Black, p5, YPos)
        e.Graphics.DrawString("(kN)", fnt, Brushes.Black, p6, YPos)
        e.Graphics.DrawString("(kN)", fnt, Brushes.Black, p7, YPos)
        e.Graphics.DrawString("(kN)", fnt, Brushes.Black, p8, YPos)

        YPos += fHeight

        ' Row 0 of mResponse is printed here. The load history loops start at row 1.
        For i1 = StartIndex To UBound(mResponse)

            e.Graphics.DrawString(Format(mResponse(i1, 1), "0.0000"), fnt, Brushes.Black, p, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 2) / 1000, Format_E), fnt, Brushes.Black, p1, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 3), Format_E), fnt, Brushes.Black, p2, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 4), Format_E), fnt, Brushes.Black, p3, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 5), Format_E), fnt, Brushes.Black, p4, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 6), Format_E), fnt, Brushes.Black, p5, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 7) / 1000, Format_E), fnt, Brushes.Black, p6, YPos)
            ' Column 8 of mResponse is not printed. Columns 9 and 10 fill the two reaction
            ' columns.
            e.Graphics.DrawString(Format(mResponse(i1, 9) / 1000, Format_E), fnt, Brushes.Black, p7, YPos)
            e.Graphics.DrawString(Format(mResponse(i1, 10) / 1000, Format_E), fnt, Brushes.Black, p8, YPos)

            YPos += fHeight

            'Test if insufficient space to print another dimension set
            If YPos >= (0.9 * e.MarginBounds.Bottom) And i1 < UBound(mResponse) Then
                e.HasMorePages = True
                ' iPageNum stores the index of the next response row, not a page number, so the
                ' following PrintPage call resumes one row below the last row printed here.
                iPageNum = i1 + 1                      'Needed to ensure that printing resumes in the right place (printing from the next entry down)
                PageCount += 1
                fnt.Dispose()
                fnt_bold.Dispose()
                Exit Sub
            End If

        Next i1

        fnt.Dispose()
        fnt_bold.Dispose()

    End Sub

#End Region

End Class
