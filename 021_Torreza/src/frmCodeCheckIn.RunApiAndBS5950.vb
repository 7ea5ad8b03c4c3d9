' Runs one member through one of three steel design checks and stores the resulting ratios in the
' shared array mCodeIR. Each routine replaces the shared mCC with a new checker and fills it from
' member i of gcolMembers and the supplied actions. It then calls CodeCheck and copies the
' checker's ratios into fixed mCodeIR slots. The two API routines work in inches, kips and ksi, so
' they convert the SI section and inputs first and convert the section back to millimetres
' afterwards. The BS5950 routine passes SI values through unchanged, and slots a routine does not
' write keep their earlier values.
Partial Class frmCodeCheckIn
    Inherits Form

    Private Sub RunAPIWSD(ByRef i As Integer, ByRef Pax_ As Double, ByRef Mx_ As Double, ByRef My_ As Double, ByRef Vy_ As Double)

        mCC = New cApiWsdUnits
        Dim mCodeConvert As New cCodeUnitConvert

        Dim mSectionProperties As cSectionProperties

        With mCC

            .InputUnits = "SI"

            mSectionProperties = gcolMembers(i).Section
            ' The section is converted to inches before it goes to the checker, matching the inch
            ' lengths and kip/ksi actions set below.
            mSectionProperties.ConvertUnits("mm_in")
            mSectionProperties.Units = "in"
            .Section = mSectionProperties
            .LcolX = gcolMembers(i).Lx_units * mCodeConvert.mm_inch
            .LcolY = gcolMembers(i).Ly_units * mCodeConvert.mm_inch
            .Cb = gcolMembers(i).Cb
            .Cmx = gcolMembers(i).Cmx
            .Cmy = gcolMembers(i).Cmy
            .Fy = gcolMembers(i).Fy * mCodeConvert.MPa_ksi

            'Applied Actions
            .Pax = Pax_ * mCodeConvert.kN_kip
            ' Moments and shear are passed as magnitudes through Math.Abs, while the axial force
            ' keeps its sign, so only Pax carries direction into the check.
            .Mxx = Math.Abs(Mx_) * mCodeConvert.kNm_kipin
            .Myy = Math.Abs(My_) * mCodeConvert.kNm_kipin
            .Vy = Math.Abs(Vy_) * mCodeConvert.kN_kip
            ' Only the working stress routine sets an allowable safety factor, taken from
            ' mAllowSF.
            .AllowableSF = mAllowSF

            'Check Member
            .CodeCheck()

            ' Reverses the mm_in conversion after CodeCheck so the section object ends in
            ' millimetres, as it was read, instead of staying in inch units.
            mSectionProperties.ConvertUnits("in_mm")
            mSectionProperties.Units = "mm"

            'Results Assignment
            mCodeIR(1) = .ir1
            mCodeIR(2) = .ir2
            mCodeIR(3) = .ir3
            mCodeIR(4) = .ir4
            mCodeIR(5) = .ir5
            mCodeIR(6) = .ir6
            mCodeIR(10) = .IR10

        End With

    End Sub

    Private Sub RunAPILRFD(ByRef i As Integer, ByRef Pax_ As Double, ByRef Mx_ As Double, ByRef My_ As Double, ByRef Vy_ As Double)

        ' Same steps as RunAPIWSD but with the LRFD checker, which takes factored actions Pu,
        ' Muxx, Muyy and Vu and has no safety factor.
        mCC = New cAPIlrfdUnits
        Dim mCodeConvert As New cCodeUnitConvert

        Dim mSectionProperties As cSectionProperties

        With mCC

            .InputUnits = "SI"

            mSectionProperties = gcolMembers(i).Section
            mSectionProperties.ConvertUnits("mm_in")
            mSectionProperties.Units = "in"
            .Section = mSectionProperties
            .LcolX = gcolMembers(i).Lx_units * mCodeConvert.mm_inch
            .LcolY = gcolMembers(i).Ly_units * mCodeConvert.mm_inch
            .Cb = gcolMembers(i).Cb
            .Cmx = gcolMembers(i).Cmx
            .Cmy = gcolMembers(i).Cmy
            .Fy = gcolMembers(i).Fy * mCodeConvert.MPa_ksi

            'Applied Actions
            .Pu = Pax_ * mCodeConvert.kN_kip
            .Muxx = Math.Abs(Mx_) * mCodeConvert.kNm_kipin
            .Muyy = Math.Abs(My_) * mCodeConvert.kNm_kipin
            .Vu = Math.Abs(Vy_) * mCodeConvert.kN_kip

            'Check Member
            .CodeCheck()

            mSectionProperties.ConvertUnits("in_mm")
            mSectionProperties.Units = "mm"

            'Results Assignment
            mCodeIR(1) = .ir1
            mCodeIR(2) = .ir2
            mCodeIR(3) = .ir3
            mCodeIR(4) = .ir4
            mCodeIR(5) = .ir5
            mCodeIR(6) = .ir6
            ' The API routines write only slots 1 to 6 and 10; the other slots keep their earlier
            ' values.
            mCodeIR(10) = .IR10

        End With

    End Sub
    Private Sub RunBS5950(ByRef i As Integer, ByRef Pax_ As Double, ByRef Mx_ As Double, ByRef My_ As Double, ByRef Vy_ As Double)


        mCC = New cBS5950_2000
        Dim mCodeConvert As New cCodeUnitConvert

        Dim mSectionProperties As cSectionProperties

        With mCC

            'Section Properties
            mSectionProperties = gcolMembers(i).Section
            .Section = mSectionProperties
            .ColdFormed = False
            ' Channel members are flagged as welded and every other shape as rolled, and
            ' cold-formed is always off.
            If gcolMembers(i).Shape = Shape.Channel Then
                .Welded = True
            Else
                .Rolled = True
            End If

            .Le = gcolMembers(i).Lb_units
            .LcolX = gcolMembers(i).Lx_units
            .LcolY = gcolMembers(i).Ly_units
            .MLT = gcolMembers(i).mLT5950

            .mX_column = gcolMembers(i).mx5950
            .mY_column = gcolMembers(i).my5950
            .mYX_column = gcolMembers(i).myx5950
            .Fy = gcolMembers(i).Fy

            ' BS5950 takes the stored SI values directly, with no unit conversion of the section,
            ' lengths or actions.
            .Fcaxial = Pax_
            .Mxx = Math.Abs(Mx_)
            .Myy = Math.Abs(My_)
            .Fv_Renamed = Math.Abs(Vy_)

            'Check Member
            .CodeCheck()

            mCodeIR(1) = .ir1
            mCodeIR(2) = .ir2
            mCodeIR(3) = .ir3
            mCodeIR(4) = .ir4
            mCodeIR(5) = .ir5
            mCodeIR(6) = .ir6
            mCodeIR(7) = .ir7
            mCodeIR(8) = .ir8
            mCodeIR(9) = .IR9
            mCodeIR(10) = .IR10
            mCodeIR(11) = .IR11
            mCodeIR(12) = .IR12
            mCodeIR(13) = .IR13
            mCodeIR(14) = .IR14
            mCodeIR(15) = .IR15
            mCodeIR(16) = .IR16
            mCodeIR(17) = .IR17
            mCodeIR(21) = .ir21

            ' Writes the checker's calculation trace to the debug output only.
            Debug.Print(.CalculationDetails)

        End With
    End Sub

End Class
