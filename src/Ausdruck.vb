Imports DevExpress.XtraPrinting
Imports System.Drawing

''' <summary>
''' The printed calculation report of the Ausgabe tab: system, materials, loads, connectors, the
''' ultimate and serviceability checks and the sections chosen by the tab's check boxes, with the
''' print bitmaps and the print lists the user collected.
''' </summary>
Public Class Ausdruck
   Private Const nl As String = ControlChars.CrLf
   ''' <summary>
   ''' Created anew by each PrintToPaper call. Every helper in the Bausteine region adds to it, so
   ''' those helpers can only run inside PrintToPaper, after it is set.
   ''' </summary>
   Private pr As ResultPlotHBV5
   Private MainFrm As MainForm
   ''' <summary>
   ''' Holds the object that MainFrm.HbvTraeger referred to at construction. If the form later
   ''' assigns a different beam object, this field keeps the earlier one. The beam's own members,
   ''' such as BetonPlatte, are still read fresh at print time.
   ''' </summary>
   Private traeger As HbvTraeger


   ''' <summary>
   ''' Only stores the form and its beam. Nothing is built or printed until PrintToPaper runs.
   ''' </summary>
   Public Sub New(ByRef MainForm As MainForm)
      MyBase.New()
      MainFrm = MainForm
      traeger = MainFrm.HbvTraeger
   End Sub


#Region " features "
   ''' <summary>
   ''' Builds the whole report into pr section by section, then prints it once. Sections are
   ''' appended in call order, so reordering the calls below reorders the printed report.
   ''' </summary>
   Public Sub PrintToPaper()

      ' The caller has set the margins of PrintSystem; the Add order below is the print order.
      pr = New ResultPlotHBV5(MainFrm.PrintSystem, MainFrm.Firmenlogo, MainFrm.SFSlogo, True, MainFrm.RichTextBox_Seitenkopf, MainFrm.Projekt, MainFrm.Pos, Enums.ExportOptionen.print, MainFrm.Sprache.PlotString_Seite, MainFrm.Sprache.PlotString_von, MainForm.Version)

      ' The spooler window only shows progress. Show does not block, so the sections are built on
      ' the same thread while it is open.
      Dim myDS As New DruckSpooler(MainFrm.Sprache.Druckspooler_Text)
      With myDS
         .ProgressBar1.Value = 0
         .Show()
         .StartPosition = FormStartPosition.CenterScreen
         .TopLevel = True
         Systemangaben()
         .ProgressBar1.Value = 20
         Einwirkungen()
         .ProgressBar1.Value = 35
         Verbinder()
         .ProgressBar1.Value = 50
         Tragfaehigkeit()
         .ProgressBar1.Value = 60
         Gebrauchstauglichkeit()
         .ProgressBar1.Value = 70
         ' The optional sections follow the check boxes of the form. An unchecked box adds
         ' nothing, and the progress bar still moves to its next value.
         If MainFrm.CheckBox_SchwingungDrucken.Checked Then Schwingung()
         If MainFrm.CheckBox_StbDrucken.Checked Then Stahlbeton()
         .ProgressBar1.Value = 80
         If MainFrm.CheckBox_BrandschutzDrucken.Checked Then Brandschutz()
         If MainFrm.CheckBox_SchallschutzDrucken.Checked Then Schallschutz()
         .ProgressBar1.Value = 100
         ' The progress window is disposed before pr.Print, so it is already gone while printing
         ' runs.
         .Dispose()
      End With

      ' Printing happens only after every element has been added.
      pr.Print()

   End Sub
#End Region

#Region "Print "

   ''' <summary>
   ''' Prints the design code heading, the system images, then two tables: first the timber beam and
   ''' then the concrete slab.
   ''' </summary>
   Private Sub Systemangaben()
      With MainFrm
         ' The label text and Normstring are joined directly, without a separating space.
         Ueberschrift(.Lbl_Bemessungsnorm_Label.Text & .Normstring)
         Ueberschrift(.Sprache.String_Systemangaben_zum_Holztraeger)
         Bild(.print_Laengsschnitt, .Sprache.String_Statisches_System_Ansicht)
         Bild(.print_Querschnitt_ohneVB, .Lbl_PicBox_SystemQuerschnitt.Text)

         Dim dt As DataTable = Angaben(.Sprache.String_Holzbalken)
         Zeile(dt, .Lbl_System_Stuetzweite.Text, .Tbx_System_Stuetzweite.Text, "m")
         ' An internal support is listed only while its check box is ticked, so the table has
         ' between eleven and thirteen rows.
         If .CheckBox_System_Innenlager1.Checked Then Zeile(dt, .CheckBox_System_Innenlager1.Text, .Tbx_System_Innenlager1.Text, "m")
         If .CheckBox_System_Innenlager2.Checked Then Zeile(dt, .CheckBox_System_Innenlager2.Text, .Tbx_System_Innenlager2.Text, "m")
         Zeile(dt, .Lbl_System_Achsabstand.Text, .Tbx_System_Achsabstand.Text, "m")
         Zeile(dt, .Lbl_System_Nkl.Text, .Cbx_System_Nkl.Text, "")
         Zeile(dt, .Lbl_System_Materialnorm.Text, .Cbx_System_Materialnorm.Text, "")
         Zeile(dt, .Lbl_System_Festigkeitsklasse.Text, .Cbx_System_Festigkeitsklasse.Text, "")
         ' With the Dippelbaum option only the radius is listed. Otherwise width and height take
         ' its place.
         If .RadioBtn_System_Dippelbaum.Checked Then
            Zeile(dt, .Lbl_System_Radius.Text, .Tbx_System_Radius.Text, "cm")
         Else
            Zeile(dt, .Lbl_System_Balkenbreite.Text, .Tbx_System_Balkenbreite.Text, "cm")
            Zeile(dt, .Lbl_System_Balkenhoehe.Text, .Tbx_System_Balkenhoehe.Text, "cm")
         End If
         Zeile(dt, .Lbl_System_Holzwichte.Text, .Tbx_System_Holzwichte.Text, "kN/m³")
         Zeile(dt, .Lbl_System_Schalungsdicke.Text, .Tbx_System_Schalungsdicke.Text, "mm")
         Zeile(dt, .Lbl_System_Schalungswichte.Text, .Tbx_System_Schalungswichte.Text, "kN/m³")
         ' The value column shows the caption of whichever of the two radio buttons is chosen.
         Zeile(dt, .Lbl_System_Abspriessung.Text, If(.RadioBtn_System_BalkenAbgespriesst.Checked, .RadioBtn_System_BalkenAbgespriesst.Text, .RadioBtn_System_BalkenNichtAbgespriesst.Text), "")
         ' 85 + 40 + 20 = 145 mm, the full width between the margins; the same widths fit every
         ' three-column Angaben table.
         Tabelle(dt, 85, 40, 20)
         ' The note appears only for a beam that is not propped.
         If .RadioBtn_System_BalkenNichtAbgespriesst.Checked Then Text(.Sprache.String_HinweisBauzustand)

         Ueberschrift(.Sprache.String_Systemangaben_zur_Betonplatte)
         dt = Angaben(.Sprache.String_Betonplatte)
         Zeile(dt, .Lbl_System_Beton_Materialnorm.Text, .Cbx_System_Beton_Materialnorm.Text, "")
         Zeile(dt, .Lbl_System_FestigkeitsklasseBeton.Text, .Cbx_System_FestigkeitsklasseBeton.Text, "")
         Zeile(dt, .Lbl_System_Pattendicke.Text, .Tbx_System_Plattendicke.Text, "cm")
         ' The effective slab width comes from the computed plate, not from a text box. Format "0"
         ' rounds to whole millimetres, so 1234.6 prints as 1235.
         Zeile(dt, .Sprache.String_mitwirkende_Plattenbreite, traeger.BetonPlatte.EffPlattenbreite.ToString("0"), "mm")
         ' A check box prints as "x" when ticked and "-" otherwise.
         Zeile(dt, .CheckBox_System_Ortbeton.Text, If(.CheckBox_System_Ortbeton.Checked, "x", "-"), "")
         Zeile(dt, .Lbl_System_Beton_kEFaktor.Text, .Cbx_System_Beton_kEFaktor.Text, "")
         Zeile(dt, .Lbl_Belastung_Endschwindmass.Text, .Tbx_Belastung_Endschwindmass.Text, "‰")
         Tabelle(dt, 85, 40, 20)
      End With
   End Sub


   Private Sub Einwirkungen()
      With MainFrm
         Ueberschrift(.Sprache.String_Charakteristische_Einwirkungen_auf_das_System)
         Bild(.print_LastGrafik, .Sprache.String_Einwirkungen_auf_das_System)

         ' The columns of the load grid, filled from the load cases the beam computes with:
         ' point loads in kN, the others in kN/m², positions and lengths in m.
         Dim dt As New DataTable(.Lbl_Belastung_Normauswahl.Text & " " & .Cbx_Belastung_Normauswahl.Text)
         ' Grid column 6 is skipped. That is the combo column whose cells the standard selection
         ' fills with "code - text" entries. This leaves ten columns, matching the ten values
         ' added per row and the ten widths given to Tabelle.
         For Each k As Integer In {0, 1, 2, 3, 4, 5, 7, 8, 9, 10}
            dt.Columns.Add(.DataGridView_Belastung.Columns(k).HeaderText)
         Next
         ' Becomes True if any load case is a point load. It then adds the punching note after the
         ' table.
         Dim Punktlast As Boolean = False
         For Each lf As Lastfall In traeger.Lastfaelle
            Dim Position As String = ""
            Dim Laenge As String = ""
            If lf.Lastart = Enums.Lastart.Einzellast Then Punktlast = True
            ' Positions and lengths are held in mm and printed in m, so 2500 becomes "2.50". A
            ' uniform load gets no position, and only a block load gets a length.
            If lf.Lastart <> Enums.Lastart.Gleichlast Then Position = (lf.Position / 1000).ToString("0.00")
            If lf.Lastart = Enums.Lastart.Blocklast Then Laenge = (lf.Laenge / 1000).ToString("0.00")
            ' The values must follow the column order built above. Rows.Add throws if given more
            ' values than the table has columns.
            dt.Rows.Add(lf.LastfallNummer.ToString, lf.Bezeichnung, lf.BetragInkN.ToString("0.00"), Position, Laenge, KledText(lf.KLED),
                        lf.psi0.ToString("0.0#"), lf.psi1.ToString("0.0#"), lf.psi2.ToString("0.0#"), lf.Herkunft)
         Next
         ' 11 + 19 + 22 + 15 + 15 + 17 + 9 + 9 + 9 + 19 = 145 mm.
         Tabelle(dt, 11, 19, 22, 15, 15, 17, 9, 9, 9, 19)
         Text(.Lbl_Belastung_HinweisMontage.Text)
         If Punktlast Then Text(.Sprache.String_HinweisDurchstanzen)
      End With
   End Sub


   Private Sub Verbinder()
      With MainFrm
         Ueberschrift(.Sprache.String_Nachweis_der_SOLLAVO_Verbundschrauben)
         Bild(.print_VB_Anordnung, .Sprache.String_Optimierte_Verbinderverteilung)
         Bild(.print_VB_Schubdeckung, .Sprache.String_Schubdeckungslinie_fuer_die_maßgebende_Lastkombination)

         Dim dt As DataTable = Angaben(.Sprache.String_SOLLAVO_Verbinder)
         Zeile(dt, .Lbl_Verbinder_Verbindertyp.Text, .Cbx_Verbinder_Verbindertyp.Text, "")
         Zeile(dt, .Lbl_Verbinder_Reihenanzahl.Text, traeger.VerbinderKonfiguration.Verbinderreihen.ToString, .Sprache.String_Reihen)
         Zeile(dt, .CheckBox_Verbinder_paarweise.Text, If(.CheckBox_Verbinder_paarweise.Checked, "x", "-"), "")
         Zeile(dt, .Lbl_Verbinderanordnung_Optimierungsbereiche.Text, .Cbx_Verbinderanordnung_OptiBereiche.Text, "")
         ' The required number is copied from the label text, so it prints exactly as the form
         ' shows it.
         Zeile(dt, .Sprache.String_Benoetigte_Stueckzahl, .Lbl_Verbinder_aktuelleAnzahl.Text, "")
         Tabelle(dt, 85, 40, 20)
      End With
   End Sub


   Private Sub Tragfaehigkeit()
      With MainFrm
         Ueberschrift(.Sprache.String_Nachweise_im_Grenzzustand_der_Tragfaehigkeit)
         ' Three lines in one comment block: the load-combination choice, then the governing
         ' combination for moment and for shear, joined by nl.
         Text(.Lbl_Tragfaehigkeit_AuswahlLFK.Text & nl & .Lbl_MaxLfk_Biegemoment.Text & " " & .Lbl_Tragfaehigkeit_maxLFK_Moment.Text & nl &
              .Lbl_MaxLfk_Querkraft.Text & " " & .Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text)

         Dim dt As DataTable = Nachweise(.Sprache.String_Nachweise_der_Tragfaehigkeit)
         ' The beam holds utilisation as a fraction, so 0.87 becomes 87 %. The two EtaPanel values
         ' below are passed unscaled, so they must already be percentages.
         Ausnutzung(dt, .Lbl_Tragfaehigkeit_Randpsannung.Text & " " & .Sprache.String_zum_Zeitpunkt_t0, traeger.MaxEtaRand_t0 * 100)
         Ausnutzung(dt, .Lbl_Tragfaehigkeit_Randpsannung.Text & " " & .Sprache.String_zum_Zeitpunkt_too, traeger.MaxEtaRand_too * 100)
         Ausnutzung(dt, .Lbl_Tragfaehigkeit_Schubspannung.Text & " " & .Sprache.String_zum_Zeitpunkt_t0, traeger.MaxEtaSchub_t0 * 100)
         Ausnutzung(dt, .Lbl_Tragfaehigkeit_Schubspannung.Text & " " & .Sprache.String_zum_Zeitpunkt_too, traeger.MaxEtaSchub_too * 100)
         Ausnutzung(dt, .Lbl_Verbinder_EtaSchraubenumriss.Text & " " & .Sprache.String_Holz, .EtaPanel_Verbinder_Schraubenumriss.Value)
         Ausnutzung(dt, .Lbl_Verbinder_EtaSchraubenumriss.Text & " " & .Sprache.String_Beton, .EtaPanel_Stb_Schraubenumriss.Value)
         Tabelle(dt, 85, 15, 15, 15, 15)

         ' The collected diagrams print directly after the ultimate-limit-state table.
         If .CheckBox_Druck_DrucklisteGZT.Checked Then Druckliste(.PrintElementeGZT)
      End With
   End Sub


   Private Sub Gebrauchstauglichkeit()
      With MainFrm
         Ueberschrift(.Sprache.String_Nachweis_der_Einhaltung_der_Durchbiegungsgrenzwerte)

         Dim dt As DataTable = Angaben(.Gbx_Durchbiegungsbeschraenkung.Text)
         ' Each limit prints as "l / " followed by the chosen divisor, for example "l / 300".
         Zeile(dt, .Lbl_DurchbiegungsbegrenzungRare.Text & " " & .Lbl_Durchbiegungsbegrenzung_Rare1.Text, "l / " & .ComboBox_DurchbiegungsbegrenzungRare1.Text, "")
         Zeile(dt, .Lbl_DurchbiegungsbegrenzungRare.Text & " " & .Lbl_Durchbiegungsbegrenzung_Rare2.Text, "l / " & .ComboBox_DurchbiegungsbegrenzungRare2.Text, "")
         Zeile(dt, .Lbl_DurchbiegungsbegrenzungPerm.Text & " " & .Lbl_Durchbiegungsbegrenzung_Perm.Text, "l / " & .ComboBox_DurchbiegungsbegrenzungPerm.Text, "")
         Zeile(dt, .Lbl_Gebrauchstauglichkeit_wc.Text, .Tbx_Gebrauchstauglichkeit_wc.Text, "mm")
         Tabelle(dt, 85, 40, 20)

         dt = Nachweise(.Lbl_Gebrauchtauglichkeit_Ausnutzung.Text)
         Ausnutzung(dt, .Lbl_Durchbiegungsnachweis_Feld1.Text, .EtaPanel_Durchbiegungsnachweis1.Value)
         Ausnutzung(dt, .Lbl_Durchbiegungsnachweis_Feld2.Text, .EtaPanel_Durchbiegungsnachweis2.Value)
         ' The third field is left empty where the design code has no third check.
         If .Lbl_Durchbiegungsnachweis_Feld3.Text <> "" Then Ausnutzung(dt, .Lbl_Durchbiegungsnachweis_Feld3.Text, .EtaPanel_Durchbiegungsnachweis3.Value)
         Tabelle(dt, 85, 15, 15, 15, 15)

         ' Runs only when the print-list check box is ticked.
         If .CheckBox_Druck_DrucklisteGGT.Checked Then Druckliste(.PrintElementeGGT)
      End With
   End Sub


   Private Sub Schwingung()
      With MainFrm
         Ueberschrift(.Sprache.String_Nachweise_zum_Schwingungsverhalten_nach_EN_1995)
         ' Uses its own four columns: description, actual value, limit and unit. There is no
         ' verdict column, so no row is marked.
         Dim dt As New DataTable(.GroupBoxSchwingungsnachweis.Text)
         For Each Spalte As String In {.Sprache.Printlist_Bezeichnung, .Sprache.String_Ist_Wert, .Sprache.String_Grenzwert, .Sprache.String_Einheit}
            dt.Columns.Add(Spalte)
         Next
         ' The input rows leave the limit empty. Only the last four rows compare an actual value
         ' with a limit.
         Zeile(dt, .Lbl_Flaechemasse.Text, .tbx_Flaechenmasse.Text, "", "kg/m²")
         Zeile(dt, .Lbl_Deckenbreite.Text, .Tbx_Deckenbreite.Text, "", "m")
         Zeile(dt, .Lbl_Daempfungsmasz.Text, .ComboBox_Daempfungsmasz.Text, "", "")
         Zeile(dt, .Lbl_Schwingungen_Steifigkeit.Text, .Lbl_Schwingungen_Steifigkeit_Em.Text, "", "kNm²")
         Zeile(dt, .Lbl_Schwingungen_Durchbiegung.Text, .Tbx_DurchbiegungSchwingung.Text, .Tbx_Grenz_Schwingung_Durchbiegung.Text, "mm")
         Zeile(dt, .Lbl_Schwingungen_Eigenfrequenz.Text, .Tbx_Eigenfrequenz.Text, .Tbx_Grenz_Eigenfrequenz.Text, "Hz")
         Zeile(dt, .Lbl_Schwingungen_Einzellastdurchbiegung.Text, .Tbx_Sondernachweis1.Text, .Tbx_Grenz_Sondernachweis1.Text, .Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Text)
         Zeile(dt, .Lbl_Schwingungen_Impuls.Text, .Tbx_Sondernachweis2.Text, .Tbx_Grenz_Sondernachweis2.Text, .Lbl_Schwingungen_Einheit_Impuls.Text)
         ' 100 + 15 + 15 + 15 = 145 mm.
         Tabelle(dt, 100, 15, 15, 15)
      End With
   End Sub


   Private Sub Stahlbeton()
      With MainFrm
         Ueberschrift(.Sprache.String_Stahlbetonnachweis_im_Grenzzustand_der_Tragfaehigkeit)
         Bild(.print_StahlbetonGrafik, .Lbl_Stahlbeton_Ueberschrift.Text)

         Dim dt As DataTable = Angaben(.GroupBox_Stahlbetonnachweis_Eingangswerte.Text)
         Zeile(dt, .Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Text, .Lbl_Stahlbeton_MaszgLKStb.Text, "")
         Zeile(dt, .Lbl_Stb_Bezeichnung_Festigkeitsklasse.Text, .Lbl_Stb_Festigkeitsklasse.Text, "")
         Zeile(dt, .Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Text, .Lbl_Stb_DruckfestigkeitBeton.Text, "N/mm²")
         Zeile(dt, .Lbl_Stb_Bezeichnung_Stahlfestigkeit.Text, .Tbx_Stb_ZugfestigkeitStahl.Text, "N/mm²")
         Zeile(dt, .Lbl_Stb_Bezeichnung_Med.Text, .Lbl_Stb_Med.Text, "kNm")
         Zeile(dt, .Lbl_Stb_Bezeichnung_Ned.Text, .Lbl_Stb_Ned.Text, "kN")
         ' The cover row takes its caption from Label71.
         Zeile(dt, .Label71.Text, .Cbx_Stb_Betondeckung.Text, "mm")
         Zeile(dt, .Lbl_StbBeton_Stabdurchmesser_Laengs.Text, .Cbx_Stb_StabdurchmesserLaengs.Text, "mm")
         Zeile(dt, .Sprache.String_zs, .Lbl_Stb_Zs1.Text, "mm")
         Zeile(dt, .Lbl_Stb_Bezeichnung_MuehEds.Text, .Tbx_Stb_MuehEds.Text, "")
         Tabelle(dt, 85, 40, 20)

         ' Provided against required reinforcement per metre, as the tab compares them.
         dt = Nachweise(.GrpBox_Bewehrungswahl.Text)
         ' The bar rows have no limit and no verdict, so both cells stay empty and the row still
         ' fills all five columns.
         Zeile(dt, .Lbl_StbBeton_StabdurchmesserTragrichtung.Text, .Tbx_Stb_DurchmesserLaengsbewehrung.Text, "", "mm", "")
         Zeile(dt, .Lbl_StbBeton_StababstandTragrichtung.Text, .Tbx_Stb_StababstandLaengs.Text, "", "cm", "")
         ' Both texts go through ParseDbl. Provided 3.93 against required 3.50 gives "OK"; any
         ' smaller provided value gives "!!!".
         Zeile(dt, .Sprache.String_Bewehrung_Tragrichtung, .Tbx_Stb_vorhLaengsbewehrung.Text, .Tbx_ErfAs.Text, "cm²/m",
               If(ParseDbl(.Tbx_Stb_vorhLaengsbewehrung.Text) >= ParseDbl(.Tbx_ErfAs.Text), "OK", "!!!"))
         Zeile(dt, .Lbl_StbBeton_StabdurchmesserQuerrichtung.Text, .Cbx_Stb_StabdurchmesserQuer.Text, "", "mm", "")
         Zeile(dt, .Lbl_StbBeton_StababstandQuerrichtung.Text, .Tbx_Stb_StababstandQuer.Text, "", "cm", "")
         Zeile(dt, .Sprache.String_Bewehrung_Querrichtung, .Tbx_Stb_vorhQuerbewehrung.Text, .Tbx_Stb_ErfQuerbewehrung.Text, "cm²/m",
               If(ParseDbl(.Tbx_Stb_vorhQuerbewehrung.Text) >= ParseDbl(.Tbx_Stb_ErfQuerbewehrung.Text), "OK", "!!!"))
         Tabelle(dt, 85, 15, 15, 15, 15)
         ' The slab check leaves the warning empty while the section suffices.
         If .Lbl_Stb_Warnung.Text <> "" Then Text(.Lbl_Stb_Warnung.Text)
      End With
   End Sub


   Private Sub Brandschutz()
      With MainFrm
         Ueberschrift(.Sprache.String_Spannungsnachweise_im_Brandfall)
         ' The note is printed only for the Dippelbaum option, above the images.
         If .RadioBtn_System_Dippelbaum.Checked Then Text(.Sprache.String_Hinweis_Brandschutz_Dippelbaum)
         Bild(.print_Querschnitt_BS, .Sprache.String_Querschnitt_im_Brandfall)
         Bild(.print_Schubdeckung_BS, .Lbl_BS_Pic_Schubdeckung.Text)

         Dim dt As DataTable = Angaben(.GroupBox_BS_Kennwerte.Text)
         Zeile(dt, .Lbl_BS_geforderte_BS_Dauer.Text, .Cbx_BS_Dauer.Text, "min")
         Zeile(dt, .Lbl_BS__String_Abbrandtrate.Text, .Lbl_BS_Abbrandrate.Text, "mm/min")
         ' The captions Label47 to Label56 pair with the design values listed beside them. Row
         ' order here is print order.
         Zeile(dt, .Label47.Text, .Lbl_BS_fm_d_fi.Text, "N/mm²")
         Zeile(dt, .Label48.Text, .Lbl_BS_fc_0_d_fi.Text, "N/mm²")
         Zeile(dt, .Label49.Text, .Lbl_BS_fc_90_d_fi.Text, "N/mm²")
         Zeile(dt, .Label50.Text, .Lbl_BS_ft_0_d_fi.Text, "N/mm²")
         Zeile(dt, .Label51.Text, .Lbl_BS_ft_90_d_fi.Text, "N/mm²")
         Zeile(dt, .Label52.Text, .Lbl_BS_fv_d_fi.Text, "N/mm²")
         Zeile(dt, .Label53.Text, .Lbl_BS_E_d_fi.Text, "N/mm²")
         Zeile(dt, .Label56.Text, .Lbl_BS_kmod_fi_trag.Text, "")
         Zeile(dt, .Label54.Text, .Lbl_BS_kmod_fi_verschieb.Text, "")
         Tabelle(dt, 85, 40, 20)

         ' The heading joins the check label and the fire standard label with one space.
         dt = Nachweise(.Lbl_BS_Nachweis_des_Brandschutzes.Text & " " & .Lbl_BS_Brandschutznorm.Text)
         Ausnutzung(dt, .Lbl_BS_AusnutzungRandspannung.Text, .EtaPanel_BS_Randspannung.Value)
         Ausnutzung(dt, .Lbl_BS_AusnutzungSchub.Text, .EtaPanel_BS_Schubspannung.Value)
         Tabelle(dt, 85, 15, 15, 15, 15)
      End With
   End Sub


   ''' <summary>
   ''' Prints one three-row table and a fixed note. It has no images and no verdicts.
   ''' </summary>
   Private Sub Schallschutz()
      With MainFrm
         Ueberschrift(.Sprache.String_Schallschutzprognose_ohne_Waende)
         Dim dt As DataTable = Angaben(.Sprache.Tabpage_SS)
         Zeile(dt, .Lbl_SS_Deckenaufbau.Text, .ImageCmbAufbauten.Text, "")
         Zeile(dt, .Lbl_SS_Deckentyp.Text, .ImageCmbDeckentypen.Text, "")
         Zeile(dt, .Lbl_SS_TSD.Text, .Tbx_Schall_Ln_w.Text, "dB")
         Tabelle(dt, 85, 40, 20)
         ' The note is always printed, whatever the values are.
         Text(.Sprache.Lbl_SS_Hinweis_Werte)
      End With
   End Sub

