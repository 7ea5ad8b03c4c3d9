' Writes the piled-foundation dynamic analysis report into a new Word document, using late-bound
' COM automation, which Option Strict Off permits. PrintOutputPileAnalysisWord starts Word and
' opens a document from the toolkit.dot template in the application folder. It writes the
' calc-sheet header, then types each section at the Word selection in report order, calling the
' other print routines between its own blocks. Its values come from the shared mResultsObject,
' except the stiffness figures, which are read from form text boxes.
Option Strict Off
Option Explicit On

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub PrintOutputPileAnalysisWord()
        Dim TechnicalReviewedBy, CheckedBy, PreparedBy As String
        Dim UnitsIndexing As Boolean


        ' CreateObject starts a separate Word instance, and every later member call on it is bound
        ' at run time.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If
        'open foundation template
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        'print calc sheet header
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, UnitsIndexing, TechnicalReviewedBy, CheckedBy, PreparedBy, "")

        Dim mobjSelection As Object
        mobjSelection = mobjWord.selection
        ' Clearing the inherited tab stops first makes the two stops added below (72 and 288
        ' points, one and four inches) the only columns for the tabbed lines.
        mobjSelection.Paragraphs(1).tabstops.clearall()

        mobjSelection.font.Name = "arial"
        mobjSelection.font.SIZE = 10
        mobjSelection.Paragraphs.tabstops.Add(position:=72)
        mobjSelection.Paragraphs.tabstops.Add(position:=288)

        mobjSelection.typetext("Dynamic response of piled foundation                                          (version " & mAppVersion & ")" & vbCrLf & vbCrLf)
        ' Later text is typed through mobjWord.selection, the same insertion point, so this local
        ' reference is no longer needed.
        mobjSelection = Nothing
        With mResultsObject
            'print masses
            Call PrintMassesWord()
            'Equipment foundation offset
            mobjWord.selection.typetext("Eccentricity ratio of foundation and equipment CofG to pile group CofG" & vbCrLf)
            ' The ratios are stored as fractions and scaled to percent, so 0.0125 prints as "1.250
            ' %".
            mobjWord.selection.typetext("Along X pile range = " & Format(.EquipmentFoundationOffsetRatioX * 100, "0.000") & " %" & vbTab & "Along Y pile range = " & Format(.EquipmentFoundationOffsetRatioY * 100, "0.000") & " %" & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'puts pile properties under Properties Word
            mobjWord.selection.font.Bold = True
            ' Each heading turns bold on and then off again, so the lines that follow print in
            ' normal weight.
            mobjWord.selection.typetext("Piles" & vbCrLf)
            mobjWord.selection.font.Bold = False
            Call PrintPileGroupPropertiesWord(.PileGroup.PileObjectCollection)
            'puts total analysis results Word
            mobjWord.selection.font.Bold = True
            mobjWord.selection.typetext("Summary of Pile loads" & vbCrLf)
            mobjWord.selection.font.Bold = False
            'puts summary of new pile loads in Word
            mobjWord.selection.typetext("Average static load = (Foundation+equipment)/number of piles = " & Format(.StaticPileLoad, "0.00") & "  (F)" & vbCrLf)
            mobjWord.selection.typetext("Maximum pile load in group = Max. static load + dynamic loads = " & Format(.PileGroup.PileLoadMax, "0.00") & "  (F)" & vbCrLf)
            mobjWord.selection.typetext("Minimum pile load in group = Min. static load - dynamic loads = " & Format(.PileGroup.PileLoadMin, "0.00") & "  (F)" & vbCrLf)

            mobjWord.selection.typetext(vbCrLf)
            'pile stiffness and group factors to word file
            mobjWord.selection.font.Bold = True
            mobjWord.selection.typetext("Pile stiffness properties  (F/L)" & vbCrLf)
            mobjWord.selection.font.Bold = False
            ' Val reads the leading number from the text box and returns 0 for non-numeric text;
            ' "2500 kN/m" prints as 2500.
            mobjWord.selection.typetext("K vertical = " & Val(txtPileSoilProps_0.Text) & vbTab & vbTab & "K horizontal = " & Val(txtPileSoilProps_1.Text) & vbCrLf)
            mobjWord.selection.typetext("Group factor vertical = " & Val(txtPileSoilProps_2.Text) & vbTab & vbTab & "Group factor horizontal = " & Val(txtPileSoilProps_3.Text) & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'show dynamic results, i.e., Eigenvalues and acceleration
            Call PrintDynamicResultsWord()
            'show results at data points
            Call PrintDataPointsWord()
            'addspace for signatures
            mobjWord.selection.typetext(vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'signatures box
            mobjWord.selection.typetext(TechnicalReviewedBy & vbCrLf)
            mobjWord.selection.typetext(CheckedBy & vbCrLf)
            mobjWord.selection.typetext(PreparedBy & vbCrLf)
        End With
    End Sub
End Class
