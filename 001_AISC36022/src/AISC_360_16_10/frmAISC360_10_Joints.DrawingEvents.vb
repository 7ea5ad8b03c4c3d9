Option Strict Off
Option Explicit On

Imports System.Math

Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    Private Sub PrintCodeCheckResults(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Margin width over ten gives ten equal columns, and tab1 to tab9 are their left edges.
        ' The Integer assignment rounds the width.
        Dim MIN_SPACE As Integer = e.MarginBounds.Width / 10
        Dim x As Integer = e.MarginBounds.X
        Dim tab1 As Single = x + MIN_SPACE
        Dim tab2 As Single = x + 2 * MIN_SPACE
        Dim tab3 As Single = x + 3 * MIN_SPACE
        Dim tab4 As Single = x + 4 * MIN_SPACE
        Dim tab5 As Single = x + 5 * MIN_SPACE
        Dim tab6 As Single = x + 6 * MIN_SPACE
        Dim tab7 As Single = x + 7 * MIN_SPACE
        Dim tab8 As Single = x + 8 * MIN_SPACE
        Dim tab9 As Single = x + 9 * MIN_SPACE
        ' Courier New is fixed-pitch, so values printed at the same tab line up digit for digit.
        Dim f1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim f2 As New Font("Courier New", 10, FontStyle.Bold)
        Dim f3 As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim lineHeight As Single = f1.GetHeight(e.Graphics)

        Dim topOfPage As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Print the line.
        e.Graphics.DrawString("Inter-action ratios", f2, Brushes.Black, x, y)
        ' y is ByRef, so the caller continues below whatever this prints.
        y += lineHeight

        ' These start at zero, and a branch that leaves one unassigned leaves it at zero, which
        ' passes the final test. The 2KT branch assigns only IR_tot.
        Dim k As Int16, IR_comp As Double, IR_tension As Double, IR_tot As Double

        ' Select Case True runs the first Case whose flag is True, so if more than one joint flag
        ' were set, the earlier Case wins.
        Select Case True

            Case mIs_TY Or mIs_X  ' In or Out-of-plane
                If mIsCHS Then
                    k = 1
                    ' The sum is the same plain addition of the three stored ratios as in the RHS
                    ' branch; only the column heading differs.
                    IR_tot = Me.mIR(k, 1) + mIR(k, 2) + mIR(k, 3)
                    e.Graphics.DrawString("Pr/Pc ", f1, Brushes.Black, tab2, y)
                    e.Graphics.DrawString("(Mr/Mc ip)^2", f1, Brushes.Black, tab4, y)
                    e.Graphics.DrawString("Mr/Mc op", f1, Brushes.Black, tab6, y)
                    y += lineHeight
                    e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00") & " + ", f1, Brushes.Black, tab2, y)
                    e.Graphics.DrawString(mIR(k, 2).ToString("0.00") & " + ", f1, Brushes.Black, tab4, y)
                    e.Graphics.DrawString(mIR(k, 3).ToString("0.00") & " = ", f1, Brushes.Black, tab6, y)
                    e.Graphics.DrawString(IR_tot.ToString("0.00"), f1, Brushes.Black, tab7, y)
                Else
                    k = 1
                    IR_tot = Me.mIR(k, 1) + mIR(k, 2) + mIR(k, 3)
                    e.Graphics.DrawString("Pr/Pc ", f1, Brushes.Black, tab2, y)
                    e.Graphics.DrawString("Mr/Mc ip", f1, Brushes.Black, tab4, y)
                    e.Graphics.DrawString("Mr/Mc op", f1, Brushes.Black, tab6, y)
                    y += lineHeight
                    e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00") & " + ", f1, Brushes.Black, tab2, y)
                    e.Graphics.DrawString(mIR(k, 2).ToString("0.00") & " + ", f1, Brushes.Black, tab4, y)
                    e.Graphics.DrawString(mIR(k, 3).ToString("0.00") & " = ", f1, Brushes.Black, tab6, y)
                    e.Graphics.DrawString(IR_tot.ToString("0.00"), f1, Brushes.Black, tab7, y)
                End If

            Case mIs_Kgap
                If mIsCHS Then

                    ' Only one brace row is printed for CHS K joints. A value of 1 picks brace 1
                    ' as the compression brace; any other value picks brace 2.
                    If m_CHS_K_CompressionBrace = 1 Then
                        e.Graphics.DrawString("Pc/Pr (compression brace)", f1, Brushes.Black, tab2, y)
                        y += lineHeight
                        e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                        k = 1
                        IR_comp = Me.mIR(k, 1)
                        e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                        y += lineHeight
                    Else
                        e.Graphics.DrawString("Brace " & 2, f1, Brushes.Black, x, y)
                        k = 2
                        ' The verdict uses the sum of all three brace-2 ratios here, while only
                        ' mIR(2,1) is printed.
                        IR_tension = Me.mIR(k, 1) + mIR(k, 2) + mIR(k, 3)
                        e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                        y += lineHeight
                    End If

                Else
                    e.Graphics.DrawString("Pc/Pr ", f1, Brushes.Black, tab2, y)
                    y += lineHeight
                    e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                    k = 1
                    IR_comp = Me.mIR(k, 1)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                    y += lineHeight
                    e.Graphics.DrawString("Brace " & 2, f1, Brushes.Black, x, y)
                    k = 2
                    IR_tension = Me.mIR(k, 1)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                    y += lineHeight
                End If

            Case mIs_Kolap
                If mIsCHS Then

                    If m_CHS_K_CompressionBrace = 1 Then
                        e.Graphics.DrawString("Pc/Pr (compression brace)", f1, Brushes.Black, tab2, y)
                        y += lineHeight
                        e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                        k = 1
                        IR_comp = Me.mIR(k, 1)
                        e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                        y += lineHeight
                    Else
                        e.Graphics.DrawString("Brace " & 2, f1, Brushes.Black, x, y)
                        k = 2
                        IR_tension = Me.mIR(k, 1)
                        e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab2, y)
                        y += lineHeight
                    End If

                Else
                    e.Graphics.DrawString("Pc/Pr ", f1, Brushes.Black, tab4, y)
                    y += lineHeight
                    k = 1
                    IR_comp = Me.mIR(k, 1)
                    e.Graphics.DrawString("Brace " & 1 & " ( j, overlapped)", f1, Brushes.Black, x, y)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab4, y)
                    y += lineHeight
                    k = 2
                    IR_tension = Me.mIR(k, 1)
                    e.Graphics.DrawString("Brace " & 2 & " ( i, overlapping)", f1, Brushes.Black, x, y)
                    e.Graphics.DrawString(mIR(k, 1).ToString("0.00"), f1, Brushes.Black, tab4, y)
                End If

            Case mIs_2KT
                IR_tot = Max(mIR(1, 1), Max(mIR(1, 4), mIR(1, 5)))
                e.Graphics.DrawString("Brace " & 1, f1, Brushes.Black, x, y)
                y += lineHeight
                e.Graphics.DrawString("N1.Ed/N1.Rd   =", f1, Brushes.Black, tab2, y)
                e.Graphics.DrawString(mIR(1, 1).ToString("#0.00"), f1, Brushes.Black, tab4, y)


                y += 2 * lineHeight
                e.Graphics.DrawString("Table 7.15 Vertical components summation checks", f1, Brushes.Black, x, y)
                y += lineHeight
                ' N' is the vertical component of a brace force. Example: N 100 at 30 degrees
                ' gives N' 50.
                e.Graphics.DrawString("[ N' = N(i) * Sin(Ɵ(i)) ]", f1, Brushes.Black, x, y)
                y += lineHeight
                e.Graphics.DrawString("(N1'.Ed + N3'.Ed) / N1'.Rd =", f1, Brushes.Black, x, y)
                e.Graphics.DrawString(mIR(1, 4).ToString("#0.00"), f1, Brushes.Black, tab4, y)
                y += lineHeight
                e.Graphics.DrawString("N2'.Ed / N1'.Rd            =", f1, Brushes.Black, x, y)
                e.Graphics.DrawString(mIR(1, 5).ToString("#0.00"), f1, Brushes.Black, tab4, y)

            Case Else
                ' Reached when no joint flag is set. The message box appears while printing, no
                ' ratios are drawn, and with all three at zero the verdict reads O.K.
                MsgBox("Fall through, Print_Output, IRs")
        End Select

        y += 3 * lineHeight

        ' A ratio of exactly 1 passes.
        If (IR_comp <= 1 And IR_tension <= 1 And IR_tot <= 1) Then
            e.Graphics.DrawString(" Joint  O.K ", f3, Brushes.Black, tab4, y)
        Else
            e.Graphics.DrawString(" Joint  FAILS", f2, Brushes.Black, tab4, y)
        End If
        y += lineHeight
        f1.Dispose() : f2.Dispose() : f3.Dispose()
    End Sub
    Private Function Draw_geometryBMP(ByVal wid As Single, ByVal hgt As Single) As System.Drawing.Bitmap
        'this function draws the tubulars making of up the K-connection
        'the function is called from within the print output
        'and effectively the geometry is drawn twice, to fit the two A4 sheet

        Dim myBitMap As Bitmap                  'Creates new image
        myBitMap = New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)

        Dim myGraphics As Graphics              'Creates graphic tool
        myGraphics = Graphics.FromImage(myBitMap)   'Connects graphic tool with image
        myGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic   'This line smoothes the edges of the lines
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias                    'This line smoothes the edges of the lines
        myGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias  'This line smoothes the text

        'All drawings must be re-scalled to the size of the picture box in the windows display 
        'furthermore, the origin must be taken to the centre of the boundry rectangle (not to the top left hand corner)
        Dim line1 As New Pen(Color.DarkSlateGray, 1)
        Dim Bline As New Pen(Color.Black, 1)
        Dim wline As New Pen(Color.White, 1)

        Dim pr_Border As Pen    'Pen for border on tubulars, dashed line
        ' Dash, gap, dot, gap, in multiples of the pen width, used for the member centre lines.
        Dim b_Pattern(3) As Single
        b_Pattern(0) = 8
        b_Pattern(1) = 2
        b_Pattern(2) = 2
        b_Pattern(3) = 2
        pr_Border = New Pen(Color.White, 1)
        pr_Border.DashPattern = b_Pattern

        Dim F1 As Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)   'font used for dimensioning
        Dim f2 As Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)      'font used for labelling members 1 & 2
        Dim F13 As Font = New System.Drawing.Font("Arial", 12, FontStyle.Bold)

        Dim Sb1 As New SolidBrush(Color.DarkSlateGray)
        Dim Sb3 As New SolidBrush(Color.Gray)
        Dim Sb2 As New SolidBrush(Color.DarkBlue)
        Dim Sb4 As New SolidBrush(Color.DarkRed)
        Dim Sb_white As New SolidBrush(Color.White)

        Dim a(3) As Point   'as this section of code draws 4 lines, only 3 points need specifying the 4th is closing the first line 
        Dim a2(3) As Point  'as this section of code draws 4 lines, only 3 points need specifying the 4th is closing the first line 

        Dim point_Buffer(1) As Point 'points used for the chord

        'Transfer origin to center of PictureBox
        Dim xl As Long = picPlot.Width     'xl set to drawing width
        Dim yl As Long = picPlot.Height    'yl set to drawing height
        ' The origin sits mid-width and two thirds down, so the chord lies low and the braces,
        ' drawn upward towards negative Y, have room above. These offsets use picPlot's size, not
        ' wid and hgt, while the scale uses hgt.
        myGraphics.TranslateTransform(xl / 2, 2 / 3 * yl)

        'scale all legs and slopes to the limits of the drawing
        Dim dl1, dl2, dl3 As Long           'distance between underside of member and tube work lines along X (length axis), Normally but not nessicarily the same
        Dim dllength As Long                'dl/Sin(theta) - distance element needs to extend along length axis to cover distance dl/Sin(theta) at angular cut
        Dim dWbrace As Long                 'distance between points along the Chord for drawing the web members
        Dim dl_extend As Long               'Left hand location of most left hand point of brace members normally dllength+gap/2
        Dim dChord As Long                  'half depth of the chord member

        Dim X_dim As Long, Y_dim As Long
        Dim J As Int16
        Dim Rectangle1 As Rectangle
        Dim mB1 As Double = -0.5

        'Section scales the width of the dimension
        Dim S_ratio As Double = 0.15 * hgt / mH(0)
        dChord = S_ratio * mH(0)

        Dim WArea_W_3 As RectangleF, WArea_H_3 As RectangleF                'Declare variables used to define the work areas
        Rectangle1.Height = S_ratio * mH(0)
        Rectangle1.Width = 0.8 * xl
        Rectangle1.X = (0 - Rectangle1.Width) / 2
        Rectangle1.Y = (0 - Rectangle1.Height) / 2
        myGraphics.FillRectangle(Sb1, Rectangle1)
        'main chord tubulars is drawn at origin, and dimensioned, then all other elements drawn with origin at end of main chord
        X_dim = mB1 * myGraphics.MeasureString("Chord", F1).Width
        Y_dim = Rectangle1.Height
        myGraphics.DrawString("Chord", f2, Brushes.Black, X_dim, Y_dim)

        point_Buffer(0).X = (0 - Rectangle1.Width) / 2
        point_Buffer(0).Y = 0
        point_Buffer(1).X = Rectangle1.Width / 2
        point_Buffer(1).Y = 0
        myGraphics.DrawLine(pr_Border, point_Buffer(0), point_Buffer(1))

        ' Brace lengths come from the bitmap height alone, not from any member size. dl3 is how
        ' far the dashed centre lines reach into the chord.
        dl1 = 0.3 * hgt                         'dl* used to hold the length along the brace axis to the nodes and intersection
        dl3 = 0.9 * dChord                      'dl3 used to hold the amount the tubulars continue after the nodes!!!

        If mIs_2KT Then                    'first work for single input plate on compression N-tubular 
            Dim dl_N As Long                'dl* used to holds the depth of the node from the flange axis
            Dim dl_Extension_N0 As Long     'variable used to hold length of extension for N-tubular       
            Dim dl_Extension_N1 As Long     'variable used to hold length of extension for N-tubular       

            '--------------------------------------------------
            'Display node as a point at left-hand-side     
            J = 3
            dl_N = S_ratio * mH(J)
            dl_Extension_N0 = 0                     'First calculate length of extension from im going left.......
            ' Half the brace depth divided by Sin θ is half the length the brace cuts along the
            ' chord face, so the polygon's foot spans 2 * dllength. Example: dl_N 40 at 30 degrees
            ' gives dllength 40 and an 80-long foot. A zero angle makes this infinite and the Long
            ' assignment throws, since it sits outside the Try.
            dllength = (0.5 * dl_N) / Sin(mTheta(J))
            dl_Extension_N1 = dllength             'End extension for N-tubulars
            a(0).X = 0 - (dl_Extension_N0 + dllength)
            a(0).Y = (0 - dChord) / 2
            a(1).X = a(0).X - (dl1 * Cos(mTheta(J)))
            a(1).Y = a(0).Y - (dl1 * Sin(mTheta(J)))
            ' Cos(PI/2 - θ) equals Sin θ and Sin(PI/2 - θ) equals Cos θ, so this step is at right
            ' angles to the brace axis and exactly dl_N long. That gives the brace its scaled
            ' depth across its width.
            a(2).X = a(1).X + (dl_N * Cos(((PI / 2) - mTheta(J))))
            a(2).Y = a(1).Y - (dl_N * Sin(((PI / 2) - mTheta(J))))
            a(3).X = a(0).X + (2 * dllength)
            a(3).Y = a(0).Y
            Try
                myGraphics.FillPolygon(Sb4, a)
                X_dim = (a(1).X + a(3).X) / 2
                Y_dim = (a(0).Y + a(2).Y) / 2
                myGraphics.DrawString(J, f2, Brushes.White, X_dim, Y_dim)
            Catch ex As Exception

            End Try

            '------------------------------
            'Display brace element 2 tension as a line segment at left-hand-side
            J = 1
            dl_N = S_ratio * mH(J)
            dllength = (0.5 * dl_N) / Sin(mTheta(J))
            ' Member 3's foot is centred on the origin and spans plus and minus dl_Extension_N1.
            ' This puts member 1's right foot end exactly S_ratio * mGap left of it, so the gap is
            ' measured between foot edges.
            dl_Extension_N0 = dl_Extension_N1 + (S_ratio * Me.mGap) + dllength     'Length of extension for N-tubulars
            a(0).X = 0 - (dl_Extension_N0 + dllength)
            a(0).Y = (0 - dChord) / (2)
            a(1).X = a(0).X - (dl1 * Cos(mTheta(J)))
            a(1).Y = a(0).Y - (dl1 * Sin(mTheta(J)))
            a(2).X = a(1).X + (dl_N * Cos(((PI / 2) - mTheta(J))))
            a(2).Y = a(1).Y - (dl_N * Sin(((PI / 2) - mTheta(J))))
            a(3).X = a(0).X + (2 * dllength)
            a(3).Y = a(0).Y
            Try

                myGraphics.FillPolygon(Sb3, a)
                X_dim = (a(0).X + a(2).X) / 2
                Y_dim = (a(1).Y + a(3).Y) / 2
                myGraphics.DrawString(J, f2, Brushes.White, X_dim, Y_dim)
            Catch ex As Exception

            End Try

            '---------------------------------
            'Display brace element 3 compression as a line segment at left-hand-side
            J = 2
            dl_N = S_ratio * mH(J)
            dllength = (0.5 * dl_N) / Sin(mTheta(J))
            ' Mirror of member 1: the foot starts S_ratio * mGap right of member 3's foot, and the
            ' brace leans right.
            dl_Extension_N0 = (dl_Extension_N1) + S_ratio * Me.mGap + dllength
            a(0).X = dl_Extension_N0 - dllength
            a(0).Y = (0 - dChord) / (2)
            a(1).X = a(0).X + (dl1 * Cos(mTheta(J)))
            a(1).Y = a(0).Y - (dl1 * Sin(mTheta(J)))
            a(2).X = a(1).X + (dl_N * Cos(((PI / 2) - mTheta(J))))
            a(2).Y = a(1).Y + (dl_N * Sin(((PI / 2) - mTheta(J))))
            a(3).X = a(0).X + (2 * dllength)
            a(3).Y = a(0).Y
            Try
                myGraphics.FillPolygon(Sb2, a)
                X_dim = (a(0).X + a(2).X) / 2
                Y_dim = -(a(0).Y + a(3).Y) / 2
                Y_dim = -(dChord + dl1) / 2
                myGraphics.DrawString(J, f2, Sb_white, X_dim, Y_dim)
            Catch ex As Exception

            End Try

        Else
            Dim dl_K As Long                        'dl* used to holds the depth of the K tubular from the flange axis
            Dim dl_K_overlap As Long                'distance brace member 1 is overlapping brace member two

            ' Without either K flag, only member 1 below is drawn.
            If mIs_Kgap Or mIs_Kolap Then                    ' K-connections onlu
                ' first work for K-tubular
                '------ Still doing the work for K-tubular

                Try

                    'Section draws brace member 1 first, the layer member
                    J = 2
                    dl_K = S_ratio * mH(J)
                    ' Unlike the 2KT branch, dllength here is the whole foot length along the
                    ' chord, not half of it.
                    dllength = dl_K / Sin(mTheta(J))
                    ' A gap puts brace 2's foot S_ratio * mGap right of the origin, where brace
                    ' 1's foot ends. An overlap pulls it left by mOverlapRatio percent of its own
                    ' foot. Example: a 25 percent overlap on an 80-long foot starts it at -20. If
                    ' this Try fails, dl_extend stays 0.
                    If Me.mIs_Kgap Then dl_extend = S_ratio * Me.mGap Else dl_extend = -(mOverlapRatio / 100) * dllength


                Catch ex As Exception

                End Try

                a(0).X = dl_extend
                a(0).Y = (0 - dChord) / (2)

                a(1).X = a(0).X + (dl1 * Cos(mTheta(J)))
                a(1).Y = a(0).Y - (dl1 * Sin(mTheta(J)))

                a(2).X = a(1).X + (dl_K * Cos(((PI / 2) - mTheta(J))))
                a(2).Y = a(1).Y + (dl_K * Sin(((PI / 2) - mTheta(J))))

                a(3).X = a(0).X + (dllength)
                a(3).Y = a(0).Y
                Try
                    myGraphics.FillPolygon(Sb2, a)
                    X_dim = (a(0).X + a(2).X) / 2
                    Y_dim = -(dChord - a(1).Y) / 2
                    If mIs_Kolap Then myGraphics.DrawString(J, f2, Brushes.White, X_dim, Y_dim) Else myGraphics.DrawString(J, f2, Sb_white, X_dim, Y_dim)

                    dl_K_overlap = a(0).X + dllength / 2

                    ' Stepping back dl3 / Tan θ along X while dropping dl3 keeps the start on the
                    ' brace centre line extended into the chord. The dashed axis therefore crosses
                    ' the chord face at the foot midpoint.
                    point_Buffer(0).X = dl_K_overlap - (dl3 / Tan(mTheta(J)))
                    point_Buffer(0).Y = ((0 - dChord) / 2) + (dl3)
                    point_Buffer(1).X = point_Buffer(0).X + (dl1 * Cos(mTheta(J)))
                    point_Buffer(1).Y = point_Buffer(0).Y - (dl1 * Sin(mTheta(J)))
                    myGraphics.DrawLine(pr_Border, point_Buffer(0), point_Buffer(1))
                Catch ex As Exception

                End Try
            End If

            '-------------------------------
            'Section draws third member, brace member 2 pushing against the chord
            J = 1
            dl_K = S_ratio * mH(J)
            dllength = dl_K / Sin(mTheta(J))
            a2(0).X = 0
            a2(0).Y = (0 - dChord) / (2)

            ' Member 1's foot ends at the origin and runs dllength to the left, and the brace
            ' leans left.
            a2(1).X = a2(0).X - dllength
            a2(1).Y = a2(0).Y

            a2(2).X = a2(1).X - (dl1 * Cos(mTheta(J)))
            a2(2).Y = a2(1).Y - (dl1 * Sin(mTheta(J)))

            a2(3).X = a2(2).X + (dl_K * Cos(((PI / 2) - mTheta(J))))
            a2(3).Y = a2(2).Y - (dl_K * Sin(((PI / 2) - mTheta(J))))
            Try
                myGraphics.FillPolygon(Sb3, a2)
                X_dim = (a2(0).X + a2(2).X) / 2
                Y_dim = (a2(1).Y + a2(3).Y) / 2
                If mIs_Kolap Then myGraphics.DrawString(J, f2, Brushes.White, X_dim, Y_dim) Else myGraphics.DrawString(J, f2, Sb_white, X_dim, Y_dim)

                dl_K_overlap = (0 - dllength) / 2

                point_Buffer(0).X = dl_K_overlap + (dl3 / Tan(mTheta(J)))
                point_Buffer(0).Y = ((0 - dChord) / 2) + (dl3)
                point_Buffer(1).X = point_Buffer(0).X - (dl1 * Cos(mTheta(J)))
                point_Buffer(1).Y = point_Buffer(0).Y - (dl1 * Sin(mTheta(J)))
                myGraphics.DrawLine(pr_Border, point_Buffer(0), point_Buffer(1))
            Catch ex As Exception

            End Try

        End If

        'return graphics element
        myGraphics.Dispose() : line1.Dispose() : Bline.Dispose() : wline.Dispose() : pr_Border.Dispose()
        F1.Dispose() : f2.Dispose() : F13.Dispose()
        Sb1.Dispose() : Sb2.Dispose() : Sb3.Dispose() : Sb4.Dispose() : Sb_white.Dispose()
        Return myBitMap
    End Function


    Private Sub DisplayError(ByRef s As String)
        ' The comparison ignores case. Any other text, including empty text, shows the label. A
        ' Nothing string throws on ToUpper.
        If s.ToUpper = "CLEAR" Then
            lblerror.Visible = False
        Else
            lblerror.Visible = True
            lblerror.Text = s
        End If
    End Sub

    Private Sub txtIn_TextChanged(ByVal index As Short)
        ' Setting text boxes from code while the form initialises or loads must not recalculate
        ' from half-filled members.
        If mIsInitialising Then Exit Sub
        If mIsLoading Then Exit Sub

        ' The tens digit of the index is the member (0 chord, 1 to 3 braces) and the units digit
        ' is the field: 1 H, 2 B, 3 t, 4 Fy, 5 angle, 6 P_r, 7 in-plane and 8 out-of-plane moment.
        ' Val reads only the leading number and returns 0 for empty text. The divisors turn
        ' display units into working units.
        Select Case index
            Case 1
                Me.mH(0) = Val(Me.txtIn_01.Text) / mcvL
            Case 2
                Me.mB(0) = Val(Me.txtIn_02.Text) / mcvL
            Case 3
                Me.mt(0) = Val(Me.txtIn_03.Text) / mcvL
            Case 4
                Me.mFy(0) = Val(Me.txtIn_04.Text) / mcvF
                ' A chord yield strength overwrites all three brace yield strength boxes,
                ' replacing any brace values typed before it.
                Me.txtIn_14.Text = Val(Me.txtIn_04.Text)
                Me.txtIn_24.Text = Val(Me.txtIn_04.Text)
                Me.txtIn_34.Text = Val(Me.txtIn_04.Text)
            Case 5
                'Me.txtIN_05 is disbaled to prevent editing
            Case 6
                Me.mP_r(0) = Val(Me.txtIn_06.Text) / mcvP
            Case 7
                Me.mMr_ip(0) = Val(Me.txtIn_07.Text) / mcvM
            Case 11
                Me.mH(1) = Val(Me.txtIn_11.Text) / mcvL
            Case 12
                Me.mB(1) = Val(Me.txtIn_12.Text) / mcvL
            Case 13
                Me.mt(1) = Val(Me.txtIn_13.Text) / mcvL
            Case 14
                Me.mFy(1) = Val(Me.txtIn_14.Text) / mcvF
            Case 15
                Me.mTheta(1) = Val(Me.txtIn_15.Text)
                ' Angles are capped at 90 degrees, then stored in radians. There is no lower
                ' bound, so a 0 from empty text reaches the drawing's divisions by Sin and Tan.
                ' Example: 45 becomes 0.785.
                If Me.mTheta(1) > 90 Then Me.mTheta(1) = 90 : Me.txtIn_15.Text = 90
                Me.mTheta(1) = PI / 180 * Me.mTheta(1)
            Case 16
                Me.mP_r(1) = Val(Me.txtIn_16.Text) / mcvP
            Case 17
                Me.mMr_ip(1) = Val(Me.txtIn_17.Text) / mcvM
            Case 18
                Me.mMr_op(1) = Val(Me.txtIn_18.Text) / mcvM

            Case 21
                Me.mH(2) = Val(Me.txtIn_21.Text) / mcvL
            Case 22
                Me.mB(2) = Val(Me.txtIn_22.Text) / mcvL
            Case 23
                Me.mt(2) = Val(Me.txtIn_23.Text) / mcvL
            Case 24
                Me.mFy(2) = Val(Me.txtIn_24.Text) / mcvF
            Case 25
                Me.mTheta(2) = Val(Me.txtIn_25.Text)
                If Me.mTheta(2) > 90 Then Me.mTheta(2) = 90 : Me.txtIn_25.Text = 90
                Me.mTheta(2) = PI / 180 * Me.mTheta(2)
            Case 26
                Me.mP_r(2) = Val(Me.txtIn_26.Text) / mcvP
            Case 27
                Me.mMr_ip(2) = Val(Me.txtIn_27.Text) / mcvM
            Case 28
                Me.mMr_op(2) = Val(Me.txtIn_28.Text) / mcvM

            Case 31
                Me.mH(3) = Val(Me.txtIn_31.Text) / mcvL
            Case 32
                Me.mB(3) = Val(Me.txtIn_32.Text) / mcvL
            Case 33
                Me.mt(3) = Val(Me.txtIn_33.Text) / mcvL
            Case 34
                Me.mFy(3) = Val(Me.txtIn_34.Text) / mcvF
            Case 35
                Me.mTheta(3) = Val(Me.txtIn_35.Text)
                If Me.mTheta(3) > 90 Then Me.mTheta(3) = 90 : Me.txtIn_35.Text = 90
                Me.mTheta(3) = PI / 180 * Me.mTheta(3)
            Case 36
                Me.mP_r(3) = Val(Me.txtIn_36.Text) / mcvP
            Case 37
                Me.mMr_ip(3) = Val(Me.txtIn_37.Text) / mcvM
            Case 38
                Me.mMr_op(3) = Val(Me.txtIn_38.Text) / mcvM
        End Select


        ' Runs for every index, including those that change nothing.
        Me.Recalculate_All()

    End Sub


    Private Sub optJoint_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_0.CheckedChanged
        ' Unchecking a radio button also raises CheckedChanged, so only the newly checked one
        ' acts.
        If optJoint_0.Checked Then Me.optJoint_Changed(0)
    End Sub
    Private Sub optJoint_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJoint_1.CheckedChanged
        If optJoint_1.Checked Then Me.optJoint_Changed(1)
    End Sub
    Private Sub optJoint_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJoint_2.CheckedChanged
        If optJoint_2.Checked Then Me.optJoint_Changed(2)
    End Sub
    Private Sub optJoint_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJoint_3.CheckedChanged
        If optJoint_3.Checked Then Me.optJoint_Changed(3)
    End Sub
    Private Sub optJoint_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJoint_4.CheckedChanged
        If optJoint_4.Checked Then Me.optJoint_Changed(4)
    End Sub

    Private Sub optSectionRHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSectionRHS.CheckedChanged

        ' Whichever of the two section handlers runs first, the checked one sets both flags and
        ' the unchecked one clears only its own, so exactly one flag ends up True. Switching
        ' section clears all entered input.
        If optSectionRHS.Checked Then
            Me.mIsRHS = True
            Me.mIsCHS = False
            Me.SetUp_CHS_RHS()
            Me.ClearInputData()
        Else
            Me.mIsRHS = False
        End If

    End Sub
    Private Sub optSectionCHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSectionCHS.CheckedChanged

        If optSectionCHS.Checked Then
            Me.mIsCHS = True
            Me.mIsRHS = False
            Me.SetUp_CHS_RHS()
            Me.ClearInputData()
        Else
            Me.mIsCHS = False
        End If

    End Sub

End Class
End Namespace
