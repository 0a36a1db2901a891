Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.TabPage_Brandschutz.Controls.Add(Me.EtaPanel_BS_Randspannung)
        Me.TabPage_Brandschutz.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Brandschutz.Name = "TabPage_Brandschutz"
        Me.TabPage_Brandschutz.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Brandschutz.TabIndex = 7
        Me.TabPage_Brandschutz.Text = "Brandschutz"
        Me.TabPage_Brandschutz.UseVisualStyleBackColor = True
        '
        'EtaPanel_BS_Schubspannung
        '
        Me.EtaPanel_BS_Schubspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_BS_Schubspannung.Caption = Nothing
        Me.EtaPanel_BS_Schubspannung.Location = New System.Drawing.Point(15, 461)
        Me.EtaPanel_BS_Schubspannung.Name = "EtaPanel_BS_Schubspannung"
        Me.EtaPanel_BS_Schubspannung.Size = New System.Drawing.Size(199, 24)
        Me.EtaPanel_BS_Schubspannung.TabIndex = 14
        Me.EtaPanel_BS_Schubspannung.Value = 0.0R
        '
        'Lbl_BS_AusnutzungSchub
        '
        Me.Lbl_BS_AusnutzungSchub.AutoSize = True
        Me.Lbl_BS_AusnutzungSchub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_AusnutzungSchub.Location = New System.Drawing.Point(13, 445)
        Me.Lbl_BS_AusnutzungSchub.Name = "Lbl_BS_AusnutzungSchub"
        Me.Lbl_BS_AusnutzungSchub.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_BS_AusnutzungSchub.TabIndex = 13
        Me.Lbl_BS_AusnutzungSchub.Text = "Ausnutzung Schubspannung"
        '
        'Lbl_BS_AusnutzungRandspannung
        '
        Me.Lbl_BS_AusnutzungRandspannung.AutoSize = True
        Me.Lbl_BS_AusnutzungRandspannung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_AusnutzungRandspannung.Location = New System.Drawing.Point(13, 383)
        Me.Lbl_BS_AusnutzungRandspannung.Name = "Lbl_BS_AusnutzungRandspannung"
        Me.Lbl_BS_AusnutzungRandspannung.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_BS_AusnutzungRandspannung.TabIndex = 11
        Me.Lbl_BS_AusnutzungRandspannung.Text = "Ausnutzung Randspannung"
        '
        'GroupBox_BS_Kennwerte
        '
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_Verschiebungmodul)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_Verbindertrag)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_kmod_fi_verschieb)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label54)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_kmod_fi_trag)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label56)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label62)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label63)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label64)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label65)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label66)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label67)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label68)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label69)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_E_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fv_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_ft_90_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_ft_0_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fc_90_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fc_0_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fm_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_Abbrandrate)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label53)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label52)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label51)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label50)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label49)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label48)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label47)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS__String_Abbrandtrate)
        Me.GroupBox_BS_Kennwerte.Location = New System.Drawing.Point(8, 62)
        Me.GroupBox_BS_Kennwerte.Name = "GroupBox_BS_Kennwerte"
        Me.GroupBox_BS_Kennwerte.Size = New System.Drawing.Size(278, 307)
        Me.GroupBox_BS_Kennwerte.TabIndex = 10
        Me.GroupBox_BS_Kennwerte.TabStop = False
        Me.GroupBox_BS_Kennwerte.Text = "Baustoffkennwerte unter Brandeinwirkung"
        '
        'Lbl_BS_Verschiebungmodul
        '
        Me.Lbl_BS_Verschiebungmodul.AutoSize = True
        Me.Lbl_BS_Verschiebungmodul.Location = New System.Drawing.Point(134, 268)
        Me.Lbl_BS_Verschiebungmodul.Name = "Lbl_BS_Verschiebungmodul"
        Me.Lbl_BS_Verschiebungmodul.Size = New System.Drawing.Size(105, 13)
        Me.Lbl_BS_Verschiebungmodul.TabIndex = 29
        Me.Lbl_BS_Verschiebungmodul.Text = "Verschiebungsmodul"
        '
        'Lbl_BS_Verbindertrag
        '
        Me.Lbl_BS_Verbindertrag.AutoSize = True
        Me.Lbl_BS_Verbindertrag.Location = New System.Drawing.Point(133, 245)
        Me.Lbl_BS_Verbindertrag.Name = "Lbl_BS_Verbindertrag"
        Me.Lbl_BS_Verbindertrag.Size = New System.Drawing.Size(110, 13)
        Me.Lbl_BS_Verbindertrag.TabIndex = 28
        Me.Lbl_BS_Verbindertrag.Text = "Verbindertragfähigkeit"
        '
        'Lbl_BS_kmod_fi_verschieb
        '
        Me.Lbl_BS_kmod_fi_verschieb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_kmod_fi_verschieb.Location = New System.Drawing.Point(72, 268)
        Me.Lbl_BS_kmod_fi_verschieb.Name = "Lbl_BS_kmod_fi_verschieb"
        Me.Lbl_BS_kmod_fi_verschieb.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_kmod_fi_verschieb.TabIndex = 27
        Me.Lbl_BS_kmod_fi_verschieb.Text = "0.00"
        Me.Lbl_BS_kmod_fi_verschieb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(9, 268)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(65, 13)
        Me.Label54.TabIndex = 26
        Me.Label54.Text = "kmod,fi,ku = "
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BS_kmod_fi_trag
        '
        Me.Lbl_BS_kmod_fi_trag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_kmod_fi_trag.Location = New System.Drawing.Point(72, 245)
        Me.Lbl_BS_kmod_fi_trag.Name = "Lbl_BS_kmod_fi_trag"
        Me.Lbl_BS_kmod_fi_trag.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_kmod_fi_trag.TabIndex = 25
        Me.Lbl_BS_kmod_fi_trag.Text = "0.00"
        Me.Lbl_BS_kmod_fi_trag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(9, 245)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(65, 13)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "kmod,fi,R = "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(177, 220)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(39, 13)
        Me.Label62.TabIndex = 23
        Me.Label62.Text = "N/mm²"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(177, 192)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(39, 13)
        Me.Label63.TabIndex = 22
        Me.Label63.Text = "N/mm²"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(177, 164)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 13)
        Me.Label64.TabIndex = 21
        Me.Label64.Text = "N/mm²"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(177, 135)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 13)
        Me.Label65.TabIndex = 20
        Me.Label65.Text = "N/mm²"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(177, 109)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(39, 13)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "N/mm²"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(177, 83)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 13)
        Me.Label67.TabIndex = 18
        Me.Label67.Text = "N/mm²"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(177, 58)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(39, 13)
        Me.Label68.TabIndex = 17
        Me.Label68.Text = "N/mm²"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(177, 33)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(44, 13)
        Me.Label69.TabIndex = 16
        Me.Label69.Text = "mm/min"
        '
        'Lbl_BS_E_d_fi
        '
        Me.Lbl_BS_E_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_E_d_fi.Location = New System.Drawing.Point(72, 220)
        Me.Lbl_BS_E_d_fi.Name = "Lbl_BS_E_d_fi"
        Me.Lbl_BS_E_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_E_d_fi.TabIndex = 15
        Me.Lbl_BS_E_d_fi.Text = "0.00"
        Me.Lbl_BS_E_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fv_d_fi
        '
        Me.Lbl_BS_fv_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fv_d_fi.Location = New System.Drawing.Point(72, 192)
        Me.Lbl_BS_fv_d_fi.Name = "Lbl_BS_fv_d_fi"
        Me.Lbl_BS_fv_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fv_d_fi.TabIndex = 14
        Me.Lbl_BS_fv_d_fi.Text = "0.00"
        Me.Lbl_BS_fv_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_ft_90_d_fi
        '
        Me.Lbl_BS_ft_90_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_ft_90_d_fi.Location = New System.Drawing.Point(72, 164)
        Me.Lbl_BS_ft_90_d_fi.Name = "Lbl_BS_ft_90_d_fi"
        Me.Lbl_BS_ft_90_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_ft_90_d_fi.TabIndex = 13
        Me.Lbl_BS_ft_90_d_fi.Text = "0.00"
        Me.Lbl_BS_ft_90_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_ft_0_d_fi
        '
        Me.Lbl_BS_ft_0_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_ft_0_d_fi.Location = New System.Drawing.Point(72, 135)
        Me.Lbl_BS_ft_0_d_fi.Name = "Lbl_BS_ft_0_d_fi"
        Me.Lbl_BS_ft_0_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_ft_0_d_fi.TabIndex = 12
        Me.Lbl_BS_ft_0_d_fi.Text = "0.00"
        Me.Lbl_BS_ft_0_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fc_90_d_fi
        '
        Me.Lbl_BS_fc_90_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fc_90_d_fi.Location = New System.Drawing.Point(72, 109)
        Me.Lbl_BS_fc_90_d_fi.Name = "Lbl_BS_fc_90_d_fi"
        Me.Lbl_BS_fc_90_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fc_90_d_fi.TabIndex = 11
        Me.Lbl_BS_fc_90_d_fi.Text = "0.00"
        Me.Lbl_BS_fc_90_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fc_0_d_fi
        '
        Me.Lbl_BS_fc_0_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fc_0_d_fi.Location = New System.Drawing.Point(72, 83)
        Me.Lbl_BS_fc_0_d_fi.Name = "Lbl_BS_fc_0_d_fi"
        Me.Lbl_BS_fc_0_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fc_0_d_fi.TabIndex = 10
        Me.Lbl_BS_fc_0_d_fi.Text = "0.00"
        Me.Lbl_BS_fc_0_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fm_d_fi
        '
        Me.Lbl_BS_fm_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fm_d_fi.Location = New System.Drawing.Point(72, 58)
        Me.Lbl_BS_fm_d_fi.Name = "Lbl_BS_fm_d_fi"
        Me.Lbl_BS_fm_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fm_d_fi.TabIndex = 9
        Me.Lbl_BS_fm_d_fi.Text = "0.00"
        Me.Lbl_BS_fm_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_Abbrandrate
        '
        Me.Lbl_BS_Abbrandrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Abbrandrate.Location = New System.Drawing.Point(72, 33)
        Me.Lbl_BS_Abbrandrate.Name = "Lbl_BS_Abbrandrate"
        Me.Lbl_BS_Abbrandrate.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_Abbrandrate.TabIndex = 8
        Me.Lbl_BS_Abbrandrate.Text = "0.00"
        Me.Lbl_BS_Abbrandrate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(9, 220)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(65, 13)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Ed,fi = "
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(9, 192)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 13)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "fv,d,fi = "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(9, 164)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(65, 13)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "ft,90,d,fi = "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(9, 135)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(65, 13)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "ft,0,d,fi = "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(9, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(65, 13)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "fc,90,d,fi = "
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(9, 83)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "fc,0,d,fi = "
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(9, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(65, 13)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "fm,d,fi = "
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BS__String_Abbrandtrate
        '
        Me.Lbl_BS__String_Abbrandtrate.Location = New System.Drawing.Point(5, 27)
        Me.Lbl_BS__String_Abbrandtrate.Name = "Lbl_BS__String_Abbrandtrate"
        Me.Lbl_BS__String_Abbrandtrate.Size = New System.Drawing.Size(67, 25)
        Me.Lbl_BS__String_Abbrandtrate.TabIndex = 0
        Me.Lbl_BS__String_Abbrandtrate.Text = "Abbrandrate"
        Me.Lbl_BS__String_Abbrandtrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BS_Pic_Restquerschnitt
        '
        Me.Lbl_BS_Pic_Restquerschnitt.AutoSize = True
        Me.Lbl_BS_Pic_Restquerschnitt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Pic_Restquerschnitt.Location = New System.Drawing.Point(289, 62)
        Me.Lbl_BS_Pic_Restquerschnitt.Name = "Lbl_BS_Pic_Restquerschnitt"
        Me.Lbl_BS_Pic_Restquerschnitt.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_BS_Pic_Restquerschnitt.TabIndex = 9
        Me.Lbl_BS_Pic_Restquerschnitt.Text = "Ideeller Restquerschnitt"
        '
        'Lbl_BS_Pic_Schubdeckung
        '
        Me.Lbl_BS_Pic_Schubdeckung.AutoSize = True
        Me.Lbl_BS_Pic_Schubdeckung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Pic_Schubdeckung.Location = New System.Drawing.Point(281, 397)
        Me.Lbl_BS_Pic_Schubdeckung.Name = "Lbl_BS_Pic_Schubdeckung"
        Me.Lbl_BS_Pic_Schubdeckung.Size = New System.Drawing.Size(114, 13)
        Me.Lbl_BS_Pic_Schubdeckung.TabIndex = 8
        Me.Lbl_BS_Pic_Schubdeckung.Text = "Verbindernachweis"
        '
        'Lbl_BS_geforderte_BS_Dauer
        '
        Me.Lbl_BS_geforderte_BS_Dauer.AutoSize = True
        Me.Lbl_BS_geforderte_BS_Dauer.Location = New System.Drawing.Point(619, 38)
        Me.Lbl_BS_geforderte_BS_Dauer.Name = "Lbl_BS_geforderte_BS_Dauer"
        Me.Lbl_BS_geforderte_BS_Dauer.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_BS_geforderte_BS_Dauer.TabIndex = 5
        Me.Lbl_BS_geforderte_BS_Dauer.Text = "geforderte Brandschutzdauer"
        Me.Lbl_BS_geforderte_BS_Dauer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(866, 38)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 13)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "min"
        '
        'Cbx_BS_Dauer
        '
        Me.Cbx_BS_Dauer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cbx_BS_Dauer.AutoCompleteCustomSource.AddRange(New String() {"30", "60"})
        Me.Cbx_BS_Dauer.FormattingEnabled = True
        Me.Cbx_BS_Dauer.Items.AddRange(New Object() {"30", "60", "90"})
        Me.Cbx_BS_Dauer.Location = New System.Drawing.Point(809, 35)
        Me.Cbx_BS_Dauer.Name = "Cbx_BS_Dauer"
        Me.Cbx_BS_Dauer.Size = New System.Drawing.Size(51, 21)
        Me.Cbx_BS_Dauer.TabIndex = 2
        Me.Cbx_BS_Dauer.Text = "30"
        '
        'Lbl_BS_Brandschutznorm
        '
        Me.Lbl_BS_Brandschutznorm.AutoSize = True
        Me.Lbl_BS_Brandschutznorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Brandschutznorm.Location = New System.Drawing.Point(12, 38)
        Me.Lbl_BS_Brandschutznorm.Name = "Lbl_BS_Brandschutznorm"
        Me.Lbl_BS_Brandschutznorm.Size = New System.Drawing.Size(104, 13)
        Me.Lbl_BS_Brandschutznorm.TabIndex = 1
        Me.Lbl_BS_Brandschutznorm.Text = "DIN EN 1995-1-2"
        '
        'Lbl_BS_Nachweis_des_Brandschutzes
        '
        Me.Lbl_BS_Nachweis_des_Brandschutzes.AutoSize = True
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Location = New System.Drawing.Point(12, 16)
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Name = "Lbl_BS_Nachweis_des_Brandschutzes"
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Size = New System.Drawing.Size(205, 13)
        Me.Lbl_BS_Nachweis_des_Brandschutzes.TabIndex = 0
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Text = "Nachweis des Brandschutzes nach"
        '
        'PictureBox_BS_Schubdeckung
        '
        Me.PictureBox_BS_Schubdeckung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_BS_Schubdeckung.Location = New System.Drawing.Point(284, 416)
        Me.PictureBox_BS_Schubdeckung.Name = "PictureBox_BS_Schubdeckung"
        Me.PictureBox_BS_Schubdeckung.Size = New System.Drawing.Size(613, 199)
        Me.PictureBox_BS_Schubdeckung.TabIndex = 7
        Me.PictureBox_BS_Schubdeckung.TabStop = False
        '
        'PictureBox_BS_ideellerRestquerschnitt
        '
        Me.PictureBox_BS_ideellerRestquerschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_BS_ideellerRestquerschnitt.Location = New System.Drawing.Point(292, 78)
        Me.PictureBox_BS_ideellerRestquerschnitt.Name = "PictureBox_BS_ideellerRestquerschnitt"
        Me.PictureBox_BS_ideellerRestquerschnitt.Size = New System.Drawing.Size(605, 291)
        Me.PictureBox_BS_ideellerRestquerschnitt.TabIndex = 6
        Me.PictureBox_BS_ideellerRestquerschnitt.TabStop = False
        '
        'EtaPanel_BS_Randspannung
        '
        Me.EtaPanel_BS_Randspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_BS_Randspannung.Caption = Nothing
        Me.EtaPanel_BS_Randspannung.Location = New System.Drawing.Point(15, 399)
        Me.EtaPanel_BS_Randspannung.Name = "EtaPanel_BS_Randspannung"
        Me.EtaPanel_BS_Randspannung.Size = New System.Drawing.Size(199, 24)
        Me.EtaPanel_BS_Randspannung.TabIndex = 12
        Me.EtaPanel_BS_Randspannung.Value = 0.0R
        '
        'TabPage_Tragfaehigkeit
        '
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.TableLayoutPanel)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.Btn_Tragfaehigkeit_InDruckliste)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.GroupBox_Tragfaehigkeit_Auswahl_zeit)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.GroupBox_Tragfaehigkeit_Auslastung)
        Me.TabPage_Tragfaehigkeit.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Tragfaehigkeit.Name = "TabPage_Tragfaehigkeit"
        Me.TabPage_Tragfaehigkeit.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Tragfaehigkeit.TabIndex = 3
        Me.TabPage_Tragfaehigkeit.Text = "Tragfähigkeit"
        Me.TabPage_Tragfaehigkeit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.Controls.Add(Me.CurveNormBet, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.CurveNormHolz, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.CurveMomentBet, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.CurveMomentHolz, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.CurveBiegesteifigkeitBeton, 0, 2)
        Me.TableLayoutPanel.Controls.Add(Me.CurveQuerkraftHolz, 1, 2)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 3
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(926, 436)
        Me.TableLayoutPanel.TabIndex = 6
        '
        'CurveNormBet
        '
        Me.CurveNormBet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveNormBet.Caption = "Normalkraft Beton"
        Me.CurveNormBet.Curve = New Double(0) {}
        Me.CurveNormBet.CurveRange = 4000.0R
        Me.CurveNormBet.Deckungslinie = New Single(0) {}
        Me.CurveNormBet.DeckungslinieEnable = False
        Me.CurveNormBet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveNormBet.ExtrempunkteEnabe = True
        Me.CurveNormBet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveNormBet.Location = New System.Drawing.Point(3, 3)
        Me.CurveNormBet.Name = "CurveNormBet"
        Me.CurveNormBet.PolygonColor = System.Drawing.Color.Blue
        Me.CurveNormBet.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveNormBet.Size = New System.Drawing.Size(457, 139)
        Me.CurveNormBet.StartYFaktor = 0.5!
        Me.CurveNormBet.TabIndex = 4
        Me.CurveNormBet.TrackIndex = 0
        Me.CurveNormBet.Unit = " kN"
        Me.CurveNormBet.UnitFactor = 1000
        '
        'CurveNormHolz
        '
        Me.CurveNormHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveNormHolz.Caption = "Normalkraft Holz"
        Me.CurveNormHolz.Curve = New Double(0) {}
        Me.CurveNormHolz.CurveRange = 4000.0R
        Me.CurveNormHolz.Deckungslinie = New Single(0) {}
        Me.CurveNormHolz.DeckungslinieEnable = False
        Me.CurveNormHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveNormHolz.ExtrempunkteEnabe = True
        Me.CurveNormHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveNormHolz.Location = New System.Drawing.Point(466, 3)
        Me.CurveNormHolz.Name = "CurveNormHolz"
        Me.CurveNormHolz.PolygonColor = System.Drawing.Color.OrangeRed
        Me.CurveNormHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveNormHolz.Size = New System.Drawing.Size(457, 139)
        Me.CurveNormHolz.StartYFaktor = 0.5!
        Me.CurveNormHolz.TabIndex = 5
        Me.CurveNormHolz.TrackIndex = 0
        Me.CurveNormHolz.Unit = " kN"
        Me.CurveNormHolz.UnitFactor = 1000
        '
        'CurveMomentBet
        '
        Me.CurveMomentBet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveMomentBet.Caption = "Momente Beton"
        Me.CurveMomentBet.Curve = New Double(0) {}
        Me.CurveMomentBet.CurveRange = 4000.0R
        Me.CurveMomentBet.Deckungslinie = New Single(0) {}
        Me.CurveMomentBet.DeckungslinieEnable = False
        Me.CurveMomentBet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveMomentBet.ExtrempunkteEnabe = True
        Me.CurveMomentBet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveMomentBet.Location = New System.Drawing.Point(3, 148)
        Me.CurveMomentBet.Name = "CurveMomentBet"
        Me.CurveMomentBet.PolygonColor = System.Drawing.Color.Blue
        Me.CurveMomentBet.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveMomentBet.Size = New System.Drawing.Size(457, 139)
        Me.CurveMomentBet.StartYFaktor = 0.5!
        Me.CurveMomentBet.TabIndex = 6
        Me.CurveMomentBet.TrackIndex = 0
        Me.CurveMomentBet.Unit = " kNm"
        Me.CurveMomentBet.UnitFactor = 1000000
        '
        'CurveMomentHolz
        '
        Me.CurveMomentHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveMomentHolz.Caption = "Momente Holz"
        Me.CurveMomentHolz.Curve = New Double(0) {}
        Me.CurveMomentHolz.CurveRange = 4000.0R
        Me.CurveMomentHolz.Deckungslinie = New Single(0) {}
        Me.CurveMomentHolz.DeckungslinieEnable = False
        Me.CurveMomentHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveMomentHolz.ExtrempunkteEnabe = True
        Me.CurveMomentHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveMomentHolz.Location = New System.Drawing.Point(466, 148)
        Me.CurveMomentHolz.Name = "CurveMomentHolz"
        Me.CurveMomentHolz.PolygonColor = System.Drawing.Color.OrangeRed
        Me.CurveMomentHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveMomentHolz.Size = New System.Drawing.Size(457, 139)
        Me.CurveMomentHolz.StartYFaktor = 0.5!
        Me.CurveMomentHolz.TabIndex = 7
        Me.CurveMomentHolz.TrackIndex = 0
        Me.CurveMomentHolz.Unit = " kNm"
        Me.CurveMomentHolz.UnitFactor = 1000000
        '
        'CurveBiegesteifigkeitBeton
        '
        Me.CurveBiegesteifigkeitBeton.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveBiegesteifigkeitBeton.Caption = "eff B Beton"
        Me.CurveBiegesteifigkeitBeton.Curve = New Double(0) {}
        Me.CurveBiegesteifigkeitBeton.CurveRange = 4000.0R
        Me.CurveBiegesteifigkeitBeton.Deckungslinie = New Single(0) {}
        Me.CurveBiegesteifigkeitBeton.DeckungslinieEnable = False
        Me.CurveBiegesteifigkeitBeton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveBiegesteifigkeitBeton.ExtrempunkteEnabe = True
        Me.CurveBiegesteifigkeitBeton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveBiegesteifigkeitBeton.Location = New System.Drawing.Point(3, 293)
        Me.CurveBiegesteifigkeitBeton.Name = "CurveBiegesteifigkeitBeton"
        Me.CurveBiegesteifigkeitBeton.PolygonColor = System.Drawing.Color.Red
        Me.CurveBiegesteifigkeitBeton.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveBiegesteifigkeitBeton.Size = New System.Drawing.Size(457, 140)
        Me.CurveBiegesteifigkeitBeton.StartYFaktor = 0.15!
        Me.CurveBiegesteifigkeitBeton.TabIndex = 8
        Me.CurveBiegesteifigkeitBeton.TrackIndex = 0
        Me.CurveBiegesteifigkeitBeton.Unit = " kNm²"
        Me.CurveBiegesteifigkeitBeton.UnitFactor = 1000000000
        '
        'CurveQuerkraftHolz
        '
        Me.CurveQuerkraftHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveQuerkraftHolz.Caption = "Querkraft Holz"
        Me.CurveQuerkraftHolz.Curve = New Double(0) {}
        Me.CurveQuerkraftHolz.CurveRange = 4000.0R
        Me.CurveQuerkraftHolz.Deckungslinie = New Single(0) {}
        Me.CurveQuerkraftHolz.DeckungslinieEnable = False
        Me.CurveQuerkraftHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveQuerkraftHolz.ExtrempunkteEnabe = True
        Me.CurveQuerkraftHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveQuerkraftHolz.Location = New System.Drawing.Point(466, 293)
        Me.CurveQuerkraftHolz.Name = "CurveQuerkraftHolz"
        Me.CurveQuerkraftHolz.PolygonColor = System.Drawing.Color.Maroon
        Me.CurveQuerkraftHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveQuerkraftHolz.Size = New System.Drawing.Size(457, 140)
        Me.CurveQuerkraftHolz.StartYFaktor = 0.5!
        Me.CurveQuerkraftHolz.TabIndex = 9
        Me.CurveQuerkraftHolz.TrackIndex = 0
        Me.CurveQuerkraftHolz.Unit = " kN"
        Me.CurveQuerkraftHolz.UnitFactor = 1000
        '
        'Btn_Tragfaehigkeit_InDruckliste
        '
        Me.Btn_Tragfaehigkeit_InDruckliste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_Tragfaehigkeit_InDruckliste.Location = New System.Drawing.Point(289, 579)
        Me.Btn_Tragfaehigkeit_InDruckliste.Name = "Btn_Tragfaehigkeit_InDruckliste"
        Me.Btn_Tragfaehigkeit_InDruckliste.Size = New System.Drawing.Size(329, 32)
        Me.Btn_Tragfaehigkeit_InDruckliste.TabIndex = 4
        Me.Btn_Tragfaehigkeit_InDruckliste.Text = "aktuellen Zustand in Druckliste"
        Me.Btn_Tragfaehigkeit_InDruckliste.UseVisualStyleBackColor = True
        '
        'GroupBox_Tragfaehigkeit_Auswahl_zeit
        '
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_MaxLfk_Querkraft)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_MaxLfk_Biegemoment)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_maxLFK_Moment)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.RadioButton_Tragfaehigkeit_too)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.RadioButton_Tragfaehigkeit_t0)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_AuswahlLFK)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Location = New System.Drawing.Point(8, 442)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Name = "GroupBox_Tragfaehigkeit_Auswahl_zeit"
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Size = New System.Drawing.Size(559, 131)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.TabIndex = 1
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.TabStop = False
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Text = "Lastfall"
        '
        'Lbl_MaxLfk_Querkraft
        '
        Me.Lbl_MaxLfk_Querkraft.AutoSize = True
        Me.Lbl_MaxLfk_Querkraft.Location = New System.Drawing.Point(307, 42)
        Me.Lbl_MaxLfk_Querkraft.Name = "Lbl_MaxLfk_Querkraft"
        Me.Lbl_MaxLfk_Querkraft.Size = New System.Drawing.Size(159, 13)
        Me.Lbl_MaxLfk_Querkraft.TabIndex = 7
        Me.Lbl_MaxLfk_Querkraft.Text = "Nachweis Nachweis Schubfluss"
        '
        'Lbl_Tragfaehigkeit_maxLFK_Querkraft
        '
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.AutoSize = False
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Location = New System.Drawing.Point(311, 66)
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Name = "Lbl_Tragfaehigkeit_maxLFK_Querkraft"
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Size = New System.Drawing.Size(240, 22)
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.TabIndex = 6
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text = "      "
        '
        'Lbl_MaxLfk_Biegemoment
        '
        Me.Lbl_MaxLfk_Biegemoment.AutoSize = True
        Me.Lbl_MaxLfk_Biegemoment.Location = New System.Drawing.Point(6, 42)
        Me.Lbl_MaxLfk_Biegemoment.Name = "Lbl_MaxLfk_Biegemoment"
        Me.Lbl_MaxLfk_Biegemoment.Size = New System.Drawing.Size(134, 13)
        Me.Lbl_MaxLfk_Biegemoment.TabIndex = 5
        Me.Lbl_MaxLfk_Biegemoment.Text = "Nachweis Biegespannung:"
        '
        'Lbl_Tragfaehigkeit_maxLFK_Moment
        '
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.AutoSize = False
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Location = New System.Drawing.Point(10, 66)
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Name = "Lbl_Tragfaehigkeit_maxLFK_Moment"
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Size = New System.Drawing.Size(240, 22)
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.TabIndex = 4
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Text = "      "
        '
        'RadioButton_Tragfaehigkeit_too
        '
        Me.RadioButton_Tragfaehigkeit_too.AutoSize = True
        Me.RadioButton_Tragfaehigkeit_too.Location = New System.Drawing.Point(310, 99)
        Me.RadioButton_Tragfaehigkeit_too.Name = "RadioButton_Tragfaehigkeit_too"
        Me.RadioButton_Tragfaehigkeit_too.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton_Tragfaehigkeit_too.TabIndex = 3
        Me.RadioButton_Tragfaehigkeit_too.Text = "Zeitpunkt t = oo"
        Me.RadioButton_Tragfaehigkeit_too.UseVisualStyleBackColor = True
        '
        'RadioButton_Tragfaehigkeit_t0
        '
        Me.RadioButton_Tragfaehigkeit_t0.AutoSize = True
        Me.RadioButton_Tragfaehigkeit_t0.Checked = True
        Me.RadioButton_Tragfaehigkeit_t0.Location = New System.Drawing.Point(12, 101)
        Me.RadioButton_Tragfaehigkeit_t0.Name = "RadioButton_Tragfaehigkeit_t0"
        Me.RadioButton_Tragfaehigkeit_t0.Size = New System.Drawing.Size(94, 17)
        Me.RadioButton_Tragfaehigkeit_t0.TabIndex = 2
        Me.RadioButton_Tragfaehigkeit_t0.TabStop = True
        Me.RadioButton_Tragfaehigkeit_t0.Text = "Zeitpunkt t = 0"
        Me.RadioButton_Tragfaehigkeit_t0.UseVisualStyleBackColor = True
        '
        'Lbl_Tragfaehigkeit_AuswahlLFK
        '
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.AutoSize = True
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Location = New System.Drawing.Point(6, 17)
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Name = "Lbl_Tragfaehigkeit_AuswahlLFK"
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.TabIndex = 1
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Text = "maßgebende Lastfallkombination"
        '
        'GroupBox_Tragfaehigkeit_Auslastung
        '
        Me.GroupBox_Tragfaehigkeit_Auslastung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Tbx_Tragfaehigkeit_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Schubspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.EtaPanel_Tragfaehigkeit_Schubspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Randpsannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.EtaPanel_Tragfaehigkeit_Randspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.TrackBar_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Location = New System.Drawing.Point(573, 442)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Name = "GroupBox_Tragfaehigkeit_Auslastung"
        Me.GroupBox_Tragfaehigkeit_Auslastung.Size = New System.Drawing.Size(324, 131)
        Me.GroupBox_Tragfaehigkeit_Auslastung.TabIndex = 3
        Me.GroupBox_Tragfaehigkeit_Auslastung.TabStop = False
        Me.GroupBox_Tragfaehigkeit_Auslastung.Text = "Auslastung an Position"
        '
        'Tbx_Tragfaehigkeit_Position
        '
        Me.Tbx_Tragfaehigkeit_Position.Location = New System.Drawing.Point(203, 93)
        Me.Tbx_Tragfaehigkeit_Position.Name = "Tbx_Tragfaehigkeit_Position"
        Me.Tbx_Tragfaehigkeit_Position.Size = New System.Drawing.Size(101, 20)
        Me.Tbx_Tragfaehigkeit_Position.TabIndex = 43
        Me.Tbx_Tragfaehigkeit_Position.Text = "0"
        Me.Tbx_Tragfaehigkeit_Position.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Tragfaehigkeit_Position
        '
        Me.Lbl_Tragfaehigkeit_Position.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Position.Location = New System.Drawing.Point(217, 26)
        Me.Lbl_Tragfaehigkeit_Position.Name = "Lbl_Tragfaehigkeit_Position"
        Me.Lbl_Tragfaehigkeit_Position.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_Tragfaehigkeit_Position.TabIndex = 42
        Me.Lbl_Tragfaehigkeit_Position.Text = "Position in m"
        '
        'Lbl_Tragfaehigkeit_Schubspannung
        '
        Me.Lbl_Tragfaehigkeit_Schubspannung.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Schubspannung.Location = New System.Drawing.Point(10, 79)
        Me.Lbl_Tragfaehigkeit_Schubspannung.Name = "Lbl_Tragfaehigkeit_Schubspannung"
        Me.Lbl_Tragfaehigkeit_Schubspannung.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_Tragfaehigkeit_Schubspannung.TabIndex = 41
        Me.Lbl_Tragfaehigkeit_Schubspannung.Text = "Ausnutzung Schubspannung"
        '
        'EtaPanel_Tragfaehigkeit_Schubspannung
        '
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Caption = Nothing
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Location = New System.Drawing.Point(10, 95)
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Name = "EtaPanel_Tragfaehigkeit_Schubspannung"
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.TabIndex = 40
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = 0.0R
        '
        'Lbl_Tragfaehigkeit_Randpsannung
        '
        Me.Lbl_Tragfaehigkeit_Randpsannung.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Randpsannung.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_Tragfaehigkeit_Randpsannung.Name = "Lbl_Tragfaehigkeit_Randpsannung"
        Me.Lbl_Tragfaehigkeit_Randpsannung.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_Tragfaehigkeit_Randpsannung.TabIndex = 39
        Me.Lbl_Tragfaehigkeit_Randpsannung.Text = "Ausnutzung Randspannung "
        '
        'EtaPanel_Tragfaehigkeit_Randspannung
        '
        Me.EtaPanel_Tragfaehigkeit_Randspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Caption = Nothing
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Location = New System.Drawing.Point(10, 42)
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Name = "EtaPanel_Tragfaehigkeit_Randspannung"
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Tragfaehigkeit_Randspannung.TabIndex = 38
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = 0.0R
        '
        'TrackBar_Position
        '
        Me.TrackBar_Position.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TrackBar_Position.LargeChange = 1
        Me.TrackBar_Position.Location = New System.Drawing.Point(185, 71)
        Me.TrackBar_Position.Maximum = Rechenpunkte
        Me.TrackBar_Position.Name = "TrackBar_Position"
        Me.TrackBar_Position.Size = New System.Drawing.Size(133, 45)
        Me.TrackBar_Position.TabIndex = 44
        Me.TrackBar_Position.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TabPage_Gebrauchstauglichkeit
        '
        Me.TabPage_Gebrauchstauglichkeit.Controls.Add(Me.GroupBoxSchwingungsnachweis)
        Me.TabPage_Gebrauchstauglichkeit.Controls.Add(Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung)
        Me.TabPage_Gebrauchstauglichkeit.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Gebrauchstauglichkeit.Name = "TabPage_Gebrauchstauglichkeit"
        Me.TabPage_Gebrauchstauglichkeit.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Gebrauchstauglichkeit.TabIndex = 4
        Me.TabPage_Gebrauchstauglichkeit.Text = "Gebrauchstauglichkeit"
        Me.TabPage_Gebrauchstauglichkeit.UseVisualStyleBackColor = True
        '
        'GroupBoxSchwingungsnachweis
        '
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label37)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Steifigkeit)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_NachweisOK)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungImpuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungEinzelkraft)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungEigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungDurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Bild_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox5)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Sondernachweis2)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einheit_Impuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Sondernachweis2)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Impuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Sondernachweis1)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Sondernachweis1)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einzellastdurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label41)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Btn_Schwingungsnachweis)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Schwingung_Durchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.ComboBox_Daempfungsmasz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Daempfungsmasz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Grenzwerte)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label40)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Steifigkeit_Em)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label36)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_DurchbiegungSchwingung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.tbx_Flaechenmasse)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Durchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Flaechemasse)
        Me.GroupBoxSchwingungsnachweis.Location = New System.Drawing.Point(8, 364)
        Me.GroupBoxSchwingungsnachweis.Name = "GroupBoxSchwingungsnachweis"
        Me.GroupBoxSchwingungsnachweis.Size = New System.Drawing.Size(875, 273)
        Me.GroupBoxSchwingungsnachweis.TabIndex = 1
        Me.GroupBoxSchwingungsnachweis.TabStop = False
        Me.GroupBoxSchwingungsnachweis.Text = "Schwingungsnachweis"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(408, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "kNm²"
        '
        'Lbl_Schwingungen_Steifigkeit
        '
        Me.Lbl_Schwingungen_Steifigkeit.AutoSize = True
        Me.Lbl_Schwingungen_Steifigkeit.Location = New System.Drawing.Point(7, 94)
        Me.Lbl_Schwingungen_Steifigkeit.Name = "Lbl_Schwingungen_Steifigkeit"
        Me.Lbl_Schwingungen_Steifigkeit.Size = New System.Drawing.Size(315, 13)
        Me.Lbl_Schwingungen_Steifigkeit.TabIndex = 33
        Me.Lbl_Schwingungen_Steifigkeit.Text = "Der Schwingungsnachweis erfolgt mit der mittleren Biegsteifigkeit:"
        '
        'Lbl_Schwingungen_NachweisOK
        '
        Me.Lbl_Schwingungen_NachweisOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwingungen_NachweisOK.Location = New System.Drawing.Point(7, 231)
        Me.Lbl_Schwingungen_NachweisOK.Name = "Lbl_Schwingungen_NachweisOK"
        Me.Lbl_Schwingungen_NachweisOK.Size = New System.Drawing.Size(588, 43)
        Me.Lbl_Schwingungen_NachweisOK.TabIndex = 32
        Me.Lbl_Schwingungen_NachweisOK.Text = "Der Schwingungsnachweis wurde erbracht!"
        Me.Lbl_Schwingungen_NachweisOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Schwingungen_NachweisOK.Visible = False
        '
        'PictureBox_SmileySchwingungImpuls
        '
        Me.PictureBox_SmileySchwingungImpuls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungImpuls.Location = New System.Drawing.Point(564, 197)
        Me.PictureBox_SmileySchwingungImpuls.Name = "PictureBox_SmileySchwingungImpuls"
        Me.PictureBox_SmileySchwingungImpuls.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungImpuls.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungImpuls.TabIndex = 31
        Me.PictureBox_SmileySchwingungImpuls.TabStop = False
        '
        'PictureBox_SmileySchwingungEinzelkraft
        '
        Me.PictureBox_SmileySchwingungEinzelkraft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungEinzelkraft.Location = New System.Drawing.Point(564, 171)
        Me.PictureBox_SmileySchwingungEinzelkraft.Name = "PictureBox_SmileySchwingungEinzelkraft"
        Me.PictureBox_SmileySchwingungEinzelkraft.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungEinzelkraft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungEinzelkraft.TabIndex = 30
        Me.PictureBox_SmileySchwingungEinzelkraft.TabStop = False
        '
        'PictureBox_SmileySchwingungEigenfrequenz
        '
        Me.PictureBox_SmileySchwingungEigenfrequenz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungEigenfrequenz.Location = New System.Drawing.Point(564, 145)
        Me.PictureBox_SmileySchwingungEigenfrequenz.Name = "PictureBox_SmileySchwingungEigenfrequenz"
        Me.PictureBox_SmileySchwingungEigenfrequenz.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungEigenfrequenz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungEigenfrequenz.TabIndex = 29
        Me.PictureBox_SmileySchwingungEigenfrequenz.TabStop = False
        '
        'PictureBox_SmileySchwingungDurchbiegung
        '
        Me.PictureBox_SmileySchwingungDurchbiegung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungDurchbiegung.Location = New System.Drawing.Point(564, 119)
        Me.PictureBox_SmileySchwingungDurchbiegung.Name = "PictureBox_SmileySchwingungDurchbiegung"
        Me.PictureBox_SmileySchwingungDurchbiegung.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungDurchbiegung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungDurchbiegung.TabIndex = 28
        Me.PictureBox_SmileySchwingungDurchbiegung.TabStop = False
        '
        'Lbl_Bild_Deckenbreite
        '
        Me.Lbl_Bild_Deckenbreite.AutoSize = True
        Me.Lbl_Bild_Deckenbreite.Location = New System.Drawing.Point(609, 220)
        Me.Lbl_Bild_Deckenbreite.Name = "Lbl_Bild_Deckenbreite"
        Me.Lbl_Bild_Deckenbreite.Size = New System.Drawing.Size(150, 13)
        Me.Lbl_Bild_Deckenbreite.TabIndex = 27
        Me.Lbl_Bild_Deckenbreite.Text = "Deckenbreite (Querrichtung) b"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Deckenbreite_neu
        Me.PictureBox5.Location = New System.Drawing.Point(612, 98)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(241, 119)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 26
        Me.PictureBox5.TabStop = False
        '
        'Tbx_Grenz_Sondernachweis2
        '
        Me.Tbx_Grenz_Sondernachweis2.Location = New System.Drawing.Point(502, 197)
        Me.Tbx_Grenz_Sondernachweis2.Name = "Tbx_Grenz_Sondernachweis2"
        Me.Tbx_Grenz_Sondernachweis2.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Sondernachweis2.TabIndex = 25
        Me.Tbx_Grenz_Sondernachweis2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einheit_Impuls
        '
        Me.Lbl_Schwingungen_Einheit_Impuls.AutoSize = True
        Me.Lbl_Schwingungen_Einheit_Impuls.Location = New System.Drawing.Point(450, Rechenpunkte)
        Me.Lbl_Schwingungen_Einheit_Impuls.Name = "Lbl_Schwingungen_Einheit_Impuls"
        Me.Lbl_Schwingungen_Einheit_Impuls.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Schwingungen_Einheit_Impuls.TabIndex = 24
        Me.Lbl_Schwingungen_Einheit_Impuls.Text = "mm/s"
        '
        'Tbx_Sondernachweis2
        '
        Me.Tbx_Sondernachweis2.Location = New System.Drawing.Point(389, 197)
        Me.Tbx_Sondernachweis2.Name = "Tbx_Sondernachweis2"
        Me.Tbx_Sondernachweis2.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Sondernachweis2.TabIndex = 23
        Me.Tbx_Sondernachweis2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Impuls
        '
        Me.Lbl_Schwingungen_Impuls.AutoSize = True
        Me.Lbl_Schwingungen_Impuls.Location = New System.Drawing.Point(9, Rechenpunkte)
        Me.Lbl_Schwingungen_Impuls.Name = "Lbl_Schwingungen_Impuls"
        Me.Lbl_Schwingungen_Impuls.Size = New System.Drawing.Size(325, 13)
        Me.Lbl_Schwingungen_Impuls.TabIndex = 22
        Me.Lbl_Schwingungen_Impuls.Text = "Einheitsimpulsgeschwindigkeitsreaktion (Gl. 7.4 EN 1995-1-1:2004):"
        '
        'Tbx_Grenz_Sondernachweis1
        '
        Me.Tbx_Grenz_Sondernachweis1.Location = New System.Drawing.Point(502, 171)
        Me.Tbx_Grenz_Sondernachweis1.Name = "Tbx_Grenz_Sondernachweis1"
        Me.Tbx_Grenz_Sondernachweis1.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Sondernachweis1.TabIndex = 21
        Me.Tbx_Grenz_Sondernachweis1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einheit_Einzellastdurchbiegung
        '
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Location = New System.Drawing.Point(450, 174)
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Name = "Lbl_Schwingungen_Einheit_Einzellastdurchbiegung"
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.TabIndex = 20
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Text = "mm/kN"
        '
        'Tbx_Sondernachweis1
        '
        Me.Tbx_Sondernachweis1.Location = New System.Drawing.Point(389, 171)
        Me.Tbx_Sondernachweis1.Name = "Tbx_Sondernachweis1"
        Me.Tbx_Sondernachweis1.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Sondernachweis1.TabIndex = 19
        Me.Tbx_Sondernachweis1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einzellastdurchbiegung
        '
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Location = New System.Drawing.Point(6, 174)
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Name = "Lbl_Schwingungen_Einzellastdurchbiegung"
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Size = New System.Drawing.Size(347, 13)
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.TabIndex = 18
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Text = "Bezogene Durchbiegung inf. Einzellast w/F  (Gl. 7.3 EN 1995-1-1:2004):"
        '
        'Tbx_Grenz_Eigenfrequenz
        '
        Me.Tbx_Grenz_Eigenfrequenz.Location = New System.Drawing.Point(502, 145)
        Me.Tbx_Grenz_Eigenfrequenz.Name = "Tbx_Grenz_Eigenfrequenz"
        Me.Tbx_Grenz_Eigenfrequenz.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Eigenfrequenz.TabIndex = 17
    End Sub

End Class
