' Shows the hoist beam check results on the form and prints them as a one-page calculation sheet.
' The result fields (loads, reactions, deflections, interaction ratios) must already be computed
' before either path runs. DisplayResults writes them to labels and uses DisplayPassFail to colour
' each ratio's indicator. PrintOutput picks a printer and hooks Print_Output to a new
' PrintDocument, then previews or prints it. Print_Output draws the header, data blocks, check
' results and an overall OK/FAILS verdict, with a beam sketch from DrawBeamBMP. Both paths use
' mIsCantilever to decide whether span 2 items appear.
Option Strict Off
Option Explicit On

Imports SectionProperties_NET.clsGeneral
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports SectionProperties_NET.clsGeneral.clsHSS
Imports SectionProperties_NET.clsGeneral.clsSHS

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes every result label visible first, then hides the span 2 groups when the beam is not a
    ''' cantilever. Because the labels are re-shown on each call, switching from simple to
    ''' cantilever and recalculating brings the span 2 rows back.
    ''' </summary>
    Private Sub DisplayResults()
        lblIR1.Visible = True
        lblIR2.Visible = True
        lblIR3.Visible = True
        lblIR4.Visible = True
        lblIR5.Visible = True
        lblIR20.Visible = True
        lblIR21.Visible = True
        lblIR22.Visible = True
        lblIR23.Visible = True
        lblIR24.Visible = True
        lblIR6.Visible = True
        lblIR7.Visible = True
        lblIR8.Visible = True
        lblIR9.Visible = True
        lblIR10.Visible = True
        lblIR11.Visible = True
        lblIR12.Visible = True
        lblIR13.Visible = True
        lblIR14.Visible = True

        lblResults1.Text = "Total ULS load Fz.Ed  (kN)"
        lblResults2.Text = Format(mFzTotal / 1000, "0.00")
        lblResults3.Text = "ULS reaction 1 (max) (kN)"
        lblResults4.Text = Format(mReaction1 * N_kN, "0.00")
        lblResults5.Text = "ULS reaction 2 (max) (kN)"
        lblResults6.Text = Format(mReaction2 * N_kN, "0.00")
        lblResults7.Text = "SLS deflection span 1 (mm)"
        lblResults8.Text = Format(mDeflection1, "0.00")
        ' Span 1 deflection limit is span/500; for example a 6000 mm span allows 12 mm, so 12.5 mm
        ' turns the box yellow and posts a warning through DisplayWarning. The Else branch resets
        ' the colour so a highlight from an earlier run does not linger.
        If mDeflection1 > mSpan1 / 500 Then
            lblResults8.BackColor = Color.Yellow
            DisplayWarning(lblError, "Table 7.2 c)    delta.pay > L/500")
        Else
            lblResults8.BackColor = SystemColors.Control
        End If
        If mIsCantilever Then
            lblResults9.Text = "SLS deflection span 2 (tip) (mm)"
            lblResults10.Text = Format(mDeflection2, "0.00")
            ' The cantilever tip uses the looser span/250 limit; for example a 1500 mm overhang
            ' allows 6 mm.
            If mDeflection2 > mSpan2 / 250 Then
                lblResults10.BackColor = Color.Yellow
                DisplayWarning(lblError, "Table 7.2 c)    delta.pay > L/250")
            Else
                lblResults10.BackColor = SystemColors.Control
            End If
        Else
            lblResults9.Text = ""
            lblResults10.Text = ""
        End If

        ' When the flange end check is skipped, the end ratio caption is replaced by a note and
        ' its value cleared.
        If mFlangeEndCheckNotRequired Then
            lblIR4.Text = "End check not required."
            lblIR3.Text = ""
        Else
            lblIR4.Text = "End.    Fz.Ed / Ff.Rd ="
            lblIR3.Text = Format(mIRflangeSpan, "0.00")
        End If
        lblIR3.Text = Format(mIRflangeSpan, "0.00")
        ' Each ratio's pass/fail box is set from the same value shown beside it, so the text and
        ' colour always agree.
        DisplayPassFail(lblPassFail_span_6_7, mIRflangeSpan)
        lblIR5.Text = Format(mIRflangeEnd, "0.00")
        DisplayPassFail(lblPassFail_end_6_7, mIRflangeEnd)

        lblIR22.Text = Format(mIR_7_5_1, "0.00")
        DisplayPassFail(lblPassFail_7_5_1, mIR_7_5_1)
        If mIsCantilever Then
            lblIR24.Text = Format(mIR_7_5_2, "0.00")
            DisplayPassFail(lblPassFail_7_5_2, mIR_7_5_2)
        Else
            lblIR23.Visible = False
            lblIR24.Visible = False
            lblPassFail_7_5_2.Visible = False
        End If
        ' The lateral torsional buckling ratio is the sum of the two bending ratios; for example
        ' 0.62 + 0.25 = 0.87, which DisplayPassFail shows as a pass.
        Dim IR As Double = mIR_LTB_Myy1 + mIR_LTB_Mzz1
        lblIR8.Text = Format(mIR_LTB_Myy1, "0.00") & "    +"
        lblIR9.Text = Format(mIR_LTB_Mzz1, "0.00") & "    ="
        lblIR10.Text = Format(IR, "0.00")
        DisplayPassFail(lblPassFail_span_A_1, IR)
        If mIsCantilever Then
            IR = mIR_LTB_Myy2 + mIR_LTB_Mzz2
            lblIR12.Text = Format(mIR_LTB_Myy2, "0.00") & "    +"
            lblIR13.Text = Format(mIR_LTB_Mzz2, "0.00") & "    ="
            lblIR14.Text = Format(IR, "0.00")
            DisplayPassFail(lblPassFail_end_A_1, IR)
        Else
            lblIR11.Visible = False
            lblIR12.Visible = False
            lblIR13.Visible = False
            lblIR14.Visible = False
            lblPassFail_end_A_1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A ratio of exactly -99 hides the indicator. Any value up to and including 1 shows a blank
    ''' lime box, and anything above 1 shows a red box marked X. For example 1.00 passes and 1.01
    ''' fails. The ByRef parameters are only read.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh PrintDocument on each call and only prints if the user confirms the print
    ''' dialog. The PrintPage handler is attached just for this call.
    ''' </summary>
    Private Sub PrintOutput()

        Dim Prn As New PrintDocument

        ' StandardPrintController replaces the default controller, so no "printing page" status
        ' dialog pops up while the page is sent.
        Prn.PrintController = New StandardPrintController() 'fix random display of message

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Prn.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch (left 40, right 10, top 15, bottom 10).
            ' OriginAtMargins moves the page Graphics origin to the top-left margin corner.
            Prn.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            Prn.OriginAtMargins = True
        Else
            ' Cancelling the dialog drops the document and returns before any handler is attached.
            Prn = Nothing
            Exit Sub
        End If

        ' Both the modal preview dialog and Print finish before the next statement, so removing
        ' the handler afterwards does not cut off rendering.
        AddHandler Prn.PrintPage, AddressOf Print_Output

        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = Prn
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            Prn.Print()
        End If
        RemoveHandler Prn.PrintPage, AddressOf Print_Output
    End Sub

    ''' <summary>
    ''' Draws the whole sheet on one page; e.HasMorePages is never set, so printing stops after this
    ''' page. If the shared header routine returns False, nothing else is drawn. Otherwise text
    ''' starts at Y = 180, below the header.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Y As Single

        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            Y = 180
        Else
            Exit Sub
        End If

        ' Splits the margin width into ten equal columns used as tab stops. For example a width of
        ' 775 gives W1 = CInt(77.5) = 78, so X6 sits 390 to the right of X1 and acts as the
        ' half-page column for second items on a line.
        Dim W1 As Integer = CInt(e.MarginBounds.Width / 10)
        Dim X1 = e.MarginBounds.X
        Dim X2 As Single = X1 + W1
        Dim X3 As Single = X1 + 2 * W1
        Dim X4 As Single = X1 + 3 * W1
        Dim X5 As Single = X1 + 4 * W1
        Dim X6 As Single = X1 + 5 * W1
        Dim X7 As Single = X1 + 6 * W1
        Dim X8 As Single = X1 + 7 * W1
        Dim X9 As Single = X1 + 8 * W1
        Dim X10 As Single = X1 + 9 * W1

        ' Fonts are created for each page and disposed at the end of this handler.
        Dim VerySmallFont As New Font("Courier New", 10)
        Dim SmallFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim SmallFontUnderline As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim Symbol_Font As New Font("Symbol", 10)

        ' Every text row advances Y by one font height measured on the page Graphics. A step of 2
        ' * LineSpacing leaves a blank line between sections.
        Dim LineSpacing As Single = VerySmallFont.GetHeight(e.Graphics)
        Dim XY As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString(mTitle, VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + 2 * LineSpacing
        e.Graphics.DrawString("Hoist data", SmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing '1
        e.Graphics.DrawString(" SWL   = " & Format(mSWL * N_kN, "0.0") & " kN", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing '2
        Dim Text As String
        ' A positive wheel spacing is taken to mean a four-wheeled trolley and adds the spacing in
        ' the right-hand column. Zero or negative prints the two-wheeled wording.
        If mWheelCentres > 0 Then
            Text = " Trolley is 4 wheeled and weighs " & Format(mTrolleyWeight * N_kN, "0.0 ") & " kN."
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)

            Text = "  Wheels at " & mWheelCentres & " mm c/c longitudinally."
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X6, Y)
            Y = Y + LineSpacing
        Else
            Text = " Trolley is 2 wheeled and weighs " & Format(mTrolleyWeight * N_kN, "0.0 ") & " kN."
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)
            Y = Y + LineSpacing
        End If

        e.Graphics.DrawString(" Wheel flange edge distance n (mm) = " & mWheelDistance, VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing ' 3
        e.Graphics.DrawString(" Wheel end distance Xe (mm) = " & mEndDistanceXe, VerySmallFont, Brushes.Black, X1, Y)
        If mHaveEndSupport Then
            e.Graphics.DrawString(" Flange ends are supported (fig 6.2)", VerySmallFont, Brushes.Black, X6, Y)
        Else
            e.Graphics.DrawString(" Flange ends are not supported (fig 6.2)", VerySmallFont, Brushes.Black, X6, Y)
        End If

        Y = Y + LineSpacing '3
        Text = " Hoist speed = " & mHoistVelocity & " m/s.   Hoist class = HC" & mHoistClass & ".     " & Chr(216) & "2 = " & Format(mPhi2, "0.00")
        e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        Text = " Total vertical load (trolley+hook load, ULS).     Fz(total) = " & Format(mFzTotal * N_kN, "0.00") & " kN"
        e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        Text = " Transverse load (ULS) (1991-3 2.5.1.2) Fy.Ed = 5% * 1.35*(Trolley + SWL) = " & Format(mFyTotal * N_kN, "0.00") & " kN"
        e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + 2 * LineSpacing
        e.Graphics.DrawString("Beam data", SmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing '1
        e.Graphics.DrawString(" Section  " & _section.UserDescription, VerySmallFont, Brushes.Black, X1, Y)
        e.Graphics.DrawString("Fy (MPa) " & mFy, VerySmallFont, Brushes.Black, X6, Y)

        Y = Y + LineSpacing '2
        e.Graphics.DrawString(" D = " & _section.Depth, VerySmallFont, Brushes.Black, X1, Y)
        e.Graphics.DrawString("Bf = " & _section.Bflange, VerySmallFont, Brushes.Black, X3, Y)
        e.Graphics.DrawString("Tf = " & _section.Tflange, VerySmallFont, Brushes.Black, X5, Y)
        e.Graphics.DrawString("tw = " & _section.tweb, VerySmallFont, Brushes.Black, X7, Y)

        Y = Y + LineSpacing '3
        e.Graphics.DrawString(" Compression flange buckling lengths (k.LTB * span).", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing '4
        ' Buckling lengths for span 2 are only listed for cantilevers.
        If mIsCantilever Then
            Text = " Span 1 = " & Format(mSpan1_Lc, "0.0") & "    Span 2 = " & Format(mSpan2_Lc, " 0.0")
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)
        Else
            e.Graphics.DrawString(" Span 1 = " & Format(mSpan1_Lc, "0.0"), VerySmallFont, Brushes.Black, X1, Y)
        End If

        Y = Y + LineSpacing '
        e.Graphics.DrawString(" ULS max/min reactions under dynamic loads and beam self weight (kN)", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing '
        e.Graphics.DrawString("R1 = " & Format(mReaction1 * N_kN, "0.0"), VerySmallFont, Brushes.Black, X2, Y)
        e.Graphics.DrawString("R2 = " & Format(mReaction2 * N_kN, "0.0"), VerySmallFont, Brushes.Black, X4, Y)

        Y = Y + LineSpacing '
        ' The sketch is a 200 by 40 box placed at column X7 on the current row. Y is not advanced
        ' by its height, so it sits beside the span lines that follow rather than below them.
        Dim R As New Rectangle
        R.X = X7
        R.Y = Y
        R.Width = 200
        R.Height = R.Width / 5
        ' Using disposes the bitmap returned by DrawBeamBMP as soon as it has been drawn onto the
        ' page.
        Using bmpBeam As Bitmap = DrawBeamBMP(R.Width, R.Height)
            e.Graphics.DrawImage(bmpBeam, R)
        End Using

        ' Select Case True runs the first branch whose flag is True. If neither mIsSimple nor
        ' mIsCantilever is set, no span lengths are printed and Y does not move here.
        Select Case True
            Case mIsSimple
                e.Graphics.DrawString(" span 1 = " & Format(mSpan1, "#####") & " mm", VerySmallFont, Brushes.Black, X1, Y)
                Y = Y + LineSpacing
            Case mIsCantilever
                e.Graphics.DrawString(" span 1 = " & Format(mSpan1, "#####") & " mm", VerySmallFont, Brushes.Black, X1, Y)
                Y = Y + LineSpacing
                e.Graphics.DrawString(" span 2 = " & Format(mSpan2, "#####") & " mm", VerySmallFont, Brushes.Black, X1, Y)
                Y = Y + LineSpacing
        End Select

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Max deflection under static load (SLS)", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        ' The bracketed ratio is span over deflection rounded to a whole number; for example 6000
        ' / 10 prints "(span/600)".
        Text = " Span 1 = " & Format(mDeflection1, "0.00") & " mm    (span/" & Format(mSpan1 / mDeflection1, "0") & ")"
        e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)

        If mIsCantilever Then
            Text = "Span 2 = " & Format(mDeflection2, "0.00") & " mm     (span 2/" & Format(mSpan2 / mDeflection2, "###0") & ")"
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X6, Y)
        End If

        Y = Y + 2 * LineSpacing
        e.Graphics.DrawString("6.7 Resistance of flange to wheel loads.", SmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Ff.Rd remote from beam end  (kN) = " & Format(mFfRd_span * N_kN, "0.0"), VerySmallFont, Brushes.Black, X1, Y)
        ' The beam-end flange resistance is printed only when the end check applies; otherwise
        ' that half of the row stays empty.
        If mFlangeEndCheckNotRequired Then

        Else
            e.Graphics.DrawString("Ff.Rd beam end (kN) = " & Format(mFfRd_end * N_kN, "0.0"), VerySmallFont, Brushes.Black, X6, Y)
        End If

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Interaction ratio(s). Includes superposition when wheel spacing < 1.5B", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Fz.Ed/Ff.Rd remote = " & Format(mIRflangeSpan, "0.000"), VerySmallFont, Brushes.Black, X1, Y)

        ' The end ratio is replaced by the reason it was not needed, so the row has the same
        ' layout either way.
        If mFlangeEndCheckNotRequired Then
            e.Graphics.DrawString("End check not required as Xe > 2*sqr(2)*(m+n).", VerySmallFont, Brushes.Black, X5, Y)
        Else
            e.Graphics.DrawString("Fz.Ed/Ff.Rd beam end = " & Format(mIRflangeEnd, "0.00"), VerySmallFont, Brushes.Black, X5, Y)
        End If

        Y = Y + 2 * LineSpacing
        e.Graphics.DrawString("7.5 Stress check. Includes superposition when wheel spacing < 1.5B", SmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Flange local stresses due to wheel loads.   Note   " & mchrGamma & "M.ser=1", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" " & mchrSigma & "_ox.Ed  = " & Format(mf_oxEdser, "##0.0"), VerySmallFont, Brushes.Black, X1, Y)
        e.Graphics.DrawString(mchrSigma & "_oy.Ed  = " & Format(mf_oyEdser, "##0.0"), VerySmallFont, Brushes.Black, X5, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Check stress state at midspan of span 1 and also at R2 for cantilevers.", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Span 1. " & mchrSigma & "_x.Ed.ser = " & Format(mf_xEd1_ser, "0.00"), VerySmallFont, Brushes.Black, X1, Y)
        ' The transverse stress is printed as a magnitude, so a negative mf_oyEdser appears
        ' positive.
        e.Graphics.DrawString(mchrSigma & "_y.Ed.ser = " & Format(Math.Abs(mf_oyEdser), "0.00"), VerySmallFont, Brushes.Black, X5, Y)
        e.Graphics.DrawString(mchrTau & "_Ed.ser = " & Format(mTor_Ed2_ser, "0.0"), VerySmallFont, Brushes.Black, X8, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" (7.2d) = " & Format(mEquivStress1, "0.00"), VerySmallFont, Brushes.Black, X1, Y)
        e.Graphics.DrawString("IR = (7.2d)/fy = " & Format(mIR_7_5_1, "0.00"), VerySmallFont, Brushes.Black, X5, Y)
        e.Graphics.DrawString("IR = (7.2b)/fy = " & mIR_7_5_shear.ToString("0.00"), VerySmallFont, Brushes.Black, X8, Y)

        Y = Y + LineSpacing
        ' The span 2 stress rows and their extra line advance appear only for cantilevers;
        ' otherwise the section heading follows directly.
        If mIsCantilever Then

            e.Graphics.DrawString(" Span 2. " & mchrSigma & "_x.Ed.ser = " & Format(mf_xEd2_ser, "0.00"), VerySmallFont, Brushes.Black, X1, Y)
            e.Graphics.DrawString(mchrSigma & "_y.Ed.ser = " & Format(Math.Abs(mf_oyEdser), "0.00"), VerySmallFont, Brushes.Black, X5, Y)

            Y = Y + LineSpacing
            e.Graphics.DrawString(" (7.2d) = " & Format(mEquivStress2, "0.00"), VerySmallFont, Brushes.Black, X1, Y)
            e.Graphics.DrawString("IR = (7.2d)/fy = " & Format(mIR_7_5_2, "0.00"), VerySmallFont, Brushes.Black, X5, Y)

            Y = Y + LineSpacing
        End If

        Y = Y + LineSpacing
        e.Graphics.DrawString("Annex A Lateral Torsional Buckling check", SmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        e.Graphics.DrawString(" Ignore the torsion component as the structural model is to ", VerySmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        e.Graphics.DrawString(" use the bottom flange to take the lateral load, see 5.6.2 (4).", VerySmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        e.Graphics.DrawString(" The value of Mz.Rd used in IRs below is halved to account for this.", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + 2 * LineSpacing
        e.Graphics.DrawString(" Resistance moments for beam (from 1993-1-1)", VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Mb.Rd = " & Format(mMy_Rd, "0.00") & "   Mz.Rd (100%) = " & Format(mMz_Rd, "0.00"), VerySmallFont, Brushes.Black, X1, Y)

        Y = Y + LineSpacing
        e.Graphics.DrawString(" Design moments. Span 1", VerySmallFont, Brushes.Black, X1, Y)
        e.Graphics.DrawString("My.Ed = " & Format(mMyy1_Ed * Nmm_kNm, "0.00"), VerySmallFont, Brushes.Black, X5, Y)
        e.Graphics.DrawString("Mz.Ed = " & Format(mMzz1_Ed * Nmm_kNm, "0.00"), VerySmallFont, Brushes.Black, X7, Y)

        Y = Y + LineSpacing
        If mIsCantilever Then
            e.Graphics.DrawString(" Design moments. Span 2", VerySmallFont, Brushes.Black, X1, Y)
            e.Graphics.DrawString("My.Ed = " & Format(mMyy2_Ed * Nmm_kNm, "0.00"), VerySmallFont, Brushes.Black, X5, Y)
            e.Graphics.DrawString("Mz.Ed = " & Format(mMzz2_Ed * Nmm_kNm, "0.00"), VerySmallFont, Brushes.Black, X7, Y)
        End If

        Y = Y + 2 * LineSpacing
        ' Both span sums are always computed because the overall verdict below needs them. The
        ' span 2 line is printed only for cantilevers.
        Dim IR_span1 = mIR_LTB_Myy1 + mIR_LTB_Mzz1
        Dim IR_span2 = mIR_LTB_Myy2 + mIR_LTB_Mzz2
        Text = " Span 1. (A.1)   " & Format(mIR_LTB_Myy1, "0.00") & " + " & Format(mIR_LTB_Mzz1, "0.00") & " = " _
               & Format(IR_span1, "0.00")
        e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        If mIsCantilever Then
            Text = " Span 2. (A.1)   " & Format(mIR_LTB_Myy2, "0.00") & " + " & Format(mIR_LTB_Mzz2, "0.00") & " = " _
                   & Format(IR_span2, "0.00")
            e.Graphics.DrawString(Text, VerySmallFont, Brushes.Black, X1, Y)


        End If
        Y = Y + 2 * LineSpacing
        ' For a simple beam the span 2 values are set equal to span 1, so the combined test
        ' depends only on span 1 results. mIR_7_5_2 is a form field, so the copied value stays
        ' after printing.
        If mIsSimple = True Then
            IR_span2 = IR_span1 'avoids need for IR_span1 in overall pass.fail test
            mIR_7_5_2 = mIR_7_5_1
        End If
        ' The section is OK only if all seven ratios are at most 1. For example six ratios at 0.9
        ' and one at 1.05 prints "Section FAILS".
        If mIRflangeSpan <= 1 And mIRflangeEnd <= 1 And IR_span1 <= 1 And IR_span2 <= 1 _
                And mIR_7_5_1 <= 1 And mIR_7_5_2 <= 1 And mIR_7_5_shear <= 1 Then
            e.Graphics.DrawString(" Section  " & _section.UserDescription & "    OK", SmallFontUnderline, Brushes.Black, X4, Y)
        Else
            e.Graphics.DrawString(" Section FAILS", VerySmallFont, Brushes.Black, X4, Y)
        End If

        Y = Y + LineSpacing
        Y = Y + LineSpacing
        ' The three footer strings are printed one line apart at the foot of the sheet.
        e.Graphics.DrawString(Footer1, VerySmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        e.Graphics.DrawString(Footer2, VerySmallFont, Brushes.Black, X1, Y)
        Y = Y + LineSpacing
        e.Graphics.DrawString(Footer3, VerySmallFont, Brushes.Black, X1, Y)

        VerySmallFont.Dispose()
        SmallFont.Dispose()
        SmallFontUnderline.Dispose()
        Symbol_Font.Dispose()


    End Sub

    ''' <summary>
    ''' Draws a small elevation sketch of the beam with two supports and two wheel pairs, scaled to
    ''' fit a bitmap of the given size. The caller owns and disposes the returned bitmap.
    ''' </summary>
    Private Function DrawBeamBMP(wid As Double, hgt As Double) As Bitmap
        Dim bmpTemp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim grfx As Graphics = Graphics.FromImage(bmpTemp)
        Dim X1 As Single, Y1 As Single, X2 As Single, Y2 As Single

        grfx.Clear(Color.White)

        Dim PenDimensions As New Pen(Color.Black, 2)

        ' Moving the origin to mid-height lets the beam be drawn symmetrically above and below y =
        ' 0.
        grfx.TranslateTransform(0, hgt / 2)

        'scale to use 90% of area
        Dim ScaleX As Double
        ' The horizontal scale fits the spans plus two end distances into 90% of the width. The
        ' vertical scale fits the depth into 70% of the height, and the smaller of the two is
        ' used. For example, width 200, span 6000 and Xe 200 give 180 / 6400 = 0.028125. Height 40
        ' and depth 300 give 28 / 300 = 0.093, so Scale = 0.028125.
        If mIsSimple Then
            ScaleX = 0.9 * wid / (mSpan1 + 2 * mEndDistanceXe)
        Else
            ScaleX = 0.9 * wid / (mSpan1 + mSpan2 + 2 * mEndDistanceXe)
        End If

        Dim ScaleY = 0.7 * hgt / _section.Depth
        Dim Scale = Math.Min(ScaleX, ScaleY)


        Dim R As New Rectangle

        ' Wheel diameter is a third of the scaled depth, rounded when stored as Short; with the
        ' numbers above, 0.028125 * 300 / 3 = 2.81 becomes 3.
        Dim dia As Short = Scale * _section.Depth / 3

        'Beam
        X1 = 0.05 * wid
        ' The beam outline always runs from 5% to 95% of the width, whatever the scale. Only its
        ' depth follows Scale, so supports and wheels placed using Scale need not line up with the
        ' drawn ends.
        Y1 = -Scale * _section.Depth / 2
        X2 = wid - 0.05 * wid
        Y2 = Scale * _section.Depth / 2

        R.X = CInt(X1)
        R.Y = CInt(Y1)
        R.Width = CInt(X2 - X1)
        R.Height = CInt(Y2 - Y1)

        grfx.FillRectangle(Brushes.LightGray, R)
        grfx.DrawRectangle(Pens.Black, R)


        ' A second outline inset 2 pixels top and bottom suggests the flanges.
        R.Y = R.Y + 2
        R.Height = R.Height - 4
        grfx.DrawRectangle(Pens.Black, R)

        'supports
        Dim SupportHgt As Single = 3
        ' Supports are small black blocks above the beam. The first is placed Xe from the left
        ' end, and the second is shifted from it by the scaled span 1.
        X1 = 0.05 * wid + Scale * mEndDistanceXe - SupportHgt / 2
        Y1 = -Scale * _section.Depth / 2 - 3 * SupportHgt
        R.X = CInt(X1)
        R.Y = CInt(Y1)
        R.Width = CInt(SupportHgt)
        R.Height = CInt(3 * SupportHgt)
        grfx.FillRectangle(Brushes.Black, R)

        R.X = CInt(R.X + Scale * mSpan1 - SupportHgt / 2)
        grfx.FillRectangle(Brushes.Black, R)

        ' Wheels sit just inside the bottom edge. The left pair starts Xe from the left end, and
        ' the right pair mirrors it from the right end. With zero wheel spacing, the two wheels of
        ' each pair coincide.
        X1 = 0.05 * wid + Scale * mEndDistanceXe
        Y1 = Scale * _section.Depth / 2 - dia / 2 - SupportHgt

        R.X = CInt(X1 - dia / 2)
        R.Y = CInt(Y1 - dia / 2)
        R.Width = CInt(dia)
        R.Height = R.Width
        grfx.DrawEllipse(PenDimensions, R)

        X1 = X1 + Scale * mWheelCentres
        R.X = CInt(X1 - dia / 2)
        grfx.DrawEllipse(PenDimensions, R)

        X1 = wid - 0.05 * wid
        X1 = X1 - Scale * mEndDistanceXe
        R.X = CInt(X1 - dia / 2)
        grfx.DrawEllipse(PenDimensions, R)

        X1 = X1 - Scale * mWheelCentres
        R.X = CInt(X1 - dia / 2)
        grfx.DrawEllipse(PenDimensions, R)

        ' A line at wheel-centre height joins each pair of wheels to show it as one trolley; the
        ' second line reuses Y1 and Y2 from the first.
        X1 = 0.05 * wid + Scale * mEndDistanceXe
        Y1 = Y1
        X2 = X1 + Scale * mWheelCentres
        Y2 = Y1
        grfx.DrawLine(PenDimensions, X1, Y1, X2, Y2)

        X1 = wid - 0.05 * wid
        X1 = X1 - Scale * mEndDistanceXe
        X2 = X1 - Scale * mWheelCentres
        grfx.DrawLine(PenDimensions, X1, Y1, X2, Y2)


        ' Only the pen and Graphics are released here; the bitmap is returned still open.
        PenDimensions.Dispose()
        grfx.Dispose()

        Return bmpTemp

    End Function

End Class
