' Holds the shared state of a ring stiffener calculation: the section dimensions, the force and
' deflection values at each node around the ring, the stresses derived from them, and a node
' numbering table used for plotting and listing. redim_arrays sizes every per-node array from
' no_points, fills gNode_Numbers with node numbers and angles, and loads the node list on the
' force form. Recalculate_all stores the section dimensions, hands the geometry form to
' SetTheRingObject, and then runs calc_comb_forces followed by get_max_stresses unless
' warn_calc_beam_factor is set. Print_ShearFlow_WORD types a table of web and flange shear
' stresses into the selection of mobjWord, using shear_tot, f_v_ and the stress factor tables of
' gcRing.
Imports System.Math

Module ROARK1
    Public gNode_Array(,) As Double
    ''' <summary>
    ''' Column 1 holds a node number and column 2 its angle in degrees; the rows after no_points
    ''' repeat the node numbers so a plot can go round the ring and close on itself.
    ''' </summary>
    Public gNode_Numbers(,) As Double
    Public gMember_Array(,) As Double
    'Class : stiffener section
    Private mRing_OR As Double
    Private mW_out As Double
    Private mT_out As Double
    Private mH_web As Double
    Private mT_web As Double
    Private mT_in As Double
    Private mW_in As Double

    ''' <summary>
    ''' When True, Recalculate_all returns after storing the dimensions and skips the force and
    ''' stress calculations.
    ''' </summary>
    Public warn_calc_beam_factor As Boolean
    ''' <summary>
    ''' Node count; every per-node array and the node list are sized from it in redim_arrays.
    ''' </summary>
    Public no_points As Short
    ''' <summary>
    ''' Angular step between nodes in radians, turned into degrees as step_phase * 180 / mPi.
    ''' </summary>
    Public step_phase As Double
    'Ring forces from load and deflection program
    Public axial_tot() As Double
    Public axial_tot_e() As Double
    Public moment_tot() As Double
    Public moment_tot_e() As Double
    Public shear_tot() As Double
    Public shear_tot_e() As Double
    Public delta_x() As Double
    Public delta_y() As Double
    Public delta_z() As Double


    Public torsion_tot() As Double
    ''' <summary>
    ''' Stress arrays are sized 0 to no_points; the _e arrays below form a second set with the same
    ''' layout.
    ''' </summary>
    Private f_ax_() As Double       'axial stress
    Private f_bo_() As Double       'outer flange stress
    Private f_bi_() As Double       'inner flange stress
    Private f_v_() As Double        'Shear stress (web)
    Public f_axbo_() As Double      'axial + outer flange stress
    Public f_axbi_() As Double      'axial + inner flange stress
    Private f_comb_() As Double     '- maximum combined stress
    Private f_ax_e() As Double      'axial stress
    Private f_bo_e() As Double      'outer flange stress
    Private f_bi_e() As Double      'inner flange stress
    Private f_v_e() As Double       'Shear stress (web)
    Public f_axbo_e() As Double     'axial + outer flange stress
    Public f_axbi_e() As Double     'axial + inner flange stress
    Private f_comb_e() As Double    '- maximum combined stress

    Public gcRing As cRingStiffener
    Private mobjWord As Object
    ''' <summary>
    ''' Needs mobjWord to be set and gcRing to hold its stress factor tables, since both are used
    ''' late bound with no check.
    ''' </summary>
    Private Sub Print_ShearFlow_WORD()

        Dim i As Short
        Dim j As Short
        Dim punt As Short
        Dim iuFrom As Short
        Dim iuTo As Short
        With mobjWord.selection
            .Paragraphs(1).tabstops.clearall()
            .font.Name = "arial"
            .font.SIZE = 10
            .typetext(vbCrLf)
            .font.Bold = True
            .typetext("Radial/horizontal web shear stress (N/mm2)" & vbCrLf)
            .font.Bold = False
            .typetext(" The shear stresses in the web are given at fractions of the web depth (d)." & vbCrLf)
            .typetext(" The three lines per angle (*) are :  outer flange, web (d), inner flange." & vbCrLf)
            .typetext(" The shear stresses (fv) in the web are given at fractions of the web depth (d)." & vbCrLf)
            .typetext(" The first value, 0.0d is at the web inner surface (web/flange intersection)." & vbCrLf)
            .typetext(" The last, 1.0d, is at the outer web surface (web/flange intersection)." & vbCrLf)
            .typetext(" Flange values are given at : inner face, centre (T/2), outer face." & vbCrLf)
            .typetext(" fv = radial shear * factor(d). See 'Plot shear factors' for values." & vbCrLf)
            .typetext(vbCrLf)
            .Paragraphs(1).tabstops.clearall()
            ' punt first sets the tab spacing in points, giving stops at 40, 80 ... 400 and 401,
            ' and is then reused as a loop counter.
            punt = 40 ' each partial Factor defines a coulumn
            .Paragraphs.tabstops.Add(position:=punt * 1)
            .Paragraphs.tabstops.Add(position:=punt * 2)
            .Paragraphs.tabstops.Add(position:=punt * 3)
            .Paragraphs.tabstops.Add(position:=punt * 4)
            .Paragraphs.tabstops.Add(position:=punt * 5)
            .Paragraphs.tabstops.Add(position:=punt * 6)
            .Paragraphs.tabstops.Add(position:=punt * 7)
            .Paragraphs.tabstops.Add(position:=punt * 8)
            .Paragraphs.tabstops.Add(position:=punt * 9)
            .Paragraphs.tabstops.Add(position:=punt * 10)
            .Paragraphs.tabstops.Add(position:=punt * 10 + 1)
            .typetext("* Angle" & vbTab & "Radial shear " & vbTab & "Max fv" & vbCrLf)
            .typetext("(Deg)" & vbTab & "    (kN)" & vbTab & vbTab & "MPa" & vbCrLf)
            .typetext("Outer flange" & vbCrLf)

            'Outer flange
            iuTo = UBound(gcRing.StressFactorsWeb, 1)
            ' Header of web depth fractions (punt - 1) / (iuTo - 1); with iuTo = 5 it prints
            ' 0.00d, 0.25d, 0.50d, 0.75d, 1.00d.
            For punt = 1 To iuTo
                ' outer flange
                .typetext(Format((punt - 1) / (iuTo - 1), "0.00d") & vbTab)
            Next punt
            .typetext(vbCrLf)

            .typetext("Inner flange" & vbCrLf)
            .typetext(vbCrLf)

            'loop trough nodes.  7.5.08
            For punt = 0 To no_points - 1
                ' One block per node: the angle in whole degrees, the radial shear and f_v_, then
                ' one line each for outer flange, web and inner flange.
                .typetext("* " & _
                    Format(punt * step_phase * 180 / mPi, "0") & " deg" & vbTab & _
                    Format(shear_tot(punt), "0.00") & " kN" & vbTab & _
                    Format(f_v_(punt), "0.0") & " MPa" & vbCrLf)

                ' Outer flange
                iuTo = UBound(gcRing.StressFactorsOuterFlange, 1)
                For i = 1 To iuTo
                    ' Stress = factor in column 2 × 1000 × shear; for example a factor of 0.002
                    ' and a shear of 5 kN prints 10.0. Row 0 of each factor table is not printed
                    ' because the loops start at 1.
                    .typetext(Format(gcRing.StressFactorsOuterFlange(i, 2) * 1000 * shear_tot(punt), "0.0") & vbTab)
                Next i
                .typetext(vbCrLf)

                ' Web
                iuTo = UBound(gcRing.StressFactorsWeb, 1)
                For i = 1 To iuTo
                    .typetext(Format(gcRing.StressFactorsWeb(i, 2) * 1000 * shear_tot(punt), "0.0") & vbTab)
                Next i
                .typetext(vbCrLf)

                'Inner flange
                iuTo = UBound(gcRing.StressFactorsInnerFlange, 1)
                For i = 1 To iuTo
                    .typetext(Format(gcRing.StressFactorsInnerFlange(i, 2) * 1000 * shear_tot(punt), "0.0") & vbTab)
                Next i
                .typetext(vbCrLf)
            Next punt
        End With
    End Sub


    Public Sub Recalculate_all( _
                            Optional ByRef W_out As Double = Nothing, _
                            Optional ByRef T_out As Double = Nothing, _
                            Optional ByRef H_web As Double = Nothing, _
                            Optional ByRef T_web As Double = Nothing, _
                            Optional ByRef W_in As Double = Nothing, _
                            Optional ByRef T_in As Double = Nothing, _
                            Optional ByRef Ring_OR As Double = Nothing)

        ' Optional ByRef Doubles defaulting to Nothing arrive as 0, so every call overwrites all
        ' seven dimensions.
        mW_out = W_out 'W_out
        mT_out = T_out 'T_out
        mH_web = H_web 'H_web
        mT_web = T_web 'T_web
        mW_in = W_in 'W_in
        mT_in = T_in 'T_in
        mRing_OR = Ring_OR ' Ring_OR
        SetTheRingObject(My.Forms.frm_geometry)

        ' An early exit here leaves the result arrays holding whatever the last full calculation
        ' put in them.
        If warn_calc_beam_factor Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        'calculates combined forces at nodes for the full ring
        Call calc_comb_forces()

        'calculates maximum stresses at nodes for half ring
        Call get_max_stresses()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' ReDim without Preserve clears every earlier result, so this must run again whenever
    ''' no_points or step_phase changes.
    ''' </summary>
    Public Sub redim_arrays()

        ReDim axial_tot(no_points + 1)
        ReDim moment_tot(no_points + 1)
        ReDim shear_tot(no_points + 1)
        ReDim torsion_tot(no_points)

        ReDim axial_tot_e(no_points + 1)
        ReDim moment_tot_e(no_points + 1)
        ReDim shear_tot_e(no_points + 1)

        ReDim delta_x(no_points + 1)
        ReDim delta_y(no_points + 1)
        ReDim delta_z(no_points + 1)

        ReDim f_ax_(no_points)
        ReDim f_bo_(no_points)
        ReDim f_bi_(no_points)
        ReDim f_v_(no_points)

        ReDim f_axbo_(no_points)
        ReDim f_axbi_(no_points)
        ReDim f_comb_(no_points)

        ReDim f_ax_e(no_points)
        ReDim f_bo_e(no_points)
        ReDim f_bi_e(no_points)
        ReDim f_v_e(no_points)

        ReDim f_axbo_e(no_points)
        ReDim f_axbi_e(no_points)
        ReDim f_comb_e(no_points)

        ReDim gNode_Array(no_points, 2)
        ReDim gNode_Numbers(2 * no_points + 1, 2)
        ReDim gMember_Array(no_points, 2) 'end and start

        'last line, angle
        Dim str, sep As String
        Dim i As Short
        ' With no_points = 4 the rows 1 to 9 get node numbers 1,2,3,4,1,2,3,4 and then 1 in the
        ' last row, where the code that follows the loop overwrites the computed 5. Row i has the
        ' angle (i - 1) × step_phase in degrees, so the second half goes past the first full turn.
        For i = 1 To 2 * no_points + 1
            If i <= no_points Then
                gNode_Numbers(i, 1) = i
            Else
                gNode_Numbers(i, 1) = i - no_points
            End If
            If i = 1 Then
                gNode_Numbers(i, 2) = 0
            Else
                gNode_Numbers(i, 2) = (i - 1) * step_phase * 180 / mPi
            End If
        Next

        'overlapping nodes for plotting
        gNode_Numbers(2 * no_points + 1, 1) = 1

        'build node list for force control (under plot shear flow)
        My.Forms.frm_calc_forces.lst_nodes.Items.Clear()
        sep = vbTab

        str = "Node" & sep & "angle"
        str = "Node" & sep & "angle"
        ' The header takes index 0, so each node's list index equals its node number.
        My.Forms.frm_calc_forces.lst_nodes.Items.Insert(0, str)
        For i = 1 To no_points
            ' Only the first no_points rows are listed, with angles rounded to whole degrees.
            str = (gNode_Numbers(i, 1)) & sep & Format((gNode_Numbers(i, 2)), "0")
            My.Forms.frm_calc_forces.lst_nodes.Items.Insert(i, str)
        Next

    End Sub

End Module
