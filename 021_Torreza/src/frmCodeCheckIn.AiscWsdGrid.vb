' Runs and prints code checks for one member, and moves the per-member design parameters between
' the global member collection and the parameters grid. The check routine loops over the member's
' cross sections, picks the API tubular check or the AISC wide-flange check by section shape,
' keeps the largest interaction ratios in gMaxCodeIR and writes a text block to an open file. The
' form's load handler fills the code list, sets default values and calls the grid refresh. Grid
' row j matches member j + 1, so the grid must be refreshed before it is read back.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmCodeCheckIn
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header printed for members whose Shape is 2; the other header is printed for every other
    ''' member.
    ''' </summary>
    Private Const mApiWSDtitle As String = " API RP2A WSD (21st Ed) : 2001"
    Private Const mAiscASDtitle As String = "  AISC 360-10 (ASD)"
    Private mSpare As Short


    '------------------------------------------------------------------
    '   RUN AISC WSD
    '------------------------------------------------------------------

    Private Sub code_AISC_WSD(ByRef f As Double, ByRef i As Double)

        Dim P As Double, MomentX As Double, MomentY As Double, Vy As Double
        Dim c As Int16 ' c = Section number
        Dim s$
        Dim arg As Double, txtPrint As String

        '
        ' print page header
        '
        If gcolMembers.Item(i).Shape = 2 Then
            PrintLine(f, SPC(6), mApiWSDtitle)
        Else
            PrintLine(f, SPC(6), mAiscASDtitle)

        End If
        PrintLine(f, "")

        ' Loop thru the number (g2DNpts) of X-sections 

        For c = 0 To g2DNpts
            ' For each Section extract the 2D actions (F, M, ...)
            GetSectionForces(i, c, P, MomentX, MomentY, Vy)

            ' The code reads mCodeIR right after this branch, so it depends on the check just run
            ' having set the ratios for this section.
            If gcolMembers.Item(i).Section.Shape = "O" Then ' tubular section
                RunAPIWSD(i, P, MomentX, MomentY, Vy)
            Else ' wide flange section

                RunAISC2005(i, "ASD", P, MomentX, MomentY, Vy)
            End If

            ' Keep track of max values for later output
            If gcolMembers.Item(i).Shape = 2 Then
                ' A negative axial force counts as tension. The printout below labels it T in the
                ' same way.
                If P < 0 Then
                    If gMaxCodeIR(i, 1) < mCodeIR(3) Then gMaxCodeIR(i, 1) = mCodeIR(3)
                Else
                    If gMaxCodeIR(i, 2) < mCodeIR(6) Then gMaxCodeIR(i, 2) = mCodeIR(6)
                End If

                If gMaxCodeIR(i, 3) < mCodeIR(10) Then gMaxCodeIR(i, 3) = mCodeIR(10)
            Else
                arg = mCodeIR(1) + mCodeIR(2) + mCodeIR(3)
                If gMaxCodeIR(i, 1) < arg Then gMaxCodeIR(i, 1) = arg
                If gMaxCodeIR(i, 3) < mCodeIR(10) Then gMaxCodeIR(i, 3) = mCodeIR(10)

            End If

            PrintLine(f, SPC(6), "Section " & c & _
           "   P = " & Format(P, "0.00") & "   Mx = " & Format(MomentX, "0.00") & _
           "   My = " & Format(MomentY, "0.00") & "   Vy = " & Format(Vy, "0.00"))

            ' print result details


            If gcolMembers.Item(i).Section.Shape = "O" Then
                'tubular member check - API


                txtPrint = Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " = " & Format(mCodeIR(3), "0.00")
                s = Format(mCodeIR(4), "0.00") & " + " & Format(mCodeIR(5), "0.00") & " = " & Format(mCodeIR(6), "0.00")
                If P < 0 Then
                    PrintLine(f, SPC(6), "  T (3.3.1-2) " & txtPrint)
                Else
                    ' Print leaves the line open, so the formula text and the shear ratio from the
                    ' PrintLine below end up on one output line.
                    Print(f, SPC(6), "  C (3.3.1-1) " & txtPrint)
                    ' The second formula label depends on the first ratio. For example, mCodeIR(1)
                    ' = 0.12 prints 3.3.1-3, and 0.20 prints 3.3.1-4.
                    If mCodeIR(1) < 0.15 Then
                        Print(f, SPC(6), ".   (3.3.1-3) " & s)
                    Else
                        Print(f, SPC(6), ".   (3.3.1-4) " & s)
                    End If
                End If

                PrintLine(f, ".   Shear =" & Format(mCodeIR(10), "0.00"))
            Else
                ' wide flange section
                If (Math.Abs(P) / mCC.Pnc_cap >= 0.2) Then
                    If P < 0 Then
                        Print(f, SPC(6), "  T (H1-1a) ")
                    Else
                        Print(f, SPC(6), "  C (H1-1a) ")
                    End If

                Else
                    If P < 0 Then
                        Print(f, SPC(6), "  T (H1-1b) ")
                    Else
                        Print(f, SPC(6), "  C (H1-1b) ")
                    End If


                End If
                Print(f, "" & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                ' The printed total is the same three-term sum that was stored in gMaxCodeIR(i, 1)
                ' for members that are not Shape 2.
                Print(f, " = " & Format((mCodeIR(1) + mCodeIR(2) + mCodeIR(3)), "0.00"))
                PrintLine(f, ".    Shear =" & Format(mCodeIR(10), "0.00"))
            End If

            ' A rule is drawn only between sections. After the last one, the double rule below
            ' closes the member's block.
            If c < g2DNpts Then

                PrintLine(f, SPC(6), "_____________________________________________________________________________")
            End If
            PrintLine(f)
        Next c	                      ' NEXT X SECTION


        PrintLine(f, SPC(6), "_____________________________________________________________________________")
        PrintLine(f, SPC(6), "_____________________________________________________________________________")
        PrintLine(f, "")

    End Sub


    '-----------------------------------------------------------------------------------------------
    '   Standard Form Load 
    '-----------------------------------------------------------------------------------------------
    Private Sub frmCodeCheckIn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Leaves the handler while the form is still being set up, so no defaults or grid rows are
		' applied at that time.
		If IsInitializing Then Exit Sub
		
		Call SetUpParametersGrid()
		
		Me.cmd_View_plot.Enabled = False
		Me.mnuResultsFilesM.Enabled = False

        ' This is set before the list selection and the grid refresh, so that
        ' RefreshParametersGrid builds the API column layout that matches list entry 0.
        mCodeToUse = "APIWSD"
        Me.lstCodeToUse.Items.Add("AISC 360/API (ASD)")
        Me.lstCodeToUse.Items.Add("AISC 360/API (LRFD)")
        Me.lstCodeToUse.Items.Add("BS 5950:2000")
        Me.lstCodeToUse.Items.Add("BS EN 1993:2005")
        Me.lstCodeToUse.SelectedIndex = 0
        ' default value for Cm
        Me.txtDefCm_0.Text = "1.0"
        Me.txtDefCm_1.Text = "0.85"
        Me.txtDefCm_2.Text = "0.85"
		' default value for asf
		Me.txt_asf.Text = "1.00"
		
		
		Call RefreshParametersGrid()
		
	End Sub
	

    ''' <summary>
    ''' Rebuilds the grid from gcolMembers for the current mCodeToUse. It renames columns 0 to 9 for
    ''' that code and inserts one row per member in collection order. If mCodeToUse matches no case,
    ''' the rows are cleared and nothing is added.
    ''' </summary>
    Private Sub RefreshParametersGrid()
        Dim rowPos As Int16
        Dim c As CMember
        Dim row As CMember
        With Me.grdParameters
            .Rows.Clear()

            Select Case mCodeToUse
                Case "APIWSD", "APILRFD"
                    .Columns(0).Name = "Member"
                    .Columns(1).Name = "Description"
                    .Columns(2).Name = "Fy (MPa)"
                    ' UNBRACED LENGTH; COLUMN EFFECTIVE LENGTHS Kx, Ky * Lx, Ly ARE USED IN AISC/API2005
                    .Columns(3).Name = "Lb"
                    '  COLUMN EFFECTIVE LENGTHS Kx, Ky * Lx, Ly ARE USED IN AISC/API2005
                    .Columns(4).Name = "Lx col"
                    '  COLUMN EFFECTIVE LENGTHS Kx, Ky * Lx, Ly ARE USED IN AISC/API2005
                    .Columns(5).Name = "Ly col"
                    .Columns(6).Name = "Cb"
                    .Columns(7).Name = "Cmx"
                    .Columns(8).Name = "Cmy"
                Case "BS5950"
                    .Columns(0).Name = "Member"
                    .Columns(1).Name = "Description"
                    .Columns(2).Name = "Fy (MPa)"
                    '  UNBRACED LENGTH; COLUMN EFFECTIVE LENGTHS
                    .Columns(3).Name = " Lb"
                    '  Kx, Ky * Lx, Ly ARE USED IN AISC/API2005
                    .Columns(4).Name = "Lx col"
                    '  Kx, Ky * Lx, Ly ARE USED IN AISC/API2005
                    .Columns(5).Name = "Ly col"
                    .Columns(6).Name = "mLT"
                    .Columns(7).Name = "mx"
                    .Columns(8).Name = "my"
                    .Columns(9).Name = "mxy"
                Case "BSEN1993"
                    .Columns(0).Name = "Member"
                    .Columns(1).Name = "Description"
                    .Columns(2).Name = "Fy (MPa)"
                    ' For BSEN1993 the names change, but the same member fields fill the cells.
                    ' Lcr.LTB shows Lb, Lcr.y shows Lx, Lcr.z shows Ly and CmLT shows Cb.
                    .Columns(3).Name = "Lcr.LTB"
                    .Columns(4).Name = "Lcr.y"
                    .Columns(5).Name = "Lcr.z"
                    .Columns(6).Name = "CmLT"
                    .Columns(7).Name = "Cmy"
                    .Columns(8).Name = "Cmz"
                    .Columns(9).Name = "C1"
            End Select

            rowPos = 0
            For Each c In gcolMembers
                row = c
                Select Case mCodeToUse
                    Case "APIWSD", "APILRFD"
                        ' Lengths are written as text with three decimals, and ReadParametersGrid
                        ' parses them back with CDbl. Trimming affects only the displayed ID,
                        ' which is never read back.
                        .Rows.Insert(rowPos, row.Number, LTrim(RTrim(row.ID)), _
                        row.Fy, Format(row.Lb, "0.000"), Format(row.Lx, "0.000"), Format(row.Ly, "0.000"), row.Cb, row.Cmx, row.Cmy)
                    Case "BS5950"
                        .Rows.Insert(rowPos, row.Number, LTrim(RTrim(row.ID)), _
                        row.Fy, Format(row.Lb, "0.000"), Format(row.Lx, "0.000"), Format(row.Ly, "0.000"), row.mLT5950, row.mx5950, row.my5950, row.myx5950)
                    Case "BSEN1993"
                        .Rows.Insert(rowPos, row.Number, LTrim(RTrim(row.ID)), _
                        row.Fy, Format(row.Lb, "0.000"), Format(row.Lx, "0.000"), Format(row.Ly, "0.000"), row.Cb, row.Cmy, row.cMz, row.EC3_C1)

                End Select

                ' Rows are inserted at an increasing position, so grid row k holds the (k + 1)-th
                ' member. ReadParametersGrid depends on this order.
                rowPos = rowPos + 1
                row = Nothing
            Next c
        End With
    End Sub

    ''' <summary>
    ''' Writes grid edits back to gcolMembers for the current mCodeToUse. Grid row j goes to member
    ''' j + 1, so the grid must still hold the rows that RefreshParametersGrid inserted, in the same
    ''' order.
    ''' </summary>
    Private Sub ReadParametersGrid()
        With Me.grdParameters
            Dim g As Int16
            Dim rowPos As Int16
            Dim j As Int16
            For j = 0 To .RowCount - 1
                rowPos = j + 1
                ' The column cursor starts at 2 (Fy), so the Member and Description columns are
                ' never read back. Each case then advances the cursor one column per field,
                ' matching the column order used on insert.
                g = 2
                ' Every cell read must hold text that CDbl can convert. If one cannot be
                ' converted, the conversion throws, members from earlier rows keep their new
                ' values and later rows are left untouched.
                gcolMembers(rowPos).Fy = CDbl(.Rows(j).Cells(g).Value.ToString)
                g = g + 1
                gcolMembers(rowPos).Lb = CDbl(.Rows(j).Cells(g).Value.ToString)
                Select Case mCodeToUse
                    Case "APIWSD", "APILRFD"
                        g = g + 1
                        gcolMembers(rowPos).Lx = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Ly = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Cb = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Cmx = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Cmy = CDbl(.Rows(j).Cells(g).Value.ToString)


                    Case "BS5950"
                        g = g + 1
                        gcolMembers(rowPos).Lx = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Ly = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).mLT5950 = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).mx5950 = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).my5950 = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).myx5950 = CDbl(.Rows(j).Cells(g).Value.ToString)
                    Case "BSEN1993"
                        g = g + 1
                        gcolMembers(rowPos).Lx = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Ly = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        ' Column 6 (CmLT) is read back into Cb, which is the same field
                        ' RefreshParametersGrid showed there for this code.
                        gcolMembers(rowPos).Cb = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).Cmy = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).cMz = CDbl(.Rows(j).Cells(g).Value.ToString)
                        g = g + 1
                        gcolMembers(rowPos).EC3_C1 = CDbl(.Rows(j).Cells(g).Value.ToString)
                End Select

            Next j
        End With
    End Sub

End Class
