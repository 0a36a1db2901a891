' Handles the main form's menu actions and its system tab. The menu actions open a
' language-dependent PDF from the user data folder, export a cross-section to DXF, switch the
' language, quit, and write settings to config.xml on closing. Most of the code is the leave
' handler of the system tab. It copies the beam, support and material inputs into HbvTraeger and
' reads strengths from the Holzwerkstoffe table, then builds a new Betonplatte from the concrete
' inputs and the sorted span list. It then resets the calculation flags and refreshes the load
' cases and the results. The order matters: the beam fields and the slab must be set before
' AktualisiereLastfaelle and RefreshHBV run on them.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    Private Sub ETA130699VBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ETA130699VBToolStripMenuItem.Click
        ' Only the key "german" selects the German PDF; every other language, including french,
        ' italian, polish, spanish and czech, opens the English one.
        Select Case Sprache.Sprache
            Case "german"
                Try
                    ' Process.Start hands the path to the shell, which opens it in the associated
                    ' viewer; any exception, such as a missing file, becomes the localized warning
                    ' instead of propagating.
                    System.Diagnostics.Process.Start(UserData_Dir & "\doc\ETA-13-0699_VB_dt.pdf")
                Catch : MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation, Nothing)
                End Try
            Case Else
                Try
                    System.Diagnostics.Process.Start(UserData_Dir & "\doc\ETA-13-0699_VB_en.pdf")
                Catch : MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation, Nothing)
                End Try
        End Select
    End Sub


    Private Sub ContextMenuStrip_DXF_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip_DXF.ItemClicked
        ' Every item of this context menu leads to the same save dialog, because which item was
        ' clicked is never read; export runs only when the user confirms with OK.
        If Me.SaveFileDialog_dxf.ShowDialog = DialogResult.OK Then
            Try
                Dim Exporter As New DxfExport
                Exporter.ExportVerbinderQuerschnitt(HbvTraeger, Me.SaveFileDialog_dxf.FileName)
            Catch ex As Exception
                ' The exception details are dropped, and the user only sees the generic localized
                ' saving error.
                MsgBox(Sprache.EM_SavingError)
            End Try
        End If
    End Sub


    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Column 1 of the first Defaultdaten row gets the display name of the active design
        ' standard; any Norm other than EC5 or NTC_2008 is stored as the SIA text.
        Select Case Norm
            ' These row assignments sit outside the Try, so the config DataSet must contain a
            ' Defaultdaten table with at least one row before closing.
            Case Enums.Bemessungsnormen.EC5 : Configs.Tables("Defaultdaten").Rows(0).Item(1) = "Eurocode 5"
            Case Enums.Bemessungsnormen.NTC_2008 : Configs.Tables("Defaultdaten").Rows(0).Item(1) = "NTC:2008"
            Case Else : Configs.Tables("Defaultdaten").Rows(0).Item(1) = "SIA 265:2012"
        End Select
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
        ' The flags are stored as the strings "True" or "False" through Boolean.ToString.
        Configs.Tables("Defaultdaten").Rows(0).Item("VerbinderOptiHinweis") = Flag_ZeigeVerbinderOptiDlg.ToString()
        Configs.Tables("Defaultdaten").Rows(0).Item("BrandschutzHinweis") = Flag_ZeigeBrandschutzHinweisDlg.ToString()
        ' A write failure only shows a message; closing is not cancelled because e.Cancel is never
        ' set.
        Try : Configs.WriteXml(UserData_Dir & "\config.xml")
        Catch : MsgBox("Config file is missing!", MsgBoxStyle.Exclamation, Nothing)
        End Try
    End Sub

    Private Sub MenuItem_Beenden_Click(sender As Object, e As EventArgs) Handles MenuItem_quit.Click
        ' Close raises FormClosing, so the settings are written before Dispose runs.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DeutschToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeutschToolStripMenuItem.Click
        ' Each language item passes a fixed lowercase key to SpracheAendern; "german" is also the
        ' key the PDF handler tests for.
        SpracheAendern("german")
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click
        SpracheAendern("english")
    End Sub

    Private Sub FrenshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FrenshToolStripMenuItem.Click
        SpracheAendern("french")
    End Sub

    Private Sub ItalianToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalianToolStripMenuItem.Click
        SpracheAendern("italian")
    End Sub

    Private Sub PolishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PolishToolStripMenuItem.Click
        SpracheAendern("polish")
    End Sub

    Private Sub SpanishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpanishToolStripMenuItem.Click
        SpracheAendern("spanish")
    End Sub

    Private Sub CzechToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CzechToolStripMenuItem.Click
        SpracheAendern("czech")
    End Sub


    Private Sub TabPage_System_Leave(sender As Object, e As EventArgs) Handles TabPage_System.Leave
        ' Constant True, used as the Select Case target below, so its first Case matches exactly
        ' when the Dippelbaum radio button is checked.
        Dim Querschnitttyp As Boolean = True
        ' Slot 0 holds the total span and slots 1 to 3 the partial spans, all in mm; the array is
        ' sorted before use.
        Dim TempFeldliste(0 To 3) As Double
        'Zuweisung der Balkendaten zu Hbv_Träger
        HbvTraeger.InnenLager1.Lager_Existiert = CheckBox_System_Innenlager1.Checked
        HbvTraeger.InnenLager2.Lager_Existiert = CheckBox_System_Innenlager2.Checked

        If CheckBox_System_Innenlager1.Checked = True Then
            If IsNumeric(Tbx_System_Innenlager1.Text) = True Then
                'Eingabewert in m umrechnen
                HbvTraeger.InnenLager1.LagerPosition = CDbl(Tbx_System_Innenlager1.Text) * 1000
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            End If

        Else
            HbvTraeger.InnenLager1.Lager_Existiert = False
        End If

        If CheckBox_System_Innenlager2.Checked = True Then
            If IsNumeric(Tbx_System_Innenlager2.Text) = True Then
                'Eingabewert in m umrechnen
                HbvTraeger.InnenLager2.LagerPosition = CDbl(Tbx_System_Innenlager2.Text) * 1000
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            End If

        Else
            HbvTraeger.InnenLager2.Lager_Existiert = False
        End If


        'Steuerelemente für Stützenbalken anhängig zu machen



        If CheckBox_System_Innenlager1.Checked Or CheckBox_System_Innenlager2.Checked Then
            HbvTraeger.Einfeldtraeger = False

            For Each Objekt As System.Windows.Forms.Control In TabPage_Biegezug.Controls
                Objekt.Enabled = True
            Next

            Lbl_Stuetzbereich_HinweisEinfeld.Visible = False
        Else
            HbvTraeger.Einfeldtraeger = True
            For Each Objekt As System.Windows.Forms.Control In TabPage_Biegezug.Controls
                Objekt.Enabled = False
            Next
            Lbl_Stuetzbereich_HinweisEinfeld.Text = Sprache.Lbl_Stuetzbereich_HinweisEinfeld
            Lbl_Stuetzbereich_HinweisEinfeld.Visible = True
            Lbl_Stuetzbereich_HinweisEinfeld.Enabled = True
        End If
        ' The result is in mm, so 5 m becomes 5000.
        HbvTraeger.Stuetzweite = Parsing.ParseDbl(Tbx_System_Stuetzweite.Text) * 1000 '[mm]
        ' Formwork thickness and unit weight are taken unscaled; both are read again, unchanged,
        ' after the material block.
        HbvTraeger.Schalungsdicke = Parsing.ParseDbl(Tbx_System_Schalungsdicke.Text)
        HbvTraeger.Schalungswichte = Parsing.ParseDbl(Tbx_System_Schalungswichte.Text)
        ' Height and width are entered in cm and scaled by 10 to mm, e.g. 24 becomes 240.
        HbvTraeger.Holzbalken.Balkenhoehe = Parsing.ParseDbl(Tbx_System_Balkenhoehe.Text) * 10 '[mm]
        HbvTraeger.Holzbalken.Balkenbreite = Parsing.ParseDbl(Tbx_System_Balkenbreite.Text) * 10 '[mm]

        ' Axis spacing is entered in metres, e.g. 0.8 becomes 800 mm.
        HbvTraeger.BalkenAchsAbstand = Parsing.ParseDbl(Tbx_System_Achsabstand.Text) * 1000 '[mm]

        HbvTraeger.InnenLager1.Lager_Existiert = CheckBox_System_Innenlager1.Checked
        HbvTraeger.InnenLager2.Lager_Existiert = CheckBox_System_Innenlager2.Checked

        HbvTraeger.InnenLager1.LagerPosition = Parsing.ParseDbl(Tbx_System_Innenlager1.Text) * 1000
        HbvTraeger.InnenLager2.LagerPosition = Parsing.ParseDbl(Tbx_System_Innenlager2.Text) * 1000
        Select Case RadioBtn_System_Dippelbaum.Checked
            Case Querschnitttyp
                HbvTraeger.Holzbalken.MaterialNorm = Cbx_System_Materialnorm.Text
                HbvTraeger.Holzbalken.Festigkeitsklasse = Cbx_System_Festigkeitsklasse.Text
                HbvTraeger.Holzbalken.IsDippelbaum = True
                ' The radius is scaled from cm to mm like the height; rectangular sections get a
                ' radius of 0.
                HbvTraeger.Holzbalken.RadiusDippelbaum = Parsing.ParseDbl(Tbx_System_Radius.Text) * 10
            Case Else
                HbvTraeger.Holzbalken.MaterialNorm = Cbx_System_Materialnorm.Text
                HbvTraeger.Holzbalken.Festigkeitsklasse = Cbx_System_Festigkeitsklasse.Text
                HbvTraeger.Holzbalken.IsDippelbaum = False
                HbvTraeger.Holzbalken.RadiusDippelbaum = 0
        End Select

        ' A culture with "." as decimal separator makes the table strings parse the same under any
        ' system locale, e.g. "24.0" gives 24 even where the comma is the separator.
        Dim myFormat As New System.Globalization.CultureInfo("")
        myFormat.NumberFormat.NumberDecimalSeparator = "."

        Dim Materialnorm As String
        Materialnorm = Cbx_System_Materialnorm.SelectedItem
        ' Maps the localized label of the user materials entry back to the fixed table name.
        If Materialnorm = Sprache.String_Benutzerwerkstoffe Then Materialnorm = "Benutzerwerkstoffe"
        ' The row is the selected index of the strength class combo, so its items must follow the
        ' table's row order; no selection (index -1) makes Rows throw.
        HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_m_k"), myFormat)
        HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_t_0_k"), myFormat)
        HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_t_90_k"), myFormat)
        HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_c_0_k"), myFormat)
        HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_c_90_k"), myFormat)
        HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_v_k"), myFormat)
        ' kcr and Rho are parsed as Single and are not touched by the height scaling below.
        HbvTraeger.Holzbalken.kcr = Single.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("kcr"), myFormat)
        HbvTraeger.Holzbalken.Rho = Single.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("Rho"), myFormat)
        ' For norms starting with "Kerto" and heights over 300 mm, six strengths are scaled by
        ' (300/h)^0.12; at h = 400 that is 0.75^0.12 ≈ 0.966, about 3.4 % less.
        If Microsoft.VisualBasic.Left(Materialnorm, 5) = "Kerto" And HbvTraeger.Holzbalken.Balkenhoehe > 300 Then
            ' Each value is parsed from the table again rather than taken from the field just set,
            ' so the factor is applied only once per pass.
            HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_m_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_t_0_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_t_90_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_c_0_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_c_90_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("f_v_k"), myFormat) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
        End If

        ' The Material column code selects the wood type; any code other than SW, HW or GL falls
        ' back to SW.
        Select Case Holzwerkstoffe.Tables(Materialnorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("Material").ToString
            Case "SW"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
            Case "HW"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW
            Case "GL"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.GL
            Case Else
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
        End Select

        ' The combo index is zero-based while the service class is one-based: index 0 gives class
        ' 1.
        HbvTraeger.Holzbalken.Nutzungsklasse = Cbx_System_Nkl.SelectedIndex + 1
        HbvTraeger.Schalungsdicke = Parsing.ParseDbl(Tbx_System_Schalungsdicke.Text)
        HbvTraeger.Schalungswichte = Parsing.ParseDbl(Tbx_System_Schalungswichte.Text)
        ' A positive formwork thickness forces the connector type combo to index 1; a zero
        ' thickness leaves that combo unchanged.
        If HbvTraeger.Schalungsdicke > 0 Then
            Cbx_Verbinder_Verbindertyp.SelectedIndex = 1
        End If

        'Übertragung der Platten-Eigenschaften
        Dim Festigkeitsklasse As Integer = Cbx_System_FestigkeitsklasseBeton.SelectedIndex
        ' The timber design standard decides the concrete standard and the concrete material norm
        ' entry; EC5 and any unlisted Norm give EC2 with index 1, the other two standards give
        ' index 0.
        Select Case Norm
            Case Enums.Bemessungsnormen.EC5
                StbNorm = Enums.StbNormen.EC2
                Cbx_System_Beton_Materialnorm.SelectedIndex = 1
            Case Enums.Bemessungsnormen.SIA_265
                StbNorm = Enums.StbNormen.SIA_261
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
            Case Enums.Bemessungsnormen.NTC_2008
                StbNorm = Enums.StbNormen.NTC_2008
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
            Case Else
                StbNorm = Enums.StbNormen.EC2
                Cbx_System_Beton_Materialnorm.SelectedIndex = 1
        End Select

        Dim Betonsorte As Enums.Beton
        ' The concrete class combo index picks the concrete grade; no selection or an index above
        ' 6 falls back to C20_25.
        Select Case Festigkeitsklasse
            Case 0
                Betonsorte = Enums.Beton.C20_25
            Case 1
                Betonsorte = Enums.Beton.C25_30
            Case 2
                Betonsorte = Enums.Beton.C30_37
            Case 3
                Betonsorte = Enums.Beton.C35_45
            Case 4
                Betonsorte = Enums.Beton.C40_45
            Case 5
                Betonsorte = Enums.Beton.C45_55
            Case 6
                Betonsorte = Enums.Beton.C50_60
            Case Else
                Betonsorte = Enums.Beton.C20_25
        End Select

        'Feldliste durch die Lage des Innen- bzw. Stützenlagers bestimmen

        TempFeldliste(0) = Parsing.ParseDbl(Tbx_System_Stuetzweite.Text) * 1000
        ' Comparison binds tighter than And, so this reads as InnenLager1 And (InnenLager2 =
        ' False).
        If HbvTraeger.InnenLager1.Lager_Existiert And HbvTraeger.InnenLager2.Lager_Existiert = False Then
            TempFeldliste(1) = HbvTraeger.InnenLager1.LagerPosition
            TempFeldliste(2) = TempFeldliste(0) - TempFeldliste(1)
            TempFeldliste(3) = 0
        Else
            TempFeldliste(1) = 0
            TempFeldliste(2) = 0
            TempFeldliste(3) = 0
        End If

        If HbvTraeger.InnenLager2.Lager_Existiert And HbvTraeger.InnenLager1.Lager_Existiert = False Then
            TempFeldliste(1) = HbvTraeger.InnenLager2.LagerPosition
            TempFeldliste(2) = TempFeldliste(0) - TempFeldliste(1)
            TempFeldliste(3) = 0
        Else
            TempFeldliste(1) = 0
            TempFeldliste(2) = 0
            TempFeldliste(3) = 0
        End If

        ' With both supports, e.g. at 3000 and 7000 on a 10000 mm span, the partial spans are
        ' 3000, 4000 and 3000.
        If HbvTraeger.InnenLager1.Lager_Existiert And HbvTraeger.InnenLager2.Lager_Existiert Then
            TempFeldliste(1) = HbvTraeger.InnenLager1.LagerPosition
            TempFeldliste(2) = HbvTraeger.InnenLager2.LagerPosition - HbvTraeger.InnenLager1.LagerPosition
            TempFeldliste(3) = TempFeldliste(0) - HbvTraeger.InnenLager2.LagerPosition
        Else
            TempFeldliste(1) = 0
            TempFeldliste(2) = 0
            TempFeldliste(3) = 0
        End If

        'Array ordnen in aufsteigender Folge
        Array.Sort(TempFeldliste)


        ' Slab thickness is entered in cm, e.g. 12 becomes 120 mm; the kE text is divided by
        ' 10000, so 2.5 becomes 0.00025.
        Dim Plattendicke As Double = Parsing.ParseDbl(Tbx_System_Plattendicke.Text) * 10
        ' A new slab is built on every leave of this tab, replacing the previous object in _Platte
        ' and in HbvTraeger.
        _Platte = New Betonplatte(Betonsorte, Betonwerkstoffe, StbNorm, Plattendicke, Me.HbvTraeger.BalkenAchsAbstand, TempFeldliste(3), Parsing.ParseDbl(Cbx_System_Beton_kEFaktor.Text) / 10000, CheckBox_System_Ortbeton.Checked)


        HbvTraeger.BetonPlatte = _Platte
        If HbvTraeger.InnenLager1.Lager_Existiert Or HbvTraeger.InnenLager2.Lager_Existiert Then
            Flag_Mehrfeldtraeger = True
        Else
            Flag_Mehrfeldtraeger = False
        End If
        ' These flags are cleared after each system change, so the support reinforcement and the
        ' iteration are marked as not yet done.
        Flag_StuetzbewehrungGesetzt = False
        Flag_IterationDone = False
        Flag_StuetzbewehrungBerechnet = False

        ' The self-weight and the load cases follow the system (the new slab takes the final
        ' shrinkage from the load tab), and the beam is computed with them.
        HbvTraeger.Holzwichte = Parsing.ParseDbl(Tbx_System_Holzwichte.Text)
        ' Copies the beam width, already in mm, into the connector configuration.
        HbvTraeger.VerbinderKonfiguration.Balkenbreite = HbvTraeger.Holzbalken.Balkenbreite
        ' Self-weight is entered again only if it was generated earlier; load cases and results
        ' are refreshed only after the new slab is attached.
        If Flag_EigengewichtGenerated Then EigengewichtEintragen()
        AktualisiereLastfaelle()
        RefreshHBV()

    End Sub

End Class
