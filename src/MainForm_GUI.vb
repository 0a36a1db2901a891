Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraPrinting

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Start"

    ''' <summary>
    ''' The designer settings in InitializeComponent raise events whose handlers use HbvTraeger and
    ''' the print lists, so these exist before it runs.
    ''' </summary>
    Public Sub New()
        ExeDir = Application.StartupPath
        UserData_Dir = ExeDir & "\userdata"
        _HolzBalken = New Holzbalken(Norm)
        _Platte = New Betonplatte()
        HbvTraeger = New HbvTraeger(_HolzBalken, _Platte, 6000)
        PrintElementeGZT = New ArrayList
        PrintElementeGGT = New ArrayList
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads the settings and data files, sets language and design code, fills the combo boxes the
    ''' designer leaves empty, applies the System tab and computes the beam with its self-weight.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Configs = New DataSet
        Configs.ReadXml(UserData_Dir & "\config.xml")
        Dim Defaultdaten As DataRow = Configs.Tables("Defaultdaten").Rows(0)

        ' The texts are those the menu handlers write into config.xml.
        Select Case Defaultdaten.Item("Norm").ToString
            Case "Eurocode 5"
                Norm = Enums.Bemessungsnormen.EC5
                StbNorm = Enums.StbNormen.EC2
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.EC0
            Case "NTC:2008"
                Norm = Enums.Bemessungsnormen.NTC_2008
                StbNorm = Enums.StbNormen.NTC_2008
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.NTC
            Case "DIN 1052:2008"
                Norm = Enums.Bemessungsnormen.DIN1052_2004
                StbNorm = Enums.StbNormen.DIN1045
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.DIN1055_100
            Case Else
                Norm = Enums.Bemessungsnormen.SIA_265
                StbNorm = Enums.StbNormen.SIA_261
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.SIA260
        End Select
        HbvTraeger.Bemessungsnorm = Norm
        Lbl_System_Bemessungsnorm.Text = Defaultdaten.Item("Norm").ToString
        ' kmod, gamma_M and kdef of the timber beam depend on the design code.
        _HolzBalken = New Holzbalken(Norm)
        HbvTraeger.Holzbalken = _HolzBalken
        Flag_ZeigeVerbinderOptiDlg = CBool(Defaultdaten.Item("VerbinderOptiHinweis"))
        Flag_ZeigeBrandschutzHinweisDlg = CBool(Defaultdaten.Item("BrandschutzHinweis"))

        SpracheAendern(Defaultdaten.Item("Sprache").ToString)

        Holzwerkstoffe = LadeDaten("holzwerkstoffe.xml", Sprache.EM_ErrorWhileReadingMaterialDatas)
        Betonwerkstoffe = LadeDaten("betonwerkstoffe.xml", Sprache.EM_ErrorWhileLoadingBetondatas)
        Lastbeiwerte = LadeDaten("lastbeiwerte.xml", Sprache.EM_ErrorWhileReadingMaterialDatas)
        OmegaTabellen = LadeDaten("omegatabellen.xml", Sprache.EM_ErrorWhileLoadingOmegaTables)
        TsdMatrix = LadeDaten("tsdmatrix.xml", Sprache.EM_ErrorWhileReadingMaterialDatas)

        SFSlogo = New Bitmap(Path.Combine(ExeDir, "ressourcen", "sfslogo.jpg"))
        Dim Logopfad As String = Defaultdaten.Item("logo_path").ToString
        If Logopfad <> "" Then
            Try
                Firmenlogo = New Bitmap(Logopfad)
            Catch
                MsgBox(Sprache.EM_MissingCompanyLogo, MsgBoxStyle.Exclamation)
            End Try
        End If
        ' The printouts copy the logo, so a blank one stands in until the user loads one.
        If Firmenlogo Is Nothing Then Firmenlogo = New Bitmap(1, 1)
        PictureBox_Firmenlogo.Image = Firmenlogo
        ' The default page header, where the user saved one from the Ausgabe tab.
        Dim Seitenkopf As String = Path.Combine(ExeDir, "userdata", "companyheader.rtf")
        If File.Exists(Seitenkopf) Then RichTextBox_Seitenkopf.LoadFile(Seitenkopf)
        PrintSystem = New PrintingSystem
        PlanPlot = New PrintingSystem

        For Each Tabelle As DataTable In Holzwerkstoffe.Tables
            If Tabelle.TableName = "Benutzerwerkstoffe" Then
                Cbx_System_Materialnorm.Items.Add(Sprache.String_Benutzerwerkstoffe)
            Else
                Cbx_System_Materialnorm.Items.Add(Tabelle.TableName)
            End If
        Next
        For Each Tabelle As DataTable In Betonwerkstoffe.Tables
            Cbx_System_Beton_Materialnorm.Items.Add(Tabelle.TableName)
        Next
        For Each Tabelle As DataTable In Lastbeiwerte.Tables
            Cbx_Belastung_Normauswahl.Items.Add(Tabelle.TableName)
        Next
        ImageCmbDeckentypen.ImageList = ImageList_Deckentypen
        For i As Integer = 0 To ImageList_Deckentypen.Images.Count - 1
            ImageCmbDeckentypen.Items.Add(New ImageComboItem With {.ImageIndex = i, .Text = Sprache.String_Deckentyp & " " & (i + 1)})
        Next
        ImageCmbAufbauten.ImageList = ImageList_Aufbau
        For i As Integer = 0 To ImageList_Aufbau.Images.Count - 1
            ImageCmbAufbauten.Items.Add(New ImageComboItem With {.ImageIndex = i, .Text = Sprache.String_Deckenbelag & " " & (i + 1)})
        Next
        ' The first entries; the concrete code follows the design code when the System tab is
        ' applied below.
        Cbx_System_Materialnorm.SelectedIndex = 0
        Cbx_Belastung_Normauswahl.SelectedIndex = 0
        ImageCmbDeckentypen.SelectedIndex = 0
        ImageCmbAufbauten.SelectedIndex = 0
        ' Connector type and rows as HbvTraeger starts them.
        Cbx_Verbinder_Verbindertyp.SelectedIndex = 0
        Cbx_Verbinder_Reihenanzahl.SelectedIndex = 0

        FlagInitialized = True
        ' Four spacing zones; the handler enables their boxes.
        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 2
        ' Row 0 of the empty grid takes the self-weight.
        Flag_EigengewichtGenerated = True
        ' Applies the System tab, the self-weight and the connector rows, and computes the beam.
        Validate_SystemTab(Tbx_System_Balkenbreite, New CancelEventArgs)
    End Sub

    Private Function LadeDaten(ByVal Dateiname As String, ByVal Fehlermeldung As String) As DataSet
        Dim Daten As New DataSet
        Try
            Daten.ReadXml(UserData_Dir & "\" & Dateiname)
        Catch
            MsgBox(Fehlermeldung, MsgBoxStyle.Exclamation)
        End Try
        Return Daten
    End Function

#End Region

#Region "Belastung"

    ''' <summary>
    ''' Load-duration class whose text in the current language the grid cell holds. Under SIA 265
    ''' the grid offers only permanent and variable loads; a variable load, like an empty cell,
    ''' counts as short-term.
    ''' </summary>
    Private Function CastKled(ByVal Zelle As Object, ByVal staendig As String, ByVal lang As String, ByVal mittel As String,
                              ByVal kurz As String, ByVal sehr_kurz As String, ByVal veraenderlich As String) As Enums.KLED
        Select Case ParseStr(Zelle)
            Case staendig
                Return Enums.KLED.staendig
            Case lang
                Return Enums.KLED.lang
            Case mittel
                Return Enums.KLED.mittel
            Case sehr_kurz
                Return Enums.KLED.sehr_kurz
            Case Else
                Return Enums.KLED.kurz
        End Select
    End Function

    ''' <summary>
    ''' Fills the combo columns of the load grid in the current language and shows the load cases
    ''' of HbvTraeger in it, in the units AktualisiereLastfaelle reads back: kN, kN/m², m.
    ''' </summary>
    Private Sub InitDataGridViewBelastung()
        Lasttyp.Items.Clear()
        Lasttyp.Items.AddRange(Sprache.String_Gleichlast, Sprache.String_Einzellast, Sprache.String_Blocklast)
        Kled.Items.Clear()
        If Norm = Enums.Bemessungsnormen.SIA_265 Then
            Kled.Items.AddRange(Sprache.String_staendig, Sprache.String_VeraenderlicheLast)
        Else
            Kled.Items.AddRange(Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz)
        End If
        ' Until the coefficient sources are loaded the category column stays empty.
        If Cbx_Belastung_Normauswahl.SelectedIndex >= 0 Then Cbx_Belastung_Normauswahl_SelectedIndexChanged(Cbx_Belastung_Normauswahl, EventArgs.Empty)

        DataGridView_Belastung.Rows.Clear()
        For Each Lf As Lastfall In HbvTraeger.Lastfaelle
            Dim Zeile As DataGridViewRow = DataGridView_Belastung.Rows(DataGridView_Belastung.Rows.Add())
            Zeile.Cells(0).Value = Lf.LastfallNummer
            Zeile.Cells(1).Value = Lf.Bezeichnung
            Zeile.Cells(2).Value = Lf.BetragInkN.ToString
            If Lf.Lastart <> Enums.Lastart.Gleichlast Then Zeile.Cells(3).Value = (Lf.Position / 1000).ToString
            If Lf.Lastart = Enums.Lastart.Blocklast Then Zeile.Cells(4).Value = (Lf.Laenge / 1000).ToString
            Select Case Lf.KLED
                Case Enums.KLED.staendig
                    Zeile.Cells(5).Value = Sprache.String_staendig
                Case Else
                    If Norm = Enums.Bemessungsnormen.SIA_265 Then
                        Zeile.Cells(5).Value = Sprache.String_VeraenderlicheLast
                    Else
                        Zeile.Cells(5).Value = Kled.Items(Lf.KLED)
                    End If
            End Select
            For Each Eintrag As String In CType(DataGridView_Belastung.Columns(6).CellTemplate, DataGridViewComboBoxCell).Items
                If Eintrag.StartsWith(Lf.Lastkategorie.ToString("00") & " ") Then Zeile.Cells(6).Value = Eintrag
            Next
            Zeile.Cells(7).Value = Lf.psi0.ToString
            Zeile.Cells(8).Value = Lf.psi1.ToString
            Zeile.Cells(9).Value = Lf.psi2.ToString
            Zeile.Cells(10).Value = Lf.Herkunft
        Next
    End Sub

    ''' <summary>
    ''' Puts the self-weight into row 0 of the load grid, the first (assembly) load case: concrete
    ''' (25 kN/m³), formwork and timber beam per m² of floor. Example: 70 mm slab, no formwork and a
    ''' 120 x 220 beam of 5 kN/m³ at 1 m spacing give 1.75 + 0.13 = 1.88 kN/m². Where the user deleted
    ''' it, it goes in as a new row 0 before the user's rows.
    ''' </summary>
    Private Sub EigengewichtEintragen()
        Dim g As Double = 25 * HbvTraeger.BetonPlatte.Plattendicke / 1000 +
                          HbvTraeger.Schalungswichte * HbvTraeger.Schalungsdicke / 1000 +
                          HbvTraeger.Holzwichte * HbvTraeger.Holzbalken.Balkenflaeche / 1000 / HbvTraeger.BalkenAchsAbstand
        If Not Flag_EigengewichtGenerated OrElse DataGridView_Belastung.Rows(0).IsNewRow Then DataGridView_Belastung.Rows.Insert(0, 1)
        With DataGridView_Belastung.Rows(0)
            .Cells(1).Value = Sprache.String_Gleichlast
            .Cells(2).Value = g.ToString("0.00")
            .Cells(5).Value = Sprache.String_staendig
            .Cells(7).Value = "1"
            .Cells(8).Value = "1"
            .Cells(9).Value = "1"
            .Cells(10).Value = Sprache.String_Eigengewicht
        End With
        Flag_EigengewichtGenerated = True
        LastzeilenNummerieren()
    End Sub

    Private Sub LastzeilenNummerieren()
        For Each Zeile As DataGridViewRow In DataGridView_Belastung.Rows
            If Not Zeile.IsNewRow Then Zeile.Cells(0).Value = Zeile.Index + 1
        Next
    End Sub

    ''' <summary>
    ''' A category chosen in the load grid brings its combination factors psi0 to psi2 from the
    ''' selected coefficient source, found by its text in the current language.
    ''' </summary>
    Private Sub DataGridView_Belastung_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView_Belastung.CellValueChanged
        If Not FlagInitialized Or e.ColumnIndex <> 6 Or e.RowIndex < 0 Then Exit Sub
        Dim Kategorie As String = ParseStr(DataGridView_Belastung.Rows(e.RowIndex).Cells(6).Value)
        For Each Beiwerte As DataRow In Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.SelectedIndex).Rows
            If Kategorie = Beiwerte(0).ToString & " - " & Beiwerte(Sprache.Sprache).ToString Then
                For k As Integer = 0 To 2
                    DataGridView_Belastung.Rows(e.RowIndex).Cells(7 + k).Value = Beiwerte("psi" & k).ToString
                Next
            End If
        Next
    End Sub

