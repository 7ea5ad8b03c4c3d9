' Handles the input side of the beam torsion form: write-only properties take the span, unit
' system, section and modulus from the caller. The load list is a Collection of BeamLoad objects
' in mcLoads, copied both ways between that collection and the grdloading grid. CheckLoads must
' pass grid edits before they replace mcLoads, and add_loadcomb appends a load from the entry
' boxes, then refreshes the grid and recalculates. LoadArrayFromCollection flattens
' mcLoadsAnalysis into loadcomb, while calc_point and calc_mom place one point load or moment on
' the node mesh in ND, filling MLD, NLD and nodal_load. Units should be set before Section, since
' the section conversion branches on mUnits.
Imports AISC_360_22.CBL_Conversions
Imports AISC_360_22.General1
Imports AISC_360_22.globals_vb

Namespace AISC_360_22
Partial Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    Private WithEvents m_MruList As cMruList
    ''' <summary>
    ''' Also sets mSpan, the upper bound CheckLoads tests every load distance against, so it needs
    ''' to be set before grid loads are checked.
    ''' </summary>
    Public WriteOnly Property Span() As Double
        Set(ByVal value As Double)
            txt_span.Text = value
            mSpan = value
        End Set
    End Property
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value

            ' Only "US" and "UK" change the factors; any other string leaves them as they were but
            ' still calls SetScreen.
            Select Case mUnits
                Case "US"
                    mcvL = 1
                    mcvL2 = 1
                    mcvL4 = 1
                    mGravity = 386
                    mcvMass = 386
                    mwSteel = 0.0002835
                Case "UK"
                    mcvL = 1 / 1000
                    mcvL2 = mcvL ^ 2
                    mcvL4 = mcvL ^ 4
                    mGravity = 9.81
                    mcvMass = 1000
                    mwSteel = 77
            End Select
            SetScreen()

            ' The values set here replace those written above for the same unit system, and
            ' SetScreen is called again after them.
            mUnits = value
            Dim cnvrt = New cCodeUnitConvert
            Select Case mUnits
                Case "US"
                    mcvL = 12
                    mcvP = 1
                    mcvM = 12
                    mGravity = 386
                    mcvMass = 386
                    mwSteel = 0.0002835
                Case "UK"
                    mcvL = 1000
                    mcvP = 1000
                    mcvM = 1000 ^ 2
                    mGravity = 9.81
                    mcvMass = 1 * 1000
                    mwSteel = 77
            End Select

            SetScreen()
        End Set
    End Property
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property
    ''' <summary>
    ''' Stores the result of CopySection in mS, shows its description, then derives mArea, mIxx and
    ''' mIyy through ConvertSection, which branches on mUnits.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value.CopySection
            lbl_section.Text = "Section is  " & mS.UserDescription
            ConvertSection()
        End Set
    End Property
    Public WriteOnly Property YoungsModulus() As Double
        Set(ByVal value As Double)
            mYoungsModulus = value
        End Set
    End Property


    Public WriteOnly Property CallingForm() As Object
        Set(ByVal value As Object)
        End Set
    End Property

    Public WriteOnly Property CallingObject() As Object
        Set(ByVal value As Object)
        End Set
    End Property
    Public WriteOnly Property AllowSummaryPrintout As Boolean
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Brings area and second moments into the working system: inches for "US", metres for "UK".
    ''' Example: an area of 6451.6 mm² becomes 6451.6 / 645.16 = 10 in² for US, or 6451.6 / 1000^2 =
    ''' 0.0064516 m² for UK. If mUnits or mS.Units matches no case, mArea, mIxx and mIyy keep their
    ''' previous values.
    ''' </summary>
    Private Sub ConvertSection()

        Select Case mUnits
            Case "US"        'make sure section is in correct units
                Select Case mS.Units
                    Case "inch"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                    Case "mm"
                        mArea = mS.Area / 645.16
                        mIxx = mS.Ixx / (25.4 ^ 4)
                        mIyy = mS.Iyy / (25.4 ^ 4)
                    Case "m"
                        mArea = mS.Area / (0.0254 ^ 2)
                        mIxx = mS.Ixx / (0.0254 ^ 4)
                        mIyy = mS.Iyy / (0.0254 ^ 4)
                End Select
            Case "UK"

                Select Case mS.Units
                    Case "inch"
                        mArea = mS.Area * 6.4516 * 10 ^ -4 'units = m2
                        mIxx = mS.Ixx * (0.0254 ^ 4)
                        mIyy = mS.Iyy * (0.0254 ^ 4)
                    Case "mm"
                        mArea = mS.Area / 1000 ^ 2
                        mIxx = mS.Ixx / 1000 ^ 4
                        mIyy = mS.Iyy / 1000 ^ 4
                    Case "m"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Rebuilds loadcomb from mcLoadsAnalysis with one row per load from row 1 (row 0 unused):
    ''' column 1 case number, 2 type key, 3 trapezoid start value, 4 point or moment value, UDL
    ''' intensity or trapezoid second value, 5 start distance, 6 end distance.
    ''' </summary>
    Private Sub LoadArrayFromCollection()
        Dim row As Short

        row = 0
        array_count = 0
        ' ReDim without Preserve resets loadcomb, SF_tot and BM_tot to zeros, so unused columns
        ' and any key outside 1 to 4 stay zero.
        ReDim loadcomb(mcLoadsAnalysis.Count, 7)
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)

        For Each Load As BeamLoad In mcLoadsAnalysis
            row = row + 1
            array_count = row
            loadcomb(array_count, 1) = row 'store load case number in load array
            loadcomb(array_count, 2) = Load.Key

            Select Case Load.Key
                Case 1, 2 'point and moment
                    loadcomb(array_count, 3) = 0.0#
                    loadcomb(array_count, 4) = Load.PointValue
                    loadcomb(array_count, 5) = Load.Dist_a
                    loadcomb(array_count, 6) = 0.0#
                Case 3 'UDL
                    loadcomb(array_count, 3) = 0.0#
                    loadcomb(array_count, 4) = Load.UDL1   'start value
                    loadcomb(array_count, 5) = Load.Dist_a 'start
                    loadcomb(array_count, 6) = Load.Dist_b 'end
                Case 4 'trapase
                    loadcomb(array_count, 3) = Load.UDL1    'start value
                    loadcomb(array_count, 4) = Load.UDL2
                    loadcomb(array_count, 5) = Load.Dist_a  'start
                    loadcomb(array_count, 6) = Load.Dist_b  'end
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Writes mcLoads into grdloading using the column layout LoadCollectionFromGrid reads back: 0
    ''' description, 1 point value, 2 UDL1, 3 UDL2, 4 distance a, 5 distance b. Unused cells get a
    ''' single space, which Val later reads as 0.
    ''' </summary>
    Private Sub LoadGridFromCollection()
        Dim load As BeamLoad
        Dim row As Short

        Try
            grdloading.Rows.Clear()
        Catch ex As Exception
            ' If the grid cannot be cleared, the refresh is abandoned and the grid keeps its old
            ' rows.
            Exit Sub
        End Try

        row = 0
        For Each load In mcLoads

            Select Case load.Key
                Case 1, 2
                    grdloading.Rows.Insert(row, _
                       load.Description, _
                        load.PointValue, _
                        " ", " ", _
                        load.Dist_a, " ")
                Case 3
                    grdloading.Rows.Insert(row, _
                       load.Description, _
                       " ", load.UDL1, " ", _
                       load.Dist_a, load.Dist_b)
                Case 4
                    grdloading.Rows.Insert(row, _
                        load.Description, _
                        " ", load.UDL1, load.UDL2, _
                        load.Dist_a, load.Dist_b)
            End Select
            row = row + 1
        Next

    End Sub
    ''' <summary>
    ''' Builds the loads into a temporary collection and replaces mcLoads only when CheckLoads
    ''' reports no error, so a bad edit leaves the previous loads in place. HaveError is only ever
    ''' set to True here, so the caller must pass it in as False.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef HaveError As Boolean)

        Dim load As BeamLoad
        Dim tempCol As New Collection
        Dim row As Short, col As Short


        Call DisplayError(lbl_error, "CLEAR")

        With grdloading
            For row = 0 To grdloading.RowCount - 1
                load = New BeamLoad
                ' Index follows grid order from 1 and later becomes the collection key, so keys
                ' are unique within one rebuild.
                load.Index = row + 1
                load.Description = grdloading.Rows(row).Cells(0).Value.ToString()

                ' These description strings match the ones add_loadcomb writes; any other text
                ' leaves Key at the value a new BeamLoad holds.
                Select Case load.Description
                    Case "point" : load.Key = 1
                    Case "moment" : load.Key = 2
                    Case "UDL" : load.Key = 3
                    Case "trapz." : load.Key = 4
                End Select

                ' Every column is read whatever the load type; Val turns blank or non-numeric
                ' cells into 0.
                col = 1 : load.PointValue = Val(DGV_GetCellContents(grdloading, row, col))
                col = 2 : load.UDL1 = Val(DGV_GetCellContents(grdloading, row, col))
                col = 3 : load.UDL2 = Val(DGV_GetCellContents(grdloading, row, col))
                col = 4 : load.Dist_a = Val(DGV_GetCellContents(grdloading, row, col))
                col = 5 : load.Dist_b = Val(DGV_GetCellContents(grdloading, row, col))

                tempCol.Add(load)
            Next

        End With

        CheckLoads(tempCol, HaveError)

        If Not HaveError Then
            mcLoads = New Collection

            For Each load In tempCol
                mcLoads.Add(load, load.Index)
            Next
        End If


    End Sub
    ''' <summary>
    ''' Checks every load without stopping at the first failure, calling DisplayError and setting
    ''' HaveError for each broken rule; it never clears the flag. Distances must lie from 0 to
    ''' mSpan, both ends included. Example: with mSpan = 10, a UDL from a = 2 to b = 12 fails only
    ''' the b &gt; span test.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Collection, ByRef HaveError As Boolean)
        Dim load As BeamLoad

        For Each load In col

            Select Case load.Key

                Case 1, 2 'point or Moment
                    If load.Dist_a < 0 Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance a < zero")
                        HaveError = True
                    End If
                    If load.Dist_a > mSpan Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance a > span")
                        HaveError = True
                    End If
                    If load.PointValue = 0 Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " load value = zero")
                        HaveError = True
                    End If

                ' Any key other than 1 or 2 is checked as a distributed load.
                Case Else 'udl or Trapz

                    If load.Dist_a < 0 Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance a < zero")
                        HaveError = True
                    End If
                    If load.Dist_a > mSpan Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance a > span")
                        HaveError = True
                    End If
                    If load.Dist_b < 0 Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance b < zero")
                        HaveError = True
                    End If
                    If load.Dist_b > mSpan Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance b > span")
                        HaveError = True
                    End If

                    ' a equal to b passes, so a zero-length distributed load is accepted.
                    If load.Dist_a > load.Dist_b Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " distance a > distance b")
                        HaveError = True
                    End If


                    ' A load here is rejected only when both end values are zero; a trapezoid with
                    ' one zero end passes.
                    If load.UDL1 = 0 And load.UDL2 = 0 Then
                        Call DisplayError(lbl_error, "Row " & load.Index & " load value = zero")
                        HaveError = True
                    End If

            End Select
        Next

    End Sub
    ''' <summary>
    ''' Appends one load built from the entry text boxes, typed by mLoadKey, then refreshes the grid
    ''' and reruns Recalculate_All. These values do not go through CheckLoads. Index Count + 1 is
    ''' also the collection key, and Collection.Add raises an error if that key is already present.
    ''' </summary>
    Private Sub add_loadcomb()
        Dim load As New BeamLoad

        load.Index = mcLoads.Count + 1
        load.Key = CShort(mLoadKey)

        Select Case load.Key
            Case 1 : load.Description = "point"
            Case 2 : load.Description = "moment"
            Case 3 : load.Description = "UDL"
            Case 4 : load.Description = "trapz."
        End Select

        Select Case load.Key
            Case 1, 2
                load.PointValue = Val(txt_load_w_1.Text)
                load.Dist_a = Val(txt_dist_l_0.Text)

            Case 3
                load.UDL1 = Val(txt_load_w_1.Text)
                load.UDL2 = 0.0#
                load.Dist_a = Val(txt_dist_l_0.Text)
                load.Dist_b = Val(txt_dist_l_1.Text)
            Case 4
                ' For a trapezoid, txt_load_w_1 gives the start value and txt_load_w_0 the second
                ' value.
                load.UDL1 = Val(txt_load_w_1.Text)
                load.UDL2 = Val(txt_load_w_0.Text)
                load.Dist_a = Val(txt_dist_l_0.Text)
                load.Dist_b = Val(txt_dist_l_1.Text)

        End Select

        mcLoads.Add(load, load.Index)
        LoadGridFromCollection()
        Recalculate_All()

    End Sub
    ''' <summary>
    ''' Places a concentrated moment on the nearest mesh node and records it in NLD as node, 3,
    ''' moment. ND(n, 1) holds node positions; the search finds the segment with ND(n) &lt; A &lt;=
    ''' ND(n + 1) and takes the closer end, ties going to the left node. Example: nodes at 0, 1, 2
    ''' and A = 1.4 fall in segment 2; 0.4 &lt;= 0.6 picks node 2 at position 1. A zero moment, or A
    ''' outside the node range, adds nothing.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double)
        Dim row, n As Short

        If Mom = 0 Then Exit Sub

        For n = 1 To i_points - 1

            ' A = 0 fails the strict lower test of every segment, so it is assigned to node 1
            ' directly.
            If A = 0.0# Then           'SINGULAR EXCEPTION
                mNode_loadcount = mNode_loadcount + 1
                NLD(mNode_loadcount, 1) = 1.0#
                NLD(mNode_loadcount, 2) = 3.0#
                NLD(mNode_loadcount, 3) = Mom

                Exit For
            ElseIf A > ND(n, 1) And A <= ND(n + 1, 1) Then
                mNode_loadcount = mNode_loadcount + 1
                If A - ND(n, 1) <= ND(n + 1, 1) - A Then
                    row = n
                Else
                    row = n + 1
                End If

                NLD(mNode_loadcount, 1) = row
                NLD(mNode_loadcount, 2) = 3
                NLD(mNode_loadcount, 3) = Mom
            End If
        Next n

    End Sub
    ''' <summary>
    ''' Records a point load in MLD as a member load on the element containing A, then splits it
    ''' between that element's end nodes in nodal_load by the lever rule. Example: nodes at 2 and 5
    ''' with p = 9 at A = 3 give L = 3, a1 = 1, b1 = 2, so 9·2/3 = 6 goes to the left node and 9·1/3
    ''' = 3 to the right; the two shares sum to p.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double)
        Dim row As Short
        Dim A_node, L, a1, b1 As Double


        If p = 0 Then Exit Sub

        ' At A = 0 the load is recorded against element 1 to 2 with offset 0, and its full value
        ' goes to nodal_load(1).
        If A = 0.0# Then           'SINGULAR EXCEPTION
            mLoadcount = mLoadcount + 1
            MLD(mLoadcount, 1) = 1.0#
            MLD(mLoadcount, 2) = 2.0#
            MLD(mLoadcount, 3) = 2.0#
            MLD(mLoadcount, 4) = p
            MLD(mLoadcount, 6) = A
            a1 = A - A_node
            b1 = L - a1
            nodal_load(1) = nodal_load(1) + p
            Exit Sub
        Else

            For row = 1 To i_points - 1

                L = ND(row + 1, 1) - ND(row, 1)

                A_node = ND(row, 1)

                ' The half-open test gives a load on a shared node to the element ending there,
                ' and a zero-length element can never match, so L is never zero in the divisions
                ' below.
                If A > ND(row, 1) And A <= ND(row + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = row
                    MLD(mLoadcount, 2) = row + 1
                    MLD(mLoadcount, 3) = 2
                    MLD(mLoadcount, 4) = p
                    MLD(mLoadcount, 6) = A - A_node
                    a1 = A - A_node
                    b1 = L - a1
                    nodal_load(row) = nodal_load(row) + p * b1 / L
                    nodal_load(row + 1) = nodal_load(row + 1) + p * a1 / L
                End If
            Next row
        End If

    End Sub

End Class
End Namespace
