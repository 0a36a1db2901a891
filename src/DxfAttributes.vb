''' <summary>
''' Bundles the layer, color, width and line type given to one drawing entity, each kept as a plain
''' read/write value. The parameterless constructor chains to the four-argument one with layer "0",
''' color 7, width 0 and line type "BYLAYER", and that constructor stores each argument through its
''' property setter without checks. On reading, an empty stored line type comes back as "BYLAYER",
''' so callers get a line type name rather than an empty string.
''' </summary>
Public Class DxfAttributes

#Region "Private Member"

    Private _layer As String
    Private _color As Integer
    Private _width As Integer
    Private _lineType As String

#End Region

#Region "Properties"

    Public Property Layer() As String
        Get
            Return _layer
        End Get
        Set(ByVal val As String)
            _layer = val
        End Set
    End Property

    Public Property LineType() As String
        Get
            If _lineType.Length = 0 Then
                Return "BYLAYER"
            End If
            Return _lineType
        End Get
        Set(ByVal val As String)
            _lineType = val
        End Set
    End Property

    Public Property Color() As Integer
        Get
            Return _color
        End Get
        Set(ByVal val As Integer)
            _color = val
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return _width
        End Get
        Set(ByVal val As Integer)
            _width = val
        End Set
    End Property

#End Region

#Region "Standard Constructor"

    Public Sub New()
        MyClass.New("0", 7, 0, "BYLAYER")
    End Sub

    Public Sub New(ByVal layer As String, ByVal color As Integer, ByVal width As Integer, ByVal ltype As String)
        MyClass.Layer = layer
        MyClass.Color = color
        MyClass.Width = width
        MyClass.LineType = ltype
    End Sub

#End Region

End Class
