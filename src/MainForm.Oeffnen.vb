' Loads a saved project from an XML file into the form's controls and into the beam model
' HbvTraeger, replacing the current input. The single handler reads the file into a DataSet and
' rejects it when its timber construction code differs from the active Norm. It then copies the
' print data, geometry, combo indexes, load cases, fasteners, reinforcement, fire and acoustic
' data into controls and model arrays. FlagInitialized is held False while controls are filled, so
' calculation routines stay locked, and is set True before the connector row count is applied and
' again at the end. Afterwards it reruns system-tab validation and the support-reinforcement
' adoption, so derived values follow the loaded input.
#Region " Imports "

Imports System.Math
Imports System.Drawing
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Globalization
Imports System.Drawing.Drawing2D

#End Region ' Imports

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Oeffnenroutine "

    ''' <summary>
    ''' Sections in a Try with an empty Catch are optional and leave their controls unchanged when
    ''' missing. The metadata, geometry, material and fastener fields outside such blocks must be
    ''' present for the load to run to its end.
    ''' </summary>
    Private Sub MenuItem_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_open.Click

        If TabControl.SelectedTab.Name = TabControl.TabPages(0).Name Then
            'Dieses Flag ist noetig, um die Berechnung des Querschnittswertes richtig hinzubiegen
            Flag_FileOpen = True

            ' Flag_FileOpen is already True when the user cancels. In that case only the closing
            ' steps after End If run: switch to the first tab, unlock calculations, validate and
            ' adopt the reinforcement.
            If OpenFileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim ds As New DataSet("Hbv5Data")
                ' An invariant culture with '.' as decimal separator, used for every Double,
                ' Single and Decimal parse below, so files read the same whatever the user's
                ' regional settings; e.g. '2.5' gives 2.5 even where ',' is the local separator.
                Dim culturecurrent As New CultureInfo("")
                culturecurrent.NumberFormat.NumberDecimalSeparator = "."

                Dim dateiNorm As String = ""
                Try
                    ' Unreadable XML, a missing metadata table or a missing column all land in the
                    ' Catch below.
                    ds.ReadXml(OpenFileDlg.FileName)

                    'Bauart ueberpruefen
                    dateiNorm = ds.Tables("metadata").Rows(0)("timberconstructioncode").ToString
                Catch
                    ' A file that is no project changes nothing: the calculations are locked only
                    ' once a file is accepted below, so the current project goes on computing.
                    MsgBox(Sprache.EM_LoadingFileFailed)
                    Exit Sub
                End Try

                ' A file from another timber construction code is rejected before any control or
                ' model value is touched; the message appends the file's code.
                If Norm.ToString <> dateiNorm Then
                    MsgBox(Sprache.EM_OpenNorm + nl + dateiNorm, MsgBoxStyle.Information)
                    Exit Sub
                End If

                'FlagInitialized = False wird verwendet um Berechnungsroutinen zu sperren
                FlagInitialized = False

                'Versionumbewachung
                If Version.ToString <> ds.Tables("metadata").Rows(0)("version").ToString Then
                    ' A version mismatch only informs and loading goes on; the load-case branch
                    ' below is what adapts to older file layouts.
                    MsgBox(Sprache.EM_OldVersion + " " + ds.Tables("metadata").Rows(0)("version").ToString + " (c) " + ds.Tables("metadata").Rows(0)("date").ToString)

                End If

                ' Print data is optional: a missing table or column stops this block at that point
                ' and leaves the remaining header fields as they were.
                Try
                    'global: Ausdrucksdaten
                    Projekt = ds.Tables("printdata").Rows(0)("project").ToString
                    Tbx_Ausdruck_Projekt.Text = ds.Tables("printdata").Rows(0)("project").ToString
                    Pos = ds.Tables("printdata").Rows(0)("position").ToString
                    Tbx_Ausdruck_Position.Text = ds.Tables("printdata").Rows(0)("position").ToString
                    RichTextBox_Seitenkopf.Text = ds.Tables("printdata").Rows(0)("company").ToString
                    RichTextBox_Seitenkopf.RightToLeft = RightToLeft.Yes
                Catch
                End Try


                'Geometrie
                Tbx_System_Stuetzweite.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("stuetzweite"), culturecurrent) / 1000.0).ToString("0.000")
                ' The span above is divided by 1000 and shown with three decimals, e.g. 4250
                ' becomes 4.250, and so is the axis spacing below; board thickness and the
                ' densities are only reformatted.
                Tbx_System_Schalungsdicke.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("schalungsdicke"), culturecurrent)).ToString("0.0")
                Tbx_System_Achsabstand.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("achsabstand"), culturecurrent) / 1000.0).ToString("0.000")
                Tbx_System_Schalungswichte.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("schalungswichte"), culturecurrent)).ToString("0.00")
                Try
                    ' Timber density is optional; without it the text box keeps its previous
                    ' value.
                    Tbx_System_Holzwichte.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("holzwichte"), culturecurrent)).ToString("0.00")
                Catch
                End Try

                CheckBox_System_Innenlager1.Checked = ds.Tables("geometry").Rows(0)("innenlager1_exists")
                ' Inner support positions are loaded and divided by 1000 whether or not the
                ' matching checkbox is set.
                Tbx_System_Innenlager1.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("innenlager1_position"), culturecurrent) / 1000.0).ToString("0.000")
                CheckBox_System_Innenlager2.Checked = ds.Tables("geometry").Rows(0)("innenlager2_exists")
                Tbx_System_Innenlager2.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("innenlager2_position"), culturecurrent) / 1000.0).ToString("0.000")

                ' One of the two radio buttons is set on either branch, while the Dippelbaum
                ' button below takes the stored Boolean directly, so a False there only unchecks
                ' it.
                If ds.Tables("geometry").Rows(0)("abgespriesst") Then
                    RadioBtn_System_BalkenAbgespriesst.Checked = True
                Else
                    RadioBtn_System_BalkenNichtAbgespriesst.Checked = True
                End If
                RadioBtn_System_Dippelbaum.Checked = ds.Tables("geometry").Rows(0)("isdippelbaum")

                ' Beam width, height, radius and slab thickness are divided by 10, e.g. 160
                ' becomes 16.00.
                Tbx_System_Balkenbreite.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("balkenbreite"), culturecurrent) / 10.0).ToString("0.00")
                Tbx_System_Balkenhoehe.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("balkenhoehe"), culturecurrent) / 10.0).ToString("0.00")
                Tbx_System_Radius.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("balkenradius"), culturecurrent) / 10.0).ToString("0.00")
                Tbx_System_Plattendicke.Text = (Double.Parse(ds.Tables("geometry").Rows(0)("plattendicke"), culturecurrent) / 10.0).ToString("0.00")

                ' The column names read 'duchbiegung' and must match the file exactly; the stored
                ' formula texts go to labels and the limit values to the combo boxes' text.
                Lbl_Durchbiegungsbegrenzung_Rare1.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzformel_rare1")).ToString
                Lbl_Durchbiegungsbegrenzung_Rare2.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzformel_rare2")).ToString
                Lbl_Durchbiegungsbegrenzung_Perm.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzformel_perm")).ToString
                ComboBox_DurchbiegungsbegrenzungRare1.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzwert_rare1")).ToString
                ComboBox_DurchbiegungsbegrenzungRare2.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzwert_rare2")).ToString
                ComboBox_DurchbiegungsbegrenzungPerm.Text = (ds.Tables("geometry").Rows(0)("duchbiegungsgrenzwert_perm")).ToString

                ' Combo indexes are optional as a group: the first missing column skips all later
                ' ones in this block, and an index outside a list's range also throws into the
                ' Catch.
                Try
                    'Materialeigenschaft
                    Cbx_System_Materialnorm.SelectedIndex = ds.Tables("comboindex").Rows(0)("holzmaterialnorm")
                    Cbx_System_Festigkeitsklasse.SelectedIndex = ds.Tables("comboindex").Rows(0)("festigkeitsklasse")
                    Cbx_System_Nkl.SelectedIndex = ds.Tables("comboindex").Rows(0)("nutzungsklasse")
                    Cbx_System_Beton_Materialnorm.SelectedIndex = ds.Tables("comboindex").Rows(0)("betonmaterialnorm")
                    Cbx_System_FestigkeitsklasseBeton.SelectedIndex = ds.Tables("comboindex").Rows(0)("betonfestigkeitsklasse")
                    Cbx_Stb_Betondeckung.SelectedIndex = ds.Tables("comboindex").Rows(0)("c_nom")
                    Cbx_Stb_StabdurchmesserLaengs.SelectedIndex = ds.Tables("comboindex").Rows(0)("Stabddurchmesser_laengs")
                    Cbx_Stb_StabdurchmesserQuer.SelectedIndex = ds.Tables("comboindex").Rows(0)("Stabddurchmesser_quer")
                Catch
                End Try

                'Belastung
                Tbx_Belastung_Endschwindmass.Text = ds.Tables("material").Rows(0)("schwinddehnung")
                ' Shared by both branches below: i holds the case built for the current row,
                ' LK_KLED its load duration class and LK_Kategorie its category index.
                Dim i As Lastfall
                Dim LK_KLED As Enums.KLED
                Dim LK_Kategorie As Integer = 0

                ' Existing load cases are dropped first, so afterwards the model holds only the
                ' file's cases, or none if the file has no loadingcase rows.
                HbvTraeger.Lastfaelle.Clear()

                ' The branch is chosen by comparing the version text as a string, not as numbers.
                ' Text that sorts before the given version, e.g. '5.0.9', uses the older layout
                ' with category names. '5.1.10' would also sort lower, since '1' precedes '7'.
                If ds.Tables("metadata").Rows(0)("version").ToString < "5.1.7 © 2013-07-05" Then
                    ' Any bad row ends the loop with a message. Rows read before it stay in
                    ' Lastfaelle.
                    Try
                        For Each row As DataRow In ds.Tables("loadingcase").Rows


                            'c) KLED einlesen
                            Select Case CInt(row("kled"))
                                ' Stored duration codes 1 to 4 map to staendig, lang, mittel and
                                ' kurz; every other number, e.g. 0 or 5, becomes sehr_kurz, and a
                                ' non-numeric value throws into the Catch.
                                Case 1
                                    LK_KLED = Enums.KLED.staendig
                                Case 2
                                    LK_KLED = Enums.KLED.lang
                                Case 3
                                    LK_KLED = Enums.KLED.mittel
                                Case 4
                                    LK_KLED = Enums.KLED.kurz
                                Case Else
                                    LK_KLED = Enums.KLED.sehr_kurz
                            End Select

                            ' Older files store the category as text in one of five languages. Its
                            ' index is the position of the first Eurocode 0 row whose german,
                            ' french, english, italian or polish column equals it. E.g. a match in
                            ' the third row gives 2; no match leaves the index equal to the row
                            ' count.
                            LK_Kategorie = 0
                            For Each row2 As DataRow In Lastbeiwerte.Tables("Eurocode 0").Rows

                                If row2("german").ToString = row("kategorie").ToString Or row2("french").ToString = row("kategorie").ToString Or row2("english").ToString = row("kategorie").ToString Or row2("italian").ToString = row("kategorie").ToString Or row2("polish").ToString = row("kategorie").ToString Then

                                    Exit For

                                Else

                                    LK_Kategorie = LK_Kategorie + 1

                                End If

                            Next

                            'a+b) Formart Gleiche Last, Einzellast, Blocklast
                            Select Case row("typ").ToString
                                'a+b) Typ einlesen
                                Case "1"

                                    'Für alle erstmal unterscheiden, da bei Blocklast Position und Länge eingegeben werden muss

                                    i = New Gleichlast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("montagezustand"), LK_KLED, LK_Kategorie, Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                                ' Type '1' above builds a uniform load and '2' a point load with a
                                ' position. Any other type, including an empty one, builds a block
                                ' load that also needs position and length.
                                Case "2"

                                    'Für alle erstmal unterscheiden, da bei Blocklast Position und Länge eingegeben werden muss

                                    i = New Einzellast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("position"), row("montagezustand"), LK_KLED, LK_Kategorie, Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                                Case Else

                                    ' As in the other cases, span and axis spacing are passed as
                                    ' stored in the geometry table, not as the scaled values shown
                                    ' in the text boxes.
                                    i = New Blocklast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("position"), row("laenge"), row("montagezustand"), LK_KLED, LK_Kategorie, Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                            End Select

                            'c) KLED eingelesen 		

                            HbvTraeger.Lastfaelle.Add(i)

                        Next
                    Catch
                        MsgBox(Sprache.EM_LoadingFileFailed)
                    End Try

                Else

                    Try


                        ' Newer files store the category directly as an index, so it is passed
                        ' through without the table lookup; the rest matches the older branch.
                        For Each row As DataRow In ds.Tables("loadingcase").Rows

                            'c) KLED einlesen
                            Select Case CInt(row("kled"))
                                Case 1
                                    LK_KLED = Enums.KLED.staendig
                                Case 2
                                    LK_KLED = Enums.KLED.lang
                                Case 3
                                    LK_KLED = Enums.KLED.mittel
                                Case 4
                                    LK_KLED = Enums.KLED.kurz
                                Case Else
                                    LK_KLED = Enums.KLED.sehr_kurz
                            End Select


                            'a+b) typ einlesen
                            Select Case row("typ").ToString


                                Case "1"

                                    'Für alle erstmal unterscheiden, da bei Blocklast Position und Länge eingegeben werden muss

                                    i = New Gleichlast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("montagezustand"), LK_KLED, row("kategorie"), Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                                Case "2"

                                    'Für alle erstmal unterscheiden, da bei Blocklast Position und Länge eingegeben werden muss
                                    i = New Einzellast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("position"), row("montagezustand"), LK_KLED, row("kategorie"), Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                                Case Else

                                    i = New Blocklast(row("nr"), Single.Parse(row("betrag"), culturecurrent), row("position"), row("laenge"), row("montagezustand"), LK_KLED, row("kategorie"), Single.Parse(row("psi0"), culturecurrent), Single.Parse(row("psi1"), culturecurrent), Single.Parse(row("psi2"), culturecurrent), row("herkunft").ToString, ds.Tables("geometry").Rows(0)("stuetzweite"), ds.Tables("geometry").Rows(0)("achsabstand"))

                            End Select

                            'c) KLED eingelesen 		

                            HbvTraeger.Lastfaelle.Add(i)

                        Next
                    Catch
                        MsgBox(Sprache.EM_LoadingFileFailed)
                    End Try

                End If

                ' The grid shows the loaded cases, since leaving the load tab rebuilds them from it.
                InitDataGridViewBelastung()

                'Verbinderanordnung einlesen
                Cbx_Verbinder_Verbindertyp.SelectedIndex = ds.Tables("fasterners").Rows(0)("verbindertyp")

                ' The row-count list is rebuilt from moeglichereihen: a value N gives the items 1
                ' to N, and 0 or less leaves the list empty.
                Cbx_Verbinder_Reihenanzahl.Items.Clear()

                CheckBox_Verbinder_AuflagerLinks90.Checked = ds.Tables("fasterners").Rows(0)("links90")
                CheckBox_Verbinder_AuflagerRechts90.Checked = ds.Tables("fasterners").Rows(0)("rechts90")
                RadioButton_Verbinder_Brandschutzverteilung.Checked = ds.Tables("fasterners").Rows(0)("querverteilung_bsopti")
                CheckBox_Verbinder_paarweise.Checked = ds.Tables("fasterners").Rows(0)("paarweise")
                Dim anzahlreihen As Integer = ds.Tables("fasterners").Rows(0)("moeglichereihen")

                For dummy = 1 To anzahlreihen
                    Cbx_Verbinder_Reihenanzahl.Items.Add(dummy)
                Next
                Flag_ReihenGewaehlt = True

                ' Calculations are unlocked before the connector row count is applied, so anything
                ' reacting to Verbinderreihen or to the index change below runs with
                ' FlagInitialized True.
                FlagInitialized = True
                HbvTraeger.VerbinderKonfiguration.Verbinderreihen = ds.Tables("fasterners").Rows(0)("verbinderreihen")
                ' Row count N selects index N - 1, the item showing N; e.g. 3 rows selects index
                ' 2. A count above the rebuilt list's length throws, and this fastener block has
                ' no Try.
                Cbx_Verbinder_Reihenanzahl.SelectedIndex = (ds.Tables("fasterners").Rows(0)("verbinderreihen") - 1)

                'Optibereich einstellen
                Select Case ds.Tables("fasterners").Rows(0)("optibereiche").ToString
                    ' Stored codes 1, 2, 4 and 5 map to indexes 0 to 3; any other code, including
                    ' 3, selects index 4.
                    Case "1" ' getrennt
                        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 0
                    Case "2" ' Automatisch
                        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 1
                    Case "4"
                        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 2
                    Case "5"
                        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 3
                    Case Else
                        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 4

                End Select

                'Verbinderabstand
                NumUp01.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num01"), culturecurrent)
                ' The ten spacing values are parsed with the invariant culture. NumericUpDown
                ' throws for a value outside its Minimum to Maximum range, and that is not caught
                ' here.
                NumUp02.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num02"), culturecurrent)
                NumUp03.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num03"), culturecurrent)
                NumUp04.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num04"), culturecurrent)
                NumUp05.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num05"), culturecurrent)

                NumUp06.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num06"), culturecurrent)
                NumUp07.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num07"), culturecurrent)
                NumUp08.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num08"), culturecurrent)
                NumUp09.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num09"), culturecurrent)
                NumUp10.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0)("num10"), culturecurrent)

                Try
                    ' Optional fastener settings; a missing column skips the ones after it in this
                    ' block.
                    CheckBox_Verbinder_Erhoehung25.Checked = ds.Tables("fasterners").Rows(0)("Tk-Erhoehung")
                    CheckBox_Verbinder_paarweise.Checked = ds.Tables("fasterners").Rows(0)("einsinnig")
                    Cbx_Verbinder_Ansatz_Kser.SelectedIndex = ds.Tables("fasterners").Rows(0)("Kser_Ansatz")
                Catch
                End Try

                ' The spacing handler is called directly once, after all ten values are set, with
                ' NumericUpDown1 as sender, so it works on the complete set.
                NumUp01_ValueChanged(NumericUpDown1, New EventArgs)

                ' Repaints the system, cross-section, connector, shear and fire diagrams with the
                ' loaded data.
                PicBox_System.Refresh()
                PicBox_SystemQuerschnitt.Refresh()
                PicBox_Verbinderanordnung.Refresh()
                PicBox_Schubdeckung.Refresh()
                PictureBox_BS_ideellerRestquerschnitt.Refresh()
                PictureBox_Verbinder_Queschnitt.Refresh()


                'Stb Daten einlesen

                Try


                    ' Reads rows 0 to Rechenpunkte inclusive, so the table needs Rechenpunkte + 1
                    ' rows; fewer rows throw and skip the rest of this block, including the curve
                    ' setup. Model arrays get one value per point, while text boxes are
                    ' overwritten on each pass and end with the last row's values.
                    For irun As Integer = 0 To Rechenpunkte
                        HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(irun) = Single.Parse(ds.Tables("reinforcement").Rows(irun)("zso"), culturecurrent)
                        Lbl_Stb_Zs1.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("zsu"), culturecurrent)).ToString("0.0")
                        HbvTraeger.BetonPlatte.ErfStuetzBew(irun) = Single.Parse(ds.Tables("reinforcement").Rows(irun)("erfAso"), culturecurrent)
                        ' Reinforcement areas are divided by 100, e.g. 452 gives 4.52, shown as
                        ' 4.5 in this box; bar spacings are divided by 10 below.
                        Tbx_ErfAs.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("erfAsu"), culturecurrent) / 100).ToString("0.0")
                        HbvTraeger.BetonPlatte.VorhStuetzBew(irun) = Single.Parse(ds.Tables("reinforcement").Rows(irun)("vorhAso"), culturecurrent)
                        Tbx_Stb_vorhLaengsbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhAsu"), culturecurrent) / 100).ToString("0.00")
                        Tbx_Stb_ErfQuerbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("erfAs_quer"), culturecurrent) / 100).ToString("0.00")
                        Tbx_Stb_vorhQuerbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhAs_quer"), culturecurrent) / 100).ToString("0.00")
                        Tbx_Stb_DurchmesserLaengsbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhStabdurchmesser_laengs"), culturecurrent) / 1).ToString("0.0")
                        Cbx_Stb_StabdurchmesserQuer.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhStabdurchmesser_quer"), culturecurrent) / 1).ToString("0.0")

                        Tbx_Stb_StababstandLaengs.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhStababstand_laengs"), culturecurrent) / 10).ToString("0.0")
                        Tbx_Stb_StababstandQuer.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("vorhStababstand_quer"), culturecurrent) / 10).ToString("0.0")
                        Tbx_Stuetzbewehrung_As1.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("Abschnitt1As"), culturecurrent) / 100).ToString("0.00")
                        ' Section start and end are divided by 1000, e.g. 1250 becomes 1.25.
                        Tbx_Stuetzbewehrung_As1von.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("As1von"), culturecurrent) / 1000).ToString("0.00")
                        Tbx_Stuetzbewehrung_As1bis.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("As1bis"), culturecurrent) / 1000).ToString("0.00")

                        CheckBox_StuetzbewehrungGestaffelt.Checked = ds.Tables("reinforcement").Rows(irun)("Bewgestaffelt")
                        Tbx_Stuetzbewehrung_As2.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("Abschnitt2As"), culturecurrent) / 100).ToString("0.00")
                        Tbx_Stuetzbewehrung_As2von.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("As2von"), culturecurrent) / 1000).ToString("0.00")
                        Tbx_Stuetzbewehrung_As2bis.Text = (Double.Parse(ds.Tables("reinforcement").Rows(irun)("As2bis"), culturecurrent) / 1000).ToString("0.00")

                    Next

                    ' Read from row 0 only, after the per-point loop.
                    Tbx_zs1.Text = Double.Parse(ds.Tables("reinforcement").Rows(0)("tbx_zso"), culturecurrent).ToString("0")
                    ' The required-reinforcement curve covers the model's span with UnitFactor 100
                    ' and takes the array just filled; turning points are computed before the
                    ' repaint that draws the curve.
                    CurveErfAs.CurveRange = HbvTraeger.Stuetzweite
                    CurveErfAs.UnitFactor = 100
                    CurveErfAs.Curve = HbvTraeger.BetonPlatte.ErfStuetzBew
                    CurveErfAs.CalcTurningPoints()
                    CurveErfAs.PicBoxCurve.Refresh()

                Catch
                End Try


                'Brandschutz

                Try
                    ' Fire duration index 0 gives 30, 1 gives 60 and any other index 90 for the
                    ' model's fire resistance. The acoustic data share this Try, so a failure here
                    ' also skips them.
                    Cbx_BS_Dauer.SelectedIndex = ds.Tables("fire").Rows(0)("Brandschutzdauer")

                    Select Case Cbx_BS_Dauer.SelectedIndex
                        Case 0
                            HbvTraeger.Feuerwiderstand = 30
                        Case 1
                            HbvTraeger.Feuerwiderstand = 60
                        Case Else
                            HbvTraeger.Feuerwiderstand = 90
                    End Select

                    'Schallschutz
                    ImageCmbAufbauten.SelectedIndex = ds.Tables("acoustic").Rows(0)("Deckenaufbau")
                    ImageCmbDeckentypen.SelectedIndex = ds.Tables("acoustic").Rows(0)("Deckentyp")
                    Tbx_Schall_Ln_w.Text = ds.Tables("acoustic").Rows(0)("vorhSchall").ToString
                Catch
                End Try


            End If

            'Am Ende noch auf erste Seite setzen
            TabControl.SelectedIndex = 0

            ' Runs whether or not a file was loaded, so a cancelled dialog also ends with
            ' calculations unlocked.
            FlagInitialized = True

            ' A file dialog can change the process's current directory, so it is reset to the
            ' program folder for later relative paths.
            Environment.CurrentDirectory = ExeDir

            'z.B für stuetzweite
            Validate_SystemTab(Tbx_System_Balkenbreite, New CancelEventArgs)

            ' Adopts the support reinforcement after validation has recomputed the system values;
            ' Flag_IterationDone is cleared afterwards.
            Btn_Stuetzbewehrung_uebernehmen_Click(Btn_Stuetzbewehrung_As_uebernehmen, New System.EventArgs)

            Flag_IterationDone = False
            CurveErfAs.Refresh()

        Else
            ' Loading is refused outside the first tab, and nothing is changed.
            MsgBox(Sprache.EM_SystemTab, MsgBoxStyle.Information)

        End If

    End Sub

#End Region ' Oeffnenroutine

End Class
