' Checks beam load and support input for a span analysis form and draws the bending moment, shear
' force and deflected-shape diagrams as bitmaps. Grid rows are read into cBeamLoad objects and
' checked by CheckLoads. They are copied into the caller's collection only when every check
' passes. WriteLoadToDGV writes loads back in the same column order the reader expects. Every
' validation routine reports through DisplayError on lblError and sets a ByRef flag to True, never
' back to False. The diagram functions read shared result arrays (node positions, moments, shears,
' deflections, support nodes) from index 1, and DrawDeflectedShape paints onto the moment bitmap's
' Graphics before that Graphics is disposed.
Imports System.Math

Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every grid row into a cBeamLoad. It replaces cLoads with a collection keyed by row
    ''' number only when CheckLoads finds no error; otherwise cLoads is left as the caller passed it
    ''' and lblError shows the last failing check.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef dgv As System.Windows.Forms.DataGridView,
                                   ByRef cLoads As Microsoft.VisualBasic.Collection,
                                   ByVal spanL As Double,
                                   ByVal spannumber As Int16)

        Dim o As cBeamLoad
        Dim col As New Microsoft.VisualBasic.Collection
        Dim i As Int16, j As Int16
        Dim blnHaveError As Boolean = False

        ' Hides any message left from an earlier call, so a valid grid leaves no stale error on
        ' screen.
        DisplayError(lblError, "CLEAR")

        With dgv
            For i = 0 To dgv.RowCount - 1
                o = New cBeamLoad
                o.Index = i + 1
                o.Description = dgv.Rows(i).Cells(0).Value.ToString

                ' A description other than these four strings sets no Key, so CheckLoads judges
                ' that row by whatever Key the new cBeamLoad already holds.
                Select Case o.Description
                    Case Is = "point"
                        o.Key = 1
                    Case Is = "moment"
                        o.Key = 2
                    Case Is = "UDL"
                        o.Key = 3
                    Case Is = "trapz."
                        o.Key = 4
                End Select

                ' Columns 1 to 5 hold point value, start intensity, end intensity, distance a and
                ' distance b, in the order WriteLoadToDGV writes them. Val gives 0 for text with
                ' no leading number, and the zero-load checks then reject it.
                j = 1 : o.PointValue = Val(General1.DGV_GetCellContents(dgv, i, j))
                j = 2 : o.UDL1 = Val(General1.DGV_GetCellContents(dgv, i, j))
                j = 3 : o.UDL2 = Val(General1.DGV_GetCellContents(dgv, i, j))
                j = 4 : o.Dist_a = Val(General1.DGV_GetCellContents(dgv, i, j))
                j = 5 : o.Dist_b = Val(General1.DGV_GetCellContents(dgv, i, j))

                col.Add(o)
            Next
        End With

        ' blnHaveError starts False and CheckLoads only ever sets it True, so a single bad row
        ' blocks the whole grid.
        CheckLoads(col, spanL, spannumber, blnHaveError)
        If blnHaveError = False Then
            cLoads = New Microsoft.VisualBasic.Collection

            For Each o In col
                ' Keys are the 1-based row numbers as text; for example, the third row is stored
                ' under "3". Because Index differs on each row, no key is repeated.
                cLoads.Add(o, CStr(o.Index))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs every check on every load without stopping, so each later failure overwrites lblError
    ''' and only the last message stays visible. HaveError is only raised here, so the caller must
    ''' pass it in as False. Point loads and moments need 0 &lt;= a &lt;= span and a nonzero value.
    ''' Distributed loads need both distances within the span, a &lt;= b, and at least one nonzero
    ''' intensity.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Microsoft.VisualBasic.Collection,
                           ByVal spanL As Double,
                           ByVal span_i As Int16,
                           ByRef HaveError As Boolean)

        Dim o As cBeamLoad
        Dim r As Int16

        For Each o In col
            r = o.Index

            Select Case o.Key
                Case Is = 1, 2 ' point load, moment
                    If o.Dist_a < 0 Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance a < zero") : HaveError = True
                    If o.Dist_a > spanL Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance a > span") : HaveError = True
                    If o.PointValue = 0 Then DisplayError(lblError, "Span " & span_i & " Row " & r & " load value = zero") : HaveError = True

                Case Else ' distributed loads
                    If o.Dist_a < 0 Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance a < zero") : HaveError = True
                    If o.Dist_a > spanL Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance a > span") : HaveError = True
                    If o.Dist_b < 0 Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance b < zero") : HaveError = True
                    If o.Dist_b > spanL Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance b > span") : HaveError = True
                    ' Equal distances pass here, so a = b = 2 on a span of 6 is accepted, whereas
                    ' check_load_data rejects the same input.
                    If o.Dist_a > o.Dist_b Then DisplayError(lblError, "Span " & span_i & " Row " & r & " distance a > distance b") : HaveError = True
                    ' A trapezoid rising from zero at one end is allowed; only two zero
                    ' intensities fail.
                    If o.UDL1 = 0 And o.UDL2 = 0 Then DisplayError(lblError, "Span " & span_i & " Row " & r & " load value = zero") : HaveError = True

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Checks only one- and two-span models; any other mNumbSpans passes without checks. The
    ''' rejected end pairs are free-free, free with slide in either order, and slide-slide. For
    ''' example, start "free" with end "slide" fails the second test, because the first test already
    ''' removed the case of two free ends.
    ''' </summary>
    Private Sub CheckSupports(ByRef HaveError As Boolean)

        Select Case mNumbSpans
            Case Is = 1, 2 'single span, two spans
                If mEC_start = "free" And mEC_end = "free" Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf (mEC_start = "free" Or mEC_end = "free") _
                    And (mEC_start = "slide" Or mEC_end = "slide") Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf mEC_start = "slide" And mEC_end = "slide" Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Appends one row after the existing ones, filling only the cells its load type uses and
    ''' putting a single space in the rest. A key outside 1 to 4 adds no row.
    ''' </summary>
    Private Sub WriteLoadToDGV(ByVal dgv As System.Windows.Forms.DataGridView,
                               ByVal key As Int16,
                               ByVal description As String,
                               ByVal w1 As Double,
                               ByVal w2 As Double,
                               ByVal dist_a As Double,
                               ByVal dist_b As Double)

        Dim n As Int32 = dgv.Rows.Count

        Select Case key
            Case Is = 1 ' "point"
                ' Point loads and moments put w1 in the point-value column and dist_a in column 4;
                ' dist_b is not written.
                dgv.Rows.Insert(n, description, w1, " ", " ", dist_a, " ")
            Case Is = 2 ' "moment"
                dgv.Rows.Insert(n, description, w1, " ", " ", dist_a, " ")
            Case Is = 3 ' "UDL"
                ' A UDL puts w1 in the start-intensity column and leaves the end intensity blank.
                dgv.Rows.Insert(n, description, " ", w1, " ", dist_a, dist_b)
            Case Is = 4 ' "trapz."
                dgv.Rows.Insert(n, description, " ", w1, w2, dist_a, dist_b)
        End Select
    End Sub

    ' Subroutine to display Error text
    Private Sub DisplayError(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)

        ' The text "CLEAR" in any letter case hides the label; any other text is shown in white on
        ' red.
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

    ' Subroutine to display warning text
    Private Sub DisplayWarning(ByRef lbl As System.Windows.Forms.Label, ByRef txt As String)

        ' Uses the same "CLEAR" rule as DisplayError, but shows text in black on yellow so that
        ' warnings look different from errors.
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
    ''' Checks a single load and stops at the first failure through the ElseIf chain, so at most one
    ''' message is shown. A non-positive span is reported before anything about the load.
    ''' </summary>
    Private Sub check_load_data(ByVal span As Double,
                                ByVal Loadkey As Int16,
                                ByVal Load_w1 As Double,
                                ByVal Load_w2 As Double,
                                ByVal Dist_l1 As Double,
                                ByVal Dist_l2 As Double,
                                ByRef HaveError As Boolean,
                                ByVal SpanNumb As Int16)

        If span <= 0 Then
            DisplayError(lblError, "Span " & SpanNumb & " <= 0")
            HaveError = True
        Else
            Select Case Loadkey
                Case Is = 1, 2
                    ' A position past the span is reported before a zero value, so a load of 0 at
                    ' a = 7 on a span of 5 reports only the distance.
                    If Dist_l1 > span Then
                        DisplayError(lblError, "distance a > span")
                        HaveError = True
                    Else
                        If Load_w1 = 0 Then
                            DisplayError(lblError, "no load entered")
                            HaveError = True
                        End If
                    End If
                Case Is = 3, 4
                    If Dist_l1 > span Then
                        DisplayError(lblError, "distance a > span")
                        HaveError = True
                    ElseIf Dist_l2 > span Then
                        DisplayError(lblError, "distance b > span")
                        HaveError = True
                    ElseIf Dist_l1 >= Dist_l2 Then
                        DisplayError(lblError, "distance a >= distance b")
                        HaveError = True
                    ElseIf Load_w1 = 0 And Load_w2 = 0 Then
                        DisplayError(lblError, "no loads entered")
                        HaveError = True
                    End If
                ' Any key other than 1 to 4 means that no load type was chosen.
                Case Else ' load is not selected from load chart panel lstMember_Click
                    DisplayError(lblError, "load case (icon) not selected")
                    HaveError = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Puts a fresh cSectionProperties in mBeamSection before the lookup. If reading the combo box
    ''' or SectionByID throws, the field keeps that blank object rather than the previously selected
    ''' section, and the exception text goes to a message box instead of propagating. The lookup key
    ''' is the selected item's text, trimmed.
    ''' </summary>
    Private Sub SetSections()
        mBeamSection = New cSectionProperties
        Try
            mBeamSection = mSectData.SectionByID((Trim(cboSections.SelectedItem.ToString)))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a wid by hgt white bitmap showing the moment curve about a mid-height baseline, with
    ''' labels at supports and at each span's marked moment, support triangles, and optionally the
    ''' deflected shape. It also stores the extremes in mBM_pos_max and mBM_neg_max and shows them
    ''' in lblMaxM1 and lblMaxM2.
    ''' </summary>
    Private Function DrawBendingMomentBMP(ByVal wid As Single,
                                          ByVal hgt As Single,
                                          ByRef zero_limit As Double,
                                          Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap

        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = System.Drawing.Graphics.FromImage(bmp)

        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim LineBlack0 As Pen = New Pen(Color.Black, 0)
        Dim LineBlue2 As Pen = New Pen(Color.Blue, 2)
        Dim LineGrid0 As Pen = New Pen(Color.Black, 0)
        Dim LineSpring3 As Pen = New Pen(Color.Black, 3)
        Dim LineSpring1 As Pen = New Pen(Color.Red, 1)
        Dim TextFont8 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim BrushRed As SolidBrush = New SolidBrush(Color.Red)
        Dim BrushBlack As SolidBrush = New SolidBrush(Color.Black)
        Dim BrushPinned As SolidBrush = New SolidBrush(Color.Gray) ' dark blyash, gray
        Dim BrushSpringEnd As SolidBrush = New SolidBrush(Color.Gray) ' dark blyash, gray

        Dim i As Int16
        Dim m0 As Double
        Dim mmax As Double
        Dim y1, x1, y2, x2 As Single
        Dim x0 As Double ' scale
        Dim cwid As Single
        Dim c As cBeam

        Dim trig_area(2) As PointF

        ' Find skale
        x0 = wid / mNodesX(mNodesX.Length - 1)
        ' x0 above maps beam length to pixels so that the last node lands at the right edge; for
        ' example, a beam 10 long in a 500 pixel bitmap gives 50 pixels per unit. Moving the
        ' origin to hgt / 2 makes y = 0 the baseline, with negative y pointing up.
        g.TranslateTransform(0, hgt / 2)

        ' Find max M
        m0 = Abs(mBM_plot(1))
        ' Extremes are tracked on the negated moment, which is the sign the labels use; m0 is the
        ' largest magnitude and sets the scale.
        mBM_pos_max = -mBM_plot(1)
        mBM_neg_max = -mBM_plot(1)
        For i = 1 To mNumbNodesTotal
            If Abs(mBM_plot(i)) > m0 Then
                m0 = Abs(mBM_plot(i))
            End If
            If -mBM_plot(i) < mBM_neg_max Then mBM_neg_max = -mBM_plot(i)
            If -mBM_plot(i) > mBM_pos_max Then mBM_pos_max = -mBM_plot(i)
        Next

        ' When every negated moment is negative, +ve M reports 0; -ve M has no such clamp.
        If mBM_pos_max < 0 Then mBM_pos_max = 0

        lblMaxM1.Text = "-ve M = " & mBM_neg_max.ToString("0.00")
        lblMaxM2.Text = "+ve M = " & mBM_pos_max.ToString("0.00")

        ' draw 00 line
        g.DrawLine(LineBlack0, 0, 0, wid, 0)

        ' draw graphic
        If m0 < -zero_limit Or m0 > zero_limit Then
            ' Scales the largest magnitude to 35% of the height; for example, hgt 200 and m0 50
            ' give 1.4 pixels per unit and a 70 pixel peak. When m0 is within zero_limit, nothing
            ' is drawn and mmax stays 0, so the labels below sit on the baseline.
            mmax = 0.35 * hgt / m0

            ' Starts with a vertical line from the baseline at x = 0. Because screen y grows
            ' downward, a positive mBM_plot value is drawn above the line.
            x1 = 0 : y1 = 0 : x2 = 0 : y2 = -mBM_plot(1) * mmax
            g.DrawLine(LineBlue2, x1, y1, x2, y2)

            For i = 1 To mBM_plot.Length - 1
                x1 = x2 : y1 = y2
                x2 = mNodesX(i) * x0
                y2 = -mBM_plot(i) * mmax
                g.DrawLine(LineBlue2, x1, y1, x2, y2)
            Next
            x1 = x2 : y1 = y2
            ' After the loop, i equals mBM_plot.Length, so i - 1 is the last plotted node, and the
            ' closing line drops from it to the baseline.
            x2 = mNodesX(i - 1) * x0
            y2 = 0
            g.DrawLine(LineBlue2, x1, y1, x2, y2)
        End If

        ' draw supports
        For i = 1 To mSupportsNode.GetUpperBound(0)
            ' Support index 0 is skipped; each label is placed 8 pixels above the curve at its
            ' support node.
            x1 = mNodesX(mSupportsNode(i)) * x0
            y1 = -mBM_plot(mSupportsNode(i)) * mmax - 8
            ' A support exactly at the right edge has its label shifted left by the label's own
            ' width so it stays inside the bitmap; other labels start three spaces right of the
            ' node.
            If x1 = wid Then
                cwid = g.MeasureString(-(mBM_plot(mSupportsNode(i))).ToString("0.0"), TextFont8).Width
                g.DrawString(-(mBM_plot(mSupportsNode(i)).ToString("0.0")), TextFont8, Drawing.Brushes.Black, x1 - cwid, y1)
            Else
                g.DrawString("   " & -(mBM_plot(mSupportsNode(i)).ToString("0.0")), TextFont8, Drawing.Brushes.Black, x1, y1)
            End If
        Next
        ' mark max M
        With g
            For i = 1 To mNumbSpans
                ' mcBeams is a Collection, so Item(i) is 1-based. Each span's BM_span value is
                ' written at node BM_span_i on the curve.
                c = DirectCast(mcBeams.Item(i), cBeam)

                x1 = mNodesX(c.BM_span_i) * x0 : y1 = -mBM_plot(c.BM_span_i) * mmax
                .DrawString(-(c.BM_span.ToString("0.0")), TextFont8, Drawing.Brushes.Black, x1, y1)
            Next
        End With

        For i = 1 To mSupportsNode.Length - 1
            If i = mSupportsNode.Length - 1 Then
                trig_area(0).X = mNodesX(mSupportsNode(i)) * x0
            Else
                trig_area(0).X = mNodesX(mSupportsNode(i)) * x0
            End If
            trig_area(0).Y = 0
            ' Each support marker is a filled triangle with its apex on the baseline at the node
            ' and a 10 pixel base 5 pixels below it.
            trig_area(1).X = trig_area(0).X + 5
            trig_area(1).Y = 5
            trig_area(2).X = trig_area(0).X - 5
            trig_area(2).Y = trig_area(1).Y
            g.FillPolygon(BrushBlack, trig_area)
        Next

        If blnDrawDeflectedShape Then
            ' Draws on the same translated Graphics and reuses x0, so this call must come before g
            ' is disposed.
            DrawDeflectedShape(wid, hgt, x0, g)
        End If

        g.Dispose()
        LineBlack0.Dispose() : LineBlue2.Dispose() : LineGrid0.Dispose() : LineSpring3.Dispose() : LineSpring1.Dispose()
        TextFont8.Dispose()
        BrushRed.Dispose() : BrushBlack.Dispose() : BrushPinned.Dispose() : BrushSpringEnd.Dispose()

        Return bmp

    End Function

    ''' <summary>
    ''' Draws on a Graphics whose origin the caller has already moved to mid-height. It updates
    ''' mDy_max, the largest deflection magnitude over nodes 1 to mNumbNodesTotal, and shows that
    ''' value in lblDeflectionMax.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, _
                                   ByVal hgt As Single, _
                                   ByVal skalex As Single, _
                                   ByVal g As Graphics)

        Dim LineBlack0 As Pen = New Pen(Color.Black, 0)
        Dim LineRed2 As Pen = New Pen(Color.DarkRed, 2)
        Dim y0 As Single
        Dim i As Int32
        Dim x1, x2, y1, y2 As Single

        ' Find max deflection
        mDy_max = Abs(mDy(1))
        For i = 1 To mNumbNodesTotal
            If Abs(mDy(i)) > mDy_max Then
                mDy_max = Abs(mDy(i))
            End If
        Next

        ' Multiplies by 1000 for SI and by 12 otherwise; for example, 0.0042 shows as 4.200 in SI.
        If mUnits = "SI" Then ' mm
            lblDeflectionMax.Text = Format(mDy_max * 1000, "#0.000")
        Else ' inch
            lblDeflectionMax.Text = Format(mDy_max * 12, "#0.000")
        End If

        ' Scales the largest deflection to a quarter of the height. Any exception while drawing is
        ' caught and ignored, so the moment bitmap is still returned.
        Try
            ' Find skale
            y0 = 0.25 * hgt / mDy_max

            ' Steps by three and joins only node i to i + 1, giving segments 1-2, 4-5, 7-8 and so
            ' on with gaps between them. i + 1 never exceeds mNumbNodesTotal.
            For i = 1 To mNumbNodesTotal - 1 Step 3

                x1 = mNodesX(i) * skalex
                y1 = -mDy(i) * y0
                x2 = mNodesX(i + 1) * skalex
                y2 = -mDy(i + 1) * y0

                g.DrawLine(LineRed2, x1, y1, x2, y2)

            Next

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Lays out the chart like the moment diagram, with the shear curve scaled to 38% of the
    ''' height, mSF_max stored and shown in lblMaxShear, and each span's start and end shear written
    ''' near the top or bottom edge. It draws no support markers.
    ''' </summary>
    Private Function DrawShearforceBMP(ByVal wid As Single,
                                       ByVal hgt As Single,
                                       ByRef zero_limit As Double) As Bitmap

        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        Dim g As Graphics = System.Drawing.Graphics.FromImage(bmp)

        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim LineBlack0 As Pen = New Pen(Color.Black, 0)
        Dim LineBlue2 As Pen = New Pen(Color.Blue, 2)
        Dim LineGrid0 As Pen = New Pen(Color.Black, 0)
        Dim LineSpring3 As Pen = New Pen(Color.Black, 3)
        Dim LineSpring1 As Pen = New Pen(Color.Red, 1)
        Dim TextFont8 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim BrushRed As SolidBrush = New SolidBrush(Color.Red)
        Dim BrushBlack As SolidBrush = New SolidBrush(Color.Black)
        Dim BrushPinned As SolidBrush = New SolidBrush(Color.Gray) ' dark blyash, gray
        Dim BrushSpringEnd As SolidBrush = New SolidBrush(Color.Gray) ' dark blyash, gray

        Dim i As Int16
        Dim y0 As Double ' shear skale
        Dim x0 As Double ' x-axis skale
        Dim x1, x2, y1, y2 As Single
        Dim c As cBeam
        Dim u As Single
        Dim upwardOffset As Single
        Dim z1 As Int16

        ' Find skale
        x0 = wid / mNodesX(mNodesX.Length - 1)
        g.TranslateTransform(0, hgt / 2)

        ' Find max Vz
        mSF_max = Abs(mSF_plot(1))
        ' The largest shear magnitude over nodes 1 to mNumbNodesTotal sets the vertical scale.
        For i = 1 To mNumbNodesTotal
            If Abs(mSF_plot(i)) > mSF_max Then
                mSF_max = Abs(mSF_plot(i))
            End If
        Next
        lblMaxShear.Text = mSF_max.ToString("0.00")

        ' draw 00 line
        g.DrawLine(LineBlack0, 0, 0, wid, 0)

        ' draw graphic
        If mSF_max < -zero_limit Or mSF_max > zero_limit Then

            ' For example, hgt 200 and mSF_max 25 give 3.04 pixels per unit and a 76 pixel peak.
            y0 = (0.38 * hgt) / mSF_max

            x1 = 0 : y1 = 0 : x2 = 0 : y2 = -mSF_plot(1) * y0
            g.DrawLine(LineBlue2, x1, y1, x2, y2)

            For i = 1 To mSF_plot.GetUpperBound(0)
                x1 = x2 : y1 = y2
                x2 = mNodesX(i) * x0 ' skalex
                y2 = -mSF_plot(i) * y0
                g.DrawLine(LineBlue2, x1, y1, x2, y2)
            Next

            ' The closing vertical is drawn 3 pixels left of the last node, so a node at the right
            ' edge does not clip the 2 pixel line.
            x1 = x2 - 3 : y1 = y2
            x2 = x1 : y2 = 0
            g.DrawLine(LineBlue2, x1, y1, x2, y2)
        End If

        ' mark Shear Force values 
        u = g.MeasureString("XX", TextFont8).Height

        For i = 1 To mNumbSpans
            c = DirectCast(mcBeams.Item(i), cBeam)

            ' z1 is the sign of the negated shear, with zero counted as positive. A negative z1
            ' puts the label at the top edge, y = -hgt / 2; otherwise it goes at the bottom edge,
            ' raised by the text height u. For example, hgt 200 and StartShear 12.5 give z1 = -1
            ' and y = -100.
            If c.StartShear = 0 Then
                z1 = 1
            Else
                z1 = -c.StartShear / Abs(c.StartShear)
            End If

            x1 = mNodesX(c.StartNode) * x0
            If z1 < 0 Then
                y1 = z1 * 0.5 * hgt
            Else
                y1 = z1 * 0.5 * hgt - u
            End If

            ' The start label is left-aligned at the start node; the offset is horizontal.
            upwardOffset = 0
            g.DrawString(-(c.StartShear.ToString("0.0")), TextFont8, Drawing.Brushes.Black, x1 - upwardOffset, y1)

            If c.EndShear = 0 Then
                z1 = 1
            Else
                z1 = -c.EndShear / Abs(c.EndShear)
            End If

            x1 = mNodesX(c.EndNode) * x0
            If z1 < 0 Then
                y1 = z1 * 0.5 * hgt
            Else
                y1 = z1 * 0.5 * hgt - u
            End If
            ' Shifts the end label left by its own width so it ends at the end node and the last
            ' span's label stays inside the bitmap.
            upwardOffset = g.MeasureString(-(c.EndShear.ToString("0.0")), TextFont8).Width
            g.DrawString(-(c.EndShear.ToString("0.0")), TextFont8, Drawing.Brushes.Black, x1 - upwardOffset, y1)
        Next

        ' Disposes the drawing resources; the bitmap itself is handed to the caller.
        g.Dispose()
        LineBlack0.Dispose() : LineBlue2.Dispose() : LineGrid0.Dispose() : LineSpring3.Dispose() : LineSpring1.Dispose()
        TextFont8.Dispose()
        BrushRed.Dispose() : BrushBlack.Dispose() : BrushPinned.Dispose() : BrushSpringEnd.Dispose()

        Return bmp

    End Function

End Class
End Namespace
