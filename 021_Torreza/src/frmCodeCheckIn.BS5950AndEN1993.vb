' Writes a BS 5950 or BS EN 1993 check report for one member to an open file and tracks that
' member's worst interaction ratios. For each section point from 0 to g2DNpts, GetSectionForces
' turns the plotted forces and the member's out-of-plane values into one set of units. RunBS5950
' or RunBSEN1993 then fills mCodeIR, and sums of its entries raise gMaxCodeIR(i, 1), (i, 2) and
' (i, 3) for overall, member-stability and shear ratios. The same entries are then printed, one
' line per clause. gMaxCodeIR is only ever raised here, so it keeps the largest value seen over
' every section and over every call made for that member.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCodeCheckIn
	Inherits System.Windows.Forms.Form
	
	Private Const mBS5950title As String = "  BS 5950:2000"
	Private Const mBSEN1993title As String = "  BS EN 1993:2005"
	
    ''' <summary>
    ''' f is used as the file number for every Print call, and i is the member index passed to
    ''' GetSectionForces and used as the first index of gMaxCodeIR.
    ''' </summary>
    Private Sub code_BS5950(ByRef f As Integer, ByRef i As Integer)
        Dim j As Short
        Dim Pax As Double
        Dim iMy As Double
        Dim iMx As Double
        Dim iV As Double


        PrintLine(f, SPC(6), mBS5950title)
        PrintLine(f, "")

        ' Both ends are included, so g2DNpts = 10 gives 11 sections, numbered 0 to 10 in the
        ' printout.
        For j = 0 To g2DNpts

            GetSectionForces(i, j, Pax, iMx, iMy, iV)

            ' RunBS5950 writes into the shared mCodeIR array, so it must run before any of the
            ' reads below, which use this section's values.
            RunBS5950(i, Pax, iMx, iMy, iV)

            ' Only a negative axial force counts as tension; Pax = 0 goes to the compression
            ' branch.
            If Pax < 0 Then 'Tension
                If gMaxCodeIR(i, 1) < mCodeIR(1) + mCodeIR(2) + mCodeIR(3) Then gMaxCodeIR(i, 1) = mCodeIR(1) + mCodeIR(2) + mCodeIR(3)
                If gMaxCodeIR(i, 2) < mCodeIR(4) + mCodeIR(5) + mCodeIR(6) Then gMaxCodeIR(i, 2) = mCodeIR(4) + mCodeIR(5) + mCodeIR(6)
                If gMaxCodeIR(i, 3) < mCodeIR(21) Then gMaxCodeIR(i, 3) = mCodeIR(21)
            Else ' Compression
                ' Slot 1 takes the cross-section sum 1+2+3 in both branches, and slot 3 takes the
                ' shear ratio in entry 21.
                If gMaxCodeIR(i, 1) < mCodeIR(1) + mCodeIR(2) + mCodeIR(3) Then gMaxCodeIR(i, 1) = mCodeIR(1) + mCodeIR(2) + mCodeIR(3)
                ' Slot 2 ends up with the largest of the sums 10-12, 13-15 and 16-17 and any
                ' earlier maximum, so sums of 0.4, 0.7 and 0.5 against a stored 0.6 leave 0.7.
                If gMaxCodeIR(i, 2) < mCodeIR(10) + mCodeIR(11) + mCodeIR(12) Then gMaxCodeIR(i, 2) = mCodeIR(10) + mCodeIR(11) + mCodeIR(12)
                If gMaxCodeIR(i, 2) < mCodeIR(13) + mCodeIR(14) + mCodeIR(15) Then gMaxCodeIR(i, 2) = mCodeIR(13) + mCodeIR(14) + mCodeIR(15)
                If gMaxCodeIR(i, 2) < mCodeIR(16) + mCodeIR(17) Then gMaxCodeIR(i, 2) = mCodeIR(16) + mCodeIR(17)
                If gMaxCodeIR(i, 3) < mCodeIR(21) Then gMaxCodeIR(i, 3) = mCodeIR(21)
            End If

            'Print Section information
            PrintLine(f, SPC(6), "Section " & j & "   P = " & Format(Pax, "0.00") & "   Mx = " & Format(iMx, "0.00") & "   My = " & Format(iMy, "0.00") & "   Vy = " & Format(iV, "0.00"))

            If Pax < 0 Then 'Tension

                ' Print leaves the line open, and the following PrintLine appends the total, so
                ' each clause reads as "a + b + c = total" on one line.
                Print(f, SPC(6), "T (4.8.2) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                Print(f, SPC(6), "No axial load, (4.8.3.3.1) " & Format(mCodeIR(4), "0.00") & " + " & Format(mCodeIR(5), "0.00") & " + " & Format(mCodeIR(6), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(4) + mCodeIR(5) + mCodeIR(6), "0.00"))

            Else ' Compression

                Print(f, SPC(6), "C (4.8.3.2) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                Print(f, SPC(6), "(4.8.3.3.1) " & Format(mCodeIR(4), "0.00") & " + " & Format(mCodeIR(5), "0.00") & " + " & Format(mCodeIR(6), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(4) + mCodeIR(5) + mCodeIR(6), "0.00"))
                Print(f, SPC(6), "(4.8.3.3.2) " & Format(mCodeIR(7), "0.00") & " + " & Format(mCodeIR(8), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(7) + mCodeIR(8), "0.00"))

            End If

            PrintLine(f, SPC(6), "Shear =" & Format(mCodeIR(21), "0.00"))

            ' A single rule separates consecutive sections; after the last section the double rule
            ' below closes the member instead.
            If j <> g2DNpts Then
                PrintLine(f, SPC(6), "____________________________________________________________________________")
                PrintLine(f)
            End If
        Next

        PrintLine(f, SPC(6), "____________________________________________________________________________")
        PrintLine(f, SPC(6), "____________________________________________________________________________")
        PrintLine(f, "")

    End Sub

	''' <summary>
	''' Follows the same per-section flow as code_BS5950, but the two moments are labelled My and
	''' Mz, and mCodeIR entries follow RunBSEN1993's layout.
	''' </summary>
	Private Sub code_BSEN1993(ByRef f As Integer, ByRef i As Integer)
		Dim j As Short
		Dim Pax As Double
		Dim iMy As Double
        Dim iMz As Double
        Dim iV As Double
		
        PrintLine(f, SPC(6), mBSEN1993title)
        PrintLine(f, "")

        For j = 0 To g2DNpts

            ' GetSectionForces returns the in-plane moment first, so here it arrives as iMy and
            ' the out-of-plane moment arrives as iMz.
            GetSectionForces(i, j, Pax, iMy, iMz, iV)


            RunBSEN1993(i, Pax, iMy, iMz, iV)


            ' The sum 1+2+3 raises slot 1 for every sign of Pax, before the branch adds its own
            ' candidates.
            If CDbl(mCodeIR(1) + mCodeIR(2) + mCodeIR(3)) > gMaxCodeIR(i, 1) Then _
                gMaxCodeIR(i, 1) = CDbl(mCodeIR(1) + mCodeIR(2) + mCodeIR(3))
            If Pax < 0 Then 'Tension
                If CDbl(mCodeIR(21) + mCodeIR(22) + mCodeIR(23)) > gMaxCodeIR(i, 1) Then _
                gMaxCodeIR(i, 1) = CDbl(mCodeIR(21) + mCodeIR(22) + mCodeIR(23))
            ElseIf Pax = 0 Then
                ' Only an axial force of exactly zero takes this branch, and slot 1 is then
                ' compared against entry 67 alone.
                If CDbl(mCodeIR(67)) > gMaxCodeIR(i, 1) Then _
                gMaxCodeIR(i, 1) = CDbl(mCodeIR(67))
            Else   ' Compression
                If CDbl(mCodeIR(21) + mCodeIR(22) + mCodeIR(23)) > gMaxCodeIR(i, 1) Then _
                gMaxCodeIR(i, 1) = CDbl(mCodeIR(21) + mCodeIR(22) + mCodeIR(23))
                ' Slot 2 is raised only for compression, from the larger of sums 4-6 and 7-9;
                ' tension and zero axial leave it unchanged.
                If CDbl(mCodeIR(4) + mCodeIR(5) + mCodeIR(6)) > gMaxCodeIR(i, 2) Then _
                gMaxCodeIR(i, 2) = CDbl(mCodeIR(4) + mCodeIR(5) + mCodeIR(6))
                If CDbl(mCodeIR(7) + mCodeIR(8) + mCodeIR(9)) > gMaxCodeIR(i, 2) Then _
                gMaxCodeIR(i, 2) = CDbl(mCodeIR(7) + mCodeIR(8) + mCodeIR(9))
            End If

            ' The shear ratio in entry 66 raises slot 3 whatever the axial sign.
            If gMaxCodeIR(i, 3) < mCodeIR(66) Then gMaxCodeIR(i, 3) = mCodeIR(66)

            'Print Section information
            PrintLine(f, SPC(6), "Section " & j & "   P = " & Format(Pax, "0.00") & "   My = " & Format(iMy, "0.00") & "   Mz = " & Format(iMz, "0.00") & "   Vy = " & Format(iV, "0.00"))

            If Pax < 0 Then 'Tension

                Print(f, SPC(6), "T (6.21) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                Print(f, SPC(6), "T (6.2.9) " & Format(mCodeIR(21), "0.00") & " + " & Format(mCodeIR(22), "0.00") & " + " & Format(mCodeIR(23), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(21) + mCodeIR(22) + mCodeIR(23), "0.00"))

            ElseIf Pax = 0 Then
                Print(f, SPC(6), "(6.21) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                PrintLine(f, SPC(6), "(6.54) " & Format(mCodeIR(67), "0.00"))

            Else ' Compression

                Print(f, SPC(6), "C (6.21) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                Print(f, SPC(6), "(6.2.9) " & Format(mCodeIR(21), "0.00") & " + " & Format(mCodeIR(22), "0.00") & " + " & Format(mCodeIR(23), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(21) + mCodeIR(22) + mCodeIR(23), "0.00"))
                Print(f, SPC(6), "(6.61) " & Format(mCodeIR(4), "0.00") & " + " & Format(mCodeIR(5), "0.00") & " + " & Format(mCodeIR(6), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(4) + mCodeIR(5) + mCodeIR(6), "0.00"))
                Print(f, SPC(6), "(6.62) " & Format(mCodeIR(7), "0.00") & " + " & Format(mCodeIR(8), "0.00") & " + " & Format(mCodeIR(9), "0.00"))
                PrintLine(f, " = " & Format(mCodeIR(7) + mCodeIR(8) + mCodeIR(9), "0.00"))

            End If

            ' The shear line prints entry 66, the same entry used for slot 3 above.
            PrintLine(f, SPC(6), "Shear =" & Format(mCodeIR(66), "0.00"))

            If j <> g2DNpts Then
                PrintLine(f, SPC(6), "____________________________________________________________________________")
                PrintLine(f)
            End If

        Next

        PrintLine(f, SPC(6), "____________________________________________________________________________")
        PrintLine(f, SPC(6), "____________________________________________________________________________")
        PrintLine(f, "")

    End Sub

    ''' <summary>
    ''' All four outputs are written through ByRef, so the caller's variables receive the section's
    ''' axial force, both moments and shear.
    ''' </summary>
    Private Sub GetSectionForces(ByRef i As Integer, ByRef j As Integer, ByRef Pax_ As Double, ByRef Mx_ As Double, ByRef My_ As Double, ByRef sheary_ As Double)
        Dim dummy As Double

        ' The two option buttons choose the divisor, so the values handed to the code routines
        ' share one scale. Forces are divided by 1 or 1000. Moments are divided by 1, 1000 or
        ' 1,000,000, and a moment of 2,500,000 read with both options off becomes 2.5.
        If optFUnits_0.Checked Then
            ' The member's out-of-plane axial value is added with its sign to the plotted axial
            ' force at this section.
            Pax_ = gAxial_plot(i, j) + gcolMembers.Item(i).OutPlaneAxial
            sheary_ = gShearF_plot(i, j)
            If optLunits_0.Checked Then
                Mx_ = gBendM_plot(i, j)
                ' Only the magnitude of the out-of-plane moment is used, so its sign never reaches
                ' the check. It is also the same value at every section j.
                My_ = 0 + Math.Abs(gcolMembers.Item(i).OutPlaneMoment)
            Else
                Mx_ = gBendM_plot(i, j) / 1000
                My_ = 0 + Math.Abs(gcolMembers.Item(i).OutPlaneMoment) / 1000 ' Make calcs in kNm
            End If
        Else
            Pax_ = gAxial_plot(i, j) / 1000 + gcolMembers.Item(i).OutPlaneAxial / 1000
            sheary_ = gShearF_plot(i, j) / 1000
            If optLunits_0.Checked Then
                Mx_ = gBendM_plot(i, j) / 1000
                My_ = 0 + Math.Abs(gcolMembers.Item(i).OutPlaneMoment) / 1000 ' Make calcs in kNm
            Else
                Mx_ = gBendM_plot(i, j) / 1000000 ' Make calcs in kNm
                My_ = 0 + Math.Abs(gcolMembers.Item(i).OutPlaneMoment) / 1000000
            End If
        End If

        ' For a member whose axis is "Y", the moments are swapped, so Mx_ receives the
        ' out-of-plane magnitude and My_ receives the plotted bending moment.
        If gcolMembers.Item(i).axis = "Y" Then
            dummy = My_
            My_ = Mx_
            Mx_ = dummy
        End If

    End Sub

End Class
