' Wires Enter and Leave of five input text boxes on the joint form, holds a message string, and
' computes hollow-section properties. Each form handler just forwards its event to a parameterless
' method of the form. The section class is used by setting Depth, Breadth, Thickness and
' IsFabricated, then calling GetProperties, which rewrites the area, shear area and moduli; those
' values stay until the next call or a direct property set.
Namespace AISC_360_16_10

Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    Private Sub OnTxtIn_18_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_18.Leave
        txtIn_18_Leave()
    End Sub

    Private Sub OnTxtIn_18_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_18.Enter
        txtIn_18_Enter()
    End Sub

    Private Sub OnTxtIn_26_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_26.Leave
        txtIn_26_Leave()
    End Sub

    Private Sub OnTxtIn_26_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_26.Enter
        txtIn_26_Enter()
    End Sub

    Private Sub OnTxtIn_gap_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_gap.Leave
        txtIn_gap_Leave()
    End Sub

    Private Sub OnTxtIn_gap_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_gap.Enter
        txtIn_gap_Enter()
    End Sub

    Private Sub OnTxtIn_olap_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_olap.Leave
        txtIn_olap_Leave()
    End Sub

    Private Sub OnTxtIn_olap_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_olap.Enter
        txtIn_olap_Enter()
    End Sub

    Private Sub OnTxtIn_07_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_07.Leave
        txtIn_07_Leave()
    End Sub

    Private Sub OnTxtIn_07_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_07.Enter
        txtIn_07_Enter()
    End Sub

End Class

Public Class cMessageJoint
    Public Message As String
