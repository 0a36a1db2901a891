Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports PdfSharp.Pdf.IO

''' <summary>
''' Der Knopf "Drucken" der Registerkarte Ausgabe: der Ausdruck des laufenden Programms.
''' </summary>
Public Class AusdruckTests

    <Fact>
    Public Sub Drucken_fuellt_mehrere_Seiten_und_laesst_abgewaehlte_Abschnitte_weg()
        Dim F As MainForm = BradaVan.Hbv.My.MyProject.Forms.MainForm
        If Not F.Visible Then
            F.ExeDir = AppDomain.CurrentDomain.BaseDirectory
            F.UserData_Dir = F.ExeDir & "\userdata"
            F.Show()
        End If
        F.TabControl.SelectedTab = F.TabPage_Ausgabe
        Application.DoEvents()
        Dim Abschnitte As CheckBox() = {F.CheckBox_SchwingungDrucken, F.CheckBox_StbDrucken, F.CheckBox_BrandschutzDrucken, F.CheckBox_SchallschutzDrucken}

        Dim Alle As Integer = Drucken(F)
        For Each Box As CheckBox In Abschnitte
            Box.Checked = False
        Next
        Dim Ohne As Integer = Drucken(F)
        For Each Box As CheckBox In Abschnitte
            Box.Checked = True
        Next

        Assert.True(Ohne > 1)
        Assert.True(Ohne < Alle)
    End Sub

    ''' <summary>
    ''' Klickt "Drucken", schließt die modale Vorschau mit einem Timer und zählt die Seiten des
    ''' PrintSystem als PDF.
    ''' </summary>
    Private Function Drucken(ByVal F As MainForm) As Integer
        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fenster As Form In Application.OpenForms
                                     If TypeOf Fenster Is PrintPreviewForm Then
                                         Uhr.Stop()
                                         Fenster.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        F.Btn_Ausdruck_Drucken.PerformClick()

        Dim Pfad As String = Path.GetTempFileName()
        F.PrintSystem.ExportToPdf(Pfad)
        Return PdfReader.Open(Pfad, PdfDocumentOpenMode.Import).PageCount
    End Function

End Class
