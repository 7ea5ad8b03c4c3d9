' Builds the code-check object from the run's stored inputs, shows the section's properties on the
' main form, and prints the hydrostatic parts of the report. CreateCodeCheckObject scales each
' input by a unit factor before handing it to a new mCC. The two print routines then read ring
' weight and interaction ratios back from that same mCC, so it has to be built first. Both print
' routines take y by reference and leave it below the last line they drew, so the caller can keep
' laying out the page.
Imports UserData_NET
Imports SecureOnCloudClient

Partial Class cApiWsdRunUS


    ''' <summary>
    ''' Each call replaces mCC with a fresh cApiWsdUnits. Lengths are scaled by mcvL, stress by
    ''' mcvF, axial and shear force by mcvP and moments by mcvM. Cb, Cmx, Cmy and the allowable
    ''' safety factor are passed through unscaled.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cApiWsdUnits
        With mCC
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Pax = mPax * mcvP
            .Mxx = mMxx * mcvM
            .Myy = mMyy * mcvM
            .Vy = mVy * mcvP
            .AllowableSF = mAllowSF
            .InputUnits = mUnits

            ' Wave, depth and ring data are set only for shape "O" with mUseAPIforCHS True. In
            ' every other case those properties keep whatever the new object starts with.
            If mS.Shape = "O" Then
                If mUseAPIforCHS = True Then
                    .ApplyAPIhydrostatic = mApplyAPIhydro
                    ' Hydrostatic lengths use their own factor, mcvLhyd, while ring dimensions
                    ' below use mcvL like the member lengths.
                    .WaveLength = mWaveL * mcvLhyd
                    .WaveHeight = mWaveH * mcvLhyd
                    .StillWaterDepth = mSWD * mcvLhyd
                    .MemberDepth = mMemberDepth * mcvLhyd

                    ' Ring spacing and type are always copied in this branch, even when no ring
                    ' dimensions follow.
                    .RingSpacing = mRingSpacing * mcvL
                    .RingType = mRingType
                    ' ring properties only required if rings required 
                    If mRingtw > 0 Then .RingWebT = mRingtw * mcvL
                    If mRingWebD > 0 Then .RingWebD = mRingWebD * mcvL
                    If mRingTf > 0 Then .RingFlangeT = mRingTf * mcvL
                    If mRingBf > 0 Then .RingFlangeB = mRingBf * mcvL

                    .AddHydrostaticEndForce = mAddHydroEndForce
                End If

            End If


        End With


    End Sub
    ''' <summary>
    ''' All fifteen labels are blanked first so nothing from a previously shown section survives.
    ''' Which labels then get filled depends on the shape: "O" leaves labels 4 and 10 empty, "I" and
    ''' "[" fill both, and any other shape leaves only label 10 empty.
    ''' </summary>
    Private Sub DisplaySectionData()
        Dim s As String = ""
        Dim t As String = ""
        With frmMain
            .Lbl_sec_data_1.Text = ""
            .Lbl_sec_data_2.Text = ""
            .Lbl_sec_data_3.Text = ""
            .Lbl_sec_data_4.Text = ""
            .Lbl_sec_data_5.Text = ""
            .Lbl_sec_data_6.Text = ""
            .Lbl_sec_data_7.Text = ""
            .Lbl_sec_data_8.Text = ""
            .Lbl_sec_data_9.Text = ""
            .Lbl_sec_data_10.Text = ""
            .Lbl_sec_data_11.Text = ""
            .Lbl_sec_data_12.Text = ""
            .Lbl_sec_data_13.Text = ""
            .Lbl_sec_data_14.Text = ""
            .Lbl_sec_data_15.Text = ""
            .lblsection.Text = mS.ID

            ' Scientific format shared by area, inertia and the unlabelled modulus values below.
            s = "00.00E+00"
            If mS.Shape = "O" Then
                t = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = t
                t = "t = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_2.Text = t
                t = "D / t  = " & Format(mS.Depth / mS.tweb, "0.00")
                .Lbl_sec_data_3.Text = t
            Else
                t = "D = " & Format(mS.Depth, "0.00")
                .Lbl_sec_data_1.Text = t
                t = "B = " & Format(mS.Bflange, "0.00")
                .Lbl_sec_data_2.Text = t
                t = "T = " & Format(mS.Tflange, "0.00")
                .Lbl_sec_data_3.Text = t
                t = "tw = " & Format(mS.tweb, "0.00")
                .Lbl_sec_data_4.Text = t

            End If

            t = "Area = " & Format(mS.Area, s)
            .Lbl_sec_data_5.Text = t
            t = "Ix = " & Format(mS.Ixx, s)
            .Lbl_sec_data_6.Text = t
            t = "Iy = " & Format(mS.Iyy, s)
            .Lbl_sec_data_7.Text = t
            ' rt is shown only for "I" and "[" shapes; the other branch repeats rx and ry without
            ' it.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                t = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = t
                t = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = t
                t = "rt = " & Format(mS.rt, "####.## ")
                .Lbl_sec_data_10.Text = t
            Else
                t = "rx = " & Format(mS.rxx, "####.## ")
                .Lbl_sec_data_8.Text = t
                t = "ry = " & Format(mS.ryy, "####.## ")
                .Lbl_sec_data_9.Text = t

            End If
            ' Area times a steel density of 7850 kg/m³, divided by 1e6, gives kg/m when Area is in
            ' mm². For example, an area of 10000 gives 78.5 kg/m.
            t = "section weight = " & Format((mS.Area * 7850.0 / 1000000.0), "######.0") & " kg/m"
            .Lbl_sec_data_13.Text = t

            ' Labels 11, 12, 14 and 15 get bare numbers with no name prefix, unlike the other
            ' labels.
            t = Format(mS.Zxx, s)
            .Lbl_sec_data_11.Text = t
            t = Format(mS.Zyy, s)
            .Lbl_sec_data_12.Text = t

            t = Format(mS.Sxx, s)
            .Lbl_sec_data_14.Text = t
            t = Format(mS.Syy, s)
            .Lbl_sec_data_15.Text = t

        End With
    End Sub
    ''' <summary>
    ''' A ratio of exactly 1 still passes: the label turns green with no text. Anything above 1
    ''' turns it red and shows "X". RGB yields an OLE colour value, which ColorTranslator.FromOle
    ''' turns into a Color.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Single)
        With lbl
            .Visible = True
            If IR <= 1 Then
                .Text = ""
                .BackColor = ColorTranslator.FromOle(RGB(5, 255, 5))

            Else
                .Text = "X"
                .BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))

            End If

        End With
    End Sub

    ''' <summary>
    ''' Column positions split the margin width into ten equal steps from the left margin; only x6
    ''' is used here, for the second column.
    ''' </summary>
    Private Sub PrintHydroRing(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        ' Assigning the division to an Integer rounds it. A margin width of 650 gives 65 per
        ' column.
        Dim pagewidth As Integer = e.MarginBounds.Width / 10
        Dim pagemargin As Integer = e.MarginBounds.X

        Dim x1 As Single = pagemargin
        Dim x2 As Single = pagemargin + pagewidth
        Dim x3 As Single = pagemargin + 2 * pagewidth
        Dim x4 As Single = pagemargin + 3 * pagewidth
        Dim x5 As Single = pagemargin + 4 * pagewidth
        Dim x6 As Single = pagemargin + 5 * pagewidth
        Dim x7 As Single = pagemargin + 6 * pagewidth
        Dim x8 As Single = pagemargin + 7 * pagewidth
        Dim x9 As Single = pagemargin + 8 * pagewidth
        Dim x10 As Single = pagemargin + 9 * pagewidth

        Dim printfont As Font = New Font("Courier New", 10, FontStyle.Regular)

        Dim boldfont As New Font("Courier New", 10, FontStyle.Bold)
        Dim fontheight As Single = printfont.GetHeight(e.Graphics)


        Dim A4_portrait_page As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Ring stiffener properties  (mm, mm^4)", boldfont, Brushes.Black, pagemargin, y)
        y = y + fontheight


        ' A spacing of zero or less is reported as unstiffened, and no ring dimensions are
        ' printed.
        If mRingSpacing <= 0 Then
            e.Graphics.DrawString("Member is unstiffened", printfont, Brushes.Black, pagemargin, y)
        Else

            Dim s1 As String

            ' Any ring type other than "EXT" is printed as internal.
            If mRingType = "EXT" Then
                s1 = "external"
            Else
                s1 = "internal"
            End If

            Dim s2 As String = "ring stiffeners are " & s1 & " at " & mRingSpacing & " mm centres"
            e.Graphics.DrawString(s2, printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight

            e.Graphics.DrawString("web depth    = " & mRingWebD, printfont, Brushes.Black, pagemargin, y)
            e.Graphics.DrawString("web thickness    = " & mRingtw, printfont, Brushes.Black, x6, y)
            y = y + fontheight
            e.Graphics.DrawString("flange width = " & mRingBf, printfont, Brushes.Black, pagemargin, y)
            e.Graphics.DrawString("flange thickness = " & mRingTf, printfont, Brushes.Black, x6, y)
            y = y + fontheight
            ' Ring weight and the required-to-actual inertia ratio come from mCC, not from the raw
            ' fields printed above.
            e.Graphics.DrawString("ring weight (kg) = " & Format(mCC.RingWeight, "####0.##"), printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight
            e.Graphics.DrawString("I required/I of ring = " & Format(mCC.ir20, "#0.00"), printfont, Brushes.Black, pagemargin, y)

        End If

        ' The two-line gap is added in both branches. In the unstiffened branch y was not advanced
        ' after the message, so the message and gap together take two lines.
        y = y + 2 * fontheight


        printfont.Dispose()
        boldfont.Dispose()
    End Sub
    ''' <summary>
    ''' The sign of mPax picks the checks. Tension prints only 3.3.3-1 and sets sum1, leaving sum2
    ''' to sum4 as the caller passed them. Otherwise 3.3.4-1 and 3.3.4-2 are always printed, while
    ''' 3.3.4-3 and 3.3.3-1 print only when their sums are positive.
    ''' </summary>
    Public Sub PrintAPIhydro(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double, ByRef sum3 As Double, ByRef sum4 As Double)


        Dim pagewidth As Integer = e.MarginBounds.Width / 10
        Dim pagemargin As Integer = e.MarginBounds.X

        Dim x1 As Single = pagemargin
        Dim x2 As Single = pagemargin + pagewidth
        Dim x3 As Single = pagemargin + 2 * pagewidth
        Dim x4 As Single = pagemargin + 3 * pagewidth
        Dim x5 As Single = pagemargin + 4 * pagewidth
        Dim x6 As Single = pagemargin + 5 * pagewidth
        Dim x7 As Single = pagemargin + 6 * pagewidth
        Dim x8 As Single = pagemargin + 7 * pagewidth
        Dim x9 As Single = pagemargin + 8 * pagewidth
        Dim x10 As Single = pagemargin + 9 * pagewidth

        Dim printfont As Font = New Font("Courier New", 10, FontStyle.Regular)

        Dim boldfont As New Font("Courier New", 10, FontStyle.Bold)
        Dim fontheight As Single = printfont.GetHeight(e.Graphics)


        Dim A4_portrait_page As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        ' The raw input mPax is tested before unit scaling; zero axial load takes the compression
        ' branch.
        If mPax < 0 Then
            sum1 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
            e.Graphics.DrawString(" (3.3.3-1)    tension ", printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight

            ' The three ratios are shown separately and then added, so the printed total equals
            ' sum1.
            Dim s As String = " A^2 + B^2 +2v|A|B = " & Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(s, printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight

        Else
            sum1 = (mCC.ir4 + mCC.ir5)
            e.Graphics.DrawString(" (3.3.4-1)", printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight


            e.Graphics.DrawString(" [fa + .5fh](SFx)/Fxc + fb(SFb)/Fy = ", printfont, Brushes.Black, pagemargin, y)
            Dim s As String
            s = Format(mCC.ir4, "#0.00") & " + " & Format(mCC.ir5, "#0.00") & " = " & Format(sum1, "#0.00")
            ' The numeric result is drawn at the fifth column, on the same line as the equation
            ' text.
            e.Graphics.DrawString(s, printfont, Brushes.Black, x5, y)
            y = y + fontheight

            sum2 = mCC.ir6
            e.Graphics.DrawString(" (3.3.4-2)", printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight
            e.Graphics.DrawString(" fh(SFh)/Fhc = " & Format(sum2, "#0.00"), printfont, Brushes.Black, pagemargin, y)
            y = y + fontheight

            sum3 = mCC.IR7 + mCC.IR8
            ' A zero sum suppresses the whole block. For example, IR7 = IR8 = 0 prints nothing for
            ' 3.3.4-3, and sum3 is still returned as 0.
            If sum3 > 0 Then
                e.Graphics.DrawString(" (3.3.4-3)", printfont, Brushes.Black, pagemargin, y)
                y = y + fontheight

                e.Graphics.DrawString(" (fx-.5Fha)/(Faa-.5Fha) + (fh/Fha)^2 = ", printfont, Brushes.Black, pagemargin, y)
                s = Format(mCC.IR7, "#0.00") & " + " & Format(mCC.IR8, "#0.00") & " = " & Format(sum3, "#0.00")
                e.Graphics.DrawString(s, printfont, Brushes.Black, x5, y)
                y = y + fontheight

            End If

            ' In compression, sum4 reuses the same three ratios as the tension check, and they are
            ' printed only when their total is positive.
            sum4 = (mCC.ir1 + mCC.ir2 + mCC.ir3)
            If sum4 > 0 Then
                e.Graphics.DrawString(" (3.3.3-1)     (fb > fa + .5fh)", printfont, Brushes.Black, pagemargin, y)
                y = y + fontheight

                e.Graphics.DrawString(" A^2 + B^2 +2v|A|B = ", printfont, Brushes.Black, pagemargin, y)
                s = Format(mCC.ir1, "#0.00") & " + " & Format(mCC.ir2, "#0.00") & " + " & Format(mCC.ir3, "#0.00") & " = " & Format(sum4, "#0.00")
                e.Graphics.DrawString(s, printfont, Brushes.Black, x5, y)
                y = y + fontheight

            End If
        End If


        ' Both fonts are created on every call and disposed here.
        printfont.Dispose()
        boldfont.Dispose()
    End Sub
End Class
