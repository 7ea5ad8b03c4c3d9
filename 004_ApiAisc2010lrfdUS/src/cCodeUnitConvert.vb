''' <summary>
''' Holds fixed factors for converting between US customary and SI units of length, area, force,
''' stress and moment, and exposes each one as a read-only property. A caller multiplies a value in
''' the first unit of a property name by that property to get the second unit, so 10 kip times
''' kip_kN gives 44.48 kN. Factors come in pairs that are reciprocals of each other. They are stored
''' as Single, which keeps about seven significant digits.
''' </summary>
Class cCodeUnitConvert
    Private mUnits As String

    ''' <summary>
    ''' Length factors: mmTOinch is 1/25.4, so 50.8 mm times 0.03937008 gives 2 inches; the metre
    ''' and foot pairs follow the same reciprocal pattern.
    ''' </summary>
    Private Const inchTOmm As Single = 25.4F
    Private Const mmTOinch As Single = 0.03937008F
    Private Const inchTOmetre As Single = 0.0254F
    Private Const metreTOinch As Single = 39.37008F
    Private Const footTOmetre As Single = 0.3048F
    Private Const metreTOfoot As Single = 3.28084F
    Private Const footTOinch As Single = 12.0F
    Private Const inchTOfoot As Single = 0.083333336F
    ''' <summary>
    ''' The area factor is the square of the length factor, 25.4 × 25.4 = 645.16, so 10 in2 becomes
    ''' 6451.6 mm2.
    ''' </summary>
    Private Const inch2TOmm2 As Single = 645.16F
    Private Const mm2TOinch2 As Single = 0.0015500031F
    Private Const kipTOkn As Single = 4.448F
    Private Const knTOkip As Single = 0.22482014F
    Private Const ksiTOmpa As Single = 6.8948F
    Private Const mpaTOksi As Single = 0.14503685F
    ''' <summary>
    ''' Moment factors: the kip-foot factor is twelve times the kip-inch one, 0.11298483 × 12 ≈
    ''' 1.3558179, because a foot holds twelve inches.
    ''' </summary>
    Private Const kipinTOknm As Single = 0.11298483F
    Private Const knmTOkipin As Single = 8.850746F
    Private Const kipftTOknm As Single = 1.3558179F
    Private Const knmTOkipft As Single = 0.7375621F
    Private Const kipftTOkipin As Single = 12.0F
    Private Const kipinTOkipft As Single = 0.083333336F
    ''' <summary>
    ''' Mass pair: 1 / 0.454 = 2.2026432, so 100 kg becomes about 220.26 lb.
    ''' </summary>
    Private Const lbTOkg As Single = 0.454F
    Private Const kgTOlb As Single = 2.2026432F

    ''' <summary>
    ''' Each property returns its constant whatever the instance, so any instance gives the same
    ''' factors.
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

End Class
