Option Strict Off
Option Explicit On
Imports System.io
Imports System.math
Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form
#Region "variables"
    'these variables are common to all rings in the batch and so where defined at form-level (as oppossed to ring-level)


#End Region
#Region "Writing to File"
    ''' <summary>
    ''' Writes one load combination to an already open stream. Reactions and radial deflection are
    ''' written only in 2D analysis, but stress results are always written.
    ''' </summary>
    Public Sub PrintOutputToFileStream(ByVal loadcomb As cLoadCombination, ByVal sw As StreamWriter)

        Dim line_str As String = ""
        sw.WriteLine("Ring used = " & loadcomb.Ring.Title)

        line_str = " Wo= " _
                    & loadcomb.Ring.OuterFlangeWidth.ToString("0.0") & "    To=" & loadcomb.Ring.OuterFlangeThickness.ToString("0.0") _
                    & "     Hweb= " & loadcomb.Ring.WebHeight.ToString("0.0") & "   Tweb=" & loadcomb.Ring.WebThickness.ToString("0.0") _
                   & "     Wi= " & loadcomb.Ring.InnerFlangeWidth.ToString("0.0") & "    Ti=" & loadcomb.Ring.InnerFlangeThickness.ToString("0.0")
        sw.WriteLine(line_str)

        sw.WriteLine(" Allowable stress = " & mFallow.ToString("0.0"))
        ' first print loadcases
        sw.WriteLine(loadcomb.Title)
        For Each ldc As cLoadCase In loadcomb.LoadCaseCollection
            sw.WriteLine(ldc.LoadCase.ToString("0") _
                         & "  W = " & ldc.Load_W.ToString("0.0") _
                         & "    " & mchrTheta & " = " & ldc.Theta.ToString("0.0") _
                         & "    " & mchrPhi & " = " & ldc.Phi.ToString("0.0") _
                         & "    phase = " & ldc.Phase.ToString("0.0"))
        Next ldc
        ' write restraint reactions
        If mIs2Danalysis Then
            sw.WriteLine("Reactions")
            sw.WriteLine("theta" & vbTab & "Fx" & vbTab & "Fy" & vbTab & "Mz")
            For Each rstrnt As cRestraint In mcRestraints
                sw.WriteLine(rstrnt.Theta.ToString("0.0") _
                                & vbTab & rstrnt.Reaction_FX.ToString("0.00") _
                                & vbTab & rstrnt.Reaction_FY.ToString("0.00") _
                                & vbTab & rstrnt.Reaction_MZ.ToString("0.00"))
            Next rstrnt

            ' The deflection ratio divides by the outside diameter, so mRingOD must be non-zero by
            ' the time this runs.
            sw.WriteLine("Max radial disp. (" & mchrDelta & ") mm   = " & loadcomb.MaxDelta.ToString("0.000") _
                         & vbTab & "    " & mchrDelta & "/Ring OD = " _
                         & (loadcomb.MaxDelta / mRingOD).ToString("0.0000"))
        Else
        End If
        sw.WriteLine("Maximum stress in ring,  fa+fb = fmax:")
        sw.WriteLine("Outer face = " & loadcomb.Max_fa_fb_outer.ToString("0.000") & vbTab & "   Inner face = " & loadcomb.Max_fa_fb_inner.ToString("0.000") & vbTab & "   fmax/Fallow = " & loadcomb.UF_fa_fb_stress.ToString("0.000"))
        sw.WriteLine("Max shear fv = " & loadcomb.Max_fv.ToString("0.000") & vbTab & "   fv/(0.6*Fallow)  = " & loadcomb.UF_shear_stress.ToString("0.000"))
        sw.WriteLine("*")

    End Sub

    ''' <summary>
    ''' Writes to the file number in mFreeFileOutput, which must already be open for output. TAB(n)
    ''' moves to fixed print columns.
    ''' </summary>
    Sub PrintOutputToFileText(ByVal loadcomb As cLoadCombination)
        ' If ext is txt, the FreeFile operator is being used for the output file
        ' and Printline is used for output
        Dim loadcase As cLoadCase
        Dim rstrnt As cRestraint
        Dim line_str As String = ""
        Dim TAB1 As Short = 15
        Dim tab2 As Short = 30
        Dim tab3 As Short = 45
        Dim tab4 As Short = 60
        Dim TAB5 As Short = 75
        Dim TAB6 As Short = 60
        ' Column positions are counted in characters, so long values can push later fields out of
        ' line.
        Dim j As Short = mFreeFileOutput
        PrintLine(j, "Ring used = " & loadcomb.Ring.Title)
        line_str = " Wo= " _
                    & loadcomb.Ring.OuterFlangeWidth & "    To=" & loadcomb.Ring.OuterFlangeThickness _
                    & "     Hweb= " & loadcomb.Ring.WebHeight & "   Tweb=" & loadcomb.Ring.WebThickness _
                   & "     Wi= " & loadcomb.Ring.InnerFlangeWidth & "    Ti=" & loadcomb.Ring.InnerFlangeThickness
        PrintLine(j, line_str)

        PrintLine(j, " Allowable stress = " & mFallow)
        ' first print loadcases
        PrintLine(j, loadcomb.Title)
        For Each loadcase In loadcomb.LoadCaseCollection
            PrintLine(j, loadcase.LoadCase _
                        & "  W= " & loadcase.Load_W _
                        & "    " & mchrTheta & "= " & loadcase.Theta _
                        & "    " & mchrPhi & "= " & loadcase.Phi _
                        & "    phase= " & loadcase.Phase)
        Next loadcase
        ' write restraint reactions
        If mIs2Danalysis Then
            PrintLine(j, "Reactions")
            PrintLine(j, "theta", TAB(TAB1), "Fx", TAB(tab2), "Fy", TAB(tab3), "Mz")
            For Each rstrnt In mcRestraints
                PrintLine(j, rstrnt.Theta, TAB(TAB1), rstrnt.Reaction_FX.ToString("0.00"), TAB(tab2), rstrnt.Reaction_FY.ToString("0.00"), TAB(tab3), rstrnt.Reaction_MZ.ToString("0.00"))
            Next rstrnt
            PrintLine(j, "Max radial disp. (d)    = ", TAB(tab2), loadcomb.MaxDelta.ToString("0.000"), TAB(tab3), "d/ Ring OD = ", TAB(tab4), (loadcomb.MaxDelta / mRingOD).ToString("0.000"))
            PrintLine(j, "Max fa+fb.   Outer face = ", TAB(tab2), loadcomb.Max_fa_fb_outer.ToString("0.000"), TAB(tab3), "Inner face = ", TAB(tab4), loadcomb.Max_fa_fb_inner.ToString("0.000"))
            PrintLine(j, "Max shear               = ", TAB(tab2), loadcomb.Max_fv.ToString("0.00"), TAB(tab3), "Max fa+fb  = ", TAB(tab4), loadcomb.Max_fa_fb_stress.ToString("0.000"), TAB(TAB5), "fmax/Fallow = " & loadcomb.UF_fa_fb_stress.ToString("0.000"))
            PrintLine(j, "*")

        Else
            PrintLine(j, "Max fa+fb   Outer face. = ", TAB(tab2), loadcomb.Max_fa_fb_outer.ToString("0.000"), TAB(tab3), "Inner face = ", TAB(tab4), loadcomb.Max_fa_fb_inner.ToString("0.000"))
            PrintLine(j, "Max shear               = ", TAB(tab2), loadcomb.Max_fv.ToString("0.00"), TAB(tab3), "Max fa+fb  = ", TAB(tab4), loadcomb.Max_fa_fb_stress.ToString("0.000"), TAB(TAB5), "fmax/Fallow = " & loadcomb.UF_fa_fb_stress.ToString("0.000"))
            PrintLine(j, "*")
        End If
    End Sub

