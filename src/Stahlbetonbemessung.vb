''' <summary>
''' Designs a reinforced concrete slab section with the omega table method and computes a plastic
''' moment by iterating a strain distribution. The constructor stores the table set, the norm and
''' the slab, whose width, fcd, fyd, Es and thickness feed the calculations. OmegaVerfahren or
''' PlastischesMoment must run before the results are read. Each writes into shared fields that the
''' read-only properties return, so values from an earlier call stay visible until they are
''' overwritten. erfAs is worked out on each read from Omega and from the width, depth, fcd and
''' normal force that OmegaVerfahren stored.
''' </summary>
Public Class Stahlbetonbemessung

#Region " Member Deklarationen "


    Private _Omegatabellen As New DataSet
    Private _Betonwerkstoffe As New Data.DataSet
    Private _Platte As Betonplatte
    Private _Norm As Enums.Bemessungsnormen

    Private _mueEds As Double ' Momentenbeiwert
    Private _mueEds_1 As Double
    Private _mueEds_2 As Double

    Private _vorhAs As Single ' vorhandene Betonstahlfläche
    Private _fcd As Double
    Private _omega As Double ' mechanischer Bewehrungsgehalt
    Private _Zeta As Double ' Hebelarmbeiwert
    Private _Xi As Double ' bezogene Höhe der Betondruckzone von den Außenfaser der Druckzone aus gemessen
    Private _EpsiC2 As Double ' Randdehnung Beton
    Private _EpsiS1 As Double ' Stahldehnung 

    Private _omega_1 As Double ' linke Grenze mechanischer Bewehrungsgehalt
    Private _Xi_1 As Double ' linke Grenze bezogene Höhe der Betondruckzone von den Außenfaser der Druckzone aus gemessen
    Private _Zeta_1 As Double ' linke Grenze Hebelarmbeiwert
    Private _EpsiC2_1 As Double ' linke Grenze Randdehnung Beton
    Private _EpsiS1_1 As Double ' linke Grenze Stahldehnung

    Private _omega_2 As Double ' rechte Grenze mechanischer Bewehrungsgehalt
    Private _Xi_2 As Double ' rechte Grenze bezogene Höhe der Betondruckzone von den Außenfaser der Druckzone aus gemessen
    Private _Zeta_2 As Double ' rechte Grenze Hebelarmbeiwert
    Private _EpsiC2_2 As Double ' rechte Grenze Randdehnung Beton
    Private _EpsiS1_2 As Double ' rechte Grenze Stahldehnung


    Private _erfAs As Double ' erforderliche Betonstahlfläche
    Private _b As Double ' rechnerische Plattenbreite
    Private _d As Double ' statische Höhe der Biegezugbewehrung
    Private _h As Double ' Plattendicke
    Private _zs As Double ' Abstand der Biegezugbewehrung von Plattenoberkante
    Private _med As Double ' Bruchbiegemoment
    Private _ned As Double ' Bruchnormalkraft

    Private _mII As Double ' Plastisches Moment für erhöhte Formänderungsfähigkeit des Betonstahl bei Verbunddecken
    Private _x As Double ' druckzonenhöhe bei Verbunddecken 
    Private _a As Double ' Lage der Stahldruckkraft bei Verbunddecken

    ''' <summary>
    ''' Evaluates to 435 and is used by the vorhAs overload and by erfAs, whereas PlastischesMoment
    ''' takes fyd from the slab.
    ''' </summary>
    Public Const Fyd As Double = 43500.0 / 100.0

#End Region

    Public Sub New(ByVal Omegatabellen As DataSet, ByVal Betonwerkstoffe As DataSet, ByVal Norm As Enums.Bemessungsnormen, ByRef Platte As Betonplatte)
        _Omegatabellen = Omegatabellen
        _Norm = Norm
        _Platte = Platte
    End Sub


    ''' <summary>
    ''' Moment overload: normalises the moment about the reinforcement to mueEds, finds the table
    ''' rows that bracket it and interpolates every coefficient linearly. Example: with b·d²·fcd =
    ''' 100 and Med - Ned·zs1 = 9, mueEds is 0.09. Between rows 0.08 (omega 0.083) and 0.10 (omega
    ''' 0.105), omega becomes 0.083 + 0.022·0.5 = 0.094.
    ''' </summary>
    Public Sub OmegaVerfahren(ByVal Med As Double, ByVal Ned As Double, ByVal zs1 As Double, ByVal StatHoehe As Double)
        Dim OmegaTabelle As New DataTable
        ' Cells are read as text and parsed with "." as the decimal separator whatever the user's
        ' locale, so the table must store numbers in that form.
        Dim mCultureInfo As New System.Globalization.CultureInfo("")
        mCultureInfo.NumberFormat.NumberDecimalSeparator = "."

        '// 'Spalten der Tabelle definieren
        OmegaTabelle.Columns.Add("mue_Eds")
        OmegaTabelle.Columns.Add("omega1")
        OmegaTabelle.Columns.Add("xi=x/d")
        OmegaTabelle.Columns.Add("zeta=z/d")
        OmegaTabelle.Columns.Add("epsilon_c2")
        OmegaTabelle.Columns.Add("epsilon_s1")

        ' Every branch selects the DIN_EC_SIA table, which replaces the locally built table and
        ' its columns; the loop reads columns 0 to 5 by position.
        Select Case _Norm
            Case Enums.Bemessungsnormen.DIN1052_2004
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
            Case Enums.Bemessungsnormen.SIA_265
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
            Case Else
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
        End Select

        _b = _Platte.EffPlattenbreite
        _d = StatHoehe
        _fcd = _Platte.fcd
        _zs = zs1
        _med = Med
        _ned = Ned
        _h = _Platte.Plattendicke
        _mueEds = (_med - _ned * _zs) / (_b * _d ^ 2 * _fcd)
        ' Each row's values are copied before the test, so if no row exceeds mueEds the fields
        ' keep the last row's values.
        For I As Integer = 0 To OmegaTabelle.Rows.Count - 1
            _omega = Double.Parse(OmegaTabelle.Rows(I).Item(1), mCultureInfo)
            _Xi = Double.Parse(OmegaTabelle.Rows(I).Item(2), mCultureInfo)
            _Zeta = Double.Parse(OmegaTabelle.Rows(I).Item(3), mCultureInfo)
            _EpsiC2 = Double.Parse(OmegaTabelle.Rows(I).Item(4), mCultureInfo)
            _EpsiS1 = Double.Parse(OmegaTabelle.Rows(I).Item(5), mCultureInfo)
            ' The scan stops at the first row whose coefficient exceeds mueEds, and that row
            ' brackets mueEds only if column 0 rises from row to row.
            If Double.Parse(OmegaTabelle.Rows(I).Item(0), mCultureInfo) > _mueEds Then
                If I >= 1 Then
                    _mueEds_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(0), mCultureInfo)
                    _omega_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(1), mCultureInfo)
                    _Xi_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(2), mCultureInfo)
                    _Zeta_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(3), mCultureInfo)
                    _EpsiC2_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(4), mCultureInfo)
                    _EpsiS1_1 = Double.Parse(OmegaTabelle.Rows(I - 1).Item(5), mCultureInfo)

                    _mueEds_2 = Double.Parse(OmegaTabelle.Rows(I).Item(0), mCultureInfo)
                    _omega_2 = Double.Parse(OmegaTabelle.Rows(I).Item(1), mCultureInfo)
                    _Xi_2 = Double.Parse(OmegaTabelle.Rows(I).Item(2), mCultureInfo)
                    _Zeta_2 = Double.Parse(OmegaTabelle.Rows(I).Item(3), mCultureInfo)
                    _EpsiC2_2 = Double.Parse(OmegaTabelle.Rows(I).Item(4), mCultureInfo)
                    _EpsiS1_2 = Double.Parse(OmegaTabelle.Rows(I).Item(5), mCultureInfo)

                    ' Row I-1 did not exceed mueEds, so mueEds_1 <= mueEds < mueEds_2 and the
                    ' shared fraction lies in [0, 1).
                    _omega = _omega_1 + (_omega_2 - _omega_1) * (_mueEds - _mueEds_1) / (_mueEds_2 - _mueEds_1)
                    _Xi = _Xi_1 + (_Xi_2 - _Xi_1) * (_mueEds - _mueEds_1) / (_mueEds_2 - _mueEds_1)
                    _Zeta = _Zeta_1 + (_Zeta_2 - _Zeta_1) * (_mueEds - _mueEds_1) / (_mueEds_2 - _mueEds_1)
                    _EpsiC2 = _EpsiC2_1 + (_EpsiC2_2 - _EpsiC2_1) * (_mueEds - _mueEds_1) / (_mueEds_2 - _mueEds_1)
                    _EpsiS1 = _EpsiS1_1 + (_EpsiS1_2 - _EpsiS1_1) * (_mueEds - _mueEds_1) / (_mueEds_2 - _mueEds_1)
                    Exit For
                Else
                    ' If the first row already exceeds mueEds, its values are kept without
                    ' interpolation.
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes an existing steel area instead of a moment; a Single first argument selects this
    ''' overload and a Double selects the moment one. Example: vorhAs 5 at 435 gives 2175; with Ned
    ''' 0 and b·d·fcd = 20000, omega is 0.109.
    ''' </summary>
    Public Sub OmegaVerfahren(ByVal vorhAs As Single, ByVal Ned As Double, ByVal zs1 As Double, ByVal StatHoehe As Double)
        Dim OmegaTabelle As New DataTable
        Dim mCultureInfo As New System.Globalization.CultureInfo("")
        mCultureInfo.NumberFormat.NumberDecimalSeparator = "."

        '// 'Spalten der Tabelle definieren
        OmegaTabelle.Columns.Add("mue_Eds")
        OmegaTabelle.Columns.Add("omega1")
        OmegaTabelle.Columns.Add("xi=x/d")
        OmegaTabelle.Columns.Add("zeta=z/d")
        OmegaTabelle.Columns.Add("epsilon_c2")
        OmegaTabelle.Columns.Add("epsilon_s1")

        Select Case _Norm
            Case Enums.Bemessungsnormen.DIN1052_2004
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
            Case Enums.Bemessungsnormen.SIA_265
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
            Case Else
                OmegaTabelle = _Omegatabellen.Tables("DIN_EC_SIA")
        End Select
        _b = _Platte.EffPlattenbreite
        _d = StatHoehe
        _fcd = _Platte.fcd
        _zs = zs1
        _vorhAs = vorhAs
        _ned = Ned
        _h = _Platte.Plattendicke
        _omega = (_vorhAs * Fyd - _ned) / (_b * _d * _fcd)
        ' No interpolation here: the first row whose omega exceeds the computed one supplies
        ' mueEds, xi, zeta and the strains directly, and _omega keeps the computed value.
        For I As Integer = 0 To OmegaTabelle.Rows.Count - 1
            _mueEds = Double.Parse(OmegaTabelle.Rows(I).Item(0), mCultureInfo)
            _Xi = Double.Parse(OmegaTabelle.Rows(I).Item(2), mCultureInfo)
            _Zeta = Double.Parse(OmegaTabelle.Rows(I).Item(3), mCultureInfo)
            _EpsiC2 = Double.Parse(OmegaTabelle.Rows(I).Item(4), mCultureInfo)
            _EpsiS1 = Double.Parse(OmegaTabelle.Rows(I).Item(5), mCultureInfo)
            If Double.Parse(OmegaTabelle.Rows(I).Item(1), mCultureInfo) > _omega Then
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Searches for the concrete edge strain alpha, in per mille, at which the concrete force
    ''' matches the steel force less Ned within 5 %, then takes moments about the concrete
    ''' resultant. The strain fields receive alpha and the steel strain.
    ''' </summary>
    Public Sub PlastischesMoment(ByVal vorhAs As Single, ByVal Ned As Double, ByVal zs1 As Double, ByVal StatHoehe As Double)
        Dim alpha As Double = 0 ' Spannungsblockfaktor
        Dim Hilf As Double = 0 ' Betondruckkraft
        Dim alphaR As Double ' Beiwert der anteilige Beheiwert aR 152 [1]
        Dim ka As Double ' Beiwert der anteilige Beheiwert ka 152 [1]
        Dim x As Double ' Relative Höhe der Druckzone 152 [1]

        Dim a As Double ' Randabstand der Resultierenden der Betondruckkraft vom Druckrand [1]

        Dim d_p1 As Double
        ' Steel yield strain in per mille; for example fyd/Es = 435/200000 gives 2.175.
        Dim Es1 As Double = _Platte.fyd / _Platte.Es * 1000
        Dim FP_1 As Double = vorhAs * _Platte.fyd
        Dim delta_alpha As Double = 0.035
        ' Alpha rises by 0.035 per pass from 0, so 100 passes reach about 3.5. The first pass has
        ' zero concrete force and a 100 % mismatch, so it never ends the loop.
        For I As Integer = 0 To 99
            ' Parabola branch up to 2 per mille, parabola-rectangle above; for example alpha 2
            ' gives alphaR = 1/12·2·4 = 0.667 and ka = 6/16 = 0.375.
            If alpha <= 2 Then
                alphaR = 1 / 12 * alpha * (6 - alpha)
                ka = (8 - alpha) / (4 * (6 - alpha))
            Else
                alphaR = (3 * alpha - 2) / (3 * alpha)
                ka = (alpha * (3 * alpha - 4) + 2) / (2 * alpha * (3 * alpha - 2))
            End If
            ' Linear strains give x/d = alpha/(alpha + Es1); with alpha 2 and Es1 2.175, x =
            ' 0.479·d.
            x = alpha * StatHoehe / (alpha + Es1)
            a = ka * x
            Hilf = alphaR * _Platte.EffPlattenbreite * x * _Platte.fcd

            ' Mismatch in percent; if FP_1 equals Ned the quotient is not finite and the 5 % test
            ' fails on every pass.
            d_p1 = (FP_1 - Ned - Hilf) * 100 / (FP_1 - Ned)
            If Math.Abs(d_p1) < 5 Then
                Exit For
            Else
                alpha = alpha + delta_alpha
            End If
        Next
        ' Reached only after the first search runs out of passes. Alpha is then held at 3.5 and
        ' the steel strain is lowered by 0.02 per pass, while alphaR and ka keep their values from
        ' the last pass of the first loop.
        If alpha > 3.5 Then
            alpha = 3.5
            delta_alpha = 0.02
            For I As Integer = 0 To 99
                x = alpha * StatHoehe / (alpha + Es1)
                a = ka * x
                Hilf = alphaR * _Platte.EffPlattenbreite * x * _Platte.fcd

                d_p1 = (FP_1 - Ned - Hilf) * 100 / (FP_1 - Ned)
                If Math.Abs(d_p1) < 5 Then
                    Exit For
                Else
                    Es1 = Es1 - delta_alpha
                End If
            Next
        End If

        ' Lever arms from the concrete resultant to the reinforcement and to mid-depth, where the
        ' moment of Ned is taken.
        Dim Z1 As Double = StatHoehe - a
        Dim Z2 As Double = _Platte.Plattendicke / 2 - a
        _mII = FP_1 * Z1 - Ned * Z2
        _EpsiC2 = alpha
        _EpsiS1 = Es1
        _x = x
        _a = a

    End Sub
#Region "Eigenschaften"

    Public ReadOnly Property MueEds() As Double
        Get
            Return _mueEds
        End Get
    End Property


    Public ReadOnly Property Druckzonenhoehe() As Double
        Get
            Return _x
        End Get
    End Property

    Public ReadOnly Property LageDerDruckkraft() As Double
        Get
            Return _a
        End Get
    End Property

    Public ReadOnly Property vorhAs() As Single
        Get
            Return _vorhAs
        End Get
    End Property


    Public ReadOnly Property Omega() As Double
        Get
            Return _omega
        End Get
    End Property


    Public ReadOnly Property Xi() As Double
        Get
            Return _Xi
        End Get
    End Property

    Public ReadOnly Property Zeta() As Double
        Get
            Return _Zeta
        End Get
    End Property

    Public ReadOnly Property RanddehnungBeton() As Double
        Get
            Return _EpsiC2
        End Get
    End Property

    Public ReadOnly Property StahlDehnung() As Double
        Get
            Return _EpsiS1
        End Get
    End Property

    ''' <summary>
    ''' Inverts the omega definition: omega 0.1 with b·d·fcd = 20000 and Ned 0 gives 2000/435 = 4.6.
    ''' </summary>
    Public ReadOnly Property erfAs() As Double
        Get
            Return (Omega * _b * _d * _fcd + _ned) / Fyd
        End Get
    End Property


    Public ReadOnly Property My_II() As Double
        Get
            Return _mII
        End Get
    End Property
#End Region

End Class
