' Writes the results of a single-degree-of-freedom blast analysis of a beam into a new Word
' document through late-bound COM automation, after a shared routine prints the calculation-sheet
' header. All text is typed at the Word selection, so headings, tab stops and bold settings take
' effect in the order they are issued and apply to whatever is typed next. The report covers the
' equivalent oscillator, the load history, the displacements, the section, the beam data and the
' support reactions. The two result images from the form then follow on a new page, pasted one
' after the other through the clipboard.
Imports System.math
Imports DCUserData

Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    Private Sub PrintSDOFoutputWORD()
        Dim bNewPage As Boolean, strSignature1, strSignature2, strSignature3 As String
        Dim i As Int16

        'Create a new instance of Microsoft Word 
        mobjWord = CreateObject("Word.application")

        'Make Microsoft Word visible 
        If Not mobjWord Is Nothing Then mobjWord.Visible = True

        ' Create a new document based on our toolkit template in the working folder
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        ' Print out the results header stuff
        General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, bNewPage, strSignature1, strSignature2, strSignature3, "")
        ' When the header routine reports bNewPage, the new document is closed and no results are
        ' written, but the Word instance stays open.
        If bNewPage Then
            mobjDoc.Close()
            Exit Sub
        End If


        ' Selection is the insertion point, and each typetext call inserts text there and moves
        ' past it, so the report is built strictly top to bottom.
        Dim myrange2 = mobjWord.Selection
        myrange2.Paragraphs(1).tabstops.clearall()

        myrange2.font.Name = "courier"
        myrange2.font.SIZE = 10

        myrange2.typetext(vbCrLf)
        myrange2.typetext("Equivalent SDOF oscillator." & vbCrLf & vbCrLf)
        myrange2.font.Bold = False
        myrange2.typetext("Total mass on beam (kg) = " & Format(mMassTotal, "0.0") & vbCrLf)
        myrange2.typetext("Equiv. SDOF mass   (kg) = " & Format(mSDOFmass, "0.0") & vbCrLf)
        myrange2.typetext("Stiffness        (kN/m) = " & Format(mKe / 1000, "0.00") & vbCrLf)
        myrange2.typetext("Period              (s) = " & Format(mSDOFperiod, "0.0000") & vbCrLf)
        myrange2.typetext(vbCrLf)

        ' Word tab positions are in points, so a stop at 70 lines up the time and force columns of
        ' the load table below.
        myrange2.Paragraphs.tabstops.Add(position:=70)

        myrange2.font.Bold = True
        myrange2.typetext("Applied loading" & vbCrLf)
        myrange2.font.Bold = False
        myrange2.typetext("time (s)" & vbTab & "F(t)  (kN)" & vbCrLf)


        ' Rows run from 1 to the upper bound of the first dimension, so row 0 is never printed;
        ' column 1 is time and column 2 is force, divided by 1000 to match the kN heading.
        For i = 1 To UBound(mLoadTimeHistory)
            myrange2.typetext(mLoadTimeHistory(i, 1) & vbTab)
            myrange2.typetext(mLoadTimeHistory(i, 2) / 1000 & vbCrLf)
        Next

        myrange2.typetext(vbCrLf)
        If mBlastDirection = BL_UP Then myrange2.typetext("Blast load is upwards. Some displacement and shear signs change." & vbCrLf)

        myrange2.typetext(vbCrLf)
        myrange2.font.Bold = True
        myrange2.typetext("SDOF response." & vbCrLf)
        myrange2.font.Bold = False
        myrange2.typetext("Displacements (mm)" & vbCrLf)
        ' Displacements are held in metres and multiplied by 1000 for mm, so 0.0125 prints as
        ' "12.50".
        myrange2.typetext("Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
        myrange2.typetext("Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)
        myrange2.typetext("Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000") & vbCrLf)
        myrange2.typetext("Elastic limit +ve          = " & Format(mYieldDisplacementC * 1000, "0.000") & vbCrLf)
        myrange2.typetext("Elastic limit -ve          = " & Format(mYieldDisplacementT * 1000, "0.000") & vbCrLf)
        ' A damping ratio of 0.05 prints as "5.00".
        myrange2.typetext("Damping %                  = " & Format(mDampingRatio * 100, "0.00") & vbCrLf)
        myrange2.typetext(vbCrLf)

        myrange2.typetext("Combined with beam loading." & vbCrLf)
        myrange2.typetext("Displacements (mm)" & vbCrLf)
        myrange2.typetext("Total displacement = " & Format(mAbsMaxDisplacement * 1000, "0.00") & vbCrLf)
        myrange2.typetext(" static        = " & Format(mStaticDisplacement * 1000, "0.00") & vbCrLf)
        myrange2.typetext(" dynamic (max) = " & Format(mMaxDynamicDisplacement * 1000, "0.00") & vbCrLf)
        myrange2.typetext(" dynamic (min) = " & Format(mMinDynamicDisplacement * 1000, "0.00") & vbCrLf)

        myrange2.typetext("Ductility       " & Chr(181) & "  = " & Format(mMuMaximum, "0.00") & vbCrLf)
        myrange2.typetext(vbCrLf)
        ' The displacement is converted to mm before dividing, so a span of 6000 with a maximum
        ' displacement of 0.012 gives 6000 / 12 = 500.00.
        myrange2.typetext("Span/displacement  = " & Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00") & vbCrLf)
        myrange2.typetext(vbCrLf)

        ' Clearing the stops before adding one at 200 points stops the earlier 70-point stop from
        ' splitting the two-column section lines.
        myrange2.Paragraphs(1).tabstops.clearall()

        myrange2.Paragraphs.tabstops.Add(position:=200)


        myrange2.font.Bold = True
        myrange2.typetext("Section data." & vbCrLf)
        myrange2.font.Bold = False
        myrange2.typetext("Section   : " & mSectionID & vbCrLf)
        myrange2.typetext("Depth = " & mS.Depth & vbTab & "Web thickness = " & mS.tweb & vbCrLf)
        myrange2.typetext("Flange B = " & mS.Bflange & vbTab & "Flange T = " & mS.Tflange & vbCrLf)
        myrange2.typetext("Plate     : " & Format(mPlateWeff, "0.0") & " x " & mPlateT & vbCrLf)
        ' The "00.00e+00" pattern prints the large second-moment and modulus values in scientific
        ' notation.
        myrange2.typetext("Ix (mm4)  = " & Format(mIx, "00.00e+00") & vbTab)
        myrange2.typetext("Sx (mm3)  = " & Format(mSx, "00.00e+00") & vbCrLf)
        myrange2.typetext("Fy elastic = " & Format(mFy, "0.00") & vbTab)
        myrange2.typetext("Fy plastic   = " & Format(mFyStrain, "0.00") & vbCrLf)
        myrange2.typetext("Mp elastic = " & Format(mMpx_el, "0.0") & vbTab)
        myrange2.typetext("Mp plastic   = " & Format(mMpx_pl, "0.0") & vbCrLf)
        ' A response type of 1 reports the elastic plastic moment as the one used, and any other
        ' value reports the plastic one.
        If mResponseType = 1 Then
            myrange2.typetext("Mp used = " & Format(mMpx_el, "0.0") & vbCrLf)
        Else
            myrange2.typetext("Mp used = " & Format(mMpx_pl, "0.0") & vbCrLf)
        End If

        myrange2.typetext(vbCrLf)

        myrange2.font.Bold = True
        myrange2.typetext("Beam response." & vbCrLf)
        myrange2.font.Bold = False
        myrange2.typetext("Static load  (kN) = " & Format(mWstatic / 1000, "0.00") & vbCrLf)
        myrange2.typetext("Static loading     : " & mBeamMass & vbCrLf)
        myrange2.typetext("Blast loading      : " & mBeamLoading & vbCrLf)
        myrange2.typetext("Blast direction    : " & mBlastDirection & vbCrLf)
        myrange2.typetext("Response           : " & mstrResponseDesc & vbCrLf)
        myrange2.typetext("Supports           : " & mBeamSupports & vbCrLf)
        myrange2.typetext("Span               : " & mSpan & vbCrLf)

        myrange2.typetext(vbCrLf)

        myrange2.Paragraphs(1).tabstops.clearall()

        ' Two stops, at 100 and 200 points, give the three columns of label, Max and Min.
        myrange2.Paragraphs.tabstops.Add(position:=100)
        myrange2.Paragraphs.tabstops.Add(position:=200)
        myrange2.typetext("Reactions (kN)" & vbTab & "Max" & vbTab & "Min" & vbCrLf)
        myrange2.typetext("At 1 dynamic :" & vbTab & Format(mMaxDynReaction1 / 1000, "0.00") & vbTab & Format(mMinDynReaction1 / 1000, "0.00") & vbCrLf)
        ' The static reaction does not change with time, so the same value fills both the Max and
        ' Min columns.
        myrange2.typetext("At 1 static  :" & vbTab & Format(mStatReaction1 / 1000, "0.00") & vbTab & Format(mStatReaction1 / 1000, "0.00") & vbCrLf)
        myrange2.typetext("At 1 TOTAL   :" & vbTab & Format(mMaxTotReaction1 / 1000, "0.00") & vbTab & Format(mMinTotReaction1 / 1000, "0.00") & vbCrLf)
        myrange2.typetext(vbCrLf)
        myrange2.typetext("At 2 dynamic :" & vbTab & Format(mMaxDynReaction2 / 1000, "0.00") & vbTab & Format(mMinDynReaction2 / 1000, "0.00") & vbCrLf)
        myrange2.typetext("At 2 static  :" & vbTab & Format(mStatReaction2 / 1000, "0.00") & vbTab & Format(mStatReaction2 / 1000, "0.00") & vbCrLf)
        myrange2.typetext("At 2 TOTAL   :" & vbTab & Format(mMaxTotReaction2 / 1000, "0.00") & vbTab & Format(mMinTotReaction2 / 1000, "0.00") & vbCrLf)

        ' Break type 7 is a page break, so the result images start on a fresh page.
        myrange2.InsertBreak(Type:=7)

        ' The clipboard holds one image at a time, so each picture is placed on it just before its
        ' own paste.
        With My.Computer.Clipboard
            .Clear()
            .SetImage(Me.picResults_0.Image)
        End With

        myrange2.pastespecial()

        ' Twenty blank lines separate the first pasted picture from the second.
        For i = 1 To 20
            myrange2.typetext(vbCrLf)
        Next

        With My.Computer.Clipboard
            .Clear()
            .SetImage(Me.picResults_1.Image)
        End With

        myrange2.pastespecial()

        ' The reference to the selection is dropped once typing is finished; the document and Word
        ' are left open for the user.
        myrange2 = Nothing

    End Sub

End Class
