Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Die mitgelieferten Datendateien aus userdata\ und die Formulare, die ihre Ressourcen brauchen.
''' </summary>
Public Class DatenTests

    ' Der Build kopiert userdata\ des Programms auch neben die Tests.
    Private Shared ReadOnly UserData_Dir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "userdata")

    Private Shared Function LadeDaten(ByVal Datei As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(UserData_Dir, Datei))
        Return ds
    End Function

    <Fact>
    Public Sub Sprachdaten_laedt_jede_Sprachspalte()
        Dim Texte As DataTable = LadeDaten("languages20250116.xml").Tables(0)
        ' ReadXml behält die Leerzeichen im Schlüssel und an seinem Ende.
        Dim Schluessel = Texte.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        Assert.Contains("Schwingung_Fersenauftritt ", Schluessel)
        Assert.Contains("String_Ausnutzung Schraubenumrissflaeche", Schluessel)
        For Each Sprache As String In {"german", "english", "french", "italian", "polish", "spanish", "czech"}
            Dim s As New Sprachdaten(Sprache, UserData_Dir)
            Dim Zeile As DataRow = Texte.Select("Key = 'MenuItem_Neu'")(0)
            Assert.Equal(CStr(Zeile(Sprache)), s.MenuItem_new)
            Assert.False(String.IsNullOrWhiteSpace(s.Schwingung_Fersenauftritt))
        Next
    End Sub

    <Fact>
    Public Sub Betonplatte_nimmt_die_Festigkeitsklasse_aus_den_Betondaten()
        Dim Beton As DataSet = LadeDaten("betonwerkstoffe.xml")
        Dim Platte As New Betonplatte(Enums.Beton.C30_37, Beton, Enums.StbNormen.EC2, 120, 1000, 6000, 1.0, True)
        Assert.Equal("C30/37", Platte.Festigkeitsklasse)
        Assert.Equal(30.0, Platte.fck)
        Assert.Equal(37.0, Platte.fck_cube)
        Assert.Equal(2.9, Platte.fctm)
        Assert.Equal(30.0 * 0.85 / 1.5, Platte.fcd, 9)
        ' Jede Stahlbetonnorm findet ihre Tabelle (Namen mit Leerzeichen und Doppelpunkt).
        For Each Norm As Enums.StbNormen In {Enums.StbNormen.SIA_261, Enums.StbNormen.NTC_2008, Enums.StbNormen.DIN1045}
            Assert.Equal(30.0, New Betonplatte(Enums.Beton.C30_37, Beton, Norm, 120, 1000, 6000, 1.0, True).fck)
        Next
    End Sub

    ''' <summary>
    ''' Die Zeilen der Omega-Tabelle als Zahlen: mue_Eds, omega, ...
    ''' </summary>
    Public Function Omegatabelle() As List(Of Double())
        Return LadeDaten("omegatabellen.xml").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray.Select(Function(v) ParseDbl(v)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub OmegaVerfahren_interpoliert_zwischen_zwei_Tabellenzeilen()
        Dim Platte As New Betonplatte(Enums.Beton.C20_25, LadeDaten("betonwerkstoffe.xml"), Enums.StbNormen.EC2, 200, 1000, 6000, 1.0, True)
        Dim Bemessung As New Stahlbetonbemessung(LadeDaten("omegatabellen.xml"), Nothing, Enums.Bemessungsnormen.EC5, Platte)
        ' mue_Eds = 0.105 liegt mitten zwischen den Zeilen 0.10 (omega 0.1057) und 0.11 (omega 0.1170).
        Dim d As Double = 170
        Bemessung.OmegaVerfahren(0.105 * Platte.EffPlattenbreite * d ^ 2 * Platte.fcd, 0.0, 0.0, d)
        Assert.Equal(0.105, Bemessung.MueEds, 9)
        Assert.Equal((0.1057 + 0.117) / 2, Bemessung.Omega, 9)
    End Sub

    ''' <summary>
    ''' Eine Tabelle einer Datendatei, wie die Tests sie zum Vergleich lesen.
    ''' </summary>
    Public Function Tabelle(ByVal Datei As String, Optional ByVal Name As String = Nothing) As DataTable
        Dim ds As DataSet = LadeDaten(Datei)
        Return If(Name Is Nothing, ds.Tables(0), ds.Tables(Name))
    End Function

End Class
