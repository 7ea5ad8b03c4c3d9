''' <summary>
''' Holds an element's dimensions, two stresses and classification codes, and derives dependent
''' state in its setters. Setting either stress reorders the pair into a minimum and maximum, then
''' recomputes the tension and compression flags. The internal and outstand flags are kept as
''' complements of each other. Values are stored as Object, so comparisons and conversions happen
''' late-bound at run time.
''' </summary>
Friend Class cElement

    Private mLength As Object
    Private mBreadth As Object
    Private mThickness As Object
    Private mInternal As Boolean
    Private mOutstand As Boolean
    Private mf1 As Object
    Private mf2 As Object
    Private mfmax As Object
    Private mfmin As Object
    Private mTension As Boolean
    Private mCompression As Boolean

    'Classification of element
    Private mClassMajor As Object
    Private mClassMinor As Object

    Public Property Length() As Object
        Get
            Return mLength
        End Get
        Set(ByVal Value As Object)
            mLength = Value
        End Set
    End Property

    Public Property Breadth() As Object
        Get
            Return mBreadth
        End Get
        Set(ByVal Value As Object)
            mBreadth = Value
        End Set
    End Property

    Public Property thickness() As Object
        Get
            Return mThickness
        End Get
        Set(ByVal Value As Object)
            mThickness = Value
        End Set
    End Property


    Public Property Stress1() As Object
        Get
            Return mf1
        End Get
        Set(ByVal Value As Object)
            mf1 = Value
            SetStresses()
        End Set
    End Property

    Public Property Stress2() As Object
        Get
            Return mf2
        End Get
        Set(ByVal Value As Object)
            mf2 = Value
            SetStresses()
        End Set
    End Property
    Public ReadOnly Property StressMax() As Object
        Get
            Return mfmax
        End Get
    End Property
    Public ReadOnly Property StressMin() As Object
        Get
            Return mfmin
        End Get

    End Property
    Public ReadOnly Property IsInTension() As Boolean
        Get
            Return mTension
        End Get
    End Property
    Public ReadOnly Property IsInCompression() As Boolean
        Get
            Return mCompression
        End Get
    End Property

    ''' <summary>
    ''' Runs after every change to either stress, so the pair is compared even if only one of them
    ''' has been set so far.
    ''' </summary>
    Private Sub SetStresses()
        If mf1 < mf2 Then
            mfmin = mf1
        Else
            mfmin = mf2
        End If

        If mf1 > mf2 Then
            mfmax = mf1
        Else
            mfmax = mf2
        End If

        ' The tension flag is set only when both stresses are zero or negative, and compression is
        ' its exact complement, so a positive or mixed-sign pair counts as compression. Example:
        ' stresses -5 and 3 give min -5, max 3, tension False, compression True.
        If (mfmin <= 0) And (mfmax <= 0) Then
            mTension = True
        Else
            mTension = False
        End If
        mCompression = Not mTension

    End Sub

    Public Property Internal() As Boolean
        Get
            Return mInternal
        End Get
        Set(ByVal Value As Boolean)
            mInternal = Value
            ' Internal and Outstand always hold opposite values, and whichever was set last
            ' decides both.
            mOutstand = Not mInternal
        End Set
    End Property

    Public Property Outstand() As Boolean
        Get
            Return mOutstand
        End Get
        Set(ByVal Value As Boolean)
            mOutstand = Value
            mInternal = Not mOutstand
        End Set
    End Property

    ''' <summary>
    ''' The value is stored in an Object field but read and written as Short, so the getter converts
    ''' the stored value back on each read.
    ''' </summary>
    Public Property ClassMajor() As Short
        Get
            Return mClassMajor
        End Get
        Set(ByVal Value As Short)
            mClassMajor = Value
        End Set
    End Property
    Public Property ClassMinor() As Short
        Get
            Return mClassMinor
        End Get
        Set(ByVal Value As Short)
            mClassMinor = Value
        End Set
    End Property

End Class