#End Region
#Region "Process cRingstiffener level input"
    Private Sub GetRingProperties(ByRef Ring As cRingStiffener)

        Dim chrWeldedShape As String
        ' The shape code follows from which widths are above zero and needs a web above zero. Any
        ' other mix, such as a zero web, ends the program.
        If mW_out > 0 And mH_web > 0 And mW_in > 0 Then
            chrWeldedShape = "15" 'all flanges +web
        ElseIf mW_out = 0 And mH_web > 0 And mW_in = 0 Then
            chrWeldedShape = "1" 'web only
        ElseIf mW_out > 0 And mH_web > 0 And mW_in = 0 Then
            chrWeldedShape = "13b" 'L laying down
        ElseIf mW_out = 0 And mH_web > 0 And mW_in > 0 Then
            chrWeldedShape = "13a" 'L upright
        Else
            MsgBox("fallthrough in GetRingProperties", MsgBoxStyle.Critical)
            End
        End If
        With Ring
            .Title = mRingTitle
            .StiffenerShape = chrWeldedShape
            .OuterFlangeWidth = mW_out
            .OuterFlangeThickness = mT_out
            .WebHeight = mH_web
            .WebThickness = mT_web
            .InnerFlangeWidth = mW_in
            .InnerFlangeThickness = mT_in
            ' The ring is described by its outside diameter, so the outer radius is half of it.
            .OuterRadius = mRingOD / 2
            .CalculateRingProperties()
            ' The ring properties are only valid when c is less than R, so the run stops here.
            If .CisGreaterThanR Then
                MsgBox("Ring dimensions R/c <= 1 ", MsgBoxStyle.Critical)
                End
            End If
        End With

    End Sub

