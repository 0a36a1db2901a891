''' <summary>
''' Shared helpers that return the largest or smallest element of a one-dimensional Double or
''' Integer array, each first copying the input so the caller's array is never reordered; the
''' overloads with an Index argument find the maximum by sorting, the others by a linear scan.
''' </summary>
Public Class Feldoperationen

    Public Shared Function Feldmaximum(ByRef feld() As Double, ByRef Index As Integer) As Double

        ' GetUpperBound(0) is the last index, −1 for an empty array, in which case reading
        ' Hilfsfeld(Anzahl) throws IndexOutOfRangeException.
        Dim Anzahl As Integer = feld.GetUpperBound(0)
        Dim Hilfsfeld(0 To Anzahl) As Double
        For i As Integer = 0 To Anzahl
            Hilfsfeld(i) = feld(i)
        Next

        ' Ascending sort of the copy, so its last element is the maximum.
        Array.Sort(Hilfsfeld)

        Feldmaximum = Hilfsfeld(Anzahl)
    End Function
    Public Shared Function Feldmaximum(ByRef feld() As Integer, ByRef Index As Integer) As Integer
        Dim Anzahl As Integer = feld.GetUpperBound(0)
        Dim Hilfsfeld(0 To Anzahl) As Integer
        For i As Integer = 0 To Anzahl
            Hilfsfeld(i) = feld(i)
        Next

        Array.Sort(Hilfsfeld)

        Feldmaximum = Hilfsfeld(Anzahl)
    End Function
    Public Shared Function Feldmaximum(ByRef feld() As Double) As Double
        Dim Anzahl As Integer = feld.GetUpperBound(0)
        Dim Hilfsfeld(0 To Anzahl) As Double
        For i As Integer = 0 To Anzahl
            Hilfsfeld(i) = feld(i)
        Next
        ' Linear scan starting from the first element; an empty array makes Hilfsfeld(0) throw.
        Feldmaximum = Hilfsfeld(0)
        For i As Integer = 1 To Anzahl
            If Hilfsfeld(i) > Feldmaximum Then
                Feldmaximum = Hilfsfeld(i)
            End If
        Next
    End Function
    Public Shared Function Feldmaximum(ByRef feld() As Integer) As Integer
        Dim Anzahl As Integer = feld.GetUpperBound(0)
        Dim Hilfsfeld(0 To Anzahl) As Integer
        For i As Integer = 0 To Anzahl
            Hilfsfeld(i) = feld(i)
        Next
        Feldmaximum = Hilfsfeld(0)
        For i As Integer = 1 To Anzahl
            If Hilfsfeld(i) > Feldmaximum Then
                Feldmaximum = Hilfsfeld(i)
            End If
        Next
    End Function
    Public Shared Function Feldminimum(ByRef feld() As Double) As Double
        Dim Anzahl As Integer = feld.GetUpperBound(0)
        Dim Hilfsfeld(0 To Anzahl) As Double
        For i As Integer = 0 To Anzahl
            Hilfsfeld(i) = feld(i)
        Next

        Array.Sort(Hilfsfeld)

        ' After the ascending sort index 0 holds the minimum, e.g. {3, −1, 7} gives −1.
        Feldminimum = Hilfsfeld(0)
    End Function


End Class
