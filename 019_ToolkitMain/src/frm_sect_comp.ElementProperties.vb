Option Strict Off
Option Explicit On

Partial Friend Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    Private Function CheckInputData() As Boolean
        'Purpose: Checks the section's data
        Dim bRet As Boolean = True       'returned value; set to true when function starts
        Dim oElement As cElementSectC    '-the element

        DisplayError(lbl_error, "CLEAR")

        For Each oElement In mcElements

            Select Case oElement.ElementType

                Case "R"
                    ' Zero is rejected as well as negatives. Checks carry on after a failure so
                    ' every element is examined, and bRet stays False once set.
                    If oElement.Lr_Diam <= 0 Or oElement.Ls_tw <= 0 Then
                        DisplayError(lbl_error, "Elem " & oElement.ElementNumber & "  Lr or Ls < zero")
                        bRet = False
                    End If
                    ' Theta is stored in radians and converted back to degrees for the ±90 limit.
                    If CSng(oElement.Theta * 180 / Math.PI) > 90 Or CSng(oElement.Theta * 180 / Math.PI) < -90 Then
                        DisplayError(lbl_error, "Elem " & oElement.ElementNumber & "  Theta is >90 or <-90")
                        bRet = False
                    End If

                Case Else
                    If oElement.Lr_Diam <= 0 Or oElement.Ls_tw <= 0 Then
                        DisplayError(lbl_error, "Elem " & oElement.ElementNumber & "  Diam or tw < zero")
                        bRet = False
                    End If
                    ' Equality is allowed, which gives a solid circle with inner diameter 0.
                    If oElement.Lr_Diam < 2 * oElement.Ls_tw Then
                        DisplayError(lbl_error, "Diameter < 2 x tw")
                        bRet = False
                    End If

                    If oElement.ElementType = "A" Then
                        ' Beta must lie in (0, 360] degrees. Only arcs are checked, since
                        ' rectangles and circles store Beta as 0.
                        If oElement.Beta <= 0 Or CSng(oElement.Beta * 180 / mPi) > 360 Then
                            DisplayError(lbl_error, "Elem " & oElement.ElementNumber & "  Beta <=0 or >360")
                            bRet = False
                        End If
                    End If

            End Select

        Next oElement

        Return bRet

    End Function

    Private Sub BuildArrayFromCollection()
        'purpose: to load the arrays with appropriate element data

        Dim oElement As cElementSectC       '-the element object
        Dim iCol As Short                   '-column counter

        'set the element count and dimension the arrays
        mElementCount = mcElements.Count
        ' Bounds are inclusive, so row 0 is left unused and rows 1 to Count are indexed by
        ' ElementNumber. Columns 1 and 3 to 8 are filled below.
        ReDim m_elem_(mcElements.Count, 8)
        ReDim m_theta_(mElementCount)
        ReDim m_xo_(mElementCount)
        ReDim m_yo_(mElementCount)
        ReDim m_area_(mElementCount)
        ReDim m_I_r_(mElementCount)
        ReDim m_I_s_(mElementCount)
        ReDim m_I_rs_(mElementCount)
        ReDim m_I_x_(mElementCount)
        ReDim m_I_y_(mElementCount)
        ReDim m_hxl(mElementCount)
        ReDim m_hxr(mElementCount)
        ReDim m_hyt(mElementCount)
        ReDim m_hyb(mElementCount)

        'transfer local and local element data to an array so you can use it for section prop calcs
        'when reading the collection of elements, i starts at 1
        For Each oElement In mcElements

            iCol = oElement.ElementNumber
            m_elem_(iCol, 1) = oElement.ElementNumber
            m_elem_(iCol, 3) = oElement.Lr_Diam
            m_elem_(iCol, 4) = oElement.Ls_tw
            m_elem_(iCol, 5) = oElement.Theta
            m_elem_(iCol, 6) = oElement.Xorigin
            m_elem_(iCol, 7) = oElement.Yorigin
            m_elem_(iCol, 8) = oElement.Beta

        Next
        Return

    End Sub

    Private Sub BuildElementCollection()
        'Purpose: create a new instance of cElementSectC and transfer user-defined local section data
        '       into the collection mcElements

        Dim oElement As New cElementSectC    '-element object

        'set the element number
        oElement.ElementNumber = mcElements.Count + 1

        Select Case mElementType
            Case "R"

                oElement.ElementNumber = mcElements.Count + 1
                oElement.ElementType = mElementType
                ' Val reads the leading number and returns 0 for empty or non-numeric text, so a
                ' blank box fails the size check in CheckInputData.
                oElement.Lr_Diam = Val(txt_rect_0.Text)
                oElement.Ls_tw = Val(txt_rect_1.Text)
                oElement.Theta = Val(txt_rect_2.Text) * mPi / 180 'converts to radians
                oElement.Xorigin = Val(txt_rect_3.Text)
                oElement.Yorigin = Val(txt_rect_4.Text)
                oElement.Beta = 0

            Case "C"

                oElement.ElementNumber = mcElements.Count + 1
                oElement.ElementType = mElementType
                oElement.Lr_Diam = Val(txt_circ_0.Text)
                oElement.Ls_tw = Val(txt_circ_1.Text)
                oElement.Theta = 0
                oElement.Xorigin = Val(txt_circ_2.Text)
                oElement.Yorigin = Val(txt_circ_3.Text)
                oElement.Beta = 0

            Case "A"

                oElement.ElementNumber = mcElements.Count + 1
                oElement.ElementType = mElementType
                oElement.Lr_Diam = Val(txt_arc_0.Text)
                oElement.Ls_tw = Val(txt_arc_1.Text)
                oElement.Theta = Val(txt_arc_3.Text) * mPi / 180 'converts to radians
                oElement.Xorigin = Val(txt_arc_4.Text)
                oElement.Yorigin = Val(txt_arc_5.Text)
                ' For arcs, Beta comes from txt_arc_2 and Theta from txt_arc_3, so the boxes are
                ' not read in order.
                oElement.Beta = Val(txt_arc_2.Text) * mPi / 180


            Case Else
                'shouldn't happen
                MsgBox("sub BuildElementCollection, mElementType not set")
                Exit Sub
        End Select

        ' The key is the element number as text, and Collection.Add throws on a duplicate key.
        ' Numbers are Count + 1, so the 1-based Item(i) used by the calc routines matches
        ' ElementNumber while elements are only appended.
        mcElements.Add(oElement, CStr(oElement.ElementNumber)) 'adds a new element to the collection


    End Sub

    Private Sub LoadgrdElementsFromCollection()
        'purpose: to place the element data in to grdElements

        Dim oElement As New cElementSectC
        Dim r As Short

        grdElements.Rows.Clear()

        For Each oElement In mcElements


            ' Angles are stored in radians and shown in degrees; rows are inserted in collection
            ' order.
            grdElements.Rows.Insert(r, CStr(oElement.ElementNumber), oElement.ElementType, Format(oElement.Lr_Diam, "0.00"), Format(oElement.Ls_tw, "0.00"), Format(oElement.Theta * 180 / Math.PI, "##0"), Format(oElement.Xorigin, "0.00"), Format(oElement.Yorigin, "0.00"), Format(oElement.Beta * 180 / mPi, "0.0"))
            r = r + 1

        Next

        Return

    End Sub

    Private Sub calc_arc_props(ByVal i As Short)
        'purpose: to calculate section properties for arc elements

        'vars used for PNA
        Dim dPNAThickness As Double
        Dim dPNAArea As Double

        'declare vars
        Dim Outer_Rad_c As Double               '-element's outer radius, local units
        Dim Thickness_c As Double               '-element's thickness, local units
        Dim Arc_Half_Included_Angle As Double   '-1/2 included angle of arc
        Dim Theta_R As Double                   '-element's rotation angle CCW +, radians
        Dim Area_c As Double                    '-element's cross sectional area, local units
        Dim I_r_c As Double                     '-element's I about axis r through r,s origin, local units
        Dim Icofr_c As Double                   '-element's I about axis r through the element's centroid
        Dim i1 As Short                         '-counter
        Dim angle_i1_j1 As Double               '-the angle to the CofA of the complex element being created

        'get the user supplied local data
        Outer_Rad_c = mcElements.Item(i).Lr_Diam / 2
        Thickness_c = mcElements.Item(i).Ls_tw
        Arc_Half_Included_Angle = mcElements.Item(i).Beta / 2
        Theta_R = mcElements.Item(i).Theta

        ''''''''''''''''''''''''''''''''''''
        'Do the conventional calcs here
        ''''''''''''''''''''''''''''''''''''

        'calc the element's area
        Area_c = Arc_Half_Included_Angle * Thickness_c * (2 * Outer_Rad_c - Thickness_c)
        ' Half angle times t(2R - t) equals β/2·(R² - (R-t)²), the annular sector area. Example: R
        ' 10, t 1 and β 180° give π/2 · 19 = 29.85.
        m_area_(i) = Area_c 'put the element's area into the array

        'Use Tschoegel's formula from "Structural Analysis of Historical Constructions" by Macchi, p 512
        Dim term1, term2B As Double
        term1 = 1 - 1.5 * Thickness_c / Outer_Rad_c + ((Thickness_c / Outer_Rad_c) ^ 2) - 0.25 * ((Thickness_c / Outer_Rad_c) ^ 3)
        Dim term2A As Double
        term2A = Arc_Half_Included_Angle + Math.Sin(Arc_Half_Included_Angle) * Math.Cos(Arc_Half_Included_Angle) - (2 * (Math.Sin(Arc_Half_Included_Angle) ^ 2) / Arc_Half_Included_Angle)
        term2B = (Thickness_c ^ 2 * Math.Sin(Arc_Half_Included_Angle) ^ 2) / (3 * Outer_Rad_c ^ 2 * Arc_Half_Included_Angle * (2 - (Thickness_c / Outer_Rad_c)))
        Dim term3 As Double
        term3 = (1 - (Thickness_c / Outer_Rad_c) + ((1 / 6) * (Thickness_c / Outer_Rad_c) ^ 2))
        I_r_c = Outer_Rad_c ^ 3 * Thickness_c * (term1 * term2A + term2B * term3)
        'move data to array
        m_I_r_(i) = I_r_c

        'calc I about axis s
        m_I_s_(i) = (Outer_Rad_c ^ 3) * Thickness_c * (1 - 1.5 * Thickness_c / Outer_Rad_c + ((Thickness_c / Outer_Rad_c) ^ 2) - 0.25 * ((Thickness_c / Outer_Rad_c) ^ 3)) * (Arc_Half_Included_Angle - Math.Sin(Arc_Half_Included_Angle) * Math.Cos(Arc_Half_Included_Angle))

        'calc I_x and I_y
        Icofr_c = (I_r_c + m_I_s_(i)) / 2 'I about the centroid of the element

        Dim I_xy As Double
        ' I_xy is half the difference of I_r and I_s, the radius of Mohr's circle when the r,s
        ' product is zero; the lines below apply the same transform as for rectangles.
        I_xy = (I_r_c - Icofr_c)
        'Move data to arrays
        m_I_rs_(i) = (I_xy) * Math.Sin(2 * -Theta_R)
        m_I_x_(i) = Icofr_c + (I_xy) * Math.Cos(2 * -Theta_R)
        m_I_y_(i) = Icofr_c - (I_xy) * Math.Cos(2 * -Theta_R)

        '''''''''''''''''''''''''''''''''''''''''''''''''
        'determine the outer coordinates of points a and c in the element and then left and right and top and bottom flanges 
        '''''''''''''''''''''''''''''''''''''''''''''''''

        Dim x_dist_r, x_dist_ar As Double
        Dim x_dist_cr As Double
        Dim y_dist_s As Double
        Dim x_dist_as As Double
        Dim y_dist_t As Double
        Dim x_dist, y_dist As Double
        Dim xar, xcr, yar, ycr As Double
        x_dist_r = Outer_Rad_c * (1 - ((2 * Math.Sin(Arc_Half_Included_Angle)) / (3 * Arc_Half_Included_Angle) * (1 - (Thickness_c / Outer_Rad_c) + (1 / (2 - (Thickness_c / Outer_Rad_c))))))
        x_dist_ar = (2 * Math.Sin(Arc_Half_Included_Angle)) / (3 * Arc_Half_Included_Angle * (2 - (Thickness_c / Outer_Rad_c)))
        x_dist_cr = (1 - (Thickness_c / Outer_Rad_c)) * ((2 * Math.Sin(Arc_Half_Included_Angle)) - (3 * Arc_Half_Included_Angle * Math.Cos(Arc_Half_Included_Angle) / (3 * Arc_Half_Included_Angle)))
        x_dist_as = Outer_Rad_c * (x_dist_ar + x_dist_cr)
        y_dist_s = Outer_Rad_c * (Math.Sin(Arc_Half_Included_Angle))
        y_dist_t = Outer_Rad_c - x_dist_r

        Dim Offset_Cos, Offset_Sin As Double
        ' These offsets give the same shift as the extent code below: x gains
        ' y_dist_t·sin(Theta_R) and y loses y_dist_t·cos(Theta_R). Cell centres and extents
        ' therefore share one reference point.
        Offset_Cos = y_dist_t * Math.Cos(mPi + Theta_R)
        Offset_Sin = y_dist_t * Math.Sin(mPi + Theta_R)

        Dim Start_Angle, End_Angle, Angle_n As Double
        Start_Angle = mPi / 2 - Arc_Half_Included_Angle + Theta_R
        End_Angle = Start_Angle + 2 * Arc_Half_Included_Angle
        ' The arc is symmetric about the direction π/2 + Theta_R. Subtracting y_dist_t along that
        ' direction moves coordinates from the centre of curvature to a point on that bisector.
        x_dist = Outer_Rad_c * Math.Cos(Start_Angle) - y_dist_t * Math.Cos(mPi / 2 + Theta_R)
        y_dist = Outer_Rad_c * Math.Sin(Start_Angle) - y_dist_t * Math.Sin(mPi / 2 + Theta_R)
        m_hxr(i) = x_dist
        m_hxl(i) = x_dist
        m_hyt(i) = y_dist
        m_hyb(i) = y_dist

        'step along the outer edge of the arc
        For i1 = 0 To 10
            ' The outer edge is sampled at 11 points, in 10 equal steps from Start_Angle to
            ' End_Angle. Extents are the max and min of these samples plus the two inner corners
            ' below.
            Angle_n = Start_Angle + (End_Angle - Start_Angle) / 10 * i1
            x_dist = Outer_Rad_c * Math.Cos(Angle_n) - y_dist_t * Math.Cos(mPi / 2 + Theta_R)
            y_dist = Outer_Rad_c * Math.Sin(Angle_n) - y_dist_t * Math.Sin(mPi / 2 + Theta_R)
            If x_dist >= m_hxr(i) Then m_hxr(i) = x_dist
            If x_dist <= m_hxl(i) Then m_hxl(i) = x_dist
            If y_dist >= m_hyt(i) Then m_hyt(i) = y_dist
            If y_dist <= m_hyb(i) Then m_hyb(i) = y_dist
        Next i1

        'check the inner corners of the arc
        xar = (Outer_Rad_c - Thickness_c) * Math.Cos(Start_Angle) - y_dist_t * Math.Cos(mPi / 2 + Theta_R)
        If xar >= m_hxr(i) Then m_hxr(i) = xar
        If xar <= m_hxl(i) Then m_hxl(i) = xar
        xcr = (Outer_Rad_c - Thickness_c) * Math.Cos(End_Angle) - y_dist_t * Math.Cos(mPi / 2 + Theta_R)
        If xcr >= m_hxr(i) Then m_hxr(i) = xcr
        If xcr <= m_hxl(i) Then m_hxl(i) = xcr
        yar = (Outer_Rad_c - Thickness_c) * Math.Sin(Start_Angle) - y_dist_t * Math.Sin(mPi / 2 + Theta_R)
        If yar >= m_hyt(i) Then m_hyt(i) = yar
        If yar <= m_hyb(i) Then m_hyb(i) = yar
        ycr = (Outer_Rad_c - Thickness_c) * Math.Sin(End_Angle) - y_dist_t * Math.Sin(mPi / 2 + Theta_R)
        If ycr >= m_hyt(i) Then m_hyt(i) = ycr
        If ycr <= m_hyb(i) Then m_hyb(i) = ycr

        Dim Segment_Length_Width, Segment_Thickness_Area As Double
        Dim X_distance_aiacofa, Y_distance_aiacofa As Double
        Dim N_segments, Segment_Count, Cell_Count As Integer
        Dim Y_dim_less_z, r_ave, Segment_Angle_radians, Arc_Included_Angle As Double

        'calc vars used for pna
        Y_dim_less_z = mcElements.Item(i).Lr_Diam / 2 - Thickness_c
        ' A zero mNelementsPNA makes this area infinite; the slice count then rounds to 0 and is
        ' raised to 1 below.
        dPNAArea = m_area_(i) / mNelementsPNA
        dPNAThickness = Math.Sqrt(dPNAArea)
        ' Slices are about as thick as a square cell of the target area. Example: area 29.85 and
        ' mNelementsPNA 100 give cells of 0.2985 with side 0.546, and 1/0.546 = 1.83 rounds to 2
        ' slices of 0.5.
        N_segments = Thickness_c / (1 * dPNAThickness)
        If N_segments = 0 Then N_segments = 1
        Segment_Thickness_Area = Thickness_c / N_segments
        Arc_Included_Angle = mcElements.Item(i).Beta
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'begin looping here
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim ptCofG As PointF

        ' Slices run outward from the inner radius Y_dim_less_z, and r_ave is the mid-radius of
        ' each slice.
        For Cell_Count = 0 To (N_segments - 1)

            'just use the average radius of each segment for computing the area
            r_ave = Y_dim_less_z + Segment_Thickness_Area / 2 + (Cell_Count * Segment_Thickness_Area)
            'determine the area of the arc segment
            Segment_Length_Width = Arc_Included_Angle * r_ave * Segment_Thickness_Area

            'determine the number of catagories of circular cells to use as elements
            Segment_Count = Arc_Included_Angle * r_ave / Segment_Thickness_Area
            'assure that there are a min of 4 elements in the category
            If Segment_Count < 4 Then Segment_Count = 4

            ' Segment_Length_Width, angle times mean radius times slice width, is the exact area
            ' of the annular slice, so the cells sum to the element's area. Segment_Count aims at
            ' cells as long along the arc as the slice is thick, with at least 4 and no even rule.
            dPNAArea = Segment_Length_Width / Segment_Count
            Segment_Angle_radians = Arc_Included_Angle / Segment_Count
            For i1 = 0 To (Segment_Count - 1)
                angle_i1_j1 = i1 * Segment_Angle_radians
                'determine x and y distance to the CofA of the element for the pit
                X_distance_aiacofa = (r_ave * Math.Cos(Start_Angle + Segment_Angle_radians / 2 + angle_i1_j1)) - Offset_Sin
                ' Cells are centred half a step past Start_Angle, so no cell sits on either end of
                ' the arc.
                Y_distance_aiacofa = r_ave * Math.Sin(Start_Angle + Segment_Angle_radians / 2 + angle_i1_j1) + Offset_Cos
                ptCofG.X = X_distance_aiacofa
                ptCofG.Y = Y_distance_aiacofa
                'build the complex element and add it to the collection
                Dim oComplexElement As New cComplexElement
                With oComplexElement
                    .ElementID = i
                    .Area = dPNAArea
                    .CofG = ptCofG
                End With
                mcElementsPNA.Add(oComplexElement)

            Next i1

        Next Cell_Count

    End Sub

    Private Sub calc_circ_props(ByVal i As Short)
        'purpos to calculate section properttie for cireclar elements

        'vars for PNA
        Dim dPNAThickness As Double          '-element's thickness, in
        Dim dPNAArea As Double              '-element's area, in**2

        Dim outer_d_c As Double              '-element's outer diameter, local units
        Dim Thickness_c As Double            '-element's thickness, local units
        Dim inner_d_c As Double              '-element's inner diameter, local units
        Dim Area_c As Double                 '-element's calculated area, local units
        Dim I_r_c As Double                  '-r moment of inertia
        Dim X_dist_cir_blank As Double
        Dim Y_dist_cir_blank As Double
        Dim Segment_Count As Integer
        Dim Segment_Angle_radians As Double
        Dim Full_Circle_Angle As Double
        Dim i1 As Integer
        Dim angle_i1 As Double
        Dim Cell_Count As Integer
        Dim k As Integer                     '-keeps track of how many elements were used
        Dim ptCofG As PointF


        'Get the user supplied data
        outer_d_c = mcElements.Item(i).Lr_Diam
        Thickness_c = mcElements.Item(i).Ls_tw
        inner_d_c = outer_d_c - 2 * Thickness_c

        'local calcs

        '- calc local I of the circle wrt its centroidal axes
        Area_c = mPi / 4 * ((outer_d_c ^ 2) - (inner_d_c ^ 2)) 'calc the element's area
        m_area_(i) = Area_c 'put the element's area into the array
        I_r_c = mPi / 64 * ((outer_d_c ^ 4) - (inner_d_c ^ 4)) 'calc Ic about element's r-axis
        m_I_r_(i) = I_r_c 'put Ic about element's r-axis into array

        'calc Ic about element's s-axis
        m_I_s_(i) = mPi / 64 * ((outer_d_c ^ 4) - (inner_d_c ^ 4))

        'calc cross product of inertia using Mohr's circle
        m_I_rs_(i) = 0

        'calc I_x and I_y
        m_I_x_(i) = mPi / 64 * ((outer_d_c ^ 4) - (inner_d_c ^ 4))
        m_I_y_(i) = mPi / 64 * ((outer_d_c ^ 4) - (inner_d_c ^ 4))

        'calc distances from the element's centroid to its extremity in

        m_hxl(i) = -outer_d_c / 2
        m_hxr(i) = outer_d_c / 2
        m_hyt(i) = outer_d_c / 2
        m_hyb(i) = -outer_d_c / 2

        Dim ZR_cir_dist, r_ave, Segment_Thickness_Area_Blank, Segment_Length_Width As Double
        Dim Element_Count As Integer

        ZR_cir_dist = outer_d_c / 2 - Thickness_c

        'calc vars used for pna
        dPNAArea = m_area_(i) / mNelementsPNA
        dPNAThickness = Math.Sqrt(dPNAArea)
        'determine and count the number of subelements
        '''''''''''''''''''''''''''''''''''''''''''''''
        'Begin the loop here
        '''''''''''''''''''''''''''''''''''''''''''''''
        Segment_Count = Thickness_c / dPNAThickness
        If Segment_Count = 0 Then Segment_Count = 1
        Segment_Thickness_Area_Blank = Thickness_c / Segment_Count
        Full_Circle_Angle = 2 * Math.PI

        For Cell_Count = 0 To (Segment_Count - 1)

            'just use the average radius of each segment for computing the area
            r_ave = ZR_cir_dist + Segment_Thickness_Area_Blank / 2 + (Cell_Count * Segment_Thickness_Area_Blank)

            'determine the area of the circular segment
            Segment_Length_Width = 2 * Math.PI * r_ave * Segment_Thickness_Area_Blank

            'determine the number of catagories of circular cells to use as elements
            Element_Count = (2 * Math.PI * r_ave) / Segment_Thickness_Area_Blank

            'assure that there are a min of 4 elements in the category
            If Element_Count < 4 Then Element_Count = 4
            'asure that there is somethign on the x-axis
            If Element_Count Mod 2 = 0 Then
                'it is an even number
            Else
                ' An even count with the first cell at angle 0 also places a cell at angle π, so
                ' both ends of the x axis carry a cell. Example: r_ave 5 and slice width 1 give
                ' 31.4, which rounds to 31 and becomes 32 cells of 0.982 each.
                Element_Count = Element_Count + 1
            End If

            ' Segment_Length_Width, mean radius times 2π times slice width, is the exact ring
            ' area, so the cells of all slices sum to the element's area.
            dPNAArea = Segment_Length_Width / Element_Count 'calc the element's area
            Segment_Angle_radians = Full_Circle_Angle / Element_Count

            For i1 = 0 To (Element_Count - 1)

                ' Cells start at angle 0 and are placed about the circle's own centre; Xorigin and
                ' Yorigin are not added here.
                angle_i1 = i1 * Segment_Angle_radians

                'determine x and y distance to the CofA of the element for the pit
                X_dist_cir_blank = r_ave * Math.Cos(angle_i1)
                Y_dist_cir_blank = r_ave * Math.Sin(angle_i1)
                ptCofG.X = X_dist_cir_blank
                ptCofG.Y = Y_dist_cir_blank
                Dim oComplexElement As New cComplexElement
                With oComplexElement
                    .ElementID = i
                    .Area = dPNAArea
                    .CofG = ptCofG
                End With
                mcElementsPNA.Add(oComplexElement)
                k = k + 1
            Next i1

        Next Cell_Count

    End Sub

    ''' <summary>
    ''' Fills the property arrays at index i and appends imax × jmax equal cells to mcElementsPNA.
    ''' </summary>
    Private Sub calc_rect_props(ByVal i As Short)
        'purpose: to calc the rectangular props for the element

        Dim Width_r_Outer_Rad_R, Thickness_s_tw_t, Theta_t As Double

        Dim Area_c, I_r_c, I_s_c, Icofr_c, yr As Double


        'get the user supplied data
        'read radius and thickness and theta of element
        Width_r_Outer_Rad_R = mcElements.Item(i).Lr_Diam
        Thickness_s_tw_t = mcElements.Item(i).Ls_tw
        Theta_t = mcElements.Item(i).Theta
        'The angle theta is assumed to be expressed in radians and is positive in the CW direction

        'calc the element's area
        Area_c = (Width_r_Outer_Rad_R) * (Thickness_s_tw_t)
        m_area_(i) = Area_c
        'calc the element's  Ic about its r then s axis
        I_r_c = (Width_r_Outer_Rad_R) * (Thickness_s_tw_t) ^ 3 / 12
        m_I_r_(i) = I_r_c

        I_s_c = ((Width_r_Outer_Rad_R) ^ 3) * (Thickness_s_tw_t) / 12
        m_I_s_(i) = I_s_c


        'calc the element's  Ic about its r then s centroidal axis
        Icofr_c = (I_r_c + I_s_c) / 2

        ' yr is half the difference of I_r and I_s. Example: width 10 and thickness 2 give I_r
        ' 6.667, I_s 166.67, a mean of 86.67 and yr -80. At Theta 0, I_x is 6.667 and I_rs is 0;
        ' at 90° the cosine is -1, so I_x becomes 166.67.
        yr = I_r_c - Icofr_c
        ' Mohr's circle transform from the element axes r,s to x,y, with the angle negated before
        ' doubling. It assumes the product of inertia about r,s is zero, which holds when the
        ' shape is symmetric about one of those axes.
        m_I_rs_(i) = (yr) * Math.Sin(2 * -Theta_t)
        m_I_x_(i) = Icofr_c + (yr) * Math.Cos(2 * -Theta_t)
        m_I_y_(i) = Icofr_c - (yr) * Math.Cos(2 * -Theta_t)

        'determine the outer diagonal corners
        Dim theta_o, [Do], Doa, Doc As Double
        'for use in computing the zr coordinate system, define the lengths of the diagonal with the outside box
        theta_o = Math.Atan(Thickness_s_tw_t / Width_r_Outer_Rad_R)
        [Do] = Math.Sqrt((Thickness_s_tw_t ^ 2) + (Width_r_Outer_Rad_R ^ 2)) / 2
        Doa = [Do] * Math.Cos(Theta_t + theta_o)
        Dim Doay As Double
        Doay = [Do] * Math.Sin(Theta_t + theta_o)
        Dim Doax, Doaxy, Doc_x, Doc_y, Doc_xy As Double
        Doax = -Doa
        Doaxy = -Doay
        Doc = [Do] * Math.Cos(Theta_t - theta_o)
        Doc_y = [Do] * Math.Sin(Theta_t - theta_o)
        Doc_x = -Doc
        Doc_xy = -Doc_y


        'determine the number of elements to use for computing the element's principal section properties from user's input for rectangles
        Dim incr_x As Double '-the delta r used in PNA
        Dim incr_y, Area_blank As Double
        Dim jmax, imax As Integer
        Area_blank = Width_r_Outer_Rad_R * Thickness_s_tw_t / mNelementsPNA 'usiing PNA to determine area of the blank elements to use
        incr_x = Math.Sqrt(Area_blank)
        ' Assigning a Double to an Integer rounds to nearest, half to even. A width under half of
        ' incr_x gives 0, which the next line raises to 1.
        jmax = Width_r_Outer_Rad_R / incr_x
        If jmax = 0 Then jmax = 1
        ' An odd count puts the middle column of cells exactly on the r axis. Example: width 10,
        ' thickness 2 and mNelementsPNA 100 give Area_blank 0.2 and incr_x 0.447, so 22.36 rounds
        ' to 22 and becomes 23. Then incr_x is 0.435, imax rounds 4.6 to 5, incr_y is 0.4, and 115
        ' cells of 0.174 each sum back to the area of 20.
        If jmax Mod 2 = 0 Then jmax = jmax + 1
        incr_x = Width_r_Outer_Rad_R / jmax
        imax = Thickness_s_tw_t / incr_x
        If imax = 0 Then imax = 1
        If imax Mod 2 = 0 Then
            'it's even
            imax = imax + 1
        End If
        incr_y = Thickness_s_tw_t / imax
        Area_blank = Width_r_Outer_Rad_R * Thickness_s_tw_t / (jmax * imax)


        Dim cj() As PointF
        ReDim cj(imax * jmax)

        Dim k As Integer = 0 'keeps track of how many elements were used
        Dim i1, j As Integer

        'determine the location of the blank cells as a test to ensure that they do reside inside of the element
        For i1 = 0 To (imax - 1)
            For j = 0 To (jmax - 1)
                'calc the cofa of each cell; the cofa for the segment in the local system is labeled "T"
                'determine x and y distance to the CofA of the element for the blank cell
                cj(k).X = -Width_r_Outer_Rad_R / 2 + (incr_x / 2) + (j * incr_x)
                cj(k).Y = -Thickness_s_tw_t / 2 + (incr_y / 2) + (i1 * incr_y)
                ' The translation is zero, so cell centres stay relative to the rectangle's
                ' centroid.
                RotatePoint(cj(k), -m_theta_(i), 0, 0) 'point is at the cofa of the blank cell in the r,s local system

                'build the complex element and add it to the collection
                Dim oElement As New cComplexElement
                With oElement
                    .ElementID = i
                    .Area = Area_blank
                    .CofG = cj(k)
                End With
                mcElementsPNA.Add(oElement)
                k = k + 1 'increment counter of valid blank cells
            Next j
        Next i1

        ' Extents come from the four corners, at half-diagonal Do and angles Theta ± theta_o, and
        ' are measured from the element's centroid. Example: width 10, thickness 2 and Theta 0
        ' give Do 5.099, theta_o 0.197, and extents of ±5 in x and ±1 in y.
        m_hxr(i) = Math.Max(Math.Max(Doa, Doax), Math.Max(Doc, Doc_x))
        m_hxl(i) = Math.Min(Math.Min(Doa, Doax), Math.Min(Doc, Doc_x))
        m_hyt(i) = Math.Max(Math.Max(Doay, Doaxy), Math.Max(Doc_y, Doc_xy))
        m_hyb(i) = Math.Min(Math.Min(Doay, Doaxy), Math.Min(Doc_y, Doc_xy))

    End Sub
    ''' <summary>
    ''' Positive ThetaRad turns the point clockwise, so (1,0) with ThetaRad = π/2 becomes (0,-1).
    ''' ThetaRad is Single, so a Double angle is narrowed on the way in.
    ''' </summary>
    Private Sub RotatePoint(ByRef pt As PointF, ByVal ThetaRad As Single, ByVal TransX As Double, ByVal TransY As Double)
        'purpose: to rotate the point plus translate it by TransX, TransY
        Dim SaveX As Single
        Dim SaveY As Single

        'transfer the current x and y values to "safe" locations
        SaveX = pt.X 'x1
        SaveY = pt.Y 'y1

        'perform rotation and translations
        pt.X = SaveX * Math.Cos(ThetaRad) + SaveY * Math.Sin(ThetaRad) + TransX
        ' SaveX is used because pt.X already holds the rotated value by this line.
        pt.Y = -SaveX * Math.Sin(ThetaRad) + SaveY * Math.Cos(ThetaRad) + TransY

    End Sub


End Class
