''' <summary>
''' Page 0 the users, page 1 the rights of the user picked on page 0, page 2 the signed-in user's
''' K9s. Rights saved here are read at the next start, also for the signed-in user: blnUser is
''' left as it is, and updateSettingsInDb does not write the right slots back.
''' </summary>
Public Class profiles

    'The rights (blnUser slots) in the order of clbRights.
    Friend Shared ReadOnly RightSlots() As Integer = {0, 1, 4, 6, 7, 8, 9, 12, 20, 21, 22, 23, 26, 28}
    Private Shared ReadOnly RightNames() As String = {"Settings", "Colours and image", "Profiles", "Training records", "Deployment records", "Expense records", "Medical records", "Daily log", "Master names", "GPS", "Files", "Selection lists", "Export", "Certification records"}
    'The user whose rights clbRights shows, -1 for none.
    Private rightsUserId As Integer = -1

    Private Sub profiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clbRights.Items.AddRange(RightNames)
            loadGrids()
            If ElTab1.SelectedTabPageIndex = 1 Then showRights()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub loadGrids()
        FillGrid(dgvUsers, 1, "SELECT User_ID, User_Name FROM Users ORDER BY User_ID")
        Dim k9 As DataTable = FillGrid(dgvK9, 2, "SELECT K9_ID, User_ID, K9_Name, K9_Breed FROM K9 WHERE User_ID = @p0 ORDER BY K9_Name", CInt(strUser(14)))
        k9.Columns("User_ID").DefaultValue = CInt(strUser(14))
    End Sub

    Private Sub ElTab1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElTab1.SelectedIndexChanged
        If ElTab1.SelectedTabPageIndex = 1 Then showRights()
    End Sub

    Private Sub showRights()
        rightsUserId = -1
        clbRights.Enabled = False
        Dim row As DataGridViewRow = dgvUsers.CurrentRow
        If row Is Nothing OrElse row.IsNewRow OrElse IsDBNull(row.Cells("User_ID").Value) Then
            lblRightsUser.Text = "Pick a saved user on the Users page."
            Exit Sub
        End If
        rightsUserId = CInt(row.Cells("User_ID").Value)
        lblRightsUser.Text = "Rights of " & row.Cells("User_Name").Value.ToString()
        Using conn = ConnectK95()
            For i As Integer = 0 To RightSlots.Length - 1
                Dim value As Object = Scalar(conn, "SELECT Set_Bln FROM UserSettings WHERE User_ID = @p0 AND Set_Index = @p1", rightsUserId, RightSlots(i))
                clbRights.SetItemChecked(i, value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value))
            Next
        End Using
        clbRights.Enabled = True
    End Sub

    'Adds a user on page 0, a K9 on page 2.
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ElTab1.SelectedTabPageIndex = 0 Then AddRow(dgvUsers)
        If ElTab1.SelectedTabPageIndex = 2 Then AddRow(dgvK9)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveGrid(dgvUsers, "SELECT User_ID, User_Name FROM Users")
            SaveGrid(dgvK9, "SELECT K9_ID, User_ID, K9_Name, K9_Breed FROM K9")
            Using conn = ConnectK95()
                'A new user gets the slots 0..43 as the seeded user has them, every right unchecked.
                For Each row As DataRow In GetTable(conn, "SELECT User_ID FROM Users WHERE User_ID NOT IN (SELECT User_ID FROM UserSettings)").Rows
                    For i As Integer = 0 To 43
                        Execute(conn, "INSERT INTO UserSettings (User_ID, Set_Index, Set_Str, Set_Bln) VALUES (@p0, @p1, @p2, @p3)", row("User_ID"), i, If(i = 10, "Day Screen", ""), Array.IndexOf(RightSlots, i) < 0)
                    Next
                Next
                If rightsUserId > 0 Then
                    For i As Integer = 0 To RightSlots.Length - 1
                        Execute(conn, "UPDATE UserSettings SET Set_Bln = @p0 WHERE User_ID = @p1 AND Set_Index = @p2", clbRights.GetItemChecked(i), rightsUserId, RightSlots(i))
                    Next
                End If
            End Using
            loadGrids()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
