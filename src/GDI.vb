' Draws a scaled, dimensioned side view of a layered beam with GDI+ onto a caller-supplied
' Graphics. StaticSystemDraw.Draw derives one pixel scale from the span and the summed layer
' depths. It then draws the slab and beam rectangles, filled triangles at both ends and hollow
' triangles at optional inner supports, and labels each distance through MaszLinie.show.
' MaszLinie.show picks one private routine by Place. That routine shifts both points by Abstand,
' then draws extension lines, tick marks, a dimension line and the text. Each routine creates and
' disposes its own pen, brush and StringFormat, while the caller keeps ownership of the Graphics.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Text


''' <summary>
''' Has only shared members, so callers reach it through the class name and no instance state
''' exists.
''' </summary>
Public Class MaszLinie
    ''' <summary>
    ''' Picks the drawing routine; Mittel and VbMittel are shifted downward by Abstand, the same way
    ''' as Unten.
    ''' </summary>
    Public Enum Place
        Links = 0
        Rechts = 1
        Oben = 2
        Unten = 3
        Mittel = 4
        VbMittel = 5
    End Enum
    ''' <summary>
    ''' Abstand moves both points away from the measured edge: Links subtracts it from X, Rechts
    ''' adds it to X, Oben subtracts it from Y, and the other three add it to Y. For example, Unten
    ''' with StartY 200 and Abstand 10 draws from y 210. A value outside the enum matches no Case
    ''' and draws nothing.
    ''' </summary>
    Public Shared Sub show(e As Graphics, ByVal fnt As Font, _
      ByVal StartX As Double, ByVal StartY As Double, _
      ByVal EndX As Double, ByVal EndY As Double, _
      ByVal text As String, _
      ByVal ort As MaszLinie.Place, ByVal Abstand As Double,
      ByVal Farbe As Color)

        Select Case ort
            Case Place.Links
                DrawVertLeft(e, fnt, StartX - Abstand, StartY, _
                        EndX - Abstand, EndY, text, Farbe)
            Case Place.Rechts
                DrawVertRight(e, fnt, StartX + Abstand, StartY, _
                        EndX + Abstand, EndY, text, Farbe)
            Case Place.Oben
                DrawHorOver(e, fnt, StartX, StartY - Abstand, _
                        EndX, EndY - Abstand, text, Farbe)
            Case Place.Unten
                DrawHorUnder(e, fnt, StartX, StartY + Abstand, _
                        EndX, EndY + Abstand, text, Farbe)
            Case Place.Mittel
                DrawHorMiddle(e, fnt, StartX, StartY + Abstand, _
                        EndX, EndY + Abstand, text, Farbe)
            Case Place.VbMittel
                DrawVb(e, fnt, StartX, StartY + Abstand, _
                        EndX, EndY + Abstand, text, Farbe)
        End Select
    End Sub
    Private Shared Sub DrawHorUnder(e As Graphics, ByVal fnt As Font,
      ByVal StartX As Double, ByVal StartY As Double, _
      ByVal EndX As Double, ByVal EndY As Double, _
      ByVal text As String, ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)
        Dim sf As StringFormat = _
                New StringFormat(StringFormatFlags.MeasureTrailingSpaces)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE, lnge As Integer
        ' The implicit Double-to-Integer conversions round to the nearest whole pixel, with halves
        ' going to even.
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        lnge = Len(text)
        e.DrawLine(StifteMasz, xS, yS, xS, yS + 30)
        ' The slanted tick runs from yS+28 to yS+22, so it crosses the dimension line at yS+25.
        e.DrawLine(StifteMasz, xS - 3, yS + 28, xS + 3, yS + 22)
        e.DrawLine(StifteMasz, xS - 5, yS + 25, xE + 5, yS + 25)
        e.DrawLine(StifteMasz, xE, yE, xE, yE + 30)
        e.DrawLine(StifteMasz, xE - 3, yE + 28, xE + 3, yE + 22)
        ' The unwrapped text size decides whether the label fits between the two extension lines.
        size = e.MeasureString(text, fnt)
        ' When the label is wider than the span, the rectangle is moved left by half the overflow
        ' so it stays centred. For example, xS 100, xE 140 and a text width of 60 give XS = 90, a
        ' box from 90 to 150 centred on 120. Otherwise the box width is cut to the span.
        If (XE - XS) < size.Width Then
            sf.LineAlignment = StringAlignment.Far
            XS = XS + CInt(0.5 * (XE - XS - size.Width))
        Else
            sf.LineAlignment = StringAlignment.Near
            size.Width = XE - XS
        End If
        ' The box starts one text height below yS and is three heights tall; Far puts an
        ' overflowing label at its bottom, Near puts a fitting label at its top.
        e.DrawString(text, fnt, PinselMasz, _
                New RectangleF(XS, YS + size.Height, size.Width, 3 * size.Height), sf)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()

    End Sub
    ''' <summary>
    ''' Mirrors DrawHorUnder upward: the extension lines go 30 px up and the dimension line lies 25
    ''' px above StartY.
    ''' </summary>
    Private Shared Sub DrawHorOver(e As Graphics, ByVal fnt As Font,
      ByVal StartX As Double, ByVal StartY As Double, ByVal EndX As Double, _
      ByVal EndY As Double, ByVal text As String, ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.MeasureTrailingSpaces)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE, lnge As Integer
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        lnge = Len(text)
        e.DrawLine(StifteMasz, xS, yS, xS, yS - 30)
        e.DrawLine(StifteMasz, xS - 3, yS - 22, xS + 3, yS - 28)
        e.DrawLine(StifteMasz, xS - 5, yS - 25, xE + 5, yS - 25)
        e.DrawLine(StifteMasz, xE, yE, xE, yE - 30)
        e.DrawLine(StifteMasz, xE - 3, yE - 22, xE + 3, yE - 28)
        size = e.MeasureString(text, fnt)
        ' The box is only as wide as the span, so a wider label can wrap. Near then starts it at
        ' the top of the two-line box; a fitting label uses Far and sits at the bottom, nearest
        ' the line.
        If (XE - XS) < size.Width Then
            sf.LineAlignment = StringAlignment.Near
        Else
            sf.LineAlignment = StringAlignment.Far
        End If

        ' The box spans two text heights and ends exactly at yS.
        e.DrawString(text, fnt, PinselMasz, _
 New RectangleF(XS, YS - 2 * size.Height, XE - XS, 2 * size.Height), sf)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()

    End Sub
    Private Shared Sub DrawVertLeft(e As Graphics, ByVal fnt As Font, _
      ByVal StartX As Double, ByVal StartY As Double, ByVal EndX As Double, _
      ByVal EndY As Double, ByVal text As String, ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)

        ' NoWrap keeps the label on one line, because its box is only one text height tall.
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.NoWrap)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE As Integer
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        e.DrawLine(StifteMasz, xS, yS, xS - 30, yS)
        e.DrawLine(StifteMasz, xS - 28, yS + 3, xS - 22, yS - 3)
        e.DrawLine(StifteMasz, xS - 25, yS - 5, xE - 25, yE + 5)
        e.DrawLine(StifteMasz, xE, yE, xE - 30, yE)
        e.DrawLine(StifteMasz, xE - 28, yE + 3, xE - 22, yE - 3)
        size = e.MeasureString(text, fnt)
        ' Compares the vertical span with the text width; the result only changes the vertical
        ' alignment inside a one-line box.
        If (YE - YS) < size.Width Then
            sf.LineAlignment = StringAlignment.Near
        Else
            sf.LineAlignment = StringAlignment.Far
        End If

        ' The box runs from three text widths to one text width left of XS, with its top at YS.
        ' Near alignment therefore starts the label three widths left of the extension line.
        e.DrawString(text, fnt, PinselMasz, _
 New RectangleF(XS - 3 * size.Width, YS, 2 * size.Width, size.Height), sf)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()

    End Sub
    ''' <summary>
    ''' Mirrors DrawVertLeft to the right, but the label box spans one text width on each side of
    ''' xS. With centre alignment, the label is centred on the start point at its height.
    ''' </summary>
    Private Shared Sub DrawVertRight(e As Graphics, ByVal fnt As Font,
      ByVal StartX As Double, ByVal StartY As Double, _
      ByVal EndX As Double, ByVal EndY As Double, ByVal text As String,
      ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.MeasureTrailingSpaces)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE As Integer
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        e.DrawLine(StifteMasz, xS, yS, xS + 30, yS)
        e.DrawLine(StifteMasz, xS + 28, yS - 3, xS + 22, yS + 3)
        e.DrawLine(StifteMasz, xS + 25, yS - 5, xE + 25, yE + 5)
        e.DrawLine(StifteMasz, xE, yE, xE + 30, yE)
        e.DrawLine(StifteMasz, xE + 28, yE - 3, xE + 22, yE + 3)
        size = e.MeasureString(text, fnt)
        e.DrawString(text, fnt, PinselMasz, _
New RectangleF(xS - size.Width, yS, 2 * size.Width, size.Height), sf)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()

    End Sub
    Private Shared Sub DrawHorMiddle(e As Graphics, ByVal fnt As Font, _
      ByVal StartX As Double, ByVal StartY As Double, _
      ByVal EndX As Double, ByVal EndY As Double, ByVal text As String, _
      ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.MeasureTrailingSpaces)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE, lnge As Integer
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        lnge = Len(text)
        e.DrawLine(StifteMasz, xS, yS, xS, yS - 4)
        e.DrawLine(StifteMasz, xS - 3, yS, xS + 3, yS - 3)
        e.DrawLine(StifteMasz, xS - 3, yS - 2, xE + 3, yS - 2)
        e.DrawLine(StifteMasz, xE, yE, xE, yE - 4)
        e.DrawLine(StifteMasz, xE - 3, yE, xE + 3, yE - 3)
        ' For example, xS 100, xE 300 and a 6-character text give CInt(100 - 18 + 100) = 182.
        e.DrawString(text, fnt, PinselMasz, _
CInt((xE - xS) / 2 - 3 * lnge + xS), yS - 22)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()
    End Sub
    Private Shared Sub DrawVb(e As Graphics, ByVal fnt As Font, _
                                ByVal StartX As Double, ByVal StartY As Double,
                                ByVal EndX As Double, ByVal EndY As Double, _
                                ByVal text As String, ByVal Farbe As Color)

        Dim StifteMasz As Pen = New Pen(Farbe)
        Dim PinselMasz As New SolidBrush(Farbe)
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.MeasureTrailingSpaces)
        Dim size As SizeF = New SizeF(0, 0)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim xS, yS, xE, yE, lnge As Integer
        xS = StartX : yS = StartY : xE = EndX : yE = EndY
        lnge = Len(text)
        e.DrawLine(StifteMasz, xS, yS, xS, yS + 15)
        e.DrawLine(StifteMasz, xS - 3, yS + 12, xS + 3, yS + 9)
        e.DrawLine(StifteMasz, xS - 5, yS + 10, xE + 5, yS + 10)
        e.DrawLine(StifteMasz, xE, yE, xE, yE + 15)
        e.DrawLine(StifteMasz, xE - 3, yE + 12, xE + 3, yE + 9)
        e.DrawString(text, fnt, PinselMasz, _
 CInt((xE - xS) / 2 - 3 * lnge + xS), yS + 20)
        StifteMasz.Dispose() : PinselMasz.Dispose() : sf.Dispose()

    End Sub

