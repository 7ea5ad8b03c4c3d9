' Turns the beam loads entered on this form into equivalent forces at the nodes of a beam split
' into equal members, draws the load diagram, and shows results at a cursor position. calc_UDL and
' calc_trap walk the node coordinates in ND and, for each member a load touches, append one row to
' MLD, advance mLoadcount and add the member's share of the load to nodal_load at its two end
' nodes. check_load_data must pass before add_loadcomb and input_loads run, and the load event
' must size the shared result arrays from i_points before the cursor reads them. count_memb_loads
' counts member-by-member in the same way as the two calc routines. CombinationsBMP renders
' mcLoads and the end conditions into a new bitmap.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads a linearly varying load, w1 at position A and w2 at position B, over every member it
    ''' touches. Each MLD row holds the two node numbers, a 1, the start and end intensities, the
    ''' offset from the member start and the loaded length. The trapezoid's resultant is split by
    ''' the lever rule: G is its centroid from the member start, the left node gets R*(h-G)/h and
    ''' the right node gets R*G/h. Example: w1=2, w2=4, A=0, B=2 on a member 0..2 gives R=6 and
    ''' G=10/9, so 2.667 and 3.333 are added.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double)
		'     **************************************************
		'     *        CALCULATION OF TRAPEZOIDAL LOADS        *
		'     **************************************************
		Dim x, resultant, arm, h, m, e, S, G, q, W As Double
		Dim i As Short
        ' Returns before the slope is computed, so a zero load adds no MLD rows and no nodal load.
        If (w1 = 0 And w2 = 0) Then Exit Sub

        ' The intensity changes by this much per unit length. It equals (w2-w1)/(B-A), so the
        ' load's intensity at any position p is w1 + m*(p-A).
        m = (w1 - w2) / (A - B)
        ' Members run from node i to node i+1, so the last node only appears as the right end of
        ' the final member.
        For i = 1 To (i_points - 1)
            h = ND(i + 1, 1) - ND(i, 1)
            x = ND(i, 1)
            ' The start position falls inside this member's half-open range. Because the range is
            ' half-open, a load that starts exactly on a node is handled by the member to its
            ' right.
            If (A >= ND(i, 1) And A < ND(i + 1, 1)) Then

                ' The load ends on this member, so the loaded length is B-A and the end intensity
                ' is w2, calculated again from the slope.
                If (B <= ND(i + 1, 1)) Then
                    'load starts and ends on same member
                    'determine loading data for masterloaddata array
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    e = w1 + m * (B - A)
                    MLD(mLoadcount, 5) = e
                    MLD(mLoadcount, 6) = A - x
                    MLD(mLoadcount, 7) = B - A
                    'obtain resultant
                    resultant = (w1 + e) / 2 * (B - A)
                    'determine position of joint load
                    G = (((w1 * (B - A) ^ 2) / 2) + (1 / 3 * (e - w1) * (B - A) ^ 2)) / resultant
                    ' Converts the centroid from an offset within the loaded part to a distance
                    ' from the member's left node, which is what the lever rule below needs.
                    G = A - x + G
                    'determine left hand reaction
                    arm = h - G
                    nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                    nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
                End If

                ' This test excludes the one above it, so each member adds at most one row. The
                ' loaded part is cut off at the right node, using the intensity reached there.
                If (B > ND(i + 1, 1)) Then
                    'load starts on this member and ends on next member.
                    'determine loading data for masterloaddata array
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    e = w1 + m * (ND(i + 1, 1) - A)
                    MLD(mLoadcount, 5) = e
                    MLD(mLoadcount, 6) = A - x
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    'obtain resultant
                    resultant = (w1 + e) / 2 * (ND(i + 1, 1) - A)
                    'determine position of joint load
                    G = (((w1 * (ND(i + 1, 1) - A) ^ 2) / 2) + (1 / 3 * (e - w1) * (ND(i + 1, 1) - A) ^ 2)) / resultant
                    G = A - x + G
                    'determine left hand reaction
                    arm = h - G
                    nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                    nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
                End If

            ElseIf (A <= ND(i, 1) And B >= ND(i + 1, 1)) Then


                'load extends over whole of this member.
                'determine loading data for masterloaddata array
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                S = w1 + m * (x - A)
                e = S + m * h
                MLD(mLoadcount, 4) = S
                MLD(mLoadcount, 5) = e
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = h
                'obtain resultant
                resultant = (S + e) / 2 * h
                'determine position of joint load
                G = (((S * (h ^ 2)) / 2) + (1 / 3 * (e - S) * (h ^ 2))) / resultant
                'determine left hand reaction
                arm = h - G
                nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)

            ElseIf (A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1))) Then


                'load starts before this member and ends on this member.
                'determine loading data for masterloaddata array
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                S = w1 + m * (x - A)
                MLD(mLoadcount, 4) = S
                ' The load ends here, so its end intensity is w2 itself and does not need to be
                ' calculated from the slope.
                MLD(mLoadcount, 5) = w2

                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = B - x
                'obtain resultant
                resultant = (S + w2) / 2 * (B - x)
                'determine position of joint load
                G = (((S * (B - x) ^ 2) / 2) + (1 / 3 * (w2 - S) * (B - x) ^ 2)) / resultant
                'determine left hand reaction
                arm = h - G
                nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
            End If
        Next
	End Sub

    ''' <summary>
    ''' Distributes a constant intensity w between positions A and B over the members it crosses, in
    ''' the same four-case way as calc_trap. Here the resultant is w times the loaded length and its
    ''' centroid is the middle of that length. Example: w=3, A=0.5, B=1.5 on a member 0..2 gives R=3
    ''' and G=1.0, so each node gets 1.5.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
		'     ******************************************
		'     *        CALCULATION OF UDL - W          *
		'     ******************************************
		Dim x, resultant, G As Double
		Dim h, arm As Double
		Dim i As Short
        If (w = 0) Then Exit Sub
        'loop through members to determine on which member the load starts and ends and also
        'to determine the relative starting and ending points
        For i = 1 To (i_points - 1)
            h = ND(i + 1, 1) - ND(i, 1)
            x = ND(i, 1)
            ' The load starts in this member's half-open range [ND(i), ND(i+1)).
            If (A >= ND(i, 1) And A < ND(i + 1, 1)) Then
                'load starts on this member
                If (B <= ND(i + 1, 1)) Then
                    'load starts and ends on same member
                    'determine loading data for masterloaddata array
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - x
                    MLD(mLoadcount, 7) = B - A
                    'obtain resultant
                    resultant = w * (B - A)
                    'determine position of joint load
                    G = (A - x) + (B - A) / 2
                    'determine left hand reaction
                    arm = h - G
                    nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                    nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
                End If
                ' A load that runs past the right node adds only the part from A to that node
                ' here. The rest is taken by the whole-member and ends-inside branches on later
                ' members.
                If (B > ND(i + 1, 1)) Then
                    'load starts on this member and ends on next member.
                    'determine loading data for masterloaddata array
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - x
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    'obtain resultant
                    resultant = w * (ND(i + 1, 1) - A)
                    'determine position of joint load
                    G = (A - x) + (ND(i + 1, 1) - A) / 2
                    'determine left hand reaction
                    arm = h - G
                    nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                    nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
                End If
            ElseIf (A <= ND(i, 1) And B >= ND(i + 1, 1)) Then

                'load extends over whole of this member.
                'determine loading data for masterloaddata array
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                MLD(mLoadcount, 4) = w
                MLD(mLoadcount, 5) = w
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = h
                'obtain resultant
                resultant = w * h
                nodal_load(i) = nodal_load(i) + (resultant / 2)
                nodal_load(i + 1) = nodal_load(i + 1) + (resultant / 2)
            ElseIf (A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1))) Then


                'load starts before this member and ends on this member.
                'determine loading data for masterloaddata array
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                MLD(mLoadcount, 4) = w
                MLD(mLoadcount, 5) = w
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = B - x
                'obtain resultant
                resultant = w * (B - x)
                'determine position of joint load
                G = (B - x) / 2
                'determine left hand reaction
                arm = h - G
                nodal_load(i) = nodal_load(i) + (resultant * arm / h)
                nodal_load(i + 1) = nodal_load(i + 1) + (resultant * G / h)
            End If
        Next
	End Sub

    ''' <summary>
    ''' Checks the pending load against the span. It writes to lbl_error and sets mHaveLoadError at
    ''' the first failure and stops there. Because the flag is only ever set to True here, the
    ''' caller has to clear it first.
    ''' </summary>
    Private Sub check_load_data()

        ' Clears any message left by a previous attempt, so only the current problem is shown.
        DisplayError(lbl_error, "clear")
        ' The check on the span comes first, so every load type is rejected until a positive span
        ' has been entered.
        If (mSpan <= 0) Then
            DisplayError(lbl_error, "span <= 0")
            mHaveLoadError = True
            Exit Sub
        End If
        Select Case mLoadType
            ' Point loads and moments both take their magnitude from mLoad_w2, and mDist_l1 is
            ' their position.
            Case "point", "mom"
                'Is load positioned within beam length?
                If (mDist_l1 > mSpan) Then
                    DisplayError(lbl_error, "distance a > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                If (mLoad_w2 = 0) Then
                    DisplayError(lbl_error, "no load entered")
                    mHaveLoadError = True
                    Exit Sub
                End If
            ' Distributed loads need their start and end inside the span with start strictly
            ' before end. This also keeps A-B nonzero for the slope in calc_trap.
            Case "udl", "trap"
                'Is load positioned within beam length?
                If (mDist_l1 > mSpan) Then
                    DisplayError(lbl_error, "distance a > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                'Is load positioned within beam length?
                If (mDist_l2 > mSpan) Then
                    DisplayError(lbl_error, "distance b > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                If (mDist_l1 >= mDist_l2) Then
                    DisplayError(lbl_error, "distance a >= distance b")
                    mHaveLoadError = True
                    Exit Sub
                End If
                ' A trapezoid with only one nonzero end intensity is still accepted. The rejection
                ' applies only when both ends are zero.
                If (mLoad_w1 = 0 And mLoad_w2 = 0) Then
                    DisplayError(lbl_error, "no loads entered")
                    mHaveLoadError = True
                    Exit Sub
                End If
            ' Any mLoadType other than the four names above means no load icon is selected.
            Case Else
                DisplayError(lbl_error, "load case (icon) not selected")
                mHaveLoadError = True
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into mAddSelfWeight and then recomputes everything, so the totals
    ''' always reflect the current choice.
    ''' </summary>
    Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If (chkSelfWeight.Checked) Then
			mAddSelfWeight = True
		Else
			mAddSelfWeight = False
		End If
		Recalculate_All()
	End Sub

    Private Sub cmd_add_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        ' Must be reset before validation, because check_load_data only sets the flag and never
        ' clears it.
        mHaveLoadError = False
        check_load_data()
        If (mHaveLoadError = True) Then Exit Sub
        ' The load is stored and processed only after it passes validation. mLoadsExist becomes
        ' True only on that path.
        add_loadcomb()
        input_loads()
        mLoadsExist = True

    End Sub

    ''' <summary>
    ''' Returns the form to a no-loads state. The totals are ReDimmed without Preserve, so they are
    ''' zeroed at the current i_points size, and mcLoads is replaced with an empty collection.
    ''' </summary>
    Private Sub cmd_clear_loads_Click()
        mLoadsExist = False
        Me.pic_comb.Image = Nothing
        Me.pic_SFD.Image = Nothing
        Me.pic_BMD.Image = Nothing
        Me.lbl_shear.Text = ""
        Me.lbl_moment.Text = ""
        Me.chkSelfWeight.Enabled = True

        Me.grdloading.Rows.Clear()
        ' Setting array_count to zero makes loops over loadcomb, such as count_memb_loads, see no
        ' rows.
        array_count = 0
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        mcLoads = New Collection
    End Sub
    ''' <summary>
    ''' Val reads the leading numeric part of the label, and text that is not numeric gives 0. The
    ''' absolute value is stored. Any exception raised while setting the property is silently
    ''' ignored.
    ''' </summary>
    Private Sub cmd_moment_x_Click()
        Try
            frmMain.MomentMajor = Math.Abs(Val(Me.lbl_moment.Text))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the major-axis button, but the result goes to frmMain.MomentMinor.
    ''' </summary>
    Private Sub cmd_moment_y_Click()
        Try
            frmMain.MomentMinor = Math.Abs(Val(Me.lbl_moment.Text))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' With Option Strict Off, the Double is implicitly converted to text when it is assigned to
    ''' the main form's textbox.
    ''' </summary>
    Private Sub cmd_shear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmMain.txtInput_10.Text = Math.Abs(Val(Me.lbl_shear.Text))
    End Sub

    ''' <summary>
    ''' Adds to mMember_loads and mNode_loads for each stored load combination. Neither counter is
    ''' reset here, so the caller has to zero them first. loadcomb column 2 is the type code, and
    ''' columns 5 and 6 are the start and end positions.
    ''' </summary>
    Private Sub count_memb_loads()

		'     ********************************************
		'     *        COUNT MEMBER LOADS TO CALCULATE   *
		'     *        APPROXIMATE DEFLECTION            *
		'     ********************************************

		Dim l_end, l_start As Double
		Dim i, j As Short

        For i = 1 To array_count
            l_start = loadcomb(i, 5)
            l_end = loadcomb(i, 6)
            Select Case loadcomb(i, 2)
                Case 1
                    ' A point load of zero is skipped entirely. GoTo NEXTI jumps to the next
                    ' loadcomb row.
                    If (loadcomb(i, 4) = 0) Then GoTo NEXTI
                    For j = 1 To (i_points - 1)
                        ' A point load at position 0 counts once and the inner loop ends.
                        ' Otherwise the member whose range (ND(j), ND(j+1)] contains it is
                        ' counted.
                        If (l_start = 0) Then
                            mMember_loads = mMember_loads + 1
                            Exit For
                        End If
                        If l_start > ND(j, 1) And l_start <= ND(j + 1, 1) Then
                            mMember_loads = mMember_loads + 1
                        End If
                    Next
                Case 2
                    If (loadcomb(i, 4) = 0) Then GoTo NEXTI
                    For j = 1 To (i_points - 1)
                        If (l_start = 0) Then
                            mNode_loads = mNode_loads + 1
                            Exit For
                        End If
                        If l_start > ND(j, 1) And l_start <= ND(j + 1, 1) Then
                            mNode_loads = mNode_loads + 1
                        End If
                    Next
                Case 3, 4
                    ' A distributed load is skipped only when both columns 3 and 4 are zero. This
                    ' matches the zero test in calc_trap.
                    If loadcomb(i, 3) = 0 And loadcomb(i, 4) = 0 Then GoTo NEXTI
                    For j = 1 To (i_points - 1)
                        ' Mirrors the branch structure of calc_UDL and calc_trap, so each
                        ' overlapped member is counted once, the same way those routines add one
                        ' MLD row.
                        If l_start >= ND(j, 1) And l_start < ND(j + 1, 1) Then
                            If l_end <= ND(j + 1, 1) Then mMember_loads = mMember_loads + 1
                            If l_end > ND(j + 1, 1) Then mMember_loads = mMember_loads + 1
                        ElseIf l_start <= ND(j, 1) And l_end >= ND(j + 1, 1) Then
                            mMember_loads = mMember_loads + 1
                        ElseIf l_start <= ND(j, 1) And (l_end > ND(j, 1) And l_end < ND(j + 1, 1)) Then
                            mMember_loads = mMember_loads + 1
                        End If
                    Next
            End Select
