' Checks the beam's supports and loads, shows errors and warnings in a label, loads the chosen
' cross-section, and draws bending-moment, deflection and shear-force diagrams as bitmaps. The
' check routines only ever set the ByRef HaveError flag to True, so the caller must reset it and
' can run several checks against one flag. The drawing routines read node arrays that must already
' be filled (mNodesX, mBM_plot, mSF_plot, mDy, mSupportsNode, mcBeams, mNumbNodesTotal). They also
' write their maxima back to form fields and labels. DrawDeflectedShape only draws on the Graphics
' that DrawBendingMomentBMP passes in, after that Graphics has been translated.
Option Strict Off
Option Explicit On
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'span values input

    'matrix results

    'Sections data

#Region " CHECKS "

    ''' <summary>
    ''' Only runs the checks when mNumbSpans is 1 or 2; other span counts pass untouched. It rejects
    ''' three end pairs: free/free, one end free with the other sliding, and slide/slide. Every
    ''' other pair of end conditions is accepted.
    ''' </summary>
    Private Sub CheckSupports(ByRef HaveError As Boolean)
        'Check supports and fixing conditions for structure stability
        Select Case mNumbSpans
            Case 1, 2
                If mEC_start = "free" And mEC_end = "free" Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf (mEC_start = "free" Or mEC_end = "free") And (mEC_start = "slide" Or mEC_end = "slide") Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                ElseIf mEC_start = "slide" And mEC_end = "slide" Then
                    DisplayError(lblError, "Structure not supported")
                    HaveError = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Appends one row at index Rows.Count. The columns are description, point load, w1, w2, a and
    ''' b, and unused cells get a single space. A key outside 1 to 4 adds no row.
    ''' </summary>
    Private Sub WriteLoadToDGV(ByVal dgv As DataGridView, ByVal key As Short, ByVal description As String, _
                                        ByVal w1 As Double, ByVal w2 As Double, ByVal dist_a As Double, ByVal dist_b As Double)
        'Write loading data to the datagridview

        Dim nRow As Integer = dgv.Rows.Count
        Select Case key
            Case 1, 2               'concentrated load
                dgv.Rows.Insert(nRow, New Object() {description, w1, " ", " ", dist_a, " "})
            Case 3                  'distributed load (catch also partial distributed)
                dgv.Rows.Insert(nRow, New Object() {description, " ", w1, " ", dist_a, dist_b})
            Case 4                  'distributed trapezial (catch also partial distributed)
                dgv.Rows.Insert(nRow, New Object() {description, " ", w1, w2, dist_a, dist_b})
        End Select

    End Sub
    ''' <summary>
    ''' Passing "CLEAR" in any letter case hides the label instead of showing that text.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        'Show an error message in the label
        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Visible = True
                .Text = txt
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same contract as DisplayError, but the label is yellow on black to mark a non-fatal message.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        'Show a warning message in the label
        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .BackColor = Color.Yellow
                .ForeColor = Color.Black
                .Visible = True
                .Text = txt
            End If
        End With
    End Sub
    ''' <summary>
    ''' Stops at the first failed test, so only one message is shown and later tests are skipped.
    ''' The span must be positive before any load test runs. Point loads need a &lt;= span and a
    ''' nonzero w1. Distributed loads need a and b within the span, a strictly below b, and at least
    ''' one nonzero intensity. For example, a = 2 and b = 2 fails with "distance a &gt;= distance
    ''' b".
    ''' </summary>
    Private Sub check_load_data(ByVal span As Double, ByVal Loadkey As Short, ByVal Load_w1 As Double, _
                                            ByVal Load_w2 As Double, ByVal Dist_l1 As Double, ByVal Dist_l2 As Double, _
                                            ByRef HaveError As Boolean, ByVal SpanNumb As Short)
        'Check mechanical loading for errors or inconsistencies
        If span <= 0 Then
            DisplayError(lblError, "Span " & SpanNumb & " <= 0")
            HaveError = True
            Exit Sub
        End If
        Select Case Loadkey
            Case 1, 2                'point loads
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

            Case 3, 4              'distributed loads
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
                DisplayError(lblError, "load case (icon) not selected")
                HaveError = True
                Exit Sub
        End Select
    End Sub

#End Region

#Region " SET SECTIONS FOR SOLVING "

    Private Sub SetSections()

        ' A fresh object is assigned first so mBeamSection is not Nothing if the lookup below
        ' throws. For example, calling ToString when no item is selected raises
        ' NullReferenceException.
        mBeamSection = New cSectionProperties

        Try
            'get prperties
            mBeamSection = mSectData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            ' The exception is only shown and not rethrown, so the caller cannot tell that the
            ' lookup failed.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

    End Sub

