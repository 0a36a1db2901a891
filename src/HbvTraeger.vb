''' <summary>
''' Models a timber-concrete composite beam (timber beam plus concrete slab) on a grid of 201
''' equally spaced stations along the span. It holds the geometry, the supports, the load cases, and
''' the stresses and utilizations computed from them. Inputs come from the constructor and the
''' properties, and then Berechnung must run. Berechnung first has LastfallSchnittgroessen compute
''' the load-case forces, then builds the ultimate and serviceability combinations from this object,
''' recomputes the camber line and fills every per-station stress and utilization array. The result
''' properties only read those arrays, which hold zeros until then. The vibration properties combine
''' the serviceability deflections, the permanent load cases and a new midspan unit-load analysis,
''' converting millimetres to metres where needed.
''' </summary>
Public Class HbvTraeger

    'Mögliche private(Local) Felder des HbvTraeger...

    Private _BalkenAchsAbstand As Integer                                           '[mm]
    Private _Betonplatte As Betonplatte                                             'Das ist zunächst der Einzelquerschnitt
    Private _Holzbalken As Holzbalken                                               'Dito
    Private _Norm As Enums.Bemessungsnormen
    Private _Stuetzweite As Single                                                  'Ganze Stuetzweite
    Private _StuetzweiteF1 As Single = 0F                                           'Randfelder
    Private _StuetzweiteF2 As Single = 0F
    Private _StuetzweiteF3 As Single = 0F

    ''' <summary>
    ''' Station spacing is fixed once in the constructor from the initial span, while the Delta_X
    ''' property always recomputes it from the current span.
    ''' </summary>
    Private _DelX As Double                                                         '[mm]
    Private _Schubfuge As Schubfuge
    Private _Verbinderspalte As VerbinderSpalte

    'Bodenbelag, Schalung
    Private _Schalungsdicke As Double                                                   '[mm]
    Private _Schalungswichte As Double
    Private _Holzwichte As Double
    Private _Abgespriesst As Boolean
    ''' <summary>
    ''' Connector type that the constructor hands to the VerbinderSpalte it creates.
    ''' </summary>
    Private _Verbindertyp As New SollavoVerbinder(Enums.Verbindertyp.SOLLAVO_VB_100)

    'Zwischenpfetten/-unterstützungen 
    Private _InnenLager1 As New Innenlager
    Private _InnenLager2 As New Innenlager

    ''' <summary>
    ''' Composite section-force lists for t0 and too. They start empty and the setters replace a
    ''' whole list at once.
    ''' </summary>
    Private _vb_0 As New List(Of Statik.Verbundtraegerschnittgroessen)
    Private _vb_oo As New List(Of Statik.Verbundtraegerschnittgroessen)

    Private _LastFaelle As New List(Of Lastfall)
    Private _KombiNorm As Enums.Ueberlagerungsnorm = Enums.Ueberlagerungsnorm.DIN1055_100        'Siehe auch DIN1055_100, EC0, Ön B4000 (expliziert im Konstruktor)
    ''' <summary>
    ''' The four combination fields stay Nothing until Berechnung creates them, so their properties
    ''' return Nothing before the first calculation.
    ''' </summary>
    Private _lf_gzt As LastkombinationenTragfaehigkeit
    Private _lf_ggt_g As LastkombinationGebrauchstauglichkeit
    Private _lf_ggt_perm As LastkombinationGebrauchstauglichkeit
    Private _lf_ggt_rare As LastkombinationGebrauchstauglichkeit
    Private _eft As Boolean = True
    Private _Ueberhoehung As Single = 0.0F
    ''' <summary>
    ''' Camber ordinates with 201 entries (indices 0 to 200), one per station at i·Delta_X. Both the
    ''' Ueberhoehung setter and Berechnung fill them.
    ''' </summary>
    Private _wc(200) As Double

    'Achtung:
    'Spannungen nach Stellen x gegliedert. Jeder Index entspricht einer 0,5% Teilung der Stützweite
    Public Sub ResetSteifigkeit()
        ' At each of the 201 stations, the plate's effective values are reset to the full
        ' rectangle, I = b·t³/12 and A = b·t. For example, b = 1000 and t = 100 give I =
        ' 83,333,333 and A = 100,000. BetonPlatte must be set and its arrays must have at least
        ' 201 entries.
        For i As Integer = 0 To 200
            BetonPlatte.effIy_t0(i) = BetonPlatte.EffPlattenbreite * (BetonPlatte.Plattendicke ^ 3) / 12
            BetonPlatte.effA_t0(i) = BetonPlatte.EffPlattenbreite * BetonPlatte.Plattendicke
            BetonPlatte.effIy_t0(i) = BetonPlatte.EffPlattenbreite * (BetonPlatte.Plattendicke ^ 3) / 12
            BetonPlatte.effA_t0(i) = BetonPlatte.EffPlattenbreite * BetonPlatte.Plattendicke
        Next
    End Sub

    Public Property Holzbalken As Holzbalken
        Get
            Return _Holzbalken
        End Get
        Set(ByVal Value As Holzbalken)
            _Holzbalken = Value
        End Set
    End Property

    Public Property Bemessungsnorm As Enums.Bemessungsnormen
        Get
            Return _Norm
        End Get
        Set(ByVal Value As Enums.Bemessungsnormen)
            _Norm = Value
        End Set
    End Property

    Public Property BetonPlatte As Betonplatte
        Get
            Return _Betonplatte
        End Get
        Set(ByVal Value As Betonplatte)
            _Betonplatte = Value
        End Set
    End Property

    Public Property Stuetzweite As Single
        Get
            Return _Stuetzweite
        End Get
        Set(ByVal Value As Single)
            _Stuetzweite = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the length of the field that contains StelleX; a point exactly on a support counts
    ''' to the left field. For example, with span 6000 and supports at 2000 and 4500, x = 1500 gives
    ''' 2000, x = 3000 gives 2500 and x = 5000 gives 1500. The two-support branch compares positions
    ''' with InnenLager1 taken as the left support. Because this is the Default property, it can be
    ''' called as beam(x).
    ''' </summary>
    Default Public ReadOnly Property FeldStuetzweite(ByVal StelleX As Double) As Double
        Get
            'Kein Zwischenlager (InnenLager1|2) vorhanden: Einfeldträger
            If _InnenLager1.Lager_Existiert = False And _InnenLager2.Lager_Existiert = False Then
                Return _Stuetzweite

            ElseIf _InnenLager1.Lager_Existiert = True And _
                   _InnenLager2.Lager_Existiert = False Then
                If StelleX <= _InnenLager1.LagerPosition Then
                    Return _InnenLager1.LagerPosition
                Else
                    Return _Stuetzweite - _InnenLager1.LagerPosition
                End If

            ElseIf _InnenLager2.Lager_Existiert = True And _
                   _InnenLager1.Lager_Existiert = False Then
                If StelleX <= _InnenLager2.LagerPosition Then
                    Return _InnenLager2.LagerPosition
                Else
                    Return _Stuetzweite - _InnenLager2.LagerPosition
                End If

            ElseIf _InnenLager1.Lager_Existiert = True And _
                    _InnenLager2.Lager_Existiert = True Then
                If StelleX <= _InnenLager1.LagerPosition Then
                    Return _InnenLager1.LagerPosition
                ElseIf StelleX <= _InnenLager2.LagerPosition And StelleX > _InnenLager1.LagerPosition Then
                    Return _InnenLager2.LagerPosition - _InnenLager1.LagerPosition
                ElseIf StelleX > _InnenLager2.LagerPosition Then
                    Return _Stuetzweite - _InnenLager2.LagerPosition
                End If

            End If

        End Get
    End Property
    ''' <summary>
    ''' Bestimmung, ob der Holzbalken einen Einfeldträger darstellt oder weitere Felder aufweist.
    ''' </summary>
    Public Property Einfeldtraeger() As Boolean
        Get
            ' This is only a stored flag that defaults to True. The span properties decide on
            ' fields from the supports' Lager_Existiert flags, not from this value.
            Return _eft
        End Get
        Set(ByVal Value As Boolean)
            _eft = Value
        End Set
    End Property

    ''' <summary>
    ''' Ermittlung der EinzelStuetzweite des HolzBalkens, für die einzelnen Einfeldträger in den y-z Ebenen.
    ''' </summary>
    Public ReadOnly Property EinzelStuetzweite() As Integer
        Get

            ' eineFlag never changes, so the ElseIf below simply tests whether InnenLager1 exists.
            Dim eineFlag As Boolean = True
            ' Starts as the total span converted to Integer, which is returned unchanged when
            ' neither support exists.
            Dim eindeutig As Integer = Stuetzweite
            Dim eins As Double, zwei As Double

            'Order matters!
            If Me.InnenLager1.Lager_Existiert Then
                ' eins is filled only here and is read by the two-support branch below, so this
                ' block must run first. Example: a 6000 mm span with a support at 2500 mm gives
                ' max(2500, 3500) = 3500.
                eins = Me.InnenLager1.LagerPosition
                zwei = Me.Stuetzweite - eins
                eindeutig = Math.Max(eins, zwei)
            End If

            ' With only InnenLager2, the same two-field maximum is taken from its position. With
            ' both supports, the three field lengths go to Feldoperationen.Feldmaximum. Example:
            ' span 6000 with supports at 2000 and 4500 gives 2000, 2500 and 1500.
            If Me.InnenLager2.Lager_Existiert Then
                If Me.InnenLager1.Lager_Existiert = False Then
                    Dim pos2 As Double = Me.InnenLager2.LagerPosition
                    Dim rest2 As Double = Me.Stuetzweite - pos2
                    eindeutig = Math.Max(pos2, rest2)

                ElseIf Me.InnenLager1.Lager_Existiert = eineFlag Then
                    Dim sammelln(2) As Double
                    sammelln(0) = Me.InnenLager1.LagerPosition
                    sammelln(1) = Me.InnenLager2.LagerPosition - eins
                    sammelln(2) = Me.Stuetzweite - Me.InnenLager2.LagerPosition
                    eindeutig = Feldoperationen.Feldmaximum(sammelln)
                End If
            End If

            ' The Double results are stored into an Integer, so the returned length is rounded to
            ' whole millimetres.
            Return eindeutig
        End Get
    End Property

    Public ReadOnly Property Delta_X() As Double
        Get
            ' 200 intervals give 201 stations, with station i at i·Delta_X. For example, a span of
            ' 6000 gives 30 mm, so index 100 is at 3000 mm, which is midspan.
            Return _Stuetzweite / 200
        End Get
    End Property

    Public ReadOnly Property Schwerpunktabstand() As Double
        Get
            ' Example: a 100 mm slab, no formwork and a 200 mm beam give 50 + 0 + 100 = 150 mm
            ' between the two centroids.
            Return (BetonPlatte.Plattendicke / 2) + _
            _Schalungsdicke + (Me.Holzbalken.Balkenhoehe / 2)
        End Get
    End Property

    ''' <summary>
    ''' Schalungsdicke wird bei der Berechnung des Schwerpunktabstandes berücksichtigt. H = Beton/2 + Schalung + Holz/2
    ''' </summary>
    Public Property Schalungsdicke() As Double
        Get
            Return _Schalungsdicke
        End Get
        Set(ByVal Value As Double)
            _Schalungsdicke = Value
        End Set
    End Property

    ''' <summary>
    ''' Schalungswichte.
    ''' </summary>
    Public Property Schalungswichte() As Double
        Get
            Return _Schalungswichte
        End Get
        Set(ByVal Value As Double)
            _Schalungswichte = Value
        End Set
    End Property

    ''' <summary>
    ''' Holzartenwichte
    ''' </summary>
    Public Property Holzwichte() As Double
        Get
            Return _Holzwichte
        End Get
        Set(ByVal Value As Double)
            _Holzwichte = Value
        End Set
    End Property

    ''' <summary>
    ''' Achsabstand der Balken, Folge der Verbundkonstruktion einachsig tragender HV-Decken, erwartet [mm]
    ''' </summary>
    Public Property BalkenAchsAbstand() As Integer
        Get
            Return _BalkenAchsAbstand
        End Get
        Set(ByVal Value As Integer)
            _BalkenAchsAbstand = Value
        End Set
    End Property

    ''' <summary>
    ''' Bestimmt, ob eine BodenAbstuetzung(Abspriessung) des EinzelQuerschnittes während der Betonarbeit vorhanden ist
    ''' </summary>
    Public Property AbspriessungVorhanden As Boolean
        Get
            Return _Abgespriesst
        End Get
        Set(ByVal Value As Boolean)
            _Abgespriesst = Value
        End Set
    End Property

    ''' <summary>
    ''' InnenLager1(Versatz1,..) bestimmen!
    ''' </summary>
    Public Property InnenLager1() As Innenlager
        Get
            Return _InnenLager1
        End Get
        Set(ByVal Value As Innenlager)
            _InnenLager1 = Value
        End Set
    End Property

    ''' <summary>
    ''' InnenLager2(Versatz2,..) bestimmen!
    ''' </summary>
    Public Property InnenLager2() As Innenlager
        Get
            Return _InnenLager2
        End Get
        Set(ByVal Value As Innenlager)
            _InnenLager2 = Value
        End Set
    End Property

    '**************Überhöhung***********************************
    ''' <summary>
    ''' Anzahl an Optimierungsbereichen
    ''' </summary>
    Public Property OptBereiche As Integer

#Region "Bestimmung der WölbLinie"

    Public Property Ueberhoehung As Single
        Get
            Return _Ueberhoehung
        End Get
        Set(ByVal Value As Single)
            ' Setting the value also precomputes the curve w(x) = u·sin(π·x/L), working in metres
            ' and storing millimetres. Example with L = 6000 and u = 20: station 100 lies at x = 3
            ' m, sin(π/2) = 1, giving 20; station 0 gives 0 and station 200 gives sin(π), which is
            ' practically 0. The curve uses the span at the moment of setting, so set Stuetzweite
            ' first; Berechnung recomputes it anyway.
            _Ueberhoehung = Value
            Dim stuetz As Single = CSng(Stuetzweite / 1000)
            Dim ueber As Single = CSng(_Ueberhoehung / 1000)
            Dim lx As Double = 0
            Dim wx As Double = 0

            For i As Integer = 0 To 200 'Übergabe kann somit in ein "..z" Array gestoßen werden
                lx = (i * Delta_X) / 1000
                wx = ueber * Math.Sin(Math.PI / stuetz * lx)
                _wc(i) = (wx * 1000.0)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Überhöhungsverlauf, Wölblinie. Sinusförmiger Verlauf über die Stützweite.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property Ueberhoehungslinie As Double()
        Get
            ' Returns the internal array itself, so writes by a caller change the stored camber
            ' until the next set or Berechnung overwrites it.
            Return _wc
        End Get
    End Property
#End Region

#Region "Brandbemessung"

    Private _Brandfall As Boolean = False
    Private _Feuerwiderstand As Integer

    Public Property Brandfall As Boolean
        Get
            Return _Brandfall
        End Get
        Set(ByVal Value As Boolean)
            _Brandfall = Value
        End Set
    End Property

    ''' <summary>
    ''' Feuerwiderstand [min]
    ''' </summary>
    Public Property Feuerwiderstand() As Integer
        Get
            Return _Feuerwiderstand
        End Get
        Set(ByVal Value As Integer)
            _Feuerwiderstand = Value
        End Set
    End Property

    ''' <summary>
    ''' These are auto-properties with 201 entries on the same station grid as Delta_X. Assigning
    ''' through a setter swaps the whole array reference.
    ''' </summary>
    Public Property Sigma_M_oben_Bs As Double() = New Double(200) {}
    Public Property Sigma_M_unten_Bs As Double() = New Double(200) {}
    Public Property Sigma_N_Bs As Double() = New Double(200) {}
    Public Property Sigma_V_Bs As Double() = New Double(200) {}

    ''' <summary>
    ''' Fire-case utilization arrays, on the same 201-station grid as the stress arrays above.
    ''' </summary>
    Public Property Eta_Rand_oben_Bs As Double() = New Double(200) {}
    Public Property Eta_Rand_unten_Bs As Double() = New Double(200) {}
    Public Property Eta_Schub_Bs As Double() = New Double(200) {}

#End Region

#Region "kmod"
    ''' <summary>
    ''' Both factors default to 1.0 until they are set.
    ''' </summary>
    Dim _kmod_fi_vb_trag As Double = 1.0
    Dim _kmod_fi_vb_verschieb As Double = 1.0

    ''' <summary>
    ''' Verbundmittel, Modifikationsbeiwert kmod,fi für die Tragfähigkeit.
    ''' </summary>
    Public Property kmod_fi_VB_Traglast As Double
        Get
            Return _kmod_fi_vb_trag
        End Get
        Set(ByVal value As Double)
            _kmod_fi_vb_trag = value
        End Set
    End Property

    ''' <summary>
    ''' Verbundmittel, Modifikationsbeiwert kmod,fi für die Verschieblichkeit.
    ''' </summary>
    Public Property kmod_fi_VB_Verschieblichkeit As Double
        Get
            Return _kmod_fi_vb_verschieb
        End Get
        Set(ByVal value As Double)
            _kmod_fi_vb_verschieb = value
        End Set
    End Property

