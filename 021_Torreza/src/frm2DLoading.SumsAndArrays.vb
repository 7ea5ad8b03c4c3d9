Imports System.Math

Partial Class frm2DLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The resultant of each wave load is the mean of val1 and val2 times the loaded length L - Ls.
    ''' For val1 = 2, val2 = 4, L = 10 and Ls = 2 that gives 0.5 * 6 * 8 = 24.
    ''' </summary>
    Private Sub SumTorreZas()
        ' gcolTorreZas is a derivative of the member loads collection.
        ' It holds only wave member loads on all the members.
        'Find the summation of the member end forces due to wave loading
        mSumWaveFX = 0
        mSumWaveFY = 0
        Dim ThisMemberLoad As New CMemberLoad
        Dim ThisTheta As Double
        Dim ThisForce As Double
        For Each ThisMemberLoad In gcolTorreZas
            ThisTheta = gcolMembers(ThisMemberLoad.Memberi).theta     '10wave
            ' Select Case takes the first match, so an angle of exactly PI uses the first branch.
            ' The second branch only sees angles above PI up to 2*PI. A negative angle, or one
            ' above 2*PI, gives the message and adds nothing.
            Select Case ThisTheta
                ' The force sign is flipped for angles up to PI, so both halves of the circle add
                ' to the sums in the same global sense.
                Case 0 To PI
                    ThisForce = -0.5 * (ThisMemberLoad.val1 + ThisMemberLoad.val2) * (ThisMemberLoad.L - ThisMemberLoad.Ls)
                    mSumWaveFX = mSumWaveFX + ThisForce * Sin(gcolMembers(ThisMemberLoad.Memberi).theta)            'sum component in x direction
                    mSumWaveFY = mSumWaveFY - ThisForce * Cos(gcolMembers(ThisMemberLoad.Memberi).theta)            'sum component in y direction
                Case 3 To PI * 2
                    ThisForce = 0.5 * (ThisMemberLoad.val1 + ThisMemberLoad.val2) * (ThisMemberLoad.L - ThisMemberLoad.Ls)
                    mSumWaveFX = mSumWaveFX + ThisForce * Sin(gcolMembers(ThisMemberLoad.Memberi).theta)            'sum component in x direction
                    mSumWaveFY = mSumWaveFY - ThisForce * Cos(gcolMembers(ThisMemberLoad.Memberi).theta)            'sum component in y direction
                Case Else
                    MsgBox("Sub SumTorreZas, fall through in case Theta")
            End Select

        Next 'ThisMemberLoad

    End Sub
    ''' <summary>
    ''' Only directions 1, 2 and 3 are summed. Any other direction code is silently ignored.
    ''' </summary>
    Private Sub SumNodeLoads()
        'sum the node loads
        mSumNodeFX = 0
        mSumNodeFY = 0
        mSumNodeMZ = 0
        Dim ThisNodeLoad As New cNodeLoad
        For Each ThisNodeLoad In gcolNodeLoads
            Select Case ThisNodeLoad.Direction
                Case Is = 1  ' node load in x dirn
                    mSumNodeFX = mSumNodeFX + ThisNodeLoad.Load
                Case Is = 2  'nodeload in y dirn
                    mSumNodeFY = mSumNodeFY + ThisNodeLoad.Load
                Case Is = 3 'nodeload in moment direction
                    mSumNodeMZ = mSumNodeMZ + ThisNodeLoad.Load
            End Select

        Next

    End Sub

    ''' <summary>
    ''' All tables are 1-based: row and column 0 are allocated but never filled. When a count is
    ''' zero, the NLD, MLD and SP arrays are not reallocated and keep their earlier contents.
    ''' </summary>
    Sub WriteArrays(ByRef loading_err As Boolean)

        NN = gcolNodes.Count
        NM = gcolMembers.Count
        NR = gcolSupports.Count
        Ns = gcolSprings.Count
        'reset the node load counter
        gMax_NLD = gcolNodeLoads.Count
        NL = gMax_NLD
        ML = gcolMemberLoads.Count

        Dim CurrentMemberLoad As Collection
        Dim ThisMemberLoad As Object
        Dim L_NLD(,) As Double
        Dim i As Short 'index
        Dim C As Short 'varaiable

        If NL = 0 Then
            'do nothing
        Else
            NLD = New Double(NL, 3) {} ' nodal load data
            L_NLD = New Double(NL, 3) {} ' temp holder
        End If

        If ML = 0 Then
            'do not redim this array
        Else
            MLD = New Double(ML, 14) {}
        End If

        If Ns = 0 Then
            'do nothing
        Else
            SP = New Double(Ns, 3) {}  ' spring data array  ' do this here because gcolsprings.count = 0 if no spring in the collection
        End If

        ND = New Double(NN, 2) {}  ' node data array , col1 = x, col2 = y
        MB = New Double(NM, 8) {}  ' member data array
        Rs = New Double(NR, 8) {}  ' support array
        ' Three entries per node, matching the x, y and moment directions 1 to 3.
        FR = New Double(3 * NN) {}  ' global force vector
        EST = New Double(6, 6) {}  ' member element stiffness matrix
        EFR = New Double(6) {}  ' element force vector ref
        TP = New Double(12) {}  ' used in coordinate transformation

        'temp arrays
        Dim EM(NR, 4) As Double
        Dim EM_Int(NM, 6) As Double
        Dim EM_Trn(NM, 2) As Double
        Dim Temp2(NM, 2) As Double
        Dim FNd(NM, 2) As Double
        Dim Xcoords(NN) As Double
        Dim Ycoords(NN) As Double
        Dim Radius(NN) As Double


        '***********NODE***********DATA*************************
        For i = 1 To gcolNodes.Count  'col1 = x coord, col2 = y coord
            ND(i, 1) = gcolNodes(i).X
            ND(i, 2) = gcolNodes(i).Y
        Next

        '**************MEMBER****DATA*******************
        For i = 1 To gcolMembers.Count 'col1 = start Ni, col2 = end Ni, col3 = Area, col4 = Ibend, col5 = ending code
            MB(i, 1) = gcolMembers(i).startNi
            MB(i, 2) = gcolMembers(i).endNi
            MB(i, 3) = gcolMembers(i).Area
            MB(i, 4) = gcolMembers(i).Ibend

            ' Ending code: 1 = both ends released, 2 = start only, 3 = end only, 4 = neither. Any
            ' other release value leaves the code at 0.
            If gcolMembers(i).startRelease = 1 And gcolMembers(i).endRelease = 1 Then
                MB(i, 5) = 1

            ElseIf gcolMembers(i).startRelease = 1 And gcolMembers(i).endRelease = 0 Then
                MB(i, 5) = 2

            ElseIf gcolMembers(i).startRelease = 0 And gcolMembers(i).endRelease = 1 Then
                MB(i, 5) = 3

            ElseIf gcolMembers(i).startRelease = 0 And gcolMembers(i).endRelease = 0 Then
                MB(i, 5) = 4

            Else
                MsgBox("fall through,write_arrays,members")

            End If
        Next

        '******************SUPPORT*****DATA******************
        If NR = 0 Then
            'member has no supports, dont do anything
        Else
            For i = 1 To NR 'col1 = node reference, col2 = assigned restraint code
                Rs(i, 1) = gcolSupports(i).Nodei
                Rs(i, 2) = gcolSupports(i).Restraint
            Next
        End If

        '**************SPRING****DATA****************
        If Ns = 0 Then
            'no springs to deal with
        Else
            For i = 1 To Ns ' col1 = node reference, col2 = direction, col3 = spring constant
                SP(i, 1) = gcolSprings(i).Nodei
                ' Spring restraint codes 201 to 203 become directions 1 to 3. For example, 202
                ' becomes 2.
                SP(i, 2) = gcolSprings(i).Restraint - 200 ' (for restraint code 201 - 203with translational support then )
                SP(i, 3) = gcolSprings(i).KS
            Next
        End If

        '****************NODELOAD*ARRAY**********************
        For i = 1 To gcolNodeLoads.Count ' col1 = node reference, col2 = direction (restraint code), col3 = load
            NLD(i, 1) = gcolNodeLoads(i).Nodei
            NLD(i, 2) = gcolNodeLoads(i).Direction
            NLD(i, 3) = gcolNodeLoads(i).Load
        Next

        '***********MEMBER LOAD DATA******************

        CurrentMemberLoad = gcolMemberLoads

        Dim mode As Short = 0   ' start in loading mode
        For i = 1 To CurrentMemberLoad.Count

            ThisMemberLoad = CurrentMemberLoad(i)

            ' set the coordinate system and the axis from the load direction
            Select Case ThisMemberLoad.Direction
                Case Is = 1   ' member load in global X direction
                    ThisMemberLoad.G_L = "G"
                    ThisMemberLoad.X_Y = "X"
                Case Is = 2   ' member load in global Y direction
                    ThisMemberLoad.G_L = "G"
                    ThisMemberLoad.X_Y = "Y"
                Case Is = 3   ' member load in local X direction
                    ThisMemberLoad.G_L = "L"
                    ThisMemberLoad.X_Y = "X"
                Case Is = 4    ' member load in local Y direction
                    ThisMemberLoad.G_L = "L"
                    ThisMemberLoad.X_Y = "Y"
                Case Is = 5    ' Mbar applied as a noddal load
                    ThisMemberLoad.G_L = "M"
                    ThisMemberLoad.X_Y = "Z"
            End Select

            MLD(i, 1) = ThisMemberLoad.startNi 'col 1 = start node
            MLD(i, 2) = ThisMemberLoad.endNi              'col 2 = end node
            Dim Loadtype = ThisMemberLoad.Description

            ' P and M loads are stored as type 2, using val1 and Ls only. U and T loads are stored
            ' as type 1, using val1, val2, Ls and L - Ls. Any other description leaves columns 3
            ' to 14 at zero.
            If Loadtype = "P" OrElse Loadtype = "M" Then
                MLD(i, 3) = 2                             'col3 
                MLD(i, 4) = ThisMemberLoad.val1      ' col4 = val1 
                MLD(i, 6) = ThisMemberLoad.Ls                 'col6 = Ls

                ' Add Direction of Load col 14
                MLD(i, 14) = ThisMemberLoad.Direction

            ElseIf Loadtype = "U" OrElse Loadtype = "T" Then
                MLD(i, 3) = 1                             'col3 
                MLD(i, 4) = ThisMemberLoad.val1      'col4 = val1
                MLD(i, 5) = ThisMemberLoad.val2      'col 5 = val2

                MLD(i, 6) = ThisMemberLoad.Ls      'col 6 = Ls
                ' VB names are not case sensitive, so .l is the same member as .L.
                MLD(i, 7) = ThisMemberLoad.l - ThisMemberLoad.Ls 'col 7 = L-Ls
                ' Add Direction of Load col 14
                MLD(i, 14) = ThisMemberLoad.Direction

            End If
            ThisMemberLoad = Nothing
        Next

    End Sub
    'doesnt display member load data too messy. USe Format Function
    Private Sub DisplayWaveData()

        Dim ThisNode As cNode
        Dim i As Short

        ' add wave data 
        grdTorreZaData.Rows.Clear()

        For i = 1 To gcolNodes.Count
            ThisNode = gcolNodes(i)
            ' Positions are shown relative to the seabed (vertical) and the wave crest
            ' (horizontal).
            grdTorreZaData.Rows.Insert(i - 1, ThisNode.ID, Format(ThisNode.Y - gWaveData.SeaBedYcoord, "0.000"),
                                        Format(ThisNode.X - gWaveData.CrestXcoord, "0.000"),
                                        Format(ThisNode.Uvel, "0.00"),
                                        Format(ThisNode.Vvel, "0.00"),
                                        Format(ThisNode.Udot, "0.00"),
                                        Format(ThisNode.Vdot, "0.00")
                                        )
        Next i

        ' insert additional rows to descibe the wave
        grdTorreZaData.Rows.Insert(i - 1, "Crest", Format(gWaveData.CrestHeight, "0.00"),
                                        " ",
                                        Format(gWaveData.UvelCrest, "0.00"),
                                        Format(gWaveData.VvelCrest, "0.00"),
                                        Format(gWaveData.UdotCrest, "0.00"),
                                        Format(gWaveData.VdotCrest, "0.00")
                                        )

        ' In the format string, "m" is a literal unit suffix, not a digit placeholder.
        grdTorreZaData.Rows.Insert(i, " ", "wave length = ",
                                    Format(gWaveData.WaveLength, "0.0m")
                                    )
    End Sub

    ''' <summary>
    ''' Angle of the member from its start node to its end node, measured anticlockwise from global
    ''' +X, in the range 0 to 2*PI. Because dx and dy are taken as start minus end, a negative dx
    ''' means the end node lies to the right.
    ''' </summary>
    Private Sub GetMemberTheta(ByRef i As Short, ByRef memb_theta As Double)
        'gets the members angle taken from x global direction as the datum.
        'Get dx and dy
        Dim dx As Double = gcolMembers(i).startNX - gcolMembers(i).endNX
        Dim dy As Double = gcolMembers(i).startNY - gcolMembers(i).endNY

        ' A zero-length member (dx = dy = 0) lands in this branch and gets 3*PI/2.
        If dx = 0 Then
            If dy < 0 Then
                memb_theta = PI / 2
            Else   ' include even when dy = 0
                memb_theta = 3 * PI / 2           ' = 4.71
            End If

        ElseIf dy = 0 Then
            If dx < 0 Then
                memb_theta = 0
            Else
                memb_theta = PI     ' = 6.28/2 = 3.14
            End If
        ElseIf dx < 0 And dy < 0 Then
            ' dx and dy are both negative here, so Atan gets a positive ratio and the angle is in
            ' the first quadrant. For start (0,0) and end (3,4), Atan(4/3) = 0.927.
            memb_theta = System.Math.Atan(dy / dx)
        ElseIf dx > 0 And dy < 0 Then
            memb_theta = PI + System.Math.Atan(dy / dx)          ' = 3.14 + ATAN(dy/dx)
        ElseIf dx > 0 And dy > 0 Then
            memb_theta = PI + System.Math.Atan(dy / dx)          ' = 3.14 + ATAN(dy/dx)
        Else
            ' Only dx < 0 with dy > 0 reaches this branch, so Atan is negative and the result lies
            ' between 3*PI/2 and 2*PI.
            memb_theta = (PI * 2) + System.Math.Atan(dy / dx)    ' = 6.28 + ATAN(dy/dx)
        End If

    End Sub
    ''' <summary>
    ''' HaveError is ByRef and is only ever set to True here. If the caller passes True in, the
    ''' collection is not rebuilt.
    ''' </summary>
    Private Sub ReadCurrentGrid(ByRef HaveError As Boolean)
        ' readCurrentGridtoarray and do some basic error checks
        ' reading from the grid, only read each cell once

        Dim i As Short, j As Short
        Dim msg As String
        Dim tmp As String

        Dim ThisCurrentDataSet As cCurrentData

        ' clear the error msg
        DisplayError(lblErrorCurrent, "CLEAR")

        ' exit if gridCurrent is empty.
        If grdCurrent.RowCount = 1 Then
            HaveError = True
            DisplayError(lblErrorCurrent, "No current data entered")

        Else
            ' loop through the table looking for problems
            For i = 0 To grdCurrent.RowCount - 2
                j = 0 ' this check is performerd for the rows which have no data after column zero
                ' which would contain the row number.
                tmp = DGV_GetCellContents(grdCurrent, i, j)
                If Len(tmp) = 0 Then
                    msg = "Row " & i + 1 & ". No depth ratio."
                    DisplayError(lblErrorCurrent, msg)
                    HaveError = True
                End If
                j = 1
                tmp = DGV_GetCellContents(grdCurrent, i, j)
                If Len(tmp) = 0 Then
                    msg = "Row " & i + 1 & ". No current velocity."
                    DisplayError(lblErrorCurrent, msg)

                    HaveError = True
                End If

            Next
        End If

        If Not HaveError Then
            ' readCurrentGridtoarray
            ' populate collection of current Data
            gcolCurrentDataSets = New Collection
            For i = 0 To grdCurrent.RowCount - 2
                ThisCurrentDataSet = New cCurrentData

                ThisCurrentDataSet.Level = Val(DGV_GetCellContents(grdCurrent, i, 0))
                ThisCurrentDataSet.Velocity = Val(DGV_GetCellContents(grdCurrent, i, 1))
                gcolCurrentDataSets.Add(ThisCurrentDataSet)
            Next
        End If

    End Sub
End Class
