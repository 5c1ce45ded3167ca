''' <summary>
''' The grid of frmMain's invitation list. Under Mono a DataGridView drops the selected rows on the
''' Delete key without raising UserDeletingRow, so the check and the gateway call in
''' grdview_UserDeletingRow never ran; here the Delete key raises it, as on Windows.
''' </summary>
Public Class DeleteKeyDataGridView
    Inherits DataGridView

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If e.KeyCode <> Keys.Delete OrElse Not AllowUserToDeleteRows Then Return MyBase.ProcessDataGridViewKey(e)
        For Each row As DataGridViewRow In SelectedRows
            Dim args As New DataGridViewRowCancelEventArgs(row)
            OnUserDeletingRow(args)
            If Not args.Cancel Then
                Rows.Remove(row)
                OnUserDeletedRow(New DataGridViewRowEventArgs(row))
            End If
        Next
        Return True
    End Function
End Class
