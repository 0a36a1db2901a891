' Draws a scaled side view of an HbvTraeger on a Graphics supplied by the caller, together with
' its shear-flow diagrams. Draw first reads 201 sample values per curve from the Hbv object. It
' then derives one scale from the span and the total depth and draws the Holzbalken, the
' BetonPlatte and the plate segments with Zustand 2. Next come the dimension lines and
' Roman-numeral labels of the OptBereiche, and last the t0 and too shear-flow curves against a ±
' envelope taken from Schubfuge. All positions are measured from one anchor: the left end of the
' span at the vertical centre of the picture.
Imports System.Drawing.Drawing2D

Namespace Grafix
''' <summary>
''' Zeichnet die Schubdeckung eines Hbv.
''' </summary>
Public Class SchubdeckungDraw

  ''' <summary>
  ''' Holds 201 entries, indices 0 to 200, one per drawing point, matching the sample arrays used in
  ''' Draw.
  ''' </summary>
  Private _vbresist(200) As Double

  ''' <summary>
  ''' Gibt den Verbinder-Widerstand für jeden Zeichnungs-Punkt aus.
  ''' </summary>
  Public ReadOnly Property VerbinderWiderstand() As Double()
    Get
      ' Returns the field's own array reference, so a caller that writes into the returned array
      ' changes this instance's data.
      Return _vbresist
    End Get
  End Property


  ''' <summary>
  ''' Works in one pass: it samples the data, computes scale and anchor, draws geometry, then region
  ''' labels, then diagrams. Each later stage reuses scale, Zeichenpunkt and faktory from the
  ''' earlier ones, so the order of these stages matters.
  ''' </summary>
  Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As System.Drawing.Size, ByVal Graphics As Graphics)
    ' Both constants are used as the alpha component in Color.FromArgb, which makes the beam and
    ' plate fills mostly transparent so the lines drawn later stay visible.
    Const BetonfarbeBrutto As Integer = 20
    Const SchalungsFarbe As Integer = 20


    ' Any exception raised anywhere in the drawing is caught by the empty Catch below, so the
    ' caller gets no error and the picture is left as far as it got.
    Try

      With Graphics
        ' Text is drawn without antialiasing and snapped to the pixel grid, which keeps the small
        ' 7-point labels sharp.
        .TextRenderingHint = Text.TextRenderingHint.SingleBitPerPixelGridFit

        'Beginn gesetzt durch Schubfluss und Zerstörungsmodell
        Dim Schubfluss_Erhebung(200) As Double
        Dim Schubfluss_Senkung(200) As Double
        Dim sfuge(200) As Double
        Dim roemis(9) As String
        roemis(0) = "I"
        roemis(1) = "II"
        roemis(2) = "III"
        roemis(3) = "IV"
        roemis(4) = "V"
        roemis(5) = "VI"
        roemis(6) = "VII"
        roemis(7) = "VIII"
        roemis(8) = "IX"
        roemis(9) = "X"



        ' Samples 201 points (0 to 200). In either Brandfall branch, Erhebung comes from the t0
        ' section forces and Senkung from the too section forces of the governing Holz_Querkraft
        ' combination. If LFK_Tragfaehigkeit is Nothing, both curves are all zeros.
        For x As Integer = 0 To 200
          If Hbv.Brandfall = True Then
            If IsNothing(Hbv.LFK_Tragfaehigkeit) = False Then
              Schubfluss_Erhebung(x) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(x).Schubfluss()
            Else
              Schubfluss_Erhebung(x) = 0
            End If
            'Senkungen
            If IsNothing(Hbv.LFK_Tragfaehigkeit) = False Then
              Schubfluss_Senkung(x) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(x).Schubfluss()
            Else
              Schubfluss_Senkung(x) = 0
            End If
          Else
            If IsNothing(Hbv.LFK_Tragfaehigkeit) = False Then
              Schubfluss_Erhebung(x) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(x).Schubfluss()
            Else
              Schubfluss_Erhebung(x) = 0
            End If
            'Senkungen
            If IsNothing(Hbv.LFK_Tragfaehigkeit) = False Then
              Schubfluss_Senkung(x) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(x).Schubfluss()
            Else
              Schubfluss_Senkung(x) = 0
            End If
          End If
          ' Schubfuge is indexed first by the Brandfall flag and then by the point, so the
          ' envelope follows the same fire/no-fire case as the model.
          sfuge(x) = Hbv.Schubfuge(Hbv.Brandfall)(x)
        Next

        ' Clears the whole target to transparent before drawing, so earlier content on this
        ' Graphics is erased.
        .Clear(Color.Transparent)

        ' Its alignment is overwritten again before each use further down.
        Dim sf_oben As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Near}

        Dim zeichenbereich As New RectangleF

        Dim BetonBrush As Brush = New SolidBrush(Color.FromArgb(BetonfarbeBrutto, Color.BurlyWood))
        Dim ss_betondruck As Brush = New SolidBrush(Color.Black)
        Dim BetonBrushReduziert As Brush = New SolidBrush(Color.Red)
        Dim unterzug_druck As Brush = New SolidBrush(Color.Black)
        Dim SchalungsBrush As Brush = New SolidBrush(Color.FromArgb(SchalungsFarbe, Color.Gray))
        Dim BalkenBrush As Brush = New SolidBrush(Color.SaddleBrown)

        Dim BalkenSchraffurBrush As New HatchBrush(HatchStyle.DashedHorizontal, Color.Black)
        Dim SchalungsPen As New Pen(Color.Black)
        Dim MasslinienPen As New Pen(BalkenSchraffurBrush)
        Dim Schriftfont As New Font("Arial", 7)

        Dim msl As New MaszLinie
        Dim ref_arraylst As New ArrayList

        ' Replaces a zero span with 1 so that the scale below cannot divide by zero. This writes
        ' back into the Hbv object, so the caller's model keeps the value 1.
        If Hbv.Stuetzweite = 0 Then
          Hbv.Stuetzweite = 1
        End If
        ' Fits the drawing into 90 % of the picture in both directions. Example: an 800×400 target
        ' with span 5000 and a total depth of 320 gives min(0.144, 1.125) = 0.144, so the width
        ' decides.
        Dim scale As Double = Math.Min(0.9 * TargetPicSize.Width / Hbv.Stuetzweite, 0.9 * TargetPicSize.Height / (Hbv.BetonPlatte.Plattendicke + Hbv.Holzbalken.Balkenhoehe + Hbv.Schalungsdicke))


        Dim Zeichenpunkt As New Point

        ' Centres the span horizontally. With the numbers above this gives 400 − 0.144·5000/2 =
        ' 40. Y is the vertical centre of the picture, and every later element uses it as the
        ' baseline.
        Zeichenpunkt.X = CInt((TargetPicSize.Width / 2) - ((scale * Hbv.Stuetzweite) / 2))
        Zeichenpunkt.Y = CInt((TargetPicSize.Height / 2))

        Dim totalsize As New System.Drawing.Size
        ' Size takes Integer values, so these scaled Double lengths are rounded on assignment.
        totalsize.Width = (scale * Hbv.Stuetzweite)
        totalsize.Height = (scale * Hbv.Holzbalken.Balkenhoehe)
        ' Draws the baseline, extended 5 px past each end of the span.
        .DrawLine(MasslinienPen, Zeichenpunkt.X - 5, Zeichenpunkt.Y, CSng(Zeichenpunkt.X + scale * Hbv.Stuetzweite + 5), Zeichenpunkt.Y)

        'Erst die Balken
        Dim StuetzenKoord As New Point

        StuetzenKoord.X = Zeichenpunkt.X
        ' The beam's top edge lies half a Schalungsdicke below the baseline. The plate below ends
        ' half a Schalungsdicke above it, so a gap one Schalungsdicke high stays centred on the
        ' baseline.
        StuetzenKoord.Y = Zeichenpunkt.Y + (scale * 0.5 * Hbv.Schalungsdicke)

        ' The beam rectangle is outlined and then filled with the translucent BurlyWood brush.
        Dim stuetze As New Rectangle(StuetzenKoord, totalsize)
        .DrawRectangle(SchalungsPen, stuetze)
        .FillRectangle(BetonBrush, stuetze)

        'Dann Platte
        StuetzenKoord.Y = Zeichenpunkt.Y - (scale * (0.5 * Hbv.Schalungsdicke + Hbv.BetonPlatte.Plattendicke))
        totalsize.Height = scale * Hbv.BetonPlatte.Plattendicke

        stuetze.Location = StuetzenKoord
        stuetze.Size = totalsize

        .DrawRectangle(SchalungsPen, stuetze)
        .FillRectangle(SchalungsBrush, stuetze)

        ' Splits the span into 200 equal pixel segments. Each segment is shaded over the full
        ' plate depth when its Zustand is 2.
        Dim Stuetzabstand As Single = scale * Hbv.Stuetzweite / 200
        Dim ZeichenpunktPosition As Integer = Zeichenpunkt.X
        'Drücken der Beton-Zonen an der Oberseite der Platte
        Dim BetonpunktPosition As Integer = Zeichenpunkt.Y

        For ibv As Integer = 0 To 199
          ' The segment's X offset is rounded to whole pixels, while its width stays fractional,
          ' so neighbouring strips may overlap or leave gaps by up to a pixel.
          StuetzenKoord.X = ZeichenpunktPosition + CInt(Stuetzabstand * ibv)
          StuetzenKoord.Y = Zeichenpunkt.Y - (scale * (0.5 * Hbv.Schalungsdicke + Hbv.BetonPlatte.Plattendicke))
          If Hbv.BetonPlatte.Zustand(ibv) = 2 Then
            .FillRectangle(BetonBrushReduziert, New RectangleF(StuetzenKoord, New System.Drawing.SizeF(Stuetzabstand, Hbv.BetonPlatte.Plattendicke * scale)))
          End If
        Next

        'Optionsbereiche zeichnen
        Stuetzabstand = scale * Hbv.Stuetzweite / Hbv.OptBereiche
        ZeichenpunktPosition = Zeichenpunkt.X
        BetonpunktPosition = Zeichenpunkt.Y

        ' The Roman numeral is placed about at the middle of the first region (12 px left of it)
        ' and at 7/8 of the picture height. Each case then advances it by one region width.
        StuetzenKoord.X = ZeichenpunktPosition + CInt(Stuetzabstand / 2) - 12
        StuetzenKoord.Y = TargetPicSize.Height - TargetPicSize.Height / 8

        Dim RoemischFont As New Font("Arial", 12, FontStyle.Bold)
        Select Case Hbv.OptBereiche
          Case 1
            MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + CInt(Stuetzabstand), BetonpunktPosition, (Stuetzabstand / scale).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
            .DrawString(roemis(0), RoemischFont, Brushes.Black, StuetzenKoord)
            ZeichenpunktPosition += CInt(Stuetzabstand)
            StuetzenKoord.X += CInt(Stuetzabstand)
          Case 2
            For k As Integer = 0 To 1
              MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + CInt(Stuetzabstand), BetonpunktPosition, (Stuetzabstand / scale).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
              .DrawString(roemis(k), RoemischFont, Brushes.Black, StuetzenKoord)
              ZeichenpunktPosition += CInt(Stuetzabstand)
              StuetzenKoord.X += CInt(Stuetzabstand)
            Next
          ' Four regions with widths in the ratio 2:3:3:2 tenths of the span. Span 5000 gives the
          ' labels 1000, 1500, 1500 and 1000. Each pixel tenth is rounded before it is multiplied,
          ' so rounding errors add up towards the right end.
          Case 4
            Stuetzabstand = scale * Hbv.Stuetzweite / 10
            MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + 2 * CInt(Stuetzabstand), BetonpunktPosition, (2 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
            .DrawString(roemis(0), RoemischFont, Brushes.Black, StuetzenKoord)
            ZeichenpunktPosition += 2 * CInt(Stuetzabstand)
            StuetzenKoord.X += 2 * CInt(Stuetzabstand)

            MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + 3 * CInt(Stuetzabstand), BetonpunktPosition, (3 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
            .DrawString(roemis(1), RoemischFont, Brushes.Black, StuetzenKoord)
            ZeichenpunktPosition += 3 * CInt(Stuetzabstand)
            StuetzenKoord.X += 3 * CInt(Stuetzabstand)

            MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + 3 * CInt(Stuetzabstand), BetonpunktPosition, (3 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
            .DrawString(roemis(2), RoemischFont, Brushes.Black, StuetzenKoord)
            ZeichenpunktPosition += 3 * CInt(Stuetzabstand)
            StuetzenKoord.X += 3 * CInt(Stuetzabstand)

            MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + 2 * CInt(Stuetzabstand), BetonpunktPosition, (2 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
            .DrawString(roemis(3), RoemischFont, Brushes.Black, StuetzenKoord)
          Case 5
            For k As Integer = 0 To 4
              MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + CInt(Stuetzabstand), BetonpunktPosition, (Stuetzabstand / scale).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
              .DrawString(roemis(k), RoemischFont, Brushes.Black, StuetzenKoord)
              ZeichenpunktPosition += CInt(Stuetzabstand)
              StuetzenKoord.X += CInt(Stuetzabstand)
            Next
          Case Else
            For k As Integer = 0 To 9
              MaszLinie.show(Graphics, Schriftfont, ZeichenpunktPosition, BetonpunktPosition, ZeichenpunktPosition + CInt(Stuetzabstand), BetonpunktPosition, (Stuetzabstand / scale).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
              .DrawString(roemis(k), RoemischFont, Brushes.Black, StuetzenKoord)
              ZeichenpunktPosition += CInt(Stuetzabstand)
              StuetzenKoord.X += CInt(Stuetzabstand)
            Next
        End Select

        'Jetzt die Diagramme

        Dim faktor As Double = TargetPicSize.Height * (1 / 4) / (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke + Hbv.Holzbalken.Balkenhoehe)

        Dim pen_roof1 As New Pen(Color.Blue, 3)
        Dim pen_roof2 As New Pen(Color.Brown, 3)
        Dim pen_roof3 As New Pen(Color.Green, 3)

        ' Blue (t0) and brown (too) are dash-dot, and the green envelope stays solid so the three
        ' curves can be told apart.
        pen_roof1.DashStyle = Drawing2D.DashStyle.DashDot
        pen_roof2.DashStyle = Drawing2D.DashStyle.DashDot


        Dim ZeichenposX As Integer = Zeichenpunkt.X

        Dim ZeichenPosY As Integer = Zeichenpunkt.Y

        Dim punktnach_roof1(200) As PointF
        Dim punktnach_roof2(200) As PointF
        Dim punktnach_roof3(200) As PointF
        Dim punktruck_roof3(200) As PointF

        Dim ssrv As BradaVan.Hbv.Enums.Einschraubwinkel
        Dim ssrn As BradaVan.Hbv.Enums.Einschraubwinkel

        ' AuflagerLinksAnders and AuflagerRechtsAnders select the screw-angle variant for the left
        ' and right support.
        If Hbv.Schubfuge.AuflagerLinksAnders Then
          ssrv = BradaVan.Hbv.Enums.Einschraubwinkel.SOLLAVO_90_45_links
        Else
          ssrv = BradaVan.Hbv.Enums.Einschraubwinkel.SOLLAVO_135_45
        End If

        If Hbv.Schubfuge.AuflagerRechtsAnders Then
          ssrn = BradaVan.Hbv.Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
        Else
          ssrn = BradaVan.Hbv.Enums.Einschraubwinkel.SOLLAVO_135_45
        End If

        Dim maxT_roof1 As Double = Feldoperationen.Feldmaximum(Schubfluss_Erhebung)
        Dim maxT_roof3 As Double = Feldoperationen.Feldmaximum(sfuge)

        Dim faktory As Double

        ' Picks the vertical pixels per shear-flow unit so that the larger maximum fills 70 % of
        ' half the height. Example: height 400 with maxima 50 and 80 gives min(2.8, 1.75) = 1.75.
        ' If exactly one maximum is 0, its ratio becomes +Infinity and Min keeps the finite one.
        ' If both are 0, the factor is 1.
        If maxT_roof1 <> 0 Or maxT_roof3 <> 0 Then
          faktory = Math.Min(0.7 * TargetPicSize.Height / 2 / Math.Abs(maxT_roof1), 0.7 * TargetPicSize.Height / 2 / Math.Abs(maxT_roof3))
        Else
          faktory = 1
        End If

        Dim Aufrisslinie As New Pen(Color.Black, 1)

        Dim maxT_max As Double = Math.Max(maxT_roof1, maxT_roof3)

        Aufrisslinie.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash

        .DrawLine(Aufrisslinie, CInt(ZeichenposX - 10), CInt(ZeichenPosY), ZeichenposX + CInt(scale * Hbv.Stuetzweite) + 10, CInt(ZeichenPosY))
        ' Draws the vertical axis at the left end of the span, reaching 5 units beyond ±maxT_max.
        ' The two short ticks below mark ±maxT_max, and both ticks are labelled 50 px to the left.
        .DrawLine(Aufrisslinie, CInt(ZeichenposX), ZeichenPosY + CInt((maxT_max + 5) * faktory), CInt(ZeichenposX), ZeichenPosY - CInt((maxT_max + 5) * faktory))

        .DrawLine(Aufrisslinie, CInt(ZeichenposX - 5), ZeichenPosY + CInt(maxT_max * faktory), CInt(ZeichenposX + 5), ZeichenPosY + CInt(maxT_max * faktory))
        .DrawLine(Aufrisslinie, CInt(ZeichenposX - 5), ZeichenPosY - CInt(maxT_max * faktory), CInt(ZeichenposX + 5), ZeichenPosY - CInt(maxT_max * faktory))


        .DrawString(maxT_max.ToString("0"), Schriftfont, unterzug_druck, ZeichenposX - 50, ZeichenPosY + CInt(maxT_max * faktory) - 3)
        .DrawString(maxT_max.ToString("0"), Schriftfont, unterzug_druck, ZeichenposX - 50, ZeichenPosY - CInt(maxT_max * faktory) - 3)


        For ibv As Integer = 0 To 200
          ' Each sample X is ibv·Delta_X in model units, scaled to pixels. The curves end at the
          ' right support only when 200·Delta_X equals Stuetzweite. Y grows downward on screen, so
          ' positive shear flow is drawn below the baseline.
          punktnach_roof1(ibv).X = ZeichenposX + (ibv) * CSng(scale * (Hbv.Delta_X))
          punktnach_roof2(ibv).X = ZeichenposX + (ibv) * CSng(scale * (Hbv.Delta_X))
          punktnach_roof1(ibv).Y = ZeichenPosY + CSng(faktory * Schubfluss_Erhebung(ibv))
          punktnach_roof2(ibv).Y = ZeichenPosY + CSng(faktory * Schubfluss_Senkung(ibv))
        Next

        .DrawLines(pen_roof1, punktnach_roof1)
        .DrawLines(pen_roof2, punktnach_roof2)

        Dim workbrush_roof1 As New SolidBrush(Color.Blue)
        Dim workbrush_roof2 As New SolidBrush(Color.Brown)

        ' Labels 11 samples, every 20th index from 0 to 200. Blue values sit 15 px above their
        ' point and brown values 5 px below it, so the two rows do not collide.
        For ibv As Integer = 0 To 10
          .DrawString(Schubfluss_Erhebung(ibv * 20).ToString("0.0"), Schriftfont, workbrush_roof1, punktnach_roof1(ibv * 20).X - 5, punktnach_roof1(ibv * 20).Y - 15)
          .DrawString(Schubfluss_Senkung(ibv * 20).ToString("0.0"), Schriftfont, workbrush_roof2, punktnach_roof2(ibv * 20).X - 5, punktnach_roof2(ibv * 20).Y + 5)
        Next

        .DrawString("t = 0", Schriftfont, workbrush_roof1, 10, TargetPicSize.Height - TargetPicSize.Height / 9)
        .DrawString("t -> oo", Schriftfont, workbrush_roof2, TargetPicSize.Width - (TargetPicSize.Width / 12), TargetPicSize.Height - TargetPicSize.Height / 8)


        ZeichenposX = Zeichenpunkt.X
        ZeichenPosY = Zeichenpunkt.Y
        'Schubfuge Verglichen mit den Verbindungsmitteln
        For ibv As Integer = 0 To 200
          punktnach_roof3(ibv).X = ZeichenposX + (ibv) * CSng(scale * (Hbv.Delta_X))
          punktruck_roof3(ibv).X = ZeichenposX + (ibv) * CSng(scale * (Hbv.Delta_X))
          ' Plots sfuge mirrored about the baseline. The upper line (negative offset) and the
          ' lower line (positive offset) form a symmetric envelope of ±sfuge.
          punktnach_roof3(ibv).Y = ZeichenPosY - CSng(faktory * sfuge(ibv))
          punktruck_roof3(ibv).Y = ZeichenPosY + CSng(faktory * sfuge(ibv))
        Next

        Dim msgboxpos As New RectangleF(0, 0, TargetPicSize.Width, TargetPicSize.Height)

        sf_oben.Alignment = StringAlignment.Near
        sf_oben.LineAlignment = StringAlignment.Near

        ' Compares in pixel Y, where larger means lower on screen. A t0 or too point below the
        ' lower line or above the upper line lies outside the envelope. It then turns the envelope
        ' pen red and writes the warning at the top left; repeated hits redraw it at the same
        ' place.
        For ibv As Integer = 0 To 200
          If punktnach_roof1(ibv).Y > punktruck_roof3(ibv).Y Or punktnach_roof1(ibv).Y < punktnach_roof3(ibv).Y Then
            pen_roof3.Color = Color.Red
            .DrawString("T > max. T!", Schriftfont, unterzug_druck, msgboxpos)
          ElseIf punktnach_roof2(ibv).Y > punktruck_roof3(ibv).Y Or _
                 punktnach_roof2(ibv).Y < punktnach_roof3(ibv).Y Then
            pen_roof3.Color = Color.Red
            .DrawString("T > max. T!", Schriftfont, unterzug_druck, msgboxpos)
          End If
        Next

        ' Both envelope lines are drawn after the check, so one violation anywhere colours the
        ' whole envelope red.
        .DrawLines(pen_roof3, punktnach_roof3)
        .DrawLines(pen_roof3, punktruck_roof3)


        Stuetzabstand = scale * Hbv.Stuetzweite / 10
        ZeichenpunktPosition = Zeichenpunkt.X
        BetonpunktPosition = Zeichenpunkt.Y

        ' Label box one tenth of the span wide and one text line high, using the measured height
        ' of a sample string.
        Dim stringlayoutposition As New System.Drawing.RectangleF(0, 0, Stuetzabstand, .MeasureString("Test", Schriftfont).Height)
        Dim stringlayoutlinie As New RectangleF(0, 0, Stuetzabstand, .MeasureString("Test", Schriftfont).Height)
        stringlayoutposition.X = ZeichenpunktPosition
        stringlayoutposition.Y = punktnach_roof3(0).Y

        Dim laufbereich As Integer = 20

        sf_oben.LineAlignment = StringAlignment.Center
        sf_oben.Alignment = StringAlignment.Center
        ' Labels sfuge at the middle sample of each tenth, at indices 10, 30, … 190. Each label is
        ' centred in its tenth and placed one text height plus 2 px above the upper envelope line.
        For optreich As Integer = 0 To 9
          stringlayoutposition.X = ZeichenpunktPosition + (optreich * Stuetzabstand)
          stringlayoutposition.Y = punktnach_roof3(optreich * laufbereich + CInt(0.5 * (laufbereich))).Y - .MeasureString("Test", Schriftfont).Height - 2
          .DrawString(sfuge(optreich * laufbereich + CInt(0.5 * (laufbereich))).ToString("0.0"), Schriftfont, Brushes.Green, stringlayoutposition, sf_oben)
        Next

        ' Disposes only the GDI objects created in this method. The Graphics belongs to the caller
        ' and is left open.
        sf_oben.Dispose()
        BetonBrush.Dispose()
        ss_betondruck.Dispose()
        BetonBrushReduziert.Dispose()
        unterzug_druck.Dispose()
        SchalungsBrush.Dispose()
        BalkenBrush.Dispose()
        MasslinienPen.Dispose()
        BalkenSchraffurBrush.Dispose()
        SchalungsPen.Dispose()
        Schriftfont.Dispose()
        RoemischFont.Dispose()
        pen_roof1.Dispose()
        pen_roof2.Dispose()
        pen_roof3.Dispose()
        Aufrisslinie.Dispose()
        workbrush_roof1.Dispose()
        workbrush_roof2.Dispose()
      End With
    Catch ex As Exception

    End Try


  End Sub
End Class



End Namespace
