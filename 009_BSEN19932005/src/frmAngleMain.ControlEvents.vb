' Handles the single-angle check form's file loading, input editing, status messages and printing.
' Each load or joint text box has a TextChanged handler that parses its text with Val into a form
' field (mN_Ed, mMyy_Ed, mLc_VV, mJoint_pitch and so on) and then calls RecalculateAll, so every
' edit starts a fresh check. The Enter, Leave and KeyPress handlers pass the box to General1.
' FileRead writes saved values into those same text boxes, so loading a file drives the fields
' through the same handlers. Printing runs PrintOutput, then the PrintPage handler Print_Output,
' then PrintCodeCheck, reading results from mS, mAcheck and the interaction-ratio fields; both
' print menus refuse to start until mIsCodeChecked is set.
Option Strict Off
Option Explicit On

Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmAngleMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads a positional text file line by line, in this order: a header line, a user-section
    ''' flag, the section ID, the user D, B and t, the combo and list indices, Lc yy, Lc zz and Lc
    ''' vv, axial load, the two moments, the two shears, then the four joint values. The read order
    ''' defines the file layout, so any writer of these files has to use the same order. Setting
    ''' each text box fires its TextChanged handler, so the matching field is updated and
    ''' RecalculateAll runs once per line.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)

        Dim MyStreamReader As StreamReader
        ' Declared Short, so with Option Strict Off the flag line is converted to a number on
        ' assignment; a non-numeric line throws here, and Finally still closes the reader.
        Dim sngValue As Short
        Dim strValue As String

        'Open a file that already exists.
        MyStreamReader = New StreamReader(fname)
        Try
            'read in the data

            'ignore the header
            strValue = MyStreamReader.ReadLine()
            sngValue = MyStreamReader.ReadLine

            ' Any non-zero flag marks a user section: "1" gives True and "0" gives False.
            If Val(sngValue) <> 0 Then
                mIsUserSection = True 'asume that it's a user section

            Else
                mIsUserSection = False

            End If

            'if this is a section number from the dialogue then get the section id (name) this will be overwritten if it's a user section
            mSectionID = MyStreamReader.ReadLine

            'User data
            txtUserData_D.Text = MyStreamReader.ReadLine
            txtUserData_B.Text = MyStreamReader.ReadLine
            txtUserData_t.Text = MyStreamReader.ReadLine

            ' Both indices are converted implicitly from the file text, and an index outside the
            ' list's range throws. When the list index changes, lstSections_SelectedIndexChanged
            ' runs and clears mIsUserSection if the item is non-empty, so this line can replace
            ' the flag read above.
            cboSection.SelectedIndex = MyStreamReader.ReadLine
            lstSections.SelectedIndex = MyStreamReader.ReadLine

            ' The order of these lines decides the order in which the load and length handlers
            ' recalculate.
            txtLcYY.Text = MyStreamReader.ReadLine
            txtLcZZ.Text = MyStreamReader.ReadLine
            txtLcVV.Text = MyStreamReader.ReadLine
            txtPax.Text = MyStreamReader.ReadLine
            txtMyy.Text = MyStreamReader.ReadLine
            txtMzz.Text = MyStreamReader.ReadLine
            txtFvv_Y.Text = MyStreamReader.ReadLine
            txtFvv_Z.Text = MyStreamReader.ReadLine

            ' The joint handlers round these values to whole numbers through CInt(Val(...)).
            txtJointBolts.Text = MyStreamReader.ReadLine
            txtJointPitch.Text = MyStreamReader.ReadLine
            txtJointE2.Text = MyStreamReader.ReadLine
            txtJointD0.Text = MyStreamReader.ReadLine


        Finally
            'Done processing the file.
            If Not (MyStreamReader Is Nothing) Then
                ' The reader is disposed whether reading finishes or throws, but the caption
                ' update below runs only when every line was read without error.
                CType(MyStreamReader, System.IDisposable).Dispose()
            End If
        End Try

        ' Puts the loaded file name in the window caption after the base title.
        Me.Text = mTitle & " File = " & fname

    End Sub

    ''' <summary>
    ''' Shows a message in lblError in bold white on red. The word "clear" in any letter case resets
    ''' the label to the control colour with empty text, but leaves Visible unchanged.
    ''' DisplayWarning uses the same label, so whichever of the two runs last decides what is shown.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)

        If VB.UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True

            lblError.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
            lblError.BackColor = System.Drawing.Color.Red
            lblError.ForeColor = System.Drawing.Color.White
            lblError.Text = t
        End If

    End Sub

    ''' <summary>
    ''' Builds a new PrintDocument on each call and sends it to the printer or to the preview
    ''' window. The print dialog is shown in both modes, and cancelling it ends the call before any
    ''' page is drawn.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)


        Dim objPrintdoc As New PrintDocument()

        ' StandardPrintController prints without the page-progress status window that Windows
        ' Forms shows by default.
        objPrintdoc.PrintController = New StandardPrintController

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            objPrintdoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

            ' Margins are in hundredths of an inch: 0.4 in on the left and 0.1 in on the other
            ' sides. OriginAtMargins moves the Graphics origin to the margin corner.
            objPrintdoc.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            objPrintdoc.OriginAtMargins = True
        Else
            objPrintdoc = Nothing
            Exit Sub

        End If


        'AddHandler PrintPage event to fire when printing

        AddHandler objPrintdoc.PrintPage, AddressOf Print_Output

        ' ShowDialog and Print both return only after the pages are rendered, so the handler can
        ' be detached straight afterwards.
        If IsPrintPreview = True Then
            PrintPreviewDialog1.Document = objPrintdoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            objPrintdoc.Print()
        End If

        RemoveHandler objPrintdoc.PrintPage, AddressOf Print_Output

        Exit Sub

    End Sub

    ''' <summary>
    ''' Draws the single calculation page. HasMorePages is never set, so every job is one page. When
    ''' PrintCalcSheetHeaderNET returns False, nothing else is drawn. Otherwise content starts at y
    ''' = 180, below the header. Each section then advances y by multiples of the 10 pt line height
    ''' and places text on ten equal columns.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'worker sub for printing
        Dim y As Single


        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then

            y = 180
        Else
            Exit Sub
        End If

        ' A column is one tenth of the printable width, rounded to an Integer. For example, a
        ' width of 750 gives col = 75, so c5 = x + 375.
        Dim col As Integer = e.MarginBounds.Width / 10
        Dim x As Integer = e.MarginBounds.X

        Dim c1 As Single = x + col
        Dim c2 As Single = x + 2 * col
        Dim c3 As Single = x + 3 * col
        Dim c4 As Single = x + 4 * col
        Dim c5 As Single = x + 5 * col
        Dim c6 As Single = x + 6 * col
        Dim c7 As Single = x + 7 * col
        Dim c8 As Single = x + 8 * col
        Dim c9 As Single = x + 9 * col


        Dim fnt10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt10b As New Font("Courier New", 10, FontStyle.Bold)
        Dim fnt12 As New Font("Courier New", 12, FontStyle.Regular)
        ' Line heights come from the fonts measured on the printer's Graphics, so vertical spacing
        ' follows the device units.
        Dim oh12 As Single = fnt12.GetHeight(e.Graphics)
        Dim oh10 As Single = fnt10.GetHeight(e.Graphics)

        e.Graphics.DrawString("Code check single angle to BS EN 1993-1-1 and BS5950", fnt10b, Brushes.Black, x, y)

        Dim lineText As String

        '******************* loading *****************

        y = y + 2 * oh10
        e.Graphics.DrawString("Design loads", fnt10b, Brushes.Black, x, y)
        e.Graphics.DrawString("kN", fnt10, Brushes.Black, c2, y)
        e.Graphics.DrawString("kN-m", fnt10, Brushes.Black, c6, y)

        y = y + 1 * oh10
        ' "##,##0.00" adds thousands separators and two decimals, so 1234.5 prints as 1,234.50.
        e.Graphics.DrawString("Axial load  (N.Ed) = " & VB.Format(mN_Ed, "##,##0.00"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("Moment y-y  (My.Ed) = " & VB.Format(mMyy_Ed, "##,##0.00"), fnt10, Brushes.Black, c5, y)

        y = y + 1 * oh10
        e.Graphics.DrawString("Shear Y     (Vy.Ed) = " & VB.Format(mFv_Y_Ed, "##,##0.00"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("Moment z-z  (Mz.Ed) = " & VB.Format(mMzz_Ed, "##,##0.00"), fnt10, Brushes.Black, c5, y)

        y = y + 1 * oh10
        e.Graphics.DrawString("Shear Z     (Vz.Ed) = " & VB.Format(mFv_Z_Ed, "##,##0.00"), fnt10, Brushes.Black, x, y)

        y = y + 2 * oh10
        ' theta is held in radians and shown in degrees: 0.7854 prints as 45.00 deg.
        lineText = "Moments resolved about principal axes  (kNm).   " & mchrAlpha & " = " & VB.Format(mS.theta * 180 / Math.PI, "0.00 deg.")
        e.Graphics.DrawString(lineText, fnt10, Brushes.Black, x, y)
        Dim brBrackTop As Single
        brBrackTop = y - 0.15 * oh12


        y = y + 1 * oh10
        e.Graphics.DrawString("Mu.Ed = " & VB.Format(mAcheck.Muu_Ed, "##,##0.00"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("Mz.Ed = " & VB.Format(mAcheck.Mvv_Ed, "##,##0.00"), fnt10, Brushes.Black, c2, y)

        y = y + 2 * oh10
        e.Graphics.DrawString("Member input", fnt10b, Brushes.Black, x, y)
        y = y + 1 * oh10
        e.Graphics.DrawString("Lc vv = " & mLc_VV, fnt10, Brushes.Black, x, y)
        ' Lc yy and Lc zz are printed only when the Annex BB option is on, which is also the only
        ' case in which chkUseBB_1_2 enables their text boxes.
        If mIsAnnexBB = True Then
            e.Graphics.DrawString("Lc yy = " & mLc_YY, fnt10, Brushes.Black, c2, y)
            e.Graphics.DrawString("Lc_zz = " & mLc_ZZ, fnt10, Brushes.Black, c4, y)
        End If

        '******************* section printing *****************
        y = y + 2 * oh10

        e.Graphics.DrawString("Section data", fnt10b, Brushes.Black, x, y)

        y = y + 1 * oh10
        ' With a user Fy, the grade is left out and Fy takes the grade's column. Otherwise the
        ' grade and its Fy are printed side by side.
        If mIsUserFy = True Then
            e.Graphics.DrawString(mS.ID, fnt10, Brushes.Black, x, y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " MPa", fnt10, Brushes.Black, c4, y)

        Else
            e.Graphics.DrawString(mS.ID, fnt10, Brushes.Black, x, y)
            e.Graphics.DrawString("Grade " & mGrade, fnt10, Brushes.Black, c4, y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " MPa", fnt10, Brushes.Black, c6, y)


        End If

        ' Below, a negative N.Ed is treated as tension. The bolt details print only for a bolted
        ' joint in tension, and both branches add the same two-line gap before the next block.
        y = y + 1 * oh10


        'bolted joint
        '******************************** bolted joint **********************************
        If mJointIsBolted And mN_Ed < 0 Then
            y = y + oh10
            e.Graphics.DrawString("Load is tension and the joint is bolted", fnt10, Brushes.Black, x, y)
            y = y + oh10
            e.Graphics.DrawString("Number of bolts   = " & mJoint_Bolt_number, fnt10, Brushes.Black, x, y)
            e.Graphics.DrawString("Pitch             = " & mJoint_pitch, fnt10, Brushes.Black, c4, y)
            y = y + oh10
            e.Graphics.DrawString("Edge distance e2  = " & mJoint_e2, fnt10, Brushes.Black, x, y)
            e.Graphics.DrawString("Hole diameter d0  = " & mJoint_d0, fnt10, Brushes.Black, c4, y)
            y = y + 2 * oh10
        Else
            y = y + 2 * oh10

        End If

        ' Printed only when mAcheck reports that Fy was lowered so that a class 4 section can be
        ' checked as class 3.
        If mAcheck.FyIsChangedClass4 = True Then
            e.Graphics.DrawString("The section is class 4 for the designated Fy.", fnt10, Brushes.Black, x, y)
            y = y + oh10
            e.Graphics.DrawString("To design as a class 3 section the Fy to be used in compression has been reduced.", fnt10, Brushes.Black, x, y)
            y = y + oh10
            e.Graphics.DrawString("Fy for class 3 = " & mAcheck.Fy_reduced.ToString("0.00"), fnt10, Brushes.Black, x, y)
            y = y + 1 * oh10
        End If

        y = y + 1 * oh10

        ' Section geometry in mm, followed by the second moments and elastic moduli about the
        ' principal u and v axes.
        e.Graphics.DrawString("D  = " & VB.Format(mS.Depth, "0.00"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("B  = " & VB.Format(mS.Breadth, "0.00"), fnt10, Brushes.Black, c2, y)
        e.Graphics.DrawString("tw = " & VB.Format(mS.thickness, "0.00"), fnt10, Brushes.Black, c4, y)
        e.Graphics.DrawString("Area = " & VB.Format(mS.Area, "#,0.00") & "  mm2 ", fnt10, Brushes.Black, c6, y)

        y = y + oh10
        e.Graphics.DrawString("Iu-u = " & mS.EC_Iuu.ToString("#,0.0"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("Iv-v = " & mS.EC_Ivv.ToString("#,0.0"), fnt10, Brushes.Black, c4, y)

        y = y + oh10
        e.Graphics.DrawString("W.el u-u point 1 = " & mS.EC_Wel_uu1.ToString("#,0.0"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("W.el u-u point 2 = " & mS.EC_Wel_uu2.ToString("#,0.0"), fnt10, Brushes.Black, c4, y)

        y = y + oh10
        e.Graphics.DrawString("W.el v-v point 1 = " & mS.EC_Wel_vv1.ToString("#,0.0"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("W.el v-v point 2 = " & mS.EC_Wel_vv2.ToString("#,0.0"), fnt10, Brushes.Black, c4, y)

        y = y + oh10
        e.Graphics.DrawString("W.el v-v point 3 = " & mS.EC_Wel_vv3.ToString("#,0.0"), fnt10, Brushes.Black, x, y)

        '******************************** section class and design resistances **********************************
        y = y + 2 * oh10
        e.Graphics.DrawString("Design resistances (kN, kNm)", fnt10, Brushes.Black, x, y)
        y = y + oh10

        ' Same sign rule as above: tension (N.Ed < 0) shows Nt.Rd only, while zero or compression
        ' shows both the cross-section and buckling resistances.
        If mN_Ed < 0 Then
            e.Graphics.DrawString("Nt.Rd = " & VB.Format(mAcheck.NtRd_kN, "#,0.0"), fnt10, Brushes.Black, x, y)
        Else
            e.Graphics.DrawString("Nc.Rd = " & VB.Format(mAcheck.NcRd_kN, "#,0.0"), fnt10, Brushes.Black, x, y)
            e.Graphics.DrawString("Nb.Rd = " & VB.Format(mAcheck.NbRd_kN, "#,0.0"), fnt10, Brushes.Black, c3, y)
        End If
        y = y + oh10
        e.Graphics.DrawString("M.el.uu.Rd = " & VB.Format(mAcheck.Mel_uu_Rd_kNm, "#,0.0"), fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("M.el.vv.Rd = " & VB.Format(mAcheck.Mel_vv_Rd_kNm, "#,0.0"), fnt10, Brushes.Black, c3, y)
        e.Graphics.DrawString("Mb.uu.Rd = " & VB.Format(mAcheck.MbuuRd_kNm, "#,0.0"), fnt10, Brushes.Black, c6, y)

        '*********************************************************** code check section **********************************
        y = y + oh10
        ' y is passed ByRef, so the code-check block moves this page's cursor below its own lines.
        PrintCodeCheck(y, e)

        '******************************** last comments , notes etc **********************************
        y = y + 2 * oh10
        ' The section picture is drawn at its own size with its top-left corner at column 5. A
        ' picSection with no image makes DrawImage throw.
        e.Graphics.DrawImage(picSection.Image, c5, y)

        ' The footer is placed four lines above the bottom margin whatever y the content reached.
        y = e.MarginBounds.Bottom - 4 * oh10

        e.Graphics.DrawString(Footer1, fnt10, Brushes.Black, x, y)
        y = y + 1 * oh10
        e.Graphics.DrawString(Footer2, fnt10, Brushes.Black, x, y)

        y = y + 1 * oh10
        e.Graphics.DrawString(Footer3, fnt10, Brushes.Black, x, y)

        ' The fonts are created and disposed on every page render, so none outlive the handler.
        fnt10.Dispose()
        fnt10b.Dispose()
        fnt12.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the clause-by-clause check results starting two lines below y and leaves y one line
    ''' below the verdict. The combined axial and bending line uses the text pieces mIR_N_txt,
    ''' mIR_Muu_txt and mIR_Mvv_txt and the total mIRsum, all prepared elsewhere before printing.
    ''' </summary>
    Private Sub PrintCodeCheck(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim col As Integer = e.MarginBounds.Width / 10
        Dim x As Integer = e.MarginBounds.X

        Dim c0a As Single = x + 0.5 * col
        Dim c1 As Single = x + col
        Dim c1a As Single = x + 1.5 * col
        Dim c2 As Single = x + 2 * col
        Dim c2a As Single = x + 2.5 * col
        Dim c3 As Single = x + 3 * col
        Dim c3a As Single = x + 3.5 * col
        Dim c4 As Single = x + 4 * col
        Dim c4a As Single = x + 4.5 * col
        Dim c5 As Single = x + 5 * col
        Dim c5a As Single = x + 5.5 * col
        Dim c6 As Single = x + 6 * col
        Dim c7 As Single = x + 7 * col
        Dim c8 As Single = x + 8 * col
        Dim c9 As Single = x + 9 * col

        Dim fnt10 As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt10b As New Font("Courier New", 10, FontStyle.Bold)
        Dim fnt10ub As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim oh10 As Single = fnt10.GetHeight(e.Graphics)

        y = y + 2 * oh10
        e.Graphics.DrawString("Code check results.", fnt10b, Brushes.Black, x, y)

        '******************************** Code check, main section part **********************************
        y = y + oh10
        e.Graphics.DrawString("6.2 Resistance of cross-sections", fnt10, Brushes.Black, x, y)

        y = y + oh10
        e.Graphics.DrawString("6.2.1 General (7)", fnt10, Brushes.Black, x, y)
        y = y + oh10

        e.Graphics.DrawString("N.Ed/N.Rd + ", fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString("Mu.Ed/Mu.Rd + ", fnt10, Brushes.Black, c1a, y)
        e.Graphics.DrawString("Mv.Ed/Mv.Rd", fnt10, Brushes.Black, c3, y)
        y = y + oh10
        e.Graphics.DrawString("  " & mIR_N_txt & " + ", fnt10, Brushes.Black, x, y)
        e.Graphics.DrawString(mIR_Muu_txt & " + ", fnt10, Brushes.Black, c1a, y)
        e.Graphics.DrawString(mIR_Mvv_txt & " = ", fnt10, Brushes.Black, c3, y)

        ' The sum is shown at column 4, after the "=" that closes the expression line.
        e.Graphics.DrawString(mIRsum.ToString("0.00"), fnt10, Brushes.Black, c4, y)

        'Print the shear IR section
        '6.2.6   Shear
        y = y + 2 * oh10
        e.Graphics.DrawString("6.2.6   Shear", fnt10, Brushes.Black, x, y)

        y = y + oh10
        e.Graphics.DrawString("Vy.Ed/Vy.Rd  = " & mAcheck.IR_6_17_Y.ToString("0.00"), fnt10, Brushes.Black, x, y)
        y = y + oh10
        e.Graphics.DrawString("Vz.Ed/Vz.Rd  = " & mAcheck.IR_6_17_Z.ToString("0.00"), fnt10, Brushes.Black, x, y)

        'conclusion
        y = y + 3 * oh10
        ' The section passes only if all three ratios are at most 1.0, and exactly 1.00 passes.
        ' For example, mIRsum 0.95, Vy ratio 0.30 and Vz ratio 1.02 print "Section FAILS".
        If mIRsum <= 1.0# And mAcheck.IR_6_17_Y <= 1.0# And mAcheck.IR_6_17_Z <= 1.0# Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, fnt10ub, Brushes.Black, c3, y)
        Else
            e.Graphics.DrawString("Section FAILS", fnt10b, Brushes.Black, c3, y)

        End If
        y = y + oh10
        fnt10.Dispose()
        fnt10b.Dispose()
        fnt10ub.Dispose()

    End Sub

    ''' <summary>
    ''' Same as DisplayError, but in regular black text on yellow. "clear" resets the shared
    ''' lblError in the same way.
    ''' </summary>
    Private Sub DisplayWarning(ByRef t As String)

        If VB.UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True

            lblError.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
            lblError.BackColor = System.Drawing.Color.Yellow
            lblError.ForeColor = System.Drawing.Color.Black
            lblError.Text = t
        End If

    End Sub

    ''' <summary>
    ''' Printing needs a completed check, because Print_Output reads results from mAcheck and mS.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        If mIsCodeChecked = False Then
            MsgBox("No code check has been run so there is nothing to print", MsgBoxStyle.Critical)
            Exit Sub
        End If

        PrintOutput(False)

    End Sub


    ''' <summary>
    ''' Same guard as mnuPrint_Click, then sends the page to the preview window instead of the
    ''' printer.
    ''' </summary>
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click


        If mIsCodeChecked = False Then
            MsgBox("No code check has been run so there is nothing to print", MsgBoxStyle.Critical)
            Exit Sub
        End If

        PrintOutput(True)

    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The file is added to the recent-file list only when the user confirms the dialog, and only
    ''' after FileSave returns. If saving throws, the list is left unchanged.
    ''' </summary>
    Private Sub mnuFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save input data"

            'Show the Save As dialog box
            Select Case .ShowDialog
                Case Windows.Forms.DialogResult.OK
                    'Save the file 
                    FileSave(.FileName)
                    m_MruList.Add(.FileName)


            End Select
        End With

    End Sub

    ''' <summary>
    ''' The dialog accepts any file name, so the file's content is what decides whether it loads.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click

        'a routine to open up an existing data file for a connected angle
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            Select Case .ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    'user selected a file, so open it.
                    OpenFile(.FileName)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Skipped while IsInitializing is True, so filling the list during setup does not start
    ''' calculations. The index is stored even for an empty item. An empty selection, including
    ''' Nothing, compares equal to "" under VB rules and does not recalculate. Any real catalogue
    ''' pick switches off user-section mode.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSections.SelectedIndexChanged

        If IsInitializing = True Then
            Exit Sub
        End If

        mlstSectionsSelectedIndex = lstSections.SelectedIndex
        If (lstSections.SelectedItem <> "") Then
            mIsUserSection = False
            RecalculateAll()
        End If

    End Sub

    ''' <summary>
    ''' Shows the moment sign convention. Both help buttons give this text; only the capitals
    ''' differ.
    ''' </summary>
    Private Sub cmdHelpMoments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpMoments.Click

        Dim s As String = ""
        s = "A positive moment about the y axis puts point 1 into tension." & vbCrLf & vbCrLf
        s = s & "A positive moment about the z axis puts point 1 into tension." & vbCrLf & vbCrLf
        s = s & "The X, Y moments are converted to u and v moments using the right hand rule." & vbCrLf
        s = s & "A positive moment about the u axis puts point 1 into tension." & vbCrLf
        MsgBox(s, MsgBoxStyle.OkOnly, "Help on Moment input")

    End Sub


    ''' <summary>
    ''' Opens a new, non-modal joint help window on every click.
    ''' </summary>
    Private Sub cmdJointHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdJointHelp.Click

        Dim fJointHelp As New frmJointHelp

        fJointHelp.Show()

    End Sub


    ''' <summary>
    ''' Wired to Click rather than CheckedChanged. When checked, it sets the joint to welded, hides
    ''' the bolt inputs, clears any error and recalculates. When unchecked, it only lowers the
    ''' welded flag.
    ''' </summary>
    Private Sub optLegFixingWelded_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLegFixingWelded.Click

        If optLegFixingWelded.Checked Then

            mJointIsWelded = True
            mJointIsBolted = False
            pnlBolted.Visible = False

            DisplayError("clear")
            RecalculateAll()

        Else
            mJointIsWelded = False

        End If

    End Sub


    ''' <summary>
    ''' Mirror of the welded handler: it shows the bolt panel and sets mJointIsBolted, which
    ''' Print_Output needs before it prints bolt details for a tension load.
    ''' </summary>
    Private Sub optLegFixingBolted_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLegFixingBolted.Click

        If optLegFixingBolted.Checked Then

            mJointIsWelded = False
            mJointIsBolted = True
            pnlBolted.Visible = True

            DisplayError("clear")
            RecalculateAll()

        Else
            mJointIsWelded = True

        End If

    End Sub


    ''' <summary>
    ''' Entering the Fy box enables its label and recalculates at once, before any new text is
    ''' typed.
    ''' </summary>
    Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter

        lblSetFy.Enabled = True
        General1.Got_focus_txt(txtFy)
        RecalculateAll()

    End Sub

    Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave

        General1.Lost_focus_txt(txtFy)

    End Sub
    '================= text entry for load Pax etc ==========================

    Private Sub txtPax_Enter() Handles txtPax.Enter
        General1.Got_focus_txt(txtPax)

    End Sub
    Private Sub txtPax_Leave() Handles txtPax.Leave

        General1.Lost_focus_txt(txtPax)

    End Sub

    Private Sub txtPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPax.KeyPress

        General1.KeyPress_TAB(e)

    End Sub

    ''' <summary>
    ''' Val reads the leading number and ignores the rest: "12.5kN" gives 12.5 and "abc" gives 0.
    ''' The sign is kept, so "-50" is handled as tension.
    ''' </summary>
    Private Sub txtPax_TextChanged() Handles txtPax.TextChanged

        mN_Ed = Val(txtPax.Text)
        RecalculateAll()

    End Sub
    '======================= Myy entries ==============================
    Private Sub txtMyy_Enter() Handles txtMyy.Enter

        General1.Got_focus_txt(txtMyy)

    End Sub
    Private Sub txtMyy_Leave() Handles txtMyy.Leave

        General1.Lost_focus_txt(txtMyy)

    End Sub

    Private Sub txtMyy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMyy.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtMyy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyy.TextChanged


        ' Stored with its sign. The help text defines a positive moment about y as putting point 1
        ' into tension.
        mMyy_Ed = Val(txtMyy.Text)
        RecalculateAll()

    End Sub
    '============================================================
    Private Sub txtMzz_Enter() Handles txtMzz.Enter

        General1.Got_focus_txt(txtMzz)

    End Sub
    Private Sub txtMzz_Leave() Handles txtMzz.Leave

        General1.Lost_focus_txt(txtMzz)

    End Sub

    Private Sub txtMzz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMzz.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtMzz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMzz.TextChanged

        ' Same parsing as Myy; a positive moment about z also puts point 1 into tension.
        mMzz_Ed = Val(txtMzz.Text)
        RecalculateAll()

    End Sub
    '================= text entry for Torsion ==========================

    Private Sub txtTorsion_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTorsion.Enter

        General1.Got_focus_txt(txtTorsion)

    End Sub

    Private Sub txtTorsion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTorsion.Leave

        General1.Lost_focus_txt(txtTorsion)

    End Sub


    Private Sub txtTorsion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTorsion.KeyPress

        General1.KeyPress_TAB(e)

    End Sub


    ''' <summary>
    ''' No field is set here; a change in this box only starts a recalculation.
    ''' </summary>
    Private Sub txtTorsion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTorsion.TextChanged

        RecalculateAll()
    End Sub
    '================= text entry for shear ==========================

    Private Sub txtFvv_y_Enter() Handles txtFvv_Y.Enter

        General1.Got_focus_txt(txtFvv_Y)

    End Sub

    Private Sub txtFvv_Y_Leave() Handles txtFvv_Y.Leave

        General1.Lost_focus_txt(txtFvv_Y)

    End Sub

    Private Sub txtFvv_y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_Y.KeyPress

        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtFvv_y_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFvv_Y.TextChanged

        ' The shear is stored as a magnitude, so "-20" and "20" both give 20.
        mFv_Y_Ed = Math.Abs(Val(txtFvv_Y.Text))
        RecalculateAll()

    End Sub
    Private Sub txtFvv_zEnter() Handles txtFvv_Z.Enter

        General1.Got_focus_txt(txtFvv_Z)

    End Sub

    Private Sub txtFvv_z_Leave() Handles txtFvv_Z.Leave

        General1.Lost_focus_txt(txtFvv_Z)

    End Sub

    Private Sub txtFvv_z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_Z.KeyPress

        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtFvv_z_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFvv_Z.TextChanged

        ' Same as the Y shear: the sign is dropped with Math.Abs before recalculating.
        mFv_Z_Ed = Math.Abs(Val(txtFvv_Z.Text))
        RecalculateAll()

    End Sub

    '================ joint entry ==========================
    Private Sub txtJointBolts_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJointBolts.TextChanged

        ' CInt uses banker's rounding, so "12.6" gives 13 and "12.5" gives 12. A value beyond the
        ' Integer range throws OverflowException.
        mJoint_Bolt_number = CInt(Val(txtJointBolts.Text))
        RecalculateAll()

    End Sub

    Private Sub txtJointPitch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJointPitch.TextChanged

        ' Pitch is rounded the same way as the bolt count, then the check is rerun.
        mJoint_pitch = CInt(Val(txtJointPitch.Text))
        RecalculateAll()

    End Sub

    '***********************************************
    Private Sub txtJointE2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJointE2.TextChanged

        ' Edge distance e2 is rounded to a whole number before recalculating.
        mJoint_e2 = CInt(Val(txtJointE2.Text))
        RecalculateAll()

    End Sub

    Private Sub txtJointD0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJointD0.TextChanged

        ' Hole diameter d0 is rounded to a whole number, so "17.5" gives 18.
        mJoint_d0 = CInt(Val(txtJointD0.Text))
        RecalculateAll()

    End Sub

    '================= text entry for L_LTB ==========================
    Private Sub txtL_LTB_Enter() Handles txtL_LTB.Enter

        General1.Got_focus_txt(txtL_LTB)

    End Sub

    Private Sub txtL_LTB_Leave() Handles txtL_LTB.Leave

        General1.Lost_focus_txt(txtL_LTB)

    End Sub
    Private Sub txtL_LTB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtL_LTB.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtL_LTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL_LTB.TextChanged

    End Sub
    '================= text entry for Lc yy ==========================
    Private Sub txtLcYY_Enter() Handles txtLcYY.Enter

        General1.Got_focus_txt(txtLcYY)

    End Sub
    Private Sub txtLcYY_Leave() Handles txtLcYY.Leave

        General1.Lost_focus_txt(txtLcYY)

    End Sub
    Private Sub txtLcYY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLcYY.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtLcYY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLcYY.TextChanged

        ' The value is kept and used even after the box is disabled, and it is printed only when
        ' mIsAnnexBB is True.
        mLc_YY = Val(txtLcYY.Text)
        RecalculateAll()

    End Sub

    '================= text entry for Lc zz ==========================

    Private Sub txtLcZZ_Enter() Handles txtLcZZ.Enter

        General1.Got_focus_txt(txtLcZZ)

    End Sub
    Private Sub txtLcZZ_Leave() Handles txtLcZZ.Leave

        General1.Lost_focus_txt(txtLcZZ)

    End Sub
    Private Sub txtLcZZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLcZZ.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtLcZZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLcZZ.TextChanged

        ' Same as Lc yy: parsed with Val and printed only in Annex BB mode.
        mLc_ZZ = Val(txtLcZZ.Text)
        RecalculateAll()

    End Sub
    '================= text entry for Lc vv ==========================

    Private Sub txtLcVV_Enter() Handles txtLcVV.Enter

        General1.Got_focus_txt(txtLcVV)

    End Sub
    Private Sub txtLcVV_Leave() Handles txtLcVV.Leave

        General1.Lost_focus_txt(txtLcVV)

    End Sub
    Private Sub txtLcVV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLcVV.KeyPress

        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtLcVV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLcVV.TextChanged

        ' Lc vv is always enabled and always printed, because the v-v length applies with or
        ' without Annex BB.
        mLc_VV = Val(txtLcVV.Text)
        RecalculateAll()

    End Sub


    ''' <summary>
    ''' Forces user-section mode so that the next calculation uses the typed D, B and t instead of
    ''' the list selection.
    ''' </summary>
    Private Sub cmdRunUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunUserSection.Click

        'the code check has been activated
        mIsUserSection = True
        RecalculateAll()

    End Sub
    Private Sub cmdRunBolted_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        RecalculateAll()

    End Sub

    ''' <summary>
    ''' Copies the current calculation text into a new editor window. Later recalculations do not
    ''' update a window that is already open.
    ''' </summary>
    Private Sub cmdViewCalcs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcs.Click

        Dim fMainText As New frmMainTextEditor

        fMainText.rtbDoc.Text = mAcheck.CalculationDetails

        fMainText.Show()

    End Sub


    'turns on the Lc_yy and Lc_zz textboxes if BB 1-2 is checked. If unchecked only permits Lcvv and clears LcYY and LcZZ

    Private Sub chkUseBB_1_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseBB_1_2.CheckedChanged

        ' mIsAnnexBB also decides whether Print_Output prints Lc yy and Lc zz. Unchecking disables
        ' the boxes but leaves their text, mLc_YY and mLc_ZZ as they were.
        If chkUseBB_1_2.Checked = True Then

            lblLc_YY.Enabled = True
            txtLcYY.Enabled = True

            lblLc_ZZ.Enabled = True
            txtLcZZ.Enabled = True
            mIsAnnexBB = True

        Else

            lblLc_YY.Enabled = False
            txtLcYY.Enabled = False

            lblLc_ZZ.Enabled = False
            txtLcZZ.Enabled = False
            mIsAnnexBB = False

        End If

        ' Recalculates in both branches so that the result follows the Annex BB choice.
        RecalculateAll()

    End Sub

    ''' <summary>
    ''' Same sign-convention message as cmdHelpMoments_Click, with capital axis letters.
    ''' </summary>
    Private Sub cmdMomentsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMomentsHelp.Click

        Dim s As String = ""
        s = "A positive moment about the Y axis puts point 1 into tension." & vbCrLf & vbCrLf
        s = s & "A positive moment about the Z axis puts point 1 into tension." & vbCrLf & vbCrLf
        s = s & "The X, Y moments are converted to U, and V moments using the right hand rule." & vbCrLf
        s = s & "A positive moment about the U axis puts point 1 into tension." & vbCrLf
        MsgBox(s, MsgBoxStyle.OkOnly, "Help on Moment input")

    End Sub

    Private Sub HelpProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpProgram.Click

        Dim fHelpAngle As New frmHelpAngle

        ' Sets a selection length of one character in the help text before the window is shown.
        fHelpAngle.txtHelpText.SelectionLength = 1

        fHelpAngle.Show()

    End Sub

    Private Sub HelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        Dim s As String
        ' Builds the About text from the version and version-date fields.
        s = "Version   " & mAppVersion & vbCrLf
        s = s & "Version date   " & mAppVersionDate

        MsgBox(s, MsgBoxStyle.Information, "BS EN 1993-1-1 Angle")

    End Sub

End Class
