' Converts each ring load case into loads on the ring's nodes and members, and handles the batch
' form's file, clipboard and viewer commands. The calc_ routines read shared form state: mNodes
' (coordinates in columns 1 and 2, node angles in column 4), mUDL_nodes (segment angles in column
' 2), mNumPoints and mRing. They append cNodeLoad or cMemberLoad records to the collection passed
' in, either directly or through AddNodeLoad and AddMemberLoadUDL. Point loads go to the node
' nearest the load angle, while arc loads are spread along members in calc_93 or across nodes in
' calc_94. The event handlers keep mInputFile and mOutputFile in step with the text box and
' dialogs.
Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Spreads load W as a uniform member load over the arc that starts at angle A and spans B
    ''' degrees. It adds one LY member load for each member the arc touches, fully or in part. The
    ''' intensity w_m is W divided by 2·R·sin(Theta), the chord spanning the loaded arc, where R is
    ''' RadiusToCentroid scaled by 0.001. That value is then multiplied by the ratio of the circle's
    ''' circumference to the total member length.
    ''' </summary>
    Private Sub calc_93(ByRef lc As cLoadCase, ByRef colMemberloads As Collection)
        Dim A, B, alpha, my_length, theta_o, w_m As Double
        Dim i As Int16

        ' A is where the loaded arc begins and B is its span, so the arc ends at A + B. For
        ' example, Theta 30 and Phase 5 give A = 35 and B = 300, so the arc ends at 335.
        A = lc.Theta + lc.Phase
        B = 360 - 2 * lc.Theta

        ' The distance between nodes 1 and 2 is used as every member's length, and theta_o as
        ' every member's angular width; for example, 36 points give 10 degrees.
        my_length = Math.Sqrt((mNodes(1, 1) - mNodes(2, 1)) ^ 2 + (mNodes(1, 2) - mNodes(2, 2)) ^ 2)
        theta_o = 360 / mNumPoints
        Debug.Print("  memb L =" & CStr(my_length) & "  memb angle =" & CStr(theta_o))

        Dim a_m, b_m As Double
        w_m = 2 * Math.PI * mRing.RadiusToCentroid * 0.001 / (my_length * mNumPoints)
        ' Example: W = 100, a scaled radius of 1 and Theta 30 give 100 / (2 · 1 · 0.5) = 100,
        ' which is then multiplied by the ratio from the line above.
        w_m = lc.Load_W / (2 * mRing.RadiusToCentroid * 0.001 * Math.Sin(lc.Theta * Math.PI / 180)) * w_m

        Debug.Print("at top of calc_93, A(deg) = " & CStr(A) & " B(deg) = " & CStr(B))
        Debug.Print("theta= " & CStr(lc.Theta) & "  gRing_rad = " & CStr(mRing.RadiusToCentroid))
        Debug.Print("phase= " & CStr(lc.Phase))
        Debug.Print("W= " & CStr(lc.Load_W) & "  w_m, kN/m = " & CStr(w_m))

        Dim node_start As Int16

        ' Rows past mNumPoints form a second lap of segments, and node_start folds i back onto
        ' members 1 to mNumPoints. This lets an arc whose end passes the first lap still load the
        ' members it wraps onto. mUDL_nodes must have a row i + 1 for every i, which means
        ' 2·mNumPoints + 1 rows.
        For i = 1 To 2 * mNumPoints
            If (i <= mNumPoints) Then
                node_start = i
            ElseIf (mNumPoints < i And i <= 2 * mNumPoints) Then
                node_start = i - mNumPoints
            Else
                node_start = 1
            End If

            b_m = mUDL_nodes(i, 2)

            ' Each case compares the arc's start A and end A + B with this segment's bounds. Case
            ' 1 is start and end both inside, case 2 is start inside with the end beyond, case 4a
            ' is a fully covered segment, and case 5 is only the end inside. A segment the arc
            ' does not reach matches no case and gets no load.
            If (A >= mUDL_nodes(i, 2) And A < mUDL_nodes(i + 1, 2)) Then
                '---------- CASE 1------------
                If ((A + B) <= mUDL_nodes(i + 1, 2)) Then
                    ' Member mNumPoints closes the ring and is entered with its ends reversed as
                    ' (1, node_start). Its distances are therefore measured from node 1's end, and
                    ' w_m has the opposite sign to the other members; the same test recurs in
                    ' every case.
                    If (i = mNumPoints Or i = 2 * mNumPoints) Then
                        ' Worked example with theta_o 10, segment 350 to 360, A = 352 and B = 6:
                        ' a_m = L − (2 + 6)/10·L = 0.2L and alpha = 0.6L. The arc's end at 358
                        ' lies 0.2L from node 1.
                        a_m = my_length - (A - b_m + B) / theta_o * my_length
                        alpha = B / theta_o * my_length
                        Call AddMemberLoadUDL(1, node_start, w_m, w_m, a_m, alpha, "LY", colMemberloads)
                    Else
                        ' The offset grows in proportion to the angle past the segment start; with
                        ' segment 30 to 40 and A = 35, a_m = 0.5L.
                        a_m = (A - b_m) / theta_o * my_length
                        alpha = B / theta_o * my_length
                        Call AddMemberLoadUDL(node_start, node_start + 1, -w_m, -w_m, a_m, alpha, "LY", colMemberloads)
                    End If
                End If

                '---------- CASE 2------------
                If ((A + B) > mUDL_nodes(i + 1, 2)) Then
                    If (i = mNumPoints Or i = 2 * mNumPoints) Then
                        a_m = (A - b_m) / theta_o * my_length
                        ' Measured from node 1, the loaded part runs from 0 to the arc start, a
                        ' length of L − a_m.
                        Call AddMemberLoadUDL(1, node_start, w_m, w_m, 0, (my_length - a_m), "LY", colMemberloads)
                    Else
                        a_m = (A - b_m) / theta_o * my_length
                        ' Loaded from a_m to the member's far end; segment 30 to 40 with A = 35
                        ' and A + B = 335 gives 0.5L of load starting at 0.5L.
                        Call AddMemberLoadUDL(node_start, node_start + 1, -w_m, -w_m, a_m, my_length - a_m, "LY", colMemberloads)
                    End If
                End If

            ElseIf (A <= mUDL_nodes(i, 2) And A + B >= mUDL_nodes(i + 1, 2)) Then
                '---------- CASE 4a ------------
                If (i = mNumPoints Or i = 2 * mNumPoints) Then
                    ' Case 4a: the whole member is loaded, from 0 over its full length.
                    Call AddMemberLoadUDL(1, node_start, w_m, w_m, 0, my_length, "LY", colMemberloads)
                Else
                    Call AddMemberLoadUDL(node_start, node_start + 1, -w_m, -w_m, 0, my_length, "LY", colMemberloads)
                End If

            ElseIf (A + B > mUDL_nodes(i, 2) And A + B <= mUDL_nodes(i + 1, 2)) Then
                '---------- CASE 5------------
                If (i = mNumPoints Or i = 2 * mNumPoints) Then
                    ' Case 5: alpha is the loaded share from the segment start to the arc end,
                    ' scaled by this segment's own angular width rather than theta_o. Segment 330
                    ' to 340 with the end at 335 gives 0.5L; the closing member places that share
                    ' at node mNumPoints's end, starting L − alpha from node 1.
                    alpha = (A + B - b_m) / (mUDL_nodes(i + 1, 2) - mUDL_nodes(i, 2)) * my_length
                    Call AddMemberLoadUDL(1, node_start, w_m, w_m, my_length - alpha, alpha, "LY", colMemberloads)
                Else
                    alpha = (A + B - b_m) / (mUDL_nodes(i + 1, 2) - mUDL_nodes(i, 2)) * my_length
                    Call AddMemberLoadUDL(node_start, node_start + 1, -w_m, -w_m, 0, alpha, "LY", colMemberloads)
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds one uniform member load (LoadType 1) between end_1 and end_2 with intensities w1 to
    ''' w2. The load starts distA along the member, runs for loadL, and is appended to
    ''' colMemberLoads.
    ''' </summary>
    Private Sub AddMemberLoadUDL(ByVal end_1 As Int16, ByVal end_2 As Int16, _
                                 ByVal w1 As Double, ByVal w2 As Double, _
                                 ByVal distA As Double, ByVal loadL As Double, ByVal LXorLY As String, _
                                 ByRef colMemberLoads As Collection)
        Dim newMember As New cMemberLoad

        newMember.End1 = end_1
        newMember.End2 = end_2
        newMember.LoadType = 1
        newMember.Load_w1 = w1
        newMember.Load_w2 = w2
        newMember.Dist_a = distA
        newMember.Load_length = loadL

        'force load direction to be a number specifying GX, GY, LX, LY
        Select Case LXorLY.ToUpper
            ' Matching is case-insensitive because of ToUpper; any other text leaves
            ' Load_direction at 0.
            Case "GX"
                newMember.Load_direction = 1
            Case "GY"
                newMember.Load_direction = 2
            Case "LX"
                newMember.Load_direction = 3
            Case "LY"
                newMember.Load_direction = 4
        End Select

        colMemberLoads.Add(newMember)

    End Sub

    ''' <summary>
    ''' Puts the whole point load W at the node nearest the Phase angle, as an X component
    ''' (direction 1) and a Y component (direction 2).
    ''' </summary>
    Private Sub calc_92(ByVal lc As cLoadCase, ByRef colNodeLoads As Collection)
        Dim px1, py1, angle_phase_rad As Double
        angle_phase_rad = lc.Phase * Math.PI / 180
        ' Each range resolves W the same way: px1 = W·sin(Phase) and py1 = W·cos(Phase). For
        ' example, Phase 90 gives px1 = W and py1 ≈ 0; a Phase outside 0 to 360 leaves both at 0.
        Select Case lc.Phase
            Case 0 To 90
                px1 = lc.Load_W * Math.Sin(angle_phase_rad)
                py1 = lc.Load_W * Math.Cos(angle_phase_rad)
            Case 90 To 180
                px1 = lc.Load_W * Math.Sin(angle_phase_rad)
                py1 = lc.Load_W * Math.Cos(angle_phase_rad)
            Case 180 To 270
                px1 = lc.Load_W * Math.Sin(angle_phase_rad)
                py1 = lc.Load_W * Math.Cos(angle_phase_rad)
            Case 270 To 360
                px1 = lc.Load_W * Math.Sin(angle_phase_rad)
                py1 = lc.Load_W * Math.Cos(angle_phase_rad)
        End Select
        Debug.Print("phase " & CStr(lc.Phase) & "   P_x =" & CStr(px1) & "  P_y=" & CStr(py1))
        Dim my_node As Double
        Dim newNodeLoad As cNodeLoad
        Dim i As Int16
        ' mNodes needs a row mNumPoints + 1, which is read as the upper angle of the last
        ' interval.
        For i = 1 To mNumPoints
            If (lc.Phase >= mNodes(i, 4) And lc.Phase <= mNodes(i + 1, 4)) Then
                ' The nearer end wins, and ties go to the lower node. With nodes at 10 and 20
                ' degrees, Phase 14 picks node i (4 ≤ 6) and Phase 16 picks i + 1.
                If (lc.Phase - mNodes(i, 4) <= mNodes(i + 1, 4) - lc.Phase) Then
                    my_node = i
                Else
                    my_node = i + 1
                End If

                ' An angle nearest row mNumPoints + 1 is clamped back to node mNumPoints.
                If (my_node > mNumPoints) Then
                    my_node = mNumPoints
                End If

                newNodeLoad = New cNodeLoad
                newNodeLoad.Node = my_node
                newNodeLoad.LoadDirection = 1
                newNodeLoad.LoadMagnitude = px1
                colNodeLoads.Add(newNodeLoad)
                newNodeLoad = New cNodeLoad
                newNodeLoad.Node = my_node
                newNodeLoad.LoadDirection = 2
                newNodeLoad.LoadMagnitude = py1
                colNodeLoads.Add(newNodeLoad)
                ' Only the first interval containing Phase is loaded; a Phase that matches no
                ' interval adds nothing.
                Exit For
            End If
        Next i

    End Sub


    ''' <summary>
    ''' Applies the full W in direction 3 at the node nearest Phase, using the same nearest-node
    ''' rule as calc_92.
    ''' </summary>
    Private Sub calc_95(ByVal lc As cLoadCase, ByRef colNodeLoads As Collection)
        Dim my_node As Int16
        Dim newNodeLoad As cNodeLoad
        Dim i As Int16

        'assume Pz = W always
        'check to see if angle phase lies between any two node angles
        For i = 1 To mNumPoints - 1
            ' The search stops at the interval from node mNumPoints − 1 to mNumPoints, so a Phase
            ' above node mNumPoints's angle or below node 1's adds no load.
            If (lc.Phase >= mNodes(i, 4) And lc.Phase <= mNodes(i + 1, 4)) Then
                newNodeLoad = New cNodeLoad
                If (lc.Phase - mNodes(i, 4) <= mNodes(i + 1, 4) - lc.Phase) Then
                    my_node = i
                Else
                    my_node = i + 1
                End If

                If (my_node > mNumPoints) Then
                    my_node = mNumPoints
                End If

                newNodeLoad.Node = my_node
                newNodeLoad.LoadDirection = 3
                newNodeLoad.LoadMagnitude = lc.Load_W
                colNodeLoads.Add(newNodeLoad)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Places W at the node nearest Theta, in direction 1 for load case 90 and direction 2 for 91;
    ''' other case numbers leave LoadDirection at 0. The interval limits are the same as in calc_95.
    ''' </summary>
    Private Sub calc_90_91(ByVal lc As cLoadCase, ByRef colNodeLoads As Collection)
        Dim my_node As Int16
        Dim newNodeLoad As cNodeLoad
        Dim i As Int16

        For i = 1 To mNumPoints - 1
            If (lc.Theta >= mNodes(i, 4) And lc.Theta <= mNodes(i + 1, 4)) Then
                newNodeLoad = New cNodeLoad
                If (lc.Theta - mNodes(i, 4) <= mNodes(i + 1, 4) - lc.Theta) Then
                    my_node = i
                Else
                    my_node = i + 1
                End If

                If (my_node > mNumPoints) Then
                    my_node = mNumPoints
                End If

                newNodeLoad.Node = my_node
                Select Case lc.LoadCase
                    Case 90
                        newNodeLoad.LoadDirection = 1
                    Case 91
                        newNodeLoad.LoadDirection = 2
                End Select
                newNodeLoad.LoadMagnitude = lc.Load_W
                colNodeLoads.Add(newNodeLoad)
                Exit For
            End If
        Next
    End Sub



    ''' <summary>
    ''' Spreads W over the nodes whose segment angle lies within the arc A to A + B, giving each row
    ''' a share proportional to its weight p. Each share is then resolved into X and Y by the Phase
    ''' angle, as in calc_92. Because the shares are divided by total_point_load, the X loads sum to
    ''' W·sin(Phase) and the Y loads to W·cos(Phase).
    ''' </summary>
    Private Sub calc_94(ByVal lc As cLoadCase, ByVal colnodeloads As Collection)
        Dim A, B, C, D, theta_o As Double
        Dim i As Int16
        Dim d_arr(360, 2) As Double
        Dim my_length, a_i, b_i, theta_i As Double
        Dim total_point_load As Double
        Dim p As Double
        Dim px1, py1, angle_phase_rad As Double
        Dim node_start As Short

        A = lc.Theta + lc.Phase
        B = 360 - 2 * lc.Theta
        C = A + B

        my_length = Math.Sqrt((mNodes(1, 1) - mNodes(2, 1)) ^ 2 + (mNodes(1, 2) - mNodes(2, 2)) ^ 2)
        theta_o = 360 / mNumPoints
        ' Two laps, as in calc_93, so a node reached in both laps gets two separate loads. d_arr
        ' is indexed by i and has rows up to 360, so 2·mNumPoints must not exceed 360.
        For i = 1 To 2 * mNumPoints
            If (i <= mNumPoints) Then
                node_start = i
            ElseIf (mNumPoints < i And i <= 2 * mNumPoints) Then
                node_start = i - mNumPoints
            Else
                node_start = 1
            End If

            b_i = mUDL_nodes(i, 2)
            ' a_i is the mid-angle of member node_start (with 10-degree members, member 1 gives
            ' 5), and theta_i is that angle measured from Phase.
            a_i = (node_start * theta_o) - (theta_o / 2)
            theta_i = a_i - lc.Phase
            ' p averages the member length projected by |cos| at theta_i and at theta_i − theta_o.
            ' With Phase 0, theta_i = 5 and theta_o 10, both equal L·cos 5° ≈ 0.996L.
            D = my_length * (Math.Abs(Math.Cos((theta_i - theta_o) * Math.PI / 180)))
            C = my_length * (Math.Abs(Math.Cos((theta_i) * Math.PI / 180)))
            p = (C + D) / 2

            ' The range test includes both ends; rows outside the arc keep zero in d_arr and are
            ' skipped below.
            If (mUDL_nodes(i, 2) >= A And mUDL_nodes(i, 2) <= (A + B)) Then
                total_point_load = total_point_load + p
                d_arr(i, 1) = node_start
                d_arr(i, 2) = p
            End If
        Next i

        Dim p_op As Double
        ' If no row fell in the arc, total_point_load is 0 and p_op is not finite, but every
        ' weight is then 0, so no load is added.
        p_op = lc.Load_W / total_point_load
        angle_phase_rad = lc.Phase * Math.PI / 180
        px1 = p_op * Math.Sin(angle_phase_rad)
        py1 = p_op * Math.Cos(angle_phase_rad)
        ' Zero components are skipped, so Phase 0 adds only Y loads; row 0 of d_arr is never read.
        For i = 1 To UBound(d_arr, 1)
            If (d_arr(i, 2) > 0) Then
                If (px1 <> 0) Then
                    Call AddNodeLoad(d_arr(i, 1), 1, px1 * d_arr(i, 2), colnodeloads)
                End If
                If (py1 <> 0) Then
                    Call AddNodeLoad(d_arr(i, 1), 2, py1 * d_arr(i, 2), colnodeloads)
                End If

            End If
        Next
    End Sub


    ''' <summary>
    ''' Appends one cNodeLoad; calc_94 passes d_arr's Double node numbers, which are converted to
    ''' Int16 on the call.
    ''' </summary>
    Private Sub AddNodeLoad(ByVal NodeNumber As Int16, ByVal LoadDirection As Int16, ByVal LoadMagnitude As Double, ByRef colNodeLoads As Collection)
        Dim newNodeLoad As New cNodeLoad

        newNodeLoad.Node = NodeNumber
        newNodeLoad.LoadDirection = LoadDirection
        newNodeLoad.LoadMagnitude = LoadMagnitude
        colNodeLoads.Add(newNodeLoad)

    End Sub


