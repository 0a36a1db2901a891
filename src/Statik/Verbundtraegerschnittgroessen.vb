' Computes section forces, shear flow and deflection of a timber-concrete composite girder sampled
' at Rp + 1 points, with up to two interior supports handled by the force method. The constructor
' first builds the 0-state from the load case's simply supported results. For each existing
' interior support it then builds a virtual state by running a nested instance under a virtual
' single load, with both support flags switched off. Deflections of these states at the support
' grid points form a small system, and its solution scales the virtual states before everything is
' summed into the final forces and reactions. The shared x, v and m_ex arrays are overwritten step
' by step, so the call order in the constructor matters.
Imports BradaVan
Imports BradaVan.Hbv.Enums
Imports BradaVan.Hbv.Mathematik

Namespace Statik
Public Class Verbundtraegerschnittgroessen

#Region "Gegebene"

    ''' <summary>
    ''' Number of segments along the span; every per-point array holds Rp + 1 = 201 values, with
    ''' index 0 and index Rp at the beam ends.
    ''' </summary>
    Const Rp As Integer = 200
    ''' <summary>
    ''' Reference modulus: the Gamma factors are moduli divided by Ev, so Ev * Gamma gives the
    ''' modulus back.
    ''' </summary>
    Const Ev As Double = 1000

#End Region

