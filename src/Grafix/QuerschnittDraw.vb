' Draws a cross-section onto a Graphics from the caller: a slab of effective width, a formwork
' layer beneath it, and one rectangular timber beam centred under both, with dimension lines. One
' scale fits the effective width into 75 % of the picture width and the total depth into half its
' height. The layers are drawn top-down, each starting at the y where the previous one ends. The
' brushes, pens and font are disposed in Finally on every way out, including the early Exit Sub.
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Windows.Forms
Imports System
Imports System.Drawing

Imports BradaVan.Hbv.Enums
Imports BradaVan.Hbv.Daten

Namespace Grafix
Public Class QuerschnittDraw
    '***************************************************************************************************************
    '**                                                                                                           **
    '**         QuerschnittDraw von HBV V5, Letzte Änderung 26 Sep 2010                                           **
    '**                                                                                                           **
    '**         Enthält die Routine zur Zeichnung des Trägerprofils der Holz-Beton-Verbund-Träger                 **
    '**         mit Brettschichtbalken                                                                            **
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
        ' The Try wraps the whole drawing so the Finally disposal also runs when drawing throws;
        ' the exception still reaches the caller.
        Try


        Dim QuerschnittstartX As Integer 'Koordinaten des Reckechts flache Prfoile (breit>hoch)
        Dim QuerschnittstartY As Integer

        ' As in the other drawings, 1 is written back into HBV when the span is zero.
        If HBV.Stuetzweite = 0 Then
            'Stützweite ist 0 bei unbeliebige falsche Eingabeparametern.
            'Damit kein Exception bei Division von 0 ist, wird das auf 1 gesetzt.
            'Z.b.: bei Erneuerung der Balken, Unzerschnittete Balken breite war - sonst 140 mindestens.
            'Erneureungs Software soll es auch berechnen können.
            HBV.Stuetzweite = 1
        End If


        'Diese Skalierung ist zwar nur annäherend korrekt, schadet aber nicht
        Dim zeichenFaktor As Double = Math.Min(0.75 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, _
                                               0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
        'Startpunkt des Trägerprofils zeichnen
        QuerschnittstartX = CInt(TargetPicSize.Width / 2) - CInt(zeichenFaktor * HBV.BetonPlatte.EffPlattenbreite / 2) - 20
        ' Example for the scale and start above: width 800 and effective width 1200 give 0.75 ×
        ' 800 / 1200 = 0.5; height 400 with depth 320 gives 0.625, so the scale is 0.5. The slab
        ' then starts at X = 400 − 300 − 20 = 80, which is 20 pixels left of centre, and 70 pixels
        ' from the top.
        QuerschnittstartY = 70

        Dim posX As Integer = QuerschnittstartX
        Dim posY As Integer = QuerschnittstartY

        '----------------------------------------------------------------------------------------
        'Zeichnet das Profil mit Unterzügen ohne Flansch, z.b.: GL20
        '----------------------------------------------------------------------------------------

        'Beton
        grafik.DrawRectangle(PenBlack, posX, posY, CSng(zeichenFaktor * (HBV.BetonPlatte.EffPlattenbreite)), CSng(zeichenFaktor * (HBV.BetonPlatte.Plattendicke)))
        ' The fill is inset by one pixel inside the black outline, as for every layer here.
        grafik.FillRectangle(BrushBeton2, posX + 1, posY + 1, CInt(zeichenFaktor * (HBV.BetonPlatte.EffPlattenbreite)) - 1, CInt(zeichenFaktor * (HBV.BetonPlatte.Plattendicke)) - 1)

        'MASZLINIEN
        MaszLinie.show(grafik, schr1, posX, posY, posX + zeichenFaktor * HBV.BetonPlatte.EffPlattenbreite, posY, "eff. b = " & HBV.BetonPlatte.EffPlattenbreite.ToString("0") & " mm", MaszLinie.Place.Oben, 20, Color.Black)
        ' Dimension line for the slab thickness, at the right edge of the slab.
        MaszLinie.show(grafik, schr1, posX + zeichenFaktor * HBV.BetonPlatte.EffPlattenbreite, posY, posX + zeichenFaktor * HBV.BetonPlatte.EffPlattenbreite, posY + zeichenFaktor * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)

        'Holzbalken-Querschnitt
        'Schalung
        grafik.DrawRectangle(PenBlack, posX, CSng(posY + CInt(zeichenFaktor * HBV.BetonPlatte.Plattendicke)), CSng(zeichenFaktor * (HBV.BetonPlatte.EffPlattenbreite)), CSng(zeichenFaktor * (HBV.Schalungsdicke)))
        ' The formwork spans the full effective width directly below the slab.
        grafik.FillRectangle(BrushSchalung, posX + 1, posY + 1 + CInt(zeichenFaktor * HBV.BetonPlatte.Plattendicke), CInt(zeichenFaktor * (HBV.BetonPlatte.EffPlattenbreite)) - 1, CInt(zeichenFaktor * (HBV.Schalungsdicke)) - 1)

        'Holzbalken 
        posX = posX + CInt(zeichenFaktor * HBV.BetonPlatte.EffPlattenbreite / 2 - zeichenFaktor * HBV.Holzbalken.Balkenbreite / 2)
        ' posX is now the beam's left edge, centred under the slab, and posY is the beam top below
        ' slab and formwork. Example: beam width 160 at scale 0.5 gives posX = 80 + CInt(300 − 40)
        ' = 340.
        posY = posY + CInt(zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
        ' The formwork thickness dimension is left out when the thickness is zero.
        If HBV.Schalungsdicke <> 0 Then MaszLinie.show(grafik, schr1, posX, posY - zeichenFaktor * HBV.Schalungsdicke, posX, posY, HBV.Schalungsdicke.ToString, MaszLinie.Place.Links, 30, Color.Black)

        grafik.DrawRectangle(PenBlack, posX, posY, CSng(zeichenFaktor * (HBV.Holzbalken.Balkenbreite)), CSng(zeichenFaktor * (HBV.Holzbalken.Balkenhoehe)))
        grafik.FillRectangle(BrushBalken, posX + 1, posY + 1, CInt(zeichenFaktor * (HBV.Holzbalken.Balkenbreite)) - 1, CInt(zeichenFaktor * (HBV.Holzbalken.Balkenhoehe)) - 1)
        ' The beam width is dimensioned along its lower edge, and its height along its right edge
        ' after posX moves there.
        MaszLinie.show(grafik, schr1, posX, posY + zeichenFaktor * HBV.Holzbalken.Balkenhoehe, posX + zeichenFaktor * HBV.Holzbalken.Balkenbreite, posY + zeichenFaktor * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenbreite.ToString, MaszLinie.Place.Unten, 5, Color.Black)

        posX = posX + CInt(zeichenFaktor * HBV.Holzbalken.Balkenbreite)
        MaszLinie.show(grafik, schr1, posX, posY, posX, posY + zeichenFaktor * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenhoehe.ToString, MaszLinie.Place.Rechts, 30, Color.Black)

        Exit Sub
        Finally
            BrushBalken.Dispose()
            BrushBeton.Dispose()
            BrushBeton2.Dispose()
            BrushSchalung.Dispose()
            PenBlack.Dispose()
            PenBlack2.Dispose()
            schr1.Dispose()
        End Try
    End Sub

End Class
End Namespace
