<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg_Password
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dlg_Password))
        Me.Lbl_Reginfo = New System.Windows.Forms.Label()
        Me.LinkLbl_password = New System.Windows.Forms.LinkLabel()
        Me.Lbl_InfoOhnePassword = New System.Windows.Forms.Label()
        Me.TbxPassword = New System.Windows.Forms.TextBox()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_Reginfo
        '
        Me.Lbl_Reginfo.Location = New System.Drawing.Point(12, 18)
        Me.Lbl_Reginfo.Name = "Lbl_Reginfo"
        Me.Lbl_Reginfo.Size = New System.Drawing.Size(439, 61)
        Me.Lbl_Reginfo.TabIndex = 0
        Me.Lbl_Reginfo.Text = "Für die Aktivierung der vollständigen Programmversion benötigen Sie ein Passwort." & _
    " Dieses erhalten Sie unter: "
        '
        'LinkLbl_password
        '
        Me.LinkLbl_password.AutoSize = True
        Me.LinkLbl_password.Location = New System.Drawing.Point(12, 66)
        Me.LinkLbl_password.Name = "LinkLbl_password"
        Me.LinkLbl_password.Size = New System.Drawing.Size(174, 13)
        Me.LinkLbl_password.TabIndex = 1
        Me.LinkLbl_password.TabStop = True
        Me.LinkLbl_password.Text = "http://www.supplier.example/software"
        '
        'Lbl_InfoOhnePassword
        '
        Me.Lbl_InfoOhnePassword.AutoSize = True
        Me.Lbl_InfoOhnePassword.Location = New System.Drawing.Point(12, 95)
        Me.Lbl_InfoOhnePassword.Name = "Lbl_InfoOhnePassword"
        Me.Lbl_InfoOhnePassword.Size = New System.Drawing.Size(362, 13)
        Me.Lbl_InfoOhnePassword.TabIndex = 2
        Me.Lbl_InfoOhnePassword.Text = "Sie können das Programm auch ohne Passwort als Demoversion benutzen."
        '
        'TbxPassword
        '
        Me.TbxPassword.Location = New System.Drawing.Point(15, 123)
        Me.TbxPassword.Name = "TbxPassword"
        Me.TbxPassword.Size = New System.Drawing.Size(437, 20)
        Me.TbxPassword.TabIndex = 3
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(336, 161)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(116, 24)
        Me.BtnOK.TabIndex = 4
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Dlg_Password
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 197)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TbxPassword)
        Me.Controls.Add(Me.Lbl_InfoOhnePassword)
        Me.Controls.Add(Me.LinkLbl_password)
        Me.Controls.Add(Me.Lbl_Reginfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Dlg_Password"
        Me.Text = "Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Reginfo As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_password As System.Windows.Forms.LinkLabel
    Friend WithEvents Lbl_InfoOhnePassword As System.Windows.Forms.Label
    Friend WithEvents TbxPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
