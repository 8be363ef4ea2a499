Partial Public Class MainContainer

    ''' <summary>
    ''' Exit closes the main window as the user's own close does, so FormClosing and FormClosed
    ''' save the settings and end the program.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click, btnExitApp.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        MessageBox.Show(My.Application.Info.Title & vbLf & "Version " & My.Application.Info.Version.ToString() & vbLf & If(isRegistered, "This copy is registered.", "This copy is not registered."), "About " & My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
