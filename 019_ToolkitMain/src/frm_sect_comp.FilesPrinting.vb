' Handles the composite-section form's element data apart from its calculations. It saves and
' restores the element list as a plain text file, fills the list from a standard section picked in
' a list, prints or previews an element and property report, and opens a separate view of the
' section. The element Collection mcElements is the shared state. Each path that replaces it (a
' successful restore, a failed restore and a section pick) then refills grdElements, rebuilds the
' element array and calls RecalculateAll, in that order. Printing reads m_elem_, x_cent/y_cent and
' the m-prefixed section results, so it shows the last recalculation. elements_save and
' elements_restore share one layout: a count line, then eight lines per element.
Partial Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the file written by elements_save: a count line, then eight lines per element in a
    ''' fixed order (number, type, Lr/diameter, Ls/thickness, theta, xo, yo, beta). Both routines
    ''' must keep the same order. Returns False when the file could not be read.
    ''' </summary>
    Private Function elements_restore(ByVal fname As String) As Boolean
        Dim iElement As Short
        dim ID as short
        Dim dat As String
        ' cOld keeps the current collection so that FileError can put it back. The new elements go
        ' into a fresh collection, which leaves this one untouched until the read ends.
        Dim cOld As Collection = mcElements

        ' FreeFile gives the next unused file number, and every FileOpen, LineInput and FileClose
        ' call below uses it.
        ID = FreeFile()

            ' From here on a failed open, a failed read, a failed Add (a repeated element number)
            ' or an element number the arrays cannot hold goes to FileError below.
            On Error GoTo FileError

        ' A missing or unreadable file fails here and goes to FileError.
        FileOpen(ID, fname, OpenMode.Input)

        dat = LineInput(ID)
        ' Val reads the leading number and ignores what follows, so "3" and "3 elements" both give
        ' 3. A blank or non-numeric first line gives 0 and is refused below. mElementCount is set
        ' here, before any element is read.
        mElementCount = Val(dat)
        If mElementCount <= 0 Then
            MsgBox("No elements in file", MsgBoxStyle.Exclamation, "File error")
            FileClose(ID)
            ' mcElements has not been replaced yet, so the count is put back in step with the
            ' elements still shown.
            mElementCount = mcElements.Count
            Exit Function
        End If
        mcElements = New collection
        ' Each For pass reads mElementCount groups of eight lines, and the Do repeats whole passes
        ' until end of file. A file holding exactly the counted groups takes one pass. Any further
        ' lines start another pass, and a read past the end goes to FileError.
        Do
            For iElement = 1 To mElementCount
                Dim elem As New cElementSectC

                dat = LineInput(ID)
                ' Each numeric field goes through Val, so a malformed line becomes 0 rather than
                ' an error. Only the type line is kept as text, trimmed of surrounding spaces so
                ' that it compares equal to "R", "C" or "A" when printed.
                elem.ElementNumber = Val(dat)
                dat = LineInput(ID)
                elem.ElementType = Trim(dat)
                dat = LineInput(ID)
                elem.Lr_Diam = Val(dat)
                dat = LineInput(ID)
                elem.Ls_tw = Val(dat)
                dat = LineInput(ID)
                elem.Theta = Val(dat)
                dat = LineInput(ID)
                elem.Xorigin = Val(dat)
                dat = LineInput(ID)
                elem.Yorigin = Val(dat)
                dat = LineInput(ID)
                elem.Beta = Val(dat)

                ' The element number is the collection key, which is why a repeated number makes
                ' this Add fail.
                mcElements.Add(elem, elem.ElementNumber)
            Next iElement
        Loop Until EOF(ID)

        FileClose(ID)

        ' This is the same refresh sequence as the failure path and
        ' SetSectionElementsToCollection: grid, then element array, then recalculation, all taken
        ' from mcElements.
        LoadgrdElementsFromCollection() 'Display the data just entered
        BuildArrayFromCollection()
        RecalculateAll()
        Return True

FileError:
        ' The file is closed and the elements held before it was opened are shown again.
        FileClose(ID)
        ' Err.Description carries the runtime message of whichever step failed, so the user sees
        ' both the file name and the cause.
        MsgBox("Cannot read " & fname & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "File error")
        mcElements = cOld
        LoadgrdElementsFromCollection()
        BuildArrayFromCollection()
        RecalculateAll()
        Return False
    End Function

    Private Sub DebugPrintCollection()

        Dim elem As New cElementSectC

        For Each elem In mcElements
        Next
    End Sub

    ''' <summary>
    ''' Returns False, after saying so, when the file could not be written.
    ''' </summary>
    Private Function elements_save(ByVal fname As String) As Boolean
        Dim ID As Short
        Dim elem As New cElementSectC

        ID = FreeFile()

        On Error GoTo FileError

        ' OpenMode.Output creates the file, or empties an existing one, before writing.
        FileOpen(ID, fname, OpenMode.Output)

        ' The count written first is mElementCount, which elements_restore takes as the number of
        ' eight-line groups to expect.
        PrintLine(ID, mElementCount)
        For Each elem In mcElements
            ' The field order here must match the reads in elements_restore exactly. Adding or
            ' moving a field means changing both routines, and files written in the old order
            ' would then load into the wrong properties.
            PrintLine(ID, elem.ElementNumber)
            PrintLine(ID, elem.ElementType)
            PrintLine(ID, elem.Lr_Diam)
            PrintLine(ID, elem.Ls_tw)
            PrintLine(ID, elem.Theta)
            PrintLine(ID, elem.Xorigin)
            PrintLine(ID, elem.Yorigin)
            PrintLine(ID, elem.Beta)
        Next

        FileClose(ID)
        Return True

