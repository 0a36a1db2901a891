' Stands in for DevExpress.XtraPrinting: a plain modal preview that shows the pages as images,
' one at a time, and prints them through PrintDocument where a printer is installed.
Imports System.Drawing.Printing

Public Class PrintPreviewForm
    Private ReadOnly _ps As PrintingSystem
    Private _page As Integer

    Friend Sub New(ByVal PrintSystem As PrintingSystem)
        InitializeComponent()
        _ps = PrintSystem
        PrintControl = New PrintControl(Me)
        ShowPage(0)
    End Sub

    Public ReadOnly Property PrintControl As PrintControl

    Private Sub ShowPage(ByVal Index As Integer)
        If _ps.PageCount = 0 Then Return
        _page = System.Math.Max(0, System.Math.Min(Index, _ps.PageCount - 1))
        Dim old As Image = PictureBox_Page.Image
        PictureBox_Page.Image = _ps.PageImage(_page)
        If old IsNot Nothing Then old.Dispose()
        Lbl_Page.Text = (_page + 1) & " / " & _ps.PageCount
    End Sub

    Private Sub Btn_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Previous.Click
        ShowPage(_page - 1)
    End Sub

    Private Sub Btn_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Next.Click
        ShowPage(_page + 1)
    End Sub

    Private Sub Btn_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Print.Click
        Print()
    End Sub

    ''' <summary>
    ''' Prints every page on the default printer; with no printer installed the form says so.
    ''' </summary>
    Friend Sub Print()
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            Lbl_Note.Text = "No printer is installed: nothing was printed."
            Return
        End If
        Using doc As New PrintDocument()
            doc.DefaultPageSettings.Landscape = _ps.PageSettings.Landscape
            For Each size As PaperSize In doc.PrinterSettings.PaperSizes
                If size.Kind = _ps.PageSettings.PaperKind Then doc.DefaultPageSettings.PaperSize = size
            Next
            Dim n As Integer = 0
            AddHandler doc.PrintPage, Sub(s As Object, ev As PrintPageEventArgs)
                                          Using bmp As Bitmap = _ps.PageImage(n)
                                              ev.Graphics.DrawImage(bmp, ev.PageBounds)
                                          End Using
                                          n += 1
                                          ev.HasMorePages = n < _ps.PageCount
                                      End Sub
            doc.Print()
        End Using
        Lbl_Note.Text = _ps.PageCount & " page(s) sent to the printer."
    End Sub
End Class

''' <summary>
''' Carries the commands of the preview.
''' </summary>
Public Class PrintControl
    Private ReadOnly _form As PrintPreviewForm

    Friend Sub New(ByVal Form As PrintPreviewForm)
        _form = Form
    End Sub

    Public Sub ExecCommand(ByVal Command As PrintingSystemCommand)
        If Command = PrintingSystemCommand.Print Then _form.Print()
    End Sub
End Class
