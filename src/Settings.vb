''' <summary>
''' The agency slots that the program reads, saved to K9Settings; the arrays take the new values
''' at once. (Inside this class Settings is the form; My.Settings is not used here.)
''' </summary>
Public Class Settings

    'strK9Settings slots in the order of textBoxes, blnK9Settings slots in the order of checkBoxes.
    Private Shared ReadOnly StrSlots() As Integer = {1, 11, 33, 34, 35, 36}
    Private Shared ReadOnly BlnSlots() As Integer = {16, 24, 25}

    Private Function textBoxes() As TextBox()
        Return {txtAgencyName, txtExportPath, txtImagePath, txtTransparency, txtImageHeight, txtImageWidth}
    End Function

    Private Function checkBoxes() As CheckBox()
        Return {cbxUpdateCheck, cbxCustomImage, cbxOnlineResources}
    End Function

    Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To StrSlots.Length - 1
            textBoxes()(i).Text = strK9Settings(StrSlots(i))
        Next
        For i As Integer = 0 To BlnSlots.Length - 1
            checkBoxes()(i).Checked = blnK9Settings(BlnSlots(i))
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Using conn = ConnectK95()
                For i As Integer = 0 To StrSlots.Length - 1
                    strK9Settings(StrSlots(i)) = textBoxes()(i).Text
                    Execute(conn, "UPDATE K9Settings SET Set_Str = @p0 WHERE Set_Index = @p1", strK9Settings(StrSlots(i)), StrSlots(i))
                Next
                For i As Integer = 0 To BlnSlots.Length - 1
                    blnK9Settings(BlnSlots(i)) = checkBoxes()(i).Checked
                    Execute(conn, "UPDATE K9Settings SET Set_Bln = @p0 WHERE Set_Index = @p1", blnK9Settings(BlnSlots(i)), BlnSlots(i))
                Next
            End Using
            Me.Close()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
