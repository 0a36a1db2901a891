' Draws a side view of the composite girder and its loads onto a Graphics that the caller
' supplies. It draws a gray concrete slab over a wood-coloured beam across the full Stuetzweite,
' black triangle supports at both ends and at any existing inner bearings, and then the load cases
' from HBV.Lastfaelle. The geometry uses one scale, zeichenFaktor, which is the smaller of a width
' fit and a height fit. The loads get their own vertical scale, derived from the sum of the
' absolute uniform and block load values. Loads are drawn in list order, and each uniform or block
' load raises the baseline posY so the next one stacks above it.
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Windows.Forms
Imports System
Imports System.Drawing

Imports BradaVan.Hbv.Enums
Imports BradaVan.Hbv.Daten

Namespace Grafix
Public Class LoadsDraw

    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

        Dim grafik As Graphics = Graphics

        ' The brushes, pens, font and paths created here are disposed at the end of the method;
        ' the Graphics itself is left to the caller.
        Dim BrushBalken As Brush = New SolidBrush(Color.BurlyWood)
        Dim BrushBeton As Brush = New SolidBrush(Color.Black)
        Dim BrushBeton2 As Brush = New SolidBrush(Color.Gray)
        Dim brushLast As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Red, Color.Transparent)
        Dim brushBlockLast As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Blue, Color.Transparent)
        Dim PenBlack As Pen = New Pen(Color.Black)
        Dim PenRot As Pen = New Pen(Color.Red, 2)
        Dim penBlau As Pen = New Pen(Color.Blue)
        Dim schr1 As Font = New Font("Arial", 10, FontStyle.Bold)
        Dim m As New MaszLinie


        Dim zeichenFaktor As Double
        Dim zeichenFaktorX As Double 'Skalierungsfaktor für die Betondicke senkrecht auf der Seite
        Dim zeichenFaktorY As Double 'Skalierungsfaktor für die Betonplatte waagrecht auf dem Bild

        grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        grafik.Clear(Color.White)

        ' The replacement value is written into HBV itself, so the caller sees Stuetzweite = 1
        ' after this call.
        If HBV.Stuetzweite = 0 Then
            'Stützweite ist 0 bei unbeliebige falsche Eingabeparametern.
            'Damit kein Exception bei Division von 0 ist, wird das auf 1 gesetzt.
            'Z.b.: bei Erneuerung der Balken, Unzerschnittete Balken breite war - sonst 140 mindestens.
            'Erneureungs Software soll es auch berechnen können.
            HBV.Stuetzweite = 1
        End If


        '***************************************************************************************************************
        '**
        '**  Stützweite und Höhe (Wert für die Skalierung)
        '**
        '***************************************************************************************************************

        Dim Faktr_X As Double = (TargetPicSize.Width - (TargetPicSize.Width / 10)) / HBV.Stuetzweite
        ' Faktr_X fits the span into 90 % of the picture width. Faktr_Y fits the total section
        ' depth plus 20 into one eighth of the height, which keeps the section a thin strip with
        ' room above it for loads. Example: width 800 and span 4000 give (800 - 80) / 4000 = 0.18;
        ' height 400, slab 100, formwork 20 and beam 200 give 400 / 8 / 340 ≈ 0.147.
        Dim Faktr_Y As Double = TargetPicSize.Height / 8 / (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 20)

        ' The smaller factor wins so the drawing fits in both directions; with the numbers above,
        ' zeichenFaktor ≈ 0.147.
        zeichenFaktor = Math.Min(Faktr_X, Faktr_Y)

        'Startpunkt des Trägerprofils zeichnen
        Dim QuerschnittsStart As Point
        ' Centres the span horizontally and puts the slab top at two thirds of the picture height;
        ' the Double results are rounded into the integer Point. Example: (800 - 0.147 * 4000) / 2
        ' = 106, and 400 / 1.5 = 266.7 becomes 267.
        QuerschnittsStart.X = (TargetPicSize.Width - zeichenFaktor * HBV.Stuetzweite) / 2
        QuerschnittsStart.Y = TargetPicSize.Height / 1.5

        '***************************************************************************************************************
        '**
        '**  Trägerprofil
        '**
        '***************************************************************************************************************

        '***Beton
        grafik.DrawRectangle(PenBlack, QuerschnittsStart.X, QuerschnittsStart.Y, CSng((zeichenFaktor * HBV.Stuetzweite)), CSng((zeichenFaktor * HBV.BetonPlatte.Plattendicke)))
        ' The fill is inset by one pixel so the black outline drawn just before it stays visible.
        grafik.FillRectangle(BrushBeton2, QuerschnittsStart.X + 1, QuerschnittsStart.Y + 1, CSng((zeichenFaktor * HBV.Stuetzweite) - 1), CSng((zeichenFaktor * HBV.BetonPlatte.Plattendicke) - 1))

        '***BLataufbau (Balken)
        grafik.DrawRectangle(PenBlack, QuerschnittsStart.X, CSng(QuerschnittsStart.Y + zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke)), CSng((zeichenFaktor * HBV.Stuetzweite)), CSng((zeichenFaktor * HBV.Holzbalken.Balkenhoehe)))
        ' The beam starts Plattendicke + Schalungsdicke below the slab top, so a band as thick as
        ' the formwork stays unfilled white between slab and beam.
        grafik.FillRectangle(BrushBalken, QuerschnittsStart.X + 1, CSng(QuerschnittsStart.Y + zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke) + 1), CSng((zeichenFaktor * HBV.Stuetzweite) - 1), CSng((zeichenFaktor * HBV.Holzbalken.Balkenhoehe) - 1))


        Dim posX As Integer = QuerschnittsStart.X
        Dim posY As Integer = QuerschnittsStart.Y
        ' Pixel depth of slab, formwork and beam together plus one; it puts the apex of every
        ' support triangle just below the beam's lower edge.
        Dim balkhoh As Integer = zeichenFaktor * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 1
        Dim stuetzweite As Integer = zeichenFaktor * (HBV.Stuetzweite)

        ' Inner bearing positions are scaled from the left end of the span; they are computed even
        ' when a bearing does not exist, but are only used inside the Lager_Existiert checks.
        Dim posLager1 As Integer = zeichenFaktor * (HBV.InnenLager1.LagerPosition)
        Dim posLager2 As Integer = zeichenFaktor * (HBV.InnenLager2.LagerPosition)


        '----------------------------------------------------------------------------------------
        'Zeichnet Dreiecke ober dem Balken für das Allegemeine Trägermodel
        '----------------------------------------------------------------------------------------
        Dim ZeichenFlaechenLinks As New Drawing2D.GraphicsPath
        Dim ZeichenFlaechenRechts As New Drawing2D.GraphicsPath
        Dim ZeichenFlaechenMitte1 As New Drawing2D.GraphicsPath
        Dim ZeichenFlaechenMitte2 As New Drawing2D.GraphicsPath

        ' Each support is a three-point path: the apex sits on the beam underside and the base is
        ' 12 pixels wide and 8 pixels lower, filled black.
        Dim PunkteLinks(2) As Point
        Dim PunkteRechts(2) As Point
        Dim PunkteMitte1(2) As Point
        Dim PunkteMitte2(2) As Point

        'linke Auflagerpunkte(Dreieck) unter dem Balken zeichnen
        PunkteLinks(0).X = posX
        PunkteLinks(0).Y = posY + balkhoh
        PunkteLinks(1).X = posX - 6
        PunkteLinks(1).Y = posY + balkhoh + 8
        PunkteLinks(2).X = posX + 6
        PunkteLinks(2).Y = posY + balkhoh + 8

        'rechte Auflagerpunkte (Dreieick) unter dem Balken zeichnen
        PunkteRechts(0).X = posX + stuetzweite
        PunkteRechts(0).Y = posY + balkhoh
        PunkteRechts(1).X = posX + stuetzweite - 6
        PunkteRechts(1).Y = posY + balkhoh + 8
        PunkteRechts(2).X = posX + stuetzweite + 6
        PunkteRechts(2).Y = posY + balkhoh + 8

        ' Inner bearings are drawn only when flagged as existing; otherwise their paths stay empty
        ' until they are disposed.
        If HBV.InnenLager1.Lager_Existiert Then
            'linke Auflagerpunkte (Dreieck) unter dem Balken zeichnen
            'Innenlager 1
            PunkteMitte1(0).X = posX + posLager1
            PunkteMitte1(0).Y = posY + balkhoh
            PunkteMitte1(1).X = posX + posLager1 - 6
            PunkteMitte1(1).Y = posY + balkhoh + 8
            PunkteMitte1(2).X = posX + posLager1 + 6
            PunkteMitte1(2).Y = posY + balkhoh + 8

            ZeichenFlaechenMitte1.AddLines(PunkteMitte1)
            grafik.DrawPath(PenBlack, ZeichenFlaechenMitte1)
            grafik.FillPath(BrushBeton, ZeichenFlaechenMitte1)
        End If


        If HBV.InnenLager2.Lager_Existiert Then
            'linke Auflagerpunkte (Dreieck) unter dem Balken zeichnen
            'Innenlager 2
            PunkteMitte2(0).X = posX + posLager2
            PunkteMitte2(0).Y = posY + balkhoh
            PunkteMitte2(1).X = posX + posLager2 - 6
            PunkteMitte2(1).Y = posY + balkhoh + 8
            PunkteMitte2(2).X = posX + posLager2 + 6
            PunkteMitte2(2).Y = posY + balkhoh + 8

            ZeichenFlaechenMitte2.AddLines(PunkteMitte2)
            grafik.DrawPath(PenBlack, ZeichenFlaechenMitte2)
            grafik.FillPath(BrushBeton, ZeichenFlaechenMitte2)
        End If


        'Innenlager-Punkte ausfüllen
        ZeichenFlaechenLinks.AddLines(PunkteLinks)
        ' The end supports are always drawn, after any inner bearings.
        ZeichenFlaechenRechts.AddLines(PunkteRechts)

        grafik.DrawPath(PenBlack, ZeichenFlaechenLinks)
        grafik.FillPath(BrushBeton, ZeichenFlaechenLinks)
        grafik.DrawPath(PenBlack, ZeichenFlaechenRechts)
        grafik.FillPath(BrushBeton, ZeichenFlaechenRechts)

        '***************************************************************************************************************
        '**
        '**  Lasten
        '**
        '***************************************************************************************************************
 
        Dim FlaechenlastGesamt As Double = 0
        ' Length of a block load in the same units as Position, scaled by zeichenFaktor for its
        ' drawn width.
        Dim LastLaenge As Double

        Dim textT As String
        Dim textSF As New StringFormat()
        Dim textG As SizeF

        '-----------------------------------------------------------------------------------------
        'Maximale Flächeslast feststellen um die gesamte Flächellast einzeichnen zu können
        '-----------------------------------------------------------------------------------------
        If Not IsNothing(HBV.Lastfaelle) Then
            ' Any exception while summing or drawing loads is caught and ignored; whatever was
            ' drawn so far stays, and the disposal after this block still runs.
            Try
                ' Only uniform and block loads add to the total, using their absolute kN value;
                ' point loads do not affect the vertical load scale.
                For Each lf As Lastfall In HBV.Lastfaelle ' Schleife durch alle Lastfälle
                    Select Case lf.Lastart
                        Case Lastart.Blocklast
                            FlaechenlastGesamt += Math.Abs(lf.BetragInkN)
                        Case Lastart.Gleichlast
                            FlaechenlastGesamt += Math.Abs(lf.BetragInkN)
                        Case Lastart.Einzellast
                    End Select
                Next

                ' The vertical load scale is capped at 3. Example: height 400 and total 5 give 400
                ' / 35 ≈ 11.4, capped to 3; a total of 30 gives 400 / 160 = 2.5; with no uniform
                ' or block loads the total is 0 and the factor is min(40, 3) = 3.
                zeichenFaktorY = Math.Min(TargetPicSize.Height / (FlaechenlastGesamt * 5 + 10), 3)
                ' Here zeichenFaktorX equals the geometry factor, and it is used only for the
                ' horizontal start of block loads.
                zeichenFaktorX = zeichenFaktor

                '----------------------------------------------------------------------------------------
                'Einzeichnen der Flächelast
                '----------------------------------------------------------------------------------------
                posX = (TargetPicSize.Width - zeichenFaktor * HBV.Stuetzweite) / 2
                'Neu, damit sich die Bemaßung mit den Hauptabmessungen der Zeichnung überschneidet
                posY = (TargetPicSize.Height / 1.5) - 5


                ' posX and posY, reset just above, are the slab's left edge and a baseline 5
                ' pixels above the slab top, on which the first load rests.
                Dim LastHoehe As Double = 0
                Dim LastBreite As Double = 0
                Dim LastPosition As Double = 0
                ' Last5 holds the same value as zeichenFaktorY, so load heights are scaled twice:
                ' drawn height = zeichenFaktorY² × max(|Betrag|, 5). Example: a factor of 3 and
                ' Betrag 2 give LastHoehe = max(6, 15) = 15 and a drawn height of 45 pixels.
                Dim Last5 As Double = zeichenFaktorY

                '-------------------------------
                'Initialisierung
                Dim recto2 As New Rectangle
                ' recto2 and texto2 are reused for every load, and each case sets every field of
                ' the rectangles it draws with.
                recto2.Height = 0
                recto2.Width = 0
                recto2.X = 0
                recto2.Y = 0


                Dim texto2 As New RectangleF
                texto2.Height = 0
                texto2.Width = 0
                texto2.X = 0
                texto2.Y = 0


                ' Labels are centred both horizontally and vertically inside their box.
                textSF.Alignment = StringAlignment.Center
                textSF.LineAlignment = StringAlignment.Center

                ' The second pass draws each load in list order; a Lastart outside the three cases
                ' draws nothing. After each load, the axis spacing BalkenAchsAbstand / 1000 is
                ' written as "e = … m" at the top-left corner.
                For Each Lf In HBV.Lastfaelle

                    Select Case Lf.Lastart
                        Case Lastart.Gleichlast
                            ' A uniform load is a blue hatched band over the whole span, at least
                            ' 5 units high, labelled with Betrag in kN/m².
                            LastHoehe = Math.Max(Last5 * Math.Abs(Lf.Betrag), Last5 * 5)

                            recto2.X = (posX)
                            recto2.Y = (posY) - zeichenFaktorY * LastHoehe
                            recto2.Width = zeichenFaktor * (HBV.Stuetzweite)
                            recto2.Height = zeichenFaktorY * LastHoehe

                            texto2.X = posX
                            texto2.Y = posY - zeichenFaktorY * LastHoehe
                            texto2.Width = zeichenFaktor * (HBV.Stuetzweite)
                            texto2.Height = zeichenFaktorY * LastHoehe

                            textT = Lf.Betrag.ToString("0.00") & " kN/m²"
                            textG = grafik.MeasureString(textT, schr1)

                            grafik.DrawRectangle(penBlau, recto2)
                            grafik.FillRectangle(brushBlockLast, recto2)
                            ' When the band is lower than the label, the label moves to a
                            ' 100-pixel box that starts 10 pixels left of the span and ends 3
                            ' pixels below the baseline.
                            If textG.Height > texto2.Height Then
                                texto2.X = posX - 10
                                texto2.Y = posY - textG.Height
                                texto2.Width = 100
                                texto2.Height = textG.Height + 3
                            End If
                            grafik.DrawString(textT, schr1, BrushBeton, texto2, textSF)
                            ' Raises the baseline by the band height plus a 3-pixel gap, so the
                            ' next load stacks above this one.
                            posY = posY - zeichenFaktorY * LastHoehe - 3

                        ' A point load is a red arrow whose tip touches the baseline at its scaled
                        ' position; its height uses Betrag / 1000, while its label uses
                        ' BetragInkN.
                        Case Lastart.Einzellast
                            'Einzeichnen der Einzellast
                            LastHoehe = Math.Max(Last5 * Math.Abs(Lf.Betrag / 1000), 5 * Last5)
                            LastPosition = Lf.Position

                            grafik.DrawLine(PenRot, CSng(posX + zeichenFaktor * LastPosition), posY, CSng(posX + zeichenFaktor * LastPosition), CSng(posY - zeichenFaktorY * LastHoehe))
                            ' These two 3-pixel diagonals form the arrow head at the baseline end.
                            grafik.DrawLine(PenRot, CSng(posX + zeichenFaktor * LastPosition), posY, CSng(posX + zeichenFaktor * LastPosition - 3), posY - 3)
                            grafik.DrawLine(PenRot, CSng(posX + zeichenFaktor * LastPosition), posY, CSng(posX + zeichenFaktor * LastPosition + 3), posY - 3)

                            ' The label box is 200 pixels wide, starts 50 pixels left of the arrow
                            ' and is as tall as the arrow.
                            texto2.X = posX + zeichenFaktor * LastPosition - 50
                            texto2.Y = posY - zeichenFaktorY * LastHoehe
                            texto2.Width = 200
                            texto2.Height = zeichenFaktorY * LastHoehe

                            ' Point loads do not move posY, so a following load is drawn on the
                            ' same baseline.
                            textT = Lf.BetragInkN.ToString("0.00") & " kN"
                            grafik.DrawString(textT, schr1, BrushBeton, texto2, textSF)


                        ' A block load is a hatched rectangle that starts at Position and is
                        ' Laenge long, both scaled by the geometry factor.
                        Case Lastart.Blocklast

                            LastHoehe = Math.Max(Last5 * Math.Abs(Lf.Betrag), 5 * Last5)
                            LastPosition = Lf.Position
                            LastLaenge = Lf.Laenge

                            texto2.X = posX + zeichenFaktorX * LastPosition
                            texto2.Y = posY - zeichenFaktorY * LastHoehe
                            texto2.Width = zeichenFaktor * LastLaenge
                            texto2.Height = zeichenFaktorY * LastHoehe

                            ' The integer rectangle for the hatch is rounded from the label box,
                            ' so the outline and the text share the same area.
                            recto2.X = CInt(texto2.X)
                            recto2.Y = CInt(texto2.Y)
                            recto2.Width = CInt(texto2.Width)
                            recto2.Height = CInt(texto2.Height)

                            textT = Lf.Betrag.ToString("0.00") & " kN/m²"
                            textG = grafik.MeasureString(textT, schr1)

                            grafik.DrawRectangle(penBlau, recto2)
                            grafik.FillRectangle(brushBlockLast, recto2)
                            ' A block too low for its label gets a 100-pixel box 10 pixels left of
                            ' the block. The width check then compares the text against that
                            ' possibly widened box and, if the text is still wider, moves the box
                            ' to start 60 pixels left of the load.
                            If textG.Height > texto2.Height Then
                                texto2.X = posX + zeichenFaktorX * LastPosition - 10
                                texto2.Y = posY - textG.Height
                                texto2.Width = 100
                                texto2.Height = textG.Height + 3
                            End If
                            If textG.Width > texto2.Width Then
                                texto2.X = posX + zeichenFaktor * LastPosition - 60
                                texto2.Width = 100
                            End If
                            grafik.DrawString(textT, schr1, BrushBeton, texto2, textSF)
                            ' Uses the same 3-pixel stacking as uniform loads.
                            posY = posY - zeichenFaktorY * LastHoehe - 3

                    End Select

                    'Hier wird die Belastungsfläche eingezeichnet
                    grafik.DrawString("e = " & (HBV.BalkenAchsAbstand / 1000).ToString("0.00") & "m", schr1, BrushBeton, 0, 0)
                Next

            Catch ex As Exception
            End Try
        End If

        ' Releases every GDI+ object this method created, including the support paths.
        textSF.Dispose()
        ZeichenFlaechenLinks.Dispose()
        ZeichenFlaechenRechts.Dispose()
        ZeichenFlaechenMitte1.Dispose()
        ZeichenFlaechenMitte2.Dispose()
        schr1.Dispose()
        penBlau.Dispose()
        PenRot.Dispose()
        PenBlack.Dispose()
        brushBlockLast.Dispose()
        brushLast.Dispose()
        BrushBeton2.Dispose()
        BrushBeton.Dispose()
        BrushBalken.Dispose()

        Exit Sub

    End Sub

End Class
End Namespace
