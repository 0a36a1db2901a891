' Draws one connector symbol as filled polygons in a local coordinate frame, through an abstract
' Draw that callers invoke once per connector position. The VB165 Draw moves the Graphics origin
' to the given point, scales and rotates it, and then fills a head, a neck, a shaft, 32 thread
' teeth and a tip in local units. It clears the transform at the end. Because each VB165 call sets
' up and removes its own transform, callers can call Draw repeatedly on the same Graphics.
Namespace Grafix
Public MustInherit Class SOLLAVOVerbinderDraw
    ''' <summary>
    ''' As VB165 implements it, Scale applies to both axes and ScaleLenght is an extra factor on the
    ''' vertical axis only. Winkel is a rotation in degrees, and the symbol's local origin lands on
    ''' Zeichenpunkt.
    ''' </summary>
    Public MustOverride Sub Draw(ByVal Graphics As System.Drawing.Graphics, _
                                 ByVal Zeichenpunkt As System.Drawing.PointF, _
                                 ByVal Scale As Single, _
                                 ByVal ScaleLenght As Single, _
                                 ByVal Winkel As Single, ByVal Farbe As System.Drawing.Color)
End Class
End Namespace

Namespace Grafix
Public Class SOLLAVOVerbinderDraw_VB165
    Inherits SOLLAVOVerbinderDraw

    Private _gfx As System.Drawing.Graphics
    Private _scaleGlobal As Single
    Private _scaleY As Single
    Private _angle As Single
    Private _location As System.Drawing.PointF

    Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub Draw(ByVal Graphics As System.Drawing.Graphics, _
                              ByVal Zeichenpunkt As System.Drawing.PointF, _
                              ByVal Scale As Single, _
                              ByVal ScaleLenght As Single, _
                              ByVal Winkel As Single, ByVal Farbe As System.Drawing.Color)
        _gfx = Graphics
        _scaleGlobal = Scale
        _scaleY = ScaleLenght
        _location = Zeichenpunkt
        _angle = Winkel

        Me._gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality

        ' GDI+ prepends each of these by default, so local points are rotated first, then scaled
        ' (x by Scale, y by ScaleLenght*Scale), then shifted to Zeichenpunkt. For example, Scale
        ' 0.5 and ScaleLenght 0.707 map local (0, 10) to Zeichenpunkt + (0, 3.535).
        Me._gfx.TranslateTransform(Zeichenpunkt.X, Zeichenpunkt.Y)
        Me._gfx.ScaleTransform(Scale, ScaleLenght * Scale)
        Me._gfx.RotateTransform(Winkel)

        Dim pen As New Drawing.Pen(Color:=Farbe)
        Dim sb As New Drawing.SolidBrush(Color:=Farbe)
        Dim polygon(4) As System.Drawing.PointF
        Dim polygon4(3) As System.Drawing.PointF
        Dim polygonThread(7) As System.Drawing.PointF

        ' All coordinates below are local units built from these start values. The head fills x
        ' -4..4, y -53.9..-48.9, and the widest parts span x -6..6, so the symbol is centred on x
        ' = 0.
        Dim offsetX As Single = -6
        Dim offsetY As Single = -53.9

        _gfx.FillRectangle(sb, offSetX + 2, offsetY, 8, 5)

        polygon(0).X = offSetX + 2
        polygon(0).Y = offsetY + 5
        polygon(1).X = offSetX
        polygon(1).Y = offsetY + 6
        polygon(2).X = offSetX + 12
        polygon(2).Y = offsetY + 6
        polygon(3).X = offSetX + 10
        polygon(3).Y = offsetY + 5
        polygon(4).X = polygon(0).X
        polygon(4).Y = polygon(0).Y

        _gfx.FillPolygon(sb, polygon)

        _gfx.FillRectangle(sb, offSetX, offSetY + 6, 12, 1)
        _gfx.FillRectangle(sb, offSetX + 2.95F, offSetY + 7, 6.1F, 45.3F)
        _gfx.FillRectangle(sb, offSetX, offSetY + 52.3F, 12, 1.6F)

        polygon(0).X = offSetX
        polygon(0).Y = offSetY + 52.3
        polygon(1).X = offSetX + 3
        polygon(1).Y = polygon(0).Y + 2
        polygon(2).X = offSetX + 9
        polygon(2).Y = polygon(1).Y
        polygon(3).X = offSetX + 12
        polygon(3).Y = polygon(0).Y
        polygon(4).X = polygon(0).X
        polygon(4).Y = polygon(0).Y
        _gfx.FillPolygon(sb, polygon)


        ' The lower shaft covers x -3..3 from y 0.4 to 33.4, and the polygon after it tapers to y
        ' 35.4.
        _gfx.FillRectangle(sb, offSetX + 3, offsetY + 54.3F, 6, 33)

        polygon(0).X = offSetX + 3
        polygon(0).Y = offsetY + 87.3
        polygon(1).X = polygon(0).X + 0.85
        polygon(1).Y = polygon(0).Y + 2
        polygon(2).X = polygon(0).X + 5.15
        polygon(2).Y = polygon(0).Y + 2
        polygon(3).X = offSetX + 9
        polygon(3).Y = polygon(0).Y
        polygon(4).X = polygon(0).X
        polygon(4).Y = polygon(0).Y
        _gfx.FillPolygon(sb, polygon)

        ' The origin moves to x -2.15, y 35, where the small triangle joining the taper to the
        ' first thread tooth is drawn.
        offSetX += 3.85
        offsetY += 88.9

        polygon4(0).X = offSetX
        polygon4(0).Y = offsetY
        polygon4(1).X = offSetX
        polygon4(1).Y = polygon4(0).Y + 2
        polygon4(2).X = polygon4(0).X + 4.3
        polygon4(2).Y = polygon4(0).Y
        polygon4(3).X = polygon4(0).X
        polygon4(3).Y = polygon4(0).Y

        _gfx.FillPolygon(sb, polygon4)

        ' x becomes 2.15, the right edge that every tooth outline starts from.
        offSetX += 4.3
        offsetY = offsetY

        ' Each of the 32 teeth is the same eight-point outline shifted down by 3.9 units, so tooth
        ' i starts at y = 35 + 3.9·i and the last one starts at 155.9.
        For i As Integer = 0 To 31 Step 1
            polygonThread(0).X = offSetX
            polygonThread(0).Y = offsetY + i * 3.9
            polygonThread(1).X = polygonThread(0).X - 5.8
            polygonThread(1).Y = polygonThread(0).Y + 2.1
            polygonThread(2).X = polygonThread(0).X - 4.3
            polygonThread(2).Y = polygonThread(0).Y + 2.9
            polygonThread(3).X = polygonThread(0).X - 4.3
            polygonThread(3).Y = polygonThread(0).Y + 5.2
            polygonThread(4).X = polygonThread(0).X
            polygonThread(4).Y = polygonThread(0).Y + 3.6
            polygonThread(5).X = polygonThread(0).X
            polygonThread(5).Y = polygonThread(0).Y + 0.9
            polygonThread(6).X = polygonThread(0).X + 1.5
            polygonThread(6).Y = polygonThread(0).Y + 0.8
            polygonThread(7).X = polygonThread(0).X
            polygonThread(7).Y = polygonThread(0).Y

            _gfx.FillPolygon(sb, polygonThread)
        Next

        ' The tip reuses the last tooth's lower points, (-2.15, 161.1) and (2.15, 159.5), and
        ' narrows to x ±0.2 at y 169.0. It relies on polygonThread still holding the values from i
        ' = 31 after the loop.
        polygon(0) = polygonThread(3)
        polygon(1).X = -0.2
        polygon(1).Y = polygonThread(3).Y + 7.9
        polygon(2).X = 0.2
        polygon(2).Y = polygonThread(3).Y + 7.9
        polygon(3) = polygonThread(4)
        polygon(4) = polygon(0)

        ' After this fill the whole transform is reset, which also removes any transform the
        ' caller had set on the Graphics before calling Draw.
        _gfx.FillPolygon(sb, polygon)

        ' reset:
        _gfx.ResetTransform()
        pen.Dispose()
        sb.Dispose()
    End Sub
End Class
End Namespace
