' Prints the ring results tables and plot pages through the System.Drawing.Printing page event,
' and sends results to a Word document. The two table routines (member actions and web shear
' stresses) are called once per printed page. Between calls they keep the next angle index in
' Static variables, and they set e.HasMorePages when a page fills. The caller's ByRef page counter
' tells each routine whether it is starting a job or continuing one. The plot page draws four
' bitmaps with captions. The Word routine opens a document, collects header details and dispatches
' on an index to a report writer.
Option Explicit On

Partial Module ROARK1

    'steps in angle across ring (no_points-1)

    '  -----------------------------------------------------------------
    '  The following code is used to print the member actions
    '  -----------------------------------------------------------------
    Public Sub Print_MemberActions(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                                   ByRef PageCount As Integer)
        Dim temp, temp2 As Double
        Dim i, start, fin As Short
        Dim n1 As Integer
        ' Column pitch is a tenth of the printable width, so ten columns fit. For example, a
        ' margin width of 650 gives n1 = 65, and the Moment column starts 65 units right of the
        ' margin.
        n1 = CInt(e.MarginBounds.Width / 10)
        Dim length3, length4, length5, length6, length7, length9 As Double
        Dim MF1, MF2 As System.Drawing.Font
        Dim currentY As Short
        Dim texthigh As Single
        Dim layoutRectangle As System.Drawing.RectangleF
        Dim layoutSize As SizeF
        ' Static, so the value survives between page events. It holds the first index to draw on
        ' the next page and is only read when PageCount is non-zero.
        Static resumeIndex As Short
        Dim currentX As Integer = e.MarginBounds.X
        Dim currentX1 As Single = currentX + n1 'A
        Dim currentX2 As Single = currentX + 2 * n1   'B
        Dim currentX3 As Single = currentX + 3 * n1  'C
        Dim currentX4 As Single = currentX + 4 * n1  'D
        Dim currentX5 As Single = currentX + 5 * n1 'E
        Dim currentX6 As Single = currentX + 6 * n1 'F
        Dim currentX7 As Single = currentX + 7 * n1 'G
        Dim currentX8 As Single = currentX + 8 * n1 'H
        Dim currentX9 As Single = currentX + 9 * n1 'I
        MF1 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MF2 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        texthigh = MF1.GetHeight(e.Graphics)
        layoutSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        layoutRectangle = New System.Drawing.RectangleF


        ' A 2D ring prints indices 1 to no_points, each as two rows (see below). Otherwise it
        ' prints indices 0 to no_points-1, one row each, so both ranges cover no_points entries.
        If A_2D Then 'full loop
            start = 1
            fin = no_points
        Else
            start = 0
            fin = no_points - 1
        End If
        ' On a continuation page the loop picks up where the previous page stopped, instead of at
        ' the first index.
        If PageCount <> 0 Then start = resumeIndex

        ' The title and column headings are redrawn at the same fixed height on every page, so
        ' each page of the table is self-contained.
        currentY = 180
        e.Graphics.DrawString("Member actions and stresses", MF2, System.Drawing.Brushes.Black, currentX, currentY)

        currentY = currentY + texthigh
        e.Graphics.DrawString("|...        Action   ...|...", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        e.Graphics.DrawString("     Stresses  (tension =+ve)", MF1, System.Drawing.Brushes.Black, currentX4, currentY)
        e.Graphics.DrawString("...|", MF1, System.Drawing.Brushes.Black, currentX8, currentY)
        currentY = currentY + texthigh
        e.Graphics.DrawString("Angle is measured clockwise from 12 o'clock (up the page)", MF1, System.Drawing.Brushes.Black, currentX, currentY)
        e.Graphics.DrawString("(max)", MF1, System.Drawing.Brushes.Black, currentX8, currentY)
        currentY = currentY + texthigh
        e.Graphics.DrawString("Angle", MF1, System.Drawing.Brushes.Black, currentX, currentY)
        e.Graphics.DrawString("Moment", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        e.Graphics.DrawString("Axial", MF1, System.Drawing.Brushes.Black, currentX2, currentY)
        e.Graphics.DrawString("Shear", MF1, System.Drawing.Brushes.Black, currentX3, currentY)
        e.Graphics.DrawString("fb(o)", MF1, System.Drawing.Brushes.Black, currentX4, currentY)
        e.Graphics.DrawString("fb(i)", MF1, System.Drawing.Brushes.Black, currentX5, currentY)
        e.Graphics.DrawString("fa", MF1, System.Drawing.Brushes.Black, currentX6, currentY)
        e.Graphics.DrawString("fv", MF1, System.Drawing.Brushes.Black, currentX7, currentY)
        e.Graphics.DrawString("(fb+fa)", MF1, System.Drawing.Brushes.Black, currentX8, currentY)

        currentY = currentY + texthigh
        e.Graphics.DrawString("(Deg)", MF1, System.Drawing.Brushes.Black, currentX, currentY)
        e.Graphics.DrawString("(kN-m)", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        e.Graphics.DrawString("(kN)", MF1, System.Drawing.Brushes.Black, currentX2, currentY)
        e.Graphics.DrawString("(kN)", MF1, System.Drawing.Brushes.Black, currentX3, currentY)
        e.Graphics.DrawString("(MPa)", MF1, System.Drawing.Brushes.Black, currentX4, currentY)
        e.Graphics.DrawString("(MPa)", MF1, System.Drawing.Brushes.Black, currentX5, currentY)
        e.Graphics.DrawString("(MPa)", MF1, System.Drawing.Brushes.Black, currentX6, currentY)
        e.Graphics.DrawString("(MPa)", MF1, System.Drawing.Brushes.Black, currentX7, currentY)
        e.Graphics.DrawString("(MPa)", MF1, System.Drawing.Brushes.Black, currentX8, currentY)
        currentY = currentY + texthigh

        'Work on a half plane
        For i = start To fin
            temp = Len(Format(moment_tot(i) / 1000, "0.00"))
            length3 = Len(Format(axial_tot(i) / 1000, "0.00"))
            length4 = Len(Format(shear_tot(i) / 1000, "0.00"))
            length5 = Len(Format(f_bo_(i), "0.0"))
            temp2 = Len(Format(f_bi_(i), "0.0"))
            length7 = Len(Format(f_ax_(i), "0.0"))
            length6 = Len(Format(f_v_(i), "0.0"))
            length9 = Len(Format(f_comb_(i), "0.0"))

            'Amend angle if 2d structure - to give full circle
            If A_2D Then
                ' The angle is converted from radians to whole degrees. In 2D mode the first row
                ' uses i-1. With step_phase = mPi/18 (10 degrees) and i = 3, this row shows 20 and
                ' the second row shows 30.
                e.Graphics.DrawString(Format((i - 1) * step_phase * 180 / mPi, "0"), MF1, System.Drawing.Brushes.Black, currentX, currentY)
            Else
                e.Graphics.DrawString(Format(i * step_phase * 180 / mPi, "0"), MF1, System.Drawing.Brushes.Black, currentX, currentY)
            End If

            ' Only the moment is divided by 1000 here. Axial and shear are printed as held in
            ' their arrays.
            e.Graphics.DrawString(Format(moment_tot(i) / 1000, "0.00"), MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            e.Graphics.DrawString(Format(axial_tot(i), "0.00"), MF1, System.Drawing.Brushes.Black, currentX2, currentY)
            e.Graphics.DrawString(Format(shear_tot(i), "0.00"), MF1, System.Drawing.Brushes.Black, currentX3, currentY)
            e.Graphics.DrawString(Format(f_bo_(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX4, currentY)
            e.Graphics.DrawString(Format(f_bi_(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX5, currentY)
            e.Graphics.DrawString(Format(f_ax_(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX6, currentY)
            e.Graphics.DrawString(Format(f_v_(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX7, currentY)
            e.Graphics.DrawString(Format(f_comb_(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX8, currentY)

            currentY = currentY + texthigh
            'Second line
            If A_2D Then
                ' The second row of a 2D index reads the *_e arrays and negates the moment. The
                ' axial and shear columns repeat the same axial_tot and shear_tot values as the
                ' first row.
                e.Graphics.DrawString(Format(i * step_phase * 180 / mPi, "0"), MF1, System.Drawing.Brushes.Black, currentX, currentY)
                e.Graphics.DrawString(Format((-moment_tot_e(i) / 1000), "0.00"), MF1, System.Drawing.Brushes.Black, currentX1, currentY)
                e.Graphics.DrawString(Format(axial_tot(i), "0.00"), MF1, System.Drawing.Brushes.Black, currentX2, currentY)
                e.Graphics.DrawString(Format(shear_tot(i), "0.00"), MF1, System.Drawing.Brushes.Black, currentX3, currentY)
                e.Graphics.DrawString(Format(f_bo_e(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX4, currentY)
                e.Graphics.DrawString(Format(f_bi_e(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX5, currentY)
                e.Graphics.DrawString(Format(f_ax_e(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX6, currentY)
                e.Graphics.DrawString(Format(f_v_e(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX7, currentY)
                e.Graphics.DrawString(Format(f_comb_e(i), "0.0"), MF1, System.Drawing.Brushes.Black, currentX8, currentY)
                currentY = currentY + texthigh
            End If
            ' A page break is taken once the next row would start at or below 90% of the bottom
            ' margin. For example, a margin bottom of 1000 breaks at y >= 900. The check follows a
            ' complete index, so both 2D rows always stay on the same page.
            If currentY >= 0.9 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                ' The next page resumes at the index after the last one drawn. PageCount is bumped
                ' so that the next call knows to use resumeIndex.
                resumeIndex = i + 1
                PageCount = PageCount + 1
                MF1.Dispose()
                MF2.Dispose()
                Return
            End If
        Next i
        ' Resetting the counter after the last row means the next print job starts from the first
        ' index rather than a stale resumeIndex.
        PageCount = 0
        MF1.Dispose()
        MF2.Dispose()
    End Sub

    ' -----------------------------------------------------------------
    ' PLOT GRAPHS
    ' -----------------------------------------------------------------
    Public Sub Print_ResultPlots(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                             ByRef PageCount As Integer)

        ' Draws the loading, bending moment, hoop load and radial shear plots as four 350 by 350
        ' images in a two-by-two grid on one page. PageCount is not changed and HasMorePages is
        ' not set, so this routine always fills a single page.
        Dim MF1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim MF2 As New Font("Courier New", 10, FontStyle.Bold)
        Dim texthigh As Single = MF1.GetHeight(e.Graphics)
        Dim box As Rectangle
        Dim LS As SizeF
        LS = New SizeF()
        box = New Rectangle()
        Dim t As String
        Dim cx As Single
        Dim cy As Single

        ' The continuation header is drawn without the first-page sheet header, so the plots come
        ' after a header page printed elsewhere.
        PrintCalcSheetContinuationHeaderNET(e, False)

        'Print plot of Loading
        '---------------------

        box.X = e.MarginBounds.Left
        box.Y = 250
        box.Width = 350
        box.Height = 350
        ' In 2D mode the loading image is taken from the picture box on the forces form, so that
        ' form's image must already exist. Otherwise a fresh bitmap is drawn at the box size.
        If A_2D Then
            e.Graphics.DrawImage(My.Forms.frm_calc_forces.pic_comb.Image, box)
        Else
            e.Graphics.DrawImage(DrawCombinationBMP(box.Width, box.Height), box)
        End If

        cx = box.X + (box.Width / 2)
        ' Captions for the top row are centred on the box and start four text lines above it,
        ' leaving room for up to three caption lines.
        cy = box.Y - (4 * texthigh)
        t = "Loading  (kN)"
        LS = e.Graphics.MeasureString(t, MF2)
        e.Graphics.DrawString(t, MF2, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy)

        'Print plot of Bending moment
        '-----------------------------

        box.X = 400
        box.Y = 250
        ' The bending moment, hoop load and radial shear bitmaps are each generated at the box
        ' size, so no scaling happens in DrawImage.
        e.Graphics.DrawImage(DrawBendingMomentBMP(box.Width, box.Height), box)

        cx = box.X + (box.Width / 2)
        cy = box.Y - (4 * texthigh)
        t = "Bending moment"
        LS = e.Graphics.MeasureString(t, MF2)
        e.Graphics.DrawString(t, MF2, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy)
        t = "(Plotted on tension side of ring)"
        LS = e.Graphics.MeasureString(t, MF1)
        e.Graphics.DrawString(t, MF1, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy + texthigh)
        If A_2D Then
            t = "Max. moment = " & MaxMomentkNm.ToString("0.00 kN-m")
        Else
            t = "Max. moment = " & MaxMomentkNm.ToString("0.00 kN-m")
        End If
        LS = e.Graphics.MeasureString(t, MF1)
        e.Graphics.DrawString(t, MF1, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy + 2 * texthigh)

        'Print plot of Hoop load
        '-----------------------
        box.X = e.MarginBounds.Left
        box.Y = 700
        e.Graphics.DrawImage(DrawHoopLoadBMP(box.Width, box.Height), box)

        cx = box.X + (box.Width / 2)
        ' Captions for the bottom row go one text line below the box instead of above it.
        cy = box.Y + box.Height + texthigh
        t = "Hoop load"
        LS = e.Graphics.MeasureString(t, MF2)
        e.Graphics.DrawString(t, MF2, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy)
        t = "(Compression plotted on inside of ring)"
        LS = e.Graphics.MeasureString(t, MF1)
        e.Graphics.DrawString(t, MF1, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy + texthigh)
        t = "Max. axial = " & MaxAxial.ToString("0.00 kN")
        LS = e.Graphics.MeasureString(t, MF1)
        e.Graphics.DrawString(t, MF1, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy + 2 * texthigh)

        'Print plot of Radial shear
        '--------------------------

        box.X = 400
        box.Y = 700
        e.Graphics.DrawImage(DrawRadialShearBMP(box.Width, box.Height), box)

        cx = box.X + (box.Width / 2)
        cy = box.Y + box.Height + texthigh
        t = "Radial shear"
        LS = e.Graphics.MeasureString(t, MF2)
        e.Graphics.DrawString(t, MF2, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy)
        ' The maximum line is placed two lines under the title, matching the other plots even
        ' though only one caption line precedes it.
        t = "Max shear = " & MaxShear.ToString("0.00  kN")
        LS = e.Graphics.MeasureString(t, MF1)
        e.Graphics.DrawString(t, MF1, System.Drawing.Brushes.Black, cx - LS.Width / 2, cy + 2 * texthigh)
        ' The fonts are created on each call, so they are disposed here to release their GDI
        ' handles.
        MF1.Dispose()
        MF2.Dispose()

    End Sub


    '-----------------------------------------------------------------
    '   The following code is used to pass the values to a WORD file.
    '-----------------------------------------------------------------
    Public Sub Print_Output_WORD(ByRef Index As Short)
        ' Starts Word, creates a document from the toolkit template and fills its header. It then
        ' writes the report selected by Index: 0 is the general report and 1 is the shear flow
        ' table.
        Dim UserName, Contract, RefNumber As String
        Dim cancelled As Boolean

        'Start MS Word
        'Create new document
        'Create header
        mobjWord = CreateObject("Word.application")
        ' Word is reached through late-bound COM automation. It is made visible so the user
        ' watches the document being built.
        If mobjWord Is Nothing = False Then mobjWord.Visible = True

        ' The new document is based on toolkit.dot, which must sit in the application's install
        ' folder.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & _
                                         "\toolkit.dot")

        ' The header routine prompts for the user, contract and reference strings. It returns them
        ' and the cancelled flag through its ByRef arguments.
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, cancelled, UserName,
                                    Contract, RefNumber, "")

        ' On cancel only the document is closed and released. The Word application object is left
        ' in mobjWord.
        If cancelled = True Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If

        ' A missing outer radius is taken as "no calculation run". This check comes after the
        ' header has already been written into the document.
        If IsNothing(gcRing.OuterRadius) Then
            MsgBox("There are no results to print.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The user name, contract and reference gathered above are passed on only to the general
        ' report.
        Select Case Index
            Case 0
                Call Print_gen_rpt_WORD(UserName, Contract, RefNumber)
            Case 1
                Call Print_ShearFlow_WORD()
            Case 2

            Case 3
                If A_2D Then
                Else
                End If

        End Select

    End Sub

    Public Sub Print_ShearFlow(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                                 ByRef NumberOfPages As Short)

        ' The counter is raised on every page event, so a value of 1 marks the first page of a
        ' job.
        NumberOfPages = NumberOfPages + 1
        Dim col_width As Integer
        Dim MF1, MF2 As System.Drawing.Font
        Dim i As Short
        Dim texthigh As Single
        Dim layoutRectangle As System.Drawing.RectangleF
        Dim layoutSize As SizeF
        Dim num As Short
        Dim currentY As Single
        Dim start, finish As Short
        Static h As Integer
        Dim currentX1, currentX2, currentX3, currentX4, currentX5, currentX6, currentX7 As Single
        Dim currentX8, currentX9, currentX10, currentX11, currentX12, currentX13 As Single
        Dim qr As Rectangle
        Dim qw As Rectangle
        Static count As Integer
        Dim j As Short
        Static n As Integer

        'Print the header
        '---------------
        If NumberOfPages = 1 Then
            ' If the first-page header routine returns False, NumberOfPages is set to -1 to tell
            ' the caller to stop, and nothing else is drawn.
            If PrintCalcSheetHeaderNET(RegisteredUser, e, False) = True Then
                currentY = 180
                n = 0
            Else
                NumberOfPages = -1
                Exit Sub
            End If
        Else
            PrintCalcSheetContinuationHeaderNET(e, False)
            currentY = 180
            ' A continuation page starts the angle loop at count, the Static index saved when the
            ' previous page filled.
            n = count
        End If

        ' Twelve columns across the printable width. For example, a width of 650 gives CInt(54.17)
        ' = 54 per column.
        col_width = CInt(e.MarginBounds.Width / 12)
        ' Column positions
        currentX1 = e.MarginBounds.X
        currentX2 = currentX1 + col_width
        currentX3 = currentX1 + 2 * col_width    'B
        currentX4 = currentX1 + 3 * col_width  'C
        currentX5 = currentX1 + 4 * col_width  'D
        currentX6 = currentX1 + 5 * col_width  'E
        currentX7 = currentX1 + 6 * col_width 'F
        currentX8 = currentX1 + 7 * col_width  'G
        currentX9 = currentX1 + 8 * col_width 'H
        currentX10 = currentX1 + 9 * col_width 'I
        currentX11 = currentX1 + 10 * col_width
        currentX12 = currentX1 + 11 * col_width
        currentX13 = currentX1 + 12 * col_width

        MF1 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MF2 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        texthigh = MF1.GetHeight(e.Graphics)
        layoutSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        layoutRectangle = New System.Drawing.RectangleF

        ' The explanatory notes appear only on the first page. The column headings below are
        ' repeated on every page.
        If NumberOfPages = 1 Then
            ' Print header
            ' ------------
            e.Graphics.DrawString("Radial/horizontal web shear stress (N/mm2)", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" The shear stresses in the web are given at fractions of the web depth (d).", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" The three lines per angle (*) are :  outer flange, web (d), inner flange.", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" The shear stresses (fv) in the web are given at fractions of the web depth (d).", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" The first value, 0.0d is at the web inner surface (web/flange intersection).", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" The last, 1.0d, is at the outer web surface (web/flange intersection).", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" Flange values are given at : inner face, centre (T/2), outer face.", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += texthigh
            e.Graphics.DrawString(" fv = radial shear * factor(d). See 'Plot shear factors' for values.", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
            currentY += 2 * texthigh
        End If
        e.Graphics.DrawString("* Angle", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        e.Graphics.DrawString("Radial shear ", MF1, System.Drawing.Brushes.Black, currentX3, currentY)
        e.Graphics.DrawString("Max fv", MF1, System.Drawing.Brushes.Black, currentX5, currentY)

        currentY += texthigh
        e.Graphics.DrawString("(Deg)", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        e.Graphics.DrawString("(kN)", MF1, System.Drawing.Brushes.Black, currentX3, currentY)
        e.Graphics.DrawString("MPa", MF1, System.Drawing.Brushes.Black, currentX5, currentY)
        currentY += texthigh


        e.Graphics.DrawString("Outer flange", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        currentY += texthigh
        ' The web depth labels run evenly from 0 to 1 over the rows of StressFactorsWeb. With 5
        ' rows they read 0.00d, 0.25d, 0.50d, 0.75d and 1.00d. Their x positions are multiples of
        ' col_width measured from the page edge, not from the left margin.
        num = UBound(gcRing.StressFactorsWeb, 1)
        For i = 1 To num
            h = i * col_width
            e.Graphics.DrawString(Format((i - 1) / (num - 1), "0.00d"), MF1, System.Drawing.Brushes.Black, CInt(h), currentY)
        Next i
        currentY += texthigh

        e.Graphics.DrawString("Inner flange", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
        currentY += texthigh


        With gcRing
            ' Each angle produces a block of four lines: angle, shear and max fv, then one row
            ' each for the outer flange, web and inner flange.
            For j = n To no_points - 1
                e.Graphics.DrawString("* " & Format(j * step_phase * 180 / mPi, "0") & " deg", MF1, System.Drawing.Brushes.Black, currentX1, currentY)
                e.Graphics.DrawString(Format(shear_tot(j), "0.00") & " kN", MF1, System.Drawing.Brushes.Black, currentX3, currentY)
                e.Graphics.DrawString(Format(f_v_(j), "0.0") & " MPa", MF1, System.Drawing.Brushes.Black, currentX5, currentY)
                currentY += texthigh

                'Print transverse values
                '------------------------
                num = UBound(.StressFactorsOuterFlange, 1)
                For i = 1 To num
                    h = i * col_width
                    ' Each stress is column 2 of the factor table times 1000 times the angle's
                    ' radial shear. For example, a factor of 0.002 and a shear of 3 give 6.0.
                    e.Graphics.DrawString(Format(.StressFactorsOuterFlange(i, 2) * 1000 * shear_tot(j), "0.0") & "    ", MF1, System.Drawing.Brushes.Black, CInt(h), currentY)
                Next i
                currentY += texthigh

                num = UBound(.StressFactorsWeb, 1)
                For i = 1 To num
                    h = i * col_width
                    e.Graphics.DrawString(Format(.StressFactorsWeb(i, 2) * 1000 * shear_tot(j), "0.0"), MF1, System.Drawing.Brushes.Black, CInt(h), currentY)
                Next i
                currentY += texthigh

                num = UBound(.StressFactorsInnerFlange, 1)
                For i = 1 To num
                    h = i * col_width
                    e.Graphics.DrawString(Format(.StressFactorsInnerFlange(i, 2) * 1000 * shear_tot(j), "0.0") & "    ", MF1, System.Drawing.Brushes.Black, CInt(h), currentY)
                Next i
                currentY += texthigh

                ' The page break is tested only after a full four-line block, so a block can run
                ' past the 90% line by up to four lines. The next page then resumes at j + 1.
                If currentY >= 0.9 * e.MarginBounds.Bottom Then
                    e.HasMorePages = True
                    count = j + 1
                    MF1.Dispose()
                    MF2.Dispose()
                    Exit Sub
                End If
            Next j

            ' Reaching here means every angle was printed. The next job resets its start because
            ' page 1 sets n back to 0.
            e.HasMorePages = False
        End With
        MF1.Dispose()
        MF2.Dispose()

    End Sub

End Module
