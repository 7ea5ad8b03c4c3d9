''' <summary>
''' Class representing a plate element
''' </summary>
''' <remarks></remarks>
Friend Class cElement

    ' LOCAL VARIABLES
    Private mLength As Object
    Private mBreadth As Object
    Private mThickness As Object
    Private mInternal As Boolean
    Private mOutstand As Boolean
    Private mf1 As Object
    Private mf2 As Object
    Private mfmax As Object
    Private mfmin As Object
    ''' <summary>
    ''' mTension and mCompression are always opposites: SetStresses sets mCompression as the
    ''' negation of mTension.
    ''' </summary>
    Private mTension As Boolean
    Private mCompression As Boolean
    Private mClassMajor As Object
    Private mClassMinor As Object

    ' OBJECT PROPERTIES
    Public Property Length() As Object
        Get
            Length = mLength
        End Get
        Set(value As Object)
            mLength = value
        End Set
    End Property
    Public Property Breadth() As Object
        Get
            Breadth = mBreadth
        End Get
        Set(value As Object)
            mBreadth = value
        End Set
    End Property
    Public Property thickness() As Object
        Get
            thickness = mThickness
        End Get
        Set(value As Object)
            mThickness = value
        End Set
    End Property

    Public Property Stress1() As Object
        Get
            Stress1 = mf1
        End Get
        Set(value As Object)
            mf1 = value
            ' Setting either stress recomputes the maximum, minimum and tension flags from the
            ' current pair, so they always reflect the last values assigned to both.
            SetStresses()
        End Set
    End Property

    Public Property Stress2() As Object
        Get
            Stress2 = mf2
        End Get
        Set(value As Object)
            mf2 = value
            SetStresses()
        End Set
    End Property

    Public ReadOnly Property StressMax() As Object
        Get
            StressMax = mfmax
        End Get
    End Property

    Public ReadOnly Property StressMin() As Object
        Get
            StressMin = mfmin
        End Get
    End Property

    Public ReadOnly Property IsInTension() As Boolean
        Get
            IsInTension = mTension
        End Get
    End Property

    Public ReadOnly Property IsInCompression() As Boolean
        Get
            IsInCompression = mCompression
        End Get
    End Property

    Public Property Internal() As Boolean
        Get
            Internal = mInternal
        End Get
        Set(value As Boolean)
            mInternal = value
            ' Internal and Outstand are kept mutually exclusive: setting either one sets the other
            ' to its opposite.
            mOutstand = Not mInternal
        End Set
    End Property

    Public Property Outstand() As Boolean
        Get
            Outstand = mOutstand
        End Get
        Set(value As Boolean)
            mOutstand = value
            mInternal = Not mOutstand
        End Set
    End Property

    Public Property ClassMajor() As Int16
        Get
            ' The class numbers are stored in Object fields but read and written as Int16, so the
            ' getter converts the stored value back.
            ClassMajor = mClassMajor
        End Get
        Set(value As Int16)
            mClassMajor = value
        End Set
    End Property

    Public Property ClassMinor() As Int16
        Get
            ClassMinor = mClassMinor
        End Get
        Set(value As Int16)
            mClassMinor = value
        End Set
    End Property

    ' METHODS

    Private Sub SetStresses()
        ' When the two stresses are equal, both the minimum and maximum take mf2.
        If (mf1 < mf2) Then
            mfmin = mf1
        Else
            mfmin = mf2
        End If

        If (mf1 > mf2) Then
            mfmax = mf1
        Else
            mfmax = mf2
        End If

        ' Tension means both stresses are zero or negative. For example, -20 and -5 give tension.
        ' Mixed signs, such as -5 and 10, give compression, and so do two positive values. Two
        ' zero stresses count as tension.
        If (mfmin <= 0) And (mfmax <= 0) Then
            mTension = True
        Else
            mTension = False
        End If

        mCompression = Not mTension

    End Sub
End Class

''' <summary>
''' Class containing data required to generate an interaction ratio
''' </summary>
''' <remarks></remarks>
Friend Class cInteractionRatio

    ' LOCAL VARIABLES
    Private mDescription As String
    ''' <summary>
    ''' Value holds the ratio itself. Description and Reference are free text stored with it and are
    ''' not checked against the value.
    ''' </summary>
    Private mValue As Double
    Private mReference As String

    ' OBJECT PROPERTIES
    Public Property Description() As String
        Get
            Description = mDescription
        End Get
        Set(value As String)
            mDescription = value
        End Set
    End Property

    Public Property Value() As Double
        Get
            Value = mValue
        End Get
        Set(value As Double)
            mValue = value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Reference = mReference
        End Get
        Set(value As String)
            mReference = value
        End Set
    End Property

End Class

''' <summary>
''' Simple class to hold a message
''' </summary>
''' <remarks></remarks>
Friend Class cMessage
    ''' <summary>
    ''' The message is a public field with no property wrapper, so callers read and write it
    ''' directly.
    ''' </summary>
    Public Message As String
End Class
