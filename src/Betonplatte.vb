' Models a reinforced concrete slab acting with beams. It holds the material strengths for one
' concrete class, the effective width, the gross section values, and stiffness arrays with one
' slot per index. The full constructor reads strengths from the DataSet table named after the
' chosen norm, picking the row by concrete class. It scales Ecm by keFaktor, then fills every
' array slot 0..Rp with uncracked gross values. Design strengths and bar geometry are recomputed
' on each read from the current fields. The arrays are passed out and replaced by reference, so
' other code updates stiffness and state per index in place; later changes to thickness, spacing
' or span do not refresh them.
Imports BradaVan
Public Class Betonplatte

#Region "Klassenvariablen"
    Private _Material As String
    Private _Festigkeitsklasse As String
    Private _StbNorm As String
    Private _Dicke As Double
    Private _BalkenAchsAbstand As Double
    Private _Stuetzweite As Double
    Private _cnom As Double
    Private _stabdurchmesser_laengs As Double
    Private _stabdurchmesser_quer As Double
    Private _stababstand_laengs As double
    Private _stababstand_quer As double
    Private _fck As Double
    Private _fck_cube As Double
    Private _fcm As Double 'Mittelwert der Betonfestigkeit bei Versuchsalter t
    Private _fctm As Double 'Mittelwert der Zugfestigkeit bei Versuchsalter t
    Private _fctk_0_05 As Double 'charakt. 5%-Quantil des Zugversuchs
    Private _fctk_0_95 As Double 'charakt. 95%-Quantil des Zugversuchs
    Private _fyk As Double
    Private _Ecm As Double
    Private _fcd As Double
    Private _fcd_cube As Double
    Private _fctd_0_05 As Double 'Rechenwert Zugfestigkeit Beton durch 1,5 Sigmaregel
    Private _fctd_0_95 As Double 'Rechenwert Zugfestigkeit Beton durch 1,5 Sigmaregel
    Private _fyd As Double
    Private _alpha_Betonart As Double
    Private _gamma_m As Double
    Private _Iy As Double
    Private _A As Double
    ''' <summary>
    ''' Each array declared with (Rp) has Rp+1 = 201 slots, indices 0 to 200, matching the 201-slot
    ''' internal force arrays of Lastfall; using the constant Rp before its declaration is legal for
    ''' a class-level Const.
    ''' </summary>
    Private _erfAs_oben(Rp) As Double
    Private _Zustand(Rp) As Double
    Private _BiegeSteifigkeit_t0(Rp) As Double
    Private _BiegeSteifigkeit_too(Rp) As Double
    Private _DehnSteifigkeit_t0(Rp) As Double
    Private _DehnSteifigkeit_too(Rp) As Double
    Private _effIy_t0(Rp) As Double
    Private _effIy_too(Rp) As Double
    Private _effA_t0(Rp) As Double
    Private _effA_too(Rp) As Double
    ''' <summary>
    ''' These three Single arrays are never filled by either constructor, so they hold zeros until a
    ''' caller replaces or writes into them through their properties.
    ''' </summary>
    Private _vorhAsoben(Rp) As Single
    Private _vorhZsOben(Rp) As Single
    Private _vorhStatHoeheOben(Rp) As Single
    Private _Schwindmass As Double
    ''' <summary>
    ''' The initializer only matters on the parameterless path (which also sets 1.0); the full
    ''' constructor overwrites it with its argument.
    ''' </summary>
    Private _keFaktor As Double = 1.0
    Private _Ortbeton As Boolean
    Private _ScherfestigkeitUmriss As Single
    Const Rp As Int16 = 200
#End Region
    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <param name="Fkl">Festigkeitsklasse</param>
    ''' <param name="Werkstoffdaten">Dataset Werkstoffdaten</param>
    ''' <param name="Stbnorm">Stahlbetonnorm</param>
    ''' <param name="Plattendicke">Plattendicke</param>
    ''' <param name="BalkenAchsabstand">Balkenabstand</param>
    ''' <param name="PlattenStuetzweite">Stützweite der Platte</param>
    Public Sub New(ByVal Fkl As Enums.Beton, ByRef Werkstoffdaten As DataSet, ByVal Stbnorm As Enums.StbNormen, ByVal Plattendicke As Double, ByVal BalkenAchsabstand As Double, ByVal PlattenStuetzweite As Double, ByVal keFaktor As Double, ByVal Ortbeton As Boolean)

        'Workaround: LeerSymbol setzen gleich 1.0 ???
        Dim ci As New System.Globalization.CultureInfo("")
        ' A culture with "." as decimal separator, so the table texts parse the same way whatever
        ' the machine's regional settings are.
        ci.NumberFormat.NumberDecimalSeparator = "."

        _Stuetzweite = PlattenStuetzweite
        _BalkenAchsAbstand = BalkenAchsabstand
        ' Yield strength is fixed at 500 and not read from the table; it can still be changed
        ' later through fyk.
        _fyk = 500.0 'Im Hbv fest auf B500 -> 500
        _Dicke = Plattendicke
        _keFaktor = keFaktor
        _Ortbeton = Ortbeton
        ' The norm only selects the table name looked up below, so that name must match a table in
        ' Werkstoffdaten exactly; every branch sets alpha 0.85 and gamma 1.5, giving the same
        ' design strengths for all norms.
        Select Case Stbnorm
            Case Enums.StbNormen.DIN1045
                _StbNorm = "DIN 1045-1:2008"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case Enums.StbNormen.EC2
                _StbNorm = "Eurocode2"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case Enums.StbNormen.SIA_261
                _StbNorm = "SIA262:2003"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case Enums.StbNormen.NTC_2008
                _StbNorm = "NTC2008"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
        End Select
        ' Row index into the norm table: C20/25 to C50/60 map to rows 0 to 6 in that order, so the
        ' table rows must follow this order; any other enum value falls back to row 0 and the
        ' label C20/25.
        Dim Betongefgute As Integer
        Select Case Fkl
            Case Enums.Beton.C20_25
                _Festigkeitsklasse = "C20/25"
                Betongefgute = 0
                ' Each value is read by column name as an object, converted and parsed with ci; a
                ' missing column name or a row index beyond the table's rows raises an exception
                ' here and stops construction.
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                ' Only Ecm is scaled by keFaktor; reading the field here equals the parameter used
                ' in the other branches because _keFaktor was assigned above. For example, a table
                ' value of 30000 with keFaktor 0.8 gives 24000.
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * _keFaktor
            Case Enums.Beton.C25_30
                _Festigkeitsklasse = "C25/30"
                Betongefgute = 1
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Enums.Beton.C30_37
                _Festigkeitsklasse = "C30/37"
                Betongefgute = 2
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Enums.Beton.C35_45
                _Festigkeitsklasse = "C35/45"
                Betongefgute = 3
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Enums.Beton.C40_45
                _Festigkeitsklasse = "C40/45"
                Betongefgute = 4
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Enums.Beton.C45_55
                _Festigkeitsklasse = "C45/55"
                Betongefgute = 5
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Enums.Beton.C50_60
                _Festigkeitsklasse = "C50/60"
                Betongefgute = 6
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
            Case Else
                _Festigkeitsklasse = "C20/25"
                Betongefgute = 0
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck"), ci)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fck_cube"), ci)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fcm"), ci)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctm"), ci)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.05"), ci)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("fctk_0.95"), ci)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(Betongefgute).Item("Ecm"), ci) * keFaktor
        End Select
        'Steifigkeiten
        For i = 0 To Rp
            ' This loop must come after the Select blocks and the spacing, span and thickness
            ' assignments, since it uses _Ecm and EffPlattenbreite. Every slot starts uncracked
            ' (Zustand 1.0) with gross values, and the t0 and too arrays are identical here; the
            ' too stiffness is not reduced by the 3.5 divisor of E_Modul.
            _BiegeSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke ^ 3) / 12
            _BiegeSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke ^ 3) / 12
            _DehnSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _DehnSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _effA_t0(i) = _Dicke * EffPlattenbreite
            _effIy_t0(i) = EffPlattenbreite * (_Dicke ^ 3) / 12
            _effA_too(i) = _Dicke * EffPlattenbreite
            _effIy_too(i) = EffPlattenbreite * (_Dicke ^ 3) / 12
            _Zustand(i) = 1.0
            ' _Iy and _A are rewritten on every pass with the same gross values; they do not
            ' depend on i.
            _Iy = EffPlattenbreite * (_Dicke ^ 3) / 12
            _A = _Dicke * EffPlattenbreite

        Next
    End Sub

    ''' <summary>
    ''' Uses fixed C20/25 values without the DataSet. Worked through: span 6000 and spacing 1000
    ''' give 0.25·6000 = 1500, which spacing does not exceed, so beff = 1000; A = 70·1000 = 70000,
    ''' Iy = 1000·70³/12 ≈ 28,583,333, EI ≈ 28800·Iy ≈ 8.232e11, EA = 28800·70000 = 2.016e9. Unlike
    ''' the full constructor it sets a shrinkage strain of −0.0005, and it leaves the norm name
    ''' unset.
    ''' </summary>
    Public Sub New()
        _Material = "Stahlbeton"
        _Festigkeitsklasse = "C20/25"
        _Dicke = 70
        _Stuetzweite = 6000
        _BalkenAchsAbstand = 1000
        _fck = 20
        _fck_cube = 25
        _fcm = 28
        _fctm = 2.2
        _fctk_0_05 = 1.5
        _fctk_0_95 = 2.9
        _Ecm = 28800
        _fyk = 500
        _Schwindmass = -0.0005
        _keFaktor = 1.0
        _alpha_Betonart = 0.85
        _gamma_m = 1.5

        ' EffPlattenbreite is read inside the loop, so the spacing and span assignments above have
        ' to come first.
        For i = 0 To Rp
            _effA_t0(i) = _Dicke * EffPlattenbreite
            _effIy_t0(i) = EffPlattenbreite * _Dicke ^ 3 / 12
            _effA_too(i) = _Dicke * EffPlattenbreite
            _effIy_too(i) = EffPlattenbreite * _Dicke ^ 3 / 12
            _Iy = EffPlattenbreite * _Dicke ^ 3 / 12
            _A = _Dicke * EffPlattenbreite
            _erfAs_oben(i) = 0
            _Zustand(i) = 1
            _BiegeSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke ^ 3) / 12
            _BiegeSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke ^ 3) / 12
            _DehnSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _DehnSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke)
        Next
    End Sub
    ''' <summary>
    ''' Changing the thickness immediately affects Wy, Iy, Eff_Plattenflaeche, zs and
    ''' StatischeHoehe, but the stiffness and section arrays and _A/_Iy keep their construction
    ''' values.
    ''' </summary>
    Public Property Plattendicke() As Double
        Get
            Return _Dicke
        End Get
        Set(ByVal value As Double)
            _Dicke = value
        End Set
    End Property
    ''' <summary>
    ''' Write-only; the stored spacing is only visible through EffPlattenbreite and the values
    ''' derived from it.
    ''' </summary>
    Public WriteOnly Property BalkenAchsabstand() As Double
        Set(ByVal value As Double)
            _BalkenAchsAbstand = value
        End Set
    End Property
    Public WriteOnly Property PlattenStuetzweite() As Double
        Set(ByVal value As Double)
            _Stuetzweite = value
        End Set
    End Property
    ''' <summary>
    ''' Effective width = min(beam spacing, span/4), and a tie returns the spacing because the test
    ''' is strict. For example, span 3000 with spacing 1000 gives 750, and span 6000 with spacing
    ''' 1000 gives 1000.
    ''' </summary>
    Public ReadOnly Property EffPlattenbreite() As Double
        Get
            If (_BalkenAchsAbstand > (0.25 * _Stuetzweite)) Then
                Return 0.25 * _Stuetzweite
            Else : Return _BalkenAchsAbstand
            End If
        End Get
    End Property
    Public ReadOnly Property Eff_Plattenflaeche() As Double
        Get
            Return EffPlattenbreite() * Plattendicke()
        End Get
    End Property
    ''' <summary>
    ''' Elastic section modulus b·h²/6; for example, b 1000 and h 70 give 1000·4900/6 ≈ 816,667.
    ''' </summary>
    Public ReadOnly Property PlattenWiderstand_Wy() As Double
        Get
            Return (EffPlattenbreite() * _Dicke ^ 2) / 6
        End Get
    End Property
    Public ReadOnly Property PlattenTraegheit_Iy() As Double
        Get
            Return (EffPlattenbreite() * _Dicke ^ 3) / 12
        End Get
    End Property
    Public Property Festigkeitsklasse() As String
        Get
            Return _Festigkeitsklasse
        End Get
        Set(ByVal value As String)
            _Festigkeitsklasse = value
        End Set
    End Property
    ''' <summary>
    ''' Shrinkage strain; the full constructor never assigns it, so it stays 0 there unless set
    ''' here.
    ''' </summary>
    Public Property Schwindmass() As Double
        Get
            Return _Schwindmass
        End Get
        Set(ByVal value As Double)
            _Schwindmass = value
        End Set
    End Property
    ''' <summary>
    ''' Changing the factor after construction does not rescale _Ecm, which was multiplied once in
    ''' the constructor.
    ''' </summary>
    Public Property kEFaktor() As Double
        Get
            Return _keFaktor
        End Get
        Set(ByVal value As Double)
            _keFaktor = value
        End Set
    End Property
    Public Property Ortbeton() As Boolean
        Get
            Return _Ortbeton
        End Get
        Set(ByVal value As Boolean)
            _Ortbeton = value
        End Set
    End Property
    ''' <summary>
    ''' t0 returns Ecm and too returns Ecm/3.5 (28800 gives ≈ 8228.6); any other Zeitpunkt matches
    ''' no case and yields 0. The setter ignores Zeitpunkt and replaces the base Ecm for both times
    ''' without updating the stiffness arrays.
    ''' </summary>
    Public Property E_Modul(ByVal Zeitpunkt As Enums.Zeitpunkt) As Double
        Get
            Select Case Zeitpunkt
                Case Enums.Zeitpunkt.t0
                    Return _Ecm
                Case Enums.Zeitpunkt.too
                    Return _Ecm / 3.5 'fester wert nach dta
            End Select
        End Get
        Set(ByVal value As Double)
            _Ecm = value
        End Set
    End Property
    Public ReadOnly Property fck() As Double
        Get
            Return _fck
        End Get
    End Property
    ''' <summary>
    ''' Recomputed from fck on every read, e.g. 20·0.85/1.5 ≈ 11.33.
    ''' </summary>
    Public ReadOnly Property fcd() As Double
        Get
            Return (_fck * _alpha_Betonart / _gamma_m)
        End Get
    End Property
    Public ReadOnly Property fck_cube() As Double
        Get
            Return _fck_cube
        End Get
    End Property
    Public ReadOnly Property fcd_cube() As Double
        Get
            ' Same factors applied to the cube strength, e.g. 25·0.85/1.5 ≈ 14.17.
            Return (_fck_cube * _alpha_Betonart / _gamma_m)
        End Get
    End Property
    Public ReadOnly Property fcm() As Double
        Get
            Return _fcm
        End Get
    End Property
    Public ReadOnly Property fctm() As Double
        Get
            Return _fctm
        End Get
    End Property
    Public ReadOnly Property fctk_05() As Double
        Get
            Return _fctk_0_05
        End Get
    End Property
    Public ReadOnly Property fctd_05() As Double
        Get
            ' Tensile design values use the same alpha and gamma as compression, e.g. 1.5·0.85/1.5
            ' = 0.85.
            Return (_fctk_0_05 * _alpha_Betonart / _gamma_m)
        End Get
    End Property
    Public ReadOnly Property fctk_95() As Double
        Get
            Return _fctk_0_95
        End Get
    End Property
    Public ReadOnly Property fctd_95() As Double
        Get
            Return (_fctk_0_95 * _alpha_Betonart / _gamma_m)
        End Get
    End Property
    Public Property fyk() As Double
        Get
            Return _fyk
        End Get
        Set(ByVal value As Double)
            _fyk = value
        End Set
    End Property
    Public ReadOnly Property fyd() As Double
        Get
            ' Follows the current fyk with divisor 1.15, e.g. 500/1.15 ≈ 434.8.
            Return fyk() / 1.15
        End Get
    End Property
    Public ReadOnly Property Es() As Double
        Get
            ' Constant steel modulus; it is not read from the table and has no setter.
            Return 200000.0
        End Get
    End Property
    Public ReadOnly Property SchwerfestigkeitSchraubenumriss() As Single
        Get
            ' 0.6·(1 − fck/250)·fcd, narrowed to Single; for fck 20 this is 0.6·0.92·11.33 ≈ 6.26.
            Return 0.6 * (1.0 - fck() / 250) * fcd()
        End Get
    End Property
    ''' <summary>
    ''' Array properties return the stored array itself, so callers writing elements change this
    ''' object. The setter keeps the caller's array rather than a copy, so it should keep the 201
    ''' slots used for indices 0 to Rp.
    ''' </summary>
    Public Property BiegeSteifigkeit_t0() As Double()
        Get
            Return _BiegeSteifigkeit_t0
        End Get
        Set(ByVal value As Double())
            _BiegeSteifigkeit_t0 = value
        End Set
    End Property
    Public Property BiegeSteifigkeit_too() As Double()
        Get
            Return _BiegeSteifigkeit_too
        End Get
        Set(ByVal value As Double())
            _BiegeSteifigkeit_too = value
        End Set
    End Property
    Public Property DehnSteifigkeit_t0() As Double()
        Get
            Return _DehnSteifigkeit_t0
        End Get
        Set(ByVal value As Double())
            _DehnSteifigkeit_t0 = value
        End Set
    End Property
    Public Property DehnSteifigkeit_too() As Double()
        Get
            Return _DehnSteifigkeit_too
        End Get
        Set(ByVal value As Double())
            _DehnSteifigkeit_too = value
        End Set
    End Property
    Public Property effIy_t0() As Double()
        Get
            Return _effIy_t0
        End Get
        Set(ByVal value As Double())
            _effIy_t0 = value
        End Set
    End Property
    Public Property effIy_too() As Double()
        Get
            Return _effIy_too
        End Get
        Set(ByVal value As Double())
            _effIy_too = value
        End Set
    End Property
    Public Property effA_t0() As Double()
        Get
            Return _effA_t0
        End Get
        Set(ByVal value As Double())
            _effA_t0 = value
        End Set
    End Property
    Public Property effA_too() As Double()
        Get
            Return _effA_too
        End Get
        Set(ByVal value As Double())
            _effA_too = value
        End Set
    End Property
    ''' <summary>
    ''' Maps to the field for the provided top reinforcement, which stays all zeros until set.
    ''' </summary>
    Public Property VorhStuetzBew() As Single()
        Get
            Return _vorhAsoben
        End Get
        Set(ByVal value As Single())
            _vorhAsoben = value
        End Set
    End Property
    Public Property ErfStuetzBew() As Double()
        Get
            Return _erfAs_oben
        End Get
        Set(ByVal value As Double())
            _erfAs_oben = value
        End Set
    End Property
    Public Property VorhZsStuetzbewehrung() As Single()
        Get
            Return _vorhZsOben
        End Get
        Set(ByVal value As Single())
            _vorhZsOben = value
        End Set
    End Property
    Public Property VorhStatHoeheStuetzbewehrung() As Single()
        Get
            Return _vorhStatHoeheOben
        End Get
        Set(ByVal value As Single())
            _vorhStatHoeheOben = value
        End Set
    End Property
    Public Property Betondeckung() As Double
        Get
            Return _cnom
        End Get
        Set(ByVal value As Double)
            _cnom = value
        End Set
    End Property
    Public Property Stabdurchmesser_laengs() As Double
        Get
            Return _stabdurchmesser_laengs
        End Get
        Set(ByVal value As Double)
            _stabdurchmesser_laengs = value
        End Set
    End Property
    Public Property Stabdurchmesser_quer() As Double
        Get
            Return _stabdurchmesser_quer
        End Get
        Set(ByVal value As Double)
            _stabdurchmesser_quer = value
        End Set
    End Property
    Public Property Stababstand_laengs() As Double
        Get
            Return _stababstand_laengs
        End Get
        Set(ByVal value As Double)
            _stababstand_laengs = value
        End Set
    End Property
    Public Property Stababstand_quer() As Double
        Get
            Return _stababstand_quer
        End Get
        Set(ByVal value As Double)
            _stababstand_quer = value
        End Set
    End Property
    ''' <summary>
    ''' Distance from slab mid-depth to the longitudinal bar axis: h/2 − cover − ds/2. For example,
    ''' h 70, cover 20 and ds 10 give 35 − 20 − 5 = 10; while cover and diameter are unset (0), the
    ''' result is h/2.
    ''' </summary>
    Public ReadOnly Property zs() As Double
        Get
            Return Plattendicke / 2 - Betondeckung() - (Stabdurchmesser_laengs) / 2
        End Get
    End Property
    Public ReadOnly Property StatischeHoehe() As Double
        Get
            ' h/2 + zs = h − cover − ds/2, i.e. measured from the face opposite the bars; with the
            ' same numbers, 35 + 10 = 45.
            Return Plattendicke / 2 + zs()
        End Get
    End Property
    ''' <summary>
    ''' Per-index state values, all 1 after construction; other code overwrites them through the
    ''' returned reference.
    ''' </summary>
    Public Property Zustand() As Double()
        Get
            Return _Zustand
        End Get
        Set(ByVal value As Double())
            _Zustand = value
        End Set
    End Property
End Class
