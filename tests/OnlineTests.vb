Imports System.Net

''' <summary>
''' The online functions of the main window against a store made from stubs/online/online.sql, the
''' updater stand-in and the FTP stand-in (127.0.0.1:2121, started by .ci/run or the README).
''' </summary>
<TestFixture>
Public Class OnlineTests

    ''' <summary>
    ''' The main window under test: MakeStore creates and shows a new one before each test and
    ''' CloseMain disposes it after. The updater test also replaces it, because the program disposes
    ''' the window when it ends.
    ''' </summary>
    Private main As MainContainer

    <SetUp>
    Public Sub MakeStore()
        ' Each test gets a new local database; the online store file is created in the same
        ' folder, so tests that rebuild the path from k95DbPath's folder find it there.
        Dim folder As String = FreshDatabase()
        Dim storePath As String = Path.Combine(folder, "online.db")
        Using conn = Db.Connect(storePath)
            ' The script is found three folders above the test output directory. The Using closes
            ' this connection before the store path is handed to the program.
            Execute(conn, File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "stubs", "online", "online.sql")))
        End Using
        ' UseStore runs before the main window is created, so the connection attempt has already
        ' been made when the window is built and shown.
        UseStore(storePath)
        main = New MainContainer()
        main.Show()
    End Sub

    <TearDown>
    Public Sub CloseMain()
        main.Dispose()
    End Sub

    'Points the store setting at the file and runs the start's connection.
    Private Shared Sub UseStore(ByVal storePath As String)
        ' This writes the shared settings object, so the path stays changed for the rest of the
        ' test. ListsStayWholeWhenTheDownloadFails writes the same setting directly, without
        ' reconnecting, to make a later download fail.
        Global.K95.My.MySettings.Default("OnlineDbPath") = storePath
        connectOnlineStore()
    End Sub

    ''' <summary>
    ''' Joins the local List_Item values in List_ID order into one comma-separated string, so a
    ''' whole list, order included, can be compared with one string. An empty table gives an empty
    ''' string.
    ''' </summary>
    Private Shared Function ListItems() As String
        Using conn = ConnectK95()
            Return String.Join(",", GetTable(conn, "SELECT List_Item FROM Lists ORDER BY List_ID").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        End Using
    End Function

    'Forum: the agency's posts newest first, a blank post refused, a new one stored and listed.
    <Test>
    Public Sub ForumListsRefusesABlankPostAndTakesAPost()
        ' Filled by UseForum with the posts as the forum first lists them, followed by the top
        ' item after the new post. The expected order shows that the newest post is first.
        Dim shown As New List(Of String)
        'Posted, so that the driver answers the refusal's message box while the forum is open.
        Using d As New DialogDriver(Sub(f) f.BeginInvoke(New Action(Sub() UseForum(CType(f, Forum), shown))))
            main.btnUserForum.PerformClick()
            ' Only the whitespace-only post raises a box; the real post is taken silently, so
            ' exactly one message is expected.
            Assert.That(d.Messages, Iz.EqualTo({"Please type a message before posting."}))
        End Using
        ' The first two entries come from the script and the third is item 0 after posting, which
        ' shows that a new post goes to the top of the list.
        Assert.That(shown, Iz.EqualTo({"New tracking lists are online.", "Welcome to the agency forum.", "Tracking day on Friday."}))
        Using conn = ConnectOnline()
            ' The highest Post_ID is the row just stored. Its date is compared within a minute so
            ' that a slow run still passes.
            Dim row As DataRow = GetTable(conn, "SELECT * FROM ForumPosts ORDER BY Post_ID DESC").Rows(0)
            Assert.That(row("User_Name"), Iz.EqualTo("admin"))
            Assert.That(row("Agency_ID"), Iz.EqualTo("AG1001"))
            Assert.That(CDate(row("Post_Date")), Iz.EqualTo(Date.Now).Within(TimeSpan.FromMinutes(1)))
        End Using
    End Sub

    ''' <summary>
    ''' Runs inside the open forum. It records the listed posts, posts two spaces (which must be
    ''' refused), posts a real message and records the new top item. It then closes the forum so
    ''' that the PerformClick in the test can return.
    ''' </summary>
    Private Shared Sub UseForum(ByVal forum As Forum, ByVal shown As List(Of String))
        shown.AddRange(forum.lstPosts.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        forum.txtNewPost.Text = "  "
        forum.btnPost.PerformClick()
        forum.txtNewPost.Text = "Tracking day on Friday."
        forum.btnPost.PerformClick()
        shown.Add(forum.lstPosts.Items(0).ToString())
        forum.Close()
    End Sub

    <Test>
    Public Sub ForumRefusesWithTheMessageOfEachFailedCondition()
        ' Each click stores every message of one attempt joined by " | ", so one entry can hold
        ' several boxes, as the second case does.
        Dim messages As New List(Of String)
        Dim click = Sub()
                        Using d As New DialogDriver()
                            main.btnUserForum.PerformClick()
                            messages.Add(String.Join(" | ", d.Messages))
                        End Using
                    End Sub
        ' The failures accumulate and none is undone: first an unknown agency name, then also a
        ' failed connection, then also online use switched off. Each click therefore shows how the
        ' message changes as another condition fails.
        strK9Settings(1) = "Unknown Agency"
        ' Reconnecting to the existing store after the agency change keeps the connection good, so
        ' the first click fails on the agency alone.
        UseStore(Path.Combine(Path.GetDirectoryName(k95DbPath), "online.db"))
        click()
        ' No missing.db exists in the new folder, so the connection fails. The expected message
        ' then holds both the connection failure and the pending approval text.
        UseStore(Path.Combine(Path.GetDirectoryName(k95DbPath), "missing.db"))
        click()
        ' With this setting False, the third message is expected to contain the connectivity
        ' 'FALSE' text.
        blnK9Settings(25) = False
        click()
        Assert.That(messages(0), Does.StartWith("Online related functions are pending approval"))
        Assert.That(messages(1), Does.StartWith("Online List Storage Unavailable. Connection failed.").And.Contains("pending approval"))
        Assert.That(messages(2), Does.Contain("Allow connectivity to online resources set to 'FALSE'"))
    End Sub

    <Test>
    Public Sub DownloadNowReplacesTheListsWithTheAgencysOnlineLists()
        Using conn = ConnectK95()
            ' An extra local item that must disappear, since the expected list afterwards holds
            ' only the eight online items.
            Execute(conn, "INSERT INTO Lists (List_Name, List_Item) VALUES ('Location', 'Old yard')")
        End Using
        Using d As New DialogDriver(Sub(f) DialogDriver.Click(f, "Yes"))
            main.DownloadNowToolStripMenuItem.PerformClick()
            ' The driver clicks Yes on the first box; the count is the second message recorded.
            Assert.That(d.Messages(1), Iz.EqualTo("8 list items were downloaded from your agency's online list data."))
        End Using
        ' The items appear in List_ID order, which is the order they were inserted in; the local
        ' 'Old yard' row is gone.
        Assert.That(ListItems(), Iz.EqualTo("Narcotics detection,Tracking,Building search,Vehicle sniff,Area search,North precinct,Training field,Patrol"))
        ' A successful download writes the agency name from the online store into the label.
        Assert.That(main.AgencyLabel.Text, Iz.EqualTo("My Agency"))
    End Sub

    'A store gone since the start, and a failure halfway through the replacement, both leave the
    'local lists whole.
    <Test>
    Public Sub ListsStayWholeWhenTheDownloadFails()
        Using conn = ConnectK95()
            ' Two local rows whose survival proves that the list was not replaced.
            Execute(conn, "INSERT INTO Lists (List_Name, List_Item) VALUES ('Location', 'Old yard'), ('Location', 'Old field')")
            ' SQLite aborts the insert of 'Area search', the fifth online item in the order shown
            ' by the previous test, so the first four are inserted before the failure. The lists
            ' staying whole then shows that the replacement is undone as a whole.
            Execute(conn, "CREATE TRIGGER fail BEFORE INSERT ON Lists WHEN NEW.List_Item = 'Area search' BEGIN SELECT RAISE(ABORT, 'disk full'); END")
        End Using
        Using d As New DialogDriver()
            ' First attempt: the store is reachable but the local insert fails partway. Second
            ' attempt: the setting names a file that does not exist. Each attempt must raise one
            ' message.
            DownloadOnlineListData(False, main.AgencyLabel)
            Global.K95.My.MySettings.Default("OnlineDbPath") = Path.Combine(Path.GetDirectoryName(k95DbPath), "missing.db")
            DownloadOnlineListData(False, main.AgencyLabel)
            Assert.That(d.Messages.Count, Iz.EqualTo(2))
            Assert.That(d.Messages, Has.All.StartWith("Online List Storage Unavailable. Connection failed. Your list data was not changed."))
        End Using
        Assert.That(ListItems(), Iz.EqualTo("Old yard,Old field"))
        ' After the failed attempts the label holds the failure text instead of an agency name.
        Assert.That(main.AgencyLabel.Text, Iz.EqualTo("List download failed."))
    End Sub

    'Register product: a blank key and an unknown key are both refused; the copy stays unregistered.
    <Test>
    Public Sub RegisterProductRefusesABlankAndAnUnknownKey()
        ' A single space checks that whitespace counts as no key. The other value is a key that is
        ' not accepted.
        For Each key As String In {" ", "ABCD-1234-EFGH"}
            Using d As New DialogDriver(Sub(f)
                                            ' Single throws, and so fails the test, unless the
                                            ' registration form holds exactly one TextBox.
                                            f.Controls.OfType(Of TextBox)().Single().Text = key
                                            DialogDriver.Click(f, "OK")
                                        End Sub)
                main.RegisterProductToolStripMenuItem.PerformClick()
                ' Each refusal raises exactly one box, whose text depends on which key was tried.
                Assert.That(d.Messages.Single(), Iz.EqualTo(If(key = " ", "No registration key was entered.", "The registration key was not accepted.")))
            End Using
        Next
        Assert.That(isRegistered, Iz.False)
    End Sub

    'The weather location button answers with the message of the first failing condition in the
    'order 3 (online off), 1 (connection failed), 2 (unregistered: where an unregistered copy stops).
    <Test>
    Public Sub WeatherLocationButtonAnswersByTheResultCodeInOrder()
        ' The only Button inside the txtWeatherCode control. It is clicked three times, and one
        ' failing condition is cleared after each click.
        Dim button As Button = main.txtWeatherCode.Controls.OfType(Of Button)().Single()
        blnK9Settings(25) = False
        onlineDbConnectFailed = True
        ' All three conditions start failed. expected holds fragments of the messages in the order
        ' the button must report them.
        AgencyId = "UNASSIGNED"
        Dim expected() As String = {"This functionality is disabled because", "online resources failed. Please check your internet connection", "The Weather Code Selection List is currently only available to registered users"}
        For Each start As String In expected
            Using d As New DialogDriver()
                button.PerformClick()
                Assert.That(d.Messages.Single(), Does.Contain(start))
            End Using
            ' After the first click, online use is switched back on (the Else branch). After the
            ' second click, the connection failure is cleared, leaving only the UNASSIGNED agency
            ' for the third click.
            If blnK9Settings(25) Then onlineDbConnectFailed = False Else blnK9Settings(25) = True
        Next
    End Sub

    'The list dialog as the weather location button opens it (behind the code 2 gate here): OK
    'keeps the code picked and its city, Cancel nothing.
    <Test>
    Public Sub OnlineListDialogKeepsThePickedWeatherCode()
        ' Opens the list dialog as the weather button prepares it, checks its contents, selects
        ' the named city and closes with the given button.
        Dim pick = Sub(city As String, buttonText As String)
                       Using d As New DialogDriver(Sub(f)
                                                       Dim maint As OnlinelistMaint = CType(f, OnlinelistMaint)
                                                       Assert.That(maint.ElTab1.SelectedTab.Text, Iz.EqualTo("Weather codes"))
                                                       Assert.That(maint.ElTabPage1.Text & ": " & String.Join(",", maint.ElListBox1.Items.Cast(Of Object)()), Iz.EqualTo("Certification Type: Patrol"))
                                                       Dim items = maint.lstWeatherCodes.Items.Cast(Of Klik.Windows.Forms.v1.EntryLib.ELListBoxItem)().ToList()
                                                       Assert.That(items.Select(Function(i) i.Description), Iz.EqualTo({"Chicago", "Los Angeles"}))
                                                       ' Selects the ELListBoxItem whose Description
                                                       ' matches; First throws if the city is not listed.
                                                       maint.lstWeatherCodes.SelectedItem = items.First(Function(i) i.Description = city)
                                                       DialogDriver.Click(f, buttonText)
                                                   End Sub)
                           Dim onlineListForm As New OnlinelistMaint
                           ' The four other pages are hidden and the label is retitled before
                           ' ShowDialog. The driver's step runs while the dialog is shown, and the
                           ' form is disposed after it closes.
                           onlineListForm.ElTabPage1.Visible = False
                           onlineListForm.ElTabPage2.Visible = False
                           onlineListForm.ElTabPage3.Visible = False
                           onlineListForm.ElTabPage4.Visible = False
                           onlineListForm.ElLabel6.Text = "Your Agency's Weather Codes"
                           onlineListForm.ShowDialog()
                           onlineListForm.Dispose()
                       End Using
                   End Sub
        pick("Los Angeles", "OK")
        pick("Chicago", "Cancel")
        ' OK on Los Angeles stored the code and the city; the later Cancel on Chicago left both
        ' unchanged.
        Assert.That(strUser(9) & " " & strUser(15), Iz.EqualTo("2442047 Los Angeles"))
    End Sub

    'Without the updater both update checks say so and bring the main window back.
    <Test>
    Public Sub UpdateChecksWithoutTheUpdaterSaySoAndShowTheMainWindow()
        Dim updaterDir As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "Updater")
        ' Removes any Updater folder left in the test directory, so the updater cannot be found.
        If Directory.Exists(updaterDir) Then Directory.Delete(updaterDir, True)
        ' The internet and the network check must each report the same missing updater.
        For Each item As ToolStripMenuItem In {main.CheckForUpdatesToolStripMenuItem1, main.NetworkBasedUpdatesCheckToolStripMenuItem}
            Using d As New DialogDriver()
                item.PerformClick()
                Assert.That(d.Messages.Single(), Does.StartWith("The updater module was not found"))
            End Using
            ' The window must still be visible after the message, so that the program carries on.
            Assert.That(main.Visible, Iz.True)
        Next
    End Sub

    'With the updater stand-in in Updater\ the check starts it with the version and the kind of
    'check (its log tells) and the program ends: Application.Exit closes the main window.
    <Test>
    Public Sub UpdateChecksStartTheUpdaterAndEndTheProgram()
        Dim dir As String = TestContext.CurrentContext.TestDirectory
        Dim updaterDir As String = Path.Combine(dir, "Updater")
        ' Single requires exactly one *UpdaterModule.exe in the test directory. It is copied into
        ' Updater, and any earlier copy is overwritten.
        Dim exe As String = Directory.GetFiles(dir, "*UpdaterModule.exe").Single()
        Directory.CreateDirectory(updaterDir)
        File.Copy(exe, Path.Combine(updaterDir, Path.GetFileName(exe)), True)
        Dim logPath As String = Path.Combine(updaterDir, "updater.log")
        Try
            For Each kind As String In {"internet", "network"}
                ' Deleting the log first means the wait below sees only the log written for this
                ' click.
                File.Delete(logPath)
                Dim item As ToolStripMenuItem = If(kind = "network", main.NetworkBasedUpdatesCheckToolStripMenuItem, main.CheckForUpdatesToolStripMenuItem1)
                item.PerformClick()
                ' The click returns with the main window already disposed, because the program
                ' ends after starting the updater.
                Assert.That(main.IsDisposed, Iz.True)
                Dim waited As Integer = 0
                ' Polls up to 100 times at 100 ms, about ten seconds. If the log never appears,
                ' ReadAllText throws and the test fails.
                While Not File.Exists(logPath) AndAlso waited < 100
                    Threading.Thread.Sleep(100)
                    waited += 1
                End While
                Assert.That(File.ReadAllText(logPath), Does.EndWith(" 5.0.0.0 " & kind & vbLf))
                ' A new window replaces the disposed one for the next kind and for CloseMain.
                main = New MainContainer()
                main.Show()
            Next
        Finally
            ' Runs even when an assertion fails, so the copied updater is not left behind for
            ' other tests.
            Directory.Delete(updaterDir, True)
        End Try
    End Sub

    <Test>
    Public Sub BackupToWebServerLeavesBothZipsOnTheFtpServer()
        ' This user value becomes the "7_" prefix of each uploaded file name.
        strUser(14) = "7"
        Using d As New DialogDriver(Sub(f) DialogDriver.Click(f, "Yes"))
            main.BackupToKANINEWebServerToolStripMenuItem.PerformClick()
        End Using
        Using client As New WebClient()
            For Each name As String In {"K95.mdb.zip", "DailyLog.mdb.zip"}
                ' Each zip on the FTP server must match, byte for byte, the file of the same name
                ' in mostRecK95BackPath.
                Assert.That(client.DownloadData("ftp://" & ftpServerIP & "/7_" & name), Iz.EqualTo(File.ReadAllBytes(Path.Combine(mostRecK95BackPath, name))))
            Next
        End Using
        ' The progress bar is hidden once the upload has finished.
        Assert.That(main.ElProgress1.Visible, Iz.False)
    End Sub

End Class