End Class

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

    Private mPi As Double = 3.1415926535897931

    ''' <summary>
    ''' Affects only the shear area of rectangular tubes, and only if set before GetProperties;
    ''' defaults to the non-fabricated case.
    ''' </summary>
    Private mChordIsFabricated As Boolean = False

    WriteOnly Property IsFabricated As Boolean
        Set(ByVal value As Boolean)
            mChordIsFabricated = value
        End Set
    End Property

    Property Breadth As Double
        Get
            Return mB
        End Get
        Set(ByVal value As Double)
            mB = value
        End Set
    End Property

    Property Depth As Double
        Get
            Return mD
        End Get
        Set(ByVal value As Double)
            mD = value
        End Set
    End Property

    Property Thickness As Double
        Get
            Return mT
        End Get
        Set(ByVal value As Double)
            mT = value
        End Set
    End Property


    Property Area As Double
        Get
            Return mArea
        End Get
        Set(ByVal value As Double)
            mArea = value
        End Set
    End Property

    Property AreaV As Double
        Get
            Return mAreaV
        End Get
        Set(ByVal value As Double)
            mAreaV = value
        End Set
    End Property

    Property Wel_1 As Double
        Get
            Return mWel_1
        End Get
        Set(ByVal value As Double)
            mWel_1 = value
        End Set
    End Property

    Property Wel_2 As Double
        Get
            Return mWel_2
        End Get
        Set(ByVal value As Double)
            mWel_2 = value
        End Set
    End Property

    Property Wpl_1 As Double
        Get
            Return mWpl_1
        End Get
        Set(ByVal value As Double)
            mWpl_1 = value
        End Set
    End Property

    Property Wpl_2 As Double
        Get
            Return mWpl_2
        End Get
        Set(ByVal value As Double)
            mWpl_2 = value
        End Set
    End Property

    Public Sub GetProperties(ByVal shape_RHS_O As String,
                             Optional ByVal gap As Double = 0)
        mShape = shape_RHS_O
        mGap = gap
        ' The shape test ignores case, so any other string, even an empty one, is computed as a
        ' circular tube. Depth is passed before breadth, so axis 1 bends across the depth.
        If mShape.ToUpper = "RHS" Then
            RHSproperties(mD, mB, mT)
        Else
            CHSproperties(mD, mT)
        End If
    End Sub

    Private Sub CHSproperties(ByVal D As Double, ByVal t As Double)
        ' Example: D=100, t=5 gives Area = π/4·(10000−8100) ≈ 1492.3, plastic modulus
        ' (1e6−729000)/6 ≈ 45166.7, and half the area as shear area.
        mArea = mPi / 4 * (D ^ 2 - (D - 2 * t) ^ 2)
        mWel_1 = mPi / 32 * (D ^ 4 - (D - 2 * t) ^ 4) / D
        mWel_2 = mWel_1
        mWpl_1 = (D ^ 3 - (D - 2 * t) ^ 3) / 6
        mWpl_2 = mWpl_1
        mAreaV = mArea / 2
    End Sub

    Private Sub RHSproperties(ByVal D As Double, ByVal B As Double, ByVal t As Double)
        Dim c1, c1g, c2, c2g As Double
        Dim g1, g2 As Double
        Dim I, Imin, Imax As Double

        Dim rc1, rc2 As Double
        Dim zem, zeo As Double

        Dim Apt, Wpl, Wpl2 As Double

        'corners radiuses
        rc1 = 1.25 * t ' mean corner radius [hollow curvature]
        ' Both radii are fixed multiples of t, so the area depends only on B, D and t: B=100,
        ' D=200, t=10 gives rc1=12.5, rc2=10 and Area = 5600 − (4−π)(156.25−100) ≈ 5551.7.
        rc2 = t ' internal corner radius  [hollow section]

        'section area
        mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (rc1 ^ 2 - rc2 ^ 2)
        'areas of corners
        c1 = (1 - mPi / 4) * rc1 ^ 2
        c2 = (1 - mPi / 4) * rc2 ^ 2
        ' Each corner spandrel's own second moment about its centroid, scaling with r^4;
        ' parallel-axis terms are added below.
        c1g = ((1 / 3 - mPi / 16) - 1 / (36 - 9 * mPi)) * rc1 ^ 4
        c2g = ((1 / 3 - mPi / 16) - 1 / (36 - 9 * mPi)) * rc2 ^ 4

        ' Lever arm from the bending axis to a spandrel centroid: half the outer or inner depth
        ' less about 0.223 times the radius.
        g1 = D / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * rc1
        g2 = (D - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * rc2

        I = B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12
        Imin = 4 * (c1g + c1 * g1 ^ 2)
        Imax = 4 * (c2g + c2 * g2 ^ 2)
        ' Square-cornered tube inertia, less the four outer spandrels cut off by the rounded
        ' outside, plus the four inner spandrels the rounded inside leaves as steel.
        mI_1 = I - Imin + Imax

        Apt = B * D ^ 2 / 4 - (B - 2 * t) * (D - 2 * t) ^ 2 / 4

        'corners
        Wpl = 4 * c1 * g1
        Wpl2 = 4 * c2 * g2
        ' The plastic modulus repeats that pattern with first moments, each spandrel area times
        ' its lever arm.
        mWpl_1 = Apt - Wpl + Wpl2

        'quarter of corners
        g1 = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * rc1
        ' The same steps with B and D swapped give axis 2; g1 and g2 are overwritten here, so the
        ' axis-1 results must already be stored.
        g2 = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * rc2

        I = D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12
        Imin = 4 * (c1g + c1 * g1 ^ 2)
        Imax = 4 * (c2g + c2 * g2 ^ 2)
        mI_2 = I - Imin + Imax

        Apt = D * B ^ 2 / 4 - (D - 2 * t) * (B - 2 * t) ^ 2 / 4

        'corners
        Wpl = 4 * c1 * g1
        Wpl2 = 4 * c2 * g2
        mWpl_2 = Apt - Wpl + Wpl2

        ' Each inertia is divided by its extreme-fibre distance, half the dimension across that
        ' axis.
        mWel_1 = mI_1 / (D / 2)
        mWel_2 = mI_2 / (B / 2)


        If mChordIsFabricated = True Then
            'shear is at flange
            zeo = D - 2 * t
        Else
            'shear is at half flange
            zeo = D - 3 * t
        End If

        ' Two webs of height zeo: D=200, t=10 gives 2×180×10 = 3600 when fabricated, otherwise
        ' 2×170×10 = 3400.
        mAreaV = 2 * zeo * t

    End Sub

End Class

End Namespace
