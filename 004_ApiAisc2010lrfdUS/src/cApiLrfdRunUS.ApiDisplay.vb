' Fills the main form's labels with the results of a member code check, and prints them. The hydro
' and plain display routines choose between a tension layout and a compression layout by the sign
' of mPu. They read interaction ratios already held in mCC and pass each final ratio, with its
' label, to DisplayPassFail. DisplaySectionData shows the properties of the current section mS,
' and DisplayAPIstresses shows the nominal stresses. PrintOutput runs a dialog-driven print or
' preview that draws each page through Print_Output.
Imports System.Math
Imports apipgeomLRFDus.clsGeneral
Imports System.Drawing.Printing
Imports UserData_NET
Partial Friend Class cApiLrfdRunUS


    'core variables

#Region "display math - hydro"
    ''' <summary>
    ''' Shows the hydro-pressure checks; the numbers are read from mCC, which must already be filled
    ''' for the current member and load before this is called.
    ''' </summary>
    Private Sub DisplayAPIhydro()

        Dim fIR As Single

        With frmMain
            ' A negative mPu selects the tension layout. Otherwise the compression layout fills up
            ' to five rows.
            If mPu < 0 Then

                ' Only the equation caption depends on this flag. The three ratios and their sum
                ' are shown the same way in both cases.
                If mCC.D_3_3_1_A_negative = True Then
                    .lblCodeCheck_0.Text = "(D.3.3-1)   hydro tension"
                Else
                    .lblCodeCheck_0.Text = "(D.3.4-1)  hydro tension, A is -ve"
                End If

                ' The pass/fail ratio is the sum of the three parts. For example, 0.40 + 0.30 +
                ' 0.25 gives 0.95.
                fIR = mCC.ir1 + mCC.ir2 + mCC.ir3

                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00") & " +"
                .lblCodeCheck_2.Text = Format(mCC.ir2, "#0.00") & " +"
                .lblCodeCheck_3.Text = Format(mCC.ir3, "#0.00") & " = "
                .lblCodeCheck_4.Text = Format(fIR, "#0.00")
                DisplayPassFail(.lblPass_Fail_1, fIR)

            Else

                .lblCodeCheck_0.Text = "(D.3.2-1)"
                ' This row shows ir1 + ir2 = ir3, but ir3 is taken as the result as it stands. The
                ' sum is not worked out here, so ir3 must already hold it.
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00")
                .lblCodeCheck_2.Text = " +"
                .lblCodeCheck_3.Text = Format(mCC.ir2, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(mCC.ir3, "#0.00")
                fIR = mCC.ir3
                DisplayPassFail(.lblPass_Fail_1, fIR)

                .lblCodeCheck_5.Text = "(D.3.2-2), fc = fac + 0.5fh."
                .lblCodeCheck_6.Text = "  1  -  "
                .lblCodeCheck_7.Text = Format(mCC.ir4, "#0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.ir5, "#0.00") & " ="
                ' This ratio is worked out here rather than read from mCC. For example, ir4 = 0.80
                ' and ir5 = 0.10 give 1 - 0.80 + 0.10 = 0.30.
                .lblCodeCheck_9.Text = Format(1 - mCC.ir4 + mCC.ir5, "#0.00")
                fIR = 1 - mCC.ir4 + mCC.ir5
                DisplayPassFail(.lblPass_Fail_2, fIR)

                .lblCodeCheck_10.Text = "(D.3.2-3), fc = fac + 0.5fh."
                .lblCodeCheck_11.Text = "fc/" & Chr(216) & "c Fxc"
                .lblCodeCheck_13.Text = " = "
                .lblCodeCheck_14.Text = Format(mCC.ir6, "#0.00")
                DisplayPassFail(.lblPass_Fail_3, mCC.ir6)

                fIR = mCC.IR7 + mCC.IR8
                ' This row is written only when IR7 + IR8 is positive. Nothing here clears these
                ' labels when that test fails.
                If fIR > 0 Then
                    .lblCodeCheck_15.Text = "(D.3.4-1)"
                    .lblCodeCheck_16.Text = Format(mCC.IR7, "#0.00") & " +"
                    .lblCodeCheck_17.Text = Format(mCC.IR8, "#0.00")
                    .lblCodeCheck_18.Text = "="
                    .lblCodeCheck_19.Text = Format(fIR, "#0.00")
                    DisplayPassFail(.lblPass_Fail_4, fIR)
                End If
            End If

            ' The ring moment-of-inertia row follows the same rule: it is shown only for a
            ' positive ir20, and this runs after either the tension or the compression layout.
            fIR = mCC.ir20
            If fIR > 0 Then
                .lblCodeCheck_20.Text = "(3.2.5-7) Ring I value"
                .lblCodeCheck_21.Text = "Ic /"
                .lblCodeCheck_22.Text = "I ring"
                .lblCodeCheck_23.Text = "="
                .lblCodeCheck_24.Text = Format(fIR, "#0.00")
                DisplayPassFail(.lblPass_Fail_5, fIR)
            End If

        End With
    End Sub

#End Region

#Region "display maths"
    ''' <summary>
    ''' Shows the checks without hydro pressure; rows are laid out as in DisplayAPIhydro.
    ''' </summary>
    Private Sub DisplayAPI()
        Dim fIR As Single

        With frmMain
            If mPu < 0 Then
                ' In tension the first row shows only ir1. The second row shows ir2 and ir3 as
                ' parts, but ir4 is the ratio passed for pass/fail.
                .lblCodeCheck_0.Text = "(D.2.1-1)   tension "
                .lblCodeCheck_1.Text = ""
                .lblCodeCheck_2.Text = "ft/" & Chr(216) & "t.Fy"
                .lblCodeCheck_3.Text = " ="
                .lblCodeCheck_4.Text = Format(mCC.ir1, "0.00")
                DisplayPassFail(.lblPass_Fail_1, mCC.ir1)

                .lblCodeCheck_5.Text = "(D.3.1-1)   tension "
                .lblCodeCheck_6.Text = "1 -"
                .lblCodeCheck_7.Text = Format(mCC.ir2, "0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.ir3, "0.00") & " ="
                .lblCodeCheck_9.Text = Format(mCC.ir4, "0.00")
                DisplayPassFail(.lblPass_Fail_2, mCC.ir4)

            Else
                .lblCodeCheck_0.Text = "(D.3.2-1) "
                .lblCodeCheck_1.Text = Format(mCC.ir1, "#0.00")
                .lblCodeCheck_2.Text = " +"
                .lblCodeCheck_3.Text = Format(mCC.ir2, "#0.00") & " ="
                .lblCodeCheck_4.Text = Format(mCC.ir3, "#0.00")
                fIR = mCC.ir3
                DisplayPassFail(.lblPass_Fail_1, fIR)

                .lblCodeCheck_5.Text = "(D.3.2-2)"
                .lblCodeCheck_6.Text = "  1  -  "
                .lblCodeCheck_7.Text = Format(mCC.ir4, "#0.00") & " +"
                .lblCodeCheck_8.Text = Format(mCC.ir5, "#0.00") & " ="
                ' As in the hydro version, 1 - ir4 + ir5 is worked out here and is not read from
                ' mCC.
                .lblCodeCheck_9.Text = Format(1 - mCC.ir4 + mCC.ir5, "#0.00")
                fIR = 1 - mCC.ir4 + mCC.ir5
                DisplayPassFail(.lblPass_Fail_2, fIR)

                .lblCodeCheck_10.Text = "(D.3.2-3)"
                .lblCodeCheck_11.Text = "fc/" & Chr(216) & "c Fxc"
                .lblCodeCheck_13.Text = " = "
                .lblCodeCheck_14.Text = Format(mCC.ir6, "#0.00")
                DisplayPassFail(.lblPass_Fail_3, mCC.ir6)

            End If

        End With
    End Sub
#End Region

#Region "display section data"

    ''' <summary>
    ''' Writes the geometry and properties of the current section mS into the fifteen section
    ''' labels.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim s As String
        Dim sOutE As String = ""
        Dim i As Short

        With frmMain
            ' Every section label is blanked first, so a value left from a section of another
            ' shape cannot stay on screen.
            For i = 1 To 15
                .Lbl_sec_data_1.Text = ""
                .Lbl_sec_data_2.Text = ""
                .Lbl_sec_data_3.Text = ""
                .Lbl_sec_data_4.Text = ""
                .Lbl_sec_data_5.Text = ""
                .Lbl_sec_data_6.Text = ""
                .Lbl_sec_data_7.Text = ""
                .Lbl_sec_data_8.Text = ""
                .Lbl_sec_data_9.Text = ""
                .Lbl_sec_data_10.Text = ""
                .Lbl_sec_data_11.Text = ""
                .Lbl_sec_data_12.Text = ""
                .Lbl_sec_data_13.Text = ""
                .Lbl_sec_data_14.Text = ""
                .Lbl_sec_data_15.Text = ""
            Next

            .lblsection.Text = mS.ID
            sOutE = "00.00E+00"

            ' Shape "O" shows diameter, wall thickness and their ratio. Every other shape shows
            ' depth, flange width, flange thickness and web thickness.
            If mS.Shape = "O" Then
                s = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = s
                s = "t = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_2.Text = s
                s = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00")
                .Lbl_sec_data_3.Text = s
            Else
                s = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = s
                s = "B = " & Format(mS.Bflange, "0.00")
                .Lbl_sec_data_2.Text = s
                s = "T = " & Format(mS.Tflange, "0.00")
                .Lbl_sec_data_3.Text = s
                s = "tw = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_4.Text = s
            End If

            ' Area, inertias, plastic and elastic moduli use a scientific-notation pattern, while
            ' the radii use "####.## ". With that pattern a radius below 1, such as 0.5, is shown
            ' as ".5" with no leading zero.
            s = "Area = " & Format(mS.Area, sOutE)
            .Lbl_sec_data_5.Text = s

            s = "Ix = " & Format(mS.Ixx, sOutE)
            .Lbl_sec_data_6.Text = s
            s = "Iy = " & Format(mS.Iyy, sOutE)
            .Lbl_sec_data_7.Text = s

            ' Only shapes "I" and "[" also show rt; for the rest, label 10 stays blank.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                s = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = s
                s = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = s
                s = "rt = " & Format(mS.rt, "####.## ")
                .Lbl_sec_data_10.Text = s
            Else
                s = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = s
                s = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = s
            End If

            ' The weight is worked out from the area. For example, an area of 10000 gives 10000 *
            ' 7850 / 1000000 = 78.5, shown as "78.5 kg/m".
            s = "section weight = " & Format(mS.Area * 7850 / 1000000.0#, "######.0") & " kg/m"
            .Lbl_sec_data_13.Text = s

            s = Format(mS.Zxx, sOutE)
            .Lbl_sec_data_11.Text = s
            s = Format(mS.Zyy, sOutE)
            .Lbl_sec_data_12.Text = s

            s = Format(mS.Sxx, sOutE)
            .Lbl_sec_data_14.Text = s
            s = Format(mS.Syy, sOutE)
            .Lbl_sec_data_15.Text = s

        End With
    End Sub

#End Region

#Region "display stresses"

    ''' <summary>
    ''' Shows the nominal bending stress and its equation text, then the axial stresses for the
    ''' loading case.
    ''' </summary>
    Private Sub DisplayAPIstresses()

        With frmMain

            .lbl_res_1.Text = "Nominal bending stresses  (MPa)"

            .lbl_res_2.Text = "Fbn"
            .lbl_res_3.Text = Format(mCC.Fbn, "##0.0")
            .lbl_res_4.Text = ""
            .lbl_res_5.Text = mCC.Fb_eqn

            .lbl_res_6.Text = "Nominal axial stresses     (MPa)"
            ' In tension Ft is the yield stress mFy, shown beside the tension capacity. In
            ' compression the two axis values Fcnx and Fcny are shown. Labels 11 to 14 are blanked
            ' in both cases.
            If mPu < 0 Then
                .lbl_res_7.Text = "Ft"
                .lbl_res_8.Text = Format(mFy, "##0.0")
                .lbl_res_9.Text = Chr(216) & "t.Pn"
                .lbl_res_10.Text = Format(mCC.Pnt_cap, "##0.0")
                .lbl_res_11.Text = ""
                .lbl_res_12.Text = ""
                .lbl_res_13.Text = ""
                .lbl_res_14.Text = ""
            Else
                .lbl_res_7.Text = "Fcn(x)"
                .lbl_res_8.Text = Format(mCC.Fcnx, "##0.0")
                .lbl_res_9.Text = "Fcn(y)"
                .lbl_res_10.Text = Format(mCC.Fcny, "##0.0")
                .lbl_res_11.Text = ""
                .lbl_res_12.Text = ""
                .lbl_res_13.Text = ""
                .lbl_res_14.Text = ""
            End If

        End With
    End Sub

#End Region

    ''' <summary>
    ''' Prints the results, or previews them when mIsPrintPreview is True. Each page is drawn by the
    ''' Print_Output handler.
    ''' </summary>
    Public Sub PrintOutput(ByRef PrintDialog1 As PrintDialog, ByRef PrintPreviewDialog1 As PrintPreviewDialog, ByVal mIsPrintPreview As Boolean)
        Dim doc As New PrintDocument()
        ' StandardPrintController prints without the built-in progress dialog.
        doc.PrintController = New StandardPrintController()

        ' If the print dialog is cancelled, the method returns before any handler is attached or
        ' anything is printed.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            'Select the PRinter from the print dialog
            doc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            'Select the margins
            doc.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            ' Margins are in hundredths of an inch: left 40, right 10, top 15, bottom 10. With
            ' OriginAtMargins set, drawing at (0,0) in Print_Output lands at the top-left margin
            ' rather than at the paper corner.
            doc.OriginAtMargins = True

        Else
            ' Abort if no good printer
            doc = Nothing
            Exit Sub
        End If

        'add the print page event handler
        AddHandler doc.PrintPage, AddressOf Me.Print_Output

        ' ShowDialog is modal, so the handler stays attached while the user views or prints from
        ' the preview window.
        If mIsPrintPreview = True Then
            'Set the document to preview
            PrintPreviewDialog1.Document = doc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            'Print
            doc.Print()
        End If

        ' The handler is detached only after printing or preview has finished.
        RemoveHandler doc.PrintPage, AddressOf Me.Print_Output
    End Sub

End Class
