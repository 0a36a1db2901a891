' Draws a to-scale cross-section of a 1000 mm wide slab strip onto a Graphics supplied by the
' caller. The drawing has a gray block for the plate and beam depth, a row of round-topped timber
' beams under the plate, two shear connectors at each beam top, and masks that trim everything to
' the strip. It then adds dimension lines, a red charred band at the underside and, for plates
' over 100 mm, top reinforcement. Every size is taken from the HbvTraeger model in millimetres and
' multiplied by one scale factor sf, starting from the fixed corner StartPt. Painting order
' matters: beams are drawn first, masks cut off their overhang, the outline is redrawn on top, and
' charring and dimensions come last.
Imports System.Drawing.Drawing2D


Namespace Grafix
    ''' <summary>
    ''' Has no fields, so each call to Draw builds its result only from its arguments.
    ''' </summary>
    Public Class VerbinderQuerschnittDippelBSDraw               'Zusammengesetzer Querschnitt aus Balken mit Dippelbaum

        'Abkürzungsverzeichnis:
        'BS = Brettschichtholz
        'HBV = HolzBetonVerbund
        'MH = Massivholzbalken
        'VB = Verbindungsbalken

        'alle Linien- und Breitenmaße sind in mm angegeben


        Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByVal FeuerWiderstandsdauer As Integer)


            Dim g As Graphics = Graphics
            Dim feuerwiderstandszeit As Integer = FeuerWiderstandsdauer

            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit   'Text-Rendering
            ' Clearing to white wipes anything left on a reused surface before the new drawing
            ' starts.
            g.Clear(Color.White)
            ' Every brush, pen and font created here is disposed at the end of Draw, so any new
            ' one must be added to that list.
            Dim OberseiteBS As Brush = New SolidBrush(Color.BurlyWood)                      'Brush für die Balken
            Dim AusbruchInnerhalbBrush As Brush = New SolidBrush(Color.Black)       'Brush für den Abbrand
            Dim AusbruchAußerhalbBrush As Brush = New SolidBrush(Color.Gray)       'Brush für den Abbrand außerhalb des Fokus
            Dim brush4 As Brush = New SolidBrush(Color.SaddleBrown)                     'Brush eingesetzten Verstärkungen/Stäbe
            Dim MaskeBrush As Brush = New SolidBrush(Color.WhiteSmoke)                  'Brush für die Abdeckflächen
            Dim AbbrandBrush As Brush = New SolidBrush(Color.Red)                       'Brush für den Abbrand am Balken

            Dim pen1 As Pen = New Pen(Color.Black)                                  'Pen für kontouren
            Dim pen2 As Pen = New Pen(Color.Black, 3)                                'Pen für Bewehrung
            Dim Schrift As Font = New Font("Arial", 7)                               'Schriftart

            Dim MaszLinie1 As New MaszLinie

            'Abfrage Division durch Null
            If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1                         'Abfang div durch Null
            ' sf is the smaller of two factors, so the drawing fits both ways. The width term maps
            ' 1000 mm to 70% of the picture width, and the height term maps plate, beam and
            ' formwork depth to 30% of the picture height. For example, with a 1000x600 picture
            ' and 120+200+20 mm depth, the width term is 0.7 and the height term is 300/340*0.6 ≈
            ' 0.529, so sf ≈ 0.529 px/mm.
            Dim sf As Double                                                        'Zeichnungs Skalierungsfaktor
            Dim StartPt As Point                                                    'Startpunkt für die Zeichnung
            Dim i As Integer                                                        'Laufvariable

            'berechung des Skalierungsfaktors:
            sf = Math.Min(700 / 1000 * TargetPicSize.Width / 1000, 300 / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke) * TargetPicSize.Height / 1000)
            'Berechnung des Startpunktes links-mitte-unten
            StartPt.X = CInt((TargetPicSize.Width / 2)) - CInt((sf * 1000 / 2))     'Berechnung der Gesamtbreite (1000 mm)
            ' X centres the scaled strip: in the example above, 500 - CInt(264.7) = 235 px. Y is
            ' fixed at 70 px whatever the picture height, and the width dimension is drawn above
            ' it.
            StartPt.Y = 70
            'Startpunkt x,y Skalierung

            Dim px As Integer = StartPt.X
            Dim py As Integer = StartPt.Y

            ' The outline spans only plate plus beam depth, although the formwork thickness was
            ' counted when choosing sf.
            g.DrawRectangle(pen1, px, py, CInt((sf * 1000)), CInt((sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))) 'Balken


            ' The fill is inset by one pixel to stay inside the outline; this gray stays visible
            ' in the plate zone and in the gaps between beams.
            g.FillRectangle(AusbruchAußerhalbBrush, px + 1, py + 1, CInt((sf * 1000)) - 1, CInt((sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))) - 1)


            MaszLinie.show(g, Schrift, px, py, px + sf * 1000, py, "b = 1000 mm", MaszLinie.Place.Oben, 20, Color.Black)               'Bemaßung

            Dim lyMH As Integer                                                     'Laufvariable
            ' Holds one PointF per beam, at the beam's horizontal centre on the plate underside;
            ' the connectors are later placed from these points.
            Dim lstMHPt As New ArrayList                                            'Positionsliste Massivholzbalken
            Dim sollavoPos As PointF                                                      'Für Balkenpunkt

            ' A radius smaller than the beam width draws corners of that radius; otherwise the
            ' else branch uses half the beam width, giving a semicircular top.
            If HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite Then                                                       'Fall mit Dippelbaum
                ' The ceil(1000/b) beams cover at least 1000 mm, so px moves left by half the
                ' excess to centre them. For example, b = 180 gives 6 beams = 1080 mm and a start
                ' 40 mm left of the strip; the overhang is masked later.
                px = px - CInt((sf * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000)))
                'Abfragemaß für Dippelbalken

                Dim anzBalken As Integer = CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite))                                       'anzahl an Holzbalken unterhalb der Betonplatte
                ' Each beam is made of two circles of diameter 2r at its top corners, a
                ' full-height rectangle between the circle centres, and a full-width rectangle
                ' starting r below the top. Together they form a section with rounded top corners
                ' and a square bottom.
                For lyMH = 1 To anzBalken
                    'Halbkreise
                    'Äußere Halbkreise oben und unten nachgezeichnet

                    g.FillEllipse(OberseiteBS, New RectangleF(px, py + sf * HBV.BetonPlatte.Plattendicke, 2 * sf * HBV.Holzbalken.RadiusDippelbaum, 2 * sf * HBV.Holzbalken.RadiusDippelbaum))

                    ' The right circle starts at b - 2r, so its right edge meets the beam's right
                    ' side.
                    g.FillEllipse(OberseiteBS, New RectangleF(px + sf * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum), py + sf * HBV.BetonPlatte.Plattendicke, 2 * sf * HBV.Holzbalken.RadiusDippelbaum, 2 * sf * HBV.Holzbalken.RadiusDippelbaum))

                    'Innere Rechtecke noch rausschneiden, diese aber wieder aufgraufen
                    g.FillRectangle(OberseiteBS, New RectangleF(px + sf * HBV.Holzbalken.RadiusDippelbaum, py + sf * HBV.BetonPlatte.Plattendicke, sf * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum), sf * HBV.Holzbalken.Balkenhoehe))

                    ' Starting r below the top, this rectangle covers the lower halves of both
                    ' circles, so only their upper quarters show as the rounding.
                    g.FillRectangle(OberseiteBS, New RectangleF(px, py + sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum), sf * HBV.Holzbalken.Balkenbreite, sf * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum)))

                    'Punktdefinition für eventuelle Mittelstäbe an die Grafik übergeben
                    sollavoPos.X = CSng(px + CInt((0.5) * sf * HBV.Holzbalken.Balkenbreite))
                    sollavoPos.Y = CSng(py + CInt((sf * HBV.BetonPlatte.Plattendicke)))
                    ' The offsets are rounded to whole pixels with CInt before conversion to
                    ' Single.
                    lstMHPt.Add(sollavoPos)
                    ' px advances by the rounded beam width, so rounding per beam can add up
                    ' across the row.
                    px = px + CInt((sf * HBV.Holzbalken.Balkenbreite))

                Next

                'Graphik für schubfugenvervinder
                Dim sfsg As SOLLAVOVerbinderDraw

                ' SOLLAVO_VB_100 gets the VB100 drawing; every other type falls back to VB165.
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        sfsg = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        sfsg = New SOLLAVOVerbinderDraw_VB165
                End Select


                ' pt is an unboxed copy of the list element. Shifting it -10 mm and then +20 mm
                ' gives connectors at centre ±10 mm and leaves lstMHPt unchanged; at sf = 0.5 they
                ' sit 5 px either side.
                For Each pt As PointF In lstMHPt                                                                    'Einzeichnen der Verbinder
                    pt.X = pt.X - sf * 10
                    sfsg.Draw(g, pt, sf, 1, 0, Color.Black)
                    pt.X = pt.X + sf * 20
                    sfsg.Draw(g, pt, sf, 1, 0, Color.Black)
                Next

                'obere und untere Linie abdecken

                g.FillRectangle(MaskeBrush, New RectangleF(0, 0, StartPt.X, TargetPicSize.Height))        'Linke vertikale Linie
                ' The left mask covers x from 0 to StartPt.X, the right one starts one pixel past
                ' the strip's right edge, and the bottom one starts at the section underside.
                ' Together they hide the beam overhang; the outline is then redrawn because the
                ' beam fills painted over its edges.
                g.FillRectangle(MaskeBrush, New RectangleF(StartPt.X + (sf * 1000) + 1, 0, TargetPicSize.Width - (StartPt.X + (sf * 1000)), TargetPicSize.Height))       'Rechte Linie
                g.FillRectangle(MaskeBrush, New RectangleF(0, StartPt.Y + (sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - StartPt.Y) + (sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))       'untere Linie

                'balken drüberzeichnen
                g.DrawRectangle(pen1, New Rectangle(StartPt.X, StartPt.Y, CInt((sf * 1000)), CInt((sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))) 'Balken

            Else                                                                                                                        'Fall ohne Dippelbaum, Schubfugen und Verbinder erhöhen sich

                ' A local radius of half the beam width is used for drawing.
                Dim rDippel As Double = HBV.Holzbalken.Balkenbreite / 2

                px = px - CInt((sf * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000)))   'Abfragemaß für Dippelbalken


                Dim anzBalken As Integer = CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite))                                       'anzahl an Holzbalken unterhalb der Betonplatte
                For lyMH = 1 To anzBalken
                    'Halbkreise
                    'Äußere Halbkreise oben und unten nachgezeichnet

                    g.FillEllipse(OberseiteBS, New RectangleF(px, py + sf * HBV.BetonPlatte.Plattendicke, 2 * sf * rDippel, 2 * sf * rDippel))

                    g.FillEllipse(OberseiteBS, New RectangleF(px + sf * (HBV.Holzbalken.Balkenbreite - 2 * rDippel), py + sf * HBV.BetonPlatte.Plattendicke, 2 * sf * rDippel, 2 * sf * rDippel))

                    ' With rDippel = b/2 both circles start at px and this rectangle has zero
                    ' width (b - 2r = 0), so each beam is one circle on top of the full-width
                    ' rectangle below.
                    g.FillRectangle(OberseiteBS, New RectangleF(px + sf * rDippel, py + sf * HBV.BetonPlatte.Plattendicke, sf * (HBV.Holzbalken.Balkenbreite - 2 * rDippel), sf * HBV.Holzbalken.Balkenhoehe))

                    g.FillRectangle(OberseiteBS, New RectangleF(px, py + sf * (HBV.BetonPlatte.Plattendicke + rDippel), sf * HBV.Holzbalken.Balkenbreite, sf * (HBV.Holzbalken.Balkenhoehe - rDippel)))



                    'Punktdefinition für eventuelle Mittelstäbe an die Grafik übergeben
                    sollavoPos.X = CSng(px + CInt((0.5) * sf * HBV.Holzbalken.Balkenbreite))
                    sollavoPos.Y = CSng(py + CInt((sf * HBV.BetonPlatte.Plattendicke)))
                    lstMHPt.Add(sollavoPos)
                    px = px + CInt((sf * HBV.Holzbalken.Balkenbreite))

                Next

                'Graphik für schubfugenvervinder
                Dim sfsg As SOLLAVOVerbinderDraw
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        sfsg = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        sfsg = New SOLLAVOVerbinderDraw_VB165
                End Select

                For Each pt As PointF In lstMHPt                                                                    'Einzeichnen der Verbinder
                    ' Unlike the other branch, the ±10 mm offsets here are rounded to whole pixels
                    ' before being applied.
                    pt.X = pt.X - CInt((sf * 10))
                    sfsg.Draw(g, pt, sf, 1, 0, Color.Black)
                    pt.X = pt.X + CInt((sf * 20))
                    sfsg.Draw(g, pt, sf, 1, 0, Color.Black)
                Next

                'obere und untere Linie abdecken

                g.FillRectangle(MaskeBrush, New RectangleF(0, 0, StartPt.X, TargetPicSize.Height))        'Linke vertikale Linie
                g.FillRectangle(MaskeBrush, New RectangleF(StartPt.X + (sf * 1000) + 1, 0, TargetPicSize.Width - (StartPt.X + (sf * 1000)), TargetPicSize.Height))       'Rechte Linie
                g.FillRectangle(MaskeBrush, New RectangleF(0, StartPt.Y + (sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - StartPt.Y) + (sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))       'untere Linie

                'balken drüberzeichnen
                g.DrawRectangle(pen1, New Rectangle(StartPt.X, StartPt.Y, CInt((sf * 1000)), CInt((sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))) 'Balken

            End If

            ' A vertical dimension on the strip's right edge runs from the top to the plate
            ' underside; its label is the plain number with no unit.
            MaszLinie.show(g, Schrift, StartPt.X + sf * 1000, StartPt.Y, StartPt.X + sf * 1000, StartPt.Y + sf * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)

            '''''''''''''''''''''''''''''''''''''Rückführung '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            'Abbrandprofil erstellen
            '----------------------------------------------------
            Dim brandschutz As New Brandschutz(HBV)
            ' The red band rises from the section underside by the charring depth across the full
            ' strip. For example, with plate 120, beam 200, charring 40 and sf 0.5, its top lies
            ' at 70 + 140 = 210 px and it is 20 px high.
            g.FillRectangle(AbbrandBrush, New RectangleF(StartPt.X, StartPt.Y + CInt(sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe - brandschutz.Abbrandtiefe)), CInt((sf * 1000)), CInt((sf * brandschutz.Abbrandtiefe)))) ' Abbrand an Balken
            ' Pens.Black is a shared system pen, which is why it is not in the dispose list below.
            g.DrawRectangle(Pens.Black, New Rectangle(StartPt.X, StartPt.Y + CInt(sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe - brandschutz.Abbrandtiefe)), CInt((sf * 1000)), CInt((sf * brandschutz.Abbrandtiefe))))


            'Bemaßung des Bretterschichtholzbalkens:
            px = StartPt.X - CInt((sf * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000)))
            ' px was reset to the first shifted beam's left edge and now moves two beam widths, so
            ' the width dimension sits under the third beam in the row.
            px = px + CInt((2 * (sf * HBV.Holzbalken.Balkenbreite)))
            py = StartPt.Y + CInt((sf * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            Dim x2 As Integer = px + CInt((sf * HBV.Holzbalken.Balkenbreite))
            Dim y2 As Integer = py


            ' The format "0" rounds the beam width label to whole millimetres.
            MaszLinie.show(g, Schrift, px, py, x2, y2, HBV.Holzbalken.Balkenbreite.ToString("0"), MaszLinie.Place.Unten, 50, Color.Black)

            'Abbrand einzeichnen

            px = px + CInt((sf * HBV.Holzbalken.Balkenbreite))

            ' px was moved one more beam width, so this vertical dimension stands on the third
            ' beam's right edge and measures the charring depth up from the underside.
            MaszLinie.show(g, Schrift, px, py, px, py - sf * brandschutz.Abbrandtiefe, brandschutz.Abbrandtiefe.ToString, MaszLinie.Place.Rechts, 30, Color.Black)
            'Topplatte aufsetzten
            '-----------------------------------------------------
            py = py - CInt((sf * HBV.Schalungsdicke))

            'Verbinder einzeichnen
            '------------------------------------------------------
            Dim vb As New Point
            ' This edge distance centres n connector rows, each 20 mm wide with 40 mm gaps, within
            ' the beam width. For example, b = 200 and n = 2 give (200 - (40 + 40)) / 2 = 60 mm.
            Dim abstvb As Double = (HBV.Holzbalken.Balkenbreite - ((HBV.VerbinderKonfiguration.Verbinderreihen * 20) + ((HBV.VerbinderKonfiguration.Verbinderreihen - 1) * 40))) / 2

            px = px + CInt((sf * abstvb))
            py = py
            For i = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 1
                vb.X = px
                vb.Y = py
                vb.X = vb.X + CInt((sf * (20)))
                px = px + CInt((sf * (40 + 20)))
            Next

            Dim sfvbl As Double = (sf * 20)                                             'schubfugenvervinder länge
            Dim ptBegin As PointF                                                       'Pt in Draufsicht, starpunkt
            Dim ptEnd As PointF                                                         'PT in Draufsicht, endpunkt

            'Draufsicht
            ptBegin.X = StartPt.X + CSng((sf * (500 - (HBV.Holzbalken.Balkenbreite / 2))))
            ptBegin.Y = StartPt.Y + CSng((sf * ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))))
            ptEnd.X = ptBegin.X + CSng((sf * (abstvb)))
            ptEnd.Y = ptBegin.Y
            For i = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 2
                'Verbindungsstäbe eintragen
                ptBegin.X = ptEnd.X
                ptEnd.X = ptEnd.X + CSng((sf * (20)))
                ptBegin.Y = ptEnd.Y
                'zweite Lage
                ptBegin.X = ptEnd.X
                ptEnd.X = ptEnd.X + CSng((sf * (40)))

            Next
            ptBegin.X = ptEnd.X
            ptEnd.X = ptEnd.X + CSng((sf * (20)))
            ptBegin.Y = ptEnd.Y
            'zweite Lage
            ptBegin.X = ptEnd.X
            ptEnd.X = ptEnd.X + CSng((sf * (abstvb)))

            ' Top reinforcement is drawn only for plates thicker than 100 mm.
            If HBV.BetonPlatte.Plattendicke > 100 Then
                'Oberbewehrung der Platte einzeichnen:

                px = StartPt.X + CInt((sf * 1000 / 2))
                ' The bottom bar lies 25 mm above the plate underside, centred on the strip and
                ' one beam width long.
                py = StartPt.Y + CInt((sf * (HBV.BetonPlatte.Plattendicke - 25)))
                g.DrawLine(pen2, px, py, px - CInt((HBV.Holzbalken.Balkenbreite / 2 * sf)), py)   'bewehrungspunkte
                g.DrawLine(pen2, px, py, px + CInt((HBV.Holzbalken.Balkenbreite / 2 * sf)), py)

                px = px - CInt((HBV.Holzbalken.Balkenbreite / 2 * sf))
                ' Each leg rises by d - 60 mm, so its top sits 35 mm below the plate top for any
                ' thickness. For example, d = 120 puts the bar at 95 mm depth and the leg tops at
                ' 35 mm.
                g.DrawLine(pen2, px, py, px, py - CInt(((HBV.BetonPlatte.Plattendicke - 60) * sf)))                'bewehrungsunkt links

                ' px moves by twice the same rounded half-width it was reduced by, so the legs
                ' stay symmetric about the centre and the later steps land exactly on each leg.
                px = px + 2 * CInt((HBV.Holzbalken.Balkenbreite / 2 * sf))
                g.DrawLine(pen2, px, py, px, py - CInt(((HBV.BetonPlatte.Plattendicke - 60) * sf)))                'bewehrungspkt rechts


                px = px - 2 * CInt((HBV.Holzbalken.Balkenbreite / 2 * sf))
                py = py - CInt(((HBV.BetonPlatte.Plattendicke - 60) * sf))
                ' From each leg top, a straight bar runs 200 mm outward.
                g.DrawLine(pen2, px, py, px - CInt((200 * sf)), py)    'gerade bewehrung Links

                px = px + 2 * CInt((HBV.Holzbalken.Balkenbreite / 2 * sf))
                g.DrawLine(pen2, px, py, px + CInt((200 * sf)), py)    'gerade bewehrung Rechts
            End If

            ' Only objects created in this method are disposed; the Graphics belongs to the caller
            ' and stays open.
            OberseiteBS.Dispose()
            AusbruchInnerhalbBrush.Dispose()
            AusbruchAußerhalbBrush.Dispose()
            brush4.Dispose()
            MaskeBrush.Dispose()
            AbbrandBrush.Dispose()
            pen1.Dispose()
            pen2.Dispose()
            Schrift.Dispose()

        End Sub

    End Class
End Namespace
