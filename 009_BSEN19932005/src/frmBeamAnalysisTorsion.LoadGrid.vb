Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    Private WithEvents m_MruList As cMruList

#Region "Public Property"
    Public WriteOnly Property Span() As Double
        Set(ByVal Value As Double)
            '******Set the model span...
            txt_span.Text = Value
            mSpan = Value
        End Set
    End Property
    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)
            '******Units in UK or US - All calculations performed in mmN'
            mUnits = Value
            Dim oConv As cCodeUnitConvert
            Select Case mUnits
                Case "US"
                    mcvL = 1
                    mcvL2 = 1
                    mcvL4 = 1
                    mGravity = 386
                    mcvMass = 386.0!
                    mwSteel = 0.0002835!
                Case "UK"
                    mcvL = 0.001
                    mcvL2 = mcvL ^ 2
                    mcvL4 = mcvL ^ 4
                    mGravity = 9.81
                    mcvMass = 1000.0!
                    mwSteel = 77
            End Select
            Call SetScreen()
            mUnits = Value

            oConv = New cCodeUnitConvert

            ' This second block runs after the first and overwrites mcvL, mGravity, mcvMass and
            ' mwSteel. The values in effect are the ones set here. mcvL2 and mcvL4 are set only in
            ' the first block.
            Select Case mUnits
                Case "US"
                    mcvL = 12
                    mcvP = 1
                    mcvM = 12
                    mGravity = 386
                    mcvMass = 386.0!
                    mwSteel = 0.0002835!
                Case "UK"
                    mcvL = 1000
                    mcvP = 1000
                    mcvM = 1000 * 1000
                    mGravity = 9.81
                    mcvMass = 1000.0!
                    mwSteel = 77
            End Select

            '****Set the screen display
            Call SetScreen()
        End Set
    End Property
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            ' ConvertSection reads mUnits, so Units must be set before Section. Otherwise the
            ' section is converted with the previous unit system, or not converted at all.
            mS = Value.CopySection

            lbl_section.Text = "Section is  " & mS.UserDescription

            Call ConvertSection()
        End Set
    End Property
    Public WriteOnly Property YoungsModulus() As Double

        Set(ByVal Value As Double)
            mYoungsModulus = Value
        End Set

    End Property
    Public WriteOnly Property CallingForm() As Object
        Set(ByVal Value As Object)

        End Set
    End Property

    Public WriteOnly Property CallingObject() As Object
        Set(ByVal Value As Object)

        End Set
    End Property

    Public WriteOnly Property AllowSummaryPrintout() As Boolean

        Set(ByVal Value As Boolean)

        End Set

    End Property

    Private Sub ConvertSection()

        '21.11.10=========
        '   if us input radio buttons as selected - then convert input/output
        '   values into N and m
        Select Case mUnits
            Case "US"
                '****Area - in^2 & cm^2 to m&m^2
                Select Case mS.Units
                    Case "inch"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                    Case "mm"
                        ' Converts mm to inch. For example, 645.16 mm^2 / 25.4^2 = 1 in^2. Inertia
                        ' uses the fourth power.
                        mArea = mS.Area / (25.4) ^ 2
                        mIxx = mS.Ixx / (25.4) ^ 4
                        mIyy = mS.Iyy / (25.4) ^ 4
                    Case "m"
                        mArea = mS.Area / (0.0254) ^ 2
                        mIxx = mS.Ixx / (0.0254) ^ 4
                        mIyy = mS.Iyy / (0.0254) ^ 4
                End Select
            Case "UK"
                Select Case mS.Units
                    Case "inch"
                        mArea = mS.Area * (0.0254) ^ 2
                        mIxx = mS.Ixx * (0.0254) ^ 4
                        mIyy = mS.Iyy * (0.0254) ^ 4
                    Case "mm"
                        ' Converts mm to m. For example, 1.0E+8 mm^4 / 1000^4 = 1.0E-4 m^4. If
                        ' mUnits or mS.Units is not matched, mArea, mIxx and mIyy keep their
                        ' previous values.
                        mArea = mS.Area / (1000) ^ 2
                        mIxx = mS.Ixx / (1000) ^ 4
                        mIyy = mS.Iyy / (1000) ^ 4
                    Case "m"
                        mArea = mS.Area
                        mIxx = mS.Ixx
                        mIyy = mS.Iyy
                End Select
        End Select

    End Sub
