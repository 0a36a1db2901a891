' Draws a cross-section through a 1000 mm wide strip, with a slab over round-topped timber logs
' laid side by side, plus dimension lines, onto a Graphics from the caller. A single scale fits
' the strip into 60 % of the picture width and the section depth into half its height. The code
' draws ceil(1000 / Balkenbreite) logs in a row and shifts the row left so the overhang is shared
' evenly on both sides. It then paints everything outside the strip WhiteSmoke to crop the logs
' and redraws the strip outline. Finally, the second log from the left gets its width and height
' dimensions.
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Windows.Forms
Imports System
Imports System.Drawing

Imports BradaVan.Hbv.Enums
Imports BradaVan.Hbv.Daten

Namespace Grafix
Public Class QuerschnittDippelDraw
    '***************************************************************************************************************
    '**                                                                                                           **
    '**         QuerschnittDraw von HBV V5, Letzte Änderung 20 Mrz 2006                                           **
    '**                                                                                                           **
    '**         Enthält die Routine zur Zeichnung des Trägerprofils der Holz-Beton-Verbund-Träger                 **
    '**         übernommen von HBV4,                                                                              **
    '**                                                                                                           **
    '**         Sub Draw:       Trägerprofil mit Abmessungen und Ausbrüchen                                       **
    '**                                                                                                           **
    '***************************************************************************************************************
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

        Dim grafik As Graphics = Graphics

        grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        grafik.Clear(Color.White)

        Dim BrushBalken As Brush = New SolidBrush(Color.BurlyWood)
        Dim BrushBeton As Brush = New SolidBrush(Color.Black)
        Dim BrushBeton2 As Brush = New SolidBrush(Color.Gray)
        Dim BrushSchalung As Brush = New SolidBrush(Color.SaddleBrown)
        Dim PenBlack As Pen = New Pen(Color.Black)
        Dim PenBlack2 As Pen = New Pen(Color.Black, 3)
        Dim schr1 As Font = New Font("Arial", 7)
        Dim m As New MaszLinie


        Dim QuerschnittstartX As Integer 'Koordinaten des Reckechts flache Prfoile (breit>hoch)
        Dim QuerschnittstartY As Integer

        ' The value 1 is written back into the HbvTraeger that was passed in.
        If HBV.Stuetzweite = 0 Then
            'Stützweite ist 0 bei unbeliebige falsche Eingabeparametern.
            'Damit kein Exception bei Division von 0 ist, wird das auf 1 gesetzt.
            'Z.b.: bei Erneuerung der Balken, Unzerschnittete Balken breite war - sonst 140 mindestens.
            'Erneureungs Software soll es auch berechnen können.
            HBV.Stuetzweite = 1
        End If


        ' Annahme: Ausschnitt der Maße bis 1000mm 
        Dim zeichenFaktor As Double = Math.Min(0.6 * TargetPicSize.Width / 1000, _
                                               0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))

        'Startpunkt des Trägerprofils zeichnen

        QuerschnittstartX = CInt(TargetPicSize.Width / 2) - CInt(zeichenFaktor * 1000 / 2)
        ' The scale above is the smaller of 0.6 × width / 1000 and 0.5 × height / (slab + beam +
        ' formwork). Example: an 800 × 400 picture with slab 100, beam 200 and formwork 20 gives
        ' min(0.48, 0.625) = 0.48, and the strip starts at X = 400 − 240 = 160, 70 pixels from the
        ' top.
        QuerschnittstartY = 70

        Dim posX As Integer = QuerschnittstartX
        Dim posY As Integer = QuerschnittstartY


        ' The gray area covers slab and beam depth together, so gaps between the logs and beside
        ' their rounded tops show gray. Formwork thickness enters the scale but is not drawn.
        grafik.DrawRectangle(PenBlack, posX, posY, CSng(zeichenFaktor * (1000)), CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
        grafik.FillRectangle(BrushBeton2, posX + 1, posY + 1, CInt(zeichenFaktor * (1000)) - 1, CInt(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)) - 1)

        'MASZLINIEN
        MaszLinie.show(grafik, schr1, posX, posY, posX + zeichenFaktor * 1000, posY, "1000 mm", MaszLinie.Place.Oben, 20, Color.Black)
        ' Vertical dimension line for the slab thickness, at the middle of the strip.
        MaszLinie.show(grafik, schr1, posX + zeichenFaktor * 1000 / 2, posY, posX + zeichenFaktor * 1000 / 2, posY + zeichenFaktor * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)

        ' When the radius is smaller than the width, the logs are drawn with the stored radius;
        ' otherwise the else branch uses half the width.
        If HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite Then
            '--------------------------------------------
            'Wenn die Breite des Balkens größer als 1000mm
            'Annahme: nur ein Packl zwischen 0 und 1000
            'Der Packel soll auf der Mitte des Stich zeichnet sein
            posX = posX - CInt(zeichenFaktor * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

            ' Before this loop, posX is shifted left by half of the total log width beyond 1000
            ' mm. Example: width 300 gives ceil(1000 / 300) = 4 logs, 1200 mm in total, so the row
            ' starts 100 mm (48 pixels at 0.48) left of the strip and ends 100 mm past it.
            For i As Integer = 1 To Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)
                'First Left
                grafik.FillEllipse(BrushBalken, New RectangleF(posX, posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), 2 * CSng(zeichenFaktor * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(zeichenFaktor * HBV.Holzbalken.RadiusDippelbaum)))
                ' Each log is built from four shapes. Circles of radius RadiusDippelbaum sit in
                ' the top-left and top-right corners, a rectangle between the circle centres
                ' covers the full beam height, and a full-width rectangle runs from one radius
                ' below the top to the bottom. Together they give rounded top corners and a square
                ' bottom.
                grafik.FillEllipse(BrushBalken, New RectangleF(posX + CSng(zeichenFaktor * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), 2 * CSng(zeichenFaktor * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(zeichenFaktor * HBV.Holzbalken.RadiusDippelbaum)))
                grafik.FillRectangle(BrushBalken, New RectangleF(posX + CSng(zeichenFaktor * HBV.Holzbalken.RadiusDippelbaum), posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), CSng(zeichenFaktor * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), CSng(zeichenFaktor * HBV.Holzbalken.Balkenhoehe)))
                grafik.FillRectangle(BrushBalken, New RectangleF(posX, posY + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(zeichenFaktor * HBV.Holzbalken.Balkenbreite), CSng(zeichenFaktor * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))

                ' posX advances by the rounded pixel width of one log, so rounding can shift later
                ' logs by up to half a pixel each.
                posX = posX + CInt(zeichenFaktor * HBV.Holzbalken.Balkenbreite)
            Next

            'Whiteen Outofscreen
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, 0, QuerschnittstartX, TargetPicSize.Height))
            ' The left, right and lower bands cover whatever of the log row lies outside the 1000
            ' mm box; the right band starts one pixel past the box edge so that edge keeps its
            ' outline.
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(CSng(QuerschnittstartX + zeichenFaktor * 1000) + 1, 0, TargetPicSize.Width - CSng(QuerschnittstartX + zeichenFaktor * 1000), TargetPicSize.Height))
            ' The lower band starts at the bottom of slab plus beam and reaches past the picture
            ' bottom.
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, QuerschnittstartY + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - QuerschnittstartY) + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

            '-----------------------------------------------------
            'Das 1000mm Kasten von Zeichnung
            grafik.DrawRectangle(PenBlack, New Rectangle(CInt(QuerschnittstartX), CInt(QuerschnittstartY), CInt(zeichenFaktor * 1000), CInt(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
        Else

            '--------------------------------------------
            'Wenn die Breite des Balkens größer als 1000mm
            'Annahme: nur ein Packl zwischen 0 und 1000
            'Der Packel soll auf der Mitte des Stich zeichnet sein
            ' Reached when RadiusDippelbaum is not below Balkenbreite. A local radius of half the
            ' beam width is used for drawing, and HBV keeps its own. The layout below is the same
            ' as in the other branch.
            Dim rDippel As Double = HBV.Holzbalken.Balkenbreite / 2
            ' Applies the same centring shift as the first branch. With rDippel at half the width,
            ' the two circles coincide and the middle rectangle has zero width, so each log is a
            ' half circle over a rectangle.
            posX = posX - CInt(zeichenFaktor * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

            For i As Integer = 1 To Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)
                'First Left
                grafik.FillEllipse(BrushBalken, New RectangleF(posX, posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), 2 * CSng(zeichenFaktor * rDippel), 2 * CSng(zeichenFaktor * rDippel)))
                grafik.FillEllipse(BrushBalken, New RectangleF(posX + CSng(zeichenFaktor * (HBV.Holzbalken.Balkenbreite - 2 * rDippel)), posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), 2 * CSng(zeichenFaktor * rDippel), 2 * CSng(zeichenFaktor * rDippel)))
                grafik.FillRectangle(BrushBalken, New RectangleF(posX + CSng(zeichenFaktor * rDippel), posY + CSng(zeichenFaktor * HBV.BetonPlatte.Plattendicke), CSng(zeichenFaktor * (HBV.Holzbalken.Balkenbreite - 2 * rDippel)), CSng(zeichenFaktor * HBV.Holzbalken.Balkenhoehe)))
                grafik.FillRectangle(BrushBalken, New RectangleF(posX, posY + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + rDippel)), CSng(zeichenFaktor * HBV.Holzbalken.Balkenbreite), CSng(zeichenFaktor * (HBV.Holzbalken.Balkenhoehe - rDippel))))

                ' Steps posX the same way as the first branch.
                posX = posX + CInt(zeichenFaktor * HBV.Holzbalken.Balkenbreite)
            Next

            'Whiteen Outofscreen
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, 0, QuerschnittstartX, TargetPicSize.Height))
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(CSng(QuerschnittstartX + zeichenFaktor * 1000) + 1, 0, TargetPicSize.Width - CSng(QuerschnittstartX + zeichenFaktor * 1000), TargetPicSize.Height))
            ' Draws the same crop bands as the first branch.
            grafik.FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, QuerschnittstartY + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - QuerschnittstartY) + CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

            '-----------------------------------------------------
            'Das 1000mm Kasten von Zeichnung
            grafik.DrawRectangle(PenBlack, New Rectangle(CInt(QuerschnittstartX), CInt(QuerschnittstartY), CInt(zeichenFaktor * 1000), CInt(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
        End If

        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------
        'Bemaßung des Holzbalkens
        posX = QuerschnittstartX - CInt(zeichenFaktor * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
        ' posX is recomputed to the left edge of the first log, then moved one log width right to
        ' the second log, whose width is dimensioned with offset 60.
        posX = posX + CInt(1 * (zeichenFaktor * HBV.Holzbalken.Balkenbreite))

        ' posY is the log top, directly under the slab.
        posY = QuerschnittstartY + CInt(zeichenFaktor * HBV.BetonPlatte.Plattendicke)
        Dim newPosxX As Integer = posX + CInt(zeichenFaktor * HBV.Holzbalken.Balkenbreite)
        Dim newPosY As Integer = posY

        MaszLinie.show(grafik, schr1, posX, posY, newPosxX, newPosY, HBV.Holzbalken.Balkenbreite.ToString("0"), MaszLinie.Place.Unten, 60, Color.Black)
        ' Moves to the right edge of the same log for the height dimension.
        posX = posX + CInt(zeichenFaktor * HBV.Holzbalken.Balkenbreite)
        MaszLinie.show(grafik, schr1, posX, posY, posX, posY + zeichenFaktor * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenhoehe.ToString, MaszLinie.Place.Rechts, 30, Color.Black)

        Exit Sub
    End Sub

End Class
End Namespace
