' Draws the printed interaction-ratio table with a pass/fail verdict, renders a scaled side view
' of the chord and braces into a bitmap, and turns user edits of inputs, joint type, section
' shape, units and design method into form state. Form fields are shared by all of these routines.
' The joint-type flags (mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap, mIs_2KT) and the mIsCHS/mIsRHS flags
' pick the layout in both the print and drawing routines. Arrays use slot 0 for the chord and 1, 2
' or 3 for braces, and mIR holds ratios indexed by brace, then check. Text inputs are divided by
' unit factors (mcvL, mcvF, mcvP, mcvM) into working units, and brace angles are stored in
' radians, which the drawing code feeds straight to Sin and Cos. The text, units, gap and
' design-method handlers end by calling Recalculate_All, so each such change refreshes the
' results.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing
Imports System.Math

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

#Region "VB6 Print stuff"

    ''' <summary>
    ''' Prints the ratio rows for the current joint type starting at height y and advances y past
    ''' the verdict line, so the caller can keep printing below; the verdict passes only when each
    ''' of up to three collected ratios is at most 1.
    ''' </summary>
    Private Sub PrintCodeCheckResults(ByVal e As PrintPageEventArgs, ByRef y As Single)

        ' Ratios that a joint type does not set stay 0, so they never fail the verdict.
        Dim ir_brace_1 As Double = 0
        Dim ir_brace_2 As Double = 0
        Dim ir_brace_3 As Double = 0

        ' The printable width is split into ten columns; e.g. a margin width of 650 gives col = 65
        ' and x4 = left margin + 260.
        Dim col As Integer = CInt(e.MarginBounds.Width / 10)
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + col
        Dim x2 As Single = x0 + 2 * col
        Dim x3 As Single = x0 + 3 * col
        Dim x4 As Single = x0 + 4 * col
        Dim x5 As Single = x0 + 5 * col
        Dim x6 As Single = x0 + 6 * col
        Dim x7 As Single = x0 + 7 * col
        Dim x8 As Single = x0 + 8 * col
        Dim x9 As Single = x0 + 9 * col

        Dim f_normal As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim f_normal_bold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim f_normal_bold_underline As Font = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        ' Every row advance uses one height of the regular font as measured on this page's
        ' Graphics.
        Dim lineHt As Single = f_normal.GetHeight(e.Graphics)

        Dim sz As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Inter-action ratios
        e.Graphics.DrawString("Inter-action ratios", f_normal_bold, Brushes.Black, x0, y)
        y = y + lineHt

        Dim brace As Short
        ' Select Case True runs the first Case whose flag is True, so if several joint-type flags
        ' were set the earlier case wins.
        Select Case True

            Case mIs_TY Or mIs_X

                If mIsCHS Then
                    'CHS T/Y/X joint, 3 unbraced checks: out of plane bending, In plane bending, axial load

                    brace = 1
                    ' The three stored terms for brace 1 are summed into one combined ratio; e.g.
                    ' 0.40 + 0.25 + 0.20 = 0.85, which passes. The heading shows the in-plane term
                    ' squared, but mIR(1, 2) is added as stored, so any squaring must already be
                    ' in that value.
                    ir_brace_1 = mIR(brace, 1) + mIR(brace, 2) + mIR(brace, 3)

                    'headings
                    e.Graphics.DrawString("Pr/Pc ", f_normal, Brushes.Black, x2, y)
                    e.Graphics.DrawString("(Mr/Mc ip)^2", f_normal, Brushes.Black, x4, y)
                    e.Graphics.DrawString("Mr/Mc op", f_normal, Brushes.Black, x6, y)

                    y = y + lineHt

                    'brace 1
                    e.Graphics.DrawString("Brace 1", f_normal, Brushes.Black, x0, y)
                    ' Each term goes in its own column with the operator appended, and the total
                    ' goes in column x7, giving one printed equation row.
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00") + " + ", f_normal, Brushes.Black, x2, y)
                    e.Graphics.DrawString(mIR(brace, 2).ToString("0.00") + " + ", f_normal, Brushes.Black, x4, y)
                    e.Graphics.DrawString(mIR(brace, 3).ToString("0.00") + " = ", f_normal, Brushes.Black, x6, y)
                    e.Graphics.DrawString(ir_brace_1.ToString("0.00"), f_normal, Brushes.Black, x7, y)

                Else
                    'RHS T/Y/X joint, 3 unbraced checks: out of plane bending, In plane bending, axial load

                    brace = 1
                    ir_brace_1 = mIR(brace, 1) + mIR(brace, 2) + mIR(brace, 3)

                    'headings
                    e.Graphics.DrawString("Pr/Pc ", f_normal, Brushes.Black, x2, y)
                    ' Unlike the CHS heading, this one labels the in-plane term unsquared; both
                    ' branches sum the same three stored values.
                    e.Graphics.DrawString("Mr/Mc ip", f_normal, Brushes.Black, x4, y)
                    e.Graphics.DrawString("Mr/Mc op", f_normal, Brushes.Black, x6, y)

                    y = y + lineHt

                    'brace 1
                    e.Graphics.DrawString("Brace 1", f_normal, Brushes.Black, x0, y)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00") + " + ", f_normal, Brushes.Black, x2, y)
                    e.Graphics.DrawString(mIR(brace, 2).ToString("0.00") + " + ", f_normal, Brushes.Black, x4, y)
                    e.Graphics.DrawString(mIR(brace, 3).ToString("0.00") + " = ", f_normal, Brushes.Black, x6, y)
                    e.Graphics.DrawString(ir_brace_1.ToString("0.00"), f_normal, Brushes.Black, x7, y)

                End If

            Case mIs_Kgap

                If mIsCHS Or mIsRHS Then
                    'RHS K joint, 1 unbraced check: axial load

                    'headings
                    e.Graphics.DrawString("Pr/Pc", f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 1
                    e.Graphics.DrawString("Compression brace", f_normal, Brushes.Black, x0, y)
                    brace = 1
                    ' Only check 1 of each brace is read for K-gap joints; the printed value and
                    ' the value kept for the verdict are the same stored number.
                    ir_brace_1 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 2
                    e.Graphics.DrawString("Tension brace", f_normal, Brushes.Black, x0, y)
                    brace = 2
                    ir_brace_2 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)
                    y = y + lineHt

                Else
                    'CHS K joint, 1 unbraced check: axial load

                    'headings
                    e.Graphics.DrawString("Pr/Pc ", f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 1
                    e.Graphics.DrawString("Compression", f_normal, Brushes.Black, x0, y)
                    brace = 1
                    ir_brace_1 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 2
                    e.Graphics.DrawString("Brace 2", f_normal, Brushes.Black, x0, y)
                    brace = 2
                    ir_brace_2 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)
                    y = y + lineHt

                End If

            Case mIs_Kolap

                If mIsCHS Then
                    'CHS K-joint, 2 unbraced checks: axial load in compression brace, axial load in tension brace

                    'compression brace
                    brace = m_CHS_K_CompressionBrace

                    'compression
                    e.Graphics.DrawString("Pr/Pc (compression brace)", f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 1
                    e.Graphics.DrawString("Brace " & m_CHS_K_CompressionBrace, f_normal, Brushes.Black, x0, y)
                    ' Both the printed brace number and the array index come from
                    ' m_CHS_K_CompressionBrace, so whichever brace that field names is shown as
                    ' the compression row.
                    brace = m_CHS_K_CompressionBrace
                    ir_brace_1 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'tension brace
                    brace = m_CHS_K_TensionBrace

                    'tension
                    e.Graphics.DrawString("Pr/Pc (tension brace)", f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                    'brace 2
                    e.Graphics.DrawString("Brace " & brace, f_normal, Brushes.Black, x0, y)
                    ' This row reads the index held in m_CHS_K_TensionBrace, while the brace 1 row
                    ' reads the index held in m_CHS_K_CompressionBrace.
                    ir_brace_2 = mIR(brace, 1)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x2, y)

                    y = y + lineHt

                Else
                    'RHS K joint, 1 unbraced check: axial load
                    'headings
                    e.Graphics.DrawString("Pr/Pc ", f_normal, Brushes.Black, x4, y)

                    y = y + lineHt

                    'brace 1
                    brace = 1
                    ' Per the row labels, brace 1 is the overlapped member and brace 2 the
                    ' overlapping one; both ratios print under column x4, the same column as the
                    ' heading.
                    ir_brace_1 = mIR(brace, 1)
                    e.Graphics.DrawString("Brace 1 ( j, overlapped)", f_normal, Brushes.Black, x0, y)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x4, y)

                    y = y + lineHt

                    'brace 2
                    brace = 2
                    ir_brace_2 = mIR(brace, 1)
                    e.Graphics.DrawString("Brace 2 ( i, overlapping)", f_normal, Brushes.Black, x0, y)
                    e.Graphics.DrawString(mIR(brace, 1).ToString("0.00"), f_normal, Brushes.Black, x4, y)

                End If

            ' No rows are printed here; the verdict takes brace 1's ratio and the two vertical checks.
            Case mIs_2KT
                ' These three values fill all three verdict slots, so any one of them above 1
                ' gives FAILS.
                ir_brace_1 = mIR(1, 1) : ir_brace_2 = mIR(1, 4) : ir_brace_3 = mIR(1, 5)

            Case Else
                ' Any other flag state shows a message and leaves all ratios at 0, so the verdict
                ' below still prints O.K.
                MsgBox("Fall through, Print_Output, IRs")

        End Select

        ' Leaves two blank rows between the table and the verdict.
        y = y + 3 * lineHt

        'Joint result
        If ir_brace_1 <= 1 And ir_brace_2 <= 1 And ir_brace_3 <= 1 Then
            ' A pass prints bold and underlined and a fail prints only bold; both start at column
            ' x4.
            e.Graphics.DrawString(" Joint  O.K ", f_normal_bold_underline, Brushes.Black, x4, y)
        Else
            e.Graphics.DrawString(" Joint  FAILS", f_normal_bold, Brushes.Black, x4, y)
        End If
        y = y + lineHt

        ' The fonts are created on every call, so they are released here before returning.
        f_normal.Dispose()
        f_normal_bold.Dispose()
        f_normal_bold_underline.Dispose()

    End Sub

#End Region

    ''' <summary>
    ''' Renders a side view of the chord and its braces into a new wid by hgt bitmap and returns it
    ''' to the caller. Every pen, brush and font made here, and the Graphics, are disposed before
    ''' the return.
    ''' </summary>
    Private Function Draw_geometryBMP(ByVal wid As Single, ByVal hgt As Single) As Bitmap
        'draw joint details

        Dim bmap As New Bitmap(CInt(wid), CInt(hgt), Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As System.Drawing.Graphics = Graphics.FromImage(bmap)
        gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim penLine As New Pen(Drawing.Color.DarkSlateGray, 1)
        Dim penLine_Black As New Pen(Drawing.Color.Black, 1)
        Dim penLine_White As New Pen(Drawing.Color.White, 1)
        Dim DashValues() As Single = {8, 2, 2, 2}
        Dim centreLinePen As New Pen(Drawing.Color.White, 1)
        centreLinePen.DashPattern = DashValues

        Dim norm_arial_10 As New System.Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
        Dim bold_arial_10 As New System.Drawing.Font("Arial", 10, Drawing.FontStyle.Bold)
        Dim bold_arial_12 As New System.Drawing.Font("Arial", 12, Drawing.FontStyle.Bold)

        Dim myBrush_memb As New System.Drawing.SolidBrush(Drawing.Color.DarkSlateGray)
        Dim myBrush_memb_2 As New System.Drawing.SolidBrush(Drawing.Color.Gray)
        Dim myBrush_memb_3 As New System.Drawing.SolidBrush(Drawing.Color.DarkBlue)
        Dim myBrush_memb_4 As New System.Drawing.SolidBrush(Drawing.Color.DarkRed)
        Dim myBrush_memb_white As New System.Drawing.SolidBrush(Drawing.Color.White)

        Dim Mrw As Long
        Dim Mrt As Long
        Dim Mrm As Long
        Dim Mrw_2 As Long
        Dim Mrt_2 As Long

        Dim plateRect As Rectangle
        Dim Ptz(3) As Point
        Dim Ptzt(3) As Point
        Dim LinePts(1) As Point

        ' Placement uses the picPlot size rather than wid and hgt. After the translate below, the
        ' origin sits at mid-width and two-thirds down that control's height.
        Dim W As Long = Me.picPlot.Width
        Dim H As Long = Me.picPlot.Height

        'sort out bitmap size and positioning
        gr.TranslateTransform(CSng(W / 2), CSng(2 / 3 * H))

        ' The scale makes the chord depth 15% of the bitmap height; e.g. hgt 400 and mH(0) 10 give
        ' si 6 and a drawn chord depth tCht of 60. mH(0) must be nonzero, or si is infinite and
        ' the conversions below throw.
        Dim si As Double = 0.15 * hgt / mH(0)
        Dim tCht As Long = mH(0) * si

        plateRect.Height = CInt(si * mH(0))
        plateRect.Width = CInt(0.8 * W)
        ' The chord rectangle is centred on the origin, so its top face lies at y = -tCht/2, the
        ' line that every brace starts from.
        plateRect.X = CInt((0 - plateRect.Width) / 2)
        plateRect.Y = CInt((0 - plateRect.Height) / 2)
        gr.FillRectangle(myBrush_memb, plateRect)

        Dim textLeft As Long = CLng(-0.5 * gr.MeasureString("Chord", norm_arial_10).Width)
        Dim textTop As Long = CLng(plateRect.Height)
        ' The label's left edge is set from the regular font's width but it is drawn bold; it sits
        ' below the chord because textTop is a full chord height down from the centre line.
        gr.DrawString("Chord", bold_arial_10, Brushes.Black, textLeft, textTop)

        LinePts(0).X = CInt((0 - plateRect.Width) / 2)
        LinePts(0).Y = 0
        LinePts(1).X = CInt(plateRect.Width / 2)
        LinePts(1).Y = 0
        ' A dashed white centre line is drawn along the chord axis at y = 0.
        gr.DrawLine(centreLinePen, LinePts(0), LinePts(1))

        'brace
        'Defs for location of O end of brace
        Dim mO As Long = CLng(0.3 * hgt) 'set offset of brace end from chord surface

        'Define limb geometry, distance along the W face of the chord that vertical line from O end of brace intersects
        Dim mW As Long = CLng(0.9 * tCht)

        ' mO (30% of bitmap height) is the drawn brace length, and mW (90% of chord depth) is the
        ' depth below the chord top where the weld centre lines start.
        Dim H_limb As Long
        Dim limb As Short

        ' 2KT joints draw three limbs: limb 3 centred on x = 0, limb 1 to its left and limb 2 to
        ' its right, each set one scaled gap (si*mGap) away from limb 3.
        If mIs_2KT Then
            'draw tension limb first

            limb = 3
            H_limb = si * mH(limb)
            Dim O_limb As Long = 0
            ' Mrw_2 is half of the limb's footprint on the chord face, H/sin(theta); e.g. a drawn
            ' depth of 30 at 30 degrees gives a 60-wide footprint and Mrw_2 = 30. mTheta must be
            ' nonzero for this divide.
            Mrw_2 = CLng(0.5 * H_limb / Sin(mTheta(limb)))
            Mrt_2 = Mrw_2

            'Start at zero
            Ptz(0).X = -(O_limb + Mrw_2)
            ' The points run from the chord-face corner to its far end along the brace axis (mO),
            ' then across the brace by its depth, then to the other chord-face corner, closing a
            ' parallelogram.
            Ptz(0).Y = CInt((0 - tCht) / 2)
            'O end
            Ptz(1).X = CInt(Ptz(0).X - mO * Cos(mTheta(limb)))
            Ptz(1).Y = CInt(Ptz(0).Y - mO * Sin(mTheta(limb)))

            'W face
            Ptz(2).X = CInt(Ptz(1).X + H_limb * Cos(Pi / 2 - mTheta(limb)))
            Ptz(2).Y = CInt(Ptz(1).Y - H_limb * Sin(Pi / 2 - mTheta(limb)))

            'top corner
            Ptz(3).X = Ptz(0).X + 2 * Mrw_2
            Ptz(3).Y = Ptz(0).Y

            'fill the polygon
            Try
                ' Any exception from the fill or the label is discarded, so only that limb's
                ' drawing is skipped and the method carries on.
                gr.FillPolygon(myBrush_memb_4, Ptz)

                textLeft = CLng((Ptz(1).X + Ptz(3).X) / 2)
                textTop = CLng((Ptz(0).Y + Ptz(2).Y) / 2)
                gr.DrawString(CStr(limb), bold_arial_10, Brushes.White, textLeft, textTop)

            Catch ex As Exception

            End Try

            'draw outer limb second

            limb = 1

            H_limb = si * mH(limb)
            Mrw = CLng(0.5 * H_limb / Sin(mTheta(limb)))
            ' This offset puts limb 1's right corner at -(Mrt_2 + si*mGap), one scaled gap left of
            ' limb 3's left corner, with its left corner a further 2*Mrw out.
            O_limb = Mrt_2 + si * mGap + Mrw

            'Start at zero
            Ptz(0).X = -(O_limb + Mrw)
            Ptz(0).Y = CInt((0 - tCht) / 2)
            'O end
            Ptz(1).X = CInt(Ptz(0).X - mO * Cos(mTheta(limb)))
            Ptz(1).Y = CInt(Ptz(0).Y - mO * Sin(mTheta(limb)))

            'W face
            Ptz(2).X = CInt(Ptz(1).X + H_limb * Cos(Pi / 2 - mTheta(limb)))
            Ptz(2).Y = CInt(Ptz(1).Y - H_limb * Sin(Pi / 2 - mTheta(limb)))

            'top corner
            Ptz(3).X = Ptz(0).X + 2 * Mrw
            Ptz(3).Y = Ptz(0).Y

            'fill the polygon
            Try
                gr.FillPolygon(myBrush_memb_2, Ptz)

                textLeft = CLng((Ptz(0).X + Ptz(2).X) / 2)
                textTop = CLng((Ptz(1).Y + Ptz(3).Y) / 2)
                gr.DrawString(CStr(limb), bold_arial_10, Brushes.White, textLeft, textTop)
            Catch ex As Exception

            End Try

            'draw inner limb last
            limb = 2

            H_limb = si * mH(limb)
            Mrw_2 = CLng(0.5 * H_limb / Sin(mTheta(limb)))
            ' Mrt_2 still holds limb 3's half footprint while Mrw_2 is now limb 2's, so limb 2's
            ' left corner lands at Mrt_2 + si*mGap, one gap right of limb 3.
            O_limb = Mrt_2 + si * mGap + Mrw_2
            'Start at zero
            Ptz(0).X = O_limb - Mrw_2
            Ptz(0).Y = CInt((0 - tCht) / 2)
            'O end
            Ptz(1).X = CInt(Ptz(0).X + mO * Cos(mTheta(limb)))
            Ptz(1).Y = CInt(Ptz(0).Y - mO * Sin(mTheta(limb)))

            'W face
            Ptz(2).X = CInt(Ptz(1).X + H_limb * Cos(Pi / 2 - mTheta(limb)))
            Ptz(2).Y = CInt(Ptz(1).Y + H_limb * Sin(Pi / 2 - mTheta(limb)))

            'top corner
            Ptz(3).X = Ptz(0).X + 2 * Mrw_2
            Ptz(3).Y = Ptz(0).Y

            'fill the polygon
            Try
                gr.FillPolygon(myBrush_memb_3, Ptz)

                textLeft = CLng((Ptz(0).X + Ptz(2).X) / 2)
                textTop = CLng((0 - (Ptz(0).Y + Ptz(3).Y)) / 2)
                textTop = CLng((0 - (tCht + mO)) / 2)
                gr.DrawString(CStr(limb), bold_arial_10, myBrush_memb_white, textLeft, textTop)
            Catch ex As Exception

            End Try
        Else

            ' For K joints, limb 2 is drawn right of x = 0 starting at Mrt. A gap joint shifts it
            ' right by the scaled gap; an overlap joint shifts it left by the overlap percentage
            ' of its full footprint Mrw.
            If mIs_Kgap Or mIs_Kolap Then

                ' If these steps throw (for example, CLng overflowing when the angle is zero), Mrw
                ' and Mrt keep whatever was assigned, starting from 0, and drawing continues.
                Try
                    limb = 2
                    H_limb = si * mH(limb)
                    Mrw = CLng(H_limb / Sin(mTheta(limb)))

                    If mIs_Kgap Then
                        Mrt = CLng(si * mGap)
                    Else
                        ' For example, a footprint of 42 with mOverlapRatio 25 gives Mrt =
                        ' CLng(-10.5) = -10, since CLng rounds halves to the even integer.
                        Mrt = CLng(-mOverlapRatio / 100 * Mrw)
                    End If
                Catch ex As Exception

                End Try

                'Start at zero
                Ptz(0).X = Mrt
                Ptz(0).Y = CInt((0 - tCht) / 2)
                'O end
                Ptz(1).X = CInt(Ptz(0).X + mO * Cos(mTheta(limb)))
                Ptz(1).Y = CInt(Ptz(0).Y - mO * Sin(mTheta(limb)))

                'W face
                Ptz(2).X = CInt(Ptz(1).X + H_limb * Cos(Pi / 2 - mTheta(limb)))
                Ptz(2).Y = CInt(Ptz(1).Y + H_limb * Sin(Pi / 2 - mTheta(limb)))

                'top corner
                Ptz(3).X = Ptz(0).X + Mrw
                Ptz(3).Y = Ptz(0).Y

                Try
                    'fill the polygon
                    gr.FillPolygon(myBrush_memb_3, Ptz)

                    textLeft = CLng((Ptz(0).X + Ptz(2).X) / 2)
                    textTop = CLng((0 - (tCht - Ptz(1).Y)) / 2)
                    If mIs_Kolap Then
                        gr.DrawString(CStr(limb), bold_arial_10, Brushes.White, textLeft, textTop)
                    Else
                        gr.DrawString(CStr(limb), bold_arial_10, myBrush_memb_white, textLeft, textTop)
                    End If

                    'cl of weld
                    Mrm = CLng((Ptz(0).X + (Mrw / 2)))
                    ' The weld line starts from the footprint midpoint Mrm, moved mW below the
                    ' chord top and stepped back by mW/tan(theta) so that it lies on the brace
                    ' axis extended into the chord; it then runs mO along that axis.
                    LinePts(0).X = CInt((Mrm - (mW / (Tan(mTheta(limb))))))
                    LinePts(0).Y = CInt(((0 - tCht) / 2) + mW)
                    LinePts(1).X = CInt(LinePts(0).X + mO * Cos(mTheta(limb)))
                    LinePts(1).Y = CInt(LinePts(0).Y - mO * Sin(mTheta(limb)))

                    gr.DrawLine(centreLinePen, LinePts(0), LinePts(1))
                Catch ex As Exception

                End Try

            End If

            'MEMBER "BRACE 1" will be drawn to the left side of the vertical centre line

            'Defs for O end of brace

            limb = 1

            ' Outside 2KT, brace 1 always ends at x = 0 on the chord top and leans left; it is the
            ' only limb drawn unless the joint is a K type.
            H_limb = si * mH(limb)
            Dim WF_limb As Long
            ' WF_limb is the full footprint, H/sin(theta); e.g. a depth of 30 at 90 degrees gives
            ' 30, and smaller angles widen it.
            WF_limb = CLng(H_limb / Sin(mTheta(limb)))
            Ptzt(0).X = 0
            Ptzt(0).Y = CInt((0 - tCht) / 2)
            Ptzt(1).X = Ptzt(0).X - WF_limb
            Ptzt(1).Y = Ptzt(0).Y
            'O end
            Ptzt(2).X = CInt(Ptzt(1).X - mO * Cos(mTheta(limb)))
            Ptzt(2).Y = CInt(Ptzt(1).Y - mO * Sin(mTheta(limb)))

            'W face
            Ptzt(3).X = CInt(Ptzt(2).X + H_limb * Cos(Pi / 2 - mTheta(limb)))
            Ptzt(3).Y = CInt(Ptzt(2).Y - H_limb * Sin(Pi / 2 - mTheta(limb)))

            Try

                'fill the polygon
                gr.FillPolygon(myBrush_memb_2, Ptzt)

                textLeft = CLng((Ptzt(0).X + Ptzt(2).X) / 2)
                textTop = CLng((Ptzt(1).Y + Ptzt(3).Y) / 2)
                If mIs_Kolap Then
                    gr.DrawString(CStr(limb), bold_arial_10, Brushes.White, textLeft, textTop)
                Else
                    gr.DrawString(CStr(limb), bold_arial_10, myBrush_memb_white, textLeft, textTop)
                End If

                'cl of weld
                Mrm = CLng((0 - WF_limb) / 2)
                ' This mirrors limb 2's weld line: from the midpoint at -WF_limb/2 it steps right
                ' by mW/tan(theta) at depth mW, then runs mO up and to the left along the axis.
                LinePts(0).X = CInt(Mrm + (mW / (Tan(mTheta(limb)))))
                LinePts(0).Y = CInt(((0 - tCht) / 2) + mW)
                LinePts(1).X = CInt(LinePts(0).X - mO * Cos(mTheta(limb)))
                LinePts(1).Y = CInt(LinePts(0).Y - mO * Sin(mTheta(limb)))
                gr.DrawLine(centreLinePen, LinePts(0), LinePts(1))

            Catch ex As Exception

            End Try

        End If

        gr.Dispose()
        penLine.Dispose()
        penLine_Black.Dispose()
        penLine_White.Dispose()
        centreLinePen.Dispose()
        norm_arial_10.Dispose()
        bold_arial_10.Dispose()
        bold_arial_12.Dispose()
        myBrush_memb.Dispose()
        myBrush_memb_2.Dispose()
        myBrush_memb_3.Dispose()
        myBrush_memb_4.Dispose()
        myBrush_memb_white.Dispose()

        Return bmap

    End Function

#Region "text routines: change, display errors"

    ''' <summary>
    ''' Shows s in the error label, or hides the label when s is CLEAR in any letter case; s is only
    ''' read.
    ''' </summary>
    Private Sub DisplayError(ByRef s As String)

        If s.ToUpper = "CLEAR" Then
            lblerror.Visible = False
        Else
            lblerror.Visible = True
            lblerror.Text = s
        End If

    End Sub

    ''' <summary>
    ''' Reads the text box that matches index into its working value, dividing by the unit factor.
    ''' Indices 1 to 7 fill slot 0, 11 to 18 fill slot 1, 21 to 28 fill slot 2, and 99 sets mL_end.
    ''' </summary>
    Private Sub txtIn_TextChanged(ByVal index As Short)
        'the text was changed by the user, read it into the program

        If mIsInitialising Then Exit Sub

        ' While mIsInitialising is set, nothing is read or recalculated, so filling the boxes at
        ' start-up does not trigger repeated recalculation.
        Select Case index

            Case 1

                ' VB.Val reads the leading number and gives 0 for empty or non-numeric text, so a
                ' cleared box sets the value to 0 instead of raising an error.
                mH(0) = VB.Val(txtIn_01.Text) / mcvL

            Case 2

                mB(0) = VB.Val(txtIn_02.Text) / mcvL

            Case 3

                mt(0) = VB.Val(txtIn_03.Text) / mcvL

            Case 4

                mFy(0) = VB.Val(txtIn_04.Text) / mcvF
                ' The chord yield-strength text is copied into both brace yield boxes, so one
                ' entry sets the strength text for all three members.
                txtIn_14.Text = CStr(VB.Val(txtIn_04.Text))
                txtIn_24.Text = CStr(VB.Val(txtIn_04.Text))

            Case 5
                'Not used here

            Case 6

                'read in by not used here

                mP_r(0) = VB.Val(txtIn_06.Text) / mcvP

            Case 7

                'read in by not used here
                mMr_ip(0) = VB.Val(txtIn_07.Text) / mcvM

            Case 11

                mH(1) = VB.Val(txtIn_11.Text) / mcvL

            Case 12

                mB(1) = VB.Val(txtIn_12.Text) / mcvL

            Case 13

                mt(1) = VB.Val(txtIn_13.Text) / mcvL

            Case 14

                mFy(1) = VB.Val(txtIn_14.Text) / mcvF

            Case 15
                ' The angle arrives in degrees. Values above 90 are cut to 90 and the box is
                ' rewritten, then the angle is stored in radians; e.g. 120 becomes 90 and then
                ' Pi/2.
                mTheta(1) = VB.Val(txtIn_15.Text)
                If mTheta(1) > 90 Then
                    mTheta(1) = 90
                    txtIn_15.Text = CStr(90)
                End If
                mTheta(1) = (Pi / 180) * mTheta(1)

            Case 16

                mP_r(1) = VB.Val(txtIn_16.Text) / mcvP

            Case 17

                mMr_ip(1) = VB.Val(txtIn_17.Text) / mcvM

            Case 18

                mMr_op(1) = VB.Val(txtIn_18.Text) / mcvM

            Case 21

                mH(2) = VB.Val(txtIn_21.Text) / mcvL

            Case 22

                mB(2) = VB.Val(txtIn_22.Text) / mcvL

            Case 23

                mt(2) = VB.Val(txtIn_23.Text) / mcvL

            Case 24

                mFy(2) = VB.Val(txtIn_24.Text) / mcvF

            Case 25

                mTheta(2) = VB.Val(txtIn_25.Text)
                If mTheta(2) > 90 Then
                    mTheta(2) = 90
                    txtIn_25.Text = CStr(90)
                End If
                mTheta(2) = (Pi / 180) * mTheta(2)

            Case 26

                mP_r(2) = VB.Val(txtIn_26.Text) / mcvP

            Case 27

                mMr_ip(2) = VB.Val(txtIn_27.Text) / mcvM

            Case 28

                mMr_op(2) = VB.Val(txtIn_28.Text) / mcvM

            Case 99

                mL_end = VB.Val(txtIn_Lend.Text) / mcvL

                'the below are not used 
            Case 8
            Case 9
            Case 10
            Case 19
            Case 20

        End Select

        ' This recalculation runs for every index, including the unused ones and any index without
        ' a Case.
        Recalculate_All()

    End Sub

#End Region

#Region "Option button and txt change"

    ''' <summary>
    ''' Each joint option forwards its index only when it becomes checked, so the event raised for
    ''' the option being unchecked does nothing.
    ''' </summary>
    Private Sub optJoint_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_0.CheckedChanged
        If optJoint_0.Checked Then
            optJoint_Changed(0)
        End If
    End Sub

    Private Sub optJoint_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_1.CheckedChanged
        If optJoint_1.Checked Then
            optJoint_Changed(1)
        End If
    End Sub

    Private Sub optJoint_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_2.CheckedChanged
        If optJoint_2.Checked Then
            optJoint_Changed(2)
        End If
    End Sub

    Private Sub optJoint_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_3.CheckedChanged
        If optJoint_3.Checked Then
            optJoint_Changed(3)
        End If
    End Sub

    Private Sub optJoint_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_4.CheckedChanged
        If optJoint_4.Checked Then
            optJoint_Changed(4)
        End If
    End Sub

    Private Sub optSectionRHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSectionRHS.CheckedChanged

        ' The checked handler sets both section flags and the unchecked handler clears only its
        ' own, so the final state is the same whichever handler runs first.
        If optSectionRHS.Checked Then

            mIsRHS = True
            mIsCHS = False

            SetUp_CHS_RHS()

            ' A section switch first reconfigures the screen for the new shape and then clears the
            ' inputs.
            ClearInputData()

        Else

            mIsRHS = False

        End If

    End Sub

    Private Sub optSectionCHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSectionCHS.CheckedChanged
        If optSectionCHS.Checked Then
            mIsCHS = True
            mIsRHS = False

            SetUp_CHS_RHS()

            ClearInputData()
        Else
            mIsCHS = False
        End If
    End Sub

    ''' <summary>
    ''' A switch raises this event in both unit handlers, one checked and one unchecked. Both set
    ''' the same mUnits, so the unit setup and recalculation run twice with the same result.
    ''' </summary>
    Private Sub optUnits_US_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_US.CheckedChanged
        If optUnits_US.Checked Then
            mUnits = "US"
        Else
            mUnits = "UK"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    Private Sub optUnits_UK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_UK.CheckedChanged
        If optUnits_UK.Checked Then
            mUnits = "UK"
        Else
            mUnits = "US"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    Private Sub optDesignMethodLRFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignMethodLRFD.CheckedChanged
        If optDesignMethodLRFD.Checked Then
            mDesignMethod = "LRFD"
        Else
            mDesignMethod = "ASD"
        End If
        ' The window caption shows the current design method after the application name.
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle
        Recalculate_All()
    End Sub


    Private Sub optDesignMethodASD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignMethodASD.CheckedChanged
        If optDesignMethodASD.Checked Then
            mDesignMethod = "ASD"
        Else
            mDesignMethod = "LRFD"
        End If
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle
        Recalculate_All()
    End Sub


    Private Sub txtIn_gap_Enter() Handles txtIn_gap.Enter
        General1.Got_focus_txt(txtIn_gap)
    End Sub

    Private Sub txtIn_gap_Leave() Handles txtIn_gap.Leave
        General1.Lost_focus_txt(txtIn_gap)
    End Sub

    Private Sub txtIn_gap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_gap.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_gap_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_gap.TextChanged
        ' The gap is stored in working length units; besides the recalculation, it sets the scaled
        ' spacing between limbs in the joint drawing.
        mGap = VB.Val(txtIn_gap.Text) / mcvL
        Recalculate_All()
    End Sub


    Private Sub txtIn_olap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub cmdViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcDetails.Click

        ' Each click opens a new editor window and fills it with the current mCalcDetails text
        ' after it is shown.
        Dim newDoc As New frmMainTextEditor
        With newDoc
            .Show()
            .BringToFront()
            .rtbDoc.Text = mCalcDetails
        End With

    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

        ' OpenFile is called only when the user confirms a file; cancelling leaves the current
        ' data as it is.
        With dlgOpen

            .Title = "Open existing joint data file"
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                OpenFile(.FileName)
            End If

        End With
    End Sub

#End Region

End Class
End Namespace
