<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Deflection
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Captionlabel = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'Captionlabel
    '
    Me.Captionlabel.AutoSize = True
    Me.Captionlabel.Location = New System.Drawing.Point(3, 6)
    Me.Captionlabel.Name = "Captionlabel"
    Me.Captionlabel.Size = New System.Drawing.Size(74, 13)
    Me.Captionlabel.TabIndex = 0
    Me.Captionlabel.Text = "Durchbiegung"
    '
    'Deflection
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.Captionlabel)
    Me.Name = "Deflection"
    Me.Size = New System.Drawing.Size(589, 206)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Captionlabel As System.Windows.Forms.Label

End Class
