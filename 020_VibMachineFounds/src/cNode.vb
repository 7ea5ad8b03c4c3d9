''' <summary>
''' A point with ID, coordinates, p components and per-load displacement parts that callers write
''' into the public Disp fields. CalculateDisplacements must run after those fields are filled; it
''' adds absolute values per axis so contributions never cancel: X from DispPx, DispMyX, DispMzX, Y
''' from DispPy, DispMxY, DispMzY, Z from DispPz, DispMxZ, DispMyZ. From those sums it gives the
''' XY-plane and 3-D magnitudes, e.g. sums 3, 4, 12 give 5 and 13. The DispPyMx and DispPxMy fields
''' take no part, and the totals stay 0 until the method is called.
''' </summary>
Class cNode
    Private m_ID As Integer
    Private m_x As Double, m_y As Double, m_z As Double
    Private m_px As Double   'the point given by x, y, z, and p is the unit point.
    Private m_py As Double   'at a point there can be up to 3 normal vectors, each normal vector has px, py, and pz components
    Private m_pz As Double
    Private mSumY As Double
    Private mSumX As Double, mSumZ As Double, mDispXY As Double, mAbsTotal As Double

    Public Property ID() As Integer
        Get
            ID = m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property X() As Double
        Get
            X = m_x
        End Get
        Set(ByVal value As Double)
            m_x = value
        End Set
    End Property
    Public Property Y() As Double
        Get
            Y = m_y
        End Get
        Set(ByVal value As Double)
            m_y = value
        End Set
    End Property
    Public Property z() As Double
        Get
            z = m_z
        End Get
        Set(ByVal value As Double)
            m_z = value
        End Set
    End Property
    Public Property px() As Double
        Get
            px = m_px
        End Get
        Set(ByVal value As Double)
            m_px = value
        End Set
    End Property
    Public Property py() As Double
        Get
            py = m_py
        End Get
        Set(ByVal value As Double)
            m_py = value
        End Set
    End Property
    Public Property pz() As Double
        Get
            pz = m_pz
        End Get
        Set(ByVal value As Double)
            m_pz = value
        End Set
    End Property

    Public DispPx As Double
    Public DispPy As Double
    Public DispPz As Double
    Public DispMxY As Double
    Public DispMxZ As Double
    Public DispMyX As Double
    Public DispMyZ As Double
    Public DispMzX As Double
    Public DispMzY As Double
    Public DispPyMx_H As Double
    Public DispPyMx_V As Double
    Public DispPxMy_H As Double
    Public DispPxMy_V As Double

    Public ReadOnly Property DispTotalX() As Double
        Get
            DispTotalX = mSumX
        End Get
    End Property
    Public ReadOnly Property DispTotalY() As Double
        Get
            DispTotalY = mSumY
        End Get
    End Property
    Public ReadOnly Property DispTotalZ() As Double
        Get
            DispTotalZ = mSumZ
        End Get
    End Property
    Public ReadOnly Property DispTotalXYplane() As Double
        Get
            DispTotalXYplane = mDispXY
        End Get
    End Property
    Public ReadOnly Property DispTotalXYZ() As Double
        Get
            DispTotalXYZ = mAbsTotal
        End Get
    End Property

    Public Sub CalculateDisplacements()
        mSumX = Math.Abs(DispPx) + Math.Abs(DispMyX) + Math.Abs(DispMzX)
        mSumY = Math.Abs(DispPy) + Math.Abs(DispMxY) + Math.Abs(DispMzY)
        mSumZ = Math.Abs(DispPz) + Math.Abs(DispMxZ) + Math.Abs(DispMyZ)

        mAbsTotal = Math.Sqrt((mSumX) ^ 2 + (mSumY) ^ 2 + (mSumZ) ^ 2)
        mDispXY = Math.Sqrt((mSumX) ^ 2 + (mSumY) ^ 2)
    End Sub

End Class
