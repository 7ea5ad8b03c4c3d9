' This partial form takes a unit system, a section and caller references through write-only
' properties, and turns the section's area and second moments into the chosen unit system. Loads
' pass between three forms: the mcLoads collection, the grdloading grid, and the numeric loadcomb
' array, which is built from mcLoadsAnalysis. Grid edits are read into a temporary collection and
' checked by CheckLoads, and they replace mcLoads only when no check fails. add_loadcomb appends a
' load typed into the text boxes, rebuilds the grid and recalculates. BeamSection converts using
' whatever mUnits holds at that moment, and the Units setter never reconverts, so Units must be
' set first.
Imports System

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_moment_y As System.Windows.Forms.Button
    Private WithEvents m_MruList As cMruList

    '
    ' *** Screen Functions
    ' --------------------
#Region "Screen Functions"
    '
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value
            ' "US" keeps lengths as they are, with multipliers of 1. "UK" sets mcvL to 1/1000, so
            ' mcvL2 becomes 1e-6 and mcvL4 becomes 1e-12. Any other string is still stored, but it
            ' leaves the multipliers and gravity as they were.
            Select Case mUnits
                Case "US"
                    'Units Multipliers
                    mcvL = 1.0# : mcvL2 = 1.0# : mcvL4 = 1.0#
                    mGravity = 386.0#
                    mcvMass = 386.0#
                    mwSteel = 0.2835 / 1000.0#
                Case "UK"
                    'Units Multipliers
                    mcvL = 1 / 1000.0# : mcvL2 = mcvL ^ 2 : mcvL4 = mcvL ^ 4
                    mGravity = 9.81
                    mcvMass = 1000.0#
                    mwSteel = 77.0#
            End Select

            ' SetScreen runs only after the multipliers are assigned, so the screen is built from
            ' the new unit system.
            SetScreen()

        End Set
    End Property
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property
    Public WriteOnly Property BeamSection() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            ' The form keeps the result of CopySection rather than value itself. The description
            ' label is set from that copy, and then ConvertSection overwrites mArea, mIxx and
            ' mIyy.
            mS = value.CopySection
            lbl_section.Text = mS.UserDescription  'convert section to units required
            ConvertSection()
        End Set
    End Property
    ''' <summary>
    ''' This writes the same field that ConvertSection fills, so whichever of SectionArea or
    ''' BeamSection is set last decides the area. SectionIxx and SectionIyy work the same way.
    ''' </summary>
    Public WriteOnly Property SectionArea() As Double
        Set(ByVal Value As Double)
            mArea = Value
        End Set
    End Property
    Public WriteOnly Property SectionIxx() As Double
        Set(ByVal Value As Double)
            mIxx = Value
        End Set
    End Property
    Public WriteOnly Property SectionIyy() As Double
        Set(ByVal Value As Double)
            mIyy = Value
        End Set
    End Property
    Public WriteOnly Property YoungsModulus() As Double
        Set(ByVal Value As Double)
            mYoungsModulus = Value
        End Set
    End Property
    Public WriteOnly Property CallingForm() As Object
        Set(ByVal value As Object)
            mCallingForm = value
        End Set
    End Property
    Public WriteOnly Property CallingObject() As Object
        Set(ByVal Value As Object)
            mCallingObject = Value
        End Set
    End Property
    Public WriteOnly Property AllowSummaryPrintout() As Boolean
        Set(ByVal Value As Boolean)
            ' This only shows or hides the summary report menu item.
            mnuSummaryReport.Visible = Value
        End Set
    End Property
    '
