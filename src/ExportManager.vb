Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Copies the signed-in user's records that are not yet exported into K95.mdb and DailyLog.mdb
''' in the export path (strK9Settings(11)) and marks them exported with the date. The export
''' databases must already be there (a copy made by Create USB export file, or another
''' install's folder): a missing or unreadable one is refused, never created.
''' </summary>
Public Class ExportManager

    'Record tables: name, column prefix, and the Activity Rec_Type of their activities.
    Private Shared ReadOnly recordTables(,) As String = {{"Training", "Tng", "T"}, {"Usage", "Use", "U"}, {"Cert", "Cert", ""}, {"Medical", "Med", ""}, {"Expense", "Exp", ""}}

    Private Sub ExportManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The slot is shown as it stands, even when it is empty.
        lblPath.Text = "Export path: " & strK9Settings(11)
    End Sub

    Private Sub ExportManager_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' autoExport is cleared before the click, so the export runs only once per request and not
        ' again on a later show.
        If autoExport Then
            autoExport = False
            btnExport.PerformClick()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' The If guards against a Nothing slot before Trim.
            Dim folder As String = If(strK9Settings(11), "").Trim()
            If folder = "" Then
                MessageBox.Show("The export path is not set. Set it in Settings before exporting.", "Export")
                Exit Sub
            End If
            Dim targetK95 As String = Path.Combine(folder, "K95.mdb")
            Dim targetLog As String = Path.Combine(folder, "DailyLog.mdb")
            ' Both files must already exist; nothing is created here.
            If Not File.Exists(targetK95) OrElse Not File.Exists(targetLog) Then
                MessageBox.Show("No K95.mdb and DailyLog.mdb were found in the export path " & folder & ".", "Export")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            lblStatus.Text = "Exporting..."
            ' DoEvents lets the cursor and label repaint before the export blocks the UI thread.
            Application.DoEvents()
            Dim copied As Integer
            Try
                copied = exportRecords(targetK95, targetLog)
            Catch ex As SqliteException
                Logger.LogError(ex)
                MessageBox.Show("The export databases in " & folder & " can't be opened: " & ex.Message, "Export")
                lblStatus.Text = "Nothing was exported."
                Exit Sub
            End Try
            lblStatus.Text = "Export complete: " & copied & " record(s) copied."
            MessageBox.Show(lblStatus.Text, "Export")
            If cbxCloseOnComplete.Checked Then Me.Close()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The export has encountered an error! " & ex.Message, "Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Copies and marks everything in one transaction over the four files.</summary>
    Private Function exportRecords(ByVal targetK95 As String, ByVal targetLog As String) As Integer
        ' strUser(14) holds the signed-in user's id as text.
        Dim user As String = strUser(14)
        ' One time is used for every row, so everything marked in this run carries the same export
        ' date.
        Dim stamp As Date = Now
        Dim copied As Integer = 0
        Using conn = ConnectK95()
            ' main is the local K95.mdb, tgt is the export K95, slog is the local log and tlog is
            ' the export log. SQLite refuses ATTACH inside a transaction, so these must come
            ' before BeginTransaction.
            Execute(conn, "ATTACH DATABASE @p0 AS tgt", targetK95)
            Execute(conn, "ATTACH DATABASE @p0 AS slog", DailyLogDbPath())
            Execute(conn, "ATTACH DATABASE @p0 AS tlog", targetLog)
            'A target that is not such a database fails here, before anything is copied.
            Scalar(conn, "SELECT COUNT(*) FROM tgt.Training")
            Scalar(conn, "SELECT COUNT(*) FROM tlog.Log")
            Using tx = conn.BeginTransaction()
                For t As Integer = 0 To recordTables.GetUpperBound(0)
                    Dim table As String = recordTables(t, 0), prefix As String = recordTables(t, 1), recType As String = recordTables(t, 2)
                    ' A zero-row query yields the column names. The first column is taken as the
                    ' key and left out of cols, so the target gives each copied row a new key.
                    Dim names As List(Of String) = GetTable(conn, "SELECT * FROM main." & table & " LIMIT 0").Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
                    Dim cols As String = String.Join(", ", names.Skip(1))
                    For Each row As DataRow In GetTable(conn, "SELECT " & names(0) & " FROM main." & table & " WHERE User_ID = @p0 AND " & prefix & "_IsNew = 1", user).Rows
                        Execute(conn, "INSERT INTO tgt." & table & " (" & cols & ") SELECT " & cols & " FROM main." & table & " WHERE " & names(0) & " = @p0", row(0))
                        ' last_insert_rowid is the key the target just gave, so the child rows
                        ' below link to the copy and not to the local key.
                        Dim newId As Object = Scalar(conn, "SELECT last_insert_rowid()")
                        If recType <> "" Then
                            ' Cert, Medical and Expense have an empty type and get no activities.
                            Execute(conn, "INSERT INTO tgt.Activity (Rec_Type, Rec_ID, Act_Date, Act_Type, Act_Weight) SELECT Rec_Type, @p0, Act_Date, Act_Type, Act_Weight FROM main.Activity WHERE Rec_Type = @p1 AND Rec_ID = @p2", newId, recType, row(0))
                        End If
                        If table = "Usage" Then
                            Execute(conn, "INSERT INTO tgt.Suspect (Use_ID, Sus_Name, Sus_Arrested) SELECT @p0, Sus_Name, Sus_Arrested FROM main.Suspect WHERE Use_ID = @p1", newId, row(0))
                        End If
                        copied += 1
                    Next
                    ' All of the user's flagged rows are marked at once after copying. For
                    ' example, 3 new Training rows give 3 inserts, add 3 to copied, then this one
                    ' UPDATE marks the 3; any failure rolls back copies and marks together.
                    Execute(conn, "UPDATE main." & table & " SET " & prefix & "_IsNew = 0, " & prefix & "_ExportDate = @p0 WHERE User_ID = @p1 AND " & prefix & "_IsNew = 1", stamp, user)
                Next
                ' COALESCE makes a NULL Log_Exported count as not exported.
                Dim newLogs As String = "FROM slog.Log WHERE User_Id = @p0 AND COALESCE(Log_Exported, 0) = 0"
                ' Citations go first, while their logs are still unmarked and so still match. Rows
                ' with the same key in the target are replaced.
                Execute(conn, "INSERT OR REPLACE INTO tlog.Cite SELECT * FROM slog.Cite WHERE Log_ID IN (SELECT Log_ID " & newLogs & ")", user)
                copied += Execute(conn, "INSERT OR REPLACE INTO tlog.Log SELECT * " & newLogs, user)
                ' The user is passed first because newLogs uses @p0; the stamp is @p1.
                Execute(conn, "UPDATE slog.Log SET Log_Exported = 1, Log_ExportDate = @p1 WHERE Log_ID IN (SELECT Log_ID " & newLogs & ")", user, stamp)
                tx.Commit()
            End Using
        End Using
        Return copied
    End Function

End Class
