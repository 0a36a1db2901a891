' Collects IPrintable elements and renders them into one PrintingSystem document, then prints it
' or exports it to PDF. Print first draws the page furniture into its page areas: the corporate
' logo and "page x of y" in the marginal header, the company logo and the rich-text header in the
' footer, and the version, project and position in the marginal footer. It then switches to the
' body and lets each element print at the running vertical offset, taking the next offset from
' that element's LastLocationY. Elements must be added with Add before Print, which brackets all
' drawing between Begin and End on the shared PrintingSystem.
Imports DevExpress.XtraPrinting
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class ResultPlotHBV5

    ''' <summary>
    ''' New Bitmap objects created from the caller's logos are stored here by the constructor.
    ''' </summary>
    Private _firmenlogo As Bitmap = Nothing
    Private _corporatelogo As Bitmap = Nothing
    Private _showpagenumbers As Boolean = True
    ''' <summary>
    ''' The constructor replaces this with the caller's header box; Print selects all of its text
    ''' and then resets the selection to (0, 0).
    ''' </summary>
    Private _userheader As New RichTextBox
    ''' <summary>
    ''' IPrintable elements, kept in insertion order, which is also the order they are printed in.
    ''' </summary>
    Private _results As New ArrayList
    Private _project As String
    Private _position As String
    Private _PageGraphicsUnit As System.Drawing.GraphicsUnit
    Private _fnt As New System.Drawing.Font("Arial Narrow", 10)
    ''' <summary>
    ''' The constructor replaces this with the caller's PrintingSystem, so elements draw into the
    ''' same graph the caller supplied.
    ''' </summary>
    Private _ps As New PrintingSystem
    Private _ExOpt As Enums.ExportOptionen
    Private _StringSeite As String
    Private _StringVon As String
    Private _version As String


    Public Sub New(ByRef PrintSystem As PrintingSystem, _
                ByVal CompanyLogo As Image, _
                ByVal CorporateLogo As Image, _
                ByVal ShowPageNumbers As Boolean, _
                ByVal CompanyHeadInfo As RichTextBox, _
                ByVal ProjectInfo As String, _
                ByVal PositionInfo As String, _
                ByVal ExOpt As Enums.ExportOptionen, _
                ByVal String_Page As String, _
                ByVal String_von As String, _
                ByVal Programmversion As String)

        _corporatelogo = New Bitmap(CorporateLogo)
        _firmenlogo = New Bitmap(CompanyLogo)

        _showpagenumbers = ShowPageNumbers
        _userheader = CompanyHeadInfo
        _project = ProjectInfo
        _position = PositionInfo
        ' Page unit defaults to millimetres, matching the millimetre offsets the elements use.
        _PageGraphicsUnit = Drawing.GraphicsUnit.Millimeter
        _ps = PrintSystem
        _ExOpt = ExOpt
        _StringSeite = String_Page
        _StringVon = String_von
        _version = Programmversion
    End Sub


    Public Property PageUnit() As System.Drawing.GraphicsUnit
        Get
            Return _PageGraphicsUnit
        End Get
        Set(ByVal Value As System.Drawing.GraphicsUnit)
            _PageGraphicsUnit = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the live list, so changes made through it affect what Print renders.
    ''' </summary>
    ReadOnly Property Items() As ArrayList
        Get
            Return _results
        End Get
    End Property


    Public Sub Add(ByVal PrintElement As IPrintable)
        _results.Add(PrintElement)
    End Sub


    ''' <summary>
    ''' The order of Modifier switches decides which page area each brick lands in; the element loop
    ''' runs only after the modifier is set to None.
    ''' </summary>
    Public Sub Print()

        Dim _graph As BrickGraphics = _ps.Graph
        Dim sf As New StringFormat
        Dim tbUserText As TextBrick = New TextBrick
        Dim tbProject As TextBrick = New TextBrick
        Dim tbposition As TextBrick = New TextBrick
        Dim _pageInfoBrickRight As PageInfoBrick = New PageInfoBrick

        _ps.Begin()

        ' Bricks drawn while this modifier is set repeat at the top of every page.
        _graph.Modifier = BrickModifier.MarginalHeader


        ' Draw the corporate logo as page image.
        _graph.DrawPageImage(_corporatelogo, _
                    New RectangleF(0, 0, 30, 8), _
                    BorderSide.None, Color.Transparent)

        '******************************************************************************
        '* Paint pagenumber
        '******************************************************************************

        '
        ' set Pageinfo Right to Intradocpageinfo 
        '
        With _pageInfoBrickRight
            ' NumberOfTotal fills {0} with the current page and {1} with the total. With "Page"
            ' and "of" as the strings, the text reads "Page 2 of 5".
            .PageInfo = PageInfo.NumberOfTotal
            .Font = New System.Drawing.Font("Arial", 9)
            sf.Alignment = StringAlignment.Far
            sf.LineAlignment = StringAlignment.Near
            .StringFormat = New BrickStringFormat(sf)
            .Format = _StringSeite & " {0} " & _StringVon & " {1}"
            ' Measuring the short enum name gives a single-line height for the page-number strip.
            .Rect = New RectangleF(0, 0, _graph.ClientPageSize.Width, _graph.MeasureString(PageInfo.Number.ToString()).Height)
            .Sides = BorderSide.Top
            .BackColor = Color.Transparent
        End With

        '
        ' paint the pagenumber
        '
        _graph.DrawBrick(_pageInfoBrickRight)
        '***********************************************************************************

        '
        '   Write Company Head Info
        _userheader.SelectAll()
        ' SelectAll above makes SelectedText the whole header, whose measured height sizes the
        ' footer rectangle and the logo.
        _graph.Modifier = BrickModifier.Footer
        _graph.Font = _fnt
        _graph.DrawRect(New RectangleF(0, 0, _graph.ClientPageSize.Width, _graph.MeasureString(_userheader.SelectedText).Height), BorderSide.None, Color.Transparent, Color.Black)

        '
        '   Write Company Logo
        '
        Dim LogoProop As Single = _firmenlogo.Width / _firmenlogo.Height
        _graph.DrawPageImage(_firmenlogo, _
                    New RectangleF(0, 0, _graph.MeasureString(_userheader.SelectedText).Height * LogoProop, _graph.MeasureString(_userheader.SelectedText).Height), BorderSide.None, Color.Transparent)
        '
        '   Write _userheader in tbUserText
        '
        sf = New StringFormat
        ' Alignment follows the rich text box's selection alignment; Left keeps the default Near
        ' alignment.
        Select Case _userheader.SelectionAlignment
            Case HorizontalAlignment.Left
                ' done

            Case HorizontalAlignment.Center
                sf.Alignment = StringAlignment.Center

            Case HorizontalAlignment.Right
                sf.Alignment = StringAlignment.Far

        End Select
        sf.LineAlignment = StringAlignment.Near
        tbUserText.Text = _userheader.Text

        tbUserText.StringFormat = New BrickStringFormat(sf)
        tbUserText.Font = _userheader.SelectionFont
        ' The height is measured with wrapping at half the client page width, while the brick
        ' itself spans the full width.
        tbUserText.Rect = New System.Drawing.RectangleF(0, 0, _graph.ClientPageSize.Width, DevExpress.XtraPrinting.BrickGraphics.MeasureString(_userheader.SelectedText, _userheader.SelectionFont, (_graph.ClientPageSize.Width / 2), sf, System.Drawing.GraphicsUnit.Millimeter).Height)
        tbUserText.BackColor = Color.Transparent
        tbUserText.ForeColor = Color.Black
        tbUserText.Sides = BorderSide.None
        '
        '   draw Userinfo Headerinfo
        _graph.DrawBrick(tbUserText)
        ' Clears the selection made by SelectAll, so the header box is left without a selection.
        _userheader.Select(0, 0)
        '
        '   draw Version
        '
        _graph.Modifier = BrickModifier.MarginalFooter
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        _graph.Font = New System.Drawing.Font("Arial", 6)
        _graph.DrawString("HBV " & _version, Color.Black, New RectangleF(0, 0, 100, 5), BorderSide.None)

        _graph.Font = _fnt
        '
        '   Write Projektinfo in tbProjekt
        '
        tbProject.Font = New System.Drawing.Font("Arial Narrow", 10, FontStyle.Bold)
        ' sf is Near at this point, so the project is left-aligned at y = 5.
        tbProject.StringFormat = New BrickStringFormat(sf)
        tbProject.Text = _project
        tbProject.Rect = New RectangleF(0, 5, _graph.ClientPageSize.Width, _graph.MeasureString(_project).Height)
        tbProject.Sides = BorderSide.None
        tbProject.ForeColor = Color.Black
        tbProject.BackColor = Color.Transparent
        '
        '   write Projectinfo
        '
        _graph.DrawBrick(tbProject)

        '
        '   Write Position in tbProjekt
        '
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Near
        tbposition.Font = New System.Drawing.Font("Arial Narrow", 10, FontStyle.Bold)
        tbposition.StringFormat = New BrickStringFormat(sf)
        tbposition.Text = _position
        tbposition.Rect = New RectangleF(0, 5, _graph.ClientPageSize.Width, _graph.MeasureString(_position).Height)
        tbposition.Sides = BorderSide.Top Or BorderSide.Bottom
        tbposition.ForeColor = Color.Black
        tbposition.BackColor = Color.Transparent
        '
        '   Write Positioninfo
        '
        _graph.DrawBrick(tbposition)

        '
        '   Calucalte size for position string
        '
        Dim tmpText As String
        tmpText = _position
        ' The size is measured in Arial Narrow 11 regular using the graph's current page unit and
        ' sizes the empty background brick below.
        Dim SizePos As SizeF = New SizeF(BrickGraphics.MeasureString(tmpText, New Font("Arial Narrow", 11, FontStyle.Regular), _graph.ClientPageSize.Width, sf, _ps.Graph.PageUnit))

        '
        '   clear backgound
        _graph.DrawEmptyBrick(New RectangleF(0, 0, SizePos.Width, SizePos.Height + 5))

        '
        '   Get Y pos (bottom) from Position and draw empty space until right margin reached
        '   this should distribute the space uniformly
        '
        _graph.Modifier = BrickModifier.None
        ' From here on, bricks go to the page body; this spacer sits one position-text height down
        ' and is 5 high.
        _graph.DrawEmptyBrick(New RectangleF(0, _graph.MeasureString(_position).Height, _graph.ClientPageSize.Width, 5))

        ' The first element starts at 5; each later one starts at the previous element's
        ' LastLocationY.
        Dim OffsetY As Single = 5
        Dim itm As IPrintable
        For Each itm In _results
            Try
                ' An element that throws is skipped without updating OffsetY, so the next element
                ' starts at the same offset.
                itm.Print(_ps, OffsetY)

                ' store accumulated y position fpr next Printing steps
                '
                OffsetY = itm.LastLocationY
            Catch
                ' exception thrown when unknown element was met, ignore it and continue
            End Try
        Next

        ' Finishes document creation so the preview, print and PDF export work on the complete
        ' page set.
        _ps.End()

        ' print sends the document to the printer and then shows the preview modally. ToPdf asks
        ' for a file name and exports only on OK. Any other option produces no output.
        Select Case _ExOpt
            Case Enums.ExportOptionen.print
                _ps.PreviewForm.PrintControl.ExecCommand(PrintingSystemCommand.Print)
                CType(_ps.PreviewForm, System.Windows.Forms.Form).ShowDialog()

            Case Enums.ExportOptionen.ToPdf
                Dim sa As New SaveFileDialog
                sa.Filter = ".pdf Dateien (*.pdf)|*.pdf"
                If sa.ShowDialog = DialogResult.OK Then
                    _ps.ExportToPdf(sa.FileName)
                End If
                sa.Dispose()
        End Select

    End Sub

End Class
