Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class DruckSpooler

    Public Sub New(ByVal Caption As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must follow InitializeComponent, which sets the designer title this replaces.
        Me.Text = Caption

    End Sub

End Class
