' Prints a one-page calculation sheet for an HSS joint check, built from results already stored on
' the form. PrintOutput asks the user for a printer, hooks the PrintPage event to Print_Output,
' and then either previews or prints. Print_Output draws the shared header and passes one vertical
' position Y by reference through PrintMemberData and PrintJointProperties, so each section starts
' where the one before it stopped. It then calls PrintCodeCheckResults and draws the plot image
' and a three-line footer. Every section lays out text on ten columns, each a tenth of the margin
' width, and the joint-type flags, mIsCHS and mUnits decide which rows appear.
Option Explicit On

Imports System.Drawing.Printing
Imports UserData_NET
Imports SecureOnCloudClient

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the printer dialog and, unless it is cancelled, sends the report through Print_Output
    ''' to the printer or a preview window. Margins are in hundredths of an inch, so the left margin
    ''' is five times wider than the others. With OriginAtMargins set, the drawing origin sits at
    ''' the margin corner.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintpreview As Boolean) 'use when printing both member and joint output

        Dim oPrint As New PrintDocument

        ' Cancelling the dialog returns at once, so no handler is ever attached and nothing is
        ' printed.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            oPrint.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            oPrint.DefaultPageSettings.Margins = New Printing.Margins(50, 10, 10, 10)
            oPrint.OriginAtMargins = True

        Else
            oPrint = Nothing
            Exit Sub
        End If

        ' Print and the modal preview both return only after rendering, so removing the handler
        ' afterwards does not cut the output short.
        AddHandler oPrint.PrintPage, AddressOf Print_Output

        ' The preview renders through the same PrintPage handler into a maximized modal window.
        ' The handler stays attached until the dialog closes, so printing from inside the preview
        ' still works.
        If IsPrintpreview Then
            PrintPreviewDialog1.Document = oPrint
            PrintPreviewDialog1.WindowState = System.Windows.Forms.FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            oPrint.Print()
        End If

        RemoveHandler oPrint.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' Draws the whole report on a single page. e.HasMorePages is never set, so anything pushed
    ''' past the bottom margin is not carried onto a further page.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Y As Single
        ' Y starts 180 page units down only when the header routine reports success. If it returns
        ' False, the handler exits and the page holds only whatever the header drew.
        Const Letters8_5high As Single = 180   'starting point for this printout is 180mm

        'PrintCalcSheetHeaderNET( ByVal myUser As String, ByRef ev As PrintPageEventArgs, ByVal DoNoShowUser As Boolean) As Boolean
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Y = Letters8_5high Else Exit Sub

        ' CInt rounds half to even. For example, a margin width of 765 gives 76.5, which rounds to
        ' 76, so ten columns can fall a few units short of the full width.
        Dim tab As Integer = CInt(e.MarginBounds.Width / 10)   'Divide page into 10 columns to allow for different tabbing of wide reports

        ' The section routines compute the same column positions from the same MarginBounds, so
        ' text lines up across the sections.
        Dim nl As Integer = e.MarginBounds.X        'Column one for text
        Dim nl1 As Single = nl + tab       'Column two 
        Dim nl2 As Single = nl + 2 * tab   'Column three
        Dim nl3 As Single = nl + 3 * tab   'Column four
        Dim nl4 As Single = nl + 4 * tab   'Column five
        Dim nl5 As Single = nl + 5 * tab   'Column six
        Dim nl6 As Single = nl + 6 * tab   'Column seven
        Dim nl7 As Single = nl + 7 * tab   'Column eight
        Dim nl8 As Single = nl + 8 * tab   'Column nine
        Dim nl9 As Single = nl + 9 * tab   'Column ten

        Dim f1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim fB As New Font("Courier New", 10, FontStyle.Bold)  'fb used for headings and sub-headings
        Dim fBU As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)  'fb used for headings and sub-headings

        ' Line spacing is the font height measured on the printer Graphics, so it follows the
        ' printer's resolution rather than a fixed value.
        Dim lineheight As Single = f1.GetHeight(e.Graphics)
        Dim reportFooterLoc As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Now print member data on paper
        PrintMemberData(e, Y)                       'Print details of member properties (In:mSect(), mP_r() and joint type(ie KK Gap=1.0, 3.0 = T-Y, X). out: Y = y position of nex available line) 
        ' Each section call leaves Y on the next free line, so the order of these calls fixes the
        ' order of sections on the page.
        PrintJointProperties(e, Y)        'In: mBeta_eff, mBeta_op()
        PrintCodeCheckResults(e, Y)    'prints design checks

        ' The plot goes in the third column, slightly above wherever the last section ended, so a
        ' longer report pushes the image further down.
        e.Graphics.DrawImage(picPlot.Image, nl2, Y - 10)

        'Now print footer
        Y = e.MarginBounds.Bottom - 5 * lineheight
        ' The footer position is measured up from the bottom margin and does not depend on where
        ' the body ended: three lines starting five line heights above the bottom.
        e.Graphics.DrawString(General1.Footer1, f1, Brushes.Black, nl, Y)
        Y = Y + lineheight
        e.Graphics.DrawString(General1.Footer2, f1, Brushes.Black, nl, Y)
        Y = Y + lineheight
        e.Graphics.DrawString(General1.Footer3, f1, Brushes.Black, nl, Y)
        Y = Y + lineheight
        ' Fonts hold GDI resources, so they are disposed once drawing is finished. Each section
        ' routine disposes its own local fonts the same way.
        f1.Dispose()
        fB.Dispose()
        fBU.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the title, a table of section sizes and required forces for the chord and each brace,
    ''' and then the joint geometry. It advances y by one line height per row and leaves it two
    ''' lines below the last row for the next section.
    ''' </summary>
    Private Sub PrintMemberData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        'Member data: prints dimentin of braces and chords, t, Fy, Pu, Mu for each braces
        ' ...............................Section data............H,B,t,Fy, force and moment in chord and each brace. Brace load are by unity check equation by axis.
        ' ... ....Chord...1... ....Brace 1......1.............Pu  Mu ip  Mu op
        '1.............(iD)...........H............B............t................Fy
        '1        US    in     in     in   ksi      kip     kip-in  kip-in
        '1        SI    mm     mm     mm   Mpa       kN       kNm     kNm
        'Chord   4     4     1     36.0
        'Brace 1 3.125 n.a  .28    36    68.34
        'Brace 2-n
        'Joint geometry:
        'joint type =                KK gap
        'gap  =                      = 1.64 in
        'Ɵ 1-n                      #°  (1 - n)
        'Ɣ (B/2t)) = nn.nn
        'U chord  = n.nnn
        '
        'Derived values 
        '
        'Qf =                        1.0

        ' Set up columns for entry based on this calculated tab value

        Dim tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim lineheight As Single
        Dim nl As Integer = e.MarginBounds.X
        Dim nl1 As Single = nl + tab
        Dim nl2 As Single = nl + 2 * tab
        Dim nl3 As Single = nl + 3 * tab
        Dim nl4 As Single = nl + 4 * tab
        Dim nl5 As Single = nl + 5 * tab
        Dim nl6 As Single = nl + 6 * tab
        Dim nl6_5 As Single = nl + 6.5 * tab
        Dim nl7 As Single = nl + 7 * tab
        Dim nl8 As Single = nl + 8 * tab
        Dim nl9 As Single = nl + 9 * tab

        Dim f1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim fB As New Font("Courier New", 10, FontStyle.Bold)
        Dim reportFooterLoc As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        lineheight = f1.GetHeight(e.Graphics)

        ' A blank line follows the title before the member table begins.
        e.Graphics.DrawString(mTitle, fB, Brushes.Black, nl, y)
        y = y + 2 * lineheight
        e.Graphics.DrawString("Member data", fB, Brushes.Black, nl, y)
        y = y + lineheight
        ' Round sections have one diameter, so for CHS the B column stays empty in the heading,
        ' the units row and every data row.
        If mIsCHS Then
            e.Graphics.DrawString("D", f1, Brushes.Black, nl1, y)
        Else
            e.Graphics.DrawString("H", f1, Brushes.Black, nl1, y)
            e.Graphics.DrawString(" B", f1, Brushes.Black, nl2, y)

        End If
        e.Graphics.DrawString(" T", f1, Brushes.Black, nl3, y)
        e.Graphics.DrawString(" Fy", f1, Brushes.Black, nl4, y)
        e.Graphics.DrawString(" Pr", f1, Brushes.Black, nl5, y)
        e.Graphics.DrawString(" Mr-ip", f1, Brushes.Black, nl6_5, y)
        e.Graphics.DrawString(" Mr-op", f1, Brushes.Black, nl8, y)

        y = y + lineheight
        ' Any unit setting other than "US" prints the SI labels. The numbers come from stored
        ' values times the mcv factors, so these labels must match whatever units those factors
        ' convert to.
        If mUnits = "US" Then
            e.Graphics.DrawString(" in", f1, Brushes.Black, nl1, y)
            If Not mIsCHS Then e.Graphics.DrawString(" in", f1, Brushes.Black, nl2, y)
            e.Graphics.DrawString(" in", f1, Brushes.Black, nl3, y)
            e.Graphics.DrawString(" ksi", f1, Brushes.Black, nl4, y)
            e.Graphics.DrawString(" kip", f1, Brushes.Black, nl5, y)
            e.Graphics.DrawString(" kip-in", f1, Brushes.Black, nl6_5, y)
            e.Graphics.DrawString(" kip-in", f1, Brushes.Black, nl8, y)
        Else
            e.Graphics.DrawString(" mm", f1, Brushes.Black, nl1, y)
            If Not mIsCHS Then e.Graphics.DrawString(" mm", f1, Brushes.Black, nl2, y)
            e.Graphics.DrawString(" mm", f1, Brushes.Black, nl3, y)
            e.Graphics.DrawString(" MPa", f1, Brushes.Black, nl4, y)
            e.Graphics.DrawString(" kN", f1, Brushes.Black, nl5, y)
            e.Graphics.DrawString(" kNm", f1, Brushes.Black, nl6_5, y)
            e.Graphics.DrawString(" kNm", f1, Brushes.Black, nl8, y)
        End If

        y = y + lineheight
        e.Graphics.DrawString("Chord", f1, Brushes.Black, nl, y)
        ' Index 0 holds the chord and indices 1 and up hold the braces in every array read here.
        ' Dimensions and Fy are passed to DrawString as numbers and converted implicitly with
        ' default formatting, so their decimals vary, while forces and moments use a fixed
        ' two-decimal format.
        e.Graphics.DrawString(mH(0) * mcvL, f1, Brushes.Black, nl1, y)
        If Not mIsCHS Then e.Graphics.DrawString(mB(0) * mcvL, f1, Brushes.Black, nl2, y)
        e.Graphics.DrawString(mt(0) * mcvL, f1, Brushes.Black, nl3, y)
        e.Graphics.DrawString(mFy(0) * mcvF, f1, Brushes.Black, nl4, y)
        e.Graphics.DrawString((mP_r(0) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
        e.Graphics.DrawString((mMr_ip(0) * mcvM).ToString("0.00"), f1, Brushes.Black, nl6_5, y)
        ' The chord's out-of-plane moment is never printed; its column always shows n.a.
        e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)

        y = y + lineheight
        ' Chr(49) is the character "1"; Chr(50) and Chr(51) below give "2" and "3".
        e.Graphics.DrawString("Brace " & Chr(49), f1, Brushes.Black, nl, y)
        e.Graphics.DrawString(mH(1) * mcvL, f1, Brushes.Black, nl1, y)
        If Not mIsCHS Then e.Graphics.DrawString(mB(1) * mcvL, f1, Brushes.Black, nl2, y)
        e.Graphics.DrawString(mt(1) * mcvL, f1, Brushes.Black, nl3, y)
        e.Graphics.DrawString(mFy(1) * mcvF, f1, Brushes.Black, nl4, y)
        e.Graphics.DrawString((mP_r(1) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
        ' Brace moments are shown only for T/Y and X joints. K-type joints print n.a in both
        ' moment columns.
        If mIs_TY Or mIs_X Then
            e.Graphics.DrawString((mMr_ip(1) * mcvM).ToString("0.00"), f1, Brushes.Black, nl6_5, y)
            e.Graphics.DrawString((mMr_op(1) * mcvM).ToString("0.00"), f1, Brushes.Black, nl8, y)
        Else
            e.Graphics.DrawString("n.a", f1, Brushes.Black, nl6_5, y)
            e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)
        End If
        y = y + lineheight

        ' Select Case True runs only the first case whose flag is True. T/Y and X stop after brace
        ' 1, K gap and K overlap add brace 2, and 2KT adds braces 2 and 3. If no flag is set, a
        ' message box appears during printing and no further brace rows are drawn.
        Select Case True
            Case (mIs_TY Or mIs_X) 'one brace
            Case mIs_Kgap      '2 braces
                e.Graphics.DrawString("Brace " & Chr(50), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString(mH(2) * mcvL, f1, Brushes.Black, nl1, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString(mt(2) * mcvL, f1, Brushes.Black, nl3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl6_5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)
                y = y + lineheight

            Case mIs_Kolap  '2 braces
                e.Graphics.DrawString("Brace " & Chr(50), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString(mH(2) * mcvL, f1, Brushes.Black, nl1, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString(mt(2) * mcvL, f1, Brushes.Black, nl3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl6_5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)
                y = y + lineheight

            Case mIs_2KT
                e.Graphics.DrawString("Brace " & Chr(50), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString(mH(2) * mcvL, f1, Brushes.Black, nl1, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString(mt(2) * mcvL, f1, Brushes.Black, nl3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl6_5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)
                y = y + lineheight
                e.Graphics.DrawString("Brace " & Chr(51), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString(mH(3) * mcvL, f1, Brushes.Black, nl1, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(3) * mcvL, f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString(mt(3) * mcvL, f1, Brushes.Black, nl3, y)
                e.Graphics.DrawString(mFy(3) * mcvF, f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mP_r(3) * mcvP).ToString("0.00"), f1, Brushes.Black, nl5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl6_5, y)
                e.Graphics.DrawString("n.a", f1, Brushes.Black, nl8, y)
                y = y + lineheight

            Case Else
                MsgBox("fall through, Printmemberdata")
        End Select

        ' An extra line separates the brace table from the geometry block.
        y = y + lineheight
        e.Graphics.DrawString("Joint geometry", fB, Brushes.Black, nl, y)
        If mIsCHS Then
            e.Graphics.DrawString("(sections are round HSS (CHS))", f1, Brushes.Black, nl4, y)
        Else
            e.Graphics.DrawString("(sections are rectangular HSS (RHS))", f1, Brushes.Black, nl4, y)
        End If
        y = y + lineheight
        e.Graphics.DrawString("joint type = " & mJointType, f1, Brushes.Black, nl, y)
        ' Only K-gap joints print the gap, scaled to the display length unit, and only K-overlap
        ' joints print the overlap ratio. Other joint types leave that part of the line empty.
        If mIs_Kgap Then
            e.Graphics.DrawString("gap  = " & Format(mGap * mcvL, "##0.0"), f1, Brushes.Black, nl4, y)
        ElseIf mIs_Kolap Then
            e.Graphics.DrawString("Overlap ratio %  = " & mOverlapRatio.ToString("0.00"), f1, Brushes.Black, nl4, y)
        End If

        y = y + lineheight
        ' Brace angles are stored in radians and printed in degrees, one line per brace from 1 to
        ' mNumBraces. For example, 0.7854 × 180/π gives 45.0. This loop is driven by mNumBraces,
        ' not by the joint flags that chose the brace rows above.
        For i As Short = 1 To mNumBraces
            e.Graphics.DrawString("Ɵ (" & CStr(i) & ")  (deg) = " & Format(mTheta(i) * 180 / Math.PI, "##0.0"), f1, Brushes.Black, nl, y)
            y = y + lineheight
        Next i
        ' Gamma and U chord share one line, and then y skips an extra line before the next
        ' section.
        e.Graphics.DrawString("Ɣ (B/2T)) = " & Format(mGamma, "0.00"), f1, Brushes.Black, nl, y)
        e.Graphics.DrawString("U chord  = " & Format(mU_chord, "0.000"), f1, Brushes.Black, nl4, y)
        y = y + 2 * lineheight
        f1.Dispose()
        fB.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the derived joint parameters, a section properties table and the joint capacities,
    ''' each capacity with its stored equation label. It continues from the y left by
    ''' PrintMemberData and leaves y two lines below its last row.
    ''' </summary>
    Private Sub PrintJointProperties(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '...............Section properties...Derived geometry values......
        '............................Qf    Qg    Be     βeop  βeff  Bp
        '................In plane........Out of plane........
        'Area........Sel.....Zpl.....Zpl...............
        '.......x10^3....x10^3....n.nn   n.nn   n.nn   n.nn   n.nn   n.nn   n.nn   n.nn
        ' Chord...nnnnn. n.nn  .nn  .....  .....    ------ plastic modulus -----
        'Brace 1nnnnnn. n.nn  .nn  .....  .....
        'Brace 2-n
        '
        'Joint capacities
        '                                             Equations
        '
        'Pc   Comp  (1) = nnnn.n  27.2  Table K1-n ENT  
        '
        'Mc-ip Comp (1) = nnnn.n  27.2  Table K1-n ENT    
        'Mc-op Comp (1) = nnnn.n  27.2  Table K1-n ENT  


        Dim tab As Integer = CInt(e.MarginBounds.Width / 10)
        Dim i As Short
        Dim lineheight As Single
        Dim nl As Integer = e.MarginBounds.X
        Dim nl1 As Single = nl + tab
        Dim nl2 As Single = nl + 2 * tab
        Dim nl3 As Single = nl + 3 * tab
        Dim nl4 As Single = nl + 4 * tab
        Dim nl5 As Single = nl + 5 * tab
        Dim nl6 As Single = nl + 6 * tab
        Dim nl7 As Single = nl + 7 * tab
        Dim nl8 As Single = nl + 8 * tab
        Dim nl9 As Single = nl + 9 * tab

        Dim f1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim fB As New Font("Courier New", 10, FontStyle.Bold)

        Dim reportFooterLoc As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        lineheight = f1.GetHeight(e.Graphics)
        y = y + lineheight
        e.Graphics.DrawString("Derived values", fB, Brushes.Black, nl, y)
        y = y + lineheight

        ' For round sections, Qf and Qg go on one line and y is not advanced inside this branch.
        ' The double step before "Section properties" therefore follows directly after that line.
        If mIsCHS Then
            e.Graphics.DrawString("Qf = " & Format(m_Qf_CHS, "##0.000"), f1, Brushes.Black, nl, y)
            e.Graphics.DrawString("Qg = " & Format(fnc_Qg_CHS, "0.00"), f1, Brushes.Black, nl4, y)
        Else  'RHS
            ' For rectangular sections, Qf is computed on the spot by fnc_Qf_RHS for brace 1,
            ' whereas the round-section Qf is read from a stored field.
            e.Graphics.DrawString("Qf = " & fnc_Qf_RHS(1).ToString("##0.000"), f1, Brushes.Black, nl, y)
            y = y + lineheight

            ' As in PrintMemberData, the first True flag decides what appears. T/Y and X show η
            ' and βeop for brace 1 only. K gap shows both braces plus Be and βeff, and K overlap
            ' shows only Be for both braces.
            Select Case True
                Case mIs_TY Or mIs_X
                    e.Graphics.DrawString("η 1 = " & mNeta(1).ToString("0.00"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString("βeop = " & mBeta_eop(1).ToString("0.00"), f1, Brushes.Black, nl3, y)
                    y = y + lineheight
                Case mIs_Kgap
                    e.Graphics.DrawString("η 1 = " & mNeta(1).ToString("0.00"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString("η 2 = " & mNeta(2).ToString("0.00"), f1, Brushes.Black, nl3, y)
                    y = y + lineheight
                    e.Graphics.DrawString("βeop 1 = " & mBeta_eop(1).ToString("0.00"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString("βeop 2 = " & mBeta_eop(2).ToString("0.00"), f1, Brushes.Black, nl3, y)
                    y = y + lineheight
                    e.Graphics.DrawString("Be 1 = " & mBe_b(1).ToString("0.00"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString("Be 2 = " & mBe_b(2).ToString("0.00"), f1, Brushes.Black, nl3, y)
                    e.Graphics.DrawString("βeff = " & mBeta_eff.ToString("0.00"), f1, Brushes.Black, nl6, y)
                    y = y + lineheight
                Case mIs_Kolap
                    ' The overlap case does not advance y after this line, so the following double
                    ' step leaves one blank line fewer than in the other cases.
                    e.Graphics.DrawString("Be 1 = " & mBe_b(1).ToString("0.00"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString("Be 2 = " & mBe_b(2).ToString("0.00"), f1, Brushes.Black, nl3, y)

                Case Else
                    MsgBox("fall through, Print_Output, brace2")
            End Select


        End If

        y = y + 2 * lineheight
        e.Graphics.DrawString("Section properties", fB, Brushes.Black, nl, y)
        y = y + lineheight
        e.Graphics.DrawString("In plane", f1, Brushes.Black, nl3, y)
        e.Graphics.DrawString("Out of plane", f1, Brushes.Black, nl6, y)

        y = y + lineheight
        e.Graphics.DrawString("Area", f1, Brushes.Black, nl2, y)
        e.Graphics.DrawString("S (el)", f1, Brushes.Black, nl3, y)
        e.Graphics.DrawString("Z (pl)", f1, Brushes.Black, nl4, y)
        e.Graphics.DrawString("Z (pl)", f1, Brushes.Black, nl6, y)

        y = y + lineheight
        ' In US units, areas and moduli are printed as stored, with two decimals.
        If mUnits = "US" Then
            e.Graphics.DrawString("Chord", f1, Brushes.Black, nl, y)
            e.Graphics.DrawString((mSect(0).Area).ToString("0.00"), f1, Brushes.Black, nl2, y)
            ' The chord row shows only the area and Wel_1, while each brace row also shows Wel_2.
            e.Graphics.DrawString((mSect(0).Wel_1).ToString("0.00"), f1, Brushes.Black, nl3, y)
            y = y + lineheight
            For i = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & CStr(i), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString((mSect(i).Area).ToString("0.00"), f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString((mSect(i).Wel_1).ToString("0.00"), f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mSect(i).Wel_2).ToString("0.00"), f1, Brushes.Black, nl6, y)
                y = y + lineheight
            Next
        Else  'SI
            ' The SI branch adds a row marking the modulus columns as thousands, which is why the
            ' moduli are divided by 1000 after conversion.
            e.Graphics.DrawString("x10^3", f1, Brushes.Black, nl3, y)
            e.Graphics.DrawString("x10^3", f1, Brushes.Black, nl4, y)
            e.Graphics.DrawString("x10^3", f1, Brushes.Black, nl6, y)
            y = y + lineheight
            e.Graphics.DrawString("Chord", f1, Brushes.Black, nl, y)
            ' Area is scaled by mcvA and printed as a whole number. Moduli are lengths to the
            ' third power, so they use the cube of the length factor. For example, with mcvL =
            ' 25.4, a modulus of 10 becomes 10 × 16387.064 / 1000 = 163.87.
            e.Graphics.DrawString((mSect(0).Area * mcvA).ToString("0"), f1, Brushes.Black, nl2, y)
            e.Graphics.DrawString((mSect(0).Wel_1 * (mcvL ^ 3) / 1000).ToString("0.00"), f1, Brushes.Black, nl3, y)

            y = y + lineheight
            For i = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & CStr(i), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString((mSect(i).Area * mcvA).ToString("0"), f1, Brushes.Black, nl2, y)
                e.Graphics.DrawString((mSect(i).Wel_1 * (mcvL ^ 3) / 1000).ToString("0.00"), f1, Brushes.Black, nl4, y)
                e.Graphics.DrawString((mSect(i).Wel_2 * (mcvL ^ 3) / 1000).ToString("0.00"), f1, Brushes.Black, nl6, y)
                y = y + lineheight
            Next
        End If

        y = y + 2 * lineheight
        e.Graphics.DrawString("Joint capacities", fB, Brushes.Black, nl, y)
        e.Graphics.DrawString("Equations", f1, Brushes.Black, nl4, y)

        y = y + lineheight
        ' One axial capacity line is printed for T/Y and X joints (brace 1) and one for round K
        ' joints. Rectangular K joints list every brace from 1 to mNumBraces. T/Y and X are tested
        ' first, so a round T/Y joint also uses brace 1. Each line carries its equation label from
        ' mP_c_case at the fifth column.
        If mIs_TY Or mIs_X Then
            i = 1 ' only one brace and output is based on the lever arm
            e.Graphics.DrawString("Pc     (" & CStr(i) & ") = " & Format(mP_c(i) * mcvP, "0.0"), f1, Brushes.Black, nl, y)
            e.Graphics.DrawString(mP_c_case(i), f1, Brushes.Black, nl4, y)
            y = y + lineheight

        ElseIf mIsCHS Then
            ' i is simply reassigned here after the section loops. m_CHS_K_CompressionBrace must
            ' be a valid index into both mP_c and mP_c_case.
            i = m_CHS_K_CompressionBrace  'this is the brace with the lever arm.
            e.Graphics.DrawString("Pc   Comp  (" & CStr(i) & ") = " & Format(mP_c(i) * mcvP, "0.0"), f1, Brushes.Black, nl, y)
            e.Graphics.DrawString(mP_c_case(i), f1, Brushes.Black, nl4, y)
            y = y + lineheight
        Else  'two braces
            For i = 1 To mNumBraces
                e.Graphics.DrawString("Pc     (" & CStr(i) & ") = " & Format(mP_c(i) * mcvP, "0.0"), f1, Brushes.Black, nl, y)
                e.Graphics.DrawString(mP_c_case(i), f1, Brushes.Black, nl4, y)
                y = y + lineheight
            Next i
        End If


        ' In-plane and out-of-plane moment capacities are printed only for T/Y and X joints,
        ' looping over mNumBraces. Every other joint type prints no moment capacities.
        Select Case True
            Case (mIs_TY Or mIs_X)
                For i = 1 To mNumBraces
                    e.Graphics.DrawString("Mc-ip. (" & CStr(i) & ") = " & Format(mMc_ip(i) * mcvM, "0.0"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString(mMc_ip_case(i), f1, Brushes.Black, nl4, y)
                    y = y + lineheight
                    e.Graphics.DrawString("Mc-op. (" & CStr(i) & ") = " & Format(mMc_op(i) * mcvM, "0.0"), f1, Brushes.Black, nl, y)
                    e.Graphics.DrawString(mMc_op_case(i), f1, Brushes.Black, nl4, y)
                    y = y + lineheight
                Next
            Case Else
        End Select
        ' The two-line gap leaves room before the code-check results that Print_Output draws next.
        y = y + 2 * lineheight
        f1.Dispose()
        fB.Dispose()
    End Sub


End Class
End Namespace
