' Writes a report of an equivalent single-degree-of-freedom blast calculation into a new Microsoft
' Word document, driving Word late-bound through CreateObject, which is why Option Strict is off.
' A document is created from the toolkit.dot template in the application folder, and a shared
' General1 routine writes the calculation-sheet header and sets fOK. When fOK comes back True, the
' document is closed and nothing else is written. Otherwise all text is typed at the Word
' selection from values held in form fields. The report ends with a page break and the two result
' pictures, pasted through the clipboard.
Option Strict Off
Option Explicit On

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub PrintSDOFoutputWORD()

        Dim Company As String
        Dim Project As String
        Dim Heading As String
        Dim fOK As Boolean

        mobjWord = CreateObject("Word.application")

        If Not (mobjWord Is Nothing) Then
            mobjWord.Visible = True
        End If

        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        Call General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, fOK, Company, Project, Heading, "")

        If fOK Then
            mobjDoc.Close()
            Exit Sub
        End If

        Dim i As Short

        With mobjWord.Selection
            ' Clears the tab stops inherited from the template or header so the columns below use
            ' only the stops set in this routine.
            .Paragraphs(1).tabstops.clearall()

            ' A fixed-width font keeps the space-padded labels and their "=" signs lined up in a
            ' column.
            .font.Name = "courier"
            .font.SIZE = 10

            .typetext(vbCrLf)

            .typetext("Equivalent SDOF oscillator." & vbCrLf & vbCrLf)

            .font.Bold = False
            .typetext("Total mass on beam (kg) = " & Format$(mMassTotal, "0.0") & vbCrLf)
            .typetext("Equiv. SDOF mass   (kg) = " & Format$(mSDOFmass, "0.0") & vbCrLf)

            ' Dividing by 1000 turns the stiffness into kN/m, so 25000 prints as "25.00".
            .typetext("Stiffness        (kN/m) = " & Format$(mKe / 1000, "0.00") & vbCrLf)
            .typetext("Period              (s) = " & Format$(mSDOFperiod, "0.0000") & vbCrLf)
            .typetext(vbCrLf)

            ' Word measures tab positions in points, so this stop sits 70 points in and separates
            ' the time column from the force column.
            .Paragraphs.tabstops.Add(position:=70)

            .font.Bold = True
            .typetext("Applied loading" & vbCrLf)
            .font.Bold = False
            .typetext("time (s)" & vbTab & "F(t)  (kN)" & vbCrLf)
            ' Rows run from 1 to the upper bound of the first dimension, so row 0 is never
            ' printed; column 1 holds time and column 2 force. Values are typed with default
            ' conversion rather than Format$, so their decimal places vary.
            For i = 1 To UBound(mLoadTimeHistory, 1)
                .typetext(mLoadTimeHistory(i, 1) & vbTab)
                .typetext(mLoadTimeHistory(i, 2) / 1000 & vbCrLf)
            Next i
            .typetext(vbCrLf)
            ' The note appears only when the direction equals BL_UP, warning that the signs
            ' printed below follow that direction.
            If mBlastDirection = BL_UP Then
                .typetext("Blast load is upwards. Some displacement and shear signs change." & vbCrLf)
            End If
            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("SDOF response." & vbCrLf)

            .font.Bold = False
            .typetext("Displacements (mm)" & vbCrLf)
            ' Displacements are multiplied by 1000 to print in mm, so 0.0125 prints as "12.50".
            .typetext("Maximum (+ve) disp.        = " & Format$(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext("Min (after max. +ve) disp. = " & Format$(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext("Max. plastic disp.         = " & Format$(mPlasticDisplacement * 1000, "0.000") & vbCrLf)
            .typetext("Elastic limit +ve          = " & Format$(mYieldDisplacementC * 1000, "0.000") & vbCrLf)
            .typetext("Elastic limit -ve          = " & Format$(mYieldDisplacementT * 1000, "0.000") & vbCrLf)
            .typetext("Damping %                  = " & Format$(mDampingRatio * 100, "0.00") & vbCrLf)
            .typetext(vbCrLf)
            .typetext("Combined with beam loading." & vbCrLf)
            .typetext("Displacements (mm)" & vbCrLf)
            .typetext("Total displacement = " & Format$(mAbsMaxDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" static        = " & Format$(mStaticDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (max) = " & Format$(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
            .typetext(" dynamic (min) = " & Format$(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)

            ' Chr(181) is the µ sign used as the ductility symbol.
            .typetext("Ductility       " & Chr(181) & "  = " & Format$(mMuMaximum, "0.00") & vbCrLf)
            .typetext(vbCrLf)
            ' Divides the span by the total displacement in mm; a span of 6000 with a displacement
            ' of 0.02 gives 6000 / 20 = "300.00".
            .typetext("Span/displacement  = " & Format$(mSpan / (mAbsMaxDisplacement * 1000), "0.00") & vbCrLf)
            .typetext(vbCrLf)
            ' Resets the tab stops and sets a single stop at 200 points, which places the second
            ' item of each section-data pair.
            .Paragraphs(1).tabstops.clearall()


            .Paragraphs.tabstops.Add(position:=200)


            .font.Bold = True
            .typetext("Section data." & vbCrLf)
            .font.Bold = False

            .typetext("Section   : " & mSectionID & vbCrLf)

            .typetext("Depth = " & mS.Depth & vbTab & "Web thickness = " & mS.tweb & vbCrLf)
            .typetext("Flange B = " & mS.Bflange & vbTab & "Flange T = " & mS.Tflange & vbCrLf)

            .typetext("Plate     : " & Format$(mPlateWeff, "0.0") & " x " & mPlateT & vbCrLf)

            ' The "00.00e+00" format prints the large section properties in scientific notation.
            .typetext("Ix (mm4)  = " & Format$(mIx, "00.00e+00") & vbTab)
            .typetext("Sx (mm3)  = " & Format$(mSx, "00.00e+00") & vbCrLf)

            .typetext("Fy elastic = " & Format$(mFy, "0.00") & vbTab)
            .typetext("Fy plastic   = " & Format$(mFyStrain, "0.00") & vbCrLf)
            .typetext("Mp elastic = " & Format$(mMpx_el, "0.0") & vbTab)
            .typetext("Mp plastic   = " & Format$(mMpx_pl, "0.0") & vbCrLf)
            ' Elastic Mp is reported as the value used only for RESP_ELASTIC; every other response
            ' type reports the plastic value.
            If mResponseType = RESP_ELASTIC Then
                .typetext("Mp used = " & Format$(mMpx_el, "0.0") & vbCrLf)
            Else
                .typetext("Mp used = " & Format$(mMpx_pl, "0.0") & vbCrLf)
            End If

            .typetext(vbCrLf)

            .font.Bold = True
            .typetext("Beam response." & vbCrLf)

            .font.Bold = False
            .typetext("Static load  (kN) = " & Format$(mWstatic / 1000, "0.00") & vbCrLf)

            .typetext("Static loading     : " & mBeamMass & vbCrLf)
            .typetext("Blast loading      : " & mBeamLoading & vbCrLf)
            .typetext("Blast direction    : " & mBlastDirection & vbCrLf)
            .typetext("Response           : " & mstrResponseDesc & vbCrLf)
            .typetext("Supports           : " & mBeamSupports & vbCrLf)
            .typetext("Span               : " & mSpan & vbCrLf)
            .typetext(vbCrLf)

            .Paragraphs(1).tabstops.clearall()

            ' Stops at 100 and 200 points line up the Max and Min columns of the reaction table.
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=200)
            .typetext("Reactions (kN)" & vbTab & "Max" & vbTab & "Min" & vbCrLf)
            .typetext("At 1 dynamic :" & vbTab & Format$(mMaxDynReaction1 / 1000, "0.00") & vbTab & Format$(mMinDynReaction1 / 1000, "0.00") & vbCrLf)
            ' The static reaction has one value, so it is printed in both the Max and Min columns.
            .typetext("At 1 static  :" & vbTab & Format$(mStatReaction1 / 1000, "0.00") & vbTab & Format$(mStatReaction1 / 1000, "0.00") & vbCrLf)
            .typetext("At 1 TOTAL   :" & vbTab & Format$(mMaxTotReaction1 / 1000, "0.00") & vbTab & Format$(mMinTotReaction1 / 1000, "0.00") & vbCrLf)

            .typetext(vbCrLf)
            .typetext("At 2 dynamic :" & vbTab & Format$(mMaxDynReaction2 / 1000, "0.00") & vbTab & Format$(mMinDynReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 static  :" & vbTab & Format$(mStatReaction2 / 1000, "0.00") & vbTab & Format$(mStatReaction2 / 1000, "0.00") & vbCrLf)
            .typetext("At 2 TOTAL   :" & vbTab & Format$(mMaxTotReaction2 / 1000, "0.00") & vbTab & Format$(mMinTotReaction2 / 1000, "0.00") & vbCrLf)
            ' Type 7 is a Word page break, so the pictures start on a new page.
            .InsertBreak(Type:=7)
            ' Each picture goes to the document by clearing the clipboard, loading the image and
            ' pasting it at the selection. The 20 blank lines typed after the first picture keep
            ' the second one below it.
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_0.Image)
            .pastespecial()
            For i = 1 To 20
                .typetext(vbCrLf)
            Next i

            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(picResults_1.Image)
            .pastespecial() 'paste it
        End With

    End Sub

End Class
