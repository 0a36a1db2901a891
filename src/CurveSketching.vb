''' <summary>
''' Plots a course of values along the span, one value per calculation point: forces, moments,
''' stiffness or reinforcement. A shown value is the value divided by UnitFactor, followed by Unit.
''' The zero axis lies at StartYFaktor of the height, and positive values plot below it, as in
''' MomentenBox.
''' </summary>
Public Class CurveSketching

    Private c() As Double = {0}
    Private Extrema As New List(Of Integer)

    Public Property Caption As String = ""
    ''' <summary>
    ''' Length of the x axis in mm; the tick labels divide by 1000 to show metres.
    ''' </summary>
    Public Property CurveRange As Double = 4000
    Public Property UnitFactor As Integer = 1000
    Public Property Unit As String = ""
    ''' <summary>
    ''' Index of the point that the dashed marker line and its value show.
    ''' </summary>
    Public Property TrackIndex As Integer = 0
    Public Property StartYFaktor As Single = 0.5
    Public Property PolygonColor As Color = Color.Red
    Public Property PolygonColorDeckung As Color = Color.Blue
    ''' <summary>
    ''' A second line in the unit of Curve, e.g. the provided support reinforcement. It is drawn
    ''' only while DeckungslinieEnable is set and it holds as many values as Curve.
    ''' </summary>
    Public Property Deckungslinie As Single() = {0}
    Public Property DeckungslinieEnable As Boolean = False
    Public Property ExtrempunkteEnabe As Boolean = True

    Public Property Curve() As Double()
        Get
            Return c
        End Get
        Set(ByVal Value As Double())
            ' The values are spread over CurveRange when drawn, so the order in which the two are
            ' set does not matter.
            c = Value
            CalcTurningPoints()
            PicBoxCurve.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Finds the points that are labelled while ExtrempunkteEnabe is set: both ends and every inner
    ''' point where the slope changes sign, by the rule of ExtremPunkte. For example, 0, 3, 5, 4, 6
    ''' gives the indices 0, 2, 3 and 4. A flat step gives no point. Returns the indices.
    ''' </summary>
    Public Function CalcTurningPoints() As List(Of Integer)
        Extrema.Clear()
        Extrema.Add(0)
        For i As Integer = 1 To c.GetUpperBound(0) - 1
            If (c(i - 1) - c(i)) * (c(i) - c(i + 1)) < 0 Then Extrema.Add(i)
        Next
        If c.GetUpperBound(0) > 0 Then Extrema.Add(c.GetUpperBound(0))
        Return Extrema
    End Function

    ''' <summary>
    ''' Returns a new bitmap of the same drawing. TargetPicSize arrives in mm and is drawn at 300
    ''' dpi, 0.0846667 mm per pixel: 120 mm become 1417 pixels.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667 '300dpi
        TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667 '300dpi
        Dim bmp As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality ' Nicht-Pixelige Kanten
        Zeichnen(g, bmp.Width, bmp.Height, New Font("Arial", 36), 4)
        g.Dispose()
        Return bmp
    End Function

    Private Sub PicBoxCurve_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBoxCurve.Paint
        Zeichnen(e.Graphics, PicBoxCurve.Width, PicBoxCurve.Height, Me.Font, 1)
    End Sub

    Private Function Wert(ByVal v As Double) As String
        Return (v / UnitFactor).ToString("0.00") & Unit
    End Function

    ''' <summary>
    ''' Draws caption, axis, curve, second line, extremes and marker into a field of the given size.
    ''' The screen and the print graphic share it, so both show the same.
    ''' </summary>
    Private Sub Zeichnen(ByVal g As Graphics, ByVal Breite As Integer, ByVal Hoehe As Integer, ByVal fnt As Font, ByVal Strich As Single)
        Dim BrushSchwarz As Brush = New SolidBrush(Color.Black)
        Dim BrushPolCol As Brush = New SolidBrush(PolygonColor)
        Dim PenSchwarz As New Pen(Color.Black, Strich)
        Dim PenPolCol As New Pen(PolygonColor, Strich)
        Dim PenDeckung As New Pen(PolygonColorDeckung, Strich)
        Dim PenMarke As New Pen(Color.Black, Strich)
        PenMarke.DashStyle = Drawing2D.DashStyle.DashDot
        ' The transparent background lets only vertical lines fill the area under the curve.
        Dim Schraffur As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolygonColor, Color.Transparent)

        ' The caption sits at the bottom left, the marker value at the bottom right.
        g.DrawString(Caption, fnt, BrushSchwarz, 3, Hoehe - fnt.Height - 3)
        Dim n As Integer = c.GetUpperBound(0)
        If n < 1 Then Return
        Dim MitDeckung As Boolean = DeckungslinieEnable AndAlso Deckungslinie.GetUpperBound(0) = n

        ' The span takes four fifths of the width and is centred.
        Dim Masstab As Double = Breite * 4 / 5 / CurveRange
        Dim x0 As Single = Breite / 10
        Dim y0 As Single = Hoehe * StartYFaktor
        ' The largest value below and the smallest above the axis each keep room for their label,
        ' and the bottom line for the caption; the smaller of the two scales is taken.
        Dim MaxWert As Double = Math.Max(c.Max, If(MitDeckung, Deckungslinie.Max, 0))
        Dim MinWert As Double = Math.Min(c.Min, If(MitDeckung, Deckungslinie.Min, 0))
        Dim MasstabY As Double = Double.MaxValue
        If MaxWert > 0 Then MasstabY = (Hoehe - 2.2 * fnt.Height - y0) / MaxWert
        If MinWert < 0 Then MasstabY = Math.Min(MasstabY, (y0 - 1.2 * fnt.Height) / -MinWert)
        If MasstabY = Double.MaxValue Then MasstabY = 0
        Dim Punkt = Function(i As Integer, v As Double) New PointF(CSng(x0 + Masstab * CurveRange * i / n), CSng(y0 + MasstabY * v))

        ' The polygon runs along the curve and back on the axis, so the hatch fills the area
        ' between them.
        Dim Punkte(n + 2) As PointF
        For i As Integer = 0 To n
            Punkte(i) = Punkt(i, c(i))
        Next
        Punkte(n + 1) = Punkt(n, 0)
        Punkte(n + 2) = Punkt(0, 0)
        g.FillPolygon(Schraffur, Punkte)
        g.DrawPolygon(PenPolCol, Punkte)

        If MitDeckung Then
            Dim Deckung(n) As PointF
            For i As Integer = 0 To n
                Deckung(i) = Punkt(i, Deckungslinie(i))
            Next
            g.DrawLines(PenDeckung, Deckung)
        End If

        ' Axis with five ticks, at 0, 1/4, 1/2, 3/4 and the full span.
        g.DrawLine(PenSchwarz, x0 - 3 * Strich, y0, Punkt(n, 0).X + 3 * Strich, y0)
        For i As Integer = 0 To 4
            Dim xt As Single = Punkt(n * i / 4, 0).X
            g.DrawLine(PenSchwarz, xt, y0 - 3 * Strich, xt, y0 + 3 * Strich)
            g.DrawString((i * CurveRange / 1000 / 4).ToString("0.0") & " m", fnt, BrushSchwarz, xt - 4, y0 - fnt.Height - 3 * Strich)
        Next

        ' Values above the axis are labelled above their point, the others below it.
        If ExtrempunkteEnabe Then
            Dim Sf As New StringFormat
            Sf.Alignment = StringAlignment.Center
            For Each i As Integer In Extrema
                Sf.LineAlignment = If(c(i) < 0, StringAlignment.Far, StringAlignment.Near)
                g.DrawString(Wert(c(i)), fnt, BrushPolCol, Punkt(i, c(i)), Sf)
            Next
        End If

        If TrackIndex >= 0 AndAlso TrackIndex <= n Then
            Dim xm As Single = Punkt(TrackIndex, 0).X
            g.DrawLine(PenMarke, xm, 0, xm, Hoehe)
            Dim Sf As New StringFormat
            Sf.Alignment = StringAlignment.Far
            Sf.LineAlignment = StringAlignment.Far
            g.DrawString(Wert(c(TrackIndex)), fnt, BrushSchwarz, New RectangleF(0, 0, Breite - 5, Hoehe - 5), Sf)
        End If
    End Sub

End Class
