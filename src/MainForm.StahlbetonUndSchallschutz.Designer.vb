Partial Public Class MainForm
    Inherits Form

#Region " Vom Designer generierter Code "

    '''<summary>
    ''' Erforderliche Methode für die Designerunterstützung
    ''' Der Inhalt der Methode kann nicht mit dem Code-Editor bearbeitet werden.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me.Tbx_Grenz_Eigenfrequenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(451, 148)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 16
        Me.Label41.Text = "Hz"
        '
        'Tbx_Eigenfrequenz
        '
        Me.Tbx_Eigenfrequenz.Location = New System.Drawing.Point(389, 145)
        Me.Tbx_Eigenfrequenz.Name = "Tbx_Eigenfrequenz"
        Me.Tbx_Eigenfrequenz.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Eigenfrequenz.TabIndex = 15
        Me.Tbx_Eigenfrequenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Eigenfrequenz
        '
        Me.Lbl_Schwingungen_Eigenfrequenz.AutoSize = True
        Me.Lbl_Schwingungen_Eigenfrequenz.Location = New System.Drawing.Point(7, 148)
        Me.Lbl_Schwingungen_Eigenfrequenz.Name = "Lbl_Schwingungen_Eigenfrequenz"
        Me.Lbl_Schwingungen_Eigenfrequenz.Size = New System.Drawing.Size(220, 13)
        Me.Lbl_Schwingungen_Eigenfrequenz.TabIndex = 14
        Me.Lbl_Schwingungen_Eigenfrequenz.Text = "Eigenfrequenz f1 (Gl. 7.5 EN 1995-1-1:2004):"
        '
        'Btn_Schwingungsnachweis
        '
        Me.Btn_Schwingungsnachweis.Location = New System.Drawing.Point(612, 22)
        Me.Btn_Schwingungsnachweis.Name = "Btn_Schwingungsnachweis"
        Me.Btn_Schwingungsnachweis.Size = New System.Drawing.Size(241, 46)
        Me.Btn_Schwingungsnachweis.TabIndex = 13
        Me.Btn_Schwingungsnachweis.Text = "Berechnung"
        Me.Btn_Schwingungsnachweis.UseVisualStyleBackColor = True
        '
        'Tbx_Grenz_Schwingung_Durchbiegung
        '
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Location = New System.Drawing.Point(502, 119)
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Name = "Tbx_Grenz_Schwingung_Durchbiegung"
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Schwingung_Durchbiegung.TabIndex = 12
        Me.Tbx_Grenz_Schwingung_Durchbiegung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox_Daempfungsmasz
        '
        Me.ComboBox_Daempfungsmasz.FormattingEnabled = True
        Me.ComboBox_Daempfungsmasz.Items.AddRange(New Object() {"0,010", "0,015", "0,020", "0,025", "0,030", "0,035", "0,040", "0,045"})
        Me.ComboBox_Daempfungsmasz.Location = New System.Drawing.Point(512, 25)
        Me.ComboBox_Daempfungsmasz.Name = "ComboBox_Daempfungsmasz"
        Me.ComboBox_Daempfungsmasz.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_Daempfungsmasz.TabIndex = 11
        Me.ComboBox_Daempfungsmasz.Text = "0,025"
        '
        'Lbl_Daempfungsmasz
        '
        Me.Lbl_Daempfungsmasz.AutoSize = True
        Me.Lbl_Daempfungsmasz.Location = New System.Drawing.Point(386, 29)
        Me.Lbl_Daempfungsmasz.Name = "Lbl_Daempfungsmasz"
        Me.Lbl_Daempfungsmasz.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_Daempfungsmasz.TabIndex = 10
        Me.Lbl_Daempfungsmasz.Text = "Dämpfungsmaß:"
        '
        'Lbl_Schwingungen_Grenzwerte
        '
        Me.Lbl_Schwingungen_Grenzwerte.AutoSize = True
        Me.Lbl_Schwingungen_Grenzwerte.Location = New System.Drawing.Point(499, 94)
        Me.Lbl_Schwingungen_Grenzwerte.Name = "Lbl_Schwingungen_Grenzwerte"
        Me.Lbl_Schwingungen_Grenzwerte.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Schwingungen_Grenzwerte.TabIndex = 9
        Me.Lbl_Schwingungen_Grenzwerte.Text = "Grenzwerte:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(451, 122)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "mm"
        '
        'Lbl_Schwingungen_Steifigkeit_Em
        '
        Me.Lbl_Schwingungen_Steifigkeit_Em.AutoSize = True
        Me.Lbl_Schwingungen_Steifigkeit_Em.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwingungen_Steifigkeit_Em.Location = New System.Drawing.Point(344, 94)
        Me.Lbl_Schwingungen_Steifigkeit_Em.Name = "Lbl_Schwingungen_Steifigkeit_Em"
        Me.Lbl_Schwingungen_Steifigkeit_Em.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Schwingungen_Steifigkeit_Em.TabIndex = 7
        Me.Lbl_Schwingungen_Steifigkeit_Em.Text = "0.00"
        Me.Lbl_Schwingungen_Steifigkeit_Em.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(307, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "kg/m²"
        '
        'Tbx_DurchbiegungSchwingung
        '
        Me.Tbx_DurchbiegungSchwingung.Location = New System.Drawing.Point(389, 119)
        Me.Tbx_DurchbiegungSchwingung.Name = "Tbx_DurchbiegungSchwingung"
        Me.Tbx_DurchbiegungSchwingung.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_DurchbiegungSchwingung.TabIndex = 5
        Me.Tbx_DurchbiegungSchwingung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Deckenbreite
        '
        Me.Tbx_Deckenbreite.Location = New System.Drawing.Point(245, 52)
        Me.Tbx_Deckenbreite.Name = "Tbx_Deckenbreite"
        Me.Tbx_Deckenbreite.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Deckenbreite.TabIndex = 4
        Me.Tbx_Deckenbreite.Text = "4"
        Me.Tbx_Deckenbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbx_Flaechenmasse
        '
        Me.tbx_Flaechenmasse.BackColor = System.Drawing.SystemColors.Control
        Me.tbx_Flaechenmasse.Location = New System.Drawing.Point(245, 26)
        Me.tbx_Flaechenmasse.Name = "tbx_Flaechenmasse"
        Me.tbx_Flaechenmasse.ReadOnly = True
        Me.tbx_Flaechenmasse.Size = New System.Drawing.Size(56, 20)
        Me.tbx_Flaechenmasse.TabIndex = 3
        Me.tbx_Flaechenmasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Durchbiegung
        '
        Me.Lbl_Schwingungen_Durchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Durchbiegung.Location = New System.Drawing.Point(7, 122)
        Me.Lbl_Schwingungen_Durchbiegung.Name = "Lbl_Schwingungen_Durchbiegung"
        Me.Lbl_Schwingungen_Durchbiegung.Size = New System.Drawing.Size(188, 13)
        Me.Lbl_Schwingungen_Durchbiegung.TabIndex = 2
        Me.Lbl_Schwingungen_Durchbiegung.Text = "Durchbiegung wG,inst + wQ,inst,perm:"
        '
        'Lbl_Deckenbreite
        '
        Me.Lbl_Deckenbreite.AutoSize = True
        Me.Lbl_Deckenbreite.Location = New System.Drawing.Point(7, 55)
        Me.Lbl_Deckenbreite.Name = "Lbl_Deckenbreite"
        Me.Lbl_Deckenbreite.Size = New System.Drawing.Size(153, 13)
        Me.Lbl_Deckenbreite.TabIndex = 1
        Me.Lbl_Deckenbreite.Text = "Deckenbreite (Querrichtung) b:"
        '
        'Lbl_Flaechemasse
        '
        Me.Lbl_Flaechemasse.AutoSize = True
        Me.Lbl_Flaechemasse.Location = New System.Drawing.Point(7, 29)
        Me.Lbl_Flaechemasse.Name = "Lbl_Flaechemasse"
        Me.Lbl_Flaechemasse.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_Flaechemasse.TabIndex = 0
        Me.Lbl_Flaechemasse.Text = "Flächenmasse:"
        '
        'GroupBox_Gebrauchtauglichkeit_Durchbiegung
        '
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Label59)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Label45)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Tbx_Gebrauchstauglichkeit_wc)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchstauglichkeit_wc)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.PictureBox6)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Durchbiegung)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld3)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis3)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld2)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis2)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld1)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis1)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchtauglichkeit_Ausnutzung)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.ComboBox_Durchbiegungsanteile)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Name = "GroupBox_Gebrauchtauglichkeit_Durchbiegung"
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Size = New System.Drawing.Size(875, 349)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.TabIndex = 0
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.TabStop = False
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Text = "Durchbiegung"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(731, 118)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(33, 13)
        Me.Label59.TabIndex = 31
        Me.Label59.Text = "Wc ="
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(829, 118)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(23, 13)
        Me.Label45.TabIndex = 30
        Me.Label45.Text = "mm"
        '
        'Tbx_Gebrauchstauglichkeit_wc
        '
        Me.Tbx_Gebrauchstauglichkeit_wc.Location = New System.Drawing.Point(770, 115)
        Me.Tbx_Gebrauchstauglichkeit_wc.Name = "Tbx_Gebrauchstauglichkeit_wc"
        Me.Tbx_Gebrauchstauglichkeit_wc.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Gebrauchstauglichkeit_wc.TabIndex = 29
        Me.Tbx_Gebrauchstauglichkeit_wc.Text = "0"
        Me.Tbx_Gebrauchstauglichkeit_wc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Gebrauchstauglichkeit_wc
        '
        Me.Lbl_Gebrauchstauglichkeit_wc.AutoSize = True
        Me.Lbl_Gebrauchstauglichkeit_wc.Location = New System.Drawing.Point(557, 118)
        Me.Lbl_Gebrauchstauglichkeit_wc.Name = "Lbl_Gebrauchstauglichkeit_wc"
        Me.Lbl_Gebrauchstauglichkeit_wc.Size = New System.Drawing.Size(122, 13)
        Me.Lbl_Gebrauchstauglichkeit_wc.TabIndex = 28
        Me.Lbl_Gebrauchstauglichkeit_wc.Text = "Überhöhung in Feldmitte"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Uberhoehung
        Me.PictureBox6.Location = New System.Drawing.Point(560, 35)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(293, 64)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 27
        Me.PictureBox6.TabStop = False
        '
        'Lbl_Gebrauchtauglichkeit_Ueberhoehung
        '
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.AutoSize = True
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.Location = New System.Drawing.Point(557, 19)
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.Name = "Lbl_Gebrauchtauglichkeit_Ueberhoehung"
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.Size = New System.Drawing.Size(159, 13)
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.TabIndex = 12
        Me.Lbl_Gebrauchtauglichkeit_Ueberhoehung.Text = "Vorgabe einer Überhöhung"
        '
        'Durchbiegung
        '
        Me.Durchbiegung.BackColor = System.Drawing.Color.White
        Me.Durchbiegung.caption = ""
        Me.Durchbiegung.Durchbiegung = New Double(0) {}
        Me.Durchbiegung.Location = New System.Drawing.Point(7, 66)
        Me.Durchbiegung.Margin = New System.Windows.Forms.Padding(4)
        Me.Durchbiegung.Name = "Durchbiegung"
        Me.Durchbiegung.Polygonfarbe = System.Drawing.Color.Red
        Me.Durchbiegung.Size = New System.Drawing.Size(545, 150)
        Me.Durchbiegung.Stuetzweite = 4000.0R
        Me.Durchbiegung.TabIndex = 11
        '
        'Btn_ErgebnisseGebrauchstauglichkeitUebernehmen
        '
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Location = New System.Drawing.Point(560, 291)
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Name = "Btn_ErgebnisseGebrauchstauglichkeitUebernehmen"
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Size = New System.Drawing.Size(293, 36)
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.TabIndex = 10
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Text = "aktuelle Auswahl in Druckliste über nehmen"
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.UseVisualStyleBackColor = True
        '
        'Lbl_Durchbiegungsnachweis_Feld3
        '
        Me.Lbl_Durchbiegungsnachweis_Feld3.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld3.Location = New System.Drawing.Point(557, 262)
        Me.Lbl_Durchbiegungsnachweis_Feld3.Name = "Lbl_Durchbiegungsnachweis_Feld3"
        Me.Lbl_Durchbiegungsnachweis_Feld3.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld3.TabIndex = 9
        Me.Lbl_Durchbiegungsnachweis_Feld3.Text = "w,fin,perm + w0:"
        '
        'EtaPanel_Durchbiegungsnachweis3
        '
        Me.EtaPanel_Durchbiegungsnachweis3.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis3.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis3.Location = New System.Drawing.Point(708, 257)
        Me.EtaPanel_Durchbiegungsnachweis3.Name = "EtaPanel_Durchbiegungsnachweis3"
        Me.EtaPanel_Durchbiegungsnachweis3.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis3.TabIndex = 8
        Me.EtaPanel_Durchbiegungsnachweis3.Value = 0.0R
        '
        'Lbl_Durchbiegungsnachweis_Feld2
        '
        Me.Lbl_Durchbiegungsnachweis_Feld2.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld2.Location = New System.Drawing.Point(557, 226)
        Me.Lbl_Durchbiegungsnachweis_Feld2.Name = "Lbl_Durchbiegungsnachweis_Feld2"
        Me.Lbl_Durchbiegungsnachweis_Feld2.Size = New System.Drawing.Size(121, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld2.TabIndex = 7
        Me.Lbl_Durchbiegungsnachweis_Feld2.Text = "w,fin,rare - w,Q,inst,rare:"
        '
        'EtaPanel_Durchbiegungsnachweis2
        '
        Me.EtaPanel_Durchbiegungsnachweis2.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis2.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis2.Location = New System.Drawing.Point(708, 221)
        Me.EtaPanel_Durchbiegungsnachweis2.Name = "EtaPanel_Durchbiegungsnachweis2"
        Me.EtaPanel_Durchbiegungsnachweis2.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis2.TabIndex = 6
        Me.EtaPanel_Durchbiegungsnachweis2.Value = 0.0R
        '
        'Lbl_Durchbiegungsnachweis_Feld1
        '
        Me.Lbl_Durchbiegungsnachweis_Feld1.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld1.Location = New System.Drawing.Point(557, 195)
        Me.Lbl_Durchbiegungsnachweis_Feld1.Name = "Lbl_Durchbiegungsnachweis_Feld1"
        Me.Lbl_Durchbiegungsnachweis_Feld1.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld1.TabIndex = 5
        Me.Lbl_Durchbiegungsnachweis_Feld1.Text = "w,Q,inst:"
        '
        'EtaPanel_Durchbiegungsnachweis1
        '
        Me.EtaPanel_Durchbiegungsnachweis1.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis1.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis1.Location = New System.Drawing.Point(708, 187)
        Me.EtaPanel_Durchbiegungsnachweis1.Name = "EtaPanel_Durchbiegungsnachweis1"
        Me.EtaPanel_Durchbiegungsnachweis1.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis1.TabIndex = 4
        Me.EtaPanel_Durchbiegungsnachweis1.Value = 0.0R
        '
        'Lbl_Gebrauchtauglichkeit_Ausnutzung
        '
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.AutoSize = True
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Location = New System.Drawing.Point(557, 149)
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Name = "Lbl_Gebrauchtauglichkeit_Ausnutzung"
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Size = New System.Drawing.Size(221, 13)
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.TabIndex = 3
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Text = "Ausnutzung bezüglich der Grenzwerte"
        '
        'Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil
        '
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.AutoSize = True
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Location = New System.Drawing.Point(7, 19)
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Name = "Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil"
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Size = New System.Drawing.Size(104, 13)
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.TabIndex = 1
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Text = "Durchbiegungsanteil"
        '
        'ComboBox_Durchbiegungsanteile
        '
        Me.ComboBox_Durchbiegungsanteile.FormattingEnabled = True
        Me.ComboBox_Durchbiegungsanteile.Location = New System.Drawing.Point(6, 38)
        Me.ComboBox_Durchbiegungsanteile.Name = "ComboBox_Durchbiegungsanteile"
        Me.ComboBox_Durchbiegungsanteile.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox_Durchbiegungsanteile.TabIndex = 0
        '
        'TabPage_Stahlbeton
        '
        Me.TabPage_Stahlbeton.Controls.Add(Me.GrpBox_Bewehrungswahl)
        Me.TabPage_Stahlbeton.Controls.Add(Me.GroupBox_Stahlbetonnachweis_Eingangswerte)
        Me.TabPage_Stahlbeton.Controls.Add(Me.Lbl_Stahlbeton_Ueberschrift)
        Me.TabPage_Stahlbeton.Controls.Add(Me.PictureBox_SkizzeStb)
        Me.TabPage_Stahlbeton.Controls.Add(Me.PictureBox_LegendeStahlbeton)
        Me.TabPage_Stahlbeton.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Stahlbeton.Name = "TabPage_Stahlbeton"
        Me.TabPage_Stahlbeton.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Stahlbeton.TabIndex = 5
        Me.TabPage_Stahlbeton.Text = "Stahlbeton"
        Me.TabPage_Stahlbeton.UseVisualStyleBackColor = True
        '
        'GrpBox_Bewehrungswahl
        '
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_Stb_Schraubenumriss)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.EtaPanel_Stb_Schraubenumriss)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StahlbetonSmileyLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_Stb_NachweisOK)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Cbx_Stb_StabdurchmesserQuer)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label82)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label83)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label84)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label85)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_VorhQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StababstandQuerrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_vorhQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_StababstandQuer)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_ErfQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StabdurchmesserQuerrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_ErfQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label81)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label80)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label79)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label78)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_VorhLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StababstandTragrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_vorhLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_StababstandLaengs)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_DurchmesserLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_ErfAs)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StabdurchmesserTragrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_ErfLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Location = New System.Drawing.Point(15, 461)
        Me.GrpBox_Bewehrungswahl.Name = "GrpBox_Bewehrungswahl"
        Me.GrpBox_Bewehrungswahl.Size = New System.Drawing.Size(861, 180)
        Me.GrpBox_Bewehrungswahl.TabIndex = 4
        Me.GrpBox_Bewehrungswahl.TabStop = False
        Me.GrpBox_Bewehrungswahl.Text = "Bewehrungswahl"
        '
        'Lbl_Stb_Schraubenumriss
        '
        Me.Lbl_Stb_Schraubenumriss.AutoSize = True
        Me.Lbl_Stb_Schraubenumriss.Location = New System.Drawing.Point(9, 136)
        Me.Lbl_Stb_Schraubenumriss.Name = "Lbl_Stb_Schraubenumriss"
        Me.Lbl_Stb_Schraubenumriss.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_Stb_Schraubenumriss.TabIndex = 40
        Me.Lbl_Stb_Schraubenumriss.Text = "Ausnutzung Schraubenumriss"
        '
        'EtaPanel_Stb_Schraubenumriss
        '
        Me.EtaPanel_Stb_Schraubenumriss.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Stb_Schraubenumriss.Caption = Nothing
        Me.EtaPanel_Stb_Schraubenumriss.Location = New System.Drawing.Point(347, 131)
        Me.EtaPanel_Stb_Schraubenumriss.Name = "EtaPanel_Stb_Schraubenumriss"
        Me.EtaPanel_Stb_Schraubenumriss.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Stb_Schraubenumriss.TabIndex = 39
        Me.EtaPanel_Stb_Schraubenumriss.Value = 0.0R
        '
        'Lbl_StahlbetonSmileyLaengsbewehrung
        '
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Location = New System.Drawing.Point(733, 62)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.MinimumSize = New System.Drawing.Size(25, 25)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Name = "Lbl_StahlbetonSmileyLaengsbewehrung"
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Size = New System.Drawing.Size(77, 41)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.TabIndex = 26
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Stb_NachweisOK
        '
        Me.Lbl_Stb_NachweisOK.AutoSize = True
        Me.Lbl_Stb_NachweisOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_NachweisOK.Location = New System.Drawing.Point(718, 26)
        Me.Lbl_Stb_NachweisOK.Name = "Lbl_Stb_NachweisOK"
        Me.Lbl_Stb_NachweisOK.Size = New System.Drawing.Size(106, 16)
        Me.Lbl_Stb_NachweisOK.TabIndex = 25
        Me.Lbl_Stb_NachweisOK.Text = "Nachweis OK?"
        '
        'Cbx_Stb_StabdurchmesserQuer
        '
        Me.Cbx_Stb_StabdurchmesserQuer.FormattingEnabled = True
        Me.Cbx_Stb_StabdurchmesserQuer.Items.AddRange(New Object() {"6", "7", "8", "10", "12", "14", "16", "20"})
        Me.Cbx_Stb_StabdurchmesserQuer.Location = New System.Drawing.Point(564, 48)
        Me.Cbx_Stb_StabdurchmesserQuer.Name = "Cbx_Stb_StabdurchmesserQuer"
        Me.Cbx_Stb_StabdurchmesserQuer.Size = New System.Drawing.Size(64, 21)
        Me.Cbx_Stb_StabdurchmesserQuer.TabIndex = 24
        Me.Cbx_Stb_StabdurchmesserQuer.Text = "6"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(634, 103)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 13)
        Me.Label82.TabIndex = 23
        Me.Label82.Text = "cm²/m"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(634, 77)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(21, 13)
        Me.Label83.TabIndex = 22
        Me.Label83.Text = "cm"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(634, 51)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(23, 13)
        Me.Label84.TabIndex = 21
        Me.Label84.Text = "mm"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(634, 25)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 13)
        Me.Label85.TabIndex = 20
        Me.Label85.Text = "cm²/m"
        '
        'Lbl_StbBeton_VorhQuerbewehrung
        '
        Me.Lbl_StbBeton_VorhQuerbewehrung.AutoSize = True
        Me.Lbl_StbBeton_VorhQuerbewehrung.Location = New System.Drawing.Point(366, 103)
        Me.Lbl_StbBeton_VorhQuerbewehrung.Name = "Lbl_StbBeton_VorhQuerbewehrung"
        Me.Lbl_StbBeton_VorhQuerbewehrung.Size = New System.Drawing.Size(143, 13)
        Me.Lbl_StbBeton_VorhQuerbewehrung.TabIndex = 19
        Me.Lbl_StbBeton_VorhQuerbewehrung.Text = "vorhandene Querbewehrung"
        '
        'Lbl_StbBeton_StababstandQuerrichtung
        '
        Me.Lbl_StbBeton_StababstandQuerrichtung.AutoSize = True
        Me.Lbl_StbBeton_StababstandQuerrichtung.Location = New System.Drawing.Point(366, 77)
        Me.Lbl_StbBeton_StababstandQuerrichtung.Name = "Lbl_StbBeton_StababstandQuerrichtung"
        Me.Lbl_StbBeton_StababstandQuerrichtung.Size = New System.Drawing.Size(131, 13)
        Me.Lbl_StbBeton_StababstandQuerrichtung.TabIndex = 18
        Me.Lbl_StbBeton_StababstandQuerrichtung.Text = "Stababstand Querrichtung"
        '
        'Tbx_Stb_vorhQuerbewehrung
        '
        Me.Tbx_Stb_vorhQuerbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_vorhQuerbewehrung.Location = New System.Drawing.Point(564, 100)
        Me.Tbx_Stb_vorhQuerbewehrung.Name = "Tbx_Stb_vorhQuerbewehrung"
        Me.Tbx_Stb_vorhQuerbewehrung.ReadOnly = True
        Me.Tbx_Stb_vorhQuerbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_vorhQuerbewehrung.TabIndex = 17
        Me.Tbx_Stb_vorhQuerbewehrung.Text = "0"
        Me.Tbx_Stb_vorhQuerbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_StababstandQuer
        '
        Me.Tbx_Stb_StababstandQuer.BackColor = System.Drawing.SystemColors.Window
        Me.Tbx_Stb_StababstandQuer.Location = New System.Drawing.Point(564, 74)
        Me.Tbx_Stb_StababstandQuer.Name = "Tbx_Stb_StababstandQuer"
        Me.Tbx_Stb_StababstandQuer.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_StababstandQuer.TabIndex = 16
        Me.Tbx_Stb_StababstandQuer.Text = "15"
        Me.Tbx_Stb_StababstandQuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_ErfQuerbewehrung
        '
        Me.Tbx_Stb_ErfQuerbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_ErfQuerbewehrung.Location = New System.Drawing.Point(564, 22)
        Me.Tbx_Stb_ErfQuerbewehrung.Name = "Tbx_Stb_ErfQuerbewehrung"
        Me.Tbx_Stb_ErfQuerbewehrung.ReadOnly = True
        Me.Tbx_Stb_ErfQuerbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_ErfQuerbewehrung.TabIndex = 14
        Me.Tbx_Stb_ErfQuerbewehrung.Text = "0"
        Me.Tbx_Stb_ErfQuerbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_StbBeton_StabdurchmesserQuerrichtung
        '
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.AutoSize = True
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Location = New System.Drawing.Point(366, 51)
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Name = "Lbl_StbBeton_StabdurchmesserQuerrichtung"
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Size = New System.Drawing.Size(153, 13)
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.TabIndex = 13
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Text = "Stabdurchmesser Querrichtung"
        '
        'Lbl_StbBeton_ErfQuerbewehrung
        '
        Me.Lbl_StbBeton_ErfQuerbewehrung.AutoSize = True
        Me.Lbl_StbBeton_ErfQuerbewehrung.Location = New System.Drawing.Point(366, 25)
        Me.Lbl_StbBeton_ErfQuerbewehrung.Name = "Lbl_StbBeton_ErfQuerbewehrung"
        Me.Lbl_StbBeton_ErfQuerbewehrung.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_StbBeton_ErfQuerbewehrung.TabIndex = 12
        Me.Lbl_StbBeton_ErfQuerbewehrung.Text = "erforderliche Querbewehrung"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(275, 103)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 13)
        Me.Label81.TabIndex = 11
        Me.Label81.Text = "cm²/m"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(275, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(21, 13)
        Me.Label80.TabIndex = 10
        Me.Label80.Text = "cm"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(275, 51)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(23, 13)
        Me.Label79.TabIndex = 9
        Me.Label79.Text = "mm"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(275, 25)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(37, 13)
        Me.Label78.TabIndex = 8
        Me.Label78.Text = "cm²/m"
        '
        'Lbl_StbBeton_VorhLaengsbewehrung
        '
        Me.Lbl_StbBeton_VorhLaengsbewehrung.AutoSize = True
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Location = New System.Drawing.Point(7, 103)
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Name = "Lbl_StbBeton_VorhLaengsbewehrung"
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Size = New System.Drawing.Size(149, 13)
        Me.Lbl_StbBeton_VorhLaengsbewehrung.TabIndex = 7
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Text = "vorhandene Längsbewehrung"
        '
        'Lbl_StbBeton_StababstandTragrichtung
        '
        Me.Lbl_StbBeton_StababstandTragrichtung.AutoSize = True
        Me.Lbl_StbBeton_StababstandTragrichtung.Location = New System.Drawing.Point(7, 77)
        Me.Lbl_StbBeton_StababstandTragrichtung.Name = "Lbl_StbBeton_StababstandTragrichtung"
        Me.Lbl_StbBeton_StababstandTragrichtung.Size = New System.Drawing.Size(130, 13)
        Me.Lbl_StbBeton_StababstandTragrichtung.TabIndex = 6
        Me.Lbl_StbBeton_StababstandTragrichtung.Text = "Stababstand Tragrichtung"
        '
        'Tbx_Stb_vorhLaengsbewehrung
        '
        Me.Tbx_Stb_vorhLaengsbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_vorhLaengsbewehrung.Location = New System.Drawing.Point(205, 100)
        Me.Tbx_Stb_vorhLaengsbewehrung.Name = "Tbx_Stb_vorhLaengsbewehrung"
        Me.Tbx_Stb_vorhLaengsbewehrung.ReadOnly = True
        Me.Tbx_Stb_vorhLaengsbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_vorhLaengsbewehrung.TabIndex = 5
        Me.Tbx_Stb_vorhLaengsbewehrung.Text = "0"
        Me.Tbx_Stb_vorhLaengsbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_StababstandLaengs
        '
        Me.Tbx_Stb_StababstandLaengs.BackColor = System.Drawing.SystemColors.Window
        Me.Tbx_Stb_StababstandLaengs.Location = New System.Drawing.Point(205, 74)
        Me.Tbx_Stb_StababstandLaengs.Name = "Tbx_Stb_StababstandLaengs"
        Me.Tbx_Stb_StababstandLaengs.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_StababstandLaengs.TabIndex = 4
        Me.Tbx_Stb_StababstandLaengs.Text = "15"
        Me.Tbx_Stb_StababstandLaengs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_DurchmesserLaengsbewehrung
        '
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.Location = New System.Drawing.Point(205, 48)
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.Name = "Tbx_Stb_DurchmesserLaengsbewehrung"
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.ReadOnly = True
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.TabIndex = 3
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.Text = "0"
        Me.Tbx_Stb_DurchmesserLaengsbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_ErfAs
        '
        Me.Tbx_ErfAs.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_ErfAs.Location = New System.Drawing.Point(205, 22)
        Me.Tbx_ErfAs.Name = "Tbx_ErfAs"
        Me.Tbx_ErfAs.ReadOnly = True
        Me.Tbx_ErfAs.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_ErfAs.TabIndex = 2
        Me.Tbx_ErfAs.Text = "0"
        Me.Tbx_ErfAs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_StbBeton_StabdurchmesserTragrichtung
        '
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.AutoSize = True
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Location = New System.Drawing.Point(7, 51)
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Name = "Lbl_StbBeton_StabdurchmesserTragrichtung"
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Size = New System.Drawing.Size(152, 13)
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.TabIndex = 1
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Text = "Stabdurchmesser Tragrichtung"
        '
        'Lbl_StbBeton_ErfLaengsbewehrung
        '
        Me.Lbl_StbBeton_ErfLaengsbewehrung.AutoSize = True
        Me.Lbl_StbBeton_ErfLaengsbewehrung.Location = New System.Drawing.Point(7, 25)
        Me.Lbl_StbBeton_ErfLaengsbewehrung.Name = "Lbl_StbBeton_ErfLaengsbewehrung"
        Me.Lbl_StbBeton_ErfLaengsbewehrung.Size = New System.Drawing.Size(150, 13)
        Me.Lbl_StbBeton_ErfLaengsbewehrung.TabIndex = 0
        Me.Lbl_StbBeton_ErfLaengsbewehrung.Text = "erforderliche Längsbewehrung"
        '
        'GroupBox_Stahlbetonnachweis_Eingangswerte
        '
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Warnung)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Tbx_Stb_MuehEds)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_MuehEds)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Zs1)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label77)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label76)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label75)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label74)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label73)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Cbx_Stb_StabdurchmesserLaengs)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Cbx_Stb_Betondeckung)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Stabdurchmesser_Laengs)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label71)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Stabstahl_Geometrie)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Schnittgroessen)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label58)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Ned)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label57)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Med)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Ned)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Med)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Tbx_Stb_ZugfestigkeitStahl)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label60)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_DruckfestigkeitBeton)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Festigkeitsklasse)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label55)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stahlbeton_MaszgLKStb)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Location = New System.Drawing.Point(15, 290)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Name = "GroupBox_Stahlbetonnachweis_Eingangswerte"
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Size = New System.Drawing.Size(863, 165)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.TabIndex = 3
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.TabStop = False
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Text = "Maßgebende Kenngrößen"
        '
        'Lbl_Stb_Warnung
        '
        Me.Lbl_Stb_Warnung.AutoSize = True
        Me.Lbl_Stb_Warnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Warnung.Location = New System.Drawing.Point(235, 143)
        Me.Lbl_Stb_Warnung.Name = "Lbl_Stb_Warnung"
        Me.Lbl_Stb_Warnung.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Stb_Warnung.TabIndex = 30
        '
        'Tbx_Stb_MuehEds
        '
        Me.Tbx_Stb_MuehEds.Location = New System.Drawing.Point(76, 136)
        Me.Tbx_Stb_MuehEds.Name = "Tbx_Stb_MuehEds"
        Me.Tbx_Stb_MuehEds.Size = New System.Drawing.Size(465, 20)
        Me.Tbx_Stb_MuehEds.TabIndex = 29
        Me.Tbx_Stb_MuehEds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stb_Bezeichnung_MuehEds
        '
        Me.Lbl_Stb_Bezeichnung_MuehEds.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_MuehEds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Bezeichnung_MuehEds.Location = New System.Drawing.Point(9, 139)
        Me.Lbl_Stb_Bezeichnung_MuehEds.Name = "Lbl_Stb_Bezeichnung_MuehEds"
        Me.Lbl_Stb_Bezeichnung_MuehEds.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Stb_Bezeichnung_MuehEds.TabIndex = 28
        Me.Lbl_Stb_Bezeichnung_MuehEds.Text = "μ Eds ="
        '
        'Lbl_Stb_Zs1
        '
        Me.Lbl_Stb_Zs1.AutoSize = True
        Me.Lbl_Stb_Zs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Zs1.Location = New System.Drawing.Point(643, 104)
        Me.Lbl_Stb_Zs1.Name = "Lbl_Stb_Zs1"
        Me.Lbl_Stb_Zs1.Size = New System.Drawing.Size(21, 13)
        Me.Lbl_Stb_Zs1.TabIndex = 27
        Me.Lbl_Stb_Zs1.Text = "30"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(681, 104)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(23, 13)
        Me.Label77.TabIndex = 26
        Me.Label77.Text = "mm"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(601, 104)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(17, 13)
        Me.Label76.TabIndex = 25
        Me.Label76.Text = "zs"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(576, 86)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(30, 42)
        Me.Label75.TabIndex = 24
        Me.Label75.Text = "}"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(547, 116)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(23, 13)
        Me.Label74.TabIndex = 23
        Me.Label74.Text = "mm"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(547, 89)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(23, 13)
        Me.Label73.TabIndex = 22
        Me.Label73.Text = "mm"
        '
        'Cbx_Stb_StabdurchmesserLaengs
        '
        Me.Cbx_Stb_StabdurchmesserLaengs.FormattingEnabled = True
        Me.Cbx_Stb_StabdurchmesserLaengs.Items.AddRange(New Object() {"6", "7", "8", "10", "12", "14", "16", "20"})
        Me.Cbx_Stb_StabdurchmesserLaengs.Location = New System.Drawing.Point(483, 110)
        Me.Cbx_Stb_StabdurchmesserLaengs.Name = "Cbx_Stb_StabdurchmesserLaengs"
        Me.Cbx_Stb_StabdurchmesserLaengs.Size = New System.Drawing.Size(58, 21)
        Me.Cbx_Stb_StabdurchmesserLaengs.TabIndex = 21
        Me.Cbx_Stb_StabdurchmesserLaengs.Text = "6"
        '
        'Cbx_Stb_Betondeckung
        '
        Me.Cbx_Stb_Betondeckung.FormattingEnabled = True
        Me.Cbx_Stb_Betondeckung.Items.AddRange(New Object() {"20", "35", "40", "55"})
        Me.Cbx_Stb_Betondeckung.Location = New System.Drawing.Point(483, 86)
        Me.Cbx_Stb_Betondeckung.Name = "Cbx_Stb_Betondeckung"
        Me.Cbx_Stb_Betondeckung.Size = New System.Drawing.Size(58, 21)
        Me.Cbx_Stb_Betondeckung.TabIndex = 20
        Me.Cbx_Stb_Betondeckung.Text = "20"
        '
        'Lbl_StbBeton_Stabdurchmesser_Laengs
        '
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.AutoSize = True
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Location = New System.Drawing.Point(301, 116)
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Name = "Lbl_StbBeton_Stabdurchmesser_Laengs"
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Size = New System.Drawing.Size(159, 13)
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.TabIndex = 19
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Text = "Stabdurchmesser Längsrichtung"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(301, 89)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(36, 13)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = "c nom"
        '
        'Lbl_StbBeton_Stabstahl_Geometrie
        '
        Me.Lbl_StbBeton_Stabstahl_Geometrie.AutoSize = True
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_StbBeton_Stabstahl_Geometrie.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Location = New System.Drawing.Point(301, 68)
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Name = "Lbl_StbBeton_Stabstahl_Geometrie"
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Size = New System.Drawing.Size(102, 13)
        Me.Lbl_StbBeton_Stabstahl_Geometrie.TabIndex = 17
        Me.Lbl_StbBeton_Stabstahl_Geometrie.Text = "Stabstahl-Geometrie"
        '
        'Lbl_StbBeton_Schnittgroessen
        '
        Me.Lbl_StbBeton_Schnittgroessen.AutoSize = True
        Me.Lbl_StbBeton_Schnittgroessen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_StbBeton_Schnittgroessen.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lbl_StbBeton_Schnittgroessen.Location = New System.Drawing.Point(9, 68)
        Me.Lbl_StbBeton_Schnittgroessen.Name = "Lbl_StbBeton_Schnittgroessen"
        Me.Lbl_StbBeton_Schnittgroessen.Size = New System.Drawing.Size(73, 13)
        Me.Lbl_StbBeton_Schnittgroessen.TabIndex = 16
        Me.Lbl_StbBeton_Schnittgroessen.Text = "Schnittgrößen"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(150, 113)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(21, 13)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = "kN"
        '
        'Lbl_Stb_Ned
        '
        Me.Lbl_Stb_Ned.AutoSize = True
        Me.Lbl_Stb_Ned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Ned.Location = New System.Drawing.Point(87, 113)
        Me.Lbl_Stb_Ned.Name = "Lbl_Stb_Ned"
        Me.Lbl_Stb_Ned.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Stb_Ned.TabIndex = 14
        Me.Lbl_Stb_Ned.Text = "2,4"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(150, 89)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 13)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "kNm"
        '
        'Lbl_Stb_Med
        '
        Me.Lbl_Stb_Med.AutoSize = True
        Me.Lbl_Stb_Med.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Med.Location = New System.Drawing.Point(87, 89)
        Me.Lbl_Stb_Med.Name = "Lbl_Stb_Med"
        Me.Lbl_Stb_Med.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Stb_Med.TabIndex = 12
        Me.Lbl_Stb_Med.Text = "2,4"
        '
        'Lbl_Stb_Bezeichnung_Ned
        '
        Me.Lbl_Stb_Bezeichnung_Ned.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_Ned.Location = New System.Drawing.Point(9, 113)
        Me.Lbl_Stb_Bezeichnung_Ned.Name = "Lbl_Stb_Bezeichnung_Ned"
        Me.Lbl_Stb_Bezeichnung_Ned.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_Stb_Bezeichnung_Ned.TabIndex = 11
        Me.Lbl_Stb_Bezeichnung_Ned.Text = "N Ed:"
        '
        'Lbl_Stb_Bezeichnung_Med
        '
        Me.Lbl_Stb_Bezeichnung_Med.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_Med.Location = New System.Drawing.Point(9, 89)
        Me.Lbl_Stb_Bezeichnung_Med.Name = "Lbl_Stb_Bezeichnung_Med"
        Me.Lbl_Stb_Bezeichnung_Med.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Stb_Bezeichnung_Med.TabIndex = 10
        Me.Lbl_Stb_Bezeichnung_Med.Text = "M Ed:"
        '
        'Tbx_Stb_ZugfestigkeitStahl
        '
        Me.Tbx_Stb_ZugfestigkeitStahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tbx_Stb_ZugfestigkeitStahl.Location = New System.Drawing.Point(713, 43)
        Me.Tbx_Stb_ZugfestigkeitStahl.Name = "Tbx_Stb_ZugfestigkeitStahl"
        Me.Tbx_Stb_ZugfestigkeitStahl.Size = New System.Drawing.Size(53, 20)
        Me.Tbx_Stb_ZugfestigkeitStahl.TabIndex = 9
        Me.Tbx_Stb_ZugfestigkeitStahl.Text = "500"
        Me.Tbx_Stb_ZugfestigkeitStahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(774, 46)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(39, 13)
        Me.Label60.TabIndex = 8
        Me.Label60.Text = "N/mm²"
        '
        'Lbl_Stb_Bezeichnung_Stahlfestigkeit
        '
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Location = New System.Drawing.Point(583, 46)
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Name = "Lbl_Stb_Bezeichnung_Stahlfestigkeit"
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Size = New System.Drawing.Size(102, 13)
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.TabIndex = 7
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Text = "Beton-Stabstahl fy,k"
        '
        'Lbl_Stb_DruckfestigkeitBeton
        '
        Me.Lbl_Stb_DruckfestigkeitBeton.AutoSize = True
        Me.Lbl_Stb_DruckfestigkeitBeton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_DruckfestigkeitBeton.Location = New System.Drawing.Point(454, 46)
        Me.Lbl_Stb_DruckfestigkeitBeton.Name = "Lbl_Stb_DruckfestigkeitBeton"
        Me.Lbl_Stb_DruckfestigkeitBeton.Size = New System.Drawing.Size(21, 13)
        Me.Lbl_Stb_DruckfestigkeitBeton.TabIndex = 6
        Me.Lbl_Stb_DruckfestigkeitBeton.Text = "20"
        '
        'Lbl_Stb_Festigkeitsklasse
        '
        Me.Lbl_Stb_Festigkeitsklasse.AutoSize = True
        Me.Lbl_Stb_Festigkeitsklasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_Festigkeitsklasse.Location = New System.Drawing.Point(177, 46)
        Me.Lbl_Stb_Festigkeitsklasse.Name = "Lbl_Stb_Festigkeitsklasse"
        Me.Lbl_Stb_Festigkeitsklasse.Size = New System.Drawing.Size(49, 13)
        Me.Lbl_Stb_Festigkeitsklasse.TabIndex = 5
        Me.Lbl_Stb_Festigkeitsklasse.Text = "C20/25"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(489, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(39, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "N/mm²"
        '
        'Lbl_Stb_Bezeichnung_DruckfestigkeitBeton
        '
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Location = New System.Drawing.Point(298, 46)
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Name = "Lbl_Stb_Bezeichnung_DruckfestigkeitBeton"
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Size = New System.Drawing.Size(127, 13)
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.TabIndex = 3
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Text = "BetonDruckfestigkeit fc,k"
        '
        'Lbl_Stb_Bezeichnung_Festigkeitsklasse
        '
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.AutoSize = True
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Location = New System.Drawing.Point(6, 46)
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Name = "Lbl_Stb_Bezeichnung_Festigkeitsklasse"
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Size = New System.Drawing.Size(118, 13)
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.TabIndex = 2
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Text = "Beton-Festigkeitsklasse"
        '
        'Lbl_Stahlbeton_MaszgLKStb
        '
        Me.Lbl_Stahlbeton_MaszgLKStb.AutoSize = True
        Me.Lbl_Stahlbeton_MaszgLKStb.Location = New System.Drawing.Point(250, 24)
        Me.Lbl_Stahlbeton_MaszgLKStb.Name = "Lbl_Stahlbeton_MaszgLKStb"
        Me.Lbl_Stahlbeton_MaszgLKStb.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Stahlbeton_MaszgLKStb.TabIndex = 1
        '
        'Lbl_Stahlbeton_Bezeichnung_MaszgLKStb
        '
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.AutoSize = True
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Location = New System.Drawing.Point(6, 24)
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Name = "Lbl_Stahlbeton_Bezeichnung_MaszgLKStb"
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Size = New System.Drawing.Size(150, 13)
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.TabIndex = 0
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Text = "Maßgebende Lastkombination"
        '
        'Lbl_Stahlbeton_Ueberschrift
        '
        Me.Lbl_Stahlbeton_Ueberschrift.AutoSize = True
        Me.Lbl_Stahlbeton_Ueberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stahlbeton_Ueberschrift.Location = New System.Drawing.Point(8, 10)
        Me.Lbl_Stahlbeton_Ueberschrift.Name = "Lbl_Stahlbeton_Ueberschrift"
        Me.Lbl_Stahlbeton_Ueberschrift.Size = New System.Drawing.Size(232, 16)
        Me.Lbl_Stahlbeton_Ueberschrift.TabIndex = 0
        Me.Lbl_Stahlbeton_Ueberschrift.Text = "Bemessung der Stahlbetonplatte"
        '
        'PictureBox_SkizzeStb
        '
        Me.PictureBox_SkizzeStb.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox_SkizzeStb.Image = My.Resources.Resources.Stahlbeton_Bezeichnungen_Selfmade
        Me.PictureBox_SkizzeStb.Location = New System.Drawing.Point(697, 34)
        Me.PictureBox_SkizzeStb.Name = "PictureBox_SkizzeStb"
        Me.PictureBox_SkizzeStb.Size = New System.Drawing.Size(179, 149)
        Me.PictureBox_SkizzeStb.TabIndex = 2
        Me.PictureBox_SkizzeStb.TabStop = False
        '
        'PictureBox_LegendeStahlbeton
        '
        Me.PictureBox_LegendeStahlbeton.Location = New System.Drawing.Point(13, 34)
        Me.PictureBox_LegendeStahlbeton.Name = "PictureBox_LegendeStahlbeton"
        Me.PictureBox_LegendeStahlbeton.Size = New System.Drawing.Size(673, 149)
        Me.PictureBox_LegendeStahlbeton.TabIndex = 1
        Me.PictureBox_LegendeStahlbeton.TabStop = False
        '
        'TabPage_Schallschutz
        '
        Me.TabPage_Schallschutz.Controls.Add(Me.Btn_SS_Uebernehmen)
        Me.TabPage_Schallschutz.Controls.Add(Me.Lbl_SS_Deckenaufbau)
        Me.TabPage_Schallschutz.Controls.Add(Me.Lbl_SS_Deckentyp)
        Me.TabPage_Schallschutz.Controls.Add(Me.ImageCmbAufbauten)
        Me.TabPage_Schallschutz.Controls.Add(Me.ImageCmbDeckentypen)
        Me.TabPage_Schallschutz.Controls.Add(Me.GroupBox_SS_Eingabe)
        Me.TabPage_Schallschutz.Controls.Add(Me.PicBox_SS_Aufbau)
        Me.TabPage_Schallschutz.Controls.Add(Me.PicBox_SS_Typ)
        Me.TabPage_Schallschutz.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Schallschutz.Name = "TabPage_Schallschutz"
        Me.TabPage_Schallschutz.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Schallschutz.TabIndex = 8
        Me.TabPage_Schallschutz.Text = "Schallschutz"
        Me.TabPage_Schallschutz.UseVisualStyleBackColor = True
        '
        'Btn_SS_Uebernehmen
        '
        Me.Btn_SS_Uebernehmen.Location = New System.Drawing.Point(483, 314)
        Me.Btn_SS_Uebernehmen.Name = "Btn_SS_Uebernehmen"
        Me.Btn_SS_Uebernehmen.Size = New System.Drawing.Size(316, 39)
        Me.Btn_SS_Uebernehmen.TabIndex = 46
        Me.Btn_SS_Uebernehmen.Text = "Werte übernehmen"
        Me.Btn_SS_Uebernehmen.UseVisualStyleBackColor = True
        '
        'Lbl_SS_Deckenaufbau
        '
        Me.Lbl_SS_Deckenaufbau.AutoSize = True
        Me.Lbl_SS_Deckenaufbau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SS_Deckenaufbau.Location = New System.Drawing.Point(17, 45)
        Me.Lbl_SS_Deckenaufbau.Name = "Lbl_SS_Deckenaufbau"
        Me.Lbl_SS_Deckenaufbau.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_SS_Deckenaufbau.TabIndex = 43
        Me.Lbl_SS_Deckenaufbau.Text = "Deckenaufbau"
        '
        'Lbl_SS_Deckentyp
        '
        Me.Lbl_SS_Deckentyp.AutoSize = True
        Me.Lbl_SS_Deckentyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SS_Deckentyp.Location = New System.Drawing.Point(17, 185)
        Me.Lbl_SS_Deckentyp.Name = "Lbl_SS_Deckentyp"
        Me.Lbl_SS_Deckentyp.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_SS_Deckentyp.TabIndex = 42
        Me.Lbl_SS_Deckentyp.Text = "Deckentyp"
        '
        'ImageCmbAufbauten
        '
        Me.ImageCmbAufbauten.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ImageCmbAufbauten.DropDownHeight = 400
        Me.ImageCmbAufbauten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ImageCmbAufbauten.FormattingEnabled = True
        Me.ImageCmbAufbauten.ImageList = Nothing
        Me.ImageCmbAufbauten.IntegralHeight = False
        Me.ImageCmbAufbauten.ItemHeight = 60
        Me.ImageCmbAufbauten.Location = New System.Drawing.Point(421, 45)
        Me.ImageCmbAufbauten.Name = "ImageCmbAufbauten"
        Me.ImageCmbAufbauten.Size = New System.Drawing.Size(476, 66)
    End Sub

#End Region

End Class