#End Region

#Region "Beam Loading"

#Region "Grid - add and delete rows and cell clicks"
    Private Sub LoadArrayFromCollection()
        Dim aLoad As BeamLoad
        Dim LoadCount As Short
        LoadCount = 0
        array_count = 0

        '****Redimension the arrays
        ReDim loadcomb(mcLoadsAnalysis.Count, 7)
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)

        For Each aLoad In mcLoadsAnalysis
            LoadCount = LoadCount + 1
            array_count = LoadCount

            '*****Load the load values for analysis conditions into arrays
            loadcomb(array_count, 1) = LoadCount
            loadcomb(array_count, 2) = aLoad.Key

            ' Column layout: 1 sequence number, 2 load type key, 3 start intensity (trapezoidal
            ' only, otherwise 0), 4 point value or intensity, 5 distance a, 6 distance b.
            Select Case aLoad.Key
                Case 1, 2 '*****Case is a point load or a moment
                    loadcomb(array_count, 3) = 0.0#       'point
                    loadcomb(array_count, 4) = aLoad.PointValue       'point
                    loadcomb(array_count, 5) = aLoad.Dist_a       'point
                    loadcomb(array_count, 6) = 0.0#       'point

                Case 3 '*****Case is UDL
                    loadcomb(array_count, 3) = 0.0#       'UDL PLUS MINUS
                    loadcomb(array_count, 4) = aLoad.UDL1 'UDL
                    loadcomb(array_count, 5) = aLoad.Dist_a ' Start distance from left
                    loadcomb(array_count, 6) = aLoad.Dist_b

                Case 4 '*****Case is trapezoidal
                    loadcomb(array_count, 3) = aLoad.UDL1
                    loadcomb(array_count, 4) = aLoad.UDL2
                    loadcomb(array_count, 5) = aLoad.Dist_a
                    loadcomb(array_count, 6) = aLoad.Dist_b
            End Select
        Next aLoad
    End Sub
    Private Sub LoadGridFromCollection()
        '*******Purpose*******
        'Loads the load data into the grid from the collections

        '----Input Parameters
        'mcLoads (Collection)

        Dim i As Short
        Dim aLoad As BeamLoad

        '******Check the grid for loads - remove all and reload from collection
        Try
            ' If the grid cannot be cleared, the old rows are left as they are and nothing is
            ' reloaded.
            grdloading.Rows.Clear()
        Catch ex As Exception
            Exit Sub
        End Try

        i = 0

        For Each aLoad In mcLoads
            Select Case aLoad.Key
                Case 1, 2 '******Point Load or moment
                    ' The cell order matches the indices 1 to 5 read back in
                    ' LoadCollectionFromGrid. The unused cells get " ", and Val reads that back as
                    ' 0.
                    grdloading.Rows.Insert(i, aLoad.Description, aLoad.PointValue, " ", " ", aLoad.Dist_a, " ")
                Case 3 '******UDL
                    grdloading.Rows.Insert(i, aLoad.Description, " ", aLoad.UDL1, " ", aLoad.Dist_a, aLoad.Dist_b)
                Case 4 '******trapz
                    grdloading.Rows.Insert(i, aLoad.Description, " ", aLoad.UDL1, aLoad.UDL2, aLoad.Dist_a, aLoad.Dist_b)

            End Select


            i = i + 1
        Next

    End Sub
    Private Sub LoadCollectionFromGrid(ByRef HaveError As Boolean)
        '*******Purpose*******
        'Initialise and add the loads to the load collection

        Dim oLoad As BeamLoad
        Dim LoadId As Short

        Dim tmpcollection As Collection
        tmpcollection = New Collection

        DisplayError(lbl_error, "CLEAR")

        '******Intialse temp collection of loads - add from grid and error check before
        '******adding to global collection object

        With grdloading
            For LoadId = 0 To .RowCount - 1
                oLoad = New BeamLoad
                oLoad.Index = LoadId + 1
                oLoad.Description = .Rows(LoadId).Cells(0).Value.ToString

                ' These strings must match exactly the descriptions written in add_loadcomb. Any
                ' other text leaves Key at its default, and CheckLoads then checks the row under
                ' Case Else.
                Select Case oLoad.Description
                    Case "point" : oLoad.Key = 1
                    Case "moment" : oLoad.Key = 2
                    Case "UDL" : oLoad.Key = 3
                    Case "trapz." : oLoad.Key = 4
                End Select

                ' Val reads the leading number and ignores the rest, so "12kN" gives 12 and text
                ' with no leading number gives 0.
                oLoad.PointValue = Val(DGV_GetCellContents(grdloading, LoadId, 1))
                oLoad.UDL1 = Val(DGV_GetCellContents(grdloading, LoadId, 2))
                oLoad.UDL2 = Val(DGV_GetCellContents(grdloading, LoadId, 3))
                oLoad.Dist_a = Val(DGV_GetCellContents(grdloading, LoadId, 4))
                oLoad.Dist_b = Val(DGV_GetCellContents(grdloading, LoadId, 5))
                tmpcollection.Add(oLoad)
            Next LoadId
        End With

        ' HaveError is only ever set to True, never back to False. The caller must pass it in as
        ' False.
        Call CheckLoads(tmpcollection, HaveError)

        If Not HaveError Then

            ' The loads are replaced only when every row passes. On any error, the previous loads
            ' stay in place.
            mcLoads = New Collection
            For Each oLoad In tmpcollection
                ' Index runs from 1 to RowCount, so the collection keys are unique.
                mcLoads.Add(oLoad, oLoad.Index)
            Next oLoad
        End If


    End Sub
    Private Sub CheckLoads(ByVal col As Collection, ByRef HaveError As Boolean)
        Dim oLoad As BeamLoad


        '******Check what load cases have been added and insert the required
        '******load factors
        For Each oLoad In col
            Select Case oLoad.Key
                Case 1, 2
                    If oLoad.Dist_a < 0 Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance a < zero")
                        HaveError = True
                    End If
                    ' mSpan comes from the Span property, so Span must be set before the loads are
                    ' checked.
                    If oLoad.Dist_a > mSpan Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance a > span")
                        HaveError = True
                    End If
                    If oLoad.PointValue = 0 Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " load value = zero")
                        HaveError = True
                    End If

                ' Covers the UDL and trapezoidal loads, and also any row whose key was not set.
                Case Else
                    If oLoad.Dist_a < 0 Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance a < zero")
                        HaveError = True
                    End If
                    If oLoad.Dist_a > mSpan Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance a > span")
                        HaveError = True
                    End If
                    If oLoad.Dist_b < 0 Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance b < zero")
                        HaveError = True
                    End If
                    If oLoad.Dist_b > mSpan Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance b > span")
                        HaveError = True
                    End If
                    ' Dist_a equal to Dist_b passes these checks.
                    If oLoad.Dist_a > oLoad.Dist_b Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " distance a > distance b")
                        HaveError = True
                    End If

                    '*******Check the values in the cells - ok
                    If oLoad.UDL1 = 0 And oLoad.UDL2 = 0 Then
                        Call DisplayError(lbl_error, "Row " & oLoad.Index & " load value = zero")
                        HaveError = True
                    End If
            End Select
        Next

    End Sub
