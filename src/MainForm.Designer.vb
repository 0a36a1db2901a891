Partial Class MainForm
    Inherits System.Windows.Forms.Form


    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip_Main = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem_Datei = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_open = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_save = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_quit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Optionen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Bemessungsnorm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SIA2652003ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Eurocode5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NTC2008ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Sprache = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrenshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PolishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CzechToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Benutzerwerkstoffe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Hilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Doks = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Zulassung = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETA130699VBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage_System = New System.Windows.Forms.TabPage()
        Me.Gbx_Durchbiegungsbeschraenkung = New System.Windows.Forms.GroupBox()
        Me.Btn_EmpfehlungDurchbiegung = New System.Windows.Forms.Button()
        Me.Lbl_Durchbiegungsbegrenzung_Rare2 = New System.Windows.Forms.Label()
        Me.ComboBox_DurchbiegungsbegrenzungRare2 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Lbl_Durchbiegungsbegrenzung_Perm = New System.Windows.Forms.Label()
        Me.Lbl_Durchbiegungsbegrenzung_Rare1 = New System.Windows.Forms.Label()
        Me.ComboBox_DurchbiegungsbegrenzungPerm = New System.Windows.Forms.ComboBox()
        Me.ComboBox_DurchbiegungsbegrenzungRare1 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Lbl_DurchbiegungsbegrenzungPerm = New System.Windows.Forms.Label()
        Me.Lbl_DurchbiegungsbegrenzungRare = New System.Windows.Forms.Label()
        Me.Gbx_Betonquerschnitt = New System.Windows.Forms.GroupBox()
        Me.CheckBox_System_Ortbeton = New System.Windows.Forms.CheckBox()
        Me.Btn_System_Info_kEFaktor = New System.Windows.Forms.Button()
        Me.Cbx_System_Beton_kEFaktor = New System.Windows.Forms.ComboBox()
        Me.Lbl_System_Beton_kEFaktor = New System.Windows.Forms.Label()
        Me.Cbx_System_Beton_Materialnorm = New System.Windows.Forms.ComboBox()
        Me.Lbl_System_Beton_Materialnorm = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tbx_System_Plattendicke = New System.Windows.Forms.TextBox()
        Me.Cbx_System_FestigkeitsklasseBeton = New System.Windows.Forms.ComboBox()
        Me.Lbl_System_Pattendicke = New System.Windows.Forms.Label()
        Me.Lbl_System_FestigkeitsklasseBeton = New System.Windows.Forms.Label()
        Me.Gbx_Holzquerschnitt = New System.Windows.Forms.GroupBox()
        Me.Lbl_System_Material_Hinweise = New System.Windows.Forms.Label()
        Me.PicBox_System_DippelbaumNummer = New System.Windows.Forms.PictureBox()
        Me.PicBox_System_Dippelbaum = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Lbl_System_DippelRadiusEinheit = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tbx_System_Radius = New System.Windows.Forms.TextBox()
        Me.Lbl_System_Radius = New System.Windows.Forms.Label()
        Me.Tbx_System_Balkenhoehe = New System.Windows.Forms.TextBox()
        Me.Tbx_System_Balkenbreite = New System.Windows.Forms.TextBox()
        Me.Lbl_System_Balkenhoehe = New System.Windows.Forms.Label()
        Me.Lbl_System_Balkenbreite = New System.Windows.Forms.Label()
        Me.RadioBtn_System_Dippelbaum = New System.Windows.Forms.RadioButton()
        Me.RadioBtn_System_Rechteckquerschnitt = New System.Windows.Forms.RadioButton()
        Me.Lbl_System_Festigkeitsklasse = New System.Windows.Forms.Label()
        Me.Cbx_System_Festigkeitsklasse = New System.Windows.Forms.ComboBox()
        Me.Lbl_System_Materialnorm = New System.Windows.Forms.Label()
        Me.Cbx_System_Materialnorm = New System.Windows.Forms.ComboBox()
        Me.Gbx_Innenauflager = New System.Windows.Forms.GroupBox()
        Me.Lbl_System_Abspriessung = New System.Windows.Forms.Label()
        Me.RadioBtn_System_BalkenNichtAbgespriesst = New System.Windows.Forms.RadioButton()
        Me.RadioBtn_System_BalkenAbgespriesst = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Tbx_System_Innenlager2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_System_Innenlager2 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Tbx_System_Innenlager1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_System_Innenlager1 = New System.Windows.Forms.CheckBox()
        Me.Gbx_Traegergeometrie = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Tbx_System_Holzwichte = New System.Windows.Forms.TextBox()
        Me.Lbl_System_Holzwichte = New System.Windows.Forms.Label()
        Me.Cbx_System_Nkl = New System.Windows.Forms.ComboBox()
        Me.Lbl_System_Nkl = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tbx_System_Schalungswichte = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Tbx_System_Schalungsdicke = New System.Windows.Forms.TextBox()
        Me.Lbl_System_Schalungswichte = New System.Windows.Forms.Label()
        Me.Lbl_System_Schalungsdicke = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tbx_System_Achsabstand = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tbx_System_Stuetzweite = New System.Windows.Forms.TextBox()
        Me.Lbl_System_Achsabstand = New System.Windows.Forms.Label()
        Me.Lbl_System_Stuetzweite = New System.Windows.Forms.Label()
        Me.Lbl_PicBox_SystemQuerschnitt = New System.Windows.Forms.Label()
        Me.PicBox_SystemQuerschnitt = New System.Windows.Forms.PictureBox()
        Me.Lbl_PicBox_System = New System.Windows.Forms.Label()
        Me.PicBox_System = New System.Windows.Forms.PictureBox()
        Me.TabPage_Belastung = New System.Windows.Forms.TabPage()
        Me.Lbl_Belastung_Hinweis_LF1 = New System.Windows.Forms.Label()
        Me.Lbl_Belastung_HinweisMontage = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Btn_SchwindmasserklaerungSIA = New System.Windows.Forms.Button()
        Me.Btn_SchwindmasserklaerungEC = New System.Windows.Forms.Button()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Tbx_Belastung_Endschwindmass = New System.Windows.Forms.TextBox()
        Me.Btn_SchwindmasserklaerungDIN = New System.Windows.Forms.Button()
        Me.Lbl_Belastung_Endschwindmass = New System.Windows.Forms.Label()
        Me.Lbl_Belastung_Normauswahl = New System.Windows.Forms.Label()
        Me.Cbx_Belastung_Normauswahl = New System.Windows.Forms.ComboBox()
        Me.btn_Belastung_ZeileLoeschen = New System.Windows.Forms.Button()
        Me.DataGridView_Belastung = New System.Windows.Forms.DataGridView()
        Me.Lastfallnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lasttyp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Position = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Laenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kled = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Kategorie = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.psi0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.psi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.psi2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Herkunft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PicBox_Belastung = New System.Windows.Forms.PictureBox()
        Me.TabPage_Biegezug = New System.Windows.Forms.TabPage()
        Me.Lbl_Stuetzbereich_HinweisEinfeld = New System.Windows.Forms.Label()
        Me.Lbl_Stuetzbewehrung_PosHilfe = New System.Windows.Forms.Label()
        Me.Btn_Stuetzbewehrung_As_uebernehmen = New System.Windows.Forms.Button()
        Me.ZustandI_Btn_Berechnung = New System.Windows.Forms.Button()
        Me.GrpBox_Bewehrung_Biegezugbereich = New System.Windows.Forms.GroupBox()
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis = New System.Windows.Forms.Button()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As2bis = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung2_String_bis = New System.Windows.Forms.Label()
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von = New System.Windows.Forms.Button()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As2von = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung2_String_von = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung1_As2 = New System.Windows.Forms.Label()
        Me.CheckBox_StuetzbewehrungGestaffelt = New System.Windows.Forms.CheckBox()
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis = New System.Windows.Forms.Button()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As1bis = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung1_String_bis = New System.Windows.Forms.Label()
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von = New System.Windows.Forms.Button()
        Me.Lbl_Abstand_vom_linken_Traegerende = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As1von = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung1_String_von = New System.Windows.Forms.Label()
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Tbx_zs1 = New System.Windows.Forms.TextBox()
        Me.Lbl_zs1 = New System.Windows.Forms.Label()
        Me.Lbl_Stuetzbewehrung = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Tbx_Stuetzbewehrung_As1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Stuetzbewehrung1_As1 = New System.Windows.Forms.Label()
        Me.GroupBox_Stuetzbewehrung = New System.Windows.Forms.GroupBox()
        Me.DGV_BrandschutzStb = New System.Windows.Forms.DataGridView()
        Me.Feuerwiderstandsklasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Plattendicke = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.a = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lbl_Hinweis = New System.Windows.Forms.Label()
        Me.Lbl_Biegezug_Hinweis = New System.Windows.Forms.Label()
        Me.PicBox_LegendeStb = New System.Windows.Forms.PictureBox()
        Me.Tracker_Stuetzbewehrung = New BradaVan.Hbv.Tracker()
        Me.CurveErfAs = New BradaVan.Hbv.CurveSketching()
        Me.TabPage_Verbinderanordnung = New System.Windows.Forms.TabPage()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Cbx_Verbinder_Ansatz_Kser = New System.Windows.Forms.ComboBox()
        Me.Lbl_Verbinder_Ansatz_Kser = New System.Windows.Forms.Label()
        Me.Btn_Verbinderanordnung_Berechnung = New System.Windows.Forms.Button()
        Me.Lbl_Verbinder_EtaSchraubenumriss = New System.Windows.Forms.Label()
        Me.Lbl_Verbinder_EtaSchub = New System.Windows.Forms.Label()
        Me.Lbl_Verbinder_EtaRandHolz = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lbl_Verbinder_Abstaende = New System.Windows.Forms.Label()
        Me.NumUp10 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp09 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp08 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp07 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp06 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp05 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp04 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp03 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp02 = New System.Windows.Forms.NumericUpDown()
        Me.NumUp01 = New System.Windows.Forms.NumericUpDown()
        Me.Cbx_Verbinder_Verbindertyp = New System.Windows.Forms.ComboBox()
        Me.Lbl_Verbinder_Verbindertyp = New System.Windows.Forms.Label()
        Me.Lbl_Verbinder_aktuelleAnzahl = New System.Windows.Forms.Label()
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl = New System.Windows.Forms.Label()
        Me.Btn_Verbinder_Symmetrie = New System.Windows.Forms.Button()
        Me.Gbx_Verbinder_Auflager = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Verbinder_AuflagerRechts90 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Verbinder_AuflagerLinks90 = New System.Windows.Forms.CheckBox()
        Me.Gbx_Verbinderandordung_Querrichtung = New System.Windows.Forms.GroupBox()
        Me.Btn_Verbinder_Info25 = New System.Windows.Forms.Button()
        Me.CheckBox_Verbinder_Erhoehung25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Verbinder_paarweise = New System.Windows.Forms.CheckBox()
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche = New System.Windows.Forms.Label()
        Me.RadioButton_Verbinder_Brandschutzverteilung = New System.Windows.Forms.RadioButton()
        Me.Cbx_Verbinderanordnung_OptiBereiche = New System.Windows.Forms.ComboBox()
        Me.RadioButton_Verbinder_Gleichverteilung = New System.Windows.Forms.RadioButton()
        Me.Cbx_Verbinder_Reihenanzahl = New System.Windows.Forms.ComboBox()
        Me.Lbl_Verbinder_Reihenanzahl = New System.Windows.Forms.Label()
        Me.Verbinderanordnung_PicBox_Iteration = New System.Windows.Forms.PictureBox()
        Me.PicBox_Schubdeckung = New System.Windows.Forms.PictureBox()
        Me.PicBox_Verbinderanordnung = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip_DXF = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.export_dxf = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_Verbinder_Queschnitt = New System.Windows.Forms.PictureBox()
        Me.EtaPanel_Verbinder_Schraubenumriss = New BradaVan.Hbv.EtaPanel()
        Me.EtaPanel_Verbinder_SchubSpannung = New BradaVan.Hbv.EtaPanel()
        Me.EtaPanel_Verbinder_RandSpannung = New BradaVan.Hbv.EtaPanel()
        Me.TabPage_Brandschutz = New System.Windows.Forms.TabPage()
        Me.EtaPanel_BS_Schubspannung = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_BS_AusnutzungSchub = New System.Windows.Forms.Label()
        Me.Lbl_BS_AusnutzungRandspannung = New System.Windows.Forms.Label()
        Me.GroupBox_BS_Kennwerte = New System.Windows.Forms.GroupBox()
        Me.Lbl_BS_Verschiebungmodul = New System.Windows.Forms.Label()
        Me.Lbl_BS_Verbindertrag = New System.Windows.Forms.Label()
        Me.Lbl_BS_kmod_fi_verschieb = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Lbl_BS_kmod_fi_trag = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Lbl_BS_E_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_fv_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_ft_90_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_ft_0_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_fc_90_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_fc_0_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_fm_d_fi = New System.Windows.Forms.Label()
        Me.Lbl_BS_Abbrandrate = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Lbl_BS__String_Abbrandtrate = New System.Windows.Forms.Label()
        Me.Lbl_BS_Pic_Restquerschnitt = New System.Windows.Forms.Label()
        Me.Lbl_BS_Pic_Schubdeckung = New System.Windows.Forms.Label()
        Me.Lbl_BS_geforderte_BS_Dauer = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Cbx_BS_Dauer = New System.Windows.Forms.ComboBox()
        Me.Lbl_BS_Brandschutznorm = New System.Windows.Forms.Label()
        Me.Lbl_BS_Nachweis_des_Brandschutzes = New System.Windows.Forms.Label()
        Me.PictureBox_BS_Schubdeckung = New System.Windows.Forms.PictureBox()
        Me.PictureBox_BS_ideellerRestquerschnitt = New System.Windows.Forms.PictureBox()
        Me.EtaPanel_BS_Randspannung = New BradaVan.Hbv.EtaPanel()
        Me.TabPage_Tragfaehigkeit = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.CurveNormBet = New BradaVan.Hbv.CurveSketching()
        Me.CurveNormHolz = New BradaVan.Hbv.CurveSketching()
        Me.CurveMomentBet = New BradaVan.Hbv.CurveSketching()
        Me.CurveMomentHolz = New BradaVan.Hbv.CurveSketching()
        Me.CurveBiegesteifigkeitBeton = New BradaVan.Hbv.CurveSketching()
        Me.CurveQuerkraftHolz = New BradaVan.Hbv.CurveSketching()
        Me.Btn_Tragfaehigkeit_InDruckliste = New System.Windows.Forms.Button()
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit = New System.Windows.Forms.GroupBox()
        Me.Lbl_MaxLfk_Querkraft = New System.Windows.Forms.Label()
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft = New System.Windows.Forms.Label()
        Me.Lbl_MaxLfk_Biegemoment = New System.Windows.Forms.Label()
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment = New System.Windows.Forms.Label()
        Me.RadioButton_Tragfaehigkeit_too = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Tragfaehigkeit_t0 = New System.Windows.Forms.RadioButton()
        Me.Lbl_Tragfaehigkeit_AuswahlLFK = New System.Windows.Forms.Label()
        Me.GroupBox_Tragfaehigkeit_Auslastung = New System.Windows.Forms.GroupBox()
        Me.Tbx_Tragfaehigkeit_Position = New System.Windows.Forms.TextBox()
        Me.Lbl_Tragfaehigkeit_Position = New System.Windows.Forms.Label()
        Me.Lbl_Tragfaehigkeit_Schubspannung = New System.Windows.Forms.Label()
        Me.EtaPanel_Tragfaehigkeit_Schubspannung = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_Tragfaehigkeit_Randpsannung = New System.Windows.Forms.Label()
        Me.EtaPanel_Tragfaehigkeit_Randspannung = New BradaVan.Hbv.EtaPanel()
        Me.TrackBar_Position = New System.Windows.Forms.TrackBar()
        Me.TabPage_Gebrauchstauglichkeit = New System.Windows.Forms.TabPage()
        Me.GroupBoxSchwingungsnachweis = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Lbl_Schwingungen_Steifigkeit = New System.Windows.Forms.Label()
        Me.Lbl_Schwingungen_NachweisOK = New System.Windows.Forms.Label()
        Me.PictureBox_SmileySchwingungImpuls = New System.Windows.Forms.PictureBox()
        Me.PictureBox_SmileySchwingungEinzelkraft = New System.Windows.Forms.PictureBox()
        Me.PictureBox_SmileySchwingungEigenfrequenz = New System.Windows.Forms.PictureBox()
        Me.PictureBox_SmileySchwingungDurchbiegung = New System.Windows.Forms.PictureBox()
        Me.Lbl_Bild_Deckenbreite = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Tbx_Grenz_Sondernachweis2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Einheit_Impuls = New System.Windows.Forms.Label()
        Me.Tbx_Sondernachweis2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Impuls = New System.Windows.Forms.Label()
        Me.Tbx_Grenz_Sondernachweis1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung = New System.Windows.Forms.Label()
        Me.Tbx_Sondernachweis1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Einzellastdurchbiegung = New System.Windows.Forms.Label()
        Me.Tbx_Grenz_Eigenfrequenz = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Tbx_Eigenfrequenz = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Eigenfrequenz = New System.Windows.Forms.Label()
        Me.Btn_Schwingungsnachweis = New System.Windows.Forms.Button()
        Me.Tbx_Grenz_Schwingung_Durchbiegung = New System.Windows.Forms.TextBox()
        Me.ComboBox_Daempfungsmasz = New System.Windows.Forms.ComboBox()
        Me.Lbl_Daempfungsmasz = New System.Windows.Forms.Label()
        Me.Lbl_Schwingungen_Grenzwerte = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Lbl_Schwingungen_Steifigkeit_Em = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Tbx_DurchbiegungSchwingung = New System.Windows.Forms.TextBox()
        Me.Tbx_Deckenbreite = New System.Windows.Forms.TextBox()
        Me.tbx_Flaechenmasse = New System.Windows.Forms.TextBox()
        Me.Lbl_Schwingungen_Durchbiegung = New System.Windows.Forms.Label()
        Me.Lbl_Deckenbreite = New System.Windows.Forms.Label()
        Me.Lbl_Flaechemasse = New System.Windows.Forms.Label()
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Tbx_Gebrauchstauglichkeit_wc = New System.Windows.Forms.TextBox()
        Me.Lbl_Gebrauchstauglichkeit_wc = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung = New System.Windows.Forms.Label()
        Me.Durchbiegung = New BradaVan.Hbv.Deflection()
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen = New System.Windows.Forms.Button()
        Me.Lbl_Durchbiegungsnachweis_Feld3 = New System.Windows.Forms.Label()
        Me.EtaPanel_Durchbiegungsnachweis3 = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_Durchbiegungsnachweis_Feld2 = New System.Windows.Forms.Label()
        Me.EtaPanel_Durchbiegungsnachweis2 = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_Durchbiegungsnachweis_Feld1 = New System.Windows.Forms.Label()
        Me.EtaPanel_Durchbiegungsnachweis1 = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung = New System.Windows.Forms.Label()
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil = New System.Windows.Forms.Label()
        Me.ComboBox_Durchbiegungsanteile = New System.Windows.Forms.ComboBox()
        Me.TabPage_Stahlbeton = New System.Windows.Forms.TabPage()
        Me.GrpBox_Bewehrungswahl = New System.Windows.Forms.GroupBox()
        Me.Lbl_Stb_Schraubenumriss = New System.Windows.Forms.Label()
        Me.EtaPanel_Stb_Schraubenumriss = New BradaVan.Hbv.EtaPanel()
        Me.Lbl_StahlbetonSmileyLaengsbewehrung = New System.Windows.Forms.Label()
        Me.Lbl_Stb_NachweisOK = New System.Windows.Forms.Label()
        Me.Cbx_Stb_StabdurchmesserQuer = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_VorhQuerbewehrung = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_StababstandQuerrichtung = New System.Windows.Forms.Label()
        Me.Tbx_Stb_vorhQuerbewehrung = New System.Windows.Forms.TextBox()
        Me.Tbx_Stb_StababstandQuer = New System.Windows.Forms.TextBox()
        Me.Tbx_Stb_ErfQuerbewehrung = New System.Windows.Forms.TextBox()
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_ErfQuerbewehrung = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_VorhLaengsbewehrung = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_StababstandTragrichtung = New System.Windows.Forms.Label()
        Me.Tbx_Stb_vorhLaengsbewehrung = New System.Windows.Forms.TextBox()
        Me.Tbx_Stb_StababstandLaengs = New System.Windows.Forms.TextBox()
        Me.Tbx_Stb_DurchmesserLaengsbewehrung = New System.Windows.Forms.TextBox()
        Me.Tbx_ErfAs = New System.Windows.Forms.TextBox()
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_ErfLaengsbewehrung = New System.Windows.Forms.Label()
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte = New System.Windows.Forms.GroupBox()
        Me.Lbl_Stb_Warnung = New System.Windows.Forms.Label()
        Me.Tbx_Stb_MuehEds = New System.Windows.Forms.TextBox()
        Me.Lbl_Stb_Bezeichnung_MuehEds = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Zs1 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Cbx_Stb_StabdurchmesserLaengs = New System.Windows.Forms.ComboBox()
        Me.Cbx_Stb_Betondeckung = New System.Windows.Forms.ComboBox()
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_Stabstahl_Geometrie = New System.Windows.Forms.Label()
        Me.Lbl_StbBeton_Schnittgroessen = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Ned = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Med = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Bezeichnung_Ned = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Bezeichnung_Med = New System.Windows.Forms.Label()
        Me.Tbx_Stb_ZugfestigkeitStahl = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit = New System.Windows.Forms.Label()
        Me.Lbl_Stb_DruckfestigkeitBeton = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Festigkeitsklasse = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton = New System.Windows.Forms.Label()
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse = New System.Windows.Forms.Label()
        Me.Lbl_Stahlbeton_MaszgLKStb = New System.Windows.Forms.Label()
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb = New System.Windows.Forms.Label()
        Me.Lbl_Stahlbeton_Ueberschrift = New System.Windows.Forms.Label()
        Me.PictureBox_SkizzeStb = New System.Windows.Forms.PictureBox()
        Me.PictureBox_LegendeStahlbeton = New System.Windows.Forms.PictureBox()
        Me.TabPage_Schallschutz = New System.Windows.Forms.TabPage()
        Me.Btn_SS_Uebernehmen = New System.Windows.Forms.Button()
        Me.Lbl_SS_Deckenaufbau = New System.Windows.Forms.Label()
        Me.Lbl_SS_Deckentyp = New System.Windows.Forms.Label()
        Me.ImageCmbAufbauten = New BradaVan.Hbv.ImageComboBox()
        Me.ImageCmbDeckentypen = New BradaVan.Hbv.ImageComboBox()
        Me.GroupBox_SS_Eingabe = New System.Windows.Forms.GroupBox()
        Me.Btn_Schall_Publikation = New System.Windows.Forms.Button()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Lbl_SS_TSD = New System.Windows.Forms.Label()
        Me.Tbx_Schall_Ln_w = New System.Windows.Forms.TextBox()
        Me.PicBox_SS_Aufbau = New System.Windows.Forms.PictureBox()
        Me.PicBox_SS_Typ = New System.Windows.Forms.PictureBox()
        Me.TabPage_Ausgabe = New System.Windows.Forms.TabPage()
        Me.Btn_Export_Dxf = New System.Windows.Forms.Button()
        Me.GroupBox_ZuDruckendeElemente = New System.Windows.Forms.GroupBox()
        Me.CheckBox_SchwingungDrucken = New System.Windows.Forms.CheckBox()
        Me.CheckBox_StbDrucken = New System.Windows.Forms.CheckBox()
        Me.CheckBox_SchallschutzDrucken = New System.Windows.Forms.CheckBox()
        Me.CheckBox_BrandschutzDrucken = New System.Windows.Forms.CheckBox()
        Me.GroupBox_DrucklisteGebrauchstauglichkeit = New System.Windows.Forms.GroupBox()
        Me.Btn_RemovePrintElementsGGT = New System.Windows.Forms.Button()
        Me.ListViewPrintGGT = New System.Windows.Forms.ListView()
        Me.CheckBox_Druck_DrucklisteGGT = New System.Windows.Forms.CheckBox()
        Me.GroupBox_DrucklisteTragfaehigkeit = New System.Windows.Forms.GroupBox()
        Me.Btn_RemovePrintElementsGZT = New System.Windows.Forms.Button()
        Me.ListViewPrintGZT = New System.Windows.Forms.ListView()
        Me.CheckBox_Druck_DrucklisteGZT = New System.Windows.Forms.CheckBox()
        Me.Btn_Ausdruck_Drucken = New System.Windows.Forms.Button()
        Me.GrpBox_Ausgabe_Seitenkopf = New System.Windows.Forms.GroupBox()
        Me.Tbx_Ausdruck_Position = New System.Windows.Forms.TextBox()
        Me.Tbx_Ausdruck_Projekt = New System.Windows.Forms.TextBox()
        Me.Lbl_Ausdruck_Position = New System.Windows.Forms.Label()
        Me.Lbl_Ausdruck_Projekt = New System.Windows.Forms.Label()
        Me.Btn_Ausdruck_SeitenkopfSpeichern = New System.Windows.Forms.Button()
        Me.Btn_Ausdruck_SeitenkopfLaden = New System.Windows.Forms.Button()
        Me.RichTextBox_Seitenkopf = New System.Windows.Forms.RichTextBox()
        Me.Btn_Ausgabe_LogoLaden = New System.Windows.Forms.Button()
        Me.PictureBox_Firmenlogo = New System.Windows.Forms.PictureBox()
        Me.Lbl_System_Bemessungsnorm = New System.Windows.Forms.Label()
        Me.Lbl_Bemessungsnorm_Label = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ImageList_Smileys = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog_dxf = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList_Deckentypen = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList_Aufbau = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn_update = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.EtaPanel2 = New BradaVan.Hbv.EtaPanel()
        Me.MenuStrip_Main.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage_System.SuspendLayout()
        Me.Gbx_Durchbiegungsbeschraenkung.SuspendLayout()
        Me.Gbx_Betonquerschnitt.SuspendLayout()
        Me.Gbx_Holzquerschnitt.SuspendLayout()
        CType(Me.PicBox_System_DippelbaumNummer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_System_Dippelbaum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbx_Innenauflager.SuspendLayout()
        Me.Gbx_Traegergeometrie.SuspendLayout()
        CType(Me.PicBox_SystemQuerschnitt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_System, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Belastung.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView_Belastung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_Belastung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Biegezug.SuspendLayout()
        Me.GrpBox_Bewehrung_Biegezugbereich.SuspendLayout()
        Me.GroupBox_Stuetzbewehrung.SuspendLayout()
        CType(Me.DGV_BrandschutzStb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_LegendeStb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Verbinderanordnung.SuspendLayout()
        CType(Me.NumUp10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUp01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbx_Verbinder_Auflager.SuspendLayout()
        Me.Gbx_Verbinderandordung_Querrichtung.SuspendLayout()
        CType(Me.Verbinderanordnung_PicBox_Iteration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_Schubdeckung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_Verbinderanordnung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DXF.SuspendLayout()
        CType(Me.PictureBox_Verbinder_Queschnitt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Brandschutz.SuspendLayout()
        Me.GroupBox_BS_Kennwerte.SuspendLayout()
        CType(Me.PictureBox_BS_Schubdeckung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_BS_ideellerRestquerschnitt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Tragfaehigkeit.SuspendLayout()
        Me.TableLayoutPanel.SuspendLayout()
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.SuspendLayout()
        Me.GroupBox_Tragfaehigkeit_Auslastung.SuspendLayout()
        CType(Me.TrackBar_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Gebrauchstauglichkeit.SuspendLayout()
        Me.GroupBoxSchwingungsnachweis.SuspendLayout()
        CType(Me.PictureBox_SmileySchwingungImpuls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SmileySchwingungEinzelkraft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SmileySchwingungEigenfrequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SmileySchwingungDurchbiegung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Stahlbeton.SuspendLayout()
        Me.GrpBox_Bewehrungswahl.SuspendLayout()
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.SuspendLayout()
        CType(Me.PictureBox_SkizzeStb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_LegendeStahlbeton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Schallschutz.SuspendLayout()
        Me.GroupBox_SS_Eingabe.SuspendLayout()
        CType(Me.PicBox_SS_Aufbau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox_SS_Typ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Ausgabe.SuspendLayout()
        Me.GroupBox_ZuDruckendeElemente.SuspendLayout()
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.SuspendLayout()
        Me.GroupBox_DrucklisteTragfaehigkeit.SuspendLayout()
        Me.GrpBox_Ausgabe_Seitenkopf.SuspendLayout()
        CType(Me.PictureBox_Firmenlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip_Main
        '
        Me.MenuStrip_Main.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem_Datei, Me.ToolStripMenuItem_Optionen, Me.ToolStripMenuItem_Hilfe})
        Me.MenuStrip_Main.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_Main.Name = "MenuStrip_Main"
        Me.MenuStrip_Main.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip_Main.Size = New System.Drawing.Size(934, 24)
        Me.MenuStrip_Main.TabIndex = 1
        Me.MenuStrip_Main.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem_Datei
        '
        Me.DateiToolStripMenuItem_Datei.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DateiToolStripMenuItem_Datei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_new, Me.MenuItem_open, Me.MenuItem_save, Me.MenuItem_quit})
        Me.DateiToolStripMenuItem_Datei.Name = "DateiToolStripMenuItem_Datei"
        Me.DateiToolStripMenuItem_Datei.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem_Datei.Text = "Datei"
        '
        'MenuItem_new
        '
        Me.MenuItem_new.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuItem_new.Name = "MenuItem_new"
        Me.MenuItem_new.Size = New System.Drawing.Size(157, 22)
        Me.MenuItem_new.Text = "Neu"
        '
        'MenuItem_open
        '
        Me.MenuItem_open.Name = "MenuItem_open"
        Me.MenuItem_open.Size = New System.Drawing.Size(157, 22)
        Me.MenuItem_open.Text = "Öffnen"
        '
        'MenuItem_save
        '
        Me.MenuItem_save.Name = "MenuItem_save"
        Me.MenuItem_save.Size = New System.Drawing.Size(157, 22)
        Me.MenuItem_save.Text = "Speichern unter"
        '
        'MenuItem_quit
        '
        Me.MenuItem_quit.Name = "MenuItem_quit"
        Me.MenuItem_quit.Size = New System.Drawing.Size(157, 22)
        Me.MenuItem_quit.Text = "Beenden"
        '
        'ToolStripMenuItem_Optionen
        '
        Me.ToolStripMenuItem_Optionen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_Bemessungsnorm, Me.MenuItem_Sprache, Me.MenuItem_Benutzerwerkstoffe})
        Me.ToolStripMenuItem_Optionen.Name = "ToolStripMenuItem_Optionen"
        Me.ToolStripMenuItem_Optionen.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripMenuItem_Optionen.Text = "Optionen"
        '
        'MenuItem_Bemessungsnorm
        '
        Me.MenuItem_Bemessungsnorm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SIA2652003ToolStripMenuItem, Me.Eurocode5ToolStripMenuItem, Me.NTC2008ToolStripMenuItem})
        Me.MenuItem_Bemessungsnorm.Name = "MenuItem_Bemessungsnorm"
        Me.MenuItem_Bemessungsnorm.Size = New System.Drawing.Size(175, 22)
        Me.MenuItem_Bemessungsnorm.Text = "Bemessungsnorm"
        '
        'SIA2652003ToolStripMenuItem
        '
        Me.SIA2652003ToolStripMenuItem.Name = "SIA2652003ToolStripMenuItem"
        Me.SIA2652003ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.SIA2652003ToolStripMenuItem.Text = "SIA 265:2012"
        '
        'Eurocode5ToolStripMenuItem
        '
        Me.Eurocode5ToolStripMenuItem.Name = "Eurocode5ToolStripMenuItem"
        Me.Eurocode5ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.Eurocode5ToolStripMenuItem.Text = "Eurocode 5"
        '
        'NTC2008ToolStripMenuItem
        '
        Me.NTC2008ToolStripMenuItem.Name = "NTC2008ToolStripMenuItem"
        Me.NTC2008ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NTC2008ToolStripMenuItem.Text = "NTC 2008"
        '
        'MenuItem_Sprache
        '
        Me.MenuItem_Sprache.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeutschToolStripMenuItem, Me.EnglishToolStripMenuItem, Me.FrenshToolStripMenuItem, Me.ItalianToolStripMenuItem, Me.PolishToolStripMenuItem, Me.SpanishToolStripMenuItem, Me.CzechToolStripMenuItem})
        Me.MenuItem_Sprache.Name = "MenuItem_Sprache"
        Me.MenuItem_Sprache.Size = New System.Drawing.Size(175, 22)
        Me.MenuItem_Sprache.Text = "Sprache"
        '
        'DeutschToolStripMenuItem
        '
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        Me.DeutschToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.DeutschToolStripMenuItem.Text = "german"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.EnglishToolStripMenuItem.Text = "english"
        '
        'FrenshToolStripMenuItem
        '
        Me.FrenshToolStripMenuItem.Name = "FrenshToolStripMenuItem"
        Me.FrenshToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.FrenshToolStripMenuItem.Text = "french"
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        Me.ItalianToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ItalianToolStripMenuItem.Text = "italian"
        '
        'PolishToolStripMenuItem
        '
        Me.PolishToolStripMenuItem.Name = "PolishToolStripMenuItem"
        Me.PolishToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.PolishToolStripMenuItem.Text = "polish"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        Me.SpanishToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.SpanishToolStripMenuItem.Text = "spanish"
        '
        'CzechToolStripMenuItem
        '
        Me.CzechToolStripMenuItem.Name = "CzechToolStripMenuItem"
        Me.CzechToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.CzechToolStripMenuItem.Text = "czech"
        '
        'MenuItem_Benutzerwerkstoffe
        '
        Me.MenuItem_Benutzerwerkstoffe.Name = "MenuItem_Benutzerwerkstoffe"
        Me.MenuItem_Benutzerwerkstoffe.Size = New System.Drawing.Size(175, 22)
        Me.MenuItem_Benutzerwerkstoffe.Text = "Benutzerwerkstoffe"
        '
        'ToolStripMenuItem_Hilfe
        '
        Me.ToolStripMenuItem_Hilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_Doks, Me.MenuItem_Info, Me.ToolStripMenuItem_Zulassung, Me.ETA130699VBToolStripMenuItem})
        Me.ToolStripMenuItem_Hilfe.Name = "ToolStripMenuItem_Hilfe"
        Me.ToolStripMenuItem_Hilfe.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem_Hilfe.Text = "Hilfe"
        '
        'MenuItem_Doks
        '
        Me.MenuItem_Doks.Name = "MenuItem_Doks"
        Me.MenuItem_Doks.Size = New System.Drawing.Size(158, 22)
        Me.MenuItem_Doks.Text = "Dokumentation"
        '
        'MenuItem_Info
        '
        Me.MenuItem_Info.Name = "MenuItem_Info"
        Me.MenuItem_Info.Size = New System.Drawing.Size(158, 22)
        Me.MenuItem_Info.Text = "Info"
        '
        'ToolStripMenuItem_Zulassung
        '
        Me.ToolStripMenuItem_Zulassung.Name = "ToolStripMenuItem_Zulassung"
        Me.ToolStripMenuItem_Zulassung.Size = New System.Drawing.Size(158, 22)
        Me.ToolStripMenuItem_Zulassung.Text = "DIBt Zulassung"
        '
        'ETA130699VBToolStripMenuItem
        '
        Me.ETA130699VBToolStripMenuItem.Name = "ETA130699VBToolStripMenuItem"
        Me.ETA130699VBToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ETA130699VBToolStripMenuItem.Text = "ETA-13-0699-VB"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage_System)
        Me.TabControl.Controls.Add(Me.TabPage_Belastung)
        Me.TabControl.Controls.Add(Me.TabPage_Biegezug)
        Me.TabControl.Controls.Add(Me.TabPage_Verbinderanordnung)
        Me.TabControl.Controls.Add(Me.TabPage_Brandschutz)
        Me.TabControl.Controls.Add(Me.TabPage_Tragfaehigkeit)
        Me.TabControl.Controls.Add(Me.TabPage_Gebrauchstauglichkeit)
        Me.TabControl.Controls.Add(Me.TabPage_Stahlbeton)
        Me.TabControl.Controls.Add(Me.TabPage_Schallschutz)
        Me.TabControl.Controls.Add(Me.TabPage_Ausgabe)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 24)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(934, 687)
        Me.TabControl.TabIndex = 0
        '
        'TabPage_System
        '
        Me.TabPage_System.Controls.Add(Me.Gbx_Durchbiegungsbeschraenkung)
        Me.TabPage_System.Controls.Add(Me.Gbx_Betonquerschnitt)
        Me.TabPage_System.Controls.Add(Me.Gbx_Holzquerschnitt)
        Me.TabPage_System.Controls.Add(Me.Gbx_Innenauflager)
        Me.TabPage_System.Controls.Add(Me.Gbx_Traegergeometrie)
        Me.TabPage_System.Controls.Add(Me.Lbl_PicBox_SystemQuerschnitt)
        Me.TabPage_System.Controls.Add(Me.PicBox_SystemQuerschnitt)
        Me.TabPage_System.Controls.Add(Me.Lbl_PicBox_System)
        Me.TabPage_System.Controls.Add(Me.PicBox_System)
        Me.TabPage_System.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_System.Name = "TabPage_System"
        Me.TabPage_System.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_System.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_System.TabIndex = 0
        Me.TabPage_System.Text = "System"
        Me.TabPage_System.UseVisualStyleBackColor = True
        '
        'Gbx_Durchbiegungsbeschraenkung
        '
        Me.Gbx_Durchbiegungsbeschraenkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Btn_EmpfehlungDurchbiegung)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Lbl_Durchbiegungsbegrenzung_Rare2)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.ComboBox_DurchbiegungsbegrenzungRare2)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Label43)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Lbl_Durchbiegungsbegrenzung_Perm)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Lbl_Durchbiegungsbegrenzung_Rare1)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.ComboBox_DurchbiegungsbegrenzungPerm)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.ComboBox_DurchbiegungsbegrenzungRare1)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Label39)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Label38)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Lbl_DurchbiegungsbegrenzungPerm)
        Me.Gbx_Durchbiegungsbeschraenkung.Controls.Add(Me.Lbl_DurchbiegungsbegrenzungRare)
        Me.Gbx_Durchbiegungsbeschraenkung.Location = New System.Drawing.Point(417, 523)
        Me.Gbx_Durchbiegungsbeschraenkung.Name = "Gbx_Durchbiegungsbeschraenkung"
        Me.Gbx_Durchbiegungsbeschraenkung.Size = New System.Drawing.Size(479, 129)
        Me.Gbx_Durchbiegungsbeschraenkung.TabIndex = 8
        Me.Gbx_Durchbiegungsbeschraenkung.TabStop = False
        Me.Gbx_Durchbiegungsbeschraenkung.Text = "Durchbiegungsbeschränkung"
        '
        'Btn_EmpfehlungDurchbiegung
        '
        Me.Btn_EmpfehlungDurchbiegung.Location = New System.Drawing.Point(255, 47)
        Me.Btn_EmpfehlungDurchbiegung.Name = "Btn_EmpfehlungDurchbiegung"
        Me.Btn_EmpfehlungDurchbiegung.Size = New System.Drawing.Size(193, 26)
        Me.Btn_EmpfehlungDurchbiegung.TabIndex = 12
        Me.Btn_EmpfehlungDurchbiegung.Text = "Empfehlungen"
        Me.Btn_EmpfehlungDurchbiegung.UseVisualStyleBackColor = True
        '
        'Lbl_Durchbiegungsbegrenzung_Rare2
        '
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.AutoSize = True
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.Location = New System.Drawing.Point(252, 19)
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.Name = "Lbl_Durchbiegungsbegrenzung_Rare2"
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.TabIndex = 11
        Me.Lbl_Durchbiegungsbegrenzung_Rare2.Text = "w(fin)-w(0)"
        '
        'ComboBox_DurchbiegungsbegrenzungRare2
        '
        Me.ComboBox_DurchbiegungsbegrenzungRare2.FormattingEnabled = True
        Me.ComboBox_DurchbiegungsbegrenzungRare2.Items.AddRange(New Object() {"50", "100", "150", "200", "250", "300", "350", "400", "450", "500", "1000"})
        Me.ComboBox_DurchbiegungsbegrenzungRare2.Location = New System.Drawing.Point(378, 16)
        Me.ComboBox_DurchbiegungsbegrenzungRare2.Name = "ComboBox_DurchbiegungsbegrenzungRare2"
        Me.ComboBox_DurchbiegungsbegrenzungRare2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_DurchbiegungsbegrenzungRare2.TabIndex = 10
        Me.ComboBox_DurchbiegungsbegrenzungRare2.TabStop = False
        Me.ComboBox_DurchbiegungsbegrenzungRare2.Text = "200"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(350, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(22, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "X /"
        '
        'Lbl_Durchbiegungsbegrenzung_Perm
        '
        Me.Lbl_Durchbiegungsbegrenzung_Perm.AutoSize = True
        Me.Lbl_Durchbiegungsbegrenzung_Perm.Location = New System.Drawing.Point(66, 51)
        Me.Lbl_Durchbiegungsbegrenzung_Perm.Name = "Lbl_Durchbiegungsbegrenzung_Perm"
        Me.Lbl_Durchbiegungsbegrenzung_Perm.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Durchbiegungsbegrenzung_Perm.TabIndex = 7
        Me.Lbl_Durchbiegungsbegrenzung_Perm.Text = "w(fin)-w(0)"
        '
        'Lbl_Durchbiegungsbegrenzung_Rare1
        '
        Me.Lbl_Durchbiegungsbegrenzung_Rare1.AutoSize = True
        Me.Lbl_Durchbiegungsbegrenzung_Rare1.Location = New System.Drawing.Point(66, 20)
        Me.Lbl_Durchbiegungsbegrenzung_Rare1.Name = "Lbl_Durchbiegungsbegrenzung_Rare1"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
