' Holds the load-handling half of the beam analysis form. Loads move from the entry boxes or the
' grid into the keyed collection mcLoads, from which the grid is redrawn. Grid edits are read
' back, validated, and only then replace that collection. mcLoadsAnalysis is flattened into the
' numeric loadcomb table, with results arrays sized by i_points. Write-only properties take the
' section and unit system, and ConvertSection rescales the section properties into the chosen
' units.
Namespace AISC_360_22
Partial Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_moment_y As System.Windows.Forms.Button


    ''' <summary>
    ''' Rows start at 1, so row 0 is never written. Columns 1-6 hold the sequence number, the load
    ''' key, the start intensity, the value or end intensity, and distances a and b; column 7 is
    ''' allocated but not filled here.
    ''' </summary>
    Private Sub LoadArrayFromCollection()

        Dim cb As BeamLoad
        Dim i_cnt As Short

        i_cnt = 0
        array_count = 0

        ' ReDim without Preserve discards any earlier table and any earlier SF_tot/BM_tot totals.
        ReDim loadcomb(mcLoadsAnalysis.Count, 7)
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)

        For Each cb In mcLoadsAnalysis

            i_cnt = i_cnt + 1
            array_count = i_cnt

            loadcomb(array_count, 1) = i_cnt

            loadcomb(array_count, 2) = cb.Key

            Select Case cb.Key

                ' For point and moment loads, column 4 carries the single value and b is 0.
                Case 1, 2
                    loadcomb(array_count, 3) = 0
                    loadcomb(array_count, 4) = cb.PointValue
                    loadcomb(array_count, 5) = cb.Dist_a
                    loadcomb(array_count, 6) = 0

                Case 3
                    ' A uniform load is stored with start intensity 0 and its intensity in column
                    ' 4.
                    loadcomb(array_count, 3) = 0
                    loadcomb(array_count, 4) = cb.UDL1
                    loadcomb(array_count, 5) = cb.Dist_a
                    loadcomb(array_count, 6) = cb.Dist_b

                Case 4
                    loadcomb(array_count, 3) = cb.UDL1
                    loadcomb(array_count, 4) = cb.UDL2
                    loadcomb(array_count, 5) = cb.Dist_a
                    loadcomb(array_count, 6) = cb.Dist_b

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Rows are inserted in collection order at positions 0, 1, 2…, so the grid matches mcLoads.
    ''' Columns are description, point value, intensity 1, intensity 2, a and b. Blank strings fill
    ''' the cells a load type does not use.
    ''' </summary>
    Private Sub LoadGridFromCollection()

        Dim cL As BeamLoad
        Dim i As Short

        Try
            grdloading.Rows.Clear()
        Catch ex As Exception
            ' If clearing fails, the grid is left as it was and nothing is redrawn.
            Exit Sub
        End Try

        i = 0

        For Each cL In mcLoads
            Select Case cL.Key
                Case 1, 2  'point or moment
                    grdloading.Rows.Insert(i, cL.Description, cL.PointValue, " ", " ", cL.Dist_a, " ")
                Case 3  'distributed
                    grdloading.Rows.Insert(i, cL.Description, " ", cL.UDL1, " ", cL.Dist_a, cL.Dist_b)
                Case 4  'trapezoidal
                    grdloading.Rows.Insert(i, cL.Description, " ", cL.UDL1, cL.UDL2, cL.Dist_a, cL.Dist_b)
            End Select
            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Each grid row is rebuilt into a temporary collection, and only that copy is validated.
    ''' mcLoads is replaced only when no error was found, so an invalid grid leaves the previous
    ''' loads in place. HaveError is only ever set to True here, so the caller must start it as
    ''' False.
    ''' </summary>
    Private Sub LoadCollectionFromGrid(ByRef HaveError As Boolean)


        Dim cL As BeamLoad
        Dim col As New Collection
        Dim i As Short
        Dim y As Short
        Dim cT As BeamLoad

        DisplayError(lbl_error, "CLEAR")

        For i = 0 To grdloading.RowCount - 1

            cL = New BeamLoad

            ' The index is the row number plus 1. It becomes the collection key and the row number
            ' shown in error messages.
            cL.Index = i + 1

            cL.Description = grdloading.Rows(i).Cells(0).Value.ToString()

            ' A description matching none of the four texts leaves Key unassigned here, and
            ' CheckLoads then validates it as a distributed load.
            Select Case cL.Description
                Case "point"
                    cL.Key = 1
                Case "moment"
                    cL.Key = 2
                Case "UDL"
                    cL.Key = 3
                Case "trapz."
                    cL.Key = 4
            End Select

            y = 1
            ' Val returns 0 for text that does not start with a number, so blank cells read as
            ' zero.
            cL.PointValue = Val(DGV_GetCellContents(grdloading, i, y))

            y = 2
            cL.UDL1 = Val(DGV_GetCellContents(grdloading, i, y))

            y = 3
            cL.UDL2 = Val(DGV_GetCellContents(grdloading, i, y))

            y = 4
            cL.Dist_a = Val(DGV_GetCellContents(grdloading, i, y))

            y = 5
            cL.Dist_b = Val(DGV_GetCellContents(grdloading, i, y))

            col.Add(cL)

        Next

        CheckLoads(col, HaveError)

        If HaveError Then Exit Sub

        mcLoads = New Collection

        For Each cT In col
            cL = cT
            mcLoads.Add(cL, CStr(cL.Index))
        Next

    End Sub


    ''' <summary>
    ''' Every rule is checked without stopping early, so one row can report several errors. Point
    ''' and moment loads need 0 &lt;= a &lt;= span and a non-zero value. All other keys need 0 &lt;=
    ''' a &lt;= b &lt;= span and at least one non-zero intensity. For example, a UDL with a = 3 and
    ''' b = 2 fails "a &gt; b", while a trapezoid from 0 to 5 passes.
    ''' </summary>
    Private Sub CheckLoads(ByVal col As Collection, ByRef HaveError As Boolean)

        Dim cL As BeamLoad

        For Each cL In col
            Select Case cL.Key
                Case 1, 2
                    If cL.Dist_a < 0 Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance a < zero")
                        HaveError = True
                    End If
                    If cL.Dist_a > mSpan Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance a > span")
                        HaveError = True
                    End If
                    If cL.PointValue = 0 Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " load value = zero")
                        HaveError = True
                    End If

                Case Else
                    If cL.Dist_a < 0 Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance a < zero")
                        HaveError = True
                    End If
                    If cL.Dist_a > mSpan Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance a > span")
                        HaveError = True
                    End If
                    If cL.Dist_b < 0 Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance b < zero")
                        HaveError = True
                    End If
                    If cL.Dist_b > mSpan Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance b > span")
                        HaveError = True
                    End If
                    If cL.Dist_a > cL.Dist_b Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " distance a > distance b")
                        HaveError = True
                    End If
                    If cL.UDL1 = 0 And cL.UDL2 = 0 Then
                        DisplayError(lbl_error, "Row " & CStr(cL.Index) & " load value = zero")
                        HaveError = True
                    End If

            End Select
        Next

    End Sub


    ''' <summary>
    ''' Builds one load from the entry boxes using the selected mLoadKey. It appends the load keyed
    ''' by Count + 1, then redraws the grid and recalculates. For a UDL, txt_load_w_1 supplies the
    ''' intensity; for a trapezoid, txt_load_w_0 supplies the start and txt_load_w_1 the end.
    ''' </summary>
    Private Sub Add_LoadComb()

        Dim cL As BeamLoad

        cL = New BeamLoad

        cL.Index = mcLoads.Count + 1
        cL.Key = mLoadKey
        Select Case cL.Key
            Case 1
                cL.Description = "point"
            Case 2
                cL.Description = "moment"
            Case 3
                cL.Description = "UDL"
            Case 4
                cL.Description = "trapz."
        End Select
        Select Case cL.Key
            Case 1, 2
                cL.PointValue = Val(txt_load_w_1.Text)
                cL.Dist_a = Val(txt_dist_l_0.Text)
            Case 3
                cL.UDL1 = Val(txt_load_w_1.Text)
                cL.UDL2 = 0
                cL.Dist_a = Val(txt_dist_l_0.Text)
                cL.Dist_b = Val(txt_dist_l_1.Text)
            Case 4
                cL.UDL1 = Val(txt_load_w_0.Text)
                cL.UDL2 = Val(txt_load_w_1.Text)
                cL.Dist_a = Val(txt_dist_l_0.Text)
                cL.Dist_b = Val(txt_dist_l_1.Text)
        End Select
        mcLoads.Add(cL, CStr(cL.Index))
        LoadGridFromCollection()
        Recalculate_All()

    End Sub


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

    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    ''' <summary>
    ''' The section is copied before conversion, and ConvertSection reads mUnits. Units must
    ''' therefore be set first for the conversion to use the intended system.
    ''' </summary>
    Public WriteOnly Property BeamSection() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value.CopySection()
            lbl_Section.Text = mS.UserDescription
            ConvertSection()
        End Set
    End Property

    ''' <summary>
    ''' Setting this or the Ixx/Iyy properties after BeamSection overwrites the converted values.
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

    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)

            mUnits = Value
            ' Any value other than "US" or "UK" leaves every factor unchanged but still calls
            ' SetScreen.
            Select Case mUnits
                Case "US"
                    mcvL = 1  'length, so always in inches
                    mcvL2 = 1
                    mcvL4 = 1
                    mGravity = 386
                    mcvMass = 386
                    mwSteel = 0.0002835
                Case "UK"
                    mcvL = 0.001 'lengths always in mm
                    ' With mcvL = 0.001, mcvL2 = 1e-6 and mcvL4 = 1e-12.
                    mcvL2 = mcvL ^ 2
                    mcvL4 = mcvL ^ 4
                    mGravity = 9.81  'm/s2
                    mcvMass = 1000
                    mwSteel = 77
            End Select
            SetScreen()
        End Set
    End Property

    Public WriteOnly Property AllowSummaryPrintout() As Boolean
        Set(ByVal Value As Boolean)
            mnuSummaryReport.Visible = Value
        End Set
    End Property


    ''' <summary>
    ''' Area and second moments are rescaled from the section's own units into mUnits. If either
    ''' unit string is unrecognised, mArea, mIxx and mIyy keep their earlier values.
    ''' </summary>
    Private Sub ConvertSection()

        Select Case mUnits

            Case "US"
                Select Case mS.Units
                    Case "inch"

                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy

                    Case "mm"

                        ' 1 in² = 645.16 mm², and 1 in⁴ = 25.4⁴ ≈ 416231.43 mm⁴. For example, 1000
                        ' mm² becomes about 1.55 in².
                        mArea = mS.Area / 645.16  '(2023W1 2021W6)
                        mIxx = mS.Ixx / 416231.4255999999
                        mIyy = mS.Iyy / 416231.4255999999

                    Case "m"
                        ' 1 in² = 0.00064516 m², so its square is 1 in⁴ expressed in m⁴.
                        mArea = mS.Area / 0.00064516  '(2023W1 2021W6)
                        mIxx = mS.Ixx / 0.00064516 ^ 2
                        mIyy = mS.Iyy / 0.00064516 ^ 2

                End Select

            Case "UK"
                Select Case mS.Units
                    Case "inch"

                        mArea = mS.Area * 0.00064516
                        mIxx = mS.Ixx * 0.00064516 ^ 2
                        mIyy = mS.Iyy * 0.00064516 ^ 2

                    Case "mm"
                        ' 1 m² = 1e6 mm² and 1 m⁴ = 1e12 mm⁴. For example, 5e6 mm⁴ becomes 5e-6
                        ' m⁴.
                        mArea = mS.Area / 1000000
                        mIxx = mS.Ixx / 1000000000000.0R
                        mIyy = mS.Iyy / 1000000000000.0R

                    Case "m"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy

                End Select
        End Select

    End Sub


End Class
End Namespace