#End Region

#Region " DRAW BITMAPS "

    ''' <summary>
    ''' Returns a new wid by hgt bitmap that the caller owns. The x scale maps the last mNodesX
    ''' coordinate to wid, and the origin is moved to mid-height. Moments are drawn and labelled
    ''' with their sign flipped, so a positive mBM_plot value appears below the line... no: a
    ''' positive mBM_plot value gives a negative y and appears above the zero line.
    ''' </summary>
    Private Function DrawBendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, _
                                            ByRef zero_limit As Double, _
                                            Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        'Draw bending moment diagram
        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim pX As Single
        Dim pY As Single
        Dim pX2 As Single
        Dim pY2 As Single

        Dim penCenterLine As New Pen(Color.Black, 0) ' z axis
        Dim penWave As New Pen(Color.Blue, 2) 'wave curve
        Dim penBeamSpline As New Pen(Color.Black, 0) ' beam spline
        Dim penSimpleBeam As New Pen(Color.Black, 3) 'simple beam
        Dim penDimension As New Pen(Color.Red, 1)
        Dim font As New Font("Arial", 8, FontStyle.Regular)
        Dim myBrush As New SolidBrush(Color.Red)
        Dim pointsBrush As New SolidBrush(Color.Black)
        Dim supportBrush As New SolidBrush(Color.Gray)
        Dim supportpenBrush As New SolidBrush(Color.Gray)
        Dim size As SizeF
        Dim scaleX As Double 'scales
        Dim scaleY As Double 'scales
        scaleX = wid / mNodesX(mNodesX.Length - 1)

        g.TranslateTransform(0, hgt / 2)

        ' Node 1 seeds the maxima before the loop over nodes 1 to mNumbNodesTotal. mBM_pos_max and
        ' mBM_neg_max hold extremes of the negated moments.
        Dim maxBM As Double = System.Math.Abs(mBM_plot(1))

        mBM_pos_max = -mBM_plot(1)
        mBM_neg_max = -mBM_plot(1)

        Dim i As Short
        For i = 1 To mNumbNodesTotal
            If System.Math.Abs(mBM_plot(i)) > maxBM Then
                maxBM = System.Math.Abs(mBM_plot(i))
            End If

            If -mBM_plot(i) < mBM_neg_max Then
                mBM_neg_max = -mBM_plot(i)
            End If

            If -mBM_plot(i) > mBM_pos_max Then
                mBM_pos_max = -mBM_plot(i)
            End If

        Next

        'check M1max and M2max
        If mBM_pos_max < 0 Then
            mBM_pos_max = 0
        End If

        lblMaxM1.Text = "-ve M = " & mBM_neg_max.ToString("0.00")
        lblMaxM2.Text = "+ve M = " & mBM_pos_max.ToString("0.00")

        'zero line
        g.DrawLine(penCenterLine, 0, 0, wid, 0)
        ' The curve is skipped when maxBM is within zero_limit, which also avoids dividing by a
        ' zero maxBM. scaleY then stays 0, so the support and span labels sit on the zero line.
        If maxBM < -zero_limit Or maxBM > zero_limit Then
            'draw the moment curve
            scaleY = 0.35 * hgt / maxBM
            ' The first segment rises vertically from the origin to node 1's value, so the outline
            ' starts on the zero line.
            pX = 0
            pY = 0
            pX2 = 0
            pY2 = -mBM_plot(1) * scaleY
            g.DrawLine(penWave, pX, pY, pX2, pY2)
            For i = 1 To mBM_plot.Length - 1
                pX = pX2
                pY = pY2
                pX2 = mNodesX(i) * scaleX
                pY2 = -mBM_plot(i) * scaleY
                g.DrawLine(penWave, pX, pY, pX2, pY2)
            Next i
            ' After the loop, i equals mBM_plot.Length, so i - 1 is the last node. This final
            ' segment drops back to the zero line there.
            pX = pX2
            pY = pY2
            pX2 = mNodesX(i - 1) * scaleX 'end
            pY2 = 0
            g.DrawLine(penWave, pX, pY, pX2, pY2)

        End If

        'write zero nodes with M
        For i = 1 To mSupportsNode.GetUpperBound(0)
            pX = mNodesX(mSupportsNode(i)) * scaleX
            pY = -mBM_plot(mSupportsNode(i)) * scaleY - 8
            If pX = wid Then
                size = g.MeasureString(-mBM_plot(mSupportsNode(i)).ToString("0.0"), font)
                g.DrawString(-mBM_plot(mSupportsNode(i)).ToString("0.0"), font, Brushes.Black, pX - size.Width, pY)
            Else
                g.DrawString("   " & -mBM_plot(mSupportsNode(i)).ToString("0.0"), font, Brushes.Black, pX, pY)
            End If
        Next i

        Dim objTmp As cBeam
        'write span BM
        For i = 1 To mNumbSpans
            objTmp = mcBeams(i)
            pX = mNodesX(objTmp.BM_span_i) * scaleX
            pY = -mBM_plot(objTmp.BM_span_i) * scaleY
            ' ToString binds before the unary minus, so the formatted text is converted back to a
            ' number and negated. This happens under Option Strict Off before DrawString receives
            ' it.
            g.DrawString(-objTmp.BM_span.ToString("0.0"), font, Brushes.Black, pX, pY)
        Next

        'draw supports
        Dim p(2) As PointF
        ' Each support is a filled triangle with its apex on the zero line and a 10 px base 5 px
        ' below.
        For i = 1 To mSupportsNode.Length - 1
            If i = (mSupportsNode.Length - 1) Then
                p(0).X = mNodesX(mSupportsNode(i)) * scaleX
            Else
                p(0).X = mNodesX(mSupportsNode(i)) * scaleX
            End If
            p(0).Y = 0
            p(1).X = p(0).X + 5
            p(1).Y = 5
            p(2).X = p(0).X - 5
            p(2).Y = p(1).Y
            g.FillPolygon(pointsBrush, p)
        Next i

        ' This must run before g.Dispose below, because the deflected shape draws on the same
        ' translated Graphics.
        If blnDrawDeflectedShape Then
            DrawDeflectedShape(wid, hgt, scaleX, g)
        End If

        ' Only the GDI objects are disposed here; the bitmap is returned undisposed.
        penCenterLine.Dispose() : penWave.Dispose() : penBeamSpline.Dispose() : penSimpleBeam.Dispose() : penDimension.Dispose()
        font.Dispose() : myBrush.Dispose() : pointsBrush.Dispose() : supportBrush.Dispose() : supportpenBrush.Dispose()
        g.Dispose()
        Return bmp

    End Function
    ''' <summary>
    ''' Uses the caller's x scale and translated origin, so deflections line up with the moment
    ''' diagram.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, _
                                            ByVal g As Graphics)
        'Draw deflected shape diagram

        Dim PenDy As New Pen(Color.Black, 0)
        Dim PenDy_red As New Pen(Color.DarkRed, 2)

        Dim i As Integer
        Dim x1 As Single, y1 As Single
        Dim x2 As Single, y2 As Single

        ' The largest absolute deflection is stored in mDy_max for use outside this routine.
        mDy_max = System.Math.Abs(mDy(1))
        For i = 1 To mNumbNodesTotal
            If System.Math.Abs(mDy(i)) > mDy_max Then
                mDy_max = System.Math.Abs(mDy(i))
            End If
        Next i

        If mUnits = "SI" Then
            ' The displayed value is mDy_max times 1000 when mUnits is "SI", and times 12
            ' otherwise.
            lblDeflectionMax.Text = Format((mDy_max * 1000), "#0.000")
        Else
            lblDeflectionMax.Text = Format((mDy_max * 12), "#0.000")
        End If

        Dim scaleY As Single
        Try
            ' The largest deflection spans 25% of the height. Any exception while drawing is
            ' swallowed, leaving whatever segments were already drawn.
            scaleY = 0.25 * hgt / mDy_max
            ' Step 3 draws only segments 1-2, 4-5, 7-8 and so on, so the shape appears as a broken
            ' line.
            For i = 1 To (mNumbNodesTotal - 1) Step 3
                x1 = mNodesX(i) * skalex
                y1 = -mDy(i) * scaleY
                x2 = mNodesX(i + 1) * skalex
                y2 = -mDy(i + 1) * scaleY
                g.DrawLine(PenDy_red, x1, y1, x2, y2)
            Next i
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same layout as the moment bitmap: origin at mid-height, x scaled to the last node,
    ''' values negated. The largest shear reaches 38% of the height and is stored in mSF_max.
    ''' </summary>
    Private Function DrawShearforceBMP(ByVal wid As Single, ByVal hgt As Single, _
                                            ByRef zero_limit As Double) As Bitmap
        'Draw shear force diagram
        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim pX As Single
        Dim pY As Single
        Dim pX2 As Single
        Dim pY2 As Single
        Dim txtHgt As Single

        Dim penCenterLine As New Pen(Color.Black, 0) ' z axis
        Dim penWave As New Pen(Color.Blue, 2) 'wave curve
        Dim penBeamSpline As New Pen(Color.Black, 0) ' beam spline
        Dim penSimpleBeam As New Pen(Color.Black, 3) 'simple beam
        Dim penDimension As New Pen(Color.Red, 1)
        Dim font As New Font("Arial", 8, FontStyle.Regular)
        Dim myBrush As New SolidBrush(Color.Red)
        Dim pointsBrush As New SolidBrush(Color.Black)
        Dim supportBrush As New SolidBrush(Color.Gray)
        Dim supportpenBrush As New SolidBrush(Color.Gray)
        Dim scaleX As Double 'scales
        Dim scaleY As Double     'scales

        scaleX = wid / mNodesX(mNodesX.Length - 1)
        Dim i As Short
        Dim Convex As Short

        g.TranslateTransform(0, hgt / 2)

        mSF_max = System.Math.Abs(mSF_plot(1))
        For i = 1 To mNumbNodesTotal
            If System.Math.Abs(mSF_plot(i)) > mSF_max Then
                mSF_max = System.Math.Abs(mSF_plot(i))
            End If
        Next

        lblMaxShear.Text = mSF_max.ToString("0.00")

        'zero line
        g.DrawLine(penCenterLine, 0, 0, wid, 0)

        ' As in the moment diagram, a maximum within zero_limit leaves only the zero line, and the
        ' division by mSF_max is never reached.
        If mSF_max < -zero_limit Or mSF_max > zero_limit Then

            'draw the shear curve
            scaleY = 0.38 * hgt / mSF_max

            pX = 0
            pY = 0
            pX2 = 0
            pY2 = -mSF_plot(1) * scaleY
            g.DrawLine(penWave, pX, pY, pX2, pY2)
            For i = 1 To mSF_plot.GetUpperBound(0)
                pX = pX2
                pY = pY2
                pX2 = mNodesX(i) * scaleX
                pY2 = -mSF_plot(i) * scaleY
                g.DrawLine(penWave, pX, pY, pX2, pY2)
            Next i
            ' The closing vertical is moved 3 px left of the last point. When the last node maps
            ' to x = wid, this keeps the line inside the bitmap instead of on its right edge.
            pX = pX2 - 3
            pY = pY2
            pX2 = pX 'end
            pY2 = 0
            g.DrawLine(penWave, pX, pY, pX2, pY2)

        End If

        txtHgt = g.MeasureString("XX", font).Height

        'write nodes shear
        For i = 1 To mNumbSpans
            Dim objTmp As cBeam = CType(mcBeams(i), cBeam)

            ' Convex is the opposite of the shear's sign, with zero treated as positive. It sends
            ' the label to the top edge for a positive shear and to the bottom edge, raised by one
            ' text height, otherwise. For example, StartShear = 12 and hgt = 200 give Convex = -1
            ' and pY = -100.
            If objTmp.StartShear = 0 Then
                Convex = 1
            Else
                Convex = -CInt(objTmp.StartShear / System.Math.Abs(objTmp.StartShear))
            End If

            pX = mNodesX(objTmp.StartNode) * scaleX
            If Convex < 0 Then
                pY = Convex * 0.5 * hgt
            Else
                pY = Convex * 0.5 * hgt - txtHgt
            End If
            g.DrawString(-objTmp.StartShear.ToString("0.0"), font, Brushes.Black, pX - 0, pY)

            If objTmp.EndShear = 0 Then
                Convex = 1
            Else
                Convex = -CInt(objTmp.EndShear / System.Math.Abs(objTmp.EndShear))
            End If

            pX = mNodesX(objTmp.EndNode) * scaleX
            If Convex < 0 Then
                pY = Convex * 0.5 * hgt
            Else
                pY = Convex * 0.5 * hgt - txtHgt
            End If

            Dim size As SizeF
            ' End-of-span labels are measured so they end at the span's end node rather than start
            ' there.
            size = g.MeasureString(-objTmp.EndShear.ToString("0.0"), font)
            g.DrawString(-objTmp.EndShear.ToString("0.0"), font, Brushes.Black, pX - size.Width, pY)

        Next i

        penCenterLine.Dispose() : penWave.Dispose() : penBeamSpline.Dispose() : penSimpleBeam.Dispose() : penDimension.Dispose()
        font.Dispose() : myBrush.Dispose() : pointsBrush.Dispose() : supportBrush.Dispose() : supportpenBrush.Dispose()
        g.Dispose()
        Return bmp

    End Function

#End Region

End Class
