''' <summary>
''' The links of the main window's links list: added, changed and removed in the grid.
''' </summary>
Public Class LinksManager

    ''' <summary>
    ''' Kept without ORDER BY so the same text serves SaveGrid as it stands and FillGrid with the
    ''' ordering appended.
    ''' </summary>
    Private Const LinksSql As String = "SELECT Link_ID, Link_Name, Link_URL FROM Links"

    Private Sub LinksManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid(dgvLinks, 1, LinksSql & " ORDER BY Link_Name")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddRow(dgvLinks)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveGrid(dgvLinks, LinksSql)
            ' The grid reloads only after SaveGrid returns; if the save throws, the Catch logs it
            ' and the grid keeps its unsaved edits.
            FillGrid(dgvLinks, 1, LinksSql & " ORDER BY Link_Name")
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
