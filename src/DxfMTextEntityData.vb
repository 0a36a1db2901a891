''' <summary>
''' Carries the settings for one multi-line text entity: insertion point, box height and width,
''' rotation, attachment and drawing-direction codes, the text and its style name. No setter checks
''' or converts its value. A fresh instance sits at the origin with height 10, box width 100,
''' attachment point 7, direction 1, no rotation, style "STANDARD" and empty text, so a caller only
''' needs to overwrite what differs.
''' </summary>
Public Class DxfMTextEntityData

#Region "Private Member"

    ''' <summary>
    ''' Ipx/Ipy is the insertion point that the attachment point is aligned to.
    ''' </summary>
    Private _ipx As Double
    Private _ipy As Double
    Private _height As Double
    Private _width As Double
    ''' <summary>
    ''' Integer code for which corner or midpoint of the text box sits at Ipx/Ipy; in DXF MTEXT
    ''' numbering the default 7 is bottom left.
    ''' </summary>
    Private _attachmentPoint As Integer
    ''' <summary>
    ''' In DXF MTEXT terms the default 1 means the text flows left to right.
    ''' </summary>
    Private _drawingDirection As Integer
    Private _text As String
    Private _style As String
    Private _angle As Double

#End Region

#Region "Properties"

    Public Property Ipx() As Double
        Get
            Return _ipx
        End Get
        Set(ByVal val As Double)
            _ipx = val
        End Set
    End Property

    Public Property Ipy() As Double
        Get
            Return _ipy
        End Get
        Set(ByVal val As Double)
            _ipy = val
        End Set
    End Property

    Public Property Height() As Double
        Get
            Return _height
        End Get
        Set(ByVal val As Double)
            _height = val
        End Set
    End Property

    Public Property Width() As Double
        Get
            Return _width
        End Get
        Set(ByVal val As Double)
            _width = val
        End Set
    End Property
    Public Property Angle() As Double
        Get
            Return _angle
        End Get
        Set(ByVal val As Double)
            _angle = val
        End Set
    End Property

    Public Property AttachmentPoint() As Integer
        Get
            Return _attachmentPoint
        End Get
        Set(ByVal val As Integer)
            _attachmentPoint = val
        End Set
    End Property

    Public Property DrawingDirection() As Integer
        Get
            Return _drawingDirection
        End Get
        Set(ByVal val As Integer)
            _drawingDirection = val
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal val As String)
            _text = val
        End Set
    End Property

    Public Property Style() As String
        Get
            Return _style
        End Get
        Set(ByVal val As String)
            _style = val
        End Set
    End Property

#End Region

#Region "Konstruktoren"

    Public Sub New()
        MyClass.Ipx = 0.0
        MyClass.Ipy = 0.0
        MyClass.Height = 10.0
        MyClass.Width = 100.0
        MyClass.AttachmentPoint = 7
        MyClass.DrawingDirection = 1
        ' Starting with an empty string rather than Nothing means Text can be read before any
        ' assignment and still yield a string.
        MyClass.Text = ""
        MyClass.Style = "STANDARD"
        MyClass.Angle = 0.0
    End Sub

#End Region

End Class
