Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Drawing2D

''' <summary>
''' The local angles of the Roark cases, the load case pictures, the force diagrams, the general
''' report for Word, the section file and the section stresses view.
''' </summary>
Partial Module ROARK1

#Region "Local angles"
    ''' <summary>
    ''' Angle of every ring point (i * step_phase, i = 0 to no_points - 1) measured from the load
    ''' at Phase and folded into 0..pi, so both sides of the load get the same angle. Callers flip
    ''' the shear sign on one half of the ring.
    ''' </summary>
    Public Sub GetLocalX_Array(ByVal Phase As Double, ByRef Q_() As Double)
        Dim i As Short
        Dim defel As Double

        If Phase = 0 Or Phase = 2 * mPi Then
            For i = 0 To no_points - 1
                Q_(i) = i * step_phase
                If Q_(i) > mPi Then
                    Q_(i) = 2 * mPi - Q_(i)
                End If
            Next
        Else
            ' defel is the distance from the node at or before the load to the load itself.
            For i = 0 To no_points - 1
                If Phase >= i * step_phase And Phase < (i + 1) * step_phase Then
                    defel = Phase - i * step_phase
                    Exit For
                End If
            Next
            For i = 0 To no_points - 1
                If i * step_phase + defel <= Phase Then
                    Q_(i) = Phase - i * step_phase
                Else
                    Q_(i) = i * step_phase - Phase
                End If
                If Q_(i) > mPi Then
                    Q_(i) = 2 * mPi - Q_(i)
                End If
            Next
        End If
    End Sub
#End Region

#Region "Load case pictures"
    ' Ring angles are measured clockwise from 12 o'clock, as in picture_12: the point at angle a
    ' on a circle of radius r is (r.sin a, -r.cos a) about the centre of the picture.

    Private Function RingPoint(ByVal r As Double, ByVal angle As Double) As PointF
        Return New PointF(CSng(r * Sin(angle)), CSng(-r * Cos(angle)))
    End Function

    ''' <summary>
    ''' A radial force at the ring angle: an arrow pointing at the ring from outside (w >= 0) or
    ''' from inside (w less than 0), labelled with w.
    ''' </summary>
    Private Sub DrawRadialLoad(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal angle As Double)
        Dim x_offset As Single = 0.15 * sz.Width
        Dim p1, p2 As PointF
        If w >= 0 Then
            p1 = RingPoint(radius, angle)
            p2 = RingPoint(radius + x_offset, angle)
        Else
            p1 = RingPoint(radius, angle)
            p2 = RingPoint(radius - x_offset, angle)
        End If
        ' the pen carries an arrow cap at its start
        g.DrawLine(pen, p1, p2)
        g.DrawString(w, txtFont, Brushes.Black, p2)
    End Sub

    ''' <summary>
    ''' A tangential force at the ring angle, drawn as an arrow along the tangent.
    ''' </summary>
    Private Sub DrawTangentialLoad(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal angle As Double)
        Dim l As Single = 0.1 * sz.Width
        Dim p1 As PointF = RingPoint(radius, angle)
        Dim s As Integer = If(w >= 0, 1, -1)
        Dim p2 As New PointF(CSng(p1.X - s * l * Cos(angle)), CSng(p1.Y - s * l * Sin(angle)))
        g.DrawLine(pen, p1, p2)
        g.DrawString(w, txtFont, Brushes.Black, p2)
    End Sub

    ''' <summary>
    ''' A couple at the ring angle, drawn as a small arc with the value.
    ''' </summary>
    Private Sub DrawCouple(ByVal g As Graphics, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal M As Double, ByVal angle As Double)
        Dim r As Single = 0.04 * sz.Width
        Dim c As PointF = RingPoint(radius, angle)
        g.DrawArc(Pens.Black, c.X - r, c.Y - r, 2 * r, 2 * r, 0, 270)
        g.DrawString(M, txtFont, Brushes.Black, c.X + r, c.Y + r)
    End Sub

    ''' <summary>
    ''' A load spread over the arc from angle a1 to a2, drawn as radial ticks.
    ''' </summary>
    Private Sub DrawArcLoad(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal a1 As Double, ByVal a2 As Double)
        Dim offset As Single = 0.075 * sz.Width
        Dim n As Integer = Max(3, CInt(Abs(a2 - a1) / (mPi / 12)) + 1)
        Dim i As Integer
        Dim a As Double
        For i = 0 To n - 1
            a = a1 + i * (a2 - a1) / (n - 1)
            If w >= 0 Then
                g.DrawLine(pen, RingPoint(radius, a), RingPoint(radius + offset, a))
            Else
                g.DrawLine(pen, RingPoint(radius, a), RingPoint(radius - offset, a))
            End If
        Next i
        g.DrawString(w, txtFont, Brushes.Black, RingPoint(radius + 2 * offset, (a1 + a2) / 2))
    End Sub

    ''' <summary>
    ''' The support reaction of the Roark cases: a short bar opposite the load axis.
    ''' </summary>
    Private Sub DrawBaseSupport(ByVal g As Graphics, ByVal radius As Double, ByRef sz As SizeF, ByVal Phase As Double)
        Dim l As Single = 0.05 * sz.Width
        Dim c As PointF = RingPoint(radius, Phase + mPi)
        g.DrawLine(Pens.Black, c.X - CSng(l * Cos(Phase)), c.Y - CSng(l * Sin(Phase)), c.X + CSng(l * Cos(Phase)), c.Y + CSng(l * Sin(Phase)))
    End Sub

    ' Roark cases with W and theta: equal loads at theta either side of the phase axis.
    Sub picture_2(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase + Theta)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase - Theta)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_4(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase + Theta)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase - Theta)
        picture_20(g, pen, txtFont, radius, sz, 2 * w, Phase)
    End Sub

    Sub picture_5(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawTangentialLoad(g, pen, txtFont, radius, sz, w, Phase + Theta)
        DrawTangentialLoad(g, pen, txtFont, radius, sz, -w, Phase - Theta)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_8(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawCouple(g, txtFont, radius, sz, w, Phase + Theta)
        DrawCouple(g, txtFont, radius, sz, -w, Phase - Theta)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_9(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase + Theta)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase - Theta)
        DrawCouple(g, txtFont, radius, sz, w, Phase + Theta)
        DrawCouple(g, txtFont, radius, sz, -w, Phase - Theta)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_18(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phi As Double, ByVal Phase As Double)
        ' a load over the arc from theta to phi
        DrawArcLoad(g, pen, txtFont, radius, sz, w, Phase + Theta, Phase + Phi)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_19(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Phase As Double)
        ' a load at the phase angle carried by the reaction opposite
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_20(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Phase As Double)
        ' the ring's own weight w round the whole ring, supported at the base
        DrawArcLoad(g, pen, txtFont, radius, sz, w, Phase, Phase + 2 * mPi)
        DrawBaseSupport(g, radius, sz, Phase)
    End Sub

    Sub picture_820(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        picture_8(g, pen, txtFont, radius, sz, w, Theta, Phase)
        picture_20(g, pen, txtFont, radius, sz, w, Phase)
    End Sub

    Sub picture_920(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        picture_9(g, pen, txtFont, radius, sz, w, Theta, Phase)
        picture_20(g, pen, txtFont, radius, sz, w, Phase)
    End Sub

    Sub picture_1820(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phi As Double, ByVal Phase As Double)
        picture_18(g, pen, txtFont, radius, sz, w, Theta, Phi, Phase)
        ' case 20 half a turn away, as calc_comb_forces applies it
        picture_20(g, pen, txtFont, radius, sz, w, mPi + Phase)
    End Sub

    ' 2D cases: 90 a global X force and 91 a global Y force at the node at theta, 92 a radial
    ' force at the phase angle, 93 and 94 loads spread over the ring from theta either side of the
    ' phase axis, 95 a couple at the phase angle.
    Sub picture_90(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim l As Single = 0.15 * sz.Width
        Dim p1 As PointF = RingPoint(radius, Theta)
        Dim p2 As New PointF(p1.X - CSng(Sign(w) * l), p1.Y)
        g.DrawLine(pen, p1, p2)
        g.DrawString(w, txtFont, Brushes.Black, p2)
    End Sub

    Sub picture_91(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim l As Single = 0.15 * sz.Width
        Dim p1 As PointF = RingPoint(radius, Theta)
        Dim p2 As New PointF(p1.X, p1.Y + CSng(Sign(w) * l))
        g.DrawLine(pen, p1, p2)
        g.DrawString(w, txtFont, Brushes.Black, p2)
    End Sub

    Sub picture_92(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Phase As Double)
        DrawRadialLoad(g, pen, txtFont, radius, sz, w, Phase)
    End Sub

    Sub picture_93(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawArcLoad(g, pen, txtFont, radius, sz, w, Phase + Theta, Phase + 2 * mPi - Theta)
    End Sub

    Sub picture_94(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        DrawArcLoad(g, pen, txtFont, radius, sz, w, Phase + Theta, Phase + 2 * mPi - Theta)
    End Sub

    Sub picture_95(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Phase As Double)
        DrawCouple(g, txtFont, radius, sz, w, Phase)
    End Sub
#End Region

#Region "Force diagrams"
    ''' <summary>
    ''' Draws values() round the ring (node i at i steps clockwise from 12 o'clock), offset
    ''' normal to the ring in proportion to the value, and joins the ends.
    ''' </summary>
    Private Function DrawRingDiagram(ByVal values() As Double, ByVal wid As Single, ByVal hgt As Single, ByVal colour As Color, ByVal outward As Boolean) As Bitmap

        Dim bm As New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Color.White)
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TranslateTransform(wid / 2, hgt / 2)

        Dim r As Double = wid / 4
        gr.DrawEllipse(Pens.Black, CSng(-r), CSng(-r), CSng(2 * r), CSng(2 * r))

        If values Is Nothing Or no_points < 2 Then Return bm

        Dim i, n As Integer
        Dim vmax As Double = 0
        Dim first, last As Integer
        If A_2D Then
            first = 1 : last = no_points
        Else
            first = 0 : last = no_points - 1
        End If
        For i = first To Min(last, UBound(values))
            vmax = Max(vmax, Abs(values(i)))
        Next i
        If vmax = 0 Then Return bm

        Dim scale As Double = 0.18 * wid / vmax
        Dim pts As New List(Of PointF)
        Dim pen As New Pen(colour, 1)
        Dim a, rr As Double
        For i = first To Min(last, UBound(values))
            n = If(A_2D, i - 1, i)
            a = n * step_phase
            rr = r + If(outward, 1, -1) * values(i) * scale
            Dim p As PointF = RingPoint(rr, a)
            gr.DrawLine(pen, RingPoint(r, a), p)
            pts.Add(p)
        Next i
        pts.Add(pts(0))
        gr.DrawLines(New Pen(colour, 2), pts.ToArray)

        gr.Dispose()
        Return bm
    End Function

    ''' <summary>
    ''' Bending moment, plotted on the tension side of the ring.
    ''' </summary>
    Public Function DrawBendingMomentBMP(ByVal wid As Single, ByVal hgt As Single) As Bitmap
        Return DrawRingDiagram(moment_tot, wid, hgt, Color.Blue, False)
    End Function

    ''' <summary>
    ''' Hoop (axial) load, compression plotted inside the ring.
    ''' </summary>
    Public Function DrawHoopLoadBMP(ByVal wid As Single, ByVal hgt As Single) As Bitmap
        Return DrawRingDiagram(axial_tot, wid, hgt, Color.Red, True)
    End Function

    ''' <summary>
    ''' Radial shear.
    ''' </summary>
    Public Function DrawRadialShearBMP(ByVal wid As Single, ByVal hgt As Single) As Bitmap
        Return DrawRingDiagram(shear_tot, wid, hgt, Color.Green, True)
    End Function
