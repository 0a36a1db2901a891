Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The start window is the default instance of MainForm, which other classes read as
        ''' MainForm.Sprache and MainForm.HbvTraeger.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BradaVan.Hbv.MainForm
        End Sub

    End Class

End Namespace
