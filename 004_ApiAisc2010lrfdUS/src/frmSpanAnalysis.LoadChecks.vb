Option Strict Off
Option Explicit On

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'These are set using the main form that is sending us this data. Units = "US" or "SI"

    Private Sub LoadGridFromCollection_nu(ByVal cLoads As Collection, ByVal dgv As DataGridView)
        Dim i As Short
        Dim oBeamLoad As cBeamLoad

        'gridBeam
        Try
            dgv.Rows.Clear()
        Catch ex As Exception
            Exit Sub
        End Try

        i = 0
        For Each oBeamLoad In cLoads
            Select Case oBeamLoad.Key
                Case 1, 2 'point, moment
                    ' Column order is description, point value, w1, w2, a, b, which are the same
                    ' indices LoadCollectionFromGrid reads back. Unused cells get a space.
                    dgv.Rows.Insert(i, oBeamLoad.Description, oBeamLoad.PointValue, " ", " ", oBeamLoad.Dist_a, " ")
                Case 3 'UDL
                    dgv.Rows.Insert(i, oBeamLoad.Description, " ", oBeamLoad.UDL1, " ", oBeamLoad.Dist_a, oBeamLoad.Dist_b)
                Case 4 'udl-trap
                    dgv.Rows.Insert(i, oBeamLoad.Description, " ", oBeamLoad.UDL1, oBeamLoad.UDL2, oBeamLoad.Dist_a, oBeamLoad.Dist_b)
            End Select
            i = i + 1
        Next

    End Sub

    Private Sub LoadCollectionFromGrid(ByRef dgv As DataGridView, ByRef cLoads As Collection, ByVal spanL As Double, ByVal spannumber As Short)
        'Checks are not performed here other than blank rows are removed
        Dim temp_Beams As New Collection
        Dim chk As Boolean = False
        Dim i As Short
        Dim j As Short
        Dim oBeamLoad As cBeamLoad

        Call Me.DisplayError(lblError, "CLEAR")

        With dgv
            For j = 0 To dgv.RowCount - 1
                'get the value from the textboxes 
                oBeamLoad = New cBeamLoad
                oBeamLoad.Index = j + 1
                ' Every row needs a value in column 0, because a Nothing there throws on ToString.
                oBeamLoad.Description = dgv.Rows(j).Cells(0).Value.ToString

                'set the number ie loadkey. The Select Case will set values for loads
                Select Case oBeamLoad.Description
                    ' The match is exact and case-sensitive. Any other text leaves Key as
                    ' cBeamLoad set it.
                    Case "point" : oBeamLoad.Key = 1
                    Case "moment" : oBeamLoad.Key = 2
                    Case "UDL" : oBeamLoad.Key = 3
                    Case "trapz." : oBeamLoad.Key = 4
                End Select


                i = 1
                ' Val reads the leading number and gives 0 for blank or text, e.g. "12.5 kips"
                ' gives 12.5. A blank point value then fails the zero-load check.
                oBeamLoad.PointValue = Val(DGV_GetCellContents(dgv, j, i))
                i = 2
                oBeamLoad.UDL1 = Val(DGV_GetCellContents(dgv, j, i))
                i = 3
                oBeamLoad.UDL2 = Val(DGV_GetCellContents(dgv, j, i))
                i = 4
                oBeamLoad.Dist_a = Val(DGV_GetCellContents(dgv, j, i))
                i = 5
                oBeamLoad.Dist_b = Val(DGV_GetCellContents(dgv, j, i))

                temp_Beams.Add(oBeamLoad)
            Next
        End With

        Call CheckLoads(temp_Beams, spanL, spannumber, chk)
        ' On any error cLoads is not reassigned, so the caller keeps the collection it passed in.
        If chk = False Then
            'cLoads contains the loads for the current span location
            cLoads = New Collection
            'populate this collection. chk true (there is an error) will exit the module leaving cloads empty
            For Each oBeamLoad In temp_Beams
                ' Index is the grid row + 1, which is unique within one call, so the string key
                ' never collides.
                cLoads.Add(oBeamLoad, CStr(oBeamLoad.Index))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Every check runs with no early exit. Each DisplayError overwrites the label, so only the
    ''' last message found is visible. HaveError is only ever set True, so the caller must start it
    ''' False.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Collection, ByVal spanL As Double, ByVal span_i As Short, ByRef HaveError As Boolean)
        Dim msg As String
        Dim oBeamLoad As cBeamLoad
        Dim j As Short

        '(in SI, meters, kN/m);(in US, inches, lb/in, lb/ft converted to lb/in)
        For Each oBeamLoad In col
            j = oBeamLoad.Index
            Select Case oBeamLoad.Key
                Case 1, 2
                    'point, moment
                    If oBeamLoad.Dist_a < 0 Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance a < zero"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    If oBeamLoad.Dist_a > spanL Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance a > span"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    If oBeamLoad.PointValue = 0 Then
                        msg = "Span " & span_i & " Row " & j & " load value = zero"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                ' Any key other than 1 or 2, including one left by an unrecognised description,
                ' gets the distributed-load checks.
                Case Else
                    If oBeamLoad.Dist_a < 0 Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance a < zero"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    If oBeamLoad.Dist_a > spanL Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance a > span"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    If oBeamLoad.Dist_b < 0 Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance b < zero"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    If oBeamLoad.Dist_b > spanL Then
                        'input Format
                        msg = "Span " & span_i & " Row " & j & " distance b > span"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    ' Here a = b passes as a zero-length load, while check_load_data rejects a >=
                    ' b.
                    If oBeamLoad.Dist_a > oBeamLoad.Dist_b Then
                        msg = "Span " & span_i & " Row " & j & " distance a > distance b"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
                    ' A trapezoid with one end at zero passes; only both ends zero is an error.
                    ' For a UDL the blank w2 column reads as 0, so only UDL1 counts.
                    If oBeamLoad.UDL1 = 0 And oBeamLoad.UDL2 = 0 Then
                        msg = "Span " & span_i & " Row " & j & " load value = zero"
                        Call DisplayError(lblError, msg)
                        HaveError = True
                    End If
            End Select

        Next
    End Sub

    Private Sub CheckSupports(ByRef HaveError As Boolean)
        ' Only one- and two-span beams are checked, so with more spans no end condition is
        ' rejected here. Matching of "free" and "slide" is case-sensitive.
        Select Case mNumbSpans
            Case 1, 2
                If mEC_start = "free" And mEC_end = "free" Then 'set at loading
                    'An unsupported condition - need to make change
                    Call DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf (mEC_start = "free" Or mEC_end = "free") And _
                    (mEC_start = "slide" Or mEC_end = "slide") Then 'set at loading
                    'An unsupported condition - need to make change
                    Call DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf mEC_start = "slide" And mEC_end = "slide" Then 'set at loading
                    'An unsupported condition - need to make change
                    Call DisplayError(lblError, "Structure not supported")
                    HaveError = True
                End If
        End Select

    End Sub

    Private Sub WriteLoadToDGV(ByVal dgv As DataGridView, ByVal key As Short, ByVal description As String, ByVal w1 As Double, ByVal w2 As Double, ByVal dist_a As Double, ByVal dist_b As Double)
        'Write the loads for specific case (ie span or cantilever) and beam reaction is
        'for the current span. The cumulative reaction at a support is determined elsewhere
        Dim r As Integer 'rows
        ' Using Rows.Count makes each call append after the existing rows.
        r = dgv.Rows.Count

        Select Case key
            Case 1, 2 ' 1. point; 2. moment
                dgv.Rows.Insert(r, description, w1, " ", " ", dist_a, " ")
            Case 3 'UDL
                dgv.Rows.Insert(r, description, " ", w1, " ", dist_a, dist_b)
            Case 4 'udl-trap
                dgv.Rows.Insert(r, description, " ", w1, w2, dist_a, dist_b)
        End Select

    End Sub

    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        With lbl
            ' The comparison ignores case, so any text spelled clear hides the label instead of
            ' showing it.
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

    Private Sub check_load_data(ByVal span As Double, ByVal Loadkey As Short, ByVal Load_w1 As Double, ByVal Load_w2 As Double, ByVal Dist_l1 As Double, ByVal Dist_l2 As Double, ByRef HaveError As Boolean, ByVal SpanNumb As Short)
        'check that data is entered for loads
        'kills everything if trouble found
        If span <= 0 Then
            Call DisplayError(lblError, "Span " & SpanNumb & " " + "<= 0")
            HaveError = True
        Else
            Select Case Loadkey
                Case 1, 2
                    'point = 1, moment = 2
                    If Dist_l1 > span Then
                        Call DisplayError(lblError, "distance a > span")
                        HaveError = True
                        Exit Sub
                    End If
                    If Load_w1 = 0 Then
                        Call DisplayError(lblError, "no load entered")
                        HaveError = True
                    End If
                Case 3, 4
                    ' UDL = 3, trapezoid  = 4
                    If Dist_l1 > span Then
                        Call DisplayError(lblError, "distance a > span")
                        HaveError = True
                        Exit Sub
                    End If
                    If Dist_l2 > span Then
                        Call DisplayError(lblError, "distance b > span")
                        HaveError = True
                        Exit Sub
                    End If
                    If Dist_l1 >= Dist_l2 Then
                        Call DisplayError(lblError, "distance a >= distance b")
                        HaveError = True
                        Exit Sub
                    End If
                    If Load_w1 = 0 And Load_w2 = 0 Then
                        Call DisplayError(lblError, "no loads entered")
                        HaveError = True
                    End If
                Case Else
                    'case not selected has loadkey=0
                    Call DisplayError(lblError, "load case (icon) not selected")
                    HaveError = True
            End Select
        End If
    End Sub

    Private Sub SetSections()
        'an alternative to (bb10-13: did not work when first called)
        mBeamSection = New cSectionProperties

        ' mBeamSection is replaced before the lookup. If the lookup throws, for example with no
        ' item selected, the field holds a new cSectionProperties rather than the previous
        ' section.
        Try
            'set section data
            mBeamSection = modSectionPropertiesData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Function DrawBendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        'modified 6-4-13
        'Draws the bending moment diagrams with curve and values shown.
        'This should replace DrawBendingMomentDiagramUSandSI
        '   1. Value shown is for the support value and distance value
        'Scale would help

        Dim oBeam As cBeam
        Dim brushBlack As SolidBrush
        Dim bmp As Bitmap

        bmp = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gBMP As Graphics = Graphics.FromImage(bmp)

        gBMP.Clear(Color.White)
        gBMP.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gBMP.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim i As Short
        Dim maxBM As Double
        Dim pb_Structure As New Pen(Color.Black, 0)
        Dim pen2 As New Pen(Color.Blue, 2)  ' Set up the pen.
        Dim PenBlack_bm As New Pen(Color.Black, 0)  ' Set up the pen.
        Dim PenBlack_Supports As New Pen(Color.Black, 3)  ' Set up the pen.
        Dim PenRed As New Pen(Color.Red, 1)

        'font
        Dim myFont As New Font("Arial", 8, FontStyle.Regular)

        Dim rectText As RectangleF

        'brushes
        'gMomentDiagram
        Dim BrushRed As SolidBrush = New SolidBrush(Color.Red)
        Dim brushSupports As SolidBrush 'for supports
        brushBlack = New SolidBrush(Color.Black)
        Dim fillBrush As New SolidBrush(Color.Gray)
        brushSupports = New SolidBrush(Color.Gray)

        Dim Pts(2) As PointF

        ' Pixels per unit length along the beam, so the last node maps to the right edge. Example:
        ' wid 600 and a last node at x 30 give 20 px per unit.
        Dim skalex As Double = wid / mNodesX(mNodesX.Length - 1)

        'move the zero
        gBMP.TranslateTransform(0, hgt / 2)

        ' use bending moment to find skaley
        maxBM = Math.Abs(mBM_plot(1))

        ' Stored moments are negated for display, so the displayed +M is -mBM_plot. Both extremes
        ' start from node 1 and are widened by the loop below.
        mBM_pos_max = -mBM_plot(1) 'focus on plot as found in beam analysis - use for writing maxM to label
        mBM_neg_max = -mBM_plot(1) 'focus on plot as found in beam analysis - use for writing maxM to label

        For i = 1 To mNumbNodesTotal
            'does plot violate inside span
            If (Math.Abs(mBM_plot(i)) > maxBM) Then maxBM = Math.Abs(mBM_plot(i)) 'max +M or -M
            If -mBM_plot(i) < mBM_neg_max Then mBM_neg_max = -mBM_plot(i) 'get min pos value 
            If -mBM_plot(i) > mBM_pos_max Then mBM_pos_max = -mBM_plot(i) 'get max pos value 
        Next

        ' A beam with only negative displayed moments reports +ve M as 0.
        If mBM_pos_max < 0 Then mBM_pos_max = 0 'don't show maxM if negative

        'set the max M values
        lblMaxM1.Text = "-ve M = " & mBM_neg_max.ToString("0.00")
        lblMaxM2.Text = "+ve M = " & mBM_pos_max.ToString("0.00")

        'thick line for the beam
        gBMP.DrawLine(pb_Structure, 0, 0, wid, 0)

        'draw bending moment
        Dim scaleBM As Double
        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single
        ' When every moment lies within zero_limit, the curve is skipped and scaleBM stays 0. The
        ' support and span values below are then drawn on the axis, with support values 8 px above
        ' it. This also avoids dividing by a zero maxBM.
        If maxBM < (-zero_limit) Or _
            maxBM > (zero_limit) Then

            '0.35 ratio margin above x-axis
            scaleBM = 0.35 * (hgt) / maxBM 'gets us the ordinate scale (vertical)
            'Need startx, starty, endx, endy
            x1 = 0
            y1 = 0
            x2 = 0
            ' y = -M * scale, with GDI y pointing down, puts the displayed +M below the axis. The
            ' first segment rises vertically at x = 0 from the axis to node 1.
            y2 = -mBM_plot(1) * scaleBM    '+M below x-axis; -M above x-axis
            gBMP.DrawLine(pen2, x1, y1, x2, y2)
            For i = 1 To mBM_plot.Length - 1
                x1 = x2
                y1 = y2
                x2 = mNodesX(i) * skalex '10-11 no abs added
                y2 = -mBM_plot(i) * scaleBM
                gBMP.DrawLine(pen2, x1, y1, x2, y2)
            Next
            'final moment line
            x1 = x2
            y1 = y2
            ' The For loop leaves i one past the last index, so i - 1 is the last node. This
            ' segment closes the curve back to the axis there.
            x2 = mNodesX(i - 1) * skalex
            y2 = 0
            gBMP.DrawLine(pen2, x1, y1, x2, y2)
            ' *** NOTE *** NOTE *** NOTE - use plot values
        End If

        'write +g to BM and other negative curvature at end supports
        For i = 1 To mSupportsNode.GetUpperBound(0)
            x1 = mNodesX(mSupportsNode(i)) * skalex
            y1 = -mBM_plot(mSupportsNode(i)) * scaleBM - 8
            ' The rightmost support lands on wid, so its value is right-aligned by its measured
            ' width to stay inside the bitmap.
            If x1 = wid Then
                ' The value is rounded to one decimal as text, converted back and negated.
                ' Example: a stored 12.34 shows as -12.3.
                Dim sizeText As SizeF = gBMP.MeasureString(-CDbl(mBM_plot(mSupportsNode(i)).ToString("0.0")), myFont)
                Dim twidth As Single = sizeText.Width
                gBMP.DrawString(-CDbl(mBM_plot(mSupportsNode(i)).ToString("0.0")), myFont, Brushes.Black, x1 - twidth, y1)
            Else
                gBMP.DrawString("   " & -CDbl(mBM_plot(mSupportsNode(i)).ToString("0.0")), myFont, Brushes.Black, x1, y1)
            End If
        Next

        'write -M at intermediate points including supports at INTERCEPT with analysis
        For i = 1 To mNumbSpans
            ' mcBeams is a 1-based Collection with one cBeam per span.
            oBeam = mcBeams(i)
            x1 = mNodesX(oBeam.BM_span_i) * skalex
            y1 = -mBM_plot(oBeam.BM_span_i) * scaleBM
            gBMP.DrawString(-CDbl(oBeam.BM_span.ToString("0.0")), myFont, Brushes.Black, x1, y1)
        Next

        'draw supports reaction symbol
        For i = 1 To mSupportsNode.Length - 1

            If i = mSupportsNode.Length - 1 Then
                Pts(0).X = mNodesX(mSupportsNode(i)) * skalex
            Else
                Pts(0).X = mNodesX(mSupportsNode(i)) * skalex
            End If

            ' The support symbol is a filled triangle with its apex on the axis, 10 px wide and 5
            ' px deep.
            Pts(0).Y = 0
            Pts(1).X = Pts(0).X + 5
            Pts(1).Y = 5
            Pts(2).X = Pts(0).X - 5
            Pts(2).Y = Pts(1).Y

            gBMP.FillPolygon(brushBlack, Pts)
        Next

        ' This draws on the same translated Graphics, so the deflected shape shares the beam axis
        ' and the x scale.
        If blnDrawDeflectedShape = True Then
            Call DrawDeflectedShape(wid, hgt, skalex, gBMP)
        End If

        pb_Structure.Dispose()
        pen2.Dispose()
        PenBlack_bm.Dispose()
        PenBlack_Supports.Dispose()
        PenRed.Dispose()
        myFont.Dispose()
        BrushRed.Dispose()
        brushBlack.Dispose()
        fillBrush.Dispose()
        brushSupports.Dispose()
        gBMP.Dispose()

        DrawBendingMomentBMP = bmp
    End Function

    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As System.Drawing.Graphics)
        Dim scaleD As Single
        Dim m As Integer
        Dim pb_Structure As New Pen(Color.Black, 0)
        Dim pen2 As New Pen(Color.DarkRed, 2)  ' Set up the pen.
        mDy_max = Math.Abs(mDy(1))
        For m = 1 To mNumbNodesTotal
            If Math.Abs(mDy(m)) > mDy_max Then mDy_max = Math.Abs(mDy(m))
        Next

        ' Only the label text is scaled; mDy_max stays in analysis units for the plot scale.
        ' Example in SI: 0.0125 shows as 12.500.
        If mUnits = "SI" Then
            lblDeflectionMax.Text = Format(mDy_max * 1000, "#0.000")
        Else
            lblDeflectionMax.Text = Format(mDy_max * 12, "#0.000")
        End If

        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single


        Try
            ' Peak deflection is drawn a quarter of the height from the axis, inside the 35% used
            ' for moments. Example: hgt 400 gives 100 px.
            scaleD = 0.25 * hgt / mDy_max

            ' Step 3 draws node m to m+1 and then skips two nodes, so the shape appears as short
            ' dashes: 1-2, 4-5, 7-8 and so on.
            For m = 1 To mNumbNodesTotal - 1 Step 3
                x1 = mNodesX(m) * skalex
                y1 = -mDy(m) * scaleD
                x2 = mNodesX(m + 1) * skalex
                y2 = -mDy(m + 1) * scaleD
                g.DrawLine(pen2, x1, y1, x2, y2)

            Next

        Catch
        End Try

    End Sub

End Class