FileError:
        ' Only the file is closed and the user told; a failed save leaves mcElements as it was.
        FileClose(ID)
        MsgBox("Cannot save " & fname & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "File error")
        Return False
    End Function
    ''' <summary>
    ''' Picks from the recent-files list go through the same OpenFile path as other opens, so they
    ''' are re-added only after a successful read.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' The file name is added to the recent-files list only once elements_restore has read it.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        If elements_restore(file_name) Then m_MruList.Add(file_name)
    End Sub

    Private Sub lst_sections_SelectedIndexChanged(
                         ByVal eventSender As System.Object,
                         ByVal eventArgs As System.EventArgs) _
                         Handles lst_sections.SelectedIndexChanged

        ' Skips the rebuild while IsInitializing is set, so filling the list during setup does not
        ' replace mcElements.
        If IsInitializing Then Exit Sub

        ' A fresh cSectionProperties is filled for the selected list index each time, and
        ' SetSectionElementsToCollection then turns its dimensions into elements.
        mS = New cSectionProperties
        Call CalculateSectionProps(mS, lst_sections.SelectedIndex, "")

        SetSectionElementsToCollection()
    End Sub

    Private Sub mnu_exit_Click(ByVal eventSender As System.Object, _
                                   ByVal eventArgs As System.EventArgs) _
                                   Handles mnu_exit.Click
        ' Delegates to mnuFileExit_Click so both menu entries close the same windows.
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Shows a fixed explanation, in a plain message box, of the axes used on this form and of the
    ''' Save and Restore buttons.
    ''' </summary>
    Private Sub DisplayThisScreenHelp()
        Dim msg As String

        msg = "The X, Y axes are set by the user." & vbCrLf & vbCrLf
        msg = msg & "Element axes x', y' are // to X, Y," & vbCrLf
        msg = msg & "r, s are the principal element axes." & vbCrLf & vbCrLf
        msg = msg & "The XX, YY are section centroidal axes." & vbCrLf & vbCrLf
        msg = msg & "Theta is the rotation of r, s from x', y'." & vbCrLf & vbCrLf
        msg = msg & "Build up the total section by adding" & vbCrLf
        msg = msg & "as many of either rectangular or circular" & vbCrLf
        msg = msg & "elements as is necessary." & vbCrLf & vbCrLf

        msg = msg & "Section data can be saved to a file by " & vbCrLf
        msg = msg & "clicking on the 'Element data... Save' button." & vbCrLf
        msg = msg & "Saved data can be restored using the " & vbCrLf
        msg = msg & "'Restore' button." & vbCrLf

        MsgBox(msg)


    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, _
       ByVal eventArgs As System.EventArgs) _
       Handles mnuFileExit.Click

        ' Closes the default instance of frmViewComplexSection before closing this form.
        frmViewComplexSection.Close()
        Close()

    End Sub

    Private Sub PrintOutputNET(ByVal IsPrintPreview As Boolean)

        Dim pr_doc As System.Drawing.Printing.PrintDocument


        'Check that there is some data to print
        Try
            ' With no elements nothing is printed, and the message goes to lbl_error instead.
            If mElementCount = 0 Then

                DisplayError(lbl_error, "Insufficient input data")
                Exit Sub
            End If
        Catch ex As Exception
            DisplayError(lbl_error, "Insufficient input data")
            Exit Sub
        End Try

        ' A new PrintDocument is built for each request, and its StandardPrintController prints
        ' without a progress dialog.
        pr_doc = New System.Drawing.Printing.PrintDocument

        'display print dialogue to choose printer
        pr_doc.PrintController = New System.Drawing.Printing.StandardPrintController

        ' Only the printer name is taken from the dialog. Margins are in hundredths of an inch
        ' (left 40, right 10, top 15, bottom 10), and OriginAtMargins moves the drawing origin to
        ' the top-left margin corner. Cancelling discards the document and prints nothing.
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            pr_doc.PrinterSettings.PrinterName() = PrintDialog1.PrinterSettings.PrinterName
            pr_doc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pr_doc.OriginAtMargins = True
        Else
            pr_doc = Nothing
            Exit Sub
        End If


        ' PrintNET draws the page. The handler is attached only for this request and removed once
        ' printing or the preview returns.
        AddHandler pr_doc.PrintPage, AddressOf PrintNET

        If IsPrintPreview = True Then
            'Display output in Print Preview screen.
            PrintPreviewDialog1.Document = pr_doc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog is modal, so the preview has finished calling PrintNET before the handler
            ' is removed below.
            PrintPreviewDialog1.ShowDialog()
        Else
            'Direct output to the printer.
            pr_doc.Print()
        End If


        RemoveHandler pr_doc.PrintPage, AddressOf PrintNET

    End Sub

    Private Sub PrintNET(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim i_ As Integer
        ' This is the starting vertical position for the body, below the calculation-sheet header.
        ' Like every position here, it is in the page Graphics units.
        Dim rowpointer As Single = 180 'twips

        Dim colWidth As Integer
        Dim i1 As Integer
        Dim m1col, m2col, m3col As Single
        Dim m4col, m5col, m6col As Single
        Dim m7col, m8col, m9col, m10col As Single
        Dim font_calc As System.Drawing.Font
        Dim font_calcBld As System.Drawing.Font
        Dim lineHeight As Single

        ''''''''               PRINT THE PAGE HEADER
        Dim printSucceeded As Boolean

        printSucceeded = General1.PrintCalcSheetHeaderNET(
                                  mRegisteredUser, e, False)

        ' If the shared header could not be drawn, the rest of the page is left blank.
        If printSucceeded = False Then Exit Sub


        ' Splits the margin width into ten equal columns. CInt rounds half to even, so a width of
        ' 745 gives 74, while a width of 760 gives 76 and puts m1col at X + 76 and m8col at X +
        ' 608.
        colWidth = CInt(e.MarginBounds.Width() / 10)
        i1 = e.MarginBounds.X
        m1col = i1 + colWidth
        m2col = i1 + 2 * colWidth
        m3col = i1 + 3 * colWidth
        m4col = i1 + 4 * colWidth
        m5col = i1 + 5 * colWidth
        m6col = i1 + 6 * colWidth
        m7col = i1 + 7 * colWidth
        m8col = i1 + 8 * colWidth
        m9col = i1 + 9 * colWidth

        font_calc = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        font_calcBld = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        ' The line spacing for every row below comes from the regular font's height, measured on
        ' the printer Graphics.
        lineHeight = font_calc.GetHeight(e.Graphics)

        '''''''''               PRINT THE PAGE HEADING
        e.Graphics.DrawString("Element Data", font_calcBld, Brushes.Black, i1, rowpointer)
        e.Graphics.DrawString("ver : ", font_calcBld, Brushes.Black, m7col, rowpointer)
        e.Graphics.DrawString(mVersion, font_calcBld, Brushes.Black, m8col, rowpointer)
        rowpointer += 2 * lineHeight

        e.Graphics.DrawString("xo, yo = distance from user origin to element centroid ", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString("xc, yc = distance from section centroid to element centroid ", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString("Lr, Ls are element dimensions in element r, s directions.", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString("The element r axis is at angle theta from the XX axis.", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight

        e.Graphics.DrawString("i", font_calc, Brushes.Black, i1, rowpointer)
        ' The type sits three tenths of a column to the right of the number, inside the first
        ' column.
        e.Graphics.DrawString("type", font_calc, Brushes.Black, i1 + 0.3 * colWidth, rowpointer)
        e.Graphics.DrawString("Lr/Dia", font_calc, Brushes.Black, m1col, rowpointer)
        e.Graphics.DrawString("Ls/tw", font_calc, Brushes.Black, m2col, rowpointer)
        e.Graphics.DrawString("theta", font_calc, Brushes.Black, m3col, rowpointer)
        e.Graphics.DrawString("xo", font_calc, Brushes.Black, m4col, rowpointer)
        e.Graphics.DrawString("yo", font_calc, Brushes.Black, m5col, rowpointer)
        e.Graphics.DrawString("xc", font_calc, Brushes.Black, m6col, rowpointer)
        e.Graphics.DrawString("yc", font_calc, Brushes.Black, m7col, rowpointer)
        e.Graphics.DrawString("beta", font_calc, Brushes.Black, m8col, rowpointer)

        rowpointer += lineHeight
        '''''''''''''''''''          PRINT THE ELEMENT DATA

        For i_ = 1 To mElementCount

            ' Rows are matched by position: the i-th item of mcElements supplies the type, row i
            ' of m_elem_ the numbers, and x_cent/y_cent the centroid offsets. Elements of any
            ' other type leave a blank row, because rowpointer still advances after the If.
            If mcElements(i_).ElementType = "R" Or _
                mcElements(i_).ElementType = "C" Or _
                mcElements(i_).ElementType = "A" Then 'A = annulus, composite circle section

                ' Column 1 of m_elem_ is printed as the element number, columns 3 and 4 as the two
                ' dimensions, and columns 6 and 7 as the origin offsets.
                e.Graphics.DrawString(m_elem_(i_, 1), font_calc, Brushes.Black, i1, rowpointer)
                e.Graphics.DrawString(mcElements(i_).ElementType, font_calc, Brushes.Black, i1 + 0.3 * colWidth, rowpointer)
                e.Graphics.DrawString(Format(m_elem_(i_, 3), "0.00"), font_calc, Brushes.Black, m1col, rowpointer)
                e.Graphics.DrawString(Format(m_elem_(i_, 4), "0.00"), font_calc, Brushes.Black, m2col, rowpointer)
                ' Columns 5 and 8 hold angles in radians and are shown in degrees; for example,
                ' 0.5236 × 180 / mPi gives 30.00.
                e.Graphics.DrawString(Format(m_elem_(i_, 5) * 180 / mPi, "0.00"), font_calc, Brushes.Black, m3col, rowpointer)
                e.Graphics.DrawString(Format(m_elem_(i_, 6), "0.00"), font_calc, Brushes.Black, m4col, rowpointer)
                e.Graphics.DrawString(Format(m_elem_(i_, 7), "0.00"), font_calc, Brushes.Black, m5col, rowpointer)
                e.Graphics.DrawString(Format(x_cent(i_), "0.00"), font_calc, Brushes.Black, m6col, rowpointer)
                e.Graphics.DrawString(Format(y_cent(i_), "0.00"), font_calc, Brushes.Black, m7col, rowpointer)
                e.Graphics.DrawString(Format(m_elem_(i_, 8) * 180 / mPi, "0.00"), font_calc, Brushes.Black, m8col, rowpointer)

            End If

            rowpointer += lineHeight
        Next i_

        rowpointer += lineHeight
        ' Every summary value is printed in the theta column, with its label at the left margin.
        m10col = m3col

        ' PrintFormatNET picks the number format from the size of each value.
        PrintFormatNET("Area", mA_tot, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("I xx", mI_xx, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("I yy", mI_yy, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("I xy", mI_xy, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Z xx top", mZ_xxt, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Z xx bot", mZ_xxb, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Z yy left", mZ_yyl, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Z yy right", mZ_yyr, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Plastic mod Pxx", mPlasticMod_X, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("Plastic mod Pyy", mPlasticMod_Y, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("r xx", mr_xx, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("r yy", mr_yy, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("I u", mI_uu, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("I v", mI_vv, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("r u", mr_uu, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("r v", mr_vv, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("xo to centroid", mXo_c, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("yo to centroid", mYo_c, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("xp to centroid", mXo_plastic, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("yp to centroid", mYo_plastic, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight
        PrintFormatNET("theta from xx, yy", mThetaSection, e, font_calc, i1, m10col, rowpointer, New SizeF(e.MarginBounds.X(), e.MarginBounds.Y()))
        rowpointer += lineHeight

        e.Graphics.DrawString("to u, v axes.", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString("u,v are section principal axes.", font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight


        'Replot the section shape into the bitmap object
        mSectionBMP = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked, _
                                chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked, chkElementNumbers.CheckState, _
                                chkFillShapes.Checked, _
                                340, 340)

        'Add the section image from the bitmap object
        rowpointer += 10
        ' The section is redrawn, with the current check box choices, into a 340 × 340 bitmap and
        ' placed at x = 350, ten units under the last text line.
        e.Graphics.DrawImage(mSectionBMP, 350, rowpointer)

        '''''''''''               PRINT THE PAGE FOOTER           
        rowpointer = e.MarginBounds.Bottom - 4 * lineHeight
        ' The footer is placed four line heights above the bottom margin, however far the body
        ' above it ran.
        e.Graphics.DrawString(General1.Footer1, font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString(General1.Footer2, font_calc, Brushes.Black, i1, rowpointer)
        rowpointer += lineHeight
        e.Graphics.DrawString(General1.Footer3, font_calc, Brushes.Black, i1, rowpointer)


    End Sub

    ''' <summary>
    ''' Draws a label at x0 and its value at x2 on row y, choosing the format from the value's size.
    ''' Below 1E-11 in size it prints as 0.0. Above 1E12 it is cut to Single precision and printed
    ''' by CStr, so 2.5E13 shows as 2.5E+13. Below 100 it gets two decimals, so 12.346 shows as
    ''' 12.35. Otherwise it gets one decimal with group separators, so 12345.67 shows as 12,345.7
    ''' under a culture that uses commas.
    ''' </summary>
    Private Sub PrintFormatNET(ByRef desc As String, ByRef dat As Double, _
                                       ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                                       ByVal fnt As System.Drawing.Font, _
                                       ByVal x0 As Single, ByVal x2 As Single, ByVal y As Single, _
                                       ByVal sz As System.Drawing.SizeF)


        e.Graphics.DrawString(desc, fnt, Brushes.Black, x0, y)
        If dat < 0.00000000001 And dat > -0.00000000001 Then
            e.Graphics.DrawString(dat.ToString("0.0"), fnt, Brushes.Black, x2, y)
        ElseIf dat > 1000000000000.0 Or dat < -1000000000000.0 Then
            e.Graphics.DrawString(CStr(CSng(dat)), fnt, Brushes.Black, x2, y)
        ElseIf dat < 100 And dat > -100 Then
            e.Graphics.DrawString(dat.ToString("0.00"), fnt, Brushes.Black, x2, y)
        Else
            e.Graphics.DrawString(dat.ToString("#,0.0"), fnt, Brushes.Black, x2, y)
        End If


    End Sub

    ''' <summary>
    ''' Replaces or extends mcElements with rectangles or a circle built from the dimensions in mS,
    ''' scaled to the unit chosen in cboUnits. It then refreshes the grid, the array and the
    ''' results.
    ''' </summary>
    Private Sub SetSectionElementsToCollection()
        'Temporarily set the section elements to the collection
        'And add to any existing elements if this flag is set

        Dim startElementNumber As Short

        If chkAddSection.CheckState Then
            startElementNumber = mcElements.Count
        Else
            mcElements = New collection
            startElementNumber = 0
        End If

        Dim elem As cElementSectC
        Dim scaleFactor As Single = 1.0
        ' The multipliers convert from millimetres, so the dimensions in mS are taken to be
        ' millimetres. Text matching none of the cases keeps 1.0.
        Select Case cboUnits.Text
            Case "millimetre"
                scaleFactor = 1.0
            Case "centimetre"
                scaleFactor = 0.1
            Case "metre"
                scaleFactor = 0.001
            Case "inch"
                ' For example, a 200 mm flange width becomes 200 × 0.039370079 ≈ 7.87 here.
                scaleFactor = 0.039370079
            Case "foot"
                scaleFactor = 0.0032808399
        End Select

        ' Shapes not listed here add no elements, and when chkAddSection is clear the collection
        ' is then left empty.
        Select Case mS.Shape
            Case "I"
                'Top flange
                elem = New cElementSectC
                ' The flanges are centred on the Y axis at ±(Depth − Tflange)/2, and the web fills
                ' the clear depth between them. For Depth 300 and Tflange 10, before scaling, the
                ' flanges sit at y = ±145 and the web is 280 high.
                elem.ElementNumber = 1 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = ((mS.Depth - mS.Tflange) / 2) * scaleFactor
                elem.Beta = 0.0
                mcElements.Add(elem, elem.ElementNumber)

                'Bottom flange
                elem = New cElementSectC
                elem.ElementNumber = 2 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = -((mS.Depth - mS.Tflange) / 2) * scaleFactor
                elem.Beta = 0.0
                mcElements.Add(elem, elem.ElementNumber)

                'Web
                elem = New cElementSectC
                elem.ElementNumber = 3 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.tweb * scaleFactor
                elem.Ls_tw = (mS.Depth - 2 * mS.Tflange) * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = 0.0
                elem.Beta = 0.0
                mcElements.Add(elem, elem.ElementNumber)
            Case "[]"
                'Top flange
                elem = New cElementSectC
                elem.ElementNumber = 1 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = ((mS.Depth - mS.Tflange) / 2) * scaleFactor
                mcElements.Add(elem, elem.ElementNumber)

                'Bottom flange
                elem = New cElementSectC
                elem.ElementNumber = 2 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = -((mS.Depth - mS.Tflange) / 2) * scaleFactor
                mcElements.Add(elem, elem.ElementNumber)

                'Web
                elem = New cElementSectC
                elem.ElementNumber = 3 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.tweb * scaleFactor
                elem.Ls_tw = (mS.Depth - 2 * mS.Tflange) * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = -((mS.Bflange - mS.tweb) / 2) * scaleFactor
                elem.Yorigin = 0.0
                mcElements.Add(elem, elem.ElementNumber)

                'Web
                elem = New cElementSectC
                elem.ElementNumber = 4 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.tweb * scaleFactor
                elem.Ls_tw = (mS.Depth - 2 * mS.Tflange) * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = ((mS.Bflange - mS.tweb) / 2) * scaleFactor
                elem.Yorigin = 0.0
                mcElements.Add(elem, elem.ElementNumber)
            ' Channel: a single web at the left flange edge. For example, Bflange 100 and tweb 8
            ' give x = −46 before scaling, so coordinates are measured from the flange centre
            ' line, not from the channel centroid.
            Case "["
                'Top flange
                elem = New cElementSectC
                elem.ElementNumber = 1 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = ((mS.Depth - mS.Tflange) / 2) * scaleFactor
                mcElements.Add(elem, elem.ElementNumber)

                'Bottom flange
                elem = New cElementSectC
                elem.ElementNumber = 2 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.Bflange * scaleFactor
                elem.Ls_tw = mS.Tflange * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = 0.0
                elem.Yorigin = -((mS.Depth - mS.Tflange) / 2) * scaleFactor
                mcElements.Add(elem, elem.ElementNumber)

                'Web
                elem = New cElementSectC
                elem.ElementNumber = 3 + startElementNumber
                elem.ElementType = "R"
                elem.Lr_Diam = mS.tweb * scaleFactor
                elem.Ls_tw = (mS.Depth - 2 * mS.Tflange) * scaleFactor
                elem.Theta = 0.0
                elem.Xorigin = -((mS.Bflange - mS.tweb) / 2) * scaleFactor
                elem.Yorigin = 0.0
                mcElements.Add(elem, elem.ElementNumber)
            ' Circular section: one element of type C, with Depth as its diameter and tweb as the
            ' wall thickness in Ls_tw. Theta and the origin offsets are not assigned.
            Case "O"
                elem = New cElementSectC
                elem.ElementNumber = 1 + startElementNumber
                elem.ElementType = "C"
                elem.Lr_Diam = mS.Depth * scaleFactor
                elem.Ls_tw = mS.tweb * scaleFactor
                mcElements.Add(elem, elem.ElementNumber)
        End Select

        ' This is the same three-step refresh as after a file restore.
        LoadgrdElementsFromCollection() 'Display the data just entered
        BuildArrayFromCollection()
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Sets up eight grid columns in the same field order as the element file. The number and type
    ''' columns are read-only, so the grid does not let the user edit them.
    ''' </summary>
    Private Sub SetUpgrdElements()
        With grdElements
            .RowHeadersWidth = 15
            .ColumnCount = 8
            .Columns(0).Name = "i"
            .Columns(1).Name = "type"
            .Columns(2).Name = "Lr / D"
            .Columns(3).Name = "Ls / t"
            .Columns(4).Name = "theta"
            .Columns(5).Name = "xo"
            .Columns(6).Name = "yo"
            .Columns(7).Name = "beta"
            .Columns(0).Width = 15
            .Columns(1).Width = 30
            .Columns(2).Width = 50
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 50
            .Columns(6).Width = 50
            .Columns(7).Width = 40
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True


            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        End With

    End Sub
        ''' <summary>
        ''' Opens a new, modeless frmViewComplexSection on every call. It hands the view the
        ''' elements together with the section extents, centroid, plastic-axis position and
        ''' principal angle held on this form.
        ''' </summary>
        Private Sub mnuViewSection_Click(ByVal eventSender As System.Object, _
                            ByVal eventArgs As System.EventArgs) _
                            Handles mnuViewSection.Click

        Dim sk As Integer = mcElements.Count
        Debug.Print(" mnuViewSection  mcElements.count =" & CStr(sk))
        ' mElementCount is brought back in step with the collection before the view opens.
        mElementCount = mcElements.Count

        Debug.Print("mXleft, mXright = " & CStr(mXleft) & "  " & CStr(mXright))
        Dim f As New frmViewComplexSection
        f.cElements = mcElements
        f.Xright = mXright
        f.Xleft = mXleft
        f.Ytop = mYtop
        f.Ybott = mYbott
        f.Xo_c = mXo_c
        f.Yo_c = mYo_c
        f.Xp_plastic = mXp_plastic
        f.Yp_plastic = mYp_plastic
        f.ThetaSection = mThetaSection

        f.Show()

    End Sub

    Private Sub pic_sect_DoubleClick(ByVal eventSender As System.Object, _
                                  ByVal eventArgs As System.EventArgs) Handles pic_sect.DoubleClick
        ' Double-clicking the section picture opens the same view as the menu item.
        mnuViewSection_Click(mnuViewSection, New System.EventArgs())
    End Sub
End Class
