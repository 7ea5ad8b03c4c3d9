' Loads a saved joint-check data file into the form's input boxes, sets unit conversion factors,
' and shows or hides the brace, gap and overlap inputs and joint pictures to suit the chosen joint
' type and section shape (CHS or RHS). A change of joint type goes through optJoint_Changed, which
' clears every joint flag and picture, sets one flag, runs a SetUp routine assembled from the
' TurnOn/TurnOff helpers and then calls Recalculate_All. The routines share form-level state
' (mUnits, mIsRHS/mIsCHS, the mIs_* joint flags and the mcv* factors), so SetUpUnits must run
' before anything scales stored values by mcvL. Printing attaches Print_Output to a PrintDocument,
' which draws a header, member, joint and check sections, a geometry picture and a footer on one
' page.
Option Strict Off
Option Explicit On

Imports UserData_NET
Imports General1.General1
Imports General_AISC_Member_Props_V14.modMain


Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the file strictly line by line in a fixed order, one value per line. If the file is
    ''' shorter than expected, LineInput throws at end of file; the Finally block still closes the
    ''' handle, but controls already filled keep their new text.
    ''' </summary>
    Private Sub FileReadData(ByRef fname As String)
        Dim fno As Short
        Dim datin As String

        fno = FreeFile()
        FileOpen(fno, fname, OpenMode.Input)
        Try

        ' The first line is read and discarded; the second line serves as a format marker.
        datin = LineInput(fno)
        datin = LineInput(fno)
        ' A file marked "360-16" is rejected before any control or field is changed.
        If InStr(datin, "360-16") > 0 Then
            FileClose(fno)
            MsgBox("The selected file is AISC 360-16 format. Select another file", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The third line is the joint type, compared exactly. A value matching none of the cases
        ' is still stored in mJointType, but no radio button is checked.
        datin = LineInput(fno)
        mJointType = datin
        Select Case mJointType
            Case "Y" : optJoint_0.Checked = True
            Case "X" : optJoint_1.Checked = True
            Case mtype_Kgap : optJoint_2.Checked = True
            Case mtype_Kolap : optJoint_3.Checked = True
            Case mtype_KT : optJoint_4.Checked = True
        End Select
        datin = LineInput(fno)
        ' Only "true" in any letter case selects CHS; any other text, including a blank line,
        ' selects RHS.
        If datin.ToUpper = "TRUE" Then
            mIsCHS = True
            mIsRHS = False
            optSectionCHS.Checked = True
        Else
            mIsRHS = True
            mIsCHS = False
            optSectionRHS.Checked = True
        End If
        datin = LineInput(fno)
        mUnits = datin
        Select Case mUnits
            Case "US" : optUnits_US.Checked = True
            Case Else : optUnits_UK.Checked = True
        End Select
        ' The conversion factors are set from the units line just read. SetScreenForUnits also
        ' depends on mIsRHS, which was set above, to choose the H or D label.
        SetUpUnits() 'set screen units
        SetScreenForUnits()

        ' The design method is only stored in the field here; no control on this form is set from
        ' it.
        datin = LineInput(fno)
        mDesignMethod = datin
        ' From here each line fills one text box in the order below. Boxes such as txtIn_05,
        ' txtIn_08 to txtIn_10 and txtIn_19/20 have no line, so adding or removing a line shifts
        ' every field after it.
        datin = LineInput(fno)
        txtIn_01.Text = datin
        datin = LineInput(fno)
        txtIn_02.Text = datin
        datin = LineInput(fno)
        txtIn_03.Text = datin
        datin = LineInput(fno)
        txtIn_04.Text = datin
        datin = LineInput(fno)
        txtIn_06.Text = datin
        datin = LineInput(fno)
        txtIn_07.Text = datin
        datin = LineInput(fno)
        txtIn_11.Text = datin
        datin = LineInput(fno)
        txtIn_12.Text = datin
        datin = LineInput(fno)
        txtIn_13.Text = datin
        datin = LineInput(fno)
        txtIn_14.Text = datin
        datin = LineInput(fno)
        txtIn_15.Text = datin
        datin = LineInput(fno)
        txtIn_16.Text = datin
        datin = LineInput(fno)
        txtIn_17.Text = datin
        datin = LineInput(fno)
        txtIn_18.Text = datin


        ' Eight lines for brace 2 follow, then eight for brace 3, stored whether or not that brace
        ' is used by the joint type.
        datin = LineInput(fno)
        txtIn_21.Text = datin
        datin = LineInput(fno)
        txtIn_22.Text = datin
        datin = LineInput(fno)
        txtIn_23.Text = datin
        datin = LineInput(fno)
        txtIn_24.Text = datin
        datin = LineInput(fno)
        txtIn_25.Text = datin
        datin = LineInput(fno)
        txtIn_26.Text = datin
        datin = LineInput(fno)
        txtIn_27.Text = datin
        datin = LineInput(fno)
        txtIn_28.Text = datin

        datin = LineInput(fno)
        txtIn_31.Text = datin
        datin = LineInput(fno)
        txtIn_32.Text = datin
        datin = LineInput(fno)
        txtIn_33.Text = datin
        datin = LineInput(fno)
        txtIn_34.Text = datin
        datin = LineInput(fno)
        txtIn_35.Text = datin
        datin = LineInput(fno)
        txtIn_36.Text = datin
        datin = LineInput(fno)
        txtIn_37.Text = datin
        datin = LineInput(fno)
        txtIn_38.Text = datin

        ' Gap and overlap pass through Val, which keeps only a leading number; for example "12.5
        ' mm" gives 12.5 and non-numeric text gives 0. The Double is then converted back to text.
        datin = LineInput(fno)
        txtIn_gap.Text = Val(datin)
        datin = LineInput(fno)
        txtIn_olap.Text = Val(datin)
        Finally
            FileClose(fno)
        End Try

    End Sub


    ''' <summary>
    ''' Stored values are in US units, so US uses factors of 1 and every other mUnits value takes
    ''' metric factors from cCodeUnitConvert. A displayed length is the stored value times mcvL.
    ''' </summary>
    Private Sub SetUpUnits()
        'This allows for US units being the default and metric
        'units being a conversion from US

        Dim units As New cCodeUnitConvert

        ' The comparison is exact, the same as for the radio buttons and labels.
        Select Case mUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
            Case Else
                mcvL = units.inch_mm
                mcvA = units.inch2_mm2
                mcvP = units.kip_kN
                mcvF = units.ksi_MPa
                mcvM = units.kipin_kNm
        End Select
    End Sub

    ''' <summary>
    ''' An interaction ratio of exactly 1 still passes. For example, IR = 1.02 shows a red label
    ''' marked "X", and IR = 0.98 shows a blank lime label.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Double)
        lbl.Visible = True
        If IR <= 1 Then
            lbl.BackColor = System.Drawing.Color.Lime
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Red
            lbl.Text = "X"
        End If
    End Sub

    ''' <summary>
    ''' Overlapped K joints use the j and i labels for the two braces. Only RHS shows the brace
    ''' width box txtIn_12. Boxes 17 and 18 appear only for T/Y and X joints, so the joint flags
    ''' must be set before this call.
    ''' </summary>
    Private Sub TurnOn1()
        If mIs_Kolap Then
            lblBrace1.Text = "Brace j (1)"
        Else
            lblBrace1.Text = "Brace 1"
        End If
        txtIn_11.Visible = True
        If mIsRHS = True Then
            txtIn_12.Visible = True
        Else
            txtIn_12.Visible = False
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
    ''' Brace 2 text is cleared as well as hidden, so values from an earlier joint type are not left
    ''' in inputs that are no longer shown.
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
    ''' Unlike brace 1, brace 2 always hides boxes 27 and 28, whatever the joint type.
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
    Private Sub TurnOff3()
        lblBrace3.Visible = False
        txtIn_31.Visible = False
        txtIn_32.Visible = False
        txtIn_33.Visible = False
        txtIn_34.Visible = False
        txtIn_35.Visible = False
        txtIn_36.Visible = False
        txtIn_37.Visible = False
        txtIn_38.Visible = False
        lblBrace3.Text = ""
        txtIn_31.Text = ""
        txtIn_32.Text = ""
        txtIn_33.Text = ""
        txtIn_34.Text = ""
        txtIn_35.Text = ""
        txtIn_36.Text = ""
        txtIn_37.Text = ""
        txtIn_38.Text = ""
    End Sub

    ''' <summary>
    ''' As with brace 2, box 32 is shown only for RHS, and boxes 37 and 38 always stay hidden.
    ''' </summary>
    Private Sub TurnOn3()
        lblBrace3.Visible = True
        txtIn_31.Visible = True
        If mIsRHS Then
            txtIn_32.Visible = True
        Else
            txtIn_32.Visible = False
        End If
        txtIn_33.Visible = True
        txtIn_34.Visible = True
        txtIn_35.Visible = True
        txtIn_36.Visible = True
        txtIn_37.Visible = False
        txtIn_38.Visible = False
    End Sub

    ''' <summary>
    ''' Used for both T/Y and X joints. TurnOn1 then sets boxes 17 and 18 again from mIs_TY and
    ''' mIs_X, so their final visibility comes from TurnOn1.
    ''' </summary>
    Private Sub SetUpTY()
        If mIsRHS Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        End If
        TurnOn1()
        TurnOff2()
        TurnOff3()
        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
    End Sub

    Private Sub SetUpKgap()
        TurnOn1()
        TurnOn2()
        TurnOff3()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
    End Sub

    ''' <summary>
    ''' For RHS the overlapped joint takes an overlap input; for CHS it shows the gap field instead.
    ''' </summary>
    Private Sub SetUpKoverlap()
        TurnOn1()
        TurnOn2()
        TurnOff3()
        If mIsRHS Then
            lbl_gap.Visible = False
            txtIn_gap.Visible = False
            lbl_olap.Visible = True
            txtIn_olap.Visible = True
        Else
            lbl_gap.Visible = True
            txtIn_gap.Visible = True
            lbl_olap.Visible = False
            txtIn_olap.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' KT uses all three braces and a gap input, with overlap hidden.
    ''' </summary>
    Private Sub SetUpKT()
        TurnOn1()
        TurnOn2()
        TurnOn3()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        txtIn_olap.Visible = False
        lbl_olap.Visible = False
    End Sub

    'Sets screen for US or Metric units
    Private Sub SetScreenForUnits()
        ' The comparison is exact, as in SetUpUnits. The first dimension label reads H for RHS and
        ' D for CHS in both unit systems.
        If mUnits = "US" Then
            If mIsRHS Then lblGen_1.Text = "H (in)" Else lblGen_1.Text = "D (in)"
            lblGen_2.Text = "B (in)"
            lblGen_3.Text = "T (in)"
            lblGen_4.Text = "Fy (ksi)"
            fraInput.Text = "Member data and design loads (kip, kip-in) "
            lbl_gap.Text = "Gap (in)"
        Else
            If mIsRHS Then lblGen_1.Text = "H (mm)" Else lblGen_1.Text = "D (mm)"
            lblGen_2.Text = "B (mm)"
            lblGen_3.Text = "T (mm)"
            lblGen_4.Text = "Fy (MPa)"
            fraInput.Text = "Member data and design loads (kN, kNm) "
            lbl_gap.Text = "Gap (mm)"
        End If
    End Sub


    'Sets up the screen for CHS/RHS input changes
    Private Sub SetUp_CHS_RHS()
        ' mB holds widths in stored US units, so each is scaled by mcvL for display. For example,
        ' mB(1) = 4 with mcvL = 1 shows "4". Brace 2's width is filled only when fncNumBraces
        ' returns 2.
        txtIn_02.Text = (mB(0) * mcvL)
        txtIn_12.Text = (mB(1) * mcvL)
        If fncNumBraces() = 2 Then
            txtIn_22.Text = (mB(2) * mcvL)
        End If


        SetScreenForUnits()

        If mIsRHS Then
            lblGen_2.Visible = True
            txtIn_02.Visible = True
            fraSectionSelection.Visible = True
            fraSectionSelection.Enabled = True
            pnlStandardSections.Visible = False
        Else
            lblGen_2.Visible = False
            txtIn_02.Visible = False
            fraSectionSelection.Enabled = False
            pnlStandardSections.Visible = False
        End If

        ' Box 12 depends on mIsRHS, so brace 1 visibility is refreshed after a shape change.
        TurnOn1()

        ' Re-runs the current joint's setup so the pictures and gap or overlap inputs match the
        ' new section shape.
        If mIs_TY Then
            optJoint_Changed(0)
        ElseIf mIs_X Then
            optJoint_Changed(1)
        ElseIf mIs_Kgap Then
            optJoint_Changed(2)
        ElseIf mIs_Kolap Then
            optJoint_Changed(3)
        ElseIf mIs_2KT Then
            optJoint_Changed(4)
        End If

        ' This runs even when optJoint_Changed exits early during initialisation, so results are
        ' always recalculated after a shape change.
        Recalculate_All()

    End Sub

    ''' <summary>
    ''' index matches the optJoint_0 to optJoint_4 buttons. Every flag and picture is cleared first,
    ''' so for indexes 0 to 3 exactly one joint flag and one picture end up set.
    ''' </summary>
    Private Sub optJoint_Changed(ByVal index As Short)
        Dim Index1 As Short
        ' While the form is initialising, the flags, pictures and calculation are left untouched.
        If mIsInitialising Then Exit Sub

        '   Disable all images

        imgJoint_0.Visible = False
        imgJoint_1.Visible = False
        imgJoint_2.Visible = False
        imgJoint_3.Visible = False

        picCHS_Y.Visible = False
        picCHS_X.Visible = False
        picCHS_Kgap.Visible = False
        picCHS_Kolap.Visible = False

        '   Disable joint types
        mIs_TY = False
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_2KT = False
        Select Case index

            Case 0
                If mIsRHS Then
                    imgJoint_0.Visible = True
                Else
                    picCHS_Y.Visible = True
                End If
                mJointType = "Y"
                mIs_TY = True
                SetUpTY()
            ' The X joint shares the T/Y layout; only its flag, type string and picture differ.
            Case 1
                If mIsRHS Then
                    imgJoint_1.Visible = True
                Else
                    picCHS_X.Visible = True
                End If
                mJointType = "X"
                mIs_X = True
                SetUpTY()
            Case 2
                If mIsRHS Then
                    imgJoint_2.Visible = True
                Else
                    picCHS_Kgap.Visible = True
                End If
                mJointType = mtype_Kgap
                mIs_Kgap = True
                SetUpKgap()
            Case 3
                If mIsRHS Then
                    imgJoint_3.Visible = True
                Else
                    picCHS_Kolap.Visible = True
                End If
                mJointType = mtype_Kolap
                mIs_Kolap = True
                SetUpKoverlap()
            Case 4
        End Select
        Recalculate_All()

    End Sub

    ''' <summary>
    ''' If the print dialog is cancelled, nothing is printed or previewed. The margins are given
    ''' left, right, top, bottom in hundredths of an inch. OriginAtMargins puts the drawing origin
    ''' at the top-left margin corner.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintpreview As Boolean)
        Dim prnDoc As New Printing.PrintDocument()

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            prnDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            prnDoc.DefaultPageSettings.Margins = New Printing.Margins(50, 10, 10, 10)
            prnDoc.OriginAtMargins = True

        Else
            prnDoc = Nothing
            Exit Sub
        End If

        'Assign the print page event handler
        AddHandler prnDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Output)

        ' The preview dialog renders its pages while it is shown, so the handler is still attached
        ' during rendering and is removed only after the dialog closes.
        If IsPrintpreview Then
            PrintPreviewDialog1.Document = prnDoc
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            prnDoc.Print()
        End If

        'Remove the print page event handler
        RemoveHandler prnDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Output)

    End Sub

    Private Sub Print_Output(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)

        'This code prints the calculation sheet
        Dim CharWidth As Integer
        Dim Col1, Col2, Col3, Col4, Col5, Col6, Col7, Col8, Col9 As Single
        Dim fontNormal, fontBold, fontBoldUnderline As Font
        Dim fontHeight As Single
        Dim sz As SizeF
        Dim LeftMargin As Integer
        Dim TopMargin As Single
        Dim Y As Single

        ' If the header routine returns False, the page holds nothing further. Otherwise the body
        ' starts 180 units down the page.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e) Then
            TopMargin = 180
        Else
            Exit Sub
        End If


        ' The margin width is split into ten equal columns. For example, a width of 750 gives
        ' CharWidth 75 and Col2 = X + 150; the conversion to Integer rounds halves to even.
        CharWidth = CType(e.MarginBounds.Width / 10, Integer)
        LeftMargin = e.MarginBounds.X

        Col1 = LeftMargin + CharWidth
        Col2 = LeftMargin + 2 * CharWidth
        Col3 = LeftMargin + 3 * CharWidth
        Col4 = LeftMargin + 4 * CharWidth
        Col5 = LeftMargin + 5 * CharWidth
        Col6 = LeftMargin + 6 * CharWidth
        Col7 = LeftMargin + 7 * CharWidth
        Col8 = LeftMargin + 8 * CharWidth
        Col9 = LeftMargin + 9 * CharWidth

        fontNormal = New Font("Courier New", 10, FontStyle.Regular)
        fontBold = New Font("Courier New", 10, FontStyle.Bold)
        fontBoldUnderline = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        fontHeight = fontNormal.GetHeight(e.Graphics)

        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        PrintMemberData(e, TopMargin)

        PrintJointProperties(e, TopMargin)
        PrintCodeCheckResults(e, TopMargin)

        ' The 200 by 200 geometry picture is placed at column 2, just above the current TopMargin,
        ' and disposed as soon as it is drawn.
        Using bmpGeometry As Image = Draw_geometryBMP(200, 200)
            e.Graphics.DrawImage(bmpGeometry, Col2, TopMargin - 10)
        End Using

        ' The footer starts five line heights above the bottom margin and takes three of those
        ' lines.
        Y = e.MarginBounds.Bottom - 5 * fontHeight

        e.Graphics.DrawString(Footer1, fontNormal, Brushes.Black, LeftMargin, Y)
        Y = Y + fontHeight
        e.Graphics.DrawString(Footer2, fontNormal, Brushes.Black, LeftMargin, Y)
        Y = Y + fontHeight
        e.Graphics.DrawString(Footer3, fontNormal, Brushes.Black, LeftMargin, Y)
        Y = Y + fontHeight

        ' HasMorePages is never set, so the calculation sheet always prints as a single page.
        fontNormal.Dispose()
        fontBold.Dispose()
        fontBoldUnderline.Dispose()

    End Sub

End Class
End Namespace
