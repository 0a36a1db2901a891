Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Windows Form-Designer.
    'Die Methode InitializeComponent darf nicht mit dem Code-Editor geändert werden.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        'Part 6
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ImageCmbAufbauten.TabIndex = 3
        '
        'ImageCmbDeckentypen
        '
        Me.ImageCmbDeckentypen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ImageCmbDeckentypen.DropDownHeight = 400
        Me.ImageCmbDeckentypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ImageCmbDeckentypen.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImageCmbDeckentypen.FormattingEnabled = True
        Me.ImageCmbDeckentypen.ImageList = Nothing
        Me.ImageCmbDeckentypen.IntegralHeight = False
        Me.ImageCmbDeckentypen.ItemHeight = 100
        Me.ImageCmbDeckentypen.Location = New System.Drawing.Point(421, 182)
        Me.ImageCmbDeckentypen.Name = "ImageCmbDeckentypen"
        Me.ImageCmbDeckentypen.Size = New System.Drawing.Size(476, 106)
        Me.ImageCmbDeckentypen.TabIndex = 2
        '
        'GroupBox_SS_Eingabe
        '
        Me.GroupBox_SS_Eingabe.Controls.Add(Me.Btn_Schall_Publikation)
        Me.GroupBox_SS_Eingabe.Controls.Add(Me.Label109)
        Me.GroupBox_SS_Eingabe.Controls.Add(Me.Lbl_SS_TSD)
        Me.GroupBox_SS_Eingabe.Controls.Add(Me.Tbx_Schall_Ln_w)
        Me.GroupBox_SS_Eingabe.Location = New System.Drawing.Point(20, 407)
        Me.GroupBox_SS_Eingabe.Name = "GroupBox_SS_Eingabe"
        Me.GroupBox_SS_Eingabe.Size = New System.Drawing.Size(877, 139)
        Me.GroupBox_SS_Eingabe.TabIndex = 0
        Me.GroupBox_SS_Eingabe.TabStop = False
        Me.GroupBox_SS_Eingabe.Text = "Prognose Schalldämmmaß der Decke ohne flankierende Wände!"
        '
        'Btn_Schall_Publikation
        '
        Me.Btn_Schall_Publikation.Location = New System.Drawing.Point(15, 82)
        Me.Btn_Schall_Publikation.Name = "Btn_Schall_Publikation"
        Me.Btn_Schall_Publikation.Size = New System.Drawing.Size(391, 30)
        Me.Btn_Schall_Publikation.TabIndex = 41
        Me.Btn_Schall_Publikation.Text = "Werte aus Publikation ablesen!"
        Me.Btn_Schall_Publikation.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(785, 45)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(22, 13)
        Me.Label109.TabIndex = 39
        Me.Label109.Text = "dB"
        '
        'Lbl_SS_TSD
        '
        Me.Lbl_SS_TSD.AutoSize = True
        Me.Lbl_SS_TSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SS_TSD.Location = New System.Drawing.Point(12, 45)
        Me.Lbl_SS_TSD.Name = "Lbl_SS_TSD"
        Me.Lbl_SS_TSD.Size = New System.Drawing.Size(128, 13)
        Me.Lbl_SS_TSD.TabIndex = 36
        Me.Lbl_SS_TSD.Text = "Schalldämmmaß Ln,w"
        '
        'Tbx_Schall_Ln_w
        '
        Me.Tbx_Schall_Ln_w.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tbx_Schall_Ln_w.Location = New System.Drawing.Point(677, 42)
        Me.Tbx_Schall_Ln_w.Name = "Tbx_Schall_Ln_w"
        Me.Tbx_Schall_Ln_w.Size = New System.Drawing.Size(88, 20)
        Me.Tbx_Schall_Ln_w.TabIndex = 35
        Me.Tbx_Schall_Ln_w.Text = "0"
        Me.Tbx_Schall_Ln_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PicBox_SS_Aufbau
        '
        Me.PicBox_SS_Aufbau.Location = New System.Drawing.Point(113, 45)
        Me.PicBox_SS_Aufbau.Name = "PicBox_SS_Aufbau"
        Me.PicBox_SS_Aufbau.Size = New System.Drawing.Size(293, 96)
        Me.PicBox_SS_Aufbau.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicBox_SS_Aufbau.TabIndex = 45
        Me.PicBox_SS_Aufbau.TabStop = False
        '
        'PicBox_SS_Typ
        '
        Me.PicBox_SS_Typ.Location = New System.Drawing.Point(113, 182)
        Me.PicBox_SS_Typ.Name = "PicBox_SS_Typ"
        Me.PicBox_SS_Typ.Size = New System.Drawing.Size(293, 96)
        Me.PicBox_SS_Typ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicBox_SS_Typ.TabIndex = 44
        Me.PicBox_SS_Typ.TabStop = False
        '
        'TabPage_Ausgabe
        '
        Me.TabPage_Ausgabe.Controls.Add(Me.Btn_Export_Dxf)
        Me.TabPage_Ausgabe.Controls.Add(Me.GroupBox_ZuDruckendeElemente)
        Me.TabPage_Ausgabe.Controls.Add(Me.GroupBox_DrucklisteGebrauchstauglichkeit)
        Me.TabPage_Ausgabe.Controls.Add(Me.GroupBox_DrucklisteTragfaehigkeit)
        Me.TabPage_Ausgabe.Controls.Add(Me.Btn_Ausdruck_Drucken)
        Me.TabPage_Ausgabe.Controls.Add(Me.GrpBox_Ausgabe_Seitenkopf)
        Me.TabPage_Ausgabe.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Ausgabe.Name = "TabPage_Ausgabe"
        Me.TabPage_Ausgabe.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Ausgabe.TabIndex = 6
        Me.TabPage_Ausgabe.Text = "Ausgabe"
        Me.TabPage_Ausgabe.UseVisualStyleBackColor = True
        '
        'Btn_Export_Dxf
        '
        Me.Btn_Export_Dxf.Location = New System.Drawing.Point(620, 478)
        Me.Btn_Export_Dxf.Name = "Btn_Export_Dxf"
        Me.Btn_Export_Dxf.Size = New System.Drawing.Size(256, 32)
        Me.Btn_Export_Dxf.TabIndex = 5
        Me.Btn_Export_Dxf.Text = "DXF erstellen"
        Me.Btn_Export_Dxf.UseVisualStyleBackColor = True
        '
        'GroupBox_ZuDruckendeElemente
        '
        Me.GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_SchwingungDrucken)
        Me.GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_StbDrucken)
        Me.GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_SchallschutzDrucken)
        Me.GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_BrandschutzDrucken)
        Me.GroupBox_ZuDruckendeElemente.Location = New System.Drawing.Point(11, 129)
        Me.GroupBox_ZuDruckendeElemente.Name = "GroupBox_ZuDruckendeElemente"
        Me.GroupBox_ZuDruckendeElemente.Size = New System.Drawing.Size(865, 78)
        Me.GroupBox_ZuDruckendeElemente.TabIndex = 4
        Me.GroupBox_ZuDruckendeElemente.TabStop = False
        Me.GroupBox_ZuDruckendeElemente.Text = "zu druckende Elemente"
        '
        'CheckBox_SchwingungDrucken
        '
        Me.CheckBox_SchwingungDrucken.AutoSize = True
        Me.CheckBox_SchwingungDrucken.Checked = True
        Me.CheckBox_SchwingungDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_SchwingungDrucken.Location = New System.Drawing.Point(8, 32)
        Me.CheckBox_SchwingungDrucken.Name = "CheckBox_SchwingungDrucken"
        Me.CheckBox_SchwingungDrucken.Size = New System.Drawing.Size(135, 17)
        Me.CheckBox_SchwingungDrucken.TabIndex = 3
        Me.CheckBox_SchwingungDrucken.Text = "Schwingungsnachweis"
        Me.CheckBox_SchwingungDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_StbDrucken
        '
        Me.CheckBox_StbDrucken.AutoSize = True
        Me.CheckBox_StbDrucken.Checked = True
        Me.CheckBox_StbDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_StbDrucken.Location = New System.Drawing.Point(228, 32)
        Me.CheckBox_StbDrucken.Name = "CheckBox_StbDrucken"
        Me.CheckBox_StbDrucken.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox_StbDrucken.TabIndex = 2
        Me.CheckBox_StbDrucken.Text = "Stahlbetonnachweise"
        Me.CheckBox_StbDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_SchallschutzDrucken
        '
        Me.CheckBox_SchallschutzDrucken.AutoSize = True
        Me.CheckBox_SchallschutzDrucken.Checked = True
        Me.CheckBox_SchallschutzDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_SchallschutzDrucken.Location = New System.Drawing.Point(464, 32)
        Me.CheckBox_SchallschutzDrucken.Name = "CheckBox_SchallschutzDrucken"
        Me.CheckBox_SchallschutzDrucken.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox_SchallschutzDrucken.TabIndex = 1
        Me.CheckBox_SchallschutzDrucken.Text = "Schallschutznachweis"
        Me.CheckBox_SchallschutzDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_BrandschutzDrucken
        '
        Me.CheckBox_BrandschutzDrucken.AutoSize = True
        Me.CheckBox_BrandschutzDrucken.Checked = True
        Me.CheckBox_BrandschutzDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_BrandschutzDrucken.Location = New System.Drawing.Point(672, 32)
        Me.CheckBox_BrandschutzDrucken.Name = "CheckBox_BrandschutzDrucken"
        Me.CheckBox_BrandschutzDrucken.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox_BrandschutzDrucken.TabIndex = 0
        Me.CheckBox_BrandschutzDrucken.Text = "Brandschutznachweis"
        Me.CheckBox_BrandschutzDrucken.UseVisualStyleBackColor = True
        '
        'GroupBox_DrucklisteGebrauchstauglichkeit
        '
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.Btn_RemovePrintElementsGGT)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.ListViewPrintGGT)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.CheckBox_Druck_DrucklisteGGT)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Location = New System.Drawing.Point(441, 213)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Name = "GroupBox_DrucklisteGebrauchstauglichkeit"
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Size = New System.Drawing.Size(435, 249)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.TabIndex = 3
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.TabStop = False
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Text = "Druckliste für die Gebrauchstauglichkeitsergebnisse"
        '
        'Btn_RemovePrintElementsGGT
        '
        Me.Btn_RemovePrintElementsGGT.Location = New System.Drawing.Point(139, 212)
        Me.Btn_RemovePrintElementsGGT.Name = "Btn_RemovePrintElementsGGT"
        Me.Btn_RemovePrintElementsGGT.Size = New System.Drawing.Size(178, 27)
        Me.Btn_RemovePrintElementsGGT.TabIndex = 2
        Me.Btn_RemovePrintElementsGGT.Text = "Druckliste löschen!"
        Me.Btn_RemovePrintElementsGGT.UseVisualStyleBackColor = True
        '
        'ListViewPrintGGT
        '
        Me.ListViewPrintGGT.HideSelection = False
        Me.ListViewPrintGGT.Location = New System.Drawing.Point(6, 54)
        Me.ListViewPrintGGT.Name = "ListViewPrintGGT"
        Me.ListViewPrintGGT.Size = New System.Drawing.Size(423, 152)
        Me.ListViewPrintGGT.TabIndex = 1
        Me.ListViewPrintGGT.UseCompatibleStateImageBehavior = False
        Me.ListViewPrintGGT.View = System.Windows.Forms.View.List
        '
        'CheckBox_Druck_DrucklisteGGT
        '
        Me.CheckBox_Druck_DrucklisteGGT.AutoSize = True
        Me.CheckBox_Druck_DrucklisteGGT.Checked = True
        Me.CheckBox_Druck_DrucklisteGGT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Druck_DrucklisteGGT.Location = New System.Drawing.Point(21, 31)
        Me.CheckBox_Druck_DrucklisteGGT.Name = "CheckBox_Druck_DrucklisteGGT"
        Me.CheckBox_Druck_DrucklisteGGT.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox_Druck_DrucklisteGGT.TabIndex = 0
        Me.CheckBox_Druck_DrucklisteGGT.Text = "In den Ausdruck mit einbeziehen"
        Me.CheckBox_Druck_DrucklisteGGT.UseVisualStyleBackColor = True
        '
        'GroupBox_DrucklisteTragfaehigkeit
        '
        Me.GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.Btn_RemovePrintElementsGZT)
        Me.GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.ListViewPrintGZT)
        Me.GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.CheckBox_Druck_DrucklisteGZT)
        Me.GroupBox_DrucklisteTragfaehigkeit.Location = New System.Drawing.Point(8, 213)
        Me.GroupBox_DrucklisteTragfaehigkeit.Name = "GroupBox_DrucklisteTragfaehigkeit"
        Me.GroupBox_DrucklisteTragfaehigkeit.Size = New System.Drawing.Size(422, 249)
        Me.GroupBox_DrucklisteTragfaehigkeit.TabIndex = 2
        Me.GroupBox_DrucklisteTragfaehigkeit.TabStop = False
        Me.GroupBox_DrucklisteTragfaehigkeit.Text = "Druckliste für die Tragfähigkeitsergebnisse"
        '
        'Btn_RemovePrintElementsGZT
        '
        Me.Btn_RemovePrintElementsGZT.Location = New System.Drawing.Point(116, 212)
        Me.Btn_RemovePrintElementsGZT.Name = "Btn_RemovePrintElementsGZT"
        Me.Btn_RemovePrintElementsGZT.Size = New System.Drawing.Size(178, 27)
        Me.Btn_RemovePrintElementsGZT.TabIndex = 2
        Me.Btn_RemovePrintElementsGZT.Text = "Druckliste löschen!"
        Me.Btn_RemovePrintElementsGZT.UseVisualStyleBackColor = True
        '
        'ListViewPrintGZT
        '
        Me.ListViewPrintGZT.AutoArrange = False
        Me.ListViewPrintGZT.HideSelection = False
        Me.ListViewPrintGZT.Location = New System.Drawing.Point(6, 54)
        Me.ListViewPrintGZT.Name = "ListViewPrintGZT"
        Me.ListViewPrintGZT.Size = New System.Drawing.Size(410, 152)
        Me.ListViewPrintGZT.TabIndex = 1
        Me.ListViewPrintGZT.UseCompatibleStateImageBehavior = False
        Me.ListViewPrintGZT.View = System.Windows.Forms.View.List
        '
        'CheckBox_Druck_DrucklisteGZT
        '
        Me.CheckBox_Druck_DrucklisteGZT.AutoSize = True
        Me.CheckBox_Druck_DrucklisteGZT.Checked = True
        Me.CheckBox_Druck_DrucklisteGZT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Druck_DrucklisteGZT.Location = New System.Drawing.Point(16, 31)
        Me.CheckBox_Druck_DrucklisteGZT.Name = "CheckBox_Druck_DrucklisteGZT"
        Me.CheckBox_Druck_DrucklisteGZT.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox_Druck_DrucklisteGZT.TabIndex = 0
        Me.CheckBox_Druck_DrucklisteGZT.Text = "In den Ausdruck mit einbeziehen"
        Me.CheckBox_Druck_DrucklisteGZT.UseVisualStyleBackColor = True
        '
        'Btn_Ausdruck_Drucken
        '
        Me.Btn_Ausdruck_Drucken.Location = New System.Drawing.Point(14, 478)
        Me.Btn_Ausdruck_Drucken.Name = "Btn_Ausdruck_Drucken"
        Me.Btn_Ausdruck_Drucken.Size = New System.Drawing.Size(256, 32)
        Me.Btn_Ausdruck_Drucken.TabIndex = 1
        Me.Btn_Ausdruck_Drucken.Text = "Drucken"
        Me.Btn_Ausdruck_Drucken.UseVisualStyleBackColor = True
        '
        'GrpBox_Ausgabe_Seitenkopf
        '
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Tbx_Ausdruck_Position)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Tbx_Ausdruck_Projekt)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Lbl_Ausdruck_Position)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Lbl_Ausdruck_Projekt)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausdruck_SeitenkopfSpeichern)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausdruck_SeitenkopfLaden)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.RichTextBox_Seitenkopf)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausgabe_LogoLaden)
        Me.GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.PictureBox_Firmenlogo)
        Me.GrpBox_Ausgabe_Seitenkopf.Location = New System.Drawing.Point(8, 3)
        Me.GrpBox_Ausgabe_Seitenkopf.Name = "GrpBox_Ausgabe_Seitenkopf"
        Me.GrpBox_Ausgabe_Seitenkopf.Size = New System.Drawing.Size(868, 120)
        Me.GrpBox_Ausgabe_Seitenkopf.TabIndex = 0
        Me.GrpBox_Ausgabe_Seitenkopf.TabStop = False
        Me.GrpBox_Ausgabe_Seitenkopf.Text = "Seitenkopf"
        '
        'Tbx_Ausdruck_Position
        '
        Me.Tbx_Ausdruck_Position.Location = New System.Drawing.Point(708, 64)
        Me.Tbx_Ausdruck_Position.Name = "Tbx_Ausdruck_Position"
        Me.Tbx_Ausdruck_Position.Size = New System.Drawing.Size(136, 20)
        Me.Tbx_Ausdruck_Position.TabIndex = 8
        Me.Tbx_Ausdruck_Position.Text = "1"
        '
        'Tbx_Ausdruck_Projekt
        '
        Me.Tbx_Ausdruck_Projekt.Location = New System.Drawing.Point(708, 33)
        Me.Tbx_Ausdruck_Projekt.Name = "Tbx_Ausdruck_Projekt"
        Me.Tbx_Ausdruck_Projekt.Size = New System.Drawing.Size(136, 20)
        Me.Tbx_Ausdruck_Projekt.TabIndex = 7
        Me.Tbx_Ausdruck_Projekt.Text = "HBV"
        '
        'Lbl_Ausdruck_Position
        '
        Me.Lbl_Ausdruck_Position.AutoSize = True
        Me.Lbl_Ausdruck_Position.Location = New System.Drawing.Point(643, 67)
        Me.Lbl_Ausdruck_Position.Name = "Lbl_Ausdruck_Position"
        Me.Lbl_Ausdruck_Position.Size = New System.Drawing.Size(47, 13)
        Me.Lbl_Ausdruck_Position.TabIndex = 6
        Me.Lbl_Ausdruck_Position.Text = "Position:"
        '
        'Lbl_Ausdruck_Projekt
        '
        Me.Lbl_Ausdruck_Projekt.AutoSize = True
        Me.Lbl_Ausdruck_Projekt.Location = New System.Drawing.Point(643, 36)
        Me.Lbl_Ausdruck_Projekt.Name = "Lbl_Ausdruck_Projekt"
        Me.Lbl_Ausdruck_Projekt.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_Ausdruck_Projekt.TabIndex = 5
        Me.Lbl_Ausdruck_Projekt.Text = "Projekt:"
        '
        'Btn_Ausdruck_SeitenkopfSpeichern
        '
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Location = New System.Drawing.Point(512, 61)
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Name = "Btn_Ausdruck_SeitenkopfSpeichern"
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Size = New System.Drawing.Size(105, 25)
        Me.Btn_Ausdruck_SeitenkopfSpeichern.TabIndex = 4
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Text = "Speichern"
        Me.Btn_Ausdruck_SeitenkopfSpeichern.UseVisualStyleBackColor = True
        '
        'Btn_Ausdruck_SeitenkopfLaden
        '
        Me.Btn_Ausdruck_SeitenkopfLaden.Location = New System.Drawing.Point(512, 30)
        Me.Btn_Ausdruck_SeitenkopfLaden.Name = "Btn_Ausdruck_SeitenkopfLaden"
        Me.Btn_Ausdruck_SeitenkopfLaden.Size = New System.Drawing.Size(105, 25)
        Me.Btn_Ausdruck_SeitenkopfLaden.TabIndex = 3
        Me.Btn_Ausdruck_SeitenkopfLaden.Text = "Laden"
        Me.Btn_Ausdruck_SeitenkopfLaden.UseVisualStyleBackColor = True
        '
        'RichTextBox_Seitenkopf
        '
        Me.RichTextBox_Seitenkopf.Location = New System.Drawing.Point(291, 19)
        Me.RichTextBox_Seitenkopf.Name = "RichTextBox_Seitenkopf"
        Me.RichTextBox_Seitenkopf.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RichTextBox_Seitenkopf.Size = New System.Drawing.Size(215, 88)
        Me.RichTextBox_Seitenkopf.TabIndex = 2
        Me.RichTextBox_Seitenkopf.Text = "Beispielfirma AG" & Global.Microsoft.VisualBasic.ChrW(10) & "Musterstrasse 1" & Global.Microsoft.VisualBasic.ChrW(10) & "CH-0000 Musterort"
        '
        'Btn_Ausgabe_LogoLaden
        '
        Me.Btn_Ausgabe_LogoLaden.Location = New System.Drawing.Point(168, 19)
        Me.Btn_Ausgabe_LogoLaden.Name = "Btn_Ausgabe_LogoLaden"
        Me.Btn_Ausgabe_LogoLaden.Size = New System.Drawing.Size(105, 89)
        Me.Btn_Ausgabe_LogoLaden.TabIndex = 1
        Me.Btn_Ausgabe_LogoLaden.Text = "Laden"
        Me.Btn_Ausgabe_LogoLaden.UseVisualStyleBackColor = True
        '
        'PictureBox_Firmenlogo
        '
        Me.PictureBox_Firmenlogo.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_Firmenlogo.Name = "PictureBox_Firmenlogo"
        Me.PictureBox_Firmenlogo.Size = New System.Drawing.Size(150, 90)
        Me.PictureBox_Firmenlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Firmenlogo.TabIndex = 0
        Me.PictureBox_Firmenlogo.TabStop = False
        '
        'Lbl_System_Bemessungsnorm
        '
        Me.Lbl_System_Bemessungsnorm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Lbl_System_Bemessungsnorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_System_Bemessungsnorm.Location = New System.Drawing.Point(741, 0)
        Me.Lbl_System_Bemessungsnorm.Name = "Lbl_System_Bemessungsnorm"
        Me.Lbl_System_Bemessungsnorm.Size = New System.Drawing.Size(168, 24)
        Me.Lbl_System_Bemessungsnorm.TabIndex = 3
        Me.Lbl_System_Bemessungsnorm.Text = "Eurocode 5"
        Me.Lbl_System_Bemessungsnorm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Bemessungsnorm_Label
        '
        Me.Lbl_Bemessungsnorm_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Lbl_Bemessungsnorm_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Bemessungsnorm_Label.Location = New System.Drawing.Point(455, 0)
        Me.Lbl_Bemessungsnorm_Label.Name = "Lbl_Bemessungsnorm_Label"
        Me.Lbl_Bemessungsnorm_Label.Size = New System.Drawing.Size(288, 24)
        Me.Lbl_Bemessungsnorm_Label.TabIndex = 2
        Me.Lbl_Bemessungsnorm_Label.Text = "Bemessungsnorm:"
        Me.Lbl_Bemessungsnorm_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 207)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Ausnutzung Randspannung "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(829, 243)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 18)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "X"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(756, 243)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 18)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "IX"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(684, 243)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 18)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "VIII"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(615, 243)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 18)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "VII"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(548, 243)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 18)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "VI"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(479, 243)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 18)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(408, 243)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 18)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "IV"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(339, 243)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 18)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "III"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(271, 243)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(16, 18)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "II"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(206, 243)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(12, 18)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "I"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 270)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(122, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Bereich zur Optimierung:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(813, 268)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown1.TabIndex = 22
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(743, 268)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown2.TabIndex = 21
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown3.Location = New System.Drawing.Point(673, 268)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown3.TabIndex = 20
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown3.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown4.Location = New System.Drawing.Point(603, 268)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown4.TabIndex = 19
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown4.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown5.Location = New System.Drawing.Point(533, 268)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown5.TabIndex = 18
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown5.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown6.Location = New System.Drawing.Point(463, 268)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown6.TabIndex = 17
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown6.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown7.Location = New System.Drawing.Point(393, 268)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown7.TabIndex = 16
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown7.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown8.Location = New System.Drawing.Point(323, 268)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown8.TabIndex = 15
        Me.NumericUpDown8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown8.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown9.Location = New System.Drawing.Point(253, 268)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown9.TabIndex = 14
        Me.NumericUpDown9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown9.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown10.Location = New System.Drawing.Point(183, 268)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown10.TabIndex = 13
        Me.NumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown10.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"SOLLAVO-VB-48-7.5x100", "SOLLAVO-VB-48-7.5x110", "SOLLAVO-VB-48-7.5x165"})
        Me.ComboBox1.Location = New System.Drawing.Point(146, 7)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(273, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 18)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Verbindertyp:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 304)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(876, 197)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(868, 171)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Verbinderanordnung"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(862, 165)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(868, 171)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Schubdeckungslinie"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(183, 166)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 32)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Traeger berechnen!"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Bisque
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(357, 166)
        Me.Label33.MinimumSize = New System.Drawing.Size(155, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(155, 32)
        Me.Label33.TabIndex = 6
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(372, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 13)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "aktuelle Verbinderanzahl"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(9, 166)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 32)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "symmetrische Anordnung"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(287, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 113)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auflagerausbildung"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 88)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(184, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Auflager rechts über Betgonplatte"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Auflager links über Betonplatte"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Auflager rechts mit 90° Schraubung"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "Auflager links mit 90° Schraubung"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 113)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Verbinderanordnung in Querrichtung"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(9, 76)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(237, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "brandschutzoptimiert in Trägermitte anordnen"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(9, 53)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(199, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "in Querrichtung gleichmäßig verteilen"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(183, 20)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(81, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(134, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Anzahl der Verbinderreihen"
        '
        'ImageList_Smileys
        '
        Me.ImageList_Smileys.ImageStream = CType(resources.GetObject("ImageList_Smileys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Smileys.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Smileys.Images.SetKeyName(0, "Nachweis_ok.png")
        Me.ImageList_Smileys.Images.SetKeyName(1, "Nachweis_false.png")
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.Filter = "HBV Dateien (*.hbv)|*.hbv|Alle Dateien (*.*)|*.*"
        '
        'SaveFileDlg
        '
        Me.SaveFileDlg.Filter = "HBV Dateien (*.hbv)|*.hbv|Alle Dateien (*.*)|*.*"
        '
        'SaveFileDialog_dxf
        '
        Me.SaveFileDialog_dxf.Filter = "DXF  (*.dxf)|*.dxf|Alle Dateien (*.*)|*.*"
        Me.SaveFileDialog_dxf.Title = "Export to DXF"
        '
        'ImageList_Deckentypen
        '
        Me.ImageList_Deckentypen.ImageStream = CType(resources.GetObject("ImageList_Deckentypen.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Deckentypen.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Deckentypen.Images.SetKeyName(0, "001_OffeneHolzbalkendecke.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(1, "002_GeschlMitEinschub.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(2, "002_GeschlMitEinschub.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(3, "003_MassivHolzDecke.bmp")
        '
        'ImageList_Aufbau
        '
        Me.ImageList_Aufbau.ImageStream = CType(resources.GetObject("ImageList_Aufbau.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Aufbau.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Aufbau.Images.SetKeyName(0, "000_Raw.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(1, "001_50Est40Miwo.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(2, "003_25Gipsfa20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(3, "002_50Est20Eps.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(4, "003_25Gipsfa20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(5, "004_50Est30Miwo20Eps.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(6, "005_22HoWerkStoff20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(7, "006_40Trockenestr.bmp")
        '
        'Btn_update
        '
        Me.Btn_update.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_update.Location = New System.Drawing.Point(212, 1)
        Me.Btn_update.Name = "Btn_update"
        Me.Btn_update.Size = New System.Drawing.Size(176, 23)
        Me.Btn_update.TabIndex = 4
        Me.Btn_update.Text = "Update"
        Me.Btn_update.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(533, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(343, 217)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'EtaPanel2
        '
        Me.EtaPanel2.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel2.Caption = Nothing
        Me.EtaPanel2.Location = New System.Drawing.Point(12, 223)
        Me.EtaPanel2.Name = "EtaPanel2"
        Me.EtaPanel2.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel2.TabIndex = 34
        Me.EtaPanel2.Value = 0.0R
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.ClientSize = New System.Drawing.Size(934, 711)
        Me.Controls.Add(Me.Btn_update)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Lbl_System_Bemessungsnorm)
        Me.Controls.Add(Me.Lbl_Bemessungsnorm_Label)
        Me.Controls.Add(Me.MenuStrip_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HBV 6.1 - Berechnung von Holz-Beton-Verbundträgern"
        Me.MenuStrip_Main.ResumeLayout(False)
        Me.MenuStrip_Main.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage_System.ResumeLayout(False)
        Me.TabPage_System.PerformLayout()
        Me.Gbx_Durchbiegungsbeschraenkung.ResumeLayout(False)
        Me.Gbx_Durchbiegungsbeschraenkung.PerformLayout()
        Me.Gbx_Betonquerschnitt.ResumeLayout(False)
        Me.Gbx_Betonquerschnitt.PerformLayout()
        Me.Gbx_Holzquerschnitt.ResumeLayout(False)
        Me.Gbx_Holzquerschnitt.PerformLayout()
        CType(Me.PicBox_System_DippelbaumNummer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_System_Dippelbaum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbx_Innenauflager.ResumeLayout(False)
        Me.Gbx_Innenauflager.PerformLayout()
        Me.Gbx_Traegergeometrie.ResumeLayout(False)
        Me.Gbx_Traegergeometrie.PerformLayout()
        CType(Me.PicBox_SystemQuerschnitt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_System, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Belastung.ResumeLayout(False)
        Me.TabPage_Belastung.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridView_Belastung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_Belastung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Biegezug.ResumeLayout(False)
        Me.TabPage_Biegezug.PerformLayout()
        Me.GrpBox_Bewehrung_Biegezugbereich.ResumeLayout(False)
        Me.GrpBox_Bewehrung_Biegezugbereich.PerformLayout()
        Me.GroupBox_Stuetzbewehrung.ResumeLayout(False)
        Me.GroupBox_Stuetzbewehrung.PerformLayout()
        CType(Me.DGV_BrandschutzStb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_LegendeStb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Verbinderanordnung.ResumeLayout(False)
        Me.TabPage_Verbinderanordnung.PerformLayout()
        CType(Me.NumUp10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUp01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbx_Verbinder_Auflager.ResumeLayout(False)
        Me.Gbx_Verbinder_Auflager.PerformLayout()
        Me.Gbx_Verbinderandordung_Querrichtung.ResumeLayout(False)
        Me.Gbx_Verbinderandordung_Querrichtung.PerformLayout()
        CType(Me.Verbinderanordnung_PicBox_Iteration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_Schubdeckung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_Verbinderanordnung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DXF.ResumeLayout(False)
        CType(Me.PictureBox_Verbinder_Queschnitt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Brandschutz.ResumeLayout(False)
        Me.TabPage_Brandschutz.PerformLayout()
        Me.GroupBox_BS_Kennwerte.ResumeLayout(False)
        Me.GroupBox_BS_Kennwerte.PerformLayout()
        CType(Me.PictureBox_BS_Schubdeckung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_BS_ideellerRestquerschnitt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Tragfaehigkeit.ResumeLayout(False)
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.ResumeLayout(False)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.PerformLayout()
        Me.GroupBox_Tragfaehigkeit_Auslastung.ResumeLayout(False)
        Me.GroupBox_Tragfaehigkeit_Auslastung.PerformLayout()
        CType(Me.TrackBar_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Gebrauchstauglichkeit.ResumeLayout(False)
        Me.GroupBoxSchwingungsnachweis.ResumeLayout(False)
        Me.GroupBoxSchwingungsnachweis.PerformLayout()
        CType(Me.PictureBox_SmileySchwingungImpuls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SmileySchwingungEinzelkraft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SmileySchwingungEigenfrequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SmileySchwingungDurchbiegung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.ResumeLayout(False)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Stahlbeton.ResumeLayout(False)
        Me.TabPage_Stahlbeton.PerformLayout()
        Me.GrpBox_Bewehrungswahl.ResumeLayout(False)
        Me.GrpBox_Bewehrungswahl.PerformLayout()
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.ResumeLayout(False)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.PerformLayout()
        CType(Me.PictureBox_SkizzeStb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_LegendeStahlbeton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Schallschutz.ResumeLayout(False)
        Me.TabPage_Schallschutz.PerformLayout()
        Me.GroupBox_SS_Eingabe.ResumeLayout(False)
        Me.GroupBox_SS_Eingabe.PerformLayout()
        CType(Me.PicBox_SS_Aufbau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox_SS_Typ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Ausgabe.ResumeLayout(False)
        Me.GroupBox_ZuDruckendeElemente.ResumeLayout(False)
        Me.GroupBox_ZuDruckendeElemente.PerformLayout()
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.ResumeLayout(False)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.PerformLayout()
        Me.GroupBox_DrucklisteTragfaehigkeit.ResumeLayout(False)
        Me.GroupBox_DrucklisteTragfaehigkeit.PerformLayout()
        Me.GrpBox_Ausgabe_Seitenkopf.ResumeLayout(False)
        Me.GrpBox_Ausgabe_Seitenkopf.PerformLayout()
        CType(Me.PictureBox_Firmenlogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
