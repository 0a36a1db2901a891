' Reacts to the option controls on the input tabs and paints the beam drawings shown on them. The
' option handlers copy a check box or radio button state into the beam model HbvTraeger, enable or
' fill the input boxes that depend on it, and then call Refresh on picture boxes, which runs the
' Paint handlers further down. Each Paint handler disposes and rebuilds a bitmap the size of its
' box. It then lets one drawing class draw the model twice: once into that screen bitmap and once
' into a larger 300 dpi print bitmap kept in a form field. Model values must therefore be set
' before Refresh is called, and several handlers stay idle until FlagInitialized is set.
Imports BradaVan.Hbv.Grafix

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Globale Variable "



    ' Grafiken für Ausdruck, feinere Auflösung, enger an Ausdruck angepaßt

#End Region

#Region " Steuerelemente "

#End Region

#Region " Btn Eingabewerte_Grafik_Klick "

    ''' <summary>
    ''' Starts the shrinkage strain explanation for DIN from the doc folder under UserData_Dir,
    ''' letting the shell open it with the program registered for PDF files. Any failure, such as a
    ''' missing file or no associated viewer, is caught and shown as the localized message instead
    ''' of ending the handler with an exception.
    ''' </summary>
    Private Sub Btn_SchwindmasserklaerungDIN_Click(sender As System.Object, e As System.EventArgs) Handles Btn_SchwindmasserklaerungDIN.Click
        Try
            System.Diagnostics.Process.Start(UserData_Dir & "\doc\Schwinddehnung_DIN.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the DIN button; only the file name differs, here the Eurocode variant.
    ''' </summary>
    Private Sub Btn_SchwindmasserklaerungEC_Click(sender As System.Object, e As System.EventArgs) Handles Btn_SchwindmasserklaerungEC.Click
        Try
            System.Diagnostics.Process.Start(UserData_Dir & "\doc\Schwinddehnung_EC.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the DIN button, opening the SIA variant of the explanation.
    ''' </summary>
    Private Sub Btn_SchwindmasserklaerungSIA_Click(sender As System.Object, e As System.EventArgs) Handles Btn_SchwindmasserklaerungSIA.Click
        Try
            System.Diagnostics.Process.Start(UserData_Dir & "\doc\Schwinddehnung_SIA.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region " RadioBtn_System_BalkenAbgespriesst_CheckedChanged "
    ''' <summary>
    ''' Both radio buttons of the pair are wired here, so a switch runs this twice, once for the
    ''' button losing its check and once for the one gaining it. Reading
    ''' RadioBtn_System_BalkenAbgespriesst instead of sender gives the same model value on both
    ''' runs.
    ''' </summary>
    Private Sub RadioBtn_System_BalkenAbgespriesst_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBtn_System_BalkenAbgespriesst.CheckedChanged, RadioBtn_System_BalkenNichtAbgespriesst.CheckedChanged
        HbvTraeger.AbspriessungVorhanden = RadioBtn_System_BalkenAbgespriesst.Checked
        PicBox_System.Refresh()
    End Sub

#End Region

#Region " CheckBox_Innenlager_CheckedChanged "
    ''' <summary>
    ''' Unchecking disables the position box and resets its text to "0" before the model flag is
    ''' cleared. The refresh then redraws the longitudinal view with or without the inner support.
    ''' </summary>
    Private Sub CheckBox_System_Innenlager1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_System_Innenlager1.CheckedChanged
        Dim CheckBox As CheckBox = CType(sender, CheckBox)
        Tbx_System_Innenlager1.Enabled = CheckBox.Checked
        If CheckBox.Checked = False Then Tbx_System_Innenlager1.Text = "0"
        HbvTraeger.InnenLager1.Lager_Existiert = CheckBox.Checked
        PicBox_System.Refresh()
    End Sub
    ''' <summary>
    ''' Same as the first inner support, for the second one.
    ''' </summary>
    Private Sub CheckBox_System_Innenlager2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_System_Innenlager2.CheckedChanged
        Dim CheckBox As CheckBox = CType(sender, CheckBox)
        Tbx_System_Innenlager2.Enabled = CheckBox.Checked
        If CheckBox.Checked = False Then Tbx_System_Innenlager2.Text = "0"
        HbvTraeger.InnenLager2.Lager_Existiert = CheckBox.Checked
        PicBox_System.Refresh()
    End Sub

#End Region

#Region " RadioBtn_System_Dippelbaum_CheckedChanged "
    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking of this one button, so the two branches
    ''' always alternate, and each restore follows a save. For the round-timber case, the axis
    ''' spacing is tied to the beam width and the formwork is removed.
    ''' </summary>
    Private Sub RadioBtn_System_Dippelbaum_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBtn_System_Dippelbaum.CheckedChanged
        Dim _RadioButton As RadioButton = CType(sender, RadioButton)
        PicBox_System_DippelbaumNummer.Visible = _RadioButton.Checked
        PicBox_System_Dippelbaum.Visible = _RadioButton.Checked
        Tbx_System_Radius.Enabled = _RadioButton.Checked
        Lbl_System_Radius.Enabled = _RadioButton.Checked
        Lbl_System_DippelRadiusEinheit.Enabled = _RadioButton.Checked
        If _RadioButton.Checked Then
            ' Abstand und Schalung sichern, Abstand füllen, Schalung löschen
            BalkenAchsAbstand_Save = HbvTraeger.BalkenAchsAbstand
            Schalungsdicke_Save = HbvTraeger.Schalungsdicke
            HbvTraeger.Holzbalken.IsDippelbaum = True
            ' CInt rounds the width, so the model spacing equals the beam width in whole units.
            ' For example, a Balkenbreite of 160 gives a spacing of 160 and shows "0.16" in the
            ' box after division by 1000.
            HbvTraeger.BalkenAchsAbstand = CInt(HbvTraeger.Holzbalken.Balkenbreite)
            Tbx_System_Achsabstand.Enabled = False
            Tbx_System_Achsabstand.Text = (HbvTraeger.Holzbalken.Balkenbreite / 1000).ToString("0.00")
            ' Zero thickness with its boxes disabled keeps the formwork out of the model and out
            ' of the cross-section drawing while round timber is chosen.
            HbvTraeger.Schalungsdicke = 0
            Tbx_System_Schalungsdicke.Text = "0"
            Tbx_System_Schalungsdicke.Enabled = False
            Tbx_System_Schalungswichte.Enabled = False
            PicBox_SystemQuerschnitt.Refresh()
            PicBox_System.Refresh()
        Else
            ' Abstand und Schalung zurückholen, Abstand leeren, Schalung füllen
            HbvTraeger.Holzbalken.IsDippelbaum = False
            ' The restored spacing is written both to the beam and to the concrete plate; only the
            ' beam spacing was changed in the checked branch, but the plate copy is set here as
            ' well.
            HbvTraeger.BalkenAchsAbstand = BalkenAchsAbstand_Save
            HbvTraeger.BetonPlatte.BalkenAchsabstand = BalkenAchsAbstand_Save
            Tbx_System_Achsabstand.Text = (HbvTraeger.BalkenAchsAbstand / 1000).ToString("0.00")
            HbvTraeger.Schalungsdicke = Schalungsdicke_Save
            ' Thickness is shown with one decimal, for example 2.5 as "2.5", while the spacing
            ' above is shown in the display unit with two decimals.
            Tbx_System_Schalungsdicke.Text = HbvTraeger.Schalungsdicke.ToString("0.0")
            Tbx_System_Achsabstand.Enabled = True
            Tbx_System_Schalungsdicke.Enabled = True
            Tbx_System_Schalungswichte.Enabled = True
            PicBox_SystemQuerschnitt.Refresh()
            PicBox_System.Refresh()
        End If
    End Sub

#End Region

#Region " RadioBtn_Tragfaehigkeit_t0_CheckedChanged "
    ''' <summary>
    ''' Rebuilds the capacity input boxes for the chosen point in time. During form setup the call
    ''' is skipped so the boxes are not filled from a half-loaded state.
    ''' </summary>
    Private Sub RadioButton_Tragfaehigkeit_t0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Tragfaehigkeit_t0.CheckedChanged
        If FlagInitialized Then SetTragfaehigkeitsBoxen()
    End Sub

    ''' <summary>
    ''' Handler of the second time-point option; it does the same as the one above, so either button
    ''' triggers the same rebuild.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Tragfaehigkeit_too.CheckedChanged
        If FlagInitialized Then SetTragfaehigkeitsBoxen()
    End Sub

#End Region

#Region " Btn Verbinder_AuflagerXXX90 Klick "
    ''' <summary>
    ''' Stores whether the left support region uses the different connector arrangement. For a
    ''' multi-span beam, the connector layout is marked as outdated: a yellow background on the
    ''' shear coverage box, smiley image index 1 and a cleared Flag_IterationDone. This stays until
    ''' the iteration runs again. For a single-span beam, RefreshHBV runs in the branch and again
    ''' after it.
    ''' </summary>
    Private Sub CheckBox_Verbinder_AuflagerLinks90_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Verbinder_AuflagerLinks90.CheckedChanged
        HbvTraeger.Schubfuge.AuflagerLinksAnders = CheckBox_Verbinder_AuflagerLinks90.Checked
        If HbvTraeger.Einfeldtraeger Then
            RefreshHBV()
        Else
            PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If
        RefreshHBV()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()
    End Sub

    ''' <summary>
    ''' Mirror of the left-support handler for the right support, with the same outdated marking for
    ''' multi-span beams.
    ''' </summary>
    Private Sub CheckBox_Verbinder_AuflagerRechts90_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Verbinder_AuflagerRechts90.CheckedChanged
        HbvTraeger.Schubfuge.AuflagerRechtsAnders = CheckBox_Verbinder_AuflagerRechts90.Checked
        If HbvTraeger.Einfeldtraeger Then
            RefreshHBV()
        Else
            PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If
        RefreshHBV()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()
    End Sub

#End Region

#Region " RadioButton_Verbinder_Gleichverteilung_CheckedChanged "
    ''' <summary>
    ''' Both distribution buttons are wired here, so one switch runs it twice. The flag is derived
    ''' from the uniform-distribution button alone, which makes both runs store the same value
    ''' before the model is recalculated.
    ''' </summary>
    Private Sub RadioButton_Verbinder_Brandschutzverteilung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        RadioButton_Verbinder_Gleichverteilung.CheckedChanged, RadioButton_Verbinder_Brandschutzverteilung.CheckedChanged
        If RadioButton_Verbinder_Gleichverteilung.Checked Then
            HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert = False
        Else
            HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert = True
        End If
        RefreshHBV()
        PictureBox_Verbinder_Queschnitt.Refresh()
    End Sub

#End Region

#Region " CheckBox_StuetzbewehrungGestaffelt_CheckBoxChanged "
    ''' <summary>
    ''' The staggered second reinforcement layer needs its area, its start and end positions and the
    ''' two buttons that take over positions; all five follow the check box together.
    ''' </summary>
    Private Sub CheckBox_StuetzbewehrungGestaffelt_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_StuetzbewehrungGestaffelt.CheckedChanged
        Tbx_Stuetzbewehrung_As2bis.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Tbx_Stuetzbewehrung_As2von.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Btn_Stuetzbewehrung_PosUebernehmen_As2von.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Tbx_Stuetzbewehrung_As2.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
    End Sub
#End Region

#Region " CheckBox_Verbinder_paarweise_CheckChanged "
    ''' <summary>
    ''' Stores whether connectors are set in pairs and adjusts the dependent options, then rebuilds
    ''' the list of possible row counts. Changing Checked on the other check boxes here runs their
    ''' own handlers, which update the shear-joint flags in the model.
    ''' </summary>
    Private Sub CheckBox_Verbinder_paarweise_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Verbinder_paarweise.CheckedChanged
        HbvTraeger.VerbinderKonfiguration.VerbinderPaarweise = CheckBox_Verbinder_paarweise.Checked
        If HbvTraeger.VerbinderKonfiguration.VerbinderPaarweise Then
            ' In pairs, the support options become available and the 25 percent increase is forced
            ' off and hidden, together with its info button.
            CheckBox_Verbinder_AuflagerLinks90.Enabled = True
            CheckBox_Verbinder_AuflagerRechts90.Enabled = True
            CheckBox_Verbinder_Erhoehung25.Checked = False
            CheckBox_Verbinder_Erhoehung25.Enabled = False
            CheckBox_Verbinder_Erhoehung25.Visible = False
            Btn_Verbinder_Info25.Visible = False
        Else
            ' Single connectors clear both support options. They show the increase option, checked
            ' by default only for a single-span beam.
            CheckBox_Verbinder_AuflagerLinks90.Checked = False
            CheckBox_Verbinder_AuflagerRechts90.Checked = False
            Btn_Verbinder_Info25.Visible = True
            CheckBox_Verbinder_Erhoehung25.Visible = True
            CheckBox_Verbinder_Erhoehung25.Enabled = True
            If HbvTraeger.Einfeldtraeger Then
                CheckBox_Verbinder_Erhoehung25.Checked = True
            Else
                CheckBox_Verbinder_Erhoehung25.Checked = False
            End If
        End If
        ' The old selection is kept by index, so after the list is rebuilt the same row count is
        ' chosen again if the new list is still long enough.
        Dim SaveReihenIndex As Integer = Cbx_Verbinder_Reihenanzahl.SelectedIndex
        Cbx_Verbinder_Reihenanzahl.Items.Clear()
        ' The beam width is read from its text box and multiplied by ten, for example "16" becomes
        ' 160, so that the model holds the current width when the row count is asked for.
        HbvTraeger.Holzbalken.Balkenbreite = Parsing.ParseDbl(Tbx_System_Balkenbreite.Text) * 10
        ' The configuration, indexed by the paired flag, gives the largest row count; the list
        ' then holds 1 to that value, and stays empty if it is below 1.
        Dim Ende As Integer = HbvTraeger.VerbinderKonfiguration(HbvTraeger.VerbinderKonfiguration.VerbinderPaarweise)
        For i1 As Integer = 1 To Ende
            Cbx_Verbinder_Reihenanzahl.Items.Add(i1)
        Next
        ' Example: a saved index of 3 (four rows) with a new maximum of 2 falls back to index 0,
        ' one row. A saved index of -1 keeps nothing selected.
        If SaveReihenIndex <= Cbx_Verbinder_Reihenanzahl.Items.Count - 1 Then
            Cbx_Verbinder_Reihenanzahl.SelectedIndex = SaveReihenIndex
        Else
            Cbx_Verbinder_Reihenanzahl.SelectedIndex = 0
        End If
        ' Any change of the connector setup makes an earlier layout iteration and the chosen
        ' support reinforcement outdated.
        Flag_IterationDone = False
        Flag_StuetzbewehrungGesetzt = False
        PictureBox_Verbinder_Queschnitt.Refresh()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()
    End Sub

#End Region

#Region " CheckBox_Verbinder_Erhoehung25_CheckedChanged "
    ''' <summary>
    ''' Stores the increase option in the shear joint and only repaints the three connector views;
    ''' no recalculation is started here.
    ''' </summary>
    Private Sub CheckBox_Verbinder_Erhoehung25_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Verbinder_Erhoehung25.CheckedChanged
        HbvTraeger.Schubfuge.TkErhoehung = CheckBox_Verbinder_Erhoehung25.Checked
        PictureBox_Verbinder_Queschnitt.Refresh()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()
    End Sub
#End Region

#Region " PicBox_System_Paint "
    ''' <summary>
    ''' The screen bitmap is disposed and recreated on every paint, so it always matches the box's
    ''' current size.
    ''' </summary>
    Private Sub PicBox_System_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBox_System.Paint
        If Laengsschnitt IsNot Nothing Then Laengsschnitt.Dispose()
        Laengsschnitt = New Bitmap(PicBox_System.Width, PicBox_System.Height)

        ' The print copy is Seitenbreite wide and twice the box height. SetResolution only records
        ' 300 dpi in the image and does not change its pixel count.
        print_Laengsschnitt = New Bitmap(Seitenbreite, PicBox_System.Height * 2)
        print_Laengsschnitt.SetResolution(300, 300)

        Dim PrintDraw As New StaticSystemDraw
        Dim Printgraphics As Graphics = Graphics.FromImage(Laengsschnitt)
        Dim Plotgraphics As Graphics = Graphics.FromImage(print_Laengsschnitt)
        ' The same drawing class draws both copies, each scaled to the size it is given, with
        ' String_Abspriessung as the propping label.
        PrintDraw.Draw(HbvTraeger, Laengsschnitt.Size, Printgraphics, String_Abspriessung)
        PrintDraw.Draw(HbvTraeger, print_Laengsschnitt.Size, Plotgraphics, String_Abspriessung)
        Printgraphics.Dispose()
        Plotgraphics.Dispose()

        ' Only the screen bitmap goes to the box; the print copy is kept in its field for the
        ' report.
        e.Graphics.DrawImage(Laengsschnitt, 0, 0)

    End Sub

#End Region

#Region " PicBox_Belastung_Paint "
    ''' <summary>
    ''' Load diagram, built in the same way as the longitudinal view: a screen bitmap plus a print
    ''' copy of twice the height at 300 dpi.
    ''' </summary>
    Private Sub PicBox_Belastung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBox_Belastung.Paint
        If LastGrafik IsNot Nothing Then LastGrafik.Dispose()
        LastGrafik = New Bitmap(PicBox_Belastung.Width, PicBox_Belastung.Height)

        print_LastGrafik = New Bitmap(Seitenbreite, PicBox_Belastung.Height * 2)
        print_LastGrafik.SetResolution(300, 300)

        Dim PrintDraw As New LoadsDraw
        Dim Printgraphics As Graphics = Graphics.FromImage(LastGrafik)
        Dim Plotgraphics As Graphics = Graphics.FromImage(print_LastGrafik)
        PrintDraw.Draw(HbvTraeger, LastGrafik.Size, Printgraphics)
        PrintDraw.Draw(HbvTraeger, print_LastGrafik.Size, Plotgraphics)
        Printgraphics.Dispose()
        Plotgraphics.Dispose()

        e.Graphics.DrawImage(LastGrafik, 0, 0)
    End Sub
#End Region

#Region " PicBox_Verbinderanordnung_Paint "
    ''' <summary>
    ''' The connector layout gets a third copy for the plot output, Plotbreite wide and four times
    ''' the box height.
    ''' </summary>
    Private Sub PicBox_Verbinderanordnung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBox_Verbinderanordnung.Paint
        If VB_Anordnung IsNot Nothing Then VB_Anordnung.Dispose()
        VB_Anordnung = New Bitmap(PicBox_Verbinderanordnung.Width, PicBox_Verbinderanordnung.Height)

        print_VB_Anordnung = New Bitmap(Seitenbreite, PicBox_Verbinderanordnung.Height * 2)
        print_VB_Anordnung.SetResolution(300, 300)

        plot_VB_Anordnung = New Bitmap(Plotbreite, PicBox_Verbinderanordnung.Height * 2 * 2)
        plot_VB_Anordnung.SetResolution(300, 300)

        Dim PrintDraw As New VB_VerteilungDraw
        Dim Printgraphics As Graphics = Graphics.FromImage(VB_Anordnung)
        Dim Plotgraphics As Graphics = Graphics.FromImage(print_VB_Anordnung)
        Dim Plotgraphics_Plot As Graphics = Graphics.FromImage(plot_VB_Anordnung)
        ' All three copies are drawn by one drawing object, so any count it keeps after drawing
        ' belongs to its last call, the plot copy.
        PrintDraw.Draw(HbvTraeger, VB_Anordnung.Size, Printgraphics, Sprache)
        PrintDraw.Draw(HbvTraeger, print_VB_Anordnung.Size, Plotgraphics, Sprache)
        PrintDraw.Draw(HbvTraeger, plot_VB_Anordnung.Size, Plotgraphics_Plot, Sprache)
        Printgraphics.Dispose()
        Plotgraphics.Dispose()
        Plotgraphics_Plot.Dispose()

        e.Graphics.DrawImage(VB_Anordnung, 0, 0)

        ' The connector count from the drawing is shown rounded to a whole number, for example
        ' 47.6 as "48".
        Lbl_Verbinder_aktuelleAnzahl.Text = PrintDraw.VerbinderStueckzahl.ToString("0")

    End Sub
#End Region

#Region " PicBox_SystemQuerschnitt_Paint "
    ''' <summary>
    ''' The round-timber option picks the drawing class; both branches build the same screen and
    ''' print bitmaps and differ only in that class.
    ''' </summary>
    Private Sub PicBox_SystemQuerschnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBox_SystemQuerschnitt.Paint
        If Querschnitt_ohneVB IsNot Nothing Then Querschnitt_ohneVB.Dispose()
        Select Case RadioBtn_System_Dippelbaum.Checked
            Case False
                Querschnitt_ohneVB = New Bitmap(PicBox_SystemQuerschnitt.Width, PicBox_SystemQuerschnitt.Height)
                print_Querschnitt_ohneVB = New Bitmap(Seitenbreite, PicBox_SystemQuerschnitt.Height * 2)
                print_Querschnitt_ohneVB.SetResolution(300, 300)
                Dim PrintDraw As New QuerschnittDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_ohneVB)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_ohneVB)
                PrintDraw.Draw(HbvTraeger, Querschnitt_ohneVB.Size, Printgraphics)
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_ohneVB.Size, Plotgraphics)
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_ohneVB, 0, 0)
            Case True
                Querschnitt_ohneVB = New Bitmap(PicBox_SystemQuerschnitt.Width, PicBox_SystemQuerschnitt.Height)
                print_Querschnitt_ohneVB = New Bitmap(Seitenbreite, PicBox_SystemQuerschnitt.Height * 2)
                print_Querschnitt_ohneVB.SetResolution(300, 300)
                Dim PrintDraw As New QuerschnittDippelDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_ohneVB)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_ohneVB)
                PrintDraw.Draw(HbvTraeger, Querschnitt_ohneVB.Size, Printgraphics)
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_ohneVB.Size, Plotgraphics)
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_ohneVB, 0, 0)
        End Select

    End Sub
