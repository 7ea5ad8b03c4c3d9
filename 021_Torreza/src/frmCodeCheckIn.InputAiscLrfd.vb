' Checks one member's input against fixed limits for the selected design code, and writes LRFD
' code-check results for each section point of a member to an open output file. CheckInputData
' applies the limits and reports the outcome through DisplayError, which also clears the error
' label when given the "CLEAR" keyword. code_AISC_LRFD walks section points 0 to g2DNpts and gets
' the forces at each one. It runs either the API or the AISC 2005 routine, whose ratios it reads
' back from the shared mCodeIR array. It keeps the running maxima per member in gMaxCodeIR, which
' is added to and never reset here, and prints each section's equation breakdown.
Option Strict Off
Option Explicit On

Partial Friend Class frmCodeCheckIn
    Inherits System.Windows.Forms.Form

    'string titles

    'interaction ratios for each section (for results display purpose)
    '   API LRFD
    '       term 1 = axial compression ratio
    '       term 2 = flexure ratio
    '       term 3 = Combined compression + flextrue
    '       term 4 & 5 = Total ratio (T and C) and Total ratio (C)
    '       term 6 = Total ratio
    '       term 7 = Shear ratio
    '   AISC LRFD 2005
    '   mCodeIR(1)= P/Pc
    '   mCodeIR(2)= Mcx/Mcx_c
    '   mCodeIR(3)= Mcy/Mcy_c
    '   mCodeIR(4)= interaction ratio (H1-1a)
    '   mCodeIR(5)= interaction ratio (H1-1b)
    '   mCodeIR(10)= Vy/Vy_c  

    Private Sub CheckInputData(ByRef i As Integer, ByRef DataError As Boolean)
        ' set all data checking for each different member
        ' get member results code based on Code selected

        Dim lTxt As String = ""

        ' The flag and the label are reset first, so a failure left over from a previously checked
        ' member cannot carry over to this one.
        DataError = False
        ' set no error condition (user course)
        ' clear the error display box
        DisplayError("CLEAR")

        'get input data
        If gcolMembers(i).NoCodeCheck Then
            ' Each failing test overwrites lTxt, so only the last failing test is reported; for
            ' example, under APIWSD a member with Fy = 150 and Cb = 0 shows "Cb <= 0".
            lTxt = "Member " & gcolMembers(i).Number & ". No section depth/dia set."
        End If

        ' Together with the next test, Fy is accepted only in the range 200 to 1000 inclusive.
        If gcolMembers(i).Fy > 1000 Then
            lTxt = "Member " & gcolMembers(i).Number & "  Fy > 1000"
        End If

        If gcolMembers(i).Fy < 200 Then
            lTxt = "Member " & gcolMembers(i).Number & "  Fy < 200"
        End If

        ' Coefficient limits depend on mCodeToUse; any other code gets only the depth and Fy tests
        ' above.
        Select Case mCodeToUse

            Case "APIWSD", "APILRFD"
                ' Accepted ranges here are Cb greater than 0 and at most 3.0, and Cmx and Cmy
                ' greater than 0 and at most 1.0.
                If gcolMembers(i).Cb <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cb <= 0"
                End If

                If gcolMembers(i).Cmx <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cmx <= 0"
                End If

                If gcolMembers(i).Cmy <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cmy <= 0"
                End If

                If gcolMembers(i).Cb > 3.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cb > 3.0"
                End If

                If gcolMembers(i).Cmx > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cmx > 1.0"
                End If

                If gcolMembers(i).Cmy > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  Cmy > 1.0"
                End If

            Case "BS5950"

                ' BS5950 factors must be at most 1.0; mLT must also exceed 0.44, and mx, my and
                ' myx must exceed 0.
                If gcolMembers(i).mLT5950 <= 0.44 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  mLT <= 0.44"
                End If

                If gcolMembers(i).mx5950 <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  mx <= 0"
                End If

                If gcolMembers(i).my5950 <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  my <= 0"
                End If

                If gcolMembers(i).myx5950 <= 0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  myx <= 0"
                End If

                If gcolMembers(i).mLT5950 > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  mLT > 1.0"
                End If

                If gcolMembers(i).mx5950 > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  mx > 1.0"
                End If

                If gcolMembers(i).my5950 > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  my > 1.0"
                End If

                If gcolMembers(i).myx5950 > 1.0 Then
                    lTxt = "Member " & gcolMembers(i).Number & "  myx > 1.0"
                End If

        End Select

        ' Any non-empty message marks the member as in error and shows it in red.
        If Len(lTxt) > 0 Then
            'set error flag
            DataError = True
            'display error message
            DisplayError(lTxt)
        End If

    End Sub

    Private Sub DisplayError(ByRef txt As String)
        'displays potential error data in form of a message
        '   Input data txt  error message

        With lbl_error

            ' The keyword is compared case-insensitively, so any message that reads "clear" in any
            ' case also clears the label.
            If UCase(txt) = "CLEAR" Then
                .BackColor = System.Drawing.SystemColors.Control
                .Text = ""
            Else
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Text = txt
            End If

        End With

    End Sub

    ''' <summary>
    ''' The results controls are disabled before control goes back to the form that opened this one.
    ''' </summary>
    Private Sub cmd_return_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_return.Click
        cmd_View_plot.Enabled = False
        mnuResultsFilesM.Enabled = False
        mPreviousForm.Show()
        Me.Close()
    End Sub

    Private Sub cmd_View_plot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_View_plot.Click

        ' The results form is shown before it is asked to draw.
        frmCodeCheckResults.Show()
        frmCodeCheckResults.DrawCodeResults()
        Me.Hide()

    End Sub

    Private Sub code_AISC_LRFD(ByRef FileNumber As Integer, ByRef i As Integer)

        Dim Pu, Mux, Muy, Vy As Double
        Dim ss As Short

        ' The title follows the member's numeric Shape code, while the solver below is chosen from
        ' Section.Shape, which is a different property.
        If gcolMembers(i).Shape = 2 Then
            'API
            PrintLine(FileNumber, SPC(6), mApiLRFDtitle)
        Else
            'Aisc
            PrintLine(FileNumber, SPC(6), mAiscLRFDtitle)
        End If

        PrintLine(FileNumber, "")

        'get values of controlling forces
        For ss = 0 To g2DNpts
            ' Supplies the axial force, both moments and the shear for section point ss.
            GetSectionForces(i, ss, Pu, Mux, Muy, Vy)

            If gcolMembers(i).Section.Shape = "O" Then
                ' Both solvers leave their ratios in mCodeIR, which the rest of the loop reads.
                RunAPILRFD(i, Pu, Mux, Muy, Vy)
            Else
                RunAISC2005(i, "LRFD", Pu, Mux, Muy, Vy)
            End If

            Select Case gcolMembers(i).Shape
                Case 2
                    'API rectangle tubular
                    If Pu < 0 Then
                        'tension
                        If gMaxCodeIR(i, 1) < mCodeIR(4) Then gMaxCodeIR(i, 1) = mCodeIR(4)
                    Else
                        ' Under compression, slot 1 takes mCodeIR(3) and slot 2 takes 1 - IR4 +
                        ' IR5; with IR4 = 0.3 and IR5 = 0.5, that gives 1.2.
                        If gMaxCodeIR(i, 1) < mCodeIR(3) Then gMaxCodeIR(i, 1) = mCodeIR(3)
                        If gMaxCodeIR(i, 2) < (1.0# - mCodeIR(4) + mCodeIR(5)) Then gMaxCodeIR(i, 2) = 1.0# - mCodeIR(4) + mCodeIR(5)
                    End If
                    ' Slot 3 of gMaxCodeIR holds the largest shear ratio over all sections.
                    If gMaxCodeIR(i, 3) < mCodeIR(10) Then gMaxCodeIR(i, 3) = mCodeIR(10)
                Case Else
                    ' Slot 1 takes the sum of the three ratios only if it is larger than the
                    ' stored value; 0.4 + 0.3 + 0.1 = 0.8 replaces a stored 0.7.
                    If gMaxCodeIR(i, 1) < (mCodeIR(1) + mCodeIR(2) + mCodeIR(3)) Then gMaxCodeIR(i, 1) = (mCodeIR(1) + mCodeIR(2) + mCodeIR(3))
                    If gMaxCodeIR(i, 3) < mCodeIR(10) Then gMaxCodeIR(i, 3) = mCodeIR(10)
            End Select

            ' Forces are printed with two decimals on one line per section.
            PrintLine(FileNumber, SPC(6), "Section " & CStr(ss) & "   P = " & Format(Pu, "0.00") & "   Mx = " & Format(Mux, "0.00") & "   My = " & Format(Muy, "0.00") & "   Vy = " & Format(Vy, "0.00"))

            Select Case gcolMembers(i).Shape
                Case 2
                    'API rectangle tubular
                    If Pu < 0 Then
                        'tension
                        Print(FileNumber, SPC(6), "  T (D.3.1-1)  1 - " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                        ' Print leaves the line open, so these pieces join into one line that the
                        ' shear PrintLine ends.
                        Print(FileNumber, " = " & Format(mCodeIR(4), "0.00"))
                    Else
                        Print(FileNumber, SPC(6), "  C (D.3.2-1) " & Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00"))
                        Print(FileNumber, " = " & Format(mCodeIR(1) + mCodeIR(2), "0.00"))
                        Print(FileNumber, SPC(6), ".   (D.3.2-2)   1 - " & Format(mCodeIR(4), "0.00") & " + " & Format(mCodeIR(5), "0.00"))
                        Print(FileNumber, " = " & Format(1.0# - mCodeIR(4) + mCodeIR(5), "0.00"))
                        Print(FileNumber, SPC(6), ".   (D.3.2-3) " & Format(mCodeIR(6), "0.00"))
                        Print(FileNumber, " = " & Format(mCodeIR(6), "0.00"))
                    End If
                    PrintLine(FileNumber, ".   Shear =" & Format(mCodeIR(10), "0.00"))
                Case Else
                    ' The equation label follows the ratio of |Pu| to Pnc_cap; Pu = -50 with a
                    ' capacity of 200 gives 0.25, which prints "T (H1-1a)".
                    If Math.Abs(Pu) / mCC.Pnc_cap >= 0.2 Then
                        If Pu < 0 Then
                            'tension
                            Print(FileNumber, SPC(6), "  T (H1-1a) ")
                        Else
                            Print(FileNumber, SPC(6), "  C (H1-1a) ")
                        End If
                    Else
                        If Pu < 0 Then
                            Print(FileNumber, SPC(6), "  T (H1-1b) ")
                        Else
                            Print(FileNumber, SPC(6), "  C (H1-1b) ")
                        End If
                    End If
                    ' The printed sum is the same value that is tested against slot 1 above.
                    Print(FileNumber, Format(mCodeIR(1), "0.00") & " + " & Format(mCodeIR(2), "0.00") & " + " & Format(mCodeIR(3), "0.00"))
                    Print(FileNumber, " = " & Format(mCodeIR(1) + mCodeIR(2) + mCodeIR(3), "0.00"))
                    PrintLine(FileNumber, ".    Shear =" & Format(mCodeIR(10), "0.00"))
            End Select
            ' The rule goes between sections only; after the last section, the double rule below
            ' closes the member's block.
            If ss < g2DNpts Then PrintLine(FileNumber, SPC(6), "_____________________________________________________________________________")
            PrintLine(FileNumber)
        Next ss

        PrintLine(FileNumber, SPC(6), "_____________________________________________________________________________")
        PrintLine(FileNumber, SPC(6), "_____________________________________________________________________________")
        PrintLine(FileNumber, "")

    End Sub

End Class
