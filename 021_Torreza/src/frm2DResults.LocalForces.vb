#Region "Imports statements"
Imports System.Drawing.Image
Imports System.Drawing.Printing
#End Region
Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

    'Plotting scales are based on the joint coordinates

    'Variables controlling parameters for printing member descriptions

    'Variables for printing

#Region "Deformations and forces calculation"
    'Procedures to calculate local member forces and deflections for plotting
    'Loading effects calculated from superposition of the following functions
    'Graduated loading is defined as Uniformly Varying (UV) with two lengths; L as the length and l as the overall span.
    'Graduated loading may be defined by supplying values for w1 and w2 in addition to L and l
    'L and l may be supplied otherwise Ls and Le values are set so L and l are equal.  Always Ls = (l-L)/2 and Le = Ls + L

    'PRECONDITION: local arrays defined with the correct dimenstion
    'POSTCONDITION: Forces along each member coded to local arrays
    Private Sub GetLocalForces_P(ByVal i As Short, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As torreza.CMemberLoad, ByRef AX_loc(,) As Double, ByRef SF_loc(,) As Double, ByRef SF_negX(,) As Double, ByRef M_loc(,) As Double)

        Dim Lc, P2, L_del As Double
        Dim j As Short
        Dim w1c, w2c, A_x, A_y, rate_M As Double
        With LD
            If .G_L = "G" Then
                ' P2 is the member length from its projections. A zero-length member gives P2 = 0,
                ' and the divisions below then give NaN or Infinity without an error.
                P2 = System.Math.Sqrt(System.Math.Pow(Lx, 2) + System.Math.Pow(Ly, 2))
                If .X_Y = "X" Then
                    ' A global X load puts -val1*Ly/P2 across the member and val1*Lx/P2 along it.
                    ' For a vertical member (Lx=0, Ly=P2) it is all transverse.
                    w1c = -.val1 * Ly / P2 'Only global load can be in the x direction
                    w2c = .val1 * Lx / P2
                Else
                    w1c = .val1 * Lx / P2
                    w2c = .val1 * Ly / P2
                End If
            Else
                ' Local loads need no resolving: X is wholly axial (w2c) and Y wholly transverse
                ' (w1c).
                If .X_Y = "X" Then
                    w1c = 0
                    w2c = .val1
                Else
                    w1c = .val1
                    w2c = 0
                End If
            End If
            Lc = .Ls
            ' For a point load at Lc on a simply supported span, the start reaction is
            ' w1c*(l-Lc)/l. Example l=4, Lc=1, w1c=8: rate_M=6, giving moment 6 at x=1, 4 at x=2
            ' and 0 at x=4.
            rate_M = (w1c * (l - Lc)) / l 'Rate that moment increases by due to end shear force
            ' j runs from 0 to g2DNpts inclusive, so the arrays need a second dimension of at
            ' least g2DNpts. Each routine adds to the values already held, which is how loads
            ' superpose, so the arrays must hold zeros before the first load on a member.
            For j = 0 To g2DNpts
                L_del = j * del_L
                ' A point exactly at Lc takes the loaded branch. The moment is the same either
                ' side; only the shears switch.
                If L_del < Lc Then    'Not loaded
                    'No change to axial load A_x not shearA_Y or moment M_Z
                    AX_loc(i, j) = AX_loc(i, j)
                    SF_loc(i, j) = SF_loc(i, j)
                    SF_negX(i, j) = SF_negX(i, j) - w1c
                    M_loc(i, j) = M_loc(i, j) + rate_M * L_del
                Else                              'Loaded , only one force w1 with segment varying uniformly from 1 to w2
                    AX_loc(i, j) = AX_loc(i, j) - w2c
                    SF_loc(i, j) = SF_loc(i, j) - w1c
                    SF_negX(i, j) = SF_negX(i, j)
                    M_loc(i, j) = M_loc(i, j) + rate_M * L_del - w1c * (L_del - Lc)
                End If
            Next
        End With
    End Sub

    'PRECONDITION: local arrays defined with the correct dimenstion
    'POSTCONDITION: Forces along each member coded to local arrays
    Private Sub GetLocalForces_M(ByVal i As Integer, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As torreza.CMemberLoad, ByRef AX_loc(,) As Double, ByRef SF_loc(,) As Double, ByRef SF_negX(,) As Double, ByRef M_loc(,) As Double)

        Dim Lc, L_del, mlocal As Double
        Dim j As Short
        mlocal = LD.val1
        Lc = LD.Ls
        'Define rate moment is induced by end shear forces along member (for constant AD of cross-bracing)
        Dim rate_M As Double = mlocal / l
        ' As with the point load, values are added to what the arrays already hold.
        For j = 0 To g2DNpts
            L_del = j * del_L
            If L_del < Lc Then    'Not loaded
                'No change to axial load A_x not shearA_Y or moment M_Z
                AX_loc(i, j) = AX_loc(i, j)
                SF_loc(i, j) = SF_loc(i, j)
                If Lx < 0 Then SF_negX(i, j) = SF_negX(i, j)
                M_loc(i, j) = M_loc(i, j) - rate_M * L_del
            Else
                AX_loc(i, j) = AX_loc(i, j)
                If Lx < 0 Then SF_negX(i, j) = SF_negX(i, j)
                SF_loc(i, j) = SF_loc(i, j)
                M_loc(i, j) = M_loc(i, j) - rate_M * L_del + mlocal
            End If
        Next
    End Sub

    'PRECONDITION: local arrays defined with the correct dimenstion
    'POSTCONDITION: Forces along each member coded to local arrays
    Private Sub GetLocalForces_UT(ByVal i As Integer, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As torreza.CMemberLoad, ByRef AX_loc(,) As Double, ByRef SF_loc(,) As Double, ByRef SF_negX(,) As Double, ByRef M_loc(,) As Double)
        'Main change from GetLocalPMX - UT load do not apply a direct moment due to the end shear
        'u node has no restraint v node does

        Dim Lc, P, Pe, Le As Double
        Dim j As Short
        Dim w1c, w2c, P2, A_x, A_y As Double
        Dim m_end, del_Ay, del_Ax, dA_1x, dA_2x, dA_1y, dA_2y As Double
        Dim A1x, A2x, S1y, S2y, rate_Ay, rate_Ax As Double
        Dim S2x, S3x, S3y As Double
        Dim L_del, M, M1, M2, rate_dM, Area_M1, Area_M2 As Double

        P2 = System.Math.Sqrt(System.Math.Pow(Lx, 2) + System.Math.Pow(Ly, 2))

        ' Lc and Le are the start and end of the load, measured from the member start in the same
        ' way as L_del. Le comes from LD.l, not from the member length l.
        Lc = LD.Ls
        Le = LD.l

        With LD
            'use -w as it is easier to think of all loads as positive i.v.w. local x
            'positive w must be negative moment to be counterclockwise i.v.w.
            w1c = .val1
            w2c = .val2

            If .G_L = "G" Then
                If .X_Y = "X" Then
                    ' Both factors are Ly/P2, one signed and one not, so the result keeps the sign
                    ' of Ly. Example Lx=3, Ly=4, P2=5: w1c = -val1*0.64, and P = val1*0.8*0.6.
                    w1c = -w1c * (Ly / P2) * System.Math.Abs(Ly / P2)
                    w2c = -w2c * (Ly / P2) * System.Math.Abs(Ly / P2)

                    'Above g_z,max ignored and replaced as hinged for the moment definition
                    P = .val1 * System.Math.Abs(Ly / P2) * (Lx / P2)
                    Pe = .val2 * System.Math.Abs(Ly / P2) * (Lx / P2)
                Else
                    ' Lx/Abs(Lx) is the sign of Lx, so a vertical member would give 0/0. Instead
                    ' it takes a global Y load wholly along its axis, as the analysis does.
                    If Lx <> 0 Then

                        w1c = w1c * Lx / System.Math.Abs(Lx) * System.Math.Pow((Lx / P2), 2)
                        w2c = w2c * Lx / System.Math.Abs(Lx) * System.Math.Pow((Lx / P2), 2)

                        'Above g_z,max ignored and replaced as hinged for the moment definition
                        P = .val1 * System.Math.Abs(Lx / P2) * Ly / P2
                        Pe = .val2 * System.Math.Abs(Lx / P2) * Ly / P2

                    Else
                        w1c = 0
                        w2c = 0
                        P = .val1 * Ly / P2
                        Pe = .val2 * Ly / P2
                    End If
                End If
            Else 'globally defined loads are at the same angle as defined locally
                ' A local X load is wholly axial: P and Pe take val1 and val2, and there is no
                ' transverse part. For a local Y load, w1c and w2c keep val1 and val2, and there is
                ' no axial part.
                If .X_Y = "X" Then
                    w1c = 0
                    w2c = 0
                    'Uniformly varrying w limits are both 0 for linear varrying w
                    P = .val1
                    Pe = .val2
                Else
                    P = 0
                    Pe = 0
                End If
            End If
            'Order the values so m1x > m2x
            If System.Math.Abs(w1c) >= System.Math.Abs(w2c) Then
                S2y = w2c
                M1 = w2c * (Le - Lc) 'Area of a rectangle
                M2 = (w1c - w2c) * (Le - Lc) / 2 'total area of a triangle
                ' M is the end reaction at the member start: each load block times its lever arm
                ' to the far end, divided by l. The triangle's centroid sits a third of the loaded
                ' length from its tall end, so it is 2/3 from Le when the tall end is at Lc.
                ' Example l=6, Lc=0, Le=6, w1c=w2c=2: M1=12, M2=0, M=12*3/6=6, half the total
                ' load.
                M = (M1 * ((Le - Lc) / 2 + (l - Le)) + M2 * (((Le - Lc) * 2 / 3) + (l - Le))) / l
                S2x = Pe
                S3x = Pe * (Le - Lc)
                S3y = (P - Pe) * (Le - Lc) / 2 'total area of a triangle
            Else
                S2y = w1c
                M1 = w1c * (Le - Lc) 'Area of a rectangle
                M2 = (w2c - w1c) * (Le - Lc) / 2 'total area of a triangle
                ' Here the tall end of the triangle is at Le, so its centroid is only a third of
                ' the loaded length back from Le. Example l=6, Lc=0, Le=6, w1c=0, w2c=3: M2=9,
                ' M=9*2/6=3, a third of the total load.
                M = (M1 * ((Le - Lc) / 2 + (l - Le)) + M2 * (((Le - Lc) * 1 / 3) + (l - Le))) / l
                S2x = P
                S3x = P * (Le - Lc)
                S3y = (Pe - P) * (Le - Lc) / 2 'total area of a triangle
            End If
            ' Le must be greater than Lc. If Le equals Lc these rates divide by zero, and the
            ' double results become Infinity or NaN instead of raising an error.
            rate_Ay = (w1c - w2c) / (Le - Lc)
            rate_Ax = (P - Pe) / (Le - Lc)
            ' As with the point load, values are added to what the arrays already hold.
            For j = 0 To g2DNpts
                L_del = j * del_L
                ' Before Lc all the transverse load M1 + M2 lies ahead of the point, and the
                ' moment grows only by the start reaction M.
                If L_del < Lc Then    'Not loaded
                    'No change to axial load A_x not shearA_Y or moment M_Z
                    AX_loc(i, j) = AX_loc(i, j)
                    SF_negX(i, j) = SF_negX(i, j) - M1 - M2
                    SF_loc(i, j) = SF_loc(i, j)
                    M_loc(i, j) = M_loc(i, j) + M * L_del
                ElseIf L_del >= Lc And L_del <= Le Then  'Partially loaded, only one force w1 with segment varying uniformly from 1 to w2
                    If System.Math.Abs(w1c) >= System.Math.Abs(w2c) Then
                        del_Ax = rate_Ax * (L_del - Lc) * (L_del - Lc) / 2
                        dA_2x = (P - rate_Ax * (L_del - Lc)) * (L_del - Lc)
                        del_Ay = rate_Ay * (L_del - Lc) * (L_del - Lc) / 2
                        dA_2y = (w1c - rate_Ay * (L_del - Lc)) * (L_del - Lc)
                        AX_loc(i, j) = AX_loc(i, j) - del_Ax - dA_2x
                        SF_loc(i, j) = SF_loc(i, j) - del_Ay - dA_2y
                        ' A_y and A_x here are the triangle and rectangle of load still ahead of
                        ' the point up to Le. So SF_negX carries the load beyond the point, while
                        ' SF_loc carries the load behind it.
                        A_y = rate_Ay * (Le - L_del) * (Le - L_del) / 2
                        A_x = w2c * (Le - L_del)
                        SF_negX(i, j) = SF_negX(i, j) - A_y - A_x
                        Area_M1 = (del_Ay * (L_del - Lc) * 2 / 3)
                        Area_M2 = (dA_2y * (L_del - Lc) / 2)
                    Else
                        del_Ax = -rate_Ax * (L_del - Lc) * (L_del - Lc) / 2
                        dA_2x = P * (L_del - Lc)
                        del_Ay = -rate_Ay * (L_del - Lc) * (L_del - Lc) / 2
                        dA_2y = w1c * (L_del - Lc)
                        AX_loc(i, j) = AX_loc(i, j) - del_Ax - dA_2x
                        SF_loc(i, j) = SF_loc(i, j) - del_Ay - dA_2y
                        A_y = -rate_Ay * (Le - L_del) * (Le - L_del) / 2
                        A_x = (w2c + rate_Ay * (Le - L_del)) * (Le - L_del)
                        SF_negX(i, j) = SF_negX(i, j) - A_y - A_x
                        Area_M1 = (del_Ay * (L_del - Lc) * 1 / 3)
                        Area_M2 = (dA_2y * (L_del - Lc) / 2)
                    End If
                    M_loc(i, j) = M_loc(i, j) + M * L_del - Area_M1 - Area_M2
                ElseIf L_del > Le Then
                    AX_loc(i, j) = AX_loc(i, j) - S3x - S3y
                    SF_negX(i, j) = SF_negX(i, j)
                    SF_loc(i, j) = SF_loc(i, j) - M1 - M2
                    rate_dM = (M1 * (L_del - Le + ((Le - Lc) / 2)))
                    If System.Math.Abs(w1c) >= System.Math.Abs(w2c) Then
                        Area_M2 = (M2 * (L_del - Le + (2 / 3) * (Le - Lc)))
                    Else
                        Area_M2 = (M2 * (L_del - Le + (1 / 3) * (Le - Lc)))
                    End If
                    M_loc(i, j) = M_loc(i, j) + M * L_del - rate_dM - Area_M2
                End If
            Next

        End With
    End Sub