#End Region

#Region " PicBox_Schubdeckung_Paint "
    ''' <summary>
    ''' Shear coverage uses a taller print copy, five times the box height, unlike the twofold
    ''' copies of the system views.
    ''' </summary>
    Private Sub PicBox_Schubdeckung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBox_Schubdeckung.Paint
        If VB_Schubdeckung IsNot Nothing Then VB_Schubdeckung.Dispose()
        VB_Schubdeckung = New Bitmap(PicBox_Schubdeckung.Width, PicBox_Schubdeckung.Height)

        print_VB_Schubdeckung = New Bitmap(Seitenbreite, PicBox_Schubdeckung.Height * 5)
        print_VB_Schubdeckung.SetResolution(300, 300)

        Dim PrintDraw As New SchubdeckungDraw
        Dim Printgraphics As Graphics = Graphics.FromImage(VB_Schubdeckung)
        Dim Plotgraphics As Graphics = Graphics.FromImage(print_VB_Schubdeckung)

        PrintDraw.Draw(HbvTraeger, VB_Schubdeckung.Size, Printgraphics)
        PrintDraw.Draw(HbvTraeger, print_VB_Schubdeckung.Size, Plotgraphics)
        Printgraphics.Dispose()
        Plotgraphics.Dispose()

        e.Graphics.DrawImage(VB_Schubdeckung, 0, 0)
    End Sub
