Partial Public Class MainContainer

    ''' <summary>
    ''' Asks for the registration key and looks it up in the online store's registrations. This
    ''' copy is never registered from here: isRegistered stays False whatever the answer.
    ''' </summary>
    Private Sub RegisterProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterProductToolStripMenuItem.Click
        Try
            Dim key As String = InputBox("Please enter your registration key:", "Register product").Trim()
            If key = "" Then
                MessageBox.Show("No registration key was entered.")
                Exit Sub
            End If
            Using conn = ConnectOnline()
                If CInt(Scalar(conn, "SELECT COUNT(*) FROM Registrations WHERE Reg_Key = @p0", key)) = 0 Then
                    MessageBox.Show("The registration key was not accepted.")
                Else
                    MessageBox.Show("The registration key is on record, but this copy cannot be registered here. Please contact support.")
                End If
            End Using
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The registration could not be checked. " & ex.Message, "Register product", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem1.Click
        lblUpdateStatus_Click(sender, e)
    End Sub

End Class
