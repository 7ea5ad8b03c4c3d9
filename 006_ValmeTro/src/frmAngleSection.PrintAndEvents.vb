' Prints a one-page calculation sheet for a single-angle code check and routes this form's menu,
' unit-option and input-textbox events to shared handlers. PrintCommonNET has the signature of a
' PrintPage handler: it draws the header, then the loads, effective lengths and section
' properties, then hands the running vertical position to PrintOutput_WSD or PrintOutput_LRFD for
' the results, and finishes with the section picture and three footer lines. Everything it prints
' comes from form fields such as mUnits, mS, mA, mPax and mFy, so these must be populated before
' printing starts. Print and preview both go through PrintOutputNET, differing only in the flag
' passed. Each txtInput_N handler forwards to a common routine, passing either the control or its
' index N.
Imports System.Drawing.Printing
Partial Friend Class frmAngleSection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout works with a running Top in page units that grows by LineHeight after each printed
    ''' row (two line heights between blocks). Rows are placed on ten column positions C1 to C10,
    ''' which are equal slices of the printable margin width.
    ''' </summary>
    Private Sub PrintCommonNET(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim C1, C2, C3, C4, C5, C6, C7, C8, C9, C10 As Single
        ' C is an Integer, so the column step is rounded. For example, MarginBounds.Width 650 and
        ' X 100 give C = 65, so C1 = 100, C2 = 165 and so on up to C10 = 685.
        Dim Top As Single, L, R As Single, iblank As Integer, C As Integer
        Dim OutputFont, FontForTitles As Font
        Dim LineHeight As Single, tab As String
        Dim ULengthUnits, PropertyUnits, ZUnits, IUnits, LumpUnits As String

        'From PrintCalcSheet...

        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then Exit Sub
        ' Drawing only continues past the header when PrintCalcSheetHeaderNET returns True, and
        ' the body then starts at a fixed Top of 180.
        Top = 180

        ' The comparison is exact and case-sensitive. Any mUnits value other than "UK" takes the
        ' imperial branch.
        If mUnits = "UK" Then
            ULengthUnits = "mm"
            PropertyUnits = "mm2"
            ZUnits = "mm3"
            IUnits = "mm4"
            LumpUnits = " MPa"
            ' Converts area in mm2 to m2 and multiplies by 7850 to give a mass per metre. For
            ' example, Area 1000 gives 0.001 * 7850 = 7.85, which the "0" format shows as "8
            ' kg/m".
            tab = "w = " & Format(mS.Area / 1000000.0 * 7850, "0") & " kg/m"
        Else
            ULengthUnits = "in"
            PropertyUnits = "in2"
            ZUnits = "in3"
            IUnits = "in4"
            LumpUnits = " ksi"
            ' The imperial weight divides the area in in2 by 144 and scales by 7.85 * 62.5. For
            ' example, Area 1.44 gives 0.01 * 490.625 = 4.9, which prints as "5 lb/ft".
            tab = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        ' The division yields a Double, and assigning it to the Integer C rounds it (half to
        ' even).
        C = (e.MarginBounds.Width) / 10
        iblank = e.MarginBounds.X
        C1 = (iblank)
        C2 = (iblank + C)
        C3 = (iblank + 2 * C)
        C4 = (iblank + 3 * C)
        C5 = (iblank + 4 * C)
        C6 = (iblank + 5 * C)
        C7 = (iblank + 6 * C)
        C8 = (iblank + 7 * C)
        C9 = (iblank + 8 * C)
        C10 = (iblank + 9 * C)

        ' A fixed-pitch font keeps the "name = value" labels aligned in their columns. Both fonts
        ' are created per page and disposed at the end of this method.
        OutputFont = New Font("Courier New", 10, FontStyle.Regular)
        FontForTitles = New Font("Courier New", 10, FontStyle.Bold)

        ' Taking the height from the page Graphics keeps row spacing correct for the printer or
        ' preview surface being drawn on.
        LineHeight = OutputFont.GetHeight(e.Graphics)

        ' The heading depends on mCodeCheckToAISC_WSD. The picture placement further down tests
        ' mCodeCheckToAISC_LRFD instead.
        If mCodeCheckToAISC_WSD Then
            e.Graphics.DrawString("Code check single angle to AISC ASD  : 1989", FontForTitles, Brushes.Black, C1, Top)
        Else
            e.Graphics.DrawString("Code check single angle to AISC LRFD Single angles : 2000", FontForTitles, Brushes.Black, C1, Top)
        End If

        Top = Top + 2 * LineHeight

        e.Graphics.DrawString("Design loads", FontForTitles, Brushes.Black, C1, Top)
        ' The unit captions sit at C3 and C7 on the "Design loads" row, above the force values
        ' that start at C1 and the moment values that start at C6.
        If mUnits = "UK" Then
            e.Graphics.DrawString("kN", OutputFont, Brushes.Black, C3, Top)
            e.Graphics.DrawString("kN-m", OutputFont, Brushes.Black, C7, Top)
        Else
            e.Graphics.DrawString("kip", OutputFont, Brushes.Black, C3, Top)
            e.Graphics.DrawString("kip-in", OutputFont, Brushes.Black, C7, Top)
        End If
        Top = Top + LineHeight

        e.Graphics.DrawString("Axial load (Fx) = " & Format(mPax, "##,##0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Moment x-x (Mx) = " & Format(mMx, "##,##0.00"), OutputFont, Brushes.Black, C6, Top)
        Top = Top + LineHeight

        e.Graphics.DrawString("Shear load  (y) = " & Format(mFv, "##,##0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Moment y-y (My) = " & Format(mMy, "##,##0.00"), OutputFont, Brushes.Black, C6, Top)
        Top = Top + 2 * LineHeight

        ' theta is held in radians and printed in degrees. For example, 0.7854 * 180 / mPi prints
        ' as 45.00.
        e.Graphics.DrawString("Moments resolved about principal axes." & _
                             "     Theta = " & Format(mS.theta * 180 / mPi, "0.00"), OutputFont, Brushes.Black, C1, Top)
        Top = Top + LineHeight

        ' The principal-axis moments from mA are labelled w-w and z-z on the sheet, but they are
        ' read from the u and v fields Muu and Mvv.
        e.Graphics.DrawString("Mw-w = " & Format(mA.Muu, "##,##0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Mz-z = " & Format(mA.Mvv, "##,##0.00"), OutputFont, Brushes.Black, C5, Top)

        Top = Top + 2 * LineHeight

        e.Graphics.DrawString("Effective lengths", FontForTitles, Brushes.Black, C1, Top)

        Top = Top + LineHeight

        ' The effective lengths are concatenated with default string conversion, so they print
        ' without a number format.
        e.Graphics.DrawString("Lb = " & mLb, OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Lw = " & mLu, OutputFont, Brushes.Black, C3, Top)
        e.Graphics.DrawString("Lz = " & mLv, OutputFont, Brushes.Black, C5, Top)


        Top = Top + 2 * LineHeight

        e.Graphics.DrawString("Section data", FontForTitles, Brushes.Black, C1, Top)

        Top = Top + LineHeight
        ' When the user has set Fy, the grade is left out and Fy moves to column C5. Otherwise the
        ' grade takes C5 and Fy is printed at C7.
        If mUserSetFy Then
            e.Graphics.DrawString(mS.ID, OutputFont, Brushes.Black, C1, Top)
            e.Graphics.DrawString("Fy =" & mFy & " " & LumpUnits, OutputFont, Brushes.Black, C5, Top)

        Else
            e.Graphics.DrawString(mS.ID, OutputFont, Brushes.Black, C1, Top)
            e.Graphics.DrawString("Grade " & mGrade, OutputFont, Brushes.Black, C5, Top)
            e.Graphics.DrawString("Fy =" & mFy & " " & LumpUnits, OutputFont, Brushes.Black, C7, Top)

        End If
        Top = Top + LineHeight

        e.Graphics.DrawString("D    = " & Format(mS.Depth, "0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("B  = " & Format(mS.Breadth, "0.00"), OutputFont, Brushes.Black, C3, Top)
        e.Graphics.DrawString("tw = " & Format(mS.thickness, "0.00"), OutputFont, Brushes.Black, C5, Top)
        e.Graphics.DrawString("Area = " & Format(mS.Area, "#,0.000") & "   " & PropertyUnits, OutputFont, Brushes.Black, C7, Top)

        Top = Top + LineHeight

        ' As with the moments, the u and v section properties Iuu, Ivv, ruu and rvv print under
        ' the w and z labels. The unit suffix appears only once per row.
        e.Graphics.DrawString("Iw   = " & Format(mS.Iuu, "0.000"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Iz  = " & Format(mS.Ivv, "0.000") & "    " & IUnits, OutputFont, Brushes.Black, C5, Top)

        Top = Top + LineHeight

        e.Graphics.DrawString("rw   = " & Format(mS.ruu, "0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("rz  = " & Format(mS.rvv, "0.00") & "    " & ULengthUnits, OutputFont, Brushes.Black, C5, Top)

        Top = Top + LineHeight

        ' Slenderness is each effective length divided by its radius of gyration. For example, mLu
        ' 3000 and ruu 30 print as "Lw/rw = 100.00".
        e.Graphics.DrawString("Lw/rw = " & Format(mLu / mS.ruu, "0.00"), OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("Lz/rz = " & Format(mLv / mS.rvv, "0.00"), OutputFont, Brushes.Black, C5, Top)

        Top = Top + 2 * LineHeight

        e.Graphics.DrawString("Points", OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString("1", OutputFont, Brushes.Black, C3, Top)
        e.Graphics.DrawString("2", OutputFont, Brushes.Black, C5, Top)
        e.Graphics.DrawString("3", OutputFont, Brushes.Black, C7, Top)

        Top = Top + LineHeight
        ' Sw has only points 1 and 2 when the depth and breadth are exactly equal. An unequal
        ' angle also prints point 3 at C7. Sz below always prints all three points.
        If mS.Depth = mS.Breadth Then
            'Equal angle
            e.Graphics.DrawString("Sw", OutputFont, Brushes.Black, C1, Top)
            e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), OutputFont, Brushes.Black, C3, Top)
            e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), OutputFont, Brushes.Black, C5, Top)
            e.Graphics.DrawString(ZUnits, OutputFont, Brushes.Black, C8, Top)
        Else
            e.Graphics.DrawString("Sw", OutputFont, Brushes.Black, C1, Top)
            e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), OutputFont, Brushes.Black, C3, Top)
            e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), OutputFont, Brushes.Black, C5, Top)
            e.Graphics.DrawString(Format(mS.Zuu3, "#,0.000"), OutputFont, Brushes.Black, C7, Top)
            e.Graphics.DrawString(ZUnits, OutputFont, Brushes.Black, C8, Top)

        End If

        Top = Top + LineHeight
        e.Graphics.DrawString("Sz", OutputFont, Brushes.Black, C1, Top)
        e.Graphics.DrawString(Format(mS.Zvv1, "#,0.000"), OutputFont, Brushes.Black, C3, Top)
        e.Graphics.DrawString(Format(mS.Zvv2, "#,0.000"), OutputFont, Brushes.Black, C5, Top)
        e.Graphics.DrawString(Format(mS.Zvv3, "#,0.000"), OutputFont, Brushes.Black, C7, Top)
        e.Graphics.DrawString(ZUnits, OutputFont, Brushes.Black, C8, Top)

        Top = Top + (2 * LineHeight)

        ' The current Top is handed over so that the results block continues directly below the
        ' section-modulus rows.
        If mCodeCheckToAISC_WSD Then
            PrintOutput_WSD(Top, e)
        Else
            PrintOutput_LRFD(Top, e)
        End If

        Top = Top + 2 * LineHeight

        ' For LRFD the section picture sits at C6 below the results. Otherwise it is drawn at C8,
        ' at half the margin height measured from the page top. For example, a margin height of
        ' 900 puts it at y = 450.
        If mCodeCheckToAISC_LRFD Then
            e.Graphics.DrawImage(picSection.Image, C6, Top)
        Else
            e.Graphics.DrawImage(picSection.Image, C8, CInt(0.5 * e.MarginBounds.Height))
        End If
        ' The footers are anchored four line heights above the bottom margin, independent of how
        ' far the body has run. The three footer lines fill that space.
        Top = e.MarginBounds.Bottom - 4 * LineHeight
        e.Graphics.DrawString(Footer1, OutputFont, Brushes.Black, C1, Top)

        Top = Top + LineHeight
        e.Graphics.DrawString(Footer2, OutputFont, Brushes.Black, C1, Top)

        Top = Top + LineHeight
        e.Graphics.DrawString(Footer3, OutputFont, Brushes.Black, C1, Top)

        ' Only the fonts made here are disposed. Brushes.Black is a shared system brush and is
        ' left alone.
        OutputFont.Dispose()
        FontForTitles.Dispose()


    End Sub

    ''' <summary>
    ''' The check for "CLEAR" ignores case and blanks the label back to the control colour. Any
    ''' other text is shown white on red and makes the label visible. The clear path leaves
    ''' ForeColor and Visible as they were.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)

        If UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            lblError.BackColor = Drawing.Color.Red
            lblError.ForeColor = Drawing.Color.White
            lblError.Text = t
        End If
        Dim labelColor As System.Drawing.Color


    End Sub


    ''' <summary>
    ''' The first paragraph of the help text depends on the WSD flag. The paragraphs on axis
    ''' resolution and point numbering are shared by both code checks.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Dim msg As String
        If mCodeCheckToAISC_WSD Then
            msg = "This program checks single angle sections" & vbCrLf
            msg = msg & "to the requirements of AISC - WSD 9th Ed." & vbCrLf
            msg = msg & "Allowable bending stress in section 5 are " & vbCrLf
            msg = msg & "calculated using section 5.3 Bending about" & vbCrLf
            msg = msg & "Principal Axes." & vbCrLf & vbCrLf
        Else
            msg = "This program checks single angle sections" & vbCrLf
            msg = msg & "to the requirements of AISC - LRFD Nov 2000." & vbCrLf
            msg = msg & "The moment capacities of section 5 are " & vbCrLf
            msg = msg & "calculated using section 5.3 Bending about" & vbCrLf
            msg = msg & "Principal Axes." & vbCrLf & vbCrLf
        End If

        msg = msg & "Moments are input as about the geometric axes x-x" & vbCrLf
        msg = msg & "and y-y." & vbCrLf
        msg = msg & "The program resolves these to be about the " & vbCrLf
        msg = msg & "principal axes and code checks the section" & vbCrLf
        msg = msg & "about these axes." & vbCrLf & vbCrLf
        msg = msg & "The points 1 and 2 are the tips of the long " & vbCrLf
        msg = msg & "and short legs respectively." & vbCrLf & vbCrLf

        Dim icon As MsgBoxStyle = MsgBoxStyle.Information
        Const title As String = "Program help"
        MsgBox(msg, icon, title)

    End Sub

    ''' <summary>
    ''' Printing and preview share PrintOutputNET. False sends the page straight to print, and True
    ''' (in the next handler) opens a preview.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutputNET(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutputNET(True)
    End Sub


    ''' <summary>
    ''' CheckedChanged fires on both the button being checked and the one being cleared, so
    ''' switching units calls optUnits_CheckedChanged once with each index.
    ''' </summary>
    Private Sub optUnits_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_0.CheckedChanged
        optUnits_CheckedChanged(0)

    End Sub

    Private Sub optUnits_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_1.CheckedChanged
        optUnits_CheckedChanged(1)

    End Sub
    ''' <summary>
    ''' The Enter, Leave, KeyPress and TextChanged handlers repeat this same pattern for every input
    ''' box from 0 to 10. Focus handlers pass the control itself, while TextChanged passes its
    ''' index.
    ''' </summary>
    Private Sub txtInput_0_Enter() Handles txtInput_0.Enter

        Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_Leave() Handles txtInput_0.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_0)
    End Sub

    ''' <summary>
    ''' The KeyPress args are passed on unchanged, so KeyPress_TAB can inspect the key and mark it
    ''' handled for this box.
    ''' </summary>
    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress

        KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' The index is what tells the shared txtInput_TextChanged routine which input changed. It must
    ''' match the box's position in the 0 to 10 series.
    ''' </summary>
    Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
        txtInput_TextChanged(0)
    End Sub

    Private Sub txtInput_1_Enter() Handles txtInput_1.Enter

        Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_Leave() Handles txtInput_1.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_1)
    End Sub

    Private Sub txtInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_1_TextChanged() Handles txtInput_1.TextChanged
        txtInput_TextChanged(1)
    End Sub

    Private Sub txtInput_2_Enter() Handles txtInput_2.Enter

        Got_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_Leave() Handles txtInput_2.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_2_TextChanged() Handles txtInput_2.TextChanged
        txtInput_TextChanged(2)
    End Sub

    Private Sub txtInput_3_Enter() Handles txtInput_3.Enter

        Got_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_Leave() Handles txtInput_3.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
        txtInput_TextChanged(3)
    End Sub
    Private Sub txtInput_4_Enter() Handles txtInput_4.Enter

        Got_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_4_Leave() Handles txtInput_4.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
        txtInput_TextChanged(4)
    End Sub

    Private Sub txtInput_5_Enter() Handles txtInput_5.Enter

        Got_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_Leave() Handles txtInput_5.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
        txtInput_TextChanged(5)
    End Sub

    Private Sub txtInput_6_Enter() Handles txtInput_6.Enter

        Got_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_6_Leave() Handles txtInput_6.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged
        txtInput_TextChanged(6)
    End Sub

    Private Sub txtInput_7_Enter() Handles txtInput_7.Enter

        Got_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_7_Leave() Handles txtInput_7.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
        txtInput_TextChanged(7)
    End Sub
    Private Sub txtInput_8_Enter() Handles txtInput_8.Enter

        Got_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_8_Leave() Handles txtInput_8.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
        txtInput_TextChanged(8)
    End Sub

    Private Sub txtInput_9_Enter() Handles txtInput_9.Enter

        Got_focus_txt(txtInput_9)
    End Sub
    Private Sub txtInput_9_Leave() Handles txtInput_9.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_9)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        txtInput_TextChanged(9)
    End Sub
    ''' <summary>
    ''' Box 10 is the last in the series. A new box needs its own four handlers and the next index.
    ''' </summary>
    Private Sub txtInput_10_Enter() Handles txtInput_10.Enter

        Got_focus_txt(txtInput_10)
    End Sub
    Private Sub txtInput_10_Leave() Handles txtInput_10.Leave
        'THIS PROCEDURE IS DUPLICATED FOR EACH OF THE TEXTBOXES txtInput(0) -(NN)
        Lost_focus_txt(txtInput_10)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress

        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
        txtInput_TextChanged(10)
    End Sub

    ''' <summary>
    ''' Each click opens a separate non-modal editor. Its text is a snapshot of
    ''' mA.CalculationDetails taken at the time of the click and is not refreshed afterwards.
    ''' </summary>
    Private Sub cmdViewCalcs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcs.Click
        Dim frm As New frmMainTextEditor
        With frm
            .Show()
            .BringToFront()
            .rtbDoc.Text = mA.CalculationDetails
        End With
    End Sub

    ''' <summary>
    ''' The About dialog is given this form as its owner, together with the application name,
    ''' version details, message and registered user.
    ''' </summary>
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub


End Class
