' Computes cross-section properties of hollow tubes, either circular or rectangular with rounded
' corners. Set Depth, Thickness, Breadth (rectangular only) and IsFabricated first, then call
' GetProperties, which picks the circular or rectangular routine from the shape string. That
' routine writes area, shear area, and elastic and plastic moduli into shared fields, which the
' matching properties then return. The rectangular routines start from a square-cornered box. They
' remove the four outer corner spandrels (square minus quarter circle) and add back the four inner
' ones, for the area, the second moments and the plastic moduli about both axes.
Option Explicit On
Imports System

Namespace AISC_360_22
Public Class cSectionPropsCHS_RHS
    Private mB As Double
    Private mD As Double
    Private mT As Double
    Private mGap As Double
    Private mShape As String
    Private mArea As Double
    Private mAreaV As Double
    Private mI_1 As Double
    Private mI_2 As Double
    Private mWel_1 As Double
    Private mWel_2 As Double
    Private mWpl_1 As Double
    Private mWpl_2 As Double
    Private mPi As Double = Math.PI
    ''' <summary>
    ''' This flag only affects AreaV in the rectangular routines, and it is read when GetProperties
    ''' runs, so it must be set before that call.
    ''' </summary>
    Private mChordIsFabricated As Boolean = False

    Public WriteOnly Property IsFabricated As Boolean
        Set(value As Boolean)
            mChordIsFabricated = value
        End Set
    End Property
    Public Property Breadth() As Double
        Get
            Breadth = mB
        End Get
        Set(ByVal value As Double)
            mB = value
        End Set
    End Property
    Public Property Depth() As Double
        Get
            Depth = mD
        End Get
        Set(ByVal value As Double)
            mD = value
        End Set
    End Property
    Public Property Thickness() As Double
        Get
            Thickness = mT
        End Get
        Set(ByVal value As Double)
            mT = value
        End Set
    End Property
    ''' <summary>
    ''' Results are stored values, not recomputed on read; setting one by hand lasts until the next
    ''' GetProperties call overwrites it.
    ''' </summary>
    Public Property Area() As Double
        Get
            Area = mArea
        End Get
        Set(ByVal value As Double)
            mArea = value
        End Set
    End Property
    Public Property AreaV() As Double
        Get
            AreaV = mAreaV
        End Get
        Set(ByVal value As Double)
            mAreaV = value
        End Set
    End Property
    Public Property Wel_1() As Double
        Get
            Wel_1 = mWel_1
        End Get
        Set(ByVal value As Double)
            mWel_1 = value
        End Set
    End Property
    Public Property Wel_2() As Double
        Get
            Wel_2 = mWel_2
        End Get
        Set(ByVal value As Double)
            mWel_2 = value
        End Set
    End Property
    Public Property Wpl_1() As Double
        Get
            Wpl_1 = mWpl_1
        End Get
        Set(ByVal value As Double)
            mWpl_1 = value
        End Set
    End Property
    Public Property Wpl_2() As Double
        Get
            Wpl_2 = mWpl_2
        End Get
        Set(ByVal value As Double)
            mWpl_2 = value
        End Set
    End Property
    ''' <summary>
    ''' The shape check ignores case, and any string other than "RHS" (including "CHS") takes the
    ''' circular path, where Breadth is ignored. A Nothing shape throws on ToUpper. The gap is
    ''' stored but not read by the calculations shown.
    ''' </summary>
    Public Sub GetProperties(ByVal shape_RHS_O As String, Optional ByVal gap As Double = 0)
        mShape = shape_RHS_O
        mGap = gap
        If mShape.ToUpper() = "RHS" Then
            RHSproperties(mD, mB, mT)
        Else
            CHSproperties(mD, mT)
        End If
    End Sub
    ''' <summary>
    ''' Closed-form ring formulas using outer diameter D and bore D−2t. Example with D=100 and t=5:
    ''' Area=π/4·(10000−8100)≈1492.3, Wel=π/32·(100⁴−90⁴)/100≈33762, Wpl=(10⁶−729000)/6≈45167,
    ''' AreaV≈746.2. Both axes get the same values.
    ''' </summary>
    Private Sub CHSproperties(ByVal D As Double, ByVal t As Double)
        mArea = Math.PI / 4 * (D ^ 2 - (D - 2 * t) ^ 2)
        mWel_1 = Math.PI / 32 * (D ^ 4 - (D - 2 * t) ^ 4) / D
        mWel_2 = mWel_1
        mWpl_1 = (D ^ 3 - (D - 2 * t) ^ 3) / 6
        mWpl_2 = mWpl_1
        mAreaV = mArea / 2
    End Sub
    Private Sub RHSproperties(ByVal D As Double, ByVal B As Double, ByVal t As Double)
        'Corners:
        'Assume default fillet radii for rolled RHS sections
        Dim r_i As Double
        Dim r_o As Double
        ' Corner radii step with thickness: t≤6 gives 2t/1t, t≤10 gives 2.5t/1.5t, and above that
        ' 3t/2t. For example t=8 gives r_i=20 and r_o=12. r_i is paired with the outer faces (D/2,
        ' B/2) and r_o with the inner faces. A NaN thickness matches no band and leaves both radii
        ' at zero.
        Select Case t
            Case Is <= 6
                r_i = 2 * t
                r_o = 1 * t
            Case Is <= 10
                r_i = 2.5 * t
                r_o = 1.5 * t
            Case Is > 10
                r_i = 3 * t
                r_o = 2 * t
            Case Else
                'Do nothing
        End Select
        ' 2t(B+D−2t) is the square-cornered wall area, and each corner spandrel has area
        ' (1−π/4)r². With B=D=100 and t=5 (r_i=10, r_o=5): 1900−(4−π)(100−25)≈1900−64.4≈1835.6.
        mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (r_i ^ 2 - r_o ^ 2)

        'Corner contribution to area:
        Dim A_c As Double
        A_c = (1 - mPi / 4) * r_i ^ 2
        Dim A_ci As Double
        A_ci = (1 - mPi / 4) * r_o ^ 2

        'Corner contribution to moment of inertia about x-axis:
        Dim A_hxc As Double 'transfer term
        Dim I_hxc As Double
        Dim A_hxi As Double 'transfer term
        Dim I_hxi As Double
        ' Each spandrel's own second moment about its centroid uses a shared coefficient times r⁴.
        ' A_hxc and A_hxi are the lever arms from the section axis to the spandrel centroid: half
        ' the outer or inner depth less the centroid offset (10−3π)/(12−3π)·r.
        I_hxc = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_i ^ 4
        I_hxi = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_o ^ 4
        A_hxc = D / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (D - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o
        'Calculate moment about x axis
        Dim I_CHS1 As Double
        Dim a1 As Double
        Dim a2 As Double
        ' Despite the name, this is the square-cornered rectangular box. a1 applies the
        ' parallel-axis theorem to the four outer spandrels to remove them, and a2 adds back the
        ' four inner spandrels, which the inner rectangle had wrongly subtracted as void.
        I_CHS1 = (B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_1 = I_CHS1 - a1 + a2

        'Corner contribution to plastic modulus about x-axis:

        Dim Z_CHS1 As Double
        Dim Z_hxc As Double
        Dim Z_hxi As Double
        Dim zz1 As Double
        ' Plastic modulus of the square-cornered box about the same axis. Each spandrel is
        ' corrected by its area times its lever arm, four times over, which matches the
        ' first-moment definition of the plastic modulus.
        Z_CHS1 = B * Math.Pow(D, 2) / 4 - (B - 2 * t) * Math.Pow(D - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_1 = zz1

        'Corner contribution to moment of inertia about y-axis:
        A_hxc = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o

        'Calculate moment about y axis
        I_CHS1 = (D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_2 = I_CHS1 - a1 + a2

        Z_CHS1 = D * Math.Pow(B, 2) / 4 - (D - 2 * t) * Math.Pow(B - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_2 = zz1

        ' The elastic moduli divide each second moment by the extreme-fibre distance, half the
        ' depth or half the breadth.
        mWel_1 = mI_1 / (D / 2)
        mWel_2 = mI_2 / (B / 2)
        Dim h As Double
        ' Shear area counts two webs of thickness t. The web height is D−2t when fabricated and
        ' D−3t otherwise, so with D=100 and t=5 that is 900 versus 850.
        If mChordIsFabricated Then
            h = D - 2 * t
        Else
            h = D - 3 * t
        End If
        mAreaV = 2 * h * t
    End Sub

    ''' <summary>
    ''' Same computation as RHSproperties, with H in place of D.
    ''' </summary>
    Private Sub RHSproperties_10219_2(ByVal H As Double, ByVal B As Double, ByVal t As Double)
        'Corners:
        'Assume default fillet radii for rolled RHS sections
        Dim r_i As Double
        Dim r_o As Double
        Select Case t
            Case Is <= 6
                r_i = 2 * t
                r_o = 1 * t
            Case Is <= 10
                r_i = 2.5 * t
                r_o = 1.5 * t
            Case Is > 10
                r_i = 3 * t
                r_o = 2 * t
            Case Else
                'Do nothing
        End Select
        mArea = 2 * t * (B + H - 2 * t) - (4 - mPi) * (r_i ^ 2 - r_o ^ 2)

        'Corner contribution to area:
        Dim A_c As Double
        A_c = (1 - mPi / 4) * r_i ^ 2
        Dim A_ci As Double
        A_ci = (1 - mPi / 4) * r_o ^ 2

        'Corner contribution to moment of inertia about x-axis:
        Dim A_hxc As Double 'transfer term
        Dim I_hxc As Double
        Dim A_hxi As Double 'transfer term
        Dim I_hxi As Double
        I_hxc = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_i ^ 4
        I_hxi = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_o ^ 4
        A_hxc = H / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (H - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o
        'Calculate moment about x axis
        Dim I_CHS1 As Double
        Dim a1 As Double
        Dim a2 As Double
        I_CHS1 = (B * H ^ 3 / 12 - (B - 2 * t) * (H - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_1 = I_CHS1 - a1 + a2

        'Corner contribution to plastic modulus about x-axis:

        Dim Z_CHS1 As Double
        Dim Z_hxc As Double
        Dim Z_hxi As Double
        Dim zz1 As Double
        Z_CHS1 = B * Math.Pow(H, 2) / 4 - (B - 2 * t) * Math.Pow(H - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_1 = zz1

        'Corner contribution to moment of inertia about y-axis:
        A_hxc = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o

        'Calculate moment about y axis
        I_CHS1 = (H * B ^ 3 / 12 - (H - 2 * t) * (B - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_2 = I_CHS1 - a1 + a2

        Z_CHS1 = H * Math.Pow(B, 2) / 4 - (H - 2 * t) * Math.Pow(B - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_2 = zz1

        ' H is ByVal and is overwritten just below to hold the web height, so these moduli must be
        ' computed before that reassignment, or they would divide by the reduced height.
        mWel_1 = mI_1 / (H / 2)
        mWel_2 = mI_2 / (B / 2)
        If mChordIsFabricated Then
            H = H - 2 * t
        Else
            H = H - 3 * t
        End If
        mAreaV = 2 * H * t
    End Sub

    ''' <summary>
    ''' Same steps as RHSproperties, but with fixed radii r_i=1.25t and r_o=t for every thickness
    ''' instead of the stepped bands.
    ''' </summary>
    Private Sub RHSpropertiesTest(ByVal D As Double, ByVal B As Double, ByVal t As Double)
        Dim r_i As Double
        Dim r_o As Double
        r_i = 1.25 * t
        r_o = 1 * t

        mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (r_i ^ 2 - r_o ^ 2)

        'Corner contribution to area:
        Dim A_c As Double
        A_c = (1 - mPi / 4) * r_i ^ 2
        Dim A_ci As Double
        A_ci = (1 - mPi / 4) * r_o ^ 2

        'Corner contribution to moment of inertia about x-axis:
        Dim A_hxc As Double 'transfer term
        Dim I_hxc As Double
        Dim A_hxi As Double 'transfer term
        Dim I_hxi As Double
        I_hxc = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_i ^ 4
        I_hxi = (1 / 3 - mPi / 16 - 1 / (3 * (12 - 3 * mPi))) * r_o ^ 4
        A_hxc = D / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (D - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o
        'Calculate moment about x axis
        Dim I_CHS1 As Double
        Dim a1 As Double
        Dim a2 As Double
        I_CHS1 = (B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_1 = I_CHS1 - a1 + a2

        'Corner contribution to plastic modulus about x-axis:

        Dim Z_CHS1 As Double
        Dim Z_hxc As Double
        Dim Z_hxi As Double
        Dim zz1 As Double
        Z_CHS1 = B * Math.Pow(D, 2) / 4 - (B - 2 * t) * Math.Pow(D - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_1 = zz1

        'Corner contribution to moment of inertia about y-axis:
        A_hxc = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_i
        A_hxi = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r_o

        'Calculate moment about y axis
        I_CHS1 = (D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12)
        a1 = 4 * (I_hxc + A_c * A_hxc ^ 2)
        a2 = 4 * (I_hxi + A_ci * A_hxi ^ 2)
        mI_2 = I_CHS1 - a1 + a2

        Z_CHS1 = D * Math.Pow(B, 2) / 4 - (D - 2 * t) * Math.Pow(B - 2 * t, 2) / 4
        Z_hxc = 4 * A_c * A_hxc
        Z_hxi = 4 * A_ci * A_hxi
        zz1 = Z_CHS1 - Z_hxc + Z_hxi
        mWpl_2 = zz1

        mWel_1 = mI_1 / (D / 2)
        mWel_2 = mI_2 / (B / 2)

        ' The web height follows the same fabricated rule as the main rectangular routine.
        Dim h As Double
        If mChordIsFabricated Then
            h = D - 2 * t
        Else
            h = D - 3 * t
        End If
        mAreaV = 2 * h * t

    End Sub

End Class
End Namespace