NEXTI:
        Next
    End Sub
    ''' <summary>
    ''' Builds a new bitmap of the given size showing the beam, the loads in mcLoads and, if
    ''' requested, the supports and deflected shape. The caller owns the returned bitmap. All pens,
    ''' brushes, the font and the Graphics created here are disposed before the return.
    ''' </summary>
    Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        Dim g, t_ As Double
        Dim hatched, solid, bold, warrow, arrow, ut As Pen
        Dim rect As RectangleF 'Rectangle used to represent ellipse
        Dim bl As BeamLoad 'loaddata class module
        Dim m, s As Single
        Dim aftext As Font = New Font("Arial", 10, FontStyle.Regular)
        Dim ayBrush As SolidBrush = New SolidBrush(Color.Red)
        Dim ghostbrush, solidbrush As SolidBrush
        hatched = New Pen(Color.DarkGray, 2)
        ghostbrush = New SolidBrush(Color.DarkGray)
        solidbrush = New SolidBrush(Color.Black)

        warrow = New Pen(Color.Black, 3)
        warrow.StartCap = Drawing2D.LineCap.ArrowAnchor

        arrow = New Pen(Color.Black, 2)
        arrow.StartCap = Drawing2D.LineCap.ArrowAnchor

        ut = New Pen(Color.Black, 1)
        arrow.StartCap = Drawing2D.LineCap.ArrowAnchor

        bold = New Pen(Color.Black, 1)
        Dim arr(3) As PointF
        Dim shearload, moment, shearloadmax, momentmax As Double

        Dim loadbmp As Bitmap
        Dim loadgraph As Graphics
        Dim i As Integer

        loadbmp = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        loadgraph = Graphics.FromImage(loadbmp)
        ' Printing uses a white background, while on screen the background blends with the form
        ' colour.
        If ToPrinter = True Then
            loadgraph.Clear(Color.White)
        Else
            loadgraph.Clear(System.Drawing.SystemColors.Control)
        End If

        loadgraph.InterpolationMode = InterpolationMode.HighQualityBicubic
        loadgraph.SmoothingMode = SmoothingMode.AntiAlias
        loadgraph.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        'Translate the origo to middle left of loads picture
        loadgraph.TranslateTransform(0, hgt / 2)

        'Draw beam
        loadgraph.DrawLine(bold, 0, 0, wid, 0)

        ' m is assigned here but is not read anywhere below.
        m = 0.1 * wid 'margin for aesthetic purposes
        ' s is the drawing unit for the symbols: a quarter of the picture height.
        s = 0.25 * hgt
        'Get ratio between beam length and picture width
        t_ = wid / i_points
        ' Converts beam distance to pixels. The 0.99 factor keeps a load at the full span just
        ' inside the right edge.
        g = 0.99 * wid / mSpan

        'Draw forces and moments for each of the defined beamloads (beamloads are stored in the mcLoads collection object)
        Dim doubleA, doubleY1, doubleY2 As Integer

        Dim lofA, lofY As Single
        For i = 1 To mcLoads.Count
            bl = mcLoads.Item(i)
            ' Self-weight entries are not drawn as load symbols.
            If bl.IsSelfWeight Then Continue For
            Select Case bl.Key
                Case 1 'point load
                    If bl.PointValue = 0 Then Continue For
                    doubleA = (g * bl.Dist_a)
                    doubleY1 = -s
                    doubleY2 = doubleY1 - s

                    ' A non-negative point load is drawn as an arrow from -s to -2s above the
                    ' beam, with its head at the end nearer the beam. A negative load is drawn as
                    ' its mirror image below the beam.
                    If bl.PointValue >= 0 Then
                        loadgraph.DrawLine(warrow, doubleA, doubleY1, doubleA, doubleY2)
                    Else
                        loadgraph.DrawLine(warrow, doubleA, -doubleY1, doubleA, -doubleY2)
                    End If
                Case 2 'point moment
                    ' The moment's sign is read from loadcomb at the same index i as mcLoads. This
                    ' relies on item i of the collection and row i of loadcomb describing the same
                    ' load.
                    If loadcomb(i, 4) = 0 Then Continue For
                    doubleA = (bl.Dist_a * g)
                    rect.X = doubleA - 1 * s
                    rect.Y = -s / 2
                    rect.Width = 1 * s
                    rect.Height = 1 * s
                    ' The sign of the moment picks the sweep direction of a 275-degree arc that
                    ' sits just left of the load position.
                    If loadcomb(i, 4) < 0 Then
                        loadgraph.DrawArc(arrow, rect, 90, -275) 'Draw arc/circle in the rect
                    Else
                        loadgraph.DrawArc(arrow, rect, 90, 275) 'Draw arc/circle in the rect
                    End If
                Case 3 'Part-UDL
                    If bl.UDL1 = 0 Then Continue For
                    rect.X = bl.Dist_a * g
                    rect.Y = -s / 2 'Advance half a section towards bottom of pic
                    rect.Width = g * (bl.Dist_b - bl.Dist_a)
                    rect.Height = s / 2
                    ' The block has a fixed height of s/2 whatever the intensity. A negative
                    ' intensity moves it to the other side of the beam.
                    If loadcomb(i, 4) >= 0 Then
                        'Draw a half-section high and part-UDL b - a long - ammount of forces is not respected
                        loadgraph.FillRectangle(ghostbrush, rect)
                    Else
                        rect.Y = -rect.Y
                        'Draw a half-section high under bottom (upwards force)
                        loadgraph.FillRectangle(ghostbrush, rect)
                    End If
                Case 4 'Trapezoid
                    If bl.UDL1 = 0 And bl.UDL2 = 0 Then Continue For
                    ' The polygon heights are scaled by the larger absolute end intensity, so the
                    ' bigger end reaches s. Example: UDL1=2 and UDL2=-4 give corner y values of
                    ' -0.5s (above) and +s (below).
                    momentmax = Math.Max(Math.Abs(bl.UDL1), Math.Abs(bl.UDL2))
                    arr(0).X = bl.Dist_a * g
                    arr(0).Y = 0
                    arr(1).X = bl.Dist_a * g
                    arr(1).Y = (-bl.UDL1 / momentmax) * s
                    arr(2).X = bl.Dist_b * g
                    arr(2).Y = (-bl.UDL2 / momentmax) * s
                    arr(3).X = bl.Dist_b * g
                    arr(3).Y = 0
                    loadgraph.FillPolygon(solidbrush, arr)
            End Select
        Next

        ' The ec_start and ec_end strings choose the symbols: a circle for pin, a filled bar one
        ' unit high for fixed, two stacked circles with a bar for slide, and nothing for free.
        If DrawSupports Then
            'Draw supports
            rect.Height = s / 2
            rect.Width = s / 2
            rect.X = 0 'Advance left of pic
            rect.Y = -rect.Height / 2 'Advance half a section up
            Select Case ec_start
                Case "pin"
                    rect.Height = (s / 2)
                    rect.Width = (s / 2)
                    rect.X = 0
                    rect.Y = -rect.Height / 2
                    loadgraph.DrawEllipse(Pens.Black, rect) 'Pin support
                Case "fixed"
                    'Draw a one-section high support
                    rect.Height = s
                    rect.Width = (s / 4)
                    rect.X = 0
                    rect.Y = -rect.Height / 2
                    loadgraph.FillRectangle(Brushes.Black, rect)
                Case "free"
                Case "slide"
                    rect.Height = (s / 2)
                    rect.Width = rect.Height
                    rect.X = 0
                    rect.Y = -rect.Height
                    loadgraph.DrawEllipse(Pens.Black, rect)

                    rect.Y = 0
                    loadgraph.DrawEllipse(Pens.Black, rect)

                    rect.Height = s
                    rect.Width = rect.Height / 4
                    rect.X = s / 2
                    rect.Y = -rect.Height / 2
                    loadgraph.FillRectangle(Brushes.Black, rect)
            End Select

            rect.Height = (s / 2)
            rect.Width = rect.Height
            ' Right-end symbols are set back by their own width, so they stay inside the bitmap.
            rect.X = wid - rect.Width 'At end of beam
            rect.Y = -rect.Height / 2

            Dim blntest As Boolean
            Select Case ec_end
                Case "pin"
                    loadgraph.DrawEllipse(Pens.Black, rect)
                Case "fixed"
                    rect.Height = (s)
                    rect.Width = (s / 4)
                    rect.X = wid - rect.Width
                    rect.Y = -rect.Height / 2
                    loadgraph.FillRectangle(Brushes.Black, rect)
                Case "free"
                Case "slide"
                    rect.Height = (s / 2)
                    rect.Width = rect.Height
                    rect.X = wid - rect.Width 'At end of beam
                    rect.Y = -rect.Height
                    loadgraph.DrawEllipse(Pens.Black, rect)
                    rect.Y = 0
                    loadgraph.DrawEllipse(Pens.Black, rect)

                    rect.Height = s
                    rect.Width = rect.Height / 4
                    rect.X = wid - (s / 2) - CSng(rect.Width)
                    rect.Y = (-rect.Height / 2)
                    loadgraph.FillRectangle(Brushes.Black, rect)
                Case Else
            End Select
        End If

        ' The deflected shape is drawn on the same Graphics before it is disposed, so it appears
        ' over the loads.
        If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, t_, loadgraph)
        loadgraph.Dispose() : hatched.Dispose() : bold.Dispose() : warrow.Dispose() : arrow.Dispose()
        ut.Dispose() : aftext.Dispose() : ayBrush.Dispose() : ghostbrush.Dispose() : solidbrush.Dispose()
        Return loadbmp
    End Function

    ''' <summary>
    ''' Sets up the form state that everything else depends on. i_points=501 gives 500 members. The
    ''' result arrays are sized to i_points, and the scroll bar's range 1..501 indexes them
    ''' directly.
    ''' </summary>
    Private Sub frmBeamAnalysisUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", mnuFileM, 5)
        mLoadsExist = False
        mBMplot = 1
        mIbend = mIxx
        i_points = 501 'no of nodes
        hsc_cursor.Maximum = i_points
        hsc_cursor.Minimum = 1
        hsc_cursor.LargeChange = 1
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        'End Conditions
        ec_start = "pin"
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False
        ec_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False
        'Set units attached to textbox load and distance entries
        Me.txt_load_w_0.Text = 0
        Me.txt_load_w_1.Text = 0
        Me.txt_dist_l_0.Text = 0
        Me.txt_dist_l_1.Text = 0

        ' The load inputs stay hidden until a load-type icon is clicked.
        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = False
        txt_dist_l_0.Visible = False
        txt_dist_l_1.Visible = False

        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = False
        lbl_load_l_0.Visible = False
        lbl_load_l_1.Visible = False

        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = False
        lbl_load_units_2.Visible = False
        lbl_load_units_3.Visible = False
        ' A zero span makes check_load_data refuse any load until a span is entered.
        mSpan = 0
        Dim S As String
        S = "Click on appropriate icon(s)" & vbNewLine
        S = S & "and enter data." & vbNewLine
        S = S & "All dimensions are from left end." & vbNewLine & vbNewLine
        Me.lbl_load_icons.Text = S

        SetupgrdLoading()

        ' Draws the initial diagram with no supports, no deflected shape and the on-screen
        ' background.
        Me.pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height)

    End Sub

    ''' <summary>
    ''' Sets up the six grid columns for the load fields: type, point value or moment, the two
    ''' intensities and the two distances. The type column is read-only, and sorting is switched off
    ''' on every column so rows stay in the order they were added.
    ''' </summary>
    Private Sub SetupgrdLoading()

        With grdloading
            .RowHeadersWidth = 20
            .ColumnCount = 6
            .Columns(0).Name = "Type"
            .Columns(1).Name = "P or M"
            .Columns(2).Name = "w or w1"
            .Columns(3).Name = "w2"
            .Columns(4).Name = "a"
            .Columns(5).Name = "b"

            .Columns(0).Width = 40
            .Columns(1).Width = 50
            .Columns(2).Width = 50
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 50

            .Columns(0).ReadOnly = True

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        End With
        General1.DGV_ColumnHeaders(grdloading)
    End Sub

    ''' <summary>
    ''' Moves the red marker in pic_cursor and shows the results at node newScrollValue. The new
    ''' bitmap replaces the old image, and the old one is disposed so GDI resources do not build up.
    ''' </summary>
    Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)

        Dim bmp As Bitmap
        Dim g As Graphics
        With pic_cursor
            bmp = New Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            g = Graphics.FromImage(bmp)
            g.Clear(Color.White)

            ' The marker position uses i_points as its denominator and is clamped at 0. Example:
            ' width 500 and value 251 give 250/501*500-1, which is about 248.5 px.
            Dim cursorpos As Single = (CSng(newScrollValue - 1) / i_points) * .Width - 1
            If cursorpos <= 0 Then cursorpos = 0
            g.DrawLine(Pens.Red, cursorpos, 0, cursorpos, .Height)
            g.Dispose()
            Dim oldImage As Image = .Image
            .Image = bmp
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With
        ' Node 1 is at 0 and node i_points is at the span. Example: value 251 with a span of 6
        ' gives 250/500*6 = 3.00.
        Me.lbl_dist.Text = Format((newScrollValue - 1) / (i_points - 1) * mSpan, "#0.00")
        Me.lbl_shear.Text = Format(SF_tot(newScrollValue), "#0.00")
        Me.lbl_moment.Text = Format(BM_tot(newScrollValue), "#0.00")
        ' The stored deflection is divided by mcvL before it is shown. Rotation is shown in
        ' scientific notation because its values can be very small.
        Me.lbl_deflection.Text = Format(delta_tot(newScrollValue) / mcvL, "#0.00")
        Me.lbl_rotation.Text = Format(rotation_tot(newScrollValue), "#0.000E+00")
    End Sub
End Class
