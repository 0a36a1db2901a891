''' <summary>
''' Couples a track bar and a text box so a position along a span can be picked either way, with
''' PositionChanged reporting each change. The span (default 4000) is split into Rechenpunkte steps
''' (default 200). Scrolling to step i writes span/steps*i/1000 with two decimals, so step 50 shows
''' 4000/200*50/1000 = 1.00. Typed numbers run the inverse, 200/(4000/1.00/1000) = 50, clamped to
''' the bar's range before rounding to an index. Because writing the text box fires its TextChanged
''' handler, Ort's setter, which divides by 1000, also moves the bar.
''' </summary>
<System.ComponentModel.DefaultEvent("PositionChanged")> _
Public Class Tracker

    Public Sub New()
        InitializeComponent()
        stuetzweite = 4000
        rp = 200
        HBVTracker.Minimum = 0
        HBVTracker.Maximum = 200
        HBVTracker.TickFrequency = 5
    End Sub

    Private stuetzweite As Double
    Private rp As Integer

#Region "Properties"

    Property TraegerStuetzweite() As Double
        Get
            Return stuetzweite
        End Get

        Set(ByVal stz As Double)
            stuetzweite = stz
        End Set

    End Property

    Property PositionsText() As String
        Get
            Return Label_TextPosition.Text
        End Get

        Set(ByVal postext As String)
            Label_TextPosition.Text = postext
        End Set
    End Property

    Property Rechenpunkte() As Integer
        Get
            Return rp
        End Get

        Set(ByVal rechpunkte As Integer)
            rp = rechpunkte
            HBVTracker.Minimum = 0
            HBVTracker.Maximum = rechpunkte
            HBVTracker.TickFrequency = 5
        End Set
    End Property

    Property Ort() As Double
        Get
            Return BradaVan.Hbv.Parsing.ParseDbl(Tbx_Position.Text)
        End Get
        Set(ByVal newOrt As Double)
            If IsNumeric(newOrt) = True Then
                Tbx_Position.Text = (newOrt / 1000).ToString("0.00")
            End If
        End Set
    End Property

    Property IndexPunkt() As Integer
        Get
            Return HBVTracker.Value
        End Get

        Set(ByVal position As Integer)
            HBVTracker.Value = position
        End Set
    End Property

#End Region

#Region "Event"

    Public Delegate Sub PositionChangeDelegate(ByVal sender As Object, ByVal e As EventArgs)

    Public Event PositionChanged As PositionChangeDelegate

#End Region

    Private Sub HBVTracker_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles HBVTracker.Scroll
        Tbx_Position.Text = (stuetzweite / rp * HBVTracker.Value / 1000).ToString("0.00")
        RaiseEvent PositionChanged(Me, New EventArgs)
    End Sub

    Private Sub Tbx_Position_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tbx_Position.TextChanged
        If IsNumeric(Tbx_Position.Text) = True Then
            Dim punkt As Double = rp / (stuetzweite / CDbl(Tbx_Position.Text) / 1000)
            If Double.IsNaN(punkt) OrElse punkt < HBVTracker.Minimum Then punkt = HBVTracker.Minimum
            If punkt > HBVTracker.Maximum Then punkt = HBVTracker.Maximum
            HBVTracker.Value = CInt(punkt)
            RaiseEvent PositionChanged(Me, New EventArgs)
        End If

    End Sub
End Class
