''' <summary>
''' Innenlager
''' </summary>
Public Class Innenlager
    Private _exists As Boolean
    Private _position As Double

    Sub New()

    End Sub

    Public Property Lager_Existiert() As Boolean
        Get
            Return _exists
        End Get
        Set(ByVal value As Boolean)
            _exists = value
        End Set
    End Property

    Public Property LagerPosition() As Double
        Get
            Return _position
        End Get
        Set(ByVal value As Double)
            _position = value
        End Set
    End Property

    ''' <summary>
    ''' Converts the support position into a calculation point index. The step is d = Stuetzweite /
    ''' Rechenpunkte, then position / d is rounded by CInt to the nearest integer, with halves going
    ''' to even. Example: span 10, 200 points and position 3.0 give d 0.05 and index 60.
    ''' </summary>
    Default Public ReadOnly Property InnenLagerIndex(ByVal Stuetzweite As Single, ByVal Rechenpunkte As Integer) As Integer
        Get
            Dim d, v As Double
            d = Stuetzweite / Rechenpunkte
            v = _position / d
            Return CInt(v)
        End Get
    End Property

    ''' <summary>
    ''' Snaps the position to the nearest grid point and converts it back to a length. Example:
    ''' Stuetzweite 1000, Rechenpunkte 200 and position 503 give 100.6, rounded to 101, times 5 is
    ''' 505.
    ''' </summary>
    Public ReadOnly Property LagerpositionQuantisiert(ByVal Stuetzweite As Integer, ByVal Rechenpunkte As Integer) As Integer
        Get
            Dim d, v As Double
            d = Stuetzweite / Rechenpunkte
            v = _position / d
            Return CInt(Math.Round(v) * d)
        End Get
    End Property
End Class
