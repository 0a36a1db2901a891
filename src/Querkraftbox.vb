' Draws a shear-force diagram for a span into a bitmap, both on screen through the Paint handler
' of PicBx and at a requested size through CreatePrintGraphic. Values come in through
' Querkraftverlauf, which divides each by 1000 and spreads matching x positions evenly over the
' span Stuetzweite holds at that moment. Both drawing routines scale the span to four fifths of
' the width and the full value range to half the height. They fill the curve as a hatched polygon
' closed against the axis and write the signed extreme value and its position. Nothing is drawn
' while every value is zero.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class Querkraftbox
    Dim Bezeichnung As String = "Querkraftverlauf"
    ''' <summary>
    ''' Both arrays start with 201 zero entries; x stays all zero until Querkraftverlauf is set, so
    ''' the curve only spreads along the span after that setter has run.
    ''' </summary>
    Dim v(200), x(200) As Double
    Dim MaxIndex As Integer
    ''' <summary>
    ''' Span length; axis labels divide it by 1000 and show it in m, so 4000 is labelled 0.0 to 4.0
    ''' m.
    ''' </summary>
    Dim l As Double = 4000
    Dim bmp As Bitmap
    Dim PolCol As Color
    ''' <summary>
    ''' Index into v of the value marked by the dash-dot line on screen.
    ''' </summary>
    Dim np As Integer = 0

#Region "Properties"
    Public Property Querkraftverlauf() As Double()
        Get
            Return v
        End Get
        Set(ByVal Wert As Double())
            ' An array with a single element, or an empty one, leaves v and x unchanged.
            MaxIndex = Wert.GetUpperBound(0)
            If MaxIndex > 0 Then
                ReDim v(MaxIndex), x(MaxIndex)
                For i = 0 To MaxIndex
                    v(i) = Wert(i) / 1000
                    ' Positions use the span at the time of setting; changing Stuetzweite later
                    ' does not move them. With five values and l = 4000 they are 0, 1000, 2000,
                    ' 3000, 4000.
                    x(i) = i * (l / MaxIndex)
                Next
            End If
        End Set
    End Property

    Public Property Stuetzweite() As Double
        Get
            Return l
        End Get
        Set(ByVal Wert As Double)
            l = Wert
        End Set
    End Property

    Public Property caption() As String
        Get
            Return Bezeichnung
        End Get
        Set(ByVal Wert As String)
            Bezeichnung = Wert
        End Set
    End Property

    Public ReadOnly Property Grafik() As Bitmap
        Get
            Return bmp
        End Get
    End Property

    Public Property Polygonfarbe() As Color
        Get
            Return PolCol
        End Get
        Set(ByVal Value As Color)
            PolCol = Value
        End Set
    End Property

    Public ReadOnly Property MaximalWert() As Double
        Get
            ' Sorts a copy so v keeps its order; the last entry is the greatest signed value, so
            ' {-5, 3} gives 3, not 5.
            Dim w As Double, AbsMoment(v.GetUpperBound(0)) As Double
            For i = 0 To v.GetUpperBound(0)
                AbsMoment(i) = v(i)
            Next
            Array.Sort(AbsMoment) : w = AbsMoment(v.GetUpperBound(0))
            Return w
        End Get
    End Property

    Public Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal Value As Integer)
            np = Value
        End Set
    End Property
#End Region

    Private Sub PicBx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBx.Paint
        ' A new bitmap is made on every paint, and the one before is released. Grafik returns the
        ' one from the last paint.
        If bmp IsNot Nothing Then bmp.Dispose()
        ' The bitmap takes the control's size at the moment of painting.
        bmp = New Bitmap(PicBx.Width, PicBx.Height)
        LblBezeichnung.Text = caption
        Dim g As Graphics = Graphics.FromImage(bmp) : g.Clear(Color.Transparent)
        Dim x1, y1, x2, y2 As Integer, FMyax, FMc, dxges As Double
        Dim Br_Bl, Br_Bla, Br_pol As Brush
        Dim Pe_Bl, Pe_Bla As Pen, BR_Sc As Brush
        Br_Bl = New SolidBrush(Color.Black) : Br_Bla = New SolidBrush(Color.Blue)
        Br_pol = New SolidBrush(PolCol)
        Pe_Bl = New Pen(Color.Black) : Pe_Bla = New Pen(Color.Blue)
        BR_Sc = New HatchBrush(Drawing.Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        Dim Pe_sc As New Pen(PolCol)
        Dim myFont = Me.Font
        ' Pktar holds the axis start, one point per value and a closing point back on the axis, so
        ' upper bound + 3 points.
        Dim MyAbs(v.GetUpperBound(0)) As Double, Pktar(v.GetUpperBound(0) + 2) As Point
        Dim MaxPos As Double, MyF As New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
        Dim Str2 As String, SFt As New StringFormat
        SFt.LineAlignment = StringAlignment.Far : SFt.Alignment = StringAlignment.Far
        Dim Pen_Np As Pen

        For i = 0 To v.GetUpperBound(0)
            MyAbs(i) = v(i)
        Next
        ' After sorting, MyAbs(0) is the smallest value and the last entry the largest.
        Array.Sort(MyAbs)
        ' Total range between both extremes, e.g. min -12 and max 8 give 20; it is zero only when
        ' every value is zero, which skips all drawing and leaves the control without an image.
        FMc = Math.Abs(MyAbs(v.GetUpperBound(0))) + Math.Abs(MyAbs(0))
        LblBezeichnung.BackColor = PicBx.BackColor
        Pen_Np = New Pen(Color.Black)
        Pen_Np.DashStyle = Drawing2D.DashStyle.DashDot

        If FMc <> 0 Then
            ' Pixels per span unit so the span fills 4/5 of the width: width 500 and span 4000
            ' give 0.1, a 400 px axis from x1 = 50 to x2 = 450.
            dxges = (bmp.Width * 4) / 5 / Stuetzweite
            ' Pixels per value unit so the full range takes half the height; positive values are
            ' drawn below the axis since y grows downward.
            FMyax = (bmp.Height * 1) / 2 / FMc
            x1 = bmp.Width / 2 - dxges * Stuetzweite / 2 : y1 = bmp.Height / 2
            x2 = x1 + dxges * Stuetzweite : y2 = y1
            g.DrawLine(Pe_Bl, x1 - 3, y1, x2 + 3, y2)
            For i = 0 To 4
                g.DrawLine(Pe_Bl, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 - 3, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 + 3)
                g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", myFont, Br_Bl, CInt(x1 + (i * dxges * Stuetzweite / 4)) - 4, y1 - 20)
            Next
            ' The marker sits at the position of value np along the span, however many values
            ' were set.
            g.DrawLine(Pen_Np, CSng(x1 + (dxges * Stuetzweite * np / v.GetUpperBound(0))), 0, CSng(x1 + (dxges * Stuetzweite * np / v.GetUpperBound(0))), Me.PicBx.Height)
            ' Axis and ticks are drawn again here, over the marker line.
            g.DrawLine(Pe_Bl, x1 - 3, y1, x2 + 3, y2)
            For i = 0 To 4 ' unterteilung
                g.DrawLine(Pe_Bl, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 - 3, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 + 3)
                g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", myFont, Br_Bl, CInt(x1 + (i * dxges * Stuetzweite / 4)) - 4, y1 - 20)
            Next

            Pktar(0).X = x1 : Pktar(0).Y = y1
            For i As Integer = 1 To v.GetUpperBound(0) + 1
                ' 1.Stern ist der Auflager Punkt
                Pktar(i).X = x1 + dxges * x(i - 1)
                Pktar(i).Y = y1 + FMyax * v(i - 1)
            Next
            ' Drops back vertically onto the axis under the last value so FillPolygon closes along
            ' the axis.
            Pktar(v.GetUpperBound(0) + 2).X = Pktar(v.GetUpperBound(0) + 1).X
            Pktar(v.GetUpperBound(0) + 2).Y = y1
            g.DrawPolygon(Pe_sc, Pktar) : g.FillPolygon(BR_Sc, Pktar) 'Polygon
            ' waerte finden
            If Math.Abs(MyAbs(0)) > Math.Abs(MyAbs(v.GetUpperBound(0))) Then
                ' The signed value with the larger magnitude is kept, so min -12 and max 8 give
                ' -12; it sets the length of both end bars.
                FMc = MyAbs(0)
            Else
                FMc = MyAbs(v.GetUpperBound(0))
            End If

            ' x-achse
            x1 = bmp.Width / 2 - dxges * Stuetzweite / 2 : x2 = x1
            ' The left end bar runs from the axis to the extreme value's height; with FMc = -12.3
            ' it goes upward and is labelled with Math.Ceiling, "-12.0".
            y1 = bmp.Height / 2 : y2 = Math.Ceiling(FMyax * FMc) + y1
            g.DrawLine(Pe_Bl, x1, y1 - 3, x2, y2 + 3) : g.DrawLine(Pe_Bl, x1 - 2, y2, x1 + 2, y2) ' min oberste achse
            g.DrawString(Math.Ceiling(FMc).ToString("0.0"), myFont, Br_Bl, x1 - 20, y2 - 5) ' min oberster wert
            ' The right bar is mirrored to the other side of the axis, and its label is the
            ' negated ceiling, "12.00" in that example.
            y2 = CInt(bmp.Height / 2) - CInt(Math.Ceiling(FMyax * FMc)) - 3
            x2 = x1 + CInt(dxges * Stuetzweite)
            g.DrawLine(Pe_Bl, x2, y1 - 3, x2, y2) : g.DrawLine(Pe_Bl, x2 - 2, y2, x2 + 2, y2)
            g.DrawString((-Math.Ceiling(FMc)).ToString("0.00"), myFont, Br_Bl, x2 + 2, y2 + 3)
            ' caption und max Max. moment
            y1 = bmp.Height - 30
            If Math.Abs(MyAbs(0)) > Math.Abs(MyAbs(v.GetUpperBound(0))) Then
                FMc = MyAbs(0)
            Else
                FMc = MyAbs(v.GetUpperBound(0))
            End If
            ' IndexOf finds the first entry of v equal to FMc; it always matches because FMc was
            ' copied from v. The position is divided by 1000 like the axis labels.
            MaxPos = x(Array.IndexOf(v, FMc)) / 1000
            Str2 = "max = " & FMc.ToString("0.000") & " kN, x = " & MaxPos.ToString("0.000") & " m"
            ' MyF with SFt places the text at the bottom right corner, 5 px in from each edge; y1
            ' set above is not used for it.
            g.DrawString(Str2, myFont, Br_pol, MyF, SFt)
            ' The bitmap is shown on the control only when something was drawn.
            e.Graphics.DrawImage(bmp, 0, 0)

        End If
        g.Dispose() : SFt.Dispose() : Pen_Np.Dispose() : Pe_sc.Dispose()
        Br_Bl.Dispose() : Br_Bla.Dispose() : Br_pol.Dispose() : BR_Sc.Dispose()
        Pe_Bl.Dispose() : Pe_Bla.Dispose()
    End Sub

    ''' <summary>
    ''' Repeats the screen layout on a white bitmap of its own, with a 36 pt Arial font, a 4 px axis
    ''' pen and 15 px end bars, but without the np marker line. The caller receives the bitmap and
    ''' must dispose it; it is separate from Grafik.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        ' Each side is divided by this factor before the bitmap is made, so 100 becomes about 1181
        ' px; Size stores integers, so the result is rounded.
        TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667
        TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667

        Dim tgBmp As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim g As Graphics = Graphics.FromImage(tgBmp)
        Dim x1, y1, x2, y2 As Integer, FMyax, FMc, dxges As Double
        Dim Br_Bl, Br_Bla, Br_pol As Brush, Pe_Bl, Pe_Bla As Pen, BR_Sc As Brush
        LblBezeichnung.Text = caption
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Br_Bl = New SolidBrush(Color.Black) : Br_Bla = New SolidBrush(Color.Blue)
        Br_pol = New SolidBrush(PolCol)
        Pe_Bl = New Pen(Color.Black) : Pe_Bla = New Pen(Color.Blue)
        BR_Sc = New HatchBrush(Drawing.Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        Dim Pe_sc As New Pen(PolCol)
        Dim myFont As New System.Drawing.Font("Arial", 36)
        Dim MyAbs(v.GetUpperBound(0)) As Double, Pktar(v.GetUpperBound(0) + 2) As Point
        Dim MaxPos As Double, MyF As New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim Str2 As String, SFt As New StringFormat
        SFt.LineAlignment = StringAlignment.Far : SFt.Alignment = StringAlignment.Far

        For i = 0 To v.GetUpperBound(0)
            MyAbs(i) = v(i)
        Next
        Array.Sort(MyAbs)
        FMc = Math.Abs(MyAbs(v.GetUpperBound(0))) + Math.Abs(MyAbs(0))
        LblBezeichnung.BackColor = PicBx.BackColor

        If FMc <> 0 Then
            dxges = (TargetPicSize.Width * 4) / 5 / Stuetzweite
            FMyax = (TargetPicSize.Height * 1) / 2 / FMc
            x1 = TargetPicSize.Width / 2 - dxges * Stuetzweite / 2 : y1 = TargetPicSize.Height / 2
            x2 = x1 + dxges * Stuetzweite : y2 = y1
            Pe_Bl.Width = 4
            g.DrawLine(Pe_Bl, x1 - 3, y1, x2 + 3, y2)
            For i = 0 To 4
                g.DrawLine(Pe_Bl, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 - 3, CSng(x1 + (i * dxges * Stuetzweite / 4)), y1 + 3)
                g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", myFont, Br_Bl, CInt(x1 + (i * dxges * Stuetzweite / 4)) - 4, y1 - 20)
            Next
            ' punkte übertragen

            Pktar(0).X = x1 : Pktar(0).Y = y1
            For i = 1 To v.GetUpperBound(0) + 1
                Pktar(i).X = x1 + dxges * x(i - 1)
                Pktar(i).Y = y1 + FMyax * v(i - 1)
            Next
            Pktar(v.GetUpperBound(0) + 2).X = Pktar(v.GetUpperBound(0) + 1).X
            Pktar(v.GetUpperBound(0) + 2).Y = y1
            g.DrawPolygon(Pe_sc, Pktar) : g.FillPolygon(BR_Sc, Pktar) 'Polygon
            ' waerte finden
            If Math.Abs(MyAbs(0)) > Math.Abs(MyAbs(v.GetUpperBound(0))) Then
                FMc = MyAbs(0)
            Else
                FMc = MyAbs(v.GetUpperBound(0))
            End If

            ' x-achse
            x1 = TargetPicSize.Width / 2 - dxges * Stuetzweite / 2 : x2 = x1
            y1 = TargetPicSize.Height / 2 : y2 = Math.Ceiling(FMyax * FMc) + y1
            ' End bars reach 15 px past both ends to suit the larger bitmap, while tick marks keep
            ' the 3 px of the screen version.
            g.DrawLine(Pe_Bl, x1, y1 - 15, x2, y2 + 15) : g.DrawLine(Pe_Bl, x1 - 15, y2, x1 + 15, y2) ' min oberste achse
            g.DrawString(Math.Ceiling(FMc).ToString("0.0"), myFont, Br_Bl, x1 - 20, y2 - 5) ' min oberster wert
            y2 = CInt(TargetPicSize.Height / 2) - CInt(Math.Ceiling(FMyax * FMc)) - 3
            x2 = x1 + CInt(dxges * Stuetzweite)
            g.DrawLine(Pe_Bl, x2, y1 - 15, x2, y2) : g.DrawLine(Pe_Bl, x2 - 15, y2, x2 + 15, y2)
            g.DrawString((-Math.Ceiling(FMc)).ToString("0.00"), myFont, Br_Bl, x2 + 2, y2 + 3)
            ' caption und max Max. moment
            y1 = TargetPicSize.Height - 120
            If Math.Abs(MyAbs(0)) > Math.Abs(MyAbs(v.GetUpperBound(0))) Then
                FMc = MyAbs(0)
            Else
                FMc = MyAbs(v.GetUpperBound(0))
            End If
            MaxPos = x(Array.IndexOf(v, FMc)) / 1000
            Str2 = "max = " & FMc.ToString("0.000") & " kN, x = " & MaxPos.ToString("0.000") & " m"
            g.DrawString(Str2, myFont, Br_pol, MyF, SFt)
        End If

        g.Dispose() : myFont.Dispose() : SFt.Dispose() : Pe_sc.Dispose()
        Br_Bl.Dispose() : Br_Bla.Dispose() : Br_pol.Dispose() : BR_Sc.Dispose()
        Pe_Bl.Dispose() : Pe_Bla.Dispose()
        Return tgBmp
    End Function
End Class
