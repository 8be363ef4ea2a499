''' <summary>
''' Marks an event: stores a new record of the chosen type, started now, for the signed-in user.
''' The items stand in the order of the record screens 0..3, so the index picks the screen's
''' table; a traffic stop is a daily log entry.
''' </summary>
Partial Public Class RecordStarter

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim index As Integer = cboRecordType.SelectedIndex
            If index = -1 Then
                MessageBox.Show("Please choose a record type.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If index = 3 Then
                Using conn = ConnectDailyLog()
                    Execute(conn, "INSERT INTO Log (Log_ID, User_Id, Log_User, Log_EntryType, Log_Start, Log_Stamp) VALUES (@p0, @p1, @p2, @p3, @p4, @p4)",
                            Guid.NewGuid().ToString(), strUser(14), strUser(0), "Traffic Stop", Now)
                End Using
            Else
                Dim s As String() = RecsForm.Screens(index)
                Using conn = ConnectK95()
                    Execute(conn, "INSERT INTO " & s(1) & " (User_ID, " & s(3) & ", " & s(4) & ") VALUES (@p0, @p1, @p2)",
                            strUser(14), RecsForm.NextNumber(conn, index), Now)
                End Using
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred! " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
