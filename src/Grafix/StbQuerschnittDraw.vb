' Draws a scaled cross-section onto a Graphics supplied by the caller: a grey slab rectangle, a
' brown formwork layer under it and a timber beam centred below, with dimension lines for slab and
' formwork thickness. One scale factor, fitted to the target size, drives every coordinate, and
' the brushes, pens and font created here are disposed at the end.
Option Explicit On
Imports System.Drawing.Text.TextRenderingHint
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing
Namespace Grafix
Public Class StbQuerschnittDraw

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

        'sChrift für maszlinien

        Dim MaszLinie1 As New MaszLinie

        ' A zero Stuetzweite on HBV is replaced by 1; nothing below reads it.
        If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1

        Dim x As Integer
        Dim y As Integer

        Dim faktor As Double

        ' Pixels per model unit: the slab width may fill 85% of the picture width and slab,
        ' formwork and beam stacked may fill 50% of its height, and the smaller factor wins.
        ' Example: 400×300 px, width 1000, heights 100+20+200 gives min(0.34, 0.469) = 0.34.
        faktor = Math.Min(0.85 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))

        Dim Rand As Point
        ' Centres the slab horizontally; its top is fixed 70 px down.
        Rand.X = CInt(TargetPicSize.Width / 2) - CInt(faktor * HBV.BetonPlatte.EffPlattenbreite / 2)
        Rand.Y = 70
        x = Rand.X
        y = Rand.Y

        g.DrawRectangle(penRahmenWeiss, x, y, CSng(faktor * HBV.BetonPlatte.EffPlattenbreite), CSng(faktor * HBV.BetonPlatte.Plattendicke))
        ' Fills are inset by one pixel so the outline stays visible.
        g.FillRectangle(brMuldenblech, x + 1, y + 1, CInt(faktor * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(faktor * HBV.BetonPlatte.Plattendicke) - 1)

        MaszLinie.show(g, Schrift, x + faktor * HBV.BetonPlatte.EffPlattenbreite, y, x + faktor * HBV.BetonPlatte.EffPlattenbreite, y + faktor * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 10, Color.Black)
        g.DrawRectangle(penRahmenWeiss, x, CSng(y + CInt(faktor * HBV.BetonPlatte.Plattendicke)), CSng(faktor * HBV.BetonPlatte.EffPlattenbreite), CSng(faktor * HBV.Schalungsdicke))
        g.FillRectangle(brSchalung, x + 1, y + 1 + CInt(faktor * HBV.BetonPlatte.Plattendicke), CInt(faktor * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(faktor * HBV.Schalungsdicke) - 1)

        ' Moves to the beam's left edge so the beam sits centred under the slab; y lands below
        ' slab plus formwork.
        x = x + CInt(faktor * HBV.BetonPlatte.EffPlattenbreite / 2 - (faktor * HBV.Holzbalken.Balkenbreite / 2))
        y = y + CInt(faktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
        ' No formwork dimension is drawn when its thickness is zero.
        If Not HBV.Schalungsdicke = 0 Then MaszLinie.show(g, Schrift, x, y - faktor * HBV.Schalungsdicke, x, y, HBV.Schalungsdicke.ToString, MaszLinie.Place.Links, 30, Color.Black)
        g.DrawRectangle(penRahmenWeiss, x, y, CSng(faktor * HBV.Holzbalken.Balkenbreite), CSng(faktor * (HBV.Holzbalken.Balkenhoehe)))
        g.FillRectangle(brHolz, x + 1, y + 1, CInt(faktor * HBV.Holzbalken.Balkenbreite) - 1, CInt(faktor * (HBV.Holzbalken.Balkenhoehe)) - 1)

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
