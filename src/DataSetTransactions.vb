' Attaches handlers to the typed dataset's journal table for its column-changing and row-changing
' events, which fire before an edit is applied.
Partial Class DataSetTransactions
    Partial Class JournalTableDataTable

        Private Sub JournalTableDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the Description column pass.
            If (e.Column.ColumnName = Me.DescriptionColumn.ColumnName) Then
            End If

        End Sub

        Private Sub JournalTableDataTable_JournalTableRowChanging(ByVal sender As System.Object, ByVal e As JournalTableRowChangeEvent) Handles Me.JournalTableRowChanging

        End Sub

    End Class

End Class