End Class
Public Class StaticSystemDraw

    ''' <summary>
    ''' Draws the whole picture into Graphics at the size given by TargetPicSize. A zero span in HBV
    ''' is written back as 1, so the caller's object is changed.
    ''' </summary>
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByVal String_Abspriessung As String)

        Dim e As Graphics = Graphics

        ' ClearType grid-fitting is set once and then applies to every label drawn below,
        ' including those from MaszLinie.
        e.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

        ' Clearing first means a repeated call on the same surface replaces the earlier drawing
        ' instead of painting over it.
        e.Clear(Color.White)
        Dim Brush_Beton As Brush = New SolidBrush(Color.BurlyWood)
        Dim Brush_Schalung As Brush = New SolidBrush(Color.Black)
        Dim Brush_placeholder As Brush = New SolidBrush(Color.Gray)
        Dim Pen_Quer As Pen = New Pen(Color.Black)
        Dim Pen_Biegung As New Pen(Color.Red)
        Dim Pen_Schub As New Pen(Color.Blue)
        Dim Pen_LagerEinfeldtrCp As New Pen(Color.Blue, 2)
        Dim Pen_LagerEinfeldtrBp As New Pen(Color.Red, 2)
        Dim Hatch_F_Biegung As Brush = New HatchBrush(HatchStyle.Vertical, Color.Red, Color.Transparent)
        Dim Hatch_F_Schub As Brush = New HatchBrush(HatchStyle.Vertical, Color.Blue, Color.Transparent)
        Dim fontSys As New Font("Arial", 7)
        Dim MSB As New MaszLinie()


        '----------------------------------------------Zeichnung HOLZBETONVERBUNDTRÄGER----------------------------------------------------------------------------


        Dim ArrayPolygonDeckplatte As GraphicsPath
        Dim ArrayPolygonTrager As GraphicsPath
        Dim RightTriangleBegin(2) As Point
        Dim RightTriangleEnd(2) As Point   ' Bereich Dreieck mit Spitze nach oben


        ' Guards the division in ScalSide; the change stays in HBV after the call.
        If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1

        Dim Skalierung As Double

        ' The span fills 90% of the width. For example, width 800 and span 6000 give 720 / 6000 =
        ' 0.12 px per unit.
        Dim ScalSide As Double = (TargetPicSize.Width - (TargetPicSize.Width / 10)) / HBV.Stuetzweite
        ' The total depth plus 10 units must fit half the height. For example, height 400 and
        ' depths 100 + 20 + 200 give 200 / 330 ≈ 0.61. The smaller of the two scales is used, so
        ' depth and span keep their proportion.
        Dim ScalHoeh As Double = (TargetPicSize.Height / 2) / ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10)

        Skalierung = Math.Min(ScalSide, ScalHoeh)

        Dim FirstPointDrawing As Point
        ' Starts at 5% of the width, which centres the 90% span, and one third down.
        FirstPointDrawing.X = TargetPicSize.Width / 20
        FirstPointDrawing.Y = TargetPicSize.Height / 3

        ' Top rectangle for the slab thickness; the fill is inset by 1 px so the black outline
        ' stays visible.
        e.DrawRectangle(Pen_Quer, FirstPointDrawing.X, FirstPointDrawing.Y, CInt(Skalierung * HBV.Stuetzweite), CInt(Skalierung * HBV.BetonPlatte.Plattendicke))
        e.FillRectangle(Brush_placeholder, FirstPointDrawing.X + 1, FirstPointDrawing.Y + 1, CInt(Skalierung * HBV.Stuetzweite) - 1, CInt(Skalierung * HBV.BetonPlatte.Plattendicke) - 1)
        ' The beam rectangle starts below the slab plus the formwork thickness. That gap is not
        ' filled and stays white from Clear.
        e.DrawRectangle(Pen_Quer, FirstPointDrawing.X, CInt(FirstPointDrawing.Y + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke)), CInt(Skalierung * HBV.Stuetzweite), CInt(Skalierung * HBV.Holzbalken.Balkenhoehe))
        e.FillRectangle(Brush_Beton, FirstPointDrawing.X + 1, CInt(FirstPointDrawing.Y + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke) + 1), CInt(Skalierung * HBV.Stuetzweite) - 1, CInt(Skalierung * HBV.Holzbalken.Balkenhoehe) - 1)



        '--------------------------------OUTSET OF LABELS AND DECORATIONS IN STATIC SYSTEM DRAW--------------------------------------------


        Dim LagerDreieck(3) As Point
        Dim LagerDreieckRot(3) As Point
        Dim LagerDreieckGruen(3) As Point

        'Graphic Point of Beginning of the Trager
        Dim PolySx As Integer = FirstPointDrawing.X
        Dim PolySy As Integer = FirstPointDrawing.Y

        ' HoeheDT is the pixel y of the beam's bottom edge relative to PolySy, plus 1. BreiteDT is
        ' the span in pixels, rounded by the implicit conversion.
        Dim HoeheDT As Integer = CInt(Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)) + 1
        Dim BreiteDT As Integer = Skalierung * HBV.Stuetzweite

        'Definierung Roh-Werte 
        ArrayPolygonDeckplatte = New GraphicsPath
        ArrayPolygonTrager = New GraphicsPath
        Dim ArrayPolygonDeckplatteU, ArrayPolygonDeckplatteL As New GraphicsPath
        Dim ArrayPolygonGreenBar As New GraphicsPath


        ' The apex sits at the bottom-left corner of the beam, and the base lies 8 px lower and 12
        ' px wide.
        RightTriangleBegin(0).X = PolySx
        RightTriangleBegin(0).Y = PolySy + HoeheDT
        RightTriangleBegin(1).X = PolySx - 6
        RightTriangleBegin(1).Y = PolySy + HoeheDT + 8
        RightTriangleBegin(2).X = PolySx + 6
        RightTriangleBegin(2).Y = PolySy + HoeheDT + 8


        RightTriangleEnd(0).X = PolySx + BreiteDT
        RightTriangleEnd(0).Y = PolySy + HoeheDT
        RightTriangleEnd(1).X = PolySx + BreiteDT - 6
        RightTriangleEnd(1).Y = PolySy + HoeheDT + 8
        RightTriangleEnd(2).X = PolySx + BreiteDT + 6
        RightTriangleEnd(2).Y = PolySy + HoeheDT + 8

        ' These three-point paths stay open, so DrawPath outlines only two sides; FillPath closes
        ' the figure and fills the full triangle.
        ArrayPolygonDeckplatte.AddLines(RightTriangleBegin)
        ArrayPolygonTrager.AddLines(RightTriangleEnd)

        e.DrawPath(Pen_Quer, (ArrayPolygonDeckplatte))
        e.FillPath(Brush_Schalung, ArrayPolygonDeckplatte)
        e.DrawPath(Pen_Quer, (ArrayPolygonTrager))
        e.FillPath(Brush_Schalung, (ArrayPolygonTrager))
        ' The overall span is dimensioned 10 px below the beam bottom. Its label divides the span
        ' by 1000 and formats two decimals with the current culture, so 6000 becomes "6.00 m".
        MaszLinie.show(e, fontSys, PolySx, _
            CInt(PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)), _
            CInt(PolySx + Skalierung * HBV.Stuetzweite), _
            CInt(PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)), _
            (HBV.Stuetzweite / 1000).ToString("0.00") & " m", MaszLinie.Place.Unten, 10, Color.Black)


        ' The end labels are drawn 10 px below the beam bottom, with their left edges at each
        ' support's x.
        e.DrawString("A", fontSys, Brushes.Black, PolySx, PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10)
        e.DrawString("C", fontSys, Brushes.Black, (PolySx + Skalierung * HBV.Stuetzweite), PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10)

        ' The inner support triangle has a fourth point back at the apex, so DrawPath outlines all
        ' three sides. It is never filled, so it appears hollow, unlike the end supports.
        If HBV.InnenLager1.Lager_Existiert Then

            Array.Clear(LagerDreieck, 0, LagerDreieck.Length)

            LagerDreieck(0).X = PolySx + CInt(Skalierung * HBV.InnenLager1.LagerPosition)
            LagerDreieck(0).Y = PolySy + HoeheDT
            LagerDreieck(1).X = LagerDreieck(0).X - 8
            LagerDreieck(1).Y = LagerDreieck(0).Y + 8
            LagerDreieck(2).X = LagerDreieck(0).X + 8
            LagerDreieck(2).Y = LagerDreieck(0).Y + 8
            LagerDreieck(3).X = LagerDreieck(0).X
            LagerDreieck(3).Y = LagerDreieck(0).Y

            ArrayPolygonGreenBar.AddLines(LagerDreieck)

            e.DrawPath(Pen_Quer, (ArrayPolygonGreenBar))

            ' This dimension runs from the left support to B1, 30 px down so it sits below the
            ' overall span row drawn at 10.
            MaszLinie.show(e, fontSys, RightTriangleBegin(0).X, RightTriangleBegin(0).Y, _
                    LagerDreieck(0).X, LagerDreieck(0).Y, _
                    (HBV.InnenLager1.LagerPosition / 1000).ToString("0.00") & " m", MaszLinie.Place.Unten, 30, Color.Black)


            e.DrawString("B1", fontSys, Brushes.Black, (PolySx + Skalierung * HBV.InnenLager1.LagerPosition), PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10)

        End If

        If HBV.InnenLager2.Lager_Existiert Then

            ' AddLines appends, so the path is replaced to keep B1's triangle from being drawn a
            ' second time with B2's.
            Array.Clear(LagerDreieck, 0, LagerDreieck.Length)
            ArrayPolygonGreenBar.Dispose()
            ArrayPolygonGreenBar = New GraphicsPath

            LagerDreieck(0).X = PolySx + CInt(Skalierung * HBV.InnenLager2.LagerPosition)
            LagerDreieck(0).Y = PolySy + HoeheDT
            LagerDreieck(1).X = LagerDreieck(0).X - 8
            LagerDreieck(1).Y = LagerDreieck(0).Y + 8
            LagerDreieck(2).X = LagerDreieck(0).X + 8
            LagerDreieck(2).Y = LagerDreieck(0).Y + 8
            LagerDreieck(3).X = LagerDreieck(0).X
            LagerDreieck(3).Y = LagerDreieck(0).Y

            ArrayPolygonGreenBar.AddLines(LagerDreieck)

            e.DrawPath(Pen_Quer, ArrayPolygonGreenBar)

            ' Uses 60 px, a third row below the B1 row, so the two partial dimensions do not
            ' overlap.
            MaszLinie.show(e, fontSys, RightTriangleBegin(0).X, RightTriangleBegin(0).Y, _
                    LagerDreieck(0).X, LagerDreieck(0).Y, (HBV.InnenLager2.LagerPosition / 1000).ToString("0.00") & " m", MaszLinie.Place.Unten, 60, Color.Black)

            e.DrawString("B2", fontSys, Brushes.Black, (PolySx + Skalierung * HBV.InnenLager2.LagerPosition), PolySy + Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10)


        End If

        ' The x one third along the span and the y of the beam bottom, in pixels.
        Dim HoelzernerTrag As Double = Skalierung * HBV.Stuetzweite / 3
        Dim PolyTrX As Integer = PolySx + CInt(HoelzernerTrag)
        Dim PolyTry As Integer = PolySy + CInt(Skalierung * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))

        ' When the bracing flag is set, both coordinates are reset and the caller's text is drawn
        ' in red bold at the top-left corner, 5 px down.
        If HBV.AbspriessungVorhanden = True Then

            PolyTrX = 0
            PolyTry = 0
            ' Using disposes this larger font as soon as the text is drawn.
            Using fontAbspriessung As New Font("Arial", 10, FontStyle.Bold)
                e.DrawString(String_Abspriessung, fontAbspriessung, Brushes.Red, PolyTrX, PolyTry + 5)
            End Using

        End If

        ' Disposes every pen, brush, font and path created above; Brushes.Black is a shared system
        ' brush and is left alone.
        Brush_Beton.Dispose() : Brush_Schalung.Dispose() : Brush_placeholder.Dispose()
        Pen_Quer.Dispose() : Pen_Biegung.Dispose() : Pen_Schub.Dispose()
        Pen_LagerEinfeldtrCp.Dispose() : Pen_LagerEinfeldtrBp.Dispose()
        Hatch_F_Biegung.Dispose() : Hatch_F_Schub.Dispose() : fontSys.Dispose()
        ArrayPolygonDeckplatte.Dispose() : ArrayPolygonTrager.Dispose()
        ArrayPolygonDeckplatteU.Dispose() : ArrayPolygonDeckplatteL.Dispose() : ArrayPolygonGreenBar.Dispose()

    End Sub


End Class
