Namespace Mathematik
' Zusammenfassung:
'     Das Modul mit dem Gaussalgorithmen
Public Class GaussAlgorithmen

    ' Zusammenfassung:
    '     Gauss-Allgorithmus  Komomatrix enthåelt bereits die Parameter und die zu
    '     lösende Gleichung.
    ' Parameter:
    '   KoMatrix: (Double-Matrix):
    '   Enthält die Parameter der Gleichung. Die Hauptdiagonale muss mit Parametern belegt sein.
    ' ResultVek: (Double-Vektor):
    '   Die Vektoren mit den Resultaten. Die einzelnen Gleichungen können pro Zeile der Matrix
    '   aufgeschrieben werden und nach den Variablen sortiert werden. Am ende jeder Zeile, steht
    '   der Wert des Resultats.
    ' Returns:
    '   Als Rückgabe wird ein Double-Vektor mit den Resultaten übergeben.
    Public Shared Function OrdinaryGauss(ByVal KoMatrix(,) As Double, ByVal ResultVek() As Double) As Double()
        'Argumente auf Plausibilität testen
        If KoMatrix.GetLength(0) <> KoMatrix.GetLength(1) Then Return Nothing
        ' Both arguments are changed in place: KoMatrix ends upper triangular and ResultVek holds
        ' the reduced right side. An empty system passes these checks and then fails when indexing
        ' x(-1).
        If KoMatrix.GetLength(0) <> ResultVek.Length Then Return Nothing

        'Default Werte initialisieren
        Dim lDimension As Integer = ResultVek.Length
        'Resultatvektor dimensiuonieren
        Dim x(lDimension - 1) As Double

        Dim j As Integer
        Dim m As Integer
        Dim k As Double
        Dim Sum As Double

        'Bringt die Matrix in Dreiecksform
        For i As Integer = 0 To lDimension - 2
            For j = i + 1 To lDimension - 1
                ' No rows are swapped. A zero on the diagonal at this step gives Infinity or NaN
                ' in Double arithmetic, not an exception.
                k = KoMatrix(j, i) / KoMatrix(i, i)
                ' Set directly to avoid a rounding residue; back substitution never reads below
                ' the diagonal.
                KoMatrix(j, i) = 0
                For m = i + 1 To lDimension - 1
                    KoMatrix(j, m) = KoMatrix(j, m) - k * KoMatrix(i, m)
                Next m
                ResultVek(j) = ResultVek(j) - k * ResultVek(i)
            Next j
        Next i

        'Berechnung des Resultats der letzten Gleichung
        x(lDimension - 1) = ResultVek(lDimension - 1) / KoMatrix(lDimension - 1, lDimension - 1)

        'rückrechnen der Einzelnen Gleichungen auf die Unbekanntln
        For i As Integer = 1 To lDimension - 1
            ' j runs from lDimension - 2 down to 0, so every x(m) with m > j is already known.
            j = lDimension - i - 1
            Sum = 0.0
            For m = j + 1 To lDimension - 1
                Sum = Sum + KoMatrix(j, m) * x(m)
            Next m
            x(j) = (ResultVek(j) - Sum) / KoMatrix(j, j)
        Next i

        Return x
    End Function

    ' Zusammenfassung:
    '   Löst die Tri-Diagonal- und Diagonalmatrizen auf Diese werden z.B. be der Berechnung von splins
    '   verwendet. Da die Dreiecksmatrix nur noch aus einer Hauptdiagonale besteht, kann der Gauss-Algorithmus
    '   vereinfacht werden.
    ' Parameter:
    ' HauptDiagonale:(Einen Vektor) in der Hauptdiagonale stehen noch die Haupt-Werte.
    ' ResultVek: (Double-Vektor):
    '   Die Vektoren mit den Resultaten. Die einzelnen Gleichungen können pro Zeile der Matrix
    '   aufgeschrieben werden und nach den Variablen sortiert werden. Am ende jeder Zeile, steht
    '   der Wert des Resultats.
    Public Shared Function TriDiagonalMatrix(ByVal HauptDiagonale() As Double, ByVal ResultVek() As Double) As Double()
        ' iDimension is the last index, not the length. Only indices 1 to iDimension - 1 are
        ' solved and both ends are fixed at zero, so at least three entries are needed. With two,
        ' x(0) becomes 0/0 = NaN; with one, a(1) throws.
        Dim iDimension As Integer = HauptDiagonale.GetLength(0) - 1
        Dim a(iDimension) As Double
        Dim b(iDimension) As Double
        Dim x(iDimension) As Double

        'Es wird davon ausgegangen, dass beide Vektoren die Selbe Größe haben
        If HauptDiagonale.GetLength(0) <> ResultVek.GetLength(0) Then
            Return Nothing
        End If

        a(1) = HauptDiagonale(1)
        b(1) = ResultVek(1)

        For idx As Integer = 2 To iDimension - 1
            ' The recurrences assume -1 in every sub- and superdiagonal position; a(idx) and
            ' b(idx) are the eliminated diagonal and right side. Example: diagonal entries 4 and 4
            ' give a(1) = 4 and a(2) = 4 - 1/4 = 3.75.
            a(idx) = HauptDiagonale(idx) - 1 / a(idx - 1)
            b(idx) = ResultVek(idx) + b(idx - 1) / a(idx - 1)
        Next idx

        x(0) = 0
        x(iDimension) = 0

        x(iDimension - 1) = b(iDimension - 1) / a(iDimension - 1)

        For idx As Integer = iDimension - 2 To 1 Step -1
            x(idx) = (x(idx + 1) + b(idx)) / a(idx)
        Next idx

        Return x
    End Function

    ' Zusammenfassung:
    ' Da der Gauss als Objekt daher kommt, hat es auch gleich das Resultat zur Verfügung
    Public Class GaussAsObject
        Private A(,) As Double
        Private b() As Double
        Private x() As Double
        Private iDimension As Integer

        Public Sub New()
            ReDim A(2, 2)
            ReDim b(2)
            ReDim x(2)
            iDimension = 2

            For Idx As Integer = 0 To 2
                For Idy As Integer = 0 To 2
                    A(Idx, Idy) = 0.0
                Next Idy
                b(Idx) = 0.0
                x(Idx) = 0.0
            Next Idx
        End Sub

        Public Sub New(ByVal Dimension As Integer)
            ' ReDim takes the upper bound, so Dimension is the last index and the system has
            ' Dimension + 1 unknowns. The parameterless constructor gives 3 by 3.
            ReDim A(Dimension, Dimension)
            ReDim b(Dimension)
            ReDim x(Dimension)

            iDimension = Dimension

            For Idx As Integer = 0 To Dimension
                For Idy As Integer = 0 To Dimension
                    A(Idx, Idy) = 0.0
                Next Idy
                b(Idx) = 0.0
                x(Idx) = 0.0
            Next Idx
        End Sub

        Public Property Dimension() As Integer
            Get
                Return iDimension
            End Get
            Set(ByVal value As Integer)
                ' ReDim without Preserve discards the stored matrix and vectors and leaves zeros.
                ReDim A(value, value)
                ReDim b(value)
                ReDim x(value)
                iDimension = value
            End Set
        End Property

        Public Property KoMatrix() As Double(,)
            Get
                ' Returns the internal array, so changes made through it alter the stored system.
                Return A
            End Get
            Set(ByVal value(,) As Double)
                ' Copies element by element. value needs at least iDimension + 1 rows and columns,
                ' or an IndexOutOfRangeException follows; extra entries are ignored.
                For Idx As Integer = 0 To iDimension
                    For Idy As Integer = 0 To iDimension
                        A(Idx, Idy) = value(Idx, Idy)
                    Next Idy
                Next Idx
            End Set
        End Property

        Public Property ResultVek() As Double()
            Get
                Return b
            End Get
            Set(ByVal value() As Double)
                For Idx As Integer = 0 To iDimension
                    b(Idx) = value(Idx)
                Next Idx
            End Set
        End Property

        Public ReadOnly Property SolveVek() As Double()
            Get
                ' Gauss receives the field arrays themselves, so reading SolveVek reduces A and b
                ' in place. Afterwards KoMatrix and ResultVek return the triangular form, and a
                ' second read gives the same solution because every factor k is then zero.
                Return Gauss(A, b)
            End Get
        End Property

        Private Function Gauss(ByVal A(,) As Double, ByVal b() As Double) As Double()
            'Argumente auf Plausibilität testen
            If A.GetLength(0) <> A.GetLength(1) Then Return Nothing
            If A.GetLength(0) <> b.Length Then Return Nothing

            'Default Werte initialisieren
            Dim lDimension As Integer = b.Length
            'Resultatvektor dimensiuonieren
            Dim x(lDimension - 1) As Double

            Dim j As Integer
            Dim m As Integer
            Dim k As Double
            Dim Sum As Double

            'Bringt die Matrix in Dreiecksform
            For i As Integer = 0 To lDimension - 2
                For j = i + 1 To lDimension - 1
                    k = A(j, i) / A(i, i)
                    A(j, i) = 0
                    For m = i + 1 To lDimension - 1
                        A(j, m) = A(j, m) - k * A(i, m)
                    Next m
                    b(j) = b(j) - k * b(i)
                Next j
            Next i

            'Berechnung des Resultats der letzten Gleichung
            x(lDimension - 1) = b(lDimension - 1) / A(lDimension - 1, lDimension - 1)

            'rückrechnen der Einzelnen Gleichungen auf die Unbekanntln
            For i As Integer = 1 To lDimension - 1
                j = lDimension - i - 1
                Sum = 0.0
                For m = j + 1 To lDimension - 1
                    Sum = Sum + A(j, m) * x(m)
                Next m
                x(j) = (b(j) - Sum) / A(j, j)
            Next i

            Return x
        End Function
    End Class
End Class
End Namespace
