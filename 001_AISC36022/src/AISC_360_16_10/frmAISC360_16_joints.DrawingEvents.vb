' Builds the joint sketch bitmap, turns edits in the input boxes and option buttons into the
' form's shared fields, and prints the brace interaction ratios with a pass or fail verdict. Input
' handlers divide each typed value by a unit factor (mcvL, mcvF, mcvP, mcvM), store angles in
' radians, and then call Recalculate_All. Draw_geometryBMP reads those same fields (mH, mTheta,
' mGap, mOverlapRatio and the joint-type flags) and scales every size by one ratio taken from the
' chord depth. PrintCodeCheckResults reads mIR and the same flags, so they must be current before
' a page is printed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

#Region "Drawing routines"

    ''' <summary>
    ''' Returns a new bitmap that the caller owns. All pens, brushes, fonts and the Graphics are
    ''' disposed here, so only the bitmap outlives the call. Member sizes come from wid and hgt,
    ''' while the origin and the chord's drawn width come from picPlot's size.
    ''' </summary>
    Private Function Draw_geometryBMP(wid As Single, hgt As Single) As Bitmap
        Dim BMP As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)
        Dim Graphics1 As Graphics = Graphics.FromImage(BMP)
        Dim SolidBrush1 As SolidBrush
        Dim SolidBrush2 As SolidBrush
        Dim SolidBrush3 As SolidBrush
        Dim SolidBrush4 As SolidBrush
        Dim SolidBrush5 As SolidBrush

        Dim Font1 As Font
        Dim Font2 As Font
        Dim Font3 As Font
        With Graphics1
            .InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            .TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        End With
        Dim L_chord As Long
        Dim H_chord As Long
        Dim Line As Long
        Dim H_brace As Long
        Dim Pen1 As New Pen(Color.DarkSlateGray, 1)
        Dim Pen2 As New Pen(Color.Black, 1)
        Dim Pen3 As New Pen(Color.White, 1)
        Dim PenDash As Pen

        Dim Window_wid As Long
        Dim Window_hgt As Long
        Dim Pts(3) As Point
        Dim Pts2(3) As Point
        Dim CL(1) As Point  'end points of center line

        Dim Plot_ht As Long
        Dim Wid_rec As Rectangle
        Dim B_0 As Double
        Dim Ratio As Double
        Dim Offset As Long
        Dim R As Drawing.SizeF
        ' The pattern is a dash of 8, a gap of 2, a dot of 2 and a gap of 2, in pen-width units,
        ' which draws a dash-dot center line.
        Dim dashValues As Single() = {8, 2, 2, 2}
        PenDash = New Pen(Color.White, 1)
        PenDash.DashPattern = dashValues
        Font1 = New Font("Arial", 10, FontStyle.Regular)
        Font2 = New Font("Arial", 10, FontStyle.Bold)
        Font3 = New Font("Arial", 12, FontStyle.Bold)
        SolidBrush1 = New SolidBrush(Color.DarkSlateGray)
        SolidBrush2 = New SolidBrush(Color.Gray)
        SolidBrush3 = New SolidBrush(Color.DarkBlue)
        SolidBrush4 = New SolidBrush(Color.DarkRed)
        SolidBrush5 = New SolidBrush(Color.White)

        Window_wid = picPlot.Width
        Window_hgt = picPlot.Height
        ' Moving the origin to mid-width and two-thirds down picPlot puts the chord low, so braces
        ' drawn toward negative Y rise above it.
        Graphics1.TranslateTransform(Window_wid / 2, (2 / 3) * Window_hgt) 'sets origin of viewport coordinates

        'size and draw the chord
        Ratio = 0.15 * hgt / mH(0)
        ' One scale serves the whole sketch. The chord is always drawn 0.15*hgt deep, e.g. hgt 400
        ' gives 60 px whatever mH(0) is, and brace depths and the gap use the same Ratio so
        ' proportions stay true. mH(0) must be non-zero, because zero makes Ratio infinite and
        ' converting that to Long raises an OverflowException.
        H_chord = Ratio * mH(0)
        Wid_rec.Height = Ratio * mH(0)
        Wid_rec.Width = 0.8 * Window_wid
        ' The rectangle is centered on the origin, so the chord's top face lies at Y = -H_chord/2,
        ' which is where every brace toe is placed.
        Wid_rec.X = -Wid_rec.Width / 2
        Wid_rec.Y = -Wid_rec.Height / 2
        Graphics1.FillRectangle(SolidBrush1, Wid_rec)
        B_0 = -0.5
        R = Graphics1.MeasureString("Chord", Font1)
        ' B_0 of -0.5 shifts the label left by half its measured width to center it. Setting Line
        ' to the full chord depth puts the label half a depth below the chord's bottom face.
        Offset = B_0 * R.Width
        Line = Wid_rec.Height
        Graphics1.DrawString("Chord", Font2, Brushes.Black, Offset, Line)

        'draw the center line of the chord
        CL(0).X = -Wid_rec.Width / 2          'end points of center line
        CL(0).Y = 0
        CL(1).X = Wid_rec.Width / 2
        CL(1).Y = 0
        Graphics1.DrawLine(PenDash, CL(0), CL(1))
        ' L_chord is the drawn length of each brace along its axis, at 0.3*hgt. Plot_ht is how far
        ' below the chord's top face each brace center line starts.
        L_chord = 0.3 * hgt
        Plot_ht = 0.9 * H_chord
        ' 2KT joints draw three braces: brace 3 centered on the origin, brace 1 to its left and
        ' brace 2 to its right, each set Ratio*mGap away from brace 3.
        If mIs_2KT Then
            Dim Brace1 As Long
            Dim Bot_width1 As Long
            Dim Bot_width2 As Long
            Dim Top_width2 As Long
            Dim I As Short
            I = 3    'draw brace 3 first
            Brace1 = Ratio * mH(I)
            Bot_width2 = 0
            ' Top_width2 is half the footprint a brace of depth Brace1 cuts on the chord face at
            ' angle theta, where the footprint is depth/sin(theta). Example: depth 30 px at 60
            ' degrees gives a footprint of 34.6, so brace 3 spans X -17.3 to +17.3.
            Top_width2 = 0.5 * Brace1 / Math.Sin(mTheta(I))
            Bot_width1 = Top_width2
            Pts(0).X = -(Bot_width2 + Top_width2)
            Pts(0).Y = -H_chord / 2
            ' Pts(0) is the left toe and Pts(1) runs L_chord up and to the left along the axis.
            ' Pts(2) steps across the brace by its depth at right angles to the axis, since
            ' cos(pi/2-theta) is sin(theta), and Pts(3) is the right toe.
            Pts(1).X = Pts(0).X - L_chord * Math.Cos(mTheta(I))
            Pts(1).Y = Pts(0).Y - L_chord * Math.Sin(mTheta(I))
            Pts(2).X = Pts(1).X + Brace1 * Math.Cos(Math.PI / 2 - mTheta(I))
            Pts(2).Y = Pts(1).Y - Brace1 * Math.Sin(Math.PI / 2 - mTheta(I))
            Pts(3).X = Pts(0).X + 2 * Top_width2
            Pts(3).Y = Pts(0).Y
            ' A failing fill or label is caught and ignored, so the remaining braces and the
            ' bitmap are still produced.
            Try
                Graphics1.FillPolygon(SolidBrush4, Pts)
                ' The label sits at the midpoint of the polygon's diagonals, roughly the brace's
                ' middle, and the Short index prints as its digit.
                Offset = (Pts(1).X + Pts(3).X) / 2
                Line = (Pts(0).Y + Pts(2).Y) / 2
                Graphics1.DrawString(I, Font2, Brushes.White, Offset, Line)
            Catch ex As Exception
            End Try
            I = 1    'draw brace 1
            Brace1 = Ratio * mH(I)
            Top_width2 = 0.5 * Brace1 / Math.Sin(mTheta(I))
            ' Bot_width1 still holds brace 3's half footprint. Brace 1's footprint center goes to
            ' -(Bot_width1 + gap + its own half footprint), so its right toe lands Ratio*mGap left
            ' of brace 3. Example: half footprints of 17.3 and 20 with a 10 px gap give a right
            ' toe at -27.3 and a left toe at -67.3.
            Bot_width2 = Bot_width1 + Ratio * mGap + Top_width2
            Pts(0).X = -(Bot_width2 + Top_width2)
            Pts(0).Y = -H_chord / 2
            Pts(1).X = Pts(0).X - L_chord * Math.Cos(mTheta(I))
            Pts(1).Y = Pts(0).Y - L_chord * Math.Sin(mTheta(I))
            Pts(2).X = Pts(1).X + Brace1 * Math.Cos(Math.PI / 2 - mTheta(I))
            Pts(2).Y = Pts(1).Y - Brace1 * Math.Sin(Math.PI / 2 - mTheta(I))
            Pts(3).X = Pts(0).X + 2 * Top_width2
            Pts(3).Y = Pts(0).Y
            Try
                Graphics1.FillPolygon(SolidBrush2, Pts)
                Offset = (Pts(0).X + Pts(2).X) / 2
                Line = (Pts(1).Y + Pts(3).Y) / 2
                Graphics1.DrawString(I, Font2, Brushes.White, Offset, Line)
            Catch ex As Exception
            End Try
            I = 2    'draw brace 2
            Brace1 = Ratio * mH(I)
            Top_width2 = 0.5 * Brace1 / Math.Sin(mTheta(I))
            Bot_width2 = Bot_width1 + Ratio * mGap + Top_width2
            ' This mirrors brace 1: the left toe sits Bot_width1 + Ratio*mGap right of the origin,
            ' and the axis leans up and to the right through +cos.
            Pts(0).X = Bot_width2 - Top_width2
            Pts(0).Y = -H_chord / 2
            Pts(1).X = Pts(0).X + L_chord * Math.Cos(mTheta(I))
            Pts(1).Y = Pts(0).Y - L_chord * Math.Sin(mTheta(I))
            Pts(2).X = Pts(1).X + Brace1 * Math.Cos(Math.PI / 2 - mTheta(I))
            Pts(2).Y = Pts(1).Y + Brace1 * Math.Sin(Math.PI / 2 - mTheta(I))
            Pts(3).X = Pts(0).X + 2 * Top_width2
            Pts(3).Y = Pts(0).Y
            Try
                Graphics1.FillPolygon(SolidBrush3, Pts)
                Offset = (Pts(0).X + Pts(2).X) / 2
                Line = -(Pts(0).Y + Pts(3).Y) / 2
                ' The label is set at (H_chord + L_chord)/2 above the chord center line,
                ' independent of the polygon's corners.
                Line = -((H_chord) + L_chord) / 2
                Graphics1.DrawString(I, Font2, SolidBrush5, Offset, Line)
            Catch ex As Exception
            End Try

        Else
            Dim I As Short
            Dim Bwidth As Long
            Dim OFFGAP As Long
            ' Only gap and overlap K joints draw brace 2. Other non-2KT joints draw just brace 1,
            ' with its right toe at the origin.
            If mIs_Kgap Or mIs_Kolap Then
                Try
                    I = 2     'Draw brace 2 "i"
                    H_brace = Ratio * mH(I)
                    ' Bwidth is brace 2's full footprint on the chord face, depth/sin(theta).
                    Bwidth = H_brace / Math.Sin(mTheta(I))
                    ' With a gap, brace 2's left toe sits Ratio*mGap right of brace 1's right toe
                    ' at X 0. With an overlap it moves left by mOverlapRatio percent of its
                    ' footprint, e.g. 25 with a 40 px footprint gives -10, covering 10 px of brace
                    ' 1.
                    If (mIs_Kgap) Then
                        OFFGAP = Ratio * mGap
                    Else
                        OFFGAP = (-(mOverlapRatio / 100) * Bwidth)
                    End If
                Catch ex As Exception
                End Try
                ' The brace runs from its toe at OFFGAP up and to the right. Pts(1) to Pts(2)
                ' crosses the depth at right angles to the axis, and the plus sign on Y brings
                ' that edge back toward the right toe at Pts(3).
                Pts(0).X = OFFGAP
                Pts(0).Y = -H_chord / 2
                Pts(1).X = Pts(0).X + L_chord * Math.Cos(mTheta(I))
                Pts(1).Y = Pts(0).Y - L_chord * Math.Sin(mTheta(I))
                Pts(2).X = Pts(1).X + H_brace * Math.Cos(Math.PI / 2 - mTheta(I))
                Pts(2).Y = Pts(1).Y + H_brace * Math.Sin(Math.PI / 2 - mTheta(I))
                Pts(3).X = Pts(0).X + Bwidth
                Pts(3).Y = Pts(0).Y
                Try
                    Graphics1.FillPolygon(SolidBrush3, Pts)
                    Offset = (Pts(0).X + Pts(2).X) / 2
                    Line = -((H_chord) - Pts(1).Y) / 2
                    If (mIs_Kolap) Then
                        Graphics1.DrawString(I, Font2, Brushes.White, Offset, Line)
                    Else
                        Graphics1.DrawString(I, Font2, SolidBrush5, Offset, Line)
                    End If
                    ' OFFGAP is reused as the footprint midpoint. The center line starts Plot_ht
                    ' below the top face and is set back by Plot_ht/tan(theta), so it is the brace
                    ' axis extended into the chord. It then runs L_chord up along the brace.
                    OFFGAP = (Pts(0).X + Bwidth / 2)
                    CL(0).X = OFFGAP - Plot_ht / Math.Tan(mTheta(I))
                    CL(0).Y = -H_chord / 2 + Plot_ht
                    CL(1).X = CL(0).X + L_chord * Math.Cos(mTheta(I))
                    CL(1).Y = CL(0).Y - L_chord * Math.Sin(mTheta(I))
                    Graphics1.DrawLine(PenDash, CL(0), CL(1))
                Catch ex As Exception
                End Try
            End If
            I = 1     'Draw brace 1 "j"
            H_brace = Ratio * mH(I)
            Bwidth = H_brace / Math.Sin(mTheta(I))
            ' Brace 1's right toe is fixed at the origin for every non-2KT joint. Pts2 runs from
            ' the right toe to the left toe, then up and to the left along the axis, then across
            ' the depth.
            Pts2(0).X = 0
            Pts2(0).Y = -H_chord / 2
            Pts2(1).X = Pts2(0).X - Bwidth
            Pts2(1).Y = Pts2(0).Y
            Pts2(2).X = Pts2(1).X - L_chord * Math.Cos(mTheta(I))
            Pts2(2).Y = Pts2(1).Y - L_chord * Math.Sin(mTheta(I))
            Pts2(3).X = Pts2(2).X + H_brace * Math.Cos(Math.PI / 2 - mTheta(I))
            Pts2(3).Y = Pts2(2).Y - H_brace * Math.Sin(Math.PI / 2 - mTheta(I))
            Try
                Graphics1.FillPolygon(SolidBrush2, Pts2)
                Offset = (Pts2(0).X + Pts2(2).X) / 2
                Line = (Pts2(1).Y + Pts2(3).Y) / 2
                If (mIs_Kolap) Then
                    Graphics1.DrawString(I, Font2, Brushes.White, Offset, Line)
                Else
                    Graphics1.DrawString(I, Font2, SolidBrush5, Offset, Line)
                End If
                ' This mirrors brace 2's center line: the footprint midpoint is at -Bwidth/2, and
                ' the line starts Plot_ht below the top face, pushed right by Plot_ht/tan(theta),
                ' then drawn up and to the left.
                OFFGAP = (-Bwidth / 2)
                CL(0).X = OFFGAP + Plot_ht / Math.Tan(mTheta(I))
                CL(0).Y = -H_chord / 2 + Plot_ht
                CL(1).X = CL(0).X - L_chord * Math.Cos(mTheta(I))
                CL(1).Y = CL(0).Y - L_chord * Math.Sin(mTheta(I))
                Graphics1.DrawLine(PenDash, CL(0), CL(1))
            Catch ex As Exception
            End Try
        End If

        Font1.Dispose()
        Font2.Dispose()
        Font3.Dispose()
        SolidBrush1.Dispose()
        SolidBrush2.Dispose()
        SolidBrush3.Dispose()
        SolidBrush4.Dispose()
        SolidBrush5.Dispose()
        Pen1.Dispose()
        Pen2.Dispose()
        Pen3.Dispose()
        PenDash.Dispose()
        Graphics1.Dispose()
        Return BMP
    End Function

    ''' <summary>
    ''' The text "CLEAR", in any letter case, hides lblerror, and any other text is shown in it. s
    ''' must not be Nothing, because ToUpper is called on it.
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
    ''' index encodes which box changed. The tens digit picks the member as the array subscript (0
    ''' chord, 1 brace 1, 2 brace 2), the units digit picks the property, and 99 means the end
    ''' length. Val reads the leading number and gives 0 for text with none, e.g. "12abc" gives 12.
    ''' </summary>
    Private Sub txtIn_TextChanged(index As Short)
        ' Text set by code while the form initialises or loads is ignored, so fields and results
        ' stay untouched until those flags clear.
        If mIsInitialising Then Return
        If mIsLoading Then Return
        Select Case index
            Case 1
                ' Dividing by the unit factor stores every value in one internal unit set,
                ' whichever units are displayed.
                mH(0) = Val(txtIn_01.Text) / mcvL
            Case 2
                mB(0) = Val(txtIn_02.Text) / mcvL
            Case 3
                mt(0) = Val(txtIn_03.Text) / mcvL
            Case 4
                mFy(0) = Val(txtIn_04.Text) / mcvF
                ' The chord Fy is written into both brace Fy boxes, overwriting any brace Fy typed
                ' there earlier.
                txtIn_14.Text = Val(txtIn_04.Text)
                txtIn_24.Text = Val(txtIn_04.Text)
            Case 5

            Case 6
                mP_r(0) = Val(txtIn_06.Text) / mcvP
            Case 7
                mMr_ip(0) = Val(txtIn_07.Text) / mcvM

            Case 11
                mH(1) = Val(txtIn_11.Text) / mcvL
            Case 12
                mB(1) = Val(txtIn_12.Text) / mcvL
            Case 13
                mt(1) = Val(txtIn_13.Text) / mcvL
            Case 14
                mFy(1) = Val(txtIn_14.Text) / mcvF
            Case 15
                mTheta(1) = Val(txtIn_15.Text)
                ' Angles above 90 are clamped to 90 in both the field and the box, while smaller
                ' values, including 0, pass unchanged. Degrees then become radians for the Math
                ' trig calls in the sketch, e.g. 45 gives 0.7854.
                If mTheta(1) > 90 Then mTheta(1) = 90 : txtIn_15.Text = 90
                mTheta(1) = (Math.PI / 180) * mTheta(1)
            Case 16
                mP_r(1) = Val(txtIn_16.Text) / mcvP
            Case 17
                mMr_ip(1) = Val(txtIn_17.Text) / mcvM
            Case 18
                mMr_op(1) = Val(txtIn_18.Text) / mcvM

            Case 21
                mH(2) = Val(txtIn_21.Text) / mcvL
            Case 22
                mB(2) = Val(txtIn_22.Text) / mcvL
            Case 23
                mt(2) = Val(txtIn_23.Text) / mcvL
            Case 24
                mFy(2) = Val(txtIn_24.Text) / mcvF
            Case 25
                mTheta(2) = Val(txtIn_25.Text)
                If mTheta(2) > 90 Then mTheta(2) = 90 : txtIn_25.Text = 90
                mTheta(2) = (Math.PI / 180) * mTheta(2)
            Case 26
                mP_r(2) = Val(txtIn_26.Text) / mcvP
            Case 27
                mMr_ip(2) = Val(txtIn_27.Text) / mcvM
            Case 28
                mMr_op(2) = Val(txtIn_28.Text) / mcvM

            Case 99
                mL_end = Val(txtIn_Lend.Text) / mcvL
        End Select
        ' Every edit that gets past the guards reruns the full recalculation, even for an index
        ' with no matching case.
        Recalculate_All()
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' CheckedChanged also fires for the button that lost its check. Testing Checked makes sure
    ''' only the newly selected joint index reaches optJoint_Changed.
    ''' </summary>
    Private Sub optJoint_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optJoint_0.CheckedChanged
        If optJoint_0.Checked Then
            optJoint_Changed(0)
        End If
    End Sub

    Private Sub optJoint_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optJoint_1.CheckedChanged
        If optJoint_1.Checked Then
            optJoint_Changed(1)
        End If
    End Sub

    Private Sub optJoint_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optJoint_2.CheckedChanged
        If optJoint_2.Checked Then
            optJoint_Changed(2)
        End If
    End Sub

    Private Sub optJoint_3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optJoint_3.CheckedChanged
        If optJoint_3.Checked Then
            optJoint_Changed(3)
        End If
    End Sub

    Private Sub optJoint_4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optJoint_4.CheckedChanged
        If optJoint_4.Checked Then
            optJoint_Changed(4)
        End If
    End Sub

    Private Sub optSectionRHS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optSectionRHS.CheckedChanged
        ' Selecting RHS sets both section flags before SetUp_CHS_RHS, then clears the inputs. The
        ' Else drops only this button's own flag, because the other button's handler sets its flag
        ' when it becomes checked.
        If optSectionRHS.Checked Then

            mIsRHS = True
            mIsCHS = False
            SetUp_CHS_RHS()
            ClearInputData()
        Else
            mIsRHS = False
        End If
    End Sub

    Private Sub optSectionCHS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optSectionCHS.CheckedChanged
        If optSectionCHS.Checked Then
            mIsCHS = True
            mIsRHS = False
            SetUp_CHS_RHS()
            ClearInputData()
        Else
            mIsCHS = False
        End If
    End Sub

    Private Sub optUnits_US_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optUnits_US.CheckedChanged
        ' Switching units raises both this handler and the UK one, each setting mUnits to the same
        ' value, so setup and recalculation run twice per switch.
        If optUnits_US.Checked Then
            mUnits = "US"
        Else
            mUnits = "UK"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    Private Sub optUnits_UK_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optUnits_UK.CheckedChanged
        If optUnits_UK.Checked Then
            mUnits = "UK"
        Else
            mUnits = "US"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    Private Sub optDesignMethodLRFD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optDesignMethodLRFD.CheckedChanged
        If optDesignMethodLRFD.Checked Then
            mDesignMethod = "LRFD"
        Else
            mDesignMethod = "ASD"
        End If
        ' The window caption shows the application name followed by the chosen design method.
        mTitle = mAppName & "   " & mDesignMethod
        Text = mTitle
        Recalculate_All()

    End Sub

    Private Sub optDesignMethodASD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optDesignMethodASD.CheckedChanged
        If optDesignMethodASD.Checked Then
            mDesignMethod = "ASD"
        Else
            mDesignMethod = "LRFD"
        End If
        mTitle = mAppName & "   " & mDesignMethod
        Text = mTitle
        Recalculate_All()
    End Sub

    Private Sub txtIn_gap_Enter()
        Got_focus_txt(txtIn_gap)
    End Sub

    Private Sub txtIn_gap_Leave()
        Lost_focus_txt(txtIn_gap)
    End Sub

    Private Sub txtIn_gap_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_gap.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_gap_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIn_gap.TextChanged
        ' mGap is kept in internal length units, like mH, so Draw_geometryBMP can scale it by the
        ' same Ratio.
        mGap = Val(txtIn_gap.Text) / mcvL
        Recalculate_All()

    End Sub

    Private Sub txtIn_olap_Enter()
        Got_focus_txt(txtIn_olap)
    End Sub

    Private Sub txtIn_olap_Leave()
        Lost_focus_txt(txtIn_olap)
    End Sub

    Private Sub txtIn_olap_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_olap.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_olap_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIn_olap.TextChanged
        ' The overlap is a percentage with no unit conversion. The sketch uses it as
        ' mOverlapRatio/100 of brace 2's footprint.
        mOverlapRatio = Val(txtIn_olap.Text)
        Recalculate_All()
    End Sub

    Private Sub cmdViewCalcDetails_Click(sender As System.Object, e As System.EventArgs) Handles cmdViewCalcDetails.Click
        ' Each click opens a new editor window holding mCalcDetails as it stands at that moment,
        ' and later recalculations do not update that window.
        Dim F As New frmMainTextEditor
        With F
            .Show()
            .BringToFront()
            .rtbDoc.Text = mCalcDetails
        End With
    End Sub

