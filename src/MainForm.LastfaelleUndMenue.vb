' Rebuilds the girder's list of load cases from the load grid, and handles the main menu commands.
' AktualisiereLastfaelle keys the load-factor tables on the current language column and sets the
' slab's shrinkage value from its text box. It then clears HbvTraeger.Lastfaelle and adds one
' Gleichlast, Einzellast or Blocklast for each grid row whose type text matches, passing the
' girder's span and beam spacing to each. The design-code handlers and the New command store the
' code name and the language in row 0 of the Defaultdaten table, write it to config.xml in the
' user data folder and restart the application. The other commands open a user materials dialog,
' the manual PDF for the current language, an info dialog and a fixed PDF document.
Option Strict Off
Imports BradaVan.Hbv.Enums


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call discards the old list and builds it again, so the list matches the grid only as of
    ''' the last call. While Flag_LF_Aktualisierung_unterdruecken is True the call does nothing, and
    ''' both the old list and the old shrinkage value stay.
    ''' </summary>
    Private Sub AktualisiereLastfaelle()
        If Not Flag_LF_Aktualisierung_unterdruecken Then

            ' Keying every table on the column named by the current language lets its rows be
            ' found with Rows.Find using the localized text. Each table needs such a column with
            ' unique, non-null values, or setting PrimaryKey throws.
            For Each table As DataTable In Lastbeiwerte.Tables
                Dim cols As DataColumn() = {table.Columns(Sprache.Sprache)}
                table.PrimaryKey = cols
            Next


            ' The text box value is divided by 1000, so an entry of -0.4 gives -0.0004. Any
            ' non-numeric entry falls back to -0.0005, which is the same as entering -0.5.
            If IsNumeric(Tbx_Belastung_Endschwindmass.Text) Then
                HbvTraeger.BetonPlatte.Schwindmass = ParseDbl(Tbx_Belastung_Endschwindmass.Text) / 1000
            Else
                HbvTraeger.BetonPlatte.Schwindmass = -0.0005
            End If

            ' With an empty grid the list stays empty after this call.
            HbvTraeger.Lastfaelle.Clear()

            Dim Lastfall As Lastfall
            Dim Flaeche As Single

            Dim Pos As Integer
            Dim Pos2 As Integer
            Dim Art As KLED
            Dim Kombibeiwerte As Integer
            Dim Kombibeiwerte_str As String
            Dim Erstlast As Boolean

            Dim Psi2 As Single
            Dim Psi1 As Single
            Dim Psi0 As Single


            ' Both branches build the same three load kinds from the same grid columns with the
            ' same scaling, so a change to one branch must be made in the other as well.
            Select Case HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265

                    ' A row whose type text matches none of the three load strings, such as the
                    ' empty new-entry row, adds nothing. It still uses up its index, because the
                    ' case number is i + 1: with rows Gleichlast, empty, Einzellast, the cases are
                    ' numbered 1 and 3.
                    For i = 0 To DataGridView_Belastung.Rows.Count - 1

                        ' Column 1 is compared with the localized strings, so the grid's type
                        ' texts must be in the language that Sprache currently holds, or no row
                        ' matches.
                        Select Case CStr(DataGridView_Belastung.Rows(i).Cells(1).Value)
                            Case Sprache.String_Gleichlast

                                Flaeche = ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)

                                ' Only a uniform load in the first grid row is flagged as
                                ' Erstlast. If row 0 holds another load type, no case in the list
                                ' gets Erstlast = True.
                                If i = 0 Then
                                    Erstlast = True
                                Else
                                    Erstlast = False
                                End If
                                ' Column 5 holds the load duration text; CastKled maps it to a
                                ' KLED value using the five duration strings and the variable-load
                                ' string of the current language.
                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                ' The category number is the first two characters of column 6: "12
                                ' ..." gives 12. Text shorter than two characters, or starting
                                ' with two characters that are not a number, throws here and
                                ' leaves 0.
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try


                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)


                                ' Columns 7 to 9 hold the three combination factors and column 10
                                ' holds a text. All four go unchanged into the load case
                                ' constructor.
                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)
                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)

                                ' The case number comes from the grid position, not from a count
                                ' of loads added, so it stays tied to the row the user edits.
                                Lastfall = New Gleichlast(i + 1, Flaeche, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                          Kombibeiwerte_str, HbvTraeger.Stuetzweite,
                                                          HbvTraeger.BalkenAchsAbstand)

                                ' An empty category cell gives 0. Otherwise Lastkategorie gets the
                                ' category number read into Kombibeiwerte above.
                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)


                            Case Sprache.String_Einzellast
                                ' Only the point load multiplies its magnitude by 1000: a cell
                                ' value of 2.5 becomes 2500. Uniform and block loads take column 2
                                ' as entered.
                                Flaeche = 1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)
                                ' The position in column 3 is multiplied by 1000 and rounded to an
                                ' Integer by CInt, so 1.25 becomes 1250.
                                Pos = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(3).Value))
                                ' Point and block loads are never flagged as Erstlast, even in row
                                ' 0.
                                Erstlast = False


                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try


                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)


                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)
                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)

                                Lastfall = New Einzellast(i + 1, Flaeche, Pos, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                          Kombibeiwerte_str, HbvTraeger.Stuetzweite,
                                                          HbvTraeger.BalkenAchsAbstand)

                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)


                            Case Sprache.String_Blocklast
                                ' A block load takes its magnitude unscaled, and two positions
                                ' (start in column 3, end in column 4), each multiplied by 1000
                                ' and rounded like the point load position.
                                Flaeche = ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)
                                Pos = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(3).Value))
                                Pos2 = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(4).Value))
                                Erstlast = False

                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try

                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)


                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)
                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)

                                Lastfall = New Blocklast(i + 1, Flaeche, Pos, Pos2, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                         Kombibeiwerte_str, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)
                        End Select
                    Next

                ' Every design code other than SIA 265, including any code added to
                ' Bemessungsnormen later, uses this branch.
                Case Else

                    For i = 0 To DataGridView_Belastung.Rows.Count - 1

                        ' Rows are matched and read exactly as in the SIA branch: column 1 picks
                        ' the load kind and columns 2 to 10 supply its values.
                        Select Case CStr(DataGridView_Belastung.Rows(i).Cells(1).Value)
                            Case Sprache.String_Gleichlast

                                Flaeche = ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)

                                If i = 0 Then
                                    Erstlast = True
                                Else
                                    Erstlast = False
                                End If
                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try



                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)
                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)

                                Lastfall = New Gleichlast(i + 1, Flaeche, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                          Kombibeiwerte_str, HbvTraeger.Stuetzweite,
                                                          HbvTraeger.BalkenAchsAbstand)

                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)


                            Case Sprache.String_Einzellast
                                ' As in the SIA branch, the point load magnitude is scaled by 1000
                                ' and the position is converted from column 3 the same way.
                                Flaeche = 1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)
                                Pos = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(3).Value))
                                Erstlast = False

                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try


                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)


                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)

                                Lastfall = New Einzellast(i + 1, Flaeche, Pos, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                          Kombibeiwerte_str, HbvTraeger.Stuetzweite,
                                                          HbvTraeger.BalkenAchsAbstand)

                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)


                            Case Sprache.String_Blocklast
                                ' The block load magnitude is unscaled here too, while both
                                ' positions are scaled by 1000 and rounded to Integer.
                                Flaeche = ParseSng(DataGridView_Belastung.Rows(i).Cells(2).Value)
                                Pos = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(3).Value))
                                Pos2 = CInt(1000 * ParseSng(DataGridView_Belastung.Rows(i).Cells(4).Value))
                                Erstlast = False

                                Art = CastKled(DataGridView_Belastung.Rows(i).Cells(5).Value,
                                               Sprache.String_staendig, Sprache.String_lang,
                                               Sprache.String_mittel, Sprache.String_kurz,
                                               Sprache.String_sehr_kurz,
                                               Sprache.String_VeraenderlicheLast)
                                Try
                                    Kombibeiwerte = CInt(ParseStr(DataGridView_Belastung.Rows(i).Cells(6).Value).Substring(0, 2))

                                Catch
                                    Kombibeiwerte = 0
                                End Try

                                Kombibeiwerte_str = ParseStr(DataGridView_Belastung.Rows(i).Cells(10).Value)


                                Psi0 = ParseSng(DataGridView_Belastung.Rows(i).Cells(7).Value)
                                Psi1 = ParseSng(DataGridView_Belastung.Rows(i).Cells(8).Value)
                                Psi2 = ParseSng(DataGridView_Belastung.Rows(i).Cells(9).Value)

                                Lastfall = New Blocklast(i + 1, Flaeche, Pos, Pos2, Erstlast, Art, Kombibeiwerte, Psi0, Psi1, Psi2,
                                                         Kombibeiwerte_str, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                                If DataGridView_Belastung.Rows(i).Cells(6).Value Is Nothing Then
                                    Lastfall.Lastkategorie = 0
                                Else
                                    Lastfall.Lastkategorie = Kombibeiwerte
                                End If

                                HbvTraeger.Lastfaelle.Add(Lastfall)
                        End Select
                    Next
            End Select


        End If
    End Sub

    'Menükommandos
    Private Sub MenuItem_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_new.Click

        ' Any answer other than OK leaves the program and the configuration file as they are.
        If MsgBox(Sprache.Dlg_Neustart, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        ' The current code is written back as its display text, so the restarted program keeps the
        ' same code. DIN1052_2004 is stored under the text "DIN 1052:2008", and any value not
        ' listed here, SIA_265 included, is stored as "SIA 265:2012".
        Select Case Norm

            Case Bemessungsnormen.DIN1052_2004
                Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "DIN 1052:2008"
            Case Bemessungsnormen.EC5
                Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "Eurocode 5"
            Case Bemessungsnormen.NTC_2008
                Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "NTC:2008"
            Case Else
                Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "SIA 265:2012"
        End Select

        ' The language is saved together with the code, so the restart keeps the current language
        ' as well.
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache

        ' If writing fails, a message is shown but the restart below still runs, so the program
        ' starts again with whatever config.xml already held.
        Try
            Configs.WriteXml(UserData_Dir + "\config.xml")
        Catch
            MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
        End Try

        ' The program starts anew and reads the code from config.xml. Its classes read the main
        ' window through the default instance, so a second MainForm in this process would compute
        ' with the settings of this one.
        'Hauptform neu laden und anzeigen:
        Application.Restart()
    End Sub
    ''' <summary>
    ''' Switches the design code to the DIN 1052 setting, saves it and restarts the program. This sub
    ''' has no Handles clause, so it only runs when attached with AddHandler.
    ''' </summary>
    Private Sub DIN10522008ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Cancelling returns before Norm or the configuration table is touched.
        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        Norm = Bemessungsnormen.DIN1052_2004

        ' Item(1) addresses the column by its position. MenuItem_new_Click writes these same code
        ' texts to the column named "Norm".
        Configs.Tables("Defaultdaten").Rows(0).Item(1) = "DIN 1052:2008"
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache

        Try
            Configs.WriteXml(UserData_Dir + "\config.xml")
        Catch
            MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
        End Try


        'Hauptform neu laden und anzeigen:
        Application.Restart()
    End Sub
    ''' <summary>
    ''' Switches to SIA 265, saves it and restarts the program in the same way.
    ''' </summary>
    Private Sub SIA2652003ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIA2652003ToolStripMenuItem.Click

        ' Cancelling leaves Norm and the configuration untouched.
        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        Norm = Bemessungsnormen.SIA_265

        ' The same text, "SIA 265:2012", is what MenuItem_new_Click stores for SIA_265 and for any
        ' unlisted code.
        Configs.Tables("Defaultdaten").Rows(0).Item(1) = "SIA 265:2012"
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache

        Try
            ' A failed write only shows a message; the restart still follows, so the choice is
            ' lost if the file could not be saved.
            Configs.WriteXml(UserData_Dir + "\config.xml")
        Catch
            MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
        End Try

        'Hauptform neu laden und anzeigen:
        Application.Restart()
    End Sub
    ''' <summary>
    ''' Switches to Eurocode 5, saves it and restarts the program.
    ''' </summary>
    Private Sub Eurocode5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eurocode5ToolStripMenuItem.Click


        ' Cancelling leaves Norm and the configuration untouched.
        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        Norm = Bemessungsnormen.EC5

        Configs.Tables("Defaultdaten").Rows(0).Item(1) = "Eurocode 5"
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache

        Try
            ' A failed write shows a message and execution continues to the restart.
            Configs.WriteXml(UserData_Dir + "\config.xml")
        Catch
            MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
        End Try


        ' Unlike the other code-switch handlers here, this one disposes Configs before restarting.
        Configs.Dispose()

        'Hauptform neu laden und anzeigen:
        Application.Restart()
    End Sub
    ''' <summary>
    ''' Switches to NTC 2008, saves it and restarts the program.
    ''' </summary>
    Private Sub NTC2008ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NTC2008ToolStripMenuItem.Click

        ' Cancelling leaves Norm and the configuration untouched.
        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        Norm = Bemessungsnormen.NTC_2008
        ' "NTC:2008" is the same text that MenuItem_new_Click writes for NTC_2008, so both paths
        ' store the code identically.
        Configs.Tables("Defaultdaten").Rows(0).Item(1) = "NTC:2008"
        Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache

        Try
            ' If the file cannot be written, a message appears and the program still restarts with
            ' the old file contents.
            Configs.WriteXml(UserData_Dir + "\config.xml")
        Catch
            MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
        End Try

        'Hauptform neu laden und anzeigen:
        Application.Restart()
    End Sub

    Private Sub BenutzerwerkstoffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuItem_Benutzerwerkstoffe.Click

        ' The dialog receives the path of holzwerkstoffe.xml in the user data folder, its caption
        ' and button text in the current language, and the Sprache object itself.
        Dim Frm As New Frm_UserMaterials(UserData_Dir & "\holzwerkstoffe.xml", Sprache.Dlg_EigeneWerkstoffe_caption, Sprache.Dlg_EigeneWerkstoffe_ButtonText, Sprache)
        Frm.StartPosition = FormStartPosition.CenterScreen


        ' Shown modally, so the main window waits until the materials dialog is closed.
        Frm.ShowDialog()
    End Sub
    Private Sub MenuItem_Doks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Doks.Click

        Dim filename As String

        ' The manual is chosen by the language name held in Sprache.Sprache. Any language not
        ' listed here, or a name spelled differently, opens the English manual.
        Select Case Sprache.Sprache
            Case "german"
                filename = "manhbv6_de.pdf"
            Case "french"
                filename = "manhbv6_fr.pdf"
            Case "italian"
                filename = "manhbv6_it.pdf"
            Case "portuguese"
                filename = "manhbv6_pt.pdf"
            Case "spanish"
                filename = "manhbv6_es.pdf"
            Case "polish"
                filename = "manhbv6_pl.pdf"
            Case "czech"
                filename = "manhbv6_cs.pdf"

            Case Else
                filename = "manhbv6_en.pdf"

        End Select

        Try
            ' Process.Start opens the PDF with the program that Windows associates with the file
            ' type. If the file is missing or cannot be opened, the exception is caught and a
            ' localized message is shown instead.
            System.Diagnostics.Process.Start(UserData_Dir + "\manual\" & filename)
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub MenuItem_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Info.Click
        ' The info dialog is shown modally and blocks the main window until it is closed.
        Dim InfoCoprigh As New InfoCopyrights()
        InfoCoprigh.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem_Zulassung_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Zulassung.Click
        Try
            ' The document path is fixed and does not depend on the language or the design code. A
            ' missing file or a failure to open it shows the same localized message as the manual
            ' command.
            System.Diagnostics.Process.Start(UserData_Dir + "\doc\Z-9-1-342_de.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub


End Class