#End Region

#Region " PictureBox_Verbinder_Queschnitt_Paint "
    ''' <summary>
    ''' Cross-section with connectors; the round-timber option selects the drawing class, and the
    ''' print copy is five times the box height.
    ''' </summary>
    Private Sub PictureBox_Verbinder_Queschnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Verbinder_Queschnitt.Paint
        If Querschnitt_mitVB IsNot Nothing Then Querschnitt_mitVB.Dispose()
        Select Case RadioBtn_System_Dippelbaum.Checked
            Case False
                Querschnitt_mitVB = New Bitmap(PictureBox_Verbinder_Queschnitt.Width, PictureBox_Verbinder_Queschnitt.Height)
                print_Querschnitt_mitVB = New Bitmap(Seitenbreite, PictureBox_Verbinder_Queschnitt.Height * 5)
                print_Querschnitt_mitVB.SetResolution(300, 300)
                Dim PrintDraw As New VerbinderQuerschnittDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_mitVB)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_mitVB)
                PrintDraw.Draw(HbvTraeger, Querschnitt_mitVB.Size, Printgraphics)
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_mitVB.Size, Plotgraphics)
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_mitVB, 0, 0)
            Case True
                Querschnitt_mitVB = New Bitmap(PictureBox_Verbinder_Queschnitt.Width, PictureBox_Verbinder_Queschnitt.Height)
                print_Querschnitt_mitVB = New Bitmap(Seitenbreite, PictureBox_Verbinder_Queschnitt.Height * 5)
                print_Querschnitt_mitVB.SetResolution(300, 300)
                Dim PrintDraw As New VerbinderQuerschnittDippelDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_mitVB)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_mitVB)
                PrintDraw.Draw(HbvTraeger, Querschnitt_mitVB.Size, Printgraphics)
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_mitVB.Size, Plotgraphics)
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_mitVB, 0, 0)
        End Select
    End Sub
