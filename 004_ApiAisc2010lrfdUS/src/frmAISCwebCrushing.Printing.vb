' Prints a single-page calculation sheet for the concentrated-force checks on a beam web and
' flanges, using values that the form already holds. Print_Output is the PrintPage handler. It
' draws the common header, then the title, design method, units, section dimensions and input
' data, and then hands a running vertical cursor to a code-specific routine. That routine is
' Print360 for design code "360" and Print1989 otherwise, after which the three footer lines are
' drawn. Stored values are multiplied by the conversion factors mcvL, mcvF, mcvP and mcvM before
' formatting. Checkbox states on the form decide which check blocks appear.
Imports ApiAisc2010lrfdUS.General1

Imports UserData_NET
Imports System.Windows.Forms

Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

#Region "Exposed Functions"

    ' output

#End Region

    ''' <summary>
    ''' PrintPage handler that draws the whole sheet on one page; e.HasMorePages is never set, so
    ''' printing stops after this page. Each call creates its own fonts, pens and brushes and
    ''' disposes them at the end.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Draw to the printer using Graphics
        ' object e.
        ' This method is called whenever a new page is printed.

        Const kNumColumns As Integer = 10

        Dim lColumnWidth As Integer
        ' Splits the printable width into ten equal columns; CInt uses banker's rounding, so a
        ' width of 650 gives 65 and a width of 675 (67.5) gives 68. With MarginBounds.X = 100 and
        ' width 650, lColumn2 = 230, lColumn4 = 360 and lColumn6 = 490.
        lColumnWidth = CInt(e.MarginBounds.Width / kNumColumns)


        Dim lMarginLeft As Integer = e.MarginBounds.X
        Dim lColumn1 As Single = lMarginLeft + (lColumnWidth)
        Dim lColumn2 As Single = lMarginLeft + (2 * lColumnWidth)
        Dim lColumn3 As Single = lMarginLeft + (3 * lColumnWidth)
        Dim lColumn4 As Single = lMarginLeft + (4 * lColumnWidth)
        Dim lColumn5 As Single = lMarginLeft + (5 * lColumnWidth)
        Dim lColumn6 As Single = lMarginLeft + (6 * lColumnWidth)
        Dim lColumn7 As Single = lMarginLeft + (7 * lColumnWidth)
        Dim lColumn8 As Single = lMarginLeft + (8 * lColumnWidth)
        Dim lColumn9 As Single = lMarginLeft + (9 * lColumnWidth)

        Dim fPlainText As New Font("Courier New", 10, FontStyle.Regular)
        Dim fPlainTextBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim p As New Pen(Color.Black, 1)
        Dim pRed As New Pen(Color.Red, 1)
        Dim f As New Font("Arial", 8, FontStyle.Regular)
        Dim fRed As New SolidBrush(Color.Red)
        Dim fBlack As New SolidBrush(Color.Black)

        Dim lLineHeight As Single
        ' Line spacing of 10 pt Courier New in the page's graphics units; every row advance below
        ' is a multiple of this value.
        lLineHeight = fPlainText.GetHeight(e.Graphics)
        Dim lOrigin As SizeF
        lOrigin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim lNow As Date
        lNow = Today

        ' Draws the shared sheet header before any body text, so the body must start below it.
        Call PrintCalcSheetHeaderNET(mRegisteredUser, e, False)

        ' Fixed starting height for the body in page units, independent of MarginBounds.Y, chosen
        ' to clear the header just drawn.
        Dim lY As Single = 180

        e.Graphics.DrawString(mTitle, fPlainTextBold, Brushes.Black, lMarginLeft, lY)
        lY = lY + lLineHeight

        ' The design-method line appears only for code "360", with LRFD or ASD chosen from
        ' mDesignMethod.
        If mDesignCode = "360" Then

            If mDesignMethod = "LRFD" Then
                e.Graphics.DrawString("Design method = LRFD", fPlainText, Brushes.Black, lMarginLeft, lY)
            Else
                e.Graphics.DrawString("Design method = ASD", fPlainText, Brushes.Black, lMarginLeft, lY)
            End If
        End If


        ' Advances even when no design-method line was drawn, so the units line sits at the same
        ' height for both codes.
        lY = lY + lLineHeight

        ' Any unit setting other than "US" is labelled as metric.
        If mLoadUnits = "US" Then
            e.Graphics.DrawString("Units are; kips, inch, ksi", fPlainText, Brushes.Black, lMarginLeft, lY)
        Else
            e.Graphics.DrawString("Units are; kN, mm, MPa", fPlainText, Brushes.Black, lMarginLeft, lY)
        End If


        lY = lY + 2 * lLineHeight

        ' Section dimensions share one row, placed at columns 0, 2, 4 and 6 of the ten-column
        ' grid.
        e.Graphics.DrawString("Section :   " + mS.UserDescription, fPlainText, Brushes.Black, lMarginLeft, lY)
        lY = lY + lLineHeight
        ' Stored lengths are scaled by mcvL and shown with two decimals, e.g. 12.3 becomes
        ' "12.30".
        e.Graphics.DrawString("D = " + Format((mS.Depth * (mcvL)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)
        e.Graphics.DrawString("Bf = " + Format((mS.Bflange1 * (mcvL)), "0.00"), fPlainText, Brushes.Black, lColumn2, lY)
        e.Graphics.DrawString("Tf = " + Format((mS.Tflange1 * (mcvL)), "0.00"), fPlainText, Brushes.Black, lColumn4, lY)
        e.Graphics.DrawString("tw = " + Format((mS.tweb * (mcvL)), "0.00"), fPlainText, Brushes.Black, lColumn6, lY)

        lY = lY + 2 * lLineHeight
        e.Graphics.DrawString("Input data", fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        ' Stresses use mcvF; the padded labels line up the values because Courier New is
        ' monospaced.
        e.Graphics.DrawString("Flange yield      Fyf   " + Format((mFyf * (mcvF)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        e.Graphics.DrawString("Web yield         Fyw   " + Format((mFyw * (mcvF)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + 2 * lLineHeight
        e.Graphics.DrawString("Bearing length    N     " + Format((mNbearing * (mcvL)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        e.Graphics.DrawString("Distance          k     " + Format((mkflange * (mcvL)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        e.Graphics.DrawString("Unbraced          l     " + Format((mUnbraced_L * (mcvL)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + 2 * lLineHeight
        ' The applied flange force is scaled with the force factor mcvP, the same factor applied
        ' to the printed resistances so the two can be compared.
        e.Graphics.DrawString("Design force on flange  " + Format((mFlangeForce * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)


        lY = lY + 2 * lLineHeight


        ' Code "360" prints the moment, the J10 factors and then delegates to Print360; every
        ' other code goes straight to Print1989.
        If mDesignCode = "360" Then

            ' The moment is scaled by the moment factor mcvM.
            e.Graphics.DrawString("Mu or Ma                " + Format((mMua_WSB * (mcvM)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, lY)

            lY = lY + 2 * lLineHeight

            ' LRFD lists resistance factors (phi); any other method lists safety factors (omega).
            ' Both use the same two-row layout.
            If mDesignMethod = "LRFD" Then

                ' Phi's 
                e.Graphics.DrawString("Resistance factors", fPlainText, Brushes.Black, lMarginLeft, lY)
                lY = lY + lLineHeight
                ' CStr prints the factor unformatted, so it shows its full stored precision rather
                ' than two decimals.
                e.Graphics.DrawString("J10.1  " + mchrPhi + " = " + CStr(mPhi_1), fPlainText, Brushes.Black, lMarginLeft, lY)
                e.Graphics.DrawString("J10.2  " + mchrPhi + " = " + CStr(mPhi_2), fPlainText, Brushes.Black, lColumn3, lY)
                e.Graphics.DrawString("J10.3  " + mchrPhi + " = " + CStr(mPhi_3), fPlainText, Brushes.Black, lColumn6, lY)
                lY = lY + lLineHeight
                e.Graphics.DrawString("J10.4  " + mchrPhi + " = " + CStr(mPhi_4), fPlainText, Brushes.Black, lMarginLeft, lY)
                e.Graphics.DrawString("J10.5  " + mchrPhi + " = " + CStr(mPhi_5), fPlainText, Brushes.Black, lColumn3, lY)


            Else
                'Omega's
                e.Graphics.DrawString("Safety factors", fPlainText, Brushes.Black, lMarginLeft, lY)
                lY = lY + lLineHeight
                e.Graphics.DrawString("J10.1  " + mchrOmega + " = " + CStr(mOmega_1), fPlainText, Brushes.Black, lMarginLeft, lY)
                e.Graphics.DrawString("J10.2  " + mchrOmega + " = " + CStr(mOmega_2), fPlainText, Brushes.Black, lColumn3, lY)
                e.Graphics.DrawString("J10.3  " + mchrOmega + " = " + CStr(mOmega_3), fPlainText, Brushes.Black, lColumn6, lY)
                lY = lY + lLineHeight
                e.Graphics.DrawString("J10.4  " + mchrOmega + " = " + CStr(mOmega_4), fPlainText, Brushes.Black, lMarginLeft, lY)
                e.Graphics.DrawString("J10.5  " + mchrOmega + " = " + CStr(mOmega_5), fPlainText, Brushes.Black, lColumn3, lY)

            End If

            ' interaction ratios
            lY = lY + 2 * lLineHeight
            ' Bold heading, followed by a blank row before the per-check results.
            e.Graphics.DrawString("Interaction ratios.", fPlainTextBold, Brushes.Black, lMarginLeft, lY)
            lY = lY + 2 * lLineHeight
            ' The code-specific routine draws the individual checks starting from lY.
            Print360(lY, e)

        Else

            lY = lY + 2 * lLineHeight
            e.Graphics.DrawString("Interaction ratios.", fPlainTextBold, Brushes.Black, lMarginLeft, lY)
            lY = lY + 2 * lLineHeight
            ' y is passed ByRef, so lY returns already advanced past the last row Print1989 drew.
            Print1989(lY, e)


        End If


        ' Footer text comes from General1 and is placed three rows below the last result.
        lY = lY + 3 * lLineHeight
        e.Graphics.DrawString(General1.Footer1, fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        e.Graphics.DrawString(General1.Footer2, fPlainText, Brushes.Black, lMarginLeft, lY)

        lY = lY + lLineHeight
        e.Graphics.DrawString(General1.Footer3, fPlainText, Brushes.Black, lMarginLeft, lY)

        ' Releases the GDI objects created at the start of this call; they are rebuilt on every
        ' page event.
        fPlainText.Dispose()
        fPlainTextBold.Dispose()
        p.Dispose()
        pRed.Dispose()
        f.Dispose()
        fRed.Dispose()
        fBlack.Dispose()


    End Sub

    ''' <summary>
    ''' Draws the 1989 checks from K1.2 to K1.6 starting at y and leaves y at the last row used. It
    ''' rebuilds the same ten-column grid as Print_Output, so OK or XX always appears at column 3.
    ''' Each section is preceded by a two-row gap even when its checkbox is clear, so skipped checks
    ''' leave blank space.
    ''' </summary>
    Private Sub Print1989(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Draw to the printer using Graphics
        ' object e.

        Const kNumColumns As Integer = 10

        Dim lColumnWidth As Integer
        ' Same column calculation as Print_Output, so positions match the rest of the sheet.
        lColumnWidth = CInt(e.MarginBounds.Width / kNumColumns)


        Dim lMarginLeft As Integer = e.MarginBounds.X
        Dim lColumn1 As Single = lMarginLeft + (lColumnWidth)
        Dim lColumn2 As Single = lMarginLeft + (2 * lColumnWidth)
        Dim lColumn3 As Single = lMarginLeft + (3 * lColumnWidth)
        Dim lColumn4 As Single = lMarginLeft + (4 * lColumnWidth)
        Dim lColumn5 As Single = lMarginLeft + (5 * lColumnWidth)
        Dim lColumn6 As Single = lMarginLeft + (6 * lColumnWidth)
        Dim lColumn7 As Single = lMarginLeft + (7 * lColumnWidth)
        Dim lColumn8 As Single = lMarginLeft + (8 * lColumnWidth)
        Dim lColumn9 As Single = lMarginLeft + (9 * lColumnWidth)


        Dim fPlainText As New Font("Courier New", 10, FontStyle.Regular)
        Dim fPlainTextBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim p As New Pen(Color.Black, 1)
        Dim pRed As New Pen(Color.Red, 1)
        Dim f As New Font("Arial", 8, FontStyle.Regular)
        Dim fRed As New SolidBrush(Color.Red)
        Dim fBlack As New SolidBrush(Color.Black)

        Dim lLineHeight As Single
        ' Must match the caller's font so row spacing stays consistent across the sheet.
        lLineHeight = fPlainText.GetHeight(e.Graphics)
        Dim lOrigin As SizeF
        lOrigin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim lNow As Date
        lNow = Today

        ''''' 1989 non-LRFD / ASD
        '***** K1.2.Local Flange Bending *****
        If chkFLB.CheckState = CheckState.Checked Then
            ' Each block prints the heading, the resistance scaled by mcvP, then the interaction
            ' ratio with a verdict on the same row.
            e.Graphics.DrawString("K1.2. Local Flange bending ", fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight


            e.Graphics.DrawString("Resistance (K1-1) = " + Format((mPlimLFB * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight
            e.Graphics.DrawString("IR = " + Format((mIR_LFB), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
            ' The verdict uses the unrounded ratio: 1.004 prints as "1.00" but still gets XX,
            ' while exactly 1 gets OK.
            If mIR_LFB <= 1 Then
                e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
            Else
                e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
            End If

        End If

        '***** K1.3.Local Web yielding *****
        y = y + 2 * lLineHeight
        If chkLWY.CheckState = CheckState.Checked Then

            e.Graphics.DrawString("K1.3. Local web yielding", fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight

            ' chkLWYend chooses between the beam-end resistance (K1-3) and the within-span
            ' resistance (K1-2); only one is printed.
            If chkLWYend.CheckState = CheckState.Checked Then


                e.Graphics.DrawString("Load is at beam end.", fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight

                e.Graphics.DrawString("Resistance (K1-3) = " + Format((mPlimLWYend * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight
                e.Graphics.DrawString("IR = " + Format((mIR_LWYend), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                If mIR_LWYend <= 1 Then
                    e.Graphics.DrawString("OK", fPlainText, Brushes.Black, lColumn3, y)
                Else
                    e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                End If

            Else

                e.Graphics.DrawString("Resistance (K1-2) = " + Format((mPlimLWYspan * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight
                e.Graphics.DrawString("IR = " + Format((mIR_LWYspan), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                If mIR_LWYspan <= 1 Then
                    e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
                Else
                    e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                End If

            End If

        End If

        '***** K1.4.Web Crippling**********
        y = y + 2 * lLineHeight
        If chkWC.CheckState = CheckState.Checked Then
            e.Graphics.DrawString("K1.4. Web crippling", fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight

            ' chkWCend chooses between the beam-end (K1-5) and within-span (K1-4) crippling values
            ' in the same way.
            If chkWCend.CheckState = CheckState.Checked Then


                e.Graphics.DrawString("Load is at beam end.", fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight

                e.Graphics.DrawString("Resistance (K1-5) = " + Format((mPlimWCend1 * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight
                e.Graphics.DrawString("IR = " + Format((mIR_WCend1), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                If mIR_WCend1 <= 1 Then
                    e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
                Else
                    e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                End If

            Else

                e.Graphics.DrawString("Resistance (K1-4) = " + Format((mPlimWCspan * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight
                e.Graphics.DrawString("IR = " + Format((mIR_WCspan), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                If mIR_WCspan <= 1 Then
                    e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
                Else
                    e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                End If

            End If
        End If

        '***** K1.5.WCompression flange restrained???
        y = y + 2 * lLineHeight
        ' A positive mPlimWSB1 means resistances are printed; zero or negative prints only a
        ' "check not required" line for whichever restraint case chkWSBrestrained selects.
        If mPlimWSB1 > 0 Then
            If chkWSB.CheckState = CheckState.Checked Then

                e.Graphics.DrawString("K1.5. Sideway web buckling", fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight

                ' The restrained case reports K1-6 from mPlimWSB1 and mIR_WSB1; the unrestrained
                ' case reports K1-7 from mPlimWSB2 and mIR_WSB2.
                If chkWSBrestrained.CheckState = CheckState.Checked Then

                    '3.0 Compression flange restrained???

                    e.Graphics.DrawString("Compression flange is restrained.", fPlainText, Brushes.Black, lMarginLeft, y)
                    y = y + lLineHeight

                    e.Graphics.DrawString("Resistance (K1-6)= " + Format((mPlimWSB1 * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                    y = y + lLineHeight
                    e.Graphics.DrawString("IR = " + Format((mIR_WSB1), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                    If mIR_WSB1 <= 1 Then
                        e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
                    Else
                        e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                    End If
                    y = y + lLineHeight
                    ' When mEq_6_7_notreq is set, a note is added below the ratio. Its limit is
                    ' 2.3 in the restrained case and 1.7 in the unrestrained one.
                    If mEq_6_7_notreq Then
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >2.3, check not required", fPlainText, Brushes.Black, lMarginLeft, y)
                    End If


                Else

                    e.Graphics.DrawString("Compression flange is not restrained.", fPlainText, Brushes.Black, lMarginLeft, y)
                    y = y + lLineHeight

                    e.Graphics.DrawString("Resistance (K1-7)  = " + Format((mPlimWSB2 * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                    y = y + lLineHeight

                    e.Graphics.DrawString("IR = " + Format((mIR_WSB2), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
                    If mIR_WSB2 <= 1 Then
                        e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
                    Else
                        e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
                    End If
                    y = y + lLineHeight
                    If mEq_6_7_notreq Then
                        ' This branch advances one extra row before the note, so the note sits one
                        ' row lower than in the restrained case.
                        y = y + lLineHeight
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >1.7, check not required", fPlainText, Brushes.Black, lMarginLeft, y)
                    End If

                End If
            End If
        Else
            If chkWSB.CheckState = CheckState.Checked Then

                e.Graphics.DrawString("K1.5. Sideway web buckling", fPlainText, Brushes.Black, lMarginLeft, y)
                y = y + lLineHeight

                If chkWSBrestrained.CheckState = CheckState.Checked Then

                    '3.0 Compression flange restrained???

                    e.Graphics.DrawString("(K1-6) :: (h/tw)/(l/bf) >2.3, check not required", fPlainText, Brushes.Black, lMarginLeft, y)
                Else
                    e.Graphics.DrawString("(K1-7) :: (h/tw)/(l/bf) >1.7, check not required", fPlainText, Brushes.Black, lMarginLeft, y)
                End If

            End If


        End If

        '***** K1.6.Compression web buckling *************
        ' restrained against rotation???
        y = y + 2 * lLineHeight
        ' The K1.6 block is printed only when chkWSB is checked, the same checkbox that controls
        ' K1.5.
        If chkWSB.CheckState = CheckState.Checked Then

            e.Graphics.DrawString("K1.6. Compression buckling of web ", fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight

            e.Graphics.DrawString("Resistance (K1-8) = " + Format((mPlimCBW * (mcvP)), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
            y = y + lLineHeight

            e.Graphics.DrawString("IR = " + Format((mIR_CBW), "0.00"), fPlainText, Brushes.Black, lMarginLeft, y)
            If mIR_CBW <= 1 Then
                e.Graphics.DrawString("OK", fPlainTextBold, Brushes.Black, lColumn3, y)
            Else
                e.Graphics.DrawString("XX", fPlainTextBold, Brushes.Black, lColumn3, y)
            End If

        End If

        ' Disposes this routine's own GDI objects; the caller's fonts and brushes are separate
        ' instances and stay in use.
        fPlainText.Dispose()
        fPlainTextBold.Dispose()
        p.Dispose()
        pRed.Dispose()
        f.Dispose()
        fRed.Dispose()
        fBlack.Dispose()



    End Sub


End Class
