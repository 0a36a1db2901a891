' Renders a cross-section from an HbvTraeger onto a Graphics of size TargetPicSize: the
' BetonPlatte rectangle, the Schalung layer below it and the Holzbalken rectangle centred
' underneath, with text labels, connector symbols and a chain of dimension lines. One factor,
' scale1, maps millimetres to pixels for every element, and all positions derive from the single
' top-left ZeichenPunkt. Connector positions come from the beam width and the row configuration;
' they are stored as points and handed to a SOLLAVOVerbinderDraw subclass chosen by connector
' type. The same spacings, MassX and MassY, also drive the dimension chain under the beam, so
' symbols and dimensions stay consistent.
Namespace Grafix
Public Class VerbinderQuerschnittDraw

    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As System.Drawing.Graphics)
        Dim gfx As Graphics = Graphics
        gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        gfx.Clear(Color.White)

        Dim quelltext As String
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Near
        Dim rc As New RectangleF()

        Dim b_holz As Brush = New SolidBrush(Color.BurlyWood)
        Dim b_beton As Brush = New SolidBrush(Color.Black)
        Dim b_verbindungsmittel As Brush = New SolidBrush(Color.Gray)
        Dim b_d489 As Brush = New SolidBrush(Color.SaddleBrown)

        Dim pen_grundlinie As Pen = New Pen(Color.Black)
        Dim pen_ausrundung As Pen = New Pen(Color.Black, 3)

        Dim font As Font = New Font("Arial", 7)

        Dim IndizierungsLinie As MaszLinie = New MaszLinie()

        Dim x As Single
        Dim y As Single
        Dim ZeichenPunkt As Point

        Dim DrawPoints As New ArrayList()

        ' A zero Stuetzweite is replaced by 1 on the passed object itself, so the caller sees the
        ' change.
        If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1

        ' scale1 fits the slab width into 85 % of the picture width and the total height into 55 %
        ' of the picture height, taking the smaller. For example, 400×300 px with width 800, slab
        ' 100, Schalung 20 and beam 200 gives min(340/800, 165/320) = 0.425.
        Dim scale1 As Double = Math.Min(TargetPicSize.Width * 0.85 / HBV.BetonPlatte.EffPlattenbreite, TargetPicSize.Height * 0.55 / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
        ' Centres the slab horizontally and places the middle of the section height plus 40 mm at
        ' 40 % of the picture height.
        ZeichenPunkt.X = CInt(TargetPicSize.Width / 2) - CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite / 2)
        ZeichenPunkt.Y = CInt(TargetPicSize.Height / 2.5) - CInt(scale1 * ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 40) / 2))

        x = ZeichenPunkt.X
        y = ZeichenPunkt.Y

        ' Stahlbeton:
        gfx.DrawRectangle(pen_grundlinie, x, y, CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite), CInt(scale1 * HBV.BetonPlatte.Plattendicke))
        ' The fill is inset by one pixel so the outline drawn just before stays visible; every
        ' rectangle below follows the same pattern.
        gfx.FillRectangle(b_verbindungsmittel, x + 1, y + 1, CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale1 * HBV.BetonPlatte.Plattendicke) - 1)

        rc.X = x
        rc.Y = y
        rc.Width = scale1 * HBV.BetonPlatte.EffPlattenbreite
        rc.Height = scale1 * HBV.BetonPlatte.Plattendicke
        ' With Far/Near alignment, this label sits in the slab's top-right corner.
        quelltext = HBV.BetonPlatte.Festigkeitsklasse & " b/h = " & HBV.BetonPlatte.EffPlattenbreite & "/" & HBV.BetonPlatte.Plattendicke & " mm"
        gfx.DrawString(quelltext, font, b_beton, rc, sf)

        ' Schalung:
        gfx.DrawRectangle(pen_grundlinie, x, y + CInt(scale1 * HBV.BetonPlatte.Plattendicke), CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite), CInt(scale1 * HBV.Schalungsdicke))
        gfx.FillRectangle(b_d489, x + 1, y + 1 + CInt(scale1 * HBV.BetonPlatte.Plattendicke), CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale1 * HBV.Schalungsdicke) - 1)

        ' Neuer Holzquerschnitt:
        x += CInt(scale1 * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
        y += CInt(scale1 * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
        gfx.DrawRectangle(pen_grundlinie, x, y, CInt(scale1 * HBV.Holzbalken.Balkenbreite), CInt(scale1 * HBV.Holzbalken.Balkenhoehe))
        gfx.FillRectangle(b_holz, x + 1, y + 1, CInt(scale1 * HBV.Holzbalken.Balkenbreite) - 1, CInt(scale1 * HBV.Holzbalken.Balkenhoehe) - 1)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' The label rectangle spans the full slab width at beam height, so the centred three-line
        ' text is centred on the beam even when it is wider than the beam.
        rc.X = x - CInt(scale1 * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
        rc.Y = y
        rc.Width = scale1 * HBV.BetonPlatte.EffPlattenbreite
        rc.Height = scale1 * HBV.Holzbalken.Balkenhoehe
        quelltext = HBV.Holzbalken.Festigkeitsklasse & vbNewLine & "b/h = " & HBV.Holzbalken.Balkenbreite & "/" & HBV.Holzbalken.Balkenhoehe & " mm" & vbNewLine & HBV.Schubfuge.Verbindertyp.Schraubenbezeichnung
        gfx.DrawString(quelltext, font, b_beton, rc, sf)

        Dim _verbinderDrawAst As SOLLAVOVerbinderDraw = New SOLLAVOVerbinderDraw_VB100()


        ' Every type other than SOLLAVO_VB_100 uses the VB165 drawing.
        Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                _verbinderDrawAst = New SOLLAVOVerbinderDraw_VB100()
            Case Else
                _verbinderDrawAst = New SOLLAVOVerbinderDraw_VB165()
        End Select

        '
        ' Schraubenlage errechnen:
        '

        y -= CInt(scale1 * HBV.Schalungsdicke)

        ' At this point y is the slab underside (the top of the Schalung) and x is the beam's left
        ' edge; connector points are measured from there.
        DrawPoints.Clear()

        Dim MassX As Double
        Dim MassY As Double
        Dim rstPunkt As New PointF

        ' MassY is fixed at 20 here, and MassX centres the group. One pair gives (b − 20)/2. For n
        ' pairs, which are 20 wide with gaps of 20, it is (b − 20n − 20(n−1))/2; for example b =
        ' 200, n = 2 gives 70. Single rows give (b − 20(n−1))/2.
        If HBV.Schubfuge.VerbinderBrandschutzOptimiert Then
            ' Brandschutzoptimiert: instand halten ....
            ' es wird von einem Einzelverbinder ausgegangen
            ' nicht ganz korrekt, aber das geht schnell....
            MassY = 20
            If HBV.VerbinderKonfiguration.Verbinderreihen = 1 Then
                If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
                    MassX = (HBV.Holzbalken.Balkenbreite - MassY) / 2
                Else
                    MassX = HBV.Holzbalken.Balkenbreite / 2
                End If
            Else
                If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
                    MassX = (HBV.Holzbalken.Balkenbreite - HBV.VerbinderKonfiguration.Verbinderreihen * MassY - (HBV.VerbinderKonfiguration.Verbinderreihen - 1) * MassY) / 2
                Else
                    MassX = (HBV.Holzbalken.Balkenbreite - (HBV.VerbinderKonfiguration.Verbinderreihen - 1) * MassY) / 2
                End If
            End If
        Else
            ' Here the free width is split into n+1 equal gaps, used both as edge distance and as
            ' gap. For example, b = 200 with 2 paired rows gives (200 − 40)/3 ≈ 53.3.
            If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
                MassY = (HBV.Holzbalken.Balkenbreite - HBV.VerbinderKonfiguration.Verbinderreihen * 20) / (HBV.VerbinderKonfiguration.Verbinderreihen + 1)
            Else
                MassY = HBV.Holzbalken.Balkenbreite / (HBV.VerbinderKonfiguration.Verbinderreihen + 1)
            End If

            MassX = MassY
            ' An edge distance below 30 is held at 30, and the rest of the width is split over the
            ' n−1 inner gaps. For example, single rows with b = 120 and n = 4 give 120/5 = 24, so
            ' MassX becomes 30 and MassY becomes 60/3 = 20.
            If MassX < 30 Then
                MassX = 30
                If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
                    MassY = (HBV.Holzbalken.Balkenbreite - 2 * MassX - HBV.VerbinderKonfiguration.Verbinderreihen * 20) / (HBV.VerbinderKonfiguration.Verbinderreihen - 1)
                Else
                    MassY = (HBV.Holzbalken.Balkenbreite - 2 * MassX) / (HBV.VerbinderKonfiguration.Verbinderreihen - 1)
                End If
            End If
            ' A gap under 20 falls back to the fixed 30/20 layout, whether or not the rows then
            ' fit the beam width.
            If MassY < 20 Then
                MassX = 30
                MassY = 20
            End If
        End If

        ' The first connector sits MassX from the beam's left edge, converted to pixels.
        x += CInt(scale1 * MassX)

        y = y

        ' In paired layout, each row adds two points 20 mm apart, and the next row starts MassY
        ' after the second point, so one row advances MassY + 20.
        If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
            ' Paarweise Anordnung:

            For i As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 1
                rstPunkt.X = x
                rstPunkt.Y = y

                DrawPoints.Add(rstPunkt)

                rstPunkt.X = rstPunkt.X + CSng(scale1 * 20)

                DrawPoints.Add(rstPunkt)

                x += CSng(scale1 * (MassY + 20))
            Next

            Dim pfs As PointF

            For Each point As Object In DrawPoints
                pfs = CType(point, PointF)

                ' Each symbol is drawn at the section's scale1, with lengths shortened by 0.707
                ' and no rotation; its top-of-Schalung point is the symbol's local origin.
                _verbinderDrawAst.Draw(gfx, pfs, scale1, 0.707, 0, Color.Black)
            Next
        Else
            ' Einzeln:
            For i As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 1
                ' In single layout, each row adds one point, and consecutive points are MassY
                ' apart.
                rstPunkt.X = x
                rstPunkt.Y = y

                DrawPoints.Add(rstPunkt)

                x += CSng(scale1 * MassY)
            Next

            For Each pt As PointF In DrawPoints
                _verbinderDrawAst.Draw(gfx, pt, scale1, 0.707, 0, Color.Black)
            Next
        End If

        ' einzelne Maszlinien:
        Dim offsetMaszlinie As Double = scale1 * 20


        ' The first three dimension lines give the slab width above the slab, the slab thickness
        ' at its right edge and the Schalung thickness at its left edge, all measured from
        ' ZeichenPunkt.
        IndizierungsLinie.show(gfx, font, ZeichenPunkt.X, ZeichenPunkt.Y, ZeichenPunkt.X + scale1 * HBV.BetonPlatte.EffPlattenbreite, ZeichenPunkt.Y, HBV.BetonPlatte.EffPlattenbreite.ToString, MaszLinie.Place.Oben, 30, Color.Black)
        IndizierungsLinie.show(gfx, font, ZeichenPunkt.X + scale1 * HBV.BetonPlatte.EffPlattenbreite, ZeichenPunkt.Y, ZeichenPunkt.X + scale1 * HBV.BetonPlatte.EffPlattenbreite, ZeichenPunkt.Y + scale1 * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString("0"), MaszLinie.Place.Rechts, 3, Color.Black)
        IndizierungsLinie.show(gfx, font, ZeichenPunkt.X, ZeichenPunkt.Y + scale1 * HBV.BetonPlatte.Plattendicke, ZeichenPunkt.X, ZeichenPunkt.Y + scale1 * (HBV.Schalungsdicke + HBV.BetonPlatte.Plattendicke), HBV.Schalungsdicke.ToString("0"), MaszLinie.Place.Rechts, 0, Color.Black)

        Dim p1 As PointF
        Dim p2 As PointF

        ' The chain under the beam starts at its bottom-left corner and repeats the connector
        ' spacing: MassX, then per row except the last a 20 and MassY pair (paired) or MassY
        ' (single), then the last row's 20 when paired, and finally MassX.
        p1.X = ZeichenPunkt.X + CSng(scale1 * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
        p1.Y = ZeichenPunkt.Y + CSng(scale1 * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))

        ' 30 + 20 ..
        p2.X = p1.X + CSng(scale1 * MassX)
        p2.Y = p1.Y

        IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, MassX.ToString("0"), MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)

        ' For example, b = 200 with two paired rows gives 53 + 20 + 53 + 20 + 53, which sums to
        ' the beam width of 200.
        If HBV.VerbinderKonfiguration.VerbinderPaarweise Then
            For i As Integer = 0 To (HBV.VerbinderKonfiguration.Verbinderreihen - 1) - 1 ' wegen loopskipt erste ..
                p1.X = p2.X

                ' die 20 immer ....
                p2.X = p2.X + CSng(scale1 * 20)

                p1.Y = p2.Y
                IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, "20", MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)

                p1.X = p2.X

                p2.X = p2.X + CSng(scale1 * MassY)

                IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, MassY.ToString("0"), MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)
            Next

            p1.X = p2.X

            p2.X = p2.X + CSng(scale1 * 20)

            p1.Y = p2.Y

            IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, "20", MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)
            p1.X = p2.X

            p2.X = p2.X + CSng(scale1 * MassX)
            IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, MassX.ToString("0"), MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)
        Else
            ' Single rows give MassX + (n−1)·MassY + MassX. With b = 200 and n = 1 the loop is
            ' skipped and the chain is 100 + 100.
            For i As Integer = 0 To (HBV.VerbinderKonfiguration.Verbinderreihen - 1) - 1 ' wegen loopskipt erste ..

                p1.X = p2.X

                p2.X = p2.X + CSng(scale1 * MassY)

                IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, MassY.ToString("0"), MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)
            Next

            p1.X = p2.X

            p2.X = p2.X + CSng(scale1 * MassX)
            IndizierungsLinie.show(gfx, font, p1.X, p1.Y, p2.X, p2.Y, MassX.ToString("0"), MaszLinie.Place.Unten, offsetMaszlinie, Color.Black)
        End If

        ' This is drawn when the slab is over 100 thick or Ortbeton is set. A thick beam-wide line
        ' runs 25 mm above the slab underside, verticals at the beam edges rise (Plattendicke −
        ' 60) to 35 mm below the slab top, and 200 mm lines run outward from their tops.
        If HBV.BetonPlatte.Plattendicke > 100 Or HBV.BetonPlatte.Ortbeton Then
            x = ZeichenPunkt.X + CInt(scale1 * HBV.BetonPlatte.EffPlattenbreite / 2)
            y = ZeichenPunkt.Y + CInt(scale1 * (HBV.BetonPlatte.Plattendicke - 25))

            ' Grundlinie:
            gfx.DrawLine(pen_ausrundung, x, y, x - CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1), y)
            gfx.DrawLine(pen_ausrundung, x, y, x + CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1), y)

            ' 2 Ausrundungen:
            x = x - CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1)
            gfx.DrawLine(pen_ausrundung, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale1))
            ' Rounding the half-width once and doubling it keeps both verticals symmetric around
            ' the centre x.
            x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1)
            gfx.DrawLine(pen_ausrundung, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale1))

            ' Grundlinie
            x = x - 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1)
            y = y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale1)
            gfx.DrawLine(pen_ausrundung, x, y, x - CInt(200 * scale1), y)
            x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * scale1)
            gfx.DrawLine(pen_ausrundung, x, y, x + CInt(200 * scale1), y)
        End If

        ' The StringFormat, brushes, pens and font created in this method are disposed here; the
        ' Graphics passed in is left open for the caller.
        sf.Dispose()
        b_holz.Dispose()
        b_beton.Dispose()
        b_verbindungsmittel.Dispose()
        b_d489.Dispose()
        pen_grundlinie.Dispose()
        pen_ausrundung.Dispose()
        font.Dispose()
    End Sub
End Class
End Namespace
