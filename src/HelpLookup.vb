Public Class HelpLookup
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click on a row chooses it, as Select does. Header clicks give RowIndex -1.
        If e.RowIndex >= 0 Then Me.DialogResult = DialogResult.OK
    End Sub
End Class
