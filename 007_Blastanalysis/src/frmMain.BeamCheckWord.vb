' Writes a beam check report into a new Word document through COM automation. It starts Word and
' creates a document from a template in the application folder. A shared header routine prints the
' calculation sheet heading. The method then types section data, response displacements, support
' reactions and shear code check results taken from the form's fields. If ductility exceeds one,
' another object adds a ductility section, and after a page break two result pictures are pasted
' in through the clipboard. All text goes through the single Word selection, so the order of the
' calls is the order of the document.
Imports SecureOnCloudClient

Imports FB_UserData_class

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ' Declare variables for output data

    ' Word document variables

#Region "Beam check functions"

    Private Sub PrintBeamCheckResultsWORD()

        Dim strSectionID As String, strBeamName As String, strBeamDescription As String, strCrosssectionType As String
        Dim boolCancel As Boolean

        ' CreateObject starts a new Word instance by its ProgID, and the Word members used below
        ' are resolved at run time.
        mobjWord = CreateObject("Word.application")

        If Not mobjWord Is Nothing Then mobjWord.Visible = True
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        ' Print the logo and general project information.
        General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, boolCancel, strSectionID, strBeamName, strCrosssectionType, "")
        ' boolCancel is read after the header routine; when it is set, the new document is closed
        ' and nothing more is printed.
        If boolCancel Then
            mobjDoc.Close()
            Exit Sub
        End If

        With mobjWord.Selection
            ' Print the header for the calculation
            .font.Name = "arial"
            .font.Size = 10

            ' Tab stops are cleared and then set at 100 and 220 points, so that labels and values
            ' line up in columns.
            .Paragraphs(1).tabstops.ClearAll()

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

            ' The moment reported as used follows the response type: the elastic moment for
            ' RESP_ELASTIC, the plastic moment for anything else.
            If mResponseType = RESP_ELASTIC Then
                .typetext("Mp used = " & Format(mMpx_el, "0.0") & vbCrLf)
            Else
                .typetext("Mp used = " & Format(mMpx_pl, "0.0") & vbCrLf)
            End If

            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("Beam response." & vbCrLf)
            .font.Bold = False

            If mBlastDirection = BL_UP Then _
                .typetext("Blast load is upwards. Some displacement and shear signs change." & vbCrLf)

            .typetext("Response type      : " & mstrResponseDesc & vbCrLf)

            .typetext("Displacements (mm)" & vbCrLf)
            ' Displacements are multiplied by 1000 to print millimetres, so 0.0125 prints as
            ' 12.50.
            .typetext("Total displacement" & vbTab & "= " & Format(mAbsMaxDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" static" & vbTab & "= " & Format(mStaticDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (max) " & vbTab & "= " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (min) " & vbTab & "= " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext("Ductility " & Chr(181) & vbTab & "= " & Format(mMuMaximum, "0.00") & vbCrLf)
            ' Span is divided by the displacement in millimetres, so a span of 6000 and a
            ' displacement of 0.0125 give 6000 / 12.5 = 480.00.
            .typetext("Span/displacement" & vbTab & "= " & Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00") & vbCrLf)

            .typetext(vbCrLf)

            ' The tab stops are reset to 100 and 200 for the three-column reaction table.
            .Paragraphs(1).tabstops.ClearAll()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=200)

            .typetext("Reactions, Vr (kN)" & vbTab & "Max" & vbTab & "Min" & vbCrLf)

            ' Reactions are divided by 1000 for kN, so 45300 prints as 45.30.
            .typetext("At 1 dynamic :" & vbTab &
                      Format(mMaxDynReaction1 / 1000, "0.00") & vbTab & Format(mMinDynReaction1 / 1000, "0.00") & vbCrLf)
            ' The static reaction has one value, so it fills both the Max and Min columns.
            .typetext("At 1 static  :" & vbTab &
                      Format(mStatReaction1 / 1000, "0.00") & vbTab & Format(mStatReaction1 / 1000, "0.00") & vbCrLf)
            .typetext("At 1 TOTAL   :" & vbTab &
                      Format(mMaxTotReaction1 / 1000, "0.00") & vbTab & Format(mMinTotReaction1 / 1000, "0.00") & vbCrLf)
            .typetext(vbCrLf)

            .typetext("At 2 dynamic :" & vbTab &
                      Format(mMaxDynReaction2 / 1000, "0.00") & vbTab & Format(mMinDynReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 static  :" & vbTab &
                      Format(mStatReaction2 / 1000, "0.00") & vbTab & Format(mStatReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 TOTAL   :" & vbTab &
                      Format(mMaxTotReaction2 / 1000, "0.00") & vbTab & Format(mMinTotReaction2 / 1000, "0.00") & vbCrLf)
            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("Shear code checks (maxima of shears)" & vbCrLf)
            .font.Bold = False

            .typetext(" Code used is ANSI/AISC 360-05, March 2005" & vbCrLf)
            ' The method is picked by substring: any code text containing "LRFD" prints LRFD, and
            ' everything else prints ASD.
            If InStr(mBeamCheckCode, "LRFD") > 0 Then
                .typetext(" Method used is LRFD" & vbCrLf)
            Else
                .typetext(" Method used is ASD" & vbCrLf)
            End If
            ' mBeamCheckResults is indexed by support (1 or 2); column 1 holds Vc, column 2 holds
            ' Vr/Vc, and entry (1, 3) holds the Fy used.
            .typetext(" Fy used = " & mBeamCheckResults(1, 3) & vbCrLf)
            If mCCRunAISCBeamCheck.PhiFactorsSetToOne Then _
                .typetext(" Code factors " & Chr(248) & " and omega are set to 1" & vbCrLf)

            .typetext(vbCrLf)
            .typetext("At 1.   Vc = " & Format(mBeamCheckResults(1, 1), "0.00") & " (kN)." &
                      "    Vr/Vc = " & Format(mBeamCheckResults(1, 2), "0.00") & vbCrLf)
            .typetext("At 2.   Vc = " & Format(mBeamCheckResults(2, 1), "0.00") & " (kN)." &
                      "    Vr/Vc = " & Format(mBeamCheckResults(2, 2), "0.00") & vbCrLf)
            .typetext(vbCrLf)

            .typetext(vbCrLf)

            ' The ductility section is added only when mMuMaximum exceeds 1, and it is written at
            ' the current selection.
            If mMuMaximum > 1 Then

                ' Print the results to the Word document.
                mcDuctilityCheck.PrintDuctilityCheckResultsBodyWord(mobjWord)
                .typetext(vbCrLf)
                .typetext(vbCrLf)
            End If

            ' Break type 7 is a Word page break, so the pictures start on a new page.
            .InsertBreak(Type:=7)

            ' Move the response pictures to the word file.
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_0.Image)
            .pastespecial()
            ' Twenty empty paragraphs push the second picture below the first.
            For i As Short = 1 To 20
                .typetext(vbCrLf)
            Next i

            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_1.Image)
            .pastespecial()

        End With
    End Sub


#End Region


End Class
