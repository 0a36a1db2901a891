Partial Class MainForm
    Inherits System.Windows.Forms.Form


    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten mit dem Windows Form-Designer ist möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung2_String_von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label130)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As2)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_As2)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.CheckBox_StuetzbewehrungGestaffelt)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label124)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_String_bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Abstand_vom_linken_Traegerende)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label122)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_String_von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label133)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_zs1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_zs1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label134)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_As1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Enabled = False
        Me.GrpBox_Bewehrung_Biegezugbereich.Location = New System.Drawing.Point(21, 218)
        Me.GrpBox_Bewehrung_Biegezugbereich.Name = "GrpBox_Bewehrung_Biegezugbereich"
        Me.GrpBox_Bewehrung_Biegezugbereich.Size = New System.Drawing.Size(569, 180)
        Me.GrpBox_Bewehrung_Biegezugbereich.TabIndex = 4
        Me.GrpBox_Bewehrung_Biegezugbereich.TabStop = False
        Me.GrpBox_Bewehrung_Biegezugbereich.Text = "Bewehrung Biegezugbereich"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As2bis
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Enabled = False
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Location = New System.Drawing.Point(446, 150)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As2bis"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.TabIndex = 51
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.UseVisualStyleBackColor = True
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(539, 153)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(15, 13)
        Me.Label126.TabIndex = 50
        Me.Label126.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As2bis
        '
        Me.Tbx_Stuetzbewehrung_As2bis.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2bis.Location = New System.Drawing.Point(472, 150)
        Me.Tbx_Stuetzbewehrung_As2bis.Name = "Tbx_Stuetzbewehrung_As2bis"
        Me.Tbx_Stuetzbewehrung_As2bis.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2bis.TabIndex = 49
        Me.Tbx_Stuetzbewehrung_As2bis.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung2_String_bis
        '
        Me.Lbl_Stuetzbewehrung2_String_bis.AutoSize = True
        Me.Lbl_Stuetzbewehrung2_String_bis.Location = New System.Drawing.Point(407, 153)
        Me.Lbl_Stuetzbewehrung2_String_bis.Name = "Lbl_Stuetzbewehrung2_String_bis"
        Me.Lbl_Stuetzbewehrung2_String_bis.Size = New System.Drawing.Size(23, 13)
        Me.Lbl_Stuetzbewehrung2_String_bis.TabIndex = 48
        Me.Lbl_Stuetzbewehrung2_String_bis.Text = "bis:"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As2von
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Enabled = False
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Location = New System.Drawing.Point(279, 150)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As2von"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.TabIndex = 47
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(372, 153)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(15, 13)
        Me.Label128.TabIndex = 46
        Me.Label128.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As2von
        '
        Me.Tbx_Stuetzbewehrung_As2von.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2von.Location = New System.Drawing.Point(305, 150)
        Me.Tbx_Stuetzbewehrung_As2von.Name = "Tbx_Stuetzbewehrung_As2von"
        Me.Tbx_Stuetzbewehrung_As2von.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2von.TabIndex = 45
        Me.Tbx_Stuetzbewehrung_As2von.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung2_String_von
        '
        Me.Lbl_Stuetzbewehrung2_String_von.AutoSize = True
        Me.Lbl_Stuetzbewehrung2_String_von.Location = New System.Drawing.Point(237, 153)
        Me.Lbl_Stuetzbewehrung2_String_von.Name = "Lbl_Stuetzbewehrung2_String_von"
        Me.Lbl_Stuetzbewehrung2_String_von.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_Stuetzbewehrung2_String_von.TabIndex = 44
        Me.Lbl_Stuetzbewehrung2_String_von.Text = "von:"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(140, 153)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(24, 13)
        Me.Label130.TabIndex = 43
        Me.Label130.Text = "cm²"
        '
        'Tbx_Stuetzbewehrung_As2
        '
        Me.Tbx_Stuetzbewehrung_As2.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2.Location = New System.Drawing.Point(73, 150)
        Me.Tbx_Stuetzbewehrung_As2.Name = "Tbx_Stuetzbewehrung_As2"
        Me.Tbx_Stuetzbewehrung_As2.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2.TabIndex = 42
        Me.Tbx_Stuetzbewehrung_As2.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_As2
        '
        Me.Lbl_Stuetzbewehrung1_As2.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_As2.Location = New System.Drawing.Point(16, 153)
        Me.Lbl_Stuetzbewehrung1_As2.Name = "Lbl_Stuetzbewehrung1_As2"
        Me.Lbl_Stuetzbewehrung1_As2.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Stuetzbewehrung1_As2.TabIndex = 41
        Me.Lbl_Stuetzbewehrung1_As2.Text = "As2 = "
        '
        'CheckBox_StuetzbewehrungGestaffelt
        '
        Me.CheckBox_StuetzbewehrungGestaffelt.AutoSize = True
        Me.CheckBox_StuetzbewehrungGestaffelt.Location = New System.Drawing.Point(20, 127)
        Me.CheckBox_StuetzbewehrungGestaffelt.Name = "CheckBox_StuetzbewehrungGestaffelt"
        Me.CheckBox_StuetzbewehrungGestaffelt.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox_StuetzbewehrungGestaffelt.TabIndex = 40
        Me.CheckBox_StuetzbewehrungGestaffelt.Text = "Stützbewehrung staffeln"
        Me.CheckBox_StuetzbewehrungGestaffelt.UseVisualStyleBackColor = True
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As1bis
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Location = New System.Drawing.Point(446, 97)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As1bis"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.TabIndex = 39
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.UseVisualStyleBackColor = True
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(539, 100)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(15, 13)
        Me.Label124.TabIndex = 38
        Me.Label124.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As1bis
        '
        Me.Tbx_Stuetzbewehrung_As1bis.Location = New System.Drawing.Point(472, 97)
        Me.Tbx_Stuetzbewehrung_As1bis.Name = "Tbx_Stuetzbewehrung_As1bis"
        Me.Tbx_Stuetzbewehrung_As1bis.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1bis.TabIndex = 37
        Me.Tbx_Stuetzbewehrung_As1bis.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_String_bis
        '
        Me.Lbl_Stuetzbewehrung1_String_bis.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_String_bis.Location = New System.Drawing.Point(407, 100)
        Me.Lbl_Stuetzbewehrung1_String_bis.Name = "Lbl_Stuetzbewehrung1_String_bis"
        Me.Lbl_Stuetzbewehrung1_String_bis.Size = New System.Drawing.Size(23, 13)
        Me.Lbl_Stuetzbewehrung1_String_bis.TabIndex = 36
        Me.Lbl_Stuetzbewehrung1_String_bis.Text = "bis:"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As1von
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Location = New System.Drawing.Point(279, 97)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As1von"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.TabIndex = 35
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.UseVisualStyleBackColor = True
        '
        'Lbl_Abstand_vom_linken_Traegerende
        '
        Me.Lbl_Abstand_vom_linken_Traegerende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Abstand_vom_linken_Traegerende.Location = New System.Drawing.Point(286, 45)
        Me.Lbl_Abstand_vom_linken_Traegerende.Name = "Lbl_Abstand_vom_linken_Traegerende"
        Me.Lbl_Abstand_vom_linken_Traegerende.Size = New System.Drawing.Size(276, 40)
        Me.Lbl_Abstand_vom_linken_Traegerende.TabIndex = 34
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = "Abstand vom linken Trägerende:"
        Me.Lbl_Abstand_vom_linken_Traegerende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(372, 100)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(15, 13)
        Me.Label122.TabIndex = 33
        Me.Label122.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As1von
        '
        Me.Tbx_Stuetzbewehrung_As1von.Location = New System.Drawing.Point(305, 97)
        Me.Tbx_Stuetzbewehrung_As1von.Name = "Tbx_Stuetzbewehrung_As1von"
        Me.Tbx_Stuetzbewehrung_As1von.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1von.TabIndex = 32
        Me.Tbx_Stuetzbewehrung_As1von.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_String_von
        '
        Me.Lbl_Stuetzbewehrung1_String_von.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_String_von.Location = New System.Drawing.Point(237, 100)
        Me.Lbl_Stuetzbewehrung1_String_von.Name = "Lbl_Stuetzbewehrung1_String_von"
        Me.Lbl_Stuetzbewehrung1_String_von.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_Stuetzbewehrung1_String_von.TabIndex = 31
        Me.Lbl_Stuetzbewehrung1_String_von.Text = "von:"
        '
        'Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich
        '
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.AutoSize = True
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Location = New System.Drawing.Point(16, 23)
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Name = "Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich"
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Size = New System.Drawing.Size(361, 13)
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.TabIndex = 30
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Text = "Schwerpunktsabstand der Bewehrung des Stützbereiches (zs):"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(539, 24)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(23, 13)
        Me.Label133.TabIndex = 17
        Me.Label133.Text = "mm"
        '
        'Tbx_zs1
        '
        Me.Tbx_zs1.BackColor = System.Drawing.SystemColors.Window
        Me.Tbx_zs1.Location = New System.Drawing.Point(472, 20)
        Me.Tbx_zs1.Name = "Tbx_zs1"
        Me.Tbx_zs1.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_zs1.TabIndex = 16
        Me.Tbx_zs1.Text = "0"
        Me.Tbx_zs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_zs1
        '
        Me.Lbl_zs1.AutoSize = True
        Me.Lbl_zs1.Location = New System.Drawing.Point(434, 23)
        Me.Lbl_zs1.Name = "Lbl_zs1"
        Me.Lbl_zs1.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_zs1.TabIndex = 15
        Me.Lbl_zs1.Text = "zs = "
        '
        'Lbl_Stuetzbewehrung
        '
        Me.Lbl_Stuetzbewehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stuetzbewehrung.Location = New System.Drawing.Point(16, 45)
        Me.Lbl_Stuetzbewehrung.Name = "Lbl_Stuetzbewehrung"
        Me.Lbl_Stuetzbewehrung.Size = New System.Drawing.Size(249, 40)
        Me.Lbl_Stuetzbewehrung.TabIndex = 14
        Me.Lbl_Stuetzbewehrung.Text = "gewählte Stützbewehrung:"
        Me.Lbl_Stuetzbewehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(140, 100)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(24, 13)
        Me.Label134.TabIndex = 4
        Me.Label134.Text = "cm²"
        '
        'Tbx_Stuetzbewehrung_As1
        '
        Me.Tbx_Stuetzbewehrung_As1.Location = New System.Drawing.Point(73, 97)
        Me.Tbx_Stuetzbewehrung_As1.Name = "Tbx_Stuetzbewehrung_As1"
        Me.Tbx_Stuetzbewehrung_As1.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1.TabIndex = 3
        Me.Tbx_Stuetzbewehrung_As1.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_As1
        '
        Me.Lbl_Stuetzbewehrung1_As1.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_As1.Location = New System.Drawing.Point(16, 100)
        Me.Lbl_Stuetzbewehrung1_As1.Name = "Lbl_Stuetzbewehrung1_As1"
        Me.Lbl_Stuetzbewehrung1_As1.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Stuetzbewehrung1_As1.TabIndex = 1
        Me.Lbl_Stuetzbewehrung1_As1.Text = "As1 = "
        '
        'GroupBox_Stuetzbewehrung
        '
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.DGV_BrandschutzStb)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.Lbl_Hinweis)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.Lbl_Biegezug_Hinweis)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.PicBox_LegendeStb)
        Me.GroupBox_Stuetzbewehrung.Location = New System.Drawing.Point(21, 3)
        Me.GroupBox_Stuetzbewehrung.Name = "GroupBox_Stuetzbewehrung"
        Me.GroupBox_Stuetzbewehrung.Size = New System.Drawing.Size(855, 209)
        Me.GroupBox_Stuetzbewehrung.TabIndex = 2
        Me.GroupBox_Stuetzbewehrung.TabStop = False
        Me.GroupBox_Stuetzbewehrung.Text = "Bemessung Betonplatte im Biegezugbereich"
        '
        'DGV_BrandschutzStb
        '
        Me.DGV_BrandschutzStb.AllowUserToAddRows = False
        Me.DGV_BrandschutzStb.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_BrandschutzStb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_BrandschutzStb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_BrandschutzStb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Feuerwiderstandsklasse, Me.Plattendicke, Me.a})
        Me.DGV_BrandschutzStb.Location = New System.Drawing.Point(11, 39)
        Me.DGV_BrandschutzStb.Name = "DGV_BrandschutzStb"
        Me.DGV_BrandschutzStb.ReadOnly = True
        Me.DGV_BrandschutzStb.RowHeadersVisible = False
        Me.DGV_BrandschutzStb.RowHeadersWidth = 51
        Me.DGV_BrandschutzStb.Size = New System.Drawing.Size(450, 78)
        Me.DGV_BrandschutzStb.TabIndex = 3
        '
        'Feuerwiderstandsklasse
        '
        Me.Feuerwiderstandsklasse.Frozen = True
        Me.Feuerwiderstandsklasse.HeaderText = "Feuerwiderstandsklasse"
        Me.Feuerwiderstandsklasse.MinimumWidth = 6
        Me.Feuerwiderstandsklasse.Name = "Feuerwiderstandsklasse"
        Me.Feuerwiderstandsklasse.ReadOnly = True
        Me.Feuerwiderstandsklasse.Width = 150
        '
        'Plattendicke
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Plattendicke.DefaultCellStyle = DataGridViewCellStyle13
        Me.Plattendicke.Frozen = True
        Me.Plattendicke.HeaderText = "min. Plattendicke [mm]"
        Me.Plattendicke.MinimumWidth = 6
        Me.Plattendicke.Name = "Plattendicke"
        Me.Plattendicke.ReadOnly = True
        Me.Plattendicke.Width = 150
        '
        'a
        '
        Me.a.Frozen = True
        Me.a.HeaderText = "min. Achsabstand a [mm]"
        Me.a.MinimumWidth = 6
        Me.a.Name = "a"
        Me.a.ReadOnly = True
        Me.a.Width = 150
        '
        'Lbl_Hinweis
        '
        Me.Lbl_Hinweis.AutoSize = True
        Me.Lbl_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Hinweis.Location = New System.Drawing.Point(8, 16)
        Me.Lbl_Hinweis.Name = "Lbl_Hinweis"
        Me.Lbl_Hinweis.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Hinweis.TabIndex = 2
        Me.Lbl_Hinweis.Text = "Hinweis"
        '
        'Lbl_Biegezug_Hinweis
        '
        Me.Lbl_Biegezug_Hinweis.Location = New System.Drawing.Point(8, 39)
        Me.Lbl_Biegezug_Hinweis.Name = "Lbl_Biegezug_Hinweis"
        Me.Lbl_Biegezug_Hinweis.Size = New System.Drawing.Size(461, 75)
        Me.Lbl_Biegezug_Hinweis.TabIndex = 1
        '
        'PicBox_LegendeStb
        '
        Me.PicBox_LegendeStb.Image = My.Resources.Resources.Stahlbeton_Stuetzmoment1
        Me.PicBox_LegendeStb.Location = New System.Drawing.Point(490, 33)
        Me.PicBox_LegendeStb.Name = "PicBox_LegendeStb"
        Me.PicBox_LegendeStb.Size = New System.Drawing.Size(347, 162)
        Me.PicBox_LegendeStb.TabIndex = 0
        Me.PicBox_LegendeStb.TabStop = False
        '
        'Tracker_Stuetzbewehrung
        '
        Me.Tracker_Stuetzbewehrung.IndexPunkt = 0
        Me.Tracker_Stuetzbewehrung.Location = New System.Drawing.Point(599, 295)
        Me.Tracker_Stuetzbewehrung.Name = "Tracker_Stuetzbewehrung"
        Me.Tracker_Stuetzbewehrung.Ort = 0R
        Me.Tracker_Stuetzbewehrung.PositionsText = "Position:"
        Me.Tracker_Stuetzbewehrung.Rechenpunkte = 50
        Me.Tracker_Stuetzbewehrung.Size = New System.Drawing.Size(277, 33)
        Me.Tracker_Stuetzbewehrung.TabIndex = 9
        Me.Tracker_Stuetzbewehrung.TraegerStuetzweite = 4000R
        '
        'CurveErfAs
        '
        Me.CurveErfAs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurveErfAs.Caption = "Biegezugbewehrung"
        Me.CurveErfAs.Curve = New Double(0) {}
        Me.CurveErfAs.CurveRange = 4000.0R
        Me.CurveErfAs.Deckungslinie = New Single(0) {}
        Me.CurveErfAs.DeckungslinieEnable = True
        Me.CurveErfAs.ExtrempunkteEnabe = True
        Me.CurveErfAs.Location = New System.Drawing.Point(18, 416)
        Me.CurveErfAs.Margin = New System.Windows.Forms.Padding(4)
        Me.CurveErfAs.Name = "CurveErfAs"
        Me.CurveErfAs.PolygonColor = System.Drawing.Color.DarkRed
        Me.CurveErfAs.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveErfAs.Size = New System.Drawing.Size(861, 178)
        Me.CurveErfAs.StartYFaktor = 0.2!
        Me.CurveErfAs.TabIndex = 8
        Me.CurveErfAs.TrackIndex = 0
        Me.CurveErfAs.Unit = " cm²"
        Me.CurveErfAs.UnitFactor = 1000
        '
        'TabPage_Verbinderanordnung
        '
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label46)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Cbx_Verbinder_Ansatz_Kser)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_Ansatz_Kser)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Btn_Verbinderanordnung_Berechnung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaSchraubenumriss)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaSchub)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaRandHolz)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label19)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label18)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label17)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label16)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label15)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label14)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label13)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label12)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label11)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label9)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_Abstaende)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp10)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp09)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp08)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp07)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp06)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp05)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp04)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp03)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp02)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp01)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Cbx_Verbinder_Verbindertyp)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_Verbindertyp)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_aktuelleAnzahl)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Btn_Verbinder_Symmetrie)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Gbx_Verbinder_Auflager)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Gbx_Verbinderandordung_Querrichtung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Verbinderanordnung_PicBox_Iteration)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PicBox_Schubdeckung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PicBox_Verbinderanordnung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PictureBox_Verbinder_Queschnitt)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_Schraubenumriss)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_SchubSpannung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_RandSpannung)
        Me.TabPage_Verbinderanordnung.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Verbinderanordnung.Name = "TabPage_Verbinderanordnung"
        Me.TabPage_Verbinderanordnung.Size = New System.Drawing.Size(926, 661)
        Me.TabPage_Verbinderanordnung.TabIndex = 2
        Me.TabPage_Verbinderanordnung.Text = "Verbinderanordnung"
        Me.TabPage_Verbinderanordnung.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(524, 7)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 18)
        Me.Label46.TabIndex = 47
        Me.Label46.Text = "%"
        Me.Label46.Visible = False
        '
        'Cbx_Verbinder_Ansatz_Kser
        '
        Me.Cbx_Verbinder_Ansatz_Kser.FormattingEnabled = True
        Me.Cbx_Verbinder_Ansatz_Kser.Items.AddRange(New Object() {"100", "75", "50", "25"})
        Me.Cbx_Verbinder_Ansatz_Kser.Location = New System.Drawing.Point(463, 7)
        Me.Cbx_Verbinder_Ansatz_Kser.Name = "Cbx_Verbinder_Ansatz_Kser"
        Me.Cbx_Verbinder_Ansatz_Kser.Size = New System.Drawing.Size(55, 21)
        Me.Cbx_Verbinder_Ansatz_Kser.TabIndex = 46
        Me.Cbx_Verbinder_Ansatz_Kser.Text = "100"
        Me.Cbx_Verbinder_Ansatz_Kser.Visible = False
        '
        'Lbl_Verbinder_Ansatz_Kser
        '
        Me.Lbl_Verbinder_Ansatz_Kser.AutoSize = True
        Me.Lbl_Verbinder_Ansatz_Kser.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verbinder_Ansatz_Kser.Location = New System.Drawing.Point(309, 7)
        Me.Lbl_Verbinder_Ansatz_Kser.Name = "Lbl_Verbinder_Ansatz_Kser"
        Me.Lbl_Verbinder_Ansatz_Kser.Size = New System.Drawing.Size(119, 18)
        Me.Lbl_Verbinder_Ansatz_Kser.TabIndex = 45
        Me.Lbl_Verbinder_Ansatz_Kser.Text = "Ansatz Kser = "
        Me.Lbl_Verbinder_Ansatz_Kser.Visible = False
        '
        'Btn_Verbinderanordnung_Berechnung
        '
        Me.Btn_Verbinderanordnung_Berechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Verbinderanordnung_Berechnung.Location = New System.Drawing.Point(624, 209)
        Me.Btn_Verbinderanordnung_Berechnung.Name = "Btn_Verbinderanordnung_Berechnung"
        Me.Btn_Verbinderanordnung_Berechnung.Size = New System.Drawing.Size(237, 28)
        Me.Btn_Verbinderanordnung_Berechnung.TabIndex = 43
        Me.Btn_Verbinderanordnung_Berechnung.Text = "Mehrfeldträger - System neu rechnen!"
        Me.Btn_Verbinderanordnung_Berechnung.UseVisualStyleBackColor = True
        '
        'Lbl_Verbinder_EtaSchraubenumriss
        '
        Me.Lbl_Verbinder_EtaSchraubenumriss.AutoSize = True
        Me.Lbl_Verbinder_EtaSchraubenumriss.Location = New System.Drawing.Point(405, 203)
        Me.Lbl_Verbinder_EtaSchraubenumriss.Name = "Lbl_Verbinder_EtaSchraubenumriss"
        Me.Lbl_Verbinder_EtaSchraubenumriss.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_Verbinder_EtaSchraubenumriss.TabIndex = 39
        Me.Lbl_Verbinder_EtaSchraubenumriss.Text = "Ausnutzung Schraubenumriss"
        '
        'Lbl_Verbinder_EtaSchub
        '
        Me.Lbl_Verbinder_EtaSchub.AutoSize = True
        Me.Lbl_Verbinder_EtaSchub.Location = New System.Drawing.Point(209, 203)
        Me.Lbl_Verbinder_EtaSchub.Name = "Lbl_Verbinder_EtaSchub"
        Me.Lbl_Verbinder_EtaSchub.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_Verbinder_EtaSchub.TabIndex = 37
        Me.Lbl_Verbinder_EtaSchub.Text = "Ausnutzung Schubspannung"
        '
        'Lbl_Verbinder_EtaRandHolz
        '
        Me.Lbl_Verbinder_EtaRandHolz.AutoSize = True
        Me.Lbl_Verbinder_EtaRandHolz.Location = New System.Drawing.Point(12, 203)
        Me.Lbl_Verbinder_EtaRandHolz.Name = "Lbl_Verbinder_EtaRandHolz"
        Me.Lbl_Verbinder_EtaRandHolz.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_Verbinder_EtaRandHolz.TabIndex = 35
        Me.Lbl_Verbinder_EtaRandHolz.Text = "Ausnutzung Randspannung "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(829, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 15)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "X"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(756, 243)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "IX"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(684, 243)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 15)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "VIII"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(615, 243)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 15)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "VII"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(548, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 15)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "VI"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(479, 243)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 15)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "V"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(408, 243)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 15)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "IV"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(339, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 15)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "III"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(271, 243)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "II"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(206, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "I"
        '
        'Lbl_Verbinder_Abstaende
        '
        Me.Lbl_Verbinder_Abstaende.AutoSize = True
        Me.Lbl_Verbinder_Abstaende.Location = New System.Drawing.Point(14, 264)
        Me.Lbl_Verbinder_Abstaende.Name = "Lbl_Verbinder_Abstaende"
        Me.Lbl_Verbinder_Abstaende.Size = New System.Drawing.Size(99, 13)
        Me.Lbl_Verbinder_Abstaende.TabIndex = 23
        Me.Lbl_Verbinder_Abstaende.Text = "Verbinderabstände:"
        '
        'NumUp10
        '
        Me.NumUp10.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp10.Location = New System.Drawing.Point(813, 262)
        Me.NumUp10.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp10.Name = "NumUp10"
        Me.NumUp10.Size = New System.Drawing.Size(64, 20)
        Me.NumUp10.TabIndex = 22
        Me.NumUp10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp10.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp09
        '
        Me.NumUp09.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp09.Location = New System.Drawing.Point(743, 262)
        Me.NumUp09.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp09.Name = "NumUp09"
        Me.NumUp09.Size = New System.Drawing.Size(64, 20)
        Me.NumUp09.TabIndex = 21
        Me.NumUp09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp09.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp08
        '
        Me.NumUp08.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp08.Location = New System.Drawing.Point(673, 262)
        Me.NumUp08.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp08.Name = "NumUp08"
        Me.NumUp08.Size = New System.Drawing.Size(64, 20)
        Me.NumUp08.TabIndex = 20
        Me.NumUp08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp08.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp07
        '
        Me.NumUp07.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp07.Location = New System.Drawing.Point(603, 262)
        Me.NumUp07.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp07.Name = "NumUp07"
        Me.NumUp07.Size = New System.Drawing.Size(64, 20)
        Me.NumUp07.TabIndex = 19
        Me.NumUp07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp07.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp06
        '
        Me.NumUp06.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp06.Location = New System.Drawing.Point(533, 262)
        Me.NumUp06.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp06.Name = "NumUp06"
        Me.NumUp06.Size = New System.Drawing.Size(64, 20)
        Me.NumUp06.TabIndex = 18
        Me.NumUp06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp06.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp05
        '
        Me.NumUp05.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp05.Location = New System.Drawing.Point(463, 262)
        Me.NumUp05.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp05.Name = "NumUp05"
        Me.NumUp05.Size = New System.Drawing.Size(64, 20)
        Me.NumUp05.TabIndex = 17
        Me.NumUp05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp05.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp04
        '
        Me.NumUp04.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp04.Location = New System.Drawing.Point(393, 262)
        Me.NumUp04.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp04.Name = "NumUp04"
        Me.NumUp04.Size = New System.Drawing.Size(64, 20)
        Me.NumUp04.TabIndex = 16
        Me.NumUp04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp04.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp03
        '
        Me.NumUp03.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp03.Location = New System.Drawing.Point(323, 262)
        Me.NumUp03.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp03.Name = "NumUp03"
        Me.NumUp03.Size = New System.Drawing.Size(64, 20)
        Me.NumUp03.TabIndex = 15
        Me.NumUp03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp03.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp02
        '
        Me.NumUp02.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp02.Location = New System.Drawing.Point(253, 262)
        Me.NumUp02.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp02.Name = "NumUp02"
        Me.NumUp02.Size = New System.Drawing.Size(64, 20)
        Me.NumUp02.TabIndex = 14
        Me.NumUp02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp02.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp01
        '
        Me.NumUp01.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp01.Location = New System.Drawing.Point(183, 262)
        Me.NumUp01.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp01.Name = "NumUp01"
        Me.NumUp01.Size = New System.Drawing.Size(64, 20)
        Me.NumUp01.TabIndex = 13
        Me.NumUp01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp01.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Cbx_Verbinder_Verbindertyp
        '
        Me.Cbx_Verbinder_Verbindertyp.FormattingEnabled = True
        Me.Cbx_Verbinder_Verbindertyp.Items.AddRange(New Object() {"VB-48-7.5x100", "VB-48-7.5x165"})
        Me.Cbx_Verbinder_Verbindertyp.Location = New System.Drawing.Point(146, 7)
        Me.Cbx_Verbinder_Verbindertyp.Name = "Cbx_Verbinder_Verbindertyp"
        Me.Cbx_Verbinder_Verbindertyp.Size = New System.Drawing.Size(153, 21)
        Me.Cbx_Verbinder_Verbindertyp.TabIndex = 12
        '
        'Lbl_Verbinder_Verbindertyp
        '
        Me.Lbl_Verbinder_Verbindertyp.AutoSize = True
        Me.Lbl_Verbinder_Verbindertyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verbinder_Verbindertyp.Location = New System.Drawing.Point(10, 7)
        Me.Lbl_Verbinder_Verbindertyp.Name = "Lbl_Verbinder_Verbindertyp"
        Me.Lbl_Verbinder_Verbindertyp.Size = New System.Drawing.Size(106, 18)
        Me.Lbl_Verbinder_Verbindertyp.TabIndex = 11
        Me.Lbl_Verbinder_Verbindertyp.Text = "Verbindertyp:"
        '
        'Lbl_Verbinder_aktuelleAnzahl
        '
        Me.Lbl_Verbinder_aktuelleAnzahl.AutoSize = True
        Me.Lbl_Verbinder_aktuelleAnzahl.BackColor = System.Drawing.Color.Bisque
        Me.Lbl_Verbinder_aktuelleAnzahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verbinder_aktuelleAnzahl.Location = New System.Drawing.Point(350, 122)
        Me.Lbl_Verbinder_aktuelleAnzahl.MinimumSize = New System.Drawing.Size(155, 32)
        Me.Lbl_Verbinder_aktuelleAnzahl.Name = "Lbl_Verbinder_aktuelleAnzahl"
        Me.Lbl_Verbinder_aktuelleAnzahl.Size = New System.Drawing.Size(155, 32)
        Me.Lbl_Verbinder_aktuelleAnzahl.TabIndex = 6
        Me.Lbl_Verbinder_aktuelleAnzahl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Verbinder_BeschriftungaktuelleAnzahl
        '
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.AutoSize = True
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Location = New System.Drawing.Point(362, 104)
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Name = "Lbl_Verbinder_BeschriftungaktuelleAnzahl"
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Size = New System.Drawing.Size(123, 13)
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.TabIndex = 5
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Text = "aktuelle Verbinderanzahl"
        '
        'Btn_Verbinder_Symmetrie
        '
        Me.Btn_Verbinder_Symmetrie.Location = New System.Drawing.Point(324, 157)
        Me.Btn_Verbinder_Symmetrie.Name = "Btn_Verbinder_Symmetrie"
        Me.Btn_Verbinder_Symmetrie.Size = New System.Drawing.Size(210, 32)
        Me.Btn_Verbinder_Symmetrie.TabIndex = 4
        Me.Btn_Verbinder_Symmetrie.Text = "symmetrische Anordnung"
        Me.Btn_Verbinder_Symmetrie.UseVisualStyleBackColor = True
        '
        'Gbx_Verbinder_Auflager
        '
        Me.Gbx_Verbinder_Auflager.Controls.Add(Me.CheckBox_Verbinder_AuflagerRechts90)
        Me.Gbx_Verbinder_Auflager.Controls.Add(Me.CheckBox_Verbinder_AuflagerLinks90)
        Me.Gbx_Verbinder_Auflager.Location = New System.Drawing.Point(306, 34)
        Me.Gbx_Verbinder_Auflager.Name = "Gbx_Verbinder_Auflager"
        Me.Gbx_Verbinder_Auflager.Size = New System.Drawing.Size(240, 63)
        Me.Gbx_Verbinder_Auflager.TabIndex = 2
        Me.Gbx_Verbinder_Auflager.TabStop = False
        Me.Gbx_Verbinder_Auflager.Text = "Auflagerausbildung"
        '
        'CheckBox_Verbinder_AuflagerRechts90
        '
        Me.CheckBox_Verbinder_AuflagerRechts90.AutoSize = True
        Me.CheckBox_Verbinder_AuflagerRechts90.Enabled = False
        Me.CheckBox_Verbinder_AuflagerRechts90.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox_Verbinder_AuflagerRechts90.Name = "CheckBox_Verbinder_AuflagerRechts90"
        Me.CheckBox_Verbinder_AuflagerRechts90.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox_Verbinder_AuflagerRechts90.TabIndex = 1
        Me.CheckBox_Verbinder_AuflagerRechts90.Text = "Auflager rechts mit 90° Schraubung"
        Me.CheckBox_Verbinder_AuflagerRechts90.UseVisualStyleBackColor = True
        '
        'CheckBox_Verbinder_AuflagerLinks90
        '
        Me.CheckBox_Verbinder_AuflagerLinks90.AutoSize = True
        Me.CheckBox_Verbinder_AuflagerLinks90.Enabled = False
        Me.CheckBox_Verbinder_AuflagerLinks90.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_Verbinder_AuflagerLinks90.Name = "CheckBox_Verbinder_AuflagerLinks90"
        Me.CheckBox_Verbinder_AuflagerLinks90.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox_Verbinder_AuflagerLinks90.TabIndex = 0
        Me.CheckBox_Verbinder_AuflagerLinks90.Text = "Auflager links mit 90° Schraubung"
        Me.CheckBox_Verbinder_AuflagerLinks90.UseVisualStyleBackColor = True
        '
        'Gbx_Verbinderandordung_Querrichtung
        '
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Btn_Verbinder_Info25)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.CheckBox_Verbinder_Erhoehung25)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.CheckBox_Verbinder_paarweise)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Lbl_Verbinderanordnung_Optimierungsbereiche)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.RadioButton_Verbinder_Brandschutzverteilung)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Cbx_Verbinderanordnung_OptiBereiche)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.RadioButton_Verbinder_Gleichverteilung)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Cbx_Verbinder_Reihenanzahl)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Lbl_Verbinder_Reihenanzahl)
        Me.Gbx_Verbinderandordung_Querrichtung.Location = New System.Drawing.Point(8, 34)
        Me.Gbx_Verbinderandordung_Querrichtung.Name = "Gbx_Verbinderandordung_Querrichtung"
        Me.Gbx_Verbinderandordung_Querrichtung.Size = New System.Drawing.Size(291, 166)
        Me.Gbx_Verbinderandordung_Querrichtung.TabIndex = 0
        Me.Gbx_Verbinderandordung_Querrichtung.TabStop = False
        Me.Gbx_Verbinderandordung_Querrichtung.Text = "Verbinderanordnung in Querrichtung"
        '
        'Btn_Verbinder_Info25
        '
        Me.Btn_Verbinder_Info25.Location = New System.Drawing.Point(205, 88)
        Me.Btn_Verbinder_Info25.Name = "Btn_Verbinder_Info25"
        Me.Btn_Verbinder_Info25.Size = New System.Drawing.Size(73, 25)
        Me.Btn_Verbinder_Info25.TabIndex = 47
        Me.Btn_Verbinder_Info25.Text = "Information"
        Me.Btn_Verbinder_Info25.UseVisualStyleBackColor = True
        Me.Btn_Verbinder_Info25.Visible = False
        '
        'CheckBox_Verbinder_Erhoehung25
        '
        Me.CheckBox_Verbinder_Erhoehung25.AutoSize = True
        Me.CheckBox_Verbinder_Erhoehung25.Enabled = False
        Me.CheckBox_Verbinder_Erhoehung25.Location = New System.Drawing.Point(10, 95)
        Me.CheckBox_Verbinder_Erhoehung25.Name = "CheckBox_Verbinder_Erhoehung25"
        Me.CheckBox_Verbinder_Erhoehung25.Size = New System.Drawing.Size(114, 17)
        Me.CheckBox_Verbinder_Erhoehung25.TabIndex = 46
        Me.CheckBox_Verbinder_Erhoehung25.Text = "25 % Erhöhung Tk"
        Me.CheckBox_Verbinder_Erhoehung25.UseVisualStyleBackColor = True
        Me.CheckBox_Verbinder_Erhoehung25.Visible = False
        '
        'CheckBox_Verbinder_paarweise
        '
        Me.CheckBox_Verbinder_paarweise.AutoSize = True
        Me.CheckBox_Verbinder_paarweise.Checked = True
        Me.CheckBox_Verbinder_paarweise.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Verbinder_paarweise.Location = New System.Drawing.Point(10, 73)
        Me.CheckBox_Verbinder_paarweise.Name = "CheckBox_Verbinder_paarweise"
        Me.CheckBox_Verbinder_paarweise.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox_Verbinder_paarweise.TabIndex = 45
        Me.CheckBox_Verbinder_paarweise.Text = "Anordnung paarweise"
        Me.CheckBox_Verbinder_paarweise.UseVisualStyleBackColor = True
        '
        'Lbl_Verbinderanordnung_Optimierungsbereiche
        '
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.AutoSize = True
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Location = New System.Drawing.Point(7, 50)
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Name = "Lbl_Verbinderanordnung_Optimierungsbereiche"
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Size = New System.Drawing.Size(109, 13)
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.TabIndex = 43
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Text = "Optimierungsbereiche"
        '
        'RadioButton_Verbinder_Brandschutzverteilung
        '
        Me.RadioButton_Verbinder_Brandschutzverteilung.Location = New System.Drawing.Point(9, 138)
        Me.RadioButton_Verbinder_Brandschutzverteilung.Name = "RadioButton_Verbinder_Brandschutzverteilung"
        Me.RadioButton_Verbinder_Brandschutzverteilung.Size = New System.Drawing.Size(244, 23)
        Me.RadioButton_Verbinder_Brandschutzverteilung.TabIndex = 3
        Me.RadioButton_Verbinder_Brandschutzverteilung.Text = "brandschutzoptimiert in Trägermitte anordnen"
        Me.RadioButton_Verbinder_Brandschutzverteilung.UseVisualStyleBackColor = True
        '
        'Cbx_Verbinderanordnung_OptiBereiche
        '
        Me.Cbx_Verbinderanordnung_OptiBereiche.FormattingEnabled = True
        Me.Cbx_Verbinderanordnung_OptiBereiche.Items.AddRange(New Object() {"1", "2", "4", "5", "10"})
        Me.Cbx_Verbinderanordnung_OptiBereiche.Location = New System.Drawing.Point(215, 47)
        Me.Cbx_Verbinderanordnung_OptiBereiche.Name = "Cbx_Verbinderanordnung_OptiBereiche"
        Me.Cbx_Verbinderanordnung_OptiBereiche.Size = New System.Drawing.Size(63, 21)
        Me.Cbx_Verbinderanordnung_OptiBereiche.TabIndex = 42
        '
        'RadioButton_Verbinder_Gleichverteilung
        '
        Me.RadioButton_Verbinder_Gleichverteilung.AutoSize = True
        Me.RadioButton_Verbinder_Gleichverteilung.Checked = True
        Me.RadioButton_Verbinder_Gleichverteilung.Location = New System.Drawing.Point(9, 118)
        Me.RadioButton_Verbinder_Gleichverteilung.Name = "RadioButton_Verbinder_Gleichverteilung"
        Me.RadioButton_Verbinder_Gleichverteilung.Size = New System.Drawing.Size(199, 17)
        Me.RadioButton_Verbinder_Gleichverteilung.TabIndex = 2
        Me.RadioButton_Verbinder_Gleichverteilung.TabStop = True
        Me.RadioButton_Verbinder_Gleichverteilung.Text = "in Querrichtung gleichmäßig verteilen"
        Me.RadioButton_Verbinder_Gleichverteilung.UseVisualStyleBackColor = True
        '
        'Cbx_Verbinder_Reihenanzahl
        '
        Me.Cbx_Verbinder_Reihenanzahl.FormattingEnabled = True
        Me.Cbx_Verbinder_Reihenanzahl.Location = New System.Drawing.Point(215, 20)
        Me.Cbx_Verbinder_Reihenanzahl.Name = "Cbx_Verbinder_Reihenanzahl"
        Me.Cbx_Verbinder_Reihenanzahl.Size = New System.Drawing.Size(63, 21)
        Me.Cbx_Verbinder_Reihenanzahl.TabIndex = 1
        '
        'Lbl_Verbinder_Reihenanzahl
        '
        Me.Lbl_Verbinder_Reihenanzahl.AutoSize = True
        Me.Lbl_Verbinder_Reihenanzahl.Location = New System.Drawing.Point(6, 23)
        Me.Lbl_Verbinder_Reihenanzahl.Name = "Lbl_Verbinder_Reihenanzahl"
        Me.Lbl_Verbinder_Reihenanzahl.Size = New System.Drawing.Size(134, 13)
        Me.Lbl_Verbinder_Reihenanzahl.TabIndex = 0
        Me.Lbl_Verbinder_Reihenanzahl.Text = "Anzahl der Verbinderreihen"
        '
        'Verbinderanordnung_PicBox_Iteration
        '
        Me.Verbinderanordnung_PicBox_Iteration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbinderanordnung_PicBox_Iteration.Location = New System.Drawing.Point(872, 209)
        Me.Verbinderanordnung_PicBox_Iteration.Name = "Verbinderanordnung_PicBox_Iteration"
        Me.Verbinderanordnung_PicBox_Iteration.Size = New System.Drawing.Size(30, 30)
        Me.Verbinderanordnung_PicBox_Iteration.TabIndex = 44
        Me.Verbinderanordnung_PicBox_Iteration.TabStop = False
        '
        'PicBox_Schubdeckung
        '
        Me.PicBox_Schubdeckung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicBox_Schubdeckung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox_Schubdeckung.Location = New System.Drawing.Point(9, 456)
        Me.PicBox_Schubdeckung.Name = "PicBox_Schubdeckung"
        Me.PicBox_Schubdeckung.Size = New System.Drawing.Size(888, 169)
        Me.PicBox_Schubdeckung.TabIndex = 41
        Me.PicBox_Schubdeckung.TabStop = False
        '
        'PicBox_Verbinderanordnung
        '
        Me.PicBox_Verbinderanordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicBox_Verbinderanordnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox_Verbinderanordnung.ContextMenuStrip = Me.ContextMenuStrip_DXF
        Me.PicBox_Verbinderanordnung.Location = New System.Drawing.Point(9, 291)
        Me.PicBox_Verbinderanordnung.Name = "PicBox_Verbinderanordnung"
        Me.PicBox_Verbinderanordnung.Size = New System.Drawing.Size(888, 159)
        Me.PicBox_Verbinderanordnung.TabIndex = 40
        Me.PicBox_Verbinderanordnung.TabStop = False
        '
        'ContextMenuStrip_DXF
        '
        Me.ContextMenuStrip_DXF.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip_DXF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.export_dxf})
        Me.ContextMenuStrip_DXF.Name = "ContextMenuStrip_DXF"
        Me.ContextMenuStrip_DXF.Size = New System.Drawing.Size(135, 26)
        '
        'export_dxf
        '
        Me.export_dxf.Name = "export_dxf"
        Me.export_dxf.Size = New System.Drawing.Size(134, 22)
        Me.export_dxf.Text = "DXF-Export"
        '
        'PictureBox_Verbinder_Queschnitt
        '
        Me.PictureBox_Verbinder_Queschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Verbinder_Queschnitt.BackColor = System.Drawing.Color.White
        Me.PictureBox_Verbinder_Queschnitt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_Verbinder_Queschnitt.Location = New System.Drawing.Point(558, 3)
        Me.PictureBox_Verbinder_Queschnitt.Name = "PictureBox_Verbinder_Queschnitt"
        Me.PictureBox_Verbinder_Queschnitt.Size = New System.Drawing.Size(344, Rechenpunkte)
        Me.PictureBox_Verbinder_Queschnitt.TabIndex = 1
        Me.PictureBox_Verbinder_Queschnitt.TabStop = False
        '
        'EtaPanel_Verbinder_Schraubenumriss
        '
        Me.EtaPanel_Verbinder_Schraubenumriss.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_Schraubenumriss.Caption = Nothing
        Me.EtaPanel_Verbinder_Schraubenumriss.Location = New System.Drawing.Point(405, 219)
        Me.EtaPanel_Verbinder_Schraubenumriss.Name = "EtaPanel_Verbinder_Schraubenumriss"
        Me.EtaPanel_Verbinder_Schraubenumriss.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_Schraubenumriss.TabIndex = 38
        Me.EtaPanel_Verbinder_Schraubenumriss.Value = 0R
        '
        'EtaPanel_Verbinder_SchubSpannung
        '
        Me.EtaPanel_Verbinder_SchubSpannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_SchubSpannung.Caption = Nothing
        Me.EtaPanel_Verbinder_SchubSpannung.Location = New System.Drawing.Point(209, 219)
        Me.EtaPanel_Verbinder_SchubSpannung.Name = "EtaPanel_Verbinder_SchubSpannung"
        Me.EtaPanel_Verbinder_SchubSpannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_SchubSpannung.TabIndex = 36
        Me.EtaPanel_Verbinder_SchubSpannung.Value = 0R
        '
        'EtaPanel_Verbinder_RandSpannung
        '
        Me.EtaPanel_Verbinder_RandSpannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_RandSpannung.Caption = Nothing
        Me.EtaPanel_Verbinder_RandSpannung.Location = New System.Drawing.Point(12, 219)
        Me.EtaPanel_Verbinder_RandSpannung.Name = "EtaPanel_Verbinder_RandSpannung"
        Me.EtaPanel_Verbinder_RandSpannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_RandSpannung.TabIndex = 34
        Me.EtaPanel_Verbinder_RandSpannung.Value = 0R
        '
        'TabPage_Brandschutz
        '
        Me.TabPage_Brandschutz.Controls.Add(Me.EtaPanel_BS_Schubspannung)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_AusnutzungSchub)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_AusnutzungRandspannung)
        Me.TabPage_Brandschutz.Controls.Add(Me.GroupBox_BS_Kennwerte)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Pic_Restquerschnitt)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Pic_Schubdeckung)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_geforderte_BS_Dauer)
        Me.TabPage_Brandschutz.Controls.Add(Me.Label42)
        Me.TabPage_Brandschutz.Controls.Add(Me.Cbx_BS_Dauer)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Brandschutznorm)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Nachweis_des_Brandschutzes)
        Me.TabPage_Brandschutz.Controls.Add(Me.PictureBox_BS_Schubdeckung)
        Me.TabPage_Brandschutz.Controls.Add(Me.PictureBox_BS_ideellerRestquerschnitt)
    End Sub

End Class
