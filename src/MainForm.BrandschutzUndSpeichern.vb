' Runs the fire-resistance check for the timber-concrete composite beam, fills in the impact-sound
' value, and saves the whole input state to an XML file. The fire check temporarily reduces the
' shared HbvTraeger section and stiffness, recalculates, and evaluates stresses at every
' calculation point. It then draws the shear-coverage diagram and restores the cold-state values
' with a final recalculation. Saving builds a DataSet of thirteen string-column tables from
' HbvTraeger and the form controls, and writes it only if the user confirms the file dialog.
Imports BradaVan.Hbv.HbvData
Imports BradaVan.Hbv.Methoden
Imports BradaVan.Hbv.Diagramme
Imports BradaVan.Hbv.Grafix
Imports System.IO
Imports System.Math


Partial Public Class MainForm
    Inherits Form

#Region "Methoden"

    ''' <summary>
    ''' Fire check. It displays the reduced fire strengths, shrinks the section by the char depth,
    ''' and reruns Berechnung with Brandfall set. It computes utilisation from the fire load
    ''' combination and draws the shear coverage. Then it puts every changed HbvTraeger value back
    ''' and recalculates again. Callers therefore get the carrier back in its normal state, with the
    ''' fire results kept in the *_Bs arrays.
    ''' </summary>
    Private Sub Brandschutznachweis()

        ' EC5 and any design code other than SIA_265 fall through to the EC 1995-1-2 label text.
        Select Case HbvTraeger.Bemessungsnorm
            Case Enums.Bemessungsnormen.EC5
                Lbl_BS_Brandschutznorm.Text = Sprache.String_Bs_Norm_EC1995_1_2
            Case Enums.Bemessungsnormen.SIA_265
                Lbl_BS_Brandschutznorm.Text = Sprache.String_Bs_Norm_Sia
            Case Else
                Lbl_BS_Brandschutznorm.Text = Sprache.String_Bs_Norm_EC1995_1_2
        End Select

        ' Built before any dimension is changed below, so it reads the original section; its
        ' Abbrandtiefe is then used for the reductions.
        Dim _Brandschutz = New Brandschutz(HbvTraeger)

        ' Display only: two decimals for strengths and factors, one for the fire modulus.
        Lbl_BS_Abbrandrate.Text = _Brandschutz.Abbrandrate.ToString("0.00")
        Lbl_BS_E_d_fi.Text = _Brandschutz.EmodulBrand.ToString("0.0")
        Lbl_BS_fc_0_d_fi.Text = _Brandschutz.Druckfestigkeit_0_Brand.ToString("0.00")
        Lbl_BS_fc_90_d_fi.Text = _Brandschutz.Druckfestigkeit_90_Brand.ToString("0.00")
        Lbl_BS_fm_d_fi.Text = _Brandschutz.BiegefestigkeitBrand.ToString("0.00")
        Lbl_BS_ft_0_d_fi.Text = _Brandschutz.Zugfestigkeit_0_Brand.ToString("0.00")
        Lbl_BS_ft_90_d_fi.Text = _Brandschutz.Zugfestigkeit_90_Brand.ToString("0.00")
        Lbl_BS_fv_d_fi.Text = _Brandschutz.SchubfestigkeitBrand.ToString("0.00")
        Lbl_BS_kmod_fi_trag.Text = _Brandschutz.kmod_fi_Verbinder_Tragfaehigkeit.ToString("0.00")
        Lbl_BS_kmod_fi_verschieb.Text = _Brandschutz.kmod_fi_Verbinder_Verschieblichkeit.ToString("0.00")

        'Werte zwischenspeichern für spätere Wiederherstellung
        Dim _Brandschutz_Breite_zwi = HbvTraeger.Holzbalken.Balkenbreite
        Dim _Brandschutz_Hoehe_zwi = HbvTraeger.Holzbalken.Balkenhoehe
        Dim _E_Mean_t0_zw = HbvTraeger.Holzbalken.E_Mean_t0

        ' Aktivierung des Brandfalls für alle verbinder
        Dim _verbinderreihen_zwi As Integer = HbvTraeger.VerbinderKonfiguration.Verbinderreihen
        ' Brandfall stays True through the recalculation and through the shear-coverage drawing
        ' below, and is cleared only after both.
        HbvTraeger.Brandfall = True

        'berechnung der Brandschutzsituation: Dippelbalken vs normal
        If RadioBtn_System_Dippelbaum.Checked Then
            '1. normaler Dippelbaum : Nur die Höhe wird reduziert
            HbvTraeger.Holzbalken.Balkenbreite = _Brandschutz_Breite_zwi
            ' The connector configuration keeps its own beam width, so it is set alongside the
            ' timber beam every time the width changes.
            HbvTraeger.VerbinderKonfiguration.Balkenbreite = _Brandschutz_Breite_zwi
            ' Round-beam case: only the height loses one char depth, e.g. 200 - 30 = 170, while
            ' the width stays at the stored value.
            HbvTraeger.Holzbalken.Balkenhoehe = _Brandschutz_Hoehe_zwi - _Brandschutz.Abbrandtiefe
            HbvTraeger.Holzbalken.E_Mean_t0 = _Brandschutz.EmodulBrand
            HbvTraeger.kmod_fi_VB_Traglast = _Brandschutz.kmod_fi_Verbinder_Tragfaehigkeit
            HbvTraeger.kmod_fi_VB_Verschieblichkeit = _Brandschutz.kmod_fi_Verbinder_Verschieblichkeit

            ' Must run after all section, modulus and connector-factor changes, so the internal
            ' forces read in the loop below come from the reduced beam.
            HbvTraeger.Berechnung()
        Else
            '2.Alle anderen Trägerquerschnitte : Breite und Höhe gehen beide um 1*abstand zurück
            HbvTraeger.Holzbalken.Balkenbreite = _Brandschutz_Breite_zwi - (_Brandschutz.Abbrandtiefe * 2)
            ' Width loses the char depth from both sides, height only once: for 120 x 200 with a
            ' depth of 30 this gives 60 x 170.
            HbvTraeger.VerbinderKonfiguration.Balkenbreite = _Brandschutz_Breite_zwi - (_Brandschutz.Abbrandtiefe * 2)
            HbvTraeger.Holzbalken.Balkenhoehe = _Brandschutz_Hoehe_zwi - _Brandschutz.Abbrandtiefe
            HbvTraeger.Holzbalken.E_Mean_t0 = _Brandschutz.EmodulBrand
            HbvTraeger.kmod_fi_VB_Traglast = _Brandschutz.kmod_fi_Verbinder_Tragfaehigkeit
            HbvTraeger.kmod_fi_VB_Verschieblichkeit = _Brandschutz.kmod_fi_Verbinder_Verschieblichkeit

            HbvTraeger.Berechnung()
        End If

        ' Fixed size of 201 entries (indices 0 to 200), so the loop bound Rechenpunkte must not
        ' exceed 200.
        Dim _sigma_M_oben(200) As Double
        Dim _sigma_M_unten(200) As Double
        Dim _sigma_N(200) As Double
        Dim _sigma_V(200) As Double

        Dim _etaRand_oben(200) As Double
        Dim _etaRand_unten(200) As Double
        Dim _etaSchub(200) As Double
        Dim _absMax As Double

        ' Berechnung der Spannungen an den 201 Rechenpunkten
        For i = 0 To Rechenpunkte

            ' Negated so that a positive moment gives a negative (compressive) stress at the top
            ' edge and, below, a positive one at the bottom edge.
            _sigma_M_oben(i) = -HbvTraeger.LFK_Tragfaehigkeit.LastkombinationBrand.Schnittgroessen_t0(i).Moment_Holz / HbvTraeger.Holzbalken.BalkenWiderstand_Wy_o
            HbvTraeger.Sigma_M_oben_Bs(i) = _sigma_M_oben(i)

            _sigma_M_unten(i) = HbvTraeger.LFK_Tragfaehigkeit.LastkombinationBrand.Schnittgroessen_t0(i).Moment_Holz / HbvTraeger.Holzbalken.BalkenWiderstand_Wy_u
            HbvTraeger.Sigma_M_unten_Bs(i) = _sigma_M_unten(i)

            ' Normal stress from the timber normal force over the reduced area; a negative value
            ' means compression and selects the branch below.
            _sigma_N(i) = HbvTraeger.LFK_Tragfaehigkeit.LastkombinationBrand.Schnittgroessen_t0(i).Normalkraft_Holz / HbvTraeger.Holzbalken.Balkenflaeche
            HbvTraeger.Sigma_N_Bs(i) = _sigma_N(i)

            ' Factor 1.5 gives the peak shear stress of a rectangular section from the mean V/A.
            _sigma_V(i) = (1.5 * HbvTraeger.LFK_Tragfaehigkeit.LastkombinationBrand.Schnittgroessen_t0(i).Querkraft_Holz) / HbvTraeger.Holzbalken.Balkenflaeche
            HbvTraeger.Sigma_V_Bs(i) = _sigma_V(i)

            ' Under compression the axial ratio enters squared. For example, σm = 8, fm = 20, σN =
            ' -6, fc0 = 24 gives 0.4 + 0.0625 = 0.4625. At the top edge σm = -8 gives |-0.4 +
            ' 0.0625| = 0.3375.
            If _sigma_N(i) < 0 Then
                _etaRand_oben(i) = Abs(_sigma_M_oben(i) / _Brandschutz.BiegefestigkeitBrand + (_sigma_N(i) / _Brandschutz.Druckfestigkeit_0_Brand) ^ 2)
                HbvTraeger.Eta_Rand_oben_Bs(i) = _etaRand_oben(i)

                _etaRand_unten(i) = Abs(_sigma_M_unten(i) / _Brandschutz.BiegefestigkeitBrand + (_sigma_N(i) / _Brandschutz.Druckfestigkeit_0_Brand) ^ 2)
                HbvTraeger.Eta_Rand_unten_Bs(i) = _etaRand_unten(i)

            Else
                ' Under tension (or zero) both ratios add linearly: σm = 8, fm = 20, σN = 2, ft0 =
                ' 14 gives 0.4 + 0.143 = 0.543.
                _etaRand_oben(i) = Abs(_sigma_M_oben(i) / _Brandschutz.BiegefestigkeitBrand + _sigma_N(i) / _Brandschutz.Zugfestigkeit_0_Brand)
                HbvTraeger.Eta_Rand_oben_Bs(i) = _etaRand_oben(i)

                _etaRand_unten(i) = Abs(_sigma_M_unten(i) / _Brandschutz.BiegefestigkeitBrand + _sigma_N(i) / _Brandschutz.Zugfestigkeit_0_Brand)
                HbvTraeger.Eta_Rand_unten_Bs(i) = _etaRand_unten(i)

            End If

            ' Shear utilisation is the plain ratio; the stored per-point values are later read by
            ' whatever uses the *_Bs arrays.
            _etaSchub(i) = Abs(_sigma_V(i) / _Brandschutz.SchubfestigkeitBrand)
            HbvTraeger.Eta_Schub_Bs(i) = _etaSchub(i)

        Next i


        'Eta zur Darstellung sortieren, um Max und min wert zu bekommen
        'Absolute.Max fuer Randspannung und Schub notwendig

        Array.Sort(_etaRand_oben)
        ' Only the local arrays are sorted; each value was copied into HbvTraeger per point
        ' beforehand, so the stored arrays keep their order along the beam.
        Array.Sort(_etaRand_unten)
        Array.Sort(_etaSchub)

        ' Since every eta is an absolute value, the larger of the first and the Rechenpunkte-th
        ' sorted entry is the maximum. For example, 0.2, 0.85, 0.4 sort to 0.2, 0.4, 0.85 and give
        ' 0.85.
        Dim _dummiOben = Max(Abs(_etaRand_oben(0)), Abs(_etaRand_oben(Rechenpunkte)))
        Dim _dummiUnten = Max(Abs(_etaRand_unten(0)), Abs(_etaRand_unten(Rechenpunkte)))
        _absMax = Max(_dummiOben, _dummiUnten)

        ' Panels take percent, so 0.85 shows as 85; the larger of the top and bottom edge maxima
        ' is shown for edge stress.
        EtaPanel_BS_Randspannung.Value = _absMax * 100
        EtaPanel_BS_Schubspannung.Value = Max(Abs(_etaSchub(0)), Abs(_etaSchub(Rechenpunkte))) * 100

        EtaPanel_BS_Randspannung.Refresh()
        EtaPanel_BS_Schubspannung.Refresh()

        ' Two canvases are used: one matching the picture box for screen display, and a print
        ' version at page width and five times the height.
        Schubdeckung_BS = New Bitmap(PictureBox_BS_Schubdeckung.Width, PictureBox_BS_Schubdeckung.Height)
        print_Schubdeckung_BS = New Bitmap(Seitenbreite, PictureBox_BS_Schubdeckung.Height * 5)
        ' 300 dpi makes the larger print bitmap reproduce at a sensible physical size on paper.
        print_Schubdeckung_BS.SetResolution(300, 300)

        Dim schubdeckung As New SchubdeckungDraw
        Dim g As Graphics = Graphics.FromImage(Schubdeckung_BS)
        Dim g2 As Graphics = Graphics.FromImage(print_Schubdeckung_BS)

        ' Both drawings use the carrier while it is still in the fire state; moving them after the
        ' restore below would draw the cold-state coverage.
        schubdeckung.Draw(HbvTraeger, Schubdeckung_BS.Size, g)
        schubdeckung.Draw(HbvTraeger, print_Schubdeckung_BS.Size, g2)

        PictureBox_BS_Schubdeckung.Refresh()

        ' Restore phase. Every value changed above is set back before the final Berechnung, so the
        ' other checks work with the original section again.
        HbvTraeger.Brandfall = False

        HbvTraeger.Holzbalken.Balkenbreite = _Brandschutz_Breite_zwi
        HbvTraeger.VerbinderKonfiguration.Balkenbreite = _Brandschutz_Breite_zwi
        HbvTraeger.Holzbalken.Balkenhoehe = _Brandschutz_Hoehe_zwi
        ' Restored from the copy taken before the fire run, not from a default.
        HbvTraeger.Holzbalken.E_Mean_t0 = _E_Mean_t0_zw
        ' Restored to the row count captured before the fire run, undoing any change made while
        ' the carrier was in the fire state.
        HbvTraeger.VerbinderKonfiguration.Verbinderreihen = _verbinderreihen_zwi
        ' Both fire connector factors are reset to 1.0, not to their values from before the fire
        ' run.
        HbvTraeger.kmod_fi_VB_Traglast = 1.0
        HbvTraeger.kmod_fi_VB_Verschieblichkeit = 1.0
        ' Recalculates the normal design so HbvTraeger's results match the restored section again.
        HbvTraeger.Berechnung()

        ' Marks the fire check as done after everything has been restored.
        FlagBS_made = True

    End Sub

    ''' <summary>
    ''' Only checks that the impact-sound text parses as a number; non-numeric input shows the
    ''' localised error message.
    ''' </summary>
    Public Sub SchallschutzNachweis()

        If IsNumeric(Tbx_Schall_Ln_w.Text) Then
            Dim var = CDbl(Tbx_Schall_Ln_w.Text)
        Else
            MsgBox(Sprache.EM_NotNumeric)
        End If

    End Sub

    Private Sub Btn_SS_Uebernehmen_Click(sender As Object, e As EventArgs) Handles Btn_SS_Uebernehmen.Click
        ' Looks up the value in the first table of TsdMatrix: the row comes from the chosen
        ' build-up and the column from the chosen floor type. Both combo boxes need a selection,
        ' or the index lookup fails.
        Tbx_Schall_Ln_w.Text = CStr(TsdMatrix.Tables(0).Rows(ImageCmbAufbauten.SelectedIndex)(ImageCmbDeckentypen.SelectedIndex))
        SchallschutzNachweis()
    End Sub

#End Region

#Region "Event-prozeduren"

    ''' <summary>
    ''' Serialises the input state into a DataSet named Hbv5Data. Every column is added without a
    ''' type, so all values are stored as strings. Each Rows.Add call fills the columns by position,
    ''' so its arguments must stay in the same order as the Columns.Add calls.
    ''' </summary>
    Private Sub MenuItem_Save_Click(sender As Object, e As EventArgs) Handles MenuItem_save.Click
        Dim file = New DataSet("Hbv5Data")
        ' A writable culture with "." as the decimal separator. Numbers formatted with it look the
        ' same whatever the user's regional settings are. Values taken straight from control text
        ' keep whatever the user typed.
        Dim customculture As New System.Globalization.CultureInfo("")
        customculture.NumberFormat.NumberDecimalSeparator = "."

        ' Table names are the keys a reader of the file uses, so renaming one changes the file
        ' format.
        file.Tables.Add("metadata")
        file.Tables.Add("printdata")
        file.Tables.Add("geometry")
        file.Tables.Add("material")
        file.Tables.Add("comboindex")
        file.Tables.Add("usermaterial")
        file.Tables.Add("loadingcase")
        file.Tables.Add("fasterners")
        file.Tables.Add("reinforcement")
        file.Tables.Add("internalforces")
        file.Tables.Add("combinations")
        file.Tables.Add("fire")
        file.Tables.Add("acoustic")

        'Metadaten werden hier eingetragen
        file.Tables("metadata").Columns.Add("version")
        file.Tables("metadata").Columns.Add("date")
        file.Tables("metadata").Columns.Add("uiculture")
        file.Tables("metadata").Columns.Add("osplattform")
        file.Tables("metadata").Columns.Add("timberconstructioncode")
        file.Tables("metadata").Columns.Add("concreteconstructioncode")

        ' A single row: program version, today's date, installed UI culture, OS name, and the
        ' timber and concrete design codes.
        file.Tables("metadata").Rows.Add(Version.ToString, DateTime.Today.ToString, My.Computer.Info.InstalledUICulture.ToString,
                                My.Computer.Info.OSFullName, Norm.ToString, StbNorm.ToString)

        'Printdata werden eingetragen
        file.Tables("printdata").Columns.Add("project")
        file.Tables("printdata").Columns.Add("position")
        file.Tables("printdata").Columns.Add("company")
        file.Tables("printdata").Columns.Add("companylogo")

        ' Header text of the printout and the logo setting, as the ToString of SFSlogo.
        file.Tables("printdata").Rows.Add(Tbx_Ausdruck_Projekt.Text, Tbx_Ausdruck_Position.Text, RichTextBox_Seitenkopf.Text, SFSlogo.ToString)

        'geometry

        file.Tables("geometry").Columns.Add("stuetzweite")
        file.Tables("geometry").Columns.Add("schalungsdicke")
        file.Tables("geometry").Columns.Add("achsabstand")
        file.Tables("geometry").Columns.Add("schalungswichte")
        file.Tables("geometry").Columns.Add("holzwichte")
        file.Tables("geometry").Columns.Add("innenlager1_exists")
        file.Tables("geometry").Columns.Add("innenlager1_position")
        file.Tables("geometry").Columns.Add("innenlager2_exists")
        file.Tables("geometry").Columns.Add("innenlager2_position")
        file.Tables("geometry").Columns.Add("abgespriesst")
        file.Tables("geometry").Columns.Add("isdippelbaum")
        file.Tables("geometry").Columns.Add("balkenbreite")
        file.Tables("geometry").Columns.Add("balkenhoehe")
        file.Tables("geometry").Columns.Add("balkenradius")
        file.Tables("geometry").Columns.Add("plattendicke")

        file.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_rare1")
        file.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_rare2")
        file.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_perm")
        file.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_rare1")
        file.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_rare2")
        file.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_perm")

        ' Twenty-one positional values for the twenty-one columns above. The three
        ' deflection-limit formula columns take the label texts, and the three limit-value columns
        ' take the combo-box texts.
        file.Tables("geometry").Rows.Add(HbvTraeger.Stuetzweite.ToString(customculture), HbvTraeger.Schalungsdicke.ToString(customculture),
                                         HbvTraeger.BalkenAchsAbstand.ToString(customculture), HbvTraeger.Schalungswichte.ToString(customculture),
                                         HbvTraeger.Holzwichte.ToString(customculture), HbvTraeger.InnenLager1.Lager_Existiert.ToString(customculture),
                                         HbvTraeger.InnenLager1.LagerPosition.ToString(customculture), HbvTraeger.InnenLager2.Lager_Existiert.ToString(customculture),
                                         HbvTraeger.InnenLager2.LagerPosition.ToString(customculture), HbvTraeger.AbspriessungVorhanden.ToString(customculture),
                                         HbvTraeger.Holzbalken.IsDippelbaum.ToString(customculture), HbvTraeger.Holzbalken.Balkenbreite.ToString(customculture),
                                         HbvTraeger.Holzbalken.Balkenhoehe.ToString(customculture), HbvTraeger.Holzbalken.RadiusDippelbaum.ToString(customculture),
                                         HbvTraeger.BetonPlatte.Plattendicke.ToString(customculture), Lbl_Durchbiegungsbegrenzung_Rare1.Text, Lbl_Durchbiegungsbegrenzung_Rare2.Text,
                                         Lbl_Durchbiegungsbegrenzung_Perm.Text, ComboBox_DurchbiegungsbegrenzungRare1.Text, ComboBox_DurchbiegungsbegrenzungRare2.Text, ComboBox_DurchbiegungsbegrenzungPerm.Text)

        'material
        file.Tables("material").Columns.Add("holzmaterialnorm")
        file.Tables("material").Columns.Add("festigkeitsklasse")
        file.Tables("material").Columns.Add("nutzungsklasse")
        file.Tables("material").Columns.Add("betonmaterialnorm")
        file.Tables("material").Columns.Add("betonfestigkeitsklasse")
        file.Tables("material").Columns.Add("schwinddehnung")

        ' Material names and classes as text, plus the shrinkage value exactly as typed in its
        ' text box.
        file.Tables("material").Rows.Add(HbvTraeger.Holzbalken.MaterialNorm, HbvTraeger.Holzbalken.Festigkeitsklasse,
                                         HbvTraeger.Holzbalken.Nutzungsklasse.ToString, StbNorm.ToString, HbvTraeger.BetonPlatte.Festigkeitsklasse,
                                         Tbx_Belastung_Endschwindmass.Text)

        'comboindex
        file.Tables("comboindex").Columns.Add("holzmaterialnorm")
        file.Tables("comboindex").Columns.Add("festigkeitsklasse")
        file.Tables("comboindex").Columns.Add("nutzungsklasse")
        file.Tables("comboindex").Columns.Add("betonmaterialnorm")
        file.Tables("comboindex").Columns.Add("betonfestigkeitsklasse")
        file.Tables("comboindex").Columns.Add("c_nom")
        file.Tables("comboindex").Columns.Add("Stabddurchmesser_laengs")
        file.Tables("comboindex").Columns.Add("Stabddurchmesser_quer")

        ' Stores combo-box positions rather than values, so restoring them depends on the lists
        ' keeping the same item order.
        file.Tables("comboindex").Rows.Add(Cbx_System_Materialnorm.SelectedIndex, Cbx_System_Festigkeitsklasse.SelectedIndex, Cbx_System_Nkl.SelectedIndex,
                                         Cbx_System_Beton_Materialnorm.SelectedIndex, Cbx_System_FestigkeitsklasseBeton.SelectedIndex, Cbx_Stb_Betondeckung.SelectedIndex,
                                         Cbx_Stb_StabdurchmesserLaengs.SelectedIndex, Cbx_Stb_StabdurchmesserQuer.SelectedIndex)

        'Lastfälle
        file.Tables("loadingcase").Columns.Add("nr")
        file.Tables("loadingcase").Columns.Add("typ")
        file.Tables("loadingcase").Columns.Add("betrag")
        file.Tables("loadingcase").Columns.Add("position")
        file.Tables("loadingcase").Columns.Add("laenge")
        file.Tables("loadingcase").Columns.Add("montagezustand")
        file.Tables("loadingcase").Columns.Add("kled")
        file.Tables("loadingcase").Columns.Add("kategorie")
        file.Tables("loadingcase").Columns.Add("psi0")
        file.Tables("loadingcase").Columns.Add("psi1")
        file.Tables("loadingcase").Columns.Add("psi2")
        file.Tables("loadingcase").Columns.Add("herkunft")

        ' Declared once outside the loop, but every branch below assigns each of them, so no value
        ' carries over from the previous load case.
        Dim _nr As String
        Dim _kled As String
        Dim _typ As String
        Dim _betrag As String
        Dim _position As String
        Dim _laenge As String
        Dim _montagezustand As String
        Dim _lastkategorie As String
        Dim _psi0 As String
        Dim _psi1 As String
        Dim _psi2 As String
        Dim _Herkunft As String

        For Each lfk In HbvTraeger.Lastfaelle

            _nr = lfk.LastfallNummer.ToString

            ' Type codes: 1 uniform load (no position or length), 2 point load (position only), 3
            ' any other kind (position and length). Inapplicable fields are written as empty
            ' strings.
            Select Case lfk.Lastart
                Case Enums.Lastart.Gleichlast
                    _typ = "1"
                    _betrag = lfk.Betrag.ToString(customculture)
                    _position = ("")
                    _laenge = ("")
                Case Enums.Lastart.Einzellast
                    _typ = "2"
                    _betrag = lfk.Betrag.ToString(customculture)
                    _position = lfk.Position.ToString(customculture)
                    _laenge = ("")
                Case Else
                    _typ = "3"
                    _betrag = lfk.Betrag.ToString(customculture)
                    _position = lfk.Position.ToString(customculture)
                    _laenge = lfk.Laenge.ToString(customculture)
            End Select

            _montagezustand = lfk.Montagelastfall.ToString

            ' Duration classes map permanent to 1, long to 2, medium to 3, short to 4, and any
            ' other value to 5.
            Select Case lfk.KLED
                Case Enums.KLED.staendig
                    _kled = "1"
                Case Enums.KLED.lang
                    _kled = "2"
                Case Enums.KLED.mittel
                    _kled = "3"
                Case Enums.KLED.kurz
                    _kled = "4"
                Case Else
                    _kled = "5"
            End Select

            _lastkategorie = lfk.Lastkategorie.ToString
            _psi0 = lfk.psi0.ToString(customculture)
            _psi1 = lfk.psi1.ToString(customculture)
            _psi2 = lfk.psi2.ToString(customculture)
            _Herkunft = lfk.Herkunft


            ' One row per load case, in the order of HbvTraeger.Lastfaelle.
            file.Tables("loadingcase").Rows.Add(_nr, _typ, _betrag, _position, _laenge, _montagezustand, _kled, _lastkategorie,
                                                    _psi0, _psi1, _psi2, _Herkunft)

        Next

        file.Tables("fasterners").Columns.Add("verbindertyp")
        file.Tables("fasterners").Columns.Add("moeglichereihen")
        file.Tables("fasterners").Columns.Add("verbinderreihen")
        file.Tables("fasterners").Columns.Add("optibereiche")
        file.Tables("fasterners").Columns.Add("links90")
        file.Tables("fasterners").Columns.Add("rechts90")
        file.Tables("fasterners").Columns.Add("querverteilung_bsopti")
        file.Tables("fasterners").Columns.Add("symetrisch")
        file.Tables("fasterners").Columns.Add("paarweise")
        file.Tables("fasterners").Columns.Add("num01")
        file.Tables("fasterners").Columns.Add("num02")
        file.Tables("fasterners").Columns.Add("num03")
        file.Tables("fasterners").Columns.Add("num04")
        file.Tables("fasterners").Columns.Add("num05")
        file.Tables("fasterners").Columns.Add("num06")
        file.Tables("fasterners").Columns.Add("num07")
        file.Tables("fasterners").Columns.Add("num08")
        file.Tables("fasterners").Columns.Add("num09")
        file.Tables("fasterners").Columns.Add("num10")
        file.Tables("fasterners").Columns.Add("einsinnig")
        file.Tables("fasterners").Columns.Add("Tk-Erhoehung")
        file.Tables("fasterners").Columns.Add("Kser_Ansatz")

        ' A single row matching the twenty-two columns by position. It includes the number of
        ' entries in the row-count combo box and the ten NumUp values as text.
        file.Tables("fasterners").Rows.Add(Cbx_Verbinder_Verbindertyp.SelectedIndex.ToString,
                                           Cbx_Verbinder_Reihenanzahl.Items.Count,
                                           HbvTraeger.VerbinderKonfiguration.Verbinderreihen.ToString,
                                           Cbx_Verbinderanordnung_OptiBereiche.Text,
                                           HbvTraeger.Schubfuge.AuflagerLinksAnders.ToString,
                                           HbvTraeger.Schubfuge.AuflagerRechtsAnders.ToString,
                                           HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert.ToString,
                                           HbvTraeger.Schubfuge.Symmetrisch.ToString,
                                           HbvTraeger.VerbinderKonfiguration.VerbinderPaarweise.ToString,
                                           NumUp01.Value.ToString, NumUp02.Value.ToString, NumUp03.Value.ToString, NumUp04.Value.ToString,
                                           NumUp05.Value.ToString, NumUp06.Value.ToString, NumUp07.Value.ToString, NumUp08.Value.ToString, NumUp09.Value.ToString, NumUp10.Value.ToString,
                                           HbvTraeger.VerbinderKonfiguration.VerbinderPaarweise.ToString, HbvTraeger.Schubfuge.TkErhoehung.ToString, Cbx_Verbinder_Ansatz_Kser.SelectedIndex.ToString)

        file.Tables("reinforcement").Columns.Add("zso")
        file.Tables("reinforcement").Columns.Add("zsu")
        file.Tables("reinforcement").Columns.Add("erfAso")
        file.Tables("reinforcement").Columns.Add("erfAsu")
        file.Tables("reinforcement").Columns.Add("vorhAso")
        file.Tables("reinforcement").Columns.Add("vorhAsu")
        file.Tables("reinforcement").Columns.Add("erfAs_quer")
        file.Tables("reinforcement").Columns.Add("vorhAs_quer")
        file.Tables("reinforcement").Columns.Add("vorhStabdurchmesser_laengs")
        file.Tables("reinforcement").Columns.Add("vorhStabdurchmesser_quer")
        file.Tables("reinforcement").Columns.Add("vorhStababstand_laengs")
        file.Tables("reinforcement").Columns.Add("vorhStababstand_quer")
        file.Tables("reinforcement").Columns.Add("Abschnitt1As")
        file.Tables("reinforcement").Columns.Add("As1von")
        file.Tables("reinforcement").Columns.Add("As1bis")
        file.Tables("reinforcement").Columns.Add("Bewgestaffelt")
        file.Tables("reinforcement").Columns.Add("Abschnitt2As")
        file.Tables("reinforcement").Columns.Add("As2von")
        file.Tables("reinforcement").Columns.Add("As2bis")
        file.Tables("reinforcement").Columns.Add("tbx_zso")

        ' Writes one row per calculation point. Only the support values zso, erfAso and vorhAso
        ' vary with i; every other column repeats the same control value in each row.
        For i = 0 To Rechenpunkte
            ' The text-box values are multiplied by 1, 10, 100 or 1000, which converts the text to
            ' Double under the current culture before the scaling (for example "5" * 100 gives
            ' 500). This code runs outside the Try below, so non-numeric text raises an exception
            ' before any dialog appears.
            file.Tables("reinforcement").Rows.Add(HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i).ToString(customculture),
                                                        Lbl_Stb_Zs1.Text.ToString(customculture),
                                                        HbvTraeger.BetonPlatte.ErfStuetzBew(i).ToString(customculture),
                                                        (Tbx_ErfAs.Text * 100).ToString(customculture),
                                                        HbvTraeger.BetonPlatte.VorhStuetzBew(i).ToString(customculture),
                                                        (Tbx_Stb_vorhLaengsbewehrung.Text * 100).ToString(customculture),
                                                        (Tbx_Stb_ErfQuerbewehrung.Text * 100).ToString(customculture),
                                                        (Tbx_Stb_vorhQuerbewehrung.Text * 100).ToString(customculture),
                                                        (Tbx_Stb_DurchmesserLaengsbewehrung.Text * 1).ToString(customculture),
                                                        (Cbx_Stb_StabdurchmesserQuer.Text * 1).ToString(customculture),
                                                        (Tbx_Stb_StababstandLaengs.Text * 10).ToString(customculture),
                                                        (Tbx_Stb_StababstandQuer.Text * 10).ToString(customculture),
                                                        (Tbx_Stuetzbewehrung_As1.Text * 100).ToString(customculture),
                                                        (Tbx_Stuetzbewehrung_As1von.Text * 1000).ToString(customculture),
                                                        (Tbx_Stuetzbewehrung_As1bis.Text * 1000).ToString(customculture),
                                                        CheckBox_StuetzbewehrungGestaffelt.Checked.ToString,
                                                        (Tbx_Stuetzbewehrung_As2.Text * 100).ToString(customculture),
                                                        (Tbx_Stuetzbewehrung_As2von.Text * 1000).ToString(customculture),
                                                        (Tbx_Stuetzbewehrung_As2bis.Text * 1000).ToString(customculture),
                                                        Tbx_zs1.Text.ToString(customculture)
                                                        )

        Next

        file.Tables("fire").Columns.Add("Brandschutzdauer")
        ' Only the selected index of the fire-duration combo box is saved; the fire results
        ' themselves are not written.
        file.Tables("fire").Rows.Add(Cbx_BS_Dauer.SelectedIndex)

        ' Six columns, but the row below supplies five values; the last column stays empty.
        file.Tables("acoustic").Columns.Add("Deckenaufbau")
        file.Tables("acoustic").Columns.Add("Deckentyp")
        file.Tables("acoustic").Columns.Add("Schallschutznorm")
        file.Tables("acoustic").Columns.Add("erfSchall")
        file.Tables("acoustic").Columns.Add("vorhSchall")
        file.Tables("acoustic").Columns.Add("NachweisErg")

        ' Build-up, floor type and the impact-sound value under vorhSchall, where opening reads it;
        ' the other columns stay empty.
        file.Tables("acoustic").Rows.Add(ImageCmbAufbauten.SelectedIndex, ImageCmbDeckentypen.SelectedIndex, Nothing, Nothing, Tbx_Schall_Ln_w.Text)

        'Speichern
        If SaveFileDlg.ShowDialog = DialogResult.OK Then

            ' The DataSet is written only after the user confirms the dialog; cancelling discards
            ' it. Any exception from writing is caught and shown as the localised saving error.
            Try
                file.WriteXml(SaveFileDlg.FileName)
            Catch ex As Exception
                MsgBox(Sprache.EM_SavingError, MsgBoxStyle.Exclamation)
            End Try

        End If

    End Sub

#End Region

End Class
