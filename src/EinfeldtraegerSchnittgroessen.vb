''' <summary>
''' Groups the scalars A and B with the arrays x, M and V; the constructor stores the passed arrays
''' themselves, not copies.
''' </summary>
Public Structure EinfeldtraegerSchnittgroessen
    Dim x() As Double
    Dim M() As Double
    Dim V() As Double
    Dim A As Double
    Dim B As Double
    Public Sub New(ByVal A As Double, ByVal B As Double, ByVal x() As Double, ByVal M() As Double, ByVal V() As Double)
        Me.A = A
        Me.B = B
        Me.M = M
        Me.V = V
        Me.x = x
    End Sub
End Structure
