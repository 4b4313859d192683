' Handles change events on three typed tables of the dataset, each raised before a row or column
' edit is committed; as written, none of them alters or rejects the edit.
Partial Class CRDataSet
    Partial Class MainTableDataTable

        ''' <summary>
        ''' Raised before a MainTable row change is committed.
        ''' </summary>
        Private Sub MainTableDataTable_MainTableRowChanging(ByVal sender As System.Object, ByVal e As MainTableRowChangeEvent) Handles Me.MainTableRowChanging

        End Sub

    End Class

    Partial Class DetailTableDataTable
        Private Sub DetailTableDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class

    Partial Class DataTable1DataTable

        ''' <summary>
        ''' Raised before any column value in this table is stored; e.ProposedValue holds the
        ''' incoming value.
        ''' </summary>
        Private Sub DataTable1DataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The name comparison limits handling to edits of Field1.
            If (e.Column.ColumnName = Me.columnField1.ColumnName) Then
            End If

        End Sub

    End Class

End Class
