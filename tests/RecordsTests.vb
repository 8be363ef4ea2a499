Imports System.Reflection
Imports Klik.Windows.Forms.v1.EntryLib

<TestFixture>
Public Class RecordsTests

    ''' <summary>
    ''' The exact text each denied screen must raise as its only message.
    ''' </summary>
    Private Const Denied As String = "Permission Denied. Please check with your system administrator for further information."

    Private Shared Function Query(ByVal sql As String, Optional ByVal log As Boolean = False) As DataTable
        ' The daily log tables live in a separate database, which log selects. The connection is
        ' closed once the table has been read.
        Using conn = If(log, ConnectDailyLog(), ConnectK95())
            Return GetTable(conn, sql)
        End Using
    End Function

    ''' <summary>Selects an entry of the main list; the steps work the windows it opens.</summary>
    Private Shared Function OpenEntry(ByVal key As String, ByVal ParamArray steps() As Action(Of Form)) As DialogDriver
        ' The main window is never shown. Selecting the single item opens the entry's screen, and
        ' the steps run during that selection. The driver returned is already disposed, so callers
        ' only read its Messages.
        Using main As New MainContainer(), d As New DialogDriver(steps)
            main.ElListBox1.Items.Clear()
            main.ElListBox1.Items.Add(New ELListBoxItem(key, key, ""))
            main.ElListBox1.SelectedIndex = 0
            Return d
        End Using
    End Function

    ''' <summary>The values of a column in the records grid of a screen.</summary>
    Private Shared Function Shown(ByVal f As Form, ByVal column As String) As List(Of String)
        ' Skips the new-row placeholder and reads each bound DataRowView, so values come from the
        ' data in grid order rather than from the cell text.
        Return CType(f, RecsForm).grdRecords.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CType(r.DataBoundItem, DataRowView)(column).ToString()).ToList()
    End Function

    Private Shared Function Current(ByVal f As Form) As DataRow
        ' The DataRow at the binding's current position.
        Return CType(CType(f, RecsForm).recBinding.Current, DataRowView).Row
    End Function

    'Clicks an add button of a screen and gives the grid row of the row added.
    Private Shared Function AddRow(ByVal button As Button) As DataGridViewRow
        ' The button's Tag must hold its grid. The returned row is at the BindingSource position,
        ' which must land on the new row after the add.
        button.PerformClick()
        Dim grid = CType(button.Tag, DataGridView)
        Return grid.Rows(CType(grid.DataSource, BindingSource).Position)
    End Function

    'Begun after the step returns, so that an error message box would be answered (and kept).
    Private Shared Sub SaveAndClose(ByVal f As Form)
        ' Save and Close are queued on the form's message loop, so they run after the step has
        ' returned to the driver.
        f.BeginInvoke(New Action(Sub()
                                     DialogDriver.Click(f, "Save")
                                     DialogDriver.Click(f, "Close")
                                 End Sub))
    End Sub

    ''' <summary>
    ''' Each case names the entry key, the table, its id column and a text column; Log is read from
    ''' the daily log database.
    ''' </summary>
    <TestCase("USAGE", "Usage", "Use_ID", "Use_Location")>
    <TestCase("TRAINING", "Training", "Tng_ID", "Tng_Location")>
    <TestCase("CERT", "Cert", "Cert_ID", "Cert_Type")>
    <TestCase("LOG", "Log", "Log_ID", "Log_Entry")>
    <TestCase("MEDICAL", "Medical", "Med_ID", "Med_Type")>
    <TestCase("EXPENSE", "Expense", "Exp_ID", "Exp_Item")>
    Public Sub EachScreenShowsAndKeepsTheUsersRecords(ByVal key As String, ByVal table As String, ByVal idColumn As String, ByVal textColumn As String)
        FreshDatabase()
        Using conn = If(table = "Log", ConnectDailyLog(), ConnectK95())
            ' Rows 1 and 2 belong to user 1 and row 3 to user 2; the third must never appear on
            ' screen.
            For Each seed In {({"1", "1", "kept"}), ({"2", "1", "gone"}), ({"3", "2", "other user's"})}
                Execute(conn, "INSERT INTO " & table & " (" & idColumn & ", User_ID, " & textColumn & ") VALUES (@p0, @p1, @p2)", seed)
            Next
        End Using
        Dim seen As New List(Of String)
        ' First visit: edits row 0, moves to row 1 ('gone') and deletes it, adds a row, then saves
        ' and closes.
        Dim d = OpenEntry(key, Sub(f)
                                   seen.AddRange(Shown(f, textColumn))
                                   Dim form = CType(f, RecsForm)
                                   form.grdRecords.Rows(0).Cells(textColumn).Value = "changed"
                                   form.recBinding.Position = 1
                                   form.btnDelete.PerformClick()
                                   AddRow(form.btnNew).Cells(textColumn).Value = "added"
                                   SaveAndClose(f)
                               End Sub)
        ' Second visit only reads what the first visit stored.
        OpenEntry(key, Sub(f)
                           seen.AddRange(Shown(f, textColumn))
                           f.Close()
                       End Sub)
        Assert.That(d.Messages, Iz.Empty)
        ' 'kept' and 'gone' come from the first visit, 'changed' and 'added' from the second. This
        ' shows that the edit and the add were saved, the delete took effect and the other user's
        ' row was never shown.
        Assert.That(seen, Iz.EqualTo({"kept", "gone", "changed", "added"}))
    End Sub

    <Test>
    Public Sub EachScreenIsRefusedWithoutItsRight()
        FreshDatabase()
        ' Each pair holds an entry key and the blnUser index whose False value must deny it. Each
        ' right stays off after its own check.
        For Each entry In {("TRAINING", 6), ("USAGE", 7), ("CERT", 28), ("MEDICAL", 9), ("LOG", 12), ("EXPENSE", 8)}
            blnUser(entry.Item2) = False
            Dim opened As Boolean = False
            Dim d = OpenEntry(entry.Item1, Sub(f)
                                               opened = TypeOf f Is RecsForm
                                               f.Close()
                                           End Sub)
            Assert.That(d.Messages, Iz.EqualTo({Denied}), entry.Item1)
            Assert.That(opened, Iz.False, entry.Item1)
        Next
        Dim certOpened As Boolean = False
        Using main As New MainContainer(), d As New DialogDriver(Sub(f)
                                                                     certOpened = TypeOf f Is RecsForm
                                                                     f.Close()
                                                                 End Sub)
            main.ElListBox6.Items.Add(New ELListBoxItem("C-1", "Certification 1", ""))
            main.ElListBox6.SelectedIndex = 0
            ' OnClick is protected, so it is called by reflection to click the recent list; by
            ' then every right is off.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.ElListBox6, New Object() {EventArgs.Empty})
            Assert.That(d.Messages, Iz.EqualTo({Denied}), "recent certification")
        End Using
        ' A refused open must not leave bypassFilter set.
        Assert.That(bypassFilter, Iz.Empty, "recent certification")
        Assert.That(certOpened, Iz.False, "recent certification")
    End Sub

    <Test>
    Public Sub CtrlAltTAndDOpenANewRecordWithTheNextNumber()
        FreshDatabase()
        Using conn = ConnectK95()
            ' User 1's highest numbers are 4 (Training) and 2 (Usage), so the new records must get
            ' 5 and 3; user 2's 9 must be ignored.
            Execute(conn, "INSERT INTO Training (User_ID, Tng_Number) VALUES (1, 4), (2, 9)")
            Execute(conn, "INSERT INTO Usage (User_ID, Use_Number) VALUES (1, 2)")
        End Using
        ' ProcessCmdKey is protected, so it is reached by reflection with an empty Message and the
        ' key combination.
        Dim processCmdKey = GetType(MainContainer).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each shortcut In {(Keys.T, "Training", "Tng_Number", 5), (Keys.D, "Usage", "Use_Number", 3)}
            Dim state As DataRowState, number As Object = Nothing
            Using main As New MainContainer(), d As New DialogDriver(Sub(f)
                                                                         state = Current(f).RowState
                                                                         number = Current(f)(shortcut.Item3)
                                                                         SaveAndClose(f)
                                                                     End Sub)
                processCmdKey.Invoke(main, New Object() {New Message(), Keys.Control Or Keys.Alt Or shortcut.Item1})
            End Using
            ' The screen opens on a new, unsaved row that already carries the next number. After
            ' saving, the stored maximum for user 1 equals it, and quickNew is cleared.
            Assert.That(state, Iz.EqualTo(DataRowState.Added), shortcut.Item2)
            Assert.That(number, Iz.EqualTo(shortcut.Item4), shortcut.Item2)
            Assert.That(quickNew, Iz.False, shortcut.Item2)
            Dim stored = Query("SELECT MAX(" & shortcut.Item3 & ") FROM " & shortcut.Item2 & " WHERE User_ID = 1")
            Assert.That(stored.Rows(0)(0), Iz.EqualTo(shortcut.Item4), shortcut.Item2)
        Next
    End Sub

    <Test>
    Public Sub RecentItemOpensThatOneRecordAndTheFilterIsClearedAfterUse()
        FreshDatabase()
        Using conn = ConnectK95()
            ' Opening the recent item 'T-2' must show only Tng_ID 2.
            Execute(conn, "INSERT INTO Training (Tng_ID, User_ID, Tng_Number) VALUES (1, 1, 1), (2, 1, 2), (3, 1, 3)")
        End Using
        Dim seen As New List(Of String)
        Using main As New MainContainer(), d As New DialogDriver(Sub(f)
                                                                     seen.AddRange(Shown(f, "Tng_ID"))
                                                                     f.Close()
                                                                 End Sub)
            main.ElListBox6.Items.Add(New ELListBoxItem("T-2", "Training 2", ""))
            main.ElListBox6.SelectedIndex = 0
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.ElListBox6, New Object() {EventArgs.Empty})
        End Using
        Assert.That(seen, Iz.EqualTo({"2"}))
        ' bypassFilter is emptied after use, so the ordinary open below shows all three records.
        Assert.That(bypassFilter, Iz.Empty)
        seen.Clear()
        OpenEntry("TRAINING", Sub(f)
                                  seen.AddRange(Shown(f, "Tng_ID"))
                                  f.Close()
                              End Sub)
        Assert.That(seen, Iz.EqualTo({"1", "2", "3"}))
    End Sub

    <Test>
    Public Sub MarkEventStoresARecordOfEachType()
        FreshDatabase()
        Using conn = ConnectK95()
            ' Training number 7 already exists, so the marked training must get 8; Usage and Cert
            ' have no rows and start at 1.
            Execute(conn, "INSERT INTO Training (User_ID, Tng_Number) VALUES (1, 7)")
        End Using
        Using main As New MainContainer()
            For Each item In {main.MarkDeploymentRecordToolStripMenuItem, main.MarkTrainingRecordToolStripMenuItem, main.MarkCertificationRecordToolStripMenuItem, main.MarkTrafficStopToolStripMenuItem}
                ' Each mark item opens a form that is answered with OK; no message box may appear.
                Using d As New DialogDriver(Sub(f) DialogDriver.Click(f, "OK"))
                    item.PerformClick()
                    Assert.That(d.Messages, Iz.Empty, item.Text)
                End Using
            Next
        End Using
        ' One minute back allows for the time the marking took.
        Dim started = Now.AddMinutes(-1)
        For Each record In {("Usage", "Use_Number", "Use_Start", 1), ("Training", "Tng_Number", "Tng_Start", 8), ("Cert", "Cert_Number", "Cert_Date", 1)}
            ' ORDER BY 1 DESC puts the highest number, the newest record, first.
            Dim rows = Query("SELECT " & record.Item2 & ", " & record.Item3 & " FROM " & record.Item1 & " WHERE User_ID = 1 ORDER BY 1 DESC")
            Assert.That(rows.Rows(0)(0), Iz.EqualTo(record.Item4), record.Item1)
            Assert.That(rows.Rows(0)(1), Iz.GreaterThan(started), record.Item1)
        Next
        Dim entryTypes As New List(Of String)
        OpenEntry("LOG", Sub(f)
                             entryTypes.AddRange(Shown(f, "Log_EntryType"))
                             f.Close()
                         End Sub)
        ' Of the four marks, only the traffic stop adds a daily log row.
        Assert.That(entryTypes, Iz.EqualTo({"Traffic Stop"}))
    End Sub

    <Test>
    Public Sub BlankRecordTypeIsRefusedAndCancelStoresNothing()
        FreshDatabase()
        'A step must return before the message box it causes can be answered, hence BeginInvoke.
        Dim starter As RecordStarter = Nothing
        ' The first step queues OK on the RecordStarter with no type chosen. The second step
        ' answers the refusal box, checks that the starter is still open, picks a type and queues
        ' Cancel.
        Using main As New MainContainer(), d As New DialogDriver(Sub(f)
                                                                     starter = CType(f, RecordStarter)
                                                                     f.BeginInvoke(New Action(Sub() DialogDriver.Click(f, "OK")))
                                                                 End Sub,
                                                                 Sub(box)
                                                                     DialogDriver.Click(box, "OK")
                                                                     Assert.That(starter.Visible, Iz.True)
                                                                     starter.cboRecordType.Text = "Training Record"
                                                                     starter.BeginInvoke(New Action(Sub() DialogDriver.Click(starter, "Cancel")))
                                                                 End Sub)
            main.MarkEventToolStripMenuItem.PerformClick()
            Assert.That(d.Messages, Iz.EqualTo({"Please choose a record type."}))
        End Using
        ' Cancel after a type was chosen must store no Training row.
        Assert.That(Query("SELECT COUNT(*) FROM Training").Rows(0)(0), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub RowsUnderARecordAreSavedAndDeletedWithIt()
        FreshDatabase()
        Dim d = OpenEntry("LOG", Sub(f)
                                     Dim form = CType(f, RecsForm)
                                     ' A log row, then a citation under it. On save, the citation
                                     ' must get the log's id.
                                     AddRow(form.btnNew).Cells("Log_Entry").Value = "stop"
                                     AddRow(form.btnAddDetail1).Cells("Cite_Number").Value = "C1"
                                     SaveAndClose(f)
                                 End Sub)
        Dim cite = Query("SELECT Cite_Number, Log_Entry, User_Id FROM Cite JOIN Log ON Cite.Log_ID = Log.Log_ID", True)
        Assert.That(cite.Rows.Count, Iz.EqualTo(1))
        Assert.That(cite.Rows(0).ItemArray, Iz.EqualTo({"C1", "stop", "1"}))

        d = OpenEntry("USAGE", Sub(f)
                                   Dim form = CType(f, RecsForm)
                                   ' A usage row with default values, plus an activity and a
                                   ' suspect under it.
                                   AddRow(form.btnNew)
                                   AddRow(form.btnAddDetail1).Cells("Act_Type").Value = "Search"
                                   AddRow(form.btnAddDetail2).Cells("Sus_Name").Value = "Doe"
                                   SaveAndClose(f)
                               End Sub)
        Assert.That(d.Messages, Iz.Empty)
        Dim useId = Query("SELECT Use_ID FROM Usage").Rows(0)(0)
        ' The activity points to its record by type 'U' and the usage id. The suspect's
        ' Sus_Arrested was never set, yet it is stored as 'NO'.
        Assert.That(Query("SELECT Rec_Type, Rec_ID, Act_Type FROM Activity").Rows(0).ItemArray, Iz.EqualTo({"U", useId, "Search"}))
        Assert.That(Query("SELECT Use_ID, Sus_Name, Sus_Arrested FROM Suspect").Rows(0).ItemArray, Iz.EqualTo({useId, "Doe", "NO"}))

        ' Each screen holds one record, so one delete removes it, along with everything under it.
        For Each key In {"LOG", "USAGE"}
            d = OpenEntry(key, Sub(f)
                                   CType(f, RecsForm).btnDelete.PerformClick()
                                   SaveAndClose(f)
                               End Sub)
            Assert.That(d.Messages, Iz.Empty)
        Next
        Assert.That(Query("SELECT COUNT(*) FROM Cite", True).Rows(0)(0), Iz.EqualTo(0), "no citation is left")
        Assert.That(Query("SELECT (SELECT COUNT(*) FROM Activity) + (SELECT COUNT(*) FROM Suspect)").Rows(0)(0), Iz.EqualTo(0))
    End Sub

End Class
