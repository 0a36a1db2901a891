''' <summary>
''' Holds every user-visible text of the program in one language, each as a public String field. The
''' constructor fills the fields once from a single column of the language XML file, and the
''' instance never reloads. Switching language therefore means building a new Sprachdaten with the
''' other column name. Several fields are read from the same row of the file, so editing that row
''' changes every field that shares it.
''' </summary>
Public Class Sprachdaten
    ''' <summary>
    ''' Name of the language column in the XML table, stored as passed to the constructor and
    ''' returned by Sprache. It is a column name, not a position, because it goes to DataRow.Item as
    ''' a String. Column names are matched exactly first, then without regard to letter case.
    ''' </summary>
    Private LangIndex As String

    'Allgemeines_______________________________
    'Menu
    Public EM_ErrorWhileLoadingBetondatas As String
    ''' <summary>
    ''' The EM_ fields hold message texts, and those the constructor fills are read from keys equal
    ''' to their own field names, so for them a search in the language file for the field name finds
    ''' the row. All fields are public and writable. Any code holding the instance can overwrite a
    ''' text, and nothing restores the loaded value short of building a new instance.
    ''' </summary>
    Public EM_ErrorWhileLoadingCompanyDatas As String
    Public EM_ErrorWhileLoadingOmegaTables As String
    Public EM_ErrorWhileReadingMaterialDatas As String
    Public EM_ErrorWhileSavingCompanyDatas As String
    Public EM_FileIsNotCreatedFor As String
    Public EM_LoadingFileFailed As String
    Public EM_MissingCompanyLogo As String
    Public EM_MissingCompynyLogo As String
    Public EM_MissingConfigFile As String
    Public EM_MissingLanguageDatas As String
    Public EM_NotNumeric As String
    Public EM_OnlyOneDeadWeight As String
    Public EM_SystemDatasNotFullfilled As String
    Public EM_SavingError As String
    Public EM_KeineStaendigenLasten As String
    Public EM_KeineVeraenderlichenLasten As String
    Public EM_OpenNorm As String
    Public EM_Stuetzbewehrung As String
    Public EM_OldVersion As String
    Public EM_SystemTab As String
    Public EM_Config As String

    Public DateiToolStripMenuItem_Datei As String 'als MenuItem habe ich leider schon allg. Sachen.
    ''' <summary>
    ''' MenuItem_new, MenuItem_open, MenuItem_save and MenuItem_quit have English names but read the
    ''' German keys MenuItem_Neu, MenuItem_Oeffnen, MenuItem_Speichern and MenuItem_Beenden. A
    ''' search in the language file for any of these four field names therefore finds nothing.
    ''' </summary>
    Public MenuItem_new As String
    Public MenuItem_open As String
    Public MenuItem_save As String
    Public MenuItem_quit As String

    ''' <summary>
    ''' ToolStripMenuItem_Optionen and ToolStripMenuItem_Hilfe read the keys MenuItem_Optionen and
    ''' MenuItem_Hilfe. ToolStripMenuItem_Zulassung reads a key equal to its own full name. The
    ''' ToolStripMenuItem_ prefix therefore does not tell whether the key carries it.
    ''' </summary>
    Public ToolStripMenuItem_Optionen As String
    Public MenuItem_Bemessungsnorm As String
    Public MenuItem_Sprache As String

    Public ToolStripMenuItem_Hilfe As String
    Public MenuItem_Doks As String
    Public MenuItem_Info As String
    Public ToolStripMenuItem_Zulassung As String

    'Seitenkominationen_________________________________________
    Public TabPage_System As String
    Public TabPage_Belastung As String
    Public TabPage_Biegezug As String
    Public TabPage_Verbinderanordnung As String
    Public TabPage_Tragfaehigkeit As String
    Public TabPage_Gebrauchstauglichkeit As String
    Public TabPage_Brandschutz As String
    Public TabPage_Schallschutz As String
    Public TabPage_Stahlbeton As String
    Public TabPage_Ausgabe As String
    Public TabPage_Info As String

    '1 System____________
    Public Lbl_Abstand_vom_linken_Traegerende As String
    Public Lbl_Bemessungsnorm As String
    Public Lbl_PicBox_System As String '"Systemansicht"
    Public Lbl_PicBox_SystemQuerschnitt As String '"Querschnitt"
    ''' <summary>
    ''' Most Lbl_System_ labels read keys without the System_ part. Lbl_System_Stuetzweite reads
    ''' Lbl_Stuetzweite and Lbl_System_Nkl reads Lbl_Nutzungsklasse. The Schalungsdicke,
    ''' Schalungswichte, Holzwichte, Materialnorm and Festigkeitsklasse labels follow the same
    ''' pattern with Lbl_ keys of their last word.
    ''' </summary>
    Public Lbl_System_Stuetzweite As String
    Public Lbl_System_Achsabstand As String
    Public Lbl_System_Nkl As String
    Public Lbl_System_Schalungsdicke As String
    Public Lbl_System_Schalungswichte As String
    Public Lbl_System_Holzwichte As String
    Public Lbl_System_Abspriessung As String
    Public Lbl_System_Materialnorm As String
    Public Lbl_System_Festigkeitsklasse As String
    ''' <summary>
    ''' Lbl_System_Balkenbreite and Lbl_System_Balkenhoehe read the keys Lbl_Traegerbreite and
    ''' Lbl_Traegerhoehe, so the word in the key differs from the word in the field name.
    ''' </summary>
    Public Lbl_System_Balkenbreite As String
    Public Lbl_System_Balkenhoehe As String
    ''' <summary>
    ''' Read from Lbl_Dippelbaum_Radius, a different row from String_Radius further down, so the two
    ''' radius texts are edited separately and can differ within one language.
    ''' </summary>
    Public Lbl_System_Radius As String
    Public Lbl_System_Beton_Materialnorm As String
    Public Lbl_System_FestigkeitsklasseBeton As String
    ''' <summary>
    ''' The field name is spelled Pattendicke, but the key it reads is Lbl_Plattendicke. Renaming
    ''' the field needs no change in the file; changing the key would need the row renamed in the
    ''' file too.
    ''' </summary>
    Public Lbl_System_Pattendicke As String

    '2 Belastung_________
    Public Lbl_Belastung_Normauswahl As String
    ''' <summary>
    ''' Read from Lbl_Endschwindmass; the Belastung_ part of the field name is not in the key.
    ''' </summary>
    Public Lbl_Belastung_Endschwindmass As String
    Public Lbl_Hinweis As String

    '3 Biegezug______________________
    Public Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich As String
    ''' <summary>
    ''' Read from String_Bewehrung_Stuetzbereich, a String_ key rather than an Lbl_ key, so editing
    ''' that row changes this label's text.
    ''' </summary>
    Public Lbl_Stuetzbewehrung As String
    Public Lbl_Stuetzbewehrung_PosHilfe As String

    '4 Verbinderanordnung_______________________
    Public Lbl_Verbinder_Verbindertyp As String
    Public Lbl_Verbinder_Reihenanzahl As String
    Public Lbl_Verbinderanordnung_Optimierungsbereiche As String
    ''' <summary>
    ''' Read from Lbl_Verbinderanzahl, a key that differs from the field name.
    ''' </summary>
    Public Lbl_Verbinder_BeschriftungaktuelleAnzahl As String
    Public Lbl_Verbinder_EtaRandHolz As String
    ''' <summary>
    ''' Lbl_Verbinder_EtaSchub reads Lbl_Bauzustand_EtaV, and Lbl_Gebrauchtauglichkeit_Ausnutzung
    ''' reads Lbl_Bauzustand_EtaW. The two keys differ only in their last letter, so exchanging them
    ''' in the file swaps the two labels without any error.
    ''' </summary>
    Public Lbl_Verbinder_EtaSchub As String
    ''' <summary>
    ''' Lbl_Verbinder_EtaSchraubenumriss and Lbl_StbBeton_EtaSchraubenumriss are both filled from
    ''' the key String_Ausnutzung Schraubenumrissflaeche, which contains a space. Both fields end up
    ''' with the same text, and the file row must keep that space or Find returns Nothing and the
    ''' constructor throws.
    ''' </summary>
    Public Lbl_Verbinder_EtaSchraubenumriss As String
    Public Lbl_Verbinder_Abstaende As String

    ''' <summary>
    ''' CurveErfAs reads String_erf_Laengsbewehrung and CurveNormBet reads String_Normalkraft_Beton.
    ''' No other field reads either key, so these rows feed only the curve captions.
    ''' </summary>
    Public CurveErfAs As String
    Public CurveNormBet As String
    Public CurveMomentBet As String
    ''' <summary>
    ''' Reads String_Biegesteifigkeit_Beton, while the field String_BiegesteifigkeitBeton reads
    ''' String_BiegesteifigkeitBeton. The keys differ by one underscore, which case-insensitive
    ''' matching does not bridge, so they are two rows that must both exist and are edited
    ''' separately.
    ''' </summary>
    Public CurveBiegesteifigkeitBeton As String
    Public CurveNormHolz As String
    Public CurveMomentHolz As String
    Public CurveQuerkraftHolz As String
    Public Tracker_Stuetzbewehrung_Positionstext As String


    '5 Tragfaehigkeit_______________________
    Public Lbl_Tragfaehigkeit_AuswahlLFK As String
    ''' <summary>
    ''' Lbl_Tragfaehigkeit_Randpsannung reads Lbl_EtaHolzSpannung, and
    ''' Lbl_Tragfaehigkeit_Schubspannung reads Lbl_Optimierung_Etapanel_Schub0; neither key
    ''' resembles its field name.
    ''' </summary>
    Public Lbl_Tragfaehigkeit_Randpsannung As String
    Public Lbl_Tragfaehigkeit_Schubspannung As String
    Public Lbl_Tragfaehigkeit_Position As String

    '6 Gebrauchstauglichkeit__________________
    Public Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil As String
    Public Lbl_Gebrauchtauglichkeit_Ausnutzung As String
    Public Lbl_Flaechemasse As String
    Public Lbl_Deckenbreite As String

    Public Lbl_Schwingungen_Durchbiegung As String
    Public Lbl_Schwingungen_Eigenfrequenz As String 'String_Eigenfrequenz
    Public Lbl_Daempfungsmasz As String
    Public Lbl_Schwingungen_Einzellastdurchbiegung As String
    Public Lbl_Schwingungen_Impuls As String
    Public Lbl_Schwingungen_Grenzwerte As String

    Public Lbl_Bild_Deckenbreite As String
    Public Lbl_Schwingungen_NachweisOK As String

    Public Lbl_Stahlbeton_Ueberschrift As String
    Public Lbl_Stahlbeton_Bezeichnung_MaszgLKStb As String
    ''' <summary>
    ''' The reinforced concrete labels mostly read keys without the Stb part.
    ''' Lbl_Stb_Bezeichnung_Festigkeitsklasse reads Lbl_BeschriftungBeton, DruckfestigkeitBeton
    ''' reads Lbl_Betondruckfestigkeit and Stahlfestigkeit reads Lbl_Betonstahlfestigkeit. The
    ''' required and provided reinforcement labels read Lbl_erfAsl, Lbl_vorhAsl, Lbl_erfAsq and
    ''' Lbl_vorhAsq.
    ''' </summary>
    Public Lbl_Stb_Bezeichnung_Festigkeitsklasse As String
    ''' <summary>
    ''' Read from GroupBox_Schnittgroessen, a GroupBox_ key, although the field name begins with
    ''' Lbl_.
    ''' </summary>
    Public Lbl_StbBeton_Schnittgroessen As String
    Public Lbl_Stb_Bezeichnung_DruckfestigkeitBeton As String
    ''' <summary>
    ''' Read from Lbl_Stabdurchmesser, which is a separate row from Lbl_Stabdurchmesser_laengs and
    ''' Lbl_Stabdurchmesser_quer used by the diameter labels below.
    ''' </summary>
    Public Lbl_StbBeton_Stabstahl_Geometrie As String
    Public Lbl_Stb_Bezeichnung_Stahlfestigkeit As String
    Public Lbl_StbBeton_Stabdurchmesser_Laengs As String
    Public Lbl_StbBeton_ErfLaengsbewehrung As String
    Public Lbl_StbBeton_StabdurchmesserTragrichtung As String
    Public Lbl_StbBeton_StababstandTragrichtung As String
    Public Lbl_StbBeton_VorhLaengsbewehrung As String
    Public Lbl_StbBeton_ErfQuerbewehrung As String
    Public Lbl_StbBeton_StabdurchmesserQuerrichtung As String
    Public Lbl_StbBeton_StababstandQuerrichtung As String
    Public Lbl_StbBeton_VorhQuerbewehrung As String
    Public Lbl_StbBeton_EtaSchraubenumriss As String

    ''' <summary>
    ''' Read from Lbl_StahlbetonnachweisOK, not from a key with the field's own name.
    ''' </summary>
    Public Lbl_Stb_NachweisOK As String

    '7 Ausgabe______________
    Public Lbl_Ausdruck_Projekt As String
    ''' <summary>
    ''' Read from the short key Lbl_Pos.
    ''' </summary>
    Public Lbl_Ausdruck_Position As String
    Public Lbl_Poshilfe As String
    Public Lbl_Biegezug_Hinweis As String

    'Checkbox Texte________________________
    Public Lbl_Stuetzbereich_HinweisEinfeld As String
    Public CheckBox_System_Innenlager1 As String
    Public CheckBox_System_Innenlager2 As String
    ''' <summary>
    ''' The two support checkboxes read CheckBox_VB90links and CheckBox_VB90rechts. The print
    ''' checkboxes after them read CheckBox_Druck_ keys: CheckBox_Druck_Schwingungen,
    ''' CheckBox_Druck_Brandschutz, CheckBox_Druck_Schallschutz and
    ''' CheckBox_Druck_Stahlbetonberechnung.
    ''' </summary>
    Public CheckBox_Verbinder_AuflagerLinks90 As String
    Public CheckBox_Verbinder_AuflagerRechts90 As String
    Public CheckBox_SchwingungDrucken As String
    Public CheckBox_BrandschutzDrucken As String
    Public CheckBox_SchallschutzDrucken As String
    Public CheckBox_StbDrucken As String
    Public CheckBox_Druck_DrucklisteGZT As String
    Public CheckBox_Druck_DrucklisteGGT As String
    Public CheckBox_DontShowAgain As String
    'RadioButton Texte_______________________
    Public RadioBtn_System_BalkenNichtAbgespriesst As String
    Public RadioBtn_System_BalkenAbgespriesst As String
    Public RadioButton_Verbinder_Gleichverteilung As String
    Public RadioButton_Verbinder_Brandschutzverteilung As String
    ''' <summary>
    ''' The t0 and too radio buttons read RadioButton_Zeitpunkt_t0 and RadioButton_Zeitpunkt_too.
    ''' These rows are separate from String_zum_Zeitpunkt_t0 and String_zum_Zeitpunkt_too, so the
    ''' button captions and the String_ phrases for the same two times are translated separately.
    ''' </summary>
    Public RadioButton_Tragfaehigkeit_t0 As String
    Public RadioButton_Tragfaehigkeit_too As String
    ''' <summary>
    ''' The two cross-section radio buttons read RadioButton_Balken and RadioButton_Dippelbaum, not
    ''' keys with the RadioBtn_System_ prefix.
    ''' </summary>
    Public RadioBtn_System_Rechteckquerschnitt As String
    Public RadioBtn_System_Dippelbaum As String

    'Buttontexte_________________________
    Public Btn_Schwingungsnachweis As String
    Public Btn_EmpfehlungDurchbiegung As String
    Public btn_Belastung_ZeileLoeschen As String
    Public ZustandI_Btn_Berechnung As String
    Public Btn_Stuetzbewehrung_As_uebernehmen As String
    Public Btn_Verbinder_Symmetrie As String
    Public Btn_Verbinderanordnung_Berechnung As String
    Public Btn_Tragfaehigkeit_InDruckliste As String
    Public Btn_ErgebnisseGebrauchstauglichkeitUebernehmen As String
    ''' <summary>
    ''' The logo and page-header buttons read Btn_EditLogo, Btn_LoadSeitenkopf and
    ''' Btn_SaveSeitenkopf. These rows are separate from String_Seitenkopf_laden and
    ''' String_Seitenkopf_speichern, so a change to one does not carry over to the other.
    ''' </summary>
    Public Btn_Ausgabe_LogoLaden As String
    Public Btn_Ausdruck_SeitenkopfLaden As String
    Public Btn_Ausdruck_SeitenkopfSpeichern As String
    Public Btn_RemovePrintElementsGZT As String
    Public Btn_RemovePrintElementsGGT As String
    ''' <summary>
    ''' Read from the key Btn_Durckstart, spelled exactly so. A file row with any other spelling is
    ''' not found, and the constructor throws.
    ''' </summary>
    Public Btn_Ausdruck_Drucken As String
    Public Btn_Export_Dxf As String

    'Gruppenboxcaptions______________
    Public Gbx_Traegergeometrie As String
    Public Gbx_Innenauflager As String
    Public Gbx_Holzquerschnitt As String
    Public Gbx_Betonquerschnitt As String
    Public Gbx_Durchbiegungsbeschraenkung As String
    Public GroupBox_Stuetzbewehrung As String
    Public GrpBox_Bewehrung_Biegezugbereich As String
    Public Gbx_Verbinderandordung_Querrichtung As String
    Public Gbx_Verbinder_Auflager As String
    Public GroupBox_Tragfaehigkeit_Auswahl_zeit As String
    Public GroupBox_Tragfaehigkeit_Auslastung As String
    Public GroupBox_Gebrauchtauglichkeit_Durchbiegung As String
    Public GroupBoxSchwingungsnachweis As String
    Public GroupBox_Stahlbetonnachweis_Eingangswerte As String
    Public GrpBox_Bewehrungswahl As String
    ''' <summary>
    ''' GrpBox_Ausgabe_Seitenkopf reads GroupBox_Seitenkopf, and GroupBox_ZuDruckendeElemente reads
    ''' GroupBox_Drucken_Elemente.
    ''' </summary>
    Public GrpBox_Ausgabe_Seitenkopf As String
    Public GroupBox_ZuDruckendeElemente As String
    Public GroupBox_DrucklisteTragfaehigkeit As String
    Public GroupBox_DrucklisteGebrauchstauglichkeit As String
    Public Groupbox_BS_Baustoffkennwerte_Brand As String

    Public Schwingung_Einzellastdurchbiegung As String
    Public Schwingung_Impuls As String
    Public Schwingung_Resonanz As String
    Public Schwingung_Fersenauftritt As String

    'Printlistbezeichnung________________
    Public Printlist_Bezeichnung As String

    'Lasttypen
    Public String_Gleichlast As String
    Public String_Einzellast As String
    Public String_Blocklast As String
    'Lastarten
    Public String_StaendigeLast As String
    Public String_VeraenderlicheLast As String
    Public String_KLED As String
    '2. Lastarten
    Public String_staendig As String
    ''' <summary>
    ''' The five load duration names from String_staendig to String_sehr_kurz all read keys equal to
    ''' their field names. String_KLED, declared just above them, is read much later in the
    ''' constructor.
    ''' </summary>
    Public String_lang As String
    Public String_mittel As String
    Public String_kurz As String
    Public String_sehr_kurz As String

    'Neuer Werkstoff
    Public Dlg_EigeneWerkstoffe_caption As String
    Public Dlg_EigeneWerkstoffe_ButtonText As String

    ''' <summary>
    ''' Dlg_Neustart and String_Neustart are separate rows, as are Dlg_EigeneWerkstoffe_caption and
    ''' String_Hinweis_EigeneWerkstoffe. Editing one row does not change its partner.
    ''' </summary>
    Public Dlg_Neustart As String
    Public Dlg_Lastwechsel As String
    Public Druckspooler_Text As String
    'Textbausteine__________________________
    Public String_Berechnung As String
    Public String_Position As String
    Public String_Projekt As String
    Public String_Eigengewicht As String
    Public String_KertoS_nach_BAZ As String
    Public String_Bemessungswerte_der As String
    Public String_Benutzerwerkstoffe As String
    ''' <summary>
    ''' This key and several others carry umlauts, ß, μ or ω, and the constructor looks them up with
    ''' exactly those characters. The language file's declared encoding must match its bytes so the
    ''' XML reader yields the same characters; otherwise these keys can fail to match, and the
    ''' constructor throws.
    ''' </summary>
    Public String_Betondruckfestigkeit_überschritten As String
    Public String_Biegemomente_im_Beton As String
    Public String_Biegemomente_im_Holz As String
    Public String_Ergebnisse_für As String
    ''' <summary>
    ''' String_Gurtkräfte and String_Gurtkraft are two separate rows, one plural with ä and one
    ''' singular without, and both must exist in the file.
    ''' </summary>
    Public String_Gurtkräfte As String
    Public String_HinweisSeitenkopf As String
    Public String_Kerto As String
    Public String_KLEDS_DIN_EC As String
    Public String_KLEDS_SIA_DIN As String
    Public String_Kategorie As String
    Public String_Lage_des_Bewehrungsschwerpunktes_nicht_sinnvoll As String
    Public String_Lasttypen As String
    Public String_Neustart As String
    ''' <summary>
    ''' String_Querkräfte_im_Holz and String_Querkraefte_Holz are different keys, the first with ä
    ''' and im, the second with ae and without im. CurveQuerkraftHolz reads the second one.
    ''' </summary>
    Public String_Querkräfte_im_Holz As String
    Public String_Seitenkopf_laden As String
    Public String_Seitenkopf_speichern As String
    Public String_Spannungsverlauf As String
    Public String_zum_Zeitpunkt As String
    Public String_entspricht As String
    Public String_Stahlbetonnachweis_im_Grenzzustand_der_Tragfaehigkeit As String
    Public String_LastBetonage As String
    Public String_TraegerNichtUnterstellt As String
    Public String_Feuerwiderstandsdauer As String
    Public String_min_Plattendicke As String
    Public String_Wy As String
    Public String_A As String
    Public String_BemessungHolzBetonVerbundträgers As String
    Public String_Betrag As String
    Public String_Breite As String
    Public String_Charakteristische_Einwirkungen_auf_das_System As String
    Public String_Charakteristische_Festigkeitswerte_des_Holztraegers As String
    Public String_Dicke As String
    Public String_Einwirkungen_auf_das_System As String
    Public String_Einwirkungsdauer As String
    Public String_Festigkeitsklasse As String
    Public String_Festigkeitswerte_Bemessungswerte_des_Holzträgers As String
    Public String_Herkunft As String
    Public String_Hoehe As String
    Public String_Iy As String
    Public String_Laenge As String
    Public String_Lastart As String
    Public String_Lasttyp As String
    Public String_LF As String
    Public String_Modifikation As String
    Public String_nach As String
    Public String_nach_DIN_1052_2004_Tabelle_F5 As String
    Public String_nach_EN_1995 As String
    Public String_nach_SIA_265 As String
    Public String_Schalung As String
    Public String_Statisches_System_Ansicht As String
    Public String_Statisches_System_Schnitt As String
    Public String_Stuetzweite As String
    Public String_Systemangaben_zum_Holztraeger As String
    Public String_Systemangaben_zur_Betonplatte As String
    Public String_mitwirkende_Plattenbreite As String
    Public String_Bemessungsprogramm As String
    Public Splash_Programmbezeichnung As String
    ''' <summary>
    ''' The text comes from the language file row Splash_Version like every other field, so it
    ''' changes only when that row is edited.
    ''' </summary>
    Public Splash_Version As String

    Public String_von As String
    Public String_bis As String
    Public String_gestaffelt As String
    Public String_Abstand As String
    Public String_zum_Zeitpunkt_too As String
    Public String_Ausnutzungsgrad_der_Randspannung As String
    Public String_Bemessungswerte_der_Holzfestigkeit_nach_DIN1052_2004 As String
    Public String_Bemessungswerte_der_Holzfestigkeit_nach_EN_1991 As String
    Public String_Bemessungswerte_der_Holzfestigkeit_nach_SIA_265 As String
    Public String_Zulaessige_Spannungen_nach_DIN_1052_alt As String
    ''' <summary>
    ''' This key uses oe before ß, while String_Bemessungswerte_der_Schnittgrößen_zum_Zeitpunkttoo
    ''' uses ö and has no underscore before too. Find matches both as written, so the file must
    ''' repeat each spelling exactly.
    ''' </summary>
    Public String_Bemessungswerte_der_Schnittgroeßen_zum_Zeitpunkt_t0 As String
    Public String_Fkl As String
    Public String_Gurtkraft As String
    Public String_Maßgebende_Lastkombination As String
    Public String_Momente_Beton As String
    Public String_Momente_Holz As String
    Public String_Nachweis As String
    Public String_Nachweis_der_Schubspannungen_zum_Zeitpunkt_t0_und_too As String
    Public String_Nachweis_Randspannung_oben As String
    Public String_Nachweis_Randspannung_unten As String
    Public String_Nachweise_der_Tragfaehigkeit As String
    Public String_Nachweise_im_Grenzzustand_der_Tragfaehigkeit As String
    Public String_Optimierte_Verbinderverteilung As String
    Public String_Ort_x As String
    Public String_Querkraefte_Holz As String
    Public String_Reihen As String
    Public String_Schnittgroeßen_zum_Zeitpunkt_t0 As String
    Public String_Schubdeckungslinie_fuer_die_maßgebende_Lastkombination As String
    Public String_Schubfluss As String
    Public String_Schubspannungen_zum_Zeitpunkt_t0_und_too As String
    Public String_zum As String
    Public String_Einheit As String
    Public String_Erlaeuterungen As String
    Public String_Geschwindigkeit_Fersenauftritt As String
    Public String_Gl As String
    Public String_Grenzwert As String
    Public String_Ist_Wert As String
    Public String_Quasi_Staendig_wirkende_Deckenmasse As String
    Public String_Quelle As String
    Public String_Schwingbeschleunigung As String
    Public String_Schwinggeschwindigkeit As String
    Public String_Voraussetzungen As String
    Public String_HinweisNurNutzlasten As String
    Public String_Speichern_Erfolgreich As String
    Public String_Hinweis_EigeneWerkstoffe As String
    Public String_1_Eigenfrequenz As String
    Public String_Deckenfeldbreite As String
    Public String_Durchbiegung As String
    Public String_Durchbiegung_unter_Einzellast As String
    Public String_Bemessungswerte_der_Schnittgrößen_zum_Zeitpunkttoo As String
    Public String_Betonplatte As String
    Public String_Bewehrung_Querrichtung As String
    Public String_Bewehrung_Tragrichtung As String
    Public String_Charakteristische_Zugfestigkeit_des_Bewehrungsstahls As String
    Public String_Durchbiegungsanteile_im_Grenzzustand_der_Gebrauchstauglichkeit As String
    Public String_Durchmesser As String
    Public String_erforderlich As String
    Public String_Festigkeitswerte_des_Holzträgers_nach_DIN_1052_alt As String
    Public String_Hinweis As String
    Public String_HinweisDurchstanzen As String
    Public String_M_Ed As String
    Public String_N_Ed As String
    Public String_Nachweis_der_Einhaltung_der_Durchbiegungsgrenzwerte As String
    Public String_Nachweis_der_SOLLAVO_Verbundschrauben As String
    Public String_Nachweis_der_SOLLAVO_Verbundschrauben_im_Grenzzustand_der_Tragfähigkeit As String
    Public String_Nachweise_ueber_die_Einhaltung_der_Grenzwerte As String
    Public String_Nachweise_zum_Schwingungsverhalten_nach_EN_1995 As String
    Public String_req_As As String
    Public String_Schnittgroeßen_zum_Zeitpunkt_too As String
    Public String_zs As String
    Public String_zum_Zeitpunkt_t0 As String
    Public String_μ_Eds As String
    Public String_ω As String
    Public String_d As String
    Public String_HinweisBauzustand As String
    Public String_Hinweis_Brandschutz_Dippelbaum As String

    'Verbinder
    Public String_SOLLAVO_Verbinder As String
    Public String_Benoetigte_Stueckzahl As String

    'Druckspooler
    Public String_Gewaehlte_Bewehrung As String
    Public String_benutzerdefiniert As String

    Public PlotString_Seite As String
    Public PlotString_von As String

    'Message Dlg
    Public String_PasswordDlg_1 As String
    Public String_PasswordDlg_2 As String
    Public String_WrongPassword As String
    Public String_Brandschutznachweis_nach As String
    Public String_Bs_Norm_DIN4102 As String
    Public String_Bs_Norm_EC1995_1_2 As String
    Public String_Bs_Norm_Sia As String
    Public String_Bs_geforderte_Feuerwiderstandsdauer As String
    Public String_Bs_Nachweis_fuehren As String
    Public String_Abbrandrate As String
    Public String_Schubdeckungslinie_BS As String
    Public String_Querschnitt_im_Brandfall As String
    Public String_Spannungsnachweise_im_Brandfall As String
    Public String_Vorbohren As String
    Public String_Hinweis_Kerto As String

    'Schallschutz
    Public String_Schallschutzprognose As String
    Public String_Deckenmasse As String
    Public String_bewertetes_Luftschalldaemmmass As String
    Public String_bewertetes_Trittschalldaemmmass As String
    Public String_erf_Luftschalldaemmmass As String
    Public String_erf_Trittschalldaemmmass As String
    Public String_Quelle_erf_Schallschutzdaemmmasze As String

    'fehlende Texte
    Public String_Auflagerkraefte As String
    Public String_BiegesteifigkeitBeton As String
    Public String_Radius As String
    ''' <summary>
    ''' EM_Mindestquerschnitte, EM_Plattendicke, EM_Schalungsdicke and EM_SinnvolleWerte are
    ''' declared and read apart from the other EM_ fields. They are read the same way, from keys
    ''' equal to their names.
    ''' </summary>
    Public EM_Mindestquerschnitte As String
    Public EM_Plattendicke As String
    Public EM_Schalungsdicke As String
    Public EM_SinnvolleWerte As String
    Public String_Abspriessung As String

    Public Lbl_MaxLfk_Biegemoment As String
    Public Lbl_MaxLfk_Querkraft As String

    Public Lbl_BS_Pic_Restquerschnitt As String
    Public Lbl_BS_Pic_Schubdeckung As String

    Public String_Iterationen As String
    ''' <summary>
    ''' Tabpage_SS and TabPage_Schallschutz are distinct fields. Their keys differ in more than
    ''' letter case, so they are two rows, and the two tab caption texts can differ.
    ''' </summary>
    Public Tabpage_SS As String
    Public GroupBox_SS_Eingabe As String

    Public Lbl_SS_Hinweis_Werte As String
    Public Lbl_SS_Deckenmasse As String
    Public Lbl_SS_Stahlbetonplatte As String
    Public Lbl_SS_Schalung As String
    Public Lbl_SS_ZusatzMasse As String
    Public Btn_Schall_MasseBerechen As String
    Public Lbl_SS_ErsatzmasseHolz As String
    Public Lbl_SS_BewertetesLuftschalldaemmmass As String
    Public Lbl_SS_Gefachbereich As String
    Public Lbl_SS_Rippenbereich As String
    Public Lbl_SS_GesamtSchalldaemmmass As String
    Public Lbl_SS_WertEditierbar As String
    Public Btn_Schall_Berechnen As String
    Public Lbl_SS_Trittschalldaemmmass As String
    Public Lbl_SS_AequivalentesTSD As String
    Public Lbl_SS_TSMinderung As String
    Public Lbl_SS_GesamtTSD As String
    Public Lbl_SS_WertEditierbar2 As String

    Public GroupBox_SS_Anforderungen_Schallschutz As String
    Public Lbl_SS_AnforderungenGemaess As String
    Public Btn_Schall_AnforderungDok As String
    Public Lbl_SS_erfSchalldaemmmass As String
    Public Lbl_SS_erfTSD As String

    Public Lbl_Schall_Nachweisergebnis As String

    ''' <summary>
    ''' String_Nachweis_erfolgreich and String_Nachweis_nicht_erfolgreich are separate rows. Find
    ''' compares whole keys, so a key that starts with the same letters as another is never taken
    ''' for it.
    ''' </summary>
    Public String_Nachweis_erfolgreich As String
    Public String_Nachweis_nicht_erfolgreich As String

    Public String_OffeneDecke As String
    Public String_GeschlDeckeMitEinschub As String
    Public String_Massivholzdecke As String
    Public String_Beton As String
    Public String_Holz As String
    Public String_Holzschalung As String
    Public String_Holzbalken As String
    Public String_Einschub As String
    Public String_Rohrputz As String
    Public String_Zementestrich As String
    Public String_Mineralwolle As String
    Public String_Gipsfaser As String
    Public String_Holzweichfaser As String
    Public String_EPS As String
    Public String_AGEPAN_TEP As String
    Public String_ohne As String

    Public String_Deckentyp As String
    Public String_Deckenbelag As String
    Public String_Konstruktionsskizze As String
    Public String_Schraubenumrisslaenge As String

    Public Lbl_SS_Deckenaufbau As String
    Public Lbl_SS_Deckentyp As String

    Public String_Publikation As String
    Public String_Werte_Uebernehmen As String

    ''' <summary>
    ''' UpdateQuestion, Btn_Update and Msg_Update come from three separate rows, each keyed with its
    ''' own field name.
    ''' </summary>
    Public UpdateQuestion As String
    Public Lbl_Belastung_HinweisMontage As String
    Public String_Schallschutzprognose_ohne_Waende As String

    Public String_bezogene_Druckzonenhoehe As String
    Public String_Betonquerschnitt_zu_gering As String

    Public Btn_Update As String
    Public Msg_Update As String
    Public Lbl_Belastung_Hinweis_LF1 As String
    Public HinweisVerbOpti As String
    Public HinweisBrandschutz As String
    Public Lbl_Biegesteifigkeit_Schwingung As String

    Public CheckBox_Verbinder_paarweise As String
    Public CheckBox_Verbinder_TkErhoehung As String
    Public Btn_Verbinder_Info25 As String
    Public Hinweis_Erhoehung25 As String


    Public Lbl_Verbinder_Ansatz_Kser As String
    Public FertigteilelementOrtbeton As String

    ''' <summary>
    ''' Abbrandtiefe and Restquerschnitt read keys with no prefix at all. Lbl_BS_Pic_Restquerschnitt
    ''' reads its own, separate row.
    ''' </summary>
    Public Abbrandtiefe As String
    Public Restquerschnitt As String

    Public Ueberhoehung As String

    Public kmodfiR_Verbindertragfaehigkeit As String
    Public kmodfiku_Verschiebungsmodul As String

    '#################################################

    Public Sub New(ByVal SprachIndex As String, ByVal UserData_Dir As String)
        ' Reads the language file into a DataSet and copies one text per field from it. The file's
        ' first table must hold every key used below in its first column. SprachIndex must name a
        ' column of that table, and that column must have a value in every row looked up. A
        ' missing key, a missing column or an empty cell makes the constructor throw, so the
        ' caller gets no instance at all.
        Dim aDS As New DataSet
        ' PrimaryKey takes an array of columns; with one element, the first column alone becomes
        ' the key that Rows.Find searches.
        Dim aDC(0) As DataColumn

        ' Without a schema, ReadXml infers the tables from the element structure and types every
        ' inferred column as String. The DataSet lives only inside this constructor, so changes to
        ' the file after construction are never seen by this instance.
        Try
            ' The file name is fixed in this line, so a language file under another name needs
            ' this code changed. Folder and name are joined by plain concatenation with a
            ' backslash, so a folder passed with a trailing backslash yields a doubled separator
            ' in the path.
            aDS.ReadXml(UserData_Dir & "\languages20250116.xml")
        Catch ex As Exception
            ' Execution goes on after the message. With no table loaded, Tables(0) below throws,
            ' so a missing or unreadable file still ends the constructor with an exception.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Set before the lookups, because every Item call below reads it.
        LangIndex = SprachIndex
        'Festlegen New Primary Key
        aDC(0) = aDS.Tables(0).Columns(0)
        ' Rows.Find works only on a table with a primary key; without this step every lookup below
        ' throws MissingPrimaryKeyException. Setting the key also enforces that the first column
        ' is unique and never null. A duplicated key, compared without regard to letter case by
        ' default, or a row with no key makes this assignment throw.
        aDS.Tables(0).PrimaryKey = aDC

        ' This applies to every lookup below. Find returns Nothing for an unknown key, so the
        ' chained Item throws NullReferenceException. Item with an unknown column name throws
        ' ArgumentException. A cell that is absent in that row comes back as DBNull and fails the
        ' implicit conversion to String with InvalidCastException. The implicit Object-to-String
        ' assignment needs Option Strict Off. Keys often differ from field names, as with
        ' MenuItem_Datei here, so renaming a field needs no change in the file, but renaming a key
        ' does.
        DateiToolStripMenuItem_Datei = aDS.Tables(0).Rows.Find("MenuItem_Datei").Item(LangIndex)
        ' Traced for a column passed as English: Find locates the row whose key cell is
        ' MenuItem_Neu, and Item(English) returns that row's cell in the English column. If the
        ' file names the column ENGLISH, Item still finds it case-insensitively. A column named En
        ' does not match, and Item throws.
        MenuItem_new = aDS.Tables(0).Rows.Find("MenuItem_Neu").Item(LangIndex)
        MenuItem_open = aDS.Tables(0).Rows.Find("MenuItem_Oeffnen").Item(LangIndex)
        MenuItem_save = aDS.Tables(0).Rows.Find("MenuItem_Speichern").Item(LangIndex)
        MenuItem_quit = aDS.Tables(0).Rows.Find("MenuItem_Beenden").Item(LangIndex)

        ToolStripMenuItem_Optionen = aDS.Tables(0).Rows.Find("MenuItem_Optionen").Item(LangIndex)
        ' MenuItem_Bemessungsnorm and MenuItem_Sprache read keys equal to their field names,
        ' unlike the Optionen entry on the line above.
        MenuItem_Bemessungsnorm = aDS.Tables(0).Rows.Find("MenuItem_Bemessungsnorm").Item(LangIndex)
        MenuItem_Sprache = aDS.Tables(0).Rows.Find("MenuItem_Sprache").Item(LangIndex)

        ToolStripMenuItem_Hilfe = aDS.Tables(0).Rows.Find("MenuItem_Hilfe").Item(LangIndex)
        MenuItem_Doks = aDS.Tables(0).Rows.Find("MenuItem_Doks").Item(LangIndex)
        MenuItem_Info = aDS.Tables(0).Rows.Find("MenuItem_Info").Item(LangIndex)
        ToolStripMenuItem_Zulassung = aDS.Tables(0).Rows.Find("ToolStripMenuItem_Zulassung").Item(LangIndex)

        ' Apart from TabPage_Verbinderanordnung, every tab caption in this group reads a key equal
        ' to its field name.
        TabPage_System = aDS.Tables(0).Rows.Find("TabPage_System").Item(LangIndex)
        TabPage_Belastung = aDS.Tables(0).Rows.Find("TabPage_Belastung").Item(LangIndex)
        TabPage_Biegezug = aDS.Tables(0).Rows.Find("TabPage_Biegezug").Item(LangIndex)
        ' The key is TabPage_Verbinder, not the field name.
        TabPage_Verbinderanordnung = aDS.Tables(0).Rows.Find("TabPage_Verbinder").Item(LangIndex)
        TabPage_Tragfaehigkeit = aDS.Tables(0).Rows.Find("TabPage_Tragfaehigkeit").Item(LangIndex)
        TabPage_Gebrauchstauglichkeit = aDS.Tables(0).Rows.Find("TabPage_Gebrauchstauglichkeit").Item(LangIndex)
        TabPage_Brandschutz = aDS.Tables(0).Rows.Find("TabPage_Brandschutz").Item(LangIndex)
        TabPage_Schallschutz = aDS.Tables(0).Rows.Find("TabPage_Schallschutz").Item(LangIndex)
        TabPage_Stahlbeton = aDS.Tables(0).Rows.Find("TabPage_Stahlbeton").Item(LangIndex)
        TabPage_Ausgabe = aDS.Tables(0).Rows.Find("TabPage_Ausgabe").Item(LangIndex)
        TabPage_Info = aDS.Tables(0).Rows.Find("TabPage_Info").Item(LangIndex)


        Lbl_Abstand_vom_linken_Traegerende = aDS.Tables(0).Rows.Find("Lbl_Abstand_vom_linken_Traegerende").Item(LangIndex)
        Lbl_Bemessungsnorm = aDS.Tables(0).Rows.Find("Lbl_Bemessungsnorm").Item(LangIndex)
        Lbl_PicBox_System = aDS.Tables(0).Rows.Find("Lbl_Systemansicht").Item(LangIndex)
        Lbl_PicBox_SystemQuerschnitt = aDS.Tables(0).Rows.Find("Lbl_Querschnitt").Item(LangIndex)
        Lbl_System_Stuetzweite = aDS.Tables(0).Rows.Find("Lbl_Stuetzweite").Item(LangIndex)
        ' Reads Lbl_Balkenabstand, a key worded differently from the field name Achsabstand.
        Lbl_System_Achsabstand = aDS.Tables(0).Rows.Find("Lbl_Balkenabstand").Item(LangIndex)
        Lbl_System_Nkl = aDS.Tables(0).Rows.Find("Lbl_Nutzungsklasse").Item(LangIndex)
        Lbl_System_Schalungsdicke = aDS.Tables(0).Rows.Find("Lbl_Schalungsdicke").Item(LangIndex)
        Lbl_System_Schalungswichte = aDS.Tables(0).Rows.Find("Lbl_Schalungswichte").Item(LangIndex)
        Lbl_System_Holzwichte = aDS.Tables(0).Rows.Find("Lbl_Holzwichte").Item(LangIndex)
        Lbl_System_Abspriessung = aDS.Tables(0).Rows.Find("Lbl_System_Abspriessung").Item(LangIndex)
        Lbl_System_Materialnorm = aDS.Tables(0).Rows.Find("Lbl_Materialnorm").Item(LangIndex)
        Lbl_System_Festigkeitsklasse = aDS.Tables(0).Rows.Find("Lbl_Festigkeitsklasse").Item(LangIndex)
        Lbl_System_Balkenbreite = aDS.Tables(0).Rows.Find("Lbl_Traegerbreite").Item(LangIndex)
        Lbl_System_Balkenhoehe = aDS.Tables(0).Rows.Find("Lbl_Traegerhoehe").Item(LangIndex)
        Lbl_System_Radius = aDS.Tables(0).Rows.Find("Lbl_Dippelbaum_Radius").Item(LangIndex)
        ' Keeps the System_ part in its key. Lbl_System_Materialnorm above reads Lbl_Materialnorm
        ' instead, so the two material standard labels come from separate rows.
        Lbl_System_Beton_Materialnorm = aDS.Tables(0).Rows.Find("Lbl_System_Beton_Materialnorm").Item(LangIndex)
        ' Reads Lbl_FestigkeitsklasseBeton, a row separate from Lbl_Festigkeitsklasse two lines
        ' above and from Lbl_BeschriftungBeton, which Lbl_Stb_Bezeichnung_Festigkeitsklasse reads.
        Lbl_System_FestigkeitsklasseBeton = aDS.Tables(0).Rows.Find("Lbl_FestigkeitsklasseBeton").Item(LangIndex)
        Lbl_System_Pattendicke = aDS.Tables(0).Rows.Find("Lbl_Plattendicke").Item(LangIndex)
        Lbl_Belastung_Normauswahl = aDS.Tables(0).Rows.Find("Lbl_Belastung_Normauswahl").Item(LangIndex)
        Lbl_Belastung_Endschwindmass = aDS.Tables(0).Rows.Find("Lbl_Endschwindmass").Item(LangIndex)
        ' Reads the String_Hinweis row, the same one that fills String_Hinweis further down; both
        ' always hold the same text.
        Lbl_Hinweis = aDS.Tables(0).Rows.Find("String_Hinweis").Item(LangIndex)

        ' Reads Lbl_Schwerpunktsabstand_Stuetzbewehrung, whose wording differs from the field
        ' name, so the field name cannot be used to search the file for this text.
        Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich = aDS.Tables(0).Rows.Find("Lbl_Schwerpunktsabstand_Stuetzbewehrung").Item(LangIndex)
        Lbl_Stuetzbewehrung = aDS.Tables(0).Rows.Find("String_Bewehrung_Stuetzbereich").Item(LangIndex)
        ' Shares the Lbl_Poshilfe row with the field Lbl_Poshilfe.
        Lbl_Stuetzbewehrung_PosHilfe = aDS.Tables(0).Rows.Find("Lbl_Poshilfe").Item(LangIndex)

        ' Reads the String_ key String_Verbindertyp, not an Lbl_ key.
        Lbl_Verbinder_Verbindertyp = aDS.Tables(0).Rows.Find("String_Verbindertyp").Item(LangIndex)
        Lbl_Verbinder_Reihenanzahl = aDS.Tables(0).Rows.Find("Lbl_Verbinder_Reihenanzahl").Item(LangIndex)
        ' Reads Lbl_Optimierungsbereiche, without the Verbinderanordnung part of the field name.
        Lbl_Verbinderanordnung_Optimierungsbereiche = aDS.Tables(0).Rows.Find("Lbl_Optimierungsbereiche").Item(LangIndex)
        Lbl_Verbinder_BeschriftungaktuelleAnzahl = aDS.Tables(0).Rows.Find("Lbl_Verbinderanzahl").Item(LangIndex)
        ' Shares the String_Ausnutzungsgrad_der_Randspannung row with the field of that name.
        Lbl_Verbinder_EtaRandHolz = aDS.Tables(0).Rows.Find("String_Ausnutzungsgrad_der_Randspannung").Item(LangIndex)
        Lbl_Verbinder_EtaSchub = aDS.Tables(0).Rows.Find("Lbl_Bauzustand_EtaV").Item(LangIndex)
        'hier such ich mir nen wohl verloren gegangenen Text zusammen..
        Lbl_Verbinder_EtaSchraubenumriss = aDS.Tables(0).Rows.Find("String_Ausnutzung Schraubenumrissflaeche").Item(LangIndex)
        ' Reads Lbl_Verbinderabstaende, a key that differs from the field name.
        Lbl_Verbinder_Abstaende = aDS.Tables(0).Rows.Find("Lbl_Verbinderabstaende").Item(LangIndex)

        ' Shares the Lbl_Bezeichnung_MaszgLKStb row with Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.
        Lbl_Tragfaehigkeit_AuswahlLFK = aDS.Tables(0).Rows.Find("Lbl_Bezeichnung_MaszgLKStb").Item(LangIndex)
        Lbl_Tragfaehigkeit_Randpsannung = aDS.Tables(0).Rows.Find("Lbl_EtaHolzSpannung").Item(LangIndex)
        Lbl_Tragfaehigkeit_Schubspannung = aDS.Tables(0).Rows.Find("Lbl_Optimierung_Etapanel_Schub0").Item(LangIndex)
        ' The position label is keyed Tracker1 in the file.
        Lbl_Tragfaehigkeit_Position = aDS.Tables(0).Rows.Find("Tracker1").Item(LangIndex)

        Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil = aDS.Tables(0).Rows.Find("Lbl_Durchbiegungsanteil").Item(LangIndex)
        Lbl_Gebrauchtauglichkeit_Ausnutzung = aDS.Tables(0).Rows.Find("Lbl_Bauzustand_EtaW").Item(LangIndex)
        Lbl_Flaechemasse = aDS.Tables(0).Rows.Find("Lbl_Flaechenmasse").Item(LangIndex)
        Lbl_Deckenbreite = aDS.Tables(0).Rows.Find("Lbl_Deckenbreite").Item(LangIndex)
        Lbl_Schwingungen_Durchbiegung = aDS.Tables(0).Rows.Find("Lbl_Schwingungen_Durchbiegung").Item(LangIndex)
        Lbl_Schwingungen_Eigenfrequenz = aDS.Tables(0).Rows.Find("String_Eigenfrequenz").Item(LangIndex)
        Lbl_Daempfungsmasz = aDS.Tables(0).Rows.Find("Lbl_Daempfungsmasz").Item(LangIndex)
        ' Shares its row with String_Durchbiegung_unter_Einzellast.
        Lbl_Schwingungen_Einzellastdurchbiegung = aDS.Tables(0).Rows.Find("String_Durchbiegung_unter_Einzellast").Item(LangIndex)
        Lbl_Schwingungen_Impuls = aDS.Tables(0).Rows.Find("Lbl_Schwingungen_Impuls").Item(LangIndex)
        Lbl_Schwingungen_Grenzwerte = aDS.Tables(0).Rows.Find("Lbl_Schwingungen_Grenzwerte").Item(LangIndex)
        Lbl_Bild_Deckenbreite = aDS.Tables(0).Rows.Find("Lbl_Bild_Deckenbreite").Item(LangIndex)
        Lbl_Schwingungen_NachweisOK = aDS.Tables(0).Rows.Find("Lbl_Schwingungen_NachweisOK").Item(LangIndex)
        Lbl_Stahlbeton_Ueberschrift = aDS.Tables(0).Rows.Find("Lbl_Stahlbeton_Ueberschrift").Item(LangIndex)
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb = aDS.Tables(0).Rows.Find("Lbl_Bezeichnung_MaszgLKStb").Item(LangIndex)
        Lbl_Stb_Bezeichnung_Festigkeitsklasse = aDS.Tables(0).Rows.Find("Lbl_BeschriftungBeton").Item(LangIndex)
        Lbl_StbBeton_Schnittgroessen = aDS.Tables(0).Rows.Find("GroupBox_Schnittgroessen").Item(LangIndex)
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton = aDS.Tables(0).Rows.Find("Lbl_Betondruckfestigkeit").Item(LangIndex)
        Lbl_StbBeton_Stabstahl_Geometrie = aDS.Tables(0).Rows.Find("Lbl_Stabdurchmesser").Item(LangIndex)
        Lbl_Stb_Bezeichnung_Stahlfestigkeit = aDS.Tables(0).Rows.Find("Lbl_Betonstahlfestigkeit").Item(LangIndex)
        Lbl_StbBeton_Stabdurchmesser_Laengs = aDS.Tables(0).Rows.Find("Lbl_Stabdurchmesser_laengs").Item(LangIndex)
        Lbl_StbBeton_ErfLaengsbewehrung = aDS.Tables(0).Rows.Find("Lbl_erfAsl").Item(LangIndex)
        ' Same row as Lbl_StbBeton_Stabdurchmesser_Laengs, so both diameter labels show identical
        ' text.
        Lbl_StbBeton_StabdurchmesserTragrichtung = aDS.Tables(0).Rows.Find("Lbl_Stabdurchmesser_laengs").Item(LangIndex)
        ' The spacing labels read Lbl_Stababstand_laengs and Lbl_Stababstand_quer, while the field
        ' names say Tragrichtung and Querrichtung. Here laengs pairs with Tragrichtung and quer
        ' with Querrichtung, the same pairing as the diameter labels.
        Lbl_StbBeton_StababstandTragrichtung = aDS.Tables(0).Rows.Find("Lbl_Stababstand_laengs").Item(LangIndex)
        Lbl_StbBeton_VorhLaengsbewehrung = aDS.Tables(0).Rows.Find("Lbl_vorhAsl").Item(LangIndex)
        Lbl_StbBeton_ErfQuerbewehrung = aDS.Tables(0).Rows.Find("Lbl_erfAsq").Item(LangIndex)
        Lbl_StbBeton_StabdurchmesserQuerrichtung = aDS.Tables(0).Rows.Find("Lbl_Stabdurchmesser_quer").Item(LangIndex)
        Lbl_StbBeton_StababstandQuerrichtung = aDS.Tables(0).Rows.Find("Lbl_Stababstand_quer").Item(LangIndex)
        Lbl_StbBeton_EtaSchraubenumriss = aDS.Tables(0).Rows.Find("String_Ausnutzung Schraubenumrissflaeche").Item(LangIndex)
        ' Assigned after the screw outline label, out of declaration order. No lookup depends on
        ' another, so reordering these lines changes no value. It only changes which missing key
        ' raises the first exception, because the constructor stops at the first failing lookup.
        Lbl_StbBeton_VorhQuerbewehrung = aDS.Tables(0).Rows.Find("Lbl_vorhAsq").Item(LangIndex)

        Lbl_Stb_NachweisOK = aDS.Tables(0).Rows.Find("Lbl_StahlbetonnachweisOK").Item(LangIndex)

        ' Shares the String_Projekt row with the field String_Projekt.
        Lbl_Ausdruck_Projekt = aDS.Tables(0).Rows.Find("String_Projekt").Item(LangIndex)
        Lbl_Ausdruck_Position = aDS.Tables(0).Rows.Find("Lbl_Pos").Item(LangIndex)
        Lbl_Poshilfe = aDS.Tables(0).Rows.Find("Lbl_Poshilfe").Item(LangIndex)
        Lbl_Biegezug_Hinweis = aDS.Tables(0).Rows.Find("Lbl_Biegezug_Hinweis").Item(LangIndex)


        CheckBox_System_Innenlager1 = aDS.Tables(0).Rows.Find("CheckBox_System_Innenlager1").Item(LangIndex)
        CheckBox_System_Innenlager2 = aDS.Tables(0).Rows.Find("CheckBox_System_Innenlager2").Item(LangIndex)
        CheckBox_Verbinder_AuflagerLinks90 = aDS.Tables(0).Rows.Find("CheckBox_VB90links").Item(LangIndex)
        CheckBox_Verbinder_AuflagerRechts90 = aDS.Tables(0).Rows.Find("CheckBox_VB90rechts").Item(LangIndex)
        CheckBox_SchwingungDrucken = aDS.Tables(0).Rows.Find("CheckBox_Druck_Schwingungen").Item(LangIndex)
        CheckBox_BrandschutzDrucken = aDS.Tables(0).Rows.Find("CheckBox_Druck_Brandschutz").Item(LangIndex)
        CheckBox_SchallschutzDrucken = aDS.Tables(0).Rows.Find("CheckBox_Druck_Schallschutz").Item(LangIndex)
        CheckBox_StbDrucken = aDS.Tables(0).Rows.Find("CheckBox_Druck_Stahlbetonberechnung").Item(LangIndex)
        ' The two print list checkboxes read keys equal to their field names, ending in GZT and
        ' GGT. Exchanging those two rows in the file swaps the captions without error.
        CheckBox_Druck_DrucklisteGZT = aDS.Tables(0).Rows.Find("CheckBox_Druck_DrucklisteGZT").Item(LangIndex)
        CheckBox_Druck_DrucklisteGGT = aDS.Tables(0).Rows.Find("CheckBox_Druck_DrucklisteGGT").Item(LangIndex)
        CheckBox_DontShowAgain = aDS.Tables(0).Rows.Find("CheckBox_DontShowAgain").Item(LangIndex)

        RadioBtn_System_BalkenNichtAbgespriesst = aDS.Tables(0).Rows.Find("RadioBtn_System_BalkenNichtAbgespriesst").Item(LangIndex)
        RadioBtn_System_BalkenAbgespriesst = aDS.Tables(0).Rows.Find("RadioBtn_System_BalkenAbgespriesst").Item(LangIndex)
        RadioButton_Verbinder_Gleichverteilung = aDS.Tables(0).Rows.Find("RadioButton_Verbinder_Gleichverteilung").Item(LangIndex)
        RadioButton_Verbinder_Brandschutzverteilung = aDS.Tables(0).Rows.Find("RadioButton_Verbinder_Brandschutzverteilung").Item(LangIndex)
        RadioButton_Tragfaehigkeit_t0 = aDS.Tables(0).Rows.Find("RadioButton_Zeitpunkt_t0").Item(LangIndex)
        RadioButton_Tragfaehigkeit_too = aDS.Tables(0).Rows.Find("RadioButton_Zeitpunkt_too").Item(LangIndex)
        RadioBtn_System_Rechteckquerschnitt = aDS.Tables(0).Rows.Find("RadioButton_Balken").Item(LangIndex)
        RadioBtn_System_Dippelbaum = aDS.Tables(0).Rows.Find("RadioButton_Dippelbaum").Item(LangIndex)

        ' Btn_Schwingungsnachweis and Btn_EmpfehlungDurchbiegung read keys equal to their field
        ' names.
        Btn_Schwingungsnachweis = aDS.Tables(0).Rows.Find("Btn_Schwingungsnachweis").Item(LangIndex)
        Btn_EmpfehlungDurchbiegung = aDS.Tables(0).Rows.Find("Btn_EmpfehlungDurchbiegung").Item(LangIndex)
        ' Field and key both begin with a lower-case b. Under the table's default case-insensitive
        ' comparison, a file row spelled Btn_Belastung_ZeileLoeschen is found as well.
        btn_Belastung_ZeileLoeschen = aDS.Tables(0).Rows.Find("btn_Belastung_ZeileLoeschen").Item(LangIndex)
        ' Shares the Btn_Berechnen row with Btn_Verbinderanordnung_Berechnung, so both buttons
        ' carry the same caption.
        ZustandI_Btn_Berechnung = aDS.Tables(0).Rows.Find("Btn_Berechnen").Item(LangIndex)
        ' Reads Btn_Stuetzbewehrung_Uebernehmen, without the As part of the field name.
        Btn_Stuetzbewehrung_As_uebernehmen = aDS.Tables(0).Rows.Find("Btn_Stuetzbewehrung_Uebernehmen").Item(LangIndex)
        ' Reads the shorter key Btn_Symmetrie.
        Btn_Verbinder_Symmetrie = aDS.Tables(0).Rows.Find("Btn_Symmetrie").Item(LangIndex)
        Btn_Verbinderanordnung_Berechnung = aDS.Tables(0).Rows.Find("Btn_Berechnen").Item(LangIndex)
        ' Reads Btn_ErgebnisseTragfaehigkeitUebernehmen. The next line reads
        ' Btn_ErgebnisseGebrauchstauglichkeitUebernehmen, and only that second field's name equals
        ' its key.
        Btn_Tragfaehigkeit_InDruckliste = aDS.Tables(0).Rows.Find("Btn_ErgebnisseTragfaehigkeitUebernehmen").Item(LangIndex)
        Btn_ErgebnisseGebrauchstauglichkeitUebernehmen = aDS.Tables(0).Rows.Find("Btn_ErgebnisseGebrauchstauglichkeitUebernehmen").Item(LangIndex)
        Btn_Ausgabe_LogoLaden = aDS.Tables(0).Rows.Find("Btn_EditLogo").Item(LangIndex)
        Btn_Ausdruck_SeitenkopfLaden = aDS.Tables(0).Rows.Find("Btn_LoadSeitenkopf").Item(LangIndex)
        Btn_Ausdruck_SeitenkopfSpeichern = aDS.Tables(0).Rows.Find("Btn_SaveSeitenkopf").Item(LangIndex)
        ' The two remove buttons read keys equal to their field names, ending in GZT and GGT like
        ' the matching print list checkboxes.
        Btn_RemovePrintElementsGZT = aDS.Tables(0).Rows.Find("Btn_RemovePrintElementsGZT").Item(LangIndex)
        Btn_RemovePrintElementsGGT = aDS.Tables(0).Rows.Find("Btn_RemovePrintElementsGGT").Item(LangIndex)
        Btn_Ausdruck_Drucken = aDS.Tables(0).Rows.Find("Btn_Durckstart").Item(LangIndex)
        ' Reads Btn_Export_Dxf, a key equal to the field name.
        Btn_Export_Dxf = aDS.Tables(0).Rows.Find("Btn_Export_Dxf").Item(LangIndex)

        ' The curve captions reuse report rows. CurveMomentBet, CurveMomentHolz,
        ' CurveQuerkraftHolz and Tracker_Stuetzbewehrung_Positionstext read the same keys as
        ' String_Momente_Beton, String_Momente_Holz, String_Querkraefte_Holz and String_Position.
        CurveErfAs = aDS.Tables(0).Rows.Find("String_erf_Laengsbewehrung").Item(LangIndex)
        CurveNormBet = aDS.Tables(0).Rows.Find("String_Normalkraft_Beton").Item(LangIndex)
        CurveMomentBet = aDS.Tables(0).Rows.Find("String_Momente_Beton").Item(LangIndex)
        CurveBiegesteifigkeitBeton = aDS.Tables(0).Rows.Find("String_Biegesteifigkeit_Beton").Item(LangIndex)
        ' Reads String_Normalkraft_Holz, a key that no other field reads.
        CurveNormHolz = aDS.Tables(0).Rows.Find("String_Normalkraft_Holz").Item(LangIndex)
        CurveMomentHolz = aDS.Tables(0).Rows.Find("String_Momente_Holz").Item(LangIndex)
        CurveQuerkraftHolz = aDS.Tables(0).Rows.Find("String_Querkraefte_Holz").Item(LangIndex)
        Tracker_Stuetzbewehrung_Positionstext = aDS.Tables(0).Rows.Find("String_Position").Item(LangIndex)

        ' GroupBox_Traegergeometrie, GroupBox_Holzquerschnitt and GroupBox_Betonquerschnitt feed
        ' the Gbx_ captions here, so the key prefix differs from the field prefix.
        Gbx_Traegergeometrie = aDS.Tables(0).Rows.Find("GroupBox_Traegergeometrie").Item(LangIndex)
        Gbx_Innenauflager = aDS.Tables(0).Rows.Find("Groupbox_Innenauflager").Item(LangIndex)
        Gbx_Holzquerschnitt = aDS.Tables(0).Rows.Find("GroupBox_Holzquerschnitt").Item(LangIndex)
        Gbx_Betonquerschnitt = aDS.Tables(0).Rows.Find("GroupBox_Betonquerschnitt").Item(LangIndex)
        Gbx_Durchbiegungsbeschraenkung = aDS.Tables(0).Rows.Find("GroupBox_Durchbiegungsbegrenzung").Item(LangIndex)
        ' Reads Groupbox_Stuetzbewehrung, which differs from the field name
        ' GroupBox_Stuetzbewehrung only in letter case. The file may use either spelling, but not
        ' both, since two keys differing only in case make setting the primary key throw.
        GroupBox_Stuetzbewehrung = aDS.Tables(0).Rows.Find("Groupbox_Stuetzbewehrung").Item(LangIndex)
        GrpBox_Bewehrung_Biegezugbereich = aDS.Tables(0).Rows.Find("GrpBox_Bewehrung_Biegezugbereich").Item(LangIndex)
        ' Reads Groupbox_Verbinderandordung_Querrichtung. Apart from its prefix, the key is
        ' spelled like the field name, and the file must use that same spelling.
        Gbx_Verbinderandordung_Querrichtung = aDS.Tables(0).Rows.Find("Groupbox_Verbinderandordung_Querrichtung").Item(LangIndex)
        Gbx_Verbinder_Auflager = aDS.Tables(0).Rows.Find("Groupbox_Auflagerausbildung").Item(LangIndex)
        GroupBox_Tragfaehigkeit_Auswahl_zeit = aDS.Tables(0).Rows.Find("GroupBox_Einwirkungszeitpunkt").Item(LangIndex)
        GroupBox_Tragfaehigkeit_Auslastung = aDS.Tables(0).Rows.Find("GroupBox_Eta").Item(LangIndex)
        GroupBox_Gebrauchtauglichkeit_Durchbiegung = aDS.Tables(0).Rows.Find("GroupBox_Durchbiegungen").Item(LangIndex)
        ' The field name GroupBoxSchwingungsnachweis has no underscore, but its key
        ' GroupBox_Schwingungsnachweis has one. Case-insensitive matching does not bridge a
        ' missing underscore.
        GroupBoxSchwingungsnachweis = aDS.Tables(0).Rows.Find("GroupBox_Schwingungsnachweis").Item(LangIndex)
        GroupBox_Stahlbetonnachweis_Eingangswerte = aDS.Tables(0).Rows.Find("GroupBox_Stahlbetonnachweis_Eingangswerte").Item(LangIndex)
        GrpBox_Bewehrungswahl = aDS.Tables(0).Rows.Find("GroupBox_Bewehrungswahl").Item(LangIndex)
        GrpBox_Ausgabe_Seitenkopf = aDS.Tables(0).Rows.Find("GroupBox_Seitenkopf").Item(LangIndex)
        GroupBox_ZuDruckendeElemente = aDS.Tables(0).Rows.Find("GroupBox_Drucken_Elemente").Item(LangIndex)
        ' The two print list group boxes and the fire section group box read keys equal to their
        ' field names.
        GroupBox_DrucklisteTragfaehigkeit = aDS.Tables(0).Rows.Find("GroupBox_DrucklisteTragfaehigkeit").Item(LangIndex)
        GroupBox_DrucklisteGebrauchstauglichkeit = aDS.Tables(0).Rows.Find("GroupBox_DrucklisteGebrauchstauglichkeit").Item(LangIndex)
        Groupbox_BS_Baustoffkennwerte_Brand = aDS.Tables(0).Rows.Find("Groupbox_BS_Baustoffkennwerte_Brand").Item(LangIndex)

        Printlist_Bezeichnung = aDS.Tables(0).Rows.Find("Printlist_Bezeichnung").Item(LangIndex)

        ' The three load type names and the two load kind names on the following lines read keys
        ' equal to their field names.
        String_Gleichlast = aDS.Tables(0).Rows.Find("String_Gleichlast").Item(LangIndex)
        String_Einzellast = aDS.Tables(0).Rows.Find("String_Einzellast").Item(LangIndex)
        String_Blocklast = aDS.Tables(0).Rows.Find("String_Blocklast").Item(LangIndex)
        String_StaendigeLast = aDS.Tables(0).Rows.Find("String_StaendigeLast").Item(LangIndex)
        String_VeraenderlicheLast = aDS.Tables(0).Rows.Find("String_VeraenderlicheLast").Item(LangIndex)
        String_staendig = aDS.Tables(0).Rows.Find("String_staendig").Item(LangIndex)
        String_lang = aDS.Tables(0).Rows.Find("String_lang").Item(LangIndex)
        String_mittel = aDS.Tables(0).Rows.Find("String_mittel").Item(LangIndex)
        String_kurz = aDS.Tables(0).Rows.Find("String_kurz").Item(LangIndex)
        String_sehr_kurz = aDS.Tables(0).Rows.Find("String_sehr_kurz").Item(LangIndex)

        Dlg_EigeneWerkstoffe_caption = aDS.Tables(0).Rows.Find("Dlg_EigeneWerkstoffe_caption").Item(LangIndex)
        ' The dialog caption and its button text come from two separate Dlg_EigeneWerkstoffe_
        ' rows.
        Dlg_EigeneWerkstoffe_ButtonText = aDS.Tables(0).Rows.Find("Dlg_EigeneWerkstoffe_ButtonText").Item(LangIndex)
        Dlg_Neustart = aDS.Tables(0).Rows.Find("Dlg_Neustart").Item(LangIndex)
        Druckspooler_Text = aDS.Tables(0).Rows.Find("Druckspooler_Text").Item(LangIndex)

        String_Berechnung = aDS.Tables(0).Rows.Find("String_Berechnung").Item(LangIndex)
        String_Position = aDS.Tables(0).Rows.Find("String_Position").Item(LangIndex)
        String_Projekt = aDS.Tables(0).Rows.Find("String_Projekt").Item(LangIndex)
        ' String_Eigengewicht, String_LastBetonage and String_TraegerNichtUnterstellt read keys
        ' equal to their field names.
        String_Eigengewicht = aDS.Tables(0).Rows.Find("String_Eigengewicht").Item(LangIndex)
        String_LastBetonage = aDS.Tables(0).Rows.Find("String_LastBetonage").Item(LangIndex)
        String_TraegerNichtUnterstellt = aDS.Tables(0).Rows.Find("String_TraegerNichtUnterstellt").Item(LangIndex)
        String_Speichern_Erfolgreich = aDS.Tables(0).Rows.Find("String_Speichern_Erfolgreich").Item(LangIndex)
        String_Hinweis_EigeneWerkstoffe = aDS.Tables(0).Rows.Find("String_Hinweis_EigeneWerkstoffe").Item(LangIndex)
        String_Feuerwiderstandsdauer = aDS.Tables(0).Rows.Find("String_Feuerwiderstandsdauer").Item(LangIndex)
        String_min_Plattendicke = aDS.Tables(0).Rows.Find("String_min_Plattendicke").Item(LangIndex)
        ' Reads the PlotString_von row, so String_von always equals PlotString_von.
        String_von = aDS.Tables(0).Rows.Find("PlotString_von").Item(LangIndex)
        ' String_bis reads its own key. String_von, just above, reads the PlotString_von row
        ' instead.
        String_bis = aDS.Tables(0).Rows.Find("String_bis").Item(LangIndex)
        String_gestaffelt = aDS.Tables(0).Rows.Find("String_gestaffelt").Item(LangIndex)
        Schwingung_Resonanz = aDS.Tables(0).Rows.Find("Schwingung_Resonanz").Item(LangIndex)
        ' The key ends in a space, and Find compares it in full, so the row in the file must carry
        ' the same trailing space.
        Schwingung_Fersenauftritt = aDS.Tables(0).Rows.Find("Schwingung_Fersenauftritt ").Item(LangIndex)
        EM_ErrorWhileLoadingBetondatas = aDS.Tables(0).Rows.Find("EM_ErrorWhileLoadingBetondatas").Item(LangIndex)
        EM_ErrorWhileLoadingCompanyDatas = aDS.Tables(0).Rows.Find("EM_ErrorWhileLoadingCompanyDatas").Item(LangIndex)
        EM_ErrorWhileLoadingOmegaTables = aDS.Tables(0).Rows.Find("EM_ErrorWhileLoadingOmegaTables").Item(LangIndex)
        EM_ErrorWhileReadingMaterialDatas = aDS.Tables(0).Rows.Find("EM_ErrorWhileReadingMaterialDatas").Item(LangIndex)
        EM_ErrorWhileSavingCompanyDatas = aDS.Tables(0).Rows.Find("EM_ErrorWhileSavingCompanyDatas").Item(LangIndex)
        EM_FileIsNotCreatedFor = aDS.Tables(0).Rows.Find("EM_FileIsNotCreatedFor").Item(LangIndex)
        EM_LoadingFileFailed = aDS.Tables(0).Rows.Find("EM_LoadingFileFailed").Item(LangIndex)
        EM_MissingCompanyLogo = aDS.Tables(0).Rows.Find("EM_MissingCompanyLogo").Item(LangIndex)
        EM_MissingConfigFile = aDS.Tables(0).Rows.Find("EM_MissingConfigFile").Item(LangIndex)
        EM_MissingLanguageDatas = aDS.Tables(0).Rows.Find("EM_MissingLanguageDatas").Item(LangIndex)
        EM_NotNumeric = aDS.Tables(0).Rows.Find("EM_NotNumeric").Item(LangIndex)
        EM_OnlyOneDeadWeight = aDS.Tables(0).Rows.Find("EM_OnlyOneDeadWeight").Item(LangIndex)
        EM_SystemDatasNotFullfilled = aDS.Tables(0).Rows.Find("EM_SystemDatasNotFullfilled").Item(LangIndex)
        EM_SavingError = aDS.Tables(0).Rows.Find("EM_SavingError").Item(LangIndex)
        EM_KeineStaendigenLasten = aDS.Tables(0).Rows.Find("EM_KeineStaendigenLasten").Item(LangIndex)
        EM_KeineVeraenderlichenLasten = aDS.Tables(0).Rows.Find("EM_KeineVeraenderlichenLasten").Item(LangIndex)
        EM_OpenNorm = aDS.Tables(0).Rows.Find("EM_OpenNorm").Item(LangIndex)
        EM_Stuetzbewehrung = aDS.Tables(0).Rows.Find("EM_Stuetzbewehrung").Item(LangIndex)
        EM_OldVersion = aDS.Tables(0).Rows.Find("EM_OldVersion").Item(LangIndex)
        EM_SystemTab = aDS.Tables(0).Rows.Find("EM_SystemTab").Item(LangIndex)
        EM_Config = aDS.Tables(0).Rows.Find("EM_Config").Item(LangIndex)
        ' String_KertoS_nach_BAZ and String_Kerto are separate rows. String_Hinweis_Kerto, read in
        ' the fire section, is a third row.
        String_KertoS_nach_BAZ = aDS.Tables(0).Rows.Find("String_KertoS_nach_BAZ").Item(LangIndex)
        String_Bemessungswerte_der = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der").Item(LangIndex)
        String_Benutzerwerkstoffe = aDS.Tables(0).Rows.Find("String_Benutzerwerkstoffe").Item(LangIndex)
        String_Betondruckfestigkeit_überschritten = aDS.Tables(0).Rows.Find("String_Betondruckfestigkeit_überschritten").Item(LangIndex)
        String_Biegemomente_im_Beton = aDS.Tables(0).Rows.Find("String_Biegemomente_im_Beton").Item(LangIndex)
        String_Biegemomente_im_Holz = aDS.Tables(0).Rows.Find("String_Biegemomente_im_Holz").Item(LangIndex)
        String_Ergebnisse_für = aDS.Tables(0).Rows.Find("String_Ergebnisse_für").Item(LangIndex)
        String_Gurtkräfte = aDS.Tables(0).Rows.Find("String_Gurtkräfte").Item(LangIndex)
        String_HinweisSeitenkopf = aDS.Tables(0).Rows.Find("String_HinweisSeitenkopf").Item(LangIndex)
        String_Kerto = aDS.Tables(0).Rows.Find("String_Kerto").Item(LangIndex)
        ' String_KLED reads the DataGridTextBoxColumn_KLED row.
        String_KLED = aDS.Tables(0).Rows.Find("DataGridTextBoxColumn_KLED").Item(LangIndex)
        ' The two KLED table texts differ only in the standards named at the end of their keys, so
        ' exchanging the rows swaps the texts without any error.
        String_KLEDS_DIN_EC = aDS.Tables(0).Rows.Find("String_KLEDS_DIN_EC").Item(LangIndex)
        String_KLEDS_SIA_DIN = aDS.Tables(0).Rows.Find("String_KLEDS_SIA_DIN").Item(LangIndex)
        String_Lage_des_Bewehrungsschwerpunktes_nicht_sinnvoll = aDS.Tables(0).Rows.Find("String_Lage_des_Bewehrungsschwerpunktes_nicht_sinnvoll").Item(LangIndex)
        String_Lasttypen = aDS.Tables(0).Rows.Find("String_Lasttypen").Item(LangIndex)
        String_Neustart = aDS.Tables(0).Rows.Find("String_Neustart").Item(LangIndex)
        String_Querkräfte_im_Holz = aDS.Tables(0).Rows.Find("String_Querkräfte_im_Holz").Item(LangIndex)
        String_Seitenkopf_laden = aDS.Tables(0).Rows.Find("String_Seitenkopf_laden").Item(LangIndex)
        String_Seitenkopf_speichern = aDS.Tables(0).Rows.Find("String_Seitenkopf_speichern").Item(LangIndex)
        ' String_Spannungsverlauf, String_zum_Zeitpunkt and String_HinweisBauzustand read keys
        ' equal to their field names.
        String_Spannungsverlauf = aDS.Tables(0).Rows.Find("String_Spannungsverlauf").Item(LangIndex)
        String_zum_Zeitpunkt = aDS.Tables(0).Rows.Find("String_zum_Zeitpunkt").Item(LangIndex)
        String_HinweisBauzustand = aDS.Tables(0).Rows.Find("String_HinweisBauzustand").Item(LangIndex)
        String_Wy = aDS.Tables(0).Rows.Find("String_Wy").Item(LangIndex)
        String_A = aDS.Tables(0).Rows.Find("String_A").Item(LangIndex)
        String_BemessungHolzBetonVerbundträgers = aDS.Tables(0).Rows.Find("String_BemessungHolzBetonVerbundträgers").Item(LangIndex)
        ' String_Betrag, String_Breite and the related String_ texts below read keys equal to
        ' their field names. They are separate rows from the Lbl_ keys that carry similar words.
        String_Betrag = aDS.Tables(0).Rows.Find("String_Betrag").Item(LangIndex)
        String_Breite = aDS.Tables(0).Rows.Find("String_Breite").Item(LangIndex)
        String_Charakteristische_Einwirkungen_auf_das_System = aDS.Tables(0).Rows.Find("String_Charakteristische_Einwirkungen_auf_das_System").Item(LangIndex)
        String_Charakteristische_Festigkeitswerte_des_Holztraegers = aDS.Tables(0).Rows.Find("String_Charakteristische_Festigkeitswerte_des_Holztraegers").Item(LangIndex)
        String_Dicke = aDS.Tables(0).Rows.Find("String_Dicke").Item(LangIndex)
        String_Einwirkungen_auf_das_System = aDS.Tables(0).Rows.Find("String_Einwirkungen_auf_das_System").Item(LangIndex)
        String_Einwirkungsdauer = aDS.Tables(0).Rows.Find("String_Einwirkungsdauer").Item(LangIndex)
        String_Festigkeitsklasse = aDS.Tables(0).Rows.Find("String_Festigkeitsklasse").Item(LangIndex)
        String_Festigkeitswerte_Bemessungswerte_des_Holzträgers = aDS.Tables(0).Rows.Find("String_Festigkeitswerte_Bemessungswerte_des_Holzträgers").Item(LangIndex)
        String_Herkunft = aDS.Tables(0).Rows.Find("String_Herkunft").Item(LangIndex)
        String_Hoehe = aDS.Tables(0).Rows.Find("String_Hoehe").Item(LangIndex)
        String_Iy = aDS.Tables(0).Rows.Find("String_Iy").Item(LangIndex)
        String_Laenge = aDS.Tables(0).Rows.Find("String_Laenge").Item(LangIndex)
        String_Lastart = aDS.Tables(0).Rows.Find("String_Lastart").Item(LangIndex)
        String_Lasttyp = aDS.Tables(0).Rows.Find("String_Lasttyp").Item(LangIndex)
        String_Kategorie = aDS.Tables(0).Rows.Find("String_Kategorie").Item(LangIndex)
        String_LF = aDS.Tables(0).Rows.Find("String_LF").Item(LangIndex)
        String_Modifikation = aDS.Tables(0).Rows.Find("String_Modifikation").Item(LangIndex)
        ' String_nach and the three String_nach_ texts are four separate rows. A standard named in
        ' a key belongs to that row only.
        String_nach = aDS.Tables(0).Rows.Find("String_nach").Item(LangIndex)
        String_nach_DIN_1052_2004_Tabelle_F5 = aDS.Tables(0).Rows.Find("String_nach_DIN_1052_2004_Tabelle_F5").Item(LangIndex)
        String_nach_EN_1995 = aDS.Tables(0).Rows.Find("String_nach_EN_1995").Item(LangIndex)
        String_nach_SIA_265 = aDS.Tables(0).Rows.Find("String_nach_SIA_265").Item(LangIndex)
        String_Schalung = aDS.Tables(0).Rows.Find("String_Schalung").Item(LangIndex)
        String_Statisches_System_Ansicht = aDS.Tables(0).Rows.Find("String_Statisches_System_Ansicht").Item(LangIndex)
        String_Statisches_System_Schnitt = aDS.Tables(0).Rows.Find("String_Statisches_System_Schnitt").Item(LangIndex)
        ' String_Stuetzweite is a separate row from Lbl_Stuetzweite, which Lbl_System_Stuetzweite
        ' reads, so the two span texts are edited separately.
        String_Stuetzweite = aDS.Tables(0).Rows.Find("String_Stuetzweite").Item(LangIndex)
        String_Systemangaben_zum_Holztraeger = aDS.Tables(0).Rows.Find("String_Systemangaben_zum_Holztraeger").Item(LangIndex)
        String_Systemangaben_zur_Betonplatte = aDS.Tables(0).Rows.Find("String_Systemangaben_zur_Betonplatte").Item(LangIndex)
        String_mitwirkende_Plattenbreite = aDS.Tables(0).Rows.Find("String_mitwirkende_Plattenbreite").Item(LangIndex)
        String_Bemessungsprogramm = aDS.Tables(0).Rows.Find("String_Bemessungsprogramm").Item(LangIndex)
        Splash_Programmbezeichnung = aDS.Tables(0).Rows.Find("Splash_Programmbezeichnung").Item(LangIndex)
        Splash_Version = aDS.Tables(0).Rows.Find("Splash_Version").Item(LangIndex)

        String_Gewaehlte_Bewehrung = aDS.Tables(0).Rows.Find("String_Gewaehlte_Bewehrung").Item(LangIndex)
        String_Stahlbetonnachweis_im_Grenzzustand_der_Tragfaehigkeit = aDS.Tables(0).Rows.Find("String_Stahlbetonnachweis_im_Grenzzustand_der_Tragfaehigkeit").Item(LangIndex)
        ' String_Abstand is a separate row from the Lbl_Stababstand_ keys used by the spacing
        ' labels.
        String_Abstand = aDS.Tables(0).Rows.Find("String_Abstand").Item(LangIndex)
        String_zum_Zeitpunkt_too = aDS.Tables(0).Rows.Find("String_zum_Zeitpunkt_too").Item(LangIndex)
        String_Ausnutzungsgrad_der_Randspannung = aDS.Tables(0).Rows.Find("String_Ausnutzungsgrad_der_Randspannung").Item(LangIndex)
        String_Bemessungswerte_der_Holzfestigkeit_nach_DIN1052_2004 = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der_Holzfestigkeit_nach_DIN1052_2004").Item(LangIndex)
        String_Bemessungswerte_der_Holzfestigkeit_nach_EN_1991 = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der_Holzfestigkeit_nach_EN_1991").Item(LangIndex)
        String_Bemessungswerte_der_Holzfestigkeit_nach_SIA_265 = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der_Holzfestigkeit_nach_SIA_265").Item(LangIndex)
        String_Zulaessige_Spannungen_nach_DIN_1052_alt = aDS.Tables(0).Rows.Find("String_Zulaessige_Spannungen_nach_DIN_1052_alt").Item(LangIndex)
        String_Bemessungswerte_der_Schnittgroeßen_zum_Zeitpunkt_t0 = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der_Schnittgroeßen_zum_Zeitpunkt_t0").Item(LangIndex)
        String_Fkl = aDS.Tables(0).Rows.Find("String_Fkl").Item(LangIndex)
        String_Gurtkraft = aDS.Tables(0).Rows.Find("String_Gurtkraft").Item(LangIndex)
        String_Maßgebende_Lastkombination = aDS.Tables(0).Rows.Find("String_Maßgebende_Lastkombination").Item(LangIndex)
        String_Momente_Beton = aDS.Tables(0).Rows.Find("String_Momente_Beton").Item(LangIndex)
        String_Momente_Holz = aDS.Tables(0).Rows.Find("String_Momente_Holz").Item(LangIndex)
        ' String_Nachweis and the String_Nachweis_ texts below are separate rows. A shared start
        ' of a key does not link them, because Find compares whole keys.
        String_Nachweis = aDS.Tables(0).Rows.Find("String_Nachweis").Item(LangIndex)
        String_Nachweis_der_Schubspannungen_zum_Zeitpunkt_t0_und_too = aDS.Tables(0).Rows.Find("String_Nachweis_der_Schubspannungen_zum_Zeitpunkt_t0_und_too").Item(LangIndex)
        String_Nachweis_Randspannung_oben = aDS.Tables(0).Rows.Find("String_Nachweis_Randspannung_oben").Item(LangIndex)
        String_Nachweis_Randspannung_unten = aDS.Tables(0).Rows.Find("String_Nachweis_Randspannung_unten").Item(LangIndex)
        String_Nachweise_der_Tragfaehigkeit = aDS.Tables(0).Rows.Find("String_Nachweise_der_Tragfaehigkeit").Item(LangIndex)
        String_Nachweise_im_Grenzzustand_der_Tragfaehigkeit = aDS.Tables(0).Rows.Find("String_Nachweise_im_Grenzzustand_der_Tragfaehigkeit").Item(LangIndex)
        String_Optimierte_Verbinderverteilung = aDS.Tables(0).Rows.Find("String_Optimierte_Verbinderverteilung").Item(LangIndex)
        String_Ort_x = aDS.Tables(0).Rows.Find("String_Ort_x").Item(LangIndex)
        String_Querkraefte_Holz = aDS.Tables(0).Rows.Find("String_Querkraefte_Holz").Item(LangIndex)
        String_Reihen = aDS.Tables(0).Rows.Find("String_Reihen").Item(LangIndex)
        String_Schnittgroeßen_zum_Zeitpunkt_t0 = aDS.Tables(0).Rows.Find("String_Schnittgroeßen_zum_Zeitpunkt_t0").Item(LangIndex)
        String_Schubfluss = aDS.Tables(0).Rows.Find("String_Schubfluss").Item(LangIndex)
        String_Schubspannungen_zum_Zeitpunkt_t0_und_too = aDS.Tables(0).Rows.Find("String_Schubspannungen_zum_Zeitpunkt_t0_und_too").Item(LangIndex)
        String_zum = aDS.Tables(0).Rows.Find("String_zum").Item(LangIndex)
        String_Einheit = aDS.Tables(0).Rows.Find("String_Einheit").Item(LangIndex)
        String_Erlaeuterungen = aDS.Tables(0).Rows.Find("String_Erlaeuterungen").Item(LangIndex)
        String_Geschwindigkeit_Fersenauftritt = aDS.Tables(0).Rows.Find("String_Geschwindigkeit_Fersenauftritt").Item(LangIndex)
        String_Gl = aDS.Tables(0).Rows.Find("String_Gl").Item(LangIndex)
        String_Grenzwert = aDS.Tables(0).Rows.Find("String_Grenzwert").Item(LangIndex)
        String_Ist_Wert = aDS.Tables(0).Rows.Find("String_Ist_Wert").Item(LangIndex)
        String_Quasi_Staendig_wirkende_Deckenmasse = aDS.Tables(0).Rows.Find("String_Quasi_Staendig_wirkende_Deckenmasse").Item(LangIndex)
        String_Quelle = aDS.Tables(0).Rows.Find("String_Quelle").Item(LangIndex)
        String_Schwingbeschleunigung = aDS.Tables(0).Rows.Find("String_Schwingbeschleunigung").Item(LangIndex)
        String_Schwinggeschwindigkeit = aDS.Tables(0).Rows.Find("String_Schwinggeschwindigkeit").Item(LangIndex)
        String_Voraussetzungen = aDS.Tables(0).Rows.Find("String_Voraussetzungen").Item(LangIndex)
        ' String_1_Eigenfrequenz differs from String_Eigenfrequenz, the key of
        ' Lbl_Schwingungen_Eigenfrequenz, by the 1_ part, and both rows must exist.
        String_1_Eigenfrequenz = aDS.Tables(0).Rows.Find("String_1_Eigenfrequenz").Item(LangIndex)
        ' String_Deckenfeldbreite, Lbl_Deckenbreite and Lbl_Bild_Deckenbreite are three separate
        ' rows, so the three width texts are edited separately.
        String_Deckenfeldbreite = aDS.Tables(0).Rows.Find("String_Deckenfeldbreite").Item(LangIndex)
        String_Durchbiegung = aDS.Tables(0).Rows.Find("String_Durchbiegung").Item(LangIndex)
        String_Durchbiegung_unter_Einzellast = aDS.Tables(0).Rows.Find("String_Durchbiegung_unter_Einzellast").Item(LangIndex)
        String_Schubdeckungslinie_fuer_die_maßgebende_Lastkombination = aDS.Tables(0).Rows.Find("String_Schubdeckungslinie_fuer_die_maßgebende_Lastkombination").Item(LangIndex)
        String_Bemessungswerte_der_Schnittgrößen_zum_Zeitpunkttoo = aDS.Tables(0).Rows.Find("String_Bemessungswerte_der_Schnittgrößen_zum_Zeitpunkttoo").Item(LangIndex)
        ' String_Betonplatte and the two String_Bewehrung_ texts read keys equal to their field
        ' names. They are separate from the StbBeton label keys.
        String_Betonplatte = aDS.Tables(0).Rows.Find("String_Betonplatte").Item(LangIndex)
        String_Bewehrung_Querrichtung = aDS.Tables(0).Rows.Find("String_Bewehrung_Querrichtung").Item(LangIndex)
        String_Bewehrung_Tragrichtung = aDS.Tables(0).Rows.Find("String_Bewehrung_Tragrichtung").Item(LangIndex)
        String_Charakteristische_Zugfestigkeit_des_Bewehrungsstahls = aDS.Tables(0).Rows.Find("String_Charakteristische_Zugfestigkeit_des_Bewehrungsstahls").Item(LangIndex)
        String_Durchbiegung = aDS.Tables(0).Rows.Find("String_Durchbiegung").Item(LangIndex)
        String_Durchbiegungsanteile_im_Grenzzustand_der_Gebrauchstauglichkeit = aDS.Tables(0).Rows.Find("String_Durchbiegungsanteile_im_Grenzzustand_der_Gebrauchstauglichkeit").Item(LangIndex)
        String_Durchmesser = aDS.Tables(0).Rows.Find("String_Durchmesser").Item(LangIndex)
        String_erforderlich = aDS.Tables(0).Rows.Find("String_erforderlich").Item(LangIndex)
        String_Festigkeitswerte_des_Holzträgers_nach_DIN_1052_alt = aDS.Tables(0).Rows.Find("String_Festigkeitswerte_des_Holzträgers_nach_DIN_1052_alt").Item(LangIndex)
        String_Hinweis = aDS.Tables(0).Rows.Find("String_Hinweis").Item(LangIndex)
        ' String_HinweisDurchstanzen reads its own row, separate from String_Hinweis on the line
        ' above.
        String_HinweisDurchstanzen = aDS.Tables(0).Rows.Find("String_HinweisDurchstanzen").Item(LangIndex)
        String_M_Ed = aDS.Tables(0).Rows.Find("String_M_Ed").Item(LangIndex)
        String_N_Ed = aDS.Tables(0).Rows.Find("String_N_Ed").Item(LangIndex)
        String_Nachweis_der_Einhaltung_der_Durchbiegungsgrenzwerte = aDS.Tables(0).Rows.Find("String_Nachweis_der_Einhaltung_der_Durchbiegungsgrenzwerte").Item(LangIndex)
        String_Nachweis_der_SOLLAVO_Verbundschrauben = aDS.Tables(0).Rows.Find("String_Nachweis_der_SOLLAVO_Verbundschrauben").Item(LangIndex)
        String_Nachweis_der_SOLLAVO_Verbundschrauben_im_Grenzzustand_der_Tragfähigkeit = aDS.Tables(0).Rows.Find("String_Nachweis_der_SOLLAVO_Verbundschrauben_im_Grenzzustand_der_Tragfähigkeit").Item(LangIndex)
        String_Nachweise_ueber_die_Einhaltung_der_Grenzwerte = aDS.Tables(0).Rows.Find("String_Nachweise_ueber_die_Einhaltung_der_Grenzwerte").Item(LangIndex)
        String_Nachweise_zum_Schwingungsverhalten_nach_EN_1995 = aDS.Tables(0).Rows.Find("String_Nachweise_zum_Schwingungsverhalten_nach_EN_1995").Item(LangIndex)
        String_req_As = aDS.Tables(0).Rows.Find("String_req_As").Item(LangIndex)
        String_Schnittgroeßen_zum_Zeitpunkt_too = aDS.Tables(0).Rows.Find("String_Schnittgroeßen_zum_Zeitpunkt_too").Item(LangIndex)
        String_zs = aDS.Tables(0).Rows.Find("String_zs").Item(LangIndex)
        String_zum_Zeitpunkt_t0 = aDS.Tables(0).Rows.Find("String_zum_Zeitpunkt_t0").Item(LangIndex)
        String_μ_Eds = aDS.Tables(0).Rows.Find("String_μ_Eds").Item(LangIndex)
        String_ω = aDS.Tables(0).Rows.Find("String_ω").Item(LangIndex)
        String_d = aDS.Tables(0).Rows.Find("String_d").Item(LangIndex)

        String_SOLLAVO_Verbinder = aDS.Tables(0).Rows.Find("String_SOLLAVO_Verbinder").Item(LangIndex)
        String_Benoetigte_Stueckzahl = aDS.Tables(0).Rows.Find("String_Benoetigte_Stueckzahl").Item(LangIndex)

        PlotString_Seite = aDS.Tables(0).Rows.Find("PlotString_Seite").Item(LangIndex)
        PlotString_von = aDS.Tables(0).Rows.Find("PlotString_von").Item(LangIndex)
        String_entspricht = aDS.Tables(0).Rows.Find("String_entspricht").Item(LangIndex)
        ' The two password dialog texts and String_WrongPassword read keys equal to their field
        ' names.
        String_PasswordDlg_1 = aDS.Tables(0).Rows.Find("String_PasswordDlg_1").Item(LangIndex)
        String_PasswordDlg_2 = aDS.Tables(0).Rows.Find("String_PasswordDlg_2").Item(LangIndex)
        String_WrongPassword = aDS.Tables(0).Rows.Find("String_WrongPassword").Item(LangIndex)
        ' The three fire standard names read keys equal to their field names. They are separate
        ' from String_Brandschutznachweis_nach, which is read a few lines further on.
        String_Bs_Norm_DIN4102 = aDS.Tables(0).Rows.Find("String_Bs_Norm_DIN4102").Item(LangIndex)
        String_Bs_Norm_EC1995_1_2 = aDS.Tables(0).Rows.Find("String_Bs_Norm_EC1995_1_2").Item(LangIndex)
        String_Bs_Norm_Sia = aDS.Tables(0).Rows.Find("String_Bs_Norm_Sia").Item(LangIndex)
        ' This value is replaced further down by the String_Bs_geforderte_Feuerwiderstandsdauer
        ' row. The lookup still runs, so the String_Feuerwiderstandsdauer key must exist.
        String_Bs_geforderte_Feuerwiderstandsdauer = aDS.Tables(0).Rows.Find("String_Feuerwiderstandsdauer").Item(LangIndex)
        String_Bs_Nachweis_fuehren = aDS.Tables(0).Rows.Find("String_Bs_Nachweis_fuehren").Item(LangIndex)
        String_Hinweis_Brandschutz_Dippelbaum = aDS.Tables(0).Rows.Find("String_Hinweis_Brandschutz_Dippelbaum").Item(LangIndex)
        String_Vorbohren = aDS.Tables(0).Rows.Find("String_Vorbohren").Item(LangIndex)

        String_Brandschutznachweis_nach = aDS.Tables(0).Rows.Find("String_Brandschutznachweis_nach").Item(LangIndex)
        ' String_Abbrandrate is a separate row from the key Abbrandtiefe read at the end of the
        ' constructor.
        String_Abbrandrate = aDS.Tables(0).Rows.Find("String_Abbrandrate").Item(LangIndex)
        String_Schubdeckungslinie_BS = aDS.Tables(0).Rows.Find("String_Schubdeckungslinie_BS").Item(LangIndex)
        String_Querschnitt_im_Brandfall = aDS.Tables(0).Rows.Find("String_Querschnitt_im_Brandfall").Item(LangIndex)
        String_Spannungsnachweise_im_Brandfall = aDS.Tables(0).Rows.Find("String_Spannungsnachweise_im_Brandfall").Item(LangIndex)
        String_Hinweis_Kerto = aDS.Tables(0).Rows.Find("String_Hinweis_Kerto").Item(LangIndex)

        'Schallschutz
        String_Schallschutzprognose = aDS.Tables(0).Rows.Find("String_Schallschutzprognose").Item(LangIndex)
        ' String_Deckenmasse and Lbl_SS_Deckenmasse are separate rows, as are
        ' String_bewertetes_Luftschalldaemmmass and Lbl_SS_BewertetesLuftschalldaemmmass. Editing
        ' one row does not change its counterpart.
        String_Deckenmasse = aDS.Tables(0).Rows.Find("String_Deckenmasse").Item(LangIndex)
        String_bewertetes_Luftschalldaemmmass = aDS.Tables(0).Rows.Find("String_bewertetes_Luftschalldaemmmass").Item(LangIndex)
        String_bewertetes_Trittschalldaemmmass = aDS.Tables(0).Rows.Find("String_bewertetes_Trittschalldaemmmass").Item(LangIndex)
        String_erf_Luftschalldaemmmass = aDS.Tables(0).Rows.Find("String_erf_Luftschalldaemmmass").Item(LangIndex)
        String_erf_Trittschalldaemmmass = aDS.Tables(0).Rows.Find("String_erf_Trittschalldaemmmass").Item(LangIndex)
        String_Quelle_erf_Schallschutzdaemmmasze = aDS.Tables(0).Rows.Find("String_Quelle_erf_Schallschutzdaemmmasze").Item(LangIndex)

        String_Auflagerkraefte = aDS.Tables(0).Rows.Find("String_Auflagerkraefte").Item(LangIndex)
        String_BiegesteifigkeitBeton = aDS.Tables(0).Rows.Find("String_BiegesteifigkeitBeton").Item(LangIndex)
        EM_Mindestquerschnitte = aDS.Tables(0).Rows.Find("EM_Mindestquerschnitte").Item(LangIndex)
        EM_Plattendicke = aDS.Tables(0).Rows.Find("EM_Plattendicke").Item(LangIndex)
        EM_Schalungsdicke = aDS.Tables(0).Rows.Find("EM_Schalungsdicke").Item(LangIndex)
        EM_SinnvolleWerte = aDS.Tables(0).Rows.Find("EM_SinnvolleWerte").Item(LangIndex)
        String_Abspriessung = aDS.Tables(0).Rows.Find("String_Abspriessung").Item(LangIndex)
        ' Dlg_Lastwechsel is read here, far from Dlg_Neustart. Only the keys link these lookups to
        ' their fields, so their place in the sequence does not matter.
        Dlg_Lastwechsel = aDS.Tables(0).Rows.Find("Dlg_Lastwechsel").Item(LangIndex)
        String_benutzerdefiniert = aDS.Tables(0).Rows.Find("String_benutzerdefiniert").Item(LangIndex)
        String_Radius = aDS.Tables(0).Rows.Find("String_Radius").Item(LangIndex)

        ' The two MaxLfk labels read keys equal to their field names, ending in Biegemoment and
        ' Querkraft.
        Lbl_MaxLfk_Biegemoment = aDS.Tables(0).Rows.Find("Lbl_MaxLfk_Biegemoment").Item(LangIndex)
        Lbl_MaxLfk_Querkraft = aDS.Tables(0).Rows.Find("Lbl_MaxLfk_Querkraft").Item(LangIndex)
        ' Overwrites the value taken from String_Feuerwiderstandsdauer above; this later row is
        ' the text that remains.
        String_Bs_geforderte_Feuerwiderstandsdauer = aDS.Tables(0).Rows.Find("String_Bs_geforderte_Feuerwiderstandsdauer").Item(LangIndex)

        Lbl_BS_Pic_Restquerschnitt = aDS.Tables(0).Rows.Find("Lbl_BS_Pic_Restquerschnitt").Item(LangIndex)
        ' Shares the String_Schubdeckungslinie_BS row with String_Schubdeckungslinie_BS.
        Lbl_BS_Pic_Schubdeckung = aDS.Tables(0).Rows.Find("String_Schubdeckungslinie_BS").Item(LangIndex)

        String_Iterationen = aDS.Tables(0).Rows.Find("String_Iterationen").Item(LangIndex)

        Tabpage_SS = aDS.Tables(0).Rows.Find("Tabpage_SS").Item(LangIndex)

        ' The input group box caption reads the String_Schallschutzprognose_ohne_Waende row, the
        ' same row as the field of that name.
        GroupBox_SS_Eingabe = aDS.Tables(0).Rows.Find("String_Schallschutzprognose_ohne_Waende").Item(LangIndex)

        ' The Lbl_SS_ labels from here on read keys equal to their field names, except
        ' Lbl_SS_WertEditierbar2.
        Lbl_SS_Hinweis_Werte = aDS.Tables(0).Rows.Find("Lbl_SS_Hinweis_Werte").Item(LangIndex)
        Lbl_SS_Deckenmasse = aDS.Tables(0).Rows.Find("Lbl_SS_Deckenmasse").Item(LangIndex)
        Lbl_SS_Stahlbetonplatte = aDS.Tables(0).Rows.Find("Lbl_SS_Stahlbetonplatte").Item(LangIndex)
        Lbl_SS_Schalung = aDS.Tables(0).Rows.Find("Lbl_SS_Schalung").Item(LangIndex)
        Lbl_SS_ZusatzMasse = aDS.Tables(0).Rows.Find("Lbl_SS_ZusatzMasse").Item(LangIndex)
        ' Btn_Schall_MasseBerechen and Btn_Schall_Berechnen are distinct keys. The first is
        ' spelled Berechen in both field and key, and the file row must keep that spelling.
        Btn_Schall_MasseBerechen = aDS.Tables(0).Rows.Find("Btn_Schall_MasseBerechen").Item(LangIndex)
        Lbl_SS_ErsatzmasseHolz = aDS.Tables(0).Rows.Find("Lbl_SS_ErsatzmasseHolz").Item(LangIndex)
        Lbl_SS_BewertetesLuftschalldaemmmass = aDS.Tables(0).Rows.Find("Lbl_SS_BewertetesLuftschalldaemmmass").Item(LangIndex)
        Lbl_SS_Gefachbereich = aDS.Tables(0).Rows.Find("Lbl_SS_Gefachbereich").Item(LangIndex)
        Lbl_SS_Rippenbereich = aDS.Tables(0).Rows.Find("Lbl_SS_Rippenbereich").Item(LangIndex)
        Lbl_SS_GesamtSchalldaemmmass = aDS.Tables(0).Rows.Find("Lbl_SS_GesamtSchalldaemmmass").Item(LangIndex)
        Lbl_SS_WertEditierbar = aDS.Tables(0).Rows.Find("Lbl_SS_WertEditierbar").Item(LangIndex)
        Btn_Schall_Berechnen = aDS.Tables(0).Rows.Find("Btn_Schall_Berechnen").Item(LangIndex)
        Lbl_SS_Trittschalldaemmmass = aDS.Tables(0).Rows.Find("Lbl_SS_Trittschalldaemmmass").Item(LangIndex)
        Lbl_SS_AequivalentesTSD = aDS.Tables(0).Rows.Find("Lbl_SS_AequivalentesTSD").Item(LangIndex)
        Lbl_SS_TSMinderung = aDS.Tables(0).Rows.Find("Lbl_SS_TSMinderung").Item(LangIndex)
        Lbl_SS_GesamtTSD = aDS.Tables(0).Rows.Find("Lbl_SS_GesamtTSD").Item(LangIndex)
        ' Reads the Lbl_SS_WertEditierbar row again, so both "editable value" labels always show
        ' the same text.
        Lbl_SS_WertEditierbar2 = aDS.Tables(0).Rows.Find("Lbl_SS_WertEditierbar").Item(LangIndex)

        GroupBox_SS_Anforderungen_Schallschutz = aDS.Tables(0).Rows.Find("GroupBox_SS_Anforderungen_Schallschutz").Item(LangIndex)
        ' Lbl_SS_AnforderungenGemaess and Btn_Schall_AnforderungDok read keys equal to their field
        ' names.
        Lbl_SS_AnforderungenGemaess = aDS.Tables(0).Rows.Find("Lbl_SS_AnforderungenGemaess").Item(LangIndex)
        Btn_Schall_AnforderungDok = aDS.Tables(0).Rows.Find("Btn_Schall_AnforderungDok").Item(LangIndex)
        Lbl_SS_erfSchalldaemmmass = aDS.Tables(0).Rows.Find("Lbl_SS_erfSchalldaemmmass").Item(LangIndex)

        String_Nachweis_erfolgreich = aDS.Tables(0).Rows.Find("String_Nachweis_erfolgreich").Item(LangIndex)
        String_Nachweis_nicht_erfolgreich = aDS.Tables(0).Rows.Find("String_Nachweis_nicht_erfolgreich").Item(LangIndex)

        String_Schallschutzprognose_ohne_Waende = aDS.Tables(0).Rows.Find("String_Schallschutzprognose_ohne_Waende").Item(LangIndex)

        ' The floor type and material names read keys equal to their field names, one row apiece.
        ' If the language column lacks any one of these cells, the constructor throws, whether or
        ' not that text is ever used.
        String_OffeneDecke = aDS.Tables(0).Rows.Find("String_OffeneDecke").Item(LangIndex)
        String_GeschlDeckeMitEinschub = aDS.Tables(0).Rows.Find("String_GeschlDeckeMitEinschub").Item(LangIndex)
        String_Massivholzdecke = aDS.Tables(0).Rows.Find("String_Massivholzdecke").Item(LangIndex)
        String_Beton = aDS.Tables(0).Rows.Find("String_Beton").Item(LangIndex)
        String_Holz = aDS.Tables(0).Rows.Find("String_Holz").Item(LangIndex)
        String_Holzschalung = aDS.Tables(0).Rows.Find("String_Holzschalung").Item(LangIndex)
        String_Holzbalken = aDS.Tables(0).Rows.Find("String_Holzbalken").Item(LangIndex)
        String_Einschub = aDS.Tables(0).Rows.Find("String_Einschub").Item(LangIndex)
        String_Rohrputz = aDS.Tables(0).Rows.Find("String_Rohrputz").Item(LangIndex)
        String_Zementestrich = aDS.Tables(0).Rows.Find("String_Zementestrich").Item(LangIndex)
        String_Mineralwolle = aDS.Tables(0).Rows.Find("String_Mineralwolle").Item(LangIndex)
        String_Gipsfaser = aDS.Tables(0).Rows.Find("String_Gipsfaser").Item(LangIndex)
        String_Holzweichfaser = aDS.Tables(0).Rows.Find("String_Holzweichfaser").Item(LangIndex)
        String_EPS = aDS.Tables(0).Rows.Find("String_EPS").Item(LangIndex)
        String_AGEPAN_TEP = aDS.Tables(0).Rows.Find("String_AGEPAN_TEP").Item(LangIndex)
        String_ohne = aDS.Tables(0).Rows.Find("String_ohne").Item(LangIndex)

        String_Deckentyp = aDS.Tables(0).Rows.Find("String_Deckentyp").Item(LangIndex)
        ' String_Deckenbelag and String_Konstruktionsskizze read their own rows. String_Deckentyp,
        ' on the line above, is separate from Lbl_SS_Deckentyp read a few lines below.
        String_Deckenbelag = aDS.Tables(0).Rows.Find("String_Deckenbelag").Item(LangIndex)
        String_Konstruktionsskizze = aDS.Tables(0).Rows.Find("String_Konstruktionsskizze").Item(LangIndex)

        Lbl_Stuetzbereich_HinweisEinfeld = aDS.Tables(0).Rows.Find("Lbl_Stuetzbereich_HinweisEinfeld").Item(LangIndex)
        ' String_Schraubenumrisslaenge has its own row, unrelated to the key with a space that
        ' feeds the two EtaSchraubenumriss labels.
        String_Schraubenumrisslaenge = aDS.Tables(0).Rows.Find("String_Schraubenumrisslaenge").Item(LangIndex)

        Lbl_SS_Deckenaufbau = aDS.Tables(0).Rows.Find("Lbl_SS_Deckenaufbau").Item(LangIndex)
        Lbl_SS_Deckentyp = aDS.Tables(0).Rows.Find("Lbl_SS_Deckentyp").Item(LangIndex)

        String_Publikation = aDS.Tables(0).Rows.Find("String_Publikation").Item(LangIndex)
        String_Werte_Uebernehmen = aDS.Tables(0).Rows.Find("String_Werte_Uebernehmen").Item(LangIndex)

        UpdateQuestion = aDS.Tables(0).Rows.Find("UpdateQuestion").Item(LangIndex)
        ' Lbl_Belastung_HinweisMontage and Lbl_Belastung_Hinweis_LF1 are separate rows, both apart
        ' from the String_Hinweis row behind Lbl_Hinweis.
        Lbl_Belastung_HinweisMontage = aDS.Tables(0).Rows.Find("Lbl_Belastung_HinweisMontage").Item(LangIndex)

        String_bezogene_Druckzonenhoehe = aDS.Tables(0).Rows.Find("String_bezogene_Druckzonenhoehe").Item(LangIndex)
        String_Betonquerschnitt_zu_gering = aDS.Tables(0).Rows.Find("String_Betonquerschnitt_zu_gering").Item(LangIndex)

        Btn_Update = aDS.Tables(0).Rows.Find("Btn_Update").Item(LangIndex)
        Msg_Update = aDS.Tables(0).Rows.Find("Msg_Update").Item(LangIndex)
        Lbl_Belastung_Hinweis_LF1 = aDS.Tables(0).Rows.Find("Lbl_Belastung_Hinweis_LF1").Item(LangIndex)
        ' HinweisVerbOpti and HinweisBrandschutz have no Lbl_ or String_ prefix in field or key
        ' alike.
        HinweisVerbOpti = aDS.Tables(0).Rows.Find("HinweisVerbOpti").Item(LangIndex)
        HinweisBrandschutz = aDS.Tables(0).Rows.Find("HinweisBrandschutz").Item(LangIndex)
        Lbl_Biegesteifigkeit_Schwingung = aDS.Tables(0).Rows.Find("Lbl_Biegesteifigkeit_Schwingung").Item(LangIndex)

        ' The connector options read keys equal to their field names, Btn_Verbinder_Info25 and
        ' Hinweis_Erhoehung25 among them.
        CheckBox_Verbinder_paarweise = aDS.Tables(0).Rows.Find("CheckBox_Verbinder_paarweise").Item(LangIndex)
        CheckBox_Verbinder_TkErhoehung = aDS.Tables(0).Rows.Find("CheckBox_Verbinder_TkErhoehung").Item(LangIndex)
        Btn_Verbinder_Info25 = aDS.Tables(0).Rows.Find("Btn_Verbinder_Info25").Item(LangIndex)
        Hinweis_Erhoehung25 = aDS.Tables(0).Rows.Find("Hinweis_Erhoehung25").Item(LangIndex)


        Lbl_Verbinder_Ansatz_Kser = aDS.Tables(0).Rows.Find("Lbl_Verbinder_Ansatz_Kser").Item(LangIndex)
        ' FertigteilelementOrtbeton reads a key equal to its field name, with no prefix.
        FertigteilelementOrtbeton = aDS.Tables(0).Rows.Find("FertigteilelementOrtbeton").Item(LangIndex)

        Abbrandtiefe = aDS.Tables(0).Rows.Find("Abbrandtiefe").Item(LangIndex)
        Restquerschnitt = aDS.Tables(0).Rows.Find("Restquerschnitt").Item(LangIndex)

        ' These are the last lookups, and the constructor returns only if they succeed. A key
        ' missing from the file at the very end of the sequence still leaves the caller with no
        ' instance.
        Ueberhoehung = aDS.Tables(0).Rows.Find("Ueberhoehung").Item(LangIndex)
        kmodfiR_Verbindertragfaehigkeit = aDS.Tables(0).Rows.Find("kmodfiR_Verbindertragfaehigkeit").Item(LangIndex)
        kmodfiku_Verschiebungsmodul = aDS.Tables(0).Rows.Find("kmodfiku_Verschiebungsmodul").Item(LangIndex)
    End Sub


    ''' <summary>
    ''' Returns the column name given to the constructor. A constructed instance exists only if
    ''' every lookup in that column succeeded. The value therefore always names, up to letter case,
    ''' a column of the file's first table.
    ''' </summary>
    ReadOnly Property Sprache() As String
        Get
            ' LangIndex is written only in the constructor, and the property has no setter, so the
            ' returned name cannot change after construction.
            Return LangIndex
        End Get
    End Property

End Class
