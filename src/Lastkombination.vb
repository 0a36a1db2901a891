''' <summary>
''' Lastkombination
''' </summary>
Public Class Lastkombination
    ''' <summary>
    ''' Number of intervals along the beam. Both result arrays hold Rp + 1 = 201 points, indices 0
    ''' to Rp.
    ''' </summary>
    Public Const Rp As Integer = 200

#Region " Locale Variablen "

    Dim _Name As String
    Dim _Lfk_Nummer As Integer
    Dim _kmod As Single
    ''' <summary>
    ''' New combinations start as Grenzzustand.Tragfaehigkeit until the setter changes it.
    ''' </summary>
    Dim _GrenzZustand As Enums.Grenzzustand = Enums.Grenzzustand.Tragfaehigkeit
    ''' <summary>
    ''' Internal forces, shear flow and deflection per point at time t0; _Schnittgrossen_too holds
    ''' the same quantities for too.
    ''' </summary>
    Dim _Schnittgrossen_t0(Rp) As Zustandsvektor
    Dim _Schnittgrossen_too(Rp) As Zustandsvektor
    ''' <summary>
    ''' The constructor does not set this; it keeps its default until the Auflagerkraefte setter is
    ''' called.
    ''' </summary>
    Dim _Auflagerkraefte As Auflagerkraefte
#End Region

#Region " Konstruktor "

    ''' <summary>
    ''' Name, number and kmod are fixed here. The loop zeroes all eight quantities at every point of
    ''' both arrays, so points that a calculation never writes read as zero.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Nummer As Integer, ByVal Kmod As Single)
        _Name = Name
        _Lfk_Nummer = Nummer
        _kmod = Kmod
        For i As Integer = 0 To Rp
            _Schnittgrossen_t0(i).Moment_Holz = 0
            _Schnittgrossen_t0(i).Moment_Beton = 0
            _Schnittgrossen_t0(i).Normalkraft_Holz = 0
            _Schnittgrossen_t0(i).Normalkraft_Beton = 0
            _Schnittgrossen_t0(i).Querkraft_Holz = 0
            _Schnittgrossen_t0(i).Querkraft_Beton = 0
            _Schnittgrossen_t0(i).Schubfluss = 0
            _Schnittgrossen_t0(i).Verformung = 0

            _Schnittgrossen_too(i).Moment_Holz = 0
            _Schnittgrossen_too(i).Moment_Beton = 0
            _Schnittgrossen_too(i).Normalkraft_Holz = 0
            _Schnittgrossen_too(i).Normalkraft_Beton = 0
            _Schnittgrossen_too(i).Querkraft_Holz = 0
            _Schnittgrossen_too(i).Querkraft_Beton = 0
            _Schnittgrossen_too(i).Schubfluss = 0
            _Schnittgrossen_too(i).Verformung = 0
        Next
    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property

    ''' <summary>
    ''' Read-only after construction, so a combination with a different kmod needs a new instance.
    ''' </summary>
    Public ReadOnly Property Kmod() As Single
        Get
            Return _kmod
        End Get
    End Property

    Public Property LfkNummer() As Integer
        Get
            Return _Lfk_Nummer
        End Get
        Set(ByVal value As Integer)
            _Lfk_Nummer = value
        End Set
    End Property

    Public Property Grenzzustand() As Enums.Grenzzustand
        Get
            Return _GrenzZustand
        End Get
        Set(ByVal value As Enums.Grenzzustand)
            _GrenzZustand = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, so writing to its elements changes this combination's
    ''' results. The setter keeps any array as given, without checking its length against Rp.
    ''' </summary>
    Public Property Schnittgroessen_t0() As Zustandsvektor()
        Get
            Return _Schnittgrossen_t0
        End Get
        Set(ByVal Value As Zustandsvektor())
            _Schnittgrossen_t0 = Value
        End Set
    End Property

    Public Property Schnittgroessen_too() As Zustandsvektor()
        Get
            Return _Schnittgrossen_too
        End Get
        Set(ByVal Value As Zustandsvektor())
            _Schnittgrossen_too = Value
        End Set
    End Property

    Public Property Auflagerkraefte() As Auflagerkraefte
        Get
            Return _Auflagerkraefte
        End Get
        Set(ByVal Value As Auflagerkraefte)
            _Auflagerkraefte = Value
        End Set
    End Property
#End Region

End Class
