' Draws a schematic side view of the girder into a Graphics using millimetre page units. It shows
' the slab as a filled rectangle over the span, filled triangles for both end supports and any
' existing inner supports, and a row of evenly spaced ticks. Scaling is non-uniform, with the
' width fitted to the span and the height to the slab thickness, so all later coordinates are in
' model units.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text


Namespace Grafix
Public Class BewehrungDraw
    Public Sub New()

    End Sub

    'Draws anonymous sketch of Girder and Building element
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

        Dim G As Graphics = Graphics
        Dim path_Lager1 As GraphicsPath = New GraphicsPath
        Dim path_Lager2 As GraphicsPath = New GraphicsPath
        Dim path_Lager3 As GraphicsPath = New GraphicsPath
        Dim path_Lager4 As GraphicsPath = New GraphicsPath
        Dim triangle1(3) As Point
        Dim triangle2(3) As Point
        Dim triangle3(3) As Point
        Dim triangle4(3) As Point
        G.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
        G.PageUnit = GraphicsUnit.Millimeter
        G.SmoothingMode = SmoothingMode.HighQuality
        ' The X scale fits the span into the width minus 50, and the Y scale makes the slab a
        ' quarter of the height. Example: width 550 and span 5000 give 0.1; height 400 and
        ' thickness 100 give 1.
        Dim factor_X As Single = (TargetPicSize.Width - 50) / HBV.Stuetzweite
        Dim factor_y As Single = (TargetPicSize.Height / 4) / HBV.BetonPlatte.Plattendicke
        Dim min As Single = Math.Min(factor_X, factor_y)
        G.ScaleTransform(factor_X, factor_y)
        ' With the default prepend order, this offset is applied before the scale, so on the page
        ' it becomes 50 * factor_X and 30 * factor_y.
        G.TranslateTransform(50, 30)
        G.FillRectangle(Brushes.Silver, 0, 0, CInt(HBV.Stuetzweite), CInt(HBV.BetonPlatte.Plattendicke))
        G.DrawRectangle(Pens.Black, 0, 0, CInt(HBV.Stuetzweite), CInt(HBV.BetonPlatte.Plattendicke))

        ' Each support is a four-point path: the apex at the slab underside, a base 10 wide and 5
        ' below, and a last point repeating the apex. Point holds integers, so positions become
        ' whole units.
        triangle1(0).X = 0
        triangle1(0).Y = HBV.BetonPlatte.Plattendicke
        triangle1(1).X = triangle1(0).X - 5
        triangle1(1).Y = triangle1(0).Y + 5
        triangle1(2).X = triangle1(0).X + 5
        triangle1(2).Y = triangle1(0).Y + 5
        triangle1(3).X = triangle1(0).X
        triangle1(3).Y = triangle1(0).Y
        path_Lager1.AddLines(triangle1)
        G.FillPath(Brushes.Black, path_Lager1)

        triangle4(0).X = HBV.Stuetzweite
        triangle4(0).Y = HBV.BetonPlatte.Plattendicke
        triangle4(1).X = triangle4(0).X - 5
        triangle4(1).Y = triangle4(0).Y + 5
        triangle4(2).X = triangle4(0).X + 5
        triangle4(2).Y = triangle4(0).Y + 5
        triangle4(3).X = triangle4(0).X
        triangle4(3).Y = triangle4(0).Y
        path_Lager4.AddLines(triangle4)
        G.FillPath(Brushes.Black, path_Lager4)

        ' Inner supports are drawn only when flagged as existing, at their LagerPosition along the
        ' span.
        If HBV.InnenLager1.Lager_Existiert = True Then
            triangle2(0).X = HBV.InnenLager1.LagerPosition
            triangle2(0).Y = HBV.BetonPlatte.Plattendicke
            triangle2(1).X = triangle2(0).X - 5
            triangle2(1).Y = triangle2(0).Y + 5
            triangle2(2).X = triangle2(0).X + 5
            triangle2(2).Y = triangle2(0).Y + 5
            triangle2(3).X = triangle2(0).X
            triangle2(3).Y = triangle2(0).Y

            path_Lager2.AddLines(triangle2)
            G.FillPath(Brushes.Black, path_Lager2)
        End If

        If HBV.InnenLager2.Lager_Existiert = True Then
            triangle3(0).X = HBV.InnenLager2.LagerPosition
            triangle3(0).Y = HBV.BetonPlatte.Plattendicke
            triangle3(1).X = triangle3(0).X - 5
            triangle3(1).Y = triangle3(0).Y + 5
            triangle3(2).X = triangle3(0).X + 5
            triangle3(2).Y = triangle3(0).Y + 5
            triangle3(3).X = triangle3(0).X
            triangle3(3).Y = triangle3(0).Y

            path_Lager3.AddLines(triangle3)
            G.FillPath(Brushes.Black, path_Lager3)
        End If

        ' Draws 201 ticks from 0 to the full span, spaced span / 200 apart (25 for a span of
        ' 5000), each running 10 down from mid-thickness.
        For n As Integer = 0 To 200
            G.DrawLine(Pens.Black, CSng(n * HBV.Stuetzweite / 200), CSng(HBV.BetonPlatte.Plattendicke / 2), CSng(n * HBV.Stuetzweite / 200), CSng((HBV.BetonPlatte.Plattendicke / 2) + 10))
        Next
        ' All four paths are disposed, including those never filled when an inner support is
        ' absent.
        path_Lager1.Dispose()
        path_Lager2.Dispose()
        path_Lager3.Dispose()
        path_Lager4.Dispose()
    End Sub
End Class
End Namespace
