' Part of the main form that switches the user-interface language and holds three cross-section
' routines for a concrete layer under bending and axial force. SpracheAendern builds a new
' Sprachdaten object into Me.Sprache and then copies its strings into menus, tabs, labels,
' buttons, grid headers, curve captions and group boxes, rebuilds the load grid and repaints the
' system picture. Get_Rissmoment gives the cracking moment or cracking curvature. Get_Fliessmoment
' gives the yield-start quantities. Get_Steifigkeit repeats both sets of formulas inline rather
' than calling the other two. From them it builds a two-segment moment–curvature line and returns
' a secant stiffness or an intermediate value chosen by Typ.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Methoden"

#Region "Initialisierung und Datencheck"

    ''' <summary>
    ''' Sprache ändern textmässig
    ''' </summary>
    ''' <param name="Sprache"> Gewünschte Sprache als Texteingabe</param>
    ''' <remarks>Sprache = aktuelle Sprache, Sprachdaten = Klasse, UserData_Dir = Pfad für Programmdaten, FormTitel, Pfade, Labels und Texte des Hauptprogrammes, Belastungstabelle initiieren (Column Header)</remarks>
    Private Sub SpracheAendern(ByVal Sprache As String)

        ' Must run first: every following assignment reads its text from Me.Sprache, so the old
        ' language object is replaced before any control is touched. UserData_Dir is handed to
        ' Sprachdaten as the program-data path.
        Me.Sprache = New Sprachdaten(Sprache, UserData_Dir)
        ' The window title joins two translated strings with a single space.
        Me.Text = Me.Sprache.String_Bemessungsprogramm & " " & Me.Sprache.Splash_Programmbezeichnung
        '
        'Renew the HauptMenu Labeling
        Me.DateiToolStripMenuItem_Datei.Text = Me.Sprache.DateiToolStripMenuItem_Datei
        Me.MenuItem_new.Text = Me.Sprache.MenuItem_new
        Me.MenuItem_open.Text = Me.Sprache.MenuItem_open
        Me.MenuItem_save.Text = Me.Sprache.MenuItem_save
        Me.MenuItem_quit.Text = Me.Sprache.MenuItem_quit
        'Optionen--
        Me.ToolStripMenuItem_Optionen.Text = Me.Sprache.ToolStripMenuItem_Optionen
        Me.MenuItem_Bemessungsnorm.Text = Me.Sprache.MenuItem_Bemessungsnorm
        Me.MenuItem_Sprache.Text = Me.Sprache.MenuItem_Sprache
        'Hilfe--
        Me.ToolStripMenuItem_Hilfe.Text = Me.Sprache.ToolStripMenuItem_Hilfe
        Me.MenuItem_Doks.Text = Me.Sprache.MenuItem_Doks
        Me.MenuItem_Info.Text = Me.Sprache.MenuItem_Info
        'Zulassung --
        Me.ToolStripMenuItem_Zulassung.Text = Me.Sprache.ToolStripMenuItem_Zulassung
        ' The user-materials menu entry takes its caption from String_Benutzerwerkstoffe, not from
        ' a property named after the menu item.
        Me.MenuItem_Benutzerwerkstoffe.Text = Me.Sprache.String_Benutzerwerkstoffe
        'Combo Box
        Me.String_Abspriessung = Me.Sprache.String_Abspriessung


        '
        'Renew the TabPage Labeling
        Me.TabPage_System.Text = Me.Sprache.TabPage_System
        ' Each tab caption comes from the property of the same name, except the sound-insulation
        ' tab, which uses String_Schallschutzprognose.
        Me.TabPage_Belastung.Text = Me.Sprache.TabPage_Belastung
        Me.TabPage_Biegezug.Text = Me.Sprache.TabPage_Biegezug
        Me.TabPage_Verbinderanordnung.Text = Me.Sprache.TabPage_Verbinderanordnung
        Me.TabPage_Tragfaehigkeit.Text = Me.Sprache.TabPage_Tragfaehigkeit
        Me.TabPage_Gebrauchstauglichkeit.Text = Me.Sprache.TabPage_Gebrauchstauglichkeit
        Me.TabPage_Brandschutz.Text = Me.Sprache.TabPage_Brandschutz
        Me.TabPage_Schallschutz.Text = Me.Sprache.String_Schallschutzprognose
        Me.TabPage_Stahlbeton.Text = Me.Sprache.TabPage_Stahlbeton
        Me.TabPage_Ausgabe.Text = Me.Sprache.TabPage_Ausgabe

        '
        'Renew the Label Placing
        Me.Lbl_Bemessungsnorm_Label.Text = Me.Sprache.Lbl_Bemessungsnorm
        '1)System
        Me.Lbl_PicBox_System.Text = Me.Sprache.Lbl_PicBox_System
        ' Label texts are plain one-to-one copies; a label missing from this list keeps its
        ' previous language after a switch.
        Me.Lbl_PicBox_SystemQuerschnitt.Text = Me.Sprache.Lbl_PicBox_SystemQuerschnitt
        Me.Lbl_System_Stuetzweite.Text = Me.Sprache.Lbl_System_Stuetzweite
        Me.Lbl_System_Achsabstand.Text = Me.Sprache.Lbl_System_Achsabstand
        Me.Lbl_System_Nkl.Text = Me.Sprache.Lbl_System_Nkl
        Me.Lbl_System_Schalungsdicke.Text = Me.Sprache.Lbl_System_Schalungsdicke
        Me.Lbl_System_Schalungswichte.Text = Me.Sprache.Lbl_System_Schalungswichte
        Me.Lbl_System_Holzwichte.Text = Me.Sprache.Lbl_System_Holzwichte
        Me.Lbl_System_Abspriessung.Text = Me.Sprache.Lbl_System_Abspriessung
        Me.Lbl_System_Materialnorm.Text = Me.Sprache.Lbl_System_Materialnorm
        Me.Lbl_System_Festigkeitsklasse.Text = Me.Sprache.Lbl_System_Festigkeitsklasse
        Me.Lbl_System_Balkenbreite.Text = Me.Sprache.Lbl_System_Balkenbreite
        Me.Lbl_System_Balkenhoehe.Text = Me.Sprache.Lbl_System_Balkenhoehe
        Me.Lbl_System_Radius.Text = Me.Sprache.Lbl_System_Radius
        ' The concrete material-norm label reuses the timber label's text Lbl_System_Materialnorm,
        ' so both always show the same caption.
        Me.Lbl_System_Beton_Materialnorm.Text = Me.Sprache.Lbl_System_Materialnorm
        Me.Lbl_System_FestigkeitsklasseBeton.Text = Me.Sprache.Lbl_System_FestigkeitsklasseBeton
        Me.Lbl_System_Pattendicke.Text = Me.Sprache.Lbl_System_Pattendicke

        '2)Belastung
        Me.Lbl_Belastung_Normauswahl.Text = Me.Sprache.Lbl_Belastung_Normauswahl
        ' Lbl_Belastung_Normauswahl is assigned here and again in the second block further down;
        ' both use the same source, so the result is the same.
        Me.Lbl_Belastung_Endschwindmass.Text = Me.Sprache.Lbl_Belastung_Endschwindmass
        Me.Lbl_Hinweis.Text = Me.Sprache.Lbl_Hinweis

        '3)Biegezug
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Text = Me.Sprache.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich
        Me.Lbl_Stuetzbewehrung.Text = Me.Sprache.Lbl_Stuetzbewehrung
        ' Lbl_Abstand_vom_linken_Traegerende is set again in the block for labels outside group
        ' boxes, with the same value.
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = Me.Sprache.Lbl_Abstand_vom_linken_Traegerende
        ' Overwritten later by Lbl_Poshilfe, so the text set here never remains visible once the
        ' method finishes.
        Me.Lbl_Stuetzbewehrung_PosHilfe.Text = Me.Sprache.Lbl_Stuetzbewehrung_PosHilfe

        '4)Verbinder
        Me.Lbl_Verbinder_Verbindertyp.Text = Me.Sprache.Lbl_Verbinder_Verbindertyp
        Me.Lbl_Verbinder_Reihenanzahl.Text = Me.Sprache.Lbl_Verbinder_Reihenanzahl
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Text = Me.Sprache.Lbl_Verbinderanordnung_Optimierungsbereiche
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Text = Me.Sprache.Lbl_Verbinder_BeschriftungaktuelleAnzahl
        Me.Lbl_Verbinder_EtaRandHolz.Text = Me.Sprache.Lbl_Verbinder_EtaRandHolz
        Me.Lbl_Verbinder_EtaSchub.Text = Me.Sprache.Lbl_Verbinder_EtaSchub
        Me.Lbl_Verbinder_EtaSchraubenumriss.Text = Me.Sprache.Lbl_Verbinder_EtaSchraubenumriss
        Me.Lbl_Verbinder_Abstaende.Text = Me.Sprache.Lbl_Verbinder_Abstaende

        '5)Tragfaehigkeit
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Text = Me.Sprache.Lbl_Tragfaehigkeit_AuswahlLFK
        ' Lbl_Tragfaehigkeit_Schubspannung is reused later for the fire-protection shear label, so
        ' changing that string affects both tabs.
        Me.Lbl_Tragfaehigkeit_Randpsannung.Text = Me.Sprache.Lbl_Tragfaehigkeit_Randpsannung
        Me.Lbl_Tragfaehigkeit_Schubspannung.Text = Me.Sprache.Lbl_Tragfaehigkeit_Schubspannung
        Me.Lbl_Tragfaehigkeit_Position.Text = Me.Sprache.Lbl_Tragfaehigkeit_Position

        '6)Gebrauchstauglichkeit
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Text = Me.Sprache.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Text = Me.Sprache.Lbl_Gebrauchtauglichkeit_Ausnutzung

        '7)Schwingungtauglichkeit
        Me.Lbl_Flaechemasse.Text = Me.Sprache.Lbl_Flaechemasse
        Me.Lbl_Deckenbreite.Text = Me.Sprache.Lbl_Deckenbreite
        Me.Lbl_Schwingungen_Durchbiegung.Text = Me.Sprache.Lbl_Schwingungen_Durchbiegung
        Me.Lbl_Schwingungen_Eigenfrequenz.Text = Me.Sprache.Lbl_Schwingungen_Eigenfrequenz
        Me.Lbl_Daempfungsmasz.Text = Me.Sprache.Lbl_Daempfungsmasz
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Text = Me.Sprache.Lbl_Schwingungen_Einzellastdurchbiegung
        Me.Lbl_Schwingungen_Impuls.Text = Me.Sprache.Lbl_Schwingungen_Impuls
        Me.Lbl_Schwingungen_Grenzwerte.Text = Me.Sprache.Lbl_Schwingungen_Grenzwerte
        Me.Lbl_Bild_Deckenbreite.Text = Me.Sprache.Lbl_Bild_Deckenbreite
        Me.Lbl_Schwingungen_NachweisOK.Text = Me.Sprache.Lbl_Schwingungen_NachweisOK


        '10)Stahlbeton
        Me.Lbl_Stahlbeton_Ueberschrift.Text = Me.Sprache.Lbl_Stahlbeton_Ueberschrift
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Text = Me.Sprache.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Text = Me.Sprache.Lbl_Stb_Bezeichnung_Festigkeitsklasse
        Me.Lbl_StbBeton_Schnittgroessen.Text = Me.Sprache.Lbl_StbBeton_Schnittgroessen
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Text = Me.Sprache.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Text = Me.Sprache.Lbl_StbBeton_Stabstahl_Geometrie
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Text = Me.Sprache.Lbl_Stb_Bezeichnung_Stahlfestigkeit

        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Text = Me.Sprache.Lbl_StbBeton_Stabdurchmesser_Laengs
        Me.Lbl_StbBeton_ErfLaengsbewehrung.Text = Me.Sprache.Lbl_StbBeton_ErfLaengsbewehrung
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Text = Me.Sprache.Lbl_StbBeton_StabdurchmesserTragrichtung
        Me.Lbl_StbBeton_StababstandTragrichtung.Text = Me.Sprache.Lbl_StbBeton_StababstandTragrichtung
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Text = Me.Sprache.Lbl_StbBeton_VorhLaengsbewehrung
        Me.Lbl_StbBeton_ErfQuerbewehrung.Text = Me.Sprache.Lbl_StbBeton_ErfQuerbewehrung
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Text = Me.Sprache.Lbl_StbBeton_StabdurchmesserQuerrichtung
        Me.Lbl_StbBeton_StababstandQuerrichtung.Text = Me.Sprache.Lbl_StbBeton_StababstandQuerrichtung
        Me.Lbl_StbBeton_VorhQuerbewehrung.Text = Me.Sprache.Lbl_StbBeton_VorhQuerbewehrung
        Me.Lbl_Stb_NachweisOK.Text = Me.Sprache.Lbl_Stb_NachweisOK

        '11)Ausgabe
        Me.Lbl_Ausdruck_Projekt.Text = Me.Sprache.Lbl_Ausdruck_Projekt
        Me.Lbl_Ausdruck_Position.Text = Me.Sprache.Lbl_Ausdruck_Position

        '
        'Renew the Label Placing which are NOT in a Groupbox
        '1)Belastung
        Me.Lbl_Belastung_Normauswahl.Text = Me.Sprache.Lbl_Belastung_Normauswahl
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = Me.Sprache.Lbl_Abstand_vom_linken_Traegerende
        ' This later assignment replaces the Lbl_Stuetzbewehrung_PosHilfe text set in the Biegezug
        ' block. The final caption therefore comes from Lbl_Poshilfe.
        Me.Lbl_Stuetzbewehrung_PosHilfe.Text = Me.Sprache.Lbl_Poshilfe
        'Diese beiden immer gleich
        Me.Lbl_Stuetzbewehrung1_String_von.Text = Me.Sprache.String_von
        Me.Lbl_Stuetzbewehrung2_String_von.Text = Me.Sprache.String_von
        Me.Lbl_Stuetzbewehrung1_String_bis.Text = Me.Sprache.String_bis
        Me.Lbl_Stuetzbewehrung2_String_bis.Text = Me.Sprache.String_bis
        Me.Lbl_Biegezug_Hinweis.Text = Me.Sprache.Lbl_Biegezug_Hinweis
        Me.Lbl_MaxLfk_Biegemoment.Text = Me.Sprache.Lbl_MaxLfk_Biegemoment
        Me.Lbl_MaxLfk_Querkraft.Text = Me.Sprache.Lbl_MaxLfk_Querkraft
        '
        'Renew the Checkboxes
        Me.CheckBox_System_Innenlager1.Text = Me.Sprache.CheckBox_System_Innenlager1
        Me.CheckBox_System_Innenlager2.Text = Me.Sprache.CheckBox_System_Innenlager2

        Me.CheckBox_Verbinder_AuflagerLinks90.Text = Me.Sprache.CheckBox_Verbinder_AuflagerLinks90
        Me.CheckBox_Verbinder_AuflagerRechts90.Text = Me.Sprache.CheckBox_Verbinder_AuflagerRechts90

        Me.CheckBox_SchwingungDrucken.Text = Me.Sprache.CheckBox_SchwingungDrucken
        Me.CheckBox_BrandschutzDrucken.Text = Me.Sprache.CheckBox_BrandschutzDrucken
        ' The sound-insulation print checkbox shares its text with the sound-insulation tab
        ' caption.
        Me.CheckBox_SchallschutzDrucken.Text = Me.Sprache.String_Schallschutzprognose
        Me.CheckBox_StbDrucken.Text = Me.Sprache.CheckBox_StbDrucken
        Me.CheckBox_Druck_DrucklisteGZT.Text = Me.Sprache.CheckBox_Druck_DrucklisteGZT
        Me.CheckBox_Druck_DrucklisteGGT.Text = Me.Sprache.CheckBox_Druck_DrucklisteGGT

        ' The staggered-reinforcement checkbox uses the general String_gestaffelt word rather than
        ' a dedicated property.
        Me.CheckBox_StuetzbewehrungGestaffelt.Text = Me.Sprache.String_gestaffelt
        '
        'Renew the Radiobuttons

        Me.RadioBtn_System_BalkenNichtAbgespriesst.Text = Me.Sprache.RadioBtn_System_BalkenNichtAbgespriesst
        Me.RadioBtn_System_BalkenAbgespriesst.Text = Me.Sprache.RadioBtn_System_BalkenAbgespriesst
        Me.RadioButton_Verbinder_Gleichverteilung.Text = Me.Sprache.RadioButton_Verbinder_Gleichverteilung
        Me.RadioButton_Verbinder_Brandschutzverteilung.Text = Me.Sprache.RadioButton_Verbinder_Brandschutzverteilung
        Me.RadioButton_Tragfaehigkeit_t0.Text = Me.Sprache.RadioButton_Tragfaehigkeit_t0
        Me.RadioButton_Tragfaehigkeit_too.Text = Me.Sprache.RadioButton_Tragfaehigkeit_too
        Me.RadioBtn_System_Rechteckquerschnitt.Text = Me.Sprache.RadioBtn_System_Rechteckquerschnitt
        Me.RadioBtn_System_Dippelbaum.Text = Me.Sprache.RadioBtn_System_Dippelbaum

        '
        'Renew the Buttons
        Me.Btn_Schwingungsnachweis.Text = Me.Sprache.Btn_Schwingungsnachweis
        Me.Btn_EmpfehlungDurchbiegung.Text = Me.Sprache.Btn_EmpfehlungDurchbiegung
        Me.btn_Belastung_ZeileLoeschen.Text = Me.Sprache.btn_Belastung_ZeileLoeschen
        Me.ZustandI_Btn_Berechnung.Text = Me.Sprache.ZustandI_Btn_Berechnung
        Me.Btn_Stuetzbewehrung_As_uebernehmen.Text = Me.Sprache.Btn_Stuetzbewehrung_As_uebernehmen
        Me.Btn_Verbinder_Symmetrie.Text = Me.Sprache.Btn_Verbinder_Symmetrie
        Me.Btn_Verbinderanordnung_Berechnung.Text = Me.Sprache.Btn_Verbinderanordnung_Berechnung
        Me.Btn_Tragfaehigkeit_InDruckliste.Text = Me.Sprache.Btn_Tragfaehigkeit_InDruckliste
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Text = Me.Sprache.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen
        Me.Btn_Ausgabe_LogoLaden.Text = Me.Sprache.Btn_Ausgabe_LogoLaden
        Me.Btn_Ausdruck_SeitenkopfLaden.Text = Me.Sprache.Btn_Ausdruck_SeitenkopfLaden
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Text = Me.Sprache.Btn_Ausdruck_SeitenkopfSpeichern
        Me.Btn_RemovePrintElementsGZT.Text = Me.Sprache.Btn_RemovePrintElementsGZT
        Me.Btn_RemovePrintElementsGGT.Text = Me.Sprache.Btn_RemovePrintElementsGGT
        Me.Btn_Ausdruck_Drucken.Text = Me.Sprache.Btn_Ausdruck_Drucken
        ' This caption does not survive the method: the same button is assigned
        ' String_Konstruktionsskizze in the sound-insulation block below.
        Me.Btn_Export_Dxf.Text = Me.Sprache.Btn_Export_Dxf
        '
        'Renew the DataGridView Labeling.   Plus initiate the new Object
        'here comes the placing of the new Headertexts
        'but render a new object belastung (to avoid a crash if you change the language while doing the web pic)
        '1) Belastung
        Me.DataGridView_Belastung.Columns(0).HeaderText = Me.Sprache.String_LF
        Me.DataGridView_Belastung.Columns(1).HeaderText = Me.Sprache.String_Lasttyp
        Me.DataGridView_Belastung.Columns(2).HeaderText = Me.Sprache.String_Betrag
        Me.DataGridView_Belastung.Columns(3).HeaderText = Me.Sprache.String_Position
        Me.DataGridView_Belastung.Columns(4).HeaderText = Me.Sprache.String_Laenge
        Me.DataGridView_Belastung.Columns(5).HeaderText = Me.Sprache.String_KLED
        Me.DataGridView_Belastung.Columns(6).HeaderText = Me.Sprache.String_Kategorie
        ' Column 10 is the only header set past index 6.
        Me.DataGridView_Belastung.Columns(10).HeaderText = Me.Sprache.String_Herkunft

        '8)Brandschutzschub
        Me.DGV_BrandschutzStb.Columns(0).HeaderText = Me.Sprache.String_Feuerwiderstandsdauer
        Me.DGV_BrandschutzStb.Columns(1).HeaderText = Me.Sprache.String_min_Plattendicke
        ' Only the word before the symbol is translated; " Cnom [mm]" is appended literally in
        ' every language.
        Me.DGV_BrandschutzStb.Columns(2).HeaderText = Me.Sprache.String_Abstand & " Cnom [mm]"

        '11)Curves Bezeichnung
        Me.CurveErfAs.Caption = Me.Sprache.CurveErfAs
        ' Curve captions are set through the Caption property of each curve object, the label
        ' shown for that series.
        Me.CurveNormBet.Caption = Me.Sprache.CurveNormBet
        Me.CurveMomentBet.Caption = Me.Sprache.CurveMomentBet
        Me.CurveBiegesteifigkeitBeton.Caption = Me.Sprache.CurveBiegesteifigkeitBeton
        Me.CurveNormHolz.Caption = Me.Sprache.CurveNormHolz
        Me.CurveMomentHolz.Caption = Me.Sprache.CurveMomentHolz
        Me.CurveQuerkraftHolz.Caption = Me.Sprache.CurveQuerkraftHolz

        'UserControls
        Me.Tracker_Stuetzbewehrung.PositionsText = Me.Sprache.Tracker_Stuetzbewehrung_Positionstext

        'New Group Box labels
        Me.Gbx_Traegergeometrie.Text = Me.Sprache.Gbx_Traegergeometrie
        Me.Gbx_Innenauflager.Text = Me.Sprache.Gbx_Innenauflager
        Me.Gbx_Holzquerschnitt.Text = Me.Sprache.Gbx_Holzquerschnitt
        Me.Gbx_Betonquerschnitt.Text = Me.Sprache.Gbx_Betonquerschnitt
        Me.Gbx_Durchbiegungsbeschraenkung.Text = Me.Sprache.Gbx_Durchbiegungsbeschraenkung
        Me.GroupBox_Stuetzbewehrung.Text = Me.Sprache.GroupBox_Stuetzbewehrung
        Me.GrpBox_Bewehrung_Biegezugbereich.Text = Me.Sprache.GrpBox_Bewehrung_Biegezugbereich
        Me.Gbx_Verbinderandordung_Querrichtung.Text = Me.Sprache.Gbx_Verbinderandordung_Querrichtung
        Me.Gbx_Verbinder_Auflager.Text = Me.Sprache.Gbx_Verbinder_Auflager
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Text = Me.Sprache.GroupBox_Tragfaehigkeit_Auswahl_zeit
        Me.GroupBox_Tragfaehigkeit_Auslastung.Text = Me.Sprache.GroupBox_Tragfaehigkeit_Auslastung
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Text = Me.Sprache.GroupBox_Gebrauchtauglichkeit_Durchbiegung
        Me.GroupBoxSchwingungsnachweis.Text = Me.Sprache.GroupBoxSchwingungsnachweis
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Text = Me.Sprache.GroupBox_Stahlbetonnachweis_Eingangswerte
        Me.GrpBox_Bewehrungswahl.Text = Me.Sprache.GrpBox_Bewehrungswahl
        Me.GrpBox_Ausgabe_Seitenkopf.Text = Me.Sprache.GrpBox_Ausgabe_Seitenkopf
        Me.GroupBox_ZuDruckendeElemente.Text = Me.Sprache.GroupBox_ZuDruckendeElemente
        Me.GroupBox_DrucklisteTragfaehigkeit.Text = Me.Sprache.GroupBox_DrucklisteTragfaehigkeit
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Text = Me.Sprache.GroupBox_DrucklisteGebrauchstauglichkeit
        ' The fire-protection parameter group box is fed from Groupbox_BS_Baustoffkennwerte_Brand.
        Me.GroupBox_BS_Kennwerte.Text = Me.Sprache.Groupbox_BS_Baustoffkennwerte_Brand

        '8)Brandschutz
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Text = Me.Sprache.String_Brandschutznachweis_nach
        Me.Lbl_BS_geforderte_BS_Dauer.Text = Me.Sprache.String_Bs_geforderte_Feuerwiderstandsdauer
        ' The burn-rate label and the other fire-protection labels below use String_ properties,
        ' not names matching the controls.
        Me.Lbl_BS__String_Abbrandtrate.Text = Me.Sprache.String_Abbrandrate
        'Box
        Me.Lbl_BS_Pic_Restquerschnitt.Text = Me.Sprache.Lbl_BS_Pic_Restquerschnitt
        Me.Lbl_BS_AusnutzungRandspannung.Text = Me.Sprache.String_Ausnutzungsgrad_der_Randspannung
        Me.Lbl_BS_AusnutzungSchub.Text = Me.Sprache.Lbl_Tragfaehigkeit_Schubspannung
        Me.Lbl_BS_Pic_Schubdeckung.Text = Me.Sprache.String_Schubdeckungslinie_BS

        '9)SSP
        Me.Lbl_SS_Deckenaufbau.Text = Me.Sprache.Lbl_SS_Deckenaufbau
        Me.Lbl_SS_Deckentyp.Text = Me.Sprache.Lbl_SS_Deckentyp
        Me.GroupBox_SS_Eingabe.Text = Me.Sprache.GroupBox_SS_Eingabe
        Me.Lbl_SS_TSD.Text = Me.Sprache.String_bewertetes_Trittschalldaemmmass
        ' Second assignment to Btn_Export_Dxf in this method. Because it comes last, the export
        ' button shows String_Konstruktionsskizze.
        Me.Btn_Export_Dxf.Text = Me.Sprache.String_Konstruktionsskizze
        Me.Btn_Schall_Publikation.Text = Me.Sprache.String_Publikation


        Me.Btn_SS_Uebernehmen.Text = Me.Sprache.String_Werte_Uebernehmen
        ' Btn_update gets its text from a property whose name differs from the control name only
        ' in letter case.
        Me.Btn_update.Text = Me.Sprache.Btn_Update
        Me.Lbl_Schwingungen_Steifigkeit.Text = Me.Sprache.Lbl_Biegesteifigkeit_Schwingung


        ' Columns stay resizable by the user while row heights are locked; both settings are
        ' reapplied on every language switch.
        DataGridView_Belastung.AllowUserToResizeColumns = True
        DataGridView_Belastung.AllowUserToResizeRows = False

        'Neuen Deklarieren
        Call InitDataGridViewBelastung()

        ' Refresh invalidates the system picture box and repaints it at once, so it is redrawn
        ' directly after the language change.
        PicBox_System.Refresh()

        CheckBox_Verbinder_paarweise.Text = Me.Sprache.CheckBox_Verbinder_paarweise
        ' The 25 % increase checkbox is labelled from CheckBox_Verbinder_TkErhoehung, a property
        ' whose name differs from the control.
        CheckBox_Verbinder_Erhoehung25.Text = Me.Sprache.CheckBox_Verbinder_TkErhoehung
        Btn_Verbinder_Info25.Text = Me.Sprache.Btn_Verbinder_Info25
        Lbl_Verbinder_Ansatz_Kser.Text = Me.Sprache.Lbl_Verbinder_Ansatz_Kser


        'Stahlbeton
        Lbl_Stb_Schraubenumriss.Text = Me.Sprache.Lbl_StbBeton_EtaSchraubenumriss


        '
        'Renew the Labeling of Fertigteil Checkbox
        CheckBox_System_Ortbeton.Text = Me.Sprache.FertigteilelementOrtbeton

        ' The two fire-protection modification-factor labels are set from properties named
        ' kmodfi…, not from Lbl_ properties.
        Lbl_BS_Verschiebungmodul.Text = Me.Sprache.kmodfiku_Verschiebungsmodul
        Lbl_BS_Verbindertrag.Text = Me.Sprache.kmodfiR_Verbindertragfaehigkeit

        ' Both the wc label and the camber label show the same Ueberhoehung text.
        Lbl_Gebrauchstauglichkeit_wc.Text = Me.Sprache.Ueberhoehung
        Lbl_Gebrauchtauglichkeit_Ueberhoehung.Text = Me.Sprache.Ueberhoehung

        'Scheme
        Select Case Me.HbvTraeger.Bemessungsnorm
            ' The fire-protection norm label follows the design norm of HbvTraeger, so HbvTraeger
            ' must exist before this method runs. Only SIA_265 gets its own string; EC5 and every
            ' other norm show the EC 1995-1-2 text.
            Case Enums.Bemessungsnormen.EC5
                Me.Lbl_BS_Brandschutznorm.Text = Me.Sprache.String_Bs_Norm_EC1995_1_2
            Case Enums.Bemessungsnormen.SIA_265
                Me.Lbl_BS_Brandschutznorm.Text = Me.Sprache.String_Bs_Norm_Sia
            Case Else
                Me.Lbl_BS_Brandschutznorm.Text = Me.Sprache.String_Bs_Norm_EC1995_1_2
        End Select

    End Sub

#End Region

#Region "Rechenmodule"

    ''' <summary>
    ''' Computes yield-start values of a rectangular concrete section b × h with tension steel As1
    ''' at depth d1 from the edge. Typ 1 returns the yield moment c, Typ 2 epsc_F and Typ 3 the edge
    ''' strain epsc_Rand. Any other Typ returns the Double default 0. The parameters fct and index
    ''' do not enter the result.
    ''' </summary>
    Public Function Get_Fliessmoment(ByVal b As Double, _
                                     ByVal h As Double, _
                                     ByVal d1 As Double, _
                                     ByVal E_c As Double, _
                                     ByVal fct As Double, _
                                     ByVal As1 As Double, _
                                     ByVal Nx As Double, _
                                     ByVal Typ As Long, _
                                     ByVal index As Integer) _
        As Double
        'Typ 1 -> Fliessmoment MF (Moment, bei dem der Beton zu fliessen beginnt)
        'Typ 2 -> Fliessausrundungskruemmung 1/rF (Kruemmung bei Beginn des betonfliessens)
        'Typ 3 -> Maximale Betondehnung im Fliessmoment

        Dim Es, csy, dc1, Ac, Wc, J0, Nc, rho As Double
        ' Ac, Wc, J0 and xi1 are computed below but feed none of the three results.
        Dim a, b1, c, omega1, xi1, MF, epsc_F, epsc_Rand, kappaF As Double

        'Es = Stahlemdul
        'dc1 = Abstand Betondruckfaserabstand
        'Ac = Betonquerschnitt
        'Wc = Widerstandsmoment
        'J0 = Haupttraegheitsmoment
        'Nc = axialkraft charakteristisch
        'rho = Noch nicht bekannt  ??
        'MF = Fliessmoment
        'kappaF = Kruemmung bei Beginn des Betonfliessens
        'b1, c, omega, xi1 = Hilfsvariablen

        'Initiierung von Variablen
        Es = 200000
        ' csy times Es gives the steel stress multiplied by As1 to form the steel force rho; with
        ' these constants rho = 500 × As1.
        csy = 0.0025

        ' dc1 is the lever from the steel layer to the opposite face; for h = 100 and d1 = 30 it
        ' is 70.
        dc1 = h - d1
        Ac = b * (h)
        Wc = b * h ^ 2 / 6
        J0 = b * h ^ 3 / 12
        ' Nc shifts the moment about mid-depth by the axial force times the offset h/2 − d1. It is
        ' added to MF at the end to give c.
        Nc = Nx * (h / 2 - d1)
        ' Example: As1 = 1000 gives rho = 0.0025 × 200000 × 1000 = 500000. With Nx = 0, NxV is
        ' then −500000.
        rho = csy * Es * As1

        'Vorzeichenanpassung (wird verwendet im Verlauf der Berechnungen)
        Dim NxV As Double = Nx - rho

        'Check --> Berechnung
        a = -NxV / (dc1 * E_c * b)
        ' Worked values for b = 1000, dc1 = 70, E_c = 30000 and NxV = −500000: a ≈ 2.38e-4 and b1
        ' ≈ −1.19e-6, so the root term is about 1.25e-6 and positive.
        b1 = -2 * a * csy
        ' The minus root is taken, so omega1 is the more negative solution; in the example omega1
        ' ≈ −2.38e-4 − 1.117e-3 ≈ −1.355e-3.
        omega1 = -1 * a - (a ^ 2 - b1) ^ 0.5
        xi1 = omega1 * E_c
        ' kappaF divides by omega1, so omega1 = 0 (possible only when a = 0, i.e. NxV = 0) gives a
        ' division by zero and an infinite or NaN result.
        kappaF = 2 * NxV / (E_c * omega1 * b)
        ' MF is NxV times the lever (kappaF/3 − dc1). Continuing the example, kappaF ≈ 24.6 gives
        ' MF ≈ (8.2 − 70) × (−500000) ≈ 3.09e7.
        MF = (kappaF / 3 - dc1) * NxV
        c = MF + Nc
        ' epsc_F is −omega1/kappaF, the value returned for Typ 2 and reused by Get_Steifigkeit as
        ' Typ 7.
        epsc_F = -1 * omega1 / kappaF
        epsc_Rand = omega1 + epsc_F * h / 2
        'Moment, Kruemmung, Verformung
        If Typ = 1 Then
            ' Typ 1 returns c (MF plus the axial offset Nc), not MF alone.
            Get_Fliessmoment = c
        ElseIf Typ = 2 Then
            Get_Fliessmoment = epsc_F
        ElseIf Typ = 3 Then
            Get_Fliessmoment = epsc_Rand
        End If
    End Function


    ''' <summary>
    ''' Auswertung des Rissmoments
    ''' </summary>
    ''' <param name="b"></param>
    ''' <param name="h"></param>
    ''' <param name="E_c"></param>
    ''' <param name="fct"></param>
    ''' <param name="Nx"></param>
    ''' <param name="Typ"></param>
    ''' <param name="index"></param>
    ''' <returns></returns>
    Public Function Get_Rissmoment(ByVal b As Double, _
                                   ByVal h As Double, _
                                   ByVal E_c As Double, _
                                   ByVal fct As Double, _
                                   ByVal Nx As Double, _
                                   ByVal Typ As Long, _
                                   ByVal index As Integer) _
        As Double
        'Typ = 1 --> Rissmoment MRiss
        'Typ = 2 --> Ausrundung kappa_Riss

        Dim Ac, Wc, J0, SteifigkeitRiss, MRiss, kappaRiss As Double

        'Ac = Betonquerschnitt
        'Wc = Widerstandsmoment
        'J0 = Haupttraegheitsmoment
        'SteifigkeitRiss = Biegesteifigkeit im gerissenen Zustand
        'MRiss = Rissmoment
        'kappaRiss = Kruemmung beim Rissbeginn

        'Berechnung MRiss, kappaRiss
        Ac = b * h
        ' Example b = 1000, h = 100: Ac = 100000, Wc = 1666666.7, J0 = 83333333.3.
        Wc = b * h ^ 2 / 6
        J0 = b * h ^ 3 / 12

        'ohne E_t EC2 Modifikation
        SteifigkeitRiss = E_c * J0

        'Mit Nx Aenderung
        MRiss = (fct - Nx / Ac) * Wc
        ' With fct = 3, Nx = 0 and E_c = 30000: MRiss = 5000000 and kappaRiss = 5e6 / 2.5e12 =
        ' 2e-6. With Nx = 100000 the stress term drops by 1, giving MRiss ≈ 3333333.
        kappaRiss = MRiss / SteifigkeitRiss

        If Typ = 1 Then
            Get_Rissmoment = MRiss
        ElseIf Typ = 2 Then
            Get_Rissmoment = kappaRiss
        End If
    End Function


    ''' <summary>
    ''' Returns a stiffness of the concrete layer for the moment M_y and axial force Nx, or one of
    ''' its intermediate values, chosen by Typ 1 to 10. Up to the cracking moment the section is
    ''' elastic (E_c·J0, E_c·Ac). Beyond it, curvature and strain follow two straight segments from
    ''' the crack point, through a point placed 10 % of the way toward the yield moment, up to the
    ''' yield point; the secant M/kappa becomes the bending stiffness. fcd is not used.
    ''' </summary>
    Public Function Get_Steifigkeit(ByVal b As Double, _
                                    ByVal h As Double, _
                                    ByVal d1 As Double, _
                                    ByVal E_c As Double, _
                                    ByVal fct As Double, _
                                    ByVal As1 As Double, _
                                    ByVal M_y As Double, _
                                    ByVal Nx As Double, _
                                    ByVal Typ As Long, _
                                    ByVal fcd As Double) _
        As Double
        'Typ = 1 --> E_c * I_c(M_y)
        'Typ = 2 --> E_c * A_n(Nx)
        'Typ = 3 --> Rissmoment MRiss
        'Typ = 4 --> Kruemmung Rissbeginn kappaRiss
        'Typ = 5 --> Dehnung Rissbeginn epsc_Riss
        'Typ = 6 --> Fliessmoment c
        'Typ = 7 --> epsc_F bei Fliessbeginn
        'Typ = 8 --> Randdehnung bei Fliessbeginn
        'Typ = 9 --> Kruemmung kappaNC(M_y)
        'Typ = 10 --> Dehnung q(M_y)

        'Variablen Deklarieren
        Dim Es, csy As Double
        ' All locals are Doubles that start at 0. Any Typ whose value is only set in the cracked
        ' branch therefore returns 0 when the elastic branch is taken.
        Dim dc1, Ac, Wc, J0 As Double
        Dim Nc, rho As Double
        Dim a, Omega1, xi1, MF, kappaF, epsc_F, epsc_Rand As Double
        Dim b1, c As Double
        Dim EJ, EA, MRiss, kappaRiss, epsc_Riss As Double
        Dim M_Grenz, kappa_Grenz, eps_Grenz, kappaNC, q As Double
        Dim EJ_M, EA_N As Double

        'Initiierung von Variablen
        Es = 200000
        ' Same steel constants as Get_Fliessmoment, so rho = 500 × As1 here as well.
        csy = 0.0025

        dc1 = h - d1
        Ac = b * h
        Wc = b * h ^ 2 / 6
        J0 = b * h ^ 3 / 12
        EJ = E_c * J0
        EA = E_c * Ac

        '"fct" max from the elastic zone
        MRiss = (fct - Nx / Ac) * Wc
        ' Clamping at 0 keeps the elastic range from being skipped when the axial stress Nx/Ac
        ' already exceeds fct; the threshold test below then becomes M_y >= 0.
        If MRiss < 0 Then MRiss = 0
        kappaRiss = MRiss / EJ
        ' epsc_Riss is the axial strain of the uncracked section, Nx/(E_c·Ac), and starts both
        ' strain segments.
        epsc_Riss = Nx / EA

        '___________________ly: end of elastic zone, begin of nonlinear
        If M_y >= -MRiss Then
            ' Elastic case: both returned stiffnesses are the uncracked values, and Typ 6 to 10
            ' return 0.
            EJ_M = EJ
            EA_N = EA
        Else
            'Tension is positive in FEAP, so adjust the algebraic sign of moment
            M_y = -M_y

            '--------------------------------------------------------Berechnung
            Nc = Nx * (h / 2 - d1)
            rho = csy * Es * As1
            Dim NxV As Double = Nx - rho

            'check
            a = -NxV / (dc1 * E_c * b)
            ' Same quadratic coefficients as Get_Fliessmoment; the root term equals a·(a + 0.005).
            b1 = -2 * a * csy

            ' Guard against a negative root term. In that case the method returns 0 for every Typ,
            ' including the elastic values such as MRiss, because it exits before the Typ
            ' selection.
            If a ^ 2 - b1 < 0 Then
                'Kein Nullpunkt des Vorfaktors
                Get_Steifigkeit = 0
                Exit Function
            End If

            '+ is used except for all items about compressive steel bars
            Omega1 = -1 * a - (a ^ 2 - b1) ^ 0.5
            xi1 = Omega1 * E_c

            kappaF = 2 * NxV / (E_c * Omega1 * b)
            MF = (kappaF / 3 - dc1) * NxV
            ' c is the moment reached at yield start and is the upper end of the second
            ' interpolation segment.
            c = MF + Nc
            epsc_F = -1 * Omega1 / kappaF
            epsc_Rand = Omega1 + epsc_F * h / 2

            '----------------------------------------------------Kruemmungsbereiche
            M_Grenz = MRiss + (c - MRiss) * 0.1
            ' The curvature and strain at the break point lie 5 % of the way from the crack values
            ' toward epsc_F and epsc_Rand. A moment step of 10 % thus brings only a 5 % change of
            ' these values along the first segment.
            kappa_Grenz = kappaRiss + (epsc_F - kappaRiss) * 0.05
            eps_Grenz = epsc_Riss + (epsc_Rand - epsc_Riss) * 0.05

            ' Below the break point, values are interpolated linearly between the crack point and
            ' the break point; above it, between the break point and the yield point. Moments
            ' beyond c are extrapolated along the second segment.
            If M_y < M_Grenz Then
                ' If c equals MRiss then M_Grenz equals MRiss too, and both slopes divide by zero.
                kappaNC = (kappa_Grenz - kappaRiss) / (M_Grenz - MRiss) * (M_y - MRiss) + kappaRiss
                q = (eps_Grenz - epsc_Riss) / (M_Grenz - MRiss) * (M_y - MRiss) + epsc_Riss
            Else
                kappaNC = (epsc_F - kappa_Grenz) / (c - M_Grenz) * (M_y - M_Grenz) + kappa_Grenz
                q = (epsc_Rand - eps_Grenz) / (c - M_Grenz) * (M_y - M_Grenz) + eps_Grenz
            End If

            ' Secant stiffness M/kappa, limited to the range 0 to E_c·J0 so cracking can only
            ' reduce stiffness. A negative kappaNC gives a negative ratio, which is clamped to 0.
            EJ_M = M_y / kappaNC
            If EJ_M > EJ Then EJ_M = EJ
            If EJ_M < 0 Then EJ_M = 0
            ' EA_N is Nx/q without clamping; with Nx = 0 it returns 0 whenever q is nonzero.
            EA_N = Nx / q
        End If

        ' Typ 3 to 5 are valid in both branches. Typ 6 to 10 carry values only in the cracked
        ' branch; an unknown Typ returns 0.
        If Typ = 1 Then
            Get_Steifigkeit = EJ_M
        ElseIf Typ = 2 Then
            Get_Steifigkeit = EA_N
        ElseIf Typ = 3 Then
            Get_Steifigkeit = MRiss
        ElseIf Typ = 4 Then
            Get_Steifigkeit = kappaRiss
        ElseIf Typ = 5 Then
            Get_Steifigkeit = epsc_Riss
        ElseIf Typ = 6 Then
            Get_Steifigkeit = c
        ElseIf Typ = 7 Then
            Get_Steifigkeit = epsc_F
        ElseIf Typ = 8 Then
            Get_Steifigkeit = epsc_Rand
        ElseIf Typ = 9 Then
            Get_Steifigkeit = kappaNC
        ElseIf Typ = 10 Then
            Get_Steifigkeit = q
        End If
    End Function

#End Region

#End Region

End Class
