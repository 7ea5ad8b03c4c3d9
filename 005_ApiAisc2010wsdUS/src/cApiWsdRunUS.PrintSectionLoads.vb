' Reports a member check's section properties and design loads in two ways. PrintSection and
' PrintDesignLoads draw onto a printer page through PrintPageEventArgs, while PrintSectionDataWord
' and PrintDesignLoadsWord type much the same data into the Word selection held by mobjWord. The
' page methods share a vertical cursor y passed ByRef, so a caller can run them in turn and each
' continues below the last. All four read mUnits: "US" divides stored lengths and moments by 12,
' and "UK" switches the unit labels to metric; any other value gets the imperial labels.
Option Strict Off
Option Explicit On

Imports uCodeData


Partial Friend Class cApiWsdRunUS


    ''' <summary>
    ''' Draws the section block as rows of text on a grid of ten equal columns, starting one row
    ''' below the incoming y and leaving y below its last row.
    ''' </summary>
    Private Sub PrintSection(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                             ByRef y As Single)
        Dim cm2perin2 As Single
        ' Sets up section property page - Grids and labels

        Dim ChartWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fontRegular As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontBold As New Font("Courier New", 10, FontStyle.Bold)
        ' rowHeight is the regular font's line spacing at the printer's resolution, and every row
        ' advance in this method is a multiple of it.
        Dim rowHeight As Single = fontRegular.GetHeight(e.Graphics)
        Dim sf As New SizeF
        sf.Width = e.MarginBounds.X
        sf.Height = e.MarginBounds.Y
        ' Column origins are multiples of a tenth of the printable width. With MarginBounds at X =
        ' 100 and width 650, ChartWidth is 65 and myXCol5 sits at 360.
        Dim myX As Integer = e.MarginBounds.X
        Dim myXCol2 As Single = myX + ChartWidth
        Dim myXCol3 As Single = myX + 2 * ChartWidth
        Dim myxcol4 As Single = myX + 3 * ChartWidth
        Dim myXCol5 As Single = myX + 4 * ChartWidth
        Dim myXcol6 As Single = myX + 5 * ChartWidth
        Dim myxcol7 As Single = myX + 6 * ChartWidth
        Dim myXcol8 As Single = myX + 7 * ChartWidth
        Dim myXcol9 As Single = myX + 8 * ChartWidth
        Dim myXcol10 As Single = myX + 9 * ChartWidth
        Dim area_m2 As Single

        ' Under "US" the stored lengths are divided by 12 before printing, so mLcolx = 240 prints
        ' as Lx = 20. Every other setting prints them unchanged.
        If mUnits = "US" Then
            cm2perin2 = 12
        Else
            cm2perin2 = 1.0
        End If

        ' Weight per length is the area times a unit-weight factor. Under "UK", 10,000 mm2 /
        ' 1,000,000 × 7850 gives 78.5 kg/m. Otherwise, 14.4 in2 / 144 × 490 gives 49 lb/ft.
        If mUnits = "UK" Then
            area_m2 = CSng(mS.Area / 1000000 * 7850) ' kg/m
        Else
            area_m2 = CSng(mS.Area / 144 * 490)     ' lb/ft
        End If
        ' Details page
        y += rowHeight

        'Effective lengths
        e.Graphics.DrawString("Effective lengths ", fontBold, Brushes.Black, myX, y)
        y += rowHeight
        ' CStr applies no format, so the lengths print with as many digits as the Single division
        ' yields.
        e.Graphics.DrawString("Lx = " & CStr(mLcolx / cm2perin2), fontRegular, Brushes.Black, myX, y)
        e.Graphics.DrawString("Ly = " & CStr(mLcoly / cm2perin2), fontRegular, Brushes.Black, myXCol5, y)


        y += rowHeight * 2

        'y - col2
        e.Graphics.DrawString("Section", fontBold, Brushes.Black, myX, y)
        e.Graphics.DrawString(mS.UserDescription, fontRegular, Brushes.Black, myXCol3, y)
        ' A user-entered Fy prints alone and unformatted. Otherwise the grade name comes first and
        ' Fy is rounded to one decimal.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & CStr(mFy), fontRegular, Brushes.Black, myXCol5, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, fontRegular, Brushes.Black, myXCol5, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0"), fontRegular, Brushes.Black, myxcol7, y)
        End If

        y += rowHeight
        'y - col1
        e.Graphics.DrawString(" Dia  = " & Format(mS.Depth, "0.00"), fontRegular, Brushes.Black, myX, y)
        'Dw
        e.Graphics.DrawString("t.wall = " & Format(mS.tweb, "0.00"), fontRegular, Brushes.Black, myXCol3, y)
        'tw
        e.Graphics.DrawString("D / t = " & Format(mS.Depth / mS.tweb, "####.#"), fontRegular, Brushes.Black, myXCol5, y)

        y += rowHeight

        'Area
        e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,###.00 "), fontRegular, Brushes.Black, myX, y)
        ' The weight is rounded to a whole number by the "0" format.
        e.Graphics.DrawString("w = " & Format(area_m2, "0"), fontRegular, Brushes.Black, myXCol5, y)

        y += rowHeight
        e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), fontRegular, Brushes.Black, myX, y)
        ' One radius of gyration and one elastic modulus are printed for both axes, taken from the
        ' x-axis fields.
        e.Graphics.DrawString("Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###"), fontRegular, Brushes.Black, myXCol5, y)

        ' The extra row leaves a gap before whatever the caller prints next with the same y.
        y += rowHeight * 2
        ' The fonts are created on each call, so they are disposed here to release their handles.
        fontRegular.Dispose()
        fontBold.Dispose()
    End Sub

    ''' <summary>
    ''' Types the section data into Word as tab-separated lines. It also types the plastic modulus
    ''' and slenderness ratios, which the page version does not print.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim denom As Single
        Dim mm As String, mm2 As String, mm3 As String, mm4 As String, mm6 As String
        Dim Wone As String, MPa As String, fy As String, UnitWt As String
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        If mUnits = "UK" Then

            mm = "mm"
            mm2 = " mm2"
            mm3 = " mm3"
            mm4 = " mm4"
            mm6 = " mm6"
            MPa = " MPa"
            ' Word text carries unit suffixes on the area, modulus and Fy, chosen here by mUnits.
            Wone = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            mm = "in"
            mm2 = " in2"
            mm3 = " in3"
            mm4 = " in4"
            mm6 = " in6"
            MPa = " ksi"
            ' The imperial factor is 7.85 × 62.5 = 490.625. For 14.4 in2 this gives 0.1 ft2 ×
            ' 490.625, which prints as 49 lb/ft.
            Wone = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If
        With mobjWord
            With .selection
                ' The first paragraph's tab stops are cleared and replaced with stops at 150, 260
                ' and 360 points. Each vbTab below jumps to the next of these.
                .Paragraphs(1).tabstops.clearall()
                .Paragraphs.tabstops.Add(position:=150)
                .Paragraphs.tabstops.Add(position:=260)
                .Paragraphs.tabstops.Add(position:=360)
                .font.Bold = True
                .typetext("Effective lengths " & vbTab)
                .font.Bold = False
                ' The double line break ends the lengths line and leaves a blank line before the
                ' section heading.
                .typetext("Lx = " & CStr(mLcolx / denom) & vbTab & "Ly = " & CStr(mLcoly / denom) & vbCrLf & vbCrLf)
                .font.Bold = True
                .typetext("Section Data " & vbCrLf)
                .font.Bold = False
                .typetext(mS.UserDescription & vbTab)

                ' The second column names the fabrication type from the Fabricated flag.
                If mS.Fabricated Then
                    .typetext("welded" & vbTab)
                Else
                    .typetext("rolled" & vbTab)
                End If

                If mIsUserFy Then
                    .typetext("Fy =" & Format(mFy, "0.0") & MPa & vbCrLf)
                Else
                    .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & MPa & vbCrLf)
                End If

                'y - col1
                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)

                'Area
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & mm2 & vbTab & Wone & vbCrLf)
                'Elastic section modulus
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                'Plastic section modulus
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & mm3 & vbCrLf)
                .typetext("rx,y = " & Format(mS.rxx, "###0.0 ") & vbTab)
                ' The slenderness ratios divide the stored lengths directly, without the /12
                ' applied to the printed Lx and Ly. Ly/r uses ryy, while the printed r uses rxx.
                .typetext("Lx/r = " & Format(mLcolx / mS.rxx, "###0.0 ") & vbTab)
                .typetext("Ly/r = " & Format(mLcoly / mS.ryy, "###0.0 ") & vbCrLf)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Draws the applied loads with force and moment unit headers over the third and seventh
    ''' columns, advancing the shared y as it goes.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                           ByRef y As Single)
        Dim cm2perin2 As Single
        Dim ChartWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fontRegular As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim rowHeight As Single = fontRegular.GetHeight(e.Graphics)
        Dim sf As New SizeF
        Dim UnitString As String, FPLBSstring As String, FTLBSstring As String
        Dim myX As Integer = e.MarginBounds.X
        Dim myXCol2 As Single = myX + ChartWidth
        Dim myXCol3 As Single = myX + 2 * ChartWidth
        Dim myxcol4 As Single = myX + 3 * ChartWidth
        Dim myXCol5 As Single = myX + 4 * ChartWidth
        Dim myXcol6 As Single = myX + 5 * ChartWidth
        Dim myxcol7 As Single = myX + 6 * ChartWidth
        Dim myXcol8 As Single = myX + 7 * ChartWidth
        Dim myXcol9 As Single = myX + 8 * ChartWidth
        Dim myXcol10 As Single = myX + 9 * ChartWidth

        sf.Width = e.MarginBounds.X
        sf.Height = e.MarginBounds.Y
        ' Details page
        If mUnits = "US" Then
            cm2perin2 = 12
        Else
            cm2perin2 = 1.0
        End If
        ' Only "UK" selects metric labels (m, kN, kN-m). Every other mUnits value gets ft, kip and
        ' kip-ft.
        If mUnits = "UK" Then
            UnitString = "m"
            FPLBSstring = "kN"
            FTLBSstring = "kN-m"
        Else
            UnitString = "ft"
            FPLBSstring = "kip"
            FTLBSstring = "kip-ft"
        End If

        y += rowHeight

        'Applied loads
        e.Graphics.DrawString("Applied loads ", fontBold, Brushes.Black, myX, y)
        y += rowHeight

        'Force
        e.Graphics.DrawString(FPLBSstring, fontRegular, Brushes.Black, myXCol3, y)
        'Moment
        e.Graphics.DrawString(FTLBSstring, fontRegular, Brushes.Black, myxcol7, y)
        y += rowHeight
        'Axial load (P)  =
        e.Graphics.DrawString("Axial load (Fx)  = " & Format(mPax, "##,##0.00"), fontRegular, Brushes.Black, myX, y)
        'Moment (Mx)  =
        e.Graphics.DrawString("Moment x-x (Mx) = " & Format(mMxx / cm2perin2, "##,##0.00"), fontRegular, Brushes.Black, myXCol5, y)
        ' Under "US", moments are divided by 12 like the lengths, so mMxx = 1200 prints as 100.00.
        y += rowHeight
        'Shear load (Vy)
        If mS.Shape = "O" Then
            ' For shape "O", the single shear value is labelled as a vector sum instead of the Vuy
            ' component.
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVy, "##,##0.00"), fontRegular, Brushes.Black, myX, y)
        Else
            e.Graphics.DrawString("Shear load (Vuy) = " & Format(mVy, "##,##0.00"), fontRegular, Brushes.Black, myX, y)

        End If

        'Moment (My) =
        e.Graphics.DrawString("Moment y-y (My) = " & Format(mMyy / cm2perin2, "##,##0.00"), fontRegular, Brushes.Black, myXCol5, y)
        y += rowHeight

        ' The hydrostatic block is printed only when the shape is "O" and both API flags are set.
        ' It adds a leading blank row and then three rows of water and wave data.
        If mS.Shape = "O" And mUseAPIforCHS And mApplyAPIhydro Then

            y += rowHeight
            'WSD SWD
            e.Graphics.DrawString("Still water depth = " & mSWD & UnitString, fontRegular, Brushes.Black, myX, y)
            'Depth to member
            e.Graphics.DrawString("Depth to member = " & mMemberDepth & UnitString, fontRegular, Brushes.Black, myxcol4, y)
            y += rowHeight
            'Wave height
            e.Graphics.DrawString("Wave height = " & mWaveH & UnitString, fontRegular, Brushes.Black, myX, y)
            'Wave length
            e.Graphics.DrawString("wave length = " & mWaveL & UnitString, fontRegular, Brushes.Black, myxcol4, y)
            y += rowHeight
            'Design head
            e.Graphics.DrawString("Design head = " & Format(mCC.Headz, "###0.0") & UnitString, fontRegular, Brushes.Black, myX, y)
            y += rowHeight
        End If
        ' A trailing blank row separates the loads from the next block on the page.
        y += rowHeight
        fontRegular.Dispose()
        fontBold.Dispose()
    End Sub

    ''' <summary>
    ''' Types the design loads into Word as two columns per line, followed by the hydrostatic data
    ''' when mApplyAPIhydro is set.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()
        Dim denom As Single            ' denominator of ft to in conversion
        Dim UnitString As String, FPLBSstring As String, FTLBSstring As String
        If mUnits = "US" Then
            denom = 12
        Else
            denom = 1
        End If
        If mUnits = "UK" Then
            UnitString = "m"
            FPLBSstring = "kN"
            FTLBSstring = "kN-m"
        Else
            UnitString = "ft"
            FPLBSstring = "kip"
            FTLBSstring = "kip-ft"
        End If
        With mobjWord
            With .selection
                .font.Bold = True
                .typetext(vbCrLf & "Design loads" & vbCrLf)
                .font.Bold = False

                ' These stops at 72 and 288 points are added to the current paragraph without
                ' clearing the existing stops first.
                .Paragraphs.tabstops.Add(position:=72)
                .Paragraphs.tabstops.Add(position:=288)
                ' The first tab puts the force unit at 72 points. The second tab plus padding
                ' spaces puts the moment unit near the moment column.
                .typetext(vbTab & FPLBSstring & vbTab & "       " & FTLBSstring & vbCrLf)


                'Axial load
                .typetext(" Axial load (P)  = " & Format(mPax, "##,##0.00") & vbTab)
                'Moment
                .typetext(" Moment x-x (Mx) = " & Format(mMxx / denom, "##,##0.00") & vbCrLf)
                If mS.Shape = "O" Then
                    .typetext(" Shear (vect sum) = " & Format(mVy, "##,##0.00") & vbTab)
                Else
                    .typetext(" Shear load (Vy) = " & Format(mVy, "##,##0.00") & vbTab)
                End If
                ' The double line break closes the loads and leaves a blank line before any
                ' hydrostatic lines.
                .typetext(" Moment y-y (My) = " & Format(mMyy / denom, "##,##0.00") & vbCrLf & vbCrLf)


                ' Only mApplyAPIhydro is checked here, so the shape and the mUseAPIforCHS flag do
                ' not affect the Word output.
                If mApplyAPIhydro Then

                    .Paragraphs(1).tabstops.clearall()
                    .Paragraphs.tabstops.Add(position:=150)
                    .Paragraphs.tabstops.Add(position:=300)

                    .typetext(" Still water depth = " & mSWD & UnitString & vbTab)
                    .typetext("Depth to member = " & mMemberDepth & UnitString & vbCrLf)
                    .typetext(" Wave height = " & mWaveH & UnitString & vbTab)
                    ' Wave length ends in a tab instead of a line break, so the design head is
                    ' typed on the same line at the next stop.
                    .typetext("wave length = " & mWaveL & UnitString & vbTab)
                    .typetext(" Design head = " & Format(mCC.Headz, "###0.0") & UnitString & vbCrLf & vbCrLf)
                End If
            End With
        End With
    End Sub
End Class
