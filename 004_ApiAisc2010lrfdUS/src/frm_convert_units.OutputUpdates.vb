' Recomputes the unit converter's result labels whenever one of three input boxes changes: one box
' covers velocity, density and moment, one covers stress and one covers volume. Each handler
' parses its box with Val and branches on the form-level string mUnit, which names the unit of the
' typed value. It then writes that value, converted to every unit of the same quantity, into a
' fixed set of labels. mUnit must already hold the current unit before a handler runs, because it
' alone chooses the conversion branch. The fmt helper switches very small or very large stress
' values to scientific notation. The five option-button handlers each forward their own index to
' one shared routine.
Partial Friend Class frm_convert_units
    Inherits Form

#Region "Outputs updates"
    ''' <summary>
    ''' Labels 0–3 hold velocities, 4–5 densities and 6–7 moments. Each branch fills only the group
    ''' that matches mUnit and blanks the other labels, so results from an earlier quantity never
    ''' stay on screen.
    ''' </summary>
    Private Sub txt_O_TextChanged()

        ' If mUnit matches none of these strings, no label is written and the previous results
        ' remain unchanged.
        Select Case mUnit
            Case "m/s"
                ' Val reads the leading numeric part of the text and returns 0 for empty or
                ' non-numeric input, so typing never raises an error. The "#,0.000" format adds
                ' thousands separators and shows three decimals, for example 10 m/s gives "36.000"
                ' km/hr.
                lbl_out_O_0.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'm/s
                lbl_out_O_1.Text = Format(Val(txt_O.Text()) * 3.6, "#,0.000") 'km/hr
                lbl_out_O_2.Text = Format(Val(txt_O.Text()) * 3.281, "#,0.000") 'feet/sec
                lbl_out_O_3.Text = Format(Val(txt_O.Text()) * 2.237, "#,0.000") 'mph
                ' Velocity units fill only labels 0–3, so the density and moment labels are
                ' cleared.
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            Case "km/hr"
                ' km/hr to m/s divides by the same 3.6 that m/s to km/hr multiplies by, so 36
                ' km/hr shows "10.000".
                lbl_out_O_0.Text = Format(Val(txt_O.Text()) / 3.6, "#,0.000") 'm/s
                lbl_out_O_1.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'km/hr
                lbl_out_O_2.Text = Format(Val(txt_O.Text()) * 0.9113, "#,0.000") 'ft/sec
                lbl_out_O_3.Text = Format(Val(txt_O.Text()) * 0.6214, "#,0.000") 'mph
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            Case "ft/s"
                lbl_out_O_0.Text = Format(Val(txt_O.Text()) / 3.281, "#,0.000") 'm/s
                lbl_out_O_1.Text = Format(Val(txt_O.Text()) * 1.097, "#,0.000") 'km/hr
                lbl_out_O_2.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'ft/sec
                lbl_out_O_3.Text = Format(Val(txt_O.Text()) * 0.6818, "#,0.000") 'mph
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            Case "mph"
                lbl_out_O_0.Text = Format(Val(txt_O.Text()) * 0.447, "#,0.000") 'm/s
                lbl_out_O_1.Text = Format(Val(txt_O.Text()) * 1.609, "#,0.000") 'km/hr
                lbl_out_O_2.Text = Format(Val(txt_O.Text()) * 1.467, "#,0.000") 'ft/sec
                lbl_out_O_3.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'mph
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            ' Density fills only labels 4 and 5. Everything else is blanked.
            Case "kg/m3"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'kg/m3
                ' 1000 kg/m3 × 0.06243 gives "62.430" lbs/ft3. The reverse branch multiplies by
                ' 16.02, so a round trip returns about 1000.1.
                lbl_out_O_5.Text = Format(Val(txt_O.Text()) * 0.06243, "#,0.000") 'lbs/ft3
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            Case "lb/ft3"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = Format(Val(txt_O.Text()) * 16.02, "#,0.000") 'kg/m3
                lbl_out_O_5.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'lbs/ft3
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""
            ' Moment fills only labels 6 and 7.
            Case "kN-m"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'kN-m
                lbl_out_O_7.Text = Format(Val(txt_O.Text()) * 8.846, "#,0.000") 'kip-inch
            Case "kip-in"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                ' Dividing by the same 8.846 used in the kN-m branch keeps the two directions
                ' exact inverses: 8.846 kip-in gives "1.000" kN-m.
                lbl_out_O_6.Text = Format(Val(txt_O.Text()) / 8.846, "#,0.000") 'kN-m
                lbl_out_O_7.Text = Format(Val(txt_O.Text()) * 1.0#, "#,0.000") 'kip-inch
        End Select
    End Sub
#End Region

#Region "Stress updates"
    ''' <summary>
    ''' Metric stress units fill the five lbl_m_S labels and imperial units fill the four lbl_i_S
    ''' labels. Every branch writes all nine labels, so no label needs clearing.
    ''' </summary>
    Private Sub txt_S_TextChanged()
        ' x is used only by the Pascal branch. The other branches parse txt_S again with Val,
        ' which gives the same number.
        Dim x As Double = Val(txt_S.Text()) 'string value converted

        Select Case mUnit
            Case "Pascal"
                ' Pascal inputs route through fmt because dividing by factors up to 6,895,000
                ' yields tiny numbers that "#,0.000" would round to 0.000. For example, 1000 Pa
                ' gives about 1.45E-04 ksi.
                lbl_m_S_0.Text = fmt(x * 1.0#) 'pa
                lbl_m_S_1.Text = fmt(x / 1000.0#) 'kpa
                lbl_m_S_2.Text = fmt(x / 1000000.0#) 'mpa
                lbl_m_S_3.Text = fmt(x / 98070.0#) 'kg/cm2
                lbl_m_S_4.Text = fmt(x / 100000.0#) 'bar
                lbl_i_S_0.Text = fmt(x / 6895.0#) 'psi
                lbl_i_S_1.Text = fmt(x / 47.88) 'psf
                lbl_i_S_2.Text = fmt(x / 6895000.0#) 'ksi
                lbl_i_S_3.Text = fmt(x / 107300.0#) 'I_tonft2

            Case "kPascal"
                ' Other branches call Format directly with a fixed pattern per label, so values
                ' below 0.0005 show as "0.000" unless the pattern is "scientific".
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 1000.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) / 1000.0#, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 98.07, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) / 100.0#, "#,0.000") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) / 6.895, "#,0.000") 'PSI
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) / 0.04788, "#,0.000") 'psf
                ' ksi and I_tonft2 use scientific notation here because 1 kPa gives only about
                ' 1.45E-04 ksi.
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) / 6895.0#, "scientific") 'ksi
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) / 107.3, "scientific") 'I_tonft2

            Case "MPascal" 'MegaPascals
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 1000000.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 1000.0#, "#,0.000") 'kpa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'mpa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 0.09807, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) / 0.1, "#,0.000") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) / 0.006895, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) / 0.00004788, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) / 6.895, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) / 0.1073, "#,0.000") 'I_tonft2

            Case "kgcm2"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 98070.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 98.07, "#,0.000") 'kPa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 0.09807, "#,0.000") 'MPa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) * 0.981, "#,0.000") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) * 14.22, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 2048.0#, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) * 0.01422, "#,0.000") 'ksi
                ' 0.9142857142857143 equals 2048 / 2240. That is the psf-per-kg/cm2 factor used on
                ' the psf line, divided by the 2240 psf that the I_tonft2 branch uses per unit.
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) * 0.9142857142857143, "#,0.000") 'I_tonft2

            Case "psi"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 6895.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 6.895, "#,0.000") 'kPa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 0.006895, "#,0.000") 'MPa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 14.22, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) / 14.5038, "#,0.000") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 144.0#, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) * 0.001, "#,0.000") 'ksi
                ' The 144 turns psi into psf and the 2240 turns psf into I_tonft2, so 1 psi gives
                ' 144 / 2240 ≈ "0.064".
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) * 144.0# / 2240.0#, "#,0.000") 'I_tonft2

            Case "psf"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 47.88, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 0.04788, "#,0.000") 'kPa
                ' psf is a small unit, so these metric results are shown in scientific notation.
                ' For example, 1 psf gives 4.788E-05 MPa.
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 0.00004788, "scientific") 'MPa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 2048.0#, "scientific") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) * 0.0004788, "scientific") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) / 144.0#, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) / 144000.0#, "scientific") 'ksi
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) / 2240.0#, "scientific") 'I_tonft2

            Case "ksi"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 6895000.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 6895.0#, "#,0.000") 'kPa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 6.895, "#,0.000") 'MPa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 0.01422, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) * 68.947, "#,0.000") 'bar
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) * 1000.0#, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 144000.0#, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'ksi
                ' 1 / 2.24 × 144 ≈ 64.286 I_tonft2 per ksi. This line alone uses the "0,0.0"
                ' pattern, which shows one decimal.
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) * 1.0# / 2.24 * 144.0#, "0,0.0") 'I_tonft2

            Case "I_tonft2"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 107300.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 107.3, "#,0.000") 'kPa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 0.1073, "#,0.000") 'MPa
                ' 1016 / 929.0304 ≈ 1.0936, so 1 I_tonft2 shows "1.094" kg/cm2.
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) * 1016.0# / 929.0304, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) * 1.073, "#,0.000") 'bar
                ' This follows the same 2240 psf per unit as the psf line, divided by 144 for psi.
                ' 1 I_tonft2 gives 2240 / 144 ≈ "15.556" psi.
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) * 2240.0# / 144.0#, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 2240.0#, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) * 2.24 / 144.0#, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'I_tonft2

            Case "bar"
                lbl_m_S_0.Text = Format(Val(txt_S.Text()) * 100000.0#, "#,0.000") 'pa
                lbl_m_S_1.Text = Format(Val(txt_S.Text()) * 100.0#, "#,0.000") 'kPa
                lbl_m_S_2.Text = Format(Val(txt_S.Text()) * 0.1, "#,0.000") 'MPa
                lbl_m_S_3.Text = Format(Val(txt_S.Text()) / 0.981, "#,0.000") 'kg/cm2
                lbl_m_S_4.Text = Format(Val(txt_S.Text()) * 1.0#, "#,0.000") 'bar
                ' psi per bar is taken as 14.7 / 1.01 ≈ 14.554. The psf, ksi and I_tonft2 lines
                ' build on that ratio with the same 144, 1000 and 2240 factors used elsewhere. For
                ' example, 1 bar gives about 2095.8 psf.
                lbl_i_S_0.Text = Format(Val(txt_S.Text()) * 14.7 / 1.01, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(Val(txt_S.Text()) * 144.0# * 14.7 / 1.01, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(Val(txt_S.Text()) * 14.7 / 1.01 / 1000.0#, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(Val(txt_S.Text()) * 144.0# * 14.7 / 1.01 / 2240.0#, "#,0.000") 'I_tonft2
        End Select
    End Sub

#End Region

#Region "Updating volume outputs values"
    ''' <summary>
    ''' Metric volumes go to the three lbl_m_V labels and imperial volumes to the four lbl_i_V
    ''' labels. Each branch writes all seven labels.
    ''' </summary>
    Private Sub txt_V_TextChanged()

        Select Case mUnit
            Case "cm3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) / 1000.0#, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) / 1000000.0#, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 0.06102, "#,0.000") 'inches3
                ' 1 cm3 is only 3.531E-05 ft3, so the three larger imperial units use scientific
                ' notation instead of rounding to 0.000.
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 0.00003531, "scientific") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 0.00021997, "scientific") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 0.0002642, "scientific") 'US_gallons

            Case "litre"
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 1000.0#, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) / 1000.0#, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 61.02, "#,0.000") 'inches3
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 0.03531, "#,0.000") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 0.21997, "#,0.000") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 0.2642, "#,0.000") 'US_gallons

            Case "metre3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 1000000.0#, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) * 1000.0#, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 61020.0#, "#,0.000") 'inches3
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 35.31, "#,0.000") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 219.97, "#,0.000") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 264.2, "#,0.000") 'US_gallons

            Case "inch3"
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) / 0.06102, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) / 61.02, "#,0.000") 'litres
                ' 1 in3 / 61020 ≈ 1.64E-05 m3, which would round to zero with three decimals.
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) / 61020.0#, "scientific") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'inches3
                ' 1728 in3 make one ft3, the same factor the foot3 branch multiplies by, so 1728
                ' in3 gives "1.000E+00".
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) / 1728.0#, "scientific") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) / 277.4, "scientific") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) / 231.0#, "scientific") 'US_gallons

            Case "foot3"
                ' 1 ft3 shows "28,320.000" cm3, "28.320" litres, "1,728.000" in3 and "7.481" US
                ' gallons.
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 28320.0#, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) * 28.32, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) * 0.02832, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 1728.0#, "#,0.000") 'inches3
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 6.2288, "#,0.000") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 7.48052, "#,0.000") 'US_gallons

            Case "UK_gal"
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 4546.0#, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) * 4.546, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) * 0.004546, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 277.0#, "#,0.000") 'inches3
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 0.16051, "#,0.000") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 1.20095, "#,0.000") 'US_gallons

            Case "US_gal"
                ' 1 US gallon gives "3,785.412" cm3 and "231.000" in3. The in3 value matches the
                ' 231 divisor in the inch3 branch.
                lbl_m_V_0.Text = Format(Val(txt_V.Text()) * 3785.412, "#,0.000") 'cm3
                lbl_m_V_1.Text = Format(Val(txt_V.Text()) * 3.785412, "#,0.000") 'litres
                lbl_m_V_2.Text = Format(Val(txt_V.Text()) * 0.0037854, "#,0.000") 'metre3

                lbl_i_V_0.Text = Format(Val(txt_V.Text()) * 231.0#, "#,0.000") 'inches3
                lbl_i_V_1.Text = Format(Val(txt_V.Text()) * 0.1337, "#,0.000") 'feet3
                lbl_i_V_2.Text = Format(Val(txt_V.Text()) * 0.83267, "#,0.000") 'UK_gallons (imperial)
                lbl_i_V_3.Text = Format(Val(txt_V.Text()) * 1.0#, "#,0.000") 'US_gallons
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' The value arrives ByRef but is only read, never assigned.
    ''' </summary>
    Private Function fmt(ByRef val_Renamed As Double) As String
        ' Zero, negatives and anything up to 0.001 fall into scientific notation, as does anything
        ' above 1E12. For example, 0.0005 shows "5.00E-04", 2.5 shows "2.500" and 0 also shows in
        ' scientific form.
        If val_Renamed <= 0.001 Or val_Renamed > 1000000000000.0# Then
            fmt = Format(val_Renamed, "scientific")
        Else
            fmt = Format(val_Renamed, "#,0.000")
        End If
    End Function

    ''' <summary>
    ''' Each option button has its own handler that forwards its position, 0 to 4, so
    ''' opt_F_CheckedChanged can treat the whole group through one index.
    ''' </summary>
    Private Sub opt_F_0_CheckedChanged()
        Call opt_F_CheckedChanged(0)
    End Sub

    Private Sub opt_F_1_CheckedChanged()
        Call opt_F_CheckedChanged(1)
    End Sub

    Private Sub opt_F_2_CheckedChanged()
        Call opt_F_CheckedChanged(2)
    End Sub

    Private Sub opt_F_3_CheckedChanged()
        Call opt_F_CheckedChanged(3)
    End Sub

    Private Sub opt_F_4_CheckedChanged()
        Call opt_F_CheckedChanged(4)
    End Sub

End Class
