' Sets the unit system and its conversion factors, takes a section and its properties from the
' calling form, and moves beam loads between the loading grid, the load collections and the
' two-dimensional loadcomb array used for analysis. BeamSection reads mUnits through
' ConvertSection, so Units should be set first. Grid edits reach mcLoads only through
' LoadCollectionFromGrid, and only after CheckLoads finds no row errors. LoadArrayFromCollection
' builds loadcomb from mcLoadsAnalysis, not from mcLoads, and also resizes and clears the SF_tot
' and BM_tot totals.
Option Strict Off
Option Explicit On

Imports SectionLibraryNET
Imports ShapeDatabaseDotNet
Imports SharedCode.PhysicalProperties
Imports SharedCode.cSection 'mapping cSection to this namespace

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_moment_y As System.Windows.Forms.Button
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Any value other than "US" or "UK" still stores mUnits and calls SetScreen, but it leaves
    ''' every factor at its previous value.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value
            Select Case mUnits
                Case "US"
                    mcvL = 1.0#
                    mcvL2 = 1.0#
                    mcvL4 = 1.0#
                    mGravity = 386.0#
                    mcvMass = 386.0#
                    mwSteel = 0.0002835
                Case "UK"
                    mcvL = 0.001
                    ' With mcvL = 0.001, mcvL2 is 1e-6 and mcvL4 is 1e-12, the same factor raised
                    ' to the power of each property's length dimension.
                    mcvL2 = mcvL ^ 2.0#
                    mcvL4 = mcvL ^ 4
                    mGravity = 9.81
                    mcvMass = 1000.0#
                    mwSteel = 77
            End Select
            Call SetScreen()
        End Set
    End Property
    Public WriteOnly Property RegisteredUser() As String

        Set(ByVal Value As String)
            Me.mRegisteredUser = Value
        End Set

    End Property
    ''' <summary>
    ''' The section is copied before conversion. ConvertSection then overwrites mArea, mIxx and
    ''' mIyy, so values set earlier through SectionArea, SectionIxx or SectionIyy are replaced. If
    ''' mUnits is not yet "US" or "UK", nothing is converted.
    ''' </summary>
    Public WriteOnly Property BeamSection() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value.CopySection
            lbl_section.Text = mS.UserDescription
            Call ConvertSection()
        End Set
    End Property
    Public WriteOnly Property SectionArea() As Double 'm is given in m2
        Set(ByVal value As Double)
            mArea = value
        End Set
    End Property
    Public WriteOnly Property SectionIxx() As Double 'm is given in m4
        Set(ByVal value As Double)
            mIxx = value
        End Set
    End Property
    Public WriteOnly Property SectionIyy() As Double  'm is given in m4
        Set(ByVal value As Double)
            mIyy = value
        End Set
    End Property
    Public WriteOnly Property YoungsModulus() As Double
        Set(ByVal value As Double)
            mYoungsModulus = value
        End Set
    End Property
    Public WriteOnly Property CallingForm() As Object
        Set(ByVal Value As Object)
            mCallingForm = Value
        End Set
    End Property
    Public WriteOnly Property CallingObject() As Object
        Set(ByVal Value As Object)
            mCallingObject = Value
        End Set
    End Property
    Public WriteOnly Property AllowSummaryPrintout() As Boolean
        Set(ByVal Value As Boolean)
            Me.mnuSummaryReport.Visible = Value
        End Set
    End Property


    ''' <summary>
    ''' Converts the copied section's area and second moments into the form's unit system, using its
    ''' Units text. A unit other than inch, mm or m leaves the previous mArea, mIxx and mIyy in
    ''' place.
    ''' </summary>
    Private Sub ConvertSection()
        Select Case mUnits
            Case "US"
                Dim sizeunit As String = mS.Units
                Select Case sizeunit
                    Case "inch"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                    Case "mm"
                        ' 25.4 mm per inch, so area divides by 25.4^2 and inertia by 25.4^4; for
                        ' example, 645.16 mm² becomes 1 in².
                        mArea = mS.Area / (25.4 ^ 2)
                        mIxx = mS.Ixx / (25.4 ^ 4)
                        mIyy = mS.Iyy / (25.4 ^ 4)
                    Case "m"
                        ' 0.00064516 is the square metres in one square inch, and its square is
                        ' the m^4 in one in^4, hence the squared divisor for inertia.
                        mArea = mS.Area / 0.00064516
                        mIxx = mS.Ixx / 0.00064516 ^ 2
                        mIyy = mS.Iyy / 0.00064516 ^ 2
                End Select
            Case "UK"
                Dim sizeunit As String = mS.Units
                Select Case sizeunit
                    Case "inch"
                        mArea = mS.Area * 0.00064516
                        mIxx = mS.Ixx * 0.00064516 ^ 2
                        mIyy = mS.Iyy * 0.00064516 ^ 2
                    Case "mm"
                        mArea = mS.Area / (1000 ^ 2)
                        mIxx = mS.Ixx / (1000 ^ 4)
                        mIyy = mS.Iyy / (1000 ^ 4)
                    Case "m"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Row n of loadcomb holds the nth load: column 1 its sequence number, column 2 its type key,
    ''' columns 3 and 4 the start and end intensities (or 0 and the point value), and columns 5 and
    ''' 6 the distances a and b. Row 0 and column 0 stay unused.
    ''' </summary>
    Private Sub LoadArrayFromCollection()

        Dim beam_load As New BeamLoad
        array_count = 0

        Dim item_count As Short
        item_count = 0
        ' ReDim without Preserve discards earlier contents, so the shear and moment totals restart
        ' at zero each time the array is rebuilt.
        ReDim loadcomb(mcLoadsAnalysis.Count, 7), SF_tot(i_points), BM_tot(i_points)

        For Each beam_load In mcLoadsAnalysis
            item_count = item_count + 1
            array_count = item_count
            loadcomb(array_count, 1) = item_count
            loadcomb(array_count, 2) = beam_load.Key 'load type
            ' A key outside 1 to 4 still gets a row with its sequence number and type, but columns
            ' 3 to 6 stay zero.
            Select Case beam_load.Key
                Case 1, 2 'point load or moment
                    loadcomb(array_count, 3) = 0       'zero at end
                    loadcomb(array_count, 4) = beam_load.PointValue 'load value
                    loadcomb(array_count, 5) = beam_load.Dist_a 'distance a
                    loadcomb(array_count, 6) = 0      'zero at end
                Case 3 'udl
                    loadcomb(array_count, 3) = 0        'udl 1 = zero
                    loadcomb(array_count, 4) = beam_load.UDL1   'udl 2 = value at load
                    loadcomb(array_count, 5) = beam_load.Dist_a 'dist to start of load
                    loadcomb(array_count, 6) = beam_load.Dist_b 'dist to end of load
                Case 4 'trapezoidal
                    loadcomb(array_count, 3) = beam_load.UDL1   'udl 1
                    loadcomb(array_count, 4) = beam_load.UDL2   'udl 2
                    loadcomb(array_count, 5) = beam_load.Dist_a 'dist to start of load
                    loadcomb(array_count, 6) = beam_load.Dist_b 'dist to end of load
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Grid columns are description, point value, UDL1, UDL2, distance a and distance b. Unused
    ''' cells get a single space, which Val reads back as 0 in LoadCollectionFromGrid.
    ''' </summary>
    Private Sub LoadGridFromCollection()

        Dim beam_load As New BeamLoad
        Try
            ' If clearing fails, the method exits and leaves the grid unchanged.
            grdloading.Rows.Clear()
        Catch ex As Exception            'in case rows have already been disposed
            Exit Sub
        End Try

        Dim item_count As Short
        item_count = 0
        For Each beam_load In mcLoads
            Select Case beam_load.Key
                Case 1, 2 'point load or moment
                    grdloading.Rows.Insert(item_count, beam_load.Description, beam_load.PointValue, " ", " ", beam_load.Dist_a, " ")   '.txtLabel = beam_load.Description
                Case 3 'udl
                    grdloading.Rows.Insert(item_count, beam_load.Description, " ", beam_load.UDL1, " ", beam_load.Dist_a, beam_load.Dist_b)   '.txtLabel = beam_load.Description
                Case 4 'trapezoidal
                    grdloading.Rows.Insert(item_count, beam_load.Description, " ", beam_load.UDL1, beam_load.UDL2, beam_load.Dist_a, beam_load.Dist_b)   '.txtLabel = beam_load.Description
            End Select
            item_count = item_count + 1
        Next
    End Sub
    ''' <summary>
    ''' HaveError is only ever set to True here and in CheckLoads, so the caller must pass it in as
    ''' False.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef HaveError As Boolean)
        'adds content of spreadsheet to collection

        Dim col As Collection
        col = New Collection
        Dim cell As Short
        Dim beam_load As New BeamLoad
        DisplayError(lbl_error, "CLEAR")

        'add items to collection
        Dim i As Short
        For i = 0 To grdloading.RowCount - 1
            beam_load = New BeamLoad
            ' Index is the grid row plus one. It is used both in error messages and as the
            ' collection key when mcLoads is rebuilt.
            beam_load.Index = i + 1
            beam_load.Description = grdloading.Rows(i).Cells(0).Value.ToString
            ' The description text picks the load type. Any other text leaves Key at the BeamLoad
            ' default, and CheckLoads then treats the row under its distributed-load checks.
            Select Case beam_load.Description
                Case "point"
                    beam_load.Key = 1
                Case "moment"
                    beam_load.Key = 2
                Case "UDL"
                    beam_load.Key = 3
                Case "trapz."
                    beam_load.Key = 4
            End Select
            cell = 1
            beam_load.PointValue = Val(DGV_GetCellContents(grdloading, i, cell))
            cell = 2
            beam_load.UDL1 = Val(DGV_GetCellContents(grdloading, i, cell))
            cell = 3
            beam_load.UDL2 = Val(DGV_GetCellContents(grdloading, i, cell))
            cell = 4
            beam_load.Dist_a = Val(DGV_GetCellContents(grdloading, i, cell))
            cell = 5
            beam_load.Dist_b = Val(DGV_GetCellContents(grdloading, i, cell))
            'add collection item
            col.Add(beam_load)
        Next

        Call CheckLoads(col, HaveError)
        ' On any error mcLoads is left untouched, so a bad grid edit never replaces the last valid
        ' load set.
        If HaveError = False Then
            mcLoads = New Collection
            For Each beam_load In col
                mcLoads.Add(beam_load, beam_load.Index)
            Next beam_load
        End If

    End Sub
    ''' <summary>
    ''' Every rule is checked for every row without stopping at the first failure, so each failing
    ''' condition calls DisplayError. Distances are measured against mSpan.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Collection, ByRef HaveError As Boolean)
        For Each beam_load As BeamLoad In col
            With beam_load
                Select Case beam_load.Key
                    Case 1, 2 'point load or moment
                        If .Dist_a < 0 Then DisplayError(lbl_error, "Row " & .Index & " distance a < zero") : HaveError = True
                        If .Dist_a > mSpan Then DisplayError(lbl_error, "Row " & .Index & " distance a > span") : HaveError = True
                        If .PointValue = 0 Then DisplayError(lbl_error, "Row " & .Index & " load value = zero") : HaveError = True
                    Case Else 'trapzoidal udl case 3 or 4
                        If .Dist_a < 0 Then DisplayError(lbl_error, "Row " & .Index & " distance a < zero") : HaveError = True
                        If .Dist_a > mSpan Then DisplayError(lbl_error, "Row " & .Index & " distance a > span") : HaveError = True
                        If .Dist_b < 0 Then DisplayError(lbl_error, "Row " & .Index & " distance b < zero") : HaveError = True
                        If .Dist_b > mSpan Then DisplayError(lbl_error, "Row " & .Index & " distance b > span") : HaveError = True
                        ' For example, a = 2 and b = 1 on a 5 span passes the range checks but
                        ' fails here, because a load must start before it ends.
                        If .Dist_a > .Dist_b Then DisplayError(lbl_error, "Row " & .Index & " distance a > distance b") : HaveError = True
                        ' A load is rejected only when both intensities are zero, so a trapezoid
                        ' with UDL1 = 0 and UDL2 = 5 is accepted.
                        If .UDL1 = 0 And .UDL2 = 0 Then DisplayError(lbl_error, "Row " & .Index & " load value = zero") : HaveError = True
                End Select
            End With
        Next


    End Sub


End Class
