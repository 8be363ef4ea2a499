''' <summary>
''' A selection list picked by name (or a new name typed) and its items edited in the grid.
''' </summary>
Public Class listMaint

    ''' <summary>
    ''' The same column list is used to fill the grid (showItems adds the WHERE and ORDER BY) and is
    ''' passed to SaveGrid.
    ''' </summary>
    Private Const ListsSql As String = "SELECT List_ID, List_Name, List_Item FROM Lists"

    Private Sub listMaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillNames()
        ' Selecting index 0 raises TextChanged, which calls showItems; with no saved names
        ' showItems is called directly, so the grid is still filled for an empty name.
        If cboListName.Items.Count > 0 Then cboListName.SelectedIndex = 0 Else showItems()
    End Sub

    Private Sub fillNames()
        cboListName.Items.Clear()
        Using conn = ConnectK95()
            ' Rows with an empty List_Name are left out of the picker.
            For Each row As DataRow In GetTable(conn, "SELECT DISTINCT List_Name FROM Lists WHERE List_Name <> ''").Rows
                cboListName.Items.Add(row("List_Name").ToString())
            Next
        End Using
    End Sub

    Private Sub cboListName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboListName.TextChanged
        ' Every change of the text, typed or picked, reloads the grid, so typing a new name shows
        ' an empty list for it.
        showItems()
    End Sub

    Private Sub showItems()
        Dim table As DataTable = FillGrid(dgvItems, 2, ListsSql & " WHERE List_Name = @p0 ORDER BY List_Item", cboListName.Text)
        ' Rows added later take the current name as List_Name, so items entered under a newly
        ' typed name are saved into that list.
        table.Columns("List_Name").DefaultValue = cboListName.Text
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddRow(dgvItems)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveGrid(dgvItems, ListsSql)
            ' A newly typed name joins the picker after the save without reloading all names;
            ' showItems then rereads its items.
            If Not cboListName.Items.Contains(cboListName.Text) Then cboListName.Items.Add(cboListName.Text)
            showItems()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
