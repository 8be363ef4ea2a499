Imports Mono.Data.Sqlite

''' <summary>
''' The maintenance screens' grids: one table of K95.mdb shown in a grid and its added, changed
''' and removed rows saved back. The first column of each query is the table's key.
''' </summary>
Public Module GridData

    'The first hidden columns (the key, and a value the screen fills itself) are not shown.
    Public Function FillGrid(ByVal grid As DataGridView, ByVal hidden As Integer, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using conn = ConnectK95()
            Dim table As DataTable = GetTable(conn, sql, values)
            grid.Tag = hidden
            'The grid makes its columns again when it is first shown, so they are set up each time.
            RemoveHandler grid.DataBindingComplete, AddressOf setColumns
            AddHandler grid.DataBindingComplete, AddressOf setColumns
            'Rebinding a grid that was edited shows no rows unless it is emptied first.
            grid.DataSource = Nothing
            grid.Rows.Clear()
            grid.Columns.Clear()
            grid.DataSource = table
            setColumns(grid, EventArgs.Empty)
            Return table
        End Using
    End Function

    Private Sub setColumns(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        For Each column As DataGridViewColumn In grid.Columns
            column.Visible = column.Index >= CInt(grid.Tag)
            column.HeaderText = column.DataPropertyName.Replace("_", " ")
        Next
    End Sub

    'A new row is added by this (the screens' Add button), not by the grid's own row for adding,
    'which here loses what is typed into it.
    Public Sub AddRow(ByVal grid As DataGridView)
        Dim table As DataTable = CType(grid.DataSource, DataTable)
        table.Rows.Add(table.NewRow())
        grid.Focus()
        grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(CInt(grid.Tag))
        grid.BeginEdit(True)
    End Sub

    'tableSql selects the grid's columns from its table, with no condition.
    Public Sub SaveGrid(ByVal grid As DataGridView, ByVal tableSql As String)
        grid.EndEdit()
        grid.BindingContext(grid.DataSource).EndCurrentEdit()
        Dim table As DataTable = CType(grid.DataSource, DataTable)
        'Every row left in edit is ended, not only the current one.
        For Each rowView As DataRowView In table.DefaultView
            rowView.EndEdit()
        Next
        'A row added and left blank in every shown column is not saved.
        Dim shown = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).ToList()
        Dim changes() As DataRow = table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Unchanged AndAlso
            Not (r.RowState = DataRowState.Added AndAlso shown.All(Function(c) r(c.DataPropertyName).ToString() = ""))).ToArray()
        Using conn = ConnectK95(), adapter As New SqliteDataAdapter(NewCommand(conn, tableSql)), builder As New SqliteCommandBuilder(adapter)
            builder.ConflictOption = ConflictOption.OverwriteChanges
            adapter.Update(changes)
        End Using
    End Sub

End Module
