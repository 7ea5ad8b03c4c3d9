Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' A plate element defined by its two end stresses. Setting either stress recomputes the minimum
''' and maximum stress and the tension and compression flags.
''' </summary>
Class cElement
	
	Private mLength As Object
	Private mBreadth As Object 'Element width
	Private mThickness As Object 'Element thickness
	Private mInternal As Boolean 'Internal plate element boolean
	Private mOutstand As Boolean 'Outstand plate element boolean
	
	Private mf1 As Object 'Uniaxial stress f1 or f2 at end of element
	Private mf2 As Object 'Uniaxial stress at other end of element
	Private mfmax As Object 'The element maximum stress
	Private mfmin As Object 'The element minimum stress
	Private mTension As Boolean 'The element is in tension
	Private mCompression As Boolean 'The element is in compression
	
	Private mClassMajor As Object 'Cross-section classification
	Private mClassMinor As Object
	
	'Element length
	Public Property Length() As Object
		Get
			Length = mLength
		End Get
		Set(ByVal vNewValue As Object)
			mLength = vNewValue
		End Set
	End Property
	
	'Element width
	Public Property Breadth() As Object
		Get
			Breadth = mBreadth
		End Get
		Set(ByVal vNewValue As Object)
			mBreadth = vNewValue
		End Set
	End Property
	
	'Element thickness
	Public Property thickness() As Object
		Get
			thickness = mThickness
		End Get
		Set(ByVal vNewValue As Object)
			mThickness = vNewValue
		End Set
	End Property
	
	'Uniaxial stress f1 or f2 at end of element 1
	Public Property Stress1() As Object
		Get
			Stress1 = mf1
		End Get
		Set(ByVal vNewValue As Object)
			mf1 = vNewValue
			' Until Stress2 is set, mf2 is unset and compares as 0. For example, Stress1 = 5 on
			' its own gives min 0, max 5, in compression.
			Call SetStresses()
		End Set
	End Property
	
	'Uniaxial stress f1 or f2 at end of element 2
	Public Property Stress2() As Object
		Get
			Stress2 = mf2
		End Get
		Set(ByVal vNewValue As Object)
			mf2 = vNewValue
			Call SetStresses()
		End Set
	End Property
	
	'The element maximum stress
	Public ReadOnly Property StressMax() As Object
		Get
			StressMax = mfmax
		End Get
	End Property
	
	'The element minimum stress
	Public ReadOnly Property StressMin() As Object
		Get
			StressMin = mfmin
		End Get
	End Property
	
	'The element is in tension
	Public ReadOnly Property IsInTension() As Boolean
		Get
			IsInTension = mTension
		End Get
	End Property
	
	'The element is in compression
	Public ReadOnly Property IsInCompression() As Boolean
		Get
			IsInCompression = mCompression
		End Get
	End Property
	
	'Internal plate element boolean
	Public Property Internal() As Boolean
		Get
			Internal = mInternal
		End Get
		Set(ByVal vNewValue As Boolean)
			mInternal = vNewValue
			' Once either flag is set, Internal and Outstand stay opposite. Before that, both read
			' False.
			mOutstand = Not mInternal
		End Set
	End Property
	
	'Outstand plate element boolean
	Public Property Outstand() As Boolean
		Get
			Outstand = mOutstand
		End Get
		Set(ByVal vNewValue As Boolean)
			mOutstand = vNewValue
			mInternal = Not mOutstand
		End Set
	End Property
	
	'The element is a major class
	Public Property ClassMajor() As Short
		Get
			ClassMajor = mClassMajor
		End Get
		Set(ByVal vNewValue As Short)
			mClassMajor = vNewValue
		End Set
	End Property
	
	'The element is a minor class
	Public Property ClassMinor() As Short
		Get
			ClassMinor = mClassMinor
		End Get
		Set(ByVal vNewValue As Short)
			mClassMinor = vNewValue
		End Set
	End Property
	
	Private Sub SetStresses()
		Dim clause As Boolean
		
		'Set the minimum and maximum stress
		clause = (mf1 < mf2)
		' When the two stresses are equal, both min and max take mf2.
		If clause Then
			mfmin = mf1
		Else
			mfmin = mf2
		End If
		clause = (mf1 > mf2)
		If clause Then
			mfmax = mf1
		Else
			mfmax = mf2
		End If
		
		'Set if the element is in compression or in tension
		clause = (mfmin <= 0 And mfmax <= 0)
		' Positive stress is compression here. If both ends are at or below 0, including both
		' exactly 0, the element counts as tension.
		If clause Then
			mTension = True
		Else
			mTension = False
		End If
		' After any stress is set, exactly one of the two flags is true.
		mCompression = Not mTension
		
	End Sub
End Class
