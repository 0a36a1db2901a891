''' <summary>
''' Describes one edge of a hatch boundary as either a straight segment or a circular arc, with Type
''' telling which fields carry meaning. The four-coordinate constructor sets Type 1 and fills
''' X1/Y1/X2/Y2, while the arc constructor sets Type 2 and fills X1/Y1, Radius, both angles and Ccw.
''' These two codes match the DXF hatch edge type codes for a line and a circular arc. Both filling
''' constructors mark Defined true, whereas the parameterless one leaves it false and every number
''' at zero.
''' </summary>
Public Class DxfHatchEdgeData

#Region "Private Member"

    ''' <summary>
    ''' Stays 0 after the parameterless constructor, so 0 together with Defined false marks an edge
    ''' with no geometry.
    ''' </summary>
    Private _type As Integer
    ''' <summary>
    ''' X1/Y1 is the start point of a Type 1 edge and the point the radius is measured from in a
    ''' Type 2 edge.
    ''' </summary>
    Private _x1 As Double
    Private _y1 As Double
    ''' <summary>
    ''' X2/Y2 is set only by the Type 1 constructor and stays 0 for arcs.
    ''' </summary>
    Private _x2 As Double
    Private _y2 As Double
    ''' <summary>
    ''' Radius, Angle1, Angle2 and Ccw are set only by the arc constructor and stay at their
    ''' defaults for Type 1 edges.
    ''' </summary>
    Private _radius As Double
    Private _angle1 As Double
    Private _angle2 As Double
    ''' <summary>
    ''' Becomes true only when one of the filling constructors runs, letting a reader tell an empty
    ''' placeholder from a real edge.
    ''' </summary>
    Private _defined As Boolean
    Private _ccw As Boolean

#End Region

#Region "Properties"

    Public Property Type() As Integer
        Get
            Return _type
        End Get
        Set(ByVal val As Integer)
            _type = val
        End Set
    End Property

    Public Property X1() As Double
        Get
            Return _x1
        End Get
        Set(ByVal val As Double)
            _x1 = val
        End Set
    End Property

    Public Property Y1() As Double
        Get
            Return _y1
        End Get
        Set(ByVal val As Double)
            _y1 = val
        End Set
    End Property

    Public Property X2() As Double
        Get
            Return _x2
        End Get
        Set(ByVal val As Double)
            _x2 = val
        End Set
    End Property

    Public Property Y2() As Double
        Get
            Return _y2
        End Get
        Set(ByVal val As Double)
            _y2 = val
        End Set
    End Property

    Public Property Radius() As Double
        Get
            Return _radius
        End Get
        Set(ByVal val As Double)
            _radius = val
        End Set
    End Property

    Public Property Angle1() As Double
        Get
            Return _angle1
        End Get
        Set(ByVal val As Double)
            _angle1 = val
        End Set
    End Property

    Public Property Angle2() As Double
        Get
            Return _angle2
        End Get
        Set(ByVal val As Double)
            _angle2 = val
        End Set
    End Property

    Public Property Defined() As Boolean
        Get
            Return _defined
        End Get
        Set(ByVal val As Boolean)
            _defined = val
        End Set
    End Property

    Public Property Ccw() As Boolean
        Get
            Return _ccw
        End Get
        Set(ByVal val As Boolean)
            _ccw = val
        End Set
    End Property

#End Region

#Region "Private Konstruktoren"

    Private Sub New()
        MyClass.Defined = False
    End Sub

    Private Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        _x1 = x1
        _y1 = y1
        _x2 = x2
        _y2 = y2
        _type = 1
        _defined = True
    End Sub

    ''' <summary>
    ''' In the arc form X2/Y2 are left at 0, so code reading an edge must branch on Type before
    ''' using them.
    ''' </summary>
    Private Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal radius As Double, ByVal angle1 As Double, ByVal angle2 As Double, ByVal ccw As Boolean)
        _x1 = x1
        _y1 = y1
        _radius = radius
        _angle1 = angle1
        _angle2 = angle2
        _ccw = ccw
        _type = 2
        _defined = True
    End Sub

#End Region

End Class
