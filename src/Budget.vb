''' <summary>
''' The budget list: the main form puts the budget tables it finds in ListBox1 when it opens the
''' database, and choosing one shows that table.
''' </summary>
Public Class Budget

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Try
            Dim table As New DataTable
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM [" & ListBox1.SelectedItem.ToString & "]", Form1.cnMain)
            adapter.Fill(table)
            DataGridView1.DataSource = table
        Catch ex As Exception
            MessageBox.Show("Failed to open the budget." & ControlChars.NewLine & ex.Message, "Budget", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