#End Region

#Region "Word report, section file, section stresses"
    ''' <summary>
    ''' The general report typed into Word: section data, load combination, maximum stresses and
    ''' the member actions round the ring.
    ''' </summary>
    Private Sub Print_gen_rpt_WORD(ByVal UserName As String, ByVal Contract As String, ByVal RefNumber As String)

        Dim w As Short
        Dim array_start, array_end As Short
        Dim member As cRingStiffener = gcRing

        With mobjWord.selection
            .font.Name = "Courier New"
            .font.SIZE = 9
            .typetext(vbCrLf)
            .font.Bold = True
            If A_2D Then
                .typetext("Ring loading solved by a 2D analysis with nodes at every " & Format(step_phase * 180 / mPi, "0") & " degrees." & vbCrLf)
            Else
                .typetext("Ring loading solved by Roark's formulas for stress & strain (Young, 6th ed., tables 16 & 17)." & vbCrLf)
            End If
            .font.Bold = False
            .typetext(vbCrLf)
            .typetext("Section data (mm)" & vbCrLf)
            .typetext("  radius to outer flange = " & CStr(member.OuterRadius) & vbCrLf)
            .typetext("  outer flange " & Format(member.OuterFlangeWidth, "0.0") & " x " & Format(member.OuterFlangeThickness, "0.0") & _
                      "   web " & Format(member.WebHeight, "0.0") & " x " & Format(member.WebThickness, "0.0") & _
                      "   inner flange " & Format(member.InnerFlangeWidth, "0.0") & " x " & Format(member.InnerFlangeThickness, "0.0") & vbCrLf)
            .typetext("  area = " & Format(member.AreaXSA, "0.0") & " mm^2   I centroid = " & Format(member.Icentroidal / 1000000.0#, "0.00") & " x10^6 mm^4" & vbCrLf)
            .typetext("  z outer = " & Format(member.ElasticModZOuter / 1000.0#, "0.00") & " x10^3 mm^3   z inner = " & Format(member.ElasticModZInner / 1000.0#, "0.00") & " x10^3 mm^3" & vbCrLf)
            .typetext("  k outer = " & Format(member.CurvedBeamKouter, "0.00") & "   k inner = " & Format(member.CurvedBeamKinner, "0.00") & _
                      "   radius to centroid = " & Format(member.RadiusToCentroid, "0.0") & vbCrLf)
            .typetext(vbCrLf)

            .typetext("Load combination" & vbCrLf)
            .typetext("  Case" & vbTab & "W or M" & vbTab & "theta" & vbTab & "phi" & vbTab & "phase" & vbCrLf)
            For w = 1 To array_count
                If comb_(w, 3) <> 0.0# Then
                    .typetext("  " & comb_(w, 2) & vbTab & comb_(w, 3) & vbTab & Format(comb_(w, 4) * 180 / mPi, "0.0") & vbTab & _
                              Format(comb_(w, 5) * 180 / mPi, "0.0") & vbTab & Format(comb_(w, 6) * 180 / mPi, "0.0") & vbCrLf)
                End If
            Next w
            .typetext(vbCrLf)

            .typetext("Maximum section stresses (MPa)" & vbCrLf)
            .typetext("  axial = " & Format(max_fa, "0.00") & "   bend = " & Format(max_fb, "0.00") & _
                      "   max(fax + fb) = " & Format(max_comb, "0.00") & "   shear = " & Format(max_fv, "0.00") & vbCrLf)
            .typetext(vbCrLf)

            If A_2D Then
                .typetext("Support reactions" & vbCrLf)
                .typetext("  Node" & vbTab & "FX (kN)" & vbTab & "FY (kN)" & vbTab & "MZ (kNm)" & vbCrLf)
                For w = 1 To gNumbReleases
                    .typetext("  " & Format(g2Dreactions(w, 0), "0") & vbTab & Format(g2Dreactions(w, 1), "0.00") & vbTab & _
                              Format(g2Dreactions(w, 2), "0.00") & vbTab & Format(g2Dreactions(w, 3), "0.00") & vbCrLf)
                Next w
                .typetext(vbCrLf)
                array_start = 1
                array_end = no_points
            Else
                array_start = 0
                array_end = no_points - 1
            End If

            .typetext("Member actions and stresses (angle clockwise from 12 o'clock)" & vbCrLf)
            .typetext("  Angle" & vbTab & "Moment" & vbTab & "Axial" & vbTab & "Shear" & vbTab & "fb(o)" & vbTab & "fb(i)" & vbTab & "fa" & vbTab & "fv" & vbTab & "fb+fa" & vbCrLf)
            .typetext("  (deg)" & vbTab & "(kNm)" & vbTab & "(kN)" & vbTab & "(kN)" & vbTab & "(MPa)" & vbTab & "(MPa)" & vbTab & "(MPa)" & vbTab & "(MPa)" & vbTab & "(MPa)" & vbCrLf)
            For w = array_start To array_end
                .typetext("  " & Format(If(A_2D, w - 1, w) * step_phase * 180 / mPi, "0") & vbTab & _
                          Format(moment_tot(w) / 1000.0#, "0.00") & vbTab & Format(axial_tot(w), "0.00") & vbTab & _
                          Format(shear_tot(w), "0.00") & vbTab & Format(f_bo_(w), "0.0") & vbTab & Format(f_bi_(w), "0.0") & vbTab & _
                          Format(f_ax_(w), "0.0") & vbTab & Format(f_v_(w), "0.0") & vbTab & Format(f_comb_(w), "0.0") & vbCrLf)
            Next w
        End With

    End Sub

    ''' <summary>
    ''' Writes the section in the line layout SectionRestore reads: the shape code, then the
    ''' values of txt_sect0 to txt_sect6 (outer flange width and thickness, web height and
    ''' thickness, inner flange thickness and width, ring outer radius), one a line.
    ''' </summary>
    Public Sub SectionSave(ByVal fname As String)
        Dim f As Short = FreeFile()
        FileOpen(f, fname, OpenMode.Output)
        PrintLine(f, gSectionShape)
        PrintLine(f, CStr(mW_out))
        PrintLine(f, CStr(mT_out))
        PrintLine(f, CStr(mH_web))
        PrintLine(f, CStr(mT_web))
        PrintLine(f, CStr(mT_in))
        PrintLine(f, CStr(mW_in))
        PrintLine(f, CStr(mRing_OR))
        FileClose(f)
    End Sub

    ''' <summary>
    ''' Lists the actions at every ring point in frmSectionStresses; clicking a line shows the
    ''' stresses through the section at that angle.
    ''' </summary>
    Public Sub LoadformSectionStresses()
        Dim i, array_start, array_end As Short
        Dim s As String

        If A_2D Then
            array_start = 0
            array_end = no_points
        Else
            array_start = 0
            array_end = no_points - 1
        End If

        With frmSectionStresses
            .lstSections.Items.Clear()
            ' list index i is array index i, as lstSections_SelectedIndexChanged reads them
            For i = array_start To array_end
                s = Format(If(A_2D, Max(i - 1, 0), i) * step_phase * 180 / mPi, "0") & vbTab & _
                    Format(moment_tot(i) / 1000.0#, "0.00") & vbTab & _
                    Format(axial_tot(i), "0.00") & vbTab & _
                    Format(shear_tot(i), "0.00")
                .lstSections.Items.Add(s)
            Next i
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Von Mises stress sqrt(f^2 + 3.fv^2) from the combined stress and the shear stress at
    ''' every ring point, as text for frm_vonmises.
    ''' </summary>
    Public Function VonMisesStresses() As String
        Dim sb As New System.Text.StringBuilder
        Dim i, array_start, array_end As Short
        Dim fvm, fmax As Double

        If f_comb_ Is Nothing Then Return ""
        If A_2D Then
            array_start = 1
            array_end = no_points
        Else
            array_start = 0
            array_end = no_points - 1
        End If
        sb.AppendLine("Angle" & vbTab & "fa+fb" & vbTab & "fv" & vbTab & "f von Mises")
        sb.AppendLine("(deg)" & vbTab & "(MPa)" & vbTab & "(MPa)" & vbTab & "(MPa)")
        For i = array_start To array_end
            fvm = Sqrt(f_comb_(i) ^ 2 + 3 * f_v_(i) ^ 2)
            fmax = Max(fmax, fvm)
            sb.AppendLine(Format(If(A_2D, i - 1, i) * step_phase * 180 / mPi, "0") & vbTab & _
                          Format(f_comb_(i), "0.0") & vbTab & Format(f_v_(i), "0.0") & vbTab & Format(fvm, "0.0"))
        Next i
        sb.AppendLine("")
        sb.AppendLine("Maximum von Mises stress = " & Format(fmax, "0.0") & " MPa")
        Return sb.ToString
    End Function
#End Region

End Module
