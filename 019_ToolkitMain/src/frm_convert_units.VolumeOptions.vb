' Converts a typed quantity into every unit of its group and shows each result in a label. Each
' radio button's CheckedChanged handler passes its position to a dispatcher for its group (F, L,
' S, V, O). The dispatcher stores the matching unit name in the shared field mUnit, then reruns
' that group's text handler. The volume handler reads txt_V, picks a row of factors by mUnit and
' writes seven formatted labels. While mUnit holds no volume unit, typing in txt_V changes no
' label.
Imports System.Math

Partial Friend Class frm_convert_units
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads txt_V with Val, which takes the leading number of the text and gives 0 when the text
    ''' does not start with one. It then multiplies or divides by a fixed factor for each target.
    ''' The factor 1 in each Case shows the label order: lbl_m_V_0 to 2 are cm3, litre and m3, and
    ''' lbl_i_V_0 to 3 are cubic inch, cubic foot, UK gallon and US gallon. If mUnit holds a unit
    ''' from another group, no Case matches and the labels keep their old text.
    ''' </summary>
    Private Sub txt_V_TextChanged() Handles txt_V.TextChanged
        Select Case mUnit
            ' Source in cm3. For input 2500, litres are 2500 / 1000 = 2.5, shown as 2.500, and
            ' cubic inches are 2500 * 0.06102 = 152.55, shown as 152.550.
            Case "cm3"
                'metric values
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) / 1000, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) / 1000000, "#,0.000")
                'imperial values
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 0.06102, "#,0.000")
                ' Targets that come out tiny for usual cm3 inputs use the named format scientific
                ' instead of three decimals. So 100 cm3 gives 0.003531, shown as 3.53E-03 rather
                ' than 0.004.
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 0.00003531, "scientific")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 0.00021997, "scientific")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 0.0002642, "scientific")
            ' Source in litres. Input 2 gives 2000, shown as 2,000.000 with the thousands
            ' separator from #,0.000. It also gives 2 * 0.2642 = 0.5284 US gallons, shown as
            ' 0.528.
            Case "litre"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 1000, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) / 1000, "#,0.000")
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 61.02, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 0.03531, "#,0.000")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 0.21997, "#,0.000")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 0.2642, "#,0.000")

            Case "metre3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 1000000, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) * 1000, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                ' One cubic metre gives 61,020.000 cubic inches, since large results stay in
                ' #,0.000 form however many digits they have.
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 61020, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 35.31, "#,0.000")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 219.97, "#,0.000")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 264.2, "#,0.000")
            ' From cubic inches the code divides by how many inches each unit holds, for example
            ' 1728 / 1728 = 1 cubic foot, shown as 1.00E+00. The cubic metre and the three larger
            ' imperial targets use scientific here.
            Case "inch3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) / 0.06102, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) / 61.02, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) / 61020, "scientific")
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) / 1728, "scientific")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) / 277.4, "scientific")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) / 231, "scientific")
            ' The factors are rounded constants, so converting to another unit and back need not
            ' return the exact input.
            Case "foot3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 28320, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) * 28.32, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) * 0.02832, "#,0.000")
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 1728, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 6.2288, "#,0.000")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 7.48052, "#,0.000")
            ' One UK gallon shows 4,546.000 cm3 and 4.546 litres, and its own label, lbl_i_V_2,
            ' gets factor 1.
            Case "UK_gal"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 4546, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) * 4.546, "#,0.000")
                lbl_m_V_2.Text = Format(Val(txt_V.Text) * 0.004546, "#,0.000")
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 277, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 0.16051, "#,0.000")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 1.20095, "#,0.000")
            Case "US_gal"
                lbl_m_V_0.Text = Format(Val(txt_V.Text) * 3785.412, "#,0.000")
                lbl_m_V_1.Text = Format(Val(txt_V.Text) * 3.785412, "#,0.000")
                ' With three fixed decimals, small gallon counts round this value: 1 gallon shows
                ' 0.004 cubic metres.
                lbl_m_V_2.Text = Format(Val(txt_V.Text) * 0.0037854, "#,0.000")
                lbl_i_V_0.Text = Format(Val(txt_V.Text) * 231, "#,0.000")
                lbl_i_V_1.Text = Format(Val(txt_V.Text) * 0.1337, "#,0.000")
                lbl_i_V_2.Text = Format(Val(txt_V.Text) * 0.83267, "#,0.000")
                lbl_i_V_3.Text = Format(Val(txt_V.Text) * 1, "#,0.000")
        End Select
    End Sub


    'Convert value to 3 dp or scientific for too small or big number
    Private Function fmt(ByRef val_Renamed As Double) As String
        ' Values at or below 0.001, which includes zero and every negative number, go to
        ' scientific notation, and so do values above 1e12. For example, 0.0005 gives 5.00E-04
        ' while 12.5 gives 12.500.
        If val_Renamed <= 0.001 Or val_Renamed > 1000000000000.0# Then
            fmt = Format(val_Renamed, "scientific")
        Else
            fmt = Format(val_Renamed, "#,0.000")
        End If
    End Function
    ''' <summary>
    ''' Each F button only passes its fixed position to opt_F_CheckedChanged. The L, S, V and O
    ''' groups use the same one-line pattern, so a new button needs its own handler with the next
    ''' index.
    ''' </summary>
    Private Sub opt_F_0_CheckedChanged() Handles opt_F_0.CheckedChanged
        opt_F_CheckedChanged(0)
    End Sub
    Private Sub opt_F_1_CheckedChanged() Handles opt_F_1.CheckedChanged
        opt_F_CheckedChanged(1)
    End Sub
    Private Sub opt_F_2_CheckedChanged() Handles opt_F_2.CheckedChanged
        opt_F_CheckedChanged(2)
    End Sub
    Private Sub opt_F_3_CheckedChanged() Handles opt_F_3.CheckedChanged
        opt_F_CheckedChanged(3)
    End Sub
    Private Sub opt_F_4_CheckedChanged() Handles opt_F_4.CheckedChanged
        opt_F_CheckedChanged(4)
    End Sub
    Private Sub opt_F_5_CheckedChanged() Handles opt_F_5.CheckedChanged
        opt_F_CheckedChanged(5)
    End Sub
    Private Sub opt_F_6_CheckedChanged() Handles opt_F_6.CheckedChanged
        opt_F_CheckedChanged(6)
    End Sub

    Private Sub opt_F_7_CheckedChanged() Handles opt_F_7.CheckedChanged
        opt_F_CheckedChanged(7)
    End Sub
    ''' <summary>
    ''' Maps a button position to a force or mass unit name. The Cases are not listed in order:
    ''' index 2 is k_N and 3 is Newton, 4 is kip and 5 is pound, 6 is US_ton and 7 is I_ton. An
    ''' index outside 0 to 7 leaves mUnit unchanged.
    ''' </summary>
    Private Sub opt_F_CheckedChanged(ByVal index As Short)
        Select Case index
            Case 0
                mUnit = "kg"
            Case 1
                mUnit = "M_ton"
            Case 3
                mUnit = "Newton"
            Case 2
                mUnit = "k_N"
            Case 5
                mUnit = "pound"
            Case 4
                mUnit = "kip"
            Case 7
                mUnit = "I_ton"
            Case 6
                mUnit = "US_ton"
        End Select
        ' Recomputes at once, so the results follow the new unit without the value being retyped.
        txt_F_TextChanged()
    End Sub
    Private Sub opt_L_0_CheckedChanged() Handles opt_L_0.CheckedChanged
        opt_L_CheckedChanged(0)
    End Sub
    Private Sub opt_L_1_CheckedChanged() Handles opt_L_1.CheckedChanged
        opt_L_CheckedChanged(1)
    End Sub
    Private Sub opt_L_2_CheckedChanged() Handles opt_L_2.CheckedChanged
        opt_L_CheckedChanged(2)
    End Sub
    Private Sub opt_L_3_CheckedChanged() Handles opt_L_3.CheckedChanged
        opt_L_CheckedChanged(3)
    End Sub
    Private Sub opt_L_4_CheckedChanged() Handles opt_L_4.CheckedChanged
        opt_L_CheckedChanged(4)
    End Sub
    Private Sub opt_L_5_CheckedChanged() Handles opt_L_5.CheckedChanged
        opt_L_CheckedChanged(5)
    End Sub
    Private Sub opt_L_6_CheckedChanged() Handles opt_L_6.CheckedChanged
        opt_L_CheckedChanged(6)
    End Sub
    ''' <summary>
    ''' Length positions 0 to 6 run from mm up to mile. Any other index leaves mUnit as it was
    ''' before txt_L_TextChanged runs.
    ''' </summary>
    Private Sub opt_L_CheckedChanged(ByVal index As Short)
        Select Case index
            Case 0
                mUnit = "mm"
            Case 1
                mUnit = "metre"
            Case 2
                mUnit = "kilometre"
            Case 3
                mUnit = "inch"
            Case 4
                mUnit = "feet"
            Case 5
                mUnit = "yard"
            Case 6
                mUnit = "mile"
        End Select
        txt_L_TextChanged()
    End Sub

    Private Sub opt_S_0_CheckedChanged() Handles opt_S_0.CheckedChanged
        opt_S_CheckedChanged(0)
    End Sub
    Private Sub opt_S_1_CheckedChanged() Handles opt_S_1.CheckedChanged
        opt_S_CheckedChanged(1)
    End Sub
    Private Sub opt_S_2_CheckedChanged() Handles opt_S_2.CheckedChanged
        opt_S_CheckedChanged(2)
    End Sub
    Private Sub opt_S_3_CheckedChanged() Handles opt_S_3.CheckedChanged
        opt_S_CheckedChanged(3)
    End Sub
    Private Sub opt_S_4_CheckedChanged() Handles opt_S_4.CheckedChanged
        opt_S_CheckedChanged(4)
    End Sub
    Private Sub opt_S_5_CheckedChanged() Handles opt_S_5.CheckedChanged
        opt_S_CheckedChanged(5)
    End Sub
    Private Sub opt_S_6_CheckedChanged() Handles opt_S_6.CheckedChanged
        opt_S_CheckedChanged(6)
    End Sub
    Private Sub opt_S_7_CheckedChanged() Handles opt_S_7.CheckedChanged
        opt_S_CheckedChanged(7)
    End Sub
    Private Sub opt_S_8_CheckedChanged() Handles opt_S_8.CheckedChanged
        opt_S_CheckedChanged(8)
    End Sub
    ''' <summary>
    ''' Pressure units: positions 0 to 2 are Pascal, kPascal and MPascal, 3 is kgcm2 and 4 is bar.
    ''' Positions 5 to 7 are psi, psf and ksi, and 8 is I_tonft2.
    ''' </summary>
    Private Sub opt_S_CheckedChanged(ByVal Index As Short)
        Select Case Index
            Case 0
                mUnit = "Pascal"
            Case 1
                mUnit = "kPascal"
            Case 2
                mUnit = "MPascal"
            Case 3
                mUnit = "kgcm2"
            Case 4
                mUnit = "bar"
            Case 5
                mUnit = "psi"
            Case 6
                mUnit = "psf"
            Case 7
                mUnit = "ksi"
            Case 8
                mUnit = "I_tonft2"
        End Select
        txt_S_TextChanged()
    End Sub

    Private Sub opt_V_0_CheckedChanged() Handles opt_V_0.CheckedChanged
        opt_V_CheckedChanged(0)
    End Sub
    Private Sub opt_V_1_CheckedChanged() Handles opt_V_1.CheckedChanged
        opt_V_CheckedChanged(1)
    End Sub
    Private Sub opt_V_2_CheckedChanged() Handles opt_V_2.CheckedChanged
        opt_V_CheckedChanged(2)
    End Sub
    Private Sub opt_V_3_CheckedChanged() Handles opt_V_3.CheckedChanged
        opt_V_CheckedChanged(3)
    End Sub
    Private Sub opt_V_4_CheckedChanged() Handles opt_V_4.CheckedChanged
        opt_V_CheckedChanged(4)
    End Sub
    Private Sub opt_V_5_CheckedChanged() Handles opt_V_5.CheckedChanged
        opt_V_CheckedChanged(5)
    End Sub
    Private Sub opt_V_6_CheckedChanged() Handles opt_V_6.CheckedChanged
        opt_V_CheckedChanged(6)
    End Sub
    ''' <summary>
    ''' Volume positions 0 to 6 follow the order of the labels in txt_V_TextChanged. So selecting
    ''' the button at position k gives factor 1 to the k-th label, counting lbl_m_V_0 to 2 and then
    ''' lbl_i_V_0 to 3.
    ''' </summary>
    Private Sub opt_V_CheckedChanged(ByVal index As Short)
        Select Case index
            Case 0
                mUnit = "cm3"
            Case 1
                mUnit = "litre"
            Case 2
                mUnit = "metre3"
            Case 3
                mUnit = "inch3"
            Case 4
                mUnit = "foot3"
            Case 5
                mUnit = "UK_gal"
            Case 6
                mUnit = "US_gal"
        End Select
        ' mUnit is one field shared by all groups, so this call is what makes the volume labels
        ' reflect the volume unit just chosen.
        txt_V_TextChanged()
    End Sub

    Private Sub opt_O_0_CheckedChanged() Handles opt_O_0.CheckedChanged
        opt_O_CheckedChanged(0)
    End Sub
    Private Sub opt_O_1_CheckedChanged() Handles opt_O_1.CheckedChanged
        opt_O_CheckedChanged(1)
    End Sub
    Private Sub opt_O_2_CheckedChanged() Handles opt_O_2.CheckedChanged
        opt_O_CheckedChanged(2)
    End Sub
    Private Sub opt_O_3_CheckedChanged() Handles opt_O_3.CheckedChanged
        opt_O_CheckedChanged(3)
    End Sub
    Private Sub opt_O_4_CheckedChanged() Handles opt_O_4.CheckedChanged
        opt_O_CheckedChanged(4)
    End Sub
    Private Sub opt_O_5_CheckedChanged() Handles opt_O_5.CheckedChanged
        opt_O_CheckedChanged(5)
    End Sub
    Private Sub opt_O_6_CheckedChanged() Handles opt_O_6.CheckedChanged
        opt_O_CheckedChanged(6)
    End Sub

    Private Sub opt_O_7_CheckedChanged() Handles opt_O_7.CheckedChanged
        opt_O_CheckedChanged(7)
    End Sub
    ''' <summary>
    ''' This group mixes kinds of quantity: positions 0 to 3 are speeds, 4 and 5 are densities, and
    ''' 6 and 7 are moments.
    ''' </summary>
    Private Sub opt_O_CheckedChanged(ByVal index As Short)
        Select Case index
            Case 0
                mUnit = "m/s"
            Case 1
                mUnit = "km/hr"
            Case 2
                mUnit = "ft/s"
            Case 3
                mUnit = "mph"
            Case 4
                mUnit = "kg/m3"
            Case 5
                mUnit = "lb/ft3"
            Case 6
                mUnit = "kN-m"
            Case 7
                mUnit = "kip-in"
        End Select
        ' Refreshes the results for the new unit, as the other dispatchers do.
        txt_O_TextChanged()
    End Sub
End Class
