''' <summary>
''' Models a single concentrated force at Position on a simply supported span. Magnitude and
''' position are kept locally, while the remaining load-case data goes to Lastfall, tagged as
''' Enums.Lastart.Einzellast. EinfeldtraegerSchnittgroessen clips the position to the span, computes
''' the reactions by the lever rule and samples moment and shear at 201 points. Shear jumps where
''' the force sits.
''' </summary>
Public Class Einzellast
    Inherits Lastfall

    Private _Betrag As Single
    Private _Position As Single

    Sub New(ByVal Nummer As Integer,
            ByVal Betrag As Single,
            ByVal Position As Single,
            ByVal Montage As Boolean,
            ByVal Kled As Enums.KLED,
            ByVal Kategorie As Integer,
            ByVal Psi0 As Single,
            ByVal Psi1 As Single,
            ByVal Psi2 As Single,
            ByVal Herkunft As String,
            ByVal Stuetzweite As Single,
            ByVal Achsabstand As Single)

        MyBase.New(Nummer,
                   Montage,
                   Kled,
                   Kategorie,
                   Psi0,
                   Psi1,
                   Psi2,
                   Herkunft,
                   Enums.Lastart.Einzellast,
                   Achsabstand,
                   Stuetzweite)

        _Betrag = Betrag
        _Position = Position

    End Sub

    ''' <summary>
    ''' Unlike Betrag, this value is divided by 1000, while the statics below use the raw magnitude
    ''' with no axis-spacing factor.
    ''' </summary>
    Public Overrides ReadOnly Property BetragInkN As Single
        Get
            Return _Betrag / 1000
        End Get
    End Property

    Public Overrides ReadOnly Property Position As Single
        Get
            Return _Position
        End Get
    End Property

    Public Overrides ReadOnly Property Betrag As Single
        Get
            Return _Betrag
        End Get
    End Property

    Public Overrides ReadOnly Property Laenge As Single
        Get
            Return 0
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

            ' Clipping is written back to the field and persists for later reads of Position.
            If _Position > Stuetzweite Then _Position = Stuetzweite

            Dim F As Double
            Dim Abstand_a As Double
            Dim Abstand_b As Double

            F = _Betrag
            Abstand_a = _Position
            Abstand_b = Stuetzweite - _Position


            ' Lever rule: a force of 10 at 2 on a span of 5 gives A = 10*3/5 = 6 and B = 4.
            A = F * Abstand_b / Stuetzweite
            B = F * Abstand_a / Stuetzweite

            Dim Delta_X As Double = Stuetzweite / 200

            For i As Integer = 0 To 200
                X(i) = i * Delta_X

                qy(i) = 0

                ' A sample exactly at the load point falls into the second branch, so it already
                ' reports the shear after the jump, A - F. In the example that shear is -4 and the
                ' moment is 12.
                If _Position > X(i) Then
                    M(i) = A * X(i)
                    VoverG(i) = A
                Else
                    M(i) = A * X(i) - F * (X(i) - Abstand_a)
                    VoverG(i) = A - F
                End If

            Next

            Return New EinfeldtraegerSchnittgroessen(A, B, X, M, VoverG)
        End Get
    End Property

    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Einzellast
        End Get
    End Property

End Class
