<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HinweisVerbinderOpti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HinweisVerbinderOpti))
        Me.CheckBox_DontShowAgain = New System.Windows.Forms.CheckBox()
        Me.Lbl_Hinweis = New System.Windows.Forms.Label()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBox_DontShowAgain
        '
        Me.CheckBox_DontShowAgain.AutoSize = True
        Me.CheckBox_DontShowAgain.Location = New System.Drawing.Point(12, 140)
        Me.CheckBox_DontShowAgain.Name = "CheckBox_DontShowAgain"
        Me.CheckBox_DontShowAgain.Size = New System.Drawing.Size(276, 17)
        Me.CheckBox_DontShowAgain.TabIndex = 0
        Me.CheckBox_DontShowAgain.Text = "Diesen Hinweis beim nächsten mal nicht mehr zeigen"
        Me.CheckBox_DontShowAgain.UseVisualStyleBackColor = True
        '
        'Lbl_Hinweis
        '
        Me.Lbl_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Hinweis.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Hinweis.Name = "Lbl_Hinweis"
        Me.Lbl_Hinweis.Size = New System.Drawing.Size(558, 110)
        Me.Lbl_Hinweis.TabIndex = 1
        Me.Lbl_Hinweis.Text = "Sie können nun durch Veränderung der Verbindermittelabstände die Übertragungskraf" & _
    "t an den Schubfluss anpassen."
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(410, 131)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(146, 33)
        Me.Btn_OK.TabIndex = 2
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Frm_HinweisVerbinderOpti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 169)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Lbl_Hinweis)
        Me.Controls.Add(Me.CheckBox_DontShowAgain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_HinweisVerbinderOpti"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox_DontShowAgain As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
