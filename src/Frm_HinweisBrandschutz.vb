''' <summary>
''' Form that closes itself when its OK button is clicked, with no other handlers.
''' </summary>
Public Class Frm_HinweisBrandschutz

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Me.Close()
    End Sub
End Class
