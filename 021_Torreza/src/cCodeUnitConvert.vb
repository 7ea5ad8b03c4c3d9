' Supplies fixed conversion factors between US customary and SI units for length, area, force,
' stress and moment, each exposed as a read-only property. Every factor is a compile-time
' constant. Each reverse factor is defined as the reciprocal of its forward one, so a round trip
' multiplies back to about 1 within Single precision. To convert, multiply a value in the first
' unit of a property name by that property to get the second unit. For example, 10 inches times
' inch_mm gives 254 mm.
Option Strict On
Option Explicit On

Imports System

Class cCodeUnitConvert

    Private mUnits As String

    Private Const inchTOmm As Single = 25.4
    Private Const mmTOinch As Single = 1 / inchTOmm
    ''' <summary>
    ''' Derived from inchTOmm. 25.4 / 1000 gives 0.0254 m per inch, and 1000 / 25.4 gives about
    ''' 39.37 inches per metre.
    ''' </summary>
    Private Const inchTOmetre As Single = inchTOmm / 1000
    Private Const metreTOinch As Single = 1000 / inchTOmm
    ''' <summary>
    ''' 12 inches at 0.0254 m each gives 0.3048 m per foot, and metreTOfoot, its reciprocal, is
    ''' about 3.281.
    ''' </summary>
    Private Const footTOmetre As Single = 12 * inchTOmetre
    Private Const metreTOfoot As Single = 1 / footTOmetre
    Private Const footTOinch As Single = 12
    Private Const inchTOfoot As Single = 1 / footTOinch
    ''' <summary>
    ''' Equals 25.4 squared, written out as a literal rather than derived from inchTOmm.
    ''' </summary>
    Private Const inch2TOmm2 As Single = 645.16
    Private Const mm2TOinch2 As Single = 1 / inch2TOmm2
    ''' <summary>
    ''' Rounded to 4.448. Chaining this with knTOn gives 4448 N, not the 4448.22 held in kipTOn, so
    ''' kip to kN to N differs from kip to N by about 0.005 percent.
    ''' </summary>
    Private Const kipTOkn As Single = 4.448
    Private Const knTOkip As Single = 1 / kipTOkn
    Private Const kipTOn As Single = 4448.22
    Private Const nTOkip As Single = 1 / kipTOn
    Private Const ksiTOmpa As Single = 6.8948
    Private Const mpaTOksi As Single = 1 / ksiTOmpa
    ''' <summary>
    ''' Twelve of this factor, 1.35581796, agrees with kipftTOknm, as kipftTOkipin of 12 implies.
    ''' </summary>
    Private Const kipinTOknm As Single = 0.11298483
    Private Const knmTOkipin As Single = 1 / kipinTOknm
    Private Const kipftTOknm As Single = 1.3558179
    Private Const knmTOkipft As Single = 1 / kipftTOknm
    ''' <summary>
    ''' Scales kN·m to N·mm by 1000 for kN to N and by 1000 for m to mm, giving about 1,355,818.
    ''' Single keeps about seven significant digits, so the reciprocal, near 7.4e-7, is approximate.
    ''' </summary>
    Private Const kipftTOnmm As Single = kipftTOknm * 1000 * 1000
    Private Const nmmTOkipft As Single = 1 / kipftTOnmm
    Private Const kipftTOkipin As Single = 12
    Private Const kipinTOkipft As Single = 1 / kipftTOkipin
    Private Const lbTOkg As Single = 0.454
    Private Const kgTOlb As Single = 1 / lbTOkg
    Private Const knTOn As Single = 1000
    Private Const nTOkn As Single = 1 / knTOn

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
    ''' <summary>
    ''' For example, 2 kip·ft times this gives about 2,711,636 N·mm.
    ''' </summary>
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
