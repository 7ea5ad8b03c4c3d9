' Produces the foundation calculation sheet in two forms. PrintOutputCP2012word builds a Word
' document through late-bound automation, and PrintOutputPileAnalysis draws a page during a
' PrintPage event. Both read results from mResultsObject and raw inputs from the form's text
' boxes. The Word path types each piece of text at the current selection, so the order of the
' calls, including the helper routines, is the order of the document. The print path keeps a
' vertical cursor, ypos, that each line advances by one line height.
Option Explicit On

Imports SecureOnCloudClient.SecuredCloud
Imports UserData_NET



Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
	
	
	Private Sub PrintOutputCP2012word()
		mobjWord = CreateObject("Word.application")

		If Not mobjWord Is Nothing Then
			mobjWord.Visible = True
		End If
		
		' The new document is based on the toolkit.dot template in the application folder, so its
		' styles come from that template.
		mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
		
		Dim strEngineerNamePrint As String
        Dim strProjectNameHeader As String
        Dim strProjectNumberHeader As String
        Dim blnPrintHeader As Boolean
		Dim strHeaderOption As String = ""
		
		' The three header strings are printed as footer lines at the end of the sheet, using
		' whatever values they hold after this call.
		Call General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, blnPrintHeader, strEngineerNamePrint, strProjectNameHeader, strProjectNumberHeader, strHeaderOption)
		
		With mobjWord.selection
			' Tab stops are cleared and then set at 72 and 288 points (1 and 4 inches). Every
			' later line that uses vbTab aligns its second value at the 4-inch stop.
			.Paragraphs(1).tabstops.clearall()
			.font.Name = "arial"
			.font.SIZE = 10
			
			.Paragraphs.tabstops.Add(position:=72)
			.Paragraphs.tabstops.Add(position:=288)
			.typetext("Foundation analysis to CP 2012:1974                                    (version " & mAppVersion & ")" & vbNewLine & vbNewLine)
			
		End With
		
		Call PrintMassesWord()
		
		With mResultsObject
			mobjWord.selection.typetext("Eccentricity ratio of foundation and equipment along foundation sides" & vbNewLine)
			' The stored ratios are fractions, so multiplying by 100 gives a percentage. For
			' example, 0.01234 prints as "1.234 %".
			mobjWord.selection.typetext("Along Lx = " & Format(.EquipmentFoundationOffsetRatioX * 100, "0.000") & " %" & vbTab & "Along Ly = " & Format(.EquipmentFoundationOffsetRatioY * 100, "0.000") & " %" & vbNewLine & vbNewLine)
			
			mobjWord.selection.font.Bold = True
			mobjWord.selection.typetext("Geometry" & vbNewLine)

			mobjWord.selection.font.Bold = False
			mobjWord.selection.typetext("Base Lx = " & .FoundationLx & vbTab & "Ly = " & .FoundationLy & vbNewLine)
			' The named format "scientific" prints mantissa and exponent, for example 1234.5 as
			' 1.23E+03.
			mobjWord.selection.typetext("Ixc = " & Format(.CP2012_Ixc, "scientific") & vbTab & "Iyc = " & Format(.CP2012_Iyc, "scientific") & vbTab & "Izc = " & Format(.CP2012_Izc, "scientific") & vbNewLine)
			mobjWord.selection.typetext("Ix(c)x(c) = " & Format(.CP2012_Ixcxc, "scientific") & vbTab & "Iy(c)y(c) = " & Format(.CP2012_Iycyc, "scientific") & vbNewLine)
			mobjWord.selection.typetext("Ratios, r1 = " & Format(.CP2012_ratioR1, "scientific") & vbTab & "r2 = " & Format(.CP2012_ratioR2, "scientific") & vbNewLine & vbNewLine)
			
			mobjWord.selection.typetext(vbNewLine)

			mobjWord.selection.font.Bold = True
			mobjWord.selection.typetext("Average static soil stress")

			mobjWord.selection.font.Bold = False
			mobjWord.selection.typetext("        P/A = " & Format(.StaticSoilStress, "0.00") & "  (F/L2)" & vbNewLine)

			mobjWord.selection.typetext(vbNewLine)
			mobjWord.selection.font.Bold = True
			mobjWord.selection.typetext("Soil properties  (F/L3)" & vbNewLine)
			mobjWord.selection.font.Bold = False
			' Val reads only the leading number of the text. For example, "12abc" gives 12, and an
			' empty box gives 0, so unusable input prints as 0 rather than failing.
			mobjWord.selection.typetext("Cu = " & Val(txtSoilPropSlab_0.Text) & vbTab & "Cr = " & Val(txtSoilPropSlab_1.Text) & vbNewLine)
			mobjWord.selection.typetext("C" & Chr(248) & " = " & Val(txtSoilPropSlab_2.Text) & vbTab & "Cs = " & Val(txtSoilPropSlab_3.Text) & vbNewLine)
			mobjWord.selection.typetext(vbNewLine)
			
			' These helpers continue typing at the same selection, so their sections land between
			' the soil properties and the footer lines.
			Call PrintDynamicResultsWord()
			Call PrintDataPointsWord()

			
			mobjWord.selection.typetext(vbNewLine)
			mobjWord.selection.typetext(vbNewLine)
			mobjWord.selection.typetext(strEngineerNamePrint & vbNewLine)
			mobjWord.selection.typetext(strProjectNameHeader & vbNewLine)
			mobjWord.selection.typetext(strProjectNumberHeader & vbNewLine)

		End With
		
	End Sub
	
	Private Sub PrintOutputPileAnalysis(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim objFont As Font
		Dim objFontBold As Font
		Dim Point As Single
		Dim objBrush As SolidBrush
		Dim objBlackBrush As SolidBrush
		Dim XInc As Integer
		Dim X1 As Single
		Dim X2 As Single
		Dim X3 As Single
		Dim X4 As Single
		Dim X5 As Single
		Dim X6 As Single
		Dim X7 As Single
		Dim X8 As Single
		Dim X9 As Single
		Dim ypos As Single
		Dim objPen1 As Pen
		Dim xpos As Integer
		Dim strText As String
		Dim TextSize As SizeF
		Dim aDate As Date
		Dim objRedPen As Pen
		Dim printFont As Font
		
		' If the header helper returns False, nothing else is drawn. HasMorePages stays False, so
		' printing stops. Otherwise the body starts at 180, below the header, in the page's
		' default hundredths of an inch.
		If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
			ypos = 180
		Else
			Exit Sub
		End If

		' The margin width is split into ten columns. Assigning to an Integer rounds the result,
		' so a width of 650 gives XInc = 65 and X4 = left margin + 260.
		XInc = e.MarginBounds.Width / 10
		xpos = e.MarginBounds.X
		
		X1 = xpos + XInc
		X2 = xpos + 2 * XInc
		X3 = xpos + 3 * XInc
		X4 = xpos + 4 * XInc
		X5 = xpos + 5 * XInc
		X6 = xpos + 6 * XInc
		X7 = xpos + 7 * XInc
		X8 = xpos + 8 * XInc
		X9 = xpos + 9 * XInc
		
		printFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
		objFontBold = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
		objPen1 = New Pen(Color.Black, 1)
		objRedPen = New Pen(Color.Red, 1)
		objFont = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
		objBrush = New SolidBrush(Color.Red)
		objBlackBrush = New SolidBrush(Color.Black)
		' Point is the line height of the 10-point Courier font. Adding it once moves to the next
		' line, and adding it twice leaves a blank line.
		Point = printFont.GetHeight(e.Graphics)
		TextSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		aDate = Today
		
		e.Graphics.DrawString("Dynamic response of piled foundation.                 (version " & mAppVersion & ")", objFontBold, Brushes.Black, xpos, ypos)
		ypos = ypos + 2 * Point
		
		' The masses section is drawn starting at the current ypos.
		Call PrintMasses(ypos, e)
		
		ypos = ypos + 2 * Point
		
		With mResultsObject
			
			e.Graphics.DrawString("Eccentricity ratio of foundation and equipment CofG to pile group CofG", printFont, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			e.Graphics.DrawString("Along X pile range = " & Format(.EquipmentFoundationOffsetRatioX * 100, "0.000") & " %", printFont, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			e.Graphics.DrawString("Along Y pile range = " & Format(.EquipmentFoundationOffsetRatioY * 100, "0.000") & " %", printFont, Brushes.Black, X4, ypos)
			ypos = ypos + Point
			
			e.Graphics.DrawString("Piles", objFontBold, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			
			e.Graphics.DrawString("Summary of Pile loads", objFontBold, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			
			strText = "Average static load = Foundation+equipment/number of piles = " & Format(.StaticPileLoad, "0.00") & "  (F)"
			e.Graphics.DrawString(strText, printFont, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			
			strText = "Maximum pile load in group = Max. static load + dynamic loads = " & Format(.PileGroup.PileLoadMax, "0.00") & "  (F)"
			e.Graphics.DrawString(strText, printFont, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			
			strText = "Minimum pile load in group = Min. static load - dynamic loads = " & Format(.PileGroup.PileLoadMin, "0.00") & "  (F)"
			e.Graphics.DrawString(strText, printFont, Brushes.Black, xpos, ypos)
			ypos = ypos + 2 * Point

			e.Graphics.DrawString("Pile stiffness properties  (F/L)", objFontBold, Brushes.Black, xpos, ypos)
			ypos = ypos + Point
			
			' Pile stiffness values are printed as the raw text-box text, not parsed with Val as
			' in the Word output.
			e.Graphics.DrawString("K vertical = " & txtPileSoilProps_0.Text, printFont, Brushes.Black, xpos, ypos)
			e.Graphics.DrawString("K horizontal = " & txtPileSoilProps_1.Text, printFont, Brushes.Black, X5, ypos)
			ypos = ypos + Point
			
			e.Graphics.DrawString("Group factor vertical = " & txtPileSoilProps_2.Text, printFont, Brushes.Black, xpos, ypos)
			e.Graphics.DrawString("Group factor horizontal = " & txtPileSoilProps_3.Text, printFont, Brushes.Black, X5, ypos)
			ypos = ypos + Point
			
		End With
		
		' The page count is reset to zero and another page is requested, so the PrintPage event is
		' raised again for the following page.
		mPageCount = 0
		
		e.HasMorePages = True
		
		' Only the fonts, pens and brushes created in this method are disposed. Brushes.Black is a
		' shared system brush and is not disposed.
		printFont.Dispose()
		objFontBold.Dispose()
		objFont.Dispose()
		objPen1.Dispose()
		objRedPen.Dispose()
		objBrush.Dispose()
		objBlackBrush.Dispose()
		
	End Sub
End Class
