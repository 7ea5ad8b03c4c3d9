' Computes cross-section properties (area, shear area, elastic and plastic section moduli about
' both axes) for rectangular or circular hollow sections. The caller sets Depth, Thickness,
' Breadth and IsFabricated first, then calls GetProperties, which fills the private results that
' the read-only properties return. Reading results before GetProperties returns zero.
Namespace AISC_360_16_10
Public Class cSectionProps

    Private mB, mD, mT, mGap As Double
    Private mShape As String
    Private mArea, mAreaV, mI_1, mI_2, mWel_1, mWel_2, mWpl_1, mWpl_2 As Double
    Private mPi As Double = Math.PI '3.1415926535897900
    Private mChordIsFabricated As Boolean = False

    Public WriteOnly Property IsFabricated() As Boolean
        Set(v As Boolean)
            mChordIsFabricated = v
        End Set
    End Property

    Public WriteOnly Property Breadth() As Double
        Set(v As Double)
            mB = v
        End Set
    End Property

    Public WriteOnly Property Depth() As Double
        Set(v As Double)
            mD = v
        End Set
    End Property
    Public WriteOnly Property Thickness() As Double
        Set(v As Double)
            mT = v
        End Set
    End Property
    Public ReadOnly Property Area() As Double
        Get
            Area = mArea
        End Get
    End Property
    Public ReadOnly Property AreaV() As Double
        Get
            AreaV = mAreaV
        End Get
    End Property
    Public ReadOnly Property Wel_1() As Double
        Get
            Wel_1 = mWel_1
        End Get

    End Property
    Public ReadOnly Property Wel_2() As Double
        Get
            Wel_2 = mWel_2
        End Get

    End Property
    Public ReadOnly Property Wpl_1() As Double
        Get
            Wpl_1 = mWpl_1
        End Get
    End Property

    Public ReadOnly Property Wpl_2() As Double
        Get
            Wpl_2 = mWpl_2
        End Get
    End Property

    ''' <summary>
    ''' Any shape text other than "RHS", compared case-insensitively, is treated as a circular
    ''' section of diameter Depth, and Breadth is ignored.
    ''' </summary>
    Public Sub GetProperties(shape_RHS_O As String, Optional gap As Double = 0)
        mShape = shape_RHS_O
        mGap = gap
        If mShape.ToUpper = "RHS" Then
            RHSproperties(mD, mB, mT)
        Else
            CHSproperties(mD, mT)
        End If
    End Sub

    Private Sub CHSproperties(D As Double, t As Double)
        ' Annulus area is pi/4 times (D² minus inner diameter squared), and the elastic modulus
        ' uses pi/32 over D, so both axes are equal.
        mArea = 0.7853981633974483 * (D ^ 2 - (D - 2 * t) ^ 2)
        mWel_1 = 0.09817477042468103 * (D ^ 4 - (D - 2 * t) ^ 4) / D
        mWel_2 = mWel_1
        mWpl_1 = (D ^ 3 - (D - 2 * t) ^ 3) / 6
        mWpl_2 = mWpl_1
        mAreaV = mArea / 2
    End Sub

    ''' <summary>
    ''' Corners are modelled with outer radius 1.25t and inner radius t. Each square-corner result
    ''' is corrected by the four corner spandrels.
    ''' </summary>
    Private Sub RHSproperties(D As Double, B As Double, t As Double)

        Dim a, ua, c, e, f, g, h, i, j, k, l, o As Double
        Dim Dt, Bt As Double
        Dt = 1.25 * t
        Bt = t

        mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (Dt ^ 2 - Bt ^ 2)

        ' c and a are single-spandrel areas (1 - pi/4)r², and l and k are their own second
        ' moments. g and f place each spandrel's centroid, and the parallel-axis terms then give
        ' the corrections.
        c = (1 - mPi / 4) * Dt ^ 2
        a = (1 - mPi / 4) * Bt ^ 2
        l = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * Dt ^ 4
        k = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * Bt ^ 4
        g = D / 2 - ((10 - 3 * mPi) / (12 - 3 * mPi)) * Dt
        f = (D - 2 * t) / 2 - ((10 - 3 * mPi) / (12 - 3 * mPi)) * Bt
        h = B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12
        i = 4 * (l + c * g ^ 2)
        j = 4 * (k + a * f ^ 2)
        mI_1 = h - i + j

        Const ONE_QUARTER As Double = 1 / 4
        Dim subtotal, missingCorners, addedCorners As Double
        subtotal = B * D ^ 2 * ONE_QUARTER - (B - 2 * t) * (D - 2 * t) ^ 2 * ONE_QUARTER
        missingCorners = 4 * c * g
        addedCorners = 4 * a * f
        mWpl_1 = subtotal - missingCorners + addedCorners

        ' The second axis reuses the spandrel areas and moments and only swaps D and B in the
        ' distances.
        g = B / 2 - ((10 - 3 * mPi) / (12 - 3 * mPi)) * Dt
        f = (B - 2 * t) / 2 - ((10 - 3 * mPi) / (12 - 3 * mPi)) * Bt
        h = D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12
        i = 4 * (l + c * g ^ 2)
        j = 4 * (k + a * f ^ 2)
        mI_2 = h - i + j

        subtotal = D * B ^ 2 * ONE_QUARTER - (D - 2 * t) * (B - 2 * t) ^ 2 * ONE_QUARTER
        missingCorners = 4 * c * g
        addedCorners = 4 * a * f
        mWpl_2 = subtotal - missingCorners + addedCorners

        mWel_1 = mI_1 / (D / 2)
        mWel_2 = mI_2 / (B / 2)
        ' Web depth is D-3t, or D-2t if fabricated; D=200 and t=10 give 2·170·10 = 3400, or 3600
        ' if fabricated.
        If mChordIsFabricated Then e = D - 2 * t Else e = D - 3 * t
        mAreaV = 2 * e * t
    End Sub


End Class
End Namespace
