Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports PdfSharp.Pdf.IO

''' <summary>
''' Der Ausdruck: Kopf und Fuß auf jeder Seite, die Tabellen über die Seiten verteilt.
''' </summary>
Public Class DruckTests

    <Fact>
    Public Sub ResultPlot_verteilt_Tabellen_ganz_auf_die_Seiten_des_PDF()
        Dim ps As New PrintingSystem
        ps.Graph.PageUnit = GraphicsUnit.Millimeter
        ps.PageSettings.LeftMargin = 35
        ps.PageSettings.RightMargin = 30
        ps.PageSettings.TopMargin = 40
        ps.PageSettings.BottomMargin = 80
        Dim Kopf As New RichTextBox With {.Text = "Ingenieurbüro" & vbLf & "Hauptstraße 1"}
        ' Nach ToRtf öffnet Print keinen Dialog.
        Dim Plot As New ResultPlotHBV5(ps, New Bitmap(60, 20), New Bitmap(60, 16), True, Kopf, "Projekt HBV", "1", Enums.ExportOptionen.ToRtf, "Seite", "von", "6.1.1")
        Plot.Add(New PrintingTextComent With {.FreierText = "Nachweise"})

        ' Je Tabelle etwa 140 mm: zwei passen nicht auf eine Seite, und keine wird geteilt.
        For t As Integer = 1 To 3
            Dim Tabelle As New DataTable("Tabelle " & t)
            Tabelle.Columns.Add("Nr")
            Tabelle.Columns.Add("Nachweis")
            For i As Integer = 1 To 30
                Tabelle.Rows.Add(i.ToString, "Biegung")
            Next
            Plot.Add(New PrintingTable(Tabelle) With {.RowCount = 30, .StepRows = 1})
        Next
        Plot.Print()

        Dim Pfad As String = Path.GetTempFileName()
        ps.ExportToPdf(Pfad)
        Assert.Equal(3, PdfReader.Open(Pfad, PdfDocumentOpenMode.Import).PageCount)
    End Sub

End Class
