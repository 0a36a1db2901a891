<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurveSketching
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.PicBoxCurve = New System.Windows.Forms.PictureBox()
        CType(Me.PicBoxCurve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBoxCurve
        '
        Me.PicBoxCurve.BackColor = System.Drawing.SystemColors.Window
        Me.PicBoxCurve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBoxCurve.Location = New System.Drawing.Point(0, 0)
        Me.PicBoxCurve.Name = "PicBoxCurve"
        Me.PicBoxCurve.Size = New System.Drawing.Size(457, 139)
        Me.PicBoxCurve.TabIndex = 0
        Me.PicBoxCurve.TabStop = False
        '
        'CurveSketching
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicBoxCurve)
        Me.Name = "CurveSketching"
        Me.Size = New System.Drawing.Size(457, 139)
        CType(Me.PicBoxCurve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicBoxCurve As System.Windows.Forms.PictureBox

End Class