#End Region

#Region "System"

    ''' <summary>
    ''' Validating handler of the System tab's number boxes. A value that is not a number or not
    ''' sensible keeps the focus and says why; a good one goes into HbvTraeger and the sketches are
    ''' redrawn. Units as on the tab: slab in cm, formwork in mm, beam in cm, lengths in m.
    ''' </summary>
    Private Sub Validate_SystemTab(ByVal sender As Object, ByVal e As CancelEventArgs) Handles _
        Tbx_System_Achsabstand.Validating, Tbx_System_Balkenbreite.Validating, Tbx_System_Balkenhoehe.Validating,
        Tbx_System_Holzwichte.Validating, Tbx_System_Innenlager1.Validating, Tbx_System_Innenlager2.Validating,
        Tbx_System_Plattendicke.Validating, Tbx_System_Radius.Validating, Tbx_System_Schalungsdicke.Validating,
        Tbx_System_Schalungswichte.Validating, Tbx_System_Stuetzweite.Validating
        Dim Eingabe As TextBox = CType(sender, TextBox)
        Dim Wert As Double
        Dim Meldung As String = Nothing
        Try
            Wert = ParseDbl(Eingabe.Text)
        Catch ex As FormatException
            Meldung = Sprache.EM_NotNumeric
        End Try
        If Meldung Is Nothing Then
            If Eingabe Is Tbx_System_Plattendicke And Wert < 5 Then
                Meldung = Sprache.EM_Plattendicke
            ElseIf Eingabe Is Tbx_System_Schalungsdicke And (Wert < 0 Or Wert > 50) Then
                Meldung = Sprache.EM_Schalungsdicke
            ElseIf (Eingabe Is Tbx_System_Balkenbreite And Wert < 6) Or (Eingabe Is Tbx_System_Balkenhoehe And Wert < 8) Then
                Meldung = Sprache.EM_Mindestquerschnitte
            ElseIf Eingabe Is Tbx_System_Innenlager1 Or Eingabe Is Tbx_System_Innenlager2 Then
                ' A support that is switched off keeps 0.
                If Eingabe.Enabled And (Wert <= 0 Or Wert >= ParseDbl(Tbx_System_Stuetzweite.Text)) Then Meldung = Sprache.EM_SinnvolleWerte
            ElseIf Eingabe IsNot Tbx_System_Schalungsdicke And Wert <= 0 Then
                Meldung = Sprache.EM_SinnvolleWerte
            End If
        End If
        If Meldung IsNot Nothing Then
            MsgBox(Meldung, MsgBoxStyle.Information)
            e.Cancel = True
            Exit Sub
        End If

        TabPage_System_Leave(sender, e)
        ' The connector rows are laid out in the beam width, and the row list follows it.
        If Eingabe Is Tbx_System_Balkenbreite Then CheckBox_Verbinder_paarweise_CheckedChanged(CheckBox_Verbinder_paarweise, EventArgs.Empty)
        PicBox_System.Refresh()
        PicBox_SystemQuerschnitt.Refresh()
    End Sub

#End Region

#Region "Stahlbeton"

    ''' <summary>
    ''' Applies the chosen support reinforcement to every calculation point: As1 over its range,
    ''' plus As2 over its own when staggered, in mm² (the boxes hold cm² and m), with zs in mm.
    ''' </summary>
    Private Sub Btn_Stuetzbewehrung_uebernehmen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Stuetzbewehrung_As_uebernehmen.Click
        Dim As1 As Double = ParseDbl(Tbx_Stuetzbewehrung_As1.Text) * 100
        Dim As1von As Double = ParseDbl(Tbx_Stuetzbewehrung_As1von.Text) * 1000
        Dim As1bis As Double = ParseDbl(Tbx_Stuetzbewehrung_As1bis.Text) * 1000
        Dim As2 As Double = ParseDbl(Tbx_Stuetzbewehrung_As2.Text) * 100
        Dim As2von As Double = ParseDbl(Tbx_Stuetzbewehrung_As2von.Text) * 1000
        Dim As2bis As Double = ParseDbl(Tbx_Stuetzbewehrung_As2bis.Text) * 1000

        For i As Integer = 0 To Rechenpunkte
            Dim x As Double = i * HbvTraeger.Delta_X
            Dim As_i As Double = 0
            If x >= As1von And x <= As1bis Then As_i += As1
            If CheckBox_StuetzbewehrungGestaffelt.Checked And x >= As2von And x <= As2bis Then As_i += As2
            HbvTraeger.BetonPlatte.VorhStuetzBew(i) = CSng(As_i)
            HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i) = ParseSng(Tbx_zs1.Text)
        Next

        CurveErfAs.Deckungslinie = HbvTraeger.BetonPlatte.VorhStuetzBew
        CurveErfAs.DeckungslinieEnable = True
        CurveErfAs.Refresh()
        Flag_StuetzbewehrungGesetzt = True
        ' The stiffnesses of the multi-span iteration depend on the reinforcement.
        Flag_IterationDone = False
        If Not HbvTraeger.Einfeldtraeger Then
            PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
        End If
    End Sub

    ''' <summary>
    ''' Reinforced-concrete check of the slab at the largest sagging moment of the governing
    ''' concrete combination (t0 or t∞): the ω method gives the required bottom reinforcement and
    ''' whether the compression zone suffices (ξ up to 0.45); required and provided bars are shown in
    ''' cm²/m. The transverse reinforcement needs a fifth of the longitudinal one.
    ''' </summary>
    Private Sub RefreshStahlbetonNachweis()
        Dim Platte As Betonplatte = HbvTraeger.BetonPlatte
        Dim Kombi As Lastkombination = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton
        Dim Med, Ned As Double
        For Each Zustaende As Zustandsvektor() In {Kombi.Schnittgroessen_t0, Kombi.Schnittgroessen_too}
            For Each Zustand As Zustandsvektor In Zustaende
                If Zustand.Moment_Beton > Med Then
                    Med = Zustand.Moment_Beton
                    Ned = Zustand.Normalkraft_Beton
                End If
            Next
        Next

        Dim Bemessung As New Stahlbetonbemessung(OmegaTabellen, Betonwerkstoffe, Norm, Platte)
        Bemessung.OmegaVerfahren(Med, Ned, Platte.zs, Platte.StatischeHoehe)

        ' Per metre of slab width: mm² over the effective width b give cm²/m as As * 10 / b.
        Dim erfAs As Double = Math.Max(0, Bemessung.erfAs) * 10 / Platte.EffPlattenbreite
        Lbl_Stahlbeton_MaszgLKStb.Text = Kombi.Name
        Lbl_Stb_Med.Text = (Med / 1000000).ToString("0.00")
        Lbl_Stb_Ned.Text = (Ned / 1000).ToString("0.00")
        Lbl_Stb_Zs1.Text = Platte.zs.ToString("0.0")
        Tbx_Stb_MuehEds.Text = Bemessung.MueEds.ToString("0.000")
        Tbx_ErfAs.Text = erfAs.ToString("0.00")
        Tbx_Stb_ErfQuerbewehrung.Text = (0.2 * erfAs).ToString("0.00")
        Tbx_Stb_vorhLaengsbewehrung.Text = (Math.PI * Platte.Stabdurchmesser_laengs ^ 2 / 4 * 10 / Platte.Stababstand_laengs).ToString("0.00")
        Tbx_Stb_vorhQuerbewehrung.Text = (Math.PI * Platte.Stabdurchmesser_quer ^ 2 / 4 * 10 / Platte.Stababstand_quer).ToString("0.00")
        ' Past the table's last row ξ keeps that row's value, which lies above the limit too.
        Lbl_Stb_Warnung.Text = If(Bemessung.Xi > 0.45, Sprache.String_Betonquerschnitt_zu_gering, "")
        StahlbetonNachweisAnzeigen(Me, EventArgs.Empty)
        PictureBox_LegendeStahlbeton.Refresh()
    End Sub

    ''' <summary>
    ''' Required against provided reinforcement, longitudinal and transverse, whenever an output of
    ''' the check changes; a section too small for the ω design is not OK.
    ''' </summary>
    Private Sub StahlbetonNachweisAnzeigen(ByVal sender As Object, ByVal e As EventArgs) Handles Tbx_ErfAs.TextChanged, Lbl_Stb_Zs1.TextChanged
        If Not FlagInitialized Then Exit Sub
        Dim OK As Boolean = Lbl_Stb_Warnung.Text = "" And ParseDbl(Tbx_Stb_vorhLaengsbewehrung.Text) >= ParseDbl(Tbx_ErfAs.Text) And
                            ParseDbl(Tbx_Stb_vorhQuerbewehrung.Text) >= ParseDbl(Tbx_Stb_ErfQuerbewehrung.Text)
        Lbl_Stb_NachweisOK.Visible = OK
        Lbl_StahlbetonSmileyLaengsbewehrung.Image = ImageList_Smileys.Images(If(OK, 0, 1))
    End Sub

#End Region

#Region "Registerkarten"

    ''' <summary>
    ''' Under Mono a TabPage's Enter and Leave fire again when a modal box closes or the focus moves
    ''' into the page. A visit of a tab begins when it is selected, and EinmalJeBesuch lets each of
    ''' its handlers run once per visit: Erledigt holds the handlers that ran since their tab was
    ''' selected last.
    ''' </summary>
    Private Erledigt As New List(Of String)

    Private Sub TabControl_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl.Selecting
        Erledigt.RemoveAll(Function(Schritt) Schritt.StartsWith(e.TabPage.Name & "."))
    End Sub

    Private Function EinmalJeBesuch(ByVal Seite As TabPage, ByVal Ereignis As String) As Boolean
        If Erledigt.Contains(Seite.Name & "." & Ereignis) Then Return False
        Erledigt.Add(Seite.Name & "." & Ereignis)
        Return True
    End Function

    Private Sub TabPage_Belastung_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Belastung.Enter
        If Not Flag_EigengewichtGenerated Then EigengewichtEintragen()
    End Sub

    ''' <summary>
    ''' The edited grid becomes the load cases; a missing permanent or variable load is pointed out,
    ''' and the beam is computed anew.
    ''' </summary>
    Private Sub TabPage_Belastung_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Belastung.Leave
        If Not EinmalJeBesuch(TabPage_Belastung, "Leave") Then Exit Sub
        AktualisiereLastfaelle()
        If Not HbvTraeger.Lastfaelle.Exists(Function(Lf) Lf.KLED = Enums.KLED.staendig) Then
            MsgBox(Sprache.EM_KeineStaendigenLasten, MsgBoxStyle.Information)
        ElseIf Not HbvTraeger.Lastfaelle.Exists(Function(Lf) Lf.KLED <> Enums.KLED.staendig) Then
            MsgBox(Sprache.EM_KeineVeraenderlichenLasten, MsgBoxStyle.Information)
        End If
        RefreshHBV()
        PicBox_Belastung.Refresh()
    End Sub

    ''' <summary>
    ''' Deletes the rows of the selected cells, numbers the rest anew and updates the load cases.
    ''' </summary>
    Private Sub btn_Belastung_ZeileLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Belastung_ZeileLoeschen.Click
        Dim Zeilen As New List(Of DataGridViewRow)
        For Each Zelle As DataGridViewCell In DataGridView_Belastung.SelectedCells
            If Not Zelle.OwningRow.IsNewRow And Not Zeilen.Contains(Zelle.OwningRow) Then Zeilen.Add(Zelle.OwningRow)
        Next
        For Each Zeile As DataGridViewRow In Zeilen
            If Zeile.Index = 0 Then Flag_EigengewichtGenerated = False
            DataGridView_Belastung.Rows.Remove(Zeile)
        Next
        LastzeilenNummerieren()
        AktualisiereLastfaelle()
        PicBox_Belastung.Refresh()
    End Sub

    Private Sub TabPage_Tragfaehigkeit_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Tragfaehigkeit.Enter
        SetTragfaehigkeitsBoxen()
    End Sub

    Private Sub TabPage_Verbinderanordnung_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Verbinderanordnung.Enter
        If Not EinmalJeBesuch(TabPage_Verbinderanordnung, "Enter") Then Exit Sub
        AktualisiereVerbinder()
        If Flag_ZeigeVerbinderOptiDlg Then
            Dim Hinweis As New Frm_HinweisVerbinderOpti
            Hinweis.Lbl_Hinweis.Text = Sprache.HinweisVerbOpti
            Hinweis.CheckBox_DontShowAgain.Text = Sprache.CheckBox_DontShowAgain
            Hinweis.ShowDialog()
            Flag_ZeigeVerbinderOptiDlg = Not Hinweis.CheckBox_DontShowAgain.Checked
        End If
    End Sub

    ''' <summary>
    ''' A multi-span beam needs the stiffness iteration after the connectors changed; until it has
    ''' run, this is pointed out.
    ''' </summary>
    Private Sub TabPage_Verbinderanordnung_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Verbinderanordnung.Leave
        If Not EinmalJeBesuch(TabPage_Verbinderanordnung, "Leave") Then Exit Sub
        RefreshHBV()
        If Not HbvTraeger.Einfeldtraeger And Not Flag_IterationDone Then MsgBox(Sprache.Lbl_Biegezug_Hinweis, MsgBoxStyle.Information)
    End Sub

    Private Sub TabPage_Brandschutz_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Brandschutz.Enter
        If Not EinmalJeBesuch(TabPage_Brandschutz, "Enter") Then Exit Sub
        If Flag_ZeigeBrandschutzHinweisDlg Then
            Dim Hinweis As New Frm_HinweisBrandschutz
            Hinweis.Lbl_HinweisBrandschutz.Text = Sprache.HinweisBrandschutz
            Hinweis.CheckBox_DontShowAgain.Text = Sprache.CheckBox_DontShowAgain
            Hinweis.ShowDialog()
            Flag_ZeigeBrandschutzHinweisDlg = Not Hinweis.CheckBox_DontShowAgain.Checked
        End If
        Btn_BS_Nachweis_fuehren_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the required and the applied support reinforcement of the slab along the span.
    ''' </summary>
    Private Sub TabPage_Biegezug_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Biegezug.Enter
        Tracker_Stuetzbewehrung.TraegerStuetzweite = HbvTraeger.Stuetzweite
        Tracker_Stuetzbewehrung.Rechenpunkte = Rechenpunkte
        CurveErfAs.CurveRange = HbvTraeger.Stuetzweite
        CurveErfAs.UnitFactor = 100
        CurveErfAs.Curve = HbvTraeger.BetonPlatte.ErfStuetzBew
        CurveErfAs.Deckungslinie = HbvTraeger.BetonPlatte.VorhStuetzBew
        CurveErfAs.PicBoxCurve.Refresh()
    End Sub

    Private Sub TabPage_Biegezug_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_Biegezug.Leave
        If Not EinmalJeBesuch(TabPage_Biegezug, "Leave") Then Exit Sub
        If Flag_StuetzbewehrungBerechnet And Not Flag_StuetzbewehrungGesetzt Then MsgBox(Sprache.Btn_Stuetzbewehrung_As_uebernehmen, MsgBoxStyle.Information)
    End Sub

#End Region

#Region "Biegezugbereich"

    ''' <summary>
    ''' The "*" buttons take the tracker's position, in m, into their box.
    ''' </summary>
    Private Sub Btn_Stuetzbewehrung_PosUebernehmen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        Btn_Stuetzbewehrung_PosUebernehmen_As1von.Click, Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Click,
        Btn_Stuetzbewehrung_PosUebernehmen_As2von.Click, Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Click
        Dim Ziel As TextBox
        If sender Is Btn_Stuetzbewehrung_PosUebernehmen_As1von Then
            Ziel = Tbx_Stuetzbewehrung_As1von
        ElseIf sender Is Btn_Stuetzbewehrung_PosUebernehmen_As1bis Then
            Ziel = Tbx_Stuetzbewehrung_As1bis
        ElseIf sender Is Btn_Stuetzbewehrung_PosUebernehmen_As2von Then
            Ziel = Tbx_Stuetzbewehrung_As2von
        Else
            Ziel = Tbx_Stuetzbewehrung_As2bis
        End If
        Ziel.Text = Tracker_Stuetzbewehrung.Ort.ToString("0.00")
    End Sub

    ''' <summary>
    ''' Required hogging reinforcement of the slab at every point, in mm² over the effective width:
    ''' the omega method where the governing concrete combination hogs the slab, for that moment
    ''' and its axial force, the larger of t0 and t-infinity, with the bars zs above the slab's
    ''' centre line. Elsewhere none is required.
    ''' </summary>
    Private Sub ZustandI_Btn_Berechnung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZustandI_Btn_Berechnung.Click
        Dim Platte As Betonplatte = HbvTraeger.BetonPlatte
        Dim Kombi As Lastkombination = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton
        Dim zs As Double = ParseDbl(Tbx_zs1.Text)
        Dim Bemessung As New Stahlbetonbemessung(OmegaTabellen, Betonwerkstoffe, Norm, Platte)
        For i As Integer = 0 To Rechenpunkte
            Platte.ErfStuetzBew(i) = 0
            For Each Zustand As Zustandsvektor In {Kombi.Schnittgroessen_t0(i), Kombi.Schnittgroessen_too(i)}
                If Zustand.Moment_Beton < 0 Then
                    Bemessung.OmegaVerfahren(-Zustand.Moment_Beton, Zustand.Normalkraft_Beton, zs, Platte.Plattendicke / 2 + zs)
                    Platte.ErfStuetzBew(i) = Math.Max(Platte.ErfStuetzBew(i), Bemessung.erfAs)
                End If
            Next
        Next
        CurveErfAs.CurveRange = HbvTraeger.Stuetzweite
        CurveErfAs.UnitFactor = 100
        CurveErfAs.Curve = Platte.ErfStuetzBew
        CurveErfAs.CalcTurningPoints()
        CurveErfAs.PicBoxCurve.Refresh()
        Flag_StuetzbewehrungBerechnet = True
    End Sub

    Private Sub Tbx_zs1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tbx_zs1.TextChanged
        If FlagInitialized Then Flag_StuetzbewehrungGesetzt = False
    End Sub