#End Region

#Region " PictureBox_BS_ideellerRestquerschnitt_Paint "
    ''' <summary>
    ''' Fire-case residual cross-section. The fire duration is taken from the combo box text with
    ''' CInt, which rounds halves to even, for example 30.5 to 30 and 31.5 to 32.
    ''' </summary>
    Private Sub PictureBox_BS_ideellerRestquerschnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_BS_ideellerRestquerschnitt.Paint
        If Querschnitt_BS IsNot Nothing Then Querschnitt_BS.Dispose()
        Select Case RadioBtn_System_Dippelbaum.Checked
            Case False
                Querschnitt_BS = New Bitmap(PictureBox_BS_ideellerRestquerschnitt.Width, PictureBox_BS_ideellerRestquerschnitt.Height)
                print_Querschnitt_BS = New Bitmap(Seitenbreite, PictureBox_BS_ideellerRestquerschnitt.Height * 5)
                print_Querschnitt_BS.SetResolution(300, 300)
                Dim PrintDraw As New QuerschnittBSDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_BS)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_BS)
                PrintDraw.Draw(HbvTraeger, Querschnitt_BS.Size, Printgraphics, CInt(Cbx_BS_Dauer.Text))
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_BS.Size, Plotgraphics, CInt(Cbx_BS_Dauer.Text))
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_BS, 0, 0)
            Case True
                Querschnitt_BS = New Bitmap(PictureBox_BS_ideellerRestquerschnitt.Width, PictureBox_BS_ideellerRestquerschnitt.Height)
                print_Querschnitt_BS = New Bitmap(Seitenbreite, PictureBox_BS_ideellerRestquerschnitt.Height * 5)
                print_Querschnitt_BS.SetResolution(300, 300)
                Dim PrintDraw As New VerbinderQuerschnittDippelBSDraw
                Dim Printgraphics As Graphics = Graphics.FromImage(Querschnitt_BS)
                Dim Plotgraphics As Graphics = Graphics.FromImage(print_Querschnitt_BS)
                PrintDraw.Draw(HbvTraeger, Querschnitt_BS.Size, Printgraphics, CInt(Cbx_BS_Dauer.Text))
                PrintDraw.Draw(HbvTraeger, print_Querschnitt_BS.Size, Plotgraphics, CInt(Cbx_BS_Dauer.Text))
                Printgraphics.Dispose()
                Plotgraphics.Dispose()
                e.Graphics.DrawImage(Querschnitt_BS, 0, 0)
        End Select
    End Sub
