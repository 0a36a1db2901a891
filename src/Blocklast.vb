''' <summary>
''' Models a load of constant intensity acting over one segment of a simply supported span, starting
''' at Position and running for Laenge. The constructor passes the shared load-case data to
''' Lastfall, tagged as Enums.Lastart.Blocklast, and keeps magnitude, start and length locally.
''' EinfeldtraegerSchnittgroessen first clips the segment to the span. It then derives both support
''' reactions, samples bending moment and shear at 201 evenly spaced points, and returns them as an
''' EinfeldtraegerSchnittgroessen.
''' </summary>
Public Class Blocklast
    Inherits Lastfall

    Private _Betrag As Single
    Private _Laenge As Single
    Private _Position As Single

    Sub New(ByVal Nummer As Integer,
            ByVal Betrag As Single,
            ByVal Position As Single,
            ByVal Laenge As Single,
            ByVal Montage As Boolean,
            ByVal Kled As Enums.KLED,
            ByVal Kategorie As Integer,
            ByVal Psi0 As Single,
            ByVal Psi1 As Single,
            ByVal Psi2 As Single,
            ByVal Herkunft As String,
            ByVal Stuetzweite As Single,
            ByVal Achsabstand As Single)

        ' The base call takes Achsabstand before Stuetzweite, the reverse of this constructor's
        ' parameter order.
        MyBase.New(Nummer,
                   Montage,
                   Kled,
                   Kategorie,
                   Psi0,
                   Psi1,
                   Psi2,
                   Herkunft,
                   Enums.Lastart.Blocklast,
                   Achsabstand,
                   Stuetzweite)

        _Betrag = Betrag
        _Laenge = Laenge
        _Position = Position

    End Sub

    ''' <summary>
    ''' Returns the stored magnitude unscaled, the same value as Betrag.
    ''' </summary>
    Public Overrides ReadOnly Property BetragInkN As Single
        Get
            Return _Betrag
        End Get
    End Property

    Public Overrides ReadOnly Property Position As Single
        Get
            Return _Position
        End Get
    End Property

    Public Overrides ReadOnly Property Laenge As Single
        Get
            Return _Laenge
        End Get
    End Property

    Public Overrides ReadOnly Property Betrag As Single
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

            ' Clipping is written back into the fields, so a load reaching past the span stays
            ' shortened for every later read of Position and Laenge. The second check reads the
            ' start that has already been clipped.
            If _Position > Stuetzweite Then _Position = Stuetzweite
            If _Laenge + _Position > Stuetzweite Then _Laenge = Stuetzweite - Position

            Dim q As Double
            Dim Abstand_a As Double
            Dim c As Double
            Dim l As Double
            Dim l_ges As Double

            ' The intensity is scaled by the beam axis spacing and divided by 1000 before any
            ' statics use it.
            q = _Betrag * Balkenachsbstand / 1000

            Abstand_a = _Position
            c = Stuetzweite - _Position - _Laenge
            l = _Laenge
            l_ges = Stuetzweite


            ' The reactions come from moment equilibrium, with c as the unloaded length beyond the
            ' segment. For example, span 10, start 2, length 4 and q 3 give c = 4, A = 7.2 and B =
            ' 4.8, which sum to q*l = 12.
            A = q * l * (2 * c + l) / 2 / l_ges
            B = q * l * (2 * Abstand_a + l) / 2 / l_ges

            Dim Delta_X As Double = Stuetzweite / 200

            For i As Integer = 0 To 200
                X(i) = i * Delta_X

                qy(i) = q

                ' There are three regions. Before the segment only A acts. Inside it, the partial
                ' load adds a quadratic term to the moment. After it, the full resultant q*l acts
                ' at the segment's midpoint.
                If X(i) < Abstand_a Then
                    M(i) = A * X(i)
                    VoverG(i) = A
                ElseIf X(i) < Abstand_a + l Then
                    M(i) = A * X(i) - 1 / 2 * q * (X(i) - Abstand_a) ^ 2
                    VoverG(i) = A - q * (X(i) - Abstand_a)
                Else
                    M(i) = A * X(i) - q * l * (X(i) - Abstand_a - 1 / 2 * l)
                    VoverG(i) = A - q * l
                End If

            Next

            Return New EinfeldtraegerSchnittgroessen(A, B, X, M, VoverG)
        End Get
    End Property

    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Blocklast
        End Get
    End Property

End Class
