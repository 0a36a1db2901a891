''' <summary>
''' Finds characteristic points along a sampled internal-force curve, and bundles four support
''' reactions into a small value type with vector arithmetic. Auflagerkraefte holds the reactions A,
''' B1, B2 and C and combines them component by component through scalar multiplication, addition
''' and subtraction. ExtremPunkte keeps a reference to an array of Zustandsvektor samples. Each of
''' its read-only properties rescans that array on every access, refills a list field and returns
''' that list. The extrema properties share one pattern: both end samples are always included, and
''' an interior sample is included when its value is a strict local peak or trough.
''' </summary>
Public Structure Auflagerkraefte
    Private _A As Double
    Private _B1 As Double
    Private _B2 As Double
    Private _C As Double

    Public Sub New(ByVal A As Double, ByVal B1 As Double, ByVal B2 As Double, ByVal C As Double)
        Me._A = A
        Me._B1 = B1
        Me._B2 = B2
        Me._C = C
    End Sub

    Public Property Auflager_A() As Double
        Get
            Auflager_A = _A
        End Get
        Set(ByVal Value As Double)
            _A = Value
        End Set
    End Property

    Public Property Auflager_B1() As Double
        Get
            Auflager_B1 = _B1
        End Get
        Set(ByVal Value As Double)
            _B1 = Value
        End Set
    End Property
    Public Property Auflager_B2() As Double
        Get
            Auflager_B2 = _B2
        End Get
        Set(ByVal Value As Double)
            _B2 = Value
        End Set
    End Property


    Public Property Auflager_C() As Double
        Get
            Auflager_C = _C
        End Get
        Set(ByVal Value As Double)
            _C = Value
        End Set
    End Property

    'Überladung des *-Operators zur Multiplikation eines Skalars mit einem Zustandsvektor
    Public Shared Operator *(ByVal Skalar As Double, ByVal Vektor As Auflagerkraefte) As Auflagerkraefte
        ' Each component is multiplied by the same factor, so 2 * (1, 3, 0, -4) gives (2, 6, 0,
        ' -8).
        Dim erg As Auflagerkraefte = _
        New Auflagerkraefte(Skalar * Vektor.Auflager_A, Skalar * Vektor.Auflager_B1, Skalar * Vektor.Auflager_B2, Skalar * Vektor.Auflager_C)
        Return erg
    End Operator
    ''' <summary>
    ''' Mirror of the operator above, so the scalar may stand on either side; both build the same
    ''' result.
    ''' </summary>
    Public Shared Operator *(ByVal Vektor As Auflagerkraefte, ByVal Skalar As Double) As Auflagerkraefte
        Dim erg As Auflagerkraefte = _
        New Auflagerkraefte(Skalar * Vektor.Auflager_A, Skalar * Vektor.Auflager_B1, Skalar * Vektor.Auflager_B2, Skalar * Vektor.Auflager_C)
        Return erg
    End Operator
    'Überladung des +-Operstors für die Addition zweier Vektoren 
    Public Shared Operator +(ByVal z1 As Auflagerkraefte, ByVal z2 As Auflagerkraefte) As Auflagerkraefte
        ' Addition and subtraction pair A with A, B1 with B1 and so on; neither operand is
        ' modified, a new value is returned.
        Dim erg As Auflagerkraefte = _
        New Auflagerkraefte(z1.Auflager_A + z2.Auflager_A, z1.Auflager_B1 + z2.Auflager_B1, z1.Auflager_B2 + z2.Auflager_B2, z1.Auflager_C + z2.Auflager_C)
        Return erg
    End Operator
    Public Shared Operator -(ByVal z1 As Auflagerkraefte, ByVal z2 As Auflagerkraefte) As Auflagerkraefte
        Dim erg As Auflagerkraefte = _
        New Auflagerkraefte(z1.Auflager_A - z2.Auflager_A, z1.Auflager_B1 - z2.Auflager_B1, z1.Auflager_B2 - z2.Auflager_B2, z1.Auflager_C - z2.Auflager_C)
        Return erg
    End Operator


End Structure

    ''' <summary>
    ''' Reports characteristic samples of one curve passed as an array of Zustandsvektor values,
    ''' where neighbours are compared by array index.
    ''' </summary>
    Public Class ExtremPunkte

    Private _MaxIndex As Int32
    Private _Verlauf() As Zustandsvektor
    Private _NullstellenHolzMomente As New List(Of Zustandsvektor)
    Private _ExtremaHolzMomente As New List(Of Zustandsvektor)
    Private _ExtremaHolzQuerkraefte As New List(Of Zustandsvektor)
    Private _ExtremaVerformungen As New List(Of Zustandsvektor)
    Private _ExtremaSchubfluss As New List(Of Zustandsvektor)


    ''' <summary>
    ''' Only the array reference is kept, so later changes to the caller's array elements show up at
    ''' the next property read. An empty array makes every property fail at index 0.
    ''' </summary>
    Public Sub New(ByRef Schnittgroessenverlauf() As Zustandsvektor)
        _Verlauf = Schnittgroessenverlauf
    End Sub

    Public ReadOnly Property ExtremaHolzMomente() As List(Of Zustandsvektor)
        Get
            Dim MomentGradianteLinks As Double
            Dim MomentGradianteRechts As Double
            Dim delta As Double
            ' The same list instance is cleared and refilled on each read, so a list obtained
            ' earlier changes when the property is read again.
            _ExtremaHolzMomente.Clear()
            _ExtremaHolzMomente.Add(_Verlauf(0))
            ' Left and right differences of the timber moment are multiplied, and a negative
            ' product means the slope changes sign at i. Example: moments 1, 3, 2 give -2 and 1
            ' with product -2, so the middle sample is a maximum. A flat step gives a product of 0
            ' and is not reported. With a single sample the loop does not run and that sample is
            ' added twice.
            For i As Int32 = 1 To _Verlauf.GetUpperBound(0) - 1
                MomentGradianteLinks = _Verlauf(i - 1).Moment_Holz - _Verlauf(i).Moment_Holz
                MomentGradianteRechts = _Verlauf(i).Moment_Holz - _Verlauf(i + 1).Moment_Holz
                delta = MomentGradianteLinks * MomentGradianteRechts
                If delta < 0 Then
                    _ExtremaHolzMomente.Add(_Verlauf(i))
                End If
            Next
            ' The last sample is appended whatever its value, so the list always begins and ends
            ' with the curve's end samples.
            _ExtremaHolzMomente.Add(_Verlauf(_Verlauf.GetUpperBound(0)))
            Return _ExtremaHolzMomente
        End Get
    End Property

    Public ReadOnly Property ExtremaHolzQuerkraefte() As List(Of Zustandsvektor)
        Get
            Dim QuerkraftGradianteLinks As Double
            Dim QuerkraftGradianteRechts As Double
            Dim delta As Double
            _ExtremaHolzQuerkraefte.Clear()
            _ExtremaHolzQuerkraefte.Add(_Verlauf(0))
            ' Same slope sign test as for the moments, applied to the timber shear force.
            For i As Int32 = 1 To _Verlauf.GetUpperBound(0) - 1
                QuerkraftGradianteLinks = _Verlauf(i - 1).Querkraft_Holz - _Verlauf(i).Querkraft_Holz
                QuerkraftGradianteRechts = _Verlauf(i).Querkraft_Holz - _Verlauf(i + 1).Querkraft_Holz
                delta = QuerkraftGradianteLinks * QuerkraftGradianteRechts
                If delta < 0 Then
                    _ExtremaHolzQuerkraefte.Add(_Verlauf(i))
                End If
            Next
            _ExtremaHolzQuerkraefte.Add(_Verlauf(_Verlauf.GetUpperBound(0)))
            Return _ExtremaHolzQuerkraefte
        End Get
    End Property

    Public ReadOnly Property ExtremaSchubfluss() As List(Of Zustandsvektor)
        Get
            Dim SchubflussGradianteLinks As Double
            Dim SchubflussGradianteRechts As Double
            Dim delta As Double
            _ExtremaSchubfluss.Clear()
            _ExtremaSchubfluss.Add(_Verlauf(0))
            ' Same slope sign test, applied to the shear flow.
            For i As Int32 = 1 To _Verlauf.GetUpperBound(0) - 1
                SchubflussGradianteLinks = _Verlauf(i - 1).Schubfluss - _Verlauf(i).Schubfluss
                SchubflussGradianteRechts = _Verlauf(i).Schubfluss - _Verlauf(i + 1).Schubfluss
                delta = SchubflussGradianteLinks * SchubflussGradianteRechts
                If delta < 0 Then
                    _ExtremaSchubfluss.Add(_Verlauf(i))
                End If
            Next
            _ExtremaSchubfluss.Add(_Verlauf(_Verlauf.GetUpperBound(0)))
            Return _ExtremaSchubfluss
        End Get
    End Property

    Public ReadOnly Property ExtremaVerformungen() As List(Of Zustandsvektor)
        Get
            Dim VerformungGraduaenteLinks As Double
            Dim VerformungGraduaenteRechts As Double
            Dim delta As Double
            _ExtremaVerformungen.Clear()
            _ExtremaVerformungen.Add(_Verlauf(0))
            ' Same slope sign test, applied to the deformation.
            For i As Int32 = 1 To _Verlauf.GetUpperBound(0) - 1
                VerformungGraduaenteLinks = _Verlauf(i - 1).Verformung - _Verlauf(i).Verformung
                VerformungGraduaenteRechts = _Verlauf(i).Verformung - _Verlauf(i + 1).Verformung
                delta = VerformungGraduaenteLinks * VerformungGraduaenteRechts
                If delta < 0 Then
                    _ExtremaVerformungen.Add(_Verlauf(i))
                End If
            Next
            _ExtremaVerformungen.Add(_Verlauf(_Verlauf.GetUpperBound(0)))
            Return _ExtremaVerformungen
        End Get
    End Property

    Public ReadOnly Property NullstellenHolzMomente() As List(Of BradaVan.Hbv.Zustandsvektor)
        Get
            ' Unlike the extrema lists, end samples are added only when their moment is exactly 0.
            ' They are added before any interior sample, so the list is not in index order.
            _NullstellenHolzMomente.Clear()
            If _Verlauf(0).Moment_Holz = 0 Then
                _NullstellenHolzMomente.Add(_Verlauf(0))
            End If
            If _Verlauf(_Verlauf.GetUpperBound(0)).Moment_Holz = 0 Then
                _NullstellenHolzMomente.Add(_Verlauf(_Verlauf.GetUpperBound(0)))
            End If
            Dim MomentLinks As Double
            Dim Momentrechts As Double
            ' An interior sample is reported when its two neighbours have moments of opposite
            ' sign, so the zero crossing lies between i-1 and i+1. The sample's own value is not
            ' tested. Example: 2, 1, -1, -2 gives 2 * -1 < 0 at i = 1 and 1 * -2 < 0 at i = 2, so
            ' one crossing yields two adjacent entries.
            For i As Int32 = 1 To _Verlauf.GetUpperBound(0) - 1
                MomentLinks = _Verlauf(i - 1).Moment_Holz
                Momentrechts = _Verlauf(i).Moment_Holz
                Dim rechts As Double = _Verlauf(i + 1).Moment_Holz
                Dim produkt As Double = MomentLinks * rechts
                If produkt < 0 Then
                    _NullstellenHolzMomente.Add(_Verlauf(i))
                End If
            Next
            Return _NullstellenHolzMomente
        End Get
    End Property

End Class
