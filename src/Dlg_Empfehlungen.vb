Public Class Dlg_Empfehlungen

    Public Sub New(ByRef Werte As DataTable)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The grid binds to the caller's table itself, so later changes to the table appear in the
        ' dialog.
        DataGrid1.DataSource = Werte

    End Sub

End Class
