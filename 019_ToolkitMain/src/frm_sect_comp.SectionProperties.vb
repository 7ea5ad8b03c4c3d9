' Computes elastic and plastic properties of a cross-section built from rectangle, ring and arc
' elements, and handles the form's editing, clearing and redraw controls. calc_sect_props reads
' per-element arrays indexed 1 to mElementCount and finds the area-weighted centroid. It then
' moves element positions in mcElements and mcElementsPNA to that origin and derives second
' moments, principal axes, radii of gyration, elastic moduli and an equal-area plastic axis pair.
' Adding or deleting an element rebuilds data in a fixed order: collection, then arrays, then
' grid, and finally RecalculateAll. Every checkbox handler redraws the section bitmap from the
' full current set of display options.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Math

Partial Friend Class frm_sect_comp
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region


    ''' <summary>
    ''' Needs at least one element, since the extent search seeds from index 1. It expects
    ''' mcElementsPNA to hold element-local CofG values on entry, because the offsets are added to
    ''' them in place. A zero total area gives NaN or Infinity results rather than an exception,
    ''' because all the arithmetic is Double.
    ''' </summary>
    Private Sub calc_sect_props()
        Dim I As Short
        Dim Iave As Double, diff_I As Double
        Dim dx() As Double, dy() As Double, dx2() As Double, dY2() As Double, diff() As Double
        Dim sum_x As Double, sum_Y As Double, sum_x2 As Double, sum_Y2 As Double
        ' Sized to mElementCount so that indices 1 to mElementCount line up with the element
        ' arrays; index 0 is left unused.
        ReDim dx(mElementCount), dy(mElementCount), dx2(mElementCount), dY2(mElementCount), diff(mElementCount)
        ReDim x_cent(mElementCount)
        ReDim y_cent(mElementCount)

        mA_tot = 0 : sum_x = 0 : sum_Y = 0
        Dim pElement As cComplexElement
        Dim tPoint As PointF

        'I arrays are 1 based (I=1 to mElementCount)
        'mcElements collection is indexed (1 to ..)
        For I = 1 To mElementCount
            mA_tot = mA_tot + m_area_(I)
            sum_x = sum_x + m_area_(I) * m_xo_(I)
            sum_Y = sum_Y + m_area_(I) * m_yo_(I)
        Next

        ' Area-weighted mean position. Example: areas 10 at x=0 and 30 at x=4 give sum_x=120 and
        ' mA_tot=40, so mXo_c=3.
        mXo_c = sum_x / mA_tot
        mYo_c = sum_Y / mA_tot

        For I = 1 To mElementCount
            ' Offsets from the section centroid. In the example above, element 1 gets -3 and
            ' element 2 gets 1.
            x_cent(I) = m_xo_(I) - mXo_c
            y_cent(I) = m_yo_(I) - mYo_c

            ' Extreme fibres relative to the section centroid. All four half-extents are added, so
            ' the left and bottom offsets must carry their own negative sign for the min/max
            ' search below to work.
            dx(I) = x_cent(I) + m_hxr(I) 'm_xo_(I) + m_hxr(I) - mXo_c
            dx2(I) = x_cent(I) + m_hxl(I) 'm_xo_(I) + m_hxl(I) - mXo_c
            dy(I) = y_cent(I) + m_hyt(I) 'm_yo_(I) + m_hyt(I) - mYo_c
            dY2(I) = y_cent(I) + m_hyb(I) 'm_yo_(I) + m_hyb(I) - mYo_c

            'mcElements collection contains the latest element data with section centroid used as origin
            'Update the center of gravity for each element within the collection
            mcElements(I).Xcentroid = m_xo_(I) - mXo_c
            ' These section-relative centroids are read straight away by the PNA loop below.
            mcElements(I).Ycentroid = m_yo_(I) - mYo_c

            'mcElementsPNA collection is force based centroid co-ordinates with the element CofG from
            'the left most point of its container rectangle. Transform this to the mid point of the rectangle
            'Update the center of gravity for each element
            For Each pElement In mcElementsPNA
                If pElement.ElementID = I Then
                    tPoint.X = pElement.CofG.X + mcElements(I).Xcentroid
                    tPoint.Y = pElement.CofG.Y + mcElements(I).ycentroid
                    ' PointF is a structure, so the shifted point has to be assigned back to CofG
                    ' to take effect.
                    pElement.CofG = tPoint
                End If
            Next
        Next

        mI_xx = 0 : mI_yy = 0 : mI_xy = 0
        'arrays are 1 based (I=1 to mElementCount)
        For I = 1 To mElementCount
            ' Parallel-axis theorem: own inertia plus A·d². Example: area 10 with y_cent=-3 adds
            ' 10·9=90 to its own m_I_x_.
            mI_xx = mI_xx + m_I_x_(I) + m_area_(I) * (y_cent(I)) ^ 2
            mI_yy = mI_yy + m_I_y_(I) + m_area_(I) * (x_cent(I)) ^ 2
            ' The product of inertia uses the same transfer, with the signed product x·y in place
            ' of d².
            mI_xy = mI_xy + m_I_rs_(I) + m_area_(I) * x_cent(I) * y_cent(I)
        Next

        ' Iave is the centre of Mohr's circle and diff_I is its horizontal half-width; together
        ' with mI_xy they fix the principal values and angle.
        Iave = (mI_xx + mI_yy) / 2
        diff_I = (mI_xx - mI_yy) / 2

        ' Equal inertias put the principal axes at ±45°, with the sign set by the product of
        ' inertia. Sign(0) is 0, so a section with zero product and equal inertias gets 0°.
        If diff_I = 0 Then
            mThetaSection = -45 * Sign(mI_xy)
        ElseIf mI_yy > mI_xx Then
            ' Atan only returns ±90°, halved to ±45°. When Iyy is the larger, the extra -90° turns
            ' the angle onto the major axis.
            mThetaSection = -90 - (0.5 * Atan(mI_xy / diff_I)) * 180 / mPi
        Else
            ' Example: Ixx=300, Iyy=100, Ixy=100 give diff_I=100 and Atan(1)=45°, so the angle is
            ' -22.5°.
            mThetaSection = -0.5 * Atan(mI_xy / diff_I) * 180 / mPi
        End If
        ' The Mohr radius is Sqrt(diff_I²+Ixy²), since mI_xx-Iave equals diff_I. For the example,
        ' Iave=200 and the radius is 141.4, giving Iuu≈341.4 and Ivv≈58.6; their sum of 400
        ' matches Ixx+Iyy.
        mI_uu = Iave + Sqrt((mI_xx - Iave) ^ 2 + mI_xy ^ 2)
        mI_vv = Iave - Sqrt((mI_xx - Iave) ^ 2 + mI_xy ^ 2)

        ' Radius of gyration r=Sqrt(I/A).
        mr_xx = Sqrt(mI_xx / mA_tot)
        mr_yy = Sqrt(mI_yy / mA_tot)
        mr_vv = Sqrt(mI_vv / mA_tot)
        mr_uu = Sqrt(mI_uu / mA_tot)

        ' The extents start from element 1 and widen over all elements, giving the outermost
        ' fibres on each side of the centroid.
        mXright = dx(1) : mXleft = dx2(1) : mYtop = dy(1) : mYbott = dY2(1)
        For I = 1 To mElementCount
            If dx(I) > mXright Then mXright = dx(I)
            If dx2(I) < mXleft Then mXleft = dx2(I)
            If dy(I) > mYtop Then mYtop = dy(I)
            If dY2(I) < mYbott Then mYbott = dY2(I)
        Next

        mZ_xxt = mI_xx / Abs(mYtop)
        mZ_xxb = mI_xx / Abs(mYbott)
        mZ_yyl = mI_yy / Abs(mXleft)
        mZ_yyr = mI_yy / Abs(mXright)

        Dim nPNAElements As Integer
        Dim SortX(,) As Double, SortY(,) As Double
        nPNAElements = mcElementsPNA.Count
        ' UBound on a 2-D array gives the first dimension's bound, so only the real rows
        ' 0 to nPNAElements - 1 take part in the sort.
        ReDim SortX(nPNAElements - 1, 2), SortY(nPNAElements - 1, 2)
        For I = 0 To nPNAElements - 1
            ' Column 0 is left unused. Column 1 holds the coordinate and column 2 the area, so the
            ' sort can carry each area with its position. The collection is 1-based, hence I+1.
            SortX(I, 1) = mcElementsPNA(I + 1).cofg.x
            SortX(I, 2) = mcElementsPNA(I + 1).area
            SortY(I, 1) = mcElementsPNA(I + 1).cofg.Y
            SortY(I, 2) = mcElementsPNA(I + 1).area
        Next
        'Sort array on increasing x
        BubbleSort2(SortX, 0)
        'Sort array on increasing y
        BubbleSort2(SortY, 0)

        Dim runningtotal As Double, HalfArea As Double
        Dim cumarea As Double, tempplast As Double
        Dim xplast As Double, yplast As Double
        For I = 0 To nPNAElements - 1
        Next
        For I = 0 To nPNAElements - 1
        Next

        'to determine the plastic centroid the dasa have to be in order
        'running total of area
        'When this reaches atot/2 then take xplast
        'so now x and y
        'now take area* (xplast - confx)
        HalfArea = 0.5 * mA_tot
        ' Accumulates area in coordinate order until half the total is reached, and places the
        ' plastic axis at that point. Example: sorted areas 10, 20, 30, 40 (half=50) give running
        ' totals 10, 30, 60. The total passes 50 at I=2, so the coordinate of row 1 is used. Max
        ' keeps row 0 when the first strip alone passes half.
        For I = 0 To nPNAElements - 1
            cumarea += SortX(I, 2)
            If cumarea = HalfArea Then
                xplast = SortX(I, 1)
                Exit For
            ElseIf cumarea >= HalfArea Then
                xplast = SortX(Max(I - 1, 0), 1)
                Exit For
            End If
        Next
        ' Plastic modulus is the sum of |area × distance| to the equal-area axis. The distances
        ' here are in x, so the result is about a vertical axis and is stored as mPlasticMod_Y.
        For Each pElement In mcElementsPNA
            tempplast += Abs(pElement.Area * (xplast - pElement.CofG.X))
        Next
        mPlasticMod_Y = tempplast
        ' Reset before the y pass, because cumarea still holds the x-pass total.
        cumarea = 0
        For I = 0 To nPNAElements - 1
            cumarea += SortY(I, 2)
            If cumarea = HalfArea Then
                yplast = SortY(I, 1)
                Exit For
            ElseIf cumarea >= HalfArea Then
                yplast = SortY(Max(I - 1, 0), 1)
                Exit For
            End If
        Next
        tempplast = 0

        For Each pElement In mcElementsPNA
            tempplast += Abs(pElement.Area * (yplast - pElement.CofG.Y))
        Next
        mPlasticMod_X = tempplast
        ' Adding the centroid turns the plastic axis back into input coordinates, while the Xp/Yp
        ' values stay relative to the section centroid.
        mXo_plastic = xplast + mXo_c
        mYo_plastic = yplast + mYo_c
        mXp_plastic = xplast
        mYp_plastic = yplast
    End Sub

    ''' <summary>
    ''' Sorts a 1-D array in place over indices 0 to UBound. nOrder 0 means ascending and 1
    ''' descending; any other value leaves the array as it is. In descending mode the &gt;= test
    ''' also swaps equal neighbours.
    ''' </summary>
    Private Sub Bubblesort_nu(ByRef InArr() As Double, nOrder As Integer)
        Dim In1 As Object, In2 As Object
        Dim temp As Object
        Dim count As Integer
        Const asc_order As Short = 0 'Increasing order of values
        Const desc_order As Short = asc_order + 1 'Decreasing order of values

        For In1 = 0 To UBound(InArr) - 1
            For In2 = UBound(InArr) To In1 + 1 Step -1
                count = count + 1
                If nOrder = asc_order Then 'increasing order
                    If InArr(In2) < InArr(In2 - 1) Then
                        temp = InArr(In2)
                        InArr(In2) = InArr(In2 - 1)
                        InArr(In2 - 1) = temp
                    End If
                ElseIf nOrder = desc_order Then 'decreasing order
                    If InArr(In2) >= InArr(In2 - 1) Then
                        temp = InArr(In2)
                        InArr(In2) = InArr(In2 - 1)
                        InArr(In2 - 1) = temp
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Sorts rows of a 2-D array by column 1, moving column 2 with it so each area stays with its
    ''' coordinate. Only ascending order (0) reorders rows.
    ''' </summary>
    Private Sub BubbleSort2(ByRef InArr(,) As Double, ByVal nOrder As Integer)
        Dim In1 As Integer
        Dim In2 As Integer
        Dim temp1 As Double, temp2 As Double
        Dim count As Integer
        Const asc_order As Short = 0 'Increasing order of values
        Const desc_order As Short = asc_order + 1 'Decreasing order of values
        ' Each pass bubbles the smallest remaining value from the last row up to row In1. Example:
        ' [3,1,2] becomes [1,3,2] after pass 0 and [1,2,3] after pass 1.
        For In1 = 0 To UBound(InArr) - 1
            For In2 = UBound(InArr) To In1 + 1 Step -1
                count = count + 1
                If nOrder = asc_order Then 'increasing order
                    If InArr(In2, 1) < InArr(In2 - 1, 1) Then
                        temp1 = InArr(In2, 1)
                        temp2 = InArr(In2, 2)
                        InArr(In2, 1) = InArr(In2 - 1, 1)
                        InArr(In2, 2) = InArr(In2 - 1, 2)
                        InArr(In2 - 1, 1) = temp1
                        InArr(In2 - 1, 2) = temp2
                    End If
                ElseIf nOrder = desc_order Then 'decreasing order
                    Beep()
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The IsInitializing guard stops redraws while controls are being set up during load.
    ''' </summary>
    Private Sub chkDrawOrigin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrawOrigin.CheckedChanged
        If IsInitializing Then Exit Sub
        ' Every option and the current picture size are passed on each change, so one toggle
        ' rebuilds the whole bitmap.
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub

    Private Sub chkDrawGeometricAxes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrawGeometricAxes.CheckedChanged
        If IsInitializing Then Exit Sub
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub
    Private Sub chkDrawPrincipalAxes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDrawPrincipalAxes.CheckStateChanged
        If IsInitializing Then Exit Sub
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub
    Private Sub chkElementNumbers_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElementNumbers.CheckStateChanged
        If IsInitializing Then Exit Sub
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub
    Private Sub chkDrawPlasticAxes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrawPlasticAxes.CheckedChanged
        If IsInitializing Then Exit Sub
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub
    Private Sub chkFillShapes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFillShapes.CheckedChanged
        If IsInitializing Then Exit Sub
        pic_sect.Image = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked,
                                        chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked,
                                        chkElementNumbers.CheckState, chkFillShapes.Checked,
                                        pic_sect.Width, pic_sect.Height)
    End Sub
    ''' <summary>
    ''' Replaces mcElements with one element per grid row, reading columns 0 to 7 in a fixed order.
    ''' An empty cell makes .ToString fail. A repeated element number makes Collection.Add throw,
    ''' because that number is the key.
    ''' </summary>
    Private Sub BuildElementCollectionFromgrdElements()
        'This collection may not be used yet depending on the state of the datagrid
        mcElements = New Collection
        Dim pElement As cElementSectC
        Dim I As Short
        For I = 0 To grdElements.RowCount() - 1
            'New element
            pElement = New cElementSectC
            ' Val parses the leading number and gives 0 for text that is not numeric.
            pElement.ElementNumber = Val(grdElements.Rows(I).Cells(0).Value.ToString)
            pElement.ElementType = grdElements.Rows(I).Cells(1).Value.ToString
            pElement.Lr_Diam = grdElements.Rows(I).Cells(2).Value.ToString
            pElement.Ls_tw = grdElements.Rows(I).Cells(3).Value.ToString
            'Work in radians and convert to degrees when printing
            pElement.Theta = grdElements.Rows(I).Cells(4).Value.ToString * mPi / 180
            pElement.Xorigin = grdElements.Rows(I).Cells(5).Value.ToString
            pElement.Yorigin = grdElements.Rows(I).Cells(6).Value.ToString
            'Work in radians and convert to degrees when printing
            pElement.Beta = grdElements.Rows(I).Cells(7).Value.ToString * mPi / 180
            'Add to collection
            mcElements.Add(pElement, CStr(pElement.ElementNumber))
        Next
    End Sub

    ''' <summary>
    ''' Reuses the Open menu handler, with the form as sender.
    ''' </summary>
    Private Sub cmd_DataRestore_Click() Handles cmd_DataRestore.Click
        'same as Open clicked
        Call mnuFileOpen_Click(Me, New System.EventArgs())
    End Sub
    Private Sub cmd_DataSave_Click() Handles cmd_DataSave.Click
        Call mnuFileSave_Click(Me, New System.EventArgs())
    End Sub

    Private Sub Cmd_done_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_done.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks that an element type is chosen, then validates the input tab picked by Index (0
    ''' rectangle, 1 ring, 2 arc). A failure sets lbl_error and returns before any data changes.
    ''' Success runs the rebuild chain in the order the later steps depend on.
    ''' </summary>
    Private Sub AddElement(Index As Integer)
        Select Case mElementType
            Case "R", "C", "A" 'element type
            Case Else
                MsgBox("Select an element type, click on an element tab icon")
                Exit Sub
        End Select
        'Initialise
        Me.lbl_error.Text = ""

        Select Case Index
            Case 0
                'Rectangle
                If (Val(txt_rect_0.Text) <= 0) Or (Val(txt_rect_1.Text) <= 0) Then
                    Me.lbl_error.Text = "insufficient input data"
                    Exit Sub
                End If
            Case 1
                'Ring
                If (Val(txt_circ_0.Text) <= 0) Or (Val(txt_circ_1.Text) <= 0) Then
                    Me.lbl_error.Text = "insufficient input data"
                    Exit Sub
                End If
                ' The ring wall must fit inside the diameter. Example: D=100 allows tw up to 50,
                ' and tw=51 is rejected.
                If Val(txt_circ_0.Text) < (2 * Val(txt_circ_1.Text)) Then
                    Me.lbl_error.Text = "Diameter < 2 x tw"
                    Exit Sub
                End If
            Case 2
                'Arc 
                If (Val(txt_arc_0.Text) <= 0) Or (Val(txt_arc_1.Text) <= 0) Then
                    Me.lbl_error.Text = "insufficient input data"
                    Exit Sub
                End If
                ' The arc angle must be greater than 0 and at most 360.
                If (Val(Me.txt_arc_2.Text) <= 0) Or (Val(Me.txt_arc_2.Text) > 360) Then
                    Me.lbl_error.Text = "0 < beta <= 360"
                    Exit Sub
                End If
                If Val(txt_arc_0.Text) < (2 * Val(txt_arc_1.Text)) Then
                    Me.lbl_error.Text = "Diameter < 2 x tw"
                    Exit Sub
                End If
        End Select

        'Add a section element
        Call BuildElementCollection()

        'extract from collections and fill array of elements
        Call BuildArrayFromCollection()
        'Load element data
        'mcElements represents the raw element input data
        'the grdElements still holds the previous elements and is
        'updated with the latest element data
        Call LoadgrdElementsFromCollection()
        'Recalculate and refresh
        Call RecalculateAll()
    End Sub
    ''' <summary>
    ''' Resets the element count, collection, grid, picture, result labels and the rectangle and
    ''' ring inputs, so a new section starts from nothing.
    ''' </summary>
    Private Sub cmd_new_sect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_new_sect.Click
        Dim I As Short

        mElementCount = 0
        mcElements = New Collection
        Me.grdElements.Rows.Clear()

        'Clear out the results
        Me.lbl_out_0.Text = ""
        Me.lbl_out_1.Text = ""
        Me.lbl_out_2.Text = ""
        Me.lbl_out_3.Text = ""
        Me.lbl_out_4.Text = ""
        Me.lbl_out_5.Text = ""
        Me.lbl_out_6.Text = ""
        Me.lbl_out_7.Text = ""
        Me.lbl_out_8.Text = ""
        Me.lbl_out_9.Text = ""
        Me.lbl_out_10.Text = ""

        Me.lbl_out_15.Text = ""
        Me.lbl_out_16.Text = ""
        Me.lbl_out_17.Text = ""
        Me.lbl_out_18.Text = ""
        Me.lbl_out_19.Text = ""

        Me.pic_sect.Image = Nothing

        txt_rect_0.Text = "" : txt_rect_1.Text = "" : txt_rect_2.Text = "" : txt_rect_3.Text = "" : txt_rect_4.Text = ""
        txt_circ_0.Text = "" : txt_circ_1.Text = "" : txt_circ_2.Text = "" : txt_circ_3.Text = ""
    End Sub

    ''' <summary>
    ''' Reveals the standard-section picker: region combo, label and section list.
    ''' </summary>
    Private Sub cmd_std_sect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_std_sect.Click
        lbl_sects.Visible = True
        Combo_sect.Visible = True
        lst_sections.Visible = True
    End Sub
    ''' <summary>
    ''' Index 0 shows the CofG frame and computes the arc offset, and index 1 hides the frame again.
    ''' </summary>
    Private Sub cmdArc_CofG_Click(ByVal index As Short)

        'Perform gross calculations to convert arcs to a linear approximation
        'NOTE: These are more applicable to long radius, thin arcs than small radius, stocky ones.

        Select Case index
            Case 0  'Calculate
                Me.cmdArc_CofG_0.Visible = False
                Me.fraCofG.Visible = True

                Dim Y As Double, tw As Double
                Dim R As Double, t As Double, A As Double
                Dim Theta As Double

                ' The entered diameter is halved to a radius. The angle is halved and turned to
                ' radians because convert_arc expects a half angle. Example: 60° gives
                ' A=π/6≈0.524.
                R = Val(txt_arc_0.Text) / 2
                Y = Val(txt_arc_1.Text)
                A = Val((txt_arc_2.Text)) * mPi / 180 * 0.5
                Theta = Val((txt_arc_3.Text)) * mPi / 180

                ' A zero radius, thickness or angle would break the formula in convert_arc
                ' (Sin(A)/A and t/r), so those inputs are rejected first.
                If (R <= 0) Or (Y <= 0) Or (A <= 0) Then
                    Me.lbl_error.Text = "Incomplete Arc input data"
                Else
                    Me.lbl_error.Text = ""
                    'Show the amount of change variation if used
                    Call convert_arc(R, Y, A, Theta)
                End If
            Case 1  'Return
                Me.fraCofG.Visible = False
                Me.cmdArc_CofG_0.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Index picks which tab's inputs to blank, and focus returns to that tab's first box.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal index As Short)

        Select Case index
            Case 0
                Me.txt_rect_0.Text = ""
                Me.txt_rect_1.Text = ""
                Me.txt_rect_2.Text = ""
                Me.txt_rect_3.Text = ""
                Me.txt_rect_4.Text = ""
                Me.txt_rect_0.Focus()
            Case 1
                Me.txt_circ_0.Text = ""
                Me.txt_circ_1.Text = ""
                Me.txt_circ_2.Text = ""
                Me.txt_circ_3.Text = ""
                Me.txt_circ_0.Focus()
            Case 2
                Me.txt_arc_0.Text = ""
                Me.txt_arc_1.Text = ""
                Me.txt_arc_2.Text = ""
                Me.txt_arc_3.Text = ""
                Me.txt_arc_4.Text = ""
                Me.txt_arc_5.Text = ""
                Me.txt_arc_0.Focus()
        End Select
    End Sub

    Private Sub cmdDeleteElement_Click() Handles cmdDeleteElement.Click
        Dim I As Short

        ' The element deleted is the one in the grid row the user has selected. Grid rows are
        ' 0-based and the collection is 1-based, hence the +1 below.
        mgrdElements_row = If(grdElements.CurrentRow Is Nothing, -1, grdElements.CurrentRow.Index)
        If mcElements.Count = 0 Or IsNothing(mgrdElements_row) Or mgrdElements_row < 0 Then
            Beep()
            Exit Sub
        End If

        ' Deleting the last element clears everything directly and skips the recalculation path,
        ' since calc_sect_props needs at least one element.
        If mcElements.Count = 1 Then
            mElementCount = 0
            mcElements = New Collection
            Me.grdElements.Rows.Clear()
            Me.pic_sect.Image = Nothing
        Else
            ' Removes by position. Renumbering keeps element numbers equal to their 1-based
            ' positions; for example, deleting element 2 of 4 turns 3 and 4 into 2 and 3.
            mcElements.Remove(mgrdElements_row + 1)
            'recalibrate element id's in collection
            For I = mcElements.Count To 1 Step -1
                mcElements.Item(I).ElementNumber = I
            Next
            BuildArrayFromCollection()
            LoadgrdElementsFromCollection()
            RecalculateAll()
        End If
    End Sub

    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        ' Forwards to the menu handler, with the menu item as sender.
        Call mnuViewSection_Click(mnuViewSection, New System.EventArgs())
    End Sub

    Private Sub combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        Dim fThere As String = ""
        Dim bLoadStatus As Boolean

        ' Maps the region shown in the combo to the data file holding its standard sections.
        Select Case Combo_sect.Text
            Case "British" : fThere = "Sect_UK.dat"
            Case "Tubulars (Nordic)" : fThere = "Sect_nor.dat"
            Case "European" : fThere = "Sect_EU.dat"
            Case "American" : fThere = "Sect_US.dat"
            Case "Australian" : fThere = "Sect_NZ.dat"
            Case "Japanese" : fThere = "Sect_JIS.dat"
        End Select

        'read the file
        Call Read_Input_File(fThere, dlgOpen, bLoadStatus)
        ' A True status from Read_Input_File stops the section list from being refilled.
        If bLoadStatus Then Exit Sub
        'load list
        Call LoadSectionsListbox(lst_sections)
    End Sub
    ''' <summary>
    ''' Estimates how far an arc's centroid lies from its radius line and shows that offset, rotated
    ''' by Theta, in the labels. The ByRef arguments are only read, not changed.
    ''' </summary>
    Private Sub convert_arc(ByRef r As Double, ByRef t As Double, ByRef A As Double, ByRef Theta As Double)

        'Perform gross calculations to convert arcs to a linear approximation. These are more
        'applicable to long radius, thin arcs than small radius, stocky ones. NOTE also that the
        'angle here is subtended from the centre of the arc and is thus the half angle.
        Dim L As Double, dr As Double, dx As Double, dY As Double, nTheta As Double

        ' L approximates the centroid's distance from the arc centre, using the half angle A in
        ' radians and the thickness ratio t/r. dr is the resulting inset from the radius r.
        L = r * (1 - 2 * Sin(A) / (3 * A) * (1 - t / r + 1 / (2 - t / r)))
        dr = r - L : nTheta = Theta
        ' Rotates the radial inset by Theta. At Theta=0, dx is 0 and dY equals dr.
        dx = -dr * Sin(Theta) : dY = dr * Cos(Theta)

        ' Shown to two decimals for display only.
        lbl_arc_8.Text = "dx= " & Format(dx, "0.00")
        lbl_arc_9.Text = "dy= " & Format(dY, "0.00")
    End Sub
End Class
