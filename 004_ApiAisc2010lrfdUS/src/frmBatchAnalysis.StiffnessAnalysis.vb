' Reads the beam span and end conditions from the form's controls into shared fields. For each
' load combination it builds a 2D stiffness model, solves it, and stores the deflection, moment
' and shear envelope on the combination before the code check runs. The text box and option-button
' handlers write mSpan, mEC_start and mEC_end, which RunStiffnessAnalyses later reads through
' Write2DStructureArrays. On every pass Write2DStructureArrays must run first, because it creates
' the node array ND that Write2DLoadArrays and its helpers use to place loads. CountMemberLoads
' sizes the load arrays in advance, so its skip and segment rules must stay in step with the calc_
' routines that fill those arrays.
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region
#Region "Declarations"
#End Region

    'UPGRADE_WARNING: Event picTrap.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub picTrap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picTrap.Click
        ' The two picture handlers differ only in the selector they pass: picTrap sends 2 to
        ' SelectLoad and picUDL sends 1.
        SelectLoad(2)
    End Sub
    'UPGRADE_WARNING: Event picUDL.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub picUDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picUDL.Click
        SelectLoad(1)
    End Sub

    Private Sub txt_span_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.TextChanged

        ' Val reads only the leading number, so "6.5 m" gives 6.5 and empty or non-numeric text
        ' gives 0. mSpan later sets the node spacing, so 0 stacks every node at x = 0.
        mSpan = Val(txt_span.Text)

    End Sub

    Private Sub txt_span_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.Enter
        ' Uses the same tint as DisplayListWarning to mark the box while it has focus, and Leave
        ' restores white.
        txt_span.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
    End Sub

    Private Sub txt_span_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.Leave
        txt_span.BackColor = System.Drawing.Color.White
    End Sub
    'UPGRADE_WARNING: Event mnuExit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    'UPGRADE_WARNING: Event Opt_ec_start_P.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_start_P_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_P.CheckedChanged
        ' Each start option stores a lowercase keyword in mEC_start, which Write2DStructureArrays
        ' matches exactly, and shows only its own picture. The Checked test matters because
        ' CheckedChanged also fires on the button being unchecked.
        If eventSender.Checked Then
            ' Pin
            mEC_start = "pin"
            im_ec_st_p.Visible = True
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = False
        End If

    End Sub
    'UPGRADE_WARNING: Event Opt_ec_start_F.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_start_F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_F.CheckedChanged
        If eventSender.Checked Then
            ' Fixed
            mEC_start = "fixed"
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = True
            im_ec_st_s.Visible = False
        End If
    End Sub
    'UPGRADE_WARNING: Event Opt_ec_start_S.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_start_S_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_S.CheckedChanged
        If eventSender.Checked Then
            ' Slide
            mEC_start = "slide"
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = True
        End If
    End Sub
    'UPGRADE_WARNING: Event Opt_ec_start_N.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_start_N_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_N.CheckedChanged
        If eventSender.Checked Then
            ' Free
            mEC_start = "free"
            ' Free hides all three start pictures. A free end also switches Write2DStructureArrays
            ' to a single support row.
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = False
        End If

    End Sub
    'UPGRADE_WARNING: Event Opt_ec_end_P.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_end_P_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_P.CheckedChanged
        ' The end options mirror the start ones, writing mEC_end and the im_ec_end pictures with
        ' the same four keywords.
        If eventSender.Checked Then
            ' Pin
            mEC_end = "pin"
            im_ec_end_p.Visible = True
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = False
        End If

    End Sub
    'UPGRADE_WARNING: Event Opt_ec_end_F.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_end_F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_F.CheckedChanged
        If eventSender.Checked Then
            ' Fixed
            mEC_end = "fixed"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = True
            im_ec_end_s.Visible = False
        End If
    End Sub
    'UPGRADE_WARNING: Event Opt_ec_end_S.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_end_S_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_S.CheckedChanged
        If eventSender.Checked Then
            ' Slide
            mEC_end = "slide"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = True
        End If

    End Sub
    'UPGRADE_WARNING: Event Opt_ec_end_N.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Opt_ec_end_N_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_N.CheckedChanged
        If eventSender.Checked Then
            ' Free
            mEC_end = "free"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = False
        End If

    End Sub
