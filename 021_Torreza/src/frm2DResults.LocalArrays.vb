' Computes the axial force, shear force and bending moment values to plot at g2DNpts+1 evenly
' spaced stations along each member. Each load on a member adds its local effect into per-member
' total arrays, and those totals are then combined with the member's end values from gAxial,
' gShearF and gBendM.
Partial Class frm2DResults
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button

    Private Sub calc_local_arrays()
        ' Once BMD_plotted is set, the plot arrays keep their earlier contents.
        If BMD_plotted Then Exit Sub
        Dim i As Short
        Dim ec As Double
        Dim j As Short
        Dim member_length As Double
        Dim XE As Double, YE As Double

        Dim axial_total(,) As Double
        Dim shear_Fy_total(,) As Double
        Dim moment_Mz_total(,) As Double
        Dim moment_ec_total(,) As Double
        Dim load As Short
        ' i first sizes every array by member count, then serves as the member loop counter; rows
        ' run from 1, so row 0 stays zero.
        i = CShort(gcolMembers.Count)
        ReDim axial_total(i, g2DNpts)
        ReDim shear_Fy_total(i, g2DNpts)
        ReDim moment_ec_total(i, g2DNpts)
        ReDim moment_Mz_total(i, g2DNpts)
        ReDim gAxial_plot(i, g2DNpts)
        ReDim gShearF_plot(i, g2DNpts)
        ReDim gBendM_plot(i, g2DNpts)

        Cursor.Current = Cursors.WaitCursor
        For i = CShort(1) To CShort(gcolMembers.Count)

            member_length = CDbl(gcolMembers.Item(i).Length)
            ' ec is the station spacing, e.g. length 10 with g2DNpts 20 gives 0.5, so station j
            ' sits at j*ec.
            ec = member_length / g2DNpts
            XE = CDbl(gcolMembers.Item(i).endNX - gcolMembers.Item(i).startNX)
            'y-coordinate of the member ending point
            YE = CDbl(gcolMembers.Item(i).endNY - gcolMembers.Item(i).startNY)

            ' Each load whose Memberi matches adds into the same shared total arrays.
            For load = 1 To CShort(gcolMemberLoads.Count)
                If gcolMemberLoads.Item(load).Memberi = i Then
                    Select Case gcolMemberLoads.Item(load).Description

                        Case "P"
                            GetLocalForces_P(i, ec, member_length, XE, YE, gcolMemberLoads.Item(load), axial_total, shear_Fy_total, moment_Mz_total, moment_ec_total)
                        Case "M"
                            GetLocalForces_M(i, ec, member_length, XE, YE, gcolMemberLoads.Item(load), axial_total, shear_Fy_total, moment_Mz_total, moment_ec_total)
                        Case "U", "T"
                            GetLocalForces_UT(i, ec, member_length, XE, YE, gcolMemberLoads.Item(load), axial_total, shear_Fy_total, moment_Mz_total, moment_ec_total)
                    End Select
                End If
            Next
            For j = 0 To g2DNpts
                gAxial_plot(i, j) = gAxial(i, 1) - axial_total(i, j)
                ' calculations for chart y-axis (values to plot)
                If XE < 0 Or XE = 0 And YE < 0 Then
                    gShearF_plot(i, j) = gShearF(i, 2) - moment_Mz_total(i, j)
                Else
                    gShearF_plot(i, j) = gShearF(i, 1) - shear_Fy_total(i, j)
                End If
                ' End moments vary linearly along the member: with M1=5, M2=3, L=10, midspan gives
                ' 5-5*8/10=1 before load moments.
                gBendM_plot(i, j) = gBendM(i, 1) - j * ec * (gBendM(i, 1) + gBendM(i, 2)) / member_length + moment_ec_total(i, j)
            Next
        Next

        Cursor.Current = Cursors.Default
    End Sub

End Class
