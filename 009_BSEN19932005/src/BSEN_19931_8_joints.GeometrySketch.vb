' Draws a to-scale sketch of the chord and its braces into a bitmap, and turns edits in the form's
' text boxes and option buttons into updates of shared fields such as mH, mTheta, mGap and
' mOverlapRatio. Each edit handler forwards to txtIn_TextChanged or txtReinforcement_Changed, or
' sets a field itself, then calls Recalculate_All. Draw_geometryBMP only reads those fields, so
' brace angles must already be stored in radians by the time it runs. The mIsInitialising flag
' makes the indexed handlers do nothing while the form is being filled in.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns a new bitmap of size wid by hgt and disposes its own Graphics, so the caller owns
    ''' the bitmap. Vertical sizes scale with hgt, while the origin and chord length come from
    ''' picPlot's current size. The method needs mH(0) and every used mTheta to be nonzero, because
    ''' it divides by mH(0) and by Sin and Tan of the angles.
    ''' </summary>
    Private Function Draw_geometryBMP(ByVal wid As Single, ByVal hgt As Single) As Bitmap
        Dim mybitmap As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)
        Dim bmGraphics As Graphics = Graphics.FromImage(mybitmap)

        Dim i As Short
        ' These are Long, so under Option Strict Off every Double coordinate assigned to them is
        ' rounded to a whole pixel before it is used.
        Dim j, k As Long
        Dim x, n As Long
        Dim v, w As Long

        Dim rect_member_SolidBrush As New SolidBrush(Color.DarkSlateGray)
        Dim rect_brace1_SolidBrush As New SolidBrush(Color.Gray)
        Dim rect_brace2_SolidBrush As New SolidBrush(Color.DarkBlue)
        Dim rect_brace3_SolidBrush As New SolidBrush(Color.DarkRed)
        Dim White_brush As SolidBrush = New SolidBrush(Color.White)

        ' myPoints holds the four corners of one brace and is reused for each brace in turn.
        ' myPoints_overlap holds brace 1 in the single and K branches. myPoints_ecc_brace holds
        ' the two ends of whichever dashed centreline is being drawn.
        Dim myPoints(3) As Point
        Dim myPoints_overlap(3) As Point
        Dim myPoints_ecc_brace(1) As Point

        Dim memberHeight As Long

        bmGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        bmGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        bmGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        With bmGraphics

            Dim myPen As Pen
            myPen = New Pen(Color.DarkSlateGray, 1)
            Dim blkpen As Pen
            blkpen = New Pen(Color.Black, 1)
            Dim whtpen As Pen
            whtpen = New Pen(Color.White, 1)
            Dim x_rect As Rectangle

            Dim scale As Double
            Dim brace_wid As Long
            Dim x_pos As Long
            Dim measure As SizeF

            Dim myDash_pen As Pen
            ' The dash lengths are multiples of the pen width, giving a long-dash, short-dash
            ' pattern. The pen is white so the centrelines show up on the dark member and brace
            ' fills.
            Dim dashValues As Single() = {8, 2, 2, 2}
            myDash_pen = New Pen(Color.White, 1)
            myDash_pen.DashPattern = dashValues

            Dim myFontBlack As New Font("Arial", 10, FontStyle.Regular)
            Dim myFontBlackBold As New Font("Arial", 10, FontStyle.Bold)
            Dim myFontBlackBoldBig As New Font("Arial", 12, FontStyle.Bold)


            '        Do scale adjustment here
            '       *********************************************************
            Dim picwid As Long    'try and fill current picture
            Dim pichgt As Long
            picwid = picPlot.Width
            pichgt = picPlot.Height

            ' The origin moves to mid-width and two thirds down the picture. The chord is centred
            ' on y = 0 and its top face sits at y = -memberHeight/2, so braces are built upward
            ' from that face, using negative y because screen y grows downward.
            .TranslateTransform(picwid / 2, 2 / 3 * pichgt) '  Make Origin


            '        Draw main member
            '       *********************************************************
            scale = 0.15 * hgt / mH(0)
            ' scale turns member sizes into pixels, and the chord depth always comes out as 15% of
            ' hgt whatever mH(0) is. For example, hgt 400 and mH(0) 200 give scale 0.3 and
            ' memberHeight 60. Brace widths use the same scale, so they keep their true size
            ' relative to the chord.
            memberHeight = mH(0) * scale
            x_rect.Height = CInt(mH(0) * scale)
            ' The chord length is not to scale: it is always 80% of the picture width and is
            ' centred on the origin. For example, picwid 500 gives width 400 and X = -200.
            x_rect.Width = CInt(0.8 * picwid)
            x_rect.X = CInt(-x_rect.Width / 2)
            x_rect.Y = CInt(-x_rect.Height / 2)
            Call .FillRectangle(rect_member_SolidBrush, x_rect)

            Dim x_ratio As Double = -0.5
            measure = .MeasureString("Chord", myFontBlack)
            ' The label is centred on the origin by moving it left half its measured width. Its
            ' top is placed at y equal to the chord depth, which is half a depth below the bottom
            ' face (for example, y 60 with the bottom face at 30).
            j = x_ratio * measure.Width
            k = x_rect.Height
            Call .DrawString("Chord", myFontBlackBold, Brushes.Black, j, k)

            'draw line for centre of gravity
            myPoints_ecc_brace(0).X = -x_rect.Width / 2
            ' This dashed line runs along y = 0 across the whole chord to mark its centreline.
            myPoints_ecc_brace(0).Y = 0
            myPoints_ecc_brace(1).X = x_rect.Width / 2
            myPoints_ecc_brace(1).Y = 0
            bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))


            '        Draw overlapping brace FIRST, next brace
            '       *********************************************************


            x = 0.3 * hgt
            ' x, set just above, is the drawn length of every brace, at 30% of hgt. n is the drop
            ' from the chord's top face at which each dashed brace centreline starts, so the line
            ' ends 0.4 memberHeight below the chord axis and visibly crosses it. For example,
            ' memberHeight 60 gives n 54 and a start at y = -30 + 54 = 24.
            n = 0.9 * memberHeight

            ' In this three-brace layout, brace 3 straddles the origin, brace 1 sits to its left
            ' and brace 2 to its right. Each outer brace is separated from brace 3 by scale*mGap.
            If mIs_2KT Then ' for multi-braced connections....

                i = 3
                brace_wid = scale * mH(i)
                x_pos = 0
                ' v is half the brace's footprint along the chord face, brace_wid / sinθ halved.
                ' For example, brace_wid 30 at 30° gives v 30, and at 90° gives v 15. The angle
                ' must be in radians, which txtIn_TextChanged stores.
                v = 0.5 * brace_wid / Sin(mTheta(i))
                ' w keeps brace 3's half footprint so that braces 1 and 2 can be placed relative
                ' to its foot edges at -w and +w.
                w = v
                ' Corner 0 is the left foot on the top face. Corner 1 is that edge's far end, x
                ' along the brace going up and to the left. Corner 2 is moved brace_wid at right
                ' angles from corner 1. Corner 3 is the right foot, 2v along the face. Because the
                ' footprint is brace_wid/sinθ, edge 3 to 2 comes out parallel to edge 0 to 1.
                myPoints(0).X = -(x_pos + v)
                myPoints(0).Y = -memberHeight / 2
                myPoints(1).X = myPoints(0).X - x * Cos(mTheta(i))
                myPoints(1).Y = myPoints(0).Y - x * Sin(mTheta(i))
                myPoints(2).X = myPoints(1).X + brace_wid * Cos(PI / 2 - mTheta(i))
                myPoints(2).Y = myPoints(1).Y - brace_wid * Sin(PI / 2 - mTheta(i))
                myPoints(3).X = myPoints(0).X + 2 * v
                myPoints(3).Y = myPoints(0).Y

                ' Any exception inside this block is swallowed. The rest of this brace's label and
                ' centreline is skipped, and drawing goes on with the next brace.
                Try
                    Call .FillPolygon(rect_brace3_SolidBrush, myPoints)
                    ' The label is placed roughly in the middle of the brace: x halfway between
                    ' the tip corner 1 and foot corner 3, and y halfway between the face and
                    ' corner 2.
                    j = (myPoints(1).X + myPoints(3).X) / 2
                    k = (myPoints(0).Y + myPoints(2).Y) / 2
                    Call .DrawString(CStr(i), myFontBlackBold, Brushes.White, j, k)

                    'ecc from CL
                    x_pos = 0
                    ' The start point is n/tanθ to the right of x_pos and n below the face. Going
                    ' back along the brace direction, the line crosses the top face exactly at
                    ' x_pos, which is the middle of brace 3's foot, and then runs x up the brace.
                    myPoints_ecc_brace(0).X = x_pos + n / Tan(mTheta(i))
                    myPoints_ecc_brace(0).Y = -memberHeight / 2 + n
                    myPoints_ecc_brace(1).X = myPoints_ecc_brace(0).X - x * Cos(mTheta(i))
                    myPoints_ecc_brace(1).Y = myPoints_ecc_brace(0).Y - x * Sin(mTheta(i))
                    bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))
                Catch ex As Exception
                End Try



                i = 1
                brace_wid = scale * mH(i)
                v = 0.5 * brace_wid / Sin(mTheta(i))
                ' Brace 1's foot spans -(x_pos+v) to -(x_pos-v), so its right edge lands at -(w +
                ' scale*mGap), one scaled gap left of brace 3's foot. For example, w 30, gap 3 px
                ' and v 20 give x_pos 53 and a foot from -73 to -33.
                x_pos = w + scale * mGap + v
                myPoints(0).X = -(x_pos + v)
                myPoints(0).Y = -memberHeight / 2
                myPoints(1).X = myPoints(0).X - x * Cos(mTheta(i))
                myPoints(1).Y = myPoints(0).Y - x * Sin(mTheta(i))
                myPoints(2).X = myPoints(1).X + brace_wid * Cos(PI / 2 - mTheta(i))
                myPoints(2).Y = myPoints(1).Y - brace_wid * Sin(PI / 2 - mTheta(i))
                myPoints(3).X = myPoints(0).X + 2 * v
                myPoints(3).Y = myPoints(0).Y

                Try
                    Call .FillPolygon(rect_brace1_SolidBrush, myPoints)
                    j = (myPoints(1).X + myPoints(3).X) / 2
                    k = (myPoints(0).Y + myPoints(2).Y) / 2
                    Call .DrawString(CStr(i), myFontBlackBold, Brushes.White, j, k)

                    'new section for ecc brace
                    x_pos = -x_pos
                    ' With x_pos negated, this line crosses the top face at the middle of brace
                    ' 1's foot and leans up to the left like the brace.
                    myPoints_ecc_brace(0).X = x_pos + n / Tan(mTheta(i))
                    myPoints_ecc_brace(0).Y = -memberHeight / 2 + n
                    myPoints_ecc_brace(1).X = myPoints_ecc_brace(0).X - x * Cos(mTheta(i))
                    myPoints_ecc_brace(1).Y = myPoints_ecc_brace(0).Y - x * Sin(mTheta(i))
                    bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))
                    'end section for ecc brace
                Catch ex As Exception
                End Try

                'next brace

                i = 2
                brace_wid = scale * mH(i)
                v = 0.5 * brace_wid / Sin(mTheta(i))


                ' Brace 2 mirrors brace 1: its left foot edge at x_pos - v equals w + scale*mGap,
                ' one scaled gap right of brace 3. The brace leans up to the right, so corner 1
                ' adds x·cosθ.
                x_pos = w + scale * mGap + v
                myPoints(0).X = x_pos - v  'centres of gravity are not common
                myPoints(0).Y = -memberHeight / 2

                myPoints(1).X = myPoints(0).X + x * Cos(mTheta(i))
                myPoints(1).Y = myPoints(0).Y - x * Sin(mTheta(i))
                myPoints(2).X = myPoints(1).X + brace_wid * Cos(PI / 2 - mTheta(i))
                ' For a brace leaning right, the perpendicular offset points down and to the
                ' right. This keeps edge 3 to 2 parallel to edge 0 to 1, but it is shorter by
                ' brace_wid·cotθ.
                myPoints(2).Y = myPoints(1).Y + brace_wid * Sin(PI / 2 - mTheta(i))
                myPoints(3).X = myPoints(0).X + 2 * v
                myPoints(3).Y = myPoints(0).Y

                Try
                    Call .FillPolygon(rect_brace2_SolidBrush, myPoints)
                    j = (myPoints(0).X + myPoints(2).X) / 2
                    ' The y position is the negative of half of memberHeight minus corner 1's y.
                    ' For example, memberHeight 60, x 120 and θ 30° put corner 1 at y -90, so the
                    ' label goes at y -75.
                    k = -(memberHeight - myPoints(1).Y) / 2
                    Call .DrawString(CStr(i), myFontBlackBold, Brushes.White, j, k)

                    'new section for ecc brace
                    x_pos = myPoints(0).X + v
                    myPoints_ecc_brace(0).X = x_pos - n / Tan(mTheta(i))
                    myPoints_ecc_brace(0).Y = -memberHeight / 2 + n
                    myPoints_ecc_brace(1).X = myPoints_ecc_brace(0).X + x * Cos(mTheta(i))
                    myPoints_ecc_brace(1).Y = myPoints_ecc_brace(0).Y - x * Sin(mTheta(i))
                    bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))
                    'end section for ecc brace
                Catch ex As Exception
                End Try

            Else

                'for all other types ...........SINGLE BRACED AND K-GAP/K-OLAP JOINTS
                'do overlap brace

                If (mIs_Kgap) Or (mIs_Kolap) Then 'show the K-gap , or K-Olap member
                    ' Brace 2 is drawn only for the K-gap and K-overlap cases, and always before
                    ' brace 1. In the overlap case, brace 1 is painted over the shared part of the
                    ' foot.
                    i = 2
                    brace_wid = scale * mH(i)
                    ' Unlike the three-brace branch, v here is the whole footprint brace_wid/sinθ,
                    ' not half of it.
                    v = brace_wid / Sin(mTheta(i))
                    If mIs_Kgap Then
                        ' Brace 1's foot always ends at the origin, so a gap foot starting at
                        ' scale*mGap leaves a visible gap of exactly that many pixels.
                        x_pos = scale * mGap   'mid-point
                    Else
                        ' For an overlap, the foot starts mOverlapRatio percent of its own
                        ' footprint to the left of the origin. For example, v 40 and a ratio of 50
                        ' give x_pos -20, so half of brace 2's foot lies under brace 1.
                        x_pos = -mOverlapRatio / 100 * v   'from mid-point
                    End If

                    myPoints(0).X = x_pos
                    myPoints(0).Y = -memberHeight / 2

                    myPoints(1).X = myPoints(0).X + x * Cos(mTheta(i))
                    myPoints(1).Y = myPoints(0).Y - x * Sin(mTheta(i))
                    myPoints(2).X = myPoints(1).X + brace_wid * Cos(PI / 2 - mTheta(i))
                    myPoints(2).Y = myPoints(1).Y + brace_wid * Sin(PI / 2 - mTheta(i))
                    myPoints(3).X = myPoints(0).X + v
                    myPoints(3).Y = myPoints(0).Y

                    Try
                        Call .FillPolygon(rect_brace2_SolidBrush, myPoints)
                        j = (myPoints(0).X + myPoints(2).X) / 2
                        k = -(memberHeight - myPoints(1).Y) / 2
                        If mIs_Kolap Then
                            Call .DrawString(CStr(i), myFontBlackBold, Brushes.White, j, k)
                        Else
                            Call .DrawString(CStr(i), myFontBlackBold, White_brush, j, k)
                        End If

                        'ecc from CL
                        x_pos = myPoints(0).X + v / 2
                        myPoints_ecc_brace(0).X = x_pos - n / Tan(mTheta(i))
                        myPoints_ecc_brace(0).Y = -memberHeight / 2 + n
                        myPoints_ecc_brace(1).X = myPoints_ecc_brace(0).X + x * Cos(mTheta(i))
                        myPoints_ecc_brace(1).Y = myPoints_ecc_brace(0).Y - x * Sin(mTheta(i))
                        bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))
                        'end section for ecc brace
                    Catch ex As Exception
                    End Try

                End If
                'do the single brace
                i = 1
                brace_wid = scale * mH(i)
                v = brace_wid / Sin(mTheta(i))
                ' The corner order here differs from myPoints. Corner 0 is the right foot, fixed
                ' at the origin. Corner 1 is the left foot at -v. Corner 2 is the tip going up and
                ' to the left. Corner 3 is the tip moved brace_wid at right angles back toward the
                ' foot.
                myPoints_overlap(0).X = 0
                myPoints_overlap(0).Y = -memberHeight / 2

                myPoints_overlap(1).X = myPoints_overlap(0).X - v
                myPoints_overlap(1).Y = myPoints_overlap(0).Y

                myPoints_overlap(2).X = myPoints_overlap(1).X - x * Cos(mTheta(i))
                myPoints_overlap(2).Y = myPoints_overlap(1).Y - x * Sin(mTheta(i))
                myPoints_overlap(3).X = myPoints_overlap(2).X + brace_wid * Cos(PI / 2 - mTheta(i))
                myPoints_overlap(3).Y = myPoints_overlap(2).Y - brace_wid * Sin(PI / 2 - mTheta(i))

                Try
                    Call .FillPolygon(rect_brace1_SolidBrush, myPoints_overlap)
                    ' The label sits halfway between the foot at the origin and the tip corner 2
                    ' across, and halfway between the left foot and the offset tip in height.
                    j = (myPoints_overlap(0).X + myPoints_overlap(2).X) / 2
                    k = (myPoints_overlap(1).Y + myPoints_overlap(3).Y) / 2
                    If mIs_Kolap Then
                        Call .DrawString(CStr(i), myFontBlackBold, Brushes.White, j, k)
                    Else
                        Call .DrawString(CStr(i), myFontBlackBold, White_brush, j, k)
                    End If

                    'ecc from CL
                    x_pos = -v / 2
                    myPoints_ecc_brace(0).X = x_pos + n / Tan(mTheta(i))
                    myPoints_ecc_brace(0).Y = -memberHeight / 2 + n
                    myPoints_ecc_brace(1).X = myPoints_ecc_brace(0).X - x * Cos(mTheta(i))
                    myPoints_ecc_brace(1).Y = myPoints_ecc_brace(0).Y - x * Sin(mTheta(i))
                    bmGraphics.DrawLine(myDash_pen, myPoints_ecc_brace(0), myPoints_ecc_brace(1))
                    'end section for ecc brace
                Catch ex As Exception
                End Try

            End If


            ' Pens and fonts are freed here, and brushes and the Graphics object after the With
            ' block. The returned bitmap is left for the caller to dispose. The shared
            ' Brushes.White is never disposed.
            myPen.Dispose()
            blkpen.Dispose()
            whtpen.Dispose()
            myDash_pen.Dispose()
            myFontBlack.Dispose()
            myFontBlackBold.Dispose()
            myFontBlackBoldBig.Dispose()

        End With

        rect_member_SolidBrush.Dispose()
        rect_brace1_SolidBrush.Dispose()
        rect_brace2_SolidBrush.Dispose()
        rect_brace3_SolidBrush.Dispose()
        White_brush.Dispose()
        bmGraphics.Dispose()

        Return mybitmap
    End Function

    ''' <summary>
    ''' Any casing of "CLEAR" hides the error label, and any other text shows it as the message. A
    ''' Nothing argument makes ToUpper throw.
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
    ''' The index gives the member in its tens digit (0 for the chord, 1 to 3 for the braces) and
    ''' the property in its units digit. Val reads only the leading number, so text that does not
    ''' start with a number stores 0. Every index, including 5 and unmatched ones, still ends in
    ''' Recalculate_All.
    ''' </summary>
    Private Sub txtIn_TextChanged(ByVal index As Short)
        If mIsInitialising Then Exit Sub

        Select Case index

            Case 1
                mH(0) = Val(txtIn_01.Text)
            Case 2
                mB(0) = Val(txtIn_02.Text)
            Case 3
                mt(0) = Val(txtIn_03.Text)
            Case 4
                mFy(0) = Val(txtIn_04.Text)

                ' Copying the chord's yield into the three brace boxes raises their TextChanged
                ' handlers when the text changes. That re-enters this method with 14, 24 and 34,
                ' which sets mFy(1) to mFy(3) and recalculates once per box.
                txtIn_14.Text = CStr(mFy(0))
                txtIn_24.Text = CStr(mFy(0))
                txtIn_34.Text = CStr(mFy(0))

            Case 5
                'mfu
            Case 6
                ' Forces are stored at 1000 times the typed value and moments at 1,000,000 times.
                ' For example, 12.5 typed here stores 12500.
                mN_Ed(0) = Val(txtIn_06.Text) * 1000
            Case 7
                mM0_Ed = Val(txtIn_07.Text) * 1000000


                '      BRACE 1
            Case 11
                mH(1) = Val(txtIn_11.Text)
            Case 12
                mB(1) = Val(txtIn_12.Text)
            Case 13
                mt(1) = Val(txtIn_13.Text)
            Case 14
                mFy(1) = Val(txtIn_14.Text)
            Case 15
                mTheta(1) = Val(txtIn_15.Text)
                ' Only the upper limit is enforced, so 0 or negative angles pass through even
                ' though the drawing divides by Sin and Tan of them. Rewriting the text re-enters
                ' this method with "90" before this call finishes. Both paths end with π/2 stored.
                If mTheta(1) > 90 Then
                    mTheta(1) = 90
                    txtIn_15.Text = CStr(90)
                End If

                ' Degrees are converted to radians because Draw_geometryBMP passes mTheta straight
                ' to Sin, Cos and Tan. For example, 45 becomes about 0.7854.
                mTheta(1) = PI / 180 * (mTheta(1))
            Case 16
                mN_Ed(1) = Val(txtIn_16.Text) * 1000
            Case 17
                mMip_Ed(1) = Val(txtIn_17.Text) * 1000000
            Case 18
                mMop_Ed(1) = Val(txtIn_18.Text) * 1000000

                '      BRACE 2
            Case 21
                mH(2) = Val(txtIn_21.Text)
            Case 22
                mB(2) = Val(txtIn_22.Text)
            Case 23
                mt(2) = Val(txtIn_23.Text)
            Case 24
                mFy(2) = Val(txtIn_24.Text)
            Case 25
                mTheta(2) = Val(txtIn_25.Text)
                If mTheta(2) > 90 Then
                    mTheta(2) = 90
                    txtIn_25.Text = CStr(90)
                End If

                mTheta(2) = PI / 180 * (mTheta(2))
            Case 26
                mN_Ed(2) = Val(txtIn_26.Text) * 1000
            Case 27
                mMip_Ed(2) = Val(txtIn_27.Text) * 1000000
            Case 28
                mMop_Ed(2) = Val(txtIn_28.Text) * 1000000

                '      BRACE 3
            Case 31
                mH(3) = Val(txtIn_31.Text)
            Case 32
                mB(3) = Val(txtIn_32.Text)
            Case 33
                mt(3) = Val(txtIn_33.Text)
            Case 34
                mFy(3) = Val(txtIn_34.Text)
            Case 35
                mTheta(3) = Val(txtIn_35.Text)
                If mTheta(3) > 90 Then
                    mTheta(3) = 90
                    txtIn_35.Text = CStr(90)
                End If

                mTheta(3) = PI / 180 * (mTheta(3))
            Case 36
                mN_Ed(3) = Val(txtIn_36.Text) * 1000
            Case 37
                mMip_Ed(3) = Val(txtIn_37.Text) * 1000000
            Case 38
                mMop_Ed(3) = Val(txtIn_38.Text) * 1000000


        End Select
        Call Recalculate_All()
    End Sub


    ''' <summary>
    ''' Index 1 changes no field but still triggers a recalculation. This handler is also skipped
    ''' while the form initialises.
    ''' </summary>
    Private Sub txtReinforcement_Changed(ByVal index As Short)
        If mIsInitialising Then Exit Sub

        Select Case index

            Case 0
                mTpFlange = Val(txtReinforcement_0.Text)
            Case 1

            Case 2
                mTpWeb = Val(txtReinforcement_2.Text)

        End Select
        Call Recalculate_All()

    End Sub


    ''' <summary>
    ''' For radio buttons, CheckedChanged fires both when a button becomes checked and when it
    ''' becomes unchecked. Switching between two joint types therefore calls optJoint_Changed twice,
    ''' once with each index.
    ''' </summary>
    Private Sub optJoint_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_0.CheckedChanged
        optJoint_Changed(0)
    End Sub



    Private Sub optJoint_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_1.CheckedChanged
        optJoint_Changed(1)
    End Sub

    Private Sub optJoint_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_2.CheckedChanged
        optJoint_Changed(2)
    End Sub

    Private Sub optJoint_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_3.CheckedChanged
        optJoint_Changed(3)
    End Sub

    Private Sub optJoint_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_4.CheckedChanged
        optJoint_Changed(4)
    End Sub

    Private Sub optBraceType_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBraceType_0.CheckedChanged

        ' Only the button that has just become checked acts. The flag and section factor are set
        ' before SetUp_CHS_RHS and Recalculate_All run, so both calls see the new brace type.
        If optBraceType_0.Checked Then
            mRHSbrace = True    'CHS or RHW
            mSectionFactor = 1
            Call SetUp_CHS_RHS()
            Call Recalculate_All()
        End If

    End Sub

    Private Sub optBraceType_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBraceType_1.CheckedChanged

        If optBraceType_1.Checked Then
            mRHSbrace = False    'CHS or RHW
            mSectionFactor = 0.7853982
            Call SetUp_CHS_RHS()
            Call Recalculate_All()
        End If

    End Sub

    ''' <summary>
    ''' Every input box is wired the same way: Enter and Leave go to the shared focus helpers, and
    ''' KeyPress goes to KeyPress_TAB.
    ''' </summary>
    Private Sub txtIn_gap_Enter() Handles txtIn_gap.Enter

        Got_focus_txt(txtIn_gap)

    End Sub

    Private Sub txtIn_gap_Leave() Handles txtIn_gap.Leave

        Lost_focus_txt(txtIn_gap)

    End Sub

    Private Sub txtIn_gap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_gap.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_gap_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_gap.TextChanged

        ' Unlike the indexed boxes, this handler is not blocked by mIsInitialising, so it also
        ' recalculates while the form is being set up. mGap is later multiplied by scale to give a
        ' gap in pixels.
        mGap = Val(txtIn_gap.Text)
        Call Recalculate_All()

    End Sub


    Private Sub txtIn_olap_Enter() Handles txtIn_olap.Enter

        Got_focus_txt(txtIn_olap)

    End Sub

    Private Sub txtIn_olap_Leave() Handles txtIn_olap.Leave

        Lost_focus_txt(txtIn_olap)

    End Sub

    Private Sub txtIn_olap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_olap.KeyPress

        Call KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_olap_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_olap.TextChanged

        ' The drawing treats mOverlapRatio as a percentage of the overlapping brace's footprint
        ' and divides it by 100.
        mOverlapRatio = Val(txtIn_olap.Text)
        Call Recalculate_All()

    End Sub


    Private Sub txtIn_01_Enter() Handles txtIn_01.Enter

        Got_focus_txt(txtIn_01)

    End Sub

    Private Sub txtIn_01_Leave() Handles txtIn_01.Leave

        Lost_focus_txt(txtIn_01)

    End Sub

    Private Sub txtIn_01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_01.KeyPress
        Call KeyPress_TAB(e)

    End Sub

    ''' <summary>
    ''' The number passed matches the box's two-digit suffix, which txtIn_TextChanged decodes into a
    ''' member and a property.
    ''' </summary>
    Private Sub txtIn_01_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_01.TextChanged
        txtIn_TextChanged(1)

    End Sub


    Private Sub txtIn_02_Enter() Handles txtIn_02.Enter

        Got_focus_txt(txtIn_02)

    End Sub

    Private Sub txtIn_02_Leave() Handles txtIn_02.Leave

        Lost_focus_txt(txtIn_02)

    End Sub

    Private Sub txtIn_02_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_02.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_02_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_02.TextChanged
        txtIn_TextChanged(2)

    End Sub


    Private Sub txtIn_03_Enter() Handles txtIn_03.Enter

        Got_focus_txt(txtIn_03)

    End Sub

    Private Sub txtIn_03_Leave() Handles txtIn_03.Leave

        Lost_focus_txt(txtIn_03)

    End Sub

    Private Sub txtIn_03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_03.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_03_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_03.TextChanged
        txtIn_TextChanged(3)

    End Sub

    Private Sub txtIn_04_Enter() Handles txtIn_04.Enter

        Got_focus_txt(txtIn_04)

    End Sub

    Private Sub txtIn_04_Leave() Handles txtIn_04.Leave

        Lost_focus_txt(txtIn_04)

    End Sub

    Private Sub txtIn_04_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_04.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_04_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_04.TextChanged
        ' Changing this box also rewrites the yield boxes for braces 1 to 3 through
        ' txtIn_TextChanged.
        txtIn_TextChanged(4)

    End Sub

    '***********************************************************************
    Private Sub txtIn_06_Enter() Handles txtIn_06.Enter

        Got_focus_txt(txtIn_06)

    End Sub

    Private Sub txtIn_06_Leave() Handles txtIn_06.Leave

        Lost_focus_txt(txtIn_06)

    End Sub

    Private Sub txtIn_06_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_06.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_06_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_06.TextChanged
        txtIn_TextChanged(6)

    End Sub

    Private Sub txtIn_07_Enter() Handles txtIn_07.Enter

        Got_focus_txt(txtIn_07)

    End Sub

    Private Sub txtIn_07_Leave() Handles txtIn_07.Leave

        Lost_focus_txt(txtIn_07)

    End Sub

    Private Sub txtIn_07_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_07.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_07_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_07.TextChanged
        txtIn_TextChanged(7)

    End Sub

    '***********************************************************************

    Private Sub txtIn_11_Enter() Handles txtIn_11.Enter

        Got_focus_txt(txtIn_11)

    End Sub

    Private Sub txtIn_11_Leave() Handles txtIn_11.Leave

        Lost_focus_txt(txtIn_11)

    End Sub

    Private Sub txtIn_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_11.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_11.TextChanged
        txtIn_TextChanged(11)

    End Sub


    Private Sub txtIn_12_Enter() Handles txtIn_12.Enter

        Got_focus_txt(txtIn_12)

    End Sub

    Private Sub txtIn_12_Leave() Handles txtIn_12.Leave

        Lost_focus_txt(txtIn_12)

    End Sub

    Private Sub txtIn_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_12.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_12.TextChanged
        txtIn_TextChanged(12)

    End Sub


    Private Sub txtIn_13_Enter() Handles txtIn_13.Enter

        Got_focus_txt(txtIn_13)

    End Sub

    Private Sub txtIn_13_Leave() Handles txtIn_13.Leave

        Lost_focus_txt(txtIn_13)

    End Sub

    Private Sub txtIn_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_13.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_13.TextChanged
        txtIn_TextChanged(13)

    End Sub

    Private Sub txtIn_14_Enter() Handles txtIn_14.Enter

        Got_focus_txt(txtIn_14)

    End Sub

    Private Sub txtIn_14_Leave() Handles txtIn_14.Leave

        Lost_focus_txt(txtIn_14)

    End Sub

    Private Sub txtIn_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_14.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' Besides user typing, this handler also runs when the chord yield box copies its value here.
    ''' </summary>
    Private Sub txtIn_14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_14.TextChanged
        txtIn_TextChanged(14)

    End Sub


    Private Sub txtIn_15_Enter() Handles txtIn_15.Enter

        Got_focus_txt(txtIn_15)

    End Sub

    Private Sub txtIn_15_Leave() Handles txtIn_15.Leave

        Lost_focus_txt(txtIn_15)

    End Sub

    Private Sub txtIn_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_15.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_15.TextChanged
        ' The angle is clamped to 90° and converted to radians inside txtIn_TextChanged, not here.
        txtIn_TextChanged(15)

    End Sub


    Private Sub txtIn_16_Enter() Handles txtIn_16.Enter

        Got_focus_txt(txtIn_16)

    End Sub

    Private Sub txtIn_16_Leave() Handles txtIn_16.Leave

        Lost_focus_txt(txtIn_16)

    End Sub

    Private Sub txtIn_16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_16.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_16.TextChanged
        txtIn_TextChanged(16)

    End Sub


    Private Sub txtIn_17_Enter() Handles txtIn_17.Enter

        Got_focus_txt(txtIn_17)

    End Sub

    Private Sub txtIn_17_Leave() Handles txtIn_17.Leave

        Lost_focus_txt(txtIn_17)

    End Sub

    Private Sub txtIn_17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_17.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_17.TextChanged
        txtIn_TextChanged(17)

    End Sub


    Private Sub txtIn_18_Enter() Handles txtIn_18.Enter

        Got_focus_txt(txtIn_18)

    End Sub

    Private Sub txtIn_18_Leave() Handles txtIn_18.Leave

        Lost_focus_txt(txtIn_18)

    End Sub

    Private Sub txtIn_18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_18.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_18.TextChanged
        txtIn_TextChanged(18)

    End Sub


    Private Sub txtIn_21_Enter() Handles txtIn_21.Enter

        Got_focus_txt(txtIn_21)

    End Sub

    Private Sub txtIn_21_Leave() Handles txtIn_21.Leave

        Lost_focus_txt(txtIn_21)

    End Sub

    Private Sub txtIn_21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_21.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_21.TextChanged
        txtIn_TextChanged(21)

    End Sub


    Private Sub txtIn_22_Enter() Handles txtIn_22.Enter

        Got_focus_txt(txtIn_22)

    End Sub

    Private Sub txtIn_22_Leave() Handles txtIn_22.Leave

        Lost_focus_txt(txtIn_22)

    End Sub

    Private Sub txtIn_22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_22.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_22.TextChanged
        txtIn_TextChanged(22)

    End Sub


    Private Sub txtIn_23_Enter() Handles txtIn_23.Enter

        Got_focus_txt(txtIn_23)

    End Sub

    Private Sub txtIn_23_Leave() Handles txtIn_23.Leave

        Lost_focus_txt(txtIn_23)

    End Sub

    Private Sub txtIn_23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_23.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_23.TextChanged
        txtIn_TextChanged(23)

    End Sub

    Private Sub txtIn_24_Enter() Handles txtIn_24.Enter

        Got_focus_txt(txtIn_24)

    End Sub

    Private Sub txtIn_24_Leave() Handles txtIn_24.Leave

        Lost_focus_txt(txtIn_24)

    End Sub

    Private Sub txtIn_24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_24.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_24.TextChanged
        txtIn_TextChanged(24)

    End Sub


    ''' <summary>
    ''' Brace 2's angle box uses the same focus helpers as the other input boxes.
    ''' </summary>
    Private Sub txtIn_25_Enter() Handles txtIn_25.Enter

        Got_focus_txt(txtIn_25)

    End Sub

    Private Sub txtIn_25_Leave() Handles txtIn_25.Leave

        Lost_focus_txt(txtIn_25)

    End Sub


End Class
