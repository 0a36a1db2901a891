''' <summary>
''' Carries the settings for one single-line text entity: two placement points, height, width scale,
''' rotation, generation flags, horizontal and vertical justification codes, the text and its style
''' name. The parameterless constructor chains to the twelve-argument one, which writes the fields
''' in parameter order. Adding a field therefore means extending both that signature and the default
''' call. Defaults are the origin for both points, height 10, width scale 1, rotation 0, flags and
''' both justification codes 0, text "text" and style "STANDARD". No property checks its value.
''' </summary>
Public Class DxfTextEntityData

#Region "Private Member"

    ''' <summary>
    ''' Ipx/Ipy is the insertion point, where the text starts when both justification codes are 0.
    ''' </summary>
    Private _ipx As Double
    Private _ipy As Double
    ''' <summary>
    ''' Apx/Apy is a second alignment point, which in DXF TEXT only governs placement when either
    ''' justification code is nonzero.
    ''' </summary>
    Private _apx As Double
    Private _apy As Double
    Private _height As Double
    ''' <summary>
    ''' Scales glyph width relative to height; for example, 0.5 draws text half as wide at the same
    ''' height, and 1 leaves it unscaled.
    ''' </summary>
    Private _xScaleFactor As Double
    ''' <summary>
    ''' Bit flags; in DXF TEXT 2 mirrors the text in X and 4 mirrors it in Y, so 6 mirrors both
    ''' ways.
    ''' </summary>
    Private _textGenerationFlags As Integer
    ''' <summary>
    ''' In DXF TEXT, 0 here together with VJustification 0 puts the text left-aligned on its
    ''' baseline at Ipx/Ipy.
    ''' </summary>
    Private _hJustification As Integer
    Private _vJustification As Integer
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

    Public Property Apx() As Double
        Get
            Return _apx
        End Get
        Set(ByVal val As Double)
            _apx = val
        End Set
    End Property

    Public Property Apy() As Double
        Get
            Return _apy
        End Get
        Set(ByVal val As Double)
            _apy = val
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

    Public Property XScaleFactor() As Double
        Get
            Return _xScaleFactor
        End Get
        Set(ByVal val As Double)
            _xScaleFactor = val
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

    Public Property TextGenerationFlags() As Integer
        Get
            Return _textGenerationFlags
        End Get
        Set(ByVal val As Integer)
            _textGenerationFlags = val
        End Set
    End Property

    Public Property HJustification() As Integer
        Get
            Return _hJustification
        End Get
        Set(ByVal val As Integer)
            _hJustification = val
        End Set
    End Property

    Public Property VJustification() As Integer
        Get
            Return _vJustification
        End Get
        Set(ByVal val As Integer)
            _vJustification = val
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
        MyClass.New(0.0, 0.0, 0.0, 0.0, 10.0, 1.0, 0, 0, 0, "text", "STANDARD", 0.0)
    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the properties; since every setter only
    ''' stores its value, the outcome is the same.
    ''' </summary>
    Public Sub New(ByVal ipx As Double, ByVal ipy As Double, ByVal apx As Double, ByVal apy As Double, ByVal height As Double, ByVal xScaleFactor As Double, ByVal textGenerationFlags As Integer, ByVal hJustification As Integer, ByVal vJustification As Integer, ByVal text As String, ByVal style As String, ByVal angle As Double)
        _ipx = ipx
        _ipy = ipy
        _apx = apx
        _apy = apy
        _height = height
        _xScaleFactor = xScaleFactor
        _textGenerationFlags = textGenerationFlags
        _hJustification = hJustification
        _vJustification = vJustification
        _text = text
        _style = style
        _angle = angle
    End Sub

#End Region

End Class
