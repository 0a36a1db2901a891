''' <summary>
''' Anordnung der Verbinder quer zum Holzbalken: Anzahl der Verbinderreihen, einzeln oder paarweise,
''' und wie viele Reihen in die Balkenbreite passen. Die Reihen liegen wie in Schubfuge: am Rand
''' mindestens Randabstand, zwischen zwei Reihen mindestens SollavoVerbinder._minAbstand_Senkrecht,
''' ein Paar braucht zusätzlich SollavoVerbinder._minAbstand_Paar.
''' </summary>
Public Class VerbinderSpalte

    Private _Balkenbreite As Double
    Private _Paarweise As Boolean
    Private _Randabstand As Integer
    Private _BrandschutzOptimiert As Boolean
    Private _Verbinderreihen As Integer = 1

    Public Sub New(ByVal Balkenbreite As Double, ByVal Paarweise As Boolean, ByVal Randabstand As Integer, ByVal Verbindertyp As SollavoVerbinder, ByVal BrandschutzOptimiert As Boolean)
        _Balkenbreite = Balkenbreite
        _Paarweise = Paarweise
        _Randabstand = Randabstand
        _BrandschutzOptimiert = BrandschutzOptimiert
    End Sub

    ''' <summary>
    ''' Größte Reihenanzahl, die in die Balkenbreite passt. Beispiel: 120 mm gibt einzeln
    ''' (120 - 60 + 20) / 20 = 4 Reihen, paarweise (120 - 60 + 20) / 40 = 2 Reihen.
    ''' </summary>
    Default Public ReadOnly Property MaxVerbinderreihen(ByVal Paarweise As Boolean) As Integer
        Get
            Dim Reihenbreite As Integer = SollavoVerbinder._minAbstand_Senkrecht
            If Paarweise Then Reihenbreite += SollavoVerbinder._minAbstand_Paar
            Return CInt(Math.Floor((_Balkenbreite - 2 * _Randabstand + SollavoVerbinder._minAbstand_Senkrecht) / Reihenbreite))
        End Get
    End Property

    Public Property Verbinderreihen As Integer
        Get
            Return _Verbinderreihen
        End Get
        Set(ByVal value As Integer)
            _Verbinderreihen = value
        End Set
    End Property

    Public Property VerbinderPaarweise As Boolean
        Get
            Return _Paarweise
        End Get
        Set(ByVal value As Boolean)
            _Paarweise = value
        End Set
    End Property

    ''' <summary>
    ''' Breite, in der die Reihen liegen: die Balkenbreite, im Brandfall der Restquerschnitt. Reihen,
    ''' die nicht mehr hineinpassen, entfallen; der Brandschutznachweis stellt die Anzahl danach
    ''' wieder her.
    ''' </summary>
    Public Property Balkenbreite As Double
        Get
            Return _Balkenbreite
        End Get
        Set(ByVal value As Double)
            _Balkenbreite = value
            _Verbinderreihen = Math.Max(1, Math.Min(_Verbinderreihen, Me(_Paarweise)))
        End Set
    End Property

    Public Property BrandschutzOptimiert As Boolean
        Get
            Return _BrandschutzOptimiert
        End Get
        Set(ByVal value As Boolean)
            _BrandschutzOptimiert = value
        End Set
    End Property

End Class
