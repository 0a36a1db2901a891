' Draws normal-stress diagrams for a composite cross-section made of a concrete slab, a formwork
' gap and a timber beam, all scaled to the picture height, with a stress polygon for the slab and
' one for the beam at a single check point. Callers set HbvSystem, the three per-point arrays and
' NachweispunktIndex first. The paint handler and CreatePrintGraphic then read these shared
' fields. The paint handler redraws a cached bitmap that Grafik exposes, while CreatePrintGraphic
' builds a separate white-background bitmap enlarged from the requested size. The default indexed
' property computes the timber utilisation at the same check point from the same arrays.
Imports System.Drawing

Public Class Sigmabox
    Inherits System.Windows.Forms.UserControl

    'Userdefined
    Private Bezeichnung As String = "Normalspannungen"
    ''' <summary>
    ''' Normal force per point, indices 0 to 200. The paint loops read all 201 entries and also use
    ''' this array's upper bound to index the sorted 201-element arrays, so a replacement must have
    ''' exactly 201 elements or painting throws.
    ''' </summary>
    Private ng(200) As Double
    ''' <summary>
    ''' Timber bending moment per point, read at every index 0 to 200 when painting and at np for
    ''' the check-point values, so it needs at least 201 entries.
    ''' </summary>
    Private mh(200) As Double
    ''' <summary>
    ''' Concrete bending moment per point, with the same 201-entry requirement as mh.
    ''' </summary>
    Private mb(200) As Double
    ''' <summary>
    ''' Owned by the control and disposed at the start of the next paint, so a Bitmap obtained
    ''' through Grafik becomes unusable once the control repaints.
    ''' </summary>
    Private bmp As Bitmap
    Private PolColH As Color = Color.Blue
    Private PolColB As Color = Color.Red
    ''' <summary>
    ''' Read by the paint handler and CreatePrintGraphic. If it is unset, painting silently draws
    ''' nothing, while CreatePrintGraphic throws a NullReferenceException.
    ''' </summary>
    Private traegerSystem As HbvTraeger
    Private MaxMoment, MaxNormalkraft, MaxStelle As Double
    Private RandspHolz, RandspBeton As Double
    Private sigR_Holz(200), sigR_Beton(200) As Double
    ''' <summary>
    ''' Check-point index used for sig(0..3) and the utilisation. It must lie within 0..200.
    ''' </summary>
    Private np As Integer

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Property HbvSystem() As HbvTraeger
        Get
            Return traegerSystem
        End Get
        Set(ByVal Value As HbvTraeger)
            traegerSystem = Value
        End Set
    End Property

    Public Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal Value As Integer)
            np = Value
        End Set
    End Property

    ''' <summary>
    ''' Arrays are reference types, so this stores the caller's array itself. Later changes made by
    ''' the caller show up on the next paint without another Set.
    ''' </summary>
    Public Property BiegemomentHolz() As Double()
        Get
            Return mh
        End Get
        Set(ByVal Value As Double())
            mh = Value
        End Set
    End Property

    Public Property BiegemomentBeton() As Double()
        Get
            Return mb
        End Get
        Set(ByVal Value As Double())
            mb = Value
        End Set
    End Property

    Public Property Gurtnormalkraft() As Double()
        Get
            Return ng
        End Get
        Set(ByVal Value As Double())
            ng = Value
        End Set
    End Property

    Public Property Caption() As String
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

    Public Property PolygonfarbeHolz() As Color
        Get
            Return PolColH
        End Get
        Set(ByVal Value As Color)
            PolColH = Value
        End Set
    End Property

    Public Property PolygonfarbeBeton() As Color
        Get
            Return PolColB
        End Get
        Set(ByVal Value As Color)
            PolColB = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the larger of the top-edge and bottom-edge timber utilisation in percent at point
    ''' np, using this control's mh and ng and only the section values of HbvSys. Top: -M/Wy_o over
    ''' bending strength plus N/A over compressive strength. Bottom: M/Wy_u over bending strength
    ''' plus N/A over tensile strength. Example for EC5 with kmod 1, Sigma_Bk 26, Wy 1, mh 10 and ng
    ''' 0: the design strength is 26/1.3 = 20, so top is -0.5, bottom is 0.5, and the result is 50.
    ''' </summary>
    Default Public ReadOnly Property SpannungsauslastungHolz(ByVal HbvSys As HbvTraeger, ByVal Norm As Enums.Bemessungsnormen, ByVal kmod As Double) As Double
        Get
            Dim sigR_Holz_o, sigR_Holz_u As Double
            ' For DIN1052_2004 and EC5 the strengths are scaled by kmod/1.3, and both branches are
            ' identical. SIA_265 uses the strengths directly and ignores kmod. Any other value
            ' leaves both edges at 0 and returns 0.
            Select Case Norm
                Case Enums.Bemessungsnormen.DIN1052_2004
                    sigR_Holz_o = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / ((kmod * HbvSys.Holzbalken.Sigma_Bk) / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_c_0_k / 1.3)
                    sigR_Holz_u = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / ((kmod * HbvSys.Holzbalken.Sigma_Bk) / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_t_0_k / 1.3)
                Case Enums.Bemessungsnormen.EC5
                    sigR_Holz_o = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / ((kmod * HbvSys.Holzbalken.Sigma_Bk) / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_c_0_k / 1.3)
                    sigR_Holz_u = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / ((kmod * HbvSys.Holzbalken.Sigma_Bk) / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_t_0_k / 1.3)
                Case Enums.Bemessungsnormen.SIA_265
                    sigR_Holz_o = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / HbvSys.Holzbalken.Sigma_Bk + ng(np) / HbvSys.Holzbalken.Balkenflaeche / HbvSys.Holzbalken.Sigma_c_0_k
                    sigR_Holz_u = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / HbvSys.Holzbalken.Sigma_Bk + ng(np) / HbvSys.Holzbalken.Balkenflaeche / HbvSys.Holzbalken.Sigma_t_0_k
            End Select
            Return Math.Max(sigR_Holz_o, sigR_Holz_u) * 100.0!
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds bmp on every paint, releasing the one before, so Grafik returns whatever was drawn
    ''' last. Any exception, for example from an unset HbvSystem or a short array, is swallowed and
    ''' nothing is shown.
    ''' </summary>
    Private Sub PicBx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBx.Paint
        Try
            If bmp IsNot Nothing Then bmp.Dispose()
            ' The bitmap matches the current picture box size. A zero width or height makes the
            ' constructor throw, which the Catch below absorbs.
            bmp = New Bitmap(PicBx.Width, PicBx.Height)
            LblBezeichnung.Text = Caption
            LblBezeichnung.BackColor = PicBx.BackColor
            'Bitmap graphic
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Transparent)
            
            Dim Baseline, Offset, X1, X2, Y1, Y2 As Integer
            Dim sigma, Mass, SigMax As Double
            Dim Brush_3 As Brush = New SolidBrush(Color.Black)
            Dim Brush_4 As Brush = New SolidBrush(Color.Gray)
            Dim Brush_5 As Brush = New SolidBrush(Color.BurlyWood)
            'Holz
            Dim Brush_6 As Brush = New SolidBrush(PolColH)
            Dim Penden_2 As Pen = New Pen(PolColH)
            'Beton
            Dim Brush_7 As Brush = New SolidBrush(PolColB)
            Dim Penden_3 As Pen = New Pen(PolColB)
            'Schraffen
            Dim Brush_10 As Brush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Vertical, PolColH, Color.Transparent)
            Dim Brush_11 As Brush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Vertical, PolColB, Color.Transparent)
            Dim PenSchwarz As Pen = New Pen(Color.Black)
            Dim Pen_1 As Pen = New Pen(PicBx.BackColor)
            Dim Penma As Pen = New Pen(Color.Black)
            Dim F As Font = Font
            Dim sig(3), sig_tmp, sig_tmp2 As Double
            Dim Polp(4) As Point
            Dim r As New RectangleF(0.0!, 0.0!, bmp.Width - 5, bmp.Height - 5)
            Dim Frmt_1 As New StringFormat
            Frmt_1.LineAlignment = StringAlignment.Far
            Frmt_1.Alignment = StringAlignment.Far
            ' Integer assignment of a Double quotient rounds to the nearest pixel. For example,
            ' width 250 gives a left margin of 25.
            X1 = bmp.Width * 1 / 10
            Y1 = bmp.Height * 1 / 6
            ' Pixels per unit of section height, chosen so slab, formwork and beam together fill
            ' two thirds of the height. For example, height 300 and a total thickness of 0.4 give
            ' 200 / 0.4 = 500 px per unit.
            Mass = (((bmp.Height * 2) / 3) / (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
            g.FillRectangle(Brush_4, X1, Y1, CSng(bmp.Width * 1 / 8), CSng(Mass * traegerSystem.BetonPlatte.Plattendicke))
            g.DrawRectangle(PenSchwarz, X1, Y1, CSng(bmp.Width * 1 / 8), CSng(Mass * traegerSystem.BetonPlatte.Plattendicke))
            ' Skips the slab and the formwork gap, so the beam rectangle begins below an empty
            ' band of formwork height.
            Y1 += CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke))
            g.FillRectangle(Brush_5, X1, Y1, CSng(bmp.Width * 1 / 8), CSng(Mass * traegerSystem.Holzbalken.Balkenhoehe))
            g.DrawRectangle(PenSchwarz, X1, Y1, CSng(bmp.Width * 1 / 8), CSng(Mass * traegerSystem.Holzbalken.Balkenhoehe))
            'SchwerLinie
            Penma.DashStyle = Drawing2D.DashStyle.DashDot
            X1 = bmp.Width * 1 / 10
            Y1 = bmp.Height * 1 / 6
            X2 = X1
            Y2 = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
            ' The line is drawn first in the background colour so that the gaps in the dash-dot
            ' line drawn next show background rather than the section fill.
            g.DrawLine(Pen_1, X1, Y1 - 5, X2, Y2 + 5)
            g.DrawLine(Penma, X1, Y1 - 5, X2, Y2 + 5)
            'WasserLinien
            Penma.DashStyle = Drawing2D.DashStyle.Dash
            'Belastung
            X1 = bmp.Width * 1 / 10 + bmp.Width * 1 / 8
            Y1 = bmp.Height * 1 / 6
            X2 = X1 + CInt(bmp.Width * 5 / 8)
            Y2 = Y1
            g.DrawLine(Penma, X1, Y1, X2, Y2)
            'Beton
            Y1 += CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke))
            Y2 = Y1
            g.DrawLine(Penma, X1, Y1, X2, Y2)
            'Schalung
            Y1 += CInt(Mass * (traegerSystem.Schalungsdicke))
            Y2 = Y1
            g.DrawLine(Penma, X1, Y1, X2, Y2)
            'Holz
            Y1 += CInt(Mass * (traegerSystem.Holzbalken.Balkenhoehe))
            Y2 = Y1
            g.DrawLine(Penma, X1, Y1, X2, Y2)
            'Schwerlinie
            Penma.DashStyle = Drawing2D.DashStyle.DashDotDot
            ' Vertical zero axis of the stress diagram at 6/10 of the width. Both polygons below
            ' are anchored on this X.
            X1 = bmp.Width * 1 / 10 + bmp.Width * 1 / 2
            Y1 = bmp.Height * 1 / 6
            X2 = X1
            Y2 = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
            g.DrawLine(Penma, X1, Y1 - 8, X2, Y2 + 8)
            'Spannungen
            Dim Betonspannungen(200), Holzspannungen(200) As Double
            Dim i As Integer
            ' Collects one concrete and one timber stress per point over all 201 points to find
            ' the scale. Concrete uses +ng here, while sig(0..1) below use -ng.
            For i = 0 To 200
                Betonspannungen(i) = ((mb(i) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) + (ng(i) / traegerSystem.BetonPlatte.Eff_Plattenflaeche))
                Holzspannungen(i) = ((mh(i) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_u) + (ng(i) / traegerSystem.Holzbalken.Balkenflaeche))
            Next i
            ' After an ascending sort the last element is the largest signed value, so SigMax is
            ' the greater of the two arrays' maxima rather than the largest magnitude.
            Array.Sort(Betonspannungen)
            Array.Sort(Holzspannungen)
            SigMax = Math.Max(Betonspannungen(ng.GetUpperBound(0)), Holzspannungen(ng.GetUpperBound(0)))
            ' sig(0) and sig(1) are the slab top and bottom stresses at np, with the normal force
            ' taken as negative in the slab. sig(2) and sig(3) are the beam top and bottom
            ' stresses, with the normal force taken as positive in the beam.
            sig(0) = (-mb(np) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) - ng(np) / traegerSystem.BetonPlatte.Eff_Plattenflaeche
            sig(1) = (mb(np) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) - ng(np) / traegerSystem.BetonPlatte.Eff_Plattenflaeche
            sig(2) = (-mh(np) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_o) + ng(np) / traegerSystem.Holzbalken.Balkenflaeche
            sig(3) = (mh(np) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_u) + ng(np) / traegerSystem.Holzbalken.Balkenflaeche
            ' With SigMax at zero the scale would be infinite and CInt would overflow, so the
            ' polygons and labels are skipped and only the section is shown.
            If SigMax <> 0 Then
                ' Pixels per stress unit, so a stress equal to SigMax spans a quarter of the
                ' width. CInt rounds to whole pixels. Width 400 with SigMax 10 gives 10, while
                ' width 400 with SigMax 200 gives 0.5, which rounds to 0 and flattens the
                ' polygons.
                sigma = CInt(bmp.Width * 1 / 4 / SigMax)
                'Beton
                X1 = CInt(bmp.Width * 1 / 10) + CInt(bmp.Width * 1 / 2)
                Y1 = bmp.Height * 1 / 6
                ' Five points close the shape: the axis at the slab top, the top stress, the
                ' bottom stress, the axis at the slab bottom, then back to the start. Positive
                ' stresses plot to the left of the axis.
                Polp(0).X = X1
                Polp(0).Y = Y1
                Polp(1).X = X1 - CInt(sigma * sig(0))
                Polp(1).Y = Polp(0).Y
                Polp(2).X = Polp(0).X - CInt(sigma * sig(1))
                Polp(2).Y = Polp(1).Y + CInt(Mass * traegerSystem.BetonPlatte.Plattendicke)
                Polp(3).X = X1
                Polp(3).Y = Polp(2).Y
                Polp(4).X = Polp(0).X
                Polp(4).Y = Polp(0).Y
                g.DrawPolygon(Penden_3, Polp)
                g.FillPolygon(Brush_11, Polp)
                ' Labels sit at fixed pixel offsets from the polygon corners, 10 px above the top
                ' and 35 px left of the bottom.
                g.DrawString(sig(0).ToString("0.00"), Font, Brush_7, Polp(1).X, Polp(1).Y - 10)
                g.DrawString(sig(1).ToString("0.00"), Font, Brush_7, Polp(2).X - 35, Polp(2).Y - 5)
                'Holz
                Polp(0).X = X1
                ' Y1 still holds the section top from above, so the beam polygon starts one
                ' slab-plus-formwork height lower, level with the beam rectangle.
                Polp(0).Y = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke))
                Polp(1).X = X1 - CInt(sigma * sig(2))
                Polp(1).Y = Polp(0).Y
                Polp(2).X = X1 - CInt(sigma * sig(3))
                Polp(2).Y = Polp(0).Y + CInt(Mass * traegerSystem.Holzbalken.Balkenhoehe)
                Polp(3).X = X1
                Polp(3).Y = Polp(2).Y
                Polp(4).X = Polp(0).X
                Polp(4).Y = Polp(0).Y
                g.DrawPolygon(Penden_2, Polp)
                g.FillPolygon(Brush_10, Polp)
                g.DrawString(sig(2).ToString("0.00"), Font, Brush_6, Polp(1).X, Polp(1).Y - 5)
                g.DrawString(sig(3).ToString("0.00"), Font, Brush_6, Polp(2).X - 35, Polp(2).Y)
            End If

            ' The finished bitmap is copied onto the control's surface. If anything above threw,
            ' neither this copy nor the disposals below run.
            e.Graphics.DrawImage(bmp, 0, 0)
            g.Dispose()
            Brush_3.Dispose()
            Brush_4.Dispose()
            Brush_5.Dispose()
            Brush_6.Dispose()
            Brush_7.Dispose()
            Brush_10.Dispose()
            Brush_11.Dispose()
            Penden_2.Dispose()
            Penden_3.Dispose()
            PenSchwarz.Dispose()
            Pen_1.Dispose()
            Penma.Dispose()
            Frmt_1.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the screen drawing onto a new bitmap that the caller owns and must dispose. It uses
    ''' a white background, high-quality smoothing, a 36-point Arial label font and a longer 20 px
    ''' overhang on the section axis. It leaves bmp untouched, has no Try, and so lets exceptions
    ''' such as an unset HbvSystem reach the caller.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        ' Size is a structure passed ByVal, so only this copy is enlarged. For example, a width of
        ' 100 becomes 1181 after rounding to Integer.
        TargetPicSize.Width /= 0.08466666666666667
        TargetPicSize.Height /= 0.08466666666666667
        Dim pic As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim g As Graphics = Graphics.FromImage(pic)
        ' Only the label control is updated, and its text is not drawn into the returned bitmap.
        LblBezeichnung.Text = Caption
        LblBezeichnung.BackColor = PicBx.BackColor

        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Dim Baseline, Offset, X1, X2, Y1, Y2 As Integer
        Dim sigma, Mass, SigMax As Double
        Dim Brush_3 As Brush = New SolidBrush(Color.Black)
        Dim Brush_4 As Brush = New SolidBrush(Color.Gray)
        Dim Brush_5 As Brush = New SolidBrush(Color.BurlyWood)
        'Holz
        Dim Brush_6 As Brush = New SolidBrush(PolColH)
        Dim Penden_2 As Pen = New Pen(PolColH)
        'Beton
        Dim Brush_7 As Brush = New SolidBrush(PolColB)
        Dim Penden_3 As Pen = New Pen(PolColB)
        'Schraffen
        Dim Brush_10 As Brush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Vertical, PolColH, Color.Transparent)
        Dim Brush_11 As Brush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Vertical, PolColB, Color.Transparent)
        Dim PenSchwarz As Pen = New Pen(Color.Black)
        Dim Pen_1 As Pen = New Pen(Color.White)
        Dim Penma As Pen = New Pen(Color.Black)
        ' A private font is created here and disposed at the end, unlike the paint handler, which
        ' uses the control's own Font.
        Dim F As Font = New Font("Arial", 36.0!)
        Dim sig(3), sig_tmp, sig_tmp2 As Double
        Dim Polp(4) As Point
        Dim r As New RectangleF(0.0!, 0.0!, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim Frmt_1 As New StringFormat
        Frmt_1.LineAlignment = StringAlignment.Far
        Frmt_1.Alignment = StringAlignment.Far
        X1 = TargetPicSize.Width * 1 / 10
        Y1 = TargetPicSize.Height * 1 / 6
        Mass = (((TargetPicSize.Height * 2) / 3) / (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
        g.FillRectangle(Brush_4, X1, Y1, CSng(TargetPicSize.Width * 1 / 8), CSng(Mass * traegerSystem.BetonPlatte.Plattendicke))
        g.DrawRectangle(PenSchwarz, X1, Y1, CSng(TargetPicSize.Width * 1 / 8), CSng(Mass * traegerSystem.BetonPlatte.Plattendicke))
        Y1 += CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke))
        g.FillRectangle(Brush_5, X1, Y1, CSng(TargetPicSize.Width * 1 / 8), CSng(Mass * traegerSystem.Holzbalken.Balkenhoehe))
        g.DrawRectangle(PenSchwarz, X1, Y1, CSng(TargetPicSize.Width * 1 / 8), CSng(Mass * traegerSystem.Holzbalken.Balkenhoehe))
        'SchwerLinie
        Penma.DashStyle = Drawing2D.DashStyle.DashDot
        X1 = TargetPicSize.Width * 1 / 10
        Y1 = TargetPicSize.Height * 1 / 6
        X2 = X1
        Y2 = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
        ' The overhang is 20 px here instead of the 5 px on screen, to suit the larger print
        ' bitmap.
        g.DrawLine(Pen_1, X1, Y1 - 20, X2, Y2 + 20)
        g.DrawLine(Penma, X1, Y1 - 20, X2, Y2 + 20)
        'WasserLinien
        Penma.DashStyle = Drawing2D.DashStyle.Dash
        'Belastung
        X1 = TargetPicSize.Width * 1 / 10 + TargetPicSize.Width * 1 / 8
        Y1 = TargetPicSize.Height * 1 / 6
        X2 = X1 + CInt(TargetPicSize.Width * 5 / 8)
        Y2 = Y1
        g.DrawLine(Penma, X1, Y1, X2, Y2)
        'Beton
        Y1 += CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke))
        Y2 = Y1
        g.DrawLine(Penma, X1, Y1, X2, Y2)
        'Schalung
        Y1 += CInt(Mass * (traegerSystem.Schalungsdicke))
        Y2 = Y1
        g.DrawLine(Penma, X1, Y1, X2, Y2)
        'Holz
        Y1 += CInt(Mass * (traegerSystem.Holzbalken.Balkenhoehe))
        Y2 = Y1
        g.DrawLine(Penma, X1, Y1, X2, Y2)
        'Schwerlinie
        Penma.DashStyle = Drawing2D.DashStyle.DashDotDot
        X1 = TargetPicSize.Width * 1 / 10 + TargetPicSize.Width * 1 / 2
        Y1 = TargetPicSize.Height * 1 / 6
        X2 = X1
        Y2 = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke + traegerSystem.Holzbalken.Balkenhoehe))
        g.DrawLine(Penma, X1, Y1 - 8, X2, Y2 + 8)
        'Spannungen
        Dim Betonspannungen(200), Holzspannungen(200) As Double
        Dim i As Integer
        For i = 0 To 200
            Betonspannungen(i) = ((mb(i) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) + (ng(i) / traegerSystem.BetonPlatte.Eff_Plattenflaeche))
            Holzspannungen(i) = ((mh(i) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_u) + (ng(i) / traegerSystem.Holzbalken.Balkenflaeche))
        Next i
        Array.Sort(Betonspannungen)
        Array.Sort(Holzspannungen)
        ' Same scale source as on screen: the largest signed stress over all 201 points, found at
        ' the upper bound of the sorted arrays.
        SigMax = Math.Max(Betonspannungen(ng.GetUpperBound(0)), Holzspannungen(ng.GetUpperBound(0)))
        sig(0) = (-mb(np) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) - ng(np) / traegerSystem.BetonPlatte.Eff_Plattenflaeche
        sig(1) = (mb(np) / traegerSystem.BetonPlatte.PlattenWiderstand_Wy) - ng(np) / traegerSystem.BetonPlatte.Eff_Plattenflaeche
        sig(2) = (-mh(np) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_o) + ng(np) / traegerSystem.Holzbalken.Balkenflaeche
        sig(3) = (mh(np) / traegerSystem.Holzbalken.BalkenWiderstand_Wy_u) + ng(np) / traegerSystem.Holzbalken.Balkenflaeche
        ' The same zero guard as on screen applies, so a zero SigMax yields a bitmap with only the
        ' section and its lines.
        If SigMax <> 0 Then
            ' The scale is computed against the enlarged width, so the polygons keep the same
            ' proportions as on screen.
            sigma = CInt(TargetPicSize.Width * 1 / 4 / SigMax)
            'Beton
            X1 = CInt(TargetPicSize.Width * 1 / 10) + CInt(TargetPicSize.Width * 1 / 2)
            Y1 = TargetPicSize.Height * 1 / 6
            Polp(0).X = X1
            Polp(0).Y = Y1
            Polp(1).X = X1 - CInt(sigma * sig(0))
            Polp(1).Y = Polp(0).Y
            Polp(2).X = Polp(0).X - CInt(sigma * sig(1))
            Polp(2).Y = Polp(1).Y + CInt(Mass * traegerSystem.BetonPlatte.Plattendicke)
            Polp(3).X = X1
            Polp(3).Y = Polp(2).Y
            Polp(4).X = Polp(0).X
            Polp(4).Y = Polp(0).Y
            g.DrawPolygon(Penden_3, Polp)
            g.FillPolygon(Brush_11, Polp)
            ' The label offsets stay at the screen's pixel values while the text is 36-point, so
            ' labels sit closer to the polygon corners relative to their size.
            g.DrawString(sig(0).ToString("0.00"), F, Brush_7, Polp(1).X, Polp(1).Y - 10)
            g.DrawString(sig(1).ToString("0.00"), F, Brush_7, Polp(2).X - 35, Polp(2).Y - 5)
            'Holz
            Polp(0).X = X1
            Polp(0).Y = Y1 + CInt(Mass * (traegerSystem.BetonPlatte.Plattendicke + traegerSystem.Schalungsdicke))
            Polp(1).X = X1 - CInt(sigma * sig(2))
            Polp(1).Y = Polp(0).Y
            Polp(2).X = X1 - CInt(sigma * sig(3))
            Polp(2).Y = Polp(0).Y + CInt(Mass * traegerSystem.Holzbalken.Balkenhoehe)
            Polp(3).X = X1
            Polp(3).Y = Polp(2).Y
            Polp(4).X = Polp(0).X
            Polp(4).Y = Polp(0).Y
            g.DrawPolygon(Penden_2, Polp)
            g.FillPolygon(Brush_10, Polp)
            g.DrawString(sig(2).ToString("0.00"), F, Brush_6, Polp(1).X, Polp(1).Y - 5)
            g.DrawString(sig(3).ToString("0.00"), F, Brush_6, Polp(2).X - 35, Polp(2).Y)
        End If

        ' All drawing objects are released before the bitmap is returned. The bitmap itself is not
        ' disposed here.
        g.Dispose()
        F.Dispose()
        Brush_3.Dispose()
        Brush_4.Dispose()
        Brush_5.Dispose()
        Brush_6.Dispose()
        Brush_7.Dispose()
        Brush_10.Dispose()
        Brush_11.Dispose()
        Penden_2.Dispose()
        Penden_3.Dispose()
        PenSchwarz.Dispose()
        Pen_1.Dispose()
        Penma.Dispose()
        Frmt_1.Dispose()
        Return pic
    End Function


End Class
