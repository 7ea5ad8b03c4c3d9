' Prints one page of a beam blast check onto the page graphics. The page holds the equivalent SDOF
' oscillator, the applied load-time history, the displacement response, ductility, section
' properties, reactions and two result images. General1.PrintCalcSheetHeaderNET draws the page
' header first, and the body is drawn only when that call returns True. Every value is read from
' frmMain fields, so they must hold analysis results before printing. Text rows stack down a
' running y in steps of one font line height, in fixed columns that are tenths of the margin
' width.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
    'Shared variables between different parts of frmMain

#End Region


#Region "Printout"
    ''' <summary>
    ''' Draws everything in a single pass and never sets e.HasMorePages, so all content goes on one
    ''' page, whatever the length of the load history.
    ''' </summary>
    Private Sub PrintSDOFoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim fnt As System.Drawing.Font, fnt_bold As System.Drawing.Font
        Dim i As Integer
        Dim dy As Single
        Dim sngTotalWidth As Integer
        Dim tab_1, tab_2, tab_3, tab_4, tab_5, tab_6, tab_7, tab_8, tab_9 As Single
        Dim str As String
        Dim oPoint As System.Drawing.PointF
        Dim oRect As System.Drawing.RectangleF
        Dim mySize As SizeF
        Dim bResult As Boolean

        ' Column pitch is a tenth of the margin width, rounded to an Integer by CInt. For a margin
        ' width of 650 the pitch is 65, so tab_3 = X+130, tab_5 = X+260 and tab_7 = X+390.
        sngTotalWidth = CInt(e.MarginBounds.Width / 10)
        tab_1 = e.MarginBounds.X
        tab_2 = tab_1 + sngTotalWidth
        tab_3 = tab_1 + 2 * sngTotalWidth
        tab_4 = tab_1 + 3 * sngTotalWidth
        tab_5 = tab_1 + 4 * sngTotalWidth
        tab_6 = tab_1 + 5 * sngTotalWidth
        tab_7 = tab_1 + 6 * sngTotalWidth
        tab_8 = tab_1 + 7 * sngTotalWidth
        tab_9 = tab_1 + 8 * sngTotalWidth

        ' A fixed-pitch font keeps the space-padded labels below aligned, so their "=" signs line
        ' up in a column.
        fnt = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        fnt_bold = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        ' The Finally block disposes both fonts on every exit path, including the early Exit Sub
        ' and any exception thrown while drawing.
        Try

        ' The line height is measured for this page's Graphics, so the row spacing follows the
        ' printer's units.
        dy = fnt.GetHeight(e.Graphics)

        mySize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        oRect = New RectangleF

        'Traverse print output text array
        Dim y As Single
        ' When the header call returns False the body is skipped entirely, but the Finally block
        ' still runs.
        bResult = General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        If bResult = True Then
            ' The body starts at the absolute page coordinate 180, not at MarginBounds.Y, to leave
            ' room for the header.
            y = 180
        Else
            Exit Sub
        End If

        e.Graphics.DrawString("Beam check", fnt_bold, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Section    : " + mSectionID, fnt, Brushes.Black, tab_1, y)
        y += dy

        ' An upward blast adds one note line, which shifts every later row down by dy.
        If mBlastDirection = BL_UP Then
            e.Graphics.DrawString("Blast load is upwards. Some displacement and shear signs change.", fnt, Brushes.Black, tab_1, y)
            y += dy
        End If
        ' An extra dy leaves a blank line before the next section.
        y += dy

        e.Graphics.DrawString("Equivalent SDOF oscillator.", fnt_bold, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Total mass on beam (kg) = " & VB.Format(mMassTotal, "0.0"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Equiv. SDOF mass   (kg) = " & VB.Format(mSDOFmass, "0.0"), fnt, Brushes.Black, tab_1, y)
        y += dy
        ' The stiffness is divided by 1000 for the kN/m label, so 2500000 prints as "2500.00".
        e.Graphics.DrawString("Stiffness        (kN/m) = " & VB.Format(mKe / 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Period              (s) = " & VB.Format(mSDOFperiod, "0.0000"), fnt, Brushes.Black, tab_1, y)
        y += dy

        e.Graphics.DrawString("Applied loading", fnt_bold, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("time (s)", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("F(t)  (kN)", fnt, Brushes.Black, tab_3, y)
        y += dy
        ' Rows run from index 1 to the upper bound of the first dimension, so row 0 is never
        ' printed. Column 1 holds time and column 2 holds force, which is divided by 1000 for kN.
        ' With Option Strict Off these numbers are turned into text implicitly, with no format
        ' applied.
        For i = 1 To UBound(mLoadTimeHistory)
            e.Graphics.DrawString(mLoadTimeHistory(i, 1), fnt, Brushes.Black, tab_1, y)
            e.Graphics.DrawString(mLoadTimeHistory(i, 2) / 1000, fnt, Brushes.Black, tab_3, y)
            y += dy
        Next i
        y += dy

        e.Graphics.DrawString("SDOF response.", fnt_bold, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Displacements (mm)", fnt, Brushes.Black, tab_1, y)
        y += dy
        ' Displacements are multiplied by 1000 for the mm heading, so 0.01234 prints as "12.34".
        str = "Maximum (+ve) disp.        = " & VB.Format(mMaxDynamicDisplacement * 1000, "0.00")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy
        str = "Min (after max. +ve) disp. = " & VB.Format(mMinDynamicDisplacement * 1000, "0.00")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy
        str = "Max. plastic disp.         = " & VB.Format(mPlasticDisplacement * 1000, "0.000")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy
        str = "Elastic limit +ve          = " & VB.Format(mYieldDisplacementC * 1000, "0.000")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy
        str = "Elastic limit -ve          = " & VB.Format(mYieldDisplacementT * 1000, "0.000")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy
        ' The damping ratio is multiplied by 100 to give a percentage, so 0.05 prints as "5.00".
        str = "Damping %                  = " & VB.Format(mDampingRatio * 100, "0.00")
        e.Graphics.DrawString(str, fnt, Brushes.Black, tab_1, y)
        y += dy

        e.Graphics.DrawString("Displacements (mm)", fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Total displacement = " & VB.Format(mAbsMaxDisplacement * 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString(" static = " & VB.Format(mStaticDisplacement * 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString(" dynamic (max) = " & VB.Format(mMaxDynamicDisplacement * 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("         (min) = " & VB.Format(mMinDynamicDisplacement * 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy

        ' Chr(181) is the micro sign, which stands in for the Greek mu used for ductility.
        e.Graphics.DrawString("Ductility  " & Chr(181) & "  = " & VB.Format(mMuMaximum, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy

        e.Graphics.DrawString("Section data.", fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Section   : " + mSectionID, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Depth    = " & mS.Depth, fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Web tw = " & mS.tweb, fnt, Brushes.Black, tab_3, y)
        y += dy
        e.Graphics.DrawString("Flange B = " & mS.Bflange, fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Flange T = " & mS.Tflange, fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString("Plate : " & VB.Format(mPlateWeff, "0.0") & " x " & mPlateT, fnt, Brushes.Black, tab_5, y)
        y += dy
        ' Section moduli are printed in scientific notation because their magnitudes vary widely.
        e.Graphics.DrawString("Ix (mm4)  = " & VB.Format(mIx, "00.00e+00"), fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Sx (mm3)  = " & VB.Format(mSx, "00.00e+00"), fnt, Brushes.Black, tab_4, y)
        y += dy
        e.Graphics.DrawString("Fy elastic = " & VB.Format(mFy, "0.00"), fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Fy plastic   = " & VB.Format(mFyStrain, "0.00"), fnt, Brushes.Black, tab_4, y)
        y += dy
        e.Graphics.DrawString("Mp elastic = " & VB.Format(mMpx_el, "0.0"), fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Mp plastic   = " & VB.Format(mMpx_pl, "0.0"), fnt, Brushes.Black, tab_4, y)
        y += dy
        ' Only one "Mp used" line is printed, and it takes the elastic moment for an elastic
        ' response and the plastic moment otherwise.
        If mResponseType = RESP_ELASTIC Then
            e.Graphics.DrawString("Mp used = " & VB.Format(mMpx_el, "0.0"), fnt, Brushes.Black, tab_1, y)
        Else
            e.Graphics.DrawString("Mp used = " & VB.Format(mMpx_pl, "0.0"), fnt, Brushes.Black, tab_1, y)
        End If

        ' A two-line gap separates the section data from the beam response block.
        y += 2 * dy

        e.Graphics.DrawString("Beam response.", fnt_bold, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Static load  (kN) = " & VB.Format(mWstatic / 1000, "0.00"), fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Static loading     : " + mBeamMass, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Blast loading      : " + mBeamLoading, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Blast direction    : " + mBlastDirection, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Response           : " + mstrResponseDesc, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Supports           : " + mBeamSupports, fnt, Brushes.Black, tab_1, y)
        y += dy
        e.Graphics.DrawString("Span               : " & mSpan, fnt, Brushes.Black, tab_1, y)
        y += dy
        ' The reactions form a three-column table, with labels at tab_1, maxima at tab_3 and
        ' minima at tab_5.
        e.Graphics.DrawString("Reactions (kN)", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString("Max", fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString("Min", fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 1 dynamic :", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString(VB.Format(mMaxDynReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mMinDynReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 1 static  :", fnt, Brushes.Black, tab_1, y)
        ' The static reaction does not vary in time, so the same value goes in both the Max and
        ' Min columns.
        e.Graphics.DrawString(VB.Format(mStatReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mStatReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 1 TOTAL   :", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString(VB.Format(mMaxTotReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mMinTotReaction1 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 2 dynamic :", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString(VB.Format(mMaxDynReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mMinDynReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 2 static  :", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString(VB.Format(mStatReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mStatReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy
        e.Graphics.DrawString("At 2 TOTAL   :", fnt, Brushes.Black, tab_1, y)
        e.Graphics.DrawString(VB.Format(mMaxTotReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_3, y)
        e.Graphics.DrawString(VB.Format(mMinTotReaction2 / 1000, "0.00"), fnt, Brushes.Black, tab_5, y)
        y += dy

        'Images
        oRect.X = tab_7
        ' The images sit at fixed absolute positions in the right-hand column from tab_7, each 300
        ' units wide. The height keeps picResults_0's aspect ratio, so a 400x300 image is drawn
        ' 225 high.
        oRect.Y = 250
        oRect.Width = 300
        oRect.Height = oRect.Width * picResults_0.Image.Height / picResults_0.Image.Width
        e.Graphics.DrawImage(picResults_0.Image, oRect)

        ' Only X and Y are reset here, so picResults_1 takes the width and height computed from
        ' picResults_0's proportions.
        oRect.X = tab_7
        oRect.Y = 600
        e.Graphics.DrawImage(picResults_1.Image, oRect)
        Finally
            ' The fonts are created for each page and released here, whatever happened above.
            fnt.Dispose()
            fnt_bold.Dispose()
        End Try
    End Sub

#End Region

End Class
