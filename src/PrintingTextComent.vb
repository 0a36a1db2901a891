' Prints a free text (FreierText) into a DevExpress PrintingSystem as an IPrintable block. Print
' draws it in 11-point Arial without borders at the given vertical offset, in a rectangle measured
' in millimetres for a width of 160. It then sets LastLocationY to the offset plus that height
' plus 5, so the next block starts below.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Public Class PrintingTextComent
    Implements IPrintable
    ' Methods
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single) Implements IPrintable.Print
        Dim gr As BrickGraphics = PrintSystem.Graph
        gr.StringFormat = New BrickStringFormat(New StringFormat(StringFormatFlags.LineLimit))
        gr.Font = New Font("Arial", 11)
        gr.DefaultBrickStyle.Sides = BorderSide.None
        gr.BackColor = Color.Transparent
        Dim ComentMesureString As SizeF = New SizeF(BrickGraphics.MeasureString(_text, gr.Font, 160, New StringFormat(StringFormatFlags.LineLimit), System.Drawing.GraphicsUnit.Millimeter))
        ' Unlike PrintingTable, the text starts exactly at Offset with no added top gap.
        gr.DrawString(Me._text, New RectangleF(0, Offset, ComentMesureString.Width, ComentMesureString.Height))
        _lalo = Offset + ComentMesureString.Height + 5
    End Sub

    Private _lalo As Single
    ' Properties
    Public ReadOnly Property LastLocationY As Single Implements IPrintable.LastLocationY
        Get
            Return Me._lalo
        End Get
    End Property

    Public Property FreierText As String
        Get
            Return Me._text
        End Get
        Set(ByVal Value As String)
            Me._text = Value
        End Set
    End Property 'Variable
    Private _text As String
End Class
