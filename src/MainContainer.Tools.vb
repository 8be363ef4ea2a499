Partial Public Class MainContainer

    ''' <summary>
    ''' fullBak is called with True here, while the maintenance handler calls it with False; the
    ''' status bar is refreshed only after the backup returns without throwing.
    ''' </summary>
    Private Sub PerformToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformToolStripMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            fullBak(True)
            updateStatusbarInfo()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The backup failed: " & ex.Message, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally puts the normal cursor back whether the backup finished or threw.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Backs up first, then compacts and checks both databases and reports what the check said.
    ''' </summary>
    Private Sub PerformDatabaseMaintenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformDatabaseMaintenanceToolStripMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The backup is made before VACUUM touches either file, and mostRecK95BackPath is read
            ' only after it, so the report names the copy just made.
            fullBak(False)
            updateStatusbarInfo()
            Dim report As String = "Backup made in " & mostRecK95BackPath & "."
            ' The K95 database and the daily log go through the same steps, each on its own
            ' connection, which is closed before the next file opens; an exception in either one
            ' skips the report and shows the failure instead.
            For Each dbFile As String In {k95DbPath, DailyLogDbPath()}
                Using conn = Connect(dbFile)
                    Execute(conn, "VACUUM")
                    report &= vbCrLf & IO.Path.GetFileName(dbFile) & " compacted, check: " & Scalar(conn, "PRAGMA integrity_check").ToString()
                End Using
            Next
            MessageBox.Show(report, "Database maintenance complete")
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("Database maintenance failed: " & ex.Message, "Database maintenance", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>The USB form with the kind (backup or export file) left for the user to pick.</summary>
    Private Sub USBToolsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USBToolsToolStripMenuItem.Click
        ' Only unregistered copies are limited, and only when setting 28 reads above 50; Val takes
        ' the leading number, so "51" blocks, while "50" or an empty value (0) lets the form open.
        If isRegistered = False AndAlso Val(strK9Settings(28)) > 50 Then
            MessageBox.Show("Please register your software to continue using this functionality.")
            Exit Sub
        End If
        clearMainScreenImage()
        usbExportCreatorType = ""
        Dim usbForm As New USBexportFile
        ' The main screen image is cleared before the modal form and rebuilt by imageSetup after
        ' it closes; a form shown with ShowDialog is not disposed on closing, so Dispose is called
        ' here.
        usbForm.ShowDialog()
        usbForm.Dispose()
        imageSetup()
    End Sub

End Class