#End Region

    ' 
    ' *** Section convert to Units Required
    '---------------------------------------
    Private Sub ConvertSection()
        ' Area scales with length squared and second moments with length to the fourth. If either
        ' mUnits or mS.Units is unrecognised, mArea, mIxx and mIyy keep their earlier values.
        Select Case mUnits
            Case "US"
                Select Case mS.Units
                    Case "inch"  'Convert to in
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                    Case "mm"  'Convert to in
                        ' 25.4 squared is 645.16, so a section of 6451.6 mm² gives 10 in².
                        mArea = mS.Area / (25.4 ^ 2)
                        mIxx = mS.Ixx / (25.4 ^ 4)
                        mIyy = mS.Iyy / (25.4 ^ 4)
                    Case "m"  'Convert to in
                        ' 0.00064516 is 0.0254 squared. Area is divided by it once and Ixx and Iyy
                        ' by its square, which is 0.0254 to the fourth power.
                        mArea = mS.Area / 0.00064516
                        mIxx = mS.Ixx / 0.00064516 ^ 2
                        mIyy = mS.Iyy / 0.00064516 ^ 2
                End Select

            Case "UK"
                Select Case mS.Units
                    Case "inch"  'Convert to m
                        ' 645.16/1000² is 0.00064516 m² per in². For example, 10 in² becomes
                        ' 0.0064516 m².
                        mArea = mS.Area * (645.16 / 1000 ^ 2)
                        mIxx = mS.Ixx * (25.4 ^ 4 / 1000 ^ 4)
                        mIyy = mS.Iyy * (25.4 ^ 4 / 1000 ^ 4)
                    Case "mm"  'Convert to m
                        mArea = mS.Area / 1000 ^ 2
                        mIxx = mS.Ixx / 1000 ^ 4
                        mIyy = mS.Iyy / 1000 ^ 4
                    Case "m"  'Convert to m
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                End Select

            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Rows 1 to Count of loadcomb are filled; row 0 and column 0 are not used, and column 7 is
    ''' left at zero. Column 1 holds the sequence number, column 2 the type key, columns 3 and 4 the
    ''' start and end intensities w0 and w1, and columns 5 and 6 the start and end distances l0 and
    ''' l1.
    ''' </summary>
    Private Sub LoadArrayFromCollection()
        Dim L As BeamLoad
        Dim i As Short

        array_count = 0
        ReDim loadcomb(mcLoadsAnalysis.Count, 7)
        ' ReDim without Preserve resizes SF_tot and BM_tot to i_points and zeroes them, which
        ' clears totals from any earlier run.
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)

        For Each L In mcLoadsAnalysis
            i += 1
            ' When the loop ends, array_count equals the number of loads in mcLoadsAnalysis.
            array_count = i
            loadcomb(array_count, 1) = i
            loadcomb(array_count, 2) = L.Key
            Select Case L.Key
                ' Point loads and moments have no length, so their value goes in w1 and their
                ' position in l0. A key other than 1 to 4 still gets a row, but its columns 3 to 6
                ' stay zero.
                Case 1, 2
                    loadcomb(array_count, 3) = 0 'w0 zero
                    loadcomb(array_count, 4) = L.PointValue  'w1 point
                    loadcomb(array_count, 5) = L.Dist_a     'l0
                    loadcomb(array_count, 6) = 0            'l1 zero
                Case 3
                    loadcomb(array_count, 3) = 0 'w0 zero
                    loadcomb(array_count, 4) = L.UDL1        'w1
                    loadcomb(array_count, 5) = L.Dist_a     'l0
                    loadcomb(array_count, 6) = L.Dist_b     'l1
                Case 4
                    loadcomb(array_count, 3) = L.UDL1        'w0
                    loadcomb(array_count, 4) = L.UDL2        'w1
                    loadcomb(array_count, 5) = L.Dist_a     'l0
                    loadcomb(array_count, 6) = L.Dist_b        'l1
                Case Else
            End Select
        Next
    End Sub
    Private Sub LoadGridFromCollection()
        Dim L As BeamLoad
        Dim i As Short
        'this is tricky because of differnet error trap requirements
        Try  'one misplaced character and the routine fails
            ' If clearing the grid throws, the method returns and the grid is left as it was.
            Me.grdloading.Rows.Clear()
        Catch
            Exit Sub
        End Try

        i = 0

        ' Each row is inserted at index i and i is then increased, so grid rows follow collection
        ' order. The columns are description, point value, UDL1, UDL2, distance a and distance b,
        ' and columns a load type does not use get a blank.
        For Each L In mcLoads
            Select Case L.Key
                Case 1, 2
                    grdloading.Rows.Insert(i, New Object() {L.Description, L.PointValue, " ", " ", L.Dist_a, " "})
                Case 3
                    grdloading.Rows.Insert(i, New Object() {L.Description, " ", L.UDL1, " ", L.Dist_a, L.Dist_b})
                Case 4
                    grdloading.Rows.Insert(i, New Object() {L.Description, " ", L.UDL1, L.UDL2, L.Dist_a, L.Dist_b})
            End Select
            i = i + 1
        Next
    End Sub

    Private Sub LoadCollectionFromGrid(ByRef HaveError As Boolean)
        Dim L As BeamLoad
        Dim col As New Collection
        Dim j, k As Short

        ' The error label is cleared first, so only messages from this pass are shown.
        DisplayError(lbl_error, "CLEAR")
        With Me.grdloading
            For j = 0 To Me.grdloading.RowCount - 1
                ' Assigning Nothing resets every field, so values from the previous row cannot
                ' carry over.
                L = Nothing
                ' The 1-based row number is used in error messages and as the collection key.
                L.Index = j + 1
                L.Description = grdloading.Rows(j).Cells(0).Value.ToString
                ' A description that matches none of the four types leaves Key at 0. CheckLoads
                ' has no case for 0, so that row passes unchecked.
                Select Case L.Description
                    Case "point" : L.Key = 1
                    Case "moment" : L.Key = 2
                    Case "UDL" : L.Key = 3
                    Case "trapz." : L.Key = 4
                    Case Else
                End Select

                ' Val returns 0 for blank or non-numeric text, so an empty value cell reaches
                ' CheckLoads as a zero load.
                k = 1 : L.PointValue = Val(DGV_GetCellContents(Me.grdloading, j, k))
                k = 2 : L.UDL1 = Val(DGV_GetCellContents(Me.grdloading, j, k))
                k = 3 : L.UDL2 = Val(DGV_GetCellContents(Me.grdloading, j, k))
                k = 4 : L.Dist_a = Val(DGV_GetCellContents(Me.grdloading, j, k))
                k = 5 : L.Dist_b = Val(DGV_GetCellContents(Me.grdloading, j, k))
                col.Add(L)
            Next j
        End With

        'Check loads for various errors
        CheckLoads(col, HaveError)

        ' HaveError is only ever set to True in this path, so the caller must pass False. mcLoads
        ' is rebuilt, keyed by the row number as text, only when every row passes.
        If HaveError = False Then
            mcLoads = New Collection
            For Each L In col
                mcLoads.Add(L, CStr(L.Index))
            Next
        End If
    End Sub
    Private Sub CheckLoads(ByVal col As Collection, ByRef HaveError As Boolean)
        Dim L As BeamLoad

        ' Every test runs for every row, so one row can raise several messages. For example, a UDL
        ' with a = 5, b = 3 and a span of 10 fails only the "a > distance b" test.
        For Each L In col

            Select Case L.Key

                Case 1, 2
                    If L.Dist_a < 0 Then DisplayError(lbl_error, "Row " & L.Index & " distance a < zero") : HaveError = True
                    If L.Dist_a > mSpan Then DisplayError(lbl_error, "Row " & L.Index & " distance a > span") : HaveError = True
                    If L.PointValue = 0 Then DisplayError(lbl_error, "Row " & L.Index & " load value = zero") : HaveError = True

                Case 3, 4
                    If L.Dist_a < 0 Then DisplayError(lbl_error, "Row " & L.Index & " distance a < zero") : HaveError = True
                    If L.Dist_a > mSpan Then DisplayError(lbl_error, "Row " & L.Index & " distance a > span") : HaveError = True
                    If L.Dist_b < 0 Then DisplayError(lbl_error, "Row " & L.Index & " distance b < zero") : HaveError = True
                    If L.Dist_b > mSpan Then DisplayError(lbl_error, "Row " & L.Index & " distance b > span") : HaveError = True
                    If L.Dist_a > L.Dist_b Then DisplayError(lbl_error, "Row " & L.Index & " distance a > distance b") : HaveError = True
                    ' A trapezoidal load fails only when both ends are zero, so intensities of 0
                    ' and 5 pass.
                    If L.UDL1 = 0 And L.UDL2 = 0 Then DisplayError(lbl_error, "Row " & L.Index & " load value = zero") : HaveError = True

            End Select
        Next
    End Sub

    Private Sub add_loadcomb()
        Dim L As BeamLoad
        L = Nothing
        ' The new load is numbered after the existing ones, and mLoadKey selects its type.
        L.Index = mcLoads.Count + 1
        L.Key = mLoadKey
        Select Case L.Key
            Case 1 : L.Description = "point"
            Case 2 : L.Description = "moment"
            Case 3 : L.Description = "UDL"
            Case 4 : L.Description = "trapz."
        End Select

        'Add grid values to collection based on type of intput required
        Select Case L.Key
            Case 1, 2 ' point, moment
                ' Point and moment values are read from the w_1 box. A UDL uses the same box,
                ' while a trapezoid takes its start value from w_0 and its end value from w_1.
                L.PointValue = Val(Me.txt_load_w_1.Text)
                L.Dist_a = Val(Me.txt_dist_l_0.Text)
            Case 3
                L.UDL1 = Val(Me.txt_load_w_1.Text)
                L.UDL2 = 0
                L.Dist_a = Val(Me.txt_dist_l_0.Text)
                L.Dist_b = Val(Me.txt_dist_l_1.Text)
            Case 4
                L.UDL1 = Val(Me.txt_load_w_0.Text)
                L.UDL2 = Val(Me.txt_load_w_1.Text)
                L.Dist_a = Val(Me.txt_dist_l_0.Text)
                L.Dist_b = Val(Me.txt_dist_l_1.Text)
        End Select

        'Add to Class Collection
        mcLoads.Add(L, L.Index)

        'Load from Collection to Grid and then calculate via recalculate
        LoadGridFromCollection()

        ' Recalculation runs only after the new load is in mcLoads and the grid has been rebuilt.
        Recalculate_All()

    End Sub

End Class
