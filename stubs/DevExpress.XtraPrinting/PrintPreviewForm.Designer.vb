' Stands in for DevExpress.XtraPrinting: the layout of the preview form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PrintPreviewForm
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel_Tools As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Btn_Previous As System.Windows.Forms.Button
    Friend WithEvents Lbl_Page As System.Windows.Forms.Label
    Friend WithEvents Btn_Next As System.Windows.Forms.Button
    Friend WithEvents Btn_Print As System.Windows.Forms.Button
    Friend WithEvents Lbl_Note As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Page As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel_Tools = New System.Windows.Forms.FlowLayoutPanel()
        Me.Btn_Previous = New System.Windows.Forms.Button()
        Me.Lbl_Page = New System.Windows.Forms.Label()
        Me.Btn_Next = New System.Windows.Forms.Button()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.Lbl_Note = New System.Windows.Forms.Label()
        Me.PictureBox_Page = New System.Windows.Forms.PictureBox()
        Me.Panel_Tools.SuspendLayout()
        CType(Me.PictureBox_Page, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Tools
        '
        Me.Panel_Tools.Controls.Add(Me.Btn_Previous)
        Me.Panel_Tools.Controls.Add(Me.Lbl_Page)
        Me.Panel_Tools.Controls.Add(Me.Btn_Next)
        Me.Panel_Tools.Controls.Add(Me.Btn_Print)
        Me.Panel_Tools.Controls.Add(Me.Lbl_Note)
        Me.Panel_Tools.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Tools.Name = "Panel_Tools"
        Me.Panel_Tools.Size = New System.Drawing.Size(800, 34)
        '
        'Btn_Previous
        '
        Me.Btn_Previous.Name = "Btn_Previous"
        Me.Btn_Previous.Size = New System.Drawing.Size(40, 26)
        Me.Btn_Previous.Text = "<"
        '
        'Lbl_Page
        '
        Me.Lbl_Page.Name = "Lbl_Page"
        Me.Lbl_Page.Size = New System.Drawing.Size(70, 26)
        Me.Lbl_Page.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Next
        '
        Me.Btn_Next.Name = "Btn_Next"
        Me.Btn_Next.Size = New System.Drawing.Size(40, 26)
        Me.Btn_Next.Text = ">"
        '
        'Btn_Print
        '
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Size = New System.Drawing.Size(80, 26)
        Me.Btn_Print.Text = "Print"
        '
        'Lbl_Note
        '
        Me.Lbl_Note.Name = "Lbl_Note"
        Me.Lbl_Note.Size = New System.Drawing.Size(400, 26)
        Me.Lbl_Note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Page
        '
        Me.PictureBox_Page.BackColor = System.Drawing.Color.Gray
        Me.PictureBox_Page.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Page.Name = "PictureBox_Page"
        Me.PictureBox_Page.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PrintPreviewForm
        '
        Me.ClientSize = New System.Drawing.Size(800, 900)
        Me.Controls.Add(Me.PictureBox_Page)
        Me.Controls.Add(Me.Panel_Tools)
        Me.Name = "PrintPreviewForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preview"
        Me.Panel_Tools.ResumeLayout(False)
        CType(Me.PictureBox_Page, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
