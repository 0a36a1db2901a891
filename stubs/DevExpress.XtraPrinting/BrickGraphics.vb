' Stands in for DevExpress.XtraPrinting: draws bricks into the bands of a PrintingSystem. Sizes
' are given in PageUnit and kept in millimetres; text is measured and drawn in pixels at Dpi,
' since libgdiplus draws text wrongly with Graphics.PageUnit = Millimeter.

Public Interface IBrickGraphics
    Sub DrawBrick(ByVal Brick As IBrick, ByVal Rect As RectangleF)
End Interface

''' <summary>
''' A brick placed in millimetres, in a band or on a page; Group joins the bricks drawn between
''' BeginUnionRect and EndUnionRect (0: none).
''' </summary>
Friend Class BrickPlacement
    Public Brick As IBrick
    Public Rect As RectangleF
    Public Group As Integer
End Class

Public Class BrickGraphics
    Implements IBrickGraphics

    Friend Const Dpi As Single = 150
    Friend Const PxPerMm As Single = Dpi / 25.4F
    Private Shared ReadOnly _measure As Graphics = Graphics.FromImage(New Bitmap(1, 1))

    Private ReadOnly _ps As PrintingSystem
    Private _unionDepth, _group, _lastGroup As Integer
    Friend ReadOnly Bands As New Dictionary(Of BrickModifier, List(Of BrickPlacement))

    Friend Sub New(ByVal PrintSystem As PrintingSystem)
        _ps = PrintSystem
        Clear()
    End Sub

    Public Property Font As Font = New Font("Arial", 10)
    Public Property StringFormat As New BrickStringFormat(New StringFormat())
    Public ReadOnly Property DefaultBrickStyle As New BrickStyle
    Public Property BackColor As Color = Color.Transparent
    Public Property Modifier As BrickModifier = BrickModifier.None
    Public Property PageUnit As GraphicsUnit = GraphicsUnit.Millimeter

    ''' <summary>
    ''' The page less its margins, in PageUnit.
    ''' </summary>
    Public ReadOnly Property ClientPageSize As SizeF
        Get
            Dim s As PrintingPageSettings = _ps.PageSettings
            Dim mm As SizeF = s.PageSizeMm
            Return New SizeF((mm.Width - s.LeftMm - s.RightMm) / MmPerUnit(PageUnit), (mm.Height - s.TopMm - s.BottomMm) / MmPerUnit(PageUnit))
        End Get
    End Property

    Friend Sub Clear()
        Bands.Clear()
        For Each m As BrickModifier In [Enum].GetValues(GetType(BrickModifier))
            Bands(m) = New List(Of BrickPlacement)
        Next
        _unionDepth = 0
    End Sub

    Friend Shared Function MmPerUnit(ByVal Unit As GraphicsUnit) As Single
        Select Case Unit
            Case GraphicsUnit.Document : Return 25.4F / 300
            Case GraphicsUnit.Inch : Return 25.4F
            Case GraphicsUnit.Point : Return 25.4F / 72
            Case Else : Return 1
        End Select
    End Function

    ''' <summary>
    ''' The font with its size in pixels at Dpi.
    ''' </summary>
    Friend Shared Function PixelFont(ByVal f As Font) As Font
        Return New Font(f.FontFamily, f.SizeInPoints / 72 * Dpi, f.Style, GraphicsUnit.Pixel)
    End Function

    ''' <summary>
    ''' Size of the text, wrapped at Width (both in Unit; Width 0: no wrapping).
    ''' </summary>
    Public Shared Function MeasureString(ByVal Text As String, ByVal Font As Font, ByVal Width As Single, ByVal Format As StringFormat, ByVal Unit As GraphicsUnit) As SizeF
        Dim px As Single = PxPerMm * MmPerUnit(Unit)
        Using f As Font = PixelFont(Font)
            Dim s As SizeF = _measure.MeasureString(Text, f, New SizeF(Width * px, 0), Format)
            Return New SizeF(s.Width / px, s.Height / px)
        End Using
    End Function

    Public Function MeasureString(ByVal Text As String) As SizeF
        Return MeasureString(Text, Font, 0, StringFormat.Value, PageUnit)
    End Function

    Public Sub DrawBrick(ByVal Brick As IBrick, ByVal Rect As RectangleF) Implements IBrickGraphics.DrawBrick
        Dim k As Single = MmPerUnit(PageUnit)
        Dim band As BrickModifier = If(Modifier = BrickModifier.Detail, BrickModifier.None, Modifier)
        Bands(band).Add(New BrickPlacement With {.Brick = Brick, .Rect = New RectangleF(Rect.X * k, Rect.Y * k, Rect.Width * k, Rect.Height * k), .Group = If(_unionDepth > 0, _group, 0)})
    End Sub

    Public Sub DrawBrick(ByVal Brick As Brick)
        DrawBrick(Brick, Brick.Rect)
    End Sub

    Public Function DrawString(ByVal Text As String, ByVal Rect As RectangleF) As TextBrick
        Return DrawString(Text, Color.Black, Rect, DefaultBrickStyle.Sides)
    End Function

    Public Function DrawString(ByVal Text As String, ByVal ForeColor As Color, ByVal Rect As RectangleF, ByVal Sides As BorderSide) As TextBrick
        Dim tb As New TextBrick With {.Text = Text, .Font = Font, .ForeColor = ForeColor, .StringFormat = StringFormat, .BackColor = BackColor, .Sides = Sides, .Rect = Rect}
        DrawBrick(tb)
        Return tb
    End Function

    Public Function DrawRect(ByVal Rect As RectangleF, ByVal Sides As BorderSide, ByVal FillColor As Color, ByVal BorderColor As Color) As Brick
        Dim b As New Brick With {.Rect = Rect, .Sides = Sides, .BackColor = FillColor, .BorderColor = BorderColor}
        DrawBrick(b)
        Return b
    End Function

    Public Function DrawEmptyBrick(ByVal Rect As RectangleF) As Brick
        Return DrawRect(Rect, BorderSide.None, Color.Transparent, Color.Transparent)
    End Function

    Public Function DrawImage(ByVal Image As Image, ByVal Rect As RectangleF, ByVal Sides As BorderSide, ByVal BackColor As Color) As ImageBrick
        Dim ib As New ImageBrick With {.Image = Image, .Rect = Rect, .Sides = Sides, .BackColor = BackColor}
        DrawBrick(ib)
        Return ib
    End Function

    ''' <summary>
    ''' Drawn into the header and footer bands, it stands on every page like them.
    ''' </summary>
    Public Sub DrawPageImage(ByVal Image As Image, ByVal Rect As RectangleF, ByVal Sides As BorderSide, ByVal BackColor As Color)
        DrawImage(Image, Rect, Sides, BackColor)
    End Sub

    ''' <summary>
    ''' The bricks drawn until EndUnionRect stay together on one page where they fit on one.
    ''' </summary>
    Public Sub BeginUnionRect()
        If _unionDepth = 0 Then
            _lastGroup += 1
            _group = _lastGroup
        End If
        _unionDepth += 1
    End Sub

    Public Sub EndUnionRect()
        _unionDepth = System.Math.Max(0, _unionDepth - 1)
    End Sub
End Class
