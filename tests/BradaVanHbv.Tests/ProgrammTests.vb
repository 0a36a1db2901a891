Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports PdfSharp.Pdf.IO

' libgdiplus is not safe for two test classes drawing at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Das Programm, einmal gestartet wie sein Start es tut: das Hauptfenster als Standardinstanz,
''' mit den Datendateien neben den Tests.
''' </summary>
Public Class Programm
    ''' <summary>
    ''' The single main window that every test class in the "Programm" collection shares. Its state
    ''' carries over from one test to the next, so each test either starts from Zuruecksetzen or
    ''' puts back what it changed.
    ''' </summary>
    Public ReadOnly Fenster As MainForm

    ''' <summary>
    ''' The paths are assigned before Show, so the Load event that Show raises on the first showing
    ''' already sees the test output folder as the program folder and its userdata subfolder.
    ''' </summary>
    Public Sub New()
        ' The My.Forms default instance is used rather than a new MainForm, so program code that
        ' reaches the main window through its default instance finds this same object.
        Fenster = BradaVan.Hbv.My.MyProject.Forms.MainForm
        Fenster.ExeDir = AppDomain.CurrentDomain.BaseDirectory
        Fenster.UserData_Dir = Fenster.ExeDir & "\userdata"
        Fenster.Show()
        ' Both hint dialogs are switched off after Show, so that later actions open only the
        ' messages a test expects and Quittiert counts. Tests that want to count a hint switch its
        ' flag on and off again themselves.
        Fenster.Flag_ZeigeVerbinderOptiDlg = False
        Fenster.Flag_ZeigeBrandschutzHinweisDlg = False
    End Sub

    ''' <summary>
    ''' Löst ein Ereignis eines Steuerelements aus, wie WinForms es tut, z.B. "OnLeave".
    ''' </summary>
    Public Shared Sub Ausloesen(ByVal Steuerelement As Control, ByVal Ereignis As String, ByVal e As EventArgs)
        ' Reflection finds the protected On… method by name on the control's runtime type and
        ' calls it with e, which runs the handlers attached to that event. A misspelt name makes
        ' GetMethod return Nothing, so Invoke fails with a NullReferenceException. An exception
        ' thrown inside a handler arrives wrapped in a TargetInvocationException.
        Steuerelement.GetType().GetMethod(Ereignis, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Steuerelement, {e})
    End Sub

    ''' <summary>
    ''' Wählt ein Register wie ein Klick auf seinen Reiter, womit ein neuer Besuch beginnt, und löst
    ''' sein "OnEnter" oder "OnLeave" aus.
    ''' </summary>
    Public Sub Besuchen(ByVal Seite As TabPage, ByVal Ereignis As String)
        ' The selected tab is never changed here. Tests that need the page to be the selected one,
        ' as the reinforced-concrete test does, set SelectedTab themselves.
        Dim Tabs As TabControl = Fenster.TabControl
        ' Selecting is raised with the page, its index, no cancel and the Selecting action, just
        ' as a click on the page's tab would raise it. Handlers of TabControl.Selecting therefore
        ' run before the page's own Enter or Leave.
        Ausloesen(Tabs, "OnSelecting", New TabControlCancelEventArgs(Seite, Tabs.TabPages.IndexOf(Seite), False, TabControlAction.Selecting))
        Ausloesen(Seite, Ereignis, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Führt eine Aktion aus und antwortet auf jedes Fenster, das sie öffnet, wie ein Benutzer: ein
    ''' Dateidialog speichert oder öffnet den vorgegebenen Namen oder die eingetippte Datei, eine
    ''' Meldung wird geschlossen, nachdem Ansehen sie gesehen hat. Gibt die Anzahl der Meldungen zurück.
    ''' </summary>
    Public Function Quittiert(ByVal Aktion As Action, Optional ByVal Ansehen As Action(Of Form) = Nothing, Optional ByVal Datei As String = Nothing) As Integer
        ' Anzahl counts only the dialogs that are closed as messages. Takte counts the timer ticks
        ' that found a file dialog during this one call.
        Dim Anzahl As Integer = 0
        Dim Takte As Integer = 0
        ' This is the Windows Forms timer, so Tick runs on the UI thread, and only while messages
        ' are pumped. It therefore fires while Aktion waits in a modal loop such as ShowDialog or
        ' a message box. An action that opens no dialog returns before any tick, and the result is
        ' 0.
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 ' The open forms are copied to a list first, because closing a
                                 ' dialog inside the loop changes Application.OpenForms.
                                 For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     ' Only modal forms other than the main window are answered.
                                     ' Non-modal windows are left open.
                                     If Dialog Is Fenster Or Not Dialog.Modal Then Continue For
                                     ' A dialog counts as a file dialog when some button in its
                                     ' control tree is labelled exactly "Save" or "Open". Every
                                     ' other modal form is treated as a message.
                                     Dim Annehmen As Button = Knoepfe(Dialog).FirstOrDefault(Function(b) b.Text = "Save" Or b.Text = "Open")
                                     If Annehmen Is Nothing Then
                                         ' Ansehen sees the message while it is still open, so it
                                         ' can read its controls or its text before Close runs.
                                         If Ansehen IsNot Nothing Then Ansehen(Dialog)
                                         Dialog.Close()
                                         Anzahl += 1
                                     Else
                                         ' Mono's file dialog can hang when it is answered before it has filled its list.
                                         Takte += 1
                                         ' Takte is not reset per dialog. The first file dialog is
                                         ' therefore accepted on the fifth tick, about 500 ms
                                         ' after the timer starts, and a second file dialog within
                                         ' the same action is accepted on its first tick.
                                         If Takte < 5 Then Continue For
                                         ' The path is typed into the first editable DropDown
                                         ' combo box next to the accept button. First throws when
                                         ' there is none. Without Datei, the dialog keeps the
                                         ' FileName the test preset.
                                         If Datei IsNot Nothing Then Annehmen.Parent.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Datei
                                         Annehmen.PerformClick()
                                     End If
                                 Next
                             End Sub
        ' The timer runs only for the duration of Aktion. Aktion returns only once every modal
        ' dialog it opened has been closed, so the count is complete when it is returned.
        Uhr.Start()
        Aktion()
        Uhr.Stop()
        Return Anzahl
    End Function

    ''' <summary>
    ''' Gibt einen Wert in ein Feld des Registers System ein und verlässt es; True, wenn er
    ''' angenommen wurde.
    ''' </summary>
    Public Function Eingeben(ByVal Feld As TextBox, ByVal Text As String) As Boolean
        ' Only the Validating event is raised, with a fresh CancelEventArgs. A handler that
        ' rejects the text sets Cancel, and a rejection message it opens is closed by Quittiert,
        ' whose count is discarded here.
        Feld.Text = Text
        Dim e As New CancelEventArgs
        Quittiert(Sub() Ausloesen(Feld, "OnValidating", e))
        Return Not e.Cancel
    End Function

    ''' <summary>
    ''' Der Ausgangszustand: Einfeldträger 6 m, Balken 12/22, nur das Eigengewicht als Last.
    ''' </summary>
    Public Sub Zuruecksetzen()
        ' The inner support is switched off before its position is set to 0. Span, height and
        ' width then bring the beam back to a 6 m single span of 12/22, and Lasten with no rows
        ' keeps only the self-weight.
        Fenster.CheckBox_System_Innenlager1.Checked = False
        Eingeben(Fenster.Tbx_System_Innenlager1, "0")
        Eingeben(Fenster.Tbx_System_Stuetzweite, "6")
        Eingeben(Fenster.Tbx_System_Balkenhoehe, "22")
        Eingeben(Fenster.Tbx_System_Balkenbreite, "12")
        Lasten()
    End Sub

    ''' <summary>
    ''' Trägt nach der Eigengewichtszeile die Lastzeilen ein (Lasttyp, Betrag, Position, Länge,
    ''' KLED, Kategorie als Index, psi0, psi1, psi2) und verlässt das Register Belastung; gibt die
    ''' Anzahl der Meldungen zurück.
    ''' </summary>
    Public Function Lasten(ParamArray Zeilen()() As Object) As Integer
        Dim Tabelle As DataGridView = Fenster.DataGridView_Belastung
        ' The first row, the self-weight, and the last row are kept. Everything between them is
        ' removed from index 1. For example, four rows need two removals and leave two rows.
        While Tabelle.Rows.Count > 2
            Tabelle.Rows.RemoveAt(1)
        End While
        For Each Werte() As Object In Zeilen
            ' Rows.Add returns the new row's index, which is used to fetch that row.
            Dim Zeile As DataGridViewRow = Tabelle.Rows(Tabelle.Rows.Add())
            ' Column 0 holds the load number, one more than the row index. The first user row sits
            ' at index 1 and gets 2, which is the number the tests check after rows are deleted.
            Zeile.Cells(0).Value = Zeile.Index + 1
            For i As Integer = 0 To 8
                ' Values 0 to 8 fill cells 1 to 9. Only value 5, the category, is given as an
                ' index and is replaced by the matching text from the combo list. For example, 0
                ' gives the first category that new rows offer.
                Zeile.Cells(i + 1).Value = If(i = 5, Kategorien()(Werte(i)), Werte(i))
            Next
        Next
        ' Leaving the load tab makes the program build its load cases from the grid. The returned
        ' count is that of the messages the leave raised, for example 1 when there is no variable
        ' load.
        Return Quittiert(Sub() Besuchen(Fenster.TabPage_Belastung, "OnLeave"))
    End Function

    ''' <summary>
    ''' Die Lastkategorien, die neue Zeilen der Lasttabelle anbieten.
    ''' </summary>
    Public Function Kategorien() As DataGridViewComboBoxCell.ObjectCollection
        ' Column 6 is the category column, the same cell that Lasten fills from value 5. Its
        ' template's items are the texts that new rows offer.
        Return CType(Fenster.DataGridView_Belastung.Columns(6).CellTemplate, DataGridViewComboBoxCell).Items
    End Function

    ''' <summary>
    ''' Der Text einer Meldung, wie Monos Meldungsfenster ihn hält.
    ''' </summary>
    Public Shared Function Meldungstext(ByVal Meldung As Form) As String
        ' The private field is read by reflection. A message form without a field of that name
        ' makes GetField return Nothing, and GetValue then throws.
        Return Meldung.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Meldung)
    End Function

    ''' <summary>
    ''' Führt eine Aktion aus, die config.xml schreibt, gibt die geschriebene Zeile "Defaultdaten"
    ''' zurück und stellt die Datei wieder her, wie sie war.
    ''' </summary>
    Public Function Konfiguration(ByVal Aktion As Action) As DataRow
        Dim Datei As String = Fenster.UserData_Dir & "\config.xml"
        ' The previous bytes are kept exactly. Nothing stands for "no file yet", which the Finally
        ' block turns back into a deletion.
        Dim Vorher() As Byte = If(File.Exists(Datei), File.ReadAllBytes(Datei), Nothing)
        Try
            Aktion()
            Dim Daten As New DataSet
            ' The whole text is read first and parsed from a StringReader, so no file handle stays
            ' open when the Finally block rewrites or deletes the file.
            Daten.ReadXml(New StringReader(File.ReadAllText(Datei)))
            Return Daten.Tables("Defaultdaten").Rows(0)
        Finally
            ' This runs even when the action or the reading throws, so config.xml is never left
            ' changed. The returned row belongs to the in-memory DataSet and stays readable
            ' afterwards.
            If Vorher Is Nothing Then File.Delete(Datei) Else File.WriteAllBytes(Datei, Vorher)
        End Try
    End Function

    Private Shared Function Knoepfe(ByVal Behaelter As Control) As IEnumerable(Of Button)
        ' The search is recursive and depth-first, in Controls order. The children of a button are
        ' not searched.
        Return Behaelter.Controls.Cast(Of Control).SelectMany(Function(c) If(TypeOf c Is Button, {CType(c, Button)}, Knoepfe(c)))
    End Function

    Public Function Nutzlast(ByVal Betrag As String) As Object()
        ' A uniform load of the given magnitude, in the same nine-value order that Lasten expects:
        ' no position, no length, KLED mittel, the first category, and psi values 0.7, 0.5 and
        ' 0.3.
        Return {Fenster.Sprache.String_Gleichlast, Betrag, Nothing, Nothing, Fenster.Sprache.String_mittel, 0, "0.7", "0.5", "0.3"}
    End Function
End Class

''' <summary>
''' xUnit creates one Programm for all classes that name this collection, passes it to their
''' constructors, and runs those classes one after another.
''' </summary>
<CollectionDefinition("Programm")>
Public Class ProgrammSammlung
    Implements ICollectionFixture(Of Programm)
End Class

''' <summary>
''' Das Hauptfenster mit dem Rechenkern, so wie das Programm beide verbindet.
''' </summary>
<Collection("Programm")>
Public Class ProgrammTests
    Private ReadOnly P As Programm
    Private ReadOnly F As MainForm

    Public Sub New(ByVal Programm As Programm)
        P = Programm
        F = Programm.Fenster
        ' xUnit builds a new test object for each test, so every test starts from the 6 m single
        ' span with 12/22 and only the self-weight.
        P.Zuruecksetzen()
    End Sub

    <Fact>
    Public Sub Programm_startet_zum_Hauptfenster_mit_dem_Eigengewicht()
        Assert.True(F.Visible)
        Assert.StartsWith(F.Sprache.String_Bemessungsprogramm, F.Text)
        Assert.Equal(Enums.Bemessungsnormen.EC5, F.HbvTraeger.Bemessungsnorm)
        Assert.Equal(F.Sprache.String_Eigengewicht, F.DataGridView_Belastung.Rows(0).Cells(10).Value)
        ' 7 cm Beton, 12/22 Holz mit 5 kN/m³ bei 1 m Achsabstand
        Assert.Equal(0.07 * 25 + 0.12 * 0.22 * 5, F.HbvTraeger.Lastfaelle(0).Betrag, 2)
        Assert.True(F.EtaPanel_Verbinder_RandSpannung.Value > 0)
        ' Vier Abstandsbereiche: die Felder V bis X sind gesperrt.
        Assert.True(F.NumUp04.Enabled)
        ' The fifth spacing field is disabled while the fourth is enabled, which shows that four
        ' spacing ranges are active at start.
        Assert.False(F.NumUp05.Enabled)
    End Sub

    <Fact>
    Public Sub Einfeldtraeger_gibt_die_Schnittgroessen_und_die_Ausnutzung()
        P.Lasten(P.Nutzlast("2.0"))
        Dim Q As Lastfall = F.HbvTraeger.Lastfaelle(1)
        ' Index 50 is shown as 1.500 m on the 6 m span, so index 100 is midspan and index 0 is the
        ' support.
        Dim Mitte As Zustandsvektor = Q.CharakteristischeSchnittgroessen_t0(100)
        ' q = 2 kN/m² auf 1 m Achsabstand, l = 6 m: M = q·l²/8 = 9 kNm, V = q·l/2 = 6 kN
        Assert.Equal(9000000.0, Mitte.Moment_Holz + Mitte.Moment_Beton + Mitte.Normalkraft_Holz * F.HbvTraeger.Schwerpunktabstand, 0)
        Assert.Equal(6000.0, Q.CharakteristischeSchnittgroessen_t0(0).Querkraft_Holz, 0)
        Assert.True(F.HbvTraeger.MaxEtaRand_t0 > 1)

        P.Eingeben(F.Tbx_System_Balkenhoehe, "30")
        P.Eingeben(F.Tbx_System_Balkenbreite, "20")
        ' Only Enter of the connector tab is raised, without a Selecting. The utilisations for
        ' both times are still recalculated for the larger 20/30 section.
        P.Besuchen(F.TabPage_Verbinderanordnung, "OnEnter")
        Assert.True(F.HbvTraeger.MaxEtaRand_t0 < 1)
        Assert.True(F.HbvTraeger.MaxEtaRand_too < 1)
    End Sub

    <Theory>
    <InlineData(Enums.Ueberlagerungsnorm.EC0, 1.35, 1.5 * 0.7, "1.35*(LF1) + 1.5*LF3 + 1.5*0.7*LF2")>
    <InlineData(Enums.Ueberlagerungsnorm.SIA260, 1.35, 0.7, "1.35*(LF1) + 1.5*LF3 + 1.5*0.7*LF2")>
    <InlineData(Enums.Ueberlagerungsnorm.NTC, 1.3, 1.5 * 0.7, "1.3*(LF1) + 1.5*LF3 + 1.5*0.7*LF2")>
    Public Sub Lastkombinationen_waehlen_die_massgebende(ByVal Norm As Enums.Ueberlagerungsnorm, ByVal GammaG As Double, ByVal FaktorBegleit As Double, ByVal Name As String)
        ' Zwei gleiche Nutzlasten: die kurze (kmod 0.9) führt, die mittlere begleitet mit psi0 = 0.7.
        P.Lasten(P.Nutzlast("2.0"), {F.Sprache.String_Gleichlast, "2.0", Nothing, Nothing, F.Sprache.String_kurz, 0, "0.6", "0.2", "0"})
        F.HbvTraeger.UeberlagerungsNorm = Norm
        F.HbvTraeger.Berechnung()
        Dim M = Function(Lf As Integer) F.HbvTraeger.Lastfaelle(Lf).CharakteristischeSchnittgroessen_t0(100).Moment_Holz
        Dim Kombi As Lastkombination = F.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment
        Assert.Equal(Name, Kombi.Name)
        ' The expected moment rebuilds the combination from the characteristic midspan moments.
        ' For SIA260 the accompanying factor is 0.7, although the name shows the same 1.5*0.7 text
        ' as the other codes.
        Assert.Equal(GammaG * M(0) + 1.5 * M(2) + FaktorBegleit * M(1), Kombi.Schnittgroessen_t0(100).Moment_Holz, 0)
        ' The combination code is put back because the window is shared with later tests.
        F.HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.EC0
    End Sub

    <Fact>
    Public Sub Lastzeilen_werden_Lastfaelle_und_Zeilen_loeschen_nummeriert_neu()
        ' Zero messages means both rows were accepted. The point load of 5 sits at 2 m with KLED
        ' kurz and the second category.
        Assert.Equal(0, P.Lasten(P.Nutzlast("2.0"), {F.Sprache.String_Einzellast, "5", "2", Nothing, F.Sprache.String_kurz, 1, "0.7", "0.5", "0.3"}))
        Dim Einzel As Lastfall = F.HbvTraeger.Lastfaelle(2)
        Assert.Equal(Enums.Lastart.Einzellast, Einzel.Lastart)
        Assert.Equal(Enums.KLED.kurz, Einzel.KLED)
        ' The second category in the combo list gives Lastkategorie 2.
        Assert.Equal(2, Einzel.Lastkategorie)
        ' 5 kN bei 2 m auf 6 m: A = 5·4/6
        Assert.Equal(5000.0 * 4 / 6, Einzel.EinfeldtraegerSchnittgroessen.A, 3)

        F.DataGridView_Belastung.ClearSelection()
        ' Selecting one cell of row 1 marks the uniform load for deletion. The point load then
        ' moves up to row 1 and is renumbered 2.
        F.DataGridView_Belastung.Rows(1).Cells(2).Selected = True
        Programm.Ausloesen(F.btn_Belastung_ZeileLoeschen, "OnClick", EventArgs.Empty)
        Assert.Equal(2, F.HbvTraeger.Lastfaelle.Count)
        Assert.Equal(2, F.DataGridView_Belastung.Rows(1).Cells(0).Value)
        Assert.Equal(Enums.Lastart.Einzellast, F.HbvTraeger.Lastfaelle(1).Lastart)
        ' Eine gewählte Kategorie bringt ihre Beiwerte mit: Kategorie C, 0.7 / 0.7 / 0.6.
        F.DataGridView_Belastung.Rows(1).Cells(6).Value = P.Kategorien()(2)
        ' Picking the third category writes its psi values into cells 7 to 9. Cell 9, psi2,
        ' becomes "0.6".
        Assert.Equal("0.6", F.DataGridView_Belastung.Rows(1).Cells(9).Value)
        ' Ohne veränderliche Last wird darauf hingewiesen.
        Assert.Equal(1, P.Lasten())
    End Sub

    <Fact>
    Public Sub Register_System_weist_falsche_Werte_ab()
        ' Text that is not a number, a plate of 3 cm and a beam 4 cm wide are all refused, and the
        ' plate keeps its 70 mm.
        Assert.False(P.Eingeben(F.Tbx_System_Plattendicke, "abc"))
        Assert.False(P.Eingeben(F.Tbx_System_Plattendicke, "3"))
        Assert.False(P.Eingeben(F.Tbx_System_Balkenbreite, "4"))
        Assert.Equal(70.0, F.HbvTraeger.BetonPlatte.Plattendicke)
        ' A comma is accepted as the decimal separator, and the entry is in centimetres: 8,5 cm is
        ' stored as 85 mm.
        Assert.True(P.Eingeben(F.Tbx_System_Plattendicke, "8,5"))
        Assert.Equal(85.0, F.HbvTraeger.BetonPlatte.Plattendicke)
        Assert.True(P.Eingeben(F.Tbx_System_Plattendicke, "7"))
    End Sub

    <Fact>
    Public Sub Stuetzweite_des_Registers_System_erreicht_die_Tragfaehigkeit()
        P.Lasten(P.Nutzlast("2.0"))
        ' The self-weight is read back from the grid row rather than recomputed.
        Dim g As Double = ParseDbl(F.DataGridView_Belastung.Rows(0).Cells(2).Value)
        ' Ohne Umweg über die Belastung: V = (1.35·g + 1.5·q)·l/2 für l = 5 m.
        Assert.True(P.Eingeben(F.Tbx_System_Stuetzweite, "5"))
        Programm.Ausloesen(F.TabPage_Tragfaehigkeit, "OnEnter", EventArgs.Empty)
        ' With g = 1.882, (1.35·1.882 + 1.5·2.0)·5/2 = 13.852 kN, stored at the support as about
        ' 13,852 N.
        Assert.Equal((1.35 * g + 1.5 * 2.0) * 5 / 2 * 1000, F.CurveQuerkraftHolz.Curve(0), 0)
        ' Die maßgebende Kombination steht im Register.
        Assert.Equal("1.35*(LF1) + 1.5*LF2", F.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text)
        ' Komma und Punkt ergeben dieselbe Stützweite.
        P.Eingeben(F.Tbx_System_Stuetzweite, "4,5")
        ' "4,5" and "4.5" both give 4500 mm. The load case receives the same span as a Single.
        Assert.Equal(4500.0, F.HbvTraeger.Stuetzweite)
        P.Eingeben(F.Tbx_System_Stuetzweite, "4.5")
        Assert.Equal(4500.0, F.HbvTraeger.Stuetzweite)
        Assert.Equal(4500.0F, F.HbvTraeger.Lastfaelle(1).Stuetzweite)
    End Sub

    <Fact>
    Public Sub Eigengewicht_und_Schwindmass_folgen_dem_Register_System()
        ' The shrinkage text is set before Lasten so that leaving the load tab takes it over.
        F.Tbx_Belastung_Endschwindmass.Text = "-0.8"
        P.Lasten(P.Nutzlast("2.0"))
        P.Eingeben(F.Tbx_System_Plattendicke, "8")
        ' 8 cm Beton, 12/22 Holz mit 5 kN/m³ bei 1 m Achsabstand
        Assert.Equal((0.08 * 25 + 0.12 * 0.22 * 5).ToString("0.00"), F.DataGridView_Belastung.Rows(0).Cells(2).Value)
        ' The entry -0.8 is stored as -0.0008.
        Assert.Equal(-0.0008, F.HbvTraeger.BetonPlatte.Schwindmass, 9)

        ' Gelöscht, kommt es als neue Zeile 1 vor die Lasten des Benutzers zurück.
        F.DataGridView_Belastung.ClearSelection()
        F.DataGridView_Belastung.Rows(0).Cells(2).Selected = True
        ' The self-weight row is deleted. Entering the load tab again puts it back as row 0, with
        ' the user load at row 1 numbered 2.
        Programm.Ausloesen(F.btn_Belastung_ZeileLoeschen, "OnClick", EventArgs.Empty)
        Programm.Ausloesen(F.TabPage_Belastung, "OnEnter", EventArgs.Empty)
        Assert.Equal(F.Sprache.String_Eigengewicht, F.DataGridView_Belastung.Rows(0).Cells(10).Value)
        Assert.Equal("2.0", F.DataGridView_Belastung.Rows(1).Cells(2).Value)
        Assert.Equal(2, F.DataGridView_Belastung.Rows(1).Cells(0).Value)
        ' The start values of shrinkage and plate thickness are restored for later tests.
        F.Tbx_Belastung_Endschwindmass.Text = "-0,50"
        P.Eingeben(F.Tbx_System_Plattendicke, "7")
    End Sub

    <Fact>
    Public Sub Verbinderreihen_passen_in_die_Balkenbreite()
        F.CheckBox_Verbinder_paarweise.Checked = False
        ' A 12 cm beam offers four single rows of connectors but only two when they are paired,
        ' and a 20 cm beam offers four paired rows.
        Assert.Equal(4, F.Cbx_Verbinder_Reihenanzahl.Items.Count)
        F.CheckBox_Verbinder_paarweise.Checked = True
        Assert.Equal(2, F.Cbx_Verbinder_Reihenanzahl.Items.Count)
        P.Eingeben(F.Tbx_System_Balkenbreite, "20")
        Assert.Equal(4, F.Cbx_Verbinder_Reihenanzahl.Items.Count)
    End Sub

    <Fact>
    Public Sub Schwingungsnachweis_vergleicht_mit_den_Grenzwerten()
        P.Lasten(P.Nutzlast("2.0"))
        P.Besuchen(F.TabPage_Gebrauchstauglichkeit, "OnEnter")
        Programm.Ausloesen(F.Btn_Schwingungsnachweis, "OnClick", EventArgs.Empty)
        ' EI je m Breite aus der Durchbiegung unter 10 N in Feldmitte: F·l³/(48·w), l = 6 m.
        Dim Last As New Einzellast(1, 10, 3000, False, Enums.KLED.kurz, 0, 1, 1, 1, "", 6000, 1000)
        Dim w10N As Double = New Statik.Verbundtraegerschnittgroessen(F.HbvTraeger, Last, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit).Durchbiegung(100)
        ' EI = F·l³/(48·w) in N·mm², divided by 10⁶ to give N·m² per metre width. It is shown in
        ' kN·m², hence the further division by 1000.
        Dim EI As Double = 10 * 6000.0 ^ 3 / (48 * w10N) / 1000000
        Assert.Equal((EI / 1000).ToString("0.00"), F.Lbl_Schwingungen_Steifigkeit_Em.Text)
        ' w/F in mm/kN, quer die Platte mit 30 GPa · 0.07³/12.
        Dim EIb As Double = 30000000000.0 * 0.07 ^ 3 / 12
        Dim d As Double = 6 / 1.1 * (EI / EIb) ^ 0.25
        Assert.Equal(6 ^ 3 / (48 * EI * d) * 1000000, ParseDbl(F.Tbx_Sondernachweis1.Text), 3)
        Dim w As Double = F.HbvTraeger.VerformungSchwingungWinstQperm
        ' For example, w = 8 mm gives f1 = 5/√0.64 = 6.25 Hz.
        Dim f1 As Double = 5 / Math.Sqrt(0.08 * w)
        Assert.Equal(w.ToString("0.00"), F.Tbx_DurchbiegungSchwingung.Text)
        Assert.Equal(f1.ToString("0.00"), F.Tbx_Eigenfrequenz.Text)
        ' v = 4·(0.4 + 0.6·n40)/(m·b·l + 200) für b = 4 m
        Dim m As Double = ParseDbl(F.tbx_Flaechenmasse.Text)
        Dim n40 As Double = (((40 / f1) ^ 2 - 1) * (4 / 6) ^ 4 * EI / EIb) ^ 0.25
        Assert.Equal(4 * (0.4 + 0.6 * n40) / (m * 4 * 6 + 200), ParseDbl(F.Tbx_Sondernachweis2.Text), 3)
        ' Das Dämpfungsmaß 0,025 des Registers, mit Komma geschrieben.
        Assert.Equal((100 ^ (f1 * 0.025 - 1)).ToString("0.000"), F.Tbx_Grenz_Sondernachweis2.Text)
        ' Der schlanke Balken erfüllt die Durchbiegungsgrenze von 6 mm nicht.
        Assert.True(F.HbvTraeger.VerformungSchwingungWinstQperm > 6)
        Assert.False(F.Lbl_Schwingungen_NachweisOK.Visible)
    End Sub

    <Fact>
    Public Sub Stahlbetonnachweis_nach_dem_Omega_Verfahren()
        P.Lasten(P.Nutzlast("2.0"))
        F.TabControl.SelectedTab = F.TabPage_Stahlbeton
        ' The page is made the selected tab before Enter, and only Enter is raised.
        Programm.Ausloesen(F.TabPage_Stahlbeton, "OnEnter", EventArgs.Empty)
        ' 7 cm Platte, c = 20 mm, Ø 6: d = 70 - 20 - 3 = 47 mm, zs = 47 - 35 = 12 mm, b = 1000 mm,
        ' fcd = 0.85·20/1.5; das Moment um die Bewehrung.
        Dim Med As Double = ParseDbl(F.Lbl_Stb_Med.Text) * 1000000
        Dim Ned As Double = ParseDbl(F.Lbl_Stb_Ned.Text) * 1000
        ' The moment is taken about the reinforcement: Med − Ned·zs with zs = 12 mm, divided by
        ' b·d²·fcd with b = 1000 mm and d = 47 mm.
        Dim mue As Double = (Med - Ned * 12) / (1000 * 47 ^ 2 * 0.85 * 20 / 1.5)
        Assert.Equal(mue, ParseDbl(F.Tbx_Stb_MuehEds.Text), 2)
        Dim Zeilen = New DatenTests().Omegatabelle()
        ' The first table row whose μ exceeds mue is found. ω is interpolated linearly between
        ' that row and the one before, so mue must lie above the first row and below the last.
        Dim i As Integer = Zeilen.FindIndex(Function(z) z(0) > mue)
        Dim omega As Double = Zeilen(i - 1)(1) + (Zeilen(i)(1) - Zeilen(i - 1)(1)) * (mue - Zeilen(i - 1)(0)) / (Zeilen(i)(0) - Zeilen(i - 1)(0))
        ' As = (ω·b·d·fcd + Ned)/fyd, in cm²/m
        Assert.Equal((omega * 1000 * 47 * 0.85 * 20 / 1.5 + Ned) / 435 / 100, ParseDbl(F.Tbx_ErfAs.Text), 1)
        Assert.True(F.Lbl_Stb_NachweisOK.Visible)

        ' c = 35 mm und Ø 10 lassen d = 30 mm: der Querschnitt ist zu klein, ohne Meldungsfenster.
        Assert.Equal(0, P.Quittiert(Sub()
                                        ' Setting the combo texts runs their change handlers,
                                        ' which recalculate. Zero from Quittiert means no message
                                        ' window opened.
                                        F.Cbx_Stb_Betondeckung.Text = "35"
                                        F.Cbx_Stb_StabdurchmesserLaengs.Text = "10"
                                    End Sub))
        Assert.True(ParseDbl(F.Tbx_Stb_MuehEds.Text) > 0.37)
        Assert.Equal(F.Sprache.String_Betonquerschnitt_zu_gering, F.Lbl_Stb_Warnung.Text)
        Assert.False(F.Lbl_Stb_NachweisOK.Visible)
        ' Cover and bar diameter are put back, and the first tab is selected again for later
        ' tests.
        F.Cbx_Stb_Betondeckung.Text = "20"
        F.Cbx_Stb_StabdurchmesserLaengs.Text = "6"
        F.TabControl.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Hinweise_und_Meldungen_einmal_je_Besuch()
        ' Unter Mono kommt Enter wieder, wenn der Fokus in das Register geht.
        F.Flag_ZeigeBrandschutzHinweisDlg = True
        Dim Brandschutz As Action = Sub()
                                        P.Besuchen(F.TabPage_Brandschutz, "OnEnter")
                                        Programm.Ausloesen(F.TabPage_Brandschutz, "OnEnter", EventArgs.Empty)
                                    End Sub
        Assert.Equal(1, P.Quittiert(Brandschutz))
        Assert.Equal(1, P.Quittiert(Brandschutz))
        F.Flag_ZeigeBrandschutzHinweisDlg = False
        ' Nur das Eigengewicht: die Meldung einmal, auch wenn Leave wiederkommt.
        Assert.Equal(1, P.Quittiert(Sub()
                                        ' With only the self-weight, the message comes once,
                                        ' although Leave is raised by Lasten and then once more.
                                        P.Lasten()
                                        Programm.Ausloesen(F.TabPage_Belastung, "OnLeave", EventArgs.Empty)
                                    End Sub))
    End Sub

    <Fact>
    Public Sub Durchbiegungsnachweis_gegen_l_durch_300()
        P.Lasten(P.Nutzlast("2.0"))
        P.Besuchen(F.TabPage_Gebrauchstauglichkeit, "OnEnter")
        Dim w = Function(Lf As Integer) F.HbvTraeger.Lastfaelle(Lf).CharakteristischeSchnittgroessen_t0(100).Verformung
        ' w,inst,rare = w,G,inst + w,Q,inst in Feldmitte gegen l/300 = 20 mm
        Assert.Equal(Math.Round(100 * (w(0) + w(1)) / 20), F.EtaPanel_Durchbiegungsnachweis1.Value)
        ' w,Q von Hand: 5·q·l⁴/(384·EI) mit der mittleren Biegesteifigkeit des Verbundträgers
        Dim EI As Double = F.HbvTraeger.EffSteifigkeitSpannrichtung * 1000000.0
        ' q = 2 kN/m² on 1 m is 2 N/mm, and EI is converted to N·mm². The hand value must agree
        ' within 3 %.
        Assert.InRange(w(1) / (5 * 2 * 6000.0 ^ 4 / (384 * EI)), 0.97, 1.03)
        ' Nur das Eigengewicht: w,net,fin,perm ist die Enddurchbiegung aus g, nicht 0.
        P.Lasten()
        P.Besuchen(F.TabPage_Gebrauchstauglichkeit, "OnEnter")
        Assert.True(F.EtaPanel_Durchbiegungsnachweis2.Value > 0)
        ' Nutzungsklasse 2: E,mean,fin = E,mean / (1 + kdef) mit kdef = 0,8.
        F.Cbx_System_Nkl.SelectedIndex = 1
        P.Besuchen(F.TabPage_System, "OnLeave")
        Assert.Equal(F.HbvTraeger.Holzbalken.E_Mean_t0 / 1.8, F.HbvTraeger.Holzbalken.E_Mean_too, 1)
        F.Cbx_System_Nkl.SelectedIndex = 0
        P.Besuchen(F.TabPage_System, "OnLeave")
    End Sub

    <Fact>
    Public Sub Brandschutznachweis_R60_nutzt_mehr_aus_als_R30()
        P.Lasten(P.Nutzlast("2.0"))
        F.Cbx_BS_Dauer.SelectedIndex = 0
        P.Besuchen(F.TabPage_Brandschutz, "OnEnter")
        Dim Rand As Double = F.EtaPanel_BS_Randspannung.Value
        Dim Schub As Double = F.EtaPanel_BS_Schubspannung.Value
        Assert.True(Rand > 0)
        ' Changing the duration alone recalculates the fire check, without entering the tab again.
        F.Cbx_BS_Dauer.SelectedIndex = 1
        Assert.True(F.EtaPanel_BS_Randspannung.Value > Rand)
        Assert.True(F.EtaPanel_BS_Schubspannung.Value > Schub)
        F.Cbx_BS_Dauer.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Trittschall_aus_der_Matrix_uebernehmen()
        ' The matrix has build-ups in its rows and floor types in its columns, so build-up 1 with
        ' type 2 reads row 1, column 2.
        F.ImageCmbDeckentypen.SelectedIndex = 2
        F.ImageCmbAufbauten.SelectedIndex = 1
        Programm.Ausloesen(F.Btn_SS_Uebernehmen, "OnClick", EventArgs.Empty)
        ' Zeile = Aufbau, Spalte = Deckentyp
        Assert.Equal(CStr(New DatenTests().Tabelle("tsdmatrix.xml").Rows(1)(2)), F.Tbx_Schall_Ln_w.Text)
        F.Tbx_Schall_Ln_w.Text = "0"
    End Sub

    <Fact>
    Public Sub Empfehlungen_zur_Durchbiegung_nach_der_Bemessungsnorm()
        Dim Tabelle As DataTable = Nothing
        ' Ansehen takes the table from the dialog's first control before Quittiert closes it, and
        ' exactly one such dialog opens.
        Assert.Equal(1, P.Quittiert(Sub() Programm.Ausloesen(F.Btn_EmpfehlungDurchbiegung, "OnClick", EventArgs.Empty),
                                    Sub(Dlg) Tabelle = CType(Dlg.Controls(0), DataGrid).DataSource))
        ' Eurocode 5: die Tabelle "ec" mit den Texten der Sprache
        Dim ec As DataRow = New DatenTests().Tabelle("empfehlungen.xml", "ec").Rows(0)
        Assert.Equal(ec("german"), Tabelle.Rows(0)(0))
        Assert.Equal(ec(0), Tabelle.Rows(0)(1))
        Assert.Equal("w inst", Tabelle.Columns(1).ColumnName)
    End Sub

    <Fact>
    Public Sub Info_zeigt_Programmname_und_Version()
        Dim Texte As New List(Of String)
        ' The texts of all top-level controls in the info dialog are collected before it closes.
        P.Quittiert(Sub() F.MenuItem_Info.PerformClick(), Sub(Dlg) Texte.AddRange(Dlg.Controls.Cast(Of Control).Select(Function(c) c.Text)))
        Assert.Contains(F.Sprache.Splash_Programmbezeichnung, Texte)
        Assert.Contains(F.Sprache.Splash_Version & " " & MainForm.Version, Texte)
    End Sub

    <Fact>
    Public Sub Mehrfeldtraeger_Biegezugbewehrung_und_Steifigkeitsiteration()
        P.Lasten(P.Nutzlast("2.0"))
        F.CheckBox_System_Innenlager1.Checked = True
        ' Inner support 1 is placed at 3 m, midway on the 6 m span.
        Assert.True(P.Eingeben(F.Tbx_System_Innenlager1, "3"))
        ' Beim Verlassen der Verbinderanordnung wird gerechnet und auf die Iteration hingewiesen.
        Assert.Equal(1, P.Quittiert(Sub() P.Besuchen(F.TabPage_Verbinderanordnung, "OnLeave")))
        ' zs is 10 mm, and the concrete calculation then gives the required support reinforcement.
        F.Tbx_zs1.Text = "10"
        Programm.Ausloesen(F.ZustandI_Btn_Berechnung, "OnClick", EventArgs.Empty)
        Dim Platte As Betonplatte = F.HbvTraeger.BetonPlatte
        Assert.True(F.Flag_StuetzbewehrungBerechnet)
        Assert.True(Platte.ErfStuetzBew(100) > 0)
        Assert.Equal(0.0, Platte.ErfStuetzBew(0))
        ' The curve holds the array itself, not a copy, so changes to ErfStuetzBew show without
        ' rebuilding it.
        Assert.Same(Platte.ErfStuetzBew, F.CurveErfAs.Curve)

        ' Gewählt: 20 % mehr als erforderlich, von 2 m bis 4 m.
        F.Tbx_Stuetzbewehrung_As1.Text = (Platte.ErfStuetzBew(100) * 1.2 / 100).ToString("0.00")
        F.Tbx_Stuetzbewehrung_As1von.Text = "2"
        F.Tbx_Stuetzbewehrung_As1bis.Text = "4"
        ' With the range from 2 m to 4 m, index 100 at 3 m lies inside it and index 0 at the
        ' support outside, which gives 0.
        Programm.Ausloesen(F.Btn_Stuetzbewehrung_As_uebernehmen, "OnClick", EventArgs.Empty)
        Assert.Equal(ParseDbl(F.Tbx_Stuetzbewehrung_As1.Text) * 100, Platte.VorhStuetzBew(100), 2)
        Assert.Equal(0.0F, Platte.VorhStuetzBew(0))
        Assert.Equal(10.0F, Platte.VorhZsStuetzbewehrung(100))
        Assert.Same(Platte.VorhStuetzBew, F.CurveErfAs.Deckungslinie)

        ' The connector calculation iterates the stiffness with the reinforcement just applied.
        Programm.Ausloesen(F.Btn_Verbinderanordnung_Berechnung, "OnClick", EventArgs.Empty)
        Assert.True(F.Flag_IterationDone)
        ' Über dem Innenlager reißt die Platte, ihre Biegesteifigkeit sinkt unter die im Feld.
        Assert.True(Platte.BiegeSteifigkeit_t0(100) < Platte.BiegeSteifigkeit_t0(25))
    End Sub

    <Fact>
    Public Sub Projektdatei_wird_gespeichert_und_wieder_geoeffnet()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".hbv")
        P.Eingeben(F.Tbx_System_Balkenhoehe, "30")
        P.Lasten(P.Nutzlast("2.5"))
        F.Tbx_Schall_Ln_w.Text = "55"
        ' The save dialog opens with this name preset, and Quittiert accepts it without typing.
        F.SaveFileDlg.FileName = Datei
        P.Quittiert(Sub() F.MenuItem_save.PerformClick())

        P.Zuruecksetzen()
        F.Tbx_Schall_Ln_w.Text = "0"
        ' Opening works only from the first tab, so it is selected after Zuruecksetzen has entered
        ' data on other tabs.
        F.TabControl.SelectedIndex = 0
        F.OpenFileDlg.FileName = Datei
        ' The open dialog accepts the preset name. The values asserted afterwards come from the
        ' file, not from the reset state.
        P.Quittiert(Sub() F.MenuItem_open.PerformClick())
        Assert.Equal(300.0, F.HbvTraeger.Holzbalken.Balkenhoehe)
        Assert.Equal(2, F.HbvTraeger.Lastfaelle.Count)
        Assert.Equal(2.5F, F.HbvTraeger.Lastfaelle(1).Betrag)
        Assert.Equal("2.5", F.DataGridView_Belastung.Rows(1).Cells(2).Value)
        Assert.Equal("55", F.Tbx_Schall_Ln_w.Text)
        ' Eine Lastzeile, die sich nicht lesen lässt, meldet das Programm.
        File.WriteAllText(Datei, File.ReadAllText(Datei).Replace("<betrag>2.5</betrag>", "<betrag>x</betrag>"))
        Dim Text As String = Nothing
        Assert.Equal(1, P.Quittiert(Sub() F.MenuItem_open.PerformClick(), Sub(Dlg) Text = Programm.Meldungstext(Dlg)))
        Assert.Equal(F.Sprache.EM_LoadingFileFailed, Text)
        File.Delete(Datei)
    End Sub

    <Fact>
    Public Sub Sprachwechsel_zeigt_die_Lasten_in_der_neuen_Sprache()
        P.Lasten(P.Nutzlast("2.0"))
        ' Switching the language rewrites the grid texts, so the helpers that read the Sprache
        ' strings find them in English.
        F.EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("english", F.Sprache.Sprache)
        Assert.Equal(F.Sprache.String_Gleichlast, F.DataGridView_Belastung.Rows(1).Cells(1).Value)
        Assert.Equal(F.Sprache.String_mittel, F.DataGridView_Belastung.Rows(1).Cells(5).Value)
        ' Rows entered with the English texts are accepted without a message and give the
        ' self-weight plus one load.
        Assert.Equal(0, P.Lasten(P.Nutzlast("2.0")))
        Assert.Equal(2, F.HbvTraeger.Lastfaelle.Count)
        F.DeutschToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub Dxf_Export_des_Verbinderquerschnitts()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".dxf")
        P.Eingeben(F.Tbx_System_Balkenbreite, "20")
        F.SaveFileDialog_dxf.FileName = Datei
        P.Quittiert(Sub() Programm.Ausloesen(F.ContextMenuStrip_DXF, "OnItemClicked", New ToolStripItemClickedEventArgs(F.ContextMenuStrip_DXF.Items(0))))
        Dim Zeilen() As String = File.ReadAllLines(Datei)
        Assert.Equal("EOF", Zeilen.Last())
        ' Querschnitt mit den Verbindern auf ihrer eigenen Ebene.
        Assert.Contains("ENTITIES", Zeilen)
        Assert.Contains("ScrewLayer", Zeilen)
        ' Der Balken, 200 mm breit, mittig unter der 1000 mm breiten Platte: x von 400 bis 600.
        Assert.Contains("400.00000", Zeilen)
        Assert.Contains("600.00000", Zeilen)
        ' Jede Ebene nennt unter dem Gruppencode 6 ihren Linientyp.
        Dim Ebenen = Enumerable.Range(0, Zeilen.Length).Where(Function(i) Zeilen(i) = "AcDbLayerTableRecord").ToList()
        Assert.Equal(4, Ebenen.Count)
        ' From each record the search runs forward to the next group code "  6". The line after it
        ' must name the line type CONTINUOUS.
        Assert.All(Ebenen, Sub(i) Assert.Equal("CONTINUOUS", Zeilen(Array.IndexOf(Zeilen, "  6", i) + 1)))
        File.Delete(Datei)
    End Sub

    <Fact>
    Public Sub Drucken_fuellt_mehrere_Seiten_und_laesst_abgewaehlte_Abschnitte_weg()
        Dim Abschnitte As CheckBox() = {F.CheckBox_SchwingungDrucken, F.CheckBox_StbDrucken, F.CheckBox_BrandschutzDrucken, F.CheckBox_SchallschutzDrucken}
        ' The page count of a printout with all sections is compared to one with the four optional
        ' sections unchecked. The boxes are checked again before the asserts.
        Dim Alle As Integer = Drucken()
        For Each Box As CheckBox In Abschnitte
            Box.Checked = False
        Next
        Dim Ohne As Integer = Drucken()
        For Each Box As CheckBox In Abschnitte
            Box.Checked = True
        Next
        Assert.True(Ohne > 1)
        Assert.True(Ohne < Alle)
    End Sub

    <Fact>
    Public Sub Drucken_gleich_nach_dem_Start_rechnet_die_Gebrauchstauglichkeit()
        ' Wie nach dem Start: das Register Gebrauchstauglichkeit wurde nie gezeigt.
        F.EtaPanel_Durchbiegungsnachweis1.Value = 0
        Drucken()
        Dim Gedruckt As Double = F.EtaPanel_Durchbiegungsnachweis1.Value
        Programm.Ausloesen(F.TabPage_Gebrauchstauglichkeit, "OnEnter", EventArgs.Empty)
        Assert.True(Gedruckt > 0)
        Assert.Equal(F.EtaPanel_Durchbiegungsnachweis1.Value, Gedruckt)
    End Sub

    <Fact>
    Public Sub Konstruktionsskizze_zeichnet_den_Querschnitt_ohne_das_Register_Verbinderanordnung()
        ' Wie vor dem ersten Zeigen des Registers: seine Paint-Handler liefen nie.
        F.print_Querschnitt_mitVB = Nothing
        F.plot_VB_Anordnung = Nothing
        P.Quittiert(Sub() Programm.Ausloesen(F.Btn_Export_Dxf, "OnClick", EventArgs.Empty))
        Assert.NotNull(F.print_Querschnitt_mitVB)
        Assert.NotNull(F.plot_VB_Anordnung)
    End Sub

    <Fact>
    Public Sub Falsche_Datei_oeffnen_laesst_das_Projekt_rechnen()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".hbv")
        F.SaveFileDlg.FileName = Datei
        P.Quittiert(Sub() F.MenuItem_save.PerformClick())
        ' Keine Projektdatei, und ein Projekt einer anderen Bemessungsnorm.
        For Each Inhalt As String In {"keine Projektdatei", File.ReadAllText(Datei).Replace(">EC5<", ">SIA_265<")}
            File.WriteAllText(Datei, Inhalt)
            F.OpenFileDlg.FileName = Datei
            Assert.Equal(1, P.Quittiert(Sub() F.MenuItem_open.PerformClick()))
            Dim Eta As Double = F.HbvTraeger.MaxEtaRand_t0
            ' The utilisation must rise with an 8 m span. That shows the calculations are still
            ' running after the refused file, before the span is put back to 6 m.
            Assert.True(P.Eingeben(F.Tbx_System_Stuetzweite, "8"))
            Assert.True(F.HbvTraeger.MaxEtaRand_t0 > Eta)
            P.Eingeben(F.Tbx_System_Stuetzweite, "6")
        Next
        File.Delete(Datei)
    End Sub

    <Fact>
    Public Sub Benutzerwerkstoff_aus_dem_Dialog_erreicht_den_Nachweis()
        Dim Datei As String = Path.Combine(F.ExeDir, "userdata", "holzwerkstoffe.xml")
        Dim Kopie As String = Path.GetTempFileName()
        ' The material file is copied so that the Finally block can restore it.
        File.Copy(Datei, Kopie, True)
        ' Wie ein Benutzer: in die neue Zeile geklickt, Zelle für Zelle getippt, dann Speichern.
        Dim Uhr As New Timer With {.Interval = 100}
        ' The timer acts on the first tick that finds the dialog and stops itself. It clicks into
        ' the new row, types each cell through the editing control, marks the cell dirty and then
        ' saves.
        AddHandler Uhr.Tick, Sub()
                                 Dim Dialog As Frm_UserMaterials = Application.OpenForms.OfType(Of Frm_UserMaterials).FirstOrDefault()
                                 If Dialog Is Nothing Then Return
                                 Uhr.Stop()
                                 Dim Tabelle As DataGridView = Dialog.DataGridView_Werkstoffe
                                 ' The new row is made current so that the typed values create a
                                 ' row rather than overwrite one.
                                 Tabelle.CurrentCell = Tabelle.Rows(Tabelle.NewRowIndex).Cells(0)
                                 Dim Werte() As String = {"Eigen C30", "30", "18", "0.4", "24", "2.7", "4.0", "12000", "750", "8000", "0.67", "380", "SW"}
                                 For i As Integer = 0 To Werte.Length - 1
                                     Tabelle.CurrentCell = Tabelle.CurrentRow.Cells(i)
                                     Tabelle.BeginEdit(True)
                                     Tabelle.EditingControl.Text = Werte(i)
                                     Tabelle.NotifyCurrentCellDirty(True)
                                 Next
                                 Dialog.Btn_Speichern.PerformClick()
                             End Sub
        Uhr.Start()
        Try
            ' Wie der Menüpunkt, mit "/" im Pfad: ohne MONO_IOMAP schriebe Mono sonst neben die Datei.
            Call New Frm_UserMaterials(Datei, "", "", F.Sprache).ShowDialog()
            F.Cbx_System_Materialnorm.SelectedItem = F.Sprache.String_Benutzerwerkstoffe
            ' The Festigkeitsklasse list holds the example material and the one just typed, in
            ' that order.
            Assert.Equal({"C24 (Beispiel)", "Eigen C30"}, F.Cbx_System_Festigkeitsklasse.Items.Cast(Of String)())
            F.Cbx_System_Festigkeitsklasse.SelectedIndex = 1
            Programm.Ausloesen(F.TabPage_System, "OnLeave", EventArgs.Empty)
            ' Leaving the System tab takes the new material over. Its bending strength, 30, and
            ' its E_mean, 12000, are the second and eighth values typed.
            Assert.Equal(30.0, F.HbvTraeger.Holzbalken.Sigma_Bk)
            Assert.Equal(12000.0, F.HbvTraeger.Holzbalken.E_Mean_t0)
        Finally
            Uhr.Stop()
            ' The material file, the material norm and the beam are restored even when an assert
            ' fails.
            File.Copy(Kopie, Datei, True)
            File.Delete(Kopie)
            F.Cbx_System_Materialnorm.SelectedIndex = 0
            Programm.Ausloesen(F.TabPage_System, "OnLeave", EventArgs.Empty)
        End Try
    End Sub

    <Fact>
    Public Sub Beenden_schreibt_Sprache_Norm_und_Hinweise_in_die_Konfiguration()
        F.EnglishToolStripMenuItem.PerformClick()
        F.Flag_ZeigeVerbinderOptiDlg = True
        ' Wie Datei › Beenden, ohne das gemeinsame Fenster zu schließen.
        Dim Zeile As DataRow = P.Konfiguration(Sub() Programm.Ausloesen(F, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False)))
        F.Flag_ZeigeVerbinderOptiDlg = False
        F.DeutschToolStripMenuItem.PerformClick()
        ' The language is English and the connector hint is True because both were set before
        ' closing. The fire hint stays False from the Programm constructor.
        Assert.Equal("english", Zeile("Sprache"))
        Assert.Equal("Eurocode 5", Zeile("Norm"))
        Assert.Equal("True", Zeile("VerbinderOptiHinweis"))
        Assert.Equal("False", Zeile("BrandschutzHinweis"))
    End Sub

    <Fact>
    Public Sub Fehlende_Dokumente_geben_die_Meldung_des_Programms()
        For Each Dokument As ToolStripMenuItem In {F.MenuItem_Doks, F.ToolStripMenuItem_Zulassung, F.ETA130699VBToolStripMenuItem}
            Dim Text As String = Nothing
            ' Each of the three document items shows exactly one message, whose text is the
            ' program's load-failure message.
            Assert.Equal(1, P.Quittiert(Sub() Dokument.PerformClick(), Sub(Dlg) Text = Programm.Meldungstext(Dlg)))
            Assert.Equal(F.Sprache.EM_LoadingFileFailed, Text)
        Next
    End Sub

    <Fact>
    Public Sub Dippelbaum_rechnet_mit_dem_Querschnitt_aus_seinem_Radius()
        F.RadioBtn_System_Dippelbaum.Checked = True
        Assert.True(P.Eingeben(F.Tbx_System_Radius, "5"))
        ' 12/22 mit r = 50 mm: Rechteck b·(h − r), darüber (b − 2r)·r und der Halbkreis π·r²/2
        Assert.Equal(120 * 170 + 20 * 50 + Math.PI * 50 ^ 2 / 2, F.HbvTraeger.Holzbalken.Balkenflaeche, 6)
        ' Ein Radius über der Breite wird mit b/2 gezeichnet; der Träger behält den eingegebenen.
        Assert.True(P.Eingeben(F.Tbx_System_Radius, "15"))
        ' With r = 150 mm, over half the 120 mm width, the drawing uses 60 mm, while the beam
        ' stores 150.
        Zeichnen(F.PicBox_SystemQuerschnitt)
        Assert.Equal(150.0, F.HbvTraeger.Holzbalken.RadiusDippelbaum)
        F.RadioBtn_System_Rechteckquerschnitt.Checked = True
        Assert.True(P.Eingeben(F.Tbx_System_Radius, "8"))
        ' For the rectangular section the radius has no effect, and the area is 120·220 = 26,400
        ' mm².
        Assert.Equal(120.0 * 220, F.HbvTraeger.Holzbalken.Balkenflaeche)
    End Sub

    <Fact>
    Public Sub Zeichnungen_der_Register_folgen_dem_Traeger()
        Dim Bilder As PictureBox() = {F.PicBox_System, F.PicBox_SystemQuerschnitt, F.PicBox_Belastung, F.PicBox_Verbinderanordnung, F.PicBox_Schubdeckung}
        P.Lasten(P.Nutzlast("2.0"))
        ' Each picture is captured as PNG text so that before and after can be compared as
        ' strings.
        Dim Vorher As List(Of String) = Bilder.Select(AddressOf Zeichnen).ToList()
        P.Eingeben(F.Tbx_System_Stuetzweite, "5")
        P.Eingeben(F.Tbx_System_Balkenhoehe, "30")
        P.Lasten(P.Nutzlast("4.0"))
        For i As Integer = 0 To Bilder.Length - 1
            ' The box name is the assert message, so a failure names the drawing that did not
            ' change.
            Assert.True(Vorher(i) <> Zeichnen(Bilder(i)), Bilder(i).Name)
        Next
    End Sub

    <Fact>
    Public Sub Andere_Quelle_der_Kombinationsbeiwerte()
        F.Cbx_Belastung_Normauswahl.SelectedIndex = 1
        ' The source table is named after the text of the selected code, and there must be one
        ' category per row.
        Dim Quelle As DataTable = New DatenTests().Tabelle("lastbeiwerte.xml", F.Cbx_Belastung_Normauswahl.Text)
        Dim Kategorien = P.Kategorien()
        Assert.Equal(Quelle.Rows.Count, Kategorien.Count)
        ' SIA 260, Schnee: 0.6 / 0.5 / 0 (Eurocode 0 an dieser Stelle: 0.7 / 0.5 / 0.2)
        P.Lasten(P.Nutzlast("2.0"))
        F.DataGridView_Belastung.Rows(1).Cells(6).Value = Kategorien(8)
        Dim Schnee As DataRow = Quelle.Rows(8)
        Assert.Equal(Schnee(0) & " - " & Schnee("german"), Kategorien(8))
        ' Choosing row 8 fills cells 7, 8 and 9 with that row's psi0, psi1 and psi2.
        Assert.Equal({Schnee("psi0"), Schnee("psi1"), Schnee("psi2")}, {7, 8, 9}.Select(Function(k) F.DataGridView_Belastung.Rows(1).Cells(k).Value))
        F.Cbx_Belastung_Normauswahl.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Abstandsbereiche_und_Kser_Anteil_wirken_auf_den_Traeger()
        P.Lasten(P.Nutzlast("2.0"))
        Dim Fuge As Schubfuge = F.HbvTraeger.Schubfuge
        Dim Rand As Double = Fuge(False)(10)
        Dim Mitte As Double = Fuge(False)(100)
        ' Bereich I von 80 auf 160 mm: dort trägt die Fuge die Hälfte, in der Mitte gleich viel.
        F.NumUp01.Value = 160
        Assert.Equal(Rand / 2, Fuge(False)(10), 6)
        Assert.Equal(Mitte, Fuge(False)(100), 6)
        F.NumUp01.Value = 80

        ' Mit der Hälfte von K_ser wird der Verbund weicher, das Holz trägt mehr Moment.
        Dim Moment = Function() F.HbvTraeger.Lastfaelle(1).CharakteristischeSchnittgroessen_t0(100).Moment_Holz
        Dim M As Double = Moment()
        ' Index 2 of the Kser choice gives half of K_ser. The softer bond raises the timber
        ' midspan moment, and index 0 is restored.
        F.Cbx_Verbinder_Ansatz_Kser.SelectedIndex = 2
        Assert.True(Moment() > M)
        F.Cbx_Verbinder_Ansatz_Kser.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub Ausnutzung_an_einer_Stelle_aus_den_Verlaeufen()
        P.Lasten(P.Nutzlast("2.0"))
        P.Besuchen(F.TabPage_Tragfaehigkeit, "OnEnter")
        F.TrackBar_Position.Value = 50
        Programm.Ausloesen(F.TrackBar_Position, "OnScroll", EventArgs.Empty)
        ' Position 50 of the track bar is 1.500 m on the 6 m span.
        Assert.Equal("1.500", F.Tbx_Tragfaehigkeit_Position.Text)
        ' Von Hand bei x = 1.5 m, Festigkeiten · kmod/1.3: σm/fm,d + σt/ft,d und 1.5·V/(A·kcr)/fv,d
        Dim Holz As Holzbalken = F.HbvTraeger.Holzbalken
        Dim A As Double = 120 * 220
        Dim kmod As Double = F.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Kmod / 1.3
        ' The section modulus is 120·220²/6 = 968,000 mm², and strengths are multiplied by
        ' kmod/1.3. Bending and tension use the moment combination, and shear below uses the shear
        ' combination.
        Dim Rand As Double = F.CurveMomentHolz.Curve(50) / (120 * 220 ^ 2 / 6) / (Holz.Sigma_Bk * kmod) + F.CurveNormHolz.Curve(50) / A / (Holz.Sigma_t_0_k * kmod)
        kmod = F.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod / 1.3
        Dim Schub As Double = 1.5 * F.CurveQuerkraftHolz.Curve(50) / A / Holz.kcr / (Holz.Sigma_v_k * kmod)
        ' The panels show percent, so the hand ratios are multiplied by 100 and compared to whole
        ' numbers.
        Assert.Equal(100 * Rand, F.EtaPanel_Tragfaehigkeit_Randspannung.Value, 0)
        Assert.Equal(100 * Schub, F.EtaPanel_Tragfaehigkeit_Schubspannung.Value, 0)
    End Sub

    <Fact>
    Public Sub Ueberhoehung_mindert_die_Enddurchbiegung()
        P.Lasten(P.Nutzlast("2.0"))
        P.Besuchen(F.TabPage_Gebrauchstauglichkeit, "OnEnter")
        ' Index 6 selects the component whose caption becomes w,net,fin,perm.
        F.ComboBox_Durchbiegungsanteile.SelectedIndex = 6
        Dim w As Double = F.Durchbiegung.Durchbiegung(100)
        Dim Ueberhoehen = Sub(wc As String)
                              F.Tbx_Gebrauchstauglichkeit_wc.Text = wc
                              ' Leaving the field takes over the camber. A camber of 10 mm lowers
                              ' the midspan value by exactly 10.
                              Programm.Ausloesen(F.Tbx_Gebrauchstauglichkeit_wc, "OnLeave", EventArgs.Empty)
                          End Sub
        Ueberhoehen("10")
        Assert.Equal("w,net,fin,perm", F.Durchbiegung.caption)
        Assert.Equal(w - 10, F.Durchbiegung.Durchbiegung(100), 4)
        Ueberhoehen("0")
    End Sub

    <Fact>
    Public Sub Drucklisten_bringen_Seiten_in_den_Ausdruck_und_leeren_sich()
        P.Lasten(P.Nutzlast("2.0"))
        P.Besuchen(F.TabPage_Tragfaehigkeit, "OnEnter")
        Programm.Ausloesen(F.Btn_Tragfaehigkeit_InDruckliste, "OnClick", EventArgs.Empty)
        P.Besuchen(F.TabPage_Gebrauchstauglichkeit, "OnEnter")
        Programm.Ausloesen(F.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen, "OnClick", EventArgs.Empty)
        ' One result of each check is in its print list before printing, and removing both must
        ' leave the lists and the print elements empty.
        Assert.Equal(1, F.ListViewPrintGZT.Items.Count)
        Assert.Equal(1, F.ListViewPrintGGT.Items.Count)
        Dim Mit As Integer = Drucken()
        Programm.Ausloesen(F.Btn_RemovePrintElementsGZT, "OnClick", EventArgs.Empty)
        Programm.Ausloesen(F.Btn_RemovePrintElementsGGT, "OnClick", EventArgs.Empty)
        Assert.Equal(0, F.ListViewPrintGZT.Items.Count + F.ListViewPrintGGT.Items.Count + F.PrintElementeGZT.Count + F.PrintElementeGGT.Count)
        Assert.True(Drucken() < Mit)
    End Sub

    <Fact>
    Public Sub Firmenlogo_und_Seitenkopf_werden_geladen()
        Dim Logo As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".bmp")
        Call New Bitmap(40, 20).Save(Logo)
        ' A copy of the current logo is kept so that it can be put back after the load.
        Dim Bild As New Bitmap(F.Firmenlogo)
        ' The open dialog gets the bitmap's path typed in. Konfiguration returns the row that was
        ' written and restores config.xml.
        Dim Zeile As DataRow = P.Konfiguration(Sub() P.Quittiert(Sub() Programm.Ausloesen(F.Btn_Ausgabe_LogoLaden, "OnClick", EventArgs.Empty), Datei:=Logo))
        Assert.Equal(Logo, Zeile("logo_path"))
        Assert.Equal(New Size(40, 20), F.PictureBox_Firmenlogo.Image.Size)
        F.PictureBox_Firmenlogo.Image = Bild
        F.Firmenlogo = Bild
        ' The in-memory configuration forgets the path, so later writes do not keep the temporary
        ' file.
        F.Configs.Tables(0).Rows(0)("logo_path") = ""

        Dim Kopf As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".rtf")
        Dim Rtf As String = F.RichTextBox_Seitenkopf.Rtf
        F.RichTextBox_Seitenkopf.Text = "Planungsbüro Muster"
        ' Vor dem Speichern ein Hinweis.
        Assert.Equal(1, P.Quittiert(Sub() Programm.Ausloesen(F.Btn_Ausdruck_SeitenkopfSpeichern, "OnClick", EventArgs.Empty), Datei:=Kopf))
        F.RichTextBox_Seitenkopf.Clear()
        P.Quittiert(Sub() Programm.Ausloesen(F.Btn_Ausdruck_SeitenkopfLaden, "OnClick", EventArgs.Empty), Datei:=Kopf)
        ' Trailing whitespace is cut off before the loaded text is compared.
        Assert.Equal("Planungsbüro Muster", F.RichTextBox_Seitenkopf.Text.TrimEnd())
        F.RichTextBox_Seitenkopf.Rtf = Rtf
        File.Delete(Kopf)
        File.Delete(Logo)
    End Sub

    ''' <summary>
    ''' Zeichnet ein Bild eines Registers durch sein Paint, wie der Ausdruck es tut, und gibt es als
    ''' PNG-Text zurück.
    ''' </summary>
    Private Shared Function Zeichnen(ByVal Bild As PictureBox) As String
        Using Leinwand As New Bitmap(Bild.Width, Bild.Height), Strom As New MemoryStream
            ' DrawToBitmap paints the control through its own painting code, so the handlers run
            ' even when the box is not on screen.
            Bild.DrawToBitmap(Leinwand, Bild.ClientRectangle)
            Leinwand.Save(Strom, Imaging.ImageFormat.Png)
            ' Base64 turns the PNG into a string, so two drawings can be compared for equality.
            Return Convert.ToBase64String(Strom.ToArray())
        End Using
    End Function

    ''' <summary>
    ''' Klickt "Drucken", schließt die Vorschau und zählt die Seiten des Ausdrucks als PDF.
    ''' </summary>
    Private Function Drucken() As Integer
        ' The print preview is modal, and Quittiert closes it like a message.
        P.Quittiert(Sub() Programm.Ausloesen(F.Btn_Ausdruck_Drucken, "OnClick", EventArgs.Empty))
        Dim Pfad As String = Path.GetTempFileName()
        F.PrintSystem.ExportToPdf(Pfad)
        ' PdfSharp opens the exported file only for import, to read its page count.
        Return PdfReader.Open(Pfad, PdfDocumentOpenMode.Import).PageCount
    End Function

End Class
