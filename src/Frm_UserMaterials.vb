''' <summary>
''' Edits the user's own timber classes, the table Benutzerwerkstoffe of the material file, and
''' saves the whole file back. The columns are those the program reads: the class name, the
''' strengths f_m_k to f_v_k, the moduli, kcr, Rho and Material (SW, HW or GL).
''' </summary>
Public Class Frm_UserMaterials

    Private Pfad As String
    Private Werkstoffe As New DataSet

    Public Sub New(ByVal xmlPath As String, ByVal caption As String, ByVal buttonText As String, ByVal Sprache As Sprachdaten)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = caption
        Btn_Speichern.Text = buttonText
        Lbl_Hinweis.Text = Sprache.String_Hinweis_EigeneWerkstoffe
        ' The whole file is read, so that saving writes the other norms' tables back unchanged.
        Pfad = xmlPath
        Werkstoffe.ReadXml(Pfad)
        DataGridView_Werkstoffe.DataSource = Werkstoffe.Tables("Benutzerwerkstoffe")

    End Sub

    Private Sub Btn_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Speichern.Click
        ' A cell still being edited is taken over first, then the grid's pending new row.
        Dim Tabelle As DataTable = Werkstoffe.Tables("Benutzerwerkstoffe")
        DataGridView_Werkstoffe.EndEdit()
        BindingContext(Tabelle).EndCurrentEdit()
        ' The program reads the numbers with "." as decimal separator, so a typed 24,5 is saved as
        ' 24.5. Column 0 holds the class name and Material its code; they stay as typed. A row
        ' without a name, such as one the grid adds on a click into its new row, is not saved.
        For Each Zeile As DataRow In Tabelle.Select()
            If Zeile(0).ToString.Trim = "" Then
                Zeile.Delete()
                Continue For
            End If
            For i As Integer = 1 To Tabelle.Columns.Count - 1
                If Tabelle.Columns(i).ColumnName <> "Material" Then Zeile(i) = Zeile(i).ToString.Replace(",", ".")
            Next
        Next
        Werkstoffe.WriteXml(Pfad)
        Me.Close()
    End Sub

End Class
