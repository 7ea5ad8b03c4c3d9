''' <summary>
''' Holds fixed conversion factors between imperial and metric units of length, area, force, stress
''' and moment, and exposes each as a read-only property. Every factor is a multiplier: a value in
''' the first named unit times the factor gives the value in the second unit. Most reverse factors
''' are reciprocals of their forward constant, so the two directions stay consistent. All values are
''' Single, so results carry about seven significant digits.
''' </summary>
Friend Class cCodeUnitConvert
    Private mUnits As String

    ''' <summary>
    ''' The reverse factor below is a rounded literal, not computed from this one. For example, 2
    ''' inch × 25.4 = 50.8 mm, and 50.8 × 0.03937008 gives back about 2.
    ''' </summary>
    Private Const inchTOmm As Single = 25.4F
    Private Const mmTOinch As Single = 0.03937008F

    Private Const inchTOmetre As Single = 0.0254F
    Private Const metreTOinch As Single = 39.37008F

    Private Const footTOmetre As Single = 0.3048F
    Private Const metreTOfoot As Single = 3.28084F

    Private Const footTOinch As Single = 12
    ''' <summary>
    ''' This is the reciprocal of 12, about 0.08333, so 6 inch × 0.08333 gives 0.5 foot.
    ''' </summary>
    Private Const inchTOfoot As Single = 1 / footTOinch

    ''' <summary>
    ''' This is 25.4 squared. Its reciprocal is about 0.00155, so 1000 mm2 gives about 1.55 inch2.
    ''' </summary>
    Private Const inch2TOmm2 As Single = 645.16F
    Private Const mm2TOinch2 As Single = 1 / inch2TOmm2

    ''' <summary>
    ''' For example, 10 kip × 4.448 gives 44.48 kN.
    ''' </summary>
    Private Const kipTOkn As Single = 4.448
    Private Const knTOkip As Single = 1 / kipTOkn

    Private Const kipTOn As Single = 4448.22
    Private Const nTOkip As Single = 1 / kipTOn

    Private Const ksiTOmpa As Single = 6.8948
    Private Const mpaTOksi As Single = 1 / ksiTOmpa

    ''' <summary>
    ''' This equals the kip-foot factor divided by 12, because a kip-foot holds 12 kip-inches.
    ''' </summary>
    Private Const kipinTOknm As Single = 0.11298483
    Private Const knmTOkipin As Single = 1 / kipinTOknm

    Private Const kipftTOknm As Single = 1.3558179
    Private Const knmTOkipft As Single = 1 / kipftTOknm

    ''' <summary>
    ''' The two factors of 1000 convert kN to N and m to mm, giving about 1,355,818 N·mm per
    ''' kip-foot.
    ''' </summary>
    Private Const kipftTOnmm As Single = kipftTOknm * 1000 * 1000
    Private Const nmmTOkipft As Single = 1 / kipftTOnmm

    Private Const kipftTOkipin As Single = footTOinch
    Private Const kipinTOkipft As Single = 1 / footTOinch

    Private Const lbTOkg As Single = 0.454
    Private Const kgTOlb As Single = 1 / lbTOkg

    Private Const knTOn As Single = 1000
    Private Const nTOkn As Single = 1 / knTOn

    ''' <summary>
    ''' Each property returns its constant unchanged, for callers to multiply by.
    ''' </summary>
    ReadOnly Property inch_mm() As Single
        Get
            Return inchTOmm
        End Get
    End Property
    ReadOnly Property mm_inch() As Single
        Get
            Return mmTOinch
        End Get
    End Property

    ReadOnly Property inch_metre() As Single
        Get
            Return inchTOmetre
        End Get
    End Property
    ReadOnly Property metre_inch() As Single
        Get
            Return metreTOinch
        End Get
    End Property

    ReadOnly Property foot_metre() As Single
        Get
            Return footTOmetre
        End Get
    End Property
    ReadOnly Property metre_foot() As Single
        Get
            Return metreTOfoot
        End Get
    End Property

    ReadOnly Property foot_inch() As Single
        Get
            Return footTOinch
        End Get
    End Property
    ReadOnly Property inch_foot() As Single
        Get
            Return inchTOfoot
        End Get
    End Property

    ReadOnly Property inch2_mm2() As Single
        Get
            Return inch2TOmm2
        End Get
    End Property
    ReadOnly Property mm2_inch2() As Single
        Get
            Return mm2TOinch2
        End Get
    End Property

    ReadOnly Property kip_kN() As Single
        Get
            Return kipTOkn
        End Get
    End Property
    ReadOnly Property kN_kip() As Single
        Get
            Return knTOkip
        End Get
    End Property

    ReadOnly Property kip_N() As Single
        Get
            Return kipTOn
        End Get
    End Property
    ReadOnly Property N_kip() As Single
        Get
            Return nTOkip
        End Get
    End Property

    ReadOnly Property ksi_MPa() As Single
        Get
            Return ksiTOmpa
        End Get
    End Property
    ReadOnly Property MPa_ksi() As Single
        Get
            Return mpaTOksi
        End Get
    End Property

    ReadOnly Property kipin_kNm() As Single
        Get
            Return kipinTOknm
        End Get
    End Property
    ReadOnly Property kNm_kipin() As Single
        Get
            Return knmTOkipin
        End Get
    End Property

    ReadOnly Property kipft_kNm() As Single
        Get
            Return kipftTOknm
        End Get
    End Property
    ReadOnly Property kNm_kipft() As Single
        Get
            Return knmTOkipft
        End Get
    End Property

    ''' <summary>
    ''' For example, 2 kip-foot × this factor gives about 2.71 million N·mm.
    ''' </summary>
    ReadOnly Property kipft_Nmm() As Single
        Get
            Return kipftTOnmm
        End Get
    End Property
    ReadOnly Property Nmm_kipft() As Single
        Get
            Return nmmTOkipft
        End Get
    End Property

    ''' <summary>
    ''' For example, 3.5 kN × 1000 = 3500 N, and the reverse factor is 0.001.
    ''' </summary>
    ReadOnly Property kN_N() As Single
        Get
            Return knTOn
        End Get
    End Property
    ReadOnly Property N_kN() As Single
        Get
            Return nTOkn
        End Get
    End Property


End Class
