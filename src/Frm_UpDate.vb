Public Class Frm_UpDate

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' The label text is both shown and opened, so editing it changes the target; LinkVisited
        ' is set only if the start succeeds.
        Try
            'First, visit the link
            'Start the default Web browser app and load the link in the Text property
            System.Diagnostics.Process.Start(LinkLabel1.Text)

            'Then, set the link as a visited link
            LinkLabel1.LinkVisited = True
        Catch
            'An error has occured because there is an error with the path or 
            'the system does not have a Web browser installed.
            MsgBox("Internet connection error!", MsgBoxStyle.Exclamation)

        End Try
    End Sub

    Private Sub Frm_UpDate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BringToFront()
    End Sub
End Class
