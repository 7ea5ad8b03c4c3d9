' Holds a circular hollow section's outside diameter, wall thickness, axial load and two bending
' moments, all set through write-only properties. GetStresses then derives the section properties
' and the axial and bending stresses that the read-only properties return. Inputs must be set
' before GetStresses is called. Until then every output reads zero, and later input changes take
' effect only after calling it again.
Imports System.Math

Friend Class cTubular
    Private mDia As Double
    Private mtw As Double
    Private mArea As Double
    Private mIaxis As Double
    Private mWel As Double
    Private mWpl As Double
    Private mPax As Double
    Private mMip As Double
    Private mMop As Double
    Private mfax As Double
    Private mfip As Double
    Private mfop As Double
    Const mPi As Double = 3.14159265

    WriteOnly Property Diameter() As Double
        Set(ByVal Value As Double)
            mDia = Value
        End Set
    End Property

    WriteOnly Property Twall() As Double
        Set(ByVal Value As Double)
            mtw = Value
        End Set
    End Property

    WriteOnly Property AxialLoad() As Double
        Set(ByVal Value As Double)
            mPax = Value
        End Set
    End Property

    WriteOnly Property MomentInPlane() As Double
        Set(ByVal Value As Double)
            mMip = Value
        End Set
    End Property

    WriteOnly Property MomentOutPlane() As Double
        Set(ByVal Value As Double)
            mMop = Value
        End Set
    End Property

    ReadOnly Property Area() As Double
        Get
            Area = mArea
        End Get
    End Property

    ReadOnly Property Wel() As Double
        Get
            Wel = mWel
        End Get
    End Property

    ReadOnly Property Wpl() As Double
        Get
            Wpl = mWpl
        End Get
    End Property

    ReadOnly Property Iaxis() As Double
        Get
            Iaxis = mIaxis
        End Get
    End Property

    ReadOnly Property fax() As Double
        Get
            fax = mfax
        End Get
    End Property

    ReadOnly Property fip() As Double
        Get
            fip = mfip
        End Get
    End Property

    ReadOnly Property fop() As Double
        Get
            fop = mfop
        End Get
    End Property

    ''' <summary>
    ''' Inner diameter is D - 2t; for D = 100 and t = 10 it is 80, so Area = pi/4 * (10000 - 6400) ≈
    ''' 2827.4.
    ''' </summary>
    Public Sub GetStresses()
        mArea = mPi / 4 * (mDia ^ 2 - (mDia - 2 * mtw) ^ 2)
        mIaxis = mPi / 64 * (mDia ^ 4 - (mDia - 2 * mtw) ^ 4)
        mWel = mIaxis * 2 / mDia
        mWpl = (mDia ^ 3 - (mDia - 2 * mtw) ^ 3) / 6

        ' Loads are scaled by 1000 and moments by 1,000,000 before dividing. Both moments use the
        ' same elastic modulus because the section is circular. A zero area or modulus gives
        ' Infinity or NaN rather than an exception.
        mfax = mPax * 1000 / mArea
        mfip = mMip * 1000 * 1000 / mWel
        mfop = mMop * 1000 * 1000 / mWel
    End Sub

End Class
