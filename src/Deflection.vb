''' <summary>
''' Draws a beam's deflection curve as a hatched polygon under a scaled span axis with quarter-point
''' ticks, plus a marker for the largest deflection and a caption with its value and position.
''' Assigning Durchbiegung stores the values and spaces matching x positions evenly over the current
''' Stuetzweite, so the span must be set before the values. The Paint handler redraws into a bitmap
''' the size of the control, keeps it as Grafik and copies it to the screen. CreatePrintGraphic
''' repeats the layout in a separate, larger bitmap. Nothing is drawn unless the largest value is
''' positive.
''' </summary>
Public Class Deflection

  Private Bezeichnung As String = ""
  ''' <summary>
  ''' One-element arrays, so the drawing code can index f and x before any values are set.
  ''' </summary>
  Private f() As Double = {0}
  Private x() As Double = {0}
  ''' <summary>
  ''' Span used to spread x; the default is 4000, in mm by the property summary.
  ''' </summary>
  Private l As Double = 4000
  Private MaxIndex As Integer = 0
  Private bmp As Bitmap
  Private PolCol As Drawing.Color = Drawing.Color.Red

  ''' <summary>
  ''' Durchbiegung from 0 to L/2
  ''' </summary>
  Public Property Durchbiegung() As Double()
    Get
      Return f
    End Get
    Set(ByVal Value() As Double)
      ' Example: 9 values with l = 4000 give MaxIndex 8 and x = 0, 500, ..., 4000. A single value
      ' gets x = 0 instead of a division by zero. The values are copied, so later edits to the
      ' caller's array do not show.
      MaxIndex = Value.GetUpperBound(0)
      ReDim f(MaxIndex)
      ReDim x(MaxIndex)
      For i As Integer = 0 To MaxIndex
        f(i) = Value(i)
        x(i) = If(MaxIndex > 0, i * (l / MaxIndex), 0)
      Next
    End Set
  End Property
  ''' <summary>
  ''' Length of Beam in mm
  ''' </summary>
  Public Property Stuetzweite() As Double
    Get
      Return l
    End Get
    Set(ByVal Value As Double)
      l = Value
    End Set
  End Property
  Public Property caption() As String
    Get
      Return Bezeichnung
    End Get
    Set(ByVal Value As String)
      Bezeichnung = Value
    End Set
  End Property
  ''' <summary>
  ''' returns the last drawn bitmap
  ''' </summary>
  Public ReadOnly Property Grafik() As System.Drawing.Bitmap
    Get
      Return bmp
    End Get
  End Property
  Public Property Polygonfarbe() As Drawing.Color
    Get
      Return PolCol
    End Get
    Set(ByVal Value As Drawing.Color)
      PolCol = Value
    End Set
  End Property
  ''' <summary>
  ''' Returns a new bitmap that the caller must dispose; Grafik and the on-screen image are not
  ''' changed.
  ''' </summary>
  Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
    ' TargetPicSize arrives in mm; dividing by 25.4 / 300 ≈ 0.0847 mm per pixel gives pixels at
    ' 300 dpi, e.g. 100 mm becomes about 1181 px.
    TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667 '300dpi
    TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667 '300dpi
    Dim bmp As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
    Dim g As Graphics = Graphics.FromImage(bmp)

    g.Clear(Color.White)
    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality ' Nicht-Pixelige Kanten
    Captionlabel.Text = caption
    Dim xAchse As Integer
    Dim ForigineAchse As Integer
    Dim EndXAchse As Integer
    Dim EndYAchse As Integer
    Dim Masstab As Double
    Dim MasstabY As Double
    Dim f_max As Double
    Dim BrushBlack As Brush = New SolidBrush(Color.Black)
    Dim BrushBlue As Brush = New SolidBrush(Color.Blue)
    Dim BrushPolCol As Brush = New SolidBrush(PolCol)
    Dim PenBlack As New Pen(Color.Black)
    Dim PenBlue As New Pen(Color.Blue)
    Dim DeflectionBrush As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
    Dim DeflectionPen As New Pen(PolCol)
    Dim FontStd As New Font("Arial", 36)

    ' Sortieren der Werte f
    Dim f_local(f.GetUpperBound(0)) As Double
    Dim f_punkte(f.GetUpperBound(0)) As Point
    Dim f_max_x As Double
    Dim rectf As New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)

    Dim s As String
    Dim drawFormat As New StringFormat
    drawFormat.LineAlignment = StringAlignment.Far
    drawFormat.Alignment = StringAlignment.Far

    For i As Integer = 0 To f.GetUpperBound(0)
      f_local(i) = f(i)
    Next
    ' Sorting a copy keeps f in x order for the polygon; the last sorted entry is the maximum.
    System.Array.Sort(f_local)
    f_max = f_local(f.GetUpperBound(0))
    ' With no positive value the result is a plain white bitmap.
    If f_max > 0 Then
      ' Hintergrund
      Captionlabel.BackColor = Me.BackColor

      ' Mßstab x-Achse = 80% der Breite des TargetPicSizes
      Masstab = TargetPicSize.Width * 4 / 5 / Stuetzweite
      MasstabY = TargetPicSize.Height * 1 / 3 / f_max

      ' Linien, Startpunkt 10% der Breite (100m FH)
      xAchse = TargetPicSize.Width / 2 - Masstab * Stuetzweite / 2
      ForigineAchse = TargetPicSize.Height / 2.5
      EndXAchse = xAchse + Masstab * Stuetzweite
      EndYAchse = ForigineAchse
      PenBlack.Width = 4
      g.DrawLine(PenBlack, xAchse - 3, ForigineAchse, EndXAchse + 3, EndYAchse)
      ' Five ticks at 0, L/4, L/2, 3L/4 and L, labelled in m by dividing Stuetzweite by 1000: 4000
      ' gives 0.0, 1.0, 2.0, 3.0 and 4.0 m.
      For i As Integer = 0 To 4
        g.DrawLine(PenBlack, CSng(xAchse + i * Masstab * Stuetzweite / 4), ForigineAchse - 3, CSng(xAchse + i * Masstab * Stuetzweite / 4), ForigineAchse + 3)
        g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") + " m", FontStd, BrushBlack, CInt(xAchse + i * Masstab * Stuetzweite / 4) - 4, ForigineAchse - 20)
      Next

      ' Durchbiegung
      xAchse = xAchse
      For i As Integer = 0 To f.GetUpperBound(0)
        f_punkte(i).X = xAchse + Masstab * x(i)
        f_punkte(i).Y = ForigineAchse + MasstabY * f(i)
      Next
      ' The polygon closes from the last point back to the first, so with zero end values the
      ' closing edge runs along the axis and the fill covers the area between curve and axis.
      g.DrawPolygon(DeflectionPen, f_punkte)
      g.FillPolygon(DeflectionBrush, f_punkte)

      ' Max Value
      xAchse = TargetPicSize.Width / 2 - Masstab * Stuetzweite / 2
      ForigineAchse = TargetPicSize.Height / 2.5 - 3
      EndXAchse = xAchse
      ' The marker at the left end reaches down to the scaled maximum, rounded up to a whole
      ' pixel.
      EndYAchse = CInt(System.Math.Ceiling(MasstabY * f_max)) + ForigineAchse
      g.DrawLine(PenBlack, xAchse, ForigineAchse, EndXAchse, EndYAchse + 3)
      g.DrawLine(PenBlack, xAchse - 2, EndYAchse, xAchse + 2, EndYAchse)
      ' The label shows the maximum rounded up to a whole number, so 12.3 is printed as 13.00,
      ' while the caption gives three decimals.
      g.DrawString(System.Math.Ceiling(f_max).ToString("0.00"), FontStd, BrushBlack, xAchse - 20, EndYAchse - 5)

      ' Caption (x from end of graphics)
      ForigineAchse = TargetPicSize.Height - 30
      ' IndexOf returns the first position whose value equals f_max exactly; a match exists
      ' because f_max was copied from f.
      f_max_x = x(Array.IndexOf(f, f_max)) / 1000 'in m

      s = "max = " & f_max.ToString("0.000") & " mm, x = " & f_max_x.ToString("0.000") & " m"
      ' Far alignment in both directions puts the text in the bottom-right corner of rectf.
      g.DrawString(s, FontStd, BrushPolCol, rectf, drawFormat)
    End If

    ' Only the drawing tools are disposed; bmp is handed to the caller.
    g.Dispose()
    BrushBlack.Dispose() : BrushBlue.Dispose() : BrushPolCol.Dispose() : DeflectionBrush.Dispose()
    PenBlack.Dispose() : PenBlue.Dispose() : DeflectionPen.Dispose()
    FontStd.Dispose() : drawFormat.Dispose()

    Return bmp

  End Function

  ''' <summary>
  ''' Repaints on each Paint event with the same layout, sized to the control and using its Font.
  ''' </summary>
  Private Sub Deflection_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    Try
      ' The previous Grafik bitmap is disposed here, so a reference taken from Grafik before this
      ' repaint becomes unusable.
      If bmp IsNot Nothing Then bmp.Dispose()
      bmp = New Bitmap(Me.Width, Me.Height)
      Captionlabel.Text = caption

      Dim g As Graphics = Graphics.FromImage(bmp)
      ' The image reaches the screen only through the DrawImage call inside the positive-maximum
      ' branch.
      g.Clear(Color.Transparent)

      Dim xAchse As Integer
      Dim ForigineAchse As Integer
      Dim EndXAchse As Integer
      Dim EndYAchse As Integer
      Dim Masstab As Double
      Dim MasstabY As Double
      Dim f_max As Double
      Dim BrushBlack As Brush = New SolidBrush(Color.Black)
      Dim BrushBlue As Brush = New SolidBrush(Color.Blue)
      Dim BrushPolCol As Brush = New SolidBrush(PolCol)
      Dim PenBlack As New Pen(Color.Black)
      Dim PenBlue As New Pen(Color.Blue)
      Dim DeflectionBrush As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
      Dim DeflectionPen As New Pen(PolCol)
      Dim FontStd As New Font(Font, FontStyle.Regular)

      ' Sortieren der Werte f
      Dim f_local(f.GetUpperBound(0)) As Double
      Dim f_punkte(f.GetUpperBound(0)) As Point
      Dim f_max_x As Double
      Dim rectf As New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
      Dim s As String
      Dim drawFormat As New StringFormat
      drawFormat.LineAlignment = StringAlignment.Far
      drawFormat.Alignment = StringAlignment.Far

      For i As Integer = 0 To f.GetUpperBound(0)
        f_local(i) = f(i)
      Next
      Array.Sort(f_local)
      f_max = f_local(f.GetUpperBound(0))
      If f_max > 0 Then
        ' Hintergrund
        Captionlabel.BackColor = Me.BackColor

        ' Mßstab x-Achse = 80% der Breite des TargetPicSizes
        Masstab = bmp.Width * 4 / 5 / Stuetzweite
        MasstabY = bmp.Height * 1 / 3 / f_max

        ' Linien, Startpunkt 10% der Breite (100m FH)
        xAchse = bmp.Width / 2 - Masstab * Stuetzweite / 2
        ForigineAchse = bmp.Height / 2.5
        EndXAchse = xAchse + Masstab * Stuetzweite
        EndYAchse = ForigineAchse
        g.DrawLine(PenBlack, xAchse - 3, ForigineAchse, EndXAchse + 3, EndYAchse)
        For i As Integer = 0 To 4
          g.DrawLine(PenBlack, CSng(xAchse + i * Masstab * Stuetzweite / 4), ForigineAchse - 3, CSng(xAchse + i * Masstab * Stuetzweite / 4), ForigineAchse + 3)
          g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") + " m", FontStd, BrushBlack, xAchse + i * Masstab * Stuetzweite / 4 - 4, ForigineAchse - 20)
        Next

        ' Durchbiegung
        xAchse = xAchse
        For i As Integer = 0 To f.GetUpperBound(0)
          f_punkte(i).X = xAchse + Masstab * x(i)
          f_punkte(i).Y = ForigineAchse + MasstabY * f(i)
        Next
        g.DrawPolygon(DeflectionPen, f_punkte)
        g.FillPolygon(DeflectionBrush, f_punkte)

        ' Max Value
        xAchse = bmp.Width / 2 - Masstab * Stuetzweite / 2
        ForigineAchse = bmp.Height / 2.5 - 3
        EndXAchse = xAchse
        ' Unlike the print version, the marker end is not rounded up before it is stored as an
        ' Integer.
        EndYAchse = MasstabY * f_max + ForigineAchse
        g.DrawLine(PenBlack, xAchse, ForigineAchse, EndXAchse, EndYAchse + 3)
        g.DrawLine(PenBlack, xAchse - 2, EndYAchse, xAchse + 2, EndYAchse)
        g.DrawString(System.Math.Ceiling(f_max).ToString("0.00"), FontStd, BrushBlack, xAchse - 20, EndYAchse - 5)

        ' Caption (x from end of graphics)
        ForigineAchse = bmp.Height - 30
        f_max_x = x(Array.IndexOf(f, f_max)) / 1000 'in m

        s = "max = " & f_max.ToString("0.000") & " mm, x = " & f_max_x.ToString("0.000") & " m"
        g.DrawString(s, FontStd, BrushPolCol, rectf, drawFormat)

        e.Graphics.DrawImage(bmp, 0, 0)
      End If

      g.Dispose()
      BrushBlack.Dispose() : BrushBlue.Dispose() : BrushPolCol.Dispose() : DeflectionBrush.Dispose()
      PenBlack.Dispose() : PenBlue.Dispose() : DeflectionPen.Dispose()
      FontStd.Dispose() : drawFormat.Dispose()

    Catch ex As Exception
      ' Its OK
    End Try
  End Sub
End Class
