' Produces a Word report of the beam check from values already held in form fields. It starts Word
' through late-bound COM automation and opens a new document from the toolkit.dot template in the
' application folder. It then calls PrintCalcSheetHeaderMSWord, which must succeed before anything
' else is written. If it does, the routine types the beam data, response, reactions and shear
' checks through Word's Selection, adds the ductility section when needed, and pastes the two
' response graphs via the clipboard.
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

#Region "Attributes"

#Region "Input data"
    '/General data

    '/Beam data
    '/Plate response data

    '/Blast

    '/Beam response data
    '/Reactions

    '/Shear code checks.

    '/Constants

#End Region

#End Region


#Region "File"

#Region "Print results"


    '/2/ Microsoft Word
    Private Sub PrintBeamCheckResultsWORD()

        Dim strFile As String
        Dim i As Short
        Dim blnErr As Boolean
        Dim strP_versionCalc As String
        Dim strP_userName As String
        Dim strP_date As String

        ' Word is made visible so the user can watch the report being built and keep working with
        ' it afterwards.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If
        ' mobjDoc keeps the new document so that the error path below can close it.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        Call PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, blnErr, strP_versionCalc, strP_userName, strP_date, "")

        ' blnErr is only read after the header call, so the header routine is what reports failure
        ' here; on failure the document is closed before any body text is written.
        If blnErr = True Then
            mobjDoc.Close()
            Exit Sub
        End If

        With mobjWord.Selection
            .font.Name = "arial"
            .font.SIZE = 10
            ' Tab stops at 100 and 220 points give a label column and two value columns for the
            ' pairs typed below.
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=220)
            .typetext(vbCrLf)
            .font.Bold = True
            .typetext("Beam check." & vbCrLf)
            .font.Bold = False

            .typetext(vbCrLf)
            .typetext("Section" & vbTab & mSectionID & vbCrLf)
            .typetext("Plate" & vbTab & Format(mPlateWeff, "0.0") & " x " & CStr(mPlateT) & vbCr)
            .typetext("Span " & vbTab & CStr(mSpan) & vbCrLf)
            .typetext("Supports " & vbTab & mBeamSupports & vbCrLf)
            .typetext("Fy elastic" & vbTab & "= " & Format(mFy, "0.00") & vbTab)
            .typetext("Fy plastic" & vbTab & "= " & Format(mFyStrain, "0.00") & vbCrLf)
            .typetext("Mp elastic" & vbTab & "= " & Format(mMpx_el, "0.0") & vbTab)
            .typetext("Mp plastic" & vbTab & "= " & Format(mMpx_pl, "0.0") & vbCrLf)
            ' Mp used follows the response type: RESP_ELASTIC prints mMpx_el, and any other type
            ' prints mMpx_pl.
            If mResponseType = RESP_ELASTIC Then
                .typetext("Mp used = " & Format(mMpx_el, "0.0") & vbCrLf)
            Else
                .typetext("Mp used = " & Format(mMpx_pl, "0.0") & vbCrLf)
            End If
            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("Beam response." & vbCrLf)
            .font.Bold = False
            If mBlastDirection = BL_UP Then
                .typetext("Blast load is upwards. Some displacement and shear signs change." & vbCrLf)
            End If
            .typetext("Response type      : " & mstrResponseDesc & vbCrLf)
            .typetext("Displacements (mm)" & vbCrLf)
            ' Displacements are multiplied by 1000 for the mm label, so 0.0125 prints as 12.50.
            .typetext("Total displacement" & vbTab & "= " & Format(mAbsMaxDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" static" & vbTab & "= " & Format(mStaticDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (max) " & vbTab & "= " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (min) " & vbTab & "= " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext("Ductility " & Chr(181) & vbTab & "= " & Format(mMuMaximum, "0.00") & vbCrLf)
            ' The span is divided by the displacement in mm. For example, a span of 6000 and a
            ' displacement of 0.0125 give 6000 / 12.5 = 480.00.
            .typetext("Span/displacement" & vbTab & "= " & Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00") & vbCrLf)
            .typetext(vbCrLf)
            ' The tab stops are reset to 100 and 200 points for the three-column Max/Min reaction
            ' table.
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=200)
            .typetext("Reactions, Vr (kN)" & vbTab & "Max" & vbTab & "Min" & vbCrLf)
            ' Reactions are divided by 1000 for kN, so 45600 prints as 45.60. The static rows
            ' repeat one value in both columns because a static reaction has no max and min.
            .typetext("At 1 dynamic :" & vbTab & Format(mMaxDynReaction1 / 1000, "0.00") & vbTab & Format(mMinDynReaction1 / 1000, "0.00") & vbCrLf)
            .typetext("At 1 static  :" & vbTab & Format(mStatReaction1 / 1000, "0.00") & vbTab & Format(mStatReaction1 / 1000, "0.00") & vbCrLf)
            .typetext("At 1 TOTAL   :" & vbTab & Format(mMaxTotReaction1 / 1000, "0.00") & vbTab & Format(mMinTotReaction1 / 1000, "0.00") & vbCrLf)
            .typetext(vbCrLf)

            .typetext("At 2 dynamic :" & vbTab & Format(mMaxDynReaction2 / 1000, "0.00") & vbTab & Format(mMinDynReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 static  :" & vbTab & Format(mStatReaction2 / 1000, "0.00") & vbTab & Format(mStatReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 TOTAL   :" & vbTab & Format(mMaxTotReaction2 / 1000, "0.00") & vbTab & Format(mMinTotReaction2 / 1000, "0.00") & vbCrLf)
            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("Shear code checks (maxima of shears)" & vbCrLf)
            .font.Bold = False
            .typetext(" Code used is ANSI/AISC 360-05, March 2005" & vbCrLf)
            ' Any code string without "LRFD" is reported as ASD.
            If InStr(mBeamCheckCode, "LRFD") > 0 Then
                .typetext(" Method used is LRFD" & vbCrLf)
            Else
                .typetext(" Method used is ASD" & vbCrLf)
            End If
            ' From the labels, mBeamCheckResults row 1 is support 1 and row 2 is support 2; column
            ' 1 is Vc, column 2 is Vr/Vc, and row 1 column 3 is Fy.
            .typetext(" Fy used = " & mBeamCheckResults(1, 3) & vbCrLf)
            If mCCRunAISCBeamCheck.PhiFactorsSetToOne = True Then
                .typetext(" Code factors " & Chr(248) & " and omega are set to 1" & vbCrLf)
            End If
            .typetext(vbCrLf)
            .typetext("At 1.   Vc = " & Format(mBeamCheckResults(1, 1), "0.00") & " (kN)." & "    Vr/Vc = " & Format(mBeamCheckResults(1, 2), "0.00") & vbCrLf)
            .typetext("At 2.   Vc = " & Format(mBeamCheckResults(2, 1), "0.00") & " (kN)." & "    Vr/Vc = " & Format(mBeamCheckResults(2, 2), "0.00") & vbCrLf)
            .typetext(vbCrLf)
            .typetext(vbCrLf)
            .typetext(vbCrLf)
            ' The ductility section is written only when the peak ductility exceeds 1; it writes
            ' into the same Word instance at the current selection.
            If mMuMaximum > 1 Then
                Call mcDuctilityCheck.PrintDuctilityCheckResultsBodyWord(mobjWord)
                .typetext(vbCrLf)
                .typetext(vbCrLf)
            End If
            ' Break type 7 is a Word page break, so the graphs start on a new page.
            .InsertBreak(Type:=7)

            '/Response graph for positive blast 
            My.Computer.Clipboard.Clear()
            ' The clipboard is cleared first so that only this image is pasted; whatever the user
            ' had on the clipboard is lost.
            My.Computer.Clipboard.SetImage(picResults_0.Image)
            .pastespecial()
            ' Twenty blank lines move the insertion point below the first pasted graph before the
            ' second one goes in.
            For i = 1 To 20
                .typetext(vbCrLf)
            Next i

            '/Response graph for negative blast.
            My.Computer.Clipboard.Clear()
            ' The second graph is pasted the same way, from picResults_1.
            My.Computer.Clipboard.SetImage(picResults_1.Image)
            .pastespecial()
        End With
    End Sub
#End Region 'Print results

#End Region 'File


End Class
