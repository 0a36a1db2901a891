''' <summary>
''' Abstract base for one load case. Its constructor fixes the descriptive data: number, origin,
''' load type, duration class, category, assembly flag, the three combination factors, beam spacing
''' and span. Derived classes supply the magnitude, position, length, label and simply supported
''' internal forces. The characteristic internal forces at t0 and too (201-slot arrays counted from
''' support A) and the support reactions are never computed here; other code fills them through the
''' read-write properties. The modification factor Kmod is derived on each read from the duration
''' class.
''' </summary>
Public MustInherit Class Lastfall
    ''' <summary>
    ''' Public so that other code sizes its arrays the same way; an array declared with (Rp) has 201
    ''' slots, indices 0 to 200.
    ''' </summary>
    Public Const Rp As Integer = 200
    Private _Herkunft As String
    Private _Lf_Nummer As Integer
    Private _Lastart As Enums.Lastart
    Private _Kled As Enums.KLED
    Private _Montage As Boolean
    Private _LastKategorie As Integer
    ''' <summary>
    ''' These defaults never survive construction, because the only constructor assigns all three
    ''' psi values from its arguments.
    ''' </summary>
    Private _psi0 As Single = 0.7
    Private _psi1 As Single = 0.5
    Private _psi2 As Single = 0.3
    ''' <summary>
    ''' Both arrays start with empty slots and are filled from outside through the
    ''' CharakteristischeSchnittgroessen properties, one for t0 and one for too.
    ''' </summary>
    Private _Schnittgroessen_t0(Rp) As Zustandsvektor ' Verteilung der Lastschnittgroessen über die Systemlänge ab Auflager A def. als Zustandsvektoren mit v(M,V)
    Private _Schnittgroessen_too(Rp) As Zustandsvektor ' Verteilung der Lastschnittgroessen über die Systemlänge ab Auflager A def. als Zustandsvektoren mit v(M,V)
    Private _Auflagerkraefte As Auflagerkraefte 'Struktur zur Aufnahme der Auflagerkraefte des Lastfalls
    Private _Achsabstand As Single
    Private _Stuetzweite As Single
    Public MustOverride ReadOnly Property Betrag As Single
    Public MustOverride ReadOnly Property BetragInkN As Single
    Public MustOverride ReadOnly Property Position As Single
    Public MustOverride ReadOnly Property Laenge As Single
    Public MustOverride ReadOnly Property EinfeldtraegerSchnittgroessen As EinfeldtraegerSchnittgroessen
    Public MustOverride ReadOnly Property Bezeichnung As String

    'Konstruktor der Klasse Lastfall
    Public Sub New(ByVal Nummer As Integer, ByVal MontageLast As Boolean, ByVal KLED As Enums.KLED, ByVal Kategorie As Integer, ByVal Psi0 As Single, ByVal Psi1 As Single, ByVal Psi2 As Single, ByVal Herkunft As String, ByVal Lastart As Enums.Lastart, ByVal Balkenabstand As Single, ByVal Stuetzweite As Single)
        ' Stores every argument unchanged without checks, so values such as a zero span or a
        ' negative psi are kept as given.
        _Herkunft = Herkunft
        _Lastart = Lastart
        _Lf_Nummer = Nummer
        _Kled = KLED
        _LastKategorie = Kategorie
        _Montage = MontageLast
        _psi0 = Psi0
        _psi1 = Psi1
        _psi2 = Psi2
        _Achsabstand = Balkenabstand
        _Stuetzweite = Stuetzweite
    End Sub
    Public ReadOnly Property Herkunft() As String
        Get
            Return _Herkunft
        End Get
    End Property
    Public ReadOnly Property Balkenachsbstand() As Single
        Get
            ' Returns the beam spacing passed to the constructor as Balkenabstand.
            Return _Achsabstand
        End Get
    End Property
    Public ReadOnly Property Stuetzweite() As Single
        Get
            Return _Stuetzweite
        End Get
    End Property
    Public ReadOnly Property Lastart() As Enums.Lastart
        Get
            Return _Lastart
        End Get
    End Property
    Public ReadOnly Property KLED() As Enums.KLED
        Get
            Return _Kled
        End Get
    End Property
    Public ReadOnly Property Kmod() As Single
        Get
            ' Maps the duration class to a factor: permanent 0.6, long 0.7, medium 0.8, short 0.9,
            ' very short 1.1; any other value gives 1.0.
            Select Case KLED()
                Case Enums.KLED.staendig
                    Return 0.6
                Case Enums.KLED.lang
                    Return 0.7
                Case Enums.KLED.mittel
                    Return 0.8
                Case Enums.KLED.kurz
                    Return 0.9
                Case Enums.KLED.sehr_kurz
                    Return 1.1
                Case Else
                    Return 1.0
            End Select
        End Get
    End Property
    Public Property LastfallNummer() As Integer
        Get
            ' Only the number and the category can change after construction; all other metadata
            ' is read-only.
            Return _Lf_Nummer
        End Get
        Set(ByVal Nummer As Integer)
            _Lf_Nummer = Nummer
        End Set
    End Property
    Public ReadOnly Property Montagelastfall() As Boolean
        Get
            Return _Montage
        End Get
    End Property
    Public Property Lastkategorie() As Integer
        Get
            Return _LastKategorie
        End Get
        Set(ByVal value As Integer)
            _LastKategorie = value

        End Set
    End Property
    Public ReadOnly Property psi0() As Single
        Get
            Return _psi0
        End Get
    End Property
    Public ReadOnly Property psi1() As Single
        Get
            Return _psi1
        End Get
    End Property
    Public ReadOnly Property psi2() As Single
        Get
            Return _psi2
        End Get
    End Property
    Public Property CharakteristischeSchnittgroessen_t0() As Zustandsvektor()
        Get
            ' The getter returns the stored array itself and the setter keeps the caller's array,
            ' so element changes on either side are shared.
            Return _Schnittgroessen_t0
        End Get
        Set(ByVal Schnittgroessen() As Zustandsvektor)
            _Schnittgroessen_t0 = Schnittgroessen
        End Set
    End Property
    Public Property CharakteristischeSchnittgroessen_too() As Zustandsvektor()
        Get
            Return _Schnittgroessen_too
        End Get
        Set(ByVal Schnittgroessen() As Zustandsvektor)
            _Schnittgroessen_too = Schnittgroessen
        End Set
    End Property
    Public Property CharakteristischeAuflagerkraefte() As Auflagerkraefte
        Get
            Return _Auflagerkraefte
        End Get
        Set(ByVal Auflagerkraefte As Auflagerkraefte)
            _Auflagerkraefte = Auflagerkraefte
        End Set
    End Property

End Class
