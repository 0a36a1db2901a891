Partial Class Tracker
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents HBVTracker As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_TextPosition As System.Windows.Forms.Label
    Friend WithEvents Tbx_Position As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HBVTracker = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_TextPosition = New System.Windows.Forms.Label()
        Me.Tbx_Position = New System.Windows.Forms.TextBox()
        CType(Me.HBVTracker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HBVTracker
        '
        Me.HBVTracker.Location = New System.Drawing.Point(0, 0)
        Me.HBVTracker.Name = "HBVTracker"
        Me.HBVTracker.Size = New System.Drawing.Size(106, 45)
        Me.HBVTracker.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(207, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "m"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_TextPosition
        '
        Me.Label_TextPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TextPosition.Location = New System.Drawing.Point(112, 1)
        Me.Label_TextPosition.Name = "Label_TextPosition"
        Me.Label_TextPosition.Size = New System.Drawing.Size(71, 24)
        Me.Label_TextPosition.TabIndex = 4
        Me.Label_TextPosition.Text = "Position:"
        Me.Label_TextPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tbx_Position
        '
        Me.Tbx_Position.Location = New System.Drawing.Point(160, 4)
        Me.Tbx_Position.Name = "Tbx_Position"
        Me.Tbx_Position.Size = New System.Drawing.Size(39, 20)
        Me.Tbx_Position.TabIndex = 5
        Me.Tbx_Position.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tracker
        '
        Me.Controls.Add(Me.Tbx_Position)
        Me.Controls.Add(Me.Label_TextPosition)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.HBVTracker)
        Me.Name = "Tracker"
        Me.Size = New System.Drawing.Size(232, 32)
        CType(Me.HBVTracker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
