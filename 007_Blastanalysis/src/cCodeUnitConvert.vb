''' <summary>
''' Holds fixed factors for converting between US customary and SI units of length, area, force,
''' stress, moment and mass, and exposes most of them through read-only properties named
''' source_target. To convert a value, a caller multiplies it by the property for that direction.
''' For example, 3 ft times foot_metre gives 0.9144 m. Each direction is stored as its own constant,
''' so a conversion never divides at run time.
''' </summary>
Friend Class cCodeUnitConvert

    ''' <summary>
    ''' Each pair of constants holds one factor and its reciprocal. For example, 2 in times 25.4
    ''' gives 50.8 mm, and 50.8 times 0.03937008 gives back about 2 in. As Singles they keep only
    ''' about seven significant digits.
    ''' </summary>
    Private Const inchTOmm As Single = 25.4
    Private Const mmTOinch As Single = 0.03937008
    Private Const inchTOmetre As Single = 0.0254
    Private Const metreTOinch As Single = 39.37008
    Private Const footTOmetre As Single = 0.3048
    Private Const metreTOfoot As Single = 3.28084
    Private Const footTOinch As Single = 12.0
    ''' <summary>
    ''' 1 / 12 is a constant expression worked out when the code is compiled, so it is stored as
    ''' about 0.0833333.
    ''' </summary>
    Private Const inchTOfoot As Single = 1 / 12
    ''' <summary>
    ''' The area factor is the square of the length factor: 25.4 × 25.4 = 645.16.
    ''' </summary>
    Private Const inch2TOmm2 As Single = 645.16
    Private Const mm2TOinch2 As Single = 1 / 645.16

    Private Const kipTOkn As Single = 4.448
    Private Const knTOkip As Single = 0.22482014
    Private Const kipTOn As Single = 4448.22
    Private Const nTOkip As Single = 1 / 4448.22
    Private Const ksiTOmpa As Single = 6.8948
    Private Const mpaTOksi As Single = 1 / 6.8948

    ''' <summary>
    ''' A kip-inch is a force times a lever arm. 4.44822 kN × 0.0254 m gives about 0.112985 kN·m,
    ''' which matches this value.
    ''' </summary>
    Private Const kipinTOknm As Single = 0.11298483
    Private Const knmTOkipin As Single = 8.850746
    ''' <summary>
    ''' This is the kip-inch factor times 12 in per ft: 0.11298483 × 12 ≈ 1.355818.
    ''' </summary>
    Private Const kipftTOknm As Single = 1.3558179
    Private Const knmTOkipft As Single = 0.7375621
    ''' <summary>
    ''' 4448.22 N × 304.8 mm ≈ 1,355,817.5 N·mm, rounded here to 1355818.
    ''' </summary>
    Private Const kipftTOnmm As Single = 1355818.0
    Private Const nmmTOkipft As Single = 0.0000007375622
    ''' <summary>
    ''' Moment scales only with the lever arm, so the plain foot-to-inch factors are reused for
    ''' kip-ft to kip-in.
    ''' </summary>
    Private Const kipftTOkipin As Single = footTOinch
    Private Const kipinTOkipft As Single = inchTOfoot

    Private Const lbTOkg As Single = 0.454
    Private Const kgTOlb As Single = 2.2026432
    Private Const knTOn As Single = 1000.0
    Private Const nTOkn As Single = 1.0E-03

    Private mUnits As String

    ''' <summary>
    ''' Each property only returns its matching Private constant, so the values cannot be changed
    ''' through the class.
    ''' </summary>
    Public ReadOnly Property inch_mm() As Single
        Get
            Return inchTOmm
        End Get
    End Property

    Public ReadOnly Property mm_inch() As Single
        Get
            Return mmTOinch
        End Get
    End Property

    Public ReadOnly Property inch_metre() As Single
        Get
            Return inchTOmetre
        End Get
    End Property

    Public ReadOnly Property metre_inch() As Single
        Get
            Return metreTOinch
        End Get
    End Property

    Public ReadOnly Property foot_metre() As Single
        Get
            Return footTOmetre
        End Get
    End Property

    Public ReadOnly Property metre_foot() As Single
        Get
            Return metreTOfoot
        End Get
    End Property

    Public ReadOnly Property foot_inch() As Single
        Get
            Return footTOinch
        End Get
    End Property


    Public ReadOnly Property inch_foot() As Single
        Get
            Return inchTOfoot
        End Get
    End Property


    Public ReadOnly Property inch2_mm2() As Single
        Get
            Return inch2TOmm2
        End Get
    End Property


    Public ReadOnly Property mm2_inch2() As Single
        Get
            Return mm2TOinch2
        End Get
    End Property

    Public ReadOnly Property kip_kN() As Single
        Get
            Return kipTOkn
        End Get
    End Property

    Public ReadOnly Property kN_kip() As Single
        Get
            Return knTOkip
        End Get
    End Property

    Public ReadOnly Property kip_N() As Single
        Get
            Return kipTOn
        End Get
    End Property


    Public ReadOnly Property N_kip() As Single
        Get
            Return nTOkip
        End Get
    End Property

    Public ReadOnly Property ksi_MPa() As Single
        Get
            Return ksiTOmpa
        End Get
    End Property


    Public ReadOnly Property MPa_ksi() As Single
        Get
            Return mpaTOksi
        End Get
    End Property

    Public ReadOnly Property kipin_kNm() As Single
        Get
            Return kipinTOknm
        End Get
    End Property

    Public ReadOnly Property kNm_kipin() As Single
        Get
            Return knmTOkipin
        End Get
    End Property

    Public ReadOnly Property kipft_kNm() As Single
        Get
            Return kipftTOknm
        End Get
    End Property

    Public ReadOnly Property kNm_kipft() As Single
        Get
            Return knmTOkipft
        End Get
    End Property

    Public ReadOnly Property kipft_Nmm() As Single
        Get
            Return kipftTOnmm
        End Get
    End Property

    Public ReadOnly Property Nmm_kipft() As Single
        Get
            Return nmmTOkipft
        End Get
    End Property

    ''' <summary>
    ''' 1 kN is 1000 N, so kN_N and N_kN are exact powers of ten.
    ''' </summary>
    Public ReadOnly Property kN_N() As Single
        Get
            Return knTOn
        End Get
    End Property

    Public ReadOnly Property N_kN() As Single
        Get
            Return nTOkn
        End Get
    End Property

End Class
