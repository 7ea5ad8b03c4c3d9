' Builds a landscape Word report of the single-degree-of-freedom response history held in the
' form's mResponse array, driving Word through late-bound automation. It starts Word, creates a
' document from the toolkit.dot template in the application folder, and lets
' PrintCalcSheetHeaderMSWord write the calculation-sheet header first. It then types a two-line
' column heading and one tab-separated row per time step. mobjWord and mobjDoc are form fields
' that keep the Word session and document after the method returns.
Imports Blast_analysis.General1, Blast_analysis.PerformCalcs, Blast_analysis.CellFormat
Imports Blast_analysis.Utilities, Blast_analysis.TextFiles

Partial Public Class frmMain_117
    Inherits Form


#Region "Variables"
#End Region

#Region "Methods"
    Private Sub PrintSDOFResultTableWord()

        Dim pagesetup As Object
        Dim tmpSelection As Object
        Dim i As Short
        Dim tabstop As Short
        Dim format1 As String
        Dim format2 As String
        Dim format3 As String
        Dim format4 As String
        Dim format5 As String

        mobjWord = CreateObject("Word.application")

        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If
        ' The template path is built from the executable's folder, so toolkit.dot must sit beside
        ' the program.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        Dim retVal As Boolean, linesPerPage As String = "", charsPerLine As String = "", linesMargins As String = ""

        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, retVal, linesPerPage, charsPerLine, linesMargins, "")

        ' A True retVal after the header call stops the report: the new document is closed, but
        ' the Word window opened above stays open.
        If retVal = True Then
            mobjDoc.Close()
            Exit Sub
        End If

        ' Tab stops fall every 80 points from the left margin: 80, 160, … 640, giving eight stops
        ' for nine columns.
        tabstop = 0
        Dim space As Short = 80
        format1 = "0.0"
        format2 = "0.00"
        format3 = "0.000"
        format4 = "0.0000"
        format5 = "0.000E-00"

        pagesetup = mobjWord.ActiveDocument.PageSetup
        pagesetup.orientation = 1 'landscape
        pagesetup = Nothing

        tmpSelection = mobjWord.Selection
        tmpSelection.Paragraphs(1).tabstops.clearall()
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (1 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (2 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (3 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (4 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (5 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (6 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (7 * space))
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (8 * space))

        ' A monospaced font keeps the fixed-width numbers aligned under their headings.
        tmpSelection.font.Name = "courier"
        tmpSelection.font.SIZE = 10
        tmpSelection.typetext(vbCrLf)
        ' Each of the nine headings is followed by a tab except the last, which ends the line. The
        ' unit line below uses the same layout.
        tmpSelection.typetext("t" & vbTab)
        tmpSelection.typetext("F(t)" & vbTab)

        tmpSelection.typetext("Accel" & vbTab)
        tmpSelection.typetext("Vel." & vbTab)
        tmpSelection.typetext("Disp." & vbTab)
        tmpSelection.typetext("Plast." & vbTab)
        tmpSelection.typetext("Spring F" & vbTab)
        tmpSelection.typetext("React 1" & vbTab)
        tmpSelection.typetext("React 2" & vbCrLf)

        tmpSelection.typetext("(s)" & vbTab)
        tmpSelection.typetext("(kN)" & vbTab)
        tmpSelection.typetext("(m/s/s)" & vbTab)
        tmpSelection.typetext("(m/s)" & vbTab)
        tmpSelection.typetext("(m)" & vbTab)
        tmpSelection.typetext("(m)" & vbTab)
        tmpSelection.typetext("(kN)" & vbTab)
        tmpSelection.typetext("(kN)" & vbTab)
        tmpSelection.typetext("(kN)" & vbCrLf)


        'reset TABSTOP back to normal
        tmpSelection.Paragraphs(1).tabstops.clearall()
        ' Data rows use stops 2 points left of the heading stops (78, 158, … 638).
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (1 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (2 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (3 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (4 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (5 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (6 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (7 * space) - 2)
        tmpSelection.Paragraphs.tabstops.Add(position:=tabstop + (8 * space) - 2)

        ' Each row of mResponse becomes one line. Column 8 is not printed. Columns 2, 7, 9 and 10
        ' are divided by 1000 to match the kN headings. For example, 12500 becomes 1.250E01 in the
        ' scientific format, while time in column 1 is fixed to four decimals.
        For i = 0 To UBound(mResponse)
            tmpSelection.typetext(Format(mResponse(i, 1), "0.0000") & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 2) / 1000, format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 3), format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 4), format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 5), format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 6), format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 7) / 1000, format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 9) / 1000, format5) & vbTab)
            tmpSelection.typetext(Format(mResponse(i, 10) / 1000, format5) & vbCrLf)
        Next
        ' Releases the local reference. The document itself stays open in Word for the user.
        tmpSelection = Nothing

    End Sub
#End Region

End Class
