' Models a screw connector of a beam object (HbvTraeger) and derives two values from that beam's
' data: a slip modulus for a given limit state and time point, and a characteristic load capacity.
' Both computed properties read the beam held in _hbv, so they need an instance built with the
' constructor that takes the beam. The slip modulus getter copies the beam's Schalungsdicke into
' _ts, and the capacity getter reuses _ts without refreshing it, so the modulus must be read first
' for the capacity to use the current thickness. Both derive an effective length lef from the
' screw length (100 or 165) minus the larger of a floor and the layer thickness; for the 135/45
' angle that thickness is first divided by 0.707.
Option Explicit On

Public Class SollavoVerbinder


    Public Const _minRandabstand As Integer = 30 ' Randabstand zum Holzbalkenenden
    Public Const _minAbstand_Senkrecht As Integer = 20 ' Randabstand quer zur Faserrichtung
    Public Const _minAbstand_Paar As Integer = 20 ' Randabstand quer zur Faserrichtung

    Private _Verbindertyp As Enums.Verbindertyp
    Private _HolzTyp As Enums.HolzTyp
    Private _SchraubenName As String
    Private _Winkel As Enums.Einschraubwinkel
    Private _zp As Enums.Zeitpunkt
    Private _zpFaktor As Double
    Private _NklFaktor As Double
    Private _gz As Enums.Grenzzustand
    Private _ts As Double
    Private _Kser05 As Double
    Private _KserMean As Double
    Private _zulTk As Double
    Private _hbv As HbvTraeger
    Private _kmod_fi As Double = 1

    ''' <summary>
    ''' Sets only the type and screw name and leaves _hbv as Nothing, so neither computed property
    ''' can be read on such an instance. A Verbindertyp other than the two cases leaves the name as
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal Verbindertyp As Enums.Verbindertyp)
        _Verbindertyp = Verbindertyp
        Select Case _Verbindertyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                _SchraubenName = "VB-48-7.5 x 100"
            Case Enums.Verbindertyp.SOLLAVO_VB_165
                _SchraubenName = "VB-48-7.5 x 165"
        End Select
    End Sub
    Public Sub New(ByRef HbvTraeger As HbvTraeger, ByVal Verbindertyp As Enums.Verbindertyp)
        _hbv = HbvTraeger
        _gz = Enums.Grenzzustand.Tragfaehigkeit
        _HolzTyp = Enums.HolzTyp.SW
        _Verbindertyp = Verbindertyp
        Select Case _Verbindertyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                _SchraubenName = "VB-48-7.5 x 100"
            Case Enums.Verbindertyp.SOLLAVO_VB_165
                _SchraubenName = "VB-48-7.5 x 165"
        End Select
    End Sub

    Public ReadOnly Property Schraubenbezeichnung As String
        Get
            Return _SchraubenName
        End Get
    End Property

    Public ReadOnly Property SchraubenTyp As Enums.Verbindertyp
        Get
            Return _Verbindertyp
        End Get
    End Property

    ''' <summary>
    ''' Returns the thickness last copied by the Verschiebungsmodul getter, which is 0 until that
    ''' getter has run.
    ''' </summary>
    Public ReadOnly Property Schalungsdicke() As Double
        Get
            Return _ts
        End Get
    End Property

    Public Property Einschraubwinkel() As Enums.Einschraubwinkel
        Get
            Return _Winkel
        End Get
        Set(ByVal Value As Enums.Einschraubwinkel)
            _Winkel = Value
        End Set
    End Property


    ''' <summary>
    ''' Default indexed property, so a caller can write verbinder(GrenzZustand, Zeitpunkt). The
    ''' result is the mean slip modulus times the time factor times the joint's equivalent screw
    ''' count. Outside serviceability it is also cut to two thirds and scaled by the beam's kmod_fi
    ''' factor. It overwrites _ts, _KserMean and _zpFaktor, which persist between calls.
    ''' </summary>
    Default Public ReadOnly Property Verschiebungsmodul(ByVal GrenzZustand As Enums.Grenzzustand, ByVal Zeitpunkt As Enums.Zeitpunkt) As Double
        Get
            Dim K_ser As Double
            Dim lef As Double = 0
            ' Multiplies the per-screw value, so a count of 0 gives a modulus of 0.
            Dim Equiv_Anzahl_Schraube As Double = _hbv.Schubfuge.Ansatz_Kser
            _Winkel = Einschraubwinkel
            ' Stored so that CharakteristischeTragfähigkeit later computes with the same
            ' thickness.
            _ts = _hbv.Schalungsdicke
            Select Case _Verbindertyp

                Case Enums.Verbindertyp.SOLLAVO_VB_100
                    Select Case Einschraubwinkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            ' The layer thickness counts as at least 5 here. Example: ts = 24
                            ' gives lef = 76 and _KserMean = 7600, while ts = 0 still gives lef =
                            ' 95.
                            lef = 100 - Math.Max(5, _ts)
                            _KserMean = 100 * lef
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            lef = 100 - Math.Max(5, _ts)
                            _KserMean = 100 * lef
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            ' Dividing by 0.707 makes the thickness about 1.414 times larger.
                            ' Example: ts = 24 counts as 33.9, so lef = 66.1 and _KserMean is 6610
                            ' for single screws or 15864 for paired ones.
                            lef = 100 - Math.Max(5, _ts / 0.707)
                            If _hbv.VerbinderKonfiguration.VerbinderPaarweise Then
                                _KserMean = 240 * lef
                            Else
                                _KserMean = 100 * lef
                            End If
                    End Select

                Case Enums.Verbindertyp.SOLLAVO_VB_165
                    Select Case Einschraubwinkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            ' The longer screw uses a floor of 30, so any thickness up to 30 gives
                            ' lef = 135 and _KserMean = 13500.
                            lef = 165 - Math.Max(30, _ts)
                            _KserMean = 100 * lef
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            lef = 165 - Math.Max(30, _ts)
                            _KserMean = 100 * lef
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            lef = 165 - Math.Max(30, _ts / 0.707)
                            If _hbv.VerbinderKonfiguration.VerbinderPaarweise Then
                                _KserMean = 240 * lef
                            Else
                                _KserMean = 100 * lef
                            End If
                    End Select
            End Select


            ' Only t0 and too are handled. Any other value keeps _zpFaktor from the previous call,
            ' which is 0 on the first call.
            Select Case Zeitpunkt
                Case Enums.Zeitpunkt.t0
                    _zpFaktor = 1.0
                Case Enums.Zeitpunkt.too
                    ' 0.625 equals 1/(1 + 0.6), the same form as the class 2 branch. A
                    ' Nutzungsklasse other than 1 or 2 leaves _zpFaktor unchanged from the
                    ' previous call.
                    Select Case _hbv.Holzbalken.Nutzungsklasse
                        Case 1
                            _zpFaktor = 0.625
                        Case 2
                            ' 1 / (1 + kdef) with kdef = 0.8 gives about 0.56, against 0.625 for Nutzungsklasse 1.
                            _zpFaktor = 1 / (1 + _hbv.Holzbalken.kdef_2)
                    End Select
            End Select

            ' Example with _KserMean = 13500, t0 and an equivalent count of 1: serviceability
            ' gives 13500, and the load-bearing and fire states give 9000 times
            ' kmod_fi_VB_Verschieblichkeit. A limit state not listed returns 0.
            Select Case GrenzZustand
                Case Enums.Grenzzustand.Gebrauchstauglichkeit
                    K_ser = _KserMean * _zpFaktor * Equiv_Anzahl_Schraube
                Case Enums.Grenzzustand.Tragfaehigkeit
                    K_ser = _KserMean * 2 / 3 * _zpFaktor * Equiv_Anzahl_Schraube * _hbv.kmod_fi_VB_Verschieblichkeit
                Case Enums.Grenzzustand.Brand
                    K_ser = _KserMean * 2 / 3 * _zpFaktor * Equiv_Anzahl_Schraube * _hbv.kmod_fi_VB_Verschieblichkeit
            End Select
            Return K_ser
        End Get
    End Property

    ''' <summary>
    ''' Computes lef times a strength value, scales it by the density ratio (Rho / reference)^0.8,
    ''' caps it at 13000 and then applies an angle-dependent factor. Reads _ts and _Winkel as last
    ''' stored and does not refresh _ts itself.
    ''' </summary>
    Public ReadOnly Property CharakteristischeTragfähigkeit() As Double
        Get
            Dim Ft_K As Double
            Dim lef As Double = 0
            Dim lef2 As Double = 0
            Dim lef3 As Double = 90
            Dim lef4 As Double = 350
            Dim lef5 As Double = 1
            Dim lef6 As Double = 420
            ' GL and SW use strength 90 with reference density 350, and every other Holzart uses
            ' 180 and 530.
            If _hbv.Holzbalken.Holzart = Enums.HolzTyp.GL Or _hbv.Holzbalken.Holzart = Enums.HolzTyp.SW Then
                lef3 = 90
                lef4 = 350
            Else
                lef3 = 180
                lef4 = 530
            End If
            ' The 1.25 raise reaches only the 135/45 case with single, unpaired screws on an
            ' Einfeldtraeger; every other branch ignores lef5.
            If _hbv.Schubfuge.TkErhoehung Then lef5 = 1.25 Else lef5 = 1
            ' Replaces the initial 420, so the beam's density drives the ratio.
            lef6 = _hbv.Holzbalken.Rho
            Select Case _Verbindertyp
                Case Enums.Verbindertyp.SOLLAVO_VB_100
                    Select Case _Winkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            lef = 100 - Math.Max(5, _ts)
                            ' Example: SW, Rho = 350 and ts = 24 give lef = 76 and lef2 = 90 * 76
                            ' * 1 = 6840, which is below the cap, so Ft_K = 6840.
                            lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                            Ft_K = 1.0 * Math.Min(13000, lef2)

                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            lef = 100 - Math.Max(5, _ts)
                            lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                            Ft_K = 1.0 * Math.Min(13000, lef2)

                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            ' Paired screws are multiplied by 1.414 and single ones by 0.71.
                            ' Example with Rho = 350 and ts = 24: lef = 66.1 and lef2 is about
                            ' 5945, so paired gives about 8406 and single about 4221, or 5276 with
                            ' the 1.25 raise.
                            If _hbv.VerbinderKonfiguration.VerbinderPaarweise Then
                                lef = 100 - Math.Max(5, _ts / 0.707)
                                lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                Ft_K = 1.414 * Math.Min(13000, lef2)
                            Else
                                If _hbv.Einfeldtraeger Then
                                    lef = 100 - Math.Max(5, _ts / 0.707)
                                    lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                    Ft_K = lef5 * 0.71 * Math.Min(13000, lef2)
                                Else
                                    lef = 100 - Math.Max(5, _ts / 0.707)
                                    lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                    Ft_K = 0.71 * Math.Min(13000, lef2)
                                End If
                            End If
                        ' An angle not listed leaves Ft_K at 0, as does any Verbindertyp other
                        ' than the two handled. The VB_165 block has no Case Else but gives the
                        ' same result.
                        Case Else

                    End Select

                Case Enums.Verbindertyp.SOLLAVO_VB_165
                    Select Case _Winkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            lef = 165 - Math.Max(30, _ts)
                            ' Example with Rho = 420: (420 / 350)^0.8 is about 1.157, so lef = 135
                            ' gives lef2 of about 14060, which Math.Min cuts to 13000.
                            lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                            Ft_K = 1.0 * Math.Min(13000, lef2)

                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            lef = 165 - Math.Max(30, _ts)
                            lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                            Ft_K = 1.0 * Math.Min(13000, lef2)

                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            If _hbv.VerbinderKonfiguration.VerbinderPaarweise Then
                                ' The floor of 30 applies only for ts below about 21.2, since ts /
                                ' 0.707 exceeds 30 from there on.
                                lef = 165 - Math.Max(30, _ts / 0.707)
                                lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                Ft_K = 1.414 * Math.Min(13000, lef2)
                            Else
                                If _hbv.Einfeldtraeger Then
                                    lef = 165 - Math.Max(30, _ts / 0.707)
                                    lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                    Ft_K = lef5 * 0.71 * Math.Min(13000, lef2)
                                Else
                                    lef = 165 - Math.Max(30, _ts / 0.707)
                                    lef2 = lef3 * lef * ((lef6 / lef4) ^ 0.8)
                                    Ft_K = 0.71 * Math.Min(13000, lef2)
                                End If
                            End If
                    End Select

            End Select

            ' Returned as a characteristic value; no kmod or partial factor is applied in this
            ' getter.
            Return Ft_K
        End Get
    End Property

End Class
