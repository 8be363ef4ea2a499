Imports System.Reflection
Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' Each test calls FreshDatabase first, may add rows or clear rights, then opens the main window.
''' It drives the window through its controls and menu items, and through non-public handlers by
''' reflection. It then checks controls, globals and saved settings. Dialogs raised meanwhile are
''' run under a DialogDriver.
''' </summary>
<TestFixture>
Public Class DashboardTests

    ''' <summary>
    ''' The message the tests expect DialogDriver to capture when a right is missing. It is compared
    ''' with EqualTo, so it must match exactly.
    ''' </summary>
    Private Const Denied As String = "Permission Denied. Please check with your system administrator for further information."

    ''' <summary>
    ''' The window is shown and DoEvents pumps the message queue once, so work queued by Show has
    ''' run before any assertion. The caller owns the window and disposes it with Using.
    ''' </summary>
    Private Function Open() As MainContainer
        Dim main As New MainContainer()
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        Using conn = ConnectK95()
            Execute(conn, text, values)
        End Using
    End Sub

    ''' <summary>
    ''' Calls a non-public instance method of MainContainer by name, so event handlers and
    ''' ProcessCmdKey can be run without real input. A misspelt name makes GetMethod return Nothing,
    ''' which fails here with a NullReferenceException. An exception inside the method arrives
    ''' wrapped in a TargetInvocationException.
    ''' </summary>
    Private Sub Invoke(ByVal main As MainContainer, ByVal name As String, ByVal ParamArray args() As Object)
        GetType(MainContainer).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, args)
    End Sub

    <Test>
    Public Sub MainWindowOpensWithTheWaitBoxGoneAndTheListsFilled()
        FreshDatabase()
        Sql("INSERT INTO Links (Link_Name, Link_URL) VALUES ('Agency', 'http://127.0.0.1/agency')")
        Using main = Open()
            Assert.That(main.waitContainer.Visible, Iz.False)
            Assert.That(main.ElListBox1.Items.Cast(Of ELListBoxItem).Select(Function(i) i.Key),
                        Iz.EqualTo({"TRAINING", "USAGE", "CERT", "MEDICAL", "LOG", "EXPENSE", "K9INFO", "USERINFO", "FILES", "K9EXP"}))
            ' The single inserted link must come first, keyed by its URL rather than its name.
            Assert.That(CType(main.linksListbox.Items(0), ELListBoxItem).Key, Iz.EqualTo("http://127.0.0.1/agency"))
            Assert.That(main.ElListBox8.Items.Count, Iz.EqualTo(2))
            For Each doc As ELListBoxItem In main.ElListBox8.Items
                ' The keys hold backslash-separated paths, and the test runs where "/" is the
                ' separator (see the sh and chmod use below), so they are converted before
                ' checking. The key is the failure message, so a failure names the missing file.
                Assert.That(File.Exists(doc.Key.ToString().Replace("\", "/")), doc.Key.ToString())
            Next
            Assert.That(main.NlAlert1.ActiveItem, Iz.Not.Null, "no K9 on file: the profile alert shows")
        End Using
    End Sub

    <Test>
    Public Sub StatusLabelTogglesDayAndNight()
        FreshDatabase()
        Using main = Open()
            ' The first click switches to night mode, and the second switches back to day mode.
            main.ToolStripStatusLabel2.PerformClick()
            Assert.That(main.ToolStripStatusLabel2.Text, Iz.EqualTo("Night Screen"))
            ' strUser(10) must follow the label text, and the link list colour must switch between
            ' Blue and defColor with it.
            Assert.That(strUser(10), Iz.EqualTo("Night Screen"))
            Assert.That(main.linksListbox.ItemForeColor, Iz.EqualTo(Color.Blue))
            main.ToolStripStatusLabel2.PerformClick()
            Assert.That(strUser(10), Iz.EqualTo("Day Screen"))
            Assert.That(main.linksListbox.ItemForeColor, Iz.EqualTo(defColor))
        End Using
    End Sub

    <Test>
    Public Sub EachColourItemAndTheCustomColourIsAppliedAndKept()
        FreshDatabase()
        Using main = Open()
            Dim items = New Dictionary(Of ToolStripMenuItem, Color) From {
                {main.AutumnToolStripMenuItem, Color.FromArgb(-2710999)}, {main.GoldToolStripMenuItem, Color.Gold},
                {main.MoccasinToolStripMenuItem, Color.Moccasin}, {main.DarkSeaGreenToolStripMenuItem, Color.DarkSeaGreen},
                {main.LightSteelBlueToolStripMenuItem, Color.LightSteelBlue}, {main.SteelBlueToolStripMenuItem, Color.SteelBlue},
                {main.OrangeToolStripMenuItem, Color.Orange}}
            For Each pair In items
                pair.Key.PerformClick()
                ' Settings are reloaded from storage before DefColor is read, so the check proves
                ' the colour was saved, not only set in memory. ToArgb compares just the colour
                ' value, because Color equality also weighs whether a colour is a named one.
                Global.K95.My.MySettings.Default.Reload()
                Assert.That(Global.K95.My.MySettings.Default.DefColor.ToArgb(), Iz.EqualTo(pair.Value.ToArgb()), pair.Key.Text)
                Assert.That(main.ElContainer1.BackColor, Iz.EqualTo(pair.Value))
            Next
            ' The dialog is preset to Crimson and opened under a DialogDriver with no action of
            ' its own. The saved DefColor is then expected to be that preset.
            main.ColorDialog1.Color = Color.Crimson
            Using New DialogDriver()
                main.CustomColorToolStripMenuItem.PerformClick()
            End Using
            Global.K95.My.MySettings.Default.Reload()
            Assert.That(Global.K95.My.MySettings.Default.DefColor.ToArgb(), Iz.EqualTo(Color.Crimson.ToArgb()))
            ' Leaves SteelBlue, not Crimson, as the saved DefColor.
            main.SteelBlueToolStripMenuItem.PerformClick()
        End Using
    End Sub

    <Test>
    Public Sub DashboardChoicesAreAppliedAndKeptAfterARestart()
        FreshDatabase()
        Using main = Open()
            ' Hiding the dashboard hides SplitContainer5 and sets the background image alpha to
            ' 65.
            main.rdoHide.Checked = True
            Assert.That(main.SplitContainer5.Visible, Iz.False)
            Assert.That(main.ElContainer3.BackgroundImageStyle.Alpha, Iz.EqualTo(65))
            main.rdoShow.Checked = True
            main.cbxReminders.Checked = False
            Assert.That(main.SplitContainer11.Panel2Collapsed, Iz.True)
            ' Close is called before Using disposes the window, so the form goes through its
            ' closing events. Disposing alone does not raise FormClosing.
            main.Close()
        End Using
        ' Settings are loaded again before the second window opens. The reminders choice must
        ' survive this, while weather stays on by default.
        loadSettings(1)
        Using main = Open()
            Assert.That(main.cbxReminders.Checked, Iz.False)
            Assert.That(main.cbxWeather.Checked, Iz.True)
            Assert.That(main.SplitContainer11.Panel2Collapsed, Iz.True)
        End Using
    End Sub

    <Test>
    Public Sub PanelsCollapseTheirParentWhenBothSidesGo()
        FreshDatabase()
        Using main = Open()
            ' Links and software usage share SplitContainer9's first panel; with both off, that
            ' panel collapses.
            main.cbxLinks.Checked = False
            main.cbxSoftwareUsage.Checked = False
            Assert.That(main.SplitContainer9.Panel1Collapsed, Iz.True)
            main.cbxOnlineHelp.Checked = False
            Assert.That(main.SplitContainer5.Panel2Collapsed, Iz.True)
            main.cbxRecentActivity.Checked = False
            main.cbxMessages.Checked = False
            Assert.That(main.SplitContainer7.Panel1Collapsed, Iz.True)
            ' With weather and reminders also off, nothing is left in SplitContainer5, so the
            ' whole container is hidden rather than collapsed.
            main.cbxWeather.Checked = False
            main.cbxReminders.Checked = False
            Assert.That(main.SplitContainer5.Visible, Iz.False)
            ' Turning messages back on shows SplitContainer5 again. The panels whose contents are
            ' still off must stay collapsed.
            main.cbxMessages.Checked = True
            Assert.That(main.SplitContainer5.Visible, Iz.True)
            Assert.That(main.SplitContainer5.Panel2Collapsed And main.SplitContainer7.Panel2Collapsed And main.SplitContainer8.Panel1Collapsed, Iz.True)
        End Using
    End Sub

    <Test>
    Public Sub CustomImagePanelBrowsesAppliesAndCancels()
        ' FreshDatabase returns the working folder, and the picture is written there so both
        ' pickers can select it.
        Dim folder As String = FreshDatabase()
        Dim picture As String = Path.Combine(folder, "pic.png")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ' For a file dialog, this types the picture path into each editable combo box, which holds
        ' the file name field, then presses Open.
        Dim pick As Action(Of Form) = Sub(f)
                                          For Each c In AllControls(f).OfType(Of ComboBox)().Where(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown)
                                              c.Text = picture
                                          Next
                                          DialogDriver.Click(f, "Open")
                                      End Sub
        Using main = Open()
            main.CustomImageSettingsToolStripMenuItem.PerformClick()
            ' Child index 0 is the top of the z-order, so the settings panel must be in front.
            Assert.That(main.Controls.GetChildIndex(main.ElContainer2), Iz.EqualTo(0), "panel in front")
            main.rdoHide.Checked = True
            Using New DialogDriver(pick)
                main.btnBrowseImage.PerformClick()
            End Using
            Using New DialogDriver(pick)
                main.btnSetReportPic.PerformClick()
            End Using
            ' Both picks are copied under Config with fixed names, whatever the source file was
            ' called.
            Assert.That(File.Exists(Path.Combine(folder, "Config", "MainPic.png")))
            Assert.That(File.Exists(Path.Combine(folder, "Config", "ReportPic.png")))
            Assert.That(main.cbxUseCustomImage.Checked)
            Using New DialogDriver(Sub(f) DialogDriver.Click(f, "Cancel"))
                main.btnBrowseImage.PerformClick()
            End Using
            ' A cancelled browse must leave the applied 40-pixel-wide picture in place.
            Assert.That(main.ElContainer3.BackgroundImageStyle.Image.Width, Iz.EqualTo(40), "image kept after a cancelled pick")
            ' Apply takes the transparency from the text box, giving an alpha of 200, and stores
            ' it as text in strK9Settings(34).
            main.txtTransparency.Text = "200"
            main.btnApply.PerformClick()
            Assert.That(main.ElContainer3.BackgroundImageStyle.Alpha, Iz.EqualTo(200))
            Assert.That(strK9Settings(34), Iz.EqualTo("200"))
            main.btnCancel.PerformClick()
            ' Cancel sends the panel to the back of the z-order, which is the last child index.
            Assert.That(main.Controls.GetChildIndex(main.ElContainer2), Iz.EqualTo(main.Controls.Count - 1), "panel sent back")
        End Using
    End Sub

    ''' <summary>
    ''' Walks depth-first, giving each control before its own children. The starting control itself
    ''' is not included.
    ''' </summary>
    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Test>
    Public Sub LinkIsOpenedByClickingIt()
        Dim folder As String = FreshDatabase()
        Dim opener As String = Path.Combine(folder, "open.sh")
        ' The link's URL is a shell script that creates the file "opened" in the folder. When that
        ' file appears, the test knows the link was launched.
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "touch '" & folder & "/opened'" & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Sql("INSERT INTO Links (Link_Name, Link_URL) VALUES ('Opener', @p0)", opener)
        Using main = Open()
            main.linksListbox.SelectedIndex = 0
            ' The list is selected first because the click handler acts on the selected item.
            Invoke(main, "linksListbox_Click", main.linksListbox, EventArgs.Empty)
        End Using
        ' The launched process runs on its own, so the file is polled every 100 ms for up to five
        ' seconds.
        Dim until As Date = Now.AddSeconds(5)
        Do Until File.Exists(Path.Combine(folder, "opened")) OrElse Now > until
            Threading.Thread.Sleep(100)
        Loop
        Assert.That(File.Exists(Path.Combine(folder, "opened")))
    End Sub

    <Test>
    Public Sub ShortcutsRunTheirItemsAndAMissingRightDenies()
        FreshDatabase()
        ' Three rights are cleared before the window opens. Each of the three shortcuts below must
        ' then be refused with the Denied message.
        blnUser(6) = False : blnUser(7) = False : blnUser(23) = False
        Using main = Open()
            Using d As New DialogDriver()
                For Each shortcut In {Keys.Alt Or Keys.L, Keys.Control Or Keys.Alt Or Keys.T, Keys.Control Or Keys.Alt Or Keys.D}
                    ' ProcessCmdKey receives the key combination as its keyData. The Message is
                    ' passed by reference and is not used by these checks.
                    Invoke(main, "ProcessCmdKey", New Message(), shortcut)
                Next
                Assert.That(d.Messages, Iz.EqualTo({Denied, Denied, Denied}))
            End Using
            ' This shortcut needs none of the cleared rights, and it must hide the main window.
            Invoke(main, "ProcessCmdKey", New Message(), Keys.Alt Or Keys.S)
            Assert.That(main.Visible, Iz.False)
        End Using
    End Sub

    <Test>
    Public Sub ShrinkToTaskbarAndTheTrayIconRestores()
        FreshDatabase()
        Using main = Open()
            ' Shrinking hides the window and shows the tray icon, and clicking the icon reverses
            ' both.
            main.ShrinkToTaskbarToolStripMenuItem1.PerformClick()
            Assert.That(main.Visible, Iz.False)
            Assert.That(main.NotifyIcon2.Visible, Iz.True)
            Invoke(main, "NotifyIcon2_Click", main.NotifyIcon2, EventArgs.Empty)
            Assert.That(main.Visible, Iz.True)
            Assert.That(main.NotifyIcon2.Visible, Iz.False)
        End Using
    End Sub

    <Test>
    Public Sub RecentActivityLabelHidesWhenNarrow()
        FreshDatabase()
        Using main = Open()
            ' The label shows at a splitter distance of 400 and hides at 150, so its cut-off lies
            ' between the two.
            main.SplitContainer7.SplitterDistance = 400
            Assert.That(main.ElLabel1.Visible, Iz.True)
            main.SplitContainer7.SplitterDistance = 150
            Assert.That(main.ElLabel1.Visible, Iz.False)
        End Using
    End Sub

    <Test>
    Public Sub RefreshRecentListsTheUsersNewestRecordsWithTheirKeys()
        FreshDatabase()
        Using main = Open()
            ' The rows are added after the window opens, so only the refresh button can bring them
            ' into the list.
            Sql("INSERT INTO Training (User_ID, Tng_Number, Tng_Start, Tng_Location) VALUES (1, 7, @p0, 'Yard')", #1/2/2026#)
            Sql("INSERT INTO Usage (User_ID, Use_Number, Use_Start, Use_Location) VALUES (1, 3, @p0, 'Main St')", #1/3/2026#)
            Sql("INSERT INTO Cert (User_ID, Cert_Number, Cert_Date, Cert_Type) VALUES (1, 1, @p0, 'Patrol')", #1/1/2026#)
            ' User 2's training row has the newest date of all, yet it must not appear in user 1's
            ' list.
            Sql("INSERT INTO Training (User_ID, Tng_Number, Tng_Start) VALUES (2, 9, @p0)", #1/4/2026#)
            main.btnRefreshRecent.PerformClick()
            ' Ordered newest first: the usage record, then training, then cert.
            Assert.That(main.ElListBox6.Items.Cast(Of ELListBoxItem).Select(Function(i) i.Key), Iz.EqualTo({"U-1", "T-1", "C-1"}))
        End Using
    End Sub

    <Test>
    Public Sub SoftwareUsageCountsOnlyTheSignedInUsersRecords()
        FreshDatabase()
        ' User 1 has two training rows and user 2 has one, so the expected training count is 2.
        Sql("INSERT INTO Training (User_ID) VALUES (1), (1), (2)")
        Sql("INSERT INTO Expense (User_ID) VALUES (1)")
        Using conn = ConnectDailyLog()
            ' The daily log stores the user id as text, and only the row with '1' counts for user
            ' 1.
            Execute(conn, "INSERT INTO Log (Log_ID, User_Id) VALUES ('a', '1'), ('b', '2')")
        End Using
        Using main = Open()
            Dim text As String = main.usageReportRichLabel.Text
            ' The label text is checked as markup, so the <br> separators are part of the expected
            ' strings. The last line has no separator after it.
            StringAssert.Contains("Training: 2<br>", text)
            StringAssert.Contains("Deployments: 0<br>", text)
            StringAssert.Contains("Expenses: 1<br>", text)
            StringAssert.Contains("Daily log entries: 1", text)
        End Using
    End Sub

    <Test>
    Public Sub ColoursAndImageSettingsNeedRightOne()
        FreshDatabase()
        ' Right one is cleared. Each colour item, the custom colour item and the image settings
        ' item must then show Denied.
        blnUser(1) = False
        Using main = Open()
            Dim before As Color = defColor
            Using d As New DialogDriver()
                main.GoldToolStripMenuItem.PerformClick()
                main.CustomColorToolStripMenuItem.PerformClick()
                main.CustomImageSettingsToolStripMenuItem.PerformClick()
                Assert.That(d.Messages, Iz.EqualTo({Denied, Denied, Denied}))
            End Using
            ' A refused colour item must leave defColor unchanged.
            Assert.That(defColor, Iz.EqualTo(before))
        End Using
    End Sub

End Class