#End Region
#Region "File and Debug Printing"

    ''' <summary>
    ''' Collects the ring, restraint and load case input into one string for the debug output and
    ''' the calculation details.
    ''' </summary>
    Private Sub DebugFileRead(ByVal Loadcomb As cLoadCombination)

        Dim line_str As String = ""
        line_str = "***In Analyse load" & vbCrLf

        line_str = line_str & "Ring data" & vbCrLf

        line_str = line_str & "OD =" & mRingOD & _
                        "   W_out = " & mW_out & _
                        "   T_out = " & mT_out & vbCrLf

        line_str = line_str & "H_web = " & mH_web & _
                        "   T_web = " & mT_web & _
                        "   W_int = " & mW_in & _
                        "   T_in = " & mT_in & vbCrLf

        For Each restrnt As cRestraint In mcRestraints
            line_str = line_str & " restraint  " & restrnt.Theta & "   " & restrnt.Condition & vbCrLf
        Next restrnt
        line_str = line_str & " Loadcases" & vbCrLf
        For Each loadcase As cLoadCase In Loadcomb.LoadCaseCollection
            line_str = line_str & "LC " & loadcase.LoadCase & "  W " & loadcase.Load_W & "  th  " & loadcase.Theta & "   phi " & loadcase.Phi & "  phase " & loadcase.Phase & vbCrLf
        Next loadcase
        System.Diagnostics.Debug.Print(line_str)

        AddCalcDetails(line_str)

    End Sub
