''' <summary>
''' Draws a percentage bar in PictureBox1: Value is kept as a whole number, and each paint fills a
''' bar proportional to it and centers the Caption and percent text over it.
''' </summary>
Public Class EtaPanel

    Public Sub New()
        InitializeComponent()
    End Sub

    Private wert As Integer
    Private bezeichnung As String
    Public Property Value() As Double
        Get
            Return wert
        End Get
        Set(ByVal Value As Double)
            If IsNumeric(Value) Then
                Try
                    ' CInt rounds half to even, so 42.5 is stored as 42; a value outside Integer
                    ' range throws, and the Catch stores 0 instead.
                    wert = CInt(Value)
                Catch
                    wert = 0
                End Try
            End If
        End Set
    End Property
    Public Property Caption() As String
        Get
            Return bezeichnung
        End Get
        Set(ByVal Value As String)
            bezeichnung = Value
        End Set
    End Property

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        Dim gr As Graphics = e.Graphics
        Dim schriftfarbe As Brush = New SolidBrush(Color.Black)
        Dim stift As Pen = New Pen(Color.Black)
        Dim hoehe As Integer = Me.PictureBox1.Height
        ' Scales the percent to the box width, e.g. 50 in a 200-pixel box gives a 100-pixel bar.
        Dim breite As Integer = CInt((wert * Me.PictureBox1.Width) / 100)
        Dim schriftart As Font = Me.Font
        Dim sf As StringFormat = New StringFormat
        Dim strPercent As String = ""

        strPercent = Caption & " " & wert.ToString & " %"

        sf.Alignment = StringAlignment.Center

        Dim pinsel As System.Drawing.Brush
        ' Any value above 100 paints the bar red; 100 or less paints it green.
        If wert > 100 Then
            pinsel = New SolidBrush(Color.Red)
        Else
            pinsel = New SolidBrush(Color.Green)
        End If
        gr.FillRectangle(pinsel, 0, 0, breite, hoehe)


        ' With Center alignment, x marks the text's middle, so half the width centers it; 3 is a
        ' fixed top offset.
        gr.DrawString(strPercent, schriftart, schriftfarbe, CInt(Me.PictureBox1.Width / 2), 3, sf)
        pinsel.Dispose()
        sf.Dispose()
        stift.Dispose()
        schriftfarbe.Dispose()
    End Sub
End Class
