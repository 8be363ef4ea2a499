Imports System.IO
Imports System.Net
Imports Mono.Data.Sqlite
Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' The online resources: the agency's online store (an SQLite file named by the OnlineDbPath
''' setting), the updater module and the FTP server of the web backup.
''' </summary>
Public Module OnlineResources

    ''' <summary>
    ''' Opens the online store. A relative path lies beside the program; a missing file throws,
    ''' as a failed connection does.
    ''' </summary>
    Public Function ConnectOnline() As SqliteConnection
        Dim dbPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, My.Settings.OnlineDbPath)
        Dim conn As New SqliteConnection("Data Source=" & dbPath & ";Version=3;FailIfMissing=True;")
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' Run at start: takes the FTP server from the settings and, when online resources are
    ''' allowed, finds the agency's id in the store (onlineDbConnectFailed on failure).
    ''' </summary>
    Public Sub connectOnlineStore()
        ftpServerIP = My.Settings.FtpServer
        AgencyId = "UNASSIGNED"
        onlineDbConnectFailed = False
        If Not blnK9Settings(25) Then Exit Sub
        Try
            Using conn = ConnectOnline()
                Dim id As Object = Scalar(conn, "SELECT Agency_ID FROM Agencies WHERE Agency_Name = @p0", strK9Settings(1))
                If id IsNot Nothing Then AgencyId = id.ToString()
            End Using
        Catch ex As Exception
            Logger.LogError(ex)
            onlineDbConnectFailed = True
        End Try
    End Sub

    ''' <summary>
    ''' 0 allowed, 1 connection failed, 2 unregistered, 3 online resources turned off, 4 agency
    ''' not assigned yet; the first that applies in the order 3, 1, 2, 4.
    ''' </summary>
    Public Function onlineResMode() As Integer
        If Not blnK9Settings(25) Then Return 3
        If onlineDbConnectFailed Then Return 1
        If Not isRegistered Then Return 2
        If AgencyId = "UNASSIGNED" Then Return 4
        Return 0
    End Function

    ''' <summary>
    ''' Replaces the local Lists with the agency's online lists, showing the steps on the label.
    ''' quiet leaves out the closing message. On failure the lists stay as they were.
    ''' </summary>
    Public Sub DownloadOnlineListData(ByVal quiet As Boolean, ByVal statusLabel As ELLabel)
        Try
            If AgencyId = "UNASSIGNED" Then
                MessageBox.Show("Online related functions are pending approval for your account. Your list data was not changed.")
                Exit Sub
            End If
            statusLabel.Text = "Downloading your agency's online lists..."
            Application.DoEvents()
            Dim lists As DataTable
            Using online = ConnectOnline()
                lists = GetTable(online, "SELECT List_Name, List_Item FROM OnlineLists WHERE Agency_ID = @p0 ORDER BY List_ID", AgencyId)
            End Using

            statusLabel.Text = "Replacing your list data..."
            Application.DoEvents()
            Using conn = ConnectK95()
                Using tx = conn.BeginTransaction()
                    Execute(conn, "DELETE FROM Lists")
                    For Each row As DataRow In lists.Rows
                        Execute(conn, "INSERT INTO Lists (List_Name, List_Item) VALUES (@p0, @p1)", row("List_Name"), row("List_Item"))
                    Next
                    tx.Commit()
                End Using
            End Using
            statusLabel.Text = "List download complete."
            If Not quiet Then MessageBox.Show(lists.Rows.Count & " list items were downloaded from your agency's online list data.")
        Catch ex As Exception
            Logger.LogError(ex)
            statusLabel.Text = "List download failed."
            MessageBox.Show("Online List Storage Unavailable. Connection failed. Your list data was not changed. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the updater module in the Updater folder beside the program with the current
    ''' version and the kind of check, then ends the program. Without the updater, or on error,
    ''' the main window comes back.
    ''' </summary>
    Public Sub checkForUpdates(ByVal networkCheck As Boolean, ByVal updaterFound As Boolean)
        Try
            Dim updaterDir As String = Path.Combine(My.Application.Info.DirectoryPath, "Updater")
            Dim updater As String = Nothing
            If updaterFound AndAlso Directory.Exists(updaterDir) Then updater = Directory.GetFiles(updaterDir, "*UpdaterModule.exe").FirstOrDefault()
            If updater Is Nothing Then
                MessageBox.Show("The updater module was not found in the Updater folder of this installation, so no update check was made.")
                showMainWindow()
                Exit Sub
            End If
            Process.Start(updater, My.Application.Info.Version.ToString() & " " & If(networkCheck, "network", "internet"))
            Application.Exit()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The update check has encountered an error! " & ex.Message, "Update check", MessageBoxButtons.OK, MessageBoxIcon.Error)
            showMainWindow()
        End Try
    End Sub

    Private Sub showMainWindow()
        For Each f As MainContainer In Application.OpenForms.OfType(Of MainContainer)().ToList()
            f.Show()
        Next
    End Sub

    ''' <summary>
    ''' Uploads the file to the FTP url, showing the progress in percent on the bar.
    ''' </summary>
    Public Sub FTPUpload(ByVal file As FileInfo, ByVal progress As ELProgress, ByVal url As String)
        Dim request As FtpWebRequest = CType(WebRequest.Create(url), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.UploadFile
        request.ContentLength = file.Length
        progress.Maximum = 100
        progress.Value = 0
        progress.Visible = True
        Dim buffer(8191) As Byte
        Dim sent As Long = 0
        Using input As FileStream = file.OpenRead(), output As Stream = request.GetRequestStream()
            Dim count As Integer = input.Read(buffer, 0, buffer.Length)
            While count > 0
                output.Write(buffer, 0, count)
                sent += count
                progress.Value = CInt(sent * 100 \ Math.Max(file.Length, 1))
                Application.DoEvents()
                count = input.Read(buffer, 0, buffer.Length)
            End While
        End Using
        request.GetResponse().Close()
    End Sub

End Module