#End Region
#Region "Load file arrays into analysis"
    ''' <summary>
    ''' All arrays are 1-based, and row 0 is never filled. The node table mNodes keeps x, y, theta
    ''' in radians and theta in degrees, because the release search below compares in degrees.
    ''' </summary>
    Private Sub WriteStructureArrays(ByRef l2D As cStiffnessAnalysis)

        'create and write the node array
        Dim node_spacing As Double
        Dim NAr(,) As Double
        Dim numnodes As Integer = mNumPoints
        Dim numMembers As Integer = numnodes
        Dim numReleases As Integer = mcRestraints.Count
        Dim numSprings As Integer = 0

        ReDim NAr(numnodes, 2)
        ReDim mNodes(numnodes, 4)
        node_spacing = 2 * PI / mNumPoints

        Dim theta0 As Double
        ' Ring sizes are in mm and the model works in metres. Area scales by mm^2 (1e-6) and
        ' inertia by mm^4 (1e-12).
        Dim mm As Double = 0.001
        For i As Short = 1 To mNumPoints
            ' Node 1 sits at theta 0 on the +y axis and theta grows toward +x, because x uses Sin
            ' and y uses Cos.
            theta0 = (i - 1) * node_spacing
            mNodes(i, 1) = mRing.RadiusToCentroid * Sin(theta0) * mm
            mNodes(i, 2) = mRing.RadiusToCentroid * Cos(theta0) * mm
            mNodes(i, 3) = theta0
            mNodes(i, 4) = theta0 * 180 / PI
            NAr(i, 1) = mRing.RadiusToCentroid * Sin(theta0) * mm 'x
            NAr(i, 2) = mRing.RadiusToCentroid * Cos(theta0) * mm 'y
        Next i

        ' The ring is walked twice (2N+1 rows), so a span that crosses 0 degrees can be addressed
        ' with rising angles. Column 1 wraps the node number and column 2 keeps rising past 360.
        ' Example with 4 points: nodes 1,2,3,4,1,2,3,4,1 at 0,90,...,720 degrees.
        ReDim mUDL_nodes(2 * mNumPoints + 1, 2)
        For i As Short = 1 To 2 * mNumPoints + 1
            ' column 2 is the theta value in degrees
            If i <= mNumPoints Then
                mUDL_nodes(i, 1) = i
            Else
                mUDL_nodes(i, 1) = i - mNumPoints
            End If
            If i = 1 Then
                mUDL_nodes(i, 2) = 0
            Else
                mUDL_nodes(i, 2) = (i - 1) * node_spacing * 180 / PI
            End If
        Next i
        ' The formula above would give node N+1 here, so the last row is forced back to node 1.
        mUDL_nodes(2 * mNumPoints + 1, 1) = 1
        'END of 2D analysis parameters
        'create and fill the structure arrays

        'create and write the member array
        Dim m As Double
        Dim n As Double
        Dim MAr(,) As Double
        ReDim MAr(numMembers, 8)
        m = mm ^ 2
        n = mm ^ 4
        For j As Short = 1 To numMembers
            ' The last member joins node 1 to node N and closes the ring. With 4 nodes the members
            ' are 1-2, 2-3, 3-4 and 1-4.
            If j = numMembers Then
                MAr(j, 1) = 1 'node i
                MAr(j, 2) = numnodes 'node j
            Else
                MAr(j, 1) = j ' node i
                MAr(j, 2) = j + 1 ' node j
            End If
            MAr(j, 3) = mRing.AreaXSA * m 'm^2
            MAr(j, 4) = mRing.Icentroidal * n 'm^4
            MAr(j, 5) = 1
        Next j

        'create and write the release array
        Dim rarr(,) As Double 'release array ( matches restraints to members)
        ReDim rarr(numReleases, 8)
        Dim diffTheta_node_i As Double
        Dim diffTheta_node_j As Double
        Dim irelease As Short = 1
        ' release array
        For Each restrnt As cRestraint In mcRestraints
            ' Only the intervals from node i up to, but not including, node i+1 are searched, so a
            ' restraint is snapped to the nearer of the two nodes. When both are equally near,
            ' node i+1 is used.
            For i As Short = 1 To mNumPoints - 1
                If restrnt.Theta >= mNodes(i, 4) And restrnt.Theta < mNodes(i + 1, 4) Then
                    diffTheta_node_i = restrnt.Theta - mNodes(i, 4)
                    diffTheta_node_j = mNodes(i + 1, 4) - restrnt.Theta
                    If diffTheta_node_i < diffTheta_node_j Then
                        rarr(irelease, 1) = i 'use node i
                    Else
                        rarr(irelease, 1) = i + 1 'use node j
                    End If
                End If
            Next i
            If restrnt.Theta >= mNodes(mNumPoints, 4) Then
                If restrnt.Theta - mNodes(mNumPoints, 4) < 360 - restrnt.Theta Then
                    rarr(irelease, 1) = mNumPoints 'use last node
                Else
                    rarr(irelease, 1) = 1 'use node 1
                End If
            End If
            ' PIN is tested first, so a condition text that holds both PIN and FIX is treated as
            ' pinned. Any other text ends the program.
            If InStr(restrnt.Condition.ToUpper, "PIN") > 0 Then
                rarr(irelease, 2) = 12
            ElseIf InStr(restrnt.Condition.ToUpper, "FIX") > 0 Then
                rarr(irelease, 2) = 123
            Else : MsgBox("fallthrough in writestructurearrays")
                End
            End If
            irelease = irelease + 1
        Next restrnt
        'write arrays to analysis object
        With l2D
            .Eyoung = 205000000
            .NumberofNodes = CShort(numnodes)
            .NumberofMembers = CShort(numMembers)
            .NumberofSupportReleases = CShort(numReleases)
            .NumberofSupportSprings = CShort(numSprings)
            .PassNodeArray(NAr)
            .PassMemberArray(MAr)
            .PassSupportReleaseArray(rarr)
        End With

    End Sub

    ''' <summary>
    ''' The load cases of a combination are turned into node loads and member loads, and each list
    ''' is passed only when it is not empty.
    ''' </summary>
    Private Sub WriteLoadArrays(ByRef l2D As cStiffnessAnalysis, ByVal LoadComb As cLoadCombination)

        Dim M_index As Integer
        Dim N_index As Integer
        Dim NodeLoads As New Collection 'Holds cnodalLoads
        Dim MemberLoads As New Collection 'Holds cmember loads
        Dim NLA(,) As Double 'nodeloadarray   (index, nodenumber, DirectionCode, load)
        Dim NL_count As Integer
        Dim MLA(,) As Double 'memberloadarray  (index, endi, endj, loadtype, w1, w2, a, length 9 items)
        ' cycle through loadcases in this loadcomb and send each loadcase to the appropriate procedure to calculate
        ' c_90_91 calculates loadcases 90 to 91; c_92; c_93 and c_94 are for cases with members that do not span full ring
        For Each l As cLoadCase In LoadComb.LoadCaseCollection
            Select Case l.LoadCase
                ' Any load case number not listed here ends the program, so a new case needs its
                ' own branch.
                Case 90 To 91
                    calc_90_91(l, NodeLoads)
                Case 95
                    calc_95(l, NodeLoads)
                Case 92
                    calc_92(l, NodeLoads)
                Case 93
                    calc_93(l, MemberLoads)
                Case 94
                    calc_94(l, NodeLoads)
                Case Else
                    MsgBox("fallthrough in WriteLoadArrays", MsgBoxStyle.Critical)
                    End
            End Select
        Next l
        If NodeLoads.Count > 0 Then
            N_index = 1
            Dim md As cNodeLoad
            ReDim NLA(NodeLoads.Count, 3)
            For Each md In NodeLoads
                NLA(N_index, 1) = md.Node
                NLA(N_index, 2) = md.LoadDirection
                NLA(N_index, 3) = md.LoadMagnitude
                N_index += 1
            Next md
            ' Must run before PassNodeLoadArray and before NumberofNodeLoads is set, because it
            ' shrinks NLA and sets NL_count to match.
            CheckNodeLoadDuplicates(NodeLoads, NL_count, NLA)
        End If
        If MemberLoads.Count > 0 Then
            M_index = 1
            Dim mbr As cMemberLoad
            ' Columns 8 to 13 are left at zero; only the geometry, the load values and the
            ' direction in column 14 are set.
            ReDim MLA(MemberLoads.Count, 14)
            For Each mbr In MemberLoads
                MLA(M_index, 1) = mbr.End1
                MLA(M_index, 2) = mbr.End2
                MLA(M_index, 3) = mbr.LoadType
                MLA(M_index, 4) = mbr.Load_w1
                MLA(M_index, 5) = mbr.Load_w2
                MLA(M_index, 6) = mbr.Dist_a
                MLA(M_index, 7) = mbr.Load_length
                MLA(M_index, 14) = mbr.Load_direction
                M_index += 1
            Next mbr
        End If

        'output to rings2D
        With l2D
            .NumberofNodeLoads = CShort(NL_count)
            .NumberofMemberLoads = CShort(MemberLoads.Count)
            If MemberLoads.Count > 0 Then .PassMemberLoadArray(MLA)
            If NodeLoads.Count > 0 Then .PassNodeLoadArray(NLA)
        End With

    End Sub

    ''' <summary>
    ''' Merges loads that share both node number and direction, so the solver gets one load per node
    ''' and direction. Example: three rows of 90 at node 4 in direction 2 become one row of 270 and
    ''' NL_count drops by two.
    ''' </summary>
    Private Sub CheckNodeLoadDuplicates(ByVal colNodeLoads As Collection, ByRef NL_count As Integer, ByRef NLD As Double(,))
        'combine node loads at each node into one force, many loadcases applied a 90N distributed over 5 nodes
        'resulting in nodes receiving multiple loads instead of one 450 load. Better to put a single load at same node.
        ' colNodeLoads is a collection of cNodeLoads
        ' NL_count returns the number of node loads left after combining
        ' NLD is the double loading array (node_number, loaddirection, loadmagnitude)
        'If there are two or more loads at a node in the same direction, combines them into a single load at the node
        'and the loading array reflects only one load at the node.
        Dim ichar As Short
        ' Each pair is visited in both orders, but the second visit finds the absorbed row already
        ' zeroed, so nothing is counted twice. Zeroed rows also match each other and only add
        ' zeros.
        For ivcol As Integer = 1 To colNodeLoads.Count
            For ivrow As Integer = 1 To colNodeLoads.Count
                If ivcol <> ivrow Then
                    If (NLD(ivcol, 1) = NLD(ivrow, 1)) And (NLD(ivcol, 2) = NLD(ivrow, 2)) Then
                        'sum the two loads together yelding one load over one load
                        NLD(ivcol, 3) = NLD(ivcol, 3) + NLD(ivrow, 3)
                        ' now zero out second
                        NLD(ivrow, 1) = 0.0
                        NLD(ivrow, 2) = 0.0
                        NLD(ivrow, 3) = 0.0
                    End If
                End If
            Next ivrow
        Next ivcol
        ' The arrays are cleaned up but need to have zero entry removed
        'so create a new array with next index assuming max is same no. of points as there are loads
        Dim hold(,) As Double
        ReDim hold(colNodeLoads.Count, 3)
        NL_count = 0
        For j As Integer = 1 To colNodeLoads.Count
            hold(j, 1) = NLD(j, 1)
            hold(j, 2) = NLD(j, 2)
            hold(j, 3) = NLD(j, 3)
            If hold(j, 1) <> 0 Then NL_count = NL_count + 1
        Next
        ' NLD is rebuilt at exactly NL_count rows, keeping the original order of the surviving
        ' loads. This ByRef array is the one the caller passes to the analysis.
        ReDim NLD(NL_count, 3)
        For j As Integer = 1 To colNodeLoads.Count
            If hold(j, 1) <> 0 Then
                ichar += 1
                NLD(ichar, 1) = hold(j, 1)
                NLD(ichar, 2) = hold(j, 2)
                NLD(ichar, 3) = hold(j, 3)
            End If
        Next j
    End Sub

#End Region
End Class
