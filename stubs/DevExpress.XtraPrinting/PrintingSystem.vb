' Stands in for DevExpress.XtraPrinting: a document of bricks, laid out on pages by End, shown
' in a preview form, printed, and exported to PDF (each page a bitmap on its own PDF page).
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' Paper and margins; the margins are in 1/100 inch.
''' </summary>
Public Class PrintingPageSettings
    Public Property LeftMargin As Integer = 100
    Public Property RightMargin As Integer = 100
    Public Property TopMargin As Integer = 100
    Public Property BottomMargin As Integer = 100
    Public Property Landscape As Boolean
    Public Property PaperKind As PaperKind = PaperKind.A4

    Friend ReadOnly Property PageSizeMm As SizeF
        Get
            Dim s As SizeF = If(PaperKind = PaperKind.A3, New SizeF(297, 420), New SizeF(210, 297))
            Return If(Landscape, New SizeF(s.Height, s.Width), s)
        End Get
    End Property

    Friend ReadOnly Property LeftMm As Single
        Get
            Return LeftMargin * 0.254F
        End Get
    End Property

    Friend ReadOnly Property RightMm As Single
        Get
            Return RightMargin * 0.254F
        End Get
    End Property

    Friend ReadOnly Property TopMm As Single
        Get
            Return TopMargin * 0.254F
        End Get
    End Property

    Friend ReadOnly Property BottomMm As Single
        Get
            Return BottomMargin * 0.254F
        End Get
    End Property
End Class

Public Class PrintingSystem
    Private ReadOnly _pages As New List(Of List(Of BrickPlacement))
    Private _preview As PrintPreviewForm

    Public Sub New()
        Graph = New BrickGraphics(Me)
    End Sub

    Public ReadOnly Property Graph As BrickGraphics
    Public ReadOnly Property PageSettings As New PrintingPageSettings

    Friend ReadOnly Property PageCount As Integer
        Get
            Return _pages.Count
        End Get
    End Property

    ''' <summary>
    ''' Starts a new document; the settings of Graph and PageSettings stay.
    ''' </summary>
    Public Sub Begin()
        Graph.Clear()
        _pages.Clear()
        _preview = Nothing
    End Sub

    ''' <summary>
    ''' Lays the body out on pages and puts the header and footer bands on each of them.
    ''' </summary>
    Public Sub [End]()
        Dim s As PrintingPageSettings = PageSettings
        Dim header As Single = BandHeight(BrickModifier.MarginalHeader)
        Dim marginTop As Single = System.Math.Max(s.TopMm, header)
        Dim marginBottom As Single = System.Math.Max(s.BottomMm, BandHeight(BrickModifier.MarginalFooter))
        Dim body As Single = s.PageSizeMm.Height - marginTop - marginBottom - BandHeight(BrickModifier.Footer)

        ' A union group is moved as one, unless it is taller than a page.
        Dim units As New List(Of List(Of BrickPlacement))
        For Each p As BrickPlacement In Graph.Bands(BrickModifier.None)
            If p.Group <> 0 AndAlso units.Count > 0 AndAlso units.Last()(0).Group = p.Group Then
                units.Last().Add(p)
            Else
                units.Add(New List(Of BrickPlacement) From {p})
            End If
        Next
        units = units.SelectMany(Function(u) If(Bottom(u) - Top(u) > body, u.Select(Function(p) New List(Of BrickPlacement) From {p}), {u})).OrderBy(Function(u) Top(u)).ToList()

        _pages.Clear()
        _pages.Add(New List(Of BrickPlacement))
        Dim start As Single = 0
        For Each u As List(Of BrickPlacement) In units
            If Bottom(u) > start + body AndAlso Top(u) > start Then
                start = Top(u)
                _pages.Add(New List(Of BrickPlacement))
            End If
            Place(_pages.Last(), u, marginTop - start)
        Next
        For Each page As List(Of BrickPlacement) In _pages
            Place(page, Graph.Bands(BrickModifier.MarginalHeader), marginTop - header)
            Place(page, Graph.Bands(BrickModifier.Footer), marginTop + body)
            Place(page, Graph.Bands(BrickModifier.MarginalFooter), s.PageSizeMm.Height - marginBottom)
        Next
        _preview = Nothing
    End Sub

    Private Shared Function Top(ByVal u As List(Of BrickPlacement)) As Single
        Return u.Min(Function(p) p.Rect.Top)
    End Function

    Private Shared Function Bottom(ByVal u As List(Of BrickPlacement)) As Single
        Return u.Max(Function(p) p.Rect.Bottom)
    End Function

    Private Function BandHeight(ByVal Band As BrickModifier) As Single
        Return If(Graph.Bands(Band).Count = 0, 0, Bottom(Graph.Bands(Band)))
    End Function

    Private Sub Place(ByVal Page As List(Of BrickPlacement), ByVal Bricks As List(Of BrickPlacement), ByVal OffsetY As Single)
        For Each p As BrickPlacement In Bricks
            Dim r As RectangleF = p.Rect
            r.Offset(PageSettings.LeftMm, OffsetY)
            Page.Add(New BrickPlacement With {.Brick = p.Brick, .Rect = r})
        Next
    End Sub

    ''' <summary>
    ''' The page drawn to a white bitmap at BrickGraphics.Dpi.
    ''' </summary>
    Friend Function PageImage(ByVal Index As Integer) As Bitmap
        Const k As Single = BrickGraphics.PxPerMm
        Dim size As SizeF = PageSettings.PageSizeMm
        Dim bmp As New Bitmap(CInt(size.Width * k), CInt(size.Height * k), PixelFormat.Format24bppRgb)
        bmp.SetResolution(BrickGraphics.Dpi, BrickGraphics.Dpi)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.PageUnit = GraphicsUnit.Pixel
            g.Clear(Color.White)
            For Each p As BrickPlacement In _pages(Index)
                Dim b As Brick = TryCast(p.Brick, Brick)
                If b IsNot Nothing Then b.Draw(g, New RectangleF(p.Rect.X * k, p.Rect.Y * k, p.Rect.Width * k, p.Rect.Height * k), Index + 1, _pages.Count)
            Next
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The preview of the pages made by End.
    ''' </summary>
    Public ReadOnly Property PreviewForm As PrintPreviewForm
        Get
            If _preview Is Nothing OrElse _preview.IsDisposed Then _preview = New PrintPreviewForm(Me)
            Return _preview
        End Get
    End Property

    Public Sub ExportToPdf(ByVal Path As String)
        Using doc As New PdfDocument()
            Dim size As SizeF = PageSettings.PageSizeMm
            For i As Integer = 0 To _pages.Count - 1
                Dim page As PdfPage = doc.AddPage()
                page.Width = XUnit.FromMillimeter(size.Width)
                page.Height = XUnit.FromMillimeter(size.Height)
                Using bmp As Bitmap = PageImage(i), png As New System.IO.MemoryStream()
                    bmp.Save(png, ImageFormat.Png)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(page), img As XImage = XImage.FromStream(png)
                        gfx.DrawImage(img, 0, 0, page.Width.Point, page.Height.Point)
                    End Using
                End Using
            Next
            doc.Save(Path)
        End Using
    End Sub
End Class