#End Region

#Region "Printting"

    ''' <summary>
    ''' y is the caller's print position and comes back advanced past the verdict, so the caller can
    ''' keep printing below. B, C and D collect the ratios judged in the verdict, and any of them a
    ''' case does not set stays 0.
    ''' </summary>
    Private Sub PrintCodeCheckResults(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints the interaction ratios of the braces and the joint verdict

        'devide the margin up into 10 columns
        Dim W1 As Integer = e.MarginBounds.Width / 10
        Dim x1 As Single
        Dim x2 As Single
        Dim x3 As Single
        Dim x4 As Single
        Dim x5 As Single
        Dim x6 As Single
        Dim x7 As Single
        Dim x8 As Single
        Dim x9 As Single
        Dim x10 As Single
        Dim F14 As Font
        Dim F10 As Font
        Dim F9B As Font
        Dim k As Single
        Dim N1 As Short
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim StringSize As SizeF
        x1 = e.MarginBounds.X
        ' The columns are tenths of the margin width. For example, a margin width of 650 gives W1
        ' = 65, so x3 is x1+130 and x5 is x1+260.
        x2 = x1 + W1
        x3 = x1 + 2 * W1
        x4 = x1 + 3 * W1
        x5 = x1 + 4 * W1
        x6 = x1 + 5 * W1
        x7 = x1 + 6 * W1
        x8 = x1 + 7 * W1
        x9 = x1 + 8 * W1
        x10 = x1 + 9 * W1
        F14 = New Font("Courier New", 10, FontStyle.Regular)
        F10 = New Font("Courier New", 10, FontStyle.Bold)
        F9B = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        ' k is the line height of the regular font on this printer Graphics, and it is the step
        ' for every row.
        k = F14.GetHeight(e.Graphics)
        StringSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'print out the IRs and results
        e.Graphics.DrawString("Inter-action ratios", F10, Brushes.Black, x1, y)
        y = y + k
        ' Select Case True takes the first flag that is set, so the case order matters if more
        ' than one is true. A 2KT joint prints no rows, but its brace 1 ratio and two vertical
        ' checks go into the verdict.
        Select Case True
            Case mIs_TY Or mIs_X
                If mIsCHS Then
                    N1 = 1
                    ' B is brace 1's sum of the three terms, e.g. 0.50 + 0.20 + 0.10 = 0.80, which
                    ' passes.
                    B = mIR(N1, 1) + mIR(N1, 2) + mIR(N1, 3)
                    e.Graphics.DrawString("Pr/Pc ", F14, Brushes.Black, x3, y)
                    e.Graphics.DrawString("(Mr/Mc ip)^2", F14, Brushes.Black, x5, y)
                    e.Graphics.DrawString("Mr/Mc op", F14, Brushes.Black, x7, y)
                    y = y + k

                    e.Graphics.DrawString("Brace 1", F14, Brushes.Black, x1, y)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00") & " + ", F14, Brushes.Black, x3, y)
                    e.Graphics.DrawString(mIR(N1, 2).ToString("0.00") & " + ", F14, Brushes.Black, x5, y)
                    e.Graphics.DrawString(mIR(N1, 3).ToString("0.00") & " = ", F14, Brushes.Black, x7, y)
                    e.Graphics.DrawString(B.ToString("0.00"), F14, Brushes.Black, x8, y)
                Else    'RHS
                    N1 = 1
                    B = mIR(N1, 1) + mIR(N1, 2) + mIR(N1, 3)
                    e.Graphics.DrawString("Pr/Pc ", F14, Brushes.Black, x3, y)
                    e.Graphics.DrawString("Mr/Mc ip", F14, Brushes.Black, x5, y)
                    e.Graphics.DrawString("Mr/Mc op", F14, Brushes.Black, x7, y)
                    y = y + k

                    e.Graphics.DrawString("Brace 1", F14, Brushes.Black, x1, y)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00") & " + ", F14, Brushes.Black, x3, y)
                    e.Graphics.DrawString(" n.a  + ", F14, Brushes.Black, x5, y)
                    e.Graphics.DrawString(mIR(N1, 3).ToString("0.00") & " = ", F14, Brushes.Black, x7, y)
                    e.Graphics.DrawString(B.ToString("0.00"), F14, Brushes.Black, x8, y)
                End If

            Case mIs_Kgap   'This has only two braces; brace 1, brace2
                If mIsCHS Then
                    ' Only the compression brace gets a row: brace 1 feeds B, and brace 2 feeds C.
                    If m_CHS_K_CompressionBrace = 1 Then     'brace No.1 is in compression

                        e.Graphics.DrawString("Pr/Pc (compression brace)", F14, Brushes.Black, x3, y)
                        y = y + k
                        e.Graphics.DrawString("Brace 1", F14, Brushes.Black, x1, y)
                        N1 = 1
                        B = mIR(N1, 1)
                        e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                        y = y + k
                    Else    'brace No.2 is in compression
                        e.Graphics.DrawString("Brace 2", F14, Brushes.Black, x1, y)
                        N1 = 2
                        C = mIR(N1, 1) + mIR(N1, 2) + mIR(N1, 3)
                        e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                        y = y + k
                    End If
                Else    'RHS
                    ' RHS gap joints print both braces' axial ratios, with brace 1 going into B
                    ' and brace 2 into C.
                    e.Graphics.DrawString("Pr/Pc ", F14, Brushes.Black, x3, y)
                    y = y + k
                    e.Graphics.DrawString("Brace 1", F14, Brushes.Black, x1, y)
                    N1 = 1
                    B = mIR(N1, 1)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                    y = y + k
                    e.Graphics.DrawString("Brace 2", F14, Brushes.Black, x1, y)
                    N1 = 2
                    C = mIR(N1, 1)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                    y = y + k
                End If
            Case mIs_Kolap  'This has only two braces; brace 1, brace2. ex = overlap
                If mIsCHS Then
                    If m_CHS_K_CompressionBrace = 1 Then     'brace No.1 is in compression

                        e.Graphics.DrawString("Pr/Pc (compression brace)", F14, Brushes.Black, x3, y)
                        y = y + k
                        e.Graphics.DrawString("Brace 1", F14, Brushes.Black, x1, y)
                        N1 = 1
                        B = mIR(N1, 1)
                        e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                        y = y + k
                    Else    'brace No.2 is in compression
                        e.Graphics.DrawString("Brace 2", F14, Brushes.Black, x1, y)
                        N1 = 2
                        C = mIR(N1, 1)
                        e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x3, y)
                        y = y + k
                    End If
                Else    'RHS
                    e.Graphics.DrawString("Pr/Pc ", F14, Brushes.Black, x5, y)
                    y = y + k


                    N1 = 1
                    B = mIR(N1, 1)
                    e.Graphics.DrawString("Brace 1 ( j, overlapped)", F14, Brushes.Black, x1, y)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x5, y)
                    y = y + k

                    N1 = 2
                    C = mIR(N1, 1)
                    e.Graphics.DrawString("Brace 2 ( i, overlapping)", F14, Brushes.Black, x1, y)
                    e.Graphics.DrawString(mIR(N1, 1).ToString("0.00"), F14, Brushes.Black, x5, y)
                End If
            Case mIs_2KT
                B = mIR(1, 1) : C = mIR(1, 4) : D = mIR(1, 5)
            Case Else
                ' This case is reached when no joint-type flag is set; a message box reports it
                ' and printing carries on.
                MsgBox("Fall through, Print_Output, IRs")
        End Select

        ' Three line heights of space are left before the verdict.
        y = y + 3 * k

        ' All three ratios must be at most 1 for the joint to pass; for example, B 0.95 with C
        ' 1.02 prints FAILS. The pass line uses the bold underlined font.
        If (B <= 1) And (C <= 1) And (D <= 1) Then
            e.Graphics.DrawString(" Joint  O.K ", F9B, Brushes.Black, x5, y)
        Else
            e.Graphics.DrawString(" Joint  FAILS", F10, Brushes.Black, x5, y)
        End If
        y = y + k
        F14.Dispose()
        F10.Dispose()
        F9B.Dispose()
    End Sub

#End Region

End Class
End Namespace
