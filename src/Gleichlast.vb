''' <summary>
''' Models a constant line load over the whole simply supported span. The constructor passes the
''' load-case data to Lastfall, tagged as Enums.Lastart.Gleichlast, and keeps only the magnitude.
''' Position and Laenge report 0 because the load has no start or extent of its own.
''' EinfeldtraegerSchnittgroessen derives symmetric reactions and samples the parabolic moment and
''' linear shear at 201 points.
''' </summary>
Public Class Gleichlast
    Inherits Lastfall

    Private _Betrag As Single

    Sub New(ByVal Nummer As Integer,
            ByVal Betrag As Single,
            ByVal MontageLast As Boolean,
            ByVal Kled As Enums.KLED,
            ByVal Kategorie As Integer,
            ByVal Psi0 As Single,
            ByVal Psi1 As Single,
            ByVal Psi2 As Single,
            ByVal Herkunft As String,
            ByVal Stuetzweite As Single,
            ByVal Achsabstand As Single)

        MyBase.New(Nummer,
                   MontageLast,
                   Kled,
                   Kategorie,
                   Psi0,
                   Psi1,
                   Psi2,
                   Herkunft,
                   Enums.Lastart.Gleichlast,
                   Achsabstand,
                   Stuetzweite)

        _Betrag = Betrag

    End Sub

    Public Overrides ReadOnly Property Betrag As Single
        Get
            Return _Betrag
        End Get
    End Property
    Public Overrides ReadOnly Property BetragInkN As Single
        Get
            Return _Betrag
        End Get
    End Property

    Public Overrides ReadOnly Property EinfeldtraegerSchnittgroessen As BradaVan.Hbv.EinfeldtraegerSchnittgroessen
        Get
            Dim A As Double
            Dim B As Double
            Dim X(200) As Double
            Dim V(200) As Double
            Dim M(200) As Double
            Dim VoverG(200) As Double
            Dim qy(200) As Double

            ' Each reaction is half the total load, using the intensity scaled by axis spacing and
            ' divided by 1000, the same value the sampling loop uses.
            A = Betrag * Balkenachsbstand / 1000 * Stuetzweite / 2
            B = Betrag * Balkenachsbstand / 1000 * Stuetzweite / 2

            Dim Delta_X As Double = Stuetzweite / 200

            For i As Integer = 0 To 200
                X(i) = i * Delta_X
                qy(i) = Betrag * Balkenachsbstand / 1000

                ' The moment peaks at midspan. For q 2 over span 6, A = 6 and M(3) = 18 - 9 = 9,
                ' which is q*L²/8, while the shear passes through zero there.
                M(i) = A * X(i) - qy(i) * X(i) ^ 2 / 2
                VoverG(i) = A - qy(i) * X(i)
            Next

            Return New EinfeldtraegerSchnittgroessen(A, B, X, M, VoverG)
        End Get
    End Property

    Public Overrides ReadOnly Property Position As Single
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Laenge As Single
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Gleichlast
        End Get
    End Property

End Class
