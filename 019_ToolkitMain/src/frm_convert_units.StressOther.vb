' Recomputes the converted values on the form each time one of two input boxes changes, with the
' field mUnit choosing which conversion table applies. The first handler covers speed, density and
' moment units across one row of eight output labels. The second covers stress units across five
' metric and four imperial labels. Both handlers read mUnit but never set it, so it must already
' hold one of the listed unit strings. If it holds any other value, no Case matches and every
' label keeps its previous text.
Partial Friend Class frm_convert_units
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke and rebuilds the whole row from the current text, so the labels
    ''' always match what is typed. Val reads only the leading numeric part: empty or non-numeric
    ''' text gives 0, and "1,000" gives 1.
    ''' </summary>
    Private Sub txt_O_TextChanged() Handles txt_O.TextChanged
        ' The eight labels come in three groups: 0–3 for speed, 4–5 for density and 6–7 for
        ' moment. Each case fills only its own group and sets the other labels to "", so values
        ' from an earlier unit never stay on screen.
        Select Case mUnit
            Case "m/s"
                ' "#,0.000" adds thousands separators and three decimals. For example, 10 m/s
                ' gives 10.000, 36.000, 32.810 and 22.370, and 1000 m/s shows ft/s as 3,281.000.
                lbl_out_O_0.Text = Format(Val(txt_O.Text) * 1, "#,0.000") 'm/s
                lbl_out_O_1.Text = Format(Val(txt_O.Text) * 3.6, "#,0.000") 'km/hr
                lbl_out_O_2.Text = Format(Val(txt_O.Text) * 3.281, "#,0.000") 'ft/s
                lbl_out_O_3.Text = Format(Val(txt_O.Text) * 2.237, "#,0.000") 'mph

                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            Case "km/hr"
                ' From km/hr the m/s value is a division by 3.6, the inverse of the m/s row's
                ' factor, so 36 km/hr shows 10.000.
                lbl_out_O_0.Text = Format(Val(txt_O.Text) / 3.6, "#,0.000")
                lbl_out_O_1.Text = Format(Val(txt_O.Text) * 1, "#,0.000")
                lbl_out_O_2.Text = Format(Val(txt_O.Text) * 0.9113, "#,0.000")
                lbl_out_O_3.Text = Format(Val(txt_O.Text) * 0.6214, "#,0.000")

                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            Case "ft/s"
                lbl_out_O_0.Text = Format(Val(txt_O.Text) / 3.281, "#,0.000")
                lbl_out_O_1.Text = Format(Val(txt_O.Text) * 1.097, "#,0.000")
                lbl_out_O_2.Text = Format(Val(txt_O.Text) * 1, "#,0.000")
                lbl_out_O_3.Text = Format(Val(txt_O.Text) * 0.6818, "#,0.000")

                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            Case "mph"
                lbl_out_O_0.Text = Format(Val(txt_O.Text) * 0.447, "#,0.000")
                lbl_out_O_1.Text = Format(Val(txt_O.Text) * 1.609, "#,0.000")
                lbl_out_O_2.Text = Format(Val(txt_O.Text) * 1.467, "#,0.000")
                lbl_out_O_3.Text = Format(Val(txt_O.Text) * 1, "#,0.000")

                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            ' The density units only convert between themselves. 1 lb/ft3 is 16.02 kg/m3, and 1
            ' kg/m3 is 0.06243 lb/ft3.
            Case "kg/m3"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = Format(Val(txt_O.Text) * 1, "#,0.000")
                lbl_out_O_5.Text = Format(Val(txt_O.Text) * 0.06243, "#,0.000")
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            Case "lb/ft3"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = Format(Val(txt_O.Text) * 16.02, "#,0.000")
                lbl_out_O_5.Text = Format(Val(txt_O.Text) * 1, "#,0.000")
                lbl_out_O_6.Text = ""
                lbl_out_O_7.Text = ""

            ' Moment uses a single factor of 8.846, multiplied in this direction and divided in
            ' the kip-in case, so a value converted both ways returns to its start.
            Case "kN-m"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                lbl_out_O_6.Text = Format(Val(txt_O.Text) * 1, "#,0.000")
                lbl_out_O_7.Text = Format(Val(txt_O.Text) * 8.846, "#,0.000")

            Case "kip-in"
                lbl_out_O_0.Text = ""
                lbl_out_O_1.Text = ""
                lbl_out_O_2.Text = ""
                lbl_out_O_3.Text = ""
                lbl_out_O_4.Text = ""
                lbl_out_O_5.Text = ""
                ' For example, 100 kip-in / 8.846 shows 11.305 kN-m.
                lbl_out_O_6.Text = Format(Val(txt_O.Text) / 8.846, "#,0.000")
                lbl_out_O_7.Text = Format(Val(txt_O.Text) * 1, "#,0.000")

        End Select
    End Sub

    ''' <summary>
    ''' Shares mUnit with the other handler, but here it selects a stress unit. The input is parsed
    ''' once into S and written to all nine labels in every case, so no label is ever left blank.
    ''' </summary>
    Private Sub txt_S_TextChanged() Handles txt_S.TextChanged
        Dim S As Double = Val(txt_S.Text)

        Select Case mUnit
            Case "Pascal"
                ' Only this case routes its results through fmt. The other cases format inline
                ' with Format.
                lbl_m_S_0.Text = fmt(S * 1) 'Pascal
                lbl_m_S_1.Text = fmt(S / 1000) 'kPascal
                lbl_m_S_2.Text = fmt(S / 1000000) 'MPascal
                lbl_m_S_3.Text = fmt(S / 98070) 'kgcm2
                lbl_m_S_4.Text = fmt(S / 100000) 'bar

                ' Imperial values are divisions by the pascals in one unit. For example, 250000 Pa
                ' / 6895 shows 36.258 psi, and the kPascal label shows 250.000.
                lbl_i_S_0.Text = fmt(S / 6895) 'psi
                lbl_i_S_1.Text = fmt(S / 47.88) 'psf
                lbl_i_S_2.Text = fmt(S / 6895000) 'ksi
                lbl_i_S_3.Text = fmt(S / 107300) 'ton/ft2


            Case "kPascal"
                lbl_m_S_0.Text = Format(S * 1000, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 1, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S / 1000, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S / 98.07, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S / 100, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S / 6.895, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S / 0.04788, "#,0.000") 'psf
                ' The named "Scientific" format prints an exponent so that very small results
                ' still show significant digits. For example, 100 kPa / 6895 gives about 1.45E-02
                ' ksi.
                lbl_i_S_2.Text = Format(S / 6895, "scientific") 'ksi
                lbl_i_S_3.Text = Format(S / 107.3, "scientific") 'ton/ft2


            Case "MPascal"
                lbl_m_S_0.Text = Format(S * 1000000, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 1000, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 1, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S / 0.09807, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S / 0.1, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S / 0.006895, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S / 0.00004788, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S / 6.895, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(S / 0.1073, "#,0.000") 'ton/ft2


            Case "kgcm2"
                lbl_m_S_0.Text = Format(S * 98070, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 98.07, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 0.09807, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S * 1, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S * 0.981, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S * 14.22, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 2048, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S * 0.01422, "#,0.000") 'ksi
                ' The factor 32/35 gives 1 kg/cm2 as 0.914 ton/ft2.
                lbl_i_S_3.Text = Format(S * 32 / 35, "#,0.000") 'ton/ft2


            Case "psi"
                lbl_m_S_0.Text = Format(S * 6895, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 6.895, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 0.006895, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S / 14.22, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S / 14.5038, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S * 1, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 144, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S * 0.001, "#,0.000") 'ksi
                ' Multiplying by 144 gives psf, and dividing by 2240 gives the ton/ft2 figure. For
                ' example, 100 psi shows 6.429.
                lbl_i_S_3.Text = Format(S * 144 / 2240, "#,0.000") 'ton/ft2


            Case "psf"
                lbl_m_S_0.Text = Format(S * 47.88, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 0.04788, "#,0.000") 'kPascal
                ' The scientific format is used where a psf input yields tiny metric or ksi
                ' values, which "#,0.000" would round to 0.000.
                lbl_m_S_2.Text = Format(S * 0.00004788, "scientific") 'MPascal
                lbl_m_S_3.Text = Format(S / 2048, "scientific") 'kgcm2
                lbl_m_S_4.Text = Format(S * 0.0004788, "scientific") 'bar

                lbl_i_S_0.Text = Format(S / 144, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 1, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S / 144000, "scientific") 'ksi
                lbl_i_S_3.Text = Format(S / 2240, "scientific") 'ton/ft2


            Case "ksi"
                lbl_m_S_0.Text = Format(S * 6895000, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 6895, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 6.895, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S / 0.01422, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S * 68.947, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S * 1000, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 144000, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S * 1, "#,0.000") 'ksi
                ' This label uses "0,0.0", which shows one decimal instead of three. For example,
                ' 1 ksi × 144 / 2.24 shows 64.3.
                lbl_i_S_3.Text = Format(S * 1 / 2.24 * 144, "0,0.0") 'ton/ft2


            ' The key here is "I_tonft2", unlike the plain unit names in the other cases, so mUnit
            ' must hold exactly this string for ton/ft2 input.
            Case "I_tonft2"
                lbl_m_S_0.Text = Format(S * 107300, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 107.3, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 0.1073, "#,0.000") 'MPascal
                ' Dividing 1016 by 929.0304 gives about 1.094 kg/cm2 per ton/ft2. The pound-based
                ' labels below use 2240 and 144 in the same way as the psi and psf cases.
                lbl_m_S_3.Text = Format(S * 1016 / 929.0304, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S * 1.073, "#,0.000") 'bar

                lbl_i_S_0.Text = Format(S * 2240 / 144, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 2240, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S * 2.24 / 144, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(S * 1, "#,0.000") 'ton/ft2


            Case "bar"
                lbl_m_S_0.Text = Format(S * 100000, "#,0.000") 'Pascal
                lbl_m_S_1.Text = Format(S * 100, "#,0.000") 'kPascal
                lbl_m_S_2.Text = Format(S * 0.1, "#,0.000") 'MPascal
                lbl_m_S_3.Text = Format(S / 0.981, "#,0.000") 'kgcm2
                lbl_m_S_4.Text = Format(S * 1, "#,0.000") 'bar

                ' The imperial values go through psi, using 14.7 / 1.01 ≈ 14.554 psi per bar. The
                ' psf, ksi and ton/ft2 values then scale that by 144, 1/1000 and 144/2240.
                lbl_i_S_0.Text = Format(S * 14.7 / 1.01, "#,0.000") 'psi
                lbl_i_S_1.Text = Format(S * 144 * 14.7 / 1.01, "#,0.000") 'psf
                lbl_i_S_2.Text = Format(S * 14.7 / 1.01 / 1000, "#,0.000") 'ksi
                lbl_i_S_3.Text = Format(S * 144 * 14.7 / 1.01 / 2240, "#,0.000") 'ton/ft2

        End Select
    End Sub
End Class
