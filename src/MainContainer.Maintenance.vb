Partial Public Class MainContainer

    Private Sub ChangeMyPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeMyPasswordToolStripMenuItem.Click
        Dim passwordForm As New PasswordChange
        ' ShowDialog blocks until the form closes, and a modal form is not disposed on close, so
        ' Dispose follows.
        passwordForm.ShowDialog()
        passwordForm.Dispose()
    End Sub

End Class
