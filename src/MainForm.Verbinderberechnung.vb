' Iteratively adjusts the effective bending and axial stiffness of the concrete slab at points 0
' to 200, and handles the update, info and input controls of the main window. The stiffness
' routine starts from uncracked slab values. It then repeatedly asks Get_Steifigkeit for section
' stiffness from the governing concrete internal forces, damps the result into the slab arrays and
' calls RefreshHBV. It stops once every bending-stiffness ratio lies within 4 % or after 31
' passes. Once Flag_IterationDone is set, further clicks do nothing. The input handlers write
' values into HbvTraeger and then rerun the matching calculation or proof.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Netzwerkdaten und sonstige Projektdateien"


#End Region

#Region "Dimensions- und Datentypdeklarationen"

#End Region

#Region "Steuerelemente"

#End Region

#Region "Verbinderanordnung"

    Private Sub Btn_Verbinderanordnung_Berechnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Verbinderanordnung_Berechnung.Click
        ' A finished run, whether converged or capped, blocks further clicks. A run aborted by a
        ' zero stiffness leaves the flag unset, so it can be started again.
        If Flag_IterationDone Then Exit Sub
        Dim nx_t0, nx_too, my_t0, my_too As Double
        ' The arrays are sized by Rechenpunkte, but every loop below walks the fixed indices 0 to
        ' 200, so Rechenpunkte must be at least 200.
        Dim beta_t0(Rechenpunkte), beta_too(Rechenpunkte) As Double
        Dim beta_y_t0(Rechenpunkte), beta_y_too(Rechenpunkte) As Double
        Dim effIyT0(Rechenpunkte) As Double
        Dim effIy_too(Rechenpunkte) As Double
        Dim effAT0(Rechenpunkte) As Double
        Dim effA_too(Rechenpunkte) As Double
        Dim ftBiegesteifigkeit_t0(Rechenpunkte), ftBiegesteifigkeit_too(Rechenpunkte) As Double
        Dim BSt_zso As Double

        Dim Zaehler_Iteration As Integer = 0
        Dim Check_Biegesteif, Check_Dehnsteif As Boolean

        Check_Biegesteif = False
        Check_Dehnsteif = False

        ' The counter window only shows progress, and both exits from the method dispose of it.
        Dim Iteration As IterationCounter = New IterationCounter With {
            .Text = Sprache.String_Iterationen
        }
        Iteration.StartPosition = FormStartPosition.CenterScreen
        Iteration.Show()
        Iteration.TopLevel = True

        Dim i As Integer

        For i = 0 To 200

            ' The local reference stiffnesses start from the uncracked rectangular slab: E·b·h³/12
            ' for bending and E·b·h for axial stiffness, each with the short-term and the
            ' long-term modulus. For example, b = 1000 and h = 100 give b·h³/12 ≈ 8.33e7 before
            ' multiplying by E.
            effIyT0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite *
                        (Me.HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12 * Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)
            effAT0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite * Me.HbvTraeger.BetonPlatte.Plattendicke * Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)

            effIy_too(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite *
            (Me.HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12 * Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)
            effA_too(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite * Me.HbvTraeger.BetonPlatte.Plattendicke * Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)

            'effekitve Steifigkeiten berechnen
            Me.HbvTraeger.BetonPlatte.effIy_t0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite *
            (Me.HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12
            ' The slab's own t0 section values start as pure geometry without E, the same form the
            ' iteration later restores by dividing stiffness by E.
            Me.HbvTraeger.BetonPlatte.effA_t0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite * Me.HbvTraeger.BetonPlatte.Plattendicke

            Me.HbvTraeger.BetonPlatte.effIy_t0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite *
            (Me.HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12
            Me.HbvTraeger.BetonPlatte.effA_t0(i) = Me.HbvTraeger.BetonPlatte.EffPlattenbreite * Me.HbvTraeger.BetonPlatte.Plattendicke

        Next

#Region "Beginn Iteration"

' Each pass starts here, and the GoTo at the end jumps back until the ratios converge or the pass
' cap is reached.
Loop_StartIteration:
        Zaehler_Iteration += 1
        Iteration.Label.Text = Zaehler_Iteration.ToString("000")
        Iteration.Refresh()

        For i = 0 To 200

            ' Internal forces come from the governing concrete combination and are read again on
            ' every pass, after the previous pass has called RefreshHBV.
            nx_t0 = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Normalkraft_Beton
            nx_too = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Normalkraft_Beton
            my_t0 = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Moment_Beton
            my_too = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Moment_Beton

            ' This is the lever arm of the support reinforcement from the slab mid-plane: half the
            ' thickness minus its stored position, so h = 200 and a position of 40 give 60.
            BSt_zso = Me.HbvTraeger.BetonPlatte.Plattendicke / 2 - Me.HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i)

            ' Get_Steifigkeit gets the same inputs twice per time point: mode 1 fills the bending
            ' array and mode 2 the axial array, both with 0.7·fctm as the tensile strength.
            beta_t0(i) = Get_Steifigkeit(Me.HbvTraeger.BetonPlatte.EffPlattenbreite, Me.HbvTraeger.BetonPlatte.Plattendicke, BSt_zso, Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0), 0.7 * Me.HbvTraeger.BetonPlatte.fctm, Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i), my_t0, nx_t0, 1, Me.HbvTraeger.BetonPlatte.fcd)
            beta_y_t0(i) = Get_Steifigkeit(Me.HbvTraeger.BetonPlatte.EffPlattenbreite, Me.HbvTraeger.BetonPlatte.Plattendicke, BSt_zso, Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0), 0.7 * Me.HbvTraeger.BetonPlatte.fctm, Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i), my_t0, nx_t0, 2, Me.HbvTraeger.BetonPlatte.fcd)

            beta_too(i) = Get_Steifigkeit(Me.HbvTraeger.BetonPlatte.EffPlattenbreite, Me.HbvTraeger.BetonPlatte.Plattendicke, BSt_zso, Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too), 0.7 * Me.HbvTraeger.BetonPlatte.fctm, Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i), my_too, nx_too, 1, Me.HbvTraeger.BetonPlatte.fcd)
            beta_y_too(i) = Get_Steifigkeit(Me.HbvTraeger.BetonPlatte.EffPlattenbreite, Me.HbvTraeger.BetonPlatte.Plattendicke, BSt_zso, Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too), 0.7 * Me.HbvTraeger.BetonPlatte.fctm, Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i), my_too, nx_too, 2, Me.HbvTraeger.BetonPlatte.fcd)

            ' A zero from any of the four calls aborts the whole run and reports where it
            ' happened, leaving Flag_IterationDone False.
            If beta_t0(i) = 0 Or
            beta_too(i) = 0 Or
            beta_y_t0(i) = 0 Or
            beta_y_too(i) = 0 Then
                ' Converts the point index to metres. For example, Stuetzweite 10000 with
                ' Rechenpunkte 200 puts i = 50 at 50·(10000/200)/1000 = 2.50.
                Dim position As Single = i * (Me.HbvTraeger.Stuetzweite / Rechenpunkte) / 1000
                MsgBox(Sprache.EM_Stuetzbewehrung & " x = " & position.ToString("0.00") & " m", MsgBoxStyle.Information) : Iteration.Dispose() : Exit Sub
            End If

            ' The ratios compare the new stiffness with the previous damped value still held in
            ' the local arrays, which are only updated after the check.
            ftBiegesteifigkeit_t0(i) = beta_t0(i) / effIyT0(i)
            ftBiegesteifigkeit_too(i) = beta_too(i) / effIy_too(i)

            'Biegesteifigkeit am iterierten Querschnitt
            Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i) = (beta_t0(i) + 7 * effIyT0(i)) / 8
            ' Both time points move only one eighth of the way per pass. For example, a previous
            ' 800 and a new 400 give (400 + 7·800)/8 = 750.
            Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i) = (beta_too(i) + 7 * effIy_too(i)) / 8

            'Dehnsteifigkeit am iterierten Querschnitt
            Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i) = (beta_y_t0(i) + 7 * effAT0(i)) / 8
            Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i) = (beta_y_too(i) + 7 * effA_too(i)) / 8

            'Steifigkeitsverhältnis mit Berücksichtigung der annähernden Wirkung des Schwindens und Kriechens
            Me.HbvTraeger.BetonPlatte.effIy_t0(i) = Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i) / Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)
            ' Dividing by the matching modulus turns stiffness back into the effective moment of
            ' inertia and area that the slab arrays hold.
            Me.HbvTraeger.BetonPlatte.effIy_too(i) = Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i) / Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)

            Me.HbvTraeger.BetonPlatte.effA_t0(i) = Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i) / Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)
            Me.HbvTraeger.BetonPlatte.effA_too(i) = Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i) / Me.HbvTraeger.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)

        Next

        ' RefreshHBV runs only after all points are updated, so it receives one consistent set of
        ' stiffnesses.
        RefreshHBV()

        PicBox_Schubdeckung.BackColor = Color.White
        PicBox_Schubdeckung.Refresh()

        'Bereich der 4 %-Streuung der Steifigkeitsverhältnisse im Querschnitt
        For i = 0 To 200
            ' Only bending ratios are checked, and the second flag tracks the t∞ bending ratio.
            ' The first point outside 0.96–1.04 clears a flag and skips the rest, so both flags
            ' end True only if every point passes; for example, 980/1000 = 0.98 passes.
            If ftBiegesteifigkeit_t0(i) < 0.96 Or ftBiegesteifigkeit_t0(i) > 1.04 Then
                Check_Biegesteif = 0
                GoTo Loop_SteifigkeitsIteration
            Else
                Check_Biegesteif = True
            End If

            If ftBiegesteifigkeit_too(i) < 0.96 Or ftBiegesteifigkeit_too(i) > 1.04 Then
                Check_Dehnsteif = 0
                GoTo Loop_SteifigkeitsIteration
            Else
                Check_Dehnsteif = True
            End If
        Next