#End Region

#Region "Lastkombinationen"

    Public Property Lastfaelle As List(Of Lastfall)
        Get
            Return _LastFaelle
        End Get
        Set(ByVal Value As List(Of Lastfall))
            _LastFaelle = Value
        End Set
    End Property

    'Überlagerungsnorm
    Public Property UeberlagerungsNorm As Enums.Ueberlagerungsnorm
        Get
            Return _KombiNorm
        End Get
        Set(ByVal Value As Enums.Ueberlagerungsnorm)
            _KombiNorm = Value
        End Set
    End Property

    'Definition der Lastfallkombinationen
    ''' <summary>
    ''' Grenzzustand der Tragfähigkeit.
    ''' </summary>
    Public ReadOnly Property LFK_Tragfaehigkeit As LastkombinationenTragfaehigkeit
        Get
            ' The result of the ultimate-limit-state combination, and Nothing before Berechnung
            ' has run.
            Return _lf_gzt
        End Get
    End Property

    Public ReadOnly Property LFK_GGT_g() As LastkombinationGebrauchstauglichkeit
        Get
            Return _lf_ggt_g
        End Get
    End Property

    Public ReadOnly Property LFK_GGT_perm() As LastkombinationGebrauchstauglichkeit
        Get
            Return _lf_ggt_perm
        End Get
    End Property

    Public ReadOnly Property LFK_GGT_rare() As LastkombinationGebrauchstauglichkeit
        Get
            Return _lf_ggt_rare
        End Get
    End Property

#End Region

    'Holz Spannungen
    Private _sigM_oben_t0(200) As Double
    Private _sigM_unten_t0(200) As Double
    Private _sigN_t0(200) As Double
    Private _sigV_t0(200) As Double

    ''' <summary>
    ''' Utilization sign rules set by Berechnung: top bending is negated; compression normal force
    ''' is stored as a negative squared ratio; shear is stored as an absolute value.
    ''' </summary>
    Private _EtaM_oben_t0(200) As Double
    Private _EtaM_unten_t0(200) As Double
    Private _EtaN_t0(200) As Double
    Private _EtaV_t0(200) As Double

    ''' <summary>
    ''' Long-term (too) counterparts, filled by the same formulas from the too section forces.
    ''' </summary>
    Private _sigM_oben_too(200) As Double
    Private _sigM_unten_too(200) As Double
    Private _sigN_too(200) As Double
    Private _sigV_too(200) As Double

    Private _EtaM_oben_too(200) As Double
    Private _EtaM_unten_too(200) As Double
    Private _EtaN_too(200) As Double
    Private _EtaV_too(200) As Double

    ''' <summary>
    ''' Like the other stress getters, this returns the internal array, not a copy.
    ''' </summary>
    Public ReadOnly Property BiegeSpannungOben_t0 As Double()
        Get
            Return _sigM_oben_t0
        End Get
    End Property

    Public ReadOnly Property BiegeSpannungUnten_t0 As Double()
        Get
            Return _sigM_unten_t0
        End Get
    End Property

    Public ReadOnly Property NormalSpannung_t0 As Double()
        Get
            Return _sigN_t0
        End Get
    End Property

    Public ReadOnly Property SchubSpannung_t0 As Double()
        Get
            Return _sigV_t0
        End Get
    End Property


    Public ReadOnly Property BiegeSpannungOben_too As Double()
        Get
            Return _sigM_oben_too
        End Get
    End Property

    Public ReadOnly Property BiegeSpannungUnten_too As Double()
        Get
            Return _sigM_unten_too
        End Get
    End Property

    Public ReadOnly Property NormalSpannung_too As Double()
        Get
            Return _sigN_too
        End Get
    End Property

    Public ReadOnly Property SchubSpannung_too As Double()
        Get
            Return _sigV_too
        End Get
    End Property

    ''' <summary>
    ''' Combines bending and normal utilization per edge, takes the absolute value and keeps the
    ''' larger edge. Example: EtaM_oben = −0.4 and EtaN = −0.25 give 0.65, while EtaM_unten = 0.4
    ''' gives 0.15, so the station value is 0.65.
    ''' </summary>
    Public ReadOnly Property EtaRandspannung_t0 As Double()
        Get
            Dim etarand_t0_oben As Double() = New Double(200) {}
            Dim etarand_t0_unten As Double() = New Double(200) {}
            Dim etarand_t0 As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_t0_oben(I) = Math.Abs(_EtaM_oben_t0(I) + _EtaN_t0(I))
                etarand_t0_unten(I) = Math.Abs(_EtaM_unten_t0(I) + _EtaN_t0(I))
                etarand_t0(I) = Math.Max(etarand_t0_oben(I), etarand_t0_unten(I))
            Next

            Return etarand_t0
        End Get
    End Property

    ''' <summary>
    ''' Top edge only; each call builds a fresh array.
    ''' </summary>
    Public ReadOnly Property EtaRandspannung_t0_oben As Double()
        Get
            Dim etarand_t0_oben As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_t0_oben(I) = Math.Abs(_EtaM_oben_t0(I) + _EtaN_t0(I))
            Next
            Return etarand_t0_oben
        End Get
    End Property

    Public ReadOnly Property EtaRandspannung_t0_unten As Double()
        Get
            Dim etarand_t0_unten As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_t0_unten(I) = Math.Abs(_EtaM_unten_t0(I) + _EtaN_t0(I))
            Next
            Return etarand_t0_unten
        End Get
    End Property

    ''' <summary>
    ''' The same edge combination as EtaRandspannung_t0, using the too arrays.
    ''' </summary>
    Public ReadOnly Property EtaRandspannung_too As Double()
        Get
            Dim etarand_too_oben As Double() = New Double(200) {}
            Dim etarand_too_unten As Double() = New Double(200) {}
            Dim etarand_too As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_too_oben(I) = Math.Abs(_EtaM_oben_too(I) + _EtaN_too(I))
                etarand_too_unten(I) = Math.Abs(_EtaM_unten_too(I) + _EtaN_too(I))
                etarand_too(I) = Math.Max(etarand_too_oben(I), etarand_too_unten(I))
            Next
            Return etarand_too
        End Get
    End Property

    Public ReadOnly Property EtaRandspannung_too_oben As Double()
        Get
            Dim etarand_too_oben As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_too_oben(I) = Math.Abs(_EtaM_oben_too(I) + _EtaN_too(I))
            Next
            Return etarand_too_oben
        End Get
    End Property

    Public ReadOnly Property EtaRandspannung_too_unten As Double()
        Get
            Dim etarand_too_unten As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_too_unten(I) = Math.Abs(_EtaM_unten_too(I) + _EtaN_too(I))
            Next
            Return etarand_too_unten
        End Get
    End Property

    Public ReadOnly Property EtaSchubspannung_t0 As Double()
        Get
            Return _EtaV_t0
        End Get
    End Property

    Public ReadOnly Property EtaSchubspannung_too As Double()
        Get
            Return _EtaV_too
        End Get
    End Property


    ''' <summary>
    ''' Each EtaRandspannung_t0(I) access builds the full array afresh. The collected copy is sorted
    ''' ascending, so its last entry, index 200, is the maximum.
    ''' </summary>
    Public ReadOnly Property MaxEtaRand_t0 As Double
        Get
            Dim etarand_t0 As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_t0(I) = EtaRandspannung_t0(I)
            Next

            Array.Sort(etarand_t0)
            Return CDbl(etarand_t0(200))
        End Get
    End Property

    Public ReadOnly Property MaxEtaRand_too As Double
        Get
            Dim etarand_too As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etarand_too(I) = EtaRandspannung_too(I)
            Next

            Array.Sort(etarand_too)
            Return CDbl(etarand_too(200))
        End Get
    End Property

    Public ReadOnly Property MaxEtaSchub_t0 As Double
        Get
            ' Copying before Array.Sort, which reorders in place, keeps _EtaV_t0 itself in station
            ' order.
            Dim etascheu_t0 As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etascheu_t0(I) = _EtaV_t0(I)
            Next

            Array.Sort(etascheu_t0)
            Return CDbl(etascheu_t0(200))
        End Get
    End Property

    Public ReadOnly Property MaxEtaSchub_too As Double
        Get
            Dim etascheu_too As Double() = New Double(200) {}
            For I As Integer = 0 To 200
                etascheu_too(I) = _EtaV_too(I)
            Next

            Array.Sort(etascheu_too)
            Return CDbl(etascheu_too(200))
        End Get
    End Property