#Region "Error handling and Warning Handling"
    ''' <summary>
    ''' The text "CLEAR" in any letter case hides the list and empties it. Any other text is
    ''' appended, so messages accumulate until the next clear.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .Items.Clear()
            Else
                ' Errors are shown as white on red; DisplayListWarning differs only in using black
                ' on the highlight tint.
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .Items.Clear()
            Else
                .BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub
#End Region
#Region "Stiffness Analysis Code"
    ''' <summary>
    ''' For each combination a new solver object is built, filled and solved. Its results are
    ''' reduced to a signed governing deflection, a span-to-deflection ratio, the largest absolute
    ''' moment and the largest absolute shear, all stored on lc before RunCodeCheck sees it.
    ''' </summary>
    Private Sub RunStiffnessAnalyses()
        Dim Mi As Double
        Dim Mj As Double
        Dim Max_M As Double
        Dim Min_M As Double
        Dim Max_V As Double
        Dim Min_V As Double
        Dim Max_M_end As Double
        Dim Min_M_end As Double
        Dim Max_V_end As Double
        Dim Min_V_end As Double
        Dim Max_Delta As Double
        Dim Delta(,) As Double
        Dim EF_i(,) As Double
        Dim ND(,) As Double
        Dim l2D As cStiffnessAnalysis
        Dim lc As cBatchAnalysisLoadComb

        For Each lc In mcolLoadCombinations
            ' Write2DStructureArrays must come before Write2DLoadArrays on every pass, since it
            ' reallocates ND and the load writers find member positions from its node coordinates.
            l2D = New cStiffnessAnalysis

            '2D structure arrays are here...
            Write2DStructureArrays(l2D, ND)

            '2D Load arrays are here...
            Write2DLoadArrays(l2D, lc, ND)


            l2D.Solve2D()

            ' Element forces go both to lc through PassElementForcesIN and into the envelope
            ' below.
            l2D.PassElementForces(EF_i)
            l2D.PassDeflections(Delta)
            lc.PassElementForcesIN(EF_i)

            ' Scans column 2 of Delta from row 1 to its last row, matching the 1-based arrays
            ' built in this file.
            lc.MaxDelta = gMaximumArrayValue(Delta, 2, 1, UBound(Delta, 1))
            lc.MinDelta = gMinimumArrayValue(Delta, 2, 1, UBound(Delta, 1))

            ' do this to be consistent with max defln implmenetation
            lc.MaxDelta = -(lc.MaxDelta)
            lc.MinDelta = -(lc.MinDelta)

            ' After negation the larger magnitude wins and keeps its sign. For example, raw
            ' extremes 0.002 and -0.010 become -0.002 and 0.010, so Max_Delta is 0.010, and with
            ' mSpan 6 the ratio is 600. On a tie the negated minimum is used. A zero deflection
            ' makes the Double division give Infinity rather than raise an error.
            If Math.Abs(lc.MaxDelta) > Math.Abs(lc.MinDelta) Then
                Max_Delta = lc.MaxDelta
            Else
                Max_Delta = lc.MinDelta
            End If

            ' sign is important and shouldn't be needed but makes it easier to read the details windows
            lc.MaxDelta = Max_Delta

            ' convert to span to deflection ratio
            lc.AbsMaxSpan_Delta = Math.Abs(mSpan / Max_Delta)


            ' Columns 3 and 2 of EF_i are read as start moment and shear, and columns 6 and 5 as
            ' end moment and shear, as the Debug output labels them. Each column is scanned over
            ' every element row.
            Max_M = gMaximumArrayValue(EF_i, 3, 1, UBound(EF_i, 1))
            Min_M = gMinimumArrayValue(EF_i, 3, 1, UBound(EF_i, 1))
            Max_V = gMaximumArrayValue(EF_i, 2, 1, UBound(EF_i, 1))
            Min_V = gMinimumArrayValue(EF_i, 2, 1, UBound(EF_i, 1))

            Max_M_end = gMaximumArrayValue(EF_i, 6, 1, UBound(EF_i, 1))
            Min_M_end = gMinimumArrayValue(EF_i, 6, 1, UBound(EF_i, 1))
            Max_V_end = gMaximumArrayValue(EF_i, 5, 1, UBound(EF_i, 1))
            Min_V_end = gMinimumArrayValue(EF_i, 5, 1, UBound(EF_i, 1))


            Debug.Print("Max moment start " & Format(Max_M, "0.000"))
            Debug.Print("Min moment start " & Format(Min_M, "0.000"))
            Debug.Print("Max shear start " & Format(Max_V, "0.000"))
            Debug.Print("Min shear start" & Format(Min_V, "0.000"))

            Debug.Print("Max moment end " & Format(Max_M_end, "0.000"))
            Debug.Print("Min moment end " & Format(Min_M_end, "0.000"))
            Debug.Print("Max shear end " & Format(Max_V_end, "0.000"))
            Debug.Print("Min shear end" & Format(Min_V_end, "0.000"))

            ' Each end is reduced to its largest magnitude, then the two ends are compared. For
            ' example, start extremes 12 and -18 with end extremes 15 and -4 give Mi 18, Mj 15 and
            ' MomentMajor 18, so the stored value is never negative.
            If Math.Abs(Max_M) > Math.Abs(Min_M) Then
                Mi = Math.Abs(Max_M)
            Else
                Mi = Math.Abs(Min_M)
            End If

            If Math.Abs(Max_M_end) > Math.Abs(Min_M_end) Then
                Mj = Math.Abs(Max_M_end)
            Else
                Mj = Math.Abs(Min_M_end)
            End If

            If Mi > Mj Then
                lc.MomentMajor = Mi
            Else
                lc.MomentMajor = Mj
            End If


            ' Shear uses the same envelope, reusing Max_V and Max_V_end to hold the absolute
            ' governing values.
            If Math.Abs(Max_V) > Math.Abs(Min_V) Then
                Max_V = Math.Abs(Max_V)
            Else
                Max_V = Math.Abs(Min_V)
            End If
            If Math.Abs(Max_V_end) > Math.Abs(Min_V_end) Then
                Max_V_end = Math.Abs(Max_V_end)
            Else
                Max_V_end = Math.Abs(Min_V_end)
            End If

            If Max_V > Max_V_end Then
                lc.Shear = Max_V
            Else
                lc.Shear = Max_V_end
            End If

            ' Called once per combination, after all of that combination's results are on lc.
            RunCodeCheck(lc)


        Next

    End Sub

    ''' <summary>
    ''' Builds node, member and support-release arrays for a straight beam of m_i_points equally
    ''' spaced nodes on the x axis. It converts section properties from mS and hands everything,
    ''' with counts, to the solver. ND is ByRef because the caller passes the same array on to
    ''' Write2DLoadArrays.
    ''' </summary>
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef ND(,) As Double)
        '*************************
        Dim j As Int16
        Dim m As Integer
        Dim mem(,) As Double
        Dim A As Double
        Dim Izz As Double
        Dim msr As Integer
        Dim msp As Integer
        Dim NR(,) As Double
        Dim xspa As Double
        Dim acell As String

        Dim l2Da As cStiffnessAnalysis

        ' A free end on either side leaves only one supported node, so there is one release row;
        ' otherwise both end nodes get a row.
        If mEC_start = "free" Or mEC_end = "free" Then
            ' load point - one release
            msr = 1
        Else
            ' load distributed
            msr = 2
        End If

        msp = 0

        'NODES....
        ReDim ND(m_i_points, 2)

        ' Spacing example: span 6 with 7 points gives xspa 1 and nodes at 0 through 6. At least
        ' two points are needed for any member to exist.
        xspa = mSpan / (m_i_points - 1)

        For j = 1 To m_i_points
            ND(j, 1) = (j - 1) * xspa
            ND(j, 2) = 0.0#
        Next 
        ' Setting the last node straight to mSpan stops rounding in (j - 1) * xspa from leaving it
        ' short of the span. The load routines' "A <= next node" tests need that end value to
        ' catch loads at the span end.
        ND(m_i_points, 1) = mSpan

        'MEMBERS and propertied
        m = m_i_points - 1
        ' Member j runs from node j to node j + 1. Columns 3 to 5 hold A, Izz and 1.0, and columns
        ' 6 to 8 stay zero.
        ReDim mem(m, 8)


        acell = UCase(mS.Units)

        ' Converts to metre units: MM divides area by 1000^2 and Ixx by 1000^4, and INCH
        ' multiplies by 0.0254^2 and 0.0254^4, so 5000 mm2 becomes 0.005. Any other unit string
        ' leaves A and Izz at zero.
        Select Case acell
            Case "MM"
                A = mS.Area / 1000 ^ 2
                Izz = mS.Ixx / 1000 ^ 4
            Case "M"
                A = mS.Area
                Izz = mS.Ixx
            Case "INCH"
                A = mS.Area * 0.0254 ^ 2
                Izz = mS.Ixx * 0.0254 ^ 4
        End Select

        With l2D
            For j = 1 To m

                mem(j, 1) = j
                mem(j, 2) = j + 1
                mem(j, 3) = A
                mem(j, 4) = Izz
                mem(j, 5) = 1.0#

            Next j


            '---
            'Support Release Codes
            '---
            ReDim NR(msr, 8)
            ' Each release row holds a node number in column 1 and a code in column 2: 12 for pin,
            ' 123 for fixed and 13 for slide. With one row, only fixed at one end and free at the
            ' other, in either order, fills it.
            If msr = 1 Then
                If mEC_start = "fixed" And mEC_end = "free" Then
                    NR(1, 1) = 1
                    NR(1, 2) = 123
                ElseIf mEC_start = "free" And mEC_end = "fixed" Then
                    ' load point - one release
                    NR(1, 1) = m_i_points
                    NR(1, 2) = 123
                End If
            Else
                ' load distributed
                Select Case mEC_start
                    Case "pin"
                        NR(1, 1) = 1
                        NR(1, 2) = 12
                    Case "fixed"
                        NR(1, 1) = 1
                        NR(1, 2) = 123
                    Case "slide"
                        NR(1, 1) = 1
                        NR(1, 2) = 13
                    Case "free"
                    ' Any keyword outside the four stops the whole application through MsgBox and
                    ' End. "free" cannot reach this branch because msr would then be 1.
                    Case Else
                        MsgBox("fallthrough in write2Dstructurearrays start")
                        End
                End Select
                Select Case mEC_end
                    Case "pin"
                        NR(2, 1) = m_i_points
                        NR(2, 2) = 12
                    Case "fixed"
                        NR(2, 1) = m_i_points
                        NR(2, 2) = 123
                    Case "slide"
                        NR(2, 1) = m_i_points
                        NR(2, 2) = 13
                    Case "free"
                    Case Else
                        MsgBox("fallthrough in write2Dstructurearrays start")
                        End
                End Select
            End If


            'Analysis Data
            l2Da = l2D

            ' l2Da refers to the same object as l2D, so these settings land on the solver the
            ' caller passed in. Eyoung is one value for every member.
            With l2Da

                .Eyoung = 2.05E+08
                .NumberofNodes = m_i_points
                .NumberofMembers = m
                .NumberofSupportReleases = msr
                .NumberofSupportSprings = msp

                .PassNodeArray(ND)
                .PassMemberArray(mem)
                .PassSupportReleaseArray(NR)

            End With

        End With


    End Sub

    ''' <summary>
    ''' Counts loads first to size the arrays, then turns each nonzero load into member-load rows
    ''' (MLD) or node-load rows (NLD). It merges node loads sharing a node and column 2 code, drops
    ''' emptied rows, and passes arrays and counts to the solver. Every load value is negated before
    ''' conversion.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2D As cStiffnessAnalysis, ByRef colLoads As cBatchAnalysisLoadComb, ByRef ND(,) As Double)
        Dim Nln As Int16
        Dim mln As Int16


        Dim NLD(,) As Double
        Dim MLD(,) As Double
        Dim NODF(,) As Double
        Dim ND_count As Short
        ND_count = 0

        Nln = 0
        mln = 0

        ' The counters start at 0 and are raised ByRef. CountMemberLoads skips exactly the zero
        ' loads the loop below skips, keeping its counts aligned with the rows written.
        CountMemberLoads(colLoads, ND, Nln, mln)

        ' NLD and NODF are allocated only when there is at least one moment. With none, the later
        ' loops do not run and NLD is recreated as a single zero row with a count of 0.
        If Nln > 0 Then
            ReDim NLD(Nln, 3)
            ReDim NODF(Nln, 3)
        End If

        ' NLD then MLD
        ReDim MLD(mln, 14)


        ' c_work is the running NLD row for calc_mom, while ND_count is the running MLD row shared
        ' by the point, UDL and trapezoid writers.
        Dim c_work As Short

        For Each lod As cBatchAnalysisLoad In colLoads.GetLoadsCollection
            Select Case lod.LoadKey

                Case LoadType.mPoint
                    If lod.LoadValue1 <> 0 Then
                        calc_point(-lod.LoadValue1, lod.LoadDistance_a, ND, MLD, ND_count)
                    Else
                        Continue For
                    End If

                Case LoadType.mMoment

                    If lod.LoadValue1 <> 0 Then
                        ' NLD indexing changed
                        calc_mom(-lod.LoadValue1, lod.LoadDistance_a, ND, NLD, c_work)
                    Else
                        Continue For
                    End If

                Case LoadType.mUDL
                    If lod.LoadValue1 <> 0 Then
                        calc_UDL(-lod.LoadValue1, lod.LoadDistance_a, lod.LoadDistance_b, ND, MLD, ND_count)
                    Else
                        Continue For
                    End If
                Case LoadType.mTrapezoid
                    ' this will give false negatives - all the to be proud of
                    If lod.LoadValue1 = 0 And lod.LoadValue2 = 0 Then
                        Continue For
                    Else
                        calc_trap(-lod.LoadValue1, -lod.LoadValue2, lod.LoadDistance_a, lod.LoadDistance_b, ND, MLD, ND_count)
                    End If

                ' An unknown load key only shows a message, and the loop moves on to the next
                ' load.
                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
        Next

        Dim js As Int16
        Dim jc As Int16
        ' When rows js and jc share a node and column 2 code, jc's value is added into js and jc
        ' is zeroed. For example, moments of 5 and -2 at node 4 become one row of 3 plus an empty
        ' row. Zeroed rows that match each other only add zero.
        For js = 1 To Nln
            For jc = 1 To Nln
                If js <> jc Then


                    If NLD(js, 1) = NLD(jc, 1) And NLD(js, 2) = NLD(jc, 2) Then
                        ' then add
                        NLD(js, 3) = NLD(js, 3) + NLD(jc, 3)
                        NLD(jc, 1) = 0
                        NLD(jc, 2) = 0
                        NLD(jc, 3) = 0
                    End If

                End If
            Next
        Next

        ' load array must be just right
        ' NLD
        Dim k As Int16
        Dim load_count As Int16

        ' NODF holds a copy so NLD can be reallocated. Rows whose node is 0 are the ones emptied
        ' by the merge and are dropped.
        load_count = 0
        For k = 1 To Nln
            NODF(k, 1) = NLD(k, 1)
            NODF(k, 2) = NLD(k, 2)
            NODF(k, 3) = NLD(k, 3)

            If NODF(k, 1) <> 0 Then
                load_count = load_count + 1
            End If
        Next

        ' ReDim without Preserve clears NLD, so the kept rows are copied back from NODF in their
        ' original order.
        ReDim NLD(load_count, 3)
        load_count = 0
        For k = 1 To Nln
            If NODF(k, 1) <> 0 Then
                load_count = load_count + 1
                NLD(load_count, 1) = NODF(k, 1)
                NLD(load_count, 2) = NODF(k, 2)
                NLD(load_count, 3) = NODF(k, 3)
            End If

        Next

        ' The solver receives the compacted node-load count, while mln keeps its pre-counted
        ' value.
        Nln = load_count

        With l2D

            .NumberofNodeLoads = Nln
            .NumberofMemberLoads = mln

            .PassMemberLoadArray(MLD)
            .PassNodeLoadArray(NLD)

        End With

    End Sub

    ''' <summary>
    ''' Pre-counts rows for Write2DLoadArrays: point, UDL and trapezoid loads add member rows, and
    ''' moments add node rows. Counts are added onto the ByRef arguments, so the caller must start
    ''' them at zero.
    ''' </summary>
    Private Sub CountMemberLoads(ByRef colLoads As cBatchAnalysisLoadComb, ByRef ND(,) As Double, ByRef NodeLoadCount As Int16, ByRef MemberLoadCount As Int16)
        Dim Aval As Double
        Dim Bval As Double
        Dim j As Int16

        For Each lod As cBatchAnalysisLoad In colLoads.GetLoadsCollection
            Debug.Print("In count memberloads. LC ID = " & colLoads.LoadCombNumber)
            Debug.Print("In count memberloads. L row_i = " & CStr(lod.Row_i))
            Aval = lod.LoadDistance_a
            Bval = lod.LoadDistance_b

            Select Case lod.LoadKey
                Case LoadType.mPoint
                    ' point loads
                    If lod.LoadValue1 = 0 Then GoTo SkipMember
                    ' A load at 0 counts once. Otherwise each segment with x(j) < a <= x(j+1)
                    ' counts, so a load exactly on an interior node falls in the segment ending
                    ' there, and a position outside 0 to mSpan counts nothing.
                    For j = 1 To m_i_points - 1
                        If Aval = 0 Then
                            MemberLoadCount = MemberLoadCount + 1
                            GoTo SkipMember
                        End If
                        If Aval > ND(j, 1) And Aval <= ND(j + 1, 1) Then
                            MemberLoadCount = MemberLoadCount + 1

                        End If
                    Next

                Case LoadType.mMoment
                    If lod.LoadValue1 = 0 Then GoTo SkipMember
                    ' moments
                    For j = 1 To m_i_points - 1
                        If Aval = 0 Then
                            NodeLoadCount = NodeLoadCount + 1
                            GoTo SkipMember
                        End If
                        If Aval > ND(j, 1) And Aval <= ND(j + 1, 1) Then
                            NodeLoadCount = NodeLoadCount + 1

                        End If
                    Next

                    ' UDLs and trapezoids in batch analysis
                Case LoadType.mUDL, LoadType.mTrapezoid
                    ' Skips a UDL whose first value is 0, and a trapezoid only when both values
                    ' are 0, the same test Write2DLoadArrays applies.
                    If lod.LoadValue1 = 0 And (lod.LoadValue2 = 0 Or lod.LoadKey = LoadType.mUDL) Then GoTo SkipMember
                    For j = 1 To m_i_points - 1
                        ' Counts one row for every segment overlapping a to b: the segment holding
                        ' a counts once whichever side b lies on, each segment fully inside
                        ' counts, and the segment holding b counts. With nodes at 0, 1, 2, 3 and a
                        ' 0.5, b 2.5 this gives 3.
                        If (Aval >= ND(j, 1)) And (Aval < ND(j + 1, 1)) Then
                            If Bval <= ND(j + 1, 1) Then

                                MemberLoadCount = MemberLoadCount + 1

                            End If
                            If Bval > ND(j + 1, 1) Then

                                MemberLoadCount = MemberLoadCount + 1

                            End If
                        Else

                            ' new code to handle the node to node loads
                            If (Aval <= ND(j, 1)) And (Bval >= ND(j + 1, 1)) Then

                                MemberLoadCount = MemberLoadCount + 1


                            ElseIf (Aval <= ND(j, 1)) And ((Bval > ND(j, 1)) And (Bval < ND(j + 1, 1))) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                        End If

                    Next

            End Select
