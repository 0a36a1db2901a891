' Handles the load-capacity part of the main form: exporting a construction sketch, filling the
' internal-force curves, and updating the utilization panels from the beam in HbvTraeger.
' SetTragfaehigkeitsBoxen loads all six curves for the time point chosen by the radio button (t0
' or too). RefreshHBV reruns Berechnung and shows, for each connector panel, the larger of the t0
' and too maxima. The position trackbar supplies one index that is shared by every curve marker
' and by the per-point utilization arrays, so those arrays must cover the trackbar's range.
' FlagInitialized guards RefreshHBV and the reinforcement tracker while the form is still being
' built.
Imports HbvTools.BradaVan
Imports System.Math
Imports DevExpress.XtraPrinting
Imports BradaVan.Hbv.Enums
Imports HbvTools.BradaVan.Basics


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Felder"
#End Region

    Private Sub Btn_Export_Dxf_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Export_Dxf.Click

        ' If the norm matches none of the four cases, Normstring keeps whatever value it held
        ' before.
        Select Case HbvTraeger.Bemessungsnorm
            Case Bemessungsnormen.DIN1052_2004
                Normstring = "  DIN 1052:2008"
            Case Bemessungsnormen.EC5
                Normstring = "  EN 1995-1-1 (Eurocode 5)"
            Case Bemessungsnormen.SIA_265
                Normstring = "  SIA 265:2012"
            Case Bemessungsnormen.NTC_2008
                Normstring = "  NTC 2008"
        End Select

        Me.PlanPlot.Graph.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        Me.PlanPlot.PageSettings.Landscape = True
        Me.PlanPlot.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A3

        ' The margins are uneven (35, 30, 40, 80), which leaves the widest strip along the bottom
        ' of the A3 landscape page.
        Me.PlanPlot.PageSettings.LeftMargin = 35
        Me.PlanPlot.PageSettings.RightMargin = 30
        Me.PlanPlot.PageSettings.TopMargin = 40
        Me.PlanPlot.PageSettings.BottomMargin = 80

        ' Only the project text gets the localized label prefix; the position text is passed
        ' through unchanged.
        Projekt = Sprache.String_Projekt & Me.Tbx_Ausdruck_Projekt.Text
        Pos = Me.Tbx_Ausdruck_Position.Text

        ' Normstring, Projekt and Pos are public fields set above before the form is handed to the
        ' sketch; the print drawings it takes are drawn here from the current beam.
        DruckgrafikenZeichnen(PictureBox_Verbinder_Queschnitt, PicBox_Verbinderanordnung)
        ' The sketch receives the whole form, so it is created only after the fields and print
        ' drawings above are set.
        Dim CrossSkizze As New KonstruktionSkizze(Me)

        CrossSkizze.PrintToPaper()

    End Sub


    ''' <summary>
    ''' Each Dim a(Rechenpunkte) gives Rechenpunkte + 1 slots (indices 0 to Rechenpunkte), which
    ''' matches both loops below. The variable t is only compared with the radio button's Checked
    ''' value.
    ''' </summary>
    Private Sub SetTragfaehigkeitsBoxen()


        Dim t As Boolean = True
        Dim SigmaHolz_MomentKombi(Rechenpunkte) As Zustandsvektor
        Dim SigmaHolz_QuerkraftKombi(Rechenpunkte) As Zustandsvektor
        Dim NHolz(Rechenpunkte) As Double
        Dim MHolz(Rechenpunkte) As Double
        Dim NBet(Rechenpunkte) As Double
        Dim MBet(Rechenpunkte) As Double
        Dim effEIy(Rechenpunkte) As Double
        Dim Querkraft(Rechenpunkte) As Double


        ' Every curve spans the beam's support length. The factors 1000, 10^6 and 10^9 divide the
        ' stored values for display in kN, kNm and kNm².
        Me.CurveNormBet.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveNormBet.Unit = "kN"
        Me.CurveNormBet.UnitFactor = 1000
        Me.CurveMomentBet.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveMomentBet.Unit = "kNm"
        Me.CurveMomentBet.UnitFactor = 1000000
        Me.CurveBiegesteifigkeitBeton.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveBiegesteifigkeitBeton.Unit = "kNm²"
        Me.CurveBiegesteifigkeitBeton.UnitFactor = 1000000000

        Me.CurveNormHolz.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveNormHolz.Unit = "kN"
        Me.CurveNormHolz.UnitFactor = 1000
        Me.CurveMomentHolz.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveMomentHolz.Unit = "kNm"
        Me.CurveMomentHolz.UnitFactor = 1000000
        Me.CurveQuerkraftHolz.CurveRange = Me.HbvTraeger.Stuetzweite
        Me.CurveQuerkraftHolz.Unit = "kN"
        Me.CurveQuerkraftHolz.UnitFactor = 1000


        ' The moment and shear combinations can differ, which is why each has its own label and
        ' its own source array below.
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Text = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Name
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Name


        If Me.RadioButton_Tragfaehigkeit_t0.Checked = t Then

            SigmaHolz_MomentKombi = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0
            SigmaHolz_QuerkraftKombi = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0

            ' Normal forces and moments come from the governing moment combination, while shear
            ' comes from the governing shear combination. effEIy is the t0 effective Iy times the
            ' t0 modulus; for example, 2e8 × 30000 = 6e12, which is displayed as 6000 with the
            ' 10^9 factor.
            For i As Integer = 0 To Rechenpunkte
                MHolz(i) = SigmaHolz_MomentKombi(i).Moment_Holz
                NHolz(i) = SigmaHolz_MomentKombi(i).Normalkraft_Holz
                MBet(i) = SigmaHolz_MomentKombi(i).Moment_Beton
                Querkraft(i) = SigmaHolz_QuerkraftKombi(i).Querkraft_Holz
                NBet(i) = SigmaHolz_MomentKombi(i).Normalkraft_Beton
                effEIy(i) = Me.HbvTraeger.BetonPlatte.effIy_t0(i) * Me.HbvTraeger.BetonPlatte.E_Modul(Zeitpunkt.t0)
            Next

            Me.CurveNormBet.Curve = NBet
            Me.CurveNormHolz.Curve = NHolz
            Me.CurveMomentBet.Curve = MBet
            Me.CurveMomentHolz.Curve = MHolz
            Me.CurveQuerkraftHolz.Curve = Querkraft
            Me.CurveBiegesteifigkeitBeton.Curve = effEIy

            ' The utilization fractions are scaled to percent, read at the trackbar's current
            ' index, and repainted straight away.
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = Me.HbvTraeger.EtaRandspannung_t0(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = Me.HbvTraeger.EtaSchubspannung_t0(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()

        Else

            ' Same steps as the t0 branch, but using the too force arrays, effIy_too, and the
            ' modulus at Zeitpunkt.too.
            SigmaHolz_MomentKombi = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_too
            SigmaHolz_QuerkraftKombi = Me.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too

            For i As Integer = 0 To Rechenpunkte
                MHolz(i) = SigmaHolz_MomentKombi(i).Moment_Holz
                NHolz(i) = SigmaHolz_MomentKombi(i).Normalkraft_Holz
                MBet(i) = SigmaHolz_MomentKombi(i).Moment_Beton
                Querkraft(i) = SigmaHolz_QuerkraftKombi(i).Querkraft_Holz
                NBet(i) = SigmaHolz_MomentKombi(i).Normalkraft_Beton
                effEIy(i) = Me.HbvTraeger.BetonPlatte.effIy_too(i) * Me.HbvTraeger.BetonPlatte.E_Modul(Zeitpunkt.too)
            Next

            Me.CurveNormBet.Curve = NBet
            Me.CurveNormHolz.Curve = NHolz
            Me.CurveMomentBet.Curve = MBet
            Me.CurveMomentHolz.Curve = MHolz
            Me.CurveQuerkraftHolz.Curve = Querkraft
            Me.CurveBiegesteifigkeitBeton.Curve = effEIy

            Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = Me.HbvTraeger.EtaRandspannung_too(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = Me.HbvTraeger.EtaSchubspannung_too(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()

        End If

        ' The curves are repainted only after all six have received new data.
        Me.CurveNormBet.Refresh()
        Me.CurveNormHolz.Refresh()
        Me.CurveMomentBet.Refresh()
        Me.CurveMomentHolz.Refresh()
        Me.CurveQuerkraftHolz.Refresh()
        Me.CurveBiegesteifigkeitBeton.Refresh()

    End Sub

    ''' <summary>
    ''' Does nothing until the form is initialized. After recalculating, each panel shows the worse
    ''' of the two time points; for example, 0.82 at t0 and 0.91 at too gives 91. Scaling by 100
    ''' before or after Max gives the same result.
    ''' </summary>
    Private Sub RefreshHBV()
        If Not FlagInitialized Then Exit Sub
        Me.HbvTraeger.Berechnung()

        Me.EtaPanel_Verbinder_RandSpannung.Value = Math.Max(Me.HbvTraeger.MaxEtaRand_t0 * 100, Me.HbvTraeger.MaxEtaRand_too * 100)
        Me.EtaPanel_Verbinder_RandSpannung.Refresh()
        Me.EtaPanel_Verbinder_SchubSpannung.Value = Math.Max(Me.HbvTraeger.MaxEtaSchub_t0 * 100, Me.HbvTraeger.MaxEtaSchub_too * 100)
        Me.EtaPanel_Verbinder_SchubSpannung.Refresh()
        Me.EtaPanel_Verbinder_Schraubenumriss.Value = Math.Max(Me.HbvTraeger.MaxEtaSchraubenumrissHolz_t0, Me.HbvTraeger.MaxEtaSchraubenumrissHolz_too) * 100
        Me.EtaPanel_Verbinder_Schraubenumriss.Refresh()
        Me.EtaPanel_Stb_Schraubenumriss.Value = Math.Max(Me.HbvTraeger.MaxEtaSchraubenumrissBeton_t0, Me.HbvTraeger.MaxEtaSchraubenumrissBeton_too) * 100
        Me.EtaPanel_Stb_Schraubenumriss.Refresh()
        ' Repaints the shear-coverage picture so it reflects the new results.
        Me.PicBox_Schubdeckung.Refresh()

    End Sub

    Private Sub TrackBar_Position_Scroll(sender As Object, e As System.EventArgs) Handles TrackBar_Position.Scroll

        ' The position in metres is the index times Delta_X divided by 1000, with three decimals;
        ' for example, index 25 with Delta_X 100 shows 2.500.
        Me.Tbx_Tragfaehigkeit_Position.Text = (Me.TrackBar_Position.Value * Me.HbvTraeger.Delta_X / 1000).ToString("0.000")

        ' The same index moves the marker on all six curves so they stay aligned at one point of
        ' the span.
        Me.CurveNormBet.TrackIndex = Me.TrackBar_Position.Value
        Me.CurveNormHolz.TrackIndex = Me.TrackBar_Position.Value
        Me.CurveMomentBet.TrackIndex = Me.TrackBar_Position.Value
        Me.CurveMomentHolz.TrackIndex = Me.TrackBar_Position.Value
        Me.CurveQuerkraftHolz.TrackIndex = Me.TrackBar_Position.Value
        Me.CurveBiegesteifigkeitBeton.TrackIndex = Me.TrackBar_Position.Value

        Me.CurveNormBet.Refresh()
        Me.CurveNormHolz.Refresh()
        Me.CurveMomentBet.Refresh()
        Me.CurveMomentHolz.Refresh()
        Me.CurveQuerkraftHolz.Refresh()
        Me.CurveBiegesteifigkeitBeton.Refresh()


        ' Only the utilization panels are reread for the new point, following the radio button.
        ' The curve data is not reloaded here.
        If Me.RadioButton_Tragfaehigkeit_t0.Checked Then
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = Me.HbvTraeger.EtaRandspannung_t0(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = Me.HbvTraeger.EtaSchubspannung_t0(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        Else
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = Me.HbvTraeger.EtaRandspannung_too(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = Me.HbvTraeger.EtaSchubspannung_too(Me.TrackBar_Position.Value) * 100
            Me.EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        End If

    End Sub

    Private Sub Tracker_Stuetzbewehrung_PositionChanged(sender As Object, e As EventArgs) Handles Tracker_Stuetzbewehrung.PositionChanged
        ' Ignores tracker events that fire before initialization; after that, the tracker's
        ' IndexPunkt moves the marker on the required-reinforcement curve.
        If Not FlagInitialized Then Return
        Me.CurveErfAs.TrackIndex = Me.Tracker_Stuetzbewehrung.IndexPunkt
        Me.CurveErfAs.Refresh()
    End Sub

End Class