#Region "Schraubenumriss"

    'Schnittgroeszen Verbund am Holzgurt
    Private _EtaSU_t0(200) As Double
    Private _EtaSU_too(200) As Double

    'Feldweiser Maximalwert der Ausnutzung der Holzschubfuge
    Public ReadOnly Property MaxEtaSchraubenumrissHolz_t0 As Double
        Get
            ' Reduces the 201 timber shear-joint utilizations to one value through
            ' Feldoperationen.Feldmaximum.
            Return Feldoperationen.Feldmaximum(_EtaSU_t0)
        End Get
    End Property

    Public ReadOnly Property MaxEtaSchraubenumrissHolz_too As Double
        Get
            Return Feldoperationen.Feldmaximum(_EtaSU_too)
        End Get
    End Property

    'Schnittgroeszen Verbund am Betongurt
    Private _EtaSUB_t0(200) As Double
    Private _EtaSUB_too(200) As Double

    ''' <summary>
    ''' Concrete-side counterpart, computed from the _EtaSUB arrays.
    ''' </summary>
    Public ReadOnly Property MaxEtaSchraubenumrissBeton_t0 As Double
        Get
            Return Feldoperationen.Feldmaximum(_EtaSUB_t0)
        End Get
    End Property

    Public ReadOnly Property MaxEtaSchraubenumrissBeton_too As Double
        Get
            Return Feldoperationen.Feldmaximum(_EtaSUB_too)
        End Get
    End Property

#End Region

    'Deckenbreite [mm]
    Private _Deckenbreite As Double

    Public Property Deckenbreite_m As Double
        Get
            ' The width is stored in millimetres, so setting 4.5 stores 4500. SchwingbeiwertAlpha
            ' reads the millimetre field directly.
            Return _Deckenbreite / 1000
        End Get
        Set(ByVal value As Double)
            _Deckenbreite = (value * 1000)
        End Set
    End Property

#Region "Schwingungsnachweis"

    Public ReadOnly Property VerformungSchwingungWinstQperm() As Double
        Get

            Dim sammler As Double() = New Double(200) {}

            ' If the g combination is Nothing, as it is before Berechnung, or any access fails,
            ' every entry of this part is reset to zero, including stations read before the
            ' failure.
            Try

                For i As Integer = 0 To 200
                    sammler(i) = ParseDbl(LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung)
                Next
            Catch ex As Exception

                For i As Integer = 0 To 200
                    sammler(i) = 0.0
                Next

            End Try

            Dim sammlerperm As Double() = New Double(200) {}

            ' The same fallback applies to the quasi-permanent combination, independently of the g
            ' part.
            Try

                For i As Integer = 0 To 200
                    sammlerperm(i) = ParseDbl(LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(i).Verformung)
                Next
            Catch ex As Exception

                For i As Integer = 0 To 200
                    sammlerperm(i) = 0.0
                Next

            End Try

            Dim sammlerw(200) As Double

            ' The two deflections are added station by station. For example, 3.0 from g plus 1.5
            ' from perm at midspan gives 4.5.
            For i As Integer = 0 To 200
                sammlerw(i) = sammler(i) + sammlerperm(i)
            Next

            Return Feldoperationen.Feldmaximum(sammlerw)
        End Get
    End Property

    Public ReadOnly Property Eigenfrequenz_f0() As Double
        Get
            ' Example: a deflection of 4 gives 0.08·4 = 0.32, whose square root is 0.566, and
            ' 5/0.566 ≈ 8.84. A zero deflection gives positive infinity through Double division.
            Return 5 / Math.Sqrt(0.08 * VerformungSchwingungWinstQperm)
        End Get
    End Property

    ''' <summary>
    ''' Each read creates a new load and a full composite analysis, and several vibration properties
    ''' read it repeatedly. Example: L = 6000, w = 0.5 and spacing 1000 give 10·2.16e11/(48·0.5) =
    ''' 9.0e10, then /1e6 = 90,000, then /1.0 = 90,000.
    ''' </summary>
    Public ReadOnly Property EffSteifigkeitSpannrichtung() As Double
        Get

            'Einheitslast in Feldmitte erzeugen
            Dim dl1 As New Einzellast(1, 10, CInt(Me.Stuetzweite / 2), False, Enums.KLED.kurz, 0, 1.0F, 1.0F, 1.0F, "Einheitslast", Stuetzweite, BalkenAchsAbstand)

            'Verbundschnittgröße bilden, Grenzzustand der Gebrauchstauglichkeit
            Dim dl1vg As New Statik.Verbundtraegerschnittgroessen(Me, dl1, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
            ' Index 100 is midspan, and this deflection must be nonzero. The stiffness is
            ' back-calculated from the point load as 10·L³/(48·w), then divided by 10⁶ and by the
            ' axis spacing in metres to give a value per metre of width.
            Dim wx As Double = dl1vg.Durchbiegung(100)

            'in N/mm^2 --> in N/m^2
            Return (10 * Me.Stuetzweite ^ 3) / (48 * wx) / 1000000 / (BalkenAchsAbstand / 1000)
        End Get
    End Property

    Public ReadOnly Property EffSteifigkeitSenkrechtSpannrichtung() As Double 'N/mm^2
        Get
            ' Example: t = 100 gives 30,000,000·1,000,000/12 = 2.5e12, and /1e6 = 2,500,000.
            Return (30000000 * (BetonPlatte.Plattendicke ^ 3) / 12) / 1000000
        End Get
    End Property

    Public ReadOnly Property EinzellastSteifigkeit_w_F() As Double
        Get
            ' d is the span in metres divided by 1.1, times the fourth root of the ratio of the
            ' two stiffnesses. Example: L = 6 m and ratio 16 give 6/1.1·2 ≈ 10.91, which then
            ' divides L³/(48·EI).
            Dim d As Double = (Me.Stuetzweite / 1000) / 1.1 * (EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung) ^ (1 / 4)
            Return ((Me.Stuetzweite / 1000) ^ 3) / (48 * EffSteifigkeitSpannrichtung * d)
        End Get
    End Property

    Public ReadOnly Property Einheitsgeschwindigkeitsreaktion(ByVal Deckenbreite_m As Double, ByVal Deckenmasse As Double) As Double
        Get
            ' The parameter shadows the Deckenbreite_m property, so the width passed in is used,
            ' not the stored one.
            Dim b As Double = Deckenbreite_m
            ' Example: f0 = 10 gives (40/10)² − 1 = 15; b = 4.5 and L = 6 give 0.75⁴ ≈ 0.316; with
            ' a stiffness ratio of 16 the product is about 75.9, whose fourth root is about 2.95.
            ' With m = 300 the result is 4·(0.4 + 0.6·2.95)/(300·4.5·6 + 200) ≈ 8.69/8300 ≈
            ' 0.00105.
            Dim d As Double = ((((40 / Eigenfrequenz_f0) ^ 2 - 1) * (b / (Me.Stuetzweite / 1000)) ^ 4) * (EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung)) ^ (1 / 4)
            Dim m As Double = Deckenmasse

            Return (4 * (0.4 + 0.6 * d)) / ((m * b * Me.Stuetzweite / 1000) + 200)
        End Get
    End Property

    Public ReadOnly Property QuasistaendingeMasse() As Double
        Get

            Dim masseneinzellast As New ArrayList
            Dim sommer As Double = 0.0

            masseneinzellast.Clear()

            'Ständige Lastanteile sammeln
            For Each l As Lastfall In Lastfaelle
                ' Only load cases whose KLED is staendig contribute; each adds BetragInkN·psi2.
                If Not l.KLED = Enums.KLED.staendig Then Continue For
                masseneinzellast.Add(CDbl(l.BetragInkN) * CDbl(l.psi2))
            Next

            'Lastensummation der Einzellasten, jeweils eines Lastenanteiles
            For Each y As Object In masseneinzellast
                sommer += CDbl(y)
            Next

            ' Multiplying by 1000 and dividing by 9.81 turns the kN sum into mass. Example:
            ' 2.0·1.0 + 1.5·1.0 = 3.5 gives 3500/9.81 ≈ 356.8. With no permanent case the result
            ' is 0.
            Return sommer * 1000 / 9.81
        End Get
    End Property

    Public ReadOnly Property SchwingbeiwertAlpha As Double
        Get
            ' Both lengths are in millimetres, so the ratio has no unit. Example: 4500/6000 =
            ' 0.75, and with a stiffness ratio of 16, 0.75·2 = 1.5.
            Return (_Deckenbreite / Stuetzweite) * (EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung) ^ (1 / 4)
        End Get
    End Property

    Public ReadOnly Property GeschwindigkeitFersenauftritt As Double
        Get
            ' term = (π/2)/L²·√(EI/m). Evaluating it recomputes both the mass and the stiffness,
            ' the latter with a new unit-load analysis.
            Dim term As Double = ((Math.PI / 2) / ((Me.Stuetzweite / 1000) ^ 2)) * ((EffSteifigkeitSpannrichtung / QuasistaendingeMasse) ^ (1 / 2))
            ' The result divides by the mass once more, then by the stored width in metres and by
            ' the span in metres.
            Return ((950 * SchwingbeiwertAlpha) / term) / QuasistaendingeMasse / Me.Deckenbreite_m / (Me.Stuetzweite / 1000)
        End Get
    End Property

    Public ReadOnly Property Beschleunigung(ByVal Deckenbreite_m As Double, ByVal Daempfungsmasz As Double) As Double
        Get
            ' The parameter shadows the Deckenbreite_m property. Example: m = 356.8, b = 4.5, L =
            ' 6 and damping 0.01 give 56/356.8/4.5/6/0.912/0.01 ≈ 0.637.
            Return ((56 / QuasistaendingeMasse) / Deckenbreite_m) / (Me.Stuetzweite / 1000) / 0.912 / Daempfungsmasz
        End Get
    End Property

#End Region

#Region "Methoden/Berechnungen"

    ''' <summary>
    ''' The order of steps matters. The load-case forces must exist before the combinations are
    ''' built, and the combinations must exist before the stress loop reads their governing forces.
    ''' </summary>
    Public Sub Berechnung()

        'Berechnen der einzelnen Lastfälle, Lastfallschnittgröße berechnen...
        LastfallSchnittgroessen.Berechnung(Me)

        ' The load-case step sits outside this block, so its exceptions reach the caller. Any
        ' exception after it is discarded, and every station and field not yet written keeps its
        ' earlier value.
        Try

            'Berechnen der maßgebenden LastfallKombinationen
            _lf_gzt = New LastkombinationenTragfaehigkeit(Me)
            ' Each combination receives this beam and reads its state, including the load-case
            ' results from the first step. One combination is built per serviceability situation:
            ' g, quasi-permanent and rare.
            _lf_ggt_g = New LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.g_staendig)
            _lf_ggt_perm = New LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.perm_quasistaendig)
            _lf_ggt_rare = New LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.rare_selten)

            'Bestimmen der Überhöhungswerte. Kopie, kein Verweis!

            Dim stuetz As Single = CSng(Stuetzweite / 1000)
            ' This is the same sine camber as the Ueberhoehung setter, recomputed with the current
            ' span so that a span changed after setting the camber is taken into account.
            Dim ueber As Single = CSng(_Ueberhoehung / 1000)
            Dim lx As Double = 0
            Dim wx As Double = 0

            For i As Integer = 0 To 200 'Übergabe kann somit in ein "..z" Array gestoßen werden
                lx = (i * Delta_X) / 1000
                wx = ueber * Math.Sin(Math.PI / stuetz * lx)
                _wc(i) = (wx * 1000.0)
            Next

            'Berechnen der Querschnittsspannungen/Dehnungen/Ausnutzungsgrade


            For i As Integer = 0 To 200

                'Spannungen in den Einzelquerschnitten
                _sigM_oben_t0(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_o
                ' Top and bottom stresses use their own section moduli. For example, M = 6,000,000
                ' and W = 800,000 give 7.5.
                _sigM_unten_t0(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_u
                _sigN_t0(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Normalkraft_Holz / Holzbalken.Balkenflaeche
                ' Shear uses 1.5·V/A, reduced by kcr. For example, V = 30,000, A = 24,000 and kcr
                ' = 0.5 give 3.75. Shear uses the governing shear-force combination, while bending
                ' and normal stress use the governing moment combination.
                _sigV_t0(i) = 1.5 * LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Querkraft_Holz / Holzbalken.Balkenflaeche / Holzbalken.kcr

                'zu too
                _sigM_oben_too(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_o
                _sigM_unten_too(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_u
                _sigN_too(i) = LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Normalkraft_Holz / Holzbalken.Balkenflaeche
                _sigV_too(i) = 1.5 * LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Querkraft_Holz / Holzbalken.Balkenflaeche / Holzbalken.kcr

                'Holzquerschnitt, Ausnutzungsgrade
                _EtaM_oben_t0(i) = -(_sigM_oben_t0(i) / Holzbalken(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM))
                ' The top value is negated and the bottom value is not. Both divide by
                ' Holzbalken's default property, evaluated with the moment combination's Kmod and
                ' GammaM.
                _EtaM_unten_t0(i) = _sigM_unten_t0(i) / Holzbalken(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)

                ' Compression, a negative stress, is stored as the negative squared ratio: −3
                ' against 15 gives −0.04. Tension is the plain ratio: 3 against 10 gives 0.3.
                If _sigN_t0(i) < 0 Then
                    _EtaN_t0(i) = -((_sigN_t0(i) / Holzbalken.Sigma_c_0_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)) ^ 2)
                Else
                    _EtaN_t0(i) = _sigN_t0(i) / Holzbalken.Sigma_t_0_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
                End If

                'Ausnutzung Schub
                _EtaV_t0(i) = Math.Abs(_sigV_t0(i) / Holzbalken.Sigma_v_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))

                'zu too
                _EtaM_oben_too(i) = -(_sigM_oben_too(i) / Holzbalken(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM))
                _EtaM_unten_too(i) = _sigM_unten_too(i) / Holzbalken(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)

                If _sigN_too(i) < 0 Then
                    _EtaN_too(i) = -((_sigN_too(i) / Holzbalken.Sigma_c_0_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)) ^ 2)
                Else
                    _EtaN_too(i) = _sigN_too(i) / Holzbalken.Sigma_t_0_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
                End If

                'Ausnutzung Schub
                _EtaV_too(i) = Math.Abs(_sigV_too(i) / Holzbalken.Sigma_v_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))

                'Verbundquerschnitt, Ausnutzungsgrade.
                _EtaSU_t0(i) = Math.Abs(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Schubfluss) / Me.Schubfuge.SchraubenumrisslaengeHolz / (Me.Holzbalken.kcr * Me.Holzbalken.Sigma_v_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))
                ' Timber-side joint: |shear flow| / perimeter length / (kcr·fv,d). Example:
                ' 100/50/(0.5·4) = 1.0.
                _EtaSU_too(i) = Math.Abs(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Schubfluss) / Me.Schubfuge.SchraubenumrisslaengeHolz / (Me.Holzbalken.kcr * Me.Holzbalken.Sigma_v_d(LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))

                ' Concrete-side joint uses twice the shear flow. Example: 2·100/80/2.5 = 1.0.
                _EtaSUB_t0(i) = Math.Abs(2.0 * _lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Schubfluss) / Me.Schubfuge.SchraubenumrisslaengeBeton / Me.BetonPlatte.SchwerfestigkeitSchraubenumriss
                _EtaSUB_too(i) = Math.Abs(2.0 * _lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Schubfluss) / Me.Schubfuge.SchraubenumrisslaengeBeton / Me.BetonPlatte.SchwerfestigkeitSchraubenumriss

            Next

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Characteristic composite forces at t0; the too list is kept separately.
    ''' </summary>
    Public Property CharVerbundSchnittgroessenT0 As List(Of Statik.Verbundtraegerschnittgroessen)
        Get
            Return _vb_0
        End Get
        Set(ByVal Value As List(Of Statik.Verbundtraegerschnittgroessen))
            _vb_0 = Value
        End Set
    End Property

    Public Property CharVerbundSchnittgroessenToo As List(Of Statik.Verbundtraegerschnittgroessen)
        Get
            Return _vb_oo
        End Get
        Set(ByVal Value As List(Of Statik.Verbundtraegerschnittgroessen))
            _vb_oo = Value
        End Set
    End Property

#End Region

#Region "Konstruktor"
    Public Sub New(ByVal Holzbalken As Holzbalken, Platte As Betonplatte, ByVal Stuetzweite As Integer)

        ' Every new instance starts with the given span and a 1000 mm axis spacing.
        _Stuetzweite = Stuetzweite
        ' The first field takes the whole span and the other two start at 0.
        _StuetzweiteF1 = Stuetzweite    'Randfelder werden aktuell
        _StuetzweiteF2 = 0F             'vorerst außer acht gelassen.
        _StuetzweiteF3 = 0F

        ' Assigned through the property; the value is in millimetres.
        BalkenAchsAbstand = 1000             'AbstandsAchse beträgt 100 cm

        _Holzbalken = Holzbalken            'Holzbalkenübergabe
        _Betonplatte = Platte              'Plattenübergabe

        _Schalungsdicke = 0.0              'Schalung und Bodenbelag
        _Schalungswichte = 7.5              'in kN/m3, Holz, Mehrschichtplatten

        _Abgespriesst = True                'Bodenabstuetzungen während der Betonierarbeiten vorhanden.
        _InnenLager1.Lager_Existiert = False
        _InnenLager2.Lager_Existiert = False

        ' Schubfuge receives this object after the span, beam, plate, spacing and formwork are
        ' assigned, so it can read them. The values set further down are still at their defaults
        ' at that moment.
        _Schubfuge = New Schubfuge(Me)        'Verbundkonstruktionstragfaehigkeitsparameter vorfinden und bestimmen

        ' Reads Balkenbreite, so Holzbalken must not be Nothing.
        _Verbinderspalte = New VerbinderSpalte(_Holzbalken.Balkenbreite, True, 30, _Verbindertyp, True)

        ' Computed once from the constructor span.
        _DelX = Me.Stuetzweite / 200
        _KombiNorm = Enums.Ueberlagerungsnorm.DIN1055_100

        ' Assigns the backing field of the OptBereiche auto-property directly.
        _OptBereiche = 4
        ' The default fire resistance is 30 minutes.
        _Feuerwiderstand = 30

        _LastFaelle.Clear()

        'Letzte Initialisierung
        _Ueberhoehung = 0

    End Sub
#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' Berechnung reads SchraubenumrisslaengeHolz and SchraubenumrisslaengeBeton from this object,
    ''' so a replacement takes effect at the next calculation.
    ''' </summary>
    Public Property Schubfuge As Schubfuge
        Get
            Return _Schubfuge
        End Get
        Set(ByVal Value As Schubfuge)
            _Schubfuge = Value
        End Set
    End Property

    Public Property VerbinderKonfiguration As VerbinderSpalte
        Get
            Return _Verbinderspalte
        End Get
        Set(ByVal Value As VerbinderSpalte)
            ' The setter replaces the connector column created in the constructor.
            _Verbinderspalte = Value
        End Set
    End Property

#End Region

End Class