SkipMember:
        Next

    End Sub



    ''' <summary>
    ''' Puts a concentrated moment as one NLD row on the nearer node of the segment holding A, with
    ''' column 2 always 3; an A of 0 goes to node 1. ArrayCount must stay within the size
    ''' CountMemberLoads produced.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef NLD(,) As Double, ByRef ArrayCount As Int16)
        Dim j As Int16
        Dim point_to_load As Int16

        If Mom = 0 Then Exit Sub

        For j = 1 To m_i_points - 1

            If A = 0 Then
                ArrayCount = ArrayCount + 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit Sub
            End If

            If A > ND(j, 1) And A <= ND(j + 1, 1) Then
                ArrayCount = ArrayCount + 1
                ' Ties go to the lower node. With nodes at 0, 1, 2, a moment at 1.4 lands on node
                ' 2 (x 1) and one at 1.6 on node 3 (x 2).
                If A - ND(j, 1) <= ND(j + 1, 1) - A Then
                    point_to_load = j
                Else
                    point_to_load = j + 1
                End If
                NLD(ArrayCount, 1) = point_to_load
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
            End If

        Next

    End Sub
    ''' <summary>
    ''' Writes a point load as one MLD row on the member containing A. Columns 1 and 2 are its
    ''' nodes, column 4 the load, column 6 the distance from the member start, and columns 3 and 14
    ''' are always 2.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Int16)

        Dim j As Int16

        If p = 0 Then Exit Sub

        ' A load at 0 goes on member 1 with local distance 0, because the segment test below
        ' excludes the first node.
        If A = 0 Then

            ArrayCount = ArrayCount + 1

            MLD(ArrayCount, 1) = 1
            MLD(ArrayCount, 2) = 2
            MLD(ArrayCount, 3) = 2
            MLD(ArrayCount, 4) = p
            MLD(ArrayCount, 6) = A
            MLD(ArrayCount, 14) = 2
            Exit Sub
        End If

        For j = 1 To m_i_points - 1

            Dim xL As Double

            xL = ND(j, 1)
            If A > ND(j, 1) And A <= ND(j + 1, 1) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = j
                MLD(ArrayCount, 2) = j + 1
                MLD(ArrayCount, 3) = 2
                MLD(ArrayCount, 4) = p
                ' Local distance example: with nodes every 1.5, an A of 4 picks member 3 to 4 and
                ' stores 4 - 3 = 1.0.
                MLD(ArrayCount, 6) = A - xL
                MLD(ArrayCount, 14) = 2

            End If
        Next

    End Sub


#End Region


End Class
