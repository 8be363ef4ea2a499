''' <summary>
''' The master names, searched by the start of the last name, added, changed and removed in the
''' grid.
''' </summary>
Public Class NameBase

    Private Const NamesSql As String = "SELECT Name_ID, Name_Last, Name_First, Name_DOB FROM Names"

    Private Sub NameBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showNames()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        showNames()
    End Sub

    Private Sub showNames()
        ' Every keystroke queries again; the typed text plus % is a prefix match, so "Sm" finds
        ' "Smith", and an empty box gives "%", which lists every name.
        FillGrid(dgvNames, 1, NamesSql & " WHERE Name_Last LIKE @p0 ORDER BY Name_Last, Name_First", txtSearch.Text & "%")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddRow(dgvNames)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' After a successful save, the grid is reloaded so that it shows the rows as stored;
            ' on an error, the unsaved edits stay in the grid.
            SaveGrid(dgvNames, NamesSql)
            showNames()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
