Imports Klik.Windows.Forms.v1.EntryLib

<TestFixture>
Public Class MaintenanceTests

    Private main As MainContainer

    <SetUp>
    Public Sub OpenMain()
        ' The database is rebuilt before the window is built, so each test's window starts on the
        ' same rows.
        FreshDatabase()
        main = New MainContainer()
        main.Show()
    End Sub

    <TearDown>
    Public Sub CloseMain()
        main.Dispose()
    End Sub

    'Picks an entry of the main list as the main list filler would have shown it.
    Private Sub Pick(ByVal key As String)
        main.ElListBox1.Items.Add(New ELListBoxItem(key, key, ""))
        ' Selecting the newly added last entry opens its screen, which the test's DialogDriver
        ' then handles.
        main.ElListBox1.SelectedIndex = main.ElListBox1.Items.Count - 1
    End Sub

    'A step that opens a window of its own runs from the dialog's message loop, so that the
    'driver's timer can answer that window.
    Private Shared Function Later(ByVal work As Action(Of Form)) As Action(Of Form)
        ' The step returns as soon as work is posted, so later code in the same handler can't rely
        ' on its effects.
        Return Sub(f) f.BeginInvoke(New Action(Sub() work(f)))
    End Function

    Private Shared Function Rows(ByVal grid As DataGridView) As DataTable
        ' The grids are bound to DataTables, so tests add rows to the table and read counts from
        ' it; any other kind of source fails the cast.
        Return CType(grid.DataSource, DataTable)
    End Function

    Private Shared Function Value(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' Each read opens its own connection and passes values positionally as @p0, @p1 and so on.
        Using conn = ConnectK95()
            Return Scalar(conn, sql, values)
        End Using
    End Function

    <Test>
    Public Sub ProfilesOpenAtTheirPagesAndSaveUsersAndK9s()
        Dim pages As New List(Of Integer)
        ' The three handlers answer, in order, the profiles opened by the two picks and then by
        ' the button.
        Using d As New DialogDriver(
            Sub(f)
                Dim p = CType(f, profiles)
                pages.Add(p.ElTab1.SelectedTabPageIndex)
                ' The leading Nothing leaves the ID for the save to fill; the dog is expected to
                ' belong to user 1.
                Rows(p.dgvK9).Rows.Add(Nothing, Nothing, "Rex", "Malinois")
                DialogDriver.Click(p, "Save")
                DialogDriver.Click(p, "Close")
            End Sub,
            Sub(f)
                Dim p = CType(f, profiles)
                pages.Add(p.ElTab1.SelectedTabPageIndex)
                Rows(p.dgvUsers).Rows.Add(Nothing, "jdoe")
                DialogDriver.Click(p, "Save")
                DialogDriver.Click(p, "Close")
            End Sub,
            Sub(f)
                Dim p = CType(f, profiles)
                ' The third opening records total rows instead of a page: 3 is the seeded user and
                ' the new one, plus the saved dog.
                pages.Add(Rows(p.dgvUsers).Rows.Count + Rows(p.dgvK9).Rows.Count)
                DialogDriver.Click(p, "Close")
            End Sub)
            Pick("K9INFO")
            Pick("USERINFO")
            main.btnProfiles.PerformClick()
        End Using
        Assert.That(pages, Iz.EqualTo({2, 0, 3}))
        Assert.That(Value("SELECT User_ID FROM K9 WHERE K9_Name = 'Rex'"), Iz.EqualTo(1))
        Dim id As Object = Value("SELECT User_ID FROM Users WHERE User_Name = 'jdoe'")
        ' The new user gets 44 setting rows; rights 0, 4 and 22 are not granted, while slot 31 is
        ' set.
        Assert.That(Value("SELECT COUNT(*) FROM UserSettings WHERE User_ID = @p0", id), Iz.EqualTo(44))
        Assert.That(Value("SELECT COUNT(*) FROM UserSettings WHERE User_ID = @p0 AND Set_Bln = 1 AND Set_Index IN (0, 4, 22)", id), Iz.EqualTo(0))
        Assert.That(Value("SELECT Set_Bln FROM UserSettings WHERE User_ID = @p0 AND Set_Index = 31", id), Iz.True)
        Using s As New SignIn()
            s.txtUserName.Text = "jdoe"
            ' The password box is left untouched, so userId finding the new user shows the empty
            ' password is accepted.
            Assert.That(s.userId(), Iz.EqualTo(id), "the new user signs in with the empty password")
        End Using
    End Sub

    <Test>
    Public Sub RightsAreSavedAndOwnRightsWaitForTheNextStart()
        Using d As New DialogDriver(
            Sub(f)
                Dim p = CType(f, profiles)
                Rows(p.dgvUsers).Rows.Add(Nothing, "jdoe")
                DialogDriver.Click(p, "Save")
                ' Row 1 is the user just saved; moving the current cell switches whose rights the
                ' rights page shows.
                p.dgvUsers.CurrentCell = p.dgvUsers.Rows(1).Cells("User_Name")
                p.ElTab1.SelectedTabPageIndex = 1
                ' Ticking Files for user 2 is stored as slot 22 True, and unticking Settings for
                ' user 1 below as slot 0 False.
                p.clbRights.SetItemChecked(p.clbRights.Items.IndexOf("Files"), True)
                DialogDriver.Click(p, "Save")
                p.ElTab1.SelectedTabPageIndex = 0
                p.dgvUsers.CurrentCell = p.dgvUsers.Rows(0).Cells("User_Name")
                p.ElTab1.SelectedTabPageIndex = 1
                p.clbRights.SetItemChecked(p.clbRights.Items.IndexOf("Settings"), False)
                DialogDriver.Click(p, "Save")
                DialogDriver.Click(p, "Close")
            End Sub)
            main.btnProfiles.PerformClick()
        End Using
        Const sql As String = "SELECT Set_Bln FROM UserSettings WHERE User_ID = @p0 AND Set_Index = @p1"
        Assert.That(Value(sql, 2, 22), Iz.True)
        Assert.That(Value(sql, 2, 0), Iz.False)
        ' User 1 is the signed-in user, so blnUser(0) keeps its loaded value although the row now
        ' says False.
        Assert.That(blnUser(0), Iz.True, "the own change waits for the next start")
        ' Slot 9 changes in memory only, so the close is expected to write it out.
        strUser(9) = "USNY0996"
        main.Close()
        ' The close must not overwrite the saved right 0 with the still-true value in memory.
        Assert.That(Value(sql, 1, 0), Iz.False, "the close keeps the saved right")
        Assert.That(Value("SELECT Set_Str FROM UserSettings WHERE User_ID = 1 AND Set_Index = 9"), Iz.EqualTo("USNY0996"), "the close still writes the other slots")
        ' Reloading user 1's settings and building a new window acts as the next start, and the
        ' Settings item is now refused.
        loadSettings(1)
        main = New MainContainer()
        main.Show()
        Using d As New DialogDriver()
            main.SettingsToolStripMenuItem1.PerformClick()
            Assert.That(d.Messages, Has.One.StartsWith("Permission Denied"))
        End Using
    End Sub

    'Works the password dialog with the three texts; returns the message it gave.
    Private Function ChangePassword(ByVal current As String, ByVal newOne As String, ByVal again As String) As String
        ' Later posts the step, so the message box raised by OK is answered while the step is
        ' still running.
        Using d As New DialogDriver(Later(
            Sub(f)
                Dim p = CType(f, PasswordChange)
                p.txtCurrent.Text = current
                p.txtNew.Text = newOne
                p.txtConfirm.Text = again
                DialogDriver.Click(p, "OK")
                ' If OK left the dialog open, as on a refusal, it is closed here so the menu click
                ' can return.
                If p.Visible Then p.Close()
            End Sub))
            main.ChangeMyPasswordToolStripMenuItem.PerformClick()
            Return d.Messages.Single()
        End Using
    End Function

    <Test>
    Public Sub ChangeMyPasswordSavesTheNewOne()
        Assert.That(ChangePassword("", "s3cret", "s3cret"), Does.Contain("changed"))
        Assert.That(Value("SELECT User_Password FROM Users WHERE User_ID = 1"), Iz.EqualTo("s3cret"))
    End Sub

    <Test>
    Public Sub ChangeMyPasswordRefusesAWrongCurrentOrTwoDifferentNewOnes()
        Assert.That(ChangePassword("wrong", "a", "a"), Does.Contain("current password is wrong"))
        Assert.That(ChangePassword("", "a", "b"), Does.Contain("not the same"))
        ' Neither refusal changed the stored password, which stays empty.
        Assert.That(Value("SELECT User_Password FROM Users WHERE User_ID = 1"), Iz.EqualTo(""))
    End Sub

    <Test>
    Public Sub SettingsSavesTheAgencySlotsAndTheArrays()
        Using d As New DialogDriver(
            Sub(f)
                Dim s = CType(f, Settings)
                s.txtAgencyName.Text = "County K9 Unit"
                ' Unticking the update check is stored as slot 16 False and hides the
                ' check-for-updates item.
                s.cbxUpdateCheck.Checked = False
                DialogDriver.Click(s, "Save")
            End Sub)
            main.SettingsToolStripMenuItem1.PerformClick()
        End Using
        Assert.That(strK9Settings(1), Iz.EqualTo("County K9 Unit"))
        Assert.That(Value("SELECT Set_Str FROM K9Settings WHERE Set_Index = 1"), Iz.EqualTo("County K9 Unit"))
        Assert.That(Value("SELECT Set_Bln FROM K9Settings WHERE Set_Index = 16"), Iz.False)
        main.ContextHelp.Show(main, Point.Empty)
        main.ContextHelp.Close()
        Assert.That(main.CheckForUpdatesToolStripMenuItem1.Available, Iz.False)
    End Sub

    <Test>
    Public Sub ListsLinksAndNamesAreSavedAndShownAgain()
        Dim shown As New List(Of Integer)
        ' The five handlers answer the five clicks below in order: lists twice, links twice, names
        ' once.
        Using d As New DialogDriver(
            Sub(f)
                Dim l = CType(f, listMaint)
                l.cboListName.Text = "Breeds"
                For Each item In {"Malinois", "Shepherd"}
                    ' After each Add the item is typed into the cell then being edited, so two
                    ' items are entered.
                    DialogDriver.Click(l, "Add")
                    l.dgvItems.EditingControl.Text = item
                Next
                DialogDriver.Click(l, "Save")
                DialogDriver.Click(l, "Close")
            End Sub,
            Sub(f)
                Dim l = CType(f, listMaint)
                ' The second opening must come back on Breeds with its two items; -1 flags any
                ' other list.
                shown.Add(If(l.cboListName.Text = "Breeds", Rows(l.dgvItems).Rows.Count, -1))
                DialogDriver.Click(l, "Close")
            End Sub,
            Sub(f)
                Dim k = CType(f, LinksManager)
                ' The leading Nothing leaves the ID for the save to fill; the second opening must
                ' show this one link.
                Rows(k.dgvLinks).Rows.Add(Nothing, "Handbook", "http://127.0.0.1/handbook")
                DialogDriver.Click(k, "Save")
                DialogDriver.Click(k, "Close")
            End Sub,
            Sub(f)
                shown.Add(Rows(CType(f, LinksManager).dgvLinks).Rows.Count)
                f.Close()
            End Sub,
            Sub(f)
                Dim n = CType(f, NameBase)
                Rows(n.dgvNames).Rows.Add(Nothing, "Smith", "John", New Date(1980, 5, 1))
                Rows(n.dgvNames).Rows.Add(Nothing, "Jones", "Ann", DBNull.Value)
                DialogDriver.Click(n, "Save")
                ' The search filters the grid to the one matching name, though both names are
                ' saved.
                n.txtSearch.Text = "Sm"
                shown.Add(Rows(n.dgvNames).Rows.Count)
                DialogDriver.Click(n, "Close")
            End Sub)
            main.SelectionListMaintenanceToolStripMenuItem.PerformClick()
            main.SelectionListMaintenanceToolStripMenuItem.PerformClick()
            main.btnManageLinks.PerformClick()
            main.btnManageLinks.PerformClick()
            main.MasterNamesToolStripMenuItem.PerformClick()
        End Using
        Assert.That(shown, Iz.EqualTo({2, 1, 1}))
        Assert.That(Value("SELECT COUNT(*) FROM Names"), Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub ViewerAddsShowsAndRemovesAFile()
        ' The picture sits in its own temporary folder, apart from the folder beside the database
        ' that the viewer copies into.
        Dim picture As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "k95pic-" & Guid.NewGuid().ToString("N"))).FullName, "dog.png")
        Using bmp As New Bitmap(20, 10)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim shown As Image = Nothing
        ' Handlers in order: the viewer opened by the FILES pick, the open dialog raised by Add
        ' file..., the viewer reopened from the menu, and the confirmation raised by Remove, which
        ' is not posted since it opens no further window.
        Using d As New DialogDriver(Later(
            Sub(f)
                Dim v = CType(f, Viewer)
                ' FileName is preset so the open dialog raised by Add file... starts on this
                ' picture and the next step only presses Open.
                v.OpenFileDialog1.FileName = picture
                DialogDriver.Click(v, "Add file...")
                shown = v.picFile.Image
                DialogDriver.Click(v, "Close")
            End Sub),
            Later(Sub(f) DialogDriver.Click(f, "Open")),
            Later(Sub(f)
                      DialogDriver.Click(f, "Remove")
                      DialogDriver.Click(f, "Close")
                  End Sub),
            Sub(f) DialogDriver.Click(f, "Yes"))
            Pick("FILES")
            Dim copy As String = CStr(Value("SELECT File_Path FROM Files"))
            ' The row records the copy made in a Files folder beside the database, not the
            ' original.
            Assert.That(Path.GetDirectoryName(copy), Iz.EqualTo(Path.Combine(Path.GetDirectoryName(k95DbPath), "Files")))
            Assert.That(File.Exists(copy), Iz.True)
            ' Width 20 shows the copied picture was loaded into the viewer.
            Assert.That(shown.Width, Iz.EqualTo(20))
            main.ImageViewerToolStripMenuItem.PerformClick()
            Assert.That(Value("SELECT COUNT(*) FROM Files"), Iz.EqualTo(0))
            ' Removing deletes both the row and the copied file.
            Assert.That(File.Exists(copy), Iz.False)
        End Using
    End Sub

    <Test>
    Public Sub K9ExpTotalsTheTrainingAndDeploymentRecordsOfEachK9()
        Dim start As New Date(2024, 3, 1, 8, 0, 0)
        Using conn = ConnectK95()
            Execute(conn, "INSERT INTO K9 (K9_ID, User_ID, K9_Name) VALUES (1, 1, 'Ajax'), (2, 1, 'Bolt'), (3, 2, 'Other')")
            ' Each pair is dog and hours: dog 1 trains 1.5 and 2 hours, dog 2 a quarter hour, dog
            ' 3 nine hours.
            For Each r As Double() In {New Double() {1, 1.5}, New Double() {1, 2}, New Double() {2, 0.25}, New Double() {3, 9}}
                Execute(conn, "INSERT INTO Training (User_ID, K9_ID, Tng_Start, Tng_End) VALUES (1, @p0, @p1, @p2)", CInt(r(0)), start, start.AddHours(r(1)))
            Next
            Execute(conn, "INSERT INTO Usage (User_ID, K9_ID, Use_Start, Use_End) VALUES (1, 1, @p0, @p1)", start, start.AddMinutes(45))
            ' Dog 2's deployment has no end, so it counts once but adds no hours.
            Execute(conn, "INSERT INTO Usage (User_ID, K9_ID, Use_Start) VALUES (1, 2, @p0)", start)
        End Using
        Dim result As New List(Of String)
        Using d As New DialogDriver(
            Sub(f)
                For Each row As DataRow In Rows(CType(f, K9Exp).dgvExp).Rows
                    result.Add(String.Join(" ", row.ItemArray.Skip(1)))
                Next
                f.Close()
            End Sub)
            Pick("K9EXP")
        End Using
        ' After the ID come name, training count and hours, deployment count and hours: dog 1 has
        ' 2 sessions, 1.5 + 2 = 3.5 hours, and one 45-minute deployment, 0.75 hours; dog 3, owned
        ' by user 2, is not listed.
        Assert.That(result, Iz.EqualTo({"Ajax 2 3.5 1 0.75", "Bolt 1 0.25 1 0"}))
    End Sub

    <Test>
    Public Sub EachScreenIsRefusedWithoutItsRight()
        For Each slot In {0, 4, 20, 22, 23}
            blnUser(slot) = False
        Next
        Using d As New DialogDriver()
            Pick("K9INFO")
            Pick("USERINFO")
            Pick("FILES")
            main.btnProfiles.PerformClick()
            main.SettingsToolStripMenuItem1.PerformClick()
            main.SelectionListMaintenanceToolStripMenuItem.PerformClick()
            main.MasterNamesToolStripMenuItem.PerformClick()
            main.ImageViewerToolStripMenuItem.PerformClick()
            ' Three picks and five clicks give eight denials, one per attempt.
            Assert.That(d.Messages.Count, Iz.EqualTo(8))
            Assert.That(d.Messages, Has.All.StartsWith("Permission Denied"))
        End Using
    End Sub

End Class
