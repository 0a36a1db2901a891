' Stands in for DevExpress.XtraPrinting: the bricks that a page is made of. Rect is given in the
' PageUnit of the BrickGraphics that draws the brick; Draw gets the place on the page in pixels.

Public Interface IBrick
End Interface

''' <summary>
''' A rectangle with a fill and border lines on the chosen sides; drawn with no sides and a
''' transparent fill it only takes up space.
''' </summary>
Public Class Brick
    Implements IBrick

    Public Property Rect As RectangleF
    Public Property Sides As BorderSide = BorderSide.None
    Public Property BackColor As Color = Color.Transparent
    Public Property BorderColor As Color = Color.Black

    Friend Overridable Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal Page As Integer, ByVal PageCount As Integer)
        If BackColor.A > 0 Then
            Using br As New SolidBrush(BackColor)
                g.FillRectangle(br, r)
            End Using
        End If
        Using pen As New Pen(BorderColor, 1)
            If (Sides And BorderSide.Left) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom)
            If (Sides And BorderSide.Top) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Right, r.Top)
            If (Sides And BorderSide.Right) <> 0 Then g.DrawLine(pen, r.Right, r.Top, r.Right, r.Bottom)
            If (Sides And BorderSide.Bottom) <> 0 Then g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Bottom)
        End Using
    End Sub
End Class

Public Class TextBrick
    Inherits Brick

    Public Property Text As String
    Public Property Font As Font
    Public Property ForeColor As Color = Color.Black
    Public Property StringFormat As BrickStringFormat

    Friend Overridable Function DisplayText(ByVal Page As Integer, ByVal PageCount As Integer) As String
        Return Text
    End Function

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal Page As Integer, ByVal PageCount As Integer)
        MyBase.Draw(g, r, Page, PageCount)
        Using f As Font = BrickGraphics.PixelFont(If(Font, SystemFonts.DefaultFont)), br As New SolidBrush(ForeColor)
            g.DrawString(DisplayText(Page, PageCount), f, br, r, If(StringFormat Is Nothing, Drawing.StringFormat.GenericDefault, StringFormat.Value))
        End Using
    End Sub
End Class

''' <summary>
''' Text that shows the page number (and the number of pages) through Format, e.g. "Seite {0} von {1}".
''' </summary>
Public Class PageInfoBrick
    Inherits TextBrick

    Public Property PageInfo As PageInfo
    Public Property Format As String

    Friend Overrides Function DisplayText(ByVal Page As Integer, ByVal PageCount As Integer) As String
        Return String.Format(If(Format, If(PageInfo = PageInfo.NumberOfTotal, "{0} / {1}", "{0}")), Page, PageCount)
    End Function
End Class

Public Class ImageBrick
    Inherits Brick

    Public Property Image As Image

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal Page As Integer, ByVal PageCount As Integer)
        MyBase.Draw(g, r, Page, PageCount)
        If Image IsNot Nothing Then g.DrawImage(Image, r)
    End Sub
End Class

Public Class BrickStringFormat
    Friend ReadOnly Value As StringFormat

    Public Sub New(ByVal Format As StringFormat)
        Value = CType(Format.Clone(), StringFormat)
    End Sub
End Class

Public Class BrickStyle
    Public Property Sides As BorderSide = BorderSide.None
End Class
