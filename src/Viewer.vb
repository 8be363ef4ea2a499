Imports System.IO

''' <summary>
''' The Files rows (viewerFilter "all": every one, else those of that record type), the selected
''' picture shown; a file added is copied into the Files folder beside the database.
''' </summary>
Public Class Viewer

    Private Sub Viewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showFiles()
    End Sub

    ''' <summary>
    ''' The filter is compared with 'all' inside the query, so one statement serves both cases: with
    ''' viewerFilter "all" every row matches, otherwise only rows whose Rec_Type equals it.
    ''' </summary>
    Private Sub showFiles()
        FillGrid(dgvFiles, 1, "SELECT File_ID, Rec_Type, Rec_ID, File_Desc, File_Path FROM Files WHERE @p0 = 'all' OR Rec_Type = @p0 ORDER BY File_ID", viewerFilter)
    End Sub

    Private Sub dgvFiles_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFiles.SelectionChanged
        ' The previous picture is disposed and cleared first, so its memory is released on each
        ' selection change and a row without a readable picture leaves the box empty.
        If picFile.Image IsNot Nothing Then picFile.Image.Dispose()
        picFile.Image = Nothing
        If dgvFiles.CurrentRow Is Nothing Then Exit Sub
        ' The path is read from the grid cell, so the shown picture always follows the selected
        ' row's File_Path.
        Dim filePath As String = dgvFiles.CurrentRow.Cells("File_Path").Value.ToString()
        Try
            'Read into memory, so that the file stays free to be removed.
            If File.Exists(filePath) Then picFile.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(filePath)))
        Catch ex As ArgumentException
            'Not a picture: nothing is shown.
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' A cancelled dialog leaves the folder, the table and the grid untouched.
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim folder As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(k95DbPath)), "Files")
            Directory.CreateDirectory(folder)
            Dim target As String = Path.Combine(folder, Path.GetFileName(OpenFileDialog1.FileName))
            ' When a file of that name is already in the Files folder, the copy gets the current
            ' tick count as a prefix, so photo.jpg becomes <ticks>_photo.jpg and File.Copy, which
            ' does not overwrite here, finds a free name.
            If File.Exists(target) Then target = Path.Combine(folder, Now.Ticks & "_" & Path.GetFileName(target))
            File.Copy(OpenFileDialog1.FileName, target)
            Using conn = ConnectK95()
                ' Under the "all" filter the row gets an empty Rec_Type; File_Desc keeps the
                ' original file name while File_Path holds the copy's full path, which may carry
                ' the tick prefix.
                Execute(conn, "INSERT INTO Files (Rec_Type, File_Path, File_Desc) VALUES (@p0, @p1, @p2)", If(viewerFilter = "all", "", viewerFilter), target, Path.GetFileName(OpenFileDialog1.FileName))
            End Using
            showFiles()
            ' showFiles orders by File_ID, and the last row is made current; changing the current
            ' cell raises SelectionChanged, which loads that row's picture.
            dgvFiles.CurrentCell = dgvFiles.Rows(dgvFiles.Rows.Count - 1).Cells("File_Desc")
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If dgvFiles.CurrentRow Is Nothing Then Exit Sub
            ' Nothing is deleted unless the user answers Yes.
            If MessageBox.Show("Remove the selected file?", "K95", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
            ' The path is read before the delete and the reload, while CurrentRow still refers to
            ' the row being removed.
            Dim filePath As String = dgvFiles.CurrentRow.Cells("File_Path").Value.ToString()
            Using conn = ConnectK95()
                Execute(conn, "DELETE FROM Files WHERE File_ID = @p0", dgvFiles.CurrentRow.Cells("File_ID").Value)
            End Using
            'Only the copies kept in the Files folder are deleted with their row.
            If Path.GetDirectoryName(filePath) = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(k95DbPath)), "Files") Then File.Delete(filePath)
            ' Reloading drops the removed row from the grid and moves the selection, which clears
            ' or replaces the picture.
            showFiles()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
