Imports System.Drawing.Drawing2D

Namespace Grafix
''' <summary>
''' Vor VB 11 wurden die untenstehenden Methoden als sub deklariert.
''' </summary>
Public Class SOLLAVOVerbinderDraw_VB100
    Inherits SOLLAVOVerbinderDraw
  'Class level declarations
  Private _gfx As Graphics 'graphics object
  Private _scaleGlobal As Single 'scale factor
  Private _scaleY As Single
  Private _angle As Single 'rotation angle
  Private _location As PointF 'location to draw image


  ''' <summary>
  ''' Draws the screw symbol in local units around Zeichenpunkt. GDI+ applies these transforms in
  ''' reverse call order: points are rotated first, then scaled, then moved. So ScaleLenght
  ''' stretches along the page's Y axis, and it lengthens the screw itself only at 0° or 180°.
  ''' ResetTransform at the end also clears any transform the caller had set, and the smoothing mode
  ''' stays changed.
  ''' </summary>
  Public Overrides Sub Draw(Graphics As Graphics, Zeichenpunkt As System.Drawing.PointF, Scale As Single, ScaleLenght As Single, Winkel As Single, Farbe As System.Drawing.Color)
    'Store the parameters as class level variables
    _gfx = Graphics
    _scaleGlobal = Scale
    _scaleY = ScaleLenght
    _location = Zeichenpunkt
    _angle = Winkel

    'Sets Quality Level of Image
    Graphics.SmoothingMode = SmoothingMode.HighQuality

    'Translate rotation location of image to coordinates specified by location parameter
    Graphics.TranslateTransform(Zeichenpunkt.X, Zeichenpunkt.Y)

    'Scale Width x Length
    Graphics.ScaleTransform(Scale, ScaleLenght * Scale)

    'Rotate image around translation point
    Graphics.RotateTransform(Winkel)

    Dim bf1 As New Pen(Farbe)
    'Draw the image to screen using coordinate system transformations
    Dim bf As New SolidBrush(Farbe)
    ' Five points with the last repeating the first. The array is reused for each outline.
    Dim myPoints As PointF() = New PointF(4) {}
    Dim karo As PointF() = New PointF(3) {}
    Dim schuppen As PointF() = New PointF(7) {} 'Punkte zum zeichnen der Schuppen
    Dim startpos As Single = -6
    ' The local origin lies 53.9 units below the head top, inside the base. The thread starts at y
    ' = 7 and the tip ends at y = 102, so rotation turns the screw about a point near its head.
    Dim startpointy As Single = -53.9


    'First the side-rails
    'Linker oberer Randbalken 1
    Graphics.FillRectangle(bf, startpos + 2, startpointy, 8, 5)
    myPoints(0).X = startpos + 2
    myPoints(0).Y = startpointy + 5
    myPoints(1).X = startpos
    myPoints(1).Y = startpointy + 6
    myPoints(2).X = startpos + 12
    myPoints(2).Y = startpointy + 6
    myPoints(3).X = startpos + 10
    myPoints(3).Y = startpointy + 5
    myPoints(4).X = myPoints(0).X
    myPoints(4).Y = myPoints(0).Y
    Graphics.FillPolygon(bf, myPoints)
    '2 Mittlerer Randbalken
    Graphics.FillRectangle(bf, startpos, startpointy + 6, 12, 1)
    '3 Seitlicher Randbalken
    Graphics.FillRectangle(bf, startpos + 2.95F, startpointy + 7, 6.1F, 45.3F)
    '4 Unterer mittlerer Randbalken
    Graphics.FillRectangle(bf, startpos, startpointy + 52.3F, 12, 1.6F)

    '5 Unterer seitlicher Randbalken
    myPoints(0).X = startpos
    myPoints(0).Y = startpointy + 52.3F
    myPoints(1).X = startpos + 3
    myPoints(1).Y = myPoints(0).Y + 2
    myPoints(2).X = startpos + 9
    myPoints(2).Y = myPoints(1).Y
    myPoints(3).X = startpos + 12
    myPoints(3).Y = myPoints(0).Y
    myPoints(4).X = myPoints(0).X
    myPoints(4).Y = myPoints(0).Y
    Graphics.FillPolygon(bf, myPoints)
    '6 - unterer Randbalken (Basis)
    Graphics.FillRectangle(bf, startpos + 3, startpointy + 54.3F, 6, 5)
    myPoints(0).X = startpos + 3
    myPoints(0).Y = startpointy + 59.3F
    myPoints(1).X = myPoints(0).X + 0.85F
    myPoints(1).Y = myPoints(0).Y + 2
    myPoints(2).X = myPoints(0).X + 5.15F
    myPoints(2).Y = myPoints(0).Y + 2
    myPoints(3).X = startpos + 9
    myPoints(3).Y = myPoints(0).Y
    myPoints(4).X = myPoints(0).X
    myPoints(4).Y = myPoints(0).Y
    Graphics.FillPolygon(bf, myPoints)
    '7 - Schuppen
    startpos = startpos + 3.85F
    startpointy = startpointy + 60.9F
    karo(0).X = startpos
    karo(0).Y = startpointy
    karo(1).X = startpos
    karo(1).Y = karo(0).Y + 2
    karo(2).X = karo(0).X + 4.3F
    karo(2).Y = karo(0).Y
    karo(3).X = karo(0).X
    karo(3).Y = karo(0).Y
    Graphics.FillPolygon(bf, karo)
    'erste Schuppe anpassung
    startpos = startpos + 4.3F
    startpointy = startpointy
    For i As Integer = 0 To 21
      schuppen(0).X = startpos
      schuppen(0).Y = startpointy + (i) * 3.9F
      schuppen(1).X = schuppen(0).X - 5.8F
      schuppen(1).Y = schuppen(0).Y + 2.1F
      schuppen(2).X = schuppen(0).X - 4.3F
      schuppen(2).Y = schuppen(0).Y + 2.9F
      schuppen(3).X = schuppen(0).X - 4.3F
      schuppen(3).Y = schuppen(0).Y + 5.2F
      schuppen(4).X = schuppen(0).X
      schuppen(4).Y = schuppen(0).Y + 3.6F
      schuppen(5).X = schuppen(0).X
      schuppen(5).Y = schuppen(0).Y + 0.9F
      schuppen(6).X = schuppen(0).X + 1.5F
      schuppen(6).Y = schuppen(0).Y + 0.8F
      schuppen(7).X = schuppen(0).X
      schuppen(7).Y = schuppen(0).Y

      Graphics.FillPolygon(bf, schuppen)
    Next

    'Bolzen
    myPoints(0) = schuppen(3)
    myPoints(1).X = 0 - 0.2
    myPoints(1).Y = schuppen(3).Y + 7.9F
    myPoints(2).X = 0 + 0.2
    myPoints(2).Y = schuppen(3).Y + 7.9F
    myPoints(3) = schuppen(4)
    myPoints(4) = myPoints(0)
    Graphics.FillPolygon(bf, myPoints)

    'Reset the transformations
    Graphics.ResetTransform()
    bf.Dispose()
    bf1.Dispose()
  End Sub

End Class

End Namespace
