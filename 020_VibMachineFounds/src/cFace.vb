''' <summary>
''' Holds one face of a shape: its node objects and node keys in two separate 1-based VB
''' Collections, plus an ID, a parent shape ID, type text and a colour. CalculateMidNodes walks the
''' stored nodes' px, py and pz to fill the centroid and the pz range that the read-only Mid and Z
''' properties return. It must run after all nodes are added, and until it runs those properties
''' read zero.
''' </summary>
Friend Class cFace
    Private mColour As Color
    Private mcNodes As New Collection
    Private mcNodeKeys As New Collection
    Private IsCulled As Boolean
    Private mMidXplot As Double
    Private mMidYplot As Double
    Private mMidZplot As Double
    Private mZmax As Double
    Private mZmin As Double
    Private mfID As Integer
    Private mParentShapeID As Integer
    Private mType As String

    ''' <summary>
    ''' Stores the node as given. Keys added through AddNodeKey go to a different collection, and
    ''' nothing keeps the two in the same order or count.
    ''' </summary>
    Public Sub AddNode(ByRef n As cNode)
        mcNodes.Add(n)
    End Sub

    Public Sub AddNodeKey(ByRef v As String)
        mcNodeKeys.Add(v)
    End Sub

    Public Property ID() As Integer
        Get
            Return mfID
        End Get
        Set(Value As Integer)
            mfID = Value
        End Set
    End Property

    Public Property ParentShapeID() As Integer
        Get
            Return mParentShapeID
        End Get
        Set(Value As Integer)
            mParentShapeID = Value
        End Set
    End Property

    Public Property Type_F_E() As String
        Get
            Return mType
        End Get
        Set(Value As String)
            mType = Value
        End Set
    End Property

    Public Property NodeCollectionByKey() As Collection
        Get
            Return mcNodeKeys
        End Get
        Set(Value As Collection)
            mcNodeKeys = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the live collection, so callers that add or remove items change this
    ''' face, and CalculateMidNodes must then be rerun.
    ''' </summary>
    Public Property NodeCollection() As Collection
        Get
            Return mcNodes
        End Get
        Set(Value As Collection)
            mcNodes = Value
        End Set
    End Property

    Public ReadOnly Property MidXplot() As Double
        Get
            Return mMidXplot
        End Get
    End Property
    Public ReadOnly Property MidYplot() As Double
        Get
            Return mMidYplot
        End Get
    End Property
    Public ReadOnly Property MidZplot() As Double
        Get
            Return mMidZplot
        End Get
    End Property

    Public Property Colour() As System.Drawing.Color
        Get
            Return mColour
        End Get
        Set(value As System.Drawing.Color)
            mColour = value
        End Set
    End Property
    ''' <summary>
    ''' The Double field is narrowed to Single here, so the value returned can be rounded.
    ''' </summary>
    Public ReadOnly Property Zmax() As Single
        Get
            Return mZmax
        End Get
    End Property
    Public ReadOnly Property Zmin() As Single
        Get
            Return mZmin
        End Get
    End Property

    Public Sub CalculateMidNodes()
        'must calculate centroid
        Dim Xsum As Double, Ysum As Double, Zsum As Double
        Dim c As Int16, cn As cNode
        For Each cn In mcNodes
            Xsum += cn.px
            Ysum += cn.py
            Zsum += cn.pz
        Next
        ' Dividing by a zero Count gives NaN, but an empty face gets no further, since Item(1)
        ' below raises an error.
        mMidXplot = Xsum / mcNodes.Count
        mMidYplot = Ysum / mcNodes.Count
        mMidZplot = Zsum / mcNodes.Count

        Dim v As Double
        mZmax = mcNodes.Item(1).pz
        mZmin = mcNodes.Item(1).pz
        ' Node 1 seeds both bounds, so the loop starts at 2. For pz values 1, 4 and 2 this gives
        ' Zmin 1 and Zmax 4, with a mid Z of 7/3, about 2.33. The Int16 counter overflows beyond
        ' 32767 nodes.
        For c = 2 To mcNodes.Count
            v = mcNodes.Item(c).pz
            If v < mZmin Then mZmin = v
            If v > mZmax Then mZmax = v
        Next
    End Sub

    Public Sub DrawAPI_nu(ByRef canvas As Object, _
                          ByRef canvasScaleLeft As Single, _
                          ByRef canvasScaleTop As Single, _
                          Optional ByRef r As Object = Nothing)

        'draw API_nu. Now api does not need declaration here
        Dim cN As Int16
        Dim n As Int16 = mcNodes.Count
        Dim x_scale As Single = -canvasScaleLeft  'not sure why but it needs to be negative
        Dim Y_scale As Single = canvasScaleTop

        For cN = 1 To n
        Next
        On Error Resume Next
    End Sub


End Class
