' Moves span loads between a DataGridView and a Collection of cBeamLoad objects, checks loads and
' end supports, shows messages in a label, and draws the bending moment diagram, optionally with
' the deflected shape, into a bitmap. Grid columns are description, point value, UDL1, UDL2,
' distance a and distance b, and unused cells hold " ". LoadCollectionFromGrid builds a temporary
' collection and runs CheckLoads on it, then replaces the caller's collection only when no error
' was found. The drawing routines read form-level result arrays (mBM_plot, mNodesX, mSupportsNode,
' mDy) that must already hold values. DrawBendingMomentBMP writes mBM_pos_max and mBM_neg_max, and
' DrawDeflectedShape writes mDy_max.
Imports CSA_S16_09.General1

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the collection in collection order, choosing the column layout from
    ''' Key. If clearing the rows throws, the sub returns without adding anything.
    ''' </summary>
    Private Sub LoadGridFromCollection_nu(ByVal cLoads As Collection, ByVal dgv As DataGridView)
        'this sub reloads all the data saved in the collection into the span grid display
        'clear grid
        Try
            dgv.Rows.Clear()
        Catch ex As Exception
            Exit Sub
        End Try
        'populate grid
        Dim i As Short
        i = 0
        ' i follows the load's position, so each row is inserted at the index matching its place
        ' in the collection.
        For Each ucl As cBeamLoad In cLoads
            Select Case ucl.Key
                Case 1, 2
                    'point loads, moments
                    dgv.Rows.Insert(i, ucl.Description, ucl.PointValue, " ", " ", ucl.Dist_a, " ")
                Case 3
                    'UDL - varying, constant
                    dgv.Rows.Insert(i, ucl.Description, " ", ucl.UDL1, " ", ucl.Dist_a, ucl.Dist_b)
                Case 4
                    'UDL - trapezoidal
                    dgv.Rows.Insert(i, ucl.Description, " ", ucl.UDL1, ucl.UDL2, ucl.Dist_a, ucl.Dist_b)
            End Select
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Reads every grid row into a new cBeamLoad. The description text sets Key ("point" 1,
    ''' "moment" 2, "UDL" 3, "trapz." 4), and any other text leaves Key at its default. cLoads is
    ''' ByRef and is replaced only when the checks pass, so on error the caller keeps its previous
    ''' loads.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef dgv As DataGridView, ByRef cLoads As Collection, ByVal spanL As Double, ByVal spannumber As Short)
        'this sub loads ALL the data in the datagridview to the beam object, for saving, checking and next step of processing
        'Save the data from the grid into the beam data structure - i.e. lblLoads collection
        Dim i As Short
        Dim M As cBeamLoad
        Dim cTemp As New Collection
        Dim HaveError As Boolean = False

        ' Hides any earlier message so a clean set of data leaves no stale error showing.
        DisplayError(lblError, "CLEAR")  'clear the error message

        With dgv
            For i = 0 To dgv.RowCount - 1

                M = New cBeamLoad
                ' Index is the 1-based row number. It becomes the collection key and the row
                ' number in error messages.
                M.Index = i + 1
                M.Description = dgv.Rows(i).Cells(0).Value.ToString()
                Select Case M.Description
                    Case "point"
                        M.Key = 1
                    Case "moment"
                        M.Key = 2
                    Case "UDL"
                        M.Key = 3
                    Case "trapz."
                        M.Key = 4
                End Select
                Dim col As Short = 1
                ' Val takes the leading number of the text, so a blank " " cell gives 0 and
                ' "12.5kN" gives 12.5.
                M.PointValue = Val(DGV_GetCellContents(dgv, CShort(i), col))
                col = 2
                M.UDL1 = Val(DGV_GetCellContents(dgv, CShort(i), col))
                col = 3
                M.UDL2 = Val(DGV_GetCellContents(dgv, CShort(i), col))
                col = 4
                M.Dist_a = Val(DGV_GetCellContents(dgv, CShort(i), col))
                col = 5
                M.Dist_b = Val(DGV_GetCellContents(dgv, CShort(i), col))
                ' Rows are gathered in a temporary collection so that rejected data never reaches
                ' cLoads.
                cTemp.Add(M)
            Next
        End With

        'check data
        CheckLoads(cTemp, spanL, spannumber, HaveError)
        If Not HaveError Then 'set the new values if there are no errors
            ' Each load is keyed by CStr(Index), for example "1" and "2". The row-based indices
            ' are distinct, so Add never meets a duplicate key.
            cLoads = New Collection
            For Each cbm As cBeamLoad In cTemp
                cLoads.Add(cbm, CStr(cbm.Index))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Runs every test on every load without stopping, so HaveError ends True if any test fails.
    ''' Each DisplayError call overwrites the label text, so only the last failing message stays
    ''' visible. HaveError is only ever set to True here, so the caller must pass it in as False.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Collection, ByVal spanL As Double, ByVal span_i As Short, ByRef HaveError As Boolean)
        'this sub only checks the loads in the collection
        Dim iRow As Short
        For Each bm As cBeamLoad In col
            ' Index is already i + 1 from LoadCollectionFromGrid, so it is the row number shown.
            iRow = bm.Index
            Select Case bm.Key
                Case 1, 2
                    'point, moment load
                    If bm.Dist_a < 0 Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance a < zero") : HaveError = True
                    If bm.Dist_a > spanL Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance a > span") : HaveError = True
                    If bm.PointValue = 0 Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " load value = zero") : HaveError = True

                ' Covers keys 3 and 4, and also any load whose description matched none of the
                ' four names.
                Case Else
                    'UDL uniform, varying, trapezoidal load
                    If bm.Dist_a < 0 Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance a < zero") : HaveError = True
                    If bm.Dist_a > spanL Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance a > span") : HaveError = True

                    If bm.Dist_b < 0 Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance b < zero") : HaveError = True
                    If bm.Dist_b > spanL Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance b > span") : HaveError = True

                    ' Equal a and b passes here, whereas check_load_data rejects a >= b.
                    If bm.Dist_a > bm.Dist_b Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " distance a > distance b") : HaveError = True

                    ' A load is rejected only when both intensities are zero. For example, UDL1 =
                    ' 0 with UDL2 = 5 passes.
                    If bm.UDL1 = 0 And bm.UDL2 = 0 Then DisplayError(lblError, "Span " & CStr(span_i) & " Row " & CStr(iRow) & " load value = zero") : HaveError = True
            End Select
        Next
    End Sub
    ''' <summary>
    ''' For one or two spans, reports an error whenever each end condition is either "free" or
    ''' "slide". For example, start "free" with end "slide" fails. Other span counts are not checked
    ''' here.
    ''' </summary>
    Private Sub CheckSupports(ByRef HaveError As Boolean)
        'this checks unstable support number
        Select Case mNumbSpans
            Case 1, 2   'this is currently single and two span beam
                If mEC_start = "free" And mEC_end = "free" Then
                    DisplayError(lblError, "Structure not supported") : HaveError = True
                ElseIf ((mEC_start = "free") Or (mEC_end = "free")) And ((mEC_start = "slide") Or (mEC_end = "slide")) Then
                    DisplayError(lblError, "Structure not supported") : HaveError = True
                ElseIf mEC_start = "slide" And mEC_end = "slide" Then
                    DisplayError(lblError, "Structure not supported") : HaveError = True
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Appends one row after the last one, using the same layout as LoadGridFromCollection_nu. w1
    ''' is the point value for keys 1 and 2 and the first intensity for keys 3 and 4, and w2 is
    ''' written only for key 4. Any other key adds no row.
    ''' </summary>
    Private Sub WriteLoadToDGV(ByVal dgv As DataGridView, ByVal key As Short, ByVal description As String, ByVal w1 As Double, ByVal w2 As Double, ByVal dist_a As Double, ByVal dist_b As Double)

        Dim row As Integer = dgv.Rows.Count

        Select Case key
            Case 1, 2
                'point loads, moments
                dgv.Rows.Insert(row, description, w1, " ", " ", dist_a, " ")
            Case 3
                'UDL - varying, constant
                dgv.Rows.Insert(row, description, " ", w1, " ", dist_a, dist_b)
            Case 4
                'UDL - trapezoidal
                dgv.Rows.Insert(row, description, " ", w1, w2, dist_a, dist_b)
        End Select
    End Sub

    ''' <summary>
    ''' "CLEAR" in any letter case hides the label. Any other text is shown in white on red and
    ''' replaces the previous message.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        'this sub displays messages to user when checking data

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
    ''' Works like DisplayError but shows the text in black on yellow. If it is given the same
    ''' label, it replaces any error shown there.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        'sub to display warning
        'this sub displays messages to user when checking data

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
    ''' Stops at the first failure, unlike CheckLoads, and checks span &lt;= 0 first because the
    ''' distance tests mean nothing without a positive span. Negative distances are not tested here,
    ''' and messages after the span test carry no span or row number. A key outside 1 to 4 is
    ''' reported as no load case selected.
    ''' </summary>
    Private Sub check_load_data(ByVal span As Double, ByVal Loadkey As Short, ByVal Load_w1 As Double, ByVal Load_w2 As Double, ByVal Dist_l1 As Double, ByVal Dist_l2 As Double, ByRef HaveError As Boolean, ByVal SpanNumb As Short)
        'this function carries out sense checks on the user data entry of loads on the selected span
        'checks carried out to all loads even if the load distance is greater than the span, therefore the load is outside the actual beam.

        'check span distance
        If span <= 0 Then
            DisplayError(lblError, "Span " & CStr(SpanNumb) & " <= 0")
            HaveError = True
            Exit Sub
        End If
        Select Case Loadkey
            Case 1, 2   'point force, point moment
                If Dist_l1 > span Then DisplayError(lblError, "distance a > span") : HaveError = True : Exit Sub
                If Load_w1 = 0 Then DisplayError(lblError, "no load entered") : HaveError = True : Exit Sub   'point loads
            Case 3 To 4 'UDL
                If Dist_l1 > span Then DisplayError(lblError, "distance a > span") : HaveError = True : Exit Sub
                If Dist_l2 > span Then DisplayError(lblError, "distance b > span") : HaveError = True : Exit Sub
                ' Zero-length loads are rejected here. For example, a = 2 and b = 2 fails.
                If Dist_l1 >= Dist_l2 Then DisplayError(lblError, "distance a >= distance b") : HaveError = True : Exit Sub
                If Load_w1 = 0 And Load_w2 = 0 Then DisplayError(lblError, "no loads entered") : HaveError = True : Exit Sub
            Case Else
                DisplayError(lblError, "load case (icon) not selected") : HaveError = True
        End Select

    End Sub
    ''' <summary>
    ''' mBeamSection is first set to a fresh cSectionProperties. If the lookup or reading the combo
    ''' selection throws, a message box shows the exception and that fresh instance remains.
    ''' </summary>
    Private Sub SetSections()
        'this sub sets up the section  for each  span
        mBeamSection = New cSectionProperties

        Try 'get section selected from combo
            mBeamSection = mSectData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Draws onto a new white bitmap whose origin is moved to mid-height, scaling x so that the
    ''' last node lands at the right edge. It finds the largest absolute moment and the signed
    ''' extremes of the negated moments, writes them to the labels, and draws the diagram only above
    ''' zero_limit. It then adds support and span values, support triangles and, when asked, the
    ''' deflected shape.
    ''' </summary>
    Private Function DrawBendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        'this draws the bending moment diagram of the complete beam
        Dim skaley As Double
        Dim cBm As cBeam
        Dim brBlack As SolidBrush
        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim brRed As SolidBrush, brGray1 As SolidBrush, brGray2 As SolidBrush
        Dim fnt As Font
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        Dim i As Short
        Dim BMmax As Double
        Dim pb As New Pen(Color.Black, 0)
        Dim pb0 As Pen
        Dim pts() As PointF
        Dim pbl As New Pen(Color.Blue, 2)
        pb0 = New Pen(Color.Black, 0)
        Dim pr As Pen
        Dim pb3 As New Pen(Color.Black, 3)
        pr = New Pen(Color.Red, 1)
        fnt = New Font("Arial", 8, FontStyle.Regular)
        brRed = New SolidBrush(Color.Red)
        brBlack = New SolidBrush(Color.Black)
        brGray1 = New SolidBrush(Color.Gray)
        brGray2 = New SolidBrush(Color.Gray)
        ReDim pts(2)
        ' For example, a width of 600 px with the last node at x = 12 gives 50 px per unit.
        Dim skalex As Double = wid / mNodesX(mNodesX.Length - 1)
        Dim x1 As Single, y1 As Single, x2 As Single, y2 As Single
        Dim txtW As Single
        Dim sz As SizeF

        g.TranslateTransform(0, hgt / 2)

        'find maximum moments
        BMmax = Math.Abs(mBM_plot(1))
        ' The search starts at node 1, so index 0 of mBM_plot takes no part. The extremes are kept
        ' for -mBM_plot, the sign that is drawn.
        mBM_pos_max = -mBM_plot(1)
        mBM_neg_max = -mBM_plot(1)
        For i = 1 To mNumbNodesTotal
            If Math.Abs(mBM_plot(i)) > BMmax Then BMmax = Math.Abs(mBM_plot(i))
            If -mBM_plot(i) < mBM_neg_max Then mBM_neg_max = -mBM_plot(i)
            If -mBM_plot(i) > mBM_pos_max Then mBM_pos_max = -mBM_plot(i)
        Next
        ' Only the positive extreme is clamped to zero. The negative extreme keeps its sign.
        If mBM_pos_max < 0 Then mBM_pos_max = 0
        lblMaxM1.Text = "-ve M = " & mBM_neg_max.ToString("0.00")
        lblMaxM2.Text = "+ve M = " & mBM_pos_max.ToString("0.00")

        'beam axis
        g.DrawLine(pb, 0, 0, wid, 0)

        'moment diagram
        If BMmax < -zero_limit Or BMmax > zero_limit Then
            ' The largest ordinate reaches 35% of the height. For example, hgt 200 and BMmax 50
            ' give 1.4 px per unit and a 70 px peak. When the diagram is skipped, skaley stays 0,
            ' so the value labels below sit 8 px above the axis.
            skaley = 0.35 * hgt / BMmax
            x1 = 0
            y1 = 0
            x2 = 0
            ' The first segment rises from the axis at x = 0 to node 1's ordinate, closing the
            ' diagram at the left end.
            y2 = CSng(-mBM_plot(1) * skaley)
            g.DrawLine(pbl, x1, y1, x2, y2)
            For i = 1 To mBM_plot.Length - 1
                x1 = x2
                y1 = y2
                x2 = CSng(mNodesX(i) * skalex)
                y2 = CSng(-mBM_plot(i) * skaley)
                g.DrawLine(pbl, x1, y1, x2, y2)
            Next
            x1 = x2
            y1 = y2
            ' After the loop, i equals mBM_plot.Length, so i - 1 is the last node and this line
            ' brings the diagram back down to the axis.
            x2 = CSng(mNodesX(i - 1) * skalex)
            y2 = 0
            g.DrawLine(pbl, x1, y1, x2, y2)
        End If

        'moment values at supports
        For i = 1 To mSupportsNode.GetUpperBound(0)
            x1 = CSng(mNodesX(CInt(mSupportsNode(i))) * skalex)
            y1 = CSng(-mBM_plot(CInt(mSupportsNode(i))) * skaley - 8)
            If x1 = wid Then
                ' The value is rounded to one decimal, parsed back and then negated. For example,
                ' mBM_plot = 12.34 prints as -12.3.
                sz = g.MeasureString(CStr(-CDbl(mBM_plot(CInt(mSupportsNode(i))).ToString("0.0"))), fnt)
                txtW = sz.Width
                g.DrawString(CStr(-CDbl(mBM_plot(CInt(mSupportsNode(i))).ToString("0.0"))), fnt, Brushes.Black, x1 - txtW, y1)
            Else
                g.DrawString("   " & CStr(-CDbl(mBM_plot(CInt(mSupportsNode(i))).ToString("0.0"))), fnt, Brushes.Black, x1, y1)
            End If
        Next

        'moment values in spans
        For i = 1 To mNumbSpans
            ' mcBeams is read from 1 to mNumbSpans. BM_span_i gives the node where each span's
            ' moment value is placed.
            cBm = CType(mcBeams(i), cBeam)
            x1 = CSng(mNodesX(CInt(cBm.BM_span_i)) * skalex)
            y1 = CSng(-mBM_plot(CInt(cBm.BM_span_i)) * skaley)
            g.DrawString(CStr(-CDbl(cBm.BM_span.ToString("0.0"))), fnt, Brushes.Black, x1, y1)
        Next

        'support symbols
        For i = 1 To mSupportsNode.Length - 1
            If i = mSupportsNode.Length - 1 Then
                ' Both branches compute the same x. Each triangle is 10 px wide and 5 px high,
                ' with its apex on the axis.
                pts(0).X = CSng(mNodesX(CInt(mSupportsNode(i))) * skalex)
            Else
                pts(0).X = CSng(mNodesX(CInt(mSupportsNode(i))) * skalex)
            End If
            pts(0).Y = 0
            pts(1).X = pts(0).X + 5
            pts(1).Y = 5
            pts(2).X = pts(0).X - 5
            pts(2).Y = pts(1).Y
            g.FillPolygon(brBlack, pts)
        Next

        ' The deflected shape uses the same Graphics and translation, so it must be drawn before g
        ' is disposed.
        If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, CSng(skalex), g)

        g.Dispose()
        pb.Dispose() : pb0.Dispose() : pbl.Dispose() : pb3.Dispose() : pr.Dispose()
        fnt.Dispose()
        brRed.Dispose() : brBlack.Dispose() : brGray1.Dispose() : brGray2.Dispose()

        Return bmp
    End Function

    ''' <summary>
    ''' Finds the largest absolute deflection and shows it multiplied by 1000 when mUnits is "SI"
    ''' and by 12 otherwise. It then scales the plot so that this value reaches a quarter of the
    ''' height.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As Graphics)
        'this draws the deflection at each node
        Dim p3 As Single, s3 As Single, t3 As Single, y3 As Single, skaley As Single

        Dim pb As New Pen(System.Drawing.Color.Black, 0)
        Dim pdr As New Pen(System.Drawing.Color.DarkRed, 2)
        mDy_max = Math.Abs(mDy(1))
        For i As Integer = 1 To mNumbNodesTotal
            If Math.Abs(mDy(i)) > mDy_max Then mDy_max = Math.Abs(mDy(i)) 'find maximum deflection
        Next i
        If mUnits = "SI" Then
            lblDeflectionMax.Text = Format(CDbl(mDy_max * 1000), "#0.000")
        Else
            lblDeflectionMax.Text = Format(CDbl(mDy_max * 12), "#0.000")
        End If

        ' Any exception while scaling or drawing is swallowed, and the shape is simply left
        ' undrawn.
        Try
            skaley = 0.25 * hgt / mDy_max

            ' With Step 3, only the segments from nodes 1–2, 4–5, 7–8 and so on are drawn. For
            ' example, 10 nodes give i = 1, 4, 7. The upper bound of total - 1 keeps i + 1 within
            ' range.
            For i As Integer = 1 To mNumbNodesTotal - 1 Step 3

                p3 = mNodesX(i) * skalex
                t3 = -mDy(i) * skaley
                s3 = mNodesX(i + 1) * skalex
                y3 = -mDy(i + 1) * skaley

                g.DrawLine(pdr, p3, t3, s3, y3)

            Next

        Catch
        End Try
        ' Only this sub's pens are disposed here. The Graphics belongs to DrawBendingMomentBMP,
        ' which disposes it afterwards.
        pb.Dispose() : pdr.Dispose()

    End Sub
End Class
