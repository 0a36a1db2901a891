<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Querkraftbox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents LblBezeichnung As System.Windows.Forms.Label
    Friend WithEvents PicBx As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicBx = New System.Windows.Forms.PictureBox
        Me.LblBezeichnung = New System.Windows.Forms.Label
        CType(Me.PicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBx
        '
        Me.PicBx.BackColor = System.Drawing.SystemColors.Window
        Me.PicBx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBx.Location = New System.Drawing.Point(0, 0)
        Me.PicBx.Name = "PicBx"
        Me.PicBx.Size = New System.Drawing.Size(584, 152)
        Me.PicBx.TabIndex = 0
        Me.PicBx.TabStop = False
        '
        'LblBezeichnung
        '
        Me.LblBezeichnung.AutoSize = True
        Me.LblBezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.LblBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBezeichnung.Location = New System.Drawing.Point(3, 3)
        Me.LblBezeichnung.Name = "LblBezeichnung"
        Me.LblBezeichnung.Size = New System.Drawing.Size(83, 13)
        Me.LblBezeichnung.TabIndex = 1
        Me.LblBezeichnung.Text = "Querkraftverlauf"
        Me.LblBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Querkraftbox
        '
        Me.Controls.Add(Me.LblBezeichnung)
        Me.Controls.Add(Me.PicBx)
        Me.Name = "Querkraftbox"
        Me.Size = New System.Drawing.Size(584, 152)
        CType(Me.PicBx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