Loop_SteifigkeitsIteration:
        ' This is reached after a failed check and after a full pass alike, and the damped
        ' stiffnesses become the reference for the next ratio.
        For i = 0 To 200
            effIyT0(i) = Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i)
            effIy_too(i) = Me.HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i)

            effAT0(i) = Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i)
            effA_too(i) = Me.HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i)

        Next

        ' And binds tighter than Or, so the condition reads "both checks, or more than 30 passes".
        ' Reaching the cap sets the same image and done flag as convergence.
        If Check_Biegesteif And Check_Dehnsteif Or Zaehler_Iteration > 30 Then

            Iteration.Dispose()

            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(0)

            Flag_IterationDone = True

            Exit Sub
        Else : GoTo Loop_StartIteration
        End If

#End Region

    End Sub

#End Region

#Region "update"

    Private Sub Btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_update.Click
        ' The dialog is shown modally, so Dispose runs only after the user closes it.
        Dim UpDate As BradaVan.Hbv.Frm_UpDate = New BradaVan.Hbv.Frm_UpDate
        UpDate.StartPosition = FormStartPosition.CenterScreen
        UpDate.Lbl_Updatetext.Text = Sprache.Msg_Update
        UpDate.ShowDialog()
        UpDate.Dispose()
    End Sub

    Private Sub Btn_Verbinder_Info25_Click(sender As Object, e As EventArgs) Handles Btn_Verbinder_Info25.Click
        MsgBox(Sprache.Hinweis_Erhoehung25, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub Btn_System_Info_kEFaktor_Click(sender As Object, e As EventArgs) Handles Btn_System_Info_kEFaktor.Click
        ' Shows a fixed German note on typical kE ranges by aggregate type and says that the
        ' selection box text may be overwritten.
        MsgBox("Der Beiwert kE liegt für Gesteinskörnungen aus Alluvialkies zwischen 10000 und 12000, für solche aus gebrochenem Kalk zwischen 8000 und 10000 und für glimmerhaltiges Gestein zwischen 6000 und 8000. Je nach Betonzusammensetzung können bedeutende Abweichungen von diesen Werten auftreten (insbesondere für selbstverdichtenden Beton); gegebenenfalls ist Ecm durch Versuche zu bestimmen. Für Recyclingbeton gilt das Merkblatt SIA 2030. Der Texteintrag der Auswahlbox kann frei überschrieben werden.", MsgBoxStyle.OkOnly)
    End Sub

#End Region

#Region "Untersystem"

    Private Sub CheckBox_System_Ortbeton_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_System_Ortbeton.CheckedChanged
        ' The checkbox state goes straight into the slab without rerunning any calculation.
        Me.HbvTraeger.BetonPlatte.Ortbeton = CheckBox_System_Ortbeton.Checked
    End Sub

#End Region

#Region "Brandschutz"

    ''' <summary>
    ''' Despite its name, this runs when focus leaves the combo box, and only after the form is
    ''' initialized.
    ''' </summary>
    Private Sub Cbx_BS_Dauer_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_BS_Dauer.Leave

        If FlagInitialized Then
            Try
                ' Non-integer text makes CInt throw, and the empty Catch then leaves
                ' Feuerwiderstand unchanged and skips the redraw and the proof. Exceptions from
                ' Brandschutznachweis are swallowed the same way.
                Me.HbvTraeger.Feuerwiderstand = CInt(Cbx_BS_Dauer.Text)
                PictureBox_BS_ideellerRestquerschnitt.Refresh()

                Brandschutznachweis()
            Catch
            End Try
        End If

    End Sub

#End Region

#Region "Querdehnzahl"

    Private Sub Tbx_Gebrauchstauglichkeit_wc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbx_Gebrauchstauglichkeit_wc.Leave
        ' Non-numeric text is ignored, keeping the previous Ueberhoehung and skipping the
        ' recalculation.
        If IsNumeric(CType(sender, TextBox).Text) Then
            Me.HbvTraeger.Ueberhoehung = CSng(Tbx_Gebrauchstauglichkeit_wc.Text)
            Me.HbvTraeger.Berechnung()
            If FlagInitialized Then
                ' Selecting index 0 first turns the move to the last entry into a real change, so
                ' its selection handlers run even if the last entry was already selected.
                ComboBox_Durchbiegungsanteile.SelectedIndex = 0
                ComboBox_Durchbiegungsanteile.SelectedIndex = ComboBox_Durchbiegungsanteile.Items.Count - 1
            End If
        End If
    End Sub

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer-held components are released only on explicit disposal, and the base form then
        ' does its own cleanup.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
