''' <summary>
''' Models the shear joint of the beam held in _hbv. It stores ten connector spacings, one per tenth
''' of the span, and turns them, with the row count and connector type, into 201-point lines sampled
''' every Stuetzweite/200 along the span. Schubdeckungslinie gives the design shear resistance per
''' unit length, and Verschiebungsmodullinie gives the slip modulus per unit length for each limit
''' state and time; both scale one connector value by Verbinderreihen divided by the local spacing.
''' Both walk the points in order and rewrite Verbindertyp.Einschraubwinkel before each point, so
''' the connector object is shared mutable state and keeps the angle of the last point handled.
''' Screw outline lengths and the fire edge distance are derived from beam width, row count and
''' pairing each time they are read.
''' </summary>
Public Class Schubfuge
    ''' <summary>
    ''' Besides serving as a spacing value, 80 is used as the start index of one block in
    ''' VB_Abstaende (cases 5 and Else), where it matches the block boundary at point 80.
    ''' </summary>
    Public Const _minAbstand = 80
    ''' <summary>
    ''' Holds 201 entries, indices 0 to 200, so point k lies at k * Stuetzweite / 200 and point 200
    ''' is the right end of the span; the array is rewritten on each read of Schubdeckungslinie.
    ''' </summary>
    Dim _Schubdeckungslinie(200) As Double
    ''' <summary>
    ''' The five slip-modulus arrays use the same 201-point grid and are all refilled together by
    ''' Aktualisiere_Verschiebungsmodulinie; none of them is computed on its own.
    ''' </summary>
    Dim _Verschiebungsmodullinie_gzt_t0(200) As Double
    Dim _Verschiebungsmodullinie_gzt_too(200) As Double
    Dim _Verschiebungsmodullinie_ggt_t0(200) As Double
    Dim _Verschiebungsmodullinie_ggt_too(200) As Double
    Dim _Verschiebungsmodullinie_brand(200) As Double
    ''' <summary>
    ''' Ten spacings, where entry i governs points 20*i to 20*i+19 of the lines and entry 9 also
    ''' governs point 200; a zero entry would divide by zero in both line calculations.
    ''' </summary>
    Dim _Verbinderanordnung(9) As Double
    ''' <summary>
    ''' Buffer that the VB_Abstaende getter overwrites on every read and returns by reference.
    ''' </summary>
    Dim _VB_Abstaende(200) As Double
    Dim _verbindertyp As SollavoVerbinder
    Dim _hbv As HbvTraeger
    Dim _Symmetrisch As Boolean
    Dim _AuflagerLinksAnders As Boolean = False
    Dim _AuflagerRechtsAnders As Boolean = False
    ''' <summary>
    ''' Exposed as LaengeSenkrechtschraubung and compared with point positions k * Stuetzweite /
    ''' 200, so it must be in the same length unit as Stuetzweite.
    ''' </summary>
    Dim _AuflagerLaenge As Double = 500
    Dim _VerbinderBrandschutzoptimiert As Boolean = False
    Dim _Tk_Erhoehung25 As Boolean = False
    Dim _Ansatz_Kser As Double = 1
    ''' <summary>
    ''' Overwritten with the result on each read of VerbinderRandabstandBrandschutz; 30 is only the
    ''' value held before the first read.
    ''' </summary>
    Dim _VB_Randabstand_BS As Double = 30
    ''' <summary>
    ''' Sets every spacing to 80 and picks the VB_100 connector, but does not fill the slip lines;
    ''' they stay zero until a recomputing setter runs or Verschiebungsmodullinie is read.
    ''' </summary>
    Public Sub New(ByVal HbvTraeger As HbvTraeger)
        _hbv = HbvTraeger
        For i = 0 To 9
            _Verbinderanordnung(i) = 80
        Next
        _verbindertyp = New SollavoVerbinder(_hbv, Enums.Verbindertyp.SOLLAVO_VB_100)
        _Symmetrisch = False
        _Ansatz_Kser = 1

    End Sub

    Public Property Verbindertyp As SollavoVerbinder
        Get
            Return _verbindertyp
        End Get
        Set(ByVal value As SollavoVerbinder)
            _verbindertyp = value
        End Set
    End Property

    ''' <summary>
    ''' Outline length on the timber side: the width taken by the rows plus twice a type-dependent
    ''' offset reduced by Schalungsdicke, plus 7.5. With fire optimisation on, single rows, VB_100,
    ''' n = 3 and Schalungsdicke 20, this is 2*20 + 2*(70.7-20) + 7.5 = 148.9; paired rows add n*a =
    ''' 60, giving 208.9. A connector type matching neither case returns 0.
    ''' </summary>
    Public ReadOnly Property SchraubenumrisslaengeHolz As Double
        Get
            Dim Schraubenumrisslänge As Double
            Dim n As Integer = _hbv.VerbinderKonfiguration.Verbinderreihen
            Dim a As Integer = 20
            Dim Verbinderabstand As Integer = 20


            ' In fire-optimised mode the row spacing is fixed at 20 and does not depend on beam
            ' width.
            If VerbinderBrandschutzOptimiert = True Then
                If _hbv.VerbinderKonfiguration.VerbinderPaarweise = False Then
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = (n - 1) * Verbinderabstand + 2 * (70.7 - _hbv.Schalungsdicke) + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = (n - 1) * Verbinderabstand + 2 * (116.655 - _hbv.Schalungsdicke) + 7.5
                    End Select
                Else

                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = n * a + (n - 1) * Verbinderabstand + 2 * (70.7 - _hbv.Schalungsdicke) + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = n * a + (n - 1) * Verbinderabstand + 2 * (116.655 - _hbv.Schalungsdicke) + 7.5
                    End Select


                End If
            Else
                'Neuberechnen des Verbinderabstandes innerhalb bereich 4m nach seite 32 verschraubungsprinzipien

                Dim ReduzierterVerbinderabstand As Double
                Dim kontrollwert As Double
                If _hbv.VerbinderKonfiguration.VerbinderPaarweise = False Then
                    ' Single rows spread evenly over the width into n+1 gaps, rounded down; for
                    ' Balkenbreite 120 and n = 3 that is floor(120/4) = 30, which passes the 30
                    ' check and gives 2*30 + 101.4 + 7.5 = 168.9 for VB_100 with Schalungsdicke
                    ' 20.
                    ReduzierterVerbinderabstand = Math.Floor(_hbv.Holzbalken.Balkenbreite / (_hbv.VerbinderKonfiguration.Verbinderreihen + 1))
                    kontrollwert = ReduzierterVerbinderabstand
                    ' If an even spread would leave edges under 30, the edges are fixed at 30 and
                    ' the rest is shared by the n-1 inner gaps; for width 100 and n = 4 this gives
                    ' floor(40/3) = 13, which the next check lifts to 20.
                    If (kontrollwert < 30) Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = Math.Floor((_hbv.Holzbalken.Balkenbreite - 2 * kontrollwert) / (_hbv.VerbinderKonfiguration.Verbinderreihen - 1))
                    End If
                    ' Spacing never goes below 20 here, even if the rows then no longer fit in the
                    ' beam width.
                    If ReduzierterVerbinderabstand < 20 Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = 20
                    End If
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = (n - 1) * ReduzierterVerbinderabstand + 2 * (70.7 - _hbv.Schalungsdicke) + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = (n - 1) * ReduzierterVerbinderabstand + 2 * (116.655 - _hbv.Schalungsdicke) + 7.5
                    End Select
                Else
                    'Laut Norm kann die Faser entlang der verbindungsmittelreihen versetzt werden
                    'zuerst den reduzierten Verbinderabstand gesuchen,mindestens 20mm für einlassung
                    ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen + 1)
                    kontrollwert = ReduzierterVerbinderabstand
                    If (kontrollwert < 30) Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - 2 * kontrollwert - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen - 1)
                    End If
                    If ReduzierterVerbinderabstand < 20 Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = 20
                    End If
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = (n * a) + (n - 1) * ReduzierterVerbinderabstand + 2 * (70.7 - _hbv.Schalungsdicke) + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = (n * a) + (n - 1) * ReduzierterVerbinderabstand + 2 * (116.655 - _hbv.Schalungsdicke) + 7.5
                    End Select
                End If
            End If
            Return Schraubenumrisslänge
        End Get
    End Property


    ''' <summary>
    ''' Concrete-side outline length, built like the timber one but with a fixed end allowance that
    ''' does not depend on Schalungsdicke and is the same for both connector types in every branch.
    ''' </summary>
    Public ReadOnly Property SchraubenumrisslaengeBeton As Double
        Get
            Dim Schraubenumrisslänge As Double
            Dim n As Integer = _hbv.VerbinderKonfiguration.Verbinderreihen
            Dim a As Integer = 20
            Dim Verbinderabstand As Integer = 20


            If VerbinderBrandschutzOptimiert = True Then
                If _hbv.VerbinderKonfiguration.VerbinderPaarweise = False Then
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            ' With n = 3 single rows in fire-optimised mode this gives 2*20 +
                            ' 71.13 = 111.13.
                            Schraubenumrisslänge = (n - 1) * Verbinderabstand + 71.13
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = (n - 1) * Verbinderabstand + 71.13
                    End Select
                Else

                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            ' The paired allowance 63.63 + 7.5 equals the single-row 71.13, so
                            ' pairing only adds the n*a row widths; for n = 3 the result is 60 +
                            ' 40 + 71.13 = 171.13.
                            Schraubenumrisslänge = n * a + (n - 1) * Verbinderabstand + 63.629999999999995 + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = n * a + (n - 1) * Verbinderabstand + 63.629999999999995 + 7.5
                    End Select


                End If
            Else
                'Neuberechnen des Verbinderabstandes innerhalb bereich 4m nach seite 32 verschraubungsprinzipien

                Dim ReduzierterVerbinderabstand As Double
                Dim kontrollwert As Double
                If _hbv.VerbinderKonfiguration.VerbinderPaarweise = False Then
                    ' Same spacing derivation as the timber side, so timber and concrete lengths
                    ' use the same row spacing for a given beam.
                    ReduzierterVerbinderabstand = Math.Floor(_hbv.Holzbalken.Balkenbreite / (_hbv.VerbinderKonfiguration.Verbinderreihen + 1))
                    kontrollwert = ReduzierterVerbinderabstand
                    If (kontrollwert < 30) Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = Math.Floor((_hbv.Holzbalken.Balkenbreite - 2 * kontrollwert) / (_hbv.VerbinderKonfiguration.Verbinderreihen - 1))
                    End If
                    If ReduzierterVerbinderabstand < 20 Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = 20
                    End If
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = (n - 1) * ReduzierterVerbinderabstand + 71.13
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = (n - 1) * ReduzierterVerbinderabstand + 71.13
                    End Select
                Else
                    'Laut Norm kann die Faser entlang der verbindungsmittelreihen versetzt werden
                    'zuerst den reduzierten Verbinderabstand gesuchen,mindestens 20mm für einlassung
                    ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen + 1)
                    kontrollwert = ReduzierterVerbinderabstand
                    If (kontrollwert < 30) Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - 2 * kontrollwert - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen - 1)
                    End If
                    If ReduzierterVerbinderabstand < 20 Then
                        kontrollwert = 30
                        ReduzierterVerbinderabstand = 20
                    End If
                    Select Case Verbindertyp.SchraubenTyp
                        Case Enums.Verbindertyp.SOLLAVO_VB_100
                            Schraubenumrisslänge = n * a + (n - 1) * ReduzierterVerbinderabstand + 63.629999999999995 + 7.5
                        Case Enums.Verbindertyp.SOLLAVO_VB_165
                            Schraubenumrisslänge = n * a + (n - 1) * ReduzierterVerbinderabstand + 63.629999999999995 + 7.5
                    End Select
                End If
            End If
            Return Schraubenumrisslänge
        End Get
    End Property
    ''' <summary>
    ''' Edge distance of the outer connector row to the beam side; the result is also stored in
    ''' _VB_Randabstand_BS.
    ''' </summary>
    Public ReadOnly Property VerbinderRandabstandBrandschutz As Double
        Get
            Dim n As Integer = _hbv.VerbinderKonfiguration.Verbinderreihen
            Dim a As Integer = 20
            Dim Verbinderabstand As Integer = 20


            If VerbinderBrandschutzOptimiert = True Then
                'Alle Verbinderreihen sind gleich verteilt   rechts vom Verbinder
                _VB_Randabstand_BS = (_hbv.Holzbalken.Balkenbreite - (n * a + (n - 1) * Verbinderabstand)) / 2
                Return _VB_Randabstand_BS
            Else
                'Neuberechnen des Verbinderabstandes innerhalb bereich 4m nach seite 32 verschraubungsprinzipien

                Dim ReduzierterVerbinderabstand As Double
                Dim kontrollwert As Double
                'Laut Norm kann die Faser entlang der verbindungsmittelreihen versetzt werden
                'zuerst den reduzierten Verbinderabstand gesuchen,mindestens 20mm für einlassung
                ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen + 1)
                kontrollwert = ReduzierterVerbinderabstand
                If (kontrollwert < 30) Then
                    kontrollwert = 30
                    ReduzierterVerbinderabstand = (_hbv.Holzbalken.Balkenbreite - 2 * kontrollwert - _hbv.VerbinderKonfiguration.Verbinderreihen * 20) / (_hbv.VerbinderKonfiguration.Verbinderreihen - 1)
                End If
                If ReduzierterVerbinderabstand < 20 Then
                    kontrollwert = 30
                    ReduzierterVerbinderabstand = 20
                End If
                ' The edge distance returned is the even-split gap when it reaches 30, otherwise
                ' 30, so this branch never returns less than 30; for width 200 and n = 3 it
                ' returns 35, and for width 120 it returns 30.
                _VB_Randabstand_BS = kontrollwert
                Return _VB_Randabstand_BS
            End If

        End Get
    End Property

    Public Property Symmetrisch As Boolean
        Get
            Return _Symmetrisch
        End Get
        Set(ByVal value As Boolean)
            _Symmetrisch = value
        End Set
    End Property
    ''' <summary>
    ''' Length of one of the ten spacing regions, equal to 20 grid intervals of Stuetzweite/200.
    ''' </summary>
    Public ReadOnly Property VB_Bereichlaenge As Double
        Get
            Return _hbv.Stuetzweite / 10
        End Get
    End Property
    Public Property AuflagerLinksAnders As Boolean
        Get
            Return _AuflagerLinksAnders
        End Get
        Set(ByVal value As Boolean)
            ' The support flags change which points get the support screw angle, so the slip lines
            ' are rebuilt at once.
            _AuflagerLinksAnders = value
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property
    Public Property AuflagerRechtsAnders As Boolean
        Get
            Return _AuflagerRechtsAnders
        End Get
        Set(ByVal value As Boolean)
            _AuflagerRechtsAnders = value
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property
    Public Property LaengeSenkrechtschraubung As Double
        Get
            Return _AuflagerLaenge
        End Get
        Set(ByVal value As Double)
            ' No recomputation happens here; the slip lines take the new length on the next
            ' Verschiebungsmodullinie read, because that getter rebuilds them.
            _AuflagerLaenge = value
        End Set
    End Property
    ''' <summary>
    ''' The array is returned and stored by reference, so changing its elements in place skips the
    ''' rebuild the setter does; any array assigned must have at least ten elements.
    ''' </summary>
    Public Property VB_Anordnung As Double()
        Get
            Return _Verbinderanordnung
        End Get
        Set(ByVal value As Double())
            _Verbinderanordnung = value
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property
    Public ReadOnly Property VB_Abstaende As Double()
        Get
            ' OptBereiche sets how many distinct spacings appear along the span by choosing which
            ' entries of VB_Anordnung fill which point ranges.
            Select Case _hbv.OptBereiche
                ' With two regions, entry 0 alone fills all 201 points.
                Case 2
                    For index = 0 To 200
                        _VB_Abstaende(index) = VB_Anordnung(0)
                    Next
                ' Four regions: points 0-39, 40-99, 100-159 and 160-200 take entries 0, 3, 6 and
                ' 9, so the end blocks are shorter than the middle ones.
                Case 4
                    For index = 0 To 39
                        _VB_Abstaende(index) = VB_Anordnung(0)
                    Next
                    For index = 40 To 99
                        _VB_Abstaende(index) = VB_Anordnung(3)
                    Next

                    For index = 100 To 159
                        _VB_Abstaende(index) = VB_Anordnung(6)
                    Next
                    For index = 160 To 200
                        _VB_Abstaende(index) = VB_Anordnung(9)
                    Next
                ' Five regions of 40 points each (the last one 41), taking entries 0, 2, 4, 6 and
                ' 9.
                Case 5
                    For index = 0 To 39
                        _VB_Abstaende(index) = VB_Anordnung(0)
                    Next
                    For index = 40 To 79
                        _VB_Abstaende(index) = VB_Anordnung(2)
                    Next
                    For index = _minAbstand To 119
                        _VB_Abstaende(index) = VB_Anordnung(4)
                    Next
                    For index = 120 To 159
                        _VB_Abstaende(index) = VB_Anordnung(6)
                    Next
                    For index = 160 To 200
                        _VB_Abstaende(index) = VB_Anordnung(9)
                    Next
                ' Any other value uses all ten entries in blocks of 20 points, the last block also
                ' covering point 200.
                Case Else
                    For index = 0 To 19
                        _VB_Abstaende(index) = VB_Anordnung(0)
                    Next
                    For index = 20 To 39
                        _VB_Abstaende(index) = VB_Anordnung(1)
                    Next
                    For index = 40 To 59
                        _VB_Abstaende(index) = VB_Anordnung(2)
                    Next
                    For index = 60 To 79
                        _VB_Abstaende(index) = VB_Anordnung(3)
                    Next
                    For index = _minAbstand To 99
                        _VB_Abstaende(index) = VB_Anordnung(4)
                    Next
                    For index = 100 To 119
                        _VB_Abstaende(index) = VB_Anordnung(5)
                    Next
                    For index = 120 To 139
                        _VB_Abstaende(index) = VB_Anordnung(6)
                    Next
                    For index = 140 To 159
                        _VB_Abstaende(index) = VB_Anordnung(7)
                    Next
                    For index = 160 To 179
                        _VB_Abstaende(index) = VB_Anordnung(8)
                    Next
                    For index = 180 To 200
                        _VB_Abstaende(index) = VB_Anordnung(9)
                    Next
            End Select
            Return _VB_Abstaende
        End Get
    End Property
    ''' <summary>
    ''' Copies the spacings before sorting so the stored order is kept, then returns four times the
    ''' smallest; with a smallest spacing of 80 the result is 320.
    ''' </summary>
    Public ReadOnly Property MaxVBAbstand As Double
        Get
            Dim temp(9) As Double
            For index = 0 To 9
                temp(index) = _Verbinderanordnung(index)
            Next
            Array.Sort(temp)
            Return temp(0) * 4
        End Get
    End Property
    Public Property VerbinderBrandschutzOptimiert As Boolean
        Get
            Return _VerbinderBrandschutzoptimiert
        End Get
        Set(ByVal value As Boolean)
            ' The flag is also pushed to the beam's connector configuration so both stay in step;
            ' the getter reads only the local copy.
            _VerbinderBrandschutzoptimiert = value
            _hbv.VerbinderKonfiguration.BrandschutzOptimiert = value
        End Set
    End Property
    Public Property TkErhoehung As Boolean
        Get
            Return _Tk_Erhoehung25
        End Get
        Set(ByVal value As Boolean)
            _Tk_Erhoehung25 = value
        End Set
    End Property
    Public Property Ansatz_Kser As Double
        Get
            Return _Ansatz_Kser
        End Get
        Set(ByVal value As Double)
            _Ansatz_Kser = value
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property: one connector's characteristic capacity times kmod times
    ''' Verbinderreihen, divided by the local spacing and the partial factor. For capacity 10, kmod
    ''' 0.8, two rows, spacing 80 and factor 1.3: 10*0.8*2/80/1.3 ≈ 0.154. The same array is
    ''' returned for both fire and normal cases, so a later call overwrites an earlier result.
    ''' </summary>
    Default Public ReadOnly Property Schubdeckungslinie(ByVal Brandfall As Boolean) As Double()
        Get
            ' kmod 0.8 and factor 1.3 are fallbacks, kept when no LFK_Tragfaehigkeit exists for
            ' the norms that read kmod from it.
            Dim intervallänge As Double = _hbv.Stuetzweite / 200
            Dim Teilsicherheit As Single = 1.3
            Dim kmod As Double = 0.8
            Select Case _hbv.Bemessungsnorm
                Case Enums.Bemessungsnormen.NTC_2008
                    ' Under NTC_2008 the factor stays 1.5 in fire, unlike EC5 and the default
                    ' branch, which drop it to 1.
                    Teilsicherheit = 1.5
                    If Brandfall = True Then
                        kmod = _hbv.kmod_fi_VB_Traglast
                    ElseIf Not IsNothing(_hbv.LFK_Tragfaehigkeit) Then
                        kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                    End If

                Case Enums.Bemessungsnormen.EC5
                    Teilsicherheit = 1.3
                    If Brandfall = True Then
                        kmod = _hbv.kmod_fi_VB_Traglast
                        Teilsicherheit = 1
                    ElseIf Not IsNothing(_hbv.LFK_Tragfaehigkeit) Then
                        kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                    End If

                Case Enums.Bemessungsnormen.SIA_265
                    Teilsicherheit = 1.7
                    If Brandfall = True Then
                        kmod = _hbv.kmod_fi_VB_Traglast
                    Else
                        ' Under SIA_265 the normal case ignores the load combinations and uses
                        ' kmod 1.
                        kmod = 1
                    End If

                Case Else
                    Teilsicherheit = 1.3
                    If Brandfall = True Then
                        kmod = _hbv.kmod_fi_VB_Traglast
                        Teilsicherheit = 1
                    ElseIf Not IsNothing(_hbv.LFK_Tragfaehigkeit) Then
                        kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                    End If
            End Select

            'Calcualte values:
            For i = 0 To 9
                For j = 0 To 19
                    ' The angle is reset for every point and then possibly changed for support
                    ' zones before the capacity of that point is read; if both zones apply, the
                    ' right-hand check runs last and wins.
                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45
                    ' With Stuetzweite 6000 the interval is 30, so a support length of 500 marks
                    ' points 0 to 16 (16*30 = 480, 17*30 = 510) as the left zone.
                    If AuflagerLinksAnders And intervallänge * ((i * 20) + j) <= _AuflagerLaenge Then
                        'Verbinder liegt links und hat entweder einen 45er schrägverbinder oder einen senkrechten um Lagerdruck zu übertragen

                        Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links

                    End If
                    ' With the same numbers the right zone starts where k*30 >= 5500, that is from
                    ' point 184.
                    If AuflagerRechtsAnders And ((i * 20) + j) * intervallänge >= (_hbv.Stuetzweite - _AuflagerLaenge) Then
                        'Verbinder liegt rechts und hat entweder einen 45er schrägverbinder ode einen senkrechten um Lagerdruck zu übertragen

                        Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts

                    End If
                    ' Without load combinations the whole line is zero rather than using the
                    ' fallback kmod.
                    If IsNothing(_hbv.LFK_Tragfaehigkeit) Then
                        _Schubdeckungslinie((i * 20) + j) = 0
                    Else
                        _Schubdeckungslinie((i * 20) + j) = (Verbindertyp.CharakteristischeTragfähigkeit * kmod * _hbv.VerbinderKonfiguration.Verbinderreihen / VB_Anordnung(i)) / Teilsicherheit
                    End If


                Next


            Next
            If IsNothing(_hbv.LFK_Tragfaehigkeit) Then
                _Schubdeckungslinie(200) = 0
            Else
                ' Point 200 is calculated outside the loop with spacing entry 9 and whatever angle
                ' point 199 left on Verbindertyp.
                _Schubdeckungslinie(200) = (Verbindertyp.CharakteristischeTragfähigkeit * kmod * _hbv.VerbinderKonfiguration.Verbinderreihen / VB_Anordnung(9)) / Teilsicherheit
            End If


            Return _Schubdeckungslinie
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all five slip lines on every read, then returns the one for the requested state and
    ''' time; the fire state ignores Zeitpunkt, and any unmatched combination falls back to the
    ''' ultimate long-term line.
    ''' </summary>
    Public ReadOnly Property Verschiebungsmodullinie(ByVal Grenzzustand As Enums.Grenzzustand, ByVal Zeitpunkt As Enums.Zeitpunkt) As Double()
        Get
            Aktualisiere_Verschiebungsmodulinie()

            Select Case Grenzzustand
                Case Enums.Grenzzustand.Tragfaehigkeit
                    Select Case Zeitpunkt
                        Case BradaVan.Hbv.Enums.Zeitpunkt.t0
                            Return Me._Verschiebungsmodullinie_gzt_t0
                        Case BradaVan.Hbv.Enums.Zeitpunkt.too
                            Return Me._Verschiebungsmodullinie_gzt_too
                    End Select
                Case BradaVan.Hbv.Enums.Grenzzustand.Gebrauchstauglichkeit
                    Select Case Zeitpunkt
                        Case BradaVan.Hbv.Enums.Zeitpunkt.t0
                            Return Me._Verschiebungsmodullinie_ggt_t0
                        Case BradaVan.Hbv.Enums.Zeitpunkt.too
                            Return Me._Verschiebungsmodullinie_ggt_too
                    End Select
                Case Enums.Grenzzustand.Brand
                    Select Case Zeitpunkt
                        Case BradaVan.Hbv.Enums.Zeitpunkt.t0
                            Return Me._Verschiebungsmodullinie_brand
                        Case BradaVan.Hbv.Enums.Zeitpunkt.too
                            Return Me._Verschiebungsmodullinie_brand
                    End Select
            End Select
            Return Me._Verschiebungsmodullinie_gzt_too
        End Get
    End Property
    ''' <summary>
    ''' Each point gets Verbinderreihen times the connector slip modulus for that state and time,
    ''' divided by the spacing of its region; two rows with modulus 5000 at spacing 80 give 125. The
    ''' angle is set per point before the connector values are read.
    ''' </summary>
    Private Sub Aktualisiere_Verschiebungsmodulinie()
        Dim intervallänge As Double = _hbv.Stuetzweite / 200
        Dim kser(200) As Double
        For i = 0 To 9
            For j = 0 To 19
                Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45
                If AuflagerLinksAnders And intervallänge * ((i * 20) + j) <= _AuflagerLaenge Then
                    'Verbinder liegt links und hat entweder einen 45er schrägverbinder oder einen senkrechten um Lagerdruck zu übertragen

                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links

                End If
                If AuflagerRechtsAnders And ((i * 20) + j) * intervallänge >= (_hbv.Stuetzweite - _AuflagerLaenge) Then
                    'Verbinder liegt rechts und hat entweder einen 45er schrägverbinder ode einen senkrechten um Lagerdruck zu übertragen

                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts

                End If
                'Put in Array
                _Verschiebungsmodullinie_gzt_t0((i * 20) + j) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(i)
                _Verschiebungsmodullinie_gzt_too((i * 20) + j) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(i)
                _Verschiebungsmodullinie_ggt_t0((i * 20) + j) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(i)
                _Verschiebungsmodullinie_ggt_too((i * 20) + j) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(i)
                _Verschiebungsmodullinie_brand((i * 20) + j) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Brand, Enums.Zeitpunkt.t0) / _Verbinderanordnung(i)

            Next
        Next
        ' Point 200 gets its own angle decision after the loop, so Verbindertyp keeps the angle of
        ' the right end once this method returns.
        Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45
        'Auflagerdetail:
        If AuflagerLinksAnders And intervallänge * (200) <= _AuflagerLaenge Then
            'Verbinder liegt links und hat entweder einen 45er schrägverbinder oder einen senkrechten um Lagerdruck zu übertragen

            Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links

        End If
        ' Here 200 * interval equals Stuetzweite, so this holds whenever AuflagerRechtsAnders is
        ' set and the support length is not negative; the left check above only holds when the
        ' support length reaches the full span.
        If AuflagerRechtsAnders And ((200) * intervallänge) >= (_hbv.Stuetzweite - _AuflagerLaenge) Then
            'Verbinder liegt rechts und hat entweder einen 45er schrägverbinder ode einen senkrechten um Lagerdruck zu übertragen

            Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts

        End If
        ' The end point uses spacing entry 9, the same entry as points 180 to 199.
        _Verschiebungsmodullinie_gzt_t0(200) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(9)
        _Verschiebungsmodullinie_gzt_too(200) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(9)
        _Verschiebungsmodullinie_ggt_t0(200) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(9)
        _Verschiebungsmodullinie_ggt_too(200) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(9)
        _Verschiebungsmodullinie_brand(200) = _hbv.VerbinderKonfiguration.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Brand, Enums.Zeitpunkt.t0) / _Verbinderanordnung(9)

    End Sub

End Class
