' Calculates and reports section properties for the shapes on the form's left toolbar. Each input
' box's TextChanged handler stores its parsed value in a shared field (D, Bf1, Tf1, tw, Bf2, Tf2)
' and calls Recalculate_All. Recalculate_All validates those fields for the current mSectIdx, then
' GetSectionProps rebuilds mS from them before the results and the section picture are refreshed.
' The print and preview menus set mIsPrintPreview before calling PrintOutputNET, which hands the
' page layout to PrintNET. DisplayResultsAsText writes the same figures as plain text, and both
' read only what mS holds from the last successful recalculation.
#Region " imports "

Imports ToolkitMain.General1

#End Region

Partial Public Class frm_sect_props
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A zero depth in mS means no valid section has been calculated yet, so nothing is printed and
    ''' the reason is shown in the error label.
    ''' </summary>
    Private Sub PrintOutputNET()
        If mS.Depth = 0 Then
            lbl_error.Text = "Insufficient input data"
            Exit Sub
        End If

        ' A fresh document is built on each call, so page settings and the handler never carry
        ' over from an earlier print.
        Dim doc As New System.Drawing.Printing.PrintDocument

        'to stop the dialog appearing
        doc.PrintController = New System.Drawing.Printing.StandardPrintController

        ' Cancelling the printer dialog abandons the job before any handler is attached. The
        ' margins (left 40, right 10, top 30, bottom 10) are in hundredths of an inch, as
        ' System.Drawing.Printing measures them.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            doc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            doc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 30, 10)
        Else
            doc = Nothing
            Exit Sub
        End If

        ' PrintNET draws the single page. The handler stays attached until the modal preview
        ' dialog closes, because the preview renders its pages through it while it is open.
        AddHandler doc.PrintPage, AddressOf PrintNET

        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = doc
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            doc.Print()
        End If

        RemoveHandler doc.PrintPage, AddressOf PrintNET

    End Sub

    ''' <summary>
    ''' Lays out one page from top to bottom by advancing yPos one font line at a time. The columns
    ''' are labels at the left margin, values 250 units to the right, and notes a further 150 units
    ''' right. It reads only mS and txtSectionDesc, so the printout matches the last successful
    ''' recalculation.
    ''' </summary>
    Private Sub PrintNET(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim sztxt As New Drawing.Size
        Dim yPos As Single
        ' The shared header is drawn first. If it reports failure, the page is left without a
        ' body.
        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Exit Sub
        ' The body starts at a fixed 250 units down the page, below the space the header takes.
        yPos = 250

        Dim LeftMargin As Integer = e.MarginBounds.X
        Dim column2x As Single = LeftMargin + 250
        Dim column3x As Single = column2x + 150
        Dim fnt As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt_bold As New Font("Courier New", 10, FontStyle.Bold)
        ' Line spacing comes from the font's height on this printer's Graphics, so rows stay
        ' evenly spaced at any printer resolution.
        Dim lineheight As Single = fnt.GetHeight(e.Graphics)
        Dim sz As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Section Data", fnt_bold, Brushes.Black, LeftMargin, yPos)
        If Len(txtSectionDesc.Text) > 0 Then
            e.Graphics.DrawString(txtSectionDesc.Text, fnt, Brushes.Black, column2x, yPos)
        End If

        yPos += lineheight
        ' Flanged shapes list depth plus both flange widths and thicknesses and the web. The tube
        ' lists only diameter and wall thickness. The note lines share rows with these dimensions
        ' in the third column.
        Select Case mS.Shape
            Case "I", "[", "[]"

                yPos += lineheight
                e.Graphics.DrawString("Depth", fnt, Brushes.Black, LeftMargin, yPos)

                e.Graphics.DrawString(Format(mS.Depth, "0.000"), fnt, Brushes.Black, column2x, yPos)
                e.Graphics.DrawString("Note", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("top flange    B", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.Bflange1, "0.000"), fnt, Brushes.Black, column2x, yPos)
                e.Graphics.DrawString("I xx, yy are elastic (neutral) axes.", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("top flange    T", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.Tflange1, "0.000"), fnt, Brushes.Black, column2x, yPos)
                e.Graphics.DrawString("Z xx, yy are elastic moduli.", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("web          tw", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.tweb, "0.000"), fnt, Brushes.Black, column2x, yPos)
                e.Graphics.DrawString("S xx, yy are plastic moduli.", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("bottom flange B", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.Bflange2, "0.000"), fnt, Brushes.Black, column2x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("bottom flange T", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.Tflange2, "0.000"), fnt, Brushes.Black, column2x, yPos)

            Case "O"

                yPos += lineheight
                e.Graphics.DrawString("Diameter   D", fnt, Brushes.Black, LeftMargin, yPos)
                ' sztxt was created with New Size and is never changed, so its Width is zero and
                ' these two items fall in the normal columns.
                e.Graphics.DrawString(Format(mS.Depth, "0.000"), fnt, Brushes.Black, column2x - sztxt.Width, yPos)
                e.Graphics.DrawString("Note", fnt, Brushes.Black, column3x - sztxt.Width, yPos)

                yPos += lineheight
                e.Graphics.DrawString("thickness  tw", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(mS.tweb, "0.000"), fnt, Brushes.Black, column2x, yPos)
                e.Graphics.DrawString("I xx, yy are elastic (neutral) axes.", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("Z xx, yy are elastic moduli.", fnt, Brushes.Black, column3x, yPos)

                yPos += lineheight
                e.Graphics.DrawString("S xx, yy are plastic moduli.", fnt, Brushes.Black, column3x, yPos)

        End Select

        ' A blank line separates the dimensions from the properties block.
        yPos += (2 * lineheight)
        e.Graphics.DrawString("Properties", fnt, Brushes.Black, LeftMargin, yPos)


        yPos += lineheight
        With mS
            ' Each property row goes through PrintFormatNET, which picks scientific or fixed
            ' notation from the value's size.
            PrintFormatNET("Area", .Area, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("I xx", .Ixx, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("I yy", .Iyy, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("Z xx top", .Zxxt, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("Z xx bot", .Zxxb, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("Z yy left", .Zyyl, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("Z yy right", .Zyyr, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("S xx", .Sxx, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("S yy", .Syy, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("r xx", .rxx, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            PrintFormatNET("r yy", .ryy, e, fnt, LeftMargin, column2x, yPos, sz, sztxt)

            yPos += lineheight
            ' The centroid offsets are always printed with three decimals, whatever their size,
            ' unlike the other properties.
            e.Graphics.DrawString("x bar", fnt, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString(Format(.xbar, "0.000"), fnt, Brushes.Black, column2x, yPos)

            yPos += lineheight
            e.Graphics.DrawString("y bar", fnt, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString(Format(.ybar, "0.000"), fnt, Brushes.Black, column2x, yPos)


            ' The warping constant is left out for the tube and the box shape. It is converted to
            ' Single before being formatted in scientific notation.
            If (mS.Shape <> "O") And (mS.Shape <> "[]") Then
                yPos += lineheight
                e.Graphics.DrawString("I warping", fnt, Brushes.Black, LeftMargin, yPos)
                e.Graphics.DrawString(Format(CSng(.Iwarping), "0.000E+00"), fnt, Brushes.Black, column2x, yPos)
            End If

            yPos += lineheight
            e.Graphics.DrawString("J torsion", fnt, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString(Format(.Jtorsion, "0.000E+00"), fnt, Brushes.Black, column2x, yPos)
        End With


        ' The picture is rendered at 200 by 200 and placed at a fixed x of 250, 75 units below the
        ' last property row.
        mSectionBMP = DrawSectionBMP(True, 200, 200)
        yPos += 75
        e.Graphics.DrawImage(mSectionBMP, 250, yPos)


        ' Footers are pinned to the bottom margin, four lines up, whatever the body's length. A
        ' long body can therefore run into them.
        yPos = e.MarginBounds.Bottom - (4 * lineheight)
        e.Graphics.DrawString(Footer1, fnt, Brushes.Black, LeftMargin, yPos)
        yPos += lineheight
        e.Graphics.DrawString(Footer2, fnt, Brushes.Black, LeftMargin, yPos)
        yPos += lineheight
        e.Graphics.DrawString(Footer3, fnt, Brushes.Black, LeftMargin, yPos)
        ' The fonts are created per page, so they are disposed here. The early exit on a failed
        ' header returns before they are made.
        fnt.Dispose()
        fnt_bold.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the same report as PrintNET as tab-separated lines for the results box. Here the
    ''' three notes come before the dimensions instead of beside them. The number format is chosen
    ''' per value by PrintFormat_text, so it matches the printout.
    ''' </summary>
    Private Sub DisplayResultsAsText()
        Dim sOut As String

        sOut = ""

        sOut = sOut & "Section Data" & vbCrLf
        If Len(txtSectionDesc.Text) > 0 Then
            sOut = sOut & txtSectionDesc.Text & vbCrLf
        End If
        sOut = sOut & "NOTES" & vbCrLf

        sOut = sOut & "I xx, yy are elastic (neutral) axes." & vbCrLf
        sOut = sOut & "Z xx, yy are elastic moduli." & vbCrLf
        sOut = sOut & "S xx, yy are plastic moduli." & vbCrLf & vbCrLf

        ' Only the three flanged shapes and the tube are listed. Any other Shape string skips
        ' straight to the properties.
        Select Case mS.Shape
            Case "I", "[", "[]"

                sOut = sOut & "Depth" & vbTab & mS.Depth.ToString("0.000") & vbCrLf
                sOut = sOut & "top flange    B" & vbTab & mS.Bflange1.ToString("0.000") & vbCrLf
                sOut = sOut & "top flange    T" & vbTab & Format(mS.Tflange1, "0.000") & vbCrLf
                sOut = sOut & "web          tw" & vbTab & Format(mS.tweb, "0.000") & vbCrLf
                sOut = sOut & "bottom flange B" & vbTab & Format(mS.Bflange2, "0.000") & vbCrLf
                sOut = sOut & "bottom flange T" & vbTab & Format(mS.Tflange2, "0.000") & vbCrLf

            Case "O"

                sOut = sOut & "Diameter   D" & vbTab & Format(mS.Depth, "0.000") & vbCrLf
                sOut = sOut & "thickness  tw" & vbTab & Format(mS.tweb, "0.000") & vbCrLf

        End Select

        sOut = sOut & "Properties" & vbCrLf
        With mS

            sOut = sOut & " Area" & vbTab & PrintFormat_text(.Area) & vbCrLf
            sOut = sOut & " I xx" & vbTab & PrintFormat_text(.Ixx) & vbCrLf
            sOut = sOut & " I yy" & vbTab & PrintFormat_text(.Iyy) & vbCrLf
            sOut = sOut & " Z xx top" & vbTab & PrintFormat_text(.Zxxt) & vbCrLf
            sOut = sOut & " Z xx bot" & vbTab & PrintFormat_text(.Zxxb) & vbCrLf
            sOut = sOut & " Z yy left" & vbTab & PrintFormat_text(.Zyyl) & vbCrLf
            sOut = sOut & " Z yy right" & vbTab & PrintFormat_text(.Zyyr) & vbCrLf
            sOut = sOut & " S xx" & vbTab & PrintFormat_text(.Sxx) & vbCrLf
            sOut = sOut & " S yy" & vbTab & PrintFormat_text(.Syy) & vbCrLf
            sOut = sOut & " r xx" & vbTab & PrintFormat_text(.rxx) & vbCrLf
            sOut = sOut & " r yy" & vbTab & PrintFormat_text(.ryy) & vbCrLf
            sOut = sOut & " x bar" & vbTab & Format(.xbar, "0.000") & vbCrLf
            sOut = sOut & " y bar" & vbTab & Format(.ybar, "0.000") & vbCrLf

            ' Same rule as the printout: no warping constant for the tube or the box.
            If (mS.Shape <> "O") And (mS.Shape <> "[]") Then
                sOut = sOut & " I warping" & vbTab & Format(CSng(.Iwarping), "0.000E+00") & vbCrLf
            End If
            sOut = sOut & " J torsion" & vbTab & Format(.Jtorsion, "0.000E+00") & vbCrLf

        End With

        rtxtResults.Text = sOut
    End Sub

    ''' <summary>
    ''' Values above 1e12 or below 10 get scientific notation, and everything between gets two fixed
    ''' decimals. For example, 5 gives 5.000E+00 and 1234.567 gives 1234.57. A negative value is
    ''' also below 10, so it goes to scientific form. The Single conversion limits the scientific
    ''' form to about seven significant digits.
    ''' </summary>
    Private Function PrintFormat_text(ByVal dat As Double)
        Dim sRes As String
        If dat > 1000000000000.0# Or dat < 10 Then
            sRes = Format(CSng(dat), "0.000E+00")
        Else
            sRes = Format(dat, "0.00")
        End If
        PrintFormat_text = sRes
    End Function

    ''' <summary>
    ''' Draws one label and value row using the same thresholds as PrintFormat_text: desc at x0 and
    ''' the number at x2, both on line y.
    ''' </summary>
    Private Sub PrintFormatNET(ByRef desc As String, ByRef dat As Double, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal fnt As Drawing.Font, ByVal x0 As Single, ByVal x2 As Single, ByVal y As Single, ByVal sz As Drawing.SizeF, ByVal Ln As Drawing.Size)

        e.Graphics.DrawString(desc, fnt, Brushes.Black, x0, y)
        If dat > 1000000000000.0# Or dat < 10 Then
            e.Graphics.DrawString(Format(CSng(dat), "0.000E+00"), fnt, Brushes.Black, x2, y)
        Else
            e.Graphics.DrawString(Format(dat, "0.00"), fnt, Brushes.Black, x2, y)
        End If
    End Sub

    ''' <summary>
    ''' Runs after every input change. It clears old output, rejects bad dimensions with a red
    ''' message, and only then rebuilds mS and redraws. IsInitializing stops this from running while
    ''' the form fills its boxes and fires TextChanged during setup.
    ''' </summary>
    Private Sub Recalculate_All()
        If IsInitializing Then Exit Sub

        ' Every result label is emptied first, so figures from an earlier valid input do not
        ' remain beside a new error message.
        lbl_error.BackColor = SystemColors.Control
        lbl_error.Text = ""
        lbl_result_0.Text = ""
        lbl_result_1.Text = ""
        lbl_result_2.Text = ""
        lbl_result_3.Text = ""
        lbl_result_4.Text = ""
        lbl_result_5.Text = ""
        lbl_result_6.Text = ""
        lbl_result_7.Text = ""
        lbl_result_8.Text = ""
        lbl_result_9.Text = ""
        lbl_result_10.Text = ""
        lbl_result_11.Text = ""
        lbl_result_12.Text = ""
        lbl_result_13.Text = ""
        lbl_result_14.Text = ""


        ' Indices 0, 1, 3 and 4 are the flanged shapes and 2 is the tube. Checks stop at the first
        ' failure, so only one message shows at a time.
        Select Case mSectIdx
            Case 0, 1, 3, 4
                ' Only index 1 keeps separate bottom flange values. The other flanged shapes copy
                ' the top flange into the bottom one before the checks below use Tf2 and Bf2.
                If mSectIdx <> 1 Then 'any section having the same top and bottom flange
                    Tf2 = Tf1
                    Bf2 = Bf1
                End If

                If D <= 0 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Depth value not entered"
                    Exit Sub
                End If
                If tw <= 0 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Web thickness not entered"
                    Exit Sub
                End If
                If Tf1 <= 0 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Flange thickness not entered"
                    Exit Sub
                End If

                ' The flanges must leave some web. For example, D = 100 with Tf1 = Tf2 = 50 gives
                ' 100 >= 100 and is rejected.
                If Tf1 + Tf2 >= D Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "sum of flange T > depth"
                    Exit Sub
                End If

                ' The web must fit within both flanges. For index 3 the bottom flange is not
                ' mirrored here, so Bf2 is whatever box 4 last held.
                If (tw > Bf1 Or tw > Bf2) Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "web thicker than flange width"
                    Exit Sub
                End If

            ' For the tube, Tf1 holds the wall thickness from box 2. txt_input_2 also copies it
            ' into tw, which GetSectionProps passes on as the thickness.
            Case 2 'circle section
                If D <= 0 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Diameter not entered"
                    Exit Sub
                End If
                If Tf1 <= 0 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Wall thickness value not entered"
                    Exit Sub
                End If
                ' A wall thicker than the radius would leave a negative bore. For example, D = 50
                ' allows a wall of up to 25.
                If Tf1 > D / 2 Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Wall thickness > radius"
                    Exit Sub
                End If

        End Select

        Dim error_condition As Boolean
        ' GetSectionProps replaces mS, and the display and picture below are built from that new
        ' object.
        GetSectionProps(error_condition)
        If error_condition Then Exit Sub

        Display_results()

        ' The picture is drawn to the picture box's current size. Printing asks for a fixed 200 by
        ' 200 instead.
        pic_draw.Image = DrawSectionBMP(False, pic_draw.Width, pic_draw.Height)

    End Sub

    ''' <summary>
    ''' Replaces mS with a new cSectionProperties on every call, so nothing from an earlier shape
    ''' survives. Each branch passes the shape code that PrintNET and DisplayResultsAsText later
    ''' switch on.
    ''' </summary>
    Private Sub GetSectionProps(ByRef InputError As Object)
        mS = New cSectionProperties

        Dim Aflange, Bflange, CoreArea, BoxArea As Double

        Select Case mSectIdx
            ' A symmetric I. With D = 200, Bf1 = 100, Tf1 = 10 and tw = 6, each flange is 1000 and
            ' the web is (200 - 20) * 6 = 1080, so the total is 3080 and is accepted.
            Case 0
                Bf2 = Bf1
                Tf2 = Tf1
                Aflange = Bf1 * Tf1
                Bflange = Bf2 * Tf2
                CoreArea = (D - Tf1 - Tf2) * tw
                BoxArea = Aflange + Bflange + CoreArea
                If BoxArea <= 0.0# Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Insufficient input data"
                    Exit Sub
                Else
                    mS.SetDimensionsByShape("I", D, Bf1, Tf1, Bf2, Tf2, tw)
                End If

            Case 1
                Aflange = Bf1 * Tf1
                Bflange = Aflange
                CoreArea = (D - Tf1 - Tf2) * tw
                BoxArea = Aflange + Bflange + CoreArea
                If BoxArea <= 0.0# Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Insufficient input data"
                    Exit Sub
                Else
                    mS.SetDimensionsByShape("I", D, Bf1, Tf1, Bf2, Tf2, tw)
                End If

            ' The tube passes only the diameter and tw. The flange arguments are zero.
            Case 2
                mS.SetDimensionsByShape("O", D, 0, 0, 0, 0, tw)

            ' The channel is passed straight through, without the area check the other flanged
            ' shapes have.
            Case 3
                mS.SetDimensionsByShape("[", D, Bf1, Tf1, Bf2, Tf2, tw)

            ' The box has two webs, so the web area is doubled. With D = 200, Tf = 10 and tw = 6
            ' that is 2 * 180 * 6 = 2160.
            Case 4
                Bf2 = Bf1
                Tf2 = Tf1
                Aflange = Bf1 * Tf1
                Bflange = Bf2 * Tf2
                CoreArea = 2 * (D - Tf1 - Tf2) * tw
                BoxArea = Aflange + Bflange + CoreArea
                If BoxArea <= 0.0# Then
                    lbl_error.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    lbl_error.Text = "Insufficient input data"
                    Exit Sub
                Else
                    mS.SetDimensionsByShape("[]", D, Bf1, Tf1, Bf2, Tf2, tw)
                End If

        End Select

    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

#Region "lh toolbar"

    ''' <summary>
    ''' Each toolbar image marks its own label in red, then passes its index to the shared
    ''' img_sec_Click.
    ''' </summary>
    Private Sub img_sec_0_Click() Handles img_sec_0.Click
        lbl_img_0.BackColor = Color.Red
        lbl_img_0.Visible = True
        img_sec_Click(0)
    End Sub

    Private Sub img_sec_1_Click() Handles img_sec_1.Click
        lbl_img_1.BackColor = Color.Red
        lbl_img_1.Visible = True
        img_sec_Click(1)
    End Sub

    Private Sub img_sec_2_Click() Handles img_sec_2.Click
        lbl_img_2.BackColor = Color.Red
        lbl_img_2.Visible = True
        img_sec_Click(2)
    End Sub

    Private Sub img_sec_3_Click() Handles img_sec_3.Click
        lbl_img_3.BackColor = Color.Red
        lbl_img_3.Visible = True
        img_sec_Click(3)
    End Sub

    Private Sub img_sec_4_Click() Handles img_sec_4.Click
        lbl_img_4.BackColor = Color.Red
        lbl_img_4.Visible = True
        img_sec_Click(4)
    End Sub

#End Region

#Region "lh input box 0"
    ''' <summary>
    ''' All six input boxes share the same General1 helpers for entering, leaving and key presses.
    ''' Only their TextChanged handlers differ, in the field they fill.
    ''' </summary>
    Private Sub txt_input_0_Enter() Handles txt_input_0.Enter
        General1.Got_focus_txt(txt_input_0)
    End Sub

    Private Sub txt_input_0_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_0.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_0_Leave() Handles txt_input_0.Leave
        General1.Lost_focus_txt(txt_input_0)
    End Sub

    Private Sub txt_input_0_TextChanged() Handles txt_input_0.TextChanged
        ' Val reads the leading number and gives 0 for empty or non-numeric text. The zero then
        ' fails the checks in Recalculate_All instead of raising an error.
        D = Val(txt_input_0.Text)
        Recalculate_All()
    End Sub
#End Region

#Region "lh input box 1"

    Private Sub txt_input_1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_1_Enter() Handles txt_input_1.Enter
        General1.Got_focus_txt(txt_input_1)
    End Sub

    Private Sub txt_input_1_Leave() Handles txt_input_1.Leave
        General1.Lost_focus_txt(txt_input_1)
    End Sub

    Private Sub txt_input_1_TextChanged() Handles txt_input_1.TextChanged
        Bf1 = Val(txt_input_1.Text)
        Recalculate_All()
    End Sub


#End Region

#Region "lh input box 2"

    Private Sub txt_input_2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_2_Enter() Handles txt_input_2.Enter
        General1.Got_focus_txt(txt_input_2)
    End Sub

    Private Sub txt_input_2_Leave() Handles txt_input_2.Leave
        General1.Lost_focus_txt(txt_input_2)
    End Sub

    Private Sub txt_input_2_TextChanged() Handles txt_input_2.TextChanged
        Tf1 = Val(txt_input_2.Text)

        ' The tube's wall thickness is typed into this box, but GetSectionProps passes tw as its
        ' thickness. Copying it here keeps the two the same.
        If mSectIdx = 2 Then
            tw = Tf1
        End If
        Recalculate_All()

    End Sub

#End Region

#Region "lh input box 3"

    Private Sub txt_input_3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_3_Enter() Handles txt_input_3.Enter
        General1.Got_focus_txt(txt_input_3)
    End Sub

    Private Sub txt_input_3_Leave() Handles txt_input_3.Leave
        General1.Lost_focus_txt(txt_input_3)
    End Sub

    Private Sub txt_input_3_TextChanged() Handles txt_input_3.TextChanged
        tw = Val(txt_input_3.Text)
        Recalculate_All()
    End Sub

#End Region

#Region "lh input box 4"

    Private Sub txt_input_4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_4_Enter() Handles txt_input_4.Enter
        General1.Got_focus_txt(txt_input_4)
    End Sub

    Private Sub txt_input_4_Leave() Handles txt_input_4.Leave
        General1.Lost_focus_txt(txt_input_4)
    End Sub

    Private Sub txt_input_4_TextChanged() Handles txt_input_4.TextChanged
        Bf2 = Val(txt_input_4.Text)
        Recalculate_All()
    End Sub


#End Region

#Region "lh input box 5"

    Private Sub txt_input_5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_input_5.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_5_Enter() Handles txt_input_5.Enter
        General1.Got_focus_txt(txt_input_5)
    End Sub

    Private Sub txt_input_5_Leave() Handles txt_input_5.Leave
        General1.Lost_focus_txt(txt_input_5)
    End Sub


    Private Sub txt_input_5_TextChanged() Handles txt_input_5.TextChanged
        Tf2 = Val(txt_input_5.Text)
        Recalculate_All()
    End Sub

#End Region

    Private Sub txt_input_6_TextChanged() Handles txt_input_6.TextChanged
    End Sub

    Private Sub txt_input_7_TextChanged() Handles txt_input_7.TextChanged
    End Sub


#Region "picture"
    Private Sub pic_draw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_draw.Click
        'do nothing - for VB6 replacement
    End Sub

#End Region

#Region "text results"
    ''' <summary>
    ''' The button copies only the current selection and reports either the copy or the missing
    ''' selection in a message box.
    ''' </summary>
    Private Sub btnCopyRTB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyRTB.Click
        If rtxtResults.SelectionLength > 0 Then
            rtxtResults.Copy()
            MessageBox.Show("Text copied to clipboard.")
        Else
            MessageBox.Show("Please select some text first.")
        End If
    End Sub

    ''' <summary>
    ''' The menu copy stays silent on success and warns only when nothing is selected.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If rtxtResults.SelectionLength > 0 Then
            rtxtResults.Copy()
        Else
            MessageBox.Show("No text selected.")
        End If
    End Sub

    ''' <summary>
    ''' Select-all always copies the whole results text, even when the box is empty.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        rtxtResults.SelectAll()
        rtxtResults.Copy()
        MessageBox.Show("Text copied to clipboard.")
    End Sub

#End Region

#Region "print"

    ''' <summary>
    ''' Both print menus share PrintOutputNET. The flag set first decides between sending straight
    ''' to the printer and opening the preview.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        mIsPrintPreview = False
        PrintOutputNET()

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        mIsPrintPreview = True
        PrintOutputNET()
    End Sub

#End Region

#Region "Help"

    Private Sub _mnuHelpAbout_Click() Handles mnuHelpAbout.Click
        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, frmOmniMain.RegisteredUser)
    End Sub

#End Region

    ''' <summary>
    ''' On every repaint, each highlight label is lined up under its toolbar image, and the
    ''' definition label under Image1. This keeps them aligned when the form is resized.
    ''' </summary>
    Private Sub frm_sect_props_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        lbl_img_0.Left = img_sec_0.Left
        lbl_img_0.Width = img_sec_0.Width
        lbl_img_1.Left = img_sec_1.Left
        lbl_img_1.Width = img_sec_1.Width
        lbl_img_2.Left = img_sec_2.Left
        lbl_img_2.Width = img_sec_2.Width
        lbl_img_3.Left = img_sec_3.Left
        lbl_img_3.Width = img_sec_3.Width
        lbl_img_4.Left = img_sec_4.Left
        lbl_img_4.Width = img_sec_4.Width
        lbl_defn.Left = Image1.Left
        lbl_defn.Width = Image1.Width
    End Sub

    ''' <summary>
    ''' Shows a fixed help text on the axes and the elastic and plastic moduli in an information
    ''' box.
    ''' </summary>
    Private Sub mnuHelpProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpProgram.Click
        Dim Msg As String

        Msg = "This program calculates the section properties of standard shapes using UK nomenclature." & vbCrLf & vbCrLf

        Msg = Msg & "Axes, xx, yy are the elastic neutral axes." & vbCrLf & vbCrLf

        Msg = Msg & "The calculated properties moduli are; " & vbCrLf
        Msg = Msg & " Z xx, yy are the elastic properties (Ixx,yy / Distance xx, yy)." & vbCrLf
        Msg = Msg & " S xx, yy are the plastic properties." & vbCrLf

        MsgBox(Msg, vbInformation, "Program help")

    End Sub

End Class