#End Region

#Region "Bausteine "

   ' The headline measures trailing spaces: two of them lengthen the gray bar, so the title
   ' never wraps in a bar of exactly its own width.
   Private Sub Ueberschrift(ByVal Titel As String)
      ' Each heading is preceded by an empty comment, so sections are separated by the same gap.
      Abstand()
      Dim pt As New PrintingBigHeadline
      pt.FreierText = Titel & "  "
      pr.Add(pt)
   End Sub


   Private Sub Text(ByVal Inhalt As String)
      ' Every free text also gets the gap above it.
      Abstand()
      Dim pt As New PrintingTextComent
      pt.FreierText = Inhalt
      pr.Add(pt)
   End Sub


   ' Tables and images end right below their last line; an empty comment leaves 5 mm.
   Private Sub Abstand()
      Dim pt As New PrintingTextComent
      pt.FreierText = ""
      pr.Add(pt)
   End Sub


   ' The diagrams the user took over into a print list.
   Private Sub Druckliste(ByVal Liste As ArrayList)
      ' Each element is cast to IPrintable as it is read. An element that does not implement it
      ' throws InvalidCastException.
      For Each item As IPrintable In Liste
         pr.Add(item)
      Next
   End Sub


   ' A picture box that was never painted has no print bitmap; it is left out.
   Private Sub Bild(ByVal Grafik As Bitmap, ByVal Hinweis As String)
      ' The hint is stored with the image and passed with it to pr.
      If Grafik Is Nothing Then Return
      Dim pi As New PrintingImage(Grafik)
      pi.Hint = Hinweis
      pr.Add(pi)
   End Sub


   ' Description, value and unit.
   Private Function Angaben(ByVal Titel As String) As DataTable
      ' The column names come from the language strings, and Tabelle uses them as keys for the
      ' widths. Two equal strings would make Columns.Add throw a DuplicateNameException.
      Dim dt As New DataTable(Titel)
      dt.Columns.Add(MainFrm.Sprache.Printlist_Bezeichnung)
      dt.Columns.Add(MainFrm.Sprache.String_Ist_Wert)
      dt.Columns.Add(MainFrm.Sprache.String_Einheit)
      Return dt
   End Function


   ' Description, value, limit, unit and verdict; PrintingTable marks rows ending in "!!!" yellow.
   Private Function Nachweise(ByVal Titel As String) As DataTable
      Dim dt As DataTable = Angaben(Titel)
      ' SetOrdinal(2) moves the limit between value and unit. The order becomes description,
      ' value, limit, unit, verdict, matching the five widths used for these tables.
      dt.Columns.Add(MainFrm.Sprache.String_Grenzwert).SetOrdinal(2)
      dt.Columns.Add(MainFrm.Sprache.String_Nachweis)
      Return dt
   End Function


   ' Utilisation in percent against 100 %.
   Private Sub Ausnutzung(ByVal dt As DataTable, ByVal Bezeichnung As String, ByVal Eta As Double)
      ' The verdict uses the unrounded value. An Eta of 100.4 prints as "100" yet gets "!!!",
      ' while 99.6 prints as "100" with "OK".
      Zeile(dt, Bezeichnung, Eta.ToString("0"), "100", "%", If(Eta <= 100, "OK", "!!!"))
   End Sub


   ' The labels of the tabs end in ":" or "="; the table has its own columns.
   Private Sub Zeile(ByVal dt As DataTable, ByVal Bezeichnung As String, ByVal ParamArray Werte() As String)
      Dim r As DataRow = dt.NewRow
      ' The first Trim exposes the sign, TrimEnd removes it, and the last Trim drops the space
      ' left before it. For example, " M = " becomes "M".
      r(0) = Bezeichnung.Trim().TrimEnd(":"c, "="c).Trim()
      ' Werte fill the columns after the description, in order. Passing more values than columns
      ' throws, and missing ones leave their cells empty.
      For i As Integer = 0 To Werte.Length - 1
         ' A Nothing value is stored as an empty string, so no cell prints as null.
         r(i + 1) = If(Werte(i), "")
      Next
      dt.Rows.Add(r)
   End Sub


   ' Column widths in mm; the A4 page leaves 145 mm between the margins.
   Private Sub Tabelle(ByVal dt As DataTable, ByVal ParamArray Breiten() As Single)
      Dim pt As New PrintingTable(dt)
      ' Breiten must have at least one entry per column, or indexing throws. Extra entries are
      ' ignored.
      For i As Integer = 0 To dt.Columns.Count - 1
         pt.ColumnWidths(dt.Columns(i).ColumnName) = Breiten(i)
      Next
      ' The row count is taken after all rows are added, so Tabelle must come last for each table.
      pt.RowCount = dt.Rows.Count
      pt.StepRows = 1
      pr.Add(pt)
   End Sub


   ''' <summary>
   ''' Maps the load duration class to its text in the current language. Any value other than the
   ''' four named classes prints as very short.
   ''' </summary>
   Private Function KledText(ByVal Kled As Enums.KLED) As String
      Select Case Kled
         Case Enums.KLED.staendig
            Return MainFrm.Sprache.String_staendig
         Case Enums.KLED.lang
            Return MainFrm.Sprache.String_lang
         Case Enums.KLED.mittel
            Return MainFrm.Sprache.String_mittel
         Case Enums.KLED.kurz
            Return MainFrm.Sprache.String_kurz
         Case Else
            Return MainFrm.Sprache.String_sehr_kurz
      End Select
   End Function

#End Region

End Class