#Region "EVENTS"

    'UPGRADE_WARNING: Event mnuFileOpen.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        ' Sets the text box, whose TextChanged handler copies the path into mInputFile, and adds
        ' the file to m_MruList.
        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtBatchFile.Text = .FileName
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    'UPGRADE_WARNING: Event cmdFileBrowse.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdFileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileBrowse.Click
        ' Behaves the same as mnuFileOpen_Click.
        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtBatchFile.Text = .FileName
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    'UPGRADE_WARNING: Event cmdRunBatch.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdRunBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunBatch.Click

        Call RunBatchFile()


    End Sub
    'UPGRADE_WARNING: Event txtBatchFile.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtBatchFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBatchFile.TextChanged
        ' Keeps mInputFile in step with the box, so a typed path counts as well as one chosen
        ' through the dialog.
        mInputFile = txtBatchFile.Text

    End Sub


#End Region

    ''' <summary>
    ''' Returns the largest value in Array_ from StartAt to EndAt inclusive; for example, 3, 9, 4
    ''' over 0 to 2 gives 9. The seed is Array_(StartAt), so a range with EndAt below StartAt
    ''' returns that element, and the Single bounds are rounded to whole indexes.
    ''' </summary>
    Private Function fncMaximum_1D_ArrayValue(ByVal Array_() As Double, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim i As Long
        Dim TempValue As Double

        'Assign the first value as the maximum
        TempValue = Array_(StartAt)

        'Loop thru the array determining the maximum value
        For i = StartAt To EndAt
            If Array_(i) > TempValue Then
                TempValue = Array_(i)
            End If
        Next i

        'return the maximum
        Return TempValue


    End Function
    ''' <summary>
    ''' Column version: scans column ColumnVector over rows StartAt to EndAt, with the same seeding
    ''' and rounding rules.
    ''' </summary>
    Private Function fncMaximumArrayValue(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim i As Long
        Dim TempValue As Double

        'Assign the first value as the maximum
        TempValue = Array_(StartAt, ColumnVector)

        'Loop thru the array determining the maximum value
        For i = StartAt To EndAt
            If Array_(i, ColumnVector) > TempValue Then
                TempValue = Array_(i, ColumnVector)
            End If
        Next i

        'return the maximum
        Return TempValue

    End Function

    ''' <summary>
    ''' Minimum counterpart of fncMaximumArrayValue, with the same seeding and range rules.
    ''' </summary>
    Private Function fncMinimumArrayValue(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim i As Long
        Dim TempValue As Double

        'Assign the first value as the minimum
        TempValue = Array_(StartAt, ColumnVector)

        'Loop thru the array determining the minimum value
        For i = StartAt To EndAt
            If Array_(i, ColumnVector) < TempValue Then
                TempValue = Array_(i, ColumnVector)
            End If
        Next i

        'return the minimum
        Return TempValue

    End Function

#Region "CONTEXT MENU:"

    'UPGRADE_WARNING: Event mnuContextCopy.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuContextCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextCopy.Click
        ' Copy, Cut and Paste in the context menu act on txtResult's current selection and the
        ' clipboard.
        txtResult.Copy()
    End Sub
    'UPGRADE_WARNING: Event mnuContextCut.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuContextCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextCut.Click
        txtResult.Cut()
    End Sub
    'UPGRADE_WARNING: Event mnuContextPaste.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuContextPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextPaste.Click
        txtResult.Paste()
    End Sub

#End Region

    'UPGRADE_WARNING: Event cmdCopyResults.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdCopyResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyResults.Click
        ' Puts the full result text on the clipboard, not only the selection.
        System.Windows.Forms.Clipboard.SetDataObject(txtResult.Text)
    End Sub

    'UPGRADE_WARNING: Event cmdViewInputFile.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdViewInputFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewInputFile.Click
        'patterned after cmdInputFile_Click
        Dim frmNotePad As New frmMainTextEditor


        ' The editor always opens; it loads mInputFile only when the path is non-empty and the
        ' file exists, and otherwise opens empty.
        If mInputFile.Length > 0 And General1.FileExists(mInputFile) Then
            frmNotePad.FileToLoad(mInputFile)
            frmNotePad.Width = 600
            frmNotePad.Height = 700
            frmNotePad.Show()

        Else
            frmNotePad.Width = 600
            frmNotePad.Height = 700
            frmNotePad.Show()

        End If
    End Sub


    'UPGRADE_WARNING: Event mnuExit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        General1.EndProgram()
    End Sub


    ''' <summary>
    ''' Saves the results and sets mOutputFile, which cmdViewOutputFile_Click later opens.
    ''' </summary>
    Private Sub cmdSave_Click_nu(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With dlgSave
            .Title = "Save file as..."
            .Filter = "RTF Files|*.rtf|Text Files|*.txt|All files|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then 'user press the "save" button
                mOutputFile = dlgSave.FileName

                ' RTF format is chosen only when the name ends in lowercase ".rtf"; every other
                ' ending, ".RTF" included, saves as plain text.
                If (mOutputFile.Trim.Substring(mOutputFile.Length - 4, 4) = ".rtf") Then 'save using RTF text stream type
                    txtResult.SaveFile(dlgSave.FileName, RichTextBoxStreamType.RichText)
                Else
                    txtResult.SaveFile(dlgSave.FileName, RichTextBoxStreamType.PlainText)
                End If
            End If
        End With
    End Sub


    'UPGRADE_WARNING: Event cmdViewOutputFile.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdViewOutputFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewOutputFile.Click

        ' Shows an error box when there is no saved output file. Otherwise it opens the file in an
        ' 800×600 editor in 8.25-point Arial, loading it after the form is shown.
        If mOutputFile.Length > 0 And General1.FileExists(mOutputFile) Then
            Dim frmNotePad As New frmMainTextEditor
            Dim w As New Font("Arial", 8.25)
            frmNotePad.Width = 800
            frmNotePad.Height = 600
            frmNotePad.rtbDoc.Font = w
            frmNotePad.Show()
            frmNotePad.FileToLoad(mOutputFile)

        Else
            MsgBox("No output file to view", MsgBoxStyle.Exclamation, "ERROR")
        End If


    End Sub

End Class
