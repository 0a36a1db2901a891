' Renders a DataTable as a bordered table into a DevExpress PrintingSystem as one IPrintable
' block. The constructor takes the table, picks fonts, uses the table name as heading and gives
' every column a width of 15 in the ColumnWidths hashtable, keyed by column name. Print draws the
' heading, a grey header row, the data rows and an optional footer inside one union rectangle,
' starting from the given vertical offset. It then stores the final y in LastLocationY so a caller
' can place the next block below. RowCount and StepRows decide which rows Print draws.
Imports DevExpress.XtraPrinting

Public Class PrintingTable
    Implements IPrintable
    ' Methods
    Public Sub New(ByRef TableToPrint As DataTable)
        Me._datatable = TableToPrint
        ' If creating the narrow font throws, a Times New Roman font is used instead; the heading
        ' font below is created without such a fallback.
        Try
            Me._fnt = New Font("Arial Narrow", 8.0!)
        Catch exception1 As Exception
            Me._fnt = New Font("Times New Roman", 9.0!)
        End Try
        Me._headfnt = New Font("Arial Narrow", 9.0!, FontStyle.Regular)
        Me._tablehead = TableToPrint.TableName
        Me._sf = StringFormat.GenericDefault
        Dim num As Integer = 1
        Dim enumerator As IEnumerator = Me._datatable.Columns.GetEnumerator
        Do While enumerator.MoveNext
            Dim column As DataColumn = DirectCast(enumerator.Current, DataColumn)
            ' Headers map each column name to its 1-based position as text, so the third column
            ' maps to "3".
            Me._colheaders.Add(column.ColumnName, num.ToString)
            num = (num + 1)
        Loop
        Dim enumerator2 As IEnumerator = Me._datatable.Columns.GetEnumerator
        Dim col As DataColumn
        Do While enumerator2.MoveNext
            col = DirectCast(enumerator2.Current, DataColumn)
            ' Widths are stored as Single values, and Print reads them with CInt or CSng, so a
            ' replacement entry must be a value both conversions accept.
            Me._columnwidths.Add(col.ColumnName, 15.0!)
        Loop
    End Sub

    Public Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single) Implements IPrintable.Print
        Dim graph As BrickGraphics = PrintSystem.Graph
        Dim format As New StringFormat
        Dim tb As New TextBrick

        ' Drawing starts 10 units below the given offset.
        Dim y As Integer = (CInt(Offset) + 10)
        graph.Modifier = BrickModifier.Detail
        graph.Font = Me._headfnt
        graph.DefaultBrickStyle.Sides = BorderSide.None
        format.Alignment = StringAlignment.Near
        format.LineAlignment = StringAlignment.Near
        graph.StringFormat = New BrickStringFormat(format)
        ' Everything drawn up to EndUnionRect is grouped into one union rectangle.
        graph.BeginUnionRect()
        Dim TableWidth As Single = 0
        Dim i As Integer
        For i = 0 To Me._datatable.Columns.Count - 1
            ' Table width is the sum of the widths of the table's own columns, each rounded by
            ' CInt.
            TableWidth = TableWidth + CInt(Me.ColumnWidths.Item(Me._datatable.Columns(i).ColumnName))
        Next
        Dim hdelta As Single = 0
        ' The heading is measured in millimetres for a layout width of 160.
        Dim headsize As SizeF = New SizeF(BrickGraphics.MeasureString(Me._tablehead, Me._headfnt, 160, New StringFormat(StringFormatFlags.NoClip), GraphicsUnit.Millimeter))
        hdelta = (hdelta + headsize.Height)
        ' Background height is the heading height, a fixed 17 for the header row and gaps, and
        ' each of the first RowCount rows at its first cell's text height plus 1. This loop counts
        ' every row up to RowCount, even when StepRows skips some when drawing.
        hdelta = (hdelta + 17)
        Dim j As Integer
        For j = 0 To Me._countrows - 1
            hdelta = (hdelta + (graph.MeasureString(CStr(Me._datatable.Rows(j).Item(0))).Height + 1))
        Next
        ' An empty brick of the full table size is drawn first, and the heading is drawn over it.
        graph.DrawEmptyBrick(New RectangleF(0, y, TableWidth, hdelta))
        graph.DrawString(Me._tablehead, New RectangleF(0, y, (headsize.Width + 10), headsize.Height))
        y = (y + CInt(headsize.Height))
        graph.Font = Me._fnt
        graph.DefaultBrickStyle.Sides = BorderSide.All
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center
        graph.StringFormat = New BrickStringFormat(format)
        Dim x As Integer = 0
        y = (y + 5)
        Dim tablerectangle As New RectangleF
        Dim k As Integer
        For k = 0 To Me._datatable.Columns.Count - 1
            ' Header cells are 12 units high, filled light grey, and show the DataColumn name.
            tablerectangle = New RectangleF(x, y, CSng(Me.ColumnWidths.Item(Me._datatable.Columns(k).ColumnName)), 12)
            graph.DrawRect(tablerectangle, BorderSide.All, Color.LightGray, Color.Black)
            graph.DrawString(Me._datatable.Columns(k).ColumnName, tablerectangle)
            x = (x + CInt(Me.ColumnWidths.Item(Me._datatable.Columns(k).ColumnName)))
        Next
        x = 0
        y = (y + 12)
        Dim l As Integer
        Dim m As Integer
        ' RowCount defaults to 0 and StepRows to 1, so every row is drawn unless StepRows is set.
        For l = 0 To (Me._countrows - 1) Step Me._steprows
            For m = 0 To Me._datatable.Columns.Count - 1
                ' Every cell in a row gets the height of the first column's text plus 1, so longer
                ' text in another column does not enlarge the row. CStr on that first value is
                ' outside any Try, so that value must convert.
                tablerectangle = New RectangleF(x, y, CSng(Me.ColumnWidths.Item(Me._datatable.Columns(m).ColumnName)), CInt(graph.MeasureString(CStr(Me._datatable.Rows(l).Item(0))).Height + 1))
                Try
                    ' A row whose last column reads "!!!" gets a yellow fill. If CStr fails on
                    ' that value, the Catch skips the cell's rectangle, but its text is still
                    ' drawn.
                    If (CStr(Me._datatable.Rows(l).Item((Me._datatable.Columns.Count - 1))) = "!!!") Then
                        graph.DrawRect(tablerectangle, BorderSide.All, Color.Yellow, Color.Black)
                    Else
                        graph.DrawRect(tablerectangle, BorderSide.All, Color.Transparent, Color.Black)
                    End If

                Catch
                End Try

                ' Convert.ToString turns DBNull into an empty string, so null cells print blank.
                graph.DrawString(Convert.ToString(Me._datatable.Rows(l).Item(m)), tablerectangle)
                x = (x + CInt(Me.ColumnWidths.Item(Me._datatable.Columns(m).ColumnName)))
            Next
            x = 0
            y = (y + CInt(graph.MeasureString(CStr(Me._datatable.Rows(l).Item(0))).Height + 1))
        Next
        Dim c As Integer = 0
        ' Footer width is the sum of every entry in ColumnWidths, including any keys that are not
        ' columns of the table.
        Dim widthenum As IDictionaryEnumerator = Me._columnwidths.GetEnumerator
        Do While widthenum.MoveNext
            Dim widthentry As DictionaryEntry = CType(widthenum.Current, DictionaryEntry)
            c = (c + CInt(widthentry.Value))
        Loop
        If Not IsNothing(Me._footcoment) Then

            format.Alignment = StringAlignment.Near
            graph.StringFormat = New BrickStringFormat(format)
            ' The footer height is measured in the graph's page unit at that width and rounded up,
            ' then y moves below it.
            Dim FooterComentHeight As Single = CSng(Math.Ceiling(CDbl(BrickGraphics.MeasureString(Me._footcoment, Me._fnt, c, New StringFormat(StringFormatFlags.FitBlackBox), graph.PageUnit).Height)))
            graph.DrawString(Me._footcoment, New RectangleF(0, y, c, FooterComentHeight))
            y = (y + CInt(FooterComentHeight))

        End If
        graph.EndUnionRect()
        ' LastLocationY points just below the last row or footer, after CInt rounding at each
        ' step.
        Me._lastlocation = y
    End Sub

    ' Properties
    Public Property ColumnHeaders As Hashtable
        Get
            Return Me._colheaders
        End Get
        Set(ByVal Value As Hashtable)
            Me._colheaders = Value
        End Set
    End Property

    Public Property ColumnWidths As Hashtable
        Get
            Return Me._columnwidths
        End Get
        Set(ByVal Value As Hashtable)
            Me._columnwidths = Value
        End Set
    End Property

    Public Property FootComment As String
        Get
            Return Me._footcoment
        End Get
        Set(ByVal Value As String)
            Me._footcoment = Value
        End Set
    End Property

    Public ReadOnly Property LastLocationY As Single Implements IPrintable.LastLocationY
        Get
            Return Me._lastlocation
        End Get
    End Property

    Public Property RowCount As Integer
        Get
            Return Me._countrows
        End Get
        Set(ByVal Value As Integer)
            Me._countrows = Value
        End Set
    End Property

    Public Property StandardColumnWidth As Single
        Get
            Return Me._standardcolwidth
        End Get
        Set(ByVal Value As Single)
            Me._standardcolwidth = Value
        End Set
    End Property

    Public Property StandardFont As Font
        Get
            Return Me._fnt
        End Get
        Set(ByVal Value As Font)
            Me._fnt = Value
        End Set
    End Property

    Public Property StepRows As Integer
        Get
            Return Me._steprows
        End Get
        Set(ByVal Value As Integer)
            Me._steprows = Value
        End Set
    End Property

    Public Property TableHeadFont As Font
        Get
            Return Me._headfnt
        End Get
        Set(ByVal Value As Font)
            Me._headfnt = Value
        End Set
    End Property

    Public Property TableHeadine As String
        Get
            Return Me._tablehead
        End Get
        Set(ByVal Value As String)
            Me._tablehead = Value
        End Set

    End Property

    ' Fields
    Private _colheaders As New Hashtable
    Private _columnwidths As New Hashtable
    Private _countrows As Integer
    Private _datatable As New DataTable
    Private _fnt As Font
    Private _footcoment As String
    Private _headfnt As Font
    Private _lastlocation As Single
    Private _offset As Single
    Private _ps As PrintingSystem
    Private _sf As StringFormat
    Private _standardcolwidth As Single
    Private _steprows As Integer = 1
    Private _tablehead As String
End Class
