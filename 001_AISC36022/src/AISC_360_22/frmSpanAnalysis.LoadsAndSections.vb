Option Strict Off
Option Explicit On

Imports AISC_360_22.AISC_360_22_Constants
Imports AISC_360_22.AISC_360_22_Enums
Imports AISC_360_22.AISC_360_22_Functions
Imports AISC_360_22.AISC_360_22_Methods_and_Functions

Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits a linear load running from A (intensity w1) to B (intensity w2) onto the analysis
    ''' segments. Each segment the load touches gets one MLD row, appended after ArrayCount.
    ''' Example: nodes at 0, 2 and 4 with w1 = 2, w2 = 6, A = 1, B = 3 give two rows. The first is 2
    ''' to 4 over length 1 at offset 1. The second is 4 to 6 over length 1 at offset 0.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double,
                          ByVal A As Double, ByVal B As Double,
                          ByRef ND(,) As Double, ByRef MLD(,) As Double,
                          ByRef ArrayCount As Short)
        'distributes a trapezodial/triangular load 
        'to regularly spaced nodes.
        '9-Sept. 2005
        'w1 is intensity of load at left (i.e, small end)
        'w2 is intensity of load at right (i.e., large end) end
        'A is location of small end of triangle,
        'B is location of large end of triangle
        'At the end, not all the load is distributed correctly.
        'There are errors in the reactions.
        'therefore, for purely triangular loads.
        'use calc_UDL instead.

        Dim x1, w, [wEnd], L As Double
        Dim j As Short

        ' Only skipped when both ends are zero, so a triangle with w1 = 0 and a nonzero w2 is
        ' still distributed.
        If w1 = 0 And w2 = 0 Then Exit Sub 'there is no load
        ' Change in intensity per unit length, the same value as (w2 - w1) / (B - A). In the
        ' example (2 - 6) / (1 - 3) = 2. A and B must differ for this to be a finite number.
        Dim slope As Double = (w1 - w2) / (A - B)


        ' Segment j runs from node j to node j + 1, with node x coordinates in ND(j, 1) starting
        ' at index 1. The interval tests below assume these coordinates rise with j.
        For j = 1 To mNumbNodesTotal - 1

            ' Compute the span of each beam segment
            L = ND(j + 1, 1) - ND(j, 1)
            ' Offsets written to column 6 are measured from this left node. A load starting
            ' exactly on node j matches the first test with offset 0. The later ElseIf branches
            ' therefore only see loads that start left of node j.
            x1 = ND(j, 1)

            'Segments found to the left of the load
            If A >= ND(j, 1) And A < ND(j + 1, 1) Then
                'Start and end points within one beam segment
                If B <= ND(j + 1, 1) Then
                    'Increment array
                    ArrayCount = ArrayCount + 1

                    'Assign element values
                    MLD(ArrayCount, 1) = j      'beam element node 1
                    MLD(ArrayCount, 2) = j + 1    'beam element node 2
                    MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                    MLD(ArrayCount, 4) = w1     'starting load
                    ' B lies inside this segment, so this end intensity equals w2 apart from
                    ' rounding.
                    [wEnd] = w1 + slope * (B - A)
                    MLD(ArrayCount, 5) = [wEnd]     'finishing load
                    MLD(ArrayCount, 6) = A - x1    'distance A from end of element
                    MLD(ArrayCount, 7) = B - A     'distance B from start A+C
                    MLD(ArrayCount, 14) = 2     'load defined between 2 points

                End If

                'End point is on the far side of the next beam segment
                If B > ND(j + 1, 1) Then
                    'Increment array
                    ArrayCount = ArrayCount + 1

                    'Assign element values
                    MLD(ArrayCount, 1) = j      'beam element node 1
                    MLD(ArrayCount, 2) = j + 1    'beam element node 2
                    MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                    MLD(ArrayCount, 4) = w1     'starting load
                    ' The load is cut at node j + 1. The intensity there becomes the start value
                    ' that the next segment recomputes from A.
                    [wEnd] = w1 + slope * (ND(j + 1, 1) - A)
                    MLD(ArrayCount, 5) = [wEnd]     'finishing load
                    MLD(ArrayCount, 6) = A - x1    'distance A from end of element
                    ' The length covers only the part from A up to node j + 1. The rest is written
                    ' by later passes of the loop.
                    MLD(ArrayCount, 7) = ND(j + 1, 1) - A  'distance from start A+C
                    MLD(ArrayCount, 14) = 2     'load defined between 2 points

                End If

            ElseIf A <= ND(j, 1) And B >= ND(j + 1, 1) Then
                'This span has a complete UDL placed on it.
                'start and end points are outside the end
                'of the current beam segment

                'Increment array
                ArrayCount = ArrayCount + 1

                'Assign element values
                MLD(ArrayCount, 1) = j      'beam element node 1
                MLD(ArrayCount, 2) = j + 1    'beam element node 2
                MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                ' Intensity at node j, found by stepping from A along the slope. In the example,
                ' node 2 gives 2 + 2 * (2 - 1) = 4, and the segment end gives 4 + 2 * 2 = 8.
                w = w1 + slope * (x1 - A)
                [wEnd] = w + slope * L 'finishing load
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = [wEnd]
                MLD(ArrayCount, 6) = 0     'distance A from end of element
                MLD(ArrayCount, 7) = L     'distance from start to end (C)
                MLD(ArrayCount, 14) = 2     'load type flagged as UDL

            ElseIf A <= ND(j, 1) And (B > ND(j, 1) And B < ND(j + 1, 1)) Then
                'Start and end points within one beam segment
                'Increment array
                ArrayCount = ArrayCount + 1

                'Assign element values
                MLD(ArrayCount, 1) = j      'beam element node 1
                MLD(ArrayCount, 2) = j + 1    'beam element node 2
                MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                ' The load begins left of this segment and ends inside it, so the start is
                ' interpolated at node j. The finish is w2 itself, taken at B.
                w = w1 + slope * (x1 - A)
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w2     'finishing load
                MLD(ArrayCount, 6) = 0     'distance A from end of element
                ' The loaded length runs from node j to B.
                MLD(ArrayCount, 7) = B - x1   'distance from start A+C
                MLD(ArrayCount, 14) = 2     'load defined between 2 points

            End If

        Next j

    End Sub

    ''' <summary>
    ''' Constant-intensity version of calc_trap, with the same rows and columns. ArrayCount is
    ''' incremented before each write, so it always holds the last row used. The caller passes its
    ''' running count so successive loads append. Example: nodes at 0, 2 and 4 with A = 1, B = 3
    ''' give two rows. The first has offset 1 and length 1, the second offset 0 and length 1.
    ''' Together they cover B - A = 2.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        Dim j As Short
        Dim x1 As Double
        Dim L As Double

        ' A zero intensity writes no rows and leaves ArrayCount unchanged.
        If w = 0 Then Exit Sub 'there is no load


        For j = 1 To mNumbNodesTotal - 1
            ' Compute the span of each beam segment
            L = ND(j + 1, 1) - ND(j, 1)
            ' As in calc_trap, a load starting exactly on node j is taken by the first test. Here
            ' B equal to node j + 1 also counts as ending in the same segment.
            x1 = ND(j, 1)

            'starting point of the load is inside a beam segment
            If A >= ND(j, 1) And A < ND(j + 1, 1) Then
                'end point is inside the same beam segment
                If B <= ND(j + 1, 1) Then
                    'Increment array
                    ArrayCount = ArrayCount + 1

                    'Assign element values
                    MLD(ArrayCount, 1) = j      'beam element node 1
                    MLD(ArrayCount, 2) = j + 1    'beam element node 2
                    MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                    MLD(ArrayCount, 4) = w     'starting load
                    MLD(ArrayCount, 5) = w     'finishing load
                    MLD(ArrayCount, 6) = A - x1    'distance A from end of element
                    MLD(ArrayCount, 7) = B - A    'distance from start A+C
                    MLD(ArrayCount, 14) = 2     'load defined between 2 points

                End If

                'end point of the load is the next beam segment
                If B > ND(j + 1, 1) Then
                    'Increment array
                    ArrayCount = ArrayCount + 1

                    'Assign element values
                    MLD(ArrayCount, 1) = j      'beam element node 1
                    MLD(ArrayCount, 2) = j + 1    'beam element node 2
                    MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                    MLD(ArrayCount, 4) = w     'starting load
                    MLD(ArrayCount, 5) = w     'finishing load
                    MLD(ArrayCount, 6) = A - x1    'distance A from end of element
                    MLD(ArrayCount, 7) = ND(j + 1, 1) - A  'distance from start A+C
                    MLD(ArrayCount, 14) = 2     'load defined between 2 points

                End If
                'end of load is near the start of load and beyond the end
                'of the current beam segment
            ElseIf A <= ND(j, 1) And B >= ND(j + 1, 1) Then

                'Increment array
                'This span has a complete UDL placed on it.

                ArrayCount = ArrayCount + 1

                'Assign element values
                MLD(ArrayCount, 1) = j      'beam element node 1
                MLD(ArrayCount, 2) = j + 1    'beam element node 2
                MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                MLD(ArrayCount, 4) = w     'starting load
                MLD(ArrayCount, 5) = w     'finishing load
                MLD(ArrayCount, 6) = 0     'distance A from end of element
                ' Full coverage: offset 0 and the whole segment length L.
                MLD(ArrayCount, 7) = L     'distance from start to end
                MLD(ArrayCount, 14) = 2     'load type flagged as UDL

                'end of load is inside the current beam segment
            ElseIf A <= ND(j, 1) And (B > ND(j, 1) And B < ND(j + 1, 1)) Then

                'Same beam segment
                'Increment array
                ArrayCount = ArrayCount + 1

                'Assign element values
                MLD(ArrayCount, 1) = j      'beam element node 1
                MLD(ArrayCount, 2) = j + 1    'beam element node 2
                MLD(ArrayCount, 3) = 1     'beam local coord. load direction
                MLD(ArrayCount, 4) = w     'starting load
                MLD(ArrayCount, 5) = w     'finishing load
                MLD(ArrayCount, 6) = 0     'distance A from end of element
                ' The loaded length runs from node j to B, where the load ends inside this
                ' segment.
                MLD(ArrayCount, 7) = B - x1    'distance from start A+C
                MLD(ArrayCount, 14) = 2     'load defined between 2 points

            End If

        Next j

    End Sub

    ''' <summary>
    ''' Selects point-load entry. mLoadKey 1 to 4 (point, moment, UDL, trap) is the value cmdAddLoad
    ''' maps to the row type.
    ''' </summary>
    Private Sub picPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPoint.Click
        mLoadType = "point"
        mLoadKey = 1
        '**********************************************************************************
        'No need to set caption of load page as that is taken care of
        'when tabload's tab index is changed.
        '**********************************************************************************

        ' Set up a cloaked Point load table

        '**********************************************************************************
        'make load amount visible
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        '**********************************************************************************

        '**********************************************************************************
        'set text labels to appropriate point load values and focus
        lbl_load_w_0.Text = "P"                         'force magnitude label

        If mUnits = "SI" Then                          'units text label
            lbl_load_units_0.Text = "kN"
        Else
            lbl_load_units_0.Text = "kip"
        End If

        lbl_load_l_0.Text = "dist. a"
        '**********************************************************************************
        txt_load_w_0.Focus()

        ' Hiding the second magnitude and distance does not clear their text. cmdAddLoad still
        ' reads all four boxes with Val.
        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False

        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True

        ' A point load has no second distance, so its unit label is hidden.
        lbl_load_units_3.Visible = False

        ' Tab index 0 to 4 is span 1 to 5. Any other index posts no message.
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        ' Each load-type handler enables Add right after setting mLoadKey.
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Moment entry uses the same single magnitude and single distance as a point load.
    ''' </summary>
    Private Sub picMoment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picMoment.Click

        mLoadType = "mom"
        mLoadKey = 2

        '**********************************************************************************
        'No need to set caption of load page as that is taken care of
        'when tabload's tab index is changed.
        '**********************************************************************************

        ' Set up a cloaked moment table
        '**********************************************************************************
        'make load amount visible
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        '**********************************************************************************

        '**********************************************************************************
        'set text labels to appropriate point load values and focus
        lbl_load_w_0.Text = "M"                         'force magnitude label
        If mUnits = "SI" Then                          'units text label
            lbl_load_units_0.Text = "kNm"
        Else
            lbl_load_units_0.Text = "kip-ft"
        End If

        lbl_load_l_0.Text = "dist. a"
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        '**********************************************************************************
        txt_load_w_0.Focus()

        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_units_3.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' UDL entry takes one intensity w1 and two distances, a and b. The w2 row stays hidden.
    ''' </summary>
    Private Sub picUDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picUDL.Click

        mLoadType = "udl"
        mLoadKey = 3

        '**********************************************************************************
        'No need to set caption of load page as that is taken care of
        'when tabload's tab index is changed.
        '**********************************************************************************

        ' Set up a cloaked UDL load table
        '**********************************************************************************
        'make load amount visible
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        '**********************************************************************************


        '**********************************************************************************
        'set text labels to appropriate point load values and focus
        lbl_load_w_0.Text = "w1"                        'force magnitude label
        If mUnits = "SI" Then                          'units text label
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If

        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True

        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True

        lbl_load_l_0.Text = "dist. a"                   'distance to start of load label
        lbl_load_l_1.Visible = True
        txt_dist_l_1.Visible = True
        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If
        lbl_load_units_3.Visible = True

        lbl_load_l_1.Text = "dist. b"                   'distance to end of load label
        '**********************************************************************************


        txt_load_w_0.Focus()                    'focus to input box

        ' txt_load_w_1 keeps any earlier text while hidden.
        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_units_1.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Trapezoidal entry is the only one that shows both intensities and both distances.
    ''' </summary>
    Private Sub picTrap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picTrap.Click

        mLoadType = "trap"
        mLoadKey = 4
        '**********************************************************************************
        'No need to set caption of load page as that is taken care of
        'when tabload's tab index is changed.
        '**********************************************************************************
        ' Set up a cloaked TRAP load table

        lbl_load_w_0.Visible = True         'make load amount (0) visible
        lbl_load_w_1.Visible = True         'make load amount (1) visible
        lbl_load_l_0.Visible = True         'make load location (0) visible
        lbl_load_l_1.Visible = True         'make load location (1) visible

        lbl_load_w_0.Text = "w1"        'force magnitude label (0)
        lbl_load_w_1.Text = "w2"        'force magnitude label (1)

        lbl_load_l_0.Text = "dist. a"       'distance to start of load label
        lbl_load_l_1.Text = "dist. b"       'distance to end of load label

        txt_load_w_0.Visible = True     'no inputs yet, make visible
        txt_load_w_0.Focus()            'focus to input box (0)
        txt_load_w_1.Visible = True     'make visible
        txt_dist_l_0.Visible = True     'make visible
        txt_dist_l_1.Visible = True     'make visible

        If mUnits = "SI" Then    'Force unit (0)
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If

        If mUnits = "SI" Then
            lbl_load_units_1.Text = "kN/m"    'Force unit (1)
        Else
            lbl_load_units_1.Text = "kip/ft"    'Force unit (1)
        End If

        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"       'Distance distance unit (0)
        Else
            lbl_load_units_2.Text = "ft"       'Distance distance unit (0)
        End If
        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"       'Distance unit (1)
        Else
            lbl_load_units_3.Text = "ft"       'Distance unit (1)
        End If
        lbl_load_units_0.Visible = True
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True

    End Sub

    Private Sub cmdAddLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddLoad.Click

        'add the load(s) to lists
        Dim load_sum As Boolean = False
        Dim w1, w2, d1, d2 As Double
        Dim dgvCurrent As DataGridView
        Dim sType As String = ""

        ' Val reads the leading number and gives 0 for blank or non-numeric text, so an empty box
        ' counts as zero.
        w1 = Val(txt_load_w_0.Text)
        w2 = Val(txt_load_w_1.Text)
        d1 = Val(txt_dist_l_0.Text)
        d2 = Val(txt_dist_l_1.Text)
        DisplayError(lblError, "clear")
        ' Rejects input only when all four values are zero. A point load P = 10 at a = 0 passes
        ' this test.
        If w1 = 0 And w2 = 0 And d1 = 0 And d2 = 0 Then
            DisplayError(lblError, "Enter load and distance values")
            Exit Sub
        End If
        ' The span tab selects which grid receives the row.
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                dgvCurrent = dgvSpan1
            Case 1
                dgvCurrent = dgvSpan2
            Case 2
                dgvCurrent = dgvSpan3
            Case 3
                dgvCurrent = dgvSpan4
            Case 4
                dgvCurrent = dgvSpan5
        End Select

        Select Case mLoadKey
            Case 1
                sType = "point"
            Case 2
                sType = "moment"
            Case 3
                sType = "UDL"
            Case 4
                sType = "trapz."
        End Select

        ' The grid row is written before check_load_data runs. A True load_sum therefore does not
        ' undo it; it only skips the message reset and the redraw.
        WriteLoadToDGV(dgvCurrent, mLoadKey, sType, w1, w2, d1, d2)

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                ' Beam index in mcBeams is the tab index plus one. The check gets that span's
                ' length.
                check_load_data(mcBeams(1).span, mLoadKey, w1, w2, d1, d2, load_sum, 1)
            Case 1
                check_load_data(mcBeams(2).span, mLoadKey, w1, w2, d1, d2, load_sum, 2)
            Case 2
                check_load_data(mcBeams(3).span, mLoadKey, w1, w2, d1, d2, load_sum, 3)
            Case 3
                check_load_data(mcBeams(4).span, mLoadKey, w1, w2, d1, d2, load_sum, 4)
            Case 4
                check_load_data(mcBeams(5).span, mLoadKey, w1, w2, d1, d2, load_sum, 5)
        End Select

        ' When load_sum comes back True, the message from check_load_data stays on screen.
        If load_sum Then
            Exit Sub
        End If

        ' Clears any earlier warning before reposting the current span.
        DisplayWarning(lblError, "CLEAR")
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select


        DrawLoading()

    End Sub
    ''' <summary>
    ''' TextChanged fires on each keystroke, so the span is stored while typing. For example, "12.5"
    ''' stores 1, 12, 12, then 12.5. The value is kept even when CheckSpanInput reports a zero span.
    ''' </summary>
    Private Sub txtSpanL1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpanL1.TextChanged
        mcBeams(1).span = Val(txtSpanL1.Text)
        Dim bSpanZero As Boolean = False
        CheckSpanInput(bSpanZero)
        ' No redraw while a span is zero.
        If bSpanZero Then

        Else
            DrawLoading()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as txtSpanL1, for span 2.
    ''' </summary>
    Private Sub txtSpanL2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpanL2.TextChanged
        mcBeams(2).span = Val(txtSpanL2.Text)
        Dim bSpanZero As Boolean = False
        CheckSpanInput(bSpanZero)
        If bSpanZero Then

        Else
            DrawLoading()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as txtSpanL1, for span 3.
    ''' </summary>
    Private Sub txtSpanL3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpanL3.TextChanged
        mcBeams(3).span = Val(txtSpanL3.Text)
        Dim bSpanZero As Boolean = False
        CheckSpanInput(bSpanZero)
        If bSpanZero Then

        Else
            DrawLoading()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as txtSpanL1, for span 4.
    ''' </summary>
    Private Sub txtSpanL4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpanL4.TextChanged
        mcBeams(4).span = Val(txtSpanL4.Text)
        Dim bSpanZero As Boolean = False
        CheckSpanInput(bSpanZero)
        If bSpanZero Then

        Else
            DrawLoading()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as txtSpanL1, for span 5.
    ''' </summary>
    Private Sub txtSpanL5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpanL5.TextChanged
        mcBeams(5).span = Val(txtSpanL5.Text)
        Dim bSpanZero As Boolean = False
        CheckSpanInput(bSpanZero)
        If bSpanZero Then

        Else
            DrawLoading()
        End If
    End Sub
    ''' <summary>
    ''' Redraws after a grid cell edit is committed, so edited loads appear in the drawing.
    ''' </summary>
    Private Sub dgvSpan1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan1.CellEndEdit
        DrawLoading()
    End Sub
    Private Sub dgvSpan2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan2.CellEndEdit
        DrawLoading()
    End Sub
    Private Sub dgvSpan3_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan3.CellEndEdit
        DrawLoading()
    End Sub
    Private Sub dgvSpan4_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan4.CellEndEdit
        DrawLoading()
    End Sub
    Private Sub dgvSpan5_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan5.CellEndEdit
        DrawLoading()
    End Sub

    ''' <summary>
    ''' Loading a new section file resets the shape filter and sort order before filling the section
    ''' list.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionFile.SelectedIndexChanged

        mSectionDataFile = mSectData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)

        mSectData.Read_Input_File(mSectionDataFile, dlgOpen, False)

        ' The reset means a new file always lists every shape, in normal order.
        mSelectedShape = "ALL"

        mReverseOrder = False

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder, True)

        ' A file that gave no sections leaves nothing to select, so no index is set then. When the
        ' index changes, cboSections_SelectedIndexChanged runs and applies the section through
        ' SetSections.
        If mySectionCount > 0 Then cboSections.SelectedIndex = 0

        ' Stores the combo text, not the resolved path in mSectionDataFile. SaveSetting writes it
        ' under application "SpanAnalysis", section "Sectionfile", key "datafile".
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub
    ''' <summary>
    ''' "I" is the shape code passed to the filter.
    ''' </summary>
    Private Sub cmdShape_I_Click(sender As Object, e As EventArgs) Handles cmdShape_I.Click
        'find I shapes

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder, True)
        ' mSelectedShape changes only when sections were found. The reverse toggle therefore
        ' reuses the last filter that returned sections.
        If mySectionCount = 0 Then
            MsgBox("No I shape sections found.", vbInformation, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub
    ''' <summary>
    ''' "[" is the shape code passed for channels.
    ''' </summary>
    Private Sub cmdShape_C_Click(sender As Object, e As EventArgs) Handles cmdShape_C.Click
        'find channel shapes

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder, True)
        If mySectionCount = 0 Then
            MsgBox("No Channel shape sections found.", vbInformation, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub
    ''' <summary>
    ''' "[]" is the shape code passed for RHS/HSS.
    ''' </summary>
    Private Sub cmdShape_RHS_Click(sender As Object, e As EventArgs) Handles cmdShape_RHS.Click
        'find RHS/HSS shapes

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape("[]", cboSections, mReverseOrder, True)
        If mySectionCount = 0 Then
            MsgBox("No RHS/HSS shape sections found.", vbInformation, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If

    End Sub
    ''' <summary>
    ''' "O" is the shape code passed for pipe sections.
    ''' </summary>
    Private Sub cmdShape_CHS_Click(sender As Object, e As EventArgs) Handles cmdShape_CHS.Click
        'find pipe sections

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape("O", cboSections, mReverseOrder, True)
        If mySectionCount = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", vbInformation, "Shape not found")
        Else
            mSelectedShape = "O"
        End If
    End Sub
    Private Sub cmdShape_All_Click(sender As Object, e As EventArgs) Handles cmdShape_All.Click
        'find all shapes

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape("ALL", cboSections, mReverseOrder, True)
        If mySectionCount = 0 Then
            MsgBox("No sections found.", vbInformation, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub
    ''' <summary>
    ''' Re-lists with the current shape filter in the toggled order.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(sender As Object, e As EventArgs) Handles cmdShape_reverse.Click

        mReverseOrder = Not mReverseOrder  'toggle the setting

        Dim mySectionCount As Integer = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder, True)

    End Sub
    Private Sub cboSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSections.SelectedIndexChanged

        ' With Option Strict Off this compares as a string. No selection (Nothing) equals "", so a
        ' cleared list does not reach SetSections.
        If cboSections.SelectedItem = "" Then Exit Sub

        SetSections()

    End Sub
    ''' <summary>
    ''' Copies area and major-axis inertia from mBeamSection, or from the user boxes, onto every
    ''' checked span.
    ''' </summary>
    Private Sub cmdApplySections_Click() Handles cmdApplySections.Click
        Try

            If tabSection.TabPages(0).Focus Then

                Dim myBeam As cBeam

                Dim myColMetcInputFactor As Double

                ' 1/25.4 is inches per millimetre. Squaring it converts mm² to in², and the fourth
                ' power converts mm⁴ to in⁴. Example: 1000 mm² becomes 1000 / 645.16 ≈ 1.55 in²,
                ' and 1e8 mm⁴ becomes 1e8 / 416231.4 ≈ 240.25 in⁴. If mUnits is neither value, the
                ' factor keeps its default of 0.
                If mUnits = "SI" Then
                    myColMetcInputFactor = 1
                ElseIf mUnits = "US" Then
                    myColMetcInputFactor = (1 / 25.4)
                End If

                ' When All is checked, it takes precedence and the individual span boxes are
                ' ignored.
                If chkSectionAll.Checked Then '------------All beams
                    For Each myBeam In mcBeams
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "All = " & cboSections.Text
                        ' Area scales with the square of the length factor and inertia with its
                        ' fourth power.
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    Next myBeam
                Else

                    If chkSection1.Checked Then '------------------------Beam 1
                        myBeam = mcBeams(1)
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "1 = " & cboSections.Text
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    End If

                    If chkSection2.Checked Then '------------------------Beam 2
                        myBeam = mcBeams(2)
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "2 = " & cboSections.Text
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    End If

                    If chkSection3.Checked Then '------------------------Beam 3
                        myBeam = mcBeams(3)
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "3 = " & cboSections.Text
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    End If

                    If chkSection4.Checked Then '------------------------Beam 4
                        myBeam = mcBeams(4)
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "4 = " & cboSections.Text
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    End If

                    If chkSection5.Checked Then '------------------------Beam 5
                        myBeam = mcBeams(5)
                        myBeam.Description = cboSections.Text
                        myBeam.Notes = "5 = " & cboSections.Text
                        myBeam.Ax = mBeamSection.Area * myColMetcInputFactor ^ 2 'Beams elements do not take kN
                        myBeam.Ibend = mBeamSection.Imajor * myColMetcInputFactor ^ 4 'Beams elements do not take kN
                    End If

                End If
            Else ' tab 2

                ' User values are stored as typed, with no unit factor. Blank boxes give 0 through
                ' Val.
                Dim myUserArea = Val(txtUserArea.Text)
                Dim myUserIbend = Val(txtUserIbend.Text)
                Dim myBeam As cBeam

                ' When All is checked, it takes precedence here as well.
                If chkSectionAll.Checked Then '------------All beams
                    For Each myBeam In mcBeams
                        myBeam.Description = "User defined"
                        myBeam.Notes = "All = User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    Next myBeam
                Else

                    If chkSection1.Checked Then '------------------------Beam 1
                        myBeam = mcBeams(1)
                        myBeam.Description = "User def."
                        myBeam.Notes = "1 User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    End If

                    If chkSection2.Checked Then '------------------------Beam 2
                        myBeam = mcBeams(2)
                        myBeam.Description = "User def."
                        myBeam.Notes = "2 User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    End If

                    If chkSection3.Checked Then '------------------------Beam 3
                        myBeam = mcBeams(3)
                        myBeam.Description = "User def."
                        myBeam.Notes = "3 User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    End If

                    If chkSection4.Checked Then '------------------------Beam 4
                        myBeam = mcBeams(4)
                        myBeam.Description = "User def."
                        myBeam.Notes = "4 User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    End If

                    If chkSection5.Checked Then '------------------------Beam 5
                        myBeam = mcBeams(5)
                        myBeam.Description = "User def."
                        myBeam.Notes = "5 User defined"
                        myBeam.Ax = myUserArea 'Beams elements do not take kN
                        myBeam.Ibend = myUserIbend 'Beams elements do not take kN
                    End If

                End If
            End If

            ' Only reached when no exception was thrown, so the error label clears only after a
            ' full assignment.
            DisplayError(lblError, "Clear")

            ' Returns the button to the default system look, again only after success.
            cmdApplySections.BackColor = Color.FromKnownColor(KnownColor.Control)

            cmdApplySections.UseVisualStyleBackColor = True

        Catch ex As Exception

            ' Any exception lands here with one message. Spans assigned before the failure keep
            ' their new values.
            DisplayError(lblError, "Check spans to assign sections")

        End Try


    End Sub

End Class
End Namespace
