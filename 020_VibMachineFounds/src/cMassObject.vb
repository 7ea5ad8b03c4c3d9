''' <summary>
''' Describes one block for mass summation: Mass, position, a Classification that cMassColCalcs
''' filters on, and dx, dy, dz offsets that callers set to the distance from whatever point they sum
''' about. CalculateMassProperties fills the read-only local inertias, which stay 0 until it runs
''' and are not recomputed when inputs later change. With MassInertiaIsUserDefined set True, Lx, Ly,
''' Lz are copied in as the inertias themselves; otherwise they are treated as box side lengths, so
''' Ixx = Mass/12·(Ly²+Lz²), e.g. Mass 12, Ly 1, Lz 2 gives 5. The string
''' MassInertiaIsUserDefinedFlag does not affect this choice.
''' </summary>
Class cMassObject
    Dim mMass As Double
    Dim mMassInertiaIsUserDefined As Boolean = False
    Dim mLx As Double
    Dim mLy As Double
    Dim mLz As Double
    Dim mdX As Double
    Dim mdY As Double
    Dim mdZ As Double

    Public Description As String
    Public Classification As String
    Public Property Mass() As Double
        Get
            Mass = mMass
        End Get
        Set(ByVal value As Double)
            mMass = value
        End Set
    End Property
    Public XCoordinate As Double
    Public YCoordinate As Double
    Public ZCoordinate As Double
    Public MassInertiaIsUserDefinedFlag As String
    Public WriteOnly Property MassInertiaIsUserDefined() As Boolean
        Set(ByVal value As Boolean)
            mMassInertiaIsUserDefined = value
        End Set
    End Property
    Public Property Lx() As Double
        Get
            Lx = mLx
        End Get
        Set(ByVal value As Double)
            mLx = value
        End Set
    End Property
    Public Property Ly() As Double
        Get
            Ly = mLy
        End Get
        Set(ByVal value As Double)
            mLy = value
        End Set
    End Property
    Public Property Lz() As Double
        Get
            Lz = mLz
        End Get
        Set(ByVal value As Double)
            mLz = value
        End Set
    End Property

#Region "These local inertias get calculated internally"
    Dim mIxxMassLocal As Double
    Dim mIyyMassLocal As Double
    Dim mIzzMassLocal As Double
    Public ReadOnly Property IxxMassLocal() As Double
        Get
            IxxMassLocal = mIxxMassLocal
        End Get
    End Property
    Public ReadOnly Property IyyMassLocal() As Double
        Get
            IyyMassLocal = mIyyMassLocal
        End Get
    End Property
    Public ReadOnly Property IzzMassLocal() As Double
        Get
            IzzMassLocal = mIzzMassLocal
        End Get
    End Property

    Public Property dx() As Double
        Get
            dx = mdX
        End Get
        Set(ByVal value As Double)
            mdX = value
        End Set
    End Property

    Public Property dy() As Double
        Get
            dy = mdY
        End Get
        Set(ByVal value As Double)
            mdY = value
        End Set
    End Property

    Public Property dz() As Double
        Get
            dz = mdZ
        End Get
        Set(ByVal value As Double)
            mdZ = value
        End Set
    End Property

    Public Sub CalculateMassProperties()
        '============================================================================
        'Calculate base properties: IXXlocal, IYYlocal, IZZlocal
        '============================================================================
        GetLocalMomentsOfInertia()
    End Sub

    Private Sub GetLocalMomentsOfInertia()
        If mMassInertiaIsUserDefined = True Then
            'Inertias already exist (don't calculate inertias)
            mIxxMassLocal = mLx 'transferring with IXXLOCAL
            mIyyMassLocal = mLy 'transferring with IYYLOCAL
            mIzzMassLocal = mLz 'transferring with IZZLOCAL
        Else
            'Inertias are to be calculated
            mIxxMassLocal = (mMass / 12) * (mLy ^ 2 + mLz ^ 2)
            mIyyMassLocal = (mMass / 12) * (mLx ^ 2 + mLz ^ 2)
            mIzzMassLocal = (mMass / 12) * (mLx ^ 2 + mLy ^ 2)
        End If
    End Sub
#End Region


End Class