#End Region

    Private Sub add_loadcomb()

        '********Purpose********
        'Add a load case description, type, start and end size and start/end location

        Dim newload As BeamLoad

        newload = New BeamLoad
        ' Count + 1 is used as the collection key, and Add throws on a key that already exists. It
        ' stays unique only while the indices run from 1 to Count.
        newload.Index = mcLoads.Count + 1
        newload.Key = mLoadKey

        Select Case newload.Key
            Case 1
                newload.Description = "point"
            Case 2
                newload.Description = "moment"
            Case 3
                newload.Description = "UDL"
            Case 4
                newload.Description = "trapz."
        End Select

        Select Case newload.Key
            Case 1, 2
                newload.PointValue = Val(txt_load_w_1.Text)
                newload.Dist_a = Val(txt_dist_l_0.Text)

            Case 3
                newload.UDL1 = Val(txt_load_w_1.Text)
                newload.UDL2 = 0
                newload.Dist_a = Val(txt_dist_l_0.Text)
                newload.Dist_b = Val(txt_dist_l_1.Text)

            Case 4
                newload.UDL1 = Val(txt_load_w_1.Text)
                ' For trapezoidal loads, UDL2 comes from txt_load_w_0 and UDL1 comes from
                ' txt_load_w_1.
                newload.UDL2 = Val(txt_load_w_0.Text)
                newload.Dist_a = Val(txt_dist_l_0.Text)
                newload.Dist_b = Val(txt_dist_l_1.Text)

        End Select

        mcLoads.Add(newload, newload.Index)

        ' The grid is rebuilt from mcLoads, and then the analysis is rerun with the new load.
        LoadGridFromCollection()

        Call Recalculate_All()

    End Sub