#Region "Private Definitionen"
    ''' <summary>
    ''' Inputs kept by the full constructor; _hbv is shared with nested instances, which switch its
    ''' support flags temporarily.
    ''' </summary>
    Dim _hbv As HbvTraeger
    Dim _lf As Lastfall
    Dim _zp As Zeitpunkt
    Dim _gz As Grenzzustand
    Dim _nkl As Integer
    Dim _Abschnittslaenge As Double

    ''' <summary>
    ''' Per-point 0-state arrays: positions, external shear and moment, chord normal force ng, the
    ''' timber and concrete shares, shear flow t and deflection f. The virtual-state routines later
    ''' overwrite x, v and m_ex.
    ''' </summary>
    Dim m_ex(Rp) As Double, v(Rp) As Double, x(Rp) As Double, ng(Rp) As Double
    Dim m_holz(Rp) As Double, m_beton(Rp) As Double
    Dim v_holz(Rp) As Double, v_beton(Rp) As Double
    Dim t(Rp) As Double, f(Rp) As Double


    ''' <summary>
    ''' States sampled at the same points: the 0-state, a unit virtual state per interior support,
    ''' their scaled copies, and the superposed total.
    ''' </summary>
    Dim _0_Zustand(Rp) As Zustandsvektor
    Dim _Virt1_Zustand(Rp) As Zustandsvektor
    Dim _1_Zustand(Rp) As Zustandsvektor
    Dim _Virt2_Zustand(Rp) As Zustandsvektor
    Dim _2_Zustand(Rp) As Zustandsvektor
    Dim _Schnittgrossen(Rp) As Zustandsvektor

    ''' <summary>
    ''' Support reactions per state, combined the same way as the state arrays.
    ''' </summary>
    Dim _Auflagerkraefte As Auflagerkraefte
    Dim _Auflager_0_Zustand As Auflagerkraefte
    Dim _Auflager_Virt1_Zustand As Auflagerkraefte
    Dim _Auflager_1_Zustand As Auflagerkraefte
    Dim _Auflager_Virt2_Zustand As Auflagerkraefte
    Dim _Auflager_2_Zustand As Auflagerkraefte

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Constructor initilisiert das Objekt und setzt die Durchbiegung auf 0
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' Runs no calculation: the result arrays read as zero, and _hbv, the load case and the
        ' state arrays stay unset.
        Dim tmp As Integer
        For tmp = 0 To Rp
            ng(tmp) = 0
            m_holz(tmp) = 0
            m_beton(tmp) = 0
            t(tmp) = 0
            f(tmp) = 0
        Next
    End Sub

    ''' <summary>
    ''' Both virtual states must exist before the system is built, because its coefficients are
    ''' their deflections at the support points.
    ''' </summary>
    Sub New(ByVal HbvTraeger As HbvTraeger, ByVal Lastfall As Lastfall, ByVal Zeitpunkt As Zeitpunkt, ByVal Grenzzustand As Grenzzustand)

        'Einspännung General und Bereich
        Dim x(1) As Double 'Unbekannte

        ' a(i, j) holds the deflection at support i caused by virtual state j, and b(i) the
        ' negated 0-state deflection there; inside this constructor the local x declared above
        ' hides the field x.
        Dim a(1, 1) As Double
        Dim b(1) As Double

        'Aufbau des Kraftgrößenverfahrens
        'Übertragen in Lokale Variablen

        _hbv = HbvTraeger
        _lf = Lastfall
        _zp = Zeitpunkt
        _gz = Grenzzustand

        'Berechnung für Nullzustand und virtuelle Momente
        Berechne_0_Zustand()
        Berechne_Virt1_Zustand()
        Berechne_Virt2_Zustand()


        'Erstellung und Lösen des GLS
        b(0) = -_0_Zustand(_hbv.InnenLager1(_hbv.Stuetzweite, Rp)).Verformung
        ' Rows are filled even for a missing support; its virtual state is all zeros, and the
        ' branches below divide only by the diagonal of a support that exists.
        a(0, 0) = _Virt1_Zustand(_hbv.InnenLager1(_hbv.Stuetzweite, Rp)).Verformung
        a(0, 1) = _Virt2_Zustand(_hbv.InnenLager1(_hbv.Stuetzweite, Rp)).Verformung

        b(1) = -_0_Zustand(_hbv.InnenLager2(_hbv.Stuetzweite, Rp)).Verformung
        a(1, 0) = _Virt1_Zustand(_hbv.InnenLager2(_hbv.Stuetzweite, Rp)).Verformung
        a(1, 1) = _Virt2_Zustand(_hbv.InnenLager2(_hbv.Stuetzweite, Rp)).Verformung

        ' With one support: if the 0-state deflects 12 there and the unit state deflects 0.5, then
        ' x(0) = -12 / 0.5 = -24, and 12 + (-24)(0.5) = 0 removes the deflection.
        If _hbv.InnenLager1.Lager_Existiert = True And _hbv.InnenLager2.Lager_Existiert = False Then
            x(0) = b(0) / a(0, 0)
            x(1) = 0
        End If
        If _hbv.InnenLager2.Lager_Existiert = True And _hbv.InnenLager1.Lager_Existiert = False Then
            x(1) = b(1) / a(1, 1)
            x(0) = 0
        End If

        ' With both supports the coupled 2x2 system is solved by Gaussian elimination. If neither
        ' support exists, no branch runs, x stays {0, 0} and the totals equal the 0-state.
        If _hbv.InnenLager1.Lager_Existiert = True And _hbv.InnenLager2.Lager_Existiert = True Then
            x = GaussAlgorithmen.OrdinaryGauss(a, b)
        End If

        'Zusammenstellen des Gesamtzustandes
        For i As Integer = 0 To Rp
            ' Zustandsvektor takes scaling by a Double and addition; at each point the total is
            ' the 0-state plus each redundant times its unit state.
            _1_Zustand(i) = x(0) * _Virt1_Zustand(i)
            _2_Zustand(i) = x(1) * _Virt2_Zustand(i)
            _Schnittgrossen(i) = _0_Zustand(i) + _1_Zustand(i) + _2_Zustand(i)
        Next

        'Zusammenstellen der Auflagerkräfte
        _Auflager_1_Zustand = x(0) * _Auflager_Virt1_Zustand
        _Auflager_2_Zustand = x(1) * _Auflager_Virt2_Zustand
        _Auflagerkraefte = _Auflager_0_Zustand + _Auflager_1_Zustand + _Auflager_2_Zustand

    End Sub
