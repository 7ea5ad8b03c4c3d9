' Saves the joint input to a text file with one value per line and loads it back. It also chooses
' which input boxes, labels and joint pictures are shown for the current section shape and joint
' type, sets the unit conversion factors, and prints a one-page result sheet. FileSave and
' FileRead must agree on line order: the file path, a fixed caption, joint type, CHS flag, units
' and design method, then the numeric inputs in a fixed order, then gap and end length.
' optJoint_Changed clears every joint flag and picture, sets at most one flag, runs the matching
' SetUp routine and then Recalculate_All. PrintOutput attaches Print_Output to a PrintDocument
' only while printing or previewing.
Option Strict Off
Option Explicit On

Imports AISC_360_22.ModRoutines
Imports UserData_NET
Imports System.Math
Imports System.Runtime.InteropServices

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

#Region "Member variable declarations"
#End Region

#Region "File Save and Read"

    ''' <summary>
    ''' Writes the values in exactly the order FileRead reads them, so a new field must go at the
    ''' same position in both. Val turns box text into a number, so "12abc" is saved as 12 and blank
    ''' or non-numeric text as 0.
    ''' </summary>
    Private Sub FileSave(ByRef fname As String)
        Dim F As Short
        F = FreeFile()
        FileOpen(F, fname, OpenMode.Output)
        ' FileRead reads and discards the path line and the caption line.
        PrintLine(F, fname)
        PrintLine(F, "AISC 360-22 Chapter K joint input")
        PrintLine(F, mJointType)
        ' PrintLine writes the Boolean as True or False, and FileRead compares the upper-cased
        ' line with "TRUE".
        PrintLine(F, mIsCHS)
        PrintLine(F, mUnits)
        PrintLine(F, mDesignMethod)

        PrintLine(F, Val(txtIn_01.Text))
        PrintLine(F, Val(txtIn_02.Text))
        PrintLine(F, Val(txtIn_03.Text))
        PrintLine(F, Val(txtIn_04.Text))
        PrintLine(F, Val(txtIn_06.Text))
        PrintLine(F, Val(txtIn_07.Text))

        PrintLine(F, Val(txtIn_11.Text))
        PrintLine(F, Val(txtIn_12.Text))
        PrintLine(F, Val(txtIn_13.Text))
        PrintLine(F, Val(txtIn_14.Text))
        PrintLine(F, Val(txtIn_15.Text))
        PrintLine(F, Val(txtIn_16.Text))
        PrintLine(F, Val(txtIn_17.Text))
        PrintLine(F, Val(txtIn_18.Text))

        PrintLine(F, Val(txtIn_21.Text))
        PrintLine(F, Val(txtIn_22.Text))
        PrintLine(F, Val(txtIn_23.Text))
        PrintLine(F, Val(txtIn_24.Text))
        PrintLine(F, Val(txtIn_25.Text))
        PrintLine(F, Val(txtIn_26.Text))
        PrintLine(F, Val(txtIn_27.Text))
        PrintLine(F, Val(txtIn_28.Text))

        PrintLine(F, Val(txtIn_gap.Text))
        ' End length is written as raw text, and FileRead applies Val when it loads it.
        PrintLine(F, txtIn_Lend.Text)

        FileClose(F)
    End Sub

    ''' <summary>
    ''' Reads the lines in FileSave order. The Finally closes the file even when LineInput runs past
    ''' the end of a short file, and boxes filled before that point keep their new text.
    ''' </summary>
    Private Sub FileRead(ByRef fname As String)
        Dim F As Short
        Dim Strng As String
        Dim BoxPts As String
        F = FreeFile()
        FileOpen(F, fname, OpenMode.Input)
        Try
        ' The first two lines are the saved path and the caption, so both are skipped.
        Strng = LineInput(F)
        Strng = LineInput(F)

        Strng = LineInput(F)
        mJointType = Strng
        ' An unknown joint type leaves the option buttons as they were, although mJointType still
        ' holds the unknown value.
        Select Case mJointType
            Case "Y" : optJoint_0.Checked = True
            Case "X" : optJoint_1.Checked = True
            Case mtype_Kgap : optJoint_2.Checked = True
            Case mtype_Kolap : optJoint_3.Checked = True
            Case mtype_KT : optJoint_4.Checked = True
        End Select
        Strng = LineInput(F)
        ' Any line other than a case-insensitive "true" selects RHS, including an empty line.
        If Strng.ToUpper = "TRUE" Then
            mIsCHS = True
            mIsRHS = False
            optSectionCHS.Checked = True
        Else
            mIsRHS = True
            mIsCHS = False
            optSectionRHS.Checked = True
        End If
        Strng = LineInput(F)
        mUnits = Strng
        ' Only an exact "US" selects the US option. Any other value selects the metric option.
        Select Case mUnits
            Case "US" : optUnits_US.Checked = True
            Case Else : optUnits_UK.Checked = True
        End Select
        ' Factors and labels are set only after mUnits and the section flags have been loaded,
        ' because SetScreenForUnits reads both.
        SetUpUnits()
        SetScreenForUnits()

        Strng = LineInput(F)
        mDesignMethod = Strng
        ' Only an exact "LRFD" selects LRFD. Anything else falls to ASD.
        If mDesignMethod = "LRFD" Then
            optDesignMethodLRFD.Checked = True
        Else
            optDesignMethodASD.Checked = True
        End If

        ' The numbers go back into the boxes unconverted, so they are in the units that were
        ' active when the file was saved.
        Strng = LineInput(F)
        txtIn_01.Text = Strng
        Strng = LineInput(F)
        txtIn_02.Text = Strng
        Strng = LineInput(F)
        txtIn_03.Text = Strng
        Strng = LineInput(F)
        txtIn_04.Text = Strng
        Strng = LineInput(F)
        txtIn_06.Text = Strng
        Strng = LineInput(F)
        txtIn_07.Text = Strng

        Strng = LineInput(F)
        txtIn_11.Text = Strng
        Strng = LineInput(F)
        txtIn_12.Text = Strng
        Strng = LineInput(F)
        txtIn_13.Text = Strng
        Strng = LineInput(F)
        txtIn_14.Text = Strng
        Strng = LineInput(F)
        txtIn_15.Text = Strng
        Strng = LineInput(F)
        txtIn_16.Text = Strng
        Strng = LineInput(F)
        txtIn_17.Text = Strng
        Strng = LineInput(F)
        txtIn_18.Text = Strng

        Strng = LineInput(F)
        txtIn_21.Text = Strng
        Strng = LineInput(F)
        txtIn_22.Text = Strng
        Strng = LineInput(F)
        txtIn_23.Text = Strng
        Strng = LineInput(F)
        txtIn_24.Text = Strng
        Strng = LineInput(F)
        txtIn_25.Text = Strng
        Strng = LineInput(F)
        txtIn_26.Text = Strng
        Strng = LineInput(F)
        txtIn_27.Text = Strng
        Strng = LineInput(F)
        txtIn_28.Text = Strng

        Strng = LineInput(F)
        ' With Option Strict Off the Double from Val is converted back to text, so a blank line
        ' shows as "0".
        txtIn_gap.Text = Val(Strng)
        Strng = LineInput(F)
        txtIn_Lend.Text = Val(Strng)
        Finally
        FileClose(F)
        End Try
    End Sub

    ''' <summary>
    ''' Opening from the MRU list takes the same path as any other open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' FileRead runs before the MRU update, so a read that throws leaves the file off the list.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        Dim strng As String
        Dim str As String
        Dim str2 As String
        Dim slash_num As Integer
        Dim I As Integer

        ' Read the input file.
        FileRead(file_name)
        ' Add the file to the MRU list.
        m_MruList.Add(file_name)

        ' Put some version of the file name in the form's title bar.
        ' Loop backwards over the string, counting
        ' backslashes.
        For I = file_name.Length To 1 Step -1
            strng = file_name.Substring(I - 1, 1)
            If strng = "\" Then
                ' str2 stores the position as a String and is used later as a Substring start
                ' index. Because the backslash sits at index I-1, Substring(I) begins just after
                ' it.
                str2 = I
                slash_num = slash_num + 1
                ' Stop when we find the second backslash.
                If slash_num = 2 Then
                    ' For example, with C:\jobs\a.txt the backslashes are at positions 8 and 3, so
                    ' str becomes "jobs\a.txt".
                    str = file_name.Substring(str2)
                    Exit For
                End If
            End If
        Next I
        ' If the name has fewer than two backslashes, str stays Nothing, & treats it as empty, and
        ' the title ends in ". . .\".
        Me.Text = mTitle & "  . . .\" & str
    End Sub
#End Region

    ''' <summary>
    ''' Sets the length, area, force, stress and moment factors. US units use 1 for each, and every
    ''' other unit value takes the cCodeUnitConvert factors. The match is case-insensitive.
    ''' SetUp_CHS_RHS multiplies stored widths by mcvL for display.
    ''' </summary>
    Private Sub SetUpUnits()
        Dim cuc As New cCodeUnitConvert

        Select Case mUnits.ToUpper
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
            Case Else
                mcvL = cuc.inch_mm
                mcvA = cuc.inch2_mm2
                mcvP = cuc.kip_kN
                mcvF = cuc.ksi_MPa
                mcvM = cuc.kipin_kNm
        End Select
    End Sub

    ''' <summary>
    ''' An interaction ratio of 1 or less passes and shows a blank green label. Anything above 1
    ''' fails with a red "X", so 1.0 passes and 1.01 fails. A NaN ratio compares False and is
    ''' therefore shown as a fail.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)
        lbl.Visible = True
        If IR <= 1 Then
            lbl.BackColor = Color.Lime
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Red
            lbl.Text = "X"
        End If
    End Sub

    ''' <summary>
    ''' The width box for brace 1 is shown only for RHS, as with the chord width in SetUp_CHS_RHS.
    ''' Boxes 17 and 18 appear only for Y/T and X joints.
    ''' </summary>
    Private Sub TurnOn1()
        If mIs_Kolap Then
            lblBrace1.Text = "Brace j (1)"
        Else : lblBrace1.Text = "Brace 1"
        End If
        txtIn_11.Visible = True
        If mIsRHS Then
            txtIn_12.Visible = True
        Else : txtIn_12.Visible = False
        End If
        txtIn_13.Visible = True
        txtIn_14.Visible = True
        txtIn_15.Visible = True
        txtIn_16.Visible = True
        If mIs_TY Or mIs_X Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        Else
            txtIn_17.Visible = False
            txtIn_18.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the brace 2 text as well as hiding it, so a later FileSave writes 0 for every brace 2
    ''' value.
    ''' </summary>
    Private Sub TurnOff2()
        lblBrace2.Visible = False
        txtIn_21.Visible = False
        txtIn_22.Visible = False
        txtIn_23.Visible = False
        txtIn_24.Visible = False
        txtIn_25.Visible = False
        txtIn_26.Visible = False
        txtIn_27.Visible = False
        txtIn_28.Visible = False
        txtIn_21.Text = ""
        txtIn_22.Text = ""
        txtIn_23.Text = ""
        txtIn_24.Text = ""
        txtIn_25.Text = ""
        txtIn_26.Text = ""
        txtIn_27.Text = ""
        txtIn_28.Text = ""
        cboSectionBrace2.Visible = False
    End Sub
    ''' <summary>
    ''' Boxes 27 and 28 stay hidden for brace 2 in every joint type that shows this brace.
    ''' </summary>
    Private Sub TurnOn2()
        If mIs_Kolap Then
            lblBrace2.Text = "Brace i (2)"
        Else
            lblBrace2.Text = "Brace 2"
        End If
        lblBrace2.Visible = True
        txtIn_21.Visible = True
        If mIsRHS Then
            txtIn_22.Visible = True
        Else
            txtIn_22.Visible = False
        End If
        txtIn_23.Visible = True
        txtIn_24.Visible = True
        txtIn_25.Visible = True
        txtIn_26.Visible = True
        txtIn_27.Visible = False
        txtIn_28.Visible = False
        cboSectionBrace2.Visible = True
    End Sub

    ''' <summary>
    ''' optJoint_Changed sets mIs_TY or mIs_X before calling this, so TurnOn1 shows boxes 17 and 18.
    ''' </summary>
    Private Sub SetUpTY()
        If mIsRHS Then
            txtIn_18.Visible = True
        End If
        TurnOn1()
        TurnOff2()

        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_Lend.Visible = True
        txtIn_Lend.Visible = True
        txtIn_06.Visible = True
        txtIn_07.Visible = True

    End Sub

    ''' <summary>
    ''' Shows both braces, the gap and the end length. End length ends up visible in every branch.
    ''' </summary>
    Private Sub SetUpKgap()
        TurnOn1()
        TurnOn2()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True

        lbl_Lend.Visible = True
        txtIn_Lend.Visible = True
        If mIsRHS Then
            If mJointType = "Y" Then
                lbl_Lend.Visible = True
                txtIn_Lend.Visible = True
            End If
        Else
            lbl_Lend.Visible = True
            txtIn_Lend.Visible = True
        End If
        txtIn_06.Visible = True
        txtIn_07.Visible = True

    End Sub

    ''' <summary>
    ''' For RHS the overlap layout hides boxes 06 and 07, while CHS keeps them. Both warning labels
    ''' are shown here, and optJoint_Changed hides them again on the next joint change.
    ''' </summary>
    Private Sub SetUpKoverlap()
        TurnOn1()
        TurnOn2()
        If mIsRHS Then
            lbl_gap.Visible = True
            txtIn_gap.Visible = True
            txtIn_06.Visible = False
            txtIn_07.Visible = False
        Else
            lbl_gap.Visible = True
            txtIn_gap.Visible = True
            txtIn_06.Visible = True
            txtIn_07.Visible = True
        End If
        lbl_Lend.Visible = True
        txtIn_Lend.Visible = True
        lblOlap_Warning.Visible = True
        lblOlap_neg_g.Visible = True
    End Sub

    ''' <summary>
    ''' Shows both braces and the gap, and leaves end length and boxes 06 and 07 in their previous
    ''' state.
    ''' </summary>
    Private Sub SetUpKT_nu()
        TurnOn1()
        TurnOn2()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True
    End Sub

    ''' <summary>
    ''' Headings depend on both units and section shape: H is used for RHS and D for CHS.
    ''' </summary>
    Private Sub SetScreenForUnits()
        If mUnits = "US" Then
            If mIsRHS Then
                lblGen_1.Text = "H (in)"
            Else
                lblGen_1.Text = "D (in)"
            End If
            lblGen_2.Text = "B (in)"
            lblGen_3.Text = "t (in)"
            lblGen_4.Text = "Fy (ksi)"

            fraInput.Text = "Member data and design loads (kip, kip-in) "
            lbl_gap.Text = "Gap (in)"
            lbl_Lend.Text = "L end (in)"
        Else
            If mIsRHS Then
                lblGen_1.Text = "H (mm)"
            Else
                lblGen_1.Text = "D (mm)"
            End If
            lblGen_2.Text = "B (mm)"
            lblGen_3.Text = "t (mm)"
            lblGen_4.Text = "Fy (MPa)"

            fraInput.Text = "Member data and design loads (kN, kNm) "
            lbl_gap.Text = "Gap (mm)"
            lbl_Lend.Text = "L end (mm)"
        End If
    End Sub

    ''' <summary>
    ''' Brace widths are converted with mcvL before the section layout is applied, and brace 2 only
    ''' when fncNumBraces returns 2. The joint layout is then reapplied through optJoint_Changed so
    ''' that visibility matches the new section.
    ''' </summary>
    Private Sub SetUp_CHS_RHS()

        txtIn_02.Text = mB(0) * mcvL
        txtIn_12.Text = mB(1) * mcvL
        If fncNumBraces() = 2 Then txtIn_22.Text = mB(2) * mcvL
        SetScreenForUnits()
        If mIsRHS Then
            optJoint_0.Enabled = True
            optJoint_1.Enabled = True
            lblGen_2.Visible = True
            txtIn_02.Visible = True
            txtIn_17.Visible = True
            txtIn_27.Visible = True
            fraSectionSelection.Visible = True
            fraSectionSelection.Enabled = True
            pnlStandardSections.Visible = False
        Else
            optJoint_0.Enabled = True
            optJoint_1.Enabled = True
            lblGen_2.Visible = False
            txtIn_02.Visible = False
            txtIn_17.Visible = True
            txtIn_27.Visible = True
            fraSectionSelection.Enabled = False
            pnlStandardSections.Visible = False
        End If
        TurnOn1()

        If mIs_TY Then
            ' The 2KT flag maps to index 4, which sets no joint flag and runs no setup.
            Call optJoint_Changed(0)
        ElseIf mIs_X Then
            Call optJoint_Changed(1)
        ElseIf mIs_Kgap Then
            Call optJoint_Changed(2)
        ElseIf mIs_Kolap Then
            Call optJoint_Changed(3)
        ElseIf mIs_2KT Then
            Call optJoint_Changed(4)
        End If
        ' This recalculation runs even when mIsInitialising makes optJoint_Changed return early.
        Recalculate_All()

    End Sub
    ''' <summary>
    ''' Indexes 0 to 4 map to Y, X, K gap, K overlap and double K. The routine does nothing while
    ''' mIsInitialising is set.
    ''' </summary>
    Private Sub optJoint_Changed(ByVal index As Short)
        If mIsInitialising Then Exit Sub
        imgJoint_0.Visible = False
        imgJoint_1.Visible = False
        imgJoint_2.Visible = False
        imgJoint_3.Visible = False
        picCHS_Y.Visible = False
        picCHS_X.Visible = False
        picCHS_Kgap.Visible = False
        picCHS_Kolap.Visible = False
        lblOlap_Warning.Visible = False
        lblOlap_neg_g.Visible = False

        mIs_TY = False
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_2KT = False
        ' Index 4 or any other value leaves every flag False and mJointType unchanged, but
        ' Recalculate_All still runs.
        Select Case index
            Case 0 '"Y"
                If mIsRHS Then
                    imgJoint_0.Visible = True
                Else
                    picCHS_Y.Visible = True
                End If
                mJointType = "Y"
                mIs_TY = True
                SetUpTY()
            Case 1 'X Type
                If mIsRHS Then
                    imgJoint_1.Visible = True
                Else
                    picCHS_X.Visible = True
                End If
                mJointType = "X"
                mIs_X = True
                SetUpTY()
            Case 2 '"K gap"
                If mIsRHS Then
                    imgJoint_2.Visible = True
                Else
                    picCHS_Kgap.Visible = True
                End If
                mJointType = mtype_Kgap
                mIs_Kgap = True

                SetUpKgap()
            Case 3 '"K olap"
                If mIsRHS Then
                    imgJoint_3.Visible = True
                Else
                    picCHS_Kolap.Visible = True
                End If
                mJointType = mtype_Kolap
                mIs_Kolap = True

                SetUpKoverlap()
            Case 4 'Double K (not allowed)
        End Select

        Recalculate_All()
    End Sub
    ''' <summary>
    ''' If the print dialog is cancelled, nothing is printed. The PrintPage handler is removed after
    ''' printing or preview, so repeated calls do not attach it twice.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintpreview As Boolean)
        Dim rpt_doc As New Printing.PrintDocument

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            rpt_doc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' PrintDocument margins are in hundredths of an inch, and OriginAtMargins makes
            ' drawing coordinates start at the margin corner.
            rpt_doc.DefaultPageSettings.Margins = New Printing.Margins(50, 10, 10, 10)
            rpt_doc.OriginAtMargins = True
        Else
            rpt_doc = Nothing
            Exit Sub
        End If
        AddHandler rpt_doc.PrintPage, AddressOf Print_Output
        If IsPrintpreview Then

            PrintPreviewDialog1.Document = rpt_doc
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            rpt_doc.Print()
        End If

        RemoveHandler rpt_doc.PrintPage, AddressOf Print_Output
    End Sub

    ''' <summary>
    ''' Draws a single page, since HasMorePages is never set. If the header routine returns False,
    ''' the page is left without a body.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim Y As Single
        Dim WidthIn As Integer
        'Print page header from GENERAL1 module
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then Exit Sub
        Y = 180

        ' The margin width is split into ten columns, and assigning to Integer rounds to even: a
        ' width of 745 gives 74.5, which becomes 74.
        WidthIn = e.MarginBounds.Width / 10
        Dim c0 As Integer = e.MarginBounds.X
        Dim c1 As Single = c0 + WidthIn
        Dim c2 As Single = c0 + WidthIn * 2
        Dim c3 As Single = c0 + WidthIn * 3
        Dim c4 As Single = c0 + WidthIn * 4
        Dim c5 As Single = c0 + WidthIn * 5
        Dim c6 As Single = c0 + WidthIn * 6
        Dim c7 As Single = c0 + WidthIn * 7
        Dim c8 As Single = c0 + WidthIn * 8
        Dim c9 As Single = c0 + WidthIn * 9
        ' Make a bold font.
        Dim reg_font As New Font("Courier New", 10, FontStyle.Regular)
        Dim bold_font As New Font("Courier New", 10, FontStyle.Bold)
        Dim Bold_U_Font As New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)

        Dim hite As Single = reg_font.GetHeight(e.Graphics)
        Dim Box_size As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Call PrintMemberData(e, Y)
        Call PrintJointProperties(e, Y)
        Call PrintCodeCheckResults(e, Y)
        ' The plot is drawn at column c2, 10 units above the Y value left after the three section
        ' printers.
        e.Graphics.DrawImage(picPlot.Image, c2, Y - 10)

        ' The three footer lines start five line heights above the bottom margin, which leaves
        ' room below them.
        Y = e.MarginBounds.Bottom - hite * 5
        e.Graphics.DrawString(General1.Footer1, reg_font,
                              Brushes.Black, c0, Y)
        Y = Y + hite
        e.Graphics.DrawString(General1.Footer2, reg_font,
                              Brushes.Black, c0, Y)
        Y = Y + hite
        e.Graphics.DrawString(General1.Footer3, reg_font,
                              Brushes.Black, c0, Y)
        Y = Y + hite
        reg_font.Dispose()
        bold_font.Dispose()
        Bold_U_Font.Dispose()

    End Sub
End Class
End Namespace
