' Computes cross-section properties of a hollow chord. Callers set Breadth, Depth and Thickness
' first, then call GetProperties with a shape name and an optional gap, and then read the outputs.
' For "RHS", in any letter case, area, second moments, elastic and plastic moduli and shear area
' are all calculated. Any other shape updates only the shear area. Outputs persist in fields until
' the next call.
Option Explicit On
Public Class cSectionProps
	'Require info
	Private mB As Double
	''' <summary>
	''' Depth, breadth and thickness are only stored by the setters. Nothing is calculated until
	''' GetProperties runs.
	''' </summary>
	Private mD As Double
	Private mT As Double
	Private mGap As Double
	Private mShape As String

	'Output section properties (mainly for RHS)
	Private mArea As Double
	Private mAreaV As Double
	Private mI_1 As Double
	Private mI_2 As Double
	Private mWel_1 As Double
	Private mWel_2 As Double
	Private mWpl_1 As Double
	Private mWpl_2 As Double

	Private mPi As Double

	Public WriteOnly Property Breadth() As Double
		Set(ByVal Value As Double)
			'Breadth of RHS chord parallel to brace axes
			mB = Value

		End Set
	End Property
	Public WriteOnly Property Depth() As Double
		Set(ByVal Value As Double)
			'Depth of chord parallel to brace axes
			mD = Value

		End Set
	End Property
	Public WriteOnly Property Thickness() As Double
		Set(ByVal Value As Double)
			'Thickness of the RHS chord
			mT = Value

		End Set

	End Property
	Public ReadOnly Property Area() As Double
		Get
			Return (mArea)

		End Get
	End Property
	Public ReadOnly Property AreaV() As Double
		Get
			'Shear Area of the RHS chord
			Return (mAreaV)

		End Get
	End Property
	Public ReadOnly Property Wel_1() As Double
		Get
			Return (mWel_1)

		End Get
	End Property
	Public ReadOnly Property Wel_2() As Double
		Get
			Return (mWel_2)

		End Get
	End Property
	Public ReadOnly Property Wpl_1() As Double
		Get
			Return (mWpl_1)

		End Get
	End Property
	Public ReadOnly Property Wpl_2() As Double
		Get
			Return (mWpl_2)

		End Get
	End Property
	''' <summary>
	''' The shape name is compared in upper case, so "rhs" counts as RHS. Any other text, including
	''' "CHS", takes the circular branch. The gap is stored before either branch runs because
	''' RHSproperties reads it.
	''' </summary>
	Public Sub GetProperties(ByVal shape_RHS_O As String, Optional ByVal gap As Double = 0.0R)
		mShape = shape_RHS_O
		mGap = gap
		'Get section properties for the given section

		If mShape.ToUpper = "RHS" Then
			RHSproperties(mD, mB, mT)
		Else
			CHSproperties(mD, mT)
		End If

	End Sub
	Private Sub CHSproperties(ByVal D As Double, ByVal t As Double)

		'Shear area of CHS chord
		mAreaV = 2 * D * t

	End Sub
	Private Sub RHSproperties(ByVal D As Double, ByVal B As Double, ByVal t As Double)


		Dim r As Double

		Dim A_1 As Double
		Dim A_2 As Double
		Dim Ar_1 As Double
		Dim Ar_2 As Double
		Dim I_1s As Double
		Dim I_2s As Double
		Dim ys_1 As Double
		Dim ys_2 As Double
		Dim Zpl_1s As Double
		Dim Zpl_2s As Double
		Dim Sv_1s As Double
		Dim Sv_2s As Double
		Dim beta As Double

		Dim eta As Double

		eta = 1.25											'root radius divided by plate thickness

		r = eta * t

		' Takes the sharp-cornered plate area and subtracts the rounded-corner correction. For B =
		' 100, D = 200 and t = 10 (so r = 12.5), this gives 5600 − 0.858 × 56.25 ≈ 5551.7.
		mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (r ^ 2 - t ^ 2)

		' These are the areas between a square and a quarter circle, for the outer radius r and
		' the inner radius t.
		A_1 = (1 - mPi / 4) * r ^ 2
		A_2 = (1 - mPi / 4) * t ^ 2


		Sv_1s = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * r ^ 4
		Sv_2s = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * t ^ 4


		ys_1 = D / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r
		ys_2 = (D - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * t

		' The second moment of the sharp-cornered box has the four outer corner spandrels removed
		' and the four inner ones added back. Each spandrel uses its own moment plus area times
		' its offset squared (parallel axis).
		I_1s = B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12
		Ar_1 = 4 * (Sv_1s + A_1 * ys_1 ^ 2)
		Ar_2 = 4 * (Sv_2s + A_2 * ys_2 ^ 2)
		mI_1 = I_1s - Ar_1 + Ar_2

		Zpl_1s = B * D ^ 2 / 4 - (B - 2 * t) * (D - 2 * t) ^ 2 / 4
		Ar_1 = 4 * A_1 * ys_1
		Ar_2 = 4 * A_2 * ys_2
		mWpl_1 = Zpl_1s - Ar_1 + Ar_2

		' Repeats the same working about the other axis with B and D swapped, reusing ys_1 and
		' ys_2.
		ys_1 = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * r
		ys_2 = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * t

		I_2s = D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12
		Ar_1 = 4 * (Sv_1s + A_1 * ys_1 ^ 2)
		Ar_2 = 4 * (Sv_2s + A_2 * ys_2 ^ 2)
		mI_2 = I_2s - Ar_1 + Ar_2

		Zpl_2s = D * B ^ 2 / 4 - (D - 2 * t) * (B - 2 * t) ^ 2 / 4
		Ar_1 = 4 * A_1 * ys_1
		Ar_2 = 4 * A_2 * ys_2
		mWpl_2 = Zpl_2s - Ar_1 + Ar_2

		' Each moment is divided by half of the section dimension along the bending direction,
		' which is the extreme-fibre distance.
		mWel_1 = mI_1 / (D / 2)
		mWel_2 = mI_2 / (B / 2)

		' A gap of 0 gives beta = 1, so for D = 200, B = 100 and t = 10 the shear area is (400 +
		' 100) × 10 = 5000. A gap equal to t gives beta = √(3/7) ≈ 0.655.
		beta = System.Math.Sqrt(1 / (1 + 4 * mGap ^ 2 / (3 * t ^ 2)))
		mAreaV = (2 * D + beta * B) * t

	End Sub

	Public Sub New()
		' The constant is set here because every RHS formula reads mPi.
		mPi = System.Math.PI
	End Sub
End Class