#End Region


    ''' <summary>
    ''' Builds the 0-state on the simply supported girder. It solves ng from a tridiagonal
    ''' finite-difference system, derives the shear flow, splits the remaining moment between
    ''' concrete and timber, and then integrates timber curvature into the deflection.
    ''' </summary>
    Private Sub Berechne_0_Zustand()
        'Variablendeklaration
        Dim E_Holz, E_Beton As Double
        Dim Gamma As Double
        Dim Xi(Rp) As Double
        Dim D(Rp) As Double
        Dim a1(Rp) As Double
        Dim Koeff(Rp) As Double
        Dim eff_Sy As Double
        Dim eff_A As Double
        Dim eff_Iy As Double
        Dim eff_Iy_Verbund As Double
        Dim Gamma_H As Double


        '__________________________________________________________________________________________________________
        'Initialisierendes
        'Globale Variablen initalisieren , Kopievorgang
        'Berechne die Abschnittstiefe

        'Wandern des Arrays



        'Koppieren der Schnittlasten auf lokale Variablen. 
        'Berechne die Abschnittstiefe
        _Abschnittslaenge = _hbv.Stuetzweite / Rp

        'Wandern des Arrays
        For tmp As Integer = 0 To Rp

            ' The load case must supply at least Rp + 1 sampled positions, shears and moments; the
            ' segment length above is span / Rp, for example 5.0 / 200 = 0.025.
            x(tmp) = _lf.EinfeldtraegerSchnittgroessen.x(tmp)
            v(tmp) = _lf.EinfeldtraegerSchnittgroessen.V(tmp)
            m_ex(tmp) = _lf.EinfeldtraegerSchnittgroessen.M(tmp)


        Next

        'Schwindverkrümmung
        Dim SchwindKruemmung As Double = 0

        'Grundlegende Berechnungen

        'Übertragen der Materialkennwerte in lokale Variablen
        Select Case _zp
            ' Only t0 and too set the moduli; at too the shrinkage curvature is Schwindmass /
            ' 1.35, and at t0 it is zero.
            Case Zeitpunkt.t0
                E_Holz = _hbv.Holzbalken.E_Mean_t0
                E_Beton = _hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)
                SchwindKruemmung = 0
            Case Zeitpunkt.too
                E_Holz = _hbv.Holzbalken.E_Mean_too
                E_Beton = _hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)
                SchwindKruemmung = _hbv.BetonPlatte.Schwindmass / 1.35
        End Select

        'ES EIN SCHLEICHWEG
        Dim DGK() As Double = _hbv.Schubfuge.Verschiebungsmodullinie(_gz, _zp)

        'Berechne Gamma 
        Gamma_H = E_Beton / Ev
        ' Gamma_H is the concrete modulus over Ev and Gamma the timber modulus over Ev; for
        ' example 30000 / 1000 = 30.
        Gamma = E_Holz / Ev

        'Berechnung von D(i) und a1(i)
        For tmp As Integer = 0 To Rp
            ' Effective concrete area and inertia vary by point; any time other than t0 uses the
            ' too values.
            Select Case _zp
                Case Zeitpunkt.t0
                    eff_A = _hbv.BetonPlatte.effA_t0(tmp)
                    eff_Iy = _hbv.BetonPlatte.effIy_t0(tmp)

                Case Else
                    eff_A = _hbv.BetonPlatte.effA_too(tmp)
                    eff_Iy = _hbv.BetonPlatte.effIy_too(tmp)
            End Select

            ' The lever arm times the product over the sum of the two weighted areas, which is the
            ' combined chord stiffness times the lever arm.
            eff_Sy = _hbv.Schwerpunktabstand * (Gamma_H * eff_A * _
                            Gamma * _hbv.Holzbalken.Balkenflaeche _
                            / (Gamma_H * eff_A + (Gamma * _hbv.Holzbalken.Balkenflaeche)))

            ' The parts' own weighted inertias plus the lever-arm term Schwerpunktabstand *
            ' eff_Sy.
            eff_Iy_Verbund = Gamma_H * eff_Iy + Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy + _
                            (_hbv.Schwerpunktabstand * eff_Sy)
            ' Slip modulus times lever arm, divided by Ev times the sum of the parts' own weighted
            ' inertias.
            a1(tmp) = DGK(tmp) * (_hbv.Schwerpunktabstand) / Ev / (Gamma_H * eff_Iy + _
                             Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy)

            Koeff(tmp) = (a1(tmp) * eff_Iy_Verbund / eff_Sy)
            ' Diagonal entry of the ng system; with Koeff = 4 and a segment length of 0.025, D = 2
            ' + 4 * 0.000625 = 2.0025.
            D(tmp) = 2 + (Koeff(tmp) * _Abschnittslaenge ^ 2)

            ' Only load case number 1 adds the shrinkage term, and at t0 that term is zero because
            ' SchwindKruemmung is 0.
            If _lf.LastfallNummer = 1 Then
                Xi(tmp) = (a1(tmp) * _Abschnittslaenge ^ 2) * m_ex(tmp) + _
                                            _Abschnittslaenge ^ 2 * SchwindKruemmung * DGK(tmp)
            Else

                Xi(tmp) = (a1(tmp) * _Abschnittslaenge ^ 2) * m_ex(tmp)
            End If
        Next

        '*****************************************************************************
        'Lösen des Gleichungssystems
        '*****************************************************************************
        ng = GaussAlgorithmen.TriDiagonalMatrix(D, Xi)

        '*****************************************************************************
        'Bestimmung von t
        '*****************************************************************************
        Dim Ng_tmp(Rp) As Double

        'Über Differenzen
        For tmp As Integer = 1 To (200 - 1)
            ' Central difference over the interior points 1 to 199, where the literal 200 equals
            ' Rp; for example (ng(i+1) - ng(i-1)) / (2 * 0.025).
            t(tmp) = (-ng(tmp - 1) + ng(tmp + 1)) / 2 / _Abschnittslaenge
        Next

        'Randbedingungen
        t(0) = (ng(1) / _Abschnittslaenge)
        ' Both end values use one-sided differences that take ng at the end point itself as zero.
        t(Rp) = (-ng(Rp - 1) / _Abschnittslaenge)

        '*****************************************************************************
        'Bestimmung von M wenn t bekannt
        '*****************************************************************************

        For tmp As Integer = 0 To Rp

            'Übertragen der Gewichte
            Select Case _zp
                ' The same per-point effective concrete values as in the first loop, needed again
                ' for the stiffness split.
                Case Zeitpunkt.t0
                    eff_A = _hbv.BetonPlatte.effA_t0(tmp)
                    eff_Iy = _hbv.BetonPlatte.effIy_t0(tmp)

                Case Else
                    eff_A = _hbv.BetonPlatte.effA_too(tmp)
                    eff_Iy = _hbv.BetonPlatte.effIy_too(tmp)
            End Select

            ' The moment left after the chord couple ng * lever arm is shared in proportion to
            ' Gamma_H * eff_Iy and Gamma * timber inertia, so m_beton + m_holz = Ng_tmp.
            Ng_tmp(tmp) = m_ex(tmp) - ng(tmp) * _hbv.Schwerpunktabstand
            m_beton(tmp) = Ng_tmp(tmp) * Gamma_H * eff_Iy / (Gamma_H * eff_Iy + Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy)
            m_holz(tmp) = Ng_tmp(tmp) * Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy / (Gamma_H * eff_Iy + Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy)

            'Bestimmung der Querkräfte
            v_beton(tmp) = v(tmp) * Gamma_H * eff_Iy / (Gamma_H * eff_Iy + Gamma * _hbv.Holzbalken.BalkenTraegheit_Iy)
            ' Concrete shear takes the concrete inertia share of v, while the timber array
            ' receives the full external shear.
            v_holz(tmp) = v(tmp)

            'Bestimmung der DurchbiegungKurve
            '*********************
            'Ich habe keine Ahnung warum das so geht, aber wenn ich die richtige Formel nehme, kommt Mist raus
            '************************
            D(tmp) = 2
            ' D is reused with every diagonal reset to 2, and Xi becomes timber moment times
            ' segment length squared over the timber bending stiffness (Ev * Gamma is the timber
            ' modulus). The second solve therefore turns curvature into the deflection f.
            Xi(tmp) = m_holz(tmp) * _Abschnittslaenge ^ 2 / Ev / Gamma / _hbv.Holzbalken.BalkenTraegheit_Iy
        Next

        ' Replaces the f array with the solver result.
        f = GaussAlgorithmen.TriDiagonalMatrix(D, Xi)

        '*****************************************************************************
        'Laden der Schnittgroessen in 0.ten Zustand
        '*****************************************************************************
        For tmp = 0 To 200
            ' Concrete carries -ng and timber +ng, equal and opposite chord forces, stored with
            ' each point's other results.
            _0_Zustand(tmp) = New Zustandsvektor(tmp, x(tmp), m_beton(tmp), (-ng(tmp)), v_beton(tmp), m_holz(tmp), ng(tmp), v_holz(tmp), t(tmp), f(tmp))

        Next

        '*****************************************************************************
        'Laden des Auflagerkraefte in 0.ten Zustand
        '*****************************************************************************

        _Auflager_0_Zustand.Auflager_A = _lf.EinfeldtraegerSchnittgroessen.A
        ' Only the end reactions come from the simply supported case; B1 and B2 are not set here.
        _Auflager_0_Zustand.Auflager_C = _lf.EinfeldtraegerSchnittgroessen.B

    End Sub

    ''' <summary>
    ''' Virtual state for interior support 1, taken from a nested instance loaded by a virtual
    ''' single load at that support's position.
    ''' </summary>
    Private Sub Berechne_Virt1_Zustand()

        'Lagervorhanden
        Dim existL1 As Boolean = _hbv.InnenLager1.Lager_Existiert
        Dim existL2 As Boolean = _hbv.InnenLager2.Lager_Existiert

        If _hbv.InnenLager1.Lager_Existiert = True Then 'Faground Kraft

            'Die Erstellung solcher Lastfälle mit Effekten belasted die Performance des
            'Systems, in fncSchnittgrößen sollen zumindest einige Punkte gesetzt werden um 
            'auf vergangene Stellen zurück schliessen zu können (bei der Änderung von Werten, während eines
            'Berechnungsvorgangs)

            Dim VirtQ1 As New Einzellast(0, 1.0#, _hbv.InnenLager1.LagerPosition, False, _
                                         KLED.kurz, 0, 1.0#, 1.0#, 1.0#, "VirtLast", _hbv.Stuetzweite, _hbv.BalkenAchsAbstand)


            'Laden der Schnittgroessen in Null-Zustand
            For tmp As Integer = 0 To Rp
                ' Replaces the x, v and m_ex values stored by Berechne_0_Zustand with those of the
                ' virtual load.
                x(tmp) = VirtQ1.EinfeldtraegerSchnittgroessen.x(tmp)
                v(tmp) = VirtQ1.EinfeldtraegerSchnittgroessen.V(tmp)
                m_ex(tmp) = VirtQ1.EinfeldtraegerSchnittgroessen.M(tmp)
            Next

            'Existenz der Lager sperren, damit die rekursiv kein Lager berechnet wird
            _hbv.InnenLager1.Lager_Existiert = False
            ' With both flags False, the nested instance takes the no-support branches, computes
            ' only its own 0-state, and cannot recurse further.
            _hbv.InnenLager2.Lager_Existiert = False

            'Berechnung des Null Zustands
            Dim VirtZwoZu As New Verbundtraegerschnittgroessen(_hbv, VirtQ1, _zp, _gz)

            'Lagerexistenz wiederherstellen
            _hbv.InnenLager1.Lager_Existiert = existL1
            ' If the nested constructor throws, these restore lines are not reached and both flags
            ' stay False on the shared girder.
            _hbv.InnenLager2.Lager_Existiert = existL2

            'Laden der Schnittgroessen in _Virt1_Zustand Zustand
            For tmp As Integer = 0 To Rp
                ' Copies the nested instance's private result arrays, with ng entering as -ng for
                ' concrete and +ng for timber as in the 0-state.
                _Virt1_Zustand(tmp) = New Zustandsvektor(tmp, VirtZwoZu.x(tmp), VirtZwoZu.m_beton(tmp), (-VirtZwoZu.ng(tmp)), _
                    VirtZwoZu.v_beton(tmp), VirtZwoZu.m_holz(tmp), VirtZwoZu.ng(tmp), VirtZwoZu.v_holz(tmp), VirtZwoZu.t(tmp), VirtZwoZu.f(tmp))
            Next

            'Laden der Auflager in Virt1_Zustand
            _Auflager_Virt1_Zustand.Auflager_A = VirtQ1.EinfeldtraegerSchnittgroessen.A
            ' B1 = 1 marks this state as the unit value of the first redundant, which the
            ' constructor scales by x(0).
            _Auflager_Virt1_Zustand.Auflager_B1 = 1
            _Auflager_Virt1_Zustand.Auflager_B2 = 0
            _Auflager_Virt1_Zustand.Auflager_C = VirtQ1.EinfeldtraegerSchnittgroessen.B

        Else

            'Wenn es kein Lager gibt, setze alles auf 0
            For tmp = 0 To Rp
                ' A zero state that keeps the grid positions from x, so scaling it by x(0) = 0
                ' leaves the total unchanged.
                _Virt1_Zustand(tmp) = New Zustandsvektor(tmp, x(tmp), 0, 0, 0, 0, 0, 0, 0, 0)
            Next

            'Laden der Auflager in Virt0_Zustand
            _Auflager_Virt1_Zustand.Auflager_A = 0
            _Auflager_Virt1_Zustand.Auflager_B1 = 0
            _Auflager_Virt1_Zustand.Auflager_B2 = 0
            _Auflager_Virt1_Zustand.Auflager_C = 0

        End If

    End Sub
    ''' <summary>
    ''' Mirrors Berechne_Virt1_Zustand for interior support 2, saving and restoring the support
    ''' flags the same way.
    ''' </summary>
    Private Sub Berechne_Virt2_Zustand()

        'Lagervorhanden
        Dim existL1 As Boolean = _hbv.InnenLager1.Lager_Existiert
        Dim existL2 As Boolean = _hbv.InnenLager2.Lager_Existiert

        If _hbv.InnenLager2.Lager_Existiert = True Then 'Faground Kraft

            ' Virtual load at the second support position; the nested instance receives it as its
            ' load case.
            Dim VirtQ2 As New Einzellast(2, 1, _hbv.InnenLager2.LagerPosition, False, KLED.kurz, 0, 1, 1, 1, "VirtLast2", _hbv.Stuetzweite, _hbv.BalkenAchsAbstand)

            'Laden der Schnittgroessen in Null-Zustand
            For tmp As Integer = 0 To Rp
                x(tmp) = VirtQ2.EinfeldtraegerSchnittgroessen.x(tmp)
                v(tmp) = VirtQ2.EinfeldtraegerSchnittgroessen.V(tmp)
                m_ex(tmp) = VirtQ2.EinfeldtraegerSchnittgroessen.M(tmp)
            Next

            'Existenz der Lager sperren, damit die rekursiv kein Lager berechnet wird
            _hbv.InnenLager1.Lager_Existiert = False
            _hbv.InnenLager2.Lager_Existiert = False

            Dim VirtZwoZu As New Verbundtraegerschnittgroessen(_hbv, VirtQ2, _zp, _gz)

            'Lagerexistenz wiederherstellen
            _hbv.InnenLager1.Lager_Existiert = existL1
            _hbv.InnenLager2.Lager_Existiert = existL2

            'Laden der Schnittgroessen in _Virt2_Zustand Zustand
            For tmp As Integer = 0 To Rp
                _Virt2_Zustand(tmp) = New Zustandsvektor(tmp, VirtZwoZu.x(tmp), VirtZwoZu.m_beton(tmp), (-VirtZwoZu.ng(tmp)), _
                    VirtZwoZu.v_beton(tmp), VirtZwoZu.m_holz(tmp), VirtZwoZu.ng(tmp), VirtZwoZu.v_holz(tmp), VirtZwoZu.t(tmp), VirtZwoZu.f(tmp))

            Next

            'Laden der Auflager in Virt2_Zustand
            _Auflager_Virt2_Zustand.Auflager_A = VirtQ2.EinfeldtraegerSchnittgroessen.A
            _Auflager_Virt2_Zustand.Auflager_B1 = 0
            ' B2 = 1, so that the total B2 equals x(1) after superposition.
            _Auflager_Virt2_Zustand.Auflager_B2 = 1
            _Auflager_Virt2_Zustand.Auflager_C = VirtQ2.EinfeldtraegerSchnittgroessen.B

        Else

            'Wenn es kein Lager gibt, setze alles auf 0
            For tmp = 0 To Rp
                ' A zero state that keeps the positions, so the second redundant adds nothing.
                _Virt2_Zustand(tmp) = New Zustandsvektor(tmp, x(tmp), 0, 0, 0, 0, 0, 0, 0, 0)
            Next

            'Laden der Auflager in Virt0_Zustand
            _Auflager_Virt2_Zustand.Auflager_A = 0
            _Auflager_Virt2_Zustand.Auflager_B1 = 0
            _Auflager_Virt2_Zustand.Auflager_B2 = 0
            _Auflager_Virt2_Zustand.Auflager_C = 0

        End If
    End Sub

#Region "Properties Einfeldträger"


    ''' <summary>
    ''' These properties return the field arrays themselves, so callers share this instance's
    ''' results and can change them.
    ''' </summary>
    Public ReadOnly Property Berechnungsstellen() As Double()
        Get
            Return x
        End Get
    End Property

    Public ReadOnly Property Gurtnormalkraft() As Double()
        Get
            Return ng
        End Get
    End Property
    Public ReadOnly Property MomenteHolz() As Double()
        Get
            Return m_holz
        End Get
    End Property
    Public ReadOnly Property MomenteBeton() As Double()
        Get
            Return m_beton
        End Get
    End Property
    Public ReadOnly Property MomenteExtern() As Double()
        Get
            Return m_ex
        End Get
    End Property
    Public ReadOnly Property QuerkraftExtern() As Double()
        Get
            Return v
        End Get
    End Property
    Public ReadOnly Property QuerkraftBeton() As Double()
        Get
            Return v_beton
        End Get
    End Property
    Public ReadOnly Property QuerkraftHolz() As Double()
        Get
            Return v_holz
        End Get
    End Property
    ''' <summary>
    ''' Deflection from the second tridiagonal solve on timber curvature.
    ''' </summary>
    Public ReadOnly Property Durchbiegung() As Double()
        Get
            Return f
        End Get
    End Property
    Public ReadOnly Property Schubfluss() As Double()
        Get
            Return t
        End Get
    End Property