#End Region

#Region "Schall und Schwingungen"

    Private Sub Tbx_Schall_Ln_w_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tbx_Schall_Ln_w.TextChanged
        If FlagInitialized And IsNumeric(Tbx_Schall_Ln_w.Text) Then SchallschutzNachweis()
    End Sub

    ''' <summary>
    ''' Vibration check after EN 1995-1-1, 7.3, for the floor width, mass and damping on the tab,
    ''' each value against its limit box. Limits left empty take the recommended 6 mm, 8 Hz and
    ''' 1.5 mm/kN; the velocity limit is b^(f1 * damping - 1) with b = 100.
    ''' </summary>
    Private Sub Btn_Schwingungsnachweis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Schwingungsnachweis.Click
        HbvTraeger.Deckenbreite_m = ParseDbl(Tbx_Deckenbreite.Text)
        Dim w As Double = HbvTraeger.VerformungSchwingungWinstQperm
        Dim f1 As Double = HbvTraeger.Eigenfrequenz_f0
        ' m/N in mm/kN
        Dim w_F As Double = HbvTraeger.EinzellastSteifigkeit_w_F * 1000000
        Dim v As Double = HbvTraeger.Einheitsgeschwindigkeitsreaktion(HbvTraeger.Deckenbreite_m, ParseDbl(tbx_Flaechenmasse.Text))
        If Tbx_Grenz_Schwingung_Durchbiegung.Text = "" Then Tbx_Grenz_Schwingung_Durchbiegung.Text = "6"
        If Tbx_Grenz_Eigenfrequenz.Text = "" Then Tbx_Grenz_Eigenfrequenz.Text = "8"
        If Tbx_Grenz_Sondernachweis1.Text = "" Then Tbx_Grenz_Sondernachweis1.Text = "1.5"
        Tbx_Grenz_Sondernachweis2.Text = (100 ^ (f1 * ParseDbl(ComboBox_Daempfungsmasz.Text) - 1)).ToString("0.000")

        Lbl_Schwingungen_Steifigkeit_Em.Text = (HbvTraeger.EffSteifigkeitSpannrichtung / 1000).ToString("0.00")
        Tbx_DurchbiegungSchwingung.Text = w.ToString("0.00")
        Tbx_Eigenfrequenz.Text = f1.ToString("0.00")
        Tbx_Sondernachweis1.Text = w_F.ToString("0.000")
        Tbx_Sondernachweis2.Text = v.ToString("0.000")

        Dim Erfuellt() As Boolean = {w <= ParseDbl(Tbx_Grenz_Schwingung_Durchbiegung.Text), f1 >= ParseDbl(Tbx_Grenz_Eigenfrequenz.Text),
                                     w_F <= ParseDbl(Tbx_Grenz_Sondernachweis1.Text), v <= ParseDbl(Tbx_Grenz_Sondernachweis2.Text)}
        Dim Smileys() As PictureBox = {PictureBox_SmileySchwingungDurchbiegung, PictureBox_SmileySchwingungEigenfrequenz,
                                       PictureBox_SmileySchwingungEinzelkraft, PictureBox_SmileySchwingungImpuls}
        For i As Integer = 0 To 3
            Smileys(i).Image = ImageList_Smileys.Images(If(Erfuellt(i), 0, 1))
        Next
        Lbl_Schwingungen_NachweisOK.Visible = Not Erfuellt.Contains(False)
    End Sub

#End Region

End Class
