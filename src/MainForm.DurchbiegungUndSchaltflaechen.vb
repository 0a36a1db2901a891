' Handles the main form's events for the deflection display, the connector layout options, the
' fire resistance input, the report header and the report itself. The deflection handler reads the
' time-zero and long-term deflections of the governing load combinations from HbvTraeger. It
' combines them according to the norm and fills the chart Durchbiegung and the utilization panels.
' The option boxes write their choice into HbvTraeger and then redraw the picture boxes that
' depend on it, doing nothing until FlagInitialized is True where they check it. The print button
' refreshes the check tabs and print drawings in a fixed order before handing the form to
' Ausdruck, and the two result buttons append graphics to PrintElementeGZT or PrintElementeGGT
' together with a matching list view line.
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.ComponentModel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Methoden"

    ''' <summary>
    ''' Rebuilds every deflection curve each time a curve is picked, because the local arrays are
    ''' created fresh on each call. The SIA 265 branch and the branch for all other norms combine
    ''' the parts differently and map the combo indices to different curves. For example, index 3
    ''' shows w,Q,fin,rare under SIA but w,Q,fin,perm otherwise.
    ''' </summary>
    Private Sub ComboBox_Durchbiegungsanteile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Durchbiegungsanteile.SelectedIndexChanged

        ' Indices run from 0 to Rechenpunkte, so these 201-element arrays hold every point only
        ' while Rechenpunkte is at most 200. Points that are never read stay at 0, the Double
        ' default.
        Dim w_G_inst(200) As Double
        Dim w_Q_inst_rare(200) As Double
        Dim w_Q_fin_perm(200) As Double
        Dim w_G_fin(200) As Double
        Dim w_Q_fin_rare(200) As Double
        Dim w_Q_inst_perm(200) As Double
        Dim w_inst_rare(200) As Double
        Dim w_netfin(200) As Double
        Dim w_netfin_rare(200) As Double
        Dim w_fin(200) As Double
        Dim w_fin_rare(200) As Double
        Dim w_fin_perm(200) As Double
        Dim w_net_fin_perm(200) As Double
        Dim w_net_fin_rare(200) As Double
        Dim Delta_w_fin_perm(200) As Double
        ' Sized to Rechenpunkte rather than 200, so it covers exactly the computed points.
        Dim Ueberhoehung(Rechenpunkte) As Double
        Dim w_fin_rare_R(200) As Double
        Dim w_fin_perm_R(200) As Double

        Dim ComboBoxDurchbiegung As System.Windows.Forms.ComboBox = sender

        ' The chart gets the span before any curve, so its horizontal scale matches the beam.
        Durchbiegung.Stuetzweite = HbvTraeger.Stuetzweite

        ' One progress dialog serves both branches and is disposed after the Select ends.
        Dim dlgProgress As New DruckSpooler(Sprache.String_Berechnung)
        dlgProgress.Text = Sprache.String_Berechnung

        Select Case Norm
            Case Enums.Bemessungsnormen.SIA_265

                ' Under SIA 265 each point is read and evaluated in a single pass. Each pass
                ' resets the bar to 0 and shows the dialog again before setting it to i / 2.
                For i = 0 To Rechenpunkte

                    dlgProgress.ProgressBar1.Value = 0
                    dlgProgress.Show()

                    ' A Try per point: if the self-weight combination has no result at point i,
                    ' both G values stay 0 there and the loop goes on with the other parts.
                    Try
                        w_G_inst(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_G_fin(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Catch ex1 As Exception
                    End Try

                    ' One Try covers the perm, rare and camber reads. A failure on one line leaves
                    ' that line and the ones after it at 0 for this point, while earlier lines
                    ' keep their values.
                    Try
                        ' w_Q_fin_perm takes the t0 result and w_Q_inst_perm the long-term one.
                        ' The selection below shows w_Q_fin_perm under w,Q,inst,perm and
                        ' w_Q_inst_perm under w,Q,fin,perm, so each caption pairs with the time
                        ' step it holds.
                        w_Q_fin_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_inst_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        w_Q_inst_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_fin_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        Ueberhoehung(i) = HbvTraeger.Ueberhoehungslinie(i)

                    Catch ex2 As Exception
                    End Try

                    ' Final deflections add the long-term self-weight part to a long-term variable
                    ' part and subtract the camber line. For example, 12 + 6 - 4 = 14 at one
                    ' point.
                    w_fin_perm(i) = w_G_fin(i) + w_Q_inst_perm(i) - Ueberhoehung(i)
                    w_fin_rare(i) = w_G_fin(i) + w_Q_fin_rare(i) - Ueberhoehung(i)
                    ' Removing the instantaneous self-weight deflection leaves the part checked
                    ' against the rare limit. For example, w_fin_rare 15 and w_G_inst 5 give 10.
                    w_fin_rare_R(i) = w_fin_rare(i) - w_G_inst(i)

                    dlgProgress.ProgressBar1.Value = i / 2
                    ' Utilization in percent against a limit of l / n. Here l is the span of the
                    ' field that holds the point (HbvTraeger's default property, read at its
                    ' Rechenpunkt), and n is taken from the rare limit box. Example: span 6000 and
                    ' n = 300 give 6000 / 300 = 20, so a deflection of 8 gives 40.
                    w_inst_rare(i) = 100 * w_fin_rare_R(i) / (HbvTraeger(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / ParseDbl(ComboBox_DurchbiegungsbegrenzungRare1.Text))
                    ' Same ratio for the final permanent deflection against the span divided by
                    ' the permanent limit box value. These span lookups read the self-weight
                    ' combination outside any Try, so that combination must have results for every
                    ' point.
                    Delta_w_fin_perm(i) = 100 * w_fin_perm(i) / (HbvTraeger(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / ParseDbl(ComboBox_DurchbiegungsbegrenzungPerm.Text))

                Next

                ' Hidden before the panels and chart are filled, so the dialog is gone when they
                ' repaint.
                dlgProgress.Hide()

                ' The first panel takes the rare utilization and the second the permanent one,
                ' each passed through Feldoperationen.Feldmaximum.
                EtaPanel_Durchbiegungsnachweis1.Value = Feldoperationen.Feldmaximum(w_inst_rare)
                EtaPanel_Durchbiegungsnachweis2.Value = Feldoperationen.Feldmaximum(Delta_w_fin_perm)
                ' An index outside 0 to 7, such as -1 when nothing is selected, leaves the chart's
                ' previous caption and curve in place.
                Select Case ComboBoxDurchbiegung.SelectedIndex
                    Case 0
                        Durchbiegung.caption = "w,G,inst"
                        Durchbiegung.Durchbiegung = w_G_inst
                    Case 1
                        Durchbiegung.caption = "w,G,fin"
                        Durchbiegung.Durchbiegung = w_G_fin
                    Case 2
                        Durchbiegung.caption = "w,Q,inst,rare"
                        Durchbiegung.Durchbiegung = w_Q_inst_rare
                    Case 3
                        Durchbiegung.caption = "w,Q,fin,rare"
                        Durchbiegung.Durchbiegung = w_Q_fin_rare
                    Case 4
                        Durchbiegung.caption = "w,Q,inst,perm"
                        Durchbiegung.Durchbiegung = w_Q_fin_perm
                    Case 5
                        Durchbiegung.caption = "w,Q,fin,perm"
                        Durchbiegung.Durchbiegung = w_Q_inst_perm
                    Case 6
                        Durchbiegung.caption = "w,fin,rare - w,G,inst"
                        Durchbiegung.Durchbiegung = w_fin_rare_R
                    Case 7
                        Durchbiegung.caption = "w,fin,perm"
                        Durchbiegung.Durchbiegung = w_fin_perm
                End Select

            ' For every other norm, all points are read in loops inside one Try per group, so a
            ' failure discards the whole group rather than a single point.
            Case Else
                dlgProgress.ProgressBar1.Value = 0
                dlgProgress.Show()

                Try
                    For i = 0 To Rechenpunkte
                        w_G_inst(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_G_fin(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Next
                Catch ex1 As Exception
                    ' On failure only w_G_inst is cleared. w_G_fin keeps the points read before
                    ' the exception, and the rest stay 0.
                    For i = 0 To Rechenpunkte
                        w_G_inst(i) = 0
                    Next
                End Try

                Try
                    For i = 0 To Rechenpunkte
                        w_Q_inst_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_fin_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        Ueberhoehung(i) = HbvTraeger.Ueberhoehungslinie(i)
                    Next
                Catch ex2 As Exception
                    ' All three arrays of the group are cleared together, so the sums below never
                    ' mix values read before the failure with values from after it.
                    For i = 0 To Rechenpunkte
                        w_Q_inst_rare(i) = 0
                        Ueberhoehung(i) = 0
                        w_Q_fin_perm(i) = 0
                    Next
                End Try

                For i = 0 To Rechenpunkte
                    ' The instantaneous rare deflection is the sum of the instantaneous
                    ' self-weight and variable parts, for example 10 + 5 = 15.
                    w_inst_rare(i) = w_G_inst(i) + w_Q_inst_rare(i)
                    w_fin_perm(i) = w_G_fin(i) + w_Q_fin_perm(i)
                    ' The net value subtracts the camber from the final permanent sum. For
                    ' example, w_fin_perm 18 with camber 4 gives 14.
                    w_net_fin_perm(i) = w_fin_perm(i) - Ueberhoehung(i)

                    dlgProgress.ProgressBar1.Value = i / 2
                    ' In this branch Delta_w_fin_perm holds the rare instantaneous utilization,
                    ' which the first panel shows. w_netfin holds the net permanent utilization,
                    ' which the second panel shows. Both use the same span-over-limit ratio as the
                    ' SIA branch.
                    Delta_w_fin_perm(i) = 100 * w_inst_rare(i) / (HbvTraeger(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / ParseDbl(ComboBox_DurchbiegungsbegrenzungRare1.Text))
                    w_netfin(i) = 100 * w_net_fin_perm(i) / (HbvTraeger(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / ParseDbl(ComboBox_DurchbiegungsbegrenzungPerm.Text))

                Next

                dlgProgress.Hide()

                EtaPanel_Durchbiegungsnachweis1.Value = Feldoperationen.Feldmaximum(Delta_w_fin_perm)
                EtaPanel_Durchbiegungsnachweis2.Value = Feldoperationen.Feldmaximum(w_netfin)
                ' Seven curves are offered here, so index 7 or -1 leaves the chart unchanged.
                Select Case ComboBoxDurchbiegung.SelectedIndex

                    Case 0
                        Durchbiegung.caption = "w,G,inst"
                        Durchbiegung.Durchbiegung = w_G_inst

                    Case 1
                        Durchbiegung.caption = "w,Q,inst,rare"
                        Durchbiegung.Durchbiegung = w_Q_inst_rare

                    Case 2
                        Durchbiegung.caption = "w,G,fin"
                        Durchbiegung.Durchbiegung = w_G_fin

                    Case 3
                        Durchbiegung.caption = "w,Q,fin,perm"
                        Durchbiegung.Durchbiegung = w_Q_fin_perm

                    Case 4
                        Durchbiegung.caption = "w,inst,rare"
                        Durchbiegung.Durchbiegung = w_inst_rare

                    Case 5
                        Durchbiegung.caption = "w,fin,perm"
                        Durchbiegung.Durchbiegung = w_fin_perm

                    Case 6
                        Durchbiegung.caption = "w,net,fin,perm"
                        Durchbiegung.Durchbiegung = w_net_fin_perm

                End Select

        End Select

        ' Disposed only after both branches have hidden it.
        dlgProgress.Dispose()

        ' Repaints the chart and all three utilization panels. The third panel's value is not set
        ' by this handler.
        Durchbiegung.Refresh()

        EtaPanel_Durchbiegungsnachweis1.Refresh()
        EtaPanel_Durchbiegungsnachweis2.Refresh()
        EtaPanel_Durchbiegungsnachweis3.Refresh()

    End Sub

    ''' <summary>
    ''' Sets how many connector areas the optimisation uses and enables that many spin boxes from
    ''' NumUp01 upward. Index 0 gives 1 area, 1 gives 2, 2 gives 4, 3 gives 5, and any other index
    ''' gives 10.
    ''' </summary>
    Private Sub Cbx_Verbinderanordnung_OptiBereiche_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_Verbinderanordnung_OptiBereiche.SelectedIndexChanged
        If FlagInitialized = True Then
            Select Case Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex
                Case 0
                    NumUp01.Enabled = True
                    NumUp02.Enabled = False
                    NumUp03.Enabled = False
                    NumUp04.Enabled = False
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 1
                    ' The symmetry button is enabled only for 4, 5 and 10 areas, the counts that
                    ' Btn_Verbinder_Symmetrie_Click mirrors.
                    Btn_Verbinder_Symmetrie.Enabled = False
                Case 1
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = False
                    NumUp04.Enabled = False
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 2
                    Btn_Verbinder_Symmetrie.Enabled = False
                Case 2
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 4
                    Btn_Verbinder_Symmetrie.Enabled = True
                Case 3
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = True
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 5
                    Btn_Verbinder_Symmetrie.Enabled = True
                ' This case also takes index -1, so an empty selection sets 10 areas.
                Case Else  ' Alle Bereiche
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = True
                    NumUp06.Enabled = True
                    NumUp07.Enabled = True
                    NumUp08.Enabled = True
                    NumUp09.Enabled = True
                    NumUp10.Enabled = True
                    HbvTraeger.OptBereiche = 10
                    Btn_Verbinder_Symmetrie.Enabled = True
            End Select
            ' Redraws the shear cover picture with the new area count.
            PicBox_Schubdeckung.Refresh()
        End If

    End Sub

    Private Sub Cbx_BS_Dauer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_BS_Dauer.SelectedIndexChanged
        If FlagInitialized = True Then
            ' CInt converts the selected text. The residual cross-section drawing is refreshed
            ' before Brandschutznachweis runs.
            HbvTraeger.Feuerwiderstand = CInt(Cbx_BS_Dauer.Text)
            PictureBox_BS_ideellerRestquerschnitt.Refresh()
            Brandschutznachweis()
        End If
    End Sub

    Private Sub Cbx_BS_Dauer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Cbx_BS_Dauer.Validating
        ' Covers typed entries: a numeric value is stored and the fire check is rerun, otherwise a
        ' message appears. e.Cancel is not set, so focus still leaves and Feuerwiderstand keeps
        ' its previous value. CInt rounds a .5 to the even neighbour, so 30.5 becomes 30.
        If IsNumeric(Cbx_BS_Dauer.Text) Then
            HbvTraeger.Feuerwiderstand = CInt(Cbx_BS_Dauer.Text)
            Call Brandschutznachweis()
        Else : MsgBox(Sprache.EM_NotNumeric)
        End If
    End Sub

    Private Sub ImageCmbDeckentypen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageCmbDeckentypen.SelectedIndexChanged
        ' The combo index is used directly as the image index, so ImageList_Deckentypen needs one
        ' image per combo item, in the same order.
        PicBox_SS_Typ.Image = ImageList_Deckentypen.Images(ImageCmbDeckentypen.SelectedIndex)
    End Sub

    Private Sub ImageCmbAufbauten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageCmbAufbauten.SelectedIndexChanged
        ' Same index pairing as for the floor types, here between ImageCmbAufbauten and
        ' ImageList_Aufbau.
        PicBox_SS_Aufbau.Image = ImageList_Aufbau.Images(ImageCmbAufbauten.SelectedIndex)
    End Sub

    Private Sub Cbx_Verbinder_Ansatz_Kser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_Verbinder_Ansatz_Kser.SelectedIndexChanged
        If FlagInitialized = True Then
            ' Maps the selected slip modulus option to a factor. Index 0 gives 1, 1 gives 0.75, 2
            ' gives 0.5, and any other index gives 0.25.
            Select Case Cbx_Verbinder_Ansatz_Kser.SelectedIndex
                Case 0
                    HbvTraeger.Schubfuge.Ansatz_Kser = 1
                Case 1
                    HbvTraeger.Schubfuge.Ansatz_Kser = 0.75
                Case 2
                    HbvTraeger.Schubfuge.Ansatz_Kser = 0.5
                Case Else
                    HbvTraeger.Schubfuge.Ansatz_Kser = 0.25
            End Select

            ' A single-span beam is recalculated directly. Otherwise the connector iteration is
            ' first marked as outstanding (yellow shear picture, smiley image 1,
            ' Flag_IterationDone False) and then the beam is recalculated.
            If HbvTraeger.Einfeldtraeger = True Then  ' Einfeldträger 
                RefreshHBV()
            Else
                PicBox_Schubdeckung.BackColor = Color.Yellow
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Flag_IterationDone = False
                RefreshHBV()
            End If

            ' The three connector and shear drawings are repainted after RefreshHBV, so they show
            ' the recalculated state.
            PicBox_Verbinderanordnung.Refresh()
            PictureBox_Verbinder_Queschnitt.Refresh()
            PicBox_Schubdeckung.Refresh()

        End If  ' If FlagInitialized = True Then

    End Sub

    ' Setzt NumUps für Verbinder auf 
    Private Sub Btn_Verbinder_Symmetrie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Verbinder_Symmetrie.Click
        ' Mirrors the first half of the areas onto the second. With 4 areas, 1 goes to 4 and 2 to
        ' 3. With 5 areas, 1 goes to 5, 2 to 4, and 3 stays in the middle. With 10 areas, 1 goes
        ' to 10, and so on down to 5 going to 6. The case indices are those of
        ' Cbx_Verbinderanordnung_OptiBereiche.
        Select Case Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex
            Case 2
                NumUp04.Value = NumUp01.Value
                NumUp03.Value = NumUp02.Value
                ' Each active spin box, whether changed or not, is passed as sender to
                ' NumUp01_ValueChanged, so every area is handled again after mirroring.
                NumUp01_ValueChanged(NumUp01, New System.EventArgs)
                NumUp01_ValueChanged(NumUp02, New System.EventArgs)
                NumUp01_ValueChanged(NumUp03, New System.EventArgs)
                NumUp01_ValueChanged(NumUp04, New System.EventArgs)
            Case 3
                NumUp05.Value = NumUp01.Value
                NumUp04.Value = NumUp02.Value
                NumUp01_ValueChanged(NumUp01, New System.EventArgs)
                NumUp01_ValueChanged(NumUp02, New System.EventArgs)
                NumUp01_ValueChanged(NumUp03, New System.EventArgs)
                NumUp01_ValueChanged(NumUp04, New System.EventArgs)
                NumUp01_ValueChanged(NumUp05, New System.EventArgs)

            Case 4
                NumUp10.Value = NumUp01.Value
                NumUp09.Value = NumUp02.Value
                NumUp08.Value = NumUp03.Value
                NumUp07.Value = NumUp04.Value
                NumUp06.Value = NumUp05.Value
                NumUp01_ValueChanged(NumUp01, New System.EventArgs)
                NumUp01_ValueChanged(NumUp02, New System.EventArgs)
                NumUp01_ValueChanged(NumUp03, New System.EventArgs)
                NumUp01_ValueChanged(NumUp04, New System.EventArgs)
                NumUp01_ValueChanged(NumUp05, New System.EventArgs)
                NumUp01_ValueChanged(NumUp06, New System.EventArgs)
                NumUp01_ValueChanged(NumUp07, New System.EventArgs)
                NumUp01_ValueChanged(NumUp08, New System.EventArgs)
                NumUp01_ValueChanged(NumUp09, New System.EventArgs)
                NumUp01_ValueChanged(NumUp10, New System.EventArgs)
        End Select

        ' Set for any selection, including 1 or 2 areas, where the button is disabled.
        HbvTraeger.Schubfuge.Symmetrisch = True
        PicBox_Verbinderanordnung.Refresh()
    End Sub

    ' Startet Doc-Viewer für schall 
    Private Sub Btn_Schall_Publikation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Schall_Publikation.Click
        Try
            ' Only "french" selects the French publication; every other language opens the German
            ' one. Any exception from Process.Start, such as a missing file, shows the loading
            ' message.
            Select Case Sprache.Sprache
                Case "french"
                    System.Diagnostics.Process.Start(UserData_Dir & "\schall\VB_01_EN_fr_FR_Val_1.09_protection-bruit.pdf")
                Case Else
                    System.Diagnostics.Process.Start(UserData_Dir & "\schall\VB_01_EN_dt_CH_Hgg_1.11_Schallschutz.pdf")
            End Select
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ' Logo laden
    Private Sub Btn_Ausgabe_LogoLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Ausgabe_LogoLaden.Click
        Dim MyOpenFileDlg As New System.Windows.Forms.OpenFileDialog
        MyOpenFileDlg.Filter = "Bitmap (*.bmp)|*.bmp|Jpeg (*.jpg)|*.jpg|Gif (*.gif)|*.gif|All (*.*)|*.*"
        MyOpenFileDlg.Title = "Logo"

        If MyOpenFileDlg.ShowDialog() = DialogResult.OK Then
            ' The bitmap is built from the chosen file before anything is replaced, so the old
            ' logo stays in place until this succeeds.
            Dim MyBmp As New Bitmap(MyOpenFileDlg.FileName)
            ' The old images are kept so they can be disposed only once the new bitmap is in
            ' place. The second Dispose is skipped when both references held the same image, so
            ' that image is not disposed twice.
            Dim AltesLogo As Image = PictureBox_Firmenlogo.Image
            Dim AltesFirmenlogo As Image = Firmenlogo
            PictureBox_Firmenlogo.Image = MyBmp
            Firmenlogo = MyBmp
            If AltesLogo IsNot Nothing Then AltesLogo.Dispose()
            If AltesFirmenlogo IsNot Nothing AndAlso AltesFirmenlogo IsNot AltesLogo Then AltesFirmenlogo.Dispose()
            ' The chosen path goes into the first row of the first config table, and the whole
            ' dataset is rewritten to config.xml in the user data folder.
            Configs.Tables(0).Rows(0).Item("logo_path") = MyOpenFileDlg.FileName
            Configs.WriteXml(UserData_Dir & "\config.xml")
        End If
    End Sub

    ' Seitenkopf laden
    Private Sub Btn_Ausdruck_SeitenkopfLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_SeitenkopfLaden.Click
        Dim MyOpenFileDlg As New System.Windows.Forms.OpenFileDialog
        MyOpenFileDlg.Filter = "Richtext (*.rtf)|*.rtf|Text Dateien (*.txt)|*.txt"
        MyOpenFileDlg.Title = Sprache.String_Seitenkopf_laden
        If MyOpenFileDlg.ShowDialog() = DialogResult.OK Then
            Try
                ' Only a .txt extension, in any letter case, loads as plain text. Everything else
                ' loads as rich text, so a file that is not RTF fails and shows the message.
                If Path.GetExtension(MyOpenFileDlg.FileName).ToLowerInvariant() = ".txt" Then
                    RichTextBox_Seitenkopf.LoadFile(MyOpenFileDlg.FileName, RichTextBoxStreamType.PlainText)
                Else
                    RichTextBox_Seitenkopf.LoadFile(MyOpenFileDlg.FileName)
                End If
            Catch
                MsgBox(Sprache.EM_ErrorWhileLoadingCompanyDatas, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ' Seitenkopf speichern
    Private Sub Btn_Ausdruck_SeitenkopfSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_SeitenkopfSpeichern.Click
        Dim MySaveFileDlg As New System.Windows.Forms.SaveFileDialog
        MySaveFileDlg.Filter = "Richtext (*.rtf)|*.rtf"
        MySaveFileDlg.Title = Sprache.String_Seitenkopf_speichern
        ' The hint appears before the dialog. The dialog then proposes companyheader.rtf in the
        ' userdata folder under ExeDir, and SaveFile writes rich text.
        MsgBox(Sprache.String_HinweisSeitenkopf, MsgBoxStyle.Information)
        MySaveFileDlg.FileName = ExeDir & "\userdata\companyheader.rtf"
        If MySaveFileDlg.ShowDialog() = DialogResult.OK Then
            Try
                RichTextBox_Seitenkopf.SaveFile(MySaveFileDlg.FileName)
            Catch
                MsgBox(Sprache.EM_ErrorWhileSavingCompanyDatas, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ' Ausdruck anzeigen 
    Private Sub Btn_Ausdruck_Drucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_Drucken.Click

        ' Only EC5, SIA 265 and NTC 2008 set the header string; any other norm keeps the previous
        ' Normstring.
        Select Case HbvTraeger.Bemessungsnorm
            Case Enums.Bemessungsnormen.EC5
                Normstring = "  EN 1995-1-1 (Eurocode 5)"
            Case Enums.Bemessungsnormen.SIA_265
                Normstring = "  SIA 265:2012"
            Case Enums.Bemessungsnormen.NTC_2008
                Normstring = "  NTC 2008"
        End Select

        ' The margins below are in this page unit, millimetres.
        PrintSystem.Graph.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        PrintSystem.PageSettings.LeftMargin = 35
        PrintSystem.PageSettings.RightMargin = 30
        PrintSystem.PageSettings.TopMargin = 40
        PrintSystem.PageSettings.BottomMargin = 80
        ' Project and position are copied from the print tab's text boxes, prefixed with the
        ' localized project label, for the report to read.
        Projekt = Sprache.String_Projekt & Tbx_Ausdruck_Projekt.Text
        Pos = Tbx_Ausdruck_Position.Text

        ' The report reads the boxes of the check tabs and the print drawings; they are brought up
        ' to date with the current input as the tabs do when shown. Entering the serviceability
        ' tab clears the vibration check, which is run again.
        Btn_BS_Nachweis_fuehren_Click(sender, e)
        TabPage_Tragfaehigkeit_Enter(sender, e)
        TabPage_Gebrauchstauglichkeit_Enter(sender, e)
        Btn_Schwingungsnachweis_Click(sender, e)
        TabPage_Stahlbeton_Enter(sender, e)
        ' Drawn after the tab refreshes, so the drawings use the results just computed.
        DruckgrafikenZeichnen(PicBox_System, PicBox_SystemQuerschnitt, PicBox_Belastung, PicBox_Verbinderanordnung, PicBox_Schubdeckung,
                              PictureBox_BS_ideellerRestquerschnitt, PictureBox_LegendeStahlbeton)
        ' Ausdruck receives the form itself and reads the refreshed controls and fields from it.
        Dim dlgausdruck As New Ausdruck(Me)
        dlgausdruck.PrintToPaper()
    End Sub

    ' Brandschutznachweis führen
    Private Sub Btn_BS_Nachweis_fuehren_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This handler has no Handles clause; the print button calls it so the fire check runs
        ' before the report. The check runs before the drawing is refreshed, so the residual
        ' section shows its results.
        Brandschutznachweis()
        PictureBox_BS_ideellerRestquerschnitt.Refresh()
    End Sub

    ' Empfehlung w_verforumg 
    Private Sub Btn_EmpfehlungDurchbiegung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_EmpfehlungDurchbiegung.Click

        ' Recommended deflection limits come from empfehlungen.xml. If the file cannot be read,
        ' the message appears and no dialog opens.
        Dim xmlDatei As New Data.DataSet
        Dim empfehlungsDataSet As New Data.DataSet

        Try
            xmlDatei.ReadXml(UserData_Dir & "\empfehlungen.xml")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Each norm picks its own table from the XML and its own column headers. Any norm without
        ' its own case, NTC 2008 included, gets the EC table.
        Select Case Norm
            Case Enums.Bemessungsnormen.DIN1052_2004

                Dim DinRows(3) As Object
                empfehlungsDataSet.Tables.Add()
                empfehlungsDataSet.Tables(0).Columns.Add(" ")
                empfehlungsDataSet.Tables(0).Columns.Add("w Q,inst")
                empfehlungsDataSet.Tables(0).Columns.Add("w fin - w G,inst")
                empfehlungsDataSet.Tables(0).Columns.Add("w fin - w0")
                ' The first cell comes from the column named after the current language, shown
                ' under the blank header. The limits come from the first columns by position.
                For Each dr As Data.DataRow In xmlDatei.Tables.Item("din_neu").Rows
                    DinRows(0) = dr.Item(Sprache.Sprache)
                    DinRows(1) = dr.Item(0)
                    DinRows(2) = dr.Item(1)
                    DinRows(3) = dr.Item(2)
                    empfehlungsDataSet.Tables(0).Rows.Add(DinRows)
                Next

                Dim dlgEmpfehlung1 As New Dlg_Empfehlungen(empfehlungsDataSet.Tables(0))
                dlgEmpfehlung1.ShowDialog()
                dlgEmpfehlung1.Dispose()

            Case Enums.Bemessungsnormen.EC5

                Dim EcRows(3) As Object
                empfehlungsDataSet.Tables.Add()
                empfehlungsDataSet.Tables(0).Columns.Add(" ")
                empfehlungsDataSet.Tables(0).Columns.Add("w inst")
                empfehlungsDataSet.Tables(0).Columns.Add("w net,fin")
                empfehlungsDataSet.Tables(0).Columns.Add("w fin")
                For Each dr As Data.DataRow In xmlDatei.Tables.Item("ec").Rows
                    EcRows(0) = dr.Item(Sprache.Sprache)
                    EcRows(1) = dr.Item(0)
                    EcRows(2) = dr.Item(1)
                    EcRows(3) = dr.Item(2)
                    empfehlungsDataSet.Tables(0).Rows.Add(EcRows)
                Next

                Dim dlgEmpfehlung2 As New Dlg_Empfehlungen(empfehlungsDataSet.Tables(0))
                dlgEmpfehlung2.ShowDialog()
                dlgEmpfehlung2.Dispose()

            Case Enums.Bemessungsnormen.SIA_265

                ' SIA rows carry two limits, so the array has three cells instead of four.
                Dim SiaRows(2) As Object
                empfehlungsDataSet.Tables.Add()
                empfehlungsDataSet.Tables(0).Columns.Add(" ")
                empfehlungsDataSet.Tables(0).Columns.Add("w fin - w G,inst")
                empfehlungsDataSet.Tables(0).Columns.Add("w Q,fin")
                For Each dr As Data.DataRow In xmlDatei.Tables.Item("sia").Rows
                    SiaRows(0) = dr.Item(Sprache.Sprache)
                    SiaRows(1) = dr.Item(0)
                    SiaRows(2) = dr.Item(1)
                    empfehlungsDataSet.Tables(0).Rows.Add(SiaRows)
                Next

                Dim dlgEmpfehlung3 As New Dlg_Empfehlungen(empfehlungsDataSet.Tables(0))
                dlgEmpfehlung3.ShowDialog()
                dlgEmpfehlung3.Dispose()

            Case Else

                Dim EcRows(3) As Object
                empfehlungsDataSet.Tables.Add()
                empfehlungsDataSet.Tables(0).Columns.Add(" ")
                empfehlungsDataSet.Tables(0).Columns.Add("w inst")
                empfehlungsDataSet.Tables(0).Columns.Add("w net,fin")
                empfehlungsDataSet.Tables(0).Columns.Add("w fin")
                For Each dr As Data.DataRow In xmlDatei.Tables.Item("ec").Rows
                    EcRows(0) = dr.Item(Sprache.Sprache)
                    EcRows(1) = dr.Item(0)
                    EcRows(2) = dr.Item(1)
                    EcRows(3) = dr.Item(2)
                    empfehlungsDataSet.Tables(0).Rows.Add(EcRows)
                Next

                Dim dlgEmpfehlung4 As New Dlg_Empfehlungen(empfehlungsDataSet.Tables(0))
                dlgEmpfehlung4.ShowDialog()
                dlgEmpfehlung4.Dispose()

        End Select

    End Sub

    ' Schreibt Tragfähigkeitsergebnisse in die Druckliste 
    Private Sub Btn_Tragfaehigkeit_InDruckliste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Tragfaehigkeit_InDruckliste.Click

        ' Each click appends one list view line and five graphics, so repeated clicks add further
        ' sets. Btn_RemovePrintElementsGZT_Click is the only handler here that clears the list
        ' view and PrintElementeGZT, and it clears both together.
        Dim item As PrintingImage
        Dim zeitschritt As String
        Dim title As String
        Dim tablename As String

        tablename = Sprache.String_Bemessungswerte_der
        ' The title is the label of the governing combination for the moment. The radio button
        ' picks the time step, t=0 or t=oo, that goes into every hint.
        title = Lbl_Tragfaehigkeit_maxLFK_Moment.Text

        If RadioButton_Tragfaehigkeit_t0.Checked Then
            zeitschritt = " t=0 "
        Else
            zeitschritt = " t=oo "
        End If

        ListViewPrintGZT.Items.Add(Sprache.String_Ergebnisse_für & " " & title & zeitschritt)

        ' The four curves are captured at 120 by 50 and the stiffness curve at 100 by 100. Each
        ' hint names the quantity with its unit: kN for forces, kNm for moments and Nmm² for
        ' stiffness.
        item = New PrintingImage(CurveNormBet.CreatePrintGraphic(New Size(120, 50)))
        item.Hint = tablename & " " & Sprache.String_Gurtkräfte & " (" & title & ")" & vbCrLf & Sprache.String_zum_Zeitpunkt & zeitschritt & " [kN]"
        PrintElementeGZT.Add(item)

        item = New PrintingImage(CurveMomentBet.CreatePrintGraphic(New Size(120, 50)))
        item.Hint = tablename & " " & Sprache.String_Biegemomente_im_Beton & " (" & title & ")" & Sprache.String_zum_Zeitpunkt & zeitschritt & " [kNm]"
        PrintElementeGZT.Add(item)

        item = New PrintingImage(CurveMomentHolz.CreatePrintGraphic(New Size(120, 50)))
        item.Hint = tablename & " " & Sprache.String_Biegemomente_im_Holz & " (" & title & ")" & vbCrLf & Sprache.String_zum_Zeitpunkt & zeitschritt & " [kNm]"
        PrintElementeGZT.Add(item)

        item = New PrintingImage(CurveQuerkraftHolz.CreatePrintGraphic(New Size(120, 50)))
        item.Hint = tablename & " " & Sprache.String_Querkräfte_im_Holz & " (" & title & ")" & vbCrLf & Sprache.String_zum_Zeitpunkt & zeitschritt & " [kN]"
        PrintElementeGZT.Add(item)

        item = New PrintingImage(CurveBiegesteifigkeitBeton.CreatePrintGraphic(New Size(100, 100)))
        item.Hint = tablename & " " & Sprache.String_BiegesteifigkeitBeton & " (" & title & ")" & vbCrLf & Sprache.String_zum_Zeitpunkt & zeitschritt & " [Nmm²]"
        PrintElementeGZT.Add(item)

    End Sub

    Private Sub Btn_ErgebnisseGebrauchstauglichkeitUebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Click
        Dim item As PrintingImage
        Dim title As String

        ' The selected combo text becomes the title, so the captured curve is whatever the
        ' deflection chart currently shows for that selection.
        title = CType(ComboBox_Durchbiegungsanteile.SelectedItem, String)

        ListViewPrintGGT.Items.Add(title)

        ' The chart is captured at 120 by 60 with millimetres in the hint; each click adds one
        ' list line and one graphic.
        item = New PrintingImage(Durchbiegung.CreatePrintGraphic(New Size(120, 60)))
        item.Hint = title & " [mm]"
        PrintElementeGGT.Add(item)

    End Sub

    Private Sub Btn_RemovePrintElementsGZT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_RemovePrintElementsGZT.Click
        ' Both are cleared together, so the list view and the print list stay in step.
        ListViewPrintGZT.Items.Clear()
        PrintElementeGZT.Clear()
    End Sub

    Private Sub Btn_RemovePrintElementsGGT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_RemovePrintElementsGGT.Click
        ' Same paired clearing for the serviceability list view and PrintElementeGGT.
        ListViewPrintGGT.Items.Clear()
        PrintElementeGGT.Clear()
    End Sub

#End Region

End Class