#End Region

#Region "Properties Zustände"

    Public ReadOnly Property NullZustand() As Zustandsvektor()
        Get
            Return _0_Zustand
        End Get
    End Property
    Public ReadOnly Property VirtuellerZustand1() As Zustandsvektor()
        Get
            Return _Virt1_Zustand
        End Get
    End Property
    Public ReadOnly Property VirtuellerZustand2() As Zustandsvektor()
        Get
            Return _Virt2_Zustand
        End Get
    End Property
    ''' <summary>
    ''' EinsZustand and ZweiZustand are the virtual states already scaled by x(0) and x(1).
    ''' </summary>
    Public ReadOnly Property EinsZustand() As Zustandsvektor()
        Get
            Return _1_Zustand
        End Get
    End Property
    Public ReadOnly Property ZweiZustand() As Zustandsvektor()
        Get
            Return _2_Zustand
        End Get
    End Property
    Public ReadOnly Property Schnittgroessen() As Zustandsvektor()
        Get
            Return _Schnittgrossen
        End Get
    End Property
    ''' <summary>
    ''' Superposed reactions, in which B1 and B2 equal the solved redundants.
    ''' </summary>
    Public ReadOnly Property Auflagerkraefte() As Auflagerkraefte
        Get
            Return _Auflagerkraefte
        End Get
    End Property
#End Region


End Class
End Namespace
