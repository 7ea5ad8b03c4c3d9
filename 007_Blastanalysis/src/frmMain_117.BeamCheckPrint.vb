' Prints the beam check results page for the blast analysis of a beam. It draws a sheet header
' first, then the section and plate data, the beam response, displacements, support reactions and
' the AISC shear check, and can add a ductility section at the end. Every value comes from form
' fields that this method reads but never sets, so the page shows whatever the last analysis and
' beam check stored in them. Layout is one running vertical position, moved down one font line
' height after each printed row.
Imports System.Drawing.Printing
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    'Shear checks

    Private Sub PrintBeamCheckResults(ByVal e As PrintPageEventArgs)

        Dim fntTitle As Font
        Dim fntRow As Font
        Dim fLineHeight As Single
        Dim rectF As RectangleF
        Dim sizeF As SizeF
        Dim intLeftM As Integer 'Left margin
        Dim intColInc As Integer 'Width of one column
        ' Running Y position in page units; every DrawString uses it, and it only ever grows down
        ' the page.
        Dim intMoveDown As Single

        Dim intCol2 As Single
        Dim intCol3 As Single
        Dim intCol4 As Single
        Dim intCol5 As Single
        Dim intCol6 As Single
        Dim intCol7 As Single
        Dim intCol8 As Single
        Dim intCol9 As Single
        Dim intCol10 As Single

        ' If the header call returns False the method leaves before any font is created, so no
        ' page body is drawn and nothing needs disposing. On success the body starts at Y = 180,
        ' below the header.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            intMoveDown = 180
        Else
            Exit Sub
        End If

        ' The printable width is split into ten equal columns, and CInt rounds the width. For
        ' example, a width of 650 with X = 100 gives 65 per column, so intCol3 = 230 and intCol5 =
        ' 360.
        intColInc = CInt(e.MarginBounds.Width / 10)
        intLeftM = e.MarginBounds.X
        intCol2 = intLeftM + intColInc
        intCol3 = intLeftM + 2 * intColInc
        intCol4 = intLeftM + 3 * intColInc
        intCol5 = intLeftM + 4 * intColInc
        intCol6 = intLeftM + 5 * intColInc
        intCol7 = intLeftM + 6 * intColInc
        intCol8 = intLeftM + 7 * intColInc
        intCol9 = intLeftM + 8 * intColInc
        intCol10 = intLeftM + 9 * intColInc

        ' Both fonts are the monospaced Courier New, so the space-padded labels such as "Section
        ' :" line up their values. The bold font is used for the section headings.
        fntTitle = New Font("Courier New", 10, FontStyle.Regular)
        fntRow = New Font("Courier New", 10, FontStyle.Bold)

        ' The line height is taken from the regular font and used for the bold headings as well.
        fLineHeight = fntTitle.GetHeight(e.Graphics)

        sizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        rectF = New RectangleF()

        e.Graphics.DrawString("Beam check", fntRow, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        e.Graphics.DrawString("Section    : " & mSectionID, fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("Plate      : " & Format(mPlateWeff, "0.0") & " x " & mPlateT, fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("Span       : " & mSpan, fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("Supports   : " & mBeamSupports, fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("Fy elastic = " & Format(mFy, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        ' The plastic value goes on the same row as the elastic one, starting at column 5. The
        ' line advance comes after both are drawn.
        e.Graphics.DrawString("Fy plastic   = " & Format(mFyStrain, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("Mp elastic = " & Format(mMpx_el, "0.0"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString("Mp plastic   = " & Format(mMpx_pl, "0.0"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        ' A response type of 1 selects the elastic moment capacity. Any other value selects the
        ' plastic one.
        If (mResponseType) = 1 Then
            e.Graphics.DrawString("Mp used = " & Format(mMpx_el, "0.0"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        Else
            e.Graphics.DrawString("Mp used = " & Format(mMpx_pl, "0.0"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        End If

        intMoveDown = intMoveDown + 2 * fLineHeight
        e.Graphics.DrawString("Beam response.", fntRow, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        ' The note takes up a row only when the blast acts upwards. Otherwise the rows below move
        ' up by one line.
        If mBlastDirection = BL_UP Then
            e.Graphics.DrawString("Blast load is upwards. Some displacement and shear signs change.", fntTitle, Brushes.Black, intLeftM, intMoveDown)
            intMoveDown = intMoveDown + fLineHeight
        End If
        e.Graphics.DrawString("Response type = " & mstrResponseDesc, fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        e.Graphics.DrawString("Displacements (mm)", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        ' Displacements are multiplied by 1000 to print in mm. For example, 0.0125 prints as
        ' 12.50.
        e.Graphics.DrawString("Total displacement = " & Format(mAbsMaxDisplacement * 1000.0#, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString(" static        = " & Format(mStaticDisplacement * 1000.0#, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString(" dynamic (max) = " & Format(mMaxDynamicDisplacement * 1000.0#, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString(" dynamic (min) = " & Format(mMinDynamicDisplacement * 1000.0#, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        e.Graphics.DrawString("Ductility   " & Chr(181) & "  = " & Format(mMuMaximum, "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        'Following line can divide by zero, e.g. near zero response
        e.Graphics.DrawString("Span/displacement  = " & Format(mSpan / (mAbsMaxDisplacement * 1000.0#), "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        e.Graphics.DrawString("Reactions, Vr (kN)", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString("Max", fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString("Min", fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 1 dynamic :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        ' Reactions are divided by 1000 to print in kN. For example, 45600 prints as 45.60. Max
        ' values go in column 3 and min values in column 5, under the headings drawn just above.
        e.Graphics.DrawString(Format(mMaxDynReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mMinDynReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 1 static  :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        ' A static reaction has a single value, so the same figure is printed under both Max and
        ' Min.
        e.Graphics.DrawString(Format(mStatReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mStatReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 1 TOTAL   :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString(Format(mMaxTotReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mMinTotReaction1 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 2 dynamic :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString(Format(mMaxDynReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mMinDynReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 2 static  :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 2 TOTAL   :", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        e.Graphics.DrawString(Format(mMaxTotReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol3, intMoveDown)
        e.Graphics.DrawString(Format(mMinTotReaction2 / 1000.0#, "0.00"), fntTitle, Brushes.Black, intCol5, intMoveDown)
        ' A double advance leaves a blank line before the shear check heading.
        intMoveDown = intMoveDown + 2 * fLineHeight

        e.Graphics.DrawString("Shear code checks (maxima of shears)", fntRow, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        e.Graphics.DrawString(" Code used is ANSI/AISC 360-10, March 2010", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        ' The method is chosen by a substring test: any code text that contains "LRFD" prints
        ' LRFD, and anything else, including an empty string, prints ASD.
        If InStr(mBeamCheckCode, "LRFD") > 0 Then
            e.Graphics.DrawString(" Method used is LRFD", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        Else
            e.Graphics.DrawString(" Method used is ASD", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        End If
        intMoveDown = intMoveDown + fLineHeight
        ' Beam check results are read from index 1 upwards. Row 1 and row 2 hold supports 1 and 2.
        ' Column 1 is Vc, column 2 is Vr/Vc, and row 1, column 3 holds the Fy value.
        e.Graphics.DrawString(" Fy used = " & mBeamCheckResults(1, 3), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        If mCCRunAISCBeamCheck.PhiFactorsSetToOne Then
            e.Graphics.DrawString(" Code factors " & Chr(248) & " and omega are set to 1", fntTitle, Brushes.Black, intLeftM, intMoveDown)
        End If
        ' This advance runs even when the factor note is not drawn, so the Vc rows keep the same
        ' place on the page either way.
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 1.   Vc = " & Format(mBeamCheckResults(1, 1), "0.00") & " (kN).    Vr/Vc = " & Format(mBeamCheckResults(1, 2), "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight
        e.Graphics.DrawString("At 2.   Vc = " & Format(mBeamCheckResults(2, 1), "0.00") & " (kN).    Vr/Vc = " & Format(mBeamCheckResults(2, 2), "0.00"), fntTitle, Brushes.Black, intLeftM, intMoveDown)
        intMoveDown = intMoveDown + fLineHeight

        ' The ductility section is printed only when the maximum ductility is above 1. It starts
        ' one blank line lower and draws from the current Y position onto the same page.
        If mMuMaximum > 1 Then
            intMoveDown = intMoveDown + fLineHeight
            Call mcDuctilityCheck.PrintDuctilityCheckResultsBody(e, intMoveDown)
        End If

        ' Both fonts are created new on each call, so they are disposed here, once all drawing,
        ' including the ductility section, is done.
        fntTitle.Dispose()
        fntRow.Dispose()

    End Sub

End Class
