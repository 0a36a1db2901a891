<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UserMaterials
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
        Me.Lbl_Hinweis = New System.Windows.Forms.Label()
        Me.DataGridView_Werkstoffe = New System.Windows.Forms.DataGridView()
        Me.Btn_Speichern = New System.Windows.Forms.Button()
        CType(Me.DataGridView_Werkstoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_Hinweis
        '
        Me.Lbl_Hinweis.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Hinweis.Name = "Lbl_Hinweis"
        Me.Lbl_Hinweis.Size = New System.Drawing.Size(860, 40)
        Me.Lbl_Hinweis.TabIndex = 0
        Me.Lbl_Hinweis.Text = "Hinweis"
        '
        'DataGridView_Werkstoffe
        '
        Me.DataGridView_Werkstoffe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Werkstoffe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Werkstoffe.Location = New System.Drawing.Point(12, 52)
        Me.DataGridView_Werkstoffe.Name = "DataGridView_Werkstoffe"
        Me.DataGridView_Werkstoffe.Size = New System.Drawing.Size(860, 260)
        Me.DataGridView_Werkstoffe.TabIndex = 1
        '
        'Btn_Speichern
        '
        Me.Btn_Speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Speichern.Location = New System.Drawing.Point(730, 320)
        Me.Btn_Speichern.Name = "Btn_Speichern"
        Me.Btn_Speichern.Size = New System.Drawing.Size(142, 32)
        Me.Btn_Speichern.TabIndex = 2
        Me.Btn_Speichern.Text = "Speichern"
        Me.Btn_Speichern.UseVisualStyleBackColor = True
        '
        'Frm_UserMaterials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 361)
        Me.Controls.Add(Me.Btn_Speichern)
        Me.Controls.Add(Me.DataGridView_Werkstoffe)
        Me.Controls.Add(Me.Lbl_Hinweis)
        Me.Name = "Frm_UserMaterials"
        Me.ShowInTaskbar = False
        Me.Text = "Benutzerwerkstoffe"
        CType(Me.DataGridView_Werkstoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents DataGridView_Werkstoffe As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Speichern As System.Windows.Forms.Button

End Class