#End Region

#Region " PictureBox_BS_Schubdeckung_Paint "
    ''' <summary>
    ''' This bitmap is not built here; the box stays empty until Schubdeckung_BS has been assigned.
    ''' </summary>
    Private Sub PictureBox_BS_Schubdeckung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_BS_Schubdeckung.Paint
        If Schubdeckung_BS IsNot Nothing Then e.Graphics.DrawImage(Schubdeckung_BS, 0, 0)
    End Sub
#End Region

#Region " PictureBox_LegendeStahlbeton_Paint "
    ''' <summary>
    ''' Reinforced concrete legend, drawn like the other views with a screen bitmap and a print copy
    ''' of twice the height.
    ''' </summary>
    Private Sub PictureBox_LegendeStahlbeton_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_LegendeStahlbeton.Paint
        If StahlbetonGrafik IsNot Nothing Then StahlbetonGrafik.Dispose()
        StahlbetonGrafik = New Bitmap(PictureBox_LegendeStahlbeton.Width, PictureBox_LegendeStahlbeton.Height)
        print_StahlbetonGrafik = New Bitmap(Seitenbreite, PictureBox_LegendeStahlbeton.Height * 2)
        print_StahlbetonGrafik.SetResolution(300, 300)

        Dim PrintDraw As New StahlbetonDraw
        Dim Printgraphics As Graphics = Graphics.FromImage(StahlbetonGrafik)
        Dim Plotgraphics As Graphics = Graphics.FromImage(print_StahlbetonGrafik)
        PrintDraw.Draw(HbvTraeger, StahlbetonGrafik.Size, Printgraphics)
        PrintDraw.Draw(HbvTraeger, print_StahlbetonGrafik.Size, Plotgraphics)
        Printgraphics.Dispose()
        Plotgraphics.Dispose()
        e.Graphics.DrawImage(StahlbetonGrafik, 0, 0)
    End Sub
#End Region

#Region " DruckgrafikenZeichnen "
    ''' <summary>
    ''' The print copies come from the Paint handlers above, which run only while their tab is
    ''' shown; the report and the construction sketch have those they take drawn from the current
    ''' beam first.
    ''' </summary>
    Private Sub DruckgrafikenZeichnen(ByVal ParamArray Boxen() As PictureBox)
        ' DrawToBitmap makes each box paint itself, which runs its Paint handler above and so
        ' rebuilds the stored screen and print bitmaps. The scratch bitmap is only a target and is
        ' disposed by Using.
        For Each Box As PictureBox In Boxen
            Using Bild As New Bitmap(Box.Width, Box.Height)
                Box.DrawToBitmap(Bild, Box.ClientRectangle)
            End Using
        Next
    End Sub
