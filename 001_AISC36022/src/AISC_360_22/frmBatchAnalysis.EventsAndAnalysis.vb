' Handles the batch-analysis form's input events and runs a beam analysis for each load
' combination. Input handlers record the section, span and end conditions in the form's fields and
' add load rows to the grid, and selecting a section recalculates its properties and immediately
' reruns the analyses. For each combination, RunStiffnessAnalyses splits the span into m_i_points
' equally spaced nodes, writes the node, member and support arrays, then turns the combination's
' loads into node and member load arrays before solving. From the solver's deflections and element
' forces it stores the governing deflection, moment and shear on the combination and passes it to
' RunCodeCheck. CountMemberLoads must agree with the calc_ routines, because its counts size the
' arrays they fill.
#Region "Imports"

Imports AISC_360_22.MathFunctions

#End Region 'Imports

Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Public dlgFileSave As System.Windows.Forms.SaveFileDialog

#End Region

    ''' <summary>
    ''' Properties of the selected section, rebuilt on each list selection; Write2DStructureArrays
    ''' reads its units, area and Ixx from here.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' End condition at the first node: "pin", "fixed", "slide" or "free", set by the option
    ''' buttons and matched by exact string in Write2DStructureArrays.
    ''' </summary>
    Private mEC_start As String
    ''' <summary>
    ''' Same as mEC_start, for the last node.
    ''' </summary>
    Private mEC_end As String
    ''' <summary>
    ''' Beam span parsed from txt_span; it spaces the nodes and is the numerator of the
    ''' span/deflection ratio.
    ''' </summary>
    Private mSpan As Double
    Private mcolBasicLoads As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Load combinations; RunStiffnessAnalyses analyses each one on its own and writes its results
    ''' back to it.
    ''' </summary>
    Private mcolLoadCombinations As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Number of nodes along the span; the members number one fewer, so it must be at least 2 for
    ''' the node spacing to be finite.
    ''' </summary>
    Private m_i_points As Short

    ''' <summary>
    ''' Writes every field of each basic load to the debug output, with a blank line after each
    ''' load.
    ''' </summary>
    Private Sub DeBugLoads()
        Dim d As cBatchAnalysisLoad
        For Each d In mcolBasicLoads
            Debug.Print("basic load")
            Debug.Print("load id = " & d.LoadID)
            Debug.Print("desc = " & d.Description)
            Debug.Print("axial = " & d.Axial)
            Debug.Print("Myy = " & d.MomentMinor)
            Debug.Print("load type = " & d.LoadType)
            Debug.Print("load axes = " & d.LoadAxes)
            Debug.Print("load direction = " & d.LoadDirection)
            Debug.Print("Value 1 = " & d.LoadValue1)
            Debug.Print("distance a = " & d.LoadDistance_a)
            Debug.Print("value2 = " & d.LoadValue2)
            Debug.Print("distance b = " & d.LoadDistance_b)
            Debug.Print("")
        Next d
    End Sub

    ''' <summary>
    ''' Appends a grid row and marks its type in cell index 4: 0 gives "P", 1 "U", 2 "T", 3 "M"; any
    ''' other index leaves the cell empty.
    ''' </summary>
    Private Sub SelectLoad(ByRef Index As Short)
        grdLoads.Rows.Add()
        ' The new row is always last, so its index is the row count minus one.
        Dim i As Short = grdLoads.Rows.Count - 1
        Dim j As Short = 4

        Select Case Index
            Case 0
                grdLoads.Rows(i).Cells(j).Value = "P"
            Case 1
                grdLoads.Rows(i).Cells(j).Value = "U"
            Case 2
                grdLoads.Rows(i).Cells(j).Value = "T"
            Case 3
                grdLoads.Rows(i).Cells(j).Value = "M"
        End Select

    End Sub

    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstSections.SelectedIndexChanged
        ' A fresh object is built each time so that no values from the previous section carry
        ' over.
        mS = New cSectionProperties()
        mSectData.CalculateSectionProps(mS, lstSections.SelectedIndex, "")
        lbl_section.Text = mS.UserDescription
        ' Calls the run-analyses click handler directly, so the results follow every selection
        ' change.
        cmdRunAnalyses_Click(cmdRunAnalyses, New System.EventArgs())
    End Sub

    Public Sub mnuFileOpen_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileOpen.Click
        With dlgFileOpen
            .Title = "Open existing load file"
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The inner parentheses pass the file name by value; the name enters the
                ' recent-files list only when RestoreData returns True.
                If RestoreData((.FileName)) Then
                    m_MruList.Add(dlgFileOpen.FileName)
                End If
            End If

        End With


    End Sub

    Public Sub mnuFileSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileSave.Click
        With dlgFileSave
            .Title = "Save load data"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Unlike opening, the recent-files entry is added without checking the result of
                ' SaveData.
                SaveData(.FileName)
                m_MruList.Add(dlgFileSave.FileName)
            End If
        End With
    End Sub

    Private Sub picMoment_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles picMoment.Click
        ' Moment picture; index 3 makes SelectLoad write "M".
        Dim Index As Short = 3
        SelectLoad(Index)
    End Sub

    Private Sub picPoint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles picPoint.Click
        ' Point-load picture; index 0 makes SelectLoad write "P".
        Dim Index As Short = 0
        SelectLoad(Index)
    End Sub

    Private Sub picTrap_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles picTrap.Click
        ' Trapezoidal-load picture; index 2 makes SelectLoad write "T".
        Dim Index As Short = 2
        SelectLoad(Index)

    End Sub

    Private Sub picUDL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles picUDL.Click
        ' Uniform-load picture; index 1 makes SelectLoad write "U".
        Dim Index As Short = 1
        SelectLoad(Index)
    End Sub

    Private Sub txt_span_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_span.TextChanged
        ' Val reads the leading number and ignores the rest, so "6.5m" gives 6.5 and non-numeric
        ' text gives 0.
        mSpan = Val(txt_span.Text)
    End Sub

    Private Sub txt_span_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_span.Enter
        ' Highlights the field while it has focus, using the same colour as the warning list;
        ' Leave restores white.
        txt_span.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
    End Sub

    Private Sub txt_span_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_span.Leave
        txt_span.BackColor = System.Drawing.Color.White
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub Opt_ec_start_P_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_start_P.CheckedChanged
        ' CheckedChanged also fires for the button being cleared, so only the newly checked button
        ' updates the state.
        If eventSender.Checked Then
            ' Each start option stores the word that Write2DStructureArrays matches and shows only
            ' the matching support image.
            mEC_start = "pin"
            im_ec_st_p.Visible = True
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = False
        End If
    End Sub

    Private Sub Opt_ec_start_F_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_start_F.CheckedChanged
        If eventSender.Checked Then
            mEC_start = "fixed"
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = True
            im_ec_st_s.Visible = False

        End If
    End Sub

    Private Sub Opt_ec_start_S_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_start_S.CheckedChanged
        If eventSender.Checked Then
            mEC_start = "slide"
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = True
        End If
    End Sub

    Private Sub Opt_ec_start_N_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_start_N.CheckedChanged
        If eventSender.Checked Then
            ' "free" hides all three start images because that end has no support to draw.
            mEC_start = "free"
            im_ec_st_p.Visible = False
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = False
        End If
    End Sub

    Private Sub Opt_ec_end_P_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_end_P.CheckedChanged
        If eventSender.Checked Then
            ' The end-condition handlers mirror the start ones but write mEC_end and toggle the
            ' end images.
            mEC_end = "pin"
            im_ec_end_p.Visible = True
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = False
        End If
    End Sub

    Private Sub Opt_ec_end_F_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_end_F.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "fixed"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = True
            im_ec_end_s.Visible = False
        End If
    End Sub

    Private Sub Opt_ec_end_S_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_end_S.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "slide"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = True
        End If
    End Sub

    Private Sub Opt_ec_end_N_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Opt_ec_end_N.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "free"
            im_ec_end_p.Visible = False
            im_ec_end_f.Visible = False
            im_ec_end_s.Visible = False
        End If
    End Sub

    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            ' Text "clear" in any letter case hides and empties the list; any other text is
            ' appended and shown in white on red.
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .Items.Clear()
            Else
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        With lst
            ' Same as DisplayListError but with black text on the highlight colour; clearing
            ' leaves the last colours in place.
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

    Private Sub RunStiffnessAnalyses()
        Dim l2D As cStiffnessAnalysis
        Dim ForceArray(,) As Double
        Dim DeflArray(,) As Double
        Dim myLC As cBatchAnalysisLoadComb
        Dim ND(,) As Double
        Dim MaxDeflValue As Double
        Dim MaxMomentStartValue As Double
        Dim MinMomentStartValue As Double
        Dim MaxShearStartValue As Double
        Dim MinShearStartValue As Double
        Dim MaxMomentEndValue As Double
        Dim MinMomentEndValue As Double
        Dim MaxShearEndValue As Double
        Dim MinShearEndValue As Double


        For Each myLC In mcolLoadCombinations
            ' A new solver for each combination keeps the loads of one combination out of the
            ' next.
            l2D = New cStiffnessAnalysis()
            ' Must run before Write2DLoadArrays, because it ReDims ND with the node coordinates
            ' that the load routines use to place each load.
            Write2DStructureArrays(l2D, ND)
            Write2DLoadArrays(l2D, myLC, ND)
            l2D.Solve2D()
            l2D.PassElementForces(ForceArray)
            l2D.PassDeflections(DeflArray)

            ' Hands the raw element forces to the combination before they are reduced to envelope
            ' values.
            myLC.PassElementForcesIN(ForceArray)

            ' The extreme-value helpers are given index 2 and the range 1 to the first-dimension
            ' upper bound of the deflection array.
            myLC.MaxDelta = MathFunctions.gMaximumArrayValue(DeflArray, 2, 1, UBound(DeflArray, 1))
            myLC.MinDelta = MathFunctions.gMinimumArrayValue(DeflArray, 2, 1, UBound(DeflArray, 1))

            ' Both extremes are negated, and then the one of larger magnitude becomes MaxDelta:
            ' max 0.002 and min -0.010 become -0.002 and 0.010, so MaxDelta is 0.010.
            myLC.MaxDelta = -myLC.MaxDelta
            myLC.MinDelta = -myLC.MinDelta

            If Math.Abs(myLC.MaxDelta) > Math.Abs(myLC.MinDelta) Then
                MaxDeflValue = myLC.MaxDelta
            Else
                MaxDeflValue = myLC.MinDelta
            End If

            myLC.MaxDelta = MaxDeflValue
            ' Span over peak deflection as a positive ratio, so 6 / 0.010 gives 600; a zero peak
            ' makes this Double division infinite instead of raising an error.
            myLC.AbsMaxSpan_Delta = Math.Abs(mSpan / MaxDeflValue)

            ' The start moment and shear extremes read index 3 and 2, and the end ones read 6 and
            ' 5, all over 1 to the first-dimension upper bound.
            MaxMomentStartValue = gMaximumArrayValue(ForceArray, 3, 1, UBound(ForceArray, 1))
            MinMomentStartValue = gMinimumArrayValue(ForceArray, 3, 1, UBound(ForceArray, 1))

            MaxShearStartValue = gMaximumArrayValue(ForceArray, 2, 1, UBound(ForceArray, 1))
            MinShearStartValue = gMinimumArrayValue(ForceArray, 2, 1, UBound(ForceArray, 1))

            MaxMomentEndValue = gMaximumArrayValue(ForceArray, 6, 1, UBound(ForceArray, 1))
            MinMomentEndValue = gMinimumArrayValue(ForceArray, 6, 1, UBound(ForceArray, 1))

            MaxShearEndValue = gMaximumArrayValue(ForceArray, 5, 1, UBound(ForceArray, 1))
            MinShearEndValue = gMinimumArrayValue(ForceArray, 5, 1, UBound(ForceArray, 1))


            Debug.Print("Max moment start " & Format(MaxMomentStartValue, "0.000"))
            Debug.Print("Min moment start " & Format(MinMomentStartValue, "0.000"))
            Debug.Print("Max shear start " & Format(MaxShearStartValue, "0.000"))
            Debug.Print("Min shear start" & Format(MinShearStartValue, "0.000"))

            Debug.Print("Max moment end " & Format(MaxMomentEndValue, "0.000"))
            Debug.Print("Min moment end " & Format(MinMomentEndValue, "0.000"))
            Debug.Print("Max shear end " & Format(MaxShearEndValue, "0.000"))
            Debug.Print("Min shear end" & Format(MinShearEndValue, "0.000"))

            ' Each pair collapses to its larger magnitude, and then the larger end wins: start 12
            ' and -30 gives 30, end 25 and -5 gives 25, so MomentMajor is 30.
            If Math.Abs(MaxMomentStartValue) > Math.Abs(MinMomentStartValue) Then
                MaxMomentStartValue = Math.Abs(MaxMomentStartValue)
            Else
                MaxMomentStartValue = Math.Abs(MinMomentStartValue)
            End If

            If Math.Abs(MaxMomentEndValue) > Math.Abs(MinMomentEndValue) Then
                MaxMomentEndValue = Math.Abs(MaxMomentEndValue)
            Else
                MaxMomentEndValue = Math.Abs(MinMomentEndValue)
            End If

            If MaxMomentStartValue > MaxMomentEndValue Then
                myLC.MomentMajor = MaxMomentStartValue
            Else
                myLC.MomentMajor = MaxMomentEndValue
            End If

            ' Shear is enveloped the same way as moment, on absolute values, so sign does not
            ' matter.
            If Math.Abs(MaxShearStartValue) > Math.Abs(MinShearStartValue) Then
                MaxShearStartValue = Math.Abs(MaxShearStartValue)
            Else
                MaxShearStartValue = Math.Abs(MinShearStartValue)
            End If

            If Math.Abs(MaxShearEndValue) > Math.Abs(MinShearEndValue) Then
                MaxShearEndValue = Math.Abs(MaxShearEndValue)
            Else
                MaxShearEndValue = Math.Abs(MinShearEndValue)
            End If

            If MaxShearStartValue > MaxShearEndValue Then
                myLC.Shear = MaxShearStartValue
            Else
                myLC.Shear = MaxShearEndValue
            End If

            ' Runs only after MaxDelta, MomentMajor and Shear are set on the combination.
            RunCodeCheck(myLC)

        Next
    End Sub

    ''' <summary>
    ''' Builds the node, member and support arrays for an equally spaced beam and passes them, with
    ''' their counts, to the solver; ND goes back by reference for the load routines.
    ''' </summary>
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef ND(,) As Double)

        Dim LbCount As Short
        Dim SpCount As Short
        Dim MD(,) As Double
        Dim SRD(,) As Double
        Dim ts As Short
        Dim DL As Double
        Dim Area As Double
        Dim Izz As Double

        ' Any free end leaves at most one restrained node; otherwise both ends get a support row.
        If (mEC_start = "free") Or (mEC_end = "free") Then
            LbCount = 1
        Else
            LbCount = 2
        End If

        ' No spring supports are ever written.
        SpCount = 0


        ' Index 0 in either dimension is unused; nodes run from 1 to m_i_points, with x in column
        ' 1 and y, always 0, in column 2.
        ReDim ND(m_i_points, 2)
        ' A 6 m span with 13 points gives DL = 0.5 and x = 0, 0.5, ... 6.
        DL = mSpan / (m_i_points - 1)

        For ts = 1 To m_i_points
            ND(ts, 1) = (ts - 1) * DL
            ND(ts, 2) = 0
        Next ts

        ' Puts the last node exactly on the span, removing any rounding in (ts - 1) * DL.
        ND(m_i_points, 1) = mSpan
        ReDim MD(m_i_points - 1, 8)


        ' Converts section properties to metres: mm² / 1e6 and mm⁴ / 1e12, and inch values by
        ' 0.0254 squared and to the fourth power; an unrecognised unit leaves both at zero.
        Select Case UCase(mS.Units)
            Case "MM"
                Area = mS.Area / 1000000
                Izz = mS.Ixx / 1000000000000
            Case "M"
                Area = mS.Area
                Izz = mS.Ixx
            Case "INCH"
                Area = mS.Area * 0.00064516
                Izz = mS.Ixx * 0.0000004162314256

        End Select

        ' Member ts joins nodes ts and ts + 1 and carries the converted area, with Ixx as its Izz.
        For ts = 1 To m_i_points - 1
            MD(ts, 1) = ts
            MD(ts, 2) = ts + 1
            MD(ts, 3) = Area
            MD(ts, 4) = Izz
            MD(ts, 5) = 1
        Next ts

        ReDim SRD(LbCount, 8)

        ' With one support row, only fixed–free and free–fixed fill it, at node 1 or at the last
        ' node; other pairings with a free end leave the row zero.
        If LbCount = 1 Then

            If (mEC_start = "fixed") And (mEC_end = "free") Then
                SRD(1, 1) = 1
                SRD(1, 2) = 123
            ElseIf (mEC_start = "free") And (mEC_end = "fixed") Then
                SRD(1, 1) = m_i_points
                SRD(1, 2) = 123
            End If
        Else

            ' Column 1 holds the node number and column 2 a restraint code passed to the solver
            ' unchanged; the start uses row 1 and the end row 2.
            Select Case mEC_start
                Case "pin"

                    SRD(1, 1) = 1
                    SRD(1, 2) = 12

                Case "fixed"
                    SRD(1, 1) = 1
                    SRD(1, 2) = 123

                Case "slide"
                    SRD(1, 1) = 1
                    SRD(1, 2) = 13
                    'fixed in rotation about y axis
                Case "free"
                    'do nothing no restraint at node
                Case Else
                    ' An unrecognised condition string shows a message, and End then stops the
                    ' whole application.
                    MsgBox("fallthrough in write2Dstructurearrays start")
                    End
            End Select

            Select Case mEC_end
                Case "pin"
                    SRD(2, 1) = m_i_points
                    SRD(2, 2) = 12

                Case "fixed"
                    SRD(2, 1) = m_i_points
                    SRD(2, 2) = 123

                Case "slide"
                    SRD(2, 1) = m_i_points
                    SRD(2, 2) = 13
                    'fixed in rotation about y axis
                Case "free"
                    'do nothing no restraint at node
                Case Else
                    MsgBox("fallthrough in write2Dstructurearrays start")
                    End
            End Select
        End If
        ' The member count is one less than the node count, and the support count equals the rows
        ' allocated in SRD.
        With l2D
            .Eyoung = 205000000
            .NumberofNodes = m_i_points
            .NumberofMembers = ((m_i_points) - 1)
            .NumberofSupportReleases = LbCount
            .NumberofSupportSprings = SpCount
            .PassNodeArray(ND)
            .PassMemberArray(MD)
            .PassSupportReleaseArray(SRD)
        End With
    End Sub

    ''' <summary>
    ''' Converts one combination's loads into member load rows and node moment rows, merges moments
    ''' on the same node and degree of freedom, and passes both to the solver.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2D As cStiffnessAnalysis, ByRef colLoads As cBatchAnalysisLoadComb, ByRef ND(,) As Double)
        Dim NLC As Short
        Dim MLC As Short
        Dim NodeLoadCounter As Short
        Dim MemberLoadCounter As Short
        Dim MLD(,) As Double
        Dim i As Short
        Dim j As Short
        Dim WorkArray(,) As Double
        Dim c As cBatchAnalysisLoad
        Dim tempstr As String

        Dim LoadComboArray(,) As Double

        NLC = 0
        MLC = 0
        ' Pre-counting sizes the arrays, and the calc_ routines fill them through counters that
        ' start at zero, so the counts must cover every row those routines write.
        CountMemberLoads(colLoads, ND, NLC, MLC)

        ' WorkArray is allocated here only when there are node loads; with none, it stays
        ' unallocated until the ReDim after merging.
        If NLC > 0 Then
            ReDim WorkArray(NLC, 3)
            ReDim LoadComboArray(NLC, 3)
        End If

        ReDim MLD(MLC, 14)
        ' Each recognised load is negated before conversion, so it enters the solver with the
        ' opposite sign to the grid.
        For Each c In colLoads.GetLoadsCollection()
            Select Case c.LoadKey
                Case 1
                    ' Zero loads are skipped, matching CountMemberLoads, which counts no rows for
                    ' them.
                    If c.LoadValue1 = 0 Then Exit Select
                    calc_point(-(c.LoadValue1), c.LoadDistance_a, ND, MLD, MemberLoadCounter)
                Case 2
                    If c.LoadValue1 = 0 Then Exit Select
                    calc_mom(-(c.LoadValue1), c.LoadDistance_a, ND, WorkArray, NodeLoadCounter)
                Case 3
                    If c.LoadValue1 = 0 Then Exit Select
                    calc_UDL(-(c.LoadValue1), c.LoadDistance_a, c.LoadDistance_b, ND, MLD, MemberLoadCounter)
                Case 4
                    ' A trapezoid is skipped only when both of its end values are zero.
                    If c.LoadValue1 = 0 And c.LoadValue2 = 0 Then Exit Select
                    calc_trap(-(c.LoadValue1), -(c.LoadValue2), c.LoadDistance_a, c.LoadDistance_b, ND, MLD, MemberLoadCounter)
                Case Else
                    ' An unknown load key only shows a message, and the loop goes on with the next
                    ' load.
                    tempstr = "Fall through in frmBatchAnalysis, sub Write2DLoadArrays" & vbNewLine
                    tempstr = tempstr & "load value 1 = " & c.LoadValue1
                    MsgBox(tempstr)
            End Select
        Next c

        ' Rows with the same node (column 1) and code (column 2) merge: row j's value is added to
        ' row i and row j is zeroed, so moments 5 and 3 on node 4 become 8 plus a zero row.
        For i = 1 To NLC
            For j = 1 To NLC
                If i <> j Then
                    If (WorkArray(i, 1) = WorkArray(j, 1)) And (WorkArray(i, 2) = WorkArray(j, 2)) Then
                        WorkArray(i, 3) = WorkArray(i, 3) + (WorkArray(j, 3))
                        WorkArray(j, 1) = 0
                        WorkArray(j, 2) = 0
                        WorkArray(j, 3) = 0
                    End If
                End If
            Next j
        Next i

        Dim SumArrays As Short
        SumArrays = 0

        ' Copies the merged rows and counts those with a non-zero node; the zeroed duplicates are
        ' dropped in the next pass.
        For i = 1 To NLC
            'check to see if the member has been collapsed - skip it
            LoadComboArray(i, 1) = WorkArray(i, 1)
            LoadComboArray(i, 2) = WorkArray(i, 2)
            LoadComboArray(i, 3) = WorkArray(i, 3)
            If LoadComboArray(i, 1) = 0 Then
            Else
                SumArrays = SumArrays + 1
            End If

        Next i

        ' Rebuilds WorkArray at the merged size and packs the surviving rows from index 1 in their
        ' original order.
        ReDim WorkArray(SumArrays, 3)

        SumArrays = 0

        For i = 1 To NLC

            If LoadComboArray(i, 1) = 0 Then
            Else
                SumArrays = SumArrays + 1
                WorkArray(SumArrays, 1) = LoadComboArray(i, 1)
                WorkArray(SumArrays, 2) = LoadComboArray(i, 2)
                WorkArray(SumArrays, 3) = LoadComboArray(i, 3)
            End If
        Next i

        ' The node-load count passed to the solver is the merged count, not the pre-counted one.
        NLC = SumArrays

        With l2D
            .NumberofNodeLoads = NLC
            .NumberofMemberLoads = MLC
            .PassMemberLoadArray(MLD)
            .PassNodeLoadArray(WorkArray)
        End With

    End Sub

    ''' <summary>
    ''' For each load, counts the member-load rows and node-moment rows its calc_ routine will
    ''' write, adding to the counters passed in by reference.
    ''' </summary>
    Private Sub CountMemberLoads(ByRef colLoads As cBatchAnalysisLoadComb, ByRef ND(,) As Double, ByRef NodeLoadCount As Short, ByRef MemberLoadCount As Short)
        Dim c As cBatchAnalysisLoad
        Dim tlc_renamed As Short
        Dim ta As Double
        Dim tb As Double

        For Each c In colLoads.GetLoadsCollection()
            Debug.Print("In count memberloads. LC ID = " & colLoads.LoadCombNumber)
            Debug.Print("In count memberloads. L row_i = " & c.Row_i)
            ta = c.LoadDistance_a
            tb = c.LoadDistance_b


            Select Case c.LoadKey
                Case 1 'enum_BatchLoadKey.Point_Load
                    If c.LoadValue1 = 0 Then Exit Select
                    ' A point at 0 counts once; otherwise the segment with ND(k) < a <= ND(k+1)
                    ' counts once, and a point beyond the span counts nothing.
                    For tlc_renamed = 1 To m_i_points - 1
                        If ta = 0 Then
                            MemberLoadCount = MemberLoadCount + 1
                            Exit For
                        End If
                        If ta > ND(tlc_renamed, 1) And ta <= ND(tlc_renamed + 1, 1) Then
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next tlc_renamed

                Case 2 'enum_BatchLoadKey.Moment
                    If c.LoadValue1 = 0 Then Exit Select
                    For tlc_renamed = 1 To m_i_points - 1
                        If ta = 0 Then
                            NodeLoadCount = NodeLoadCount + 1
                            Exit For
                        End If
                        If ta > ND(tlc_renamed, 1) And ta <= ND(tlc_renamed + 1, 1) Then
                            NodeLoadCount = NodeLoadCount + 1
                        End If
                    Next tlc_renamed

                Case 3, 4
                    ' A UDL (key 3) is skipped when its value is zero, and a trapezoid (key 4)
                    ' only when both values are zero.
                    If c.LoadValue1 = 0 And (c.LoadValue2 = 0 Or c.LoadKey = 3) Then Exit Select
                    ' One row for each segment that the range a to b overlaps: with nodes at 0, 1,
                    ' 2, 3 and a = 0.5, b = 2.5, the first segment holds a, the second is covered,
                    ' and the third holds b, giving 3.
                    For tlc_renamed = 1 To m_i_points - 1
                        ' The two inner tests are complementary, so the segment containing a
                        ' always counts exactly once.
                        If (ta >= ND(tlc_renamed, 1)) And (ta < ND(tlc_renamed + 1, 1)) Then
                            If (tb <= ND(tlc_renamed + 1, 1)) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If

                            If (tb > ND(tlc_renamed + 1, 1)) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If

                        ElseIf (ta <= ND(tlc_renamed, 1)) And (tb >= ND(tlc_renamed + 1, 1)) Then
                            MemberLoadCount = MemberLoadCount + 1

                        ElseIf (ta <= ND(tlc_renamed, 1)) And ((tb > ND(tlc_renamed, 1)) And (tb < ND(tlc_renamed + 1, 1))) Then
                            MemberLoadCount = MemberLoadCount + 1

                        End If

                    Next tlc_renamed
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Places a moment on a node: a = 0 goes to node 1; otherwise the segment holding a is found
    ''' and the moment snaps to its nearer end, with ties going to the lower node.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef NLD(,) As Double, ByRef ArrayCount As Short)
        Dim Rn As Short
        Dim Tn As Short
        If Mom = 0 Then Exit Sub
        For Tn = 1 To m_i_points - 1

            If A = 0 Then
                'set load in first node
                ArrayCount = ArrayCount + 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit For
            ElseIf A > ND(Tn, 1) And A <= ND(Tn + 1, 1) Then
                ArrayCount = ArrayCount + 1
                ' With spacing 0.5, a = 0.7 lies in segment 2 (0.5 to 1.0), 0.2 from node 2 and
                ' 0.3 from node 3, so node 2; a = 0.8 goes to node 3.
                If A - ND(Tn, 1) <= ND(Tn + 1, 1) - A Then
                    Rn = Tn
                Else
                    Rn = Tn + 1
                End If

                ' Column 2 holds code 3 for every moment row, in both branches.
                NLD(ArrayCount, 1) = Rn
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom

            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one member load row for a point load, on the segment whose range (ND(k), ND(k+1)]
    ''' contains a, with the distance measured from that segment's start node.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        Dim Ln As Short
        If p = 0 Then Exit Sub
        ' A load at 0 goes on the first member at distance 0, because the segment test below
        ' excludes each segment's left end.
        If A = 0 Then
            ArrayCount = ArrayCount + 1
            MLD(ArrayCount, 1) = 1 'node number at start of TS
            MLD(ArrayCount, 2) = 2 'node number for start of finite element
            MLD(ArrayCount, 3) = 2
            MLD(ArrayCount, 4) = p
            MLD(ArrayCount, 6) = A 'length from beginning of TS
            MLD(ArrayCount, 14) = 2
        Else
            Dim Laa As Double
            For Ln = 1 To m_i_points - 1
                Laa = ND(Ln, 1)
                If A > ND(Ln, 1) And A <= ND(Ln + 1, 1) Then
                    'count point load
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = Ln
                    MLD(ArrayCount, 2) = Ln + 1
                    MLD(ArrayCount, 3) = 2
                    MLD(ArrayCount, 4) = p
                    ' With spacing 0.5, a = 1.2 falls on member 3 (1.0 to 1.5) at a local distance
                    ' of 0.2.
                    MLD(ArrayCount, 6) = A - Laa
                    MLD(ArrayCount, 14) = 2
                End If
            Next
        End If


    End Sub


End Class
End Namespace
