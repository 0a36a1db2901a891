' Builds the picture in layers on the caller's Graphics: a grey block as tall as slab plus beam, a
' row of round-cornered timber beams laid side by side and centred on the 1000 mm strip, connector
' symbols at each beam's top centre, then WhiteSmoke masks that hide whatever overhangs the frame.
' The two branches differ in corner radius and connector pairing, and both end by redrawing the
' frame. Width and height dimensions go on the third beam, and a thick outline is added in the
' slab when it is thicker than 100.
Option Explicit On
Imports System.Drawing.Text.TextRenderingHint
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing
Namespace Grafix
''' <summary>
''' Draws a one-metre strip of timber beams under the slab, with connectors, dimension lines and an
''' optional cross. The method writes back into HBV: Stuetzweite.
''' </summary>
Public Class VerbinderQuerschnittDippelDraw


    ''' <summary>
    ''' Precondition: Balkenbreite must be positive, because the beam count and layout divide by it.
    ''' </summary>
    Public Sub Draw(ByVal HBV As Hbv.HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
        Dim g As Graphics = Graphics

        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        g.Clear(Color.White)

        Dim RadialBrush As Drawing2D.PathGradientBrush
        Dim brHolz As Brush = New SolidBrush(Color.BurlyWood)
        Dim brBeton As Brush = New SolidBrush(Color.Black)
        Dim brMuldenblech As Brush = New SolidBrush(Color.Gray)
        Dim brSchalung As Brush = New SolidBrush(Color.SaddleBrown)

        Dim penRahmenWeiss As Pen = New Pen(Color.Black)
        Dim penRahmenRot As Pen = New Pen(Color.Black, 3.0F)

        Dim Schrift As New Drawing.Font("Arial", 7)
        Dim MaszLinie1 As New MaszLinie

        If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1

        Dim x As Integer
        Dim y As Integer
        Dim x1 As Integer
        Dim y1 As Integer

        Dim faktor As Double

        ' Scale: the 1000 mm strip may fill 70% of the width and slab, beam and formwork together
        ' may fill 30% of the height; the smaller factor wins. Example: 500×400 px with 120+180+0
        ' gives min(0.35, 0.4) = 0.35 px/mm.
        faktor = Math.Min(0.7 * TargetPicSize.Width / 1000, 0.3 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))

        Dim Rand As Point
        ' Left edge that centres the strip; the top is fixed 70 px down, leaving room for the
        ' upper dimension.
        Rand.X = CInt(TargetPicSize.Width / 2) - CInt(faktor * 1000 / 2)
        Rand.Y = 70
        x = Rand.X
        y = Rand.Y

        ' Frame and grey background cover slab plus beam height only; the formwork thickness is
        ' not part of it.
        g.DrawRectangle(penRahmenWeiss, x, y, CSng(faktor * 1000), CSng(faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))

        g.FillRectangle(brMuldenblech, x + 1, y + 1, CInt(faktor * 1000) - 1, CInt(faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)) - 1)
        MaszLinie1.show(g, Schrift, x, y, x + faktor * 1000, y, "b = 1000 mm", MaszLinie1.Place.Oben, 20, Color.Black)
        MaszLinie.show(g, Schrift, x + faktor * 1000, y, x + faktor * 1000, y + faktor * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)
        Dim arrVerbinderpunkt As New ArrayList
        Dim pos1 As PointF
        Dim radiusVerbinder As Double

        Dim abstandvonverbinderuntereinander As Double
        Dim restMitte As Double

        ' The stored radius is used as is when it is smaller than the beam width; otherwise the
        ' else branch uses half the width.
        If (HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite) Then

            ' Ceiling(1000/Balkenbreite) beams cover at least 1000 mm, and the row starts left by
            ' half the overshoot so it is centred. Example: width 300 gives 4 beams = 1200,
            ' overshoot 200, so x moves 100·faktor left.
            x = x - CInt(0.5 * faktor * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

            Dim k As Integer
            For k = 1 To math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)
                'Methode4 - ecken rund
                g.FillEllipse(brHolz, New RectangleF(x, y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (2 * HBV.Holzbalken.RadiusDippelbaum), faktor * (2 * HBV.Holzbalken.RadiusDippelbaum))) 'links oben
                ' Each beam is built from two corner circles, a full-height rectangle between
                ' their centres, and a full-width rectangle from radius depth to the bottom;
                ' together they give rounded top corners.
                g.FillEllipse(brHolz, New RectangleF(x + faktor * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum), y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (2 * HBV.Holzbalken.RadiusDippelbaum), faktor * (2 * HBV.Holzbalken.RadiusDippelbaum))) 'rechts oben - funkontioniert fur alle d<=h
                g.FillRectangle(brHolz, New RectangleF(x + faktor * (HBV.Holzbalken.RadiusDippelbaum), y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum), faktor * HBV.Holzbalken.Balkenhoehe)) 'oben oben
                g.FillRectangle(brHolz, New RectangleF(x, y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum), faktor * (HBV.Holzbalken.Balkenbreite), faktor * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))) 'unten

                ' Connector anchor at the top face and rounded middle of the beam. x then advances
                ' by the rounded beam width, so rounding error can add up across beams.
                pos1.X = x + CInt(0.5 * faktor * (HBV.Holzbalken.Balkenbreite))
                pos1.Y = y + CInt(faktor * HBV.BetonPlatte.Plattendicke)
                arrVerbinderpunkt.Add(pos1)
                x = x + CInt(faktor * HBV.Holzbalken.Balkenbreite)
            Next
            Dim VerbinderSymbol As SOLLAVOVerbinderDraw
            ' VB_100 gets its own symbol; every other screw type is drawn with the VB_165 symbol.
            Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                Case Enums.Verbindertyp.SOLLAVO_VB_100
                    VerbinderSymbol = New SOLLAVOVerbinderDraw_VB100
                Case Else
                    VerbinderSymbol = New SOLLAVOVerbinderDraw_VB165
            End Select

            'Zeichen methode : verbinderzahl + located
            If HBV.VerbinderKonfiguration.VerbinderPaarweise = True Then
                ' Paired mode draws two symbols 10 mm left and right of the beam centre: the first
                ' shift is −10, the second +20 from there.
                Dim objPunkt As Object
                For Each objPunkt In arrVerbinderpunkt
                    Dim pointV As PointF = CType(objPunkt, PointF)
                    pointV.X = pointV.X - faktor * 10
                    VerbinderSymbol.Draw(g, pointV, faktor, 1, 0, Color.Black)
                    pointV.X = pointV.X + faktor * 20
                    VerbinderSymbol.Draw(g, pointV, faktor, 1, 0, Color.Black)
                Next
            Else
                Dim objPunkt As Object
                For Each objPunkt In arrVerbinderpunkt
                    Dim pointV As PointF = CType(objPunkt, PointF)
                    VerbinderSymbol.Draw(g, pointV, faktor, 1, 0, Color.Black)
                Next
            End If

            'Rahmen um grafik
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, Rand.X, TargetPicSize.Height))
            ' The WhiteSmoke strips left of, right of and below the frame hide beam parts that
            ' overhang the strip. They must come after beams and connectors, and the frame is
            ' redrawn afterwards because the masks touch its edge.
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(Rand.X + faktor * 1000 + 1, 0, TargetPicSize.Width - (Rand.X + faktor * 1000), TargetPicSize.Height))
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, Rand.Y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe), TargetPicSize.Width, TargetPicSize.Height - Rand.Y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
       
            g.DrawRectangle(penRahmenWeiss, New Rectangle(Rand.X, Rand.Y, faktor * 1000, faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
        Else
            ' A local radius of half the beam width is used for drawing.
            Dim rDippel As Double = HBV.Holzbalken.Balkenbreite / 2
            x = x - CInt(0.5 * faktor * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
            Dim k As Integer
            For k = 1 To Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)

                'Methode4 - ecken rund
                g.FillEllipse(brHolz, New RectangleF(x, y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (2 * rDippel), faktor * (2 * rDippel))) 'links oben
                ' With rDippel equal to half the width, the two circles coincide and the middle
                ' rectangle has zero width, so the top is a half circle. Example: width 200 gives
                ' two 200 mm circles at the same x.
                g.FillEllipse(brHolz, New RectangleF(x + faktor * (HBV.Holzbalken.Balkenbreite - 2 * rDippel), y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (2 * rDippel), faktor * (2 * rDippel))) 'rechts oben - funkontioniert fur alle d<=h
                g.FillRectangle(brHolz, New RectangleF(x + faktor * (rDippel), y + faktor * HBV.BetonPlatte.Plattendicke, faktor * (HBV.Holzbalken.Balkenbreite - 2 * rDippel), faktor * HBV.Holzbalken.Balkenhoehe)) 'oben oben
                g.FillRectangle(brHolz, New RectangleF(x, y + faktor * (HBV.BetonPlatte.Plattendicke + rDippel), faktor * (HBV.Holzbalken.Balkenbreite), faktor * (HBV.Holzbalken.Balkenhoehe - rDippel))) 'unten

                pos1.X = x + CInt(0.5 * faktor * (HBV.Holzbalken.Balkenbreite))
                pos1.Y = y + CInt(faktor * HBV.BetonPlatte.Plattendicke)
                arrVerbinderpunkt.Add(pos1)

                x = x + CInt(faktor * HBV.Holzbalken.Balkenbreite)
            Next
            Dim VerbinderSymbol As SOLLAVOVerbinderDraw
            Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                Case Enums.Verbindertyp.SOLLAVO_VB_100
                    VerbinderSymbol = New SOLLAVOVerbinderDraw_VB100
                Case Else
                    VerbinderSymbol = New SOLLAVOVerbinderDraw_VB165
            End Select

            'Zeichen methode : verbinderzahl + located

            Dim objPunkt As Object
            ' This branch always draws connectors in pairs, regardless of VerbinderPaarweise, and
            ' rounds the ±10 mm offsets to whole pixels.
            For Each objPunkt In arrVerbinderpunkt
                Dim pointV As PointF = CType(objPunkt, PointF)
                pointV.X = pointV.X - CInt(faktor * 10) 'mit auszumst 10 mm muss pointV auf die mitte der balkenbreite liegen
                VerbinderSymbol.Draw(g, pointV, faktor, 1, 0, Color.Black)
                pointV.X = pointV.X + CInt(faktor * 20)
                VerbinderSymbol.Draw(g, pointV, faktor, 1, 0, Color.Black)
            Next

            'Rahmen um grafik
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, Rand.X, TargetPicSize.Height))
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(Rand.X + faktor * 1000 + 1, 0, TargetPicSize.Width - (Rand.X + faktor * 1000), TargetPicSize.Height))
            g.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, Rand.Y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe), TargetPicSize.Width, TargetPicSize.Height - Rand.Y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            g.DrawRectangle(penRahmenWeiss, New Rectangle(Rand.X, Rand.Y, faktor * 1000, faktor * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
        End If


        'mitte des querschnittes verbinderreihen - abstand bis riegel und zwischen verbinder immer 40

        'Abstand zum rand
        x = Rand.X - CInt(0.5 * faktor * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
        ' Starting from the first beam's left edge, this moves two beam widths right so the width
        ' dimension sits on the third beam.
        x = x + CInt(2 * (faktor * HBV.Holzbalken.Balkenbreite))
        y = Rand.Y + CInt(faktor * HBV.BetonPlatte.Plattendicke)
        x1 = x + CInt(faktor * HBV.Holzbalken.Balkenbreite)
        y1 = y
        MaszLinie1.show(g, Schrift, x, y, x1, y1, HBV.Holzbalken.Balkenbreite.ToString("0"), MaszLinie1.Place.Unten, 50, Color.Black)
        x = x + CInt(faktor * HBV.Holzbalken.Balkenbreite)

        ' The beam height dimension goes on the right face of that same beam.
        MaszLinie1.show(g, Schrift, x, y, x, y + faktor * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenhoehe.ToString, MaszLinie1.Place.Rechts, 30, Color.Black)
        ' Lifts y by the formwork thickness; the row loop below starts from this y.
        y = y - CInt(faktor * HBV.Schalungsdicke)

        Dim Punkt1 As New Point

        'centering.....it is not centered but it is working - taking just half because the verbinder is on the edge
        radiusVerbinder = (HBV.Holzbalken.Balkenbreite - (HBV.VerbinderKonfiguration.Verbinderreihen * 20 + (HBV.VerbinderKonfiguration.Verbinderreihen - 1) * 40)) / 2
        ' radiusVerbinder is half of the beam width left over after n connector rows of 20 with 40
        ' between them. Example: width 200 with 2 rows gives (200 − (40 + 40)) / 2 = 60. Too many
        ' rows make it negative.
        x = x + CInt(faktor * radiusVerbinder)
        y = y
        ' Steps x by 60 mm per row, which is the row width of 20 plus the gap of 40.
        For i As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 1
            'abstand bis zuerst verbinder
            Punkt1.X = x
            Punkt1.Y = y
            Punkt1.X = Punkt1.X + CInt(faktor * 20)
            x = x + CInt(faktor * 60)
        Next
        abstandvonverbinderuntereinander = faktor * 20

        Dim pt2 As New PointF
        ' Distance from the strip's left edge to the left face of a beam centred at 500 mm; width
        ' 200 gives 400.
        restMitte = 500 - HBV.Holzbalken.Balkenbreite / 2 'rest rechts bis querschnittmitte
        pt2.X = Rand.X + faktor * (restMitte)
        pt2.Y = Rand.Y + faktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)

        Dim pt3 As New PointF
        ' pt3 walks across the centred beam: the margin, then 20 per row with 40 between rows (the
        ' loop covers rows − 1 gaps), then the last row and the margin. With the numbers above: 60
        ' + 20 + 40 + 20 + 60 = 200, the full beam width.
        pt3.X = pt2.X + (faktor * radiusVerbinder)
        pt3.Y = pt2.Y
        For i3 As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 2
            pt2.X = pt3.X
            pt3.X = pt3.X + faktor * 20
            pt2.Y = pt3.Y
            pt2.X = pt3.X
            pt3.X = pt3.X + faktor * 40
        Next
        pt2.X = pt3.X
        pt3.X = pt3.X + faktor * 20
        pt2.Y = pt3.Y
        pt2.X = pt3.X
        pt3.X = pt3.X + faktor * radiusVerbinder

        ' draw the croosss_____________________________________________________________
        If HBV.BetonPlatte.Plattendicke > 100 Then

            ' Drawn only for slabs thicker than 100, with the 3 px pen. It starts at the strip
            ' centre, 25 mm above the slab's underside.
            x = Rand.X + CInt(faktor * 1000 / 2)
            y = Rand.Y + CInt(faktor * (HBV.BetonPlatte.Plattendicke - 25))
            g.DrawLine(penRahmenRot, x, y, x - CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor), y)
            g.DrawLine(penRahmenRot, x, y, x + CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor), y)

            x = x - CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor)

            ' The verticals at both ends rise by Plattendicke − 60. Example: thickness 160 runs
            ' from 135 up to 35 below the slab top.
            g.DrawLine(penRahmenRot, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * faktor))
            ' Using twice the rounded half width keeps both sides symmetric in pixels.
            x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor)
            g.DrawLine(penRahmenRot, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * faktor))

            x = x - 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor)
            y = y - CInt((HBV.BetonPlatte.Plattendicke - 60) * faktor)

            ' Arms of 200 mm reach outward from the tops of the two verticals.
            g.DrawLine(penRahmenRot, x, y, x - CInt(200 * faktor), y)
            x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * faktor)
            g.DrawLine(penRahmenRot, x, y, x + CInt(200 * faktor), y)
        End If

        ' Disposes what was created here; the Graphics stays with the caller.
        brHolz.Dispose()
        brBeton.Dispose()
        brMuldenblech.Dispose()
        brSchalung.Dispose()
        penRahmenWeiss.Dispose()
        penRahmenRot.Dispose()
        Schrift.Dispose()
    End Sub

    
End Class
End Namespace
