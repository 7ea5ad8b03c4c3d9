' Draws a one-page joint calculation sheet on a print page. Print_Output has the shape of a
' PrintPage handler: it draws the header, then passes a running vertical position y by reference
' to PrintMemberData and then PrintJointProperties, and finally adds the interaction ratios, a
' pass or fail verdict and three footer lines. Each routine lays the page out on a grid of ten
' equal columns taken from the print margins, and each creates and disposes its own fonts. The
' flags mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap and mIs_2KT choose which braces and checks appear,
' tested with Select Case True so that the first flag found set wins. Member arrays put the chord
' at index 0 and the braces at 1 to mNumBraces.
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer


    '-------------------------------------------------------------------------------------
    'Member data
    '-------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    'All data arrays are sized to number of braces +1 
    'The RHS elements are either chord or brace, with the chord = 0, conveniently



    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ColW As Integer 'A column width -10th page width
        Dim fBody As Font
        Dim fHead1 As Font
        Dim fHead2 As Font
        Dim j As Short
        Dim LineH As Single
        ' Factored, Unfactored, EU and Failure are slots that each joint type fills with whichever
        ' ratios it checks. VB initialises locals to zero, so any slot left unassigned counts as
        ' passing at the verdict.
        Dim Factored, Unfactored, EU, Failure As Double
        Dim LineLt As System.Drawing.SizeF
        Dim ColL As Integer   'Left hand side of ColA
        Dim y As Single
        Dim Col1 As Single   'Column variables
        Dim Col2 As Single
        Dim Col3 As Single
        Dim Col4 As Single
        Dim Col5 As Single
        Dim Col6 As Single
        Dim Col7 As Single
        Dim Col8 As Single
        Dim Col9 As Single

        'Start first page
        'This procedure prints the header 
        'Page number = 1, starting y = 180
        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Exit Sub
        ' The body always starts at y = 180, whatever the header drew.
        y = 180

        ' The margin width is split into ten columns, with CInt rounding to the nearest integer.
        ' For example, a width of 650 gives ColW = 65, and with a left margin of 100, Col4 = 100 +
        ' 4*65 = 360.
        ColW = CInt(e.MarginBounds.Width / 10)
        ColL = e.MarginBounds.X

        Col1 = ColL + ColW
        Col2 = ColL + (2 * ColW)
        Col3 = ColL + (3 * ColW)
        Col4 = ColL + (4 * ColW)
        Col5 = ColL + (5 * ColW)
        Col6 = ColL + (6 * ColW)
        Col7 = ColL + (7 * ColW)
        Col8 = ColL + (8 * ColW)
        Col9 = ColL + (9 * ColW)

        ' Fonts are created on each call and disposed at the end, because the handler runs once
        ' for each printed page.
        fBody = New Font("Courier New", 10, FontStyle.Regular)
        fHead1 = New Font("Courier New", 10, FontStyle.Bold)
        fHead2 = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        ' LineH is the body font's line height in page units, and every line advance below uses
        ' it.
        LineH = fBody.GetHeight(e.Graphics)
        LineLt = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' Both helpers take y ByRef and leave it just below what they drew. They must therefore
        ' run in this order, and before the ratios are drawn.
        PrintMemberData(e, y)
        PrintJointProperties(e, y)


        e.Graphics.DrawString("Inter-action ratios", fHead1, Brushes.Black, ColL, y)
        y = y + LineH
        ' Select Case True takes the first case whose expression is True. If more than one type
        ' flag is set, the earlier case decides both the layout and the verdict.
        Select Case True
            Case mIs_TY Or mIs_X
                j = 1
                ' For T/Y and X joints the verdict uses the sum of brace 1's axial, in-plane and
                ' out-of-plane ratios rather than each ratio alone. For example, 0.40 + 0.30 +
                ' 0.20 = 0.90 passes, while 0.50 + 0.40 + 0.30 = 1.20 fails.
                Factored = mIR(j, 1) + mIR(j, 2) + mIR(j, 3)
                Unfactored = 0
                e.Graphics.DrawString("N.Ed/N.Rd ", fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString("Mip.Ed/Mip.Rd", fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString("Mop.Ed/Mop.Rd ", fBody, Brushes.Black, Col6, y)
                y = y + LineH
                e.Graphics.DrawString("Brace 1", fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString((mIR(j, 1)).ToString("0.00") & " + ", fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString((mIR(j, 2)).ToString("0.00") & " + ", fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString((mIR(j, 3)).ToString("0.00") & " = ", fBody, Brushes.Black, Col6, y)
                e.Graphics.DrawString(Factored.ToString("0.00"), fBody, Brushes.Black, Col7, y)

            ' K gap joints use three slots: Factored holds brace 1's axial ratio, Unfactored holds
            ' brace 2's, and EU holds the chord shear ratio from row 0. Each is compared with 1 on
            ' its own.
            Case mIs_Kgap

                e.Graphics.DrawString("N.Ed/N.Rd ", fBody, Brushes.Black, Col2, y)

                y = y + LineH
                e.Graphics.DrawString("Brace 1", fBody, Brushes.Black, ColL, y)
                j = 1
                Factored = mIR(j, 1)
                e.Graphics.DrawString((mIR(j, 1)).ToString("0.00") & " + ", fBody, Brushes.Black, Col2, y)
                y = y + LineH
                e.Graphics.DrawString("Brace 2", fBody, Brushes.Black, ColL, y)
                j = 2
                Unfactored = mIR(j, 1)
                e.Graphics.DrawString((mIR(j, 1)).ToString("0.00") & " + ", fBody, Brushes.Black, Col2, y)
                y = y + LineH
                EU = mIR(0, 1)
                e.Graphics.DrawString("Chord shear", fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString("Np.Ed / N0.Rd =", fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(0, 1).ToString("0.00"), fBody, Brushes.Black, Col4, y)


            ' Overlapped K joints check only the row 2 axial ratio, which is printed on its own
            ' line at the left edge. EU stays zero.
            Case mIs_Kolap
                j = 2
                Factored = mIR(j, 1)
                Unfactored = 0
                e.Graphics.DrawString("N(i).Ed/N(i).Rd ", fBody, Brushes.Black, ColL, y)
                y = y + LineH
                e.Graphics.DrawString("Brace i", fBody, Brushes.Black, ColL, y)
                y = y + LineH
                e.Graphics.DrawString(mIR(j, 1).ToString("0.00"), fBody, Brushes.Black, ColL, y) 'interaction ratio for supporting brace, from IRI

            ' For 2KT joints, row 1 carries three checks: column 1 is the brace 1 axial ratio, and
            ' columns 4 and 5 are the two vertical-component summation ratios. Each is compared
            ' with 1 at the verdict.
            Case mIs_2KT
                Factored = mIR(1, 1)
                Unfactored = mIR(1, 4)
                EU = mIR(1, 5)
                e.Graphics.DrawString("Brace 1", fBody, Brushes.Black, ColL, y)
                y = y + LineH

                e.Graphics.DrawString("N1.Ed/N1.Rd   =", fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(1, 1).ToString("#0.00"), fBody, Brushes.Black, Col4, y)
                y = y + 2 * LineH

                e.Graphics.DrawString("Table 7.15 Vertical components summation checks", fBody, Brushes.Black, ColL, y)
                y = y + LineH

                e.Graphics.DrawString("[ N' = N(i) * Sin(Ɵ(i)) ]", fBody, Brushes.Black, ColL, y)
                y = y + LineH

                e.Graphics.DrawString("(N1'.Ed + N3'.Ed) / N1'.Rd =", fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString(mIR(1, 4).ToString("#0.00"), fBody, Brushes.Black, Col4, y)
                y = y + LineH

                e.Graphics.DrawString("N2'.Ed / N1'.Rd            =", fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString(mIR(1, 5).ToString("#0.00"), fBody, Brushes.Black, Col4, y)
            ' An unmatched joint type only raises a message box; drawing then carries on to the
            ' verdict and the footers.
            Case Else
                MsgBox("Fall through, Print_Output, IRs")
        End Select
        y = y + LineH

        y = y + LineH   'Skip a line
        ' The joint is O.K only when all four slots are at most 1.0, so a ratio of exactly 1.00
        ' still passes. If any slot is above 1.0, FAILS is printed in plain bold instead of
        ' bold-underlined.
        If Factored <= 1.0# And Unfactored <= 1.0# And _
           EU <= 1.0# And Failure <= 1.0# Then

            e.Graphics.DrawString(" Joint  O.K ", fHead2, Brushes.Black, Col4, y) 'point, col 4 
        Else
            e.Graphics.DrawString(" Joint  FAILS", fHead1, Brushes.Black, Col4, y) 'point, col 4 
        End If
        ' Three line heights separate the verdict from the footers. Nothing compares y with the
        ' bottom margin, and e.HasMorePages is left at False, so the whole sheet has to fit on one
        ' page.
        y = y + 3 * LineH

        'Draw bottom lines----------------------------------------------------
        e.Graphics.DrawString(Footer1, fBody, Brushes.Black, ColL, y)
        y = y + LineH
        e.Graphics.DrawString(Footer2, fBody, Brushes.Black, ColL, y)
        y = y + LineH
        e.Graphics.DrawString(Footer3, fBody, Brushes.Black, ColL, y)
        y = y + LineH
        fBody.Dispose()
        fHead1.Dispose()
        fHead2.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the title, a member table with one row per member, and the joint geometry block,
    ''' advancing the caller's y by one LineH per row. It repeats Print_Output's column set-up and
    ''' adds a half-step column, Col6b.
    ''' </summary>
    Private Sub PrintMemberData( _
                               ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'y is increased as the subroutine is executed until it reflects the 
        'vertical end of the joint data, and therefore the start of the joint geometry data. 
        '
        'Left justifies all but two last columns. Initial ColW=10% of page width
        'Ignores vertical page margins, assumes 10mm at top and bottom are OK.

        Dim ColW As Integer 'A column width -10th page width
        Dim ColL As Integer   'Left hand side of ColA
        Dim Col1, Col2, Col3, Col4, Col5, Col6, Col6b, Col7, Col8, Col9 As Single  'Column variables
        Dim fBody, fHead1 As Font
        Dim LineH As Single
        Dim LineLt As System.Drawing.SizeF
        Dim j As Short

        ColW = CInt(e.MarginBounds.Width / 10)
        ColL = e.MarginBounds.X

        Col1 = ColL + ColW
        Col2 = ColL + (2 * ColW)
        Col3 = ColL + (3 * ColW)
        Col4 = ColL + (4 * ColW)
        Col5 = ColL + (5 * ColW)
        Col6 = ColL + (6 * ColW)
        ' Col6b sits half a column past Col6. With the sample widths, 100 + 6.5*65 = 522.5, which
        ' is where the in-plane moment heading and values go.
        Col6b = ColL + (6.5 * ColW)
        Col7 = ColL + (7 * ColW)
        Col8 = ColL + (8 * ColW)
        Col9 = ColL + (9 * ColW)

        fBody = New Font("Courier New", 10, FontStyle.Regular)
        fHead1 = New Font("Courier New", 10, FontStyle.Bold)
        LineH = fBody.GetHeight(e.Graphics)
        LineLt = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        e.Graphics.DrawString(mTitle, fHead1, Brushes.Black, ColL, y)
        y = y + (LineH * 2)
        e.Graphics.DrawString("Member data", fHead1, Brushes.Black, ColL, y)
        y = y + LineH

        '           Col1  Col2  Col3 Col4   Col5                   Col6   Col7  Col8   Col9   
        e.Graphics.DrawString("H/D", fBody, Brushes.Black, Col1, y) 'headings
        e.Graphics.DrawString(" B", fBody, Brushes.Black, Col2, y)
        e.Graphics.DrawString(" T", fBody, Brushes.Black, Col3, y)
        e.Graphics.DrawString(" Fy", fBody, Brushes.Black, Col4, y)
        e.Graphics.DrawString(" N.Ed", fBody, Brushes.Black, Col5, y)
        e.Graphics.DrawString(" Mip.Ed", fBody, Brushes.Black, Col6b, y)
        e.Graphics.DrawString(" Mop.Ed", fBody, Brushes.Black, Col8, y)
        y = y + LineH

        e.Graphics.DrawString(" mm", fBody, Brushes.Black, Col1, y) 'units
        e.Graphics.DrawString(" mm", fBody, Brushes.Black, Col2, y)
        e.Graphics.DrawString(" mm", fBody, Brushes.Black, Col3, y)
        e.Graphics.DrawString(" MPa", fBody, Brushes.Black, Col4, y)
        e.Graphics.DrawString(" kN", fBody, Brushes.Black, Col5, y)
        e.Graphics.DrawString(" kNm", fBody, Brushes.Black, Col6b, y)
        e.Graphics.DrawString(" kNm", fBody, Brushes.Black, Col8, y)
        y = y + LineH

        e.Graphics.DrawString("Chord", fBody, Brushes.Black, ColL, y) 'line 1
        e.Graphics.DrawString(mH(0), fBody, Brushes.Black, Col1, y)
        e.Graphics.DrawString(mB(0), fBody, Brushes.Black, Col2, y)
        e.Graphics.DrawString(mt(0), fBody, Brushes.Black, Col3, y)
        e.Graphics.DrawString(mFy(0), fBody, Brushes.Black, Col4, y)
        ' Forces are multiplied by mcvP and moments by mcvM before being printed under the kN and
        ' kNm headings.
        e.Graphics.DrawString(mN_Ed(0) * mcvP, fBody, Brushes.Black, Col5, y)
        e.Graphics.DrawString(mM0_Ed * mcvM, fBody, Brushes.Black, Col6b, y)
        e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
        y = y + LineH


        e.Graphics.DrawString("Brace 1", fBody, Brushes.Black, ColL, y) 'line2, brace 1
        e.Graphics.DrawString(mH(1), fBody, Brushes.Black, Col1, y)
        e.Graphics.DrawString(mB(1), fBody, Brushes.Black, Col2, y)
        e.Graphics.DrawString(mt(1), fBody, Brushes.Black, Col3, y)
        e.Graphics.DrawString(mFy(1), fBody, Brushes.Black, Col4, y)
        e.Graphics.DrawString(mN_Ed(1) * mcvP, fBody, Brushes.Black, Col5, y)

        ' Brace 1 moments are printed only for RHS braces in joint types other than overlapped K
        ' and 2KT; otherwise both moment columns read n.a.
        If mRHSbrace And Not mIs_Kolap And Not mIs_2KT Then
            e.Graphics.DrawString(mMip_Ed(1) * mcvM, fBody, Brushes.Black, Col6b, y)
            e.Graphics.DrawString(mMop_Ed(1) * mcvM, fBody, Brushes.Black, Col8, y)
        Else
            e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col6b, y)
            e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
        End If

        y = y + LineH

        ' T/Y and X joints list only brace 1, so nothing is added here. The other types add brace
        ' 2, and 2KT also adds brace 3.
        Select Case True
            Case mIs_TY Or mIs_X



            Case mIs_Kgap

                e.Graphics.DrawString("Brace 2", fBody, Brushes.Black, ColL, y) '5b. line 3, brace 2
                e.Graphics.DrawString(mH(2), fBody, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), fBody, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, fBody, Brushes.Black, Col5, y)
                ' Here the brace 2 moments depend only on the RHS flag, because this branch is
                ' reached only for K gap joints.
                If mRHSbrace Then
                    e.Graphics.DrawString(mMip_Ed(2) * mcvM, fBody, Brushes.Black, Col6b, y)
                    e.Graphics.DrawString(mMop_Ed(2) * mcvM, fBody, Brushes.Black, Col8, y)
                Else
                    e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col6b, y)
                    e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
                End If
                y = y + LineH

            Case mIs_Kolap

                e.Graphics.DrawString("Brace 2", fBody, Brushes.Black, ColL, y) '5b. line 3, brace 2
                e.Graphics.DrawString(mH(2), fBody, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), fBody, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, fBody, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col6b, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
                y = y + LineH

            Case mIs_2KT
                e.Graphics.DrawString("Brace 2", fBody, Brushes.Black, ColL, y) '5b. line 3, brace 2
                e.Graphics.DrawString(mH(2), fBody, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), fBody, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, fBody, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col6b, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
                y = y + LineH

                e.Graphics.DrawString("Brace 3", fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString(mH(3), fBody, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(3), fBody, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(3), fBody, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(3), fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(3) * mcvP, fBody, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col6b, y)
                e.Graphics.DrawString("n.a", fBody, Brushes.Black, Col8, y)
                y = y + LineH
            Case Else
                MsgBox("fall through, Printmemberdata")
        End Select
        ' A blank line separates the member table from the geometry block.
        y = y + LineH

        e.Graphics.DrawString("Joint geometry", fHead1, Brushes.Black, ColL, y)
        y = y + LineH

        If mRHSbrace Then
            e.Graphics.DrawString("(braces are RHS, chord is RHS)", fBody, Brushes.Black, ColL, y)
        Else
            e.Graphics.DrawString("(braces are CHS, chord is RHS)", fBody, Brushes.Black, ColL, y)
        End If
        y = y + LineH

        e.Graphics.DrawString("joint type     = " & mJointType, fBody, Brushes.Black, ColL, y)
        ' The empty Then branch leaves the gap out for T/Y and X joints. Other types print it on
        ' the joint type line at Col4.
        If mIs_TY Or mIs_X Then
        Else
            e.Graphics.DrawString("gap   (mm) = " & Format(mGap, "##0.0"), fBody, Brushes.Black, Col4, y)
        End If
        y = y + LineH

        ' One angle is printed per brace, converted from radians to degrees, so 0.7854 * 180 / π
        ' gives 45.0. If mNumBraces is 0, no angle lines are printed.
        For j = 1 To mNumBraces
            e.Graphics.DrawString("Ɵ" & CStr(j) & "  (deg) = " & _
                                  Format(mTheta(j) * 180.0# / Math.PI, "##0.0"), fBody, Brushes.Black, _
                                  ColL, y)
            y = y + LineH
        Next

        e.Graphics.DrawString("β = " & Format(mBeta, "##0.00"), fBody, Brushes.Black, ColL, y)
        e.Graphics.DrawString("Ɣ = " & Format(mGamma, "##0.00"), fBody, Brushes.Black, Col3, y)
        e.Graphics.DrawString("n or np  = " & Format(m_nRHS, "##0.00"), fBody, Brushes.Black, Col6, y)
        ' Two line heights are added so that PrintJointProperties starts after a gap.
        y = y + (2 * LineH)
        fBody.Dispose()
        fHead1.Dispose()
    End Sub
    ''' <summary>
    ''' Draws effective breadths, then RHS section properties when the braces are RHS, then axial
    ''' capacities, plus moment capacities for T/Y and X joints. Like PrintMemberData, it advances
    ''' the caller's y ByRef.
    ''' </summary>
    Private Sub PrintJointProperties( _
                               ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'Left justifies all but two last columns. Initial ColW=10% of page width
        'Ignores vertical page margins, assumes 10mm at top and bottom are OK.

        Dim ColW As Integer 'A column width -10th page width
        Dim ColL As Integer   'Left hand side of ColA
        Dim Col1, Col2, Col3, Col4, Col5, Col6, Col7, Col8, Col9 As Single  'Column variables
        Dim fBody, fHead1 As Font
        Dim LineH As Single
        Dim LineLt As System.Drawing.SizeF
        Dim j As Short

        ColW = CInt(e.MarginBounds.Width / 10)
        ColL = e.MarginBounds.X

        Col1 = ColL + ColW
        Col2 = ColL + (2 * ColW)
        Col3 = ColL + (3 * ColW)
        Col4 = ColL + (4 * ColW)
        Col5 = ColL + (5 * ColW)
        Col6 = ColL + (6 * ColW)
        Col7 = ColL + (7 * ColW)
        Col8 = ColL + (8 * ColW)
        Col9 = ColL + (9 * ColW)

        fBody = New Font("Courier New", 10, FontStyle.Regular)
        fHead1 = New Font("Courier New", 10, FontStyle.Bold)
        LineH = fBody.GetHeight(e.Graphics)
        LineLt = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' A leading blank line separates this block from the geometry drawn by PrintMemberData.
        y = y + LineH
        e.Graphics.DrawString("Effective breadths", fHead1, Brushes.Black, ColL, y)
        y = y + LineH

        Select Case True
            Case mIs_TY Or mIs_X
                e.Graphics.DrawString("Brace 1.   Be " & Format(mBeff(1), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 1
                e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fBody, Brushes.Black, Col4, y)
                y = y + LineH


            ' The brace 2 line for K gap joints does not advance y; the two-line step after the
            ' Select covers it.
            Case mIs_Kgap

                e.Graphics.DrawString("Brace 1.   Be " & Format(mBeff(1), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 1
                e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fBody, Brushes.Black, Col4, y)
                y = y + LineH

                e.Graphics.DrawString("Brace 2.   Be " & Format(mBeff(2), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 2
                e.Graphics.DrawString("Bep " & Format(mBep(2), "0.0"), fBody, Brushes.Black, Col4, y)

            ' Overlapped K joints print Be(ov) values instead, with brace 2's value on the next
            ' line at Col4.
            Case mIs_Kolap
                e.Graphics.DrawString("Brace 1.   Be(ov) " & Format(mBe_ov(1), "0.0"), fBody, Brushes.Black, ColL, y)
                y = y + LineH
                e.Graphics.DrawString("Brace 2.   Be(ov) " & Format(mBe_ov(2), "0.0"), fBody, Brushes.Black, Col4, y)

            Case mIs_2KT

                e.Graphics.DrawString("Brace 1.   Be " & Format(mBeff(1), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 1
                e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fBody, Brushes.Black, Col4, y)
                y = y + LineH
                e.Graphics.DrawString("Brace 2.   Be " & Format(mBeff(2), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 2
                e.Graphics.DrawString("Bep " & Format(mBep(2), "0.0"), fBody, Brushes.Black, Col4, y)
                y = y + LineH
                e.Graphics.DrawString("Brace 3.   Be " & Format(mBeff(3), "0.0"), fBody, Brushes.Black, ColL, y) 'Brace 3
                e.Graphics.DrawString("Bep " & Format(mBep(3), "0.0"), fBody, Brushes.Black, Col4, y)
            ' For unmatched types, a message is shown and no breadths are printed.
            Case Else
                MsgBox("fall through, Print_Output, brace2")
        End Select
        y = y + (2 * LineH)

        ' Section properties are listed only for RHS braces; with CHS braces the block is skipped
        ' and capacities follow directly.
        If mRHSbrace Then

            e.Graphics.DrawString("Section properties", fHead1, Brushes.Black, ColL, y) '6c.
            y = y + LineH

            e.Graphics.DrawString("In plane", fBody, Brushes.Black, Col3, y)
            e.Graphics.DrawString("Out of plane", fBody, Brushes.Black, Col6, y)
            y = y + LineH

            e.Graphics.DrawString("Area", fBody, Brushes.Black, Col2, y)
            e.Graphics.DrawString("Wel", fBody, Brushes.Black, Col3, y)
            e.Graphics.DrawString("Wpl", fBody, Brushes.Black, Col4, y)
            e.Graphics.DrawString("Wpl", fBody, Brushes.Black, Col6, y)
            y = y + LineH

            e.Graphics.DrawString("x10^3", fBody, Brushes.Black, Col3, y)
            e.Graphics.DrawString("x10^3", fBody, Brushes.Black, Col4, y)
            e.Graphics.DrawString("x10^3", fBody, Brushes.Black, Col6, y)
            y = y + LineH

            e.Graphics.DrawString("Chord", fBody, Brushes.Black, ColL, y)
            e.Graphics.DrawString(mSect(0).Area.ToString("0"), fBody, Brushes.Black, Col2, y)
            ' Moduli are divided by 1000 to match the x10^3 heading, so 125000 prints as 125.00.
            ' The chord row shows only Area and Wel_1.
            e.Graphics.DrawString((mSect(0).Wel_1 / 1000).ToString("0.00"), fBody, Brushes.Black, Col3, y)
            y = y + LineH

            For j = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & j, fBody, Brushes.Black, ColL, y)
                e.Graphics.DrawString(mSect(j).Area.ToString("0"), fBody, Brushes.Black, Col2, y)
                ' Each brace row puts Wel_1 at Col4 and Wel_2 at Col6.
                e.Graphics.DrawString((mSect(j).Wel_1 / 1000).ToString("0.00"), fBody, Brushes.Black, Col4, y)
                e.Graphics.DrawString((mSect(j).Wel_2 / 1000).ToString("0.00"), fBody, Brushes.Black, Col6, y)
                y = y + LineH
            Next
        End If
        y = y + (2 * LineH)

        e.Graphics.DrawString("Joint capacities", fHead1, Brushes.Black, ColL, y)
        e.Graphics.DrawString("Criterion", fBody, Brushes.Black, Col4, y)
        y = y + LineH

        ' One axial capacity is printed per brace, scaled by mcvP. The custom format copies the
        ' letters kN literally, so 1234.56 prints as 1234.6  kN. mN_Rd_case(j) supplies the text
        ' for the Criterion column.
        For j = 1 To CShort(mNumBraces)
            e.Graphics.DrawString("N" & CStr(j) & ".Rd    = " & Format(mN_Rd(j) * mcvP, "0.0  kN"), fBody, Brushes.Black, ColL, y)
            e.Graphics.DrawString(mN_Rd_case(j), fBody, Brushes.Black, Col4, y)

            y = y + LineH
        Next

        ' Moment capacities are listed only for T/Y and X joints, two lines per brace. Other types
        ' get no moment lines and no message.
        Select Case True
            Case mIs_TY Or mIs_X
                For j = 1 To CShort(mNumBraces)
                    e.Graphics.DrawString("Mip." & CStr(j) & ".Rd = " & Format(mMip_Rd(j) * mcvM, "0.0  kNm"), fBody, Brushes.Black, ColL, y)
                    e.Graphics.DrawString(mMip_Rd_case(j), fBody, Brushes.Black, Col4, y)
                    y = y + LineH

                    e.Graphics.DrawString("Mop." & CStr(j) & ".Rd = " & Format(mMop_Rd(j) * mcvM, "0.0  kNm"), fBody, Brushes.Black, ColL, y)
                    e.Graphics.DrawString(mMop_Rd_case(j), fBody, Brushes.Black, Col4, y)
                    y = y + LineH
                Next
        End Select
        ' The trailing gap leaves y ready for the interaction ratios that Print_Output draws next.
        y = y + (2 * LineH)
        fBody.Dispose()
        fHead1.Dispose()
    End Sub


End Class
