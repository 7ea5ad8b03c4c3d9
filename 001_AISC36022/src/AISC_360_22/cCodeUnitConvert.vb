' Holds fixed conversion factors between US customary and SI units for length, area, force,
' stress, moment and mass, and exposes most of them through read-only properties named
' source_target. Multiplying a value in the first unit by the factor gives the value in the
' second, so 2 inch × inch_mm = 50.8 mm. Every factor is a Single, which keeps about seven
' significant digits.
Namespace AISC_360_22
Friend Class cCodeUnitConvert

    Private mUnits As String

    ''' <summary>
    ''' Each length factor has a reciprocal computed as 1 divided by the forward value, so a round
    ''' trip returns the input up to Single rounding.
    ''' </summary>
    Const inchTOmm As Single = 25.4
    Const mmTOinch As Single = 1 / 25.4
    Const inchTOmetre As Single = 0.0254
    Const metreTOinch As Single = 1 / 0.0254
    Const footTOmetre As Single = 0.3048
    Const metreTOfoot As Single = 1 / 0.3048
    Const footTOinch As Single = 12
    Const inchTOfoot As Single = 1 / 12



    ''' <summary>
    ''' Area factors are the squares of the length factors: 25.4 × 25.4 = 645.16 mm² per in², and
    ''' the reverse is (1/25.4)² ≈ 0.00155.
    ''' </summary>
    Const inch2TOmm2 As Single = inchTOmm * inchTOmm
    Const mm2TOinch2 As Single = mmTOinch * mmTOinch

    ''' <summary>
    ''' The reverse force factors are 1 over the forward literals, so 1 kip becomes 4.448 kN and
    ''' converts back within Single rounding.
    ''' </summary>
    Const kipTOkn As Single = 4.448
    Const knTOkip As Single = 1 / kipTOkn
    Const kipTOn As Single = 4448.22F
    Const nTOkip As Single = 1 / kipTOn

    ''' <summary>
    ''' Stress and moment factors are separate literals in both directions rather than derived with
    ''' 1/x, so each pair multiplies to nearly 1 instead of exactly, for example 6.8948 × 0.14503685
    ''' ≈ 1.0000001.
    ''' </summary>
    Const ksiTOmpa As Single = 6.8948F
    Const mpaTOksi As Single = 0.14503685F
    Const kipinTOknm As Single = 0.11298483F
    Const knmTOkipin As Single = 8.850746F
    ''' <summary>
    ''' Example: 10 kip·ft × 1.3558179 ≈ 13.558 kN·m; the N·mm factor below is the same value scaled
    ''' by 1,000,000.
    ''' </summary>
    Const kipftTOknm As Single = 1.3558179F
    Const knmTOkipft As Single = 0.7375621F
    Const kipftTOnmm As Single = 1355818.0F
    Const nmmTOkipft As Single = 0.0000007375622F
    ''' <summary>
    ''' One kip·ft is 12 kip·in because a foot is 12 inches; the reverse is 1/12 ≈ 0.0833.
    ''' </summary>
    Const kipftTOkipin As Single = 1 * footTOinch
    Const kipinTOkipft As Single = 1 / kipftTOkipin

    Const lbTOkg As Single = 0.454
    Const kgTOlb As Single = 1 / lbTOkg

    ''' <summary>
    ''' Pure SI prefix factors: 1 kN = 1000 N and 1 N = 0.001 kN.
    ''' </summary>
    Const knTOn As Single = 1000
    Const nTOkn As Single = 1 / knTOn

    ''' <summary>
    ''' Each property only returns its matching constant, so callers read factors by name while the
    ''' constants stay private.
    ''' </summary>
    ReadOnly Property inch_mm As Single
        Get
            Return inchTOmm
        End Get
    End Property
    ReadOnly Property mm_inch As Single
        Get
            Return mmTOinch
        End Get
    End Property
    ReadOnly Property inch_metre As Single
        Get
            Return inchTOmetre
        End Get
    End Property
    ReadOnly Property metre_inch As Single
        Get
            Return metreTOinch
        End Get
    End Property
    ReadOnly Property foot_metre As Single
        Get
            Return footTOmetre
        End Get
    End Property
    ReadOnly Property metre_foot As Single
        Get
            Return metreTOfoot
        End Get
    End Property
    ReadOnly Property foot_inch As Single
        Get
            Return footTOinch
        End Get
    End Property
    ReadOnly Property inch_foot As Single
        Get
            Return inchTOfoot
        End Get
    End Property

    ReadOnly Property inch2_mm2 As Single
        Get
            Return inch2TOmm2
        End Get
    End Property
    ReadOnly Property mm2_inch2 As Single
        Get
            Return mm2TOinch2
        End Get
    End Property

    ReadOnly Property kip_kN As Single
        Get
            Return kipTOkn
        End Get
    End Property
    ReadOnly Property kN_kip As Single
        Get
            Return knTOkip
        End Get
    End Property
    ReadOnly Property kip_N As Single
        Get
            Return kipTOn
        End Get
    End Property
    ReadOnly Property N_kip As Single
        Get
            Return nTOkip
        End Get
    End Property

    ReadOnly Property ksi_MPa As Single
        Get
            Return ksiTOmpa
        End Get
    End Property
    ReadOnly Property MPa_ksi As Single
        Get
            Return mpaTOksi
        End Get
    End Property
    ReadOnly Property kipin_kNm As Single
        Get
            Return kipinTOknm
        End Get
    End Property
    ReadOnly Property kNm_kipin As Single
        Get
            Return knmTOkipin
        End Get
    End Property
    ReadOnly Property kipft_kNm As Single
        Get
            Return kipftTOknm
        End Get
    End Property
    ReadOnly Property kNm_kipft As Single
        Get
            Return knmTOkipft
        End Get
    End Property
    ReadOnly Property kipft_Nmm As Single
        Get
            Return kipftTOnmm
        End Get
    End Property
    ReadOnly Property Nmm_kipft As Single
        Get
            Return nmmTOkipft
        End Get
    End Property

    'Force
    ReadOnly Property kN_N As Single
        Get
            Return knTOn
        End Get
    End Property
    ReadOnly Property N_kN As Single
        Get
            Return nTOkn
        End Get
    End Property

End Class
End Namespace
