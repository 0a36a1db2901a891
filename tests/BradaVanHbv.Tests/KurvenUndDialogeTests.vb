Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' The curve control of the result tabs and the editor of the user's own timber classes.
''' </summary>
Public Class KurvenUndDialogeTests

    ''' <summary>
    ''' One and a half sine waves over the 201 calculation points of a 6 m span.
    ''' </summary>
    Private Shared Function Sinuskurve() As CurveSketching
        Dim Werte(200) As Double
        For i As Integer = 0 To 200
            Werte(i) = 25000000.0 * Math.Sin(3 * Math.PI * i / 200)
        Next
        Return New CurveSketching With {.CurveRange = 6000, .UnitFactor = 1000000, .Unit = " kNm", .Curve = Werte}
    End Function

    <Fact>
    Public Sub CurveSketching_findet_Enden_Hoch_und_Tiefpunkte()
        ' Peaks at 1/6 and 5/6 of the span, the trough at midspan.
        Assert.Equal(New Integer() {0, 33, 100, 167, 200}, Sinuskurve().CalcTurningPoints())
    End Sub

    <Fact>
    Public Sub CurveSketching_Druckgrafik_hat_die_Groesse_in_mm_bei_300_dpi()
        Using Grafik As Bitmap = Sinuskurve().CreatePrintGraphic(New Size(120, 50))
            Assert.Equal(1417, Grafik.Width)
            Assert.Equal(591, Grafik.Height)
        End Using
    End Sub

    <Fact>
    Public Sub Frm_UserMaterials_speichert_eine_neue_Klasse_in_die_Datei()
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Ordner)
        Dim Pfad As String = Path.Combine(Ordner, "holzwerkstoffe.xml")
        Dim UserData_Dir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "userdata")
        File.Copy(Path.Combine(UserData_Dir, "holzwerkstoffe.xml"), Pfad)
        Dim Sprache As New Sprachdaten("german", UserData_Dir)
        Using Frm As New Frm_UserMaterials(Pfad, "Benutzerwerkstoffe", "Speichern", Sprache)
            Frm.Show()
            Dim Grid As DataGridView = Frm.Controls.Find("DataGridView_Werkstoffe", True)(0)
            ' Typed with a decimal comma, saved with the point that the program reads.
            CType(Grid.DataSource, DataTable).Rows.Add("Eigen2", "30,5", "19", "0.5", "25", "2.7", "4", "12500", "420", "10400", "0.67", "430", "GL")
            CType(Frm.Controls.Find("Btn_Speichern", True)(0), Button).PerformClick()
        End Using

        Dim Gelesen As New DataSet
        Gelesen.ReadXml(Pfad)
        Dim Neu As DataRow = Gelesen.Tables("Benutzerwerkstoffe").Rows(1)
        Assert.Equal("Eigen2", Neu(0))
        Assert.Equal("30.5", Neu("f_m_k"))
        Assert.Equal("GL", Neu("Material"))
        ' The other norms' tables are written back unchanged.
        Assert.Equal("C14", Gelesen.Tables("EN 338").Rows(0)(0))
        Directory.Delete(Ordner, True)
    End Sub

End Class
