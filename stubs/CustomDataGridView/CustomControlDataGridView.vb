' Stand-in for CustomDataGridView.CustomControlDataGridView (the original library is not served
' by any registry). The forms use it as a plain editable grid: columns, rows, cells, DataSource,
' CurrentCell/CurrentRow and the CellEnter event, all of which DataGridView provides.
Namespace CustomDataGridView

    Public Class CustomControlDataGridView
        Inherits DataGridView
    End Class

End Namespace
