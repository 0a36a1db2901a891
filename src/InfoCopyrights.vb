''' <summary>
''' The about box of Hilfe › Info: program name and version with its date, in the language of the
''' main window.
''' </summary>
Public Class InfoCopyrights

    Private Sub InfoCopyrights_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = MainForm.Sprache.TabPage_Info
        Lbl_Programm.Text = MainForm.Sprache.Splash_Programmbezeichnung
        Lbl_Version.Text = MainForm.Sprache.Splash_Version & " " & MainForm.Version
    End Sub

End Class
