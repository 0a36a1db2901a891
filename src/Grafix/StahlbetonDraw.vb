' Draws a scaled cross-section of an HbvTraeger's concrete slab onto a Graphics supplied by the
' caller. It draws the slab rectangle, a dash-dot line at mid-depth, the longitudinal bars as
' circles and the transverse bars as one strip. Dimension lines are drawn through MaszLinie.show.
' One uniform scale factor, taken from the target size, is applied to every slab measure, and the
' drawing is centred in the target area. Brushes, pens and the font are created per call and
' disposed at the end.
Namespace Grafix
Public Class StahlbetonDraw
    Private anz As Integer

    Public ReadOnly Property VerbinderStueckzahl() As Integer
        Get
            Return anz
        End Get
    End Property

    Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
        Dim gs As Graphics = Graphics
        Dim CustomBrush_Beton As Brush = New SolidBrush(Color.LightGray)
        Dim CustomBrush As Brush = New SolidBrush(Color.Black)

        Dim CustomPen As Pen = New Pen(Color.Black)
        Dim Massstab_Laengen As Double
        Dim Massstab_Hoehe As Double
        Dim Massstab_Gesamt As Double
        Dim Mittellinie_y As Single
        Dim MassLinie As New MaszLinie
        Dim Font As Font

        Font = New Font("Arial", 8)

        Dim mittellinie_punkt_PEN As Pen

        mittellinie_punkt_PEN = New Pen(Color.Black)
        mittellinie_punkt_PEN.DashStyle = Drawing2D.DashStyle.DashDot

        ' alles glätten
        gs.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        ' alles löschen
        gs.Clear(Color.Transparent)

        'Skalieren
        'In X-Richtung = 80% der Bildbreite / effektive Plattenbreite
        'In y-Richtung = 60% der Bildhöhe / Plattendicke

        Massstab_Laengen = TargetPicSize.Width * 0.8 / Hbv.BetonPlatte.EffPlattenbreite
        Massstab_Hoehe = TargetPicSize.Height * 0.6 / Hbv.BetonPlatte.Plattendicke
        ' Taking the smaller factor keeps both directions inside their share of the picture at one
        ' uniform scale. For example, a 400×200 target with EffPlattenbreite 800 and Plattendicke
        ' 120 gives 0.4 and 1.0, so 0.4 is used and the slab becomes 320×48 pixels.
        Massstab_Gesamt = Math.Min(Massstab_Laengen, Massstab_Hoehe)

        Mittellinie_y = CSng(TargetPicSize.Height / 2)

        ' Betonplatte zeichnen
        gs.FillRectangle(CustomBrush_Beton, CSng(TargetPicSize.Width / 2 - Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 - Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2), CSng(Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite), CSng(Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke))
        ' The outline covers the same rectangle as the fill and comes after it, so the border
        ' stays visible over the grey.
        gs.DrawRectangle(CustomPen, CSng(TargetPicSize.Width / 2 - Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 - Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2), CSng(Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite), CSng(Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke))

        ' Dimension along the slab's top edge, spanning the full effective width and labelled with
        ' it rounded to whole units.
        MassLinie.show(gs, Font, CDbl(TargetPicSize.Width / 2 - Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), CDbl(TargetPicSize.Height / 2 - Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2), CDbl(TargetPicSize.Width / 2 + Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), CDbl(TargetPicSize.Height / 2 - Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2), Hbv.BetonPlatte.EffPlattenbreite.ToString("0"), MaszLinie.Place.Oben, 5, Color.Black)


        ' Schwerlinie zeichnen: gestrichelte Mittellinie
        gs.DrawLine(mittellinie_punkt_PEN, CSng(TargetPicSize.Width / 2 - Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), Mittellinie_y, CSng(TargetPicSize.Width / 2 + Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), Mittellinie_y)

        ' Plattenarmierung zeichnen:

        Dim AnzPlattenStaebe_laengs As Integer

        ' The loop below runs from 0 to this count, so one more bar is drawn than counted. On an
        ' exact multiple the count drops by one, keeping the outer bars off the slab edges. For
        ' example, 800/150 gives 5, which is six bars over 750, and 900/150 gives 6, reduced to 5.
        AnzPlattenStaebe_laengs = Math.Floor(Hbv.BetonPlatte.EffPlattenbreite / Hbv.BetonPlatte.Stababstand_laengs)
        If (AnzPlattenStaebe_laengs * Hbv.BetonPlatte.Stababstand_laengs = Hbv.BetonPlatte.EffPlattenbreite) Then AnzPlattenStaebe_laengs -= 1

        ' Platte Längsrichtung zeichnen
        Dim Length_Start As Single
        Dim Strich_Pos As Single
        ' Centres the group of bars horizontally. Half a diameter is also subtracted because
        ' FillEllipse takes the top-left corner, so each circle's centre falls on a spacing grid
        ' point.
        Length_Start = CSng(TargetPicSize.Width / 2 - AnzPlattenStaebe_laengs * Massstab_Gesamt * Hbv.BetonPlatte.Stababstand_laengs / 2 - 0.5 * Massstab_Gesamt * Hbv.BetonPlatte.Stabdurchmesser_laengs)
        ' Top of each bar circle: the slab underside minus the cover minus one diameter, so each
        ' bar's lower edge lies at the cover depth.
        Strich_Pos = CSng(TargetPicSize.Height / 2 + Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2 - Massstab_Gesamt * Hbv.BetonPlatte.Betondeckung - Massstab_Gesamt * Hbv.BetonPlatte.Stabdurchmesser_laengs)
        'Zeichnet Längsstäbe
        Dim i_Nagel As Integer
        For i_Nagel = 0 To AnzPlattenStaebe_laengs
            gs.FillEllipse(CustomBrush, Length_Start, Strich_Pos, CSng(Massstab_Gesamt * Hbv.BetonPlatte.Stabdurchmesser_laengs), CSng(Massstab_Gesamt * Hbv.BetonPlatte.Stabdurchmesser_laengs))
            Length_Start = Length_Start + CSng(Massstab_Gesamt * Hbv.BetonPlatte.Stababstand_laengs)
        Next

        ' Bemaßung der Plattenlängsarmierung
        Length_Start = CSng(TargetPicSize.Width / 2 - AnzPlattenStaebe_laengs * Massstab_Gesamt * Hbv.BetonPlatte.Stababstand_laengs / 2)
        ' Staböstände Längsplatte vermaszen
        For abst = 0 To AnzPlattenStaebe_laengs - 1
            MassLinie.show(gs, Font, Length_Start, Strich_Pos, CDbl(Length_Start + Massstab_Gesamt * Hbv.BetonPlatte.Stababstand_laengs), Strich_Pos, Hbv.BetonPlatte.Stababstand_laengs.ToString("0"), MaszLinie.Place.Unten, CDbl(5 + Massstab_Gesamt * Hbv.BetonPlatte.Betondeckung), Color.Black)
            Length_Start = Length_Start + CSng(Massstab_Gesamt * Hbv.BetonPlatte.Stababstand_laengs)
        Next

        ' Distanz zur NA vermaszen
        Dim x_pos_von_NA As Double
        ' This sits at 90% of the width, at or right of the slab's right edge, because the slab
        ' takes at most 80% of the width centred in the picture. Both vertical dimensions start at
        ' the bar centre. zs ends at the dash-dot mid-depth line, and StatischeHoehe ends at the
        ' slab top with the larger offset 15, so the two do not overlap.
        x_pos_von_NA = CDbl(TargetPicSize.Width * 0.9)
        ' zeichnen von "zs"
        MassLinie.show(gs, Font, x_pos_von_NA, CDbl(Strich_Pos + Massstab_Gesamt * 0.5 * Hbv.BetonPlatte.Stabdurchmesser_laengs), x_pos_von_NA, Mittellinie_y, Hbv.BetonPlatte.zs.ToString("0"), MaszLinie.Place.Rechts, 0, Color.Black)
        ' zeichnen von "d"
        MassLinie.show(gs, Font, x_pos_von_NA, CDbl(Strich_Pos + Massstab_Gesamt * 0.5 * Hbv.BetonPlatte.Stabdurchmesser_laengs), x_pos_von_NA, CDbl(Mittellinie_y - Massstab_Gesamt * Hbv.BetonPlatte.Plattendicke / 2), Hbv.BetonPlatte.StatischeHoehe.ToString("0"), MaszLinie.Place.Rechts, 15, Color.Black)

        ' Plattenarmierung in y-Richtung
        gs.FillRectangle(CustomBrush, CSng(TargetPicSize.Width / 2 - Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 + Massstab_Gesamt * (Hbv.BetonPlatte.Plattendicke / 2 - Hbv.BetonPlatte.Betondeckung - Hbv.BetonPlatte.Stabdurchmesser_laengs - Hbv.BetonPlatte.Stabdurchmesser_quer)), CSng(Massstab_Gesamt * Hbv.BetonPlatte.EffPlattenbreite), CSng(Massstab_Gesamt * Hbv.BetonPlatte.Stabdurchmesser_quer))

        ' Only objects created in this method are disposed; the Graphics passed in is left to the
        ' caller.
        CustomBrush_Beton.Dispose()
        CustomBrush.Dispose()
        CustomPen.Dispose()
        mittellinie_punkt_PEN.Dispose()
        Font.Dispose()
    End Sub
End Class
End Namespace
