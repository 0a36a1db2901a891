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

    <Fact>
    Public Sub Dlg_Empfehlungen_zeigt_die_Empfehlungen_der_Datei()
        ' Aufbau wie in MainForm: Text der Sprache, dann die Werte der Tabelle "ec".
        Dim Werte As New DataTable
        Werte.Columns.Add(" ")
        Werte.Columns.Add("w inst")
        Werte.Columns.Add("w net,fin")
        Werte.Columns.Add("w fin")
        For Each dr As DataRow In LadeDaten("empfehlungen.xml").Tables("ec").Rows
            Werte.Rows.Add(dr.Item("english"), dr.Item(0), dr.Item(1), dr.Item(2))
        Next
        Using Dlg As New Dlg_Empfehlungen(Werte)
            Assert.NotNull(Dlg.Icon)
            Assert.Same(Werte, CType(Dlg.Controls(0), DataGrid).DataSource)
        End Using
        Assert.Equal("l/300 - l/500", Werte.Rows(0)(1))
    End Sub

    <Fact>
    Public Sub Hinweisfenster_oeffnen_mit_ihren_Ressourcen()
        Using Frm As New Frm_HinweisBrandschutz
            Assert.Contains("REI 60", Frm.Controls("Lbl_HinweisBrandschutz").Text)
        End Using
        Using Frm As New Frm_HinweisVerbinderOpti
            Assert.NotNull(Frm.Icon)
        End Using
        Using Dlg As New Dlg_Password("Info", "Demo", "http://localhost/")
            Assert.NotNull(Dlg.Icon)
        End Using
    End Sub

End Class