#End Region

    'Main task in plotting results is to calculate the local forces
    Private Sub cmd_member_plot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_member_plot.Click
        Dim i As Short
        Dim memb_there As Boolean
        memb_there = False
        For i = 1 To gcolMembers.Count
            ' Val returns 0 for text that is not a number, so such input can only match a member
            ' numbered 0. Exit For keeps the first match if numbers repeat.
            If Val(txt_memb.Text) = gcolMembers.Item(i).Number Then
                memb_there = True
                SelMemberi = i
                Exit For
            End If
        Next
        If memb_there = True Then
            memb_lbl_error.BackColor = System.Drawing.SystemColors.Control
            memb_lbl_error.Text = ""
        Else
            memb_lbl_error.BackColor = System.Drawing.Color.Red
            memb_lbl_error.Text = "Not a member"
            ' On a miss SelMemberi keeps its earlier value, and the member dialog is not opened.
            Exit Sub
        End If
        'NOTE required as gives next closest member forces (not dimension error)
        Call calc_local_arrays()
        lblSelMemberi.Text = SelMemberi
        With frmPlotIndividualMemberResults
            .lblSelMemberi.Text = txt_memb.Text & "  " & gcolMembers.Item(SelMemberi).ID
            .lbl_nodeS.Text = gcolMembers.Item(SelMemberi).startN
            .lbl_nodeE.Text = gcolMembers.Item(SelMemberi).endN
        End With
        frmPlotIndividualMemberResults.ShowDialog()
    End Sub

    'Set number of plotting points
    Private Sub cmd_Npts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Npts.Click
        g2DNpts = Val(txt_Npts.Text)
        ' Val gives 0 for non-numeric text, so such text is rejected here along with negatives.
        If g2DNpts <= 0 Then
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.ForeColor = System.Drawing.Color.White
            lbl_error.Text = "Use at least 1 section"
        Else
            ' BMD_plotted stays False while the arrays are rebuilt for the new point count.
            BMD_plotted = False
            calc_local_arrays()
            BMD_plotted = True
        End If
    End Sub
    'Draw the frame onto the picture form then display the element forces
    Private Sub DrawFrame()
        ' Forces are recomputed first so the overlays use the current g2DNpts. Every overlay draws
        ' into the image PlotFrame returns, using the same offsets and scale, and later overlays
        ' are drawn over earlier ones.
        Call calc_local_arrays()
        'Display the frame on the picture form
        'Plot the shape of the frame without member forces
        pic_plots.Image = PlotFrame(pic_plots.Width, pic_plots.Height, mOffsetX, mOffsetY, mScaleFactor)
        'Display the Member forces if requested
        If chkMoment.Checked = True Then
            PlotMemberForces(pic_plots.Image, gBendM_plot, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, pic_plots.Width, System.Drawing.Color.Blue)
        End If
        If chkShear.Checked = True Then
            PlotMemberForces(pic_plots.Image, gShearF_plot, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, pic_plots.Width, System.Drawing.Color.Green)
        End If
        If chkAxial.Checked = True Then
            PlotMemberForces(pic_plots.Image, gAxial_plot, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, pic_plots.Width, System.Drawing.Color.Magenta)
        End If
        If chkDeflections.Checked = True Then
            PlotDeflections(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, pic_plots.Width)
        End If
        If chkLoads.Checked = True Then
            PlotNodeLoads(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, System.Drawing.Color.Red)
            PlotMemberLoads(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, System.Drawing.Color.Blue)
        End If
        If chkMembers.Checked = True Then
            PlotMemberNumbers(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked) 'Plot member numbers
        End If
        If chkMemberDesc.Checked = True Then
            PlotMemberDescriptions(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor) 'Plot member discriptions
        End If
        If chkNodes.Checked = True Then
            PlotNodes(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, System.Drawing.Color.Red)
        End If
        If chkSupports.Checked = True Then
            PlotSupports(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor, chk_plot_values.Checked, System.Drawing.Color.Red)
        End If
        If chkWaveProfile.Checked = True Then
            PlotWaveProfile(pic_plots.Image, mOffsetX, mOffsetY, mScaleFactor)
        End If
        BMD_plotted = True
    End Sub


    'Print the Frame
    Private Sub PrintFrameOutput()
        Dim frmPrint As Printing.PrintDocument
        frmPrint = New Printing.PrintDocument
        ' StandardPrintController prints without the page progress dialog.
        frmPrint.PrintController = New Printing.StandardPrintController
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            frmPrint.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. With OriginAtMargins the page origin moves to
            ' the top-left margin, which is where PrintFrame puts the image at X = 0.
            frmPrint.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            frmPrint.OriginAtMargins = True
        Else
            frmPrint = Nothing
            Exit Sub
        End If
        AddHandler frmPrint.PrintPage, AddressOf PrintFrame
        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = frmPrint
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            frmPrint.Print()
        End If
        ' Print and the preview's ShowDialog return only after the pages are produced, so the
        ' handler is not needed afterwards.
        RemoveHandler frmPrint.PrintPage, AddressOf PrintFrame
    End Sub

    Private Sub PrintFrame(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Y As Single 'position
        Dim mFont As Font
        Dim mFontBold As Font
        Dim PGPenBlack As Pen
        Dim PGPenRed As Pen
        Dim mFontSmall As Font
        Dim mRedBrush As SolidBrush
        Dim mBlackBrush As SolidBrush
        Dim TableWidth As Integer
        Dim fFontHeight As Single
        Dim DP As Single 'Default measurement unit is 1/100 inch
        Dim X1 As Single
        Dim X2 As Single
        Dim X3 As Single
        Dim X4 As Single
        Dim X5 As Single
        Dim X6 As Single
        Dim X7 As Single
        Dim X8 As Single
        Dim X9 As Single
        Dim X10 As Single
        Dim Xo As Single
        Dim PageTopSpace As SizeF
        Dim PrintOK As Boolean

        PrintOK = PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False)
        ' If the header cannot be printed, nothing else goes on the page.
        If Not PrintOK Then Exit Sub
        Y = 180 '17.5 & Institution 35
        ' The usable width is cut into ten equal columns, starting at X1 to X10.
        TableWidth = e.MarginBounds.Width / 10

        X1 = e.MarginBounds.X
        X2 = X1 + TableWidth
        X3 = X1 + (2 * TableWidth)
        X4 = X1 + (3 * TableWidth)
        X5 = X1 + (4 * TableWidth)
        X6 = X1 + (5 * TableWidth)
        X7 = X1 + (6 * TableWidth)
        X8 = X1 + (7 * TableWidth)
        X9 = X1 + (8 * TableWidth)
        X10 = X1 + (9 * TableWidth)
        'Set up printing
        mFont = New Font("Courier New", 10, System.Drawing.FontStyle.Regular) 'Default printing
        mFontBold = New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        PGPenBlack = New Pen(System.Drawing.Color.Black, 1)
        PGPenRed = New Pen(System.Drawing.Color.Red, 1)
        mFontSmall = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        mRedBrush = New SolidBrush(System.Drawing.Color.Red)
        mBlackBrush = New SolidBrush(System.Drawing.Color.Black)
        'step down a line
        fFontHeight = mFont.GetHeight(e.Graphics)
        PageTopSpace = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Frame", mFontBold, Brushes.Black, X1, Y)
        Y = Y + (2 * fFontHeight)
        'Display the footer
        Y = e.MarginBounds.Bottom - (4 * fFontHeight)
        e.Graphics.DrawString(Footer1, mFont, Brushes.Black, X1, Y)
        Y = Y + fFontHeight
        e.Graphics.DrawString(Footer2, mFont, Brushes.Black, X1, Y)
        Y = Y + fFontHeight
        e.Graphics.DrawString(Footer3, mFont, Brushes.Black, X1, Y)

        ' Resize keeps pic_plots square, so a square rectangle draws it undistorted.
        Dim rect As New RectangleF()
        rect.X = 0
        rect.Y = 250
        rect.Width = e.MarginBounds.Width
        rect.Height = rect.Width 'Keep square to maintain the aspect ratio
        With e.Graphics
            .DrawImage(Me.pic_plots.Image, rect)
        End With
    End Sub
    Private Sub cmdMemberDescr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMemberDescr_0.Click, cmdMemberDescr_1.Click
        Dim index As Short = Array.IndexOf(New Object() {cmdMemberDescr_0, cmdMemberDescr_1}, eventSender)
        Dim mChecked As Boolean
        Select Case index
            Case 0 'Execute the code
                'Check the input angle
                mMemberDescrAngle = Val(txtFontInput_0.Text)
                mChecked = True
                ' Comparing True with each option's Checked picks the selected option. If neither
                ' is set, the typed angle is kept as it is.
                If mChecked = optMemberDescr_0.Checked Then
                    mMemberDescrAngle = -99 'Angle < 0 means that no angle will be plotted
                ElseIf mChecked = optMemberDescr_1.Checked Then
                    ' An angle outside 0 to 360 with the angle option set is treated the same as
                    ' choosing no angle.
                    If mMemberDescrAngle < 0 Or mMemberDescrAngle > 360 Then mMemberDescrAngle = -99
                End If
                mFontHeight = Val(txtFontInput_1.Text)
                mFontHeightPrint = Val(txtFontInput_2.Text)
                fraMemberDescr.Visible = False
            Case 1 'Close the font settings box
                fraMemberDescr.Visible = False
        End Select
    End Sub

    Private Sub frm2DResults_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Need to call the calc_local_arrays before the plot 2d frame.  If the images are transfered between sub-programs lingering error occur
        'Get the plotting scale etc
        GetFramePlottingScale((pic_plots.Width), 0.15, mScaleFactor, mOffsetX, mOffsetY)

        ' Ten sections, that is eleven points, is the default until cmd_Npts sets another count.
        g2DNpts = 10
        txt_Npts.Text = g2DNpts
        mScaleFactor = 1

        'Member descriptions
        mMemberDescrAngle = -99
        mFontHeight = 15 'default font height
        mFontHeightPrint = 40 'default printing font height
        txtFontInput_0.Text = "45"
        txtFontInput_1.Text = mFontHeight
        txtFontInput_2.Text = mFontHeightPrint
        If IsFreeVersion Then
            cmdCodeCheck.Enabled = False
        End If
    End Sub

    Private Sub frm2DResults_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        Dim cbWidth, cbHeight, margin As Short
        Dim ctlLeft, ctlTop, ctlWidth As Short
        margin = 70 'This allows for the area where the scroll bars appear
        ctlLeft = margin
        ctlTop = margin
        'Application must now scroll
        If Me.ClientRectangle.Height < 100 Then
            Me.Height = 100
        End If
        ' Growing the form keeps the height computed next from going negative when the client area
        ' ends above the plot's top.
        If Me.ClientRectangle.Height < pic_plots.Top Then
            Me.Height = pic_plots.Top + 100
        End If
        pic_plots.Height = Me.ClientRectangle.Height - pic_plots.Top
        ' The plot stays square, which the square print rectangle in PrintFrame relies on.
        pic_plots.Width = pic_plots.Height() 'Keeps the picture xy on a square plot
    End Sub
    'Command buttons in the picturebox
    Public Sub mnuMemberDescrFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMemberDescrFont.Click
        fraMemberDescr.Visible = True
    End Sub
    'Menu File
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Call EndProgram()
    End Sub

    Public Sub mnuScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim frmCalcResults As Object
        Dim index As Short = Array.IndexOf(New Object() {_mnuScreen_0, _mnuScreen_1, _mnuScreen_2, _mnuScreen_3}, eventSender)
        Select Case index
            Case 0 'Main frame structure
                BMD_plotted = False
                'Remember that the nodal forces are reset to 0 when frm2DStructure loads
                frm2DStructure.Show()
                Me.Hide()
            Case 1 'Results
                BMD_plotted = False
                'Remember that the nodal forces are reset to 0 when frm2DStructure loads
                frmCalcResults.Show()
                Me.Hide()
            Case 2 'Loading conditions
                BMD_plotted = False
                frm2DLoading.Show() 'Save the Nodal and Member loadinf
                Me.Hide()
            Case 3 'Results
                Call calc_local_arrays()
                BMD_plotted = False
                Me.Hide()
        End Select
    End Sub

    'Display properties of the selected item
    Public Sub ViewProperties(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim index As Short = Array.IndexOf(New Object() {mnuViewNodes, mnuViewMembers, mnuViewSupports}, eventSender)
        Dim list1 As ListBox
        Select Case index
            Case 0 'Nodes
                ' All three cases fill the same list on frmDisplay before it opens.
                list1 = frmDisplay.lstDisplay
                DisplayNodeProperties(list1)
            Case 1 'Members
                list1 = frmDisplay.lstDisplay
                DisplayMemberProperties(list1)
            Case 2 'Supports
                list1 = frmDisplay.lstDisplay
                DisplaySupportProperties(list1)
        End Select
        frmDisplay.ShowDialog()
    End Sub

End Class
