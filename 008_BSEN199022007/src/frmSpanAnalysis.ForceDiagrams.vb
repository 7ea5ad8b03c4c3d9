' Validates beam load rows, checks end-support combinations, and draws bending moment, shear force
' and deflection diagrams into bitmaps. Grid rows are read column by column into cBeamLoad objects
' and checked by CheckLoads. They replace the caller's collection only when every row passes.
' WriteLoadToDGV writes rows back in the same six-column layout. Every check reports through
' DisplayError on lblError, so a later message replaces an earlier one. The drawing functions read
' form-level result arrays (node positions, moments, shears, deflections, support nodes) that must
' already be filled, scale the whole beam length to the bitmap width, and put the beam axis at
' mid-height.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region " WINDOWS FORM DESIGNER CODE "



#End Region

    ''' <summary>
    ''' Reads every grid row into a temporary collection first. The caller's cLoads (passed ByRef)
    ''' is replaced by a fresh collection, keyed by each row's Index string, only when CheckLoads
    ''' reports no error. On error cLoads is left as it was, and lblError shows the last problem
    ''' found.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef dgv As DataGridView, ByRef cLoads As Collection, spanL As Double, spannumber As Short)
        ' load data from the dgv to a class object and then to a collection
        ' check the validity of the data
        Dim cLoads_temp As New Collection
        Dim cLoad As cBeamLoad
        Dim iRow, iCol As Short
        Dim HaveError As Boolean = False
        ' Hides any earlier error so that only problems from this pass are shown.
        DisplayError(lblError, "CLEAR")
        With dgv
            For iRow = 0 To dgv.RowCount - 1
                cLoad = New cBeamLoad
                ' Index is the 1-based row number; it becomes both the collection key and the row
                ' number in error messages.
                cLoad.Index = iRow + 1
                '    iCol = 0 load item
                cLoad.Description = dgv.Rows(iRow).Cells(0).Value.ToString
                ' The column 0 text picks the load type: keys 1 and 2 act at a single distance a,
                ' while 3 and 4 run from a to b. Text matching none of the four leaves Key as
                ' cBeamLoad sets it.
                Select Case cLoad.Description
                    Case "point"
                        cLoad.Key = 1
                    Case "moment"
                        cLoad.Key = 2
                    Case "UDL"
                        cLoad.Key = 3
                    Case "trapz."
                        cLoad.Key = 4
                End Select
                '    iCol = 1 w_point
                iCol = 1
                ' Val yields 0 for text with no leading number, so blank or placeholder cells read
                ' as zero instead of failing.
                cLoad.PointValue = Val(DGV_GetCellContents(dgv, iRow, iCol))
                '    iCol = 2 w_udl1
                iCol = 2
                cLoad.UDL1 = Val(DGV_GetCellContents(dgv, iRow, iCol))
                '    iCol = 3 w_udl2
                iCol = 3
                cLoad.UDL2 = Val(DGV_GetCellContents(dgv, iRow, iCol))
                '    iCol = 4 Dist_a
                iCol = 4
                cLoad.Dist_a = Val(DGV_GetCellContents(dgv, iRow, iCol))
                '    iCol = 5 Dist_b
                iCol = 5
                cLoad.Dist_b = Val(DGV_GetCellContents(dgv, iRow, iCol))
                cLoads_temp.Add(cLoad)
            Next
        End With
        ' HaveError starts False here and is only ever set True by CheckLoads, so after the call
        ' it means at least one row failed.
        CheckLoads(cLoads_temp, spanL, spannumber, HaveError)
        If Not HaveError Then
            cLoads = New Collection
            For Each cLoad In cLoads_temp
                ' Keying by CStr(Index) lets a load be looked up by its row number; keys are
                ' unique because they come from the row counter.
                cLoads.Add(cLoad, CStr(cLoad.Index))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks each load against the span length and reports every failing condition, not just the
    ''' first. Each DisplayError call overwrites lblError, so only the last message stays visible.
    ''' HaveError is never reset to False, so the caller must pass it in as False.
    ''' </summary>
    Private Sub CheckLoads(col As Collection, spanL As Double, span_i As Short, ByRef HaveError As Boolean)
        Dim cLoad As cBeamLoad
        Dim Load_i As Short
        For Each cLoad In col
            ' Index is already 1-based, so the row number reported here is Index.
            Load_i = cLoad.Index
            Select Case cLoad.Key
                ' Keys 1 and 2 use only Dist_a and PointValue, and a must lie in 0 to spanL
                ' inclusive, so a load exactly at either support is accepted.
                Case 1, 2
                    ' point load or moment
                    If cLoad.Dist_a < 0 Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance a < zero")
                        HaveError = True
                    End If
                    If cLoad.Dist_a > spanL Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance a > span")
                        HaveError = True
                    End If
                    If cLoad.PointValue = 0 Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " load value = zero")
                        HaveError = True
                    End If
                ' Every other key, including 3 and 4, is checked as a distributed load between a
                ' and b.
                Case Else
                    If cLoad.Dist_a < 0 Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance a < zero")
                        HaveError = True
                    End If
                    If cLoad.Dist_a > spanL Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance a > span")
                        HaveError = True
                    End If
                    If cLoad.Dist_b < 0 Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance b < zero")
                        HaveError = True
                    End If
                    If cLoad.Dist_b > spanL Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance b > span")
                        HaveError = True
                    End If
                    ' a equal to b passes here, unlike check_load_data, which rejects a >= b; for
                    ' example a = 2, b = 2 raises no error in this method.
                    If cLoad.Dist_a > cLoad.Dist_b Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " distance a > distance b")
                        HaveError = True
                    End If
                    ' Only both intensities being zero is an error, so a trapezoid rising from 0
                    ' to a nonzero value is accepted.
                    If cLoad.UDL1 = 0 And cLoad.UDL2 = 0 Then
                        DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(Load_i) & " load value = zero")
                        HaveError = True
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' For one or two spans, rejects end-condition pairs that leave the structure unsupported:
    ''' free-free, free with slide in either order, and slide-slide. With three or more spans no
    ''' combination is checked here.
    ''' </summary>
    Private Sub CheckSupports(ByRef HaveError As Boolean)
        ' check support is formed and there is no conflict
        Select Case mNumbSpans
            ' Example: start = "slide", end = "free" fails the first test, matches the second (one
            ' end free and one end slide) and is rejected; any start other than free or slide with
            ' end = "free" matches none and passes.
            Case 1, 2
                ' check release conditions free free
                If mEC_start = "free" And mEC_end = "free" Then
                    ' error structure not supported
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                    ' check release conditions free slide
                ElseIf (mEC_start = "free" Or mEC_end = "free") And (mEC_start = "slide" Or mEC_end = "slide") Then
                    ' error structure not supported
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                    ' check release conditions slide slide
                ElseIf mEC_start = "slide" And mEC_end = "slide" Then
                    ' error structure not supported
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Appends one load as a new last row in the column order LoadCollectionFromGrid reads: type,
    ''' point value, UDL1, UDL2, a, b. Unused cells get a single space, which reads back as 0. Keys
    ''' outside 1 to 4 add no row.
    ''' </summary>
    Private Sub WriteLoadToDGV(dgv As DataGridView, key As Short, description As String, w1 As Double, w2 As Double, dist_a As Double, dist_b As Double)
        Dim tempRow As Integer

        tempRow = dgv.Rows.Count
        Select Case key
            Case 1, 2
                dgv.Rows.Insert(tempRow, description, w1, " ", " ", dist_a, " ")
            Case 3
                ' A UDL has one intensity, so only w1 is written and w2 is ignored.
                dgv.Rows.Insert(tempRow, description, " ", w1, " ", dist_a, dist_b)
            Case 4
                dgv.Rows.Insert(tempRow, description, " ", w1, w2, dist_a, dist_b)
        End Select

    End Sub

    ''' <summary>
    ''' Passing "CLEAR" in any letter case hides the label. Any other text is shown white on red,
    ''' replacing the label's previous message.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                lbl.Visible = False
            Else
                lbl.BackColor = Color.Red
                lbl.ForeColor = Color.White
                lbl.Visible = True
                lbl.Text = txt
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same CLEAR rule as DisplayError but shown black on yellow; both write to whatever label is
    ''' passed, so a warning and an error on the same label replace each other.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                lbl.Visible = False
            Else
                lbl.BackColor = Color.Yellow
                lbl.ForeColor = Color.Black
                lbl.Visible = True
                lbl.Text = txt
            End If
        End With
    End Sub


    ''' <summary>
    ''' Validates one load's values and stops at the first failure, so at most one message is shown.
    ''' Its rules differ from CheckLoads: negative distances are not checked, a must be strictly
    ''' less than b, and any key outside 1 to 4 is reported as no load type selected. Like
    ''' CheckLoads, it only ever sets HaveError to True.
    ''' </summary>
    Private Sub check_load_data(span As Double, Loadkey As Short, Load_w1 As Double, Load_w2 As Double, Dist_l1 As Double, Dist_l2 As Double, ByRef HaveError As Boolean, SpanNumb As Short)
        ' checks the validity of the span data
        If span <= 0 Then
            ' A zero or negative span is checked first because every distance test below compares
            ' against it.
            DisplayError(lblError, "Span " & CStr(SpanNumb) & " <= 0")
            HaveError = True
            Exit Sub
        End If
        Select Case Loadkey
            Case 1, 2
                ' point or moment
                If Dist_l1 > span Then
                    DisplayError(lblError, "distance a > span")
                    HaveError = True
                    Exit Sub
                End If
                If Load_w1 = 0 Then
                    DisplayError(lblError, "no load entered")
                    HaveError = True
                    Exit Sub
                End If
            Case 3, 4
                ' if uniformly distributed load or trapezoidal load
                If Dist_l1 > span Then
                    DisplayError(lblError, "distance a > span")
                    HaveError = True
                    Exit Sub
                End If
                If Dist_l2 > span Then
                    DisplayError(lblError, "distance b > span")
                    HaveError = True
                    Exit Sub
                End If
                ' Example: a = 3, b = 3 is rejected here, although CheckLoads accepts it.
                If Dist_l1 >= Dist_l2 Then
                    DisplayError(lblError, "distance a >= distance b")
                    HaveError = True
                    Exit Sub
                End If
                If Load_w1 = 0 And Load_w2 = 0 Then
                    DisplayError(lblError, "no loads entered")
                    HaveError = True
                    Exit Sub
                End If
            Case Else
                ' error no case select
                DisplayError(lblError, "load case (icon) not selected")
                HaveError = True
                Exit Sub
        End Select
    End Sub


    ''' <summary>
    ''' Starts mBeamSection as a new cSectionProperties. The assignment inside the Try happens only
    ''' if the lookup returns. So when no combo item is selected or SectionByID throws, the
    ''' exception text is shown and the fresh object stays in place of the previous section.
    ''' </summary>
    Private Sub SetSections()
        mBeamSection = New cSectionProperties   ' section properties for start of span
        Try
            mBeamSection = mSectData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

    End Sub



    ''' <summary>
    ''' Renders the bending moment diagram into a new bitmap the caller owns. Moments are negated so
    ''' positive values plot upward. When the largest magnitude is within zero_limit, no curve is
    ''' drawn and the labels sit at the axis. As a side effect it sets mBM_pos_max and mBM_neg_max
    ''' and their labels.
    ''' </summary>
    Private Function DrawBendingMomentBMP(wid As Single, hgt As Single, ByRef zero_limit As Double, Optional blnDrawDeflectedShape As Boolean = False) As Bitmap
        Dim Image1 As New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim DrawObject As Graphics = Graphics.FromImage(Image1)
        DrawObject.Clear(Color.White)
        DrawObject.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        DrawObject.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        DrawObject.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim penBlack As New Pen(Color.Black, 0)
        Dim penBlue As New Pen(Color.Blue, 2)
        Dim penRed As New Pen(Color.Black, 0)
        Dim penThickBlack As New Pen(Color.Black, 3)
        Dim penMarker As New Pen(Color.Red, 1)
        Dim font As New Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Color.Red)
        Dim brushBlack As New SolidBrush(Color.Black)
        Dim brushDarkGrey As New SolidBrush(Color.Gray)
        Dim brushLighGrey As New SolidBrush(Color.Gray)
        Dim NodeIndex1 As Short
        Dim bmaxy As Double
        Dim skaley As Double = 0   'separate X and Y scales in case the user sets a custom size for x and Y
        Dim skalex As Double
        Dim y1 As Single
        Dim x1 As Single
        Dim y2 As Single
        Dim x2 As Single

        Dim triangle(2) As PointF

        'calculate X scale from length of beam and width of paint area (i.e. the total length is always set to paint area
        skalex = wid / mNodesX(mNodesX.Length - 1)
        'move the beam line down to half the height of the paint area
        DrawObject.TranslateTransform(0, hgt / 2)
        'find biggest bending moment
        bmaxy = Math.Abs(mBM_plot(1))
        ' The maxima are taken of the negated moment, matching the plotted sign; for example
        ' values -4 and 6 give mBM_pos_max = 4 and mBM_neg_max = -6, and mBM_pos_max is then
        ' clamped to at least 0.
        mBM_pos_max = -mBM_plot(1)
        mBM_neg_max = -mBM_plot(1)
        For NodeIndex1 = 1 To mNumbNodesTotal
            If Math.Abs(mBM_plot(NodeIndex1)) > bmaxy Then bmaxy = Math.Abs(mBM_plot(NodeIndex1))
            If -mBM_plot(NodeIndex1) < mBM_neg_max Then mBM_neg_max = -mBM_plot(NodeIndex1)
            If -mBM_plot(NodeIndex1) > mBM_pos_max Then mBM_pos_max = -mBM_plot(NodeIndex1)
        Next
        If mBM_pos_max < 0 Then mBM_pos_max = 0
        lblMaxM1.Text = "-ve M = " & mBM_neg_max.ToString("0.00")
        lblMaxM2.Text = "+ve M = " & mBM_pos_max.ToString("0.00")
        'draw span end to end line
        DrawObject.DrawLine(penBlack, 0, 0, wid, 0)
        'draw bending moment line
        If bmaxy < -zero_limit Or bmaxy > zero_limit Then
            ' The peak moment is drawn at 35% of the height from the axis, inside the half-height
            ' available; for example hgt = 200, bmaxy = 50 gives skaley = 1.4, so 50 is drawn 70
            ' px from the axis.
            skaley = 0.35 * hgt / bmaxy     'if max bm is positive, max y is negative(-) upwards
            ' Despite their names, y1 and y2 hold horizontal pixel positions and x1 and x2
            ' vertical ones, matching DrawLine's (x, y) order. The first segment rises from the
            ' axis at the left end to the first moment value.
            y1 = 0
            x1 = 0
            y2 = 0
            x2 = -mBM_plot(1) * skaley

            DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
            ' Walks every element up to the array's upper bound. After the loop NodeIndex1 is one
            ' past it, hence NodeIndex1 - 1 below for the last node, where the curve is closed
            ' back down to the axis.
            For NodeIndex1 = 1 To mBM_plot.Length - 1
                y1 = y2
                x1 = x2
                y2 = mNodesX(NodeIndex1) * skalex   'This takes each node position and reduces Y scale to custom scale
                x2 = -mBM_plot(NodeIndex1) * skaley
                DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
            Next
            y1 = y2
            x1 = x2
            y2 = mNodesX(NodeIndex1 - 1) * skalex
            x2 = 0
            DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
        End If
        'draw node values at internal nodes and supports
        For NodeIndex1 = 1 To mSupportsNode.GetUpperBound(0)
            ' Labels each support with its moment, 8 px above the plotted point; if skaley stayed
            ' 0 because all moments are within zero_limit, the labels sit 8 px above the axis.
            y2 = mNodesX(mSupportsNode(NodeIndex1)) * skalex
            x2 = -(mBM_plot(mSupportsNode(NodeIndex1)) * skaley + 8)
            ' A support exactly at the right edge has its label moved left by its own width so the
            ' text stays inside the bitmap; other labels get three leading spaces instead.
            If y2 = wid Then
                ' The value is rounded to one decimal as text, converted back to Double, negated
                ' and drawn through implicit conversion to String, so trailing zeros are dropped;
                ' for example -3.26 becomes "-3.3", then 3.3.
                Dim fw As Single = DrawObject.MeasureString(-CDbl(mBM_plot(mSupportsNode(NodeIndex1)).ToString("0.0")), font).Width
                DrawObject.DrawString(-CDbl(mBM_plot(mSupportsNode(NodeIndex1)).ToString("0.0")), font, Brushes.Black, y2 - fw, x2)
            Else
                DrawObject.DrawString("   " & -CDbl(mBM_plot(mSupportsNode(NodeIndex1)).ToString("0.0")), font, Brushes.Black, y2, x2)
            End If
        Next
        ' label beam ends
        Dim aBeam As cBeam
        ' For each span, prints aBeam.BM_span at node aBeam.BM_span_i. It is placed at the height
        ' of the plotted moment there and uses the same round-and-negate conversion.
        For NodeIndex1 = 1 To mNumbSpans
            aBeam = mcBeams(NodeIndex1)
            y2 = mNodesX(aBeam.BM_span_i) * skalex
            x2 = -mBM_plot(aBeam.BM_span_i) * skaley
            DrawObject.DrawString(-CDbl(aBeam.BM_span.ToString("0.0")), font, Brushes.Black, y2, x2)
        Next
        'draw the triangle supports
        For NodeIndex1 = 1 To mSupportsNode.Length - 1
            If NodeIndex1 = mSupportsNode.Length - 1 Then
                ' Each support gets a filled triangle with its apex on the axis at the support
                ' node and a 10 px wide base 5 px below.
                triangle(0).X = mNodesX(mSupportsNode(NodeIndex1)) * skalex  ' middle node (RHS)
            Else
                triangle(0).X = mNodesX(mSupportsNode(NodeIndex1)) * skalex   'middle node (LHS)
            End If
            triangle(0).Y = 0
            triangle(1).X = triangle(0).X + 5
            triangle(1).Y = 5
            triangle(2).X = triangle(0).X - 5
            triangle(2).Y = triangle(1).Y
            DrawObject.FillPolygon(brushBlack, triangle)
        Next
        'draw the deflected shape
        If blnDrawDeflectedShape Then
            ' Drawn on the same Graphics, so it shares the mid-height axis and the horizontal
            ' scale.
            DrawDeflectedShape(wid, hgt, skalex, DrawObject)
        End If
        ' Only the drawing objects are disposed; the returned bitmap is left for the caller to
        ' dispose.
        DrawObject.Dispose() : font.Dispose()
        penBlack.Dispose() : penBlue.Dispose() : penRed.Dispose() : penThickBlack.Dispose() : penMarker.Dispose()
        brushRed.Dispose() : brushBlack.Dispose() : brushDarkGrey.Dispose() : brushLighGrey.Dispose()
        Return Image1
    End Function


    ''' <summary>
    ''' Plots the deflected shape onto a Graphics already translated to mid-height. It uses the
    ''' caller's horizontal scale and its own vertical scale, so the largest deflection reaches a
    ''' quarter of the height. It also sets mDy_max and shows it in lblDeflectionMax.
    ''' </summary>
    Private Sub DrawDeflectedShape(wid As Single, hgt As Single, skalex As Single, ByVal g As Graphics)
        Dim penBlack As New Pen(Color.Black, 0)
        Dim penBlue As New Pen(Color.DarkRed, 2)
        Dim skaley As Single
        mDy_max = Math.Abs(mDy(1))
        Dim node_i As Integer
        ' The peak is taken over all nodes, 1 to mNumbNodesTotal.
        For node_i = 1 To mNumbNodesTotal
            If Math.Abs(mDy(node_i)) > mDy_max Then mDy_max = Math.Abs(mDy(node_i))
        Next
        If mUnits = "SI" Then
            ' Example: a peak of 0.0125 shows as 12.500 with SI units and 0.150 otherwise.
            lblDeflectionMax.Text = Format(mDy_max * 1000, "#0.000")        'mm
        Else
            lblDeflectionMax.Text = Format(mDy_max * 12, "#0.000")          'inches
        End If
        Try
            ' Example: hgt = 200 and a peak of 0.01 give skaley = 5000, so the peak is drawn 50 px
            ' from the axis.
            skaley = 0.25 * hgt / mDy_max
            ' Steps by 3 and draws only the segment from node_i to node_i + 1. So segments start
            ' at nodes 1, 4, 7 and so on, and the two segments between them are not drawn. The
            ' limit mNumbNodesTotal - 1 keeps node_i + 1 within the node count. Any exception is
            ' swallowed, leaving the segments drawn so far.
            For node_i = 1 To mNumbNodesTotal - 1 Step 3
                Dim xn, yn, xnwoStep3, ynwoStep3 As Single
                xn = mNodesX(node_i) * skalex
                yn = -mDy(node_i) * skaley
                xnwoStep3 = mNodesX(node_i + 1) * skalex
                ynwoStep3 = -mDy(node_i + 1) * skaley
                g.DrawLine(penBlue, xn, yn, xnwoStep3, ynwoStep3)
            Next
        Catch
        End Try
        penBlack.Dispose() : penBlue.Dispose()
    End Sub

    ''' <summary>
    ''' Renders the shear force diagram into a new bitmap the caller owns, on the same layout as the
    ''' moment diagram, with the peak scaled to 38% of the height. It sets mSF_max and lblMaxShear
    ''' and labels each span's start and end shear at the top or bottom edge.
    ''' </summary>
    Private Function DrawShearforceBMP(wid As Single, hgt As Single, ByRef zero_limit As Double) As Bitmap
        Dim Image1 As New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim DrawObject As Graphics = Graphics.FromImage(Image1)
        DrawObject.Clear(Color.White)
        DrawObject.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        DrawObject.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        DrawObject.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim penBlack As New Pen(Color.Black, 0)
        Dim penBlue As New Pen(Color.Blue, 2)
        Dim penRed As New Pen(Color.Black, 0)
        Dim penThickBlack As New Pen(Color.Black, 3)
        Dim penMarker As New Pen(Color.Red, 1)
        Dim font As New Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Color.Red)
        Dim brushBlack As New SolidBrush(Color.Black)
        Dim brushDarkGrey As New SolidBrush(Color.Gray)
        Dim brushLighGrey As New SolidBrush(Color.Gray)
        Dim NodeIndex1 As Short
        Dim shmaxy As Double
        Dim skaley As Double
        Dim skalex As Double  'separate X and Y scales in case the user sets a custom size for x and Y
        Dim y1 As Single
        Dim x1 As Single
        Dim y2 As Single
        Dim x2 As Single
        Dim aBeam As cBeam
        Dim scalingFactor As Short
        Dim labelHalfHeight As Single
        Dim labelhalfWidth As Single

        'calculate X scale from length of beam and width of paint area (i.e. the total length is always set to paint area
        skalex = wid / mNodesX(mNodesX.Length - 1)
        DrawObject.TranslateTransform(0, hgt / 2)
        'find biggest shear force
        mSF_max = Math.Abs(mSF_plot(1))
        For NodeIndex1 = 1 To mNumbNodesTotal
            If Math.Abs(mSF_plot(NodeIndex1)) > mSF_max Then mSF_max = Math.Abs(mSF_plot(NodeIndex1))
        Next
        lblMaxShear.Text = mSF_max.ToString("0.00")
        'draw span end to end line
        DrawObject.DrawLine(penBlack, 0, 0, wid, 0)
        'draw shear force line
        If mSF_max < -zero_limit Or mSF_max > zero_limit Then
            skaley = 0.38 * hgt / mSF_max   'reduce the actual output so drawn size is less that available size
            ' As in the moment diagram, y1 and y2 are horizontal positions and x1 and x2 vertical.
            y1 = 0
            x1 = 0
            y2 = 0
            x2 = -mSF_plot(1) * skaley
            DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
            For NodeIndex1 = 1 To mSF_plot.GetUpperBound(0)
                y1 = y2
                x1 = x2
                y2 = mNodesX(NodeIndex1) * skalex
                x2 = -mSF_plot(NodeIndex1) * skaley
                DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
            Next
            ' The closing drop to the axis is drawn 3 px left of the last node, which otherwise
            ' lies at x = wid, on the bitmap's right border.
            y1 = y2 - 3
            x1 = x2
            y2 = y1
            x2 = 0
            DrawObject.DrawLine(penBlue, y1, x1, y2, x2)
        End If
        ' This is the full height of a line of text, used to raise bottom-edge labels so they fit
        ' inside the bitmap.
        labelHalfHeight = DrawObject.MeasureString("XX", font).Height
        For NodeIndex1 = 1 To mNumbSpans
            aBeam = mcBeams(NodeIndex1)
            ' scalingFactor takes the opposite sign of the shear, with zero counted as 1. A
            ' negative factor (positive shear) puts the label at the top edge, -hgt/2. Otherwise
            ' the label goes at the bottom edge, hgt/2, raised by the text height. Example:
            ' StartShear = 12.5 gives factor -1 and a label at the top.
            If aBeam.StartShear = 0 Then
                scalingFactor = 1
            Else
                scalingFactor = Math.Round(-aBeam.StartShear / Math.Abs(aBeam.StartShear))
            End If
            y1 = mNodesX(aBeam.StartNode) * skalex
            If scalingFactor < 0 Then
                x1 = scalingFactor * 0.5 * hgt
            Else
                x1 = scalingFactor * 0.5 * hgt - labelHalfHeight
            End If
            labelhalfWidth = 0
            ' Start labels begin at the start node; the value is rounded, converted back and
            ' negated as in the moment labels.
            DrawObject.DrawString(-CDbl(aBeam.StartShear.ToString("0.0")), font, Brushes.Black, y1 - labelhalfWidth, x1)
            If aBeam.EndShear = 0 Then
                scalingFactor = 1
            Else
                scalingFactor = Math.Round(-aBeam.EndShear / Math.Abs(aBeam.EndShear))
            End If
            y1 = mNodesX(aBeam.EndNode) * skalex
            If scalingFactor < 0 Then
                x1 = scalingFactor * 0.5 * hgt
            Else
                x1 = scalingFactor * 0.5 * hgt - labelHalfHeight
            End If
            ' End labels are moved left by their measured width so they finish at the end node.
            labelhalfWidth = DrawObject.MeasureString(-CDbl(aBeam.EndShear.ToString("0.0")), font).Width
            DrawObject.DrawString(-CDbl(aBeam.EndShear.ToString("0.0")), font, Brushes.Black, y1 - labelhalfWidth, x1)
        Next
        DrawObject.Dispose() : font.Dispose()
        penBlack.Dispose() : penBlue.Dispose() : penRed.Dispose() : penThickBlack.Dispose() : penMarker.Dispose()
        brushRed.Dispose() : brushBlack.Dispose() : brushDarkGrey.Dispose() : brushLighGrey.Dispose()
        Return Image1
    End Function

End Class