#End Region

    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double) 'start of Sub calcmom

        '****Purpose****
        'Add the moment to the array - converted to nearest corner

        '***Parameters***
        'Mom  - Moment value
        'A - Location 

        '***************
        Dim nearpt As Short
        Dim k As Short

        ' A zero moment adds no entry and does not advance mNode_loadcount.
        If Mom = 0 Then Exit Sub

        For k = 1 To i_points - 1

            'search for the nearest point on the left hand side
            '   this is where the load will be decreased to.

            If A = 0.0# Then 'load and node coincide - no need to use sub division
                mNode_loadcount = mNode_loadcount + 1
                ' NLD columns: 1 node, 2 load case (3 = moment), 3 moment value.
                NLD(mNode_loadcount, 1) = 1 'nodal point
                NLD(mNode_loadcount, 2) = 3 ' node load case
                NLD(mNode_loadcount, 3) = Mom ' moment value
                Exit For 'don't need to continue
            ElseIf A > ND(k, 1) And A <= ND(k + 1, 1) Then
                mNode_loadcount = mNode_loadcount + 1

                '******Find nearest node
                If A - ND(k, 1) <= ND(k + 1, 1) - A Then
                    nearpt = k
                Else
                    nearpt = k + 1
                End If

                NLD(mNode_loadcount, 1) = nearpt ' the load is assigned to the nearest node
                NLD(mNode_loadcount, 2) = 3 ' node load case
                NLD(mNode_loadcount, 3) = Mom ' moment value

            End If

        Next

    End Sub 'end of Sub calcmom
    Private Sub calc_point(ByVal p As Double, ByVal A As Double) 'start of Sub calcpoint

        '****Purpose****
        'calculates the number of nodal loads on each node

        '***Parameters***
        'P  - Point Load value
        'A - Location 

        '************* Note point loads are to be Positive DOWN

        '***************
        Dim dist_l1, dist_l0 As Double
        Dim k As Short
        Dim span1 As Double
        Dim dist As Double

        ' A zero load adds no entry and does not advance the load count.
        If p = 0 Then Exit Sub
        'theload is applied at the node
        If A = 0.0# Then
            mLoadcount = mLoadcount + 1
            ' MLD columns: 1 left node, 2 right node, 3 load case (2 = point), 4 value, 6 distance
            ' from the left node. Column 5 is not set here.
            MLD(mLoadcount, 1) = 1 ' at node 1
            MLD(mLoadcount, 2) = 2 ' and node 2
            MLD(mLoadcount, 3) = 2 ' point load case
            MLD(mLoadcount, 4) = p ' P is positive going down

            MLD(mLoadcount, 6) = A ' dist from the lhs node of the span

            dist_l0 = A - span1 ' distance from node i to A
            dist_l1 = dist - dist_l0 ' distance from A to node i+1

            nodal_load(1) = nodal_load(1) + p
        Else
            For k = 1 To i_points - 1

                'search for the nearest point on the left hand side
                '   this is where the load will be decreased to.

                dist = ND(k + 1, 1) - ND(k, 1)
                span1 = ND(k, 1)
                ' The span test excludes its left end and includes its right end, so a load
                ' sitting exactly on an inner node goes to the span ending there. A non-zero A
                ' outside every span records no load.
                If A > ND(k, 1) And A <= ND(k + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = k ' at node i 
                    MLD(mLoadcount, 2) = k + 1 ' and node i + 1
                    MLD(mLoadcount, 3) = 2 ' point load case
                    MLD(mLoadcount, 4) = p ' P is positive going down

                    MLD(mLoadcount, 6) = A - span1 ' dist from the lhs node of the span

                    dist_l0 = A - span1 ' distance from node i to A
                    dist_l1 = dist - dist_l0 ' distance from A to node i+1

                    '*****Add forces to Arrays**** - to either the left or right nodes of the considered span
                    nodal_load(k) = nodal_load(k) + p * dist_l1 / dist
                    nodal_load(k + 1) = nodal_load(k + 1) + p * dist_l0 / dist

                End If

            Next k
        End If

    End Sub 'end of Sub calcpoint
End Class