#End Region

#Region " ComboBox_Betondeckung_SelectedIndexChanged "
    ''' <summary>
    ''' This handler runs on eight events: TextChanged and SelectedIndexChanged of the three combo
    ''' boxes and TextChanged of the two spacing boxes, so a single selection can run it several
    ''' times.
    ''' </summary>
    Private Sub ComboBox_Betondeckung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_Stb_Betondeckung.TextChanged, _
        Cbx_Stb_StabdurchmesserLaengs.TextChanged, Cbx_Stb_Betondeckung.SelectedIndexChanged, Cbx_Stb_StabdurchmesserLaengs.SelectedIndexChanged, _
        Tbx_Stb_StababstandLaengs.TextChanged, Tbx_Stb_StababstandQuer.TextChanged, Cbx_Stb_StabdurchmesserQuer.SelectedIndexChanged, Cbx_Stb_StabdurchmesserQuer.TextChanged
        ' Until the form is initialized, the handler leaves at once, so neither the model nor the
        ' legend is touched by values set during setup.
        If FlagInitialized Then
            ' CDbl uses the current culture, while the bar spacings go through Parsing.ParseDbl
            ' and are multiplied by ten, e.g. 15 becomes 150.
            HbvTraeger.BetonPlatte.Betondeckung = CDbl(Cbx_Stb_Betondeckung.Text)
            HbvTraeger.BetonPlatte.Stabdurchmesser_laengs = CDbl(Cbx_Stb_StabdurchmesserLaengs.Text)
            HbvTraeger.BetonPlatte.Stababstand_laengs = Parsing.ParseDbl(Tbx_Stb_StababstandLaengs.Text) * 10
            HbvTraeger.BetonPlatte.Stabdurchmesser_quer = CDbl(Cbx_Stb_StabdurchmesserQuer.Text)
            HbvTraeger.BetonPlatte.Stababstand_quer = Parsing.ParseDbl(Tbx_Stb_StababstandQuer.Text) * 10
            ' The chosen longitudinal bar diameter is copied into a second text box so it shows
            ' there too.
            Tbx_Stb_DurchmesserLaengsbewehrung.Text = Cbx_Stb_StabdurchmesserLaengs.Text
            ' The reinforced concrete check is recalculated from the plate values just stored,
            ' before the legend is repainted below.
            RefreshStahlbetonNachweis()
        Else
            Exit Sub
        End If
        PictureBox_LegendeStahlbeton.Refresh()
    End Sub
#End Region

End Class
