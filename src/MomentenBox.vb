''' <summary>
''' Draws a single-span bending-moment diagram, both into a picture box when it paints and into
''' separate bitmaps for printing. Momentenverlauf takes the moment values, divides them by a
''' million and spreads them evenly over the span set by Stuetzweite, so the span has to be set
''' first. The Paint handler and CreatePrintGraphic both map span and moments to pixels. Each then
''' draws a ticked axis, a hatched moment polygon and labelled extreme values. The Maximal* getters
''' sort a copy of the moments and also write their results into shared fields that the drawing code
''' reads, so the order of those getter calls decides what the fields hold.
''' </summary>
Public Class MomentenBox


    ' Momentenverlauf entsprechend der Stützenkoordinate x eintragen
    Private Bezeichnung As String = ""
    ''' <summary>
    ''' Moments as stored by Momentenverlauf, each input value divided by 1,000,000; always the same
    ''' length as x.
    ''' </summary>
    Private m(0) As Double
    ''' <summary>
    ''' Positions along the span, evenly spaced from 0 to l as l stood when Momentenverlauf was last
    ''' set.
    ''' </summary>
    Private x(0) As Double
    ''' <summary>
    ''' Span in the units of x; tick labels divide by 1000 and print metres, so the default 4000
    ''' shows as 4.0 m.
    ''' </summary>
    Private l As Double = 4000
    Private MaxIndex As Integer
    Private bmp As Bitmap
    Private PolCol As System.Drawing.Color = Color.Red
    Private MaxStelle As Double
    ''' <summary>
    ''' Holds the absolute maximum after MaximalWertFeld runs, but the signed largest value after
    ''' MaximalStelle or CreatePrintGraphic, so its meaning depends on which of these ran last.
    ''' </summary>
    Private MaxWertFeld As Double
    Private MaxWertStuetz As Double
    ''' <summary>
    ''' The paint puts its dash-dot line at np/200 of the span, so 0 marks the left support and 200
    ''' the right.
    ''' </summary>
    Private np As Integer = 0 'Nachweispunktindex

    Private Sub PicBxMomente_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBxMomente.Paint
        Try
            ' A new bitmap is made on each paint, and the one before is released. Grafik returns
            ' the one from the last paint, and Nothing before the first paint.
            If bmp IsNot Nothing Then bmp.Dispose()
            bmp = New Bitmap(Me.PicBxMomente.Width, Me.PicBxMomente.Height)
            LblBezeichnung.BackColor = PicBxMomente.BackColor
            LblBezeichnung.Text = Me.caption
            Dim gr As Graphics
            gr = Graphics.FromImage(bmp)
            gr.Clear(Color.Transparent)
            Dim s1X As Integer
            Dim s1Y As Integer
            Dim s2X As Integer
            Dim s2Y As Integer
            Dim kraeftX As Double
            Dim kraeftY As Double
            Dim schwarzBrush As Brush = New SolidBrush(Color.Black)
            Dim blauBrush As Brush = New SolidBrush(Color.Blue)
            Dim farbigBrush As Brush = New SolidBrush(PolCol)
            Dim schwarzPen As Pen = New Pen(Color.Black)
            Dim blauPen As Pen = New Pen(Color.Blue)
            Dim farbigHatchBrush As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
            Dim farbigPen As Pen = New Pen(PolCol)
            Dim nullPen As Pen = New Pen(Color.Black)
            nullPen.DashStyle = Drawing2D.DashStyle.DashDot

            Dim fnt As Font = MyBase.Font
            Dim punkte((m.GetUpperBound(0))) As Point
            Dim farbigRectangleF As New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
            Dim s As String
            Dim Sf As New StringFormat
            Sf.LineAlignment = StringAlignment.Far
            Sf.Alignment = StringAlignment.Far
            LblBezeichnung.BackColor = PicBxMomente.BackColor

            ' The span fills four fifths of the width; for example, a width of 500 and l = 4000
            ' give 0.1 px per unit.
            kraeftX = (bmp.Width * 4 / 5) / Stuetzweite
            ' MaxWertStuetz is refreshed here by the MaximalWertStuetz call, so the scale uses the
            ' current values. If all moments are 0, the scale
            ' is infinite and the Integer conversions throw, so the Catch drops the whole paint.
            kraeftY = (bmp.Height * 1 / 3) / (MaximalWertFeld + Math.Abs(MaximalWertStuetz))
            ' Centres the span: in that example s1X = 250 - 200 = 50 and s2X = 450, with the axis
            ' at 40 % of the height.
            s1X = bmp.Width / 2 - kraeftX * (Stuetzweite) / 2
            s1Y = bmp.Height / 2.5
            s2X = s1X + kraeftX * Stuetzweite
            s2Y = s1Y
            ' With np = 50 and l = 4000 the line sits 1000 units right of the left support, 100 px
            ' in the example above.
            gr.DrawLine(nullPen, CSng(s1X + kraeftX * Stuetzweite * np / 200), 0, CSng(s1X + kraeftX * Stuetzweite * np / 200), PicBxMomente.Height)

            gr.DrawLine(schwarzPen, s1X - 3, s1Y, s2X + 3, s2Y)
            ' Five ticks at the quarter points, labelled i·l/4000 metres, so l = 4000 gives 0.0,
            ' 1.0 … 4.0 m.
            For i = 0 To 4
                gr.DrawLine(schwarzPen, CSng(s1X + i * kraeftX * (Stuetzweite) / 4), s1Y - 3, CSng(s1X + i * kraeftX * Stuetzweite / 4), s1Y + 3)
                gr.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", fnt, schwarzBrush, CInt(s1X + i * kraeftX * Stuetzweite / 4) - 4, s1Y - 20)
            Next

            s1X = s1X
            ' Screen Y grows downward, so positive moments lie below the axis and negative ones
            ' above; DrawPolygon joins the last point back to the first.
            For i = 0 To (m.GetUpperBound(0))
                punkte(i).X = s1X + kraeftX * x(i)
                punkte(i).Y = s1Y + kraeftY * m(i)
            Next i
            gr.DrawPolygon(farbigPen, punkte)
            gr.FillPolygon(farbigHatchBrush, punkte)

            ' Max-Werte eintragen:
            s1X = bmp.Width / 2 - kraeftX * (Stuetzweite) / 2
            s1Y = bmp.Height / 2.5 - 3
            s2X = s1X
            ' MaxWertFeld still holds the absolute maximum written by MaximalWertFeld in the scale
            ' step, so the marker at the left support reaches the depth of the largest magnitude,
            ' rounded up.
            s2Y = CInt(Math.Ceiling(kraeftY * MaxWertFeld)) + s1Y
            gr.DrawLine(schwarzPen, s1X, s1Y, s2X, s2Y + 3)
            gr.DrawLine(schwarzPen, s1X - 2, s2Y, s1X + 2, s2Y)
            gr.DrawString(Math.Ceiling(MaxWertFeld).ToString("0.00"), fnt, schwarzBrush, s1X - 20, s2Y - 5)

            s1Y = bmp.Height - 40
            ' With Far alignment on both axes, the min text goes into the bottom-right corner of
            ' the rectangle.
            s = "min = " & MaximalWertStuetz.ToString("0.000") & " kNm"
            gr.DrawString(s, fnt, farbigBrush, farbigRectangleF, Sf)
            ' Near alignment moves the next string to the bottom-left while it stays on the bottom
            ' line.
            Sf.Alignment = StringAlignment.Near
            ' MaximalStelle stores the signed maximum in MaxWertFeld, so value and position match.
            s = ", x = " & MaximalStelle.ToString("0.000") & " m"
            s = "max = " & MaxWertFeld.ToString("0.000") & " kNm" & s
            gr.DrawString(s, fnt, farbigBrush, farbigRectangleF, Sf)

            ' bmp is kept after drawing so Grafik can return it; only the drawing tools are
            ' released.
            e.Graphics.DrawImage(bmp, 0, 0)
            gr.Dispose()
            schwarzBrush.Dispose()
            blauBrush.Dispose()
            farbigBrush.Dispose()
            schwarzPen.Dispose()
            blauPen.Dispose()
            farbigHatchBrush.Dispose()
            farbigPen.Dispose()
            nullPen.Dispose()
            Sf.Dispose()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new bitmap that the caller must dispose, drawn on white with Arial 36 and a 4-px
    ''' axis pen; it also sets the label's text and colour as a side effect.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap

        ' Dividing by this factor enlarges the size; a width of 100 becomes 1181.1, stored as the
        ' Integer 1181.
        TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667
        TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667

        ' Momentenverlauf entsprechend der Stützenkoordinate x eintragen
        Dim bmp1 As Bitmap
        bmp1 = New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim gr As Graphics
        gr = Graphics.FromImage(bmp1)
        gr.Clear(Color.White)
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        LblBezeichnung.BackColor = PicBxMomente.BackColor
        LblBezeichnung.Text = Me.caption
        Dim s1X As Integer
        Dim s1Y As Integer
        Dim s2X As Integer
        Dim s2Y As Integer
        Dim kraeftX As Double
        Dim kraeftY As Double
        Dim schwarzBrush As Brush = New SolidBrush(Color.Black)
        Dim blauBrush As Brush = New SolidBrush(Color.Blue)
        Dim farbigBrush As Brush = New SolidBrush(PolCol)
        Dim schwarzPen As Pen = New Pen(Color.Black)
        Dim blauPen As Pen = New Pen(Color.Blue)
        Dim farbigHatchBrush As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        Dim farbigPen As Pen = New Pen(PolCol)
        Dim fnt As Font = New Font("Arial", 36)
        Dim punkte((m.GetUpperBound(0))) As Point
        Dim farbigRectangleF As New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim s As String
        Dim Sf As New StringFormat
        Sf.LineAlignment = StringAlignment.Far
        Sf.Alignment = StringAlignment.Far

        ' A sorted copy leaves m in its order, which the IndexOf search below needs; it finds the
        ' first index holding exactly that value.
        Dim mv(m.GetUpperBound(0)) As Double
        For i As Integer = 0 To m.GetUpperBound(0)
            mv(i) = m(i)
        Next
        Array.Sort(mv)
        MaxWertFeld = mv(m.GetUpperBound(0))
        MaxStelle = x(Array.IndexOf(m, MaxWertFeld)) / 1000

        ' Calling MaximalWertFeld here overwrites MaxWertFeld with the absolute maximum, so the
        ' scale and marker use the magnitude while the text uses the signed maximum from mv. If no
        ' moment is positive in magnitude, nothing is drawn and a blank white bitmap is returned.
        If MaximalWertFeld > 0 Then
            LblBezeichnung.BackColor = PicBxMomente.BackColor

            kraeftX = (TargetPicSize.Width * 4 / 5) / Stuetzweite
            ' Unlike the paint, the vertical scale uses only the absolute maximum, not that plus
            ' the magnitude of the minimum.
            kraeftY = (TargetPicSize.Height * 1 / 3) / MaxWertFeld

            s1X = TargetPicSize.Width / 2 - kraeftX * (Stuetzweite) / 2
            s1Y = TargetPicSize.Height / 2.5
            s2X = s1X + kraeftX * Stuetzweite
            s2Y = s1Y


            schwarzPen.Width = 4
            gr.DrawLine(schwarzPen, s1X - 3, s1Y, s2X + 3, s2Y)
            For i = 0 To 4
                gr.DrawLine(schwarzPen, CSng(s1X + i * kraeftX * (Stuetzweite) / 4), s1Y - 3, CSng(s1X + i * kraeftX * Stuetzweite / 4), s1Y + 3)
                gr.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", fnt, schwarzBrush, CInt(s1X + i * kraeftX * Stuetzweite / 4) - 4, s1Y - 20)
            Next

            s1X = s1X
            For i = 0 To (m.GetUpperBound(0))
                punkte(i).X = s1X + kraeftX * x(i)
                punkte(i).Y = s1Y + kraeftY * m(i)
            Next i
            gr.DrawPolygon(farbigPen, punkte)
            gr.FillPolygon(farbigHatchBrush, punkte)

            ' Max-Werte eintragen:
            s1X = TargetPicSize.Width / 2 - kraeftX * (Stuetzweite) / 2
            s1Y = TargetPicSize.Height / 2.5 - 3
            s2X = s1X
            s2Y = CInt(Math.Ceiling(kraeftY * MaximalWertFeld)) + s1Y
            gr.DrawLine(schwarzPen, s1X, s1Y, s2X, s2Y + 3)
            gr.DrawLine(schwarzPen, s1X - 2, s2Y, s1X + 2, s2Y)
            gr.DrawString(Math.Ceiling(MaxWertFeld).ToString("0.00"), fnt, schwarzBrush, s1X - 20, s2Y - 5)

            s1Y = TargetPicSize.Height - 120
            ' Only the maximum and its position are printed here; the minimum line of the screen
            ' version is left out.
            s = "max = " & mv(m.GetUpperBound(0)).ToString("0.000") & " kNm" & ", x = " & MaxStelle.ToString("0.000") & " m"
            gr.DrawString(s, fnt, farbigBrush, farbigRectangleF, Sf)
        End If
        gr.Dispose()
        fnt.Dispose()
        schwarzBrush.Dispose()
        blauBrush.Dispose()
        farbigBrush.Dispose()
        schwarzPen.Dispose()
        blauPen.Dispose()
        farbigHatchBrush.Dispose()
        farbigPen.Dispose()
        Sf.Dispose()
        Return bmp1
    End Function


    ''' <summary>
    ''' The getter returns the internal scaled array. The setter turns, for example, five values
    ''' with l = 4000 into x = 0, 1000, 2000, 3000, 4000 and stores 2,500,000 as 2.5.
    ''' </summary>
    Public Property Momentenverlauf() As Double()
        Get
            Return m
        End Get
        Set(ByVal Value As Double())
            MaxIndex = Value.GetUpperBound(0)
            ReDim m(MaxIndex)
            ReDim x(MaxIndex)

            For index = 0 To MaxIndex
                m(index) = Value(index) / 1000000
                x(index) = index * (l / MaxIndex)
            Next

        End Set
    End Property

    ''' <summary>
    ''' Only stores l; the paint reads it for the horizontal scale and labels, but x is recomputed
    ''' only when Momentenverlauf is set again.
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

    Public ReadOnly Property Grafik() As Bitmap
        Get
            Return bmp
        End Get
    End Property

    Public Property Polygonfarbe() As System.Drawing.Color
        Get
            Return PolCol
        End Get
        Set(ByVal Value As System.Drawing.Color)
            PolCol = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes the larger magnitude of the two ends of a sorted copy: {-6, 2, 5} gives 6. It also
    ''' writes MaxWertFeld.
    ''' </summary>
    Public ReadOnly Property MaximalWertFeld() As Double
        Get
            Dim mv(m.GetUpperBound(0)) As Double
            For i As Integer = 0 To m.GetUpperBound(0)
                mv(i) = m(i)
            Next
            Array.Sort(mv)
            MaxWertFeld = Math.Max(Math.Abs(mv(m.GetUpperBound(0))), Math.Abs(mv(0)))
            Return MaxWertFeld

        End Get
    End Property

    ''' <summary>
    ''' Returns the smallest signed value, not a magnitude: {-6, 2, 5} gives -6, and an all-positive
    ''' {1, 3} gives 1.
    ''' </summary>
    Public ReadOnly Property MaximalWertStuetz() As Double
        Get
            Dim mv(m.GetUpperBound(0)) As Double
            For i As Integer = 0 To m.GetUpperBound(0)
                mv(i) = m(i)
            Next
            Array.Sort(mv)
            MaxWertStuetz = mv(0)
            Return MaxWertStuetz
        End Get
    End Property


    ''' <summary>
    ''' Uses the signed largest value and its first position: m = {0, 4, 4, 0} with l = 3000 gives
    ''' x(1) = 1000, so 1.0. The local MaxIndex hides the field.
    ''' </summary>
    Public ReadOnly Property MaximalStelle() As Double
        Get
            Dim mv(m.GetUpperBound(0)) As Double
            Dim MaxIndex As Integer

            For i As Integer = 0 To m.GetUpperBound(0)
                mv(i) = m(i)
            Next
            Array.Sort(mv)
            MaxWertFeld = mv(m.GetUpperBound(0))
            MaxIndex = Array.IndexOf(m, MaxWertFeld)
            MaxStelle = x(MaxIndex) / 1000
            Return MaxStelle
        End Get
    End Property


    ''' <summary>
    ''' Stored without a range check; only the paint reads it, as a fraction np/200 of the span.
    ''' </summary>
    Public Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal Value As Integer)
            np = Value
        End Set
    End Property

End Class
