Public Class Ausdruck
    Public Sub New(ByRef MainForm As MainForm)
    End Sub
    Public Sub PrintToPaper()
    End Sub
End Class
