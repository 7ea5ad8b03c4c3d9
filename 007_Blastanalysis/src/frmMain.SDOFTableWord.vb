' Writes the response history held in mResponse into a new Word document, built from the
' toolkit.dot template beside the executable, as a tab-aligned text table.
' PrintCalcSheetHeaderMSWord writes the header first, and the table follows only if that call
' leaves ThreeResults False. The page is set to landscape, then two heading rows and one row per
' response step are typed at the current selection.
Option Strict Off
Option Explicit On

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub PrintSDOFResultTableWord()
		
		Dim ThreeResults As Boolean
		Dim LineTop As String
		Dim LineMiddle As String
		Dim LineBottom As String
		
		' Word is reached through late binding, so every Word member below is resolved only at run
		' time.
		mobjWord = CreateObject("Word.application")
		If mobjWord Is Nothing = False Then
			mobjWord.Visible = True
		End If
		mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
		
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, ThreeResults, LineTop, LineMiddle, LineBottom, "")
		' ThreeResults starts False and stays False unless the header call sets it. When it is
		' True, the document is closed without writing the table.
		If ThreeResults Then
			mobjDoc.Close()
			Exit Sub
		End If
		'---------------------------------------------------------------
		' Set up tabs in Word document and output the data
		'---------------------------------------------------------------
		Dim cnt As Short
		Dim TAB_CHARACTER_WIDTH As Short
		Dim t As Short
		
		Dim FormatNoDecPlaces0 As String
		Dim FormatNoDecPlaces2 As String
		Dim FormatNoDecPlaces3 As String
		Dim FormatNoDecPlaces4 As String
		Dim FormatNoDecPlaces5 As String
		
		TAB_CHARACTER_WIDTH = 0
		' Tab positions are in points, so the stops fall at 80, 160, up to 640, one for each
		' boundary between the nine columns.
		cnt = 80
		FormatNoDecPlaces0 = "0.0"
		FormatNoDecPlaces2 = "0.00"
		FormatNoDecPlaces3 = "0.000"
		FormatNoDecPlaces4 = "0.0000"
		FormatNoDecPlaces5 = "0.000E-00"
		
		mobjWord.ActiveDocument.PageSetup.orientation = 1 'Landscape
		
		'set up the tabstops
		With mobjWord.Selection
			.Paragraphs(1).tabstops.clearall()
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (1 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (2 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (3 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (4 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (5 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (6 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (7 * cnt))
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (8 * cnt))
			.font.Name = "courier"
			.font.SIZE = 10
			
			.typetext(vbCrLf)
			.typetext("t" & vbTab)
			.typetext("F(t)" & vbTab)
			.typetext("Accel" & vbTab)
			.typetext("Vel." & vbTab)
			.typetext("Disp." & vbTab)
			.typetext("Plast." & vbTab)
			.typetext("Spring F" & vbTab)
			.typetext("React 1" & vbTab)
			.typetext("React 2" & vbCrLf)
			
			.typetext("(s)" & vbTab)
			.typetext("(kN)" & vbTab)
			.typetext("(m/s/s)" & vbTab)
			.typetext("(m/s)" & vbTab)
			.typetext("(m)" & vbTab)
			.typetext("(m)" & vbTab)
			.typetext("(kN)" & vbTab)
			.typetext("(kN)" & vbTab)
			.typetext("(kN)" & vbCrLf)
			
			' Reset tabstops
			.Paragraphs(1).tabstops.clearall()
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (1 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (2 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (3 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (4 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (5 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (6 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (7 * cnt) - 2)
			.Paragraphs.tabstops.Add(position:=TAB_CHARACTER_WIDTH + (8 * cnt) - 2)
			
			' Row 0 is printed as well. Column 8 is never written, so the table shows columns 1 to
			' 7, 9 and 10.
			For t = 0 To UBound(mResponse, 1)
				.typetext(Format(mResponse(t, 1), "0.0000") & vbTab)
				' Force values are divided by 1000 to match the kN headings. For example, 12500
				' becomes 12.5 and prints as 1.250E01, because the E- format shows a sign only on
				' negative exponents.
				.typetext(Format(mResponse(t, 2) / 1000, FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 3), FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 4), FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 5), FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 6), FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 7) / 1000, FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 9) / 1000, FormatNoDecPlaces5) & vbTab)
				.typetext(Format(mResponse(t, 10) / 1000, FormatNoDecPlaces5) & vbCrLf)
			Next t
			
		End With
		
	End Sub
End Class
