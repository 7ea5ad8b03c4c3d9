''' <summary>
''' Computes section properties and nominal stresses for a hollow circular tube from its outer
''' diameter and wall thickness. Callers set the geometry and the three loads through write-only
''' properties, then call GetStresses, which fills every read-only result in one pass. Results stay
''' zero until that call and are not refreshed if inputs change later.
''' </summary>
Friend Class cTubular

    ' Local variables
    Private mDia, mtw As Double
    Private mArea, mIaxis, mWel, mWpl, mPax, mMip, mMop As Double
    Private mfax, mfip, mfop As Double
    ''' <summary>
    ''' Pi is cut to eight decimals, so results differ slightly from Math.PI.
    ''' </summary>
    Const mPi As Double = 3.14159265

    ' Class constructor (default)
    Public Sub New()
    End Sub

    Public WriteOnly Property Diameter() As Double
        Set(value As Double)
            mDia = value
        End Set
    End Property

    Public WriteOnly Property Twall() As Double
        Set(value As Double)
            mtw = value
        End Set
    End Property

    Public WriteOnly Property AxialLoad() As Double
        Set(value As Double)
            mPax = value
        End Set
    End Property
    Public WriteOnly Property MomentInPlane() As Double
        Set(value As Double)
            mMip = value
        End Set
    End Property
    Public WriteOnly Property MomentOutPlane() As Double
        Set(value As Double)
            mMop = value
        End Set
    End Property

    Public ReadOnly Property Area() As Double
        Get
            Area = mArea
        End Get
    End Property
    Public ReadOnly Property ElasticSectionModulus() As Double
        Get
            ElasticSectionModulus = mWel
        End Get
    End Property
    Public ReadOnly Property PlasticSectionModulus() As Double
        Get
            PlasticSectionModulus = mWpl
        End Get
    End Property
    Public ReadOnly Property Iaxis() As Double
        Get
            Iaxis = mIaxis
        End Get
    End Property
    Public ReadOnly Property AxialStress() As Double
        Get
            AxialStress = mfax
        End Get
    End Property
    Public ReadOnly Property InPlaneBendingStress() As Double
        Get
            InPlaneBendingStress = mfip
        End Get
    End Property
    Public ReadOnly Property OutPlaneBendingStress() As Double
        Get
            OutPlaneBendingStress = mfop
        End Get
    End Property

    '#############################################################
    Public Sub GetStresses()

        ' The bore diameter is D - 2t; e.g. D=100, t=10 gives 0.25*pi*(10000-6400), about 2827.4.
        ' Zero diameter or thickness makes later divisions yield Infinity or NaN rather than an
        ' exception.
        mArea = 0.25 * mPi * (mDia ^ 2 - (mDia - 2 * mtw) ^ 2)
        mIaxis = 1 / 64 * mPi * (mDia ^ 4 - (mDia - 2 * mtw) ^ 4)
        ' Dividing by D/2 places the extreme fibre at the outer radius.
        mWel = mIaxis * 2 / mDia
        mWpl = (mDia ^ 3 - (mDia - 2 * mtw) ^ 3) / 6
        ' Loads are scaled by 1000 and moments by 1000000 before dividing, so callers must supply
        ' matching units.
        mfax = mPax * 1000 / mArea
        mfip = mMip * 1000000 / mWel
        mfop = mMop * 1000000 / mWel

    End Sub

End Class
