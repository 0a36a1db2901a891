Public Class Dlg_Password
    ''' <summary>
    ''' Stays Nothing until OK is clicked; an empty box yields an empty string, so check
    ''' DialogResult first.
    ''' </summary>
    Public pass As String 'Passwort als Rückgabewert

    ''' <summary>Konstruktor</summary>
    ''' <param name="PassWordDlgInfo">Text auf dem Label 'Lbl_Reginfo'</param>
    ''' <param name="InfoOhnePassword">Text auf dem Label 'Lbl_InfoOhnePassword'</param>
    ''' <param name="PasswordLink">Text auf dem LinkLabel 'LinkLbl_password'</param>
    Public Sub New(ByVal PassWordDlgInfo As String, ByVal InfoOhnePassword As String, ByVal PasswordLink As String)
        MyBase.New()
        'Call InitializeComponent from generated code
        Me.InitializeComponent()

        'Verschieben der Texte, da Designer nicht mit Sonderzeichen arbeitet
        Lbl_Reginfo.Text = PassWordDlgInfo
        Lbl_InfoOhnePassword.Text = InfoOhnePassword
        ' The link text is also what the click handler opens, so it must be a URL the shell can
        ' start.
        LinkLbl_password.Text = PasswordLink
    End Sub


    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        pass = TbxPassword.Text
        ' Setting DialogResult closes a dialog shown with ShowDialog; pass is set first so it is
        ' ready then.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub LinkLbl_password_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_password.LinkClicked

        Try
            'First, visit the link
            'Start the default Web browser app and load the link in the Text property
            System.Diagnostics.Process.Start(LinkLbl_password.Text)

            'Then, set the link as a visited link
            LinkLbl_password.LinkVisited = True
        Catch
            'An error has occured because there is an error with the path or 
            'the system does not have a Web browser installed.
            MsgBox("Internet connection error!", MsgBoxStyle.Exclamation)

        End Try
    End Sub


    Private Sub Dlg_Password_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BringToFront()
    End Sub
End Class
