''' <summary>
''' The signed-in user's password: the current one, then the new one twice. A wrong current
''' password or two different new ones are refused and the dialog stays open.
''' </summary>
Public Class PasswordChange

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Using conn = ConnectK95()
                Dim current As String = Convert.ToString(Scalar(conn, "SELECT User_Password FROM Users WHERE User_ID = @p0", CInt(strUser(14))))
                If txtCurrent.Text <> current Then
                    MessageBox.Show("The current password is wrong.")
                ElseIf txtNew.Text <> txtConfirm.Text Then
                    MessageBox.Show("The two new passwords are not the same.")
                Else
                    Execute(conn, "UPDATE Users SET User_Password = @p0 WHERE User_ID = @p1", txtNew.Text, CInt(strUser(14)))
                    MessageBox.Show("Your password has been changed.")
                    Me.Close()
                End If
            End Using
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
