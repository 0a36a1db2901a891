' Tests two building blocks: a Gauss solver against a 2x2 system with a known solution, and a DXF
' writer whose output goes to a temporary ASCII file and is read back. The read-back splits the
' file into group-code and value pairs, finds the LINE entity, and checks its layer and end-point
' values.
Imports BradaVan.Hbv.Mathematik

''' <summary>
''' Die Bausteine, auf denen Eingabe, Statik und DXF-Export ruhen.
''' </summary>
Public Class GrundlagenTests

    <Fact>
    Public Sub OrdinaryGauss_loest_ein_kleines_System()
        ' 2x + y = 5, x + 3y = 10  ->  x = 1, y = 3
        Dim x() As Double = GaussAlgorithmen.OrdinaryGauss(New Double(,) {{2, 1}, {1, 3}}, New Double() {5, 10})
        Assert.Equal(1.0, x(0), 9)
        Assert.Equal(3.0, x(1), 9)
    End Sub

    <Fact>
    Public Sub DxfWriter_schreibt_eine_lesbare_Datei()
        Dim Pfad As String = Path.GetTempFileName()
        Using sw As New StreamWriter(Pfad, False, System.Text.Encoding.ASCII)
            Dim dw As New DxfWriter(sw)
            dw.DxfHeader()
            ' The header section is closed before the entities section opens, and the file ends
            ' with a code-0 EOF pair.
            dw.DxfSectionEnd()
            dw.DxfSectionEntities()
            dw.DxfLine(0, 0, 1000.5, 250, New DxfAttributes("MainLayer", 256, -1, "BYLAYER"))
            dw.DxfSectionEnd()
            dw.DxfString(0, "EOF")
        End Using

        ' Gruppencode und Wert stehen paarweise auf zwei Zeilen.
        Dim Zeilen() As String = File.ReadAllLines(Pfad)
        ' An odd line count would leave a group code without its value.
        Assert.Equal(0, Zeilen.Length Mod 2)
        Dim Paare As New List(Of KeyValuePair(Of Integer, String))
        For i As Integer = 0 To Zeilen.Length - 1 Step 2
            Paare.Add(New KeyValuePair(Of Integer, String)(CInt(Zeilen(i).Trim), Zeilen(i + 1)))
        Next
        Dim Linie As Integer = Paare.FindIndex(Function(p) p.Key = 0 AndAlso p.Value = "LINE")
        Assert.True(Linie > 0)
        ' Only pairs after the LINE marker are searched, so codes 8, 11 and 21 come from that
        ' entity, not from the header. In DXF, 11 and 21 are the end point's x and y.
        Dim Wert = Function(Code As Integer) Paare.Skip(Linie + 1).First(Function(p) p.Key = Code).Value
        Assert.Equal("MainLayer", Wert(8))
        Assert.Equal("1000.50000", Wert(11))
        Assert.Equal("250.00000", Wert(21))
        Assert.Equal("EOF", Paare.Last.Value)
        File.Delete(Pfad)
    End Sub

End Class
