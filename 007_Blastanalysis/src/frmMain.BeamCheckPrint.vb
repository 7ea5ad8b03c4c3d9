' Draws the beam check results page onto a print page, reading analysis results that other parts
' of the form store in its fields. It first prints the shared calculation sheet header, then
' writes section data, elastic and plastic properties, displacements, support reactions and the
' shear code check in one text column, with values lined up on a ten-column grid. A running
' vertical position, HeadingTop, is advanced one font line per row. When ductility exceeds one,
' that position is passed on so the ductility check body continues directly below.
Imports System.Math
Imports BridgeAnalysis
Imports BridgeAnalysisDesign
Imports System.Drawing.Printing

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ' 12345678911234567892123456789312345678941234567895123456789612345678971234567898

    Private d As Integer

    ''' <summary>
    ''' Handles one printed page and draws everything with e.Graphics. The form's result fields,
    ''' mBeamCheckResults and mCCRunAISCBeamCheck must already be filled by a completed analysis and
    ''' beam check.
    ''' </summary>
    Private Sub PrintBeamCheckResults(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim dcolmn As Integer
        Dim X0, X1, X2, X3, X5, X6, X7, X8, X9, X10 As Single
        Dim yinc, HeadingTop As Single

        '12345678911234567892123456789312345678941234567895123456789612345678971234567898

        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            ' If the header cannot be printed, nothing else is drawn on the page.
            Exit Sub
        End If

        ' The body starts at a fixed vertical position of 180 page units, below the header area.
        HeadingTop = 180
        ' The margin width is split into ten equal columns, rounded by CInt. For example, a width
        ' of 650 gives 65, so X2 = X0 + 130 and X5 = X0 + 260. X5 sits four columns in, because
        ' there is no X4.
        dcolmn = CInt(e.MarginBounds.Width / 10)
        X0 = CSng(e.MarginBounds.X)
        X1 = CSng(X0 + dcolmn)
        X2 = CSng(X0 + 2 * dcolmn)
        X3 = CSng(X0 + 3 * dcolmn)
        X5 = CSng(X0 + 4 * dcolmn)
        X6 = CSng(X0 + 5 * dcolmn)
        X7 = CSng(X0 + 6 * dcolmn)
        X8 = CSng(X0 + 7 * dcolmn)
        X9 = CSng(X0 + 8 * dcolmn)
        X10 = CSng(X0 + 9 * dcolmn)

        '   Print the Headers and Data ---(12345678911234567892123456789312345678941234567895123456789612345678971234567898
        Dim mFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim tblFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        ' Every row advance uses this height, so rows stay evenly spaced for the regular font.
        yinc = mFont.GetHeight(e.Graphics)  'line spacing(Pixels)

        'Just A Rectangle to give PrintString Something to base Line Termination On.
        Dim BaseRect As New System.Drawing.SizeF(CSng(e.MarginBounds.X), CSng(e.MarginBounds.Y)) 'Used for REcurrent - 1 Line Base Size.
        Dim shapiro As New System.Drawing.RectangleF

        e.Graphics.DrawString("Beam check", tblFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Section    : " & mSectionID, mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        ' The plate width is formatted to one decimal place; the thickness is concatenated as
        ' stored.
        e.Graphics.DrawString("Plate      : " & Format(mPlateWeff, "0.0") & " x " & mPlateT, mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Span       : " & mSpan, mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Supports   : " & mBeamSupports, mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Fy elastic = " & Format(mFy, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        ' The plastic values are drawn at the fifth column position beside the elastic values.
        e.Graphics.DrawString("Fy plastic   = " & Format(mFyStrain, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Mp elastic = " & Format(mMpx_el, "0.0"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString("Mp plastic   = " & Format(mMpx_pl, "0.0"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        ' Any response type other than Elastic reports the plastic moment as the one used.
        If mResponseType = enumBeamResponse.Elastic Then
            e.Graphics.DrawString("Mp used = " & Format(mMpx_el, "0.0"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        Else
            e.Graphics.DrawString("Mp used = " & Format(mMpx_pl, "0.0"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        End If

        ' Advancing two lines leaves a blank row before the section title.
        HeadingTop = HeadingTop + 2 * yinc
        e.Graphics.DrawString("Beam response.", tblFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' The extra warning row appears only for upward blast. Its own line advance pushes every
        ' later row down by one line.
        If mBlastDirection = BL_UP Then
            e.Graphics.DrawString("Blast load is upwards. Some displacement and shear signs change.", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
            HeadingTop = HeadingTop + yinc
        End If

        e.Graphics.DrawString("Response type = " & mstrResponseDesc, mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Displacements (mm)", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' The stored displacements are multiplied by 1000 to match the mm heading. For example,
        ' 0.0125 prints as 12.50.
        e.Graphics.DrawString("Total displacement = " & Format(mAbsMaxDisplacement * 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString(" static        = " & Format(mStaticDisplacement * 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString(" dynamic (max) = " & Format(mMaxDynamicDisplacement * 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString(" dynamic (min) = " & Format(mMinDynamicDisplacement * 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("Ductility   " & Chr(181) & "  = " & Format(mMuMaximum, "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' The span is divided by the total displacement in mm. For example, a span of 6000 with a
        ' displacement of 0.012 gives 6000 / 12 = 500.00.
        e.Graphics.DrawString("Span/displacement  = " & Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' Reactions are divided by 1000 to print in kN, with maxima in column X2 and minima in
        ' column X5.
        e.Graphics.DrawString("Reactions, Vr (kN)", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString("Max", mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString("Min", mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 1 dynamic :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mMaxDynReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString(Format(mMinDynReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 1 static  :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mStatReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        ' There is a single static reaction, so the same value fills both the Max and Min columns.
        e.Graphics.DrawString(Format(mStatReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 1 TOTAL   :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mMaxTotReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString(Format(mMinTotReaction1 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)

        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 2 dynamic :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mMaxDynReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString(Format(mMinDynReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 2 static  :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)
        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 2 TOTAL   :", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        e.Graphics.DrawString(Format(mMaxTotReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X2, HeadingTop)
        e.Graphics.DrawString(Format(mMinTotReaction2 / 1000, "0.00"), mFont, System.Drawing.Brushes.Black, X5, HeadingTop)

        HeadingTop = HeadingTop + 2 * yinc
        e.Graphics.DrawString("Shear code checks (maxima of shears)", tblFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString(" Code used is ANSI/AISC 360-10, March 2010", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' LRFD is reported if the code string contains "LRFD" anywhere. Any other value, including
        ' an empty one, prints ASD.
        If InStr(mBeamCheckCode, "LRFD") > 0 Then
            e.Graphics.DrawString(" Method used is LRFD", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        Else
            e.Graphics.DrawString(" Method used is ASD", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        End If

        HeadingTop = HeadingTop + yinc
        ' Column 3 of the results row for location 1 supplies the yield stress. It is concatenated
        ' without formatting.
        e.Graphics.DrawString(" Fy used = " & mBeamCheckResults(enumBeamLoadPoint.AtLoc1, 3), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        ' The line advance above happens whether or not this note is drawn, so a blank row is left
        ' when the factors are not set to one.
        If mCCRunAISCBeamCheck.PhiFactorsSetToOne Then
            e.Graphics.DrawString(" Code factors " & Chr(248) & " and omega are set to 1", mFont, System.Drawing.Brushes.Black, X0, HeadingTop)
        End If

        HeadingTop = HeadingTop + yinc
        ' For each location, column 1 holds the shear capacity Vc in kN and column 2 holds the
        ' ratio Vr/Vc, each shown to two decimals.
        e.Graphics.DrawString("At 1.   Vc = " & Format(mBeamCheckResults(enumBeamLoadPoint.AtLoc1, 1), "0.00") & " (kN).    Vr/Vc = " & Format(mBeamCheckResults(enumBeamLoadPoint.AtLoc1, 2), "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc
        e.Graphics.DrawString("At 2.   Vc = " & Format(mBeamCheckResults(enumBeamLoadPoint.AtLoc2, 1), "0.00") & " (kN).    Vr/Vc = " & Format(mBeamCheckResults(enumBeamLoadPoint.AtLoc2, 2), "0.00"), mFont, System.Drawing.Brushes.Black, X0, HeadingTop)

        HeadingTop = HeadingTop + yinc

        'Print ductility check results

        If mMuMaximum > 1 Then
            ' The ductility section is printed only when the maximum ductility exceeds 1.
            ' HeadingTop is passed so that section starts one blank line below the shear results.
            HeadingTop = HeadingTop + yinc
            mcDuctilityCheck.PrintDuctilityCheckResultsBody(e, HeadingTop)

        End If

        ' The fonts are disposed only after all drawing, including the ductility section, is
        ' finished. The early exit above happens before they are created.
        mFont.Dispose()
        tblFont.Dispose()


    End Sub
End Class
