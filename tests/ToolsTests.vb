Imports System.IO.Compression

'A fresh database and the main window, whose items the tests click.
Public MustInherit Class MainWindowTest
    ''' <summary>
    ''' Built fresh in Open before each test and disposed in Close after it.
    ''' </summary>
    Protected main As MainContainer
    ''' <summary>
    ''' Steps for DialogDriver that answer a confirmation with Yes or No.
    ''' </summary>
    Protected Shared ReadOnly Yes As Action(Of Form) = Sub(f) DialogDriver.Click(f, "Yes")
    Protected Shared ReadOnly No As Action(Of Form) = Sub(f) DialogDriver.Click(f, "No")

    <SetUp>
    Public Sub Open()
        FreshDatabase()
        main = New MainContainer()
        main.Show()
    End Sub

    <TearDown>
    Public Sub Close()
        main.Dispose()
        Application.DoEvents() 'takes a quit that Export and close's Application.Exit posted
    End Sub

    Protected Shared Sub Run(ByVal sql As String, ByVal ParamArray values() As Object)
        Using conn = ConnectK95()
            Execute(conn, sql, values)
        End Using
    End Sub

    'The first column of the rows, joined with commas.
    Protected Shared Function Col(ByVal sql As String, Optional ByVal db As String = Nothing) As String
        ' When no other path is given, db falls back to the main database.
        Using conn = Connect(If(db, k95DbPath))
            Return String.Join(",", GetTable(conn, sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        End Using
    End Function

    'Clicks an item or button; the steps answer the windows it opens.
    Protected Shared Function Click(ByVal item As Object, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        ' item is late bound, so a menu item or a button can be passed; PerformClick blocks while
        ' its windows are open, and the driver's timer answers them meanwhile.
        Using d As New DialogDriver(steps)
            item.PerformClick()
            ' The list is returned before Dispose, which only stops the timer, so it still holds
            ' every message text seen during the click.
            Return d.Messages
        End Using
    End Function
End Class

<TestFixture>
Public Class ToolsTests
    Inherits MainWindowTest

    <Test>
    Public Sub RenumberNumbersEachUsersRecordsInDateOrder()
        For Each t In {"Training (User_ID, Tng_Number, Tng_Start)", "Usage (User_ID, Use_Number, Use_Start)", "Cert (User_ID, Cert_Number, Cert_Date)"}
            ' In insertion order, user 1's rows fall third, first and second by date, and user 2
            ' has one row, so renumbering should give 3,1,1,2 in each table; the @p2 date serves
            ' two rows.
            Run("INSERT INTO " & t & " VALUES (1, 9, @p0), (1, 5, @p1), (2, 7, @p2), (1, 3, @p2)", #3/1/2024#, #1/1/2024#, #2/1/2024#)
        Next
        Assert.That(Click(main.ReNumberTrainingDeploymentAndCertToolStripMenuItem), Has.Member("Action complete!"))
        ' UNION ALL yields one row per table, and Col joins the three lists into twelve numbers.
        Assert.That(Col("SELECT group_concat(Tng_Number) FROM Training UNION ALL SELECT group_concat(Use_Number) FROM Usage UNION ALL SELECT group_concat(Cert_Number) FROM Cert"), Iz.EqualTo("3,1,1,2,3,1,1,2,3,1,1,2"))
    End Sub

    <Test>
    Public Sub BlankActivityWeightsBecomeZero()
        ' The NULL and the empty-string weights should both become 0, while 2.5 is left alone.
        Run("INSERT INTO Activity (Rec_Type, Rec_ID, Act_Weight) VALUES ('T', 1, NULL), ('T', 1, 2.5), ('U', 1, '')")
        Click(main.SetBlankActWeightsTo0ToolStripMenuItem)
        Assert.That(Col("SELECT Act_Weight FROM Activity ORDER BY Act_ID"), Iz.EqualTo("0,2.5,0"))
    End Sub

    <Test>
    Public Sub BlankActivityDatesTakeTheRecordStart()
        Run("INSERT INTO Training (Tng_ID, User_ID, Tng_Start) VALUES (4, 1, @p0); INSERT INTO Usage (Use_ID, User_ID, Use_Start) VALUES (4, 1, @p1)", #1/5/2024 8:00:00 AM#, #2/6/2024 9:00:00 PM#)
        ' The two blank activities should take the start of the training or usage record with ID
        ' 4, and the dated one should keep its own date at midnight.
        Run("INSERT INTO Activity (Rec_Type, Rec_ID, Act_Date) VALUES ('T', 4, NULL), ('U', 4, NULL), ('T', 4, @p0)", #3/3/2024#)
        Assert.That(Click(main.UpdateActivityDatesToRecordStartDatesToolStripMenuItem), Has.Member("Action Complete!"))
        Assert.That(Col("SELECT strftime('%m-%d %H', Act_Date) FROM Activity ORDER BY Act_ID"), Iz.EqualTo("01-05 08,02-06 21,03-03 00"))
    End Sub

    <Test>
    Public Sub ArrestCountsForAllUsersAndNoChangesNothing()
        ' Suspects marked YES give use 1 two arrests, use 2 one and use 3 none, and these replace
        ' the stored 5, 0 and 3 only after Yes.
        Run("INSERT INTO Usage (Use_ID, User_ID, Use_Arrests) VALUES (1, 1, 5), (2, 2, 0), (3, 1, 3); INSERT INTO Suspect (Use_ID, Sus_Arrested) VALUES (1, 'YES'), (1, 'NO'), (1, 'YES'), (2, 'YES'), (3, 'NO')")
        Assert.That(Click(main.UpdateDeploymentArrestCountsToolStripMenuItem, No), Has.Member("Action has been cancelled"))
        Assert.That(Col("SELECT Use_Arrests FROM Usage ORDER BY Use_ID"), Iz.EqualTo("5,0,3"))
        Click(main.UpdateDeploymentArrestCountsToolStripMenuItem, Yes)
        Assert.That(Col("SELECT Use_Arrests FROM Usage ORDER BY Use_ID"), Iz.EqualTo("2,1,0"))
    End Sub

    <Test>
    Public Sub ProficiencyTypesInsertedTwiceStandOnce()
        Click(main.InsertStandardProficiencyTypesToolStripMenuItem, No)
        Assert.That(Col("SELECT COUNT(*) FROM Lists"), Iz.EqualTo("0"))
        ' Index 1 skips the first recorded text, from the window that Yes answered, and reads the
        ' report, which starts with the number inserted: 4 on the first run, then 0.
        Assert.That(Click(main.InsertStandardProficiencyTypesToolStripMenuItem, Yes)(1), Does.StartWith("4 "))
        Assert.That(Click(main.InsertStandardProficiencyTypesToolStripMenuItem, Yes)(1), Does.StartWith("0 "))
        Assert.That(Col("SELECT List_Item FROM Lists WHERE List_Name = 'Proficiency Type'"), Iz.EqualTo("Confirmed Alert,Unconfirmed Alert,False Alert,Missed Find"))
    End Sub

    <Test>
    Public Sub PerformBackupZipsIntoADatedFolderAndShowsIt()
        ' The only message shown ends with the folder the backup went to.
        Assert.That(Click(main.PerformToolStripMenuItem).Single(), Does.EndWith(mostRecK95BackPath))
        Assert.That(Path.GetDirectoryName(mostRecK95BackPath), Iz.EqualTo(Path.Combine(Path.GetDirectoryName(k95DbPath), "Backup")))
        For Each name In {"K95.mdb", "DailyLog.mdb"}
            Using zip = ZipFile.OpenRead(Path.Combine(mostRecK95BackPath, name & ".zip"))
                Assert.That(zip.Entries.Single().FullName, Iz.EqualTo(name))
            End Using
        Next
        ' The backup time is taken at the click, so it must be within a minute of the test's
        ' clock.
        Assert.That(dteK9Settings(1), Iz.EqualTo(Now).Within(1).Minutes)
        Assert.That(main.TsLastBackup.Text, Iz.EqualTo("Last Backup: " & dteK9Settings(1).ToString()))
        Assert.That(Col("SELECT Set_Dte FROM K9Settings WHERE Set_Index = 1"), Iz.Not.Empty)
    End Sub

    <Test>
    Public Sub DatabaseMaintenanceBacksUpThenReportsTheCheck()
        ' Single shows that maintenance reports on both databases in one message.
        Dim report As String = Click(main.PerformDatabaseMaintenanceToolStripMenuItem).Single()
        Assert.That(report, Does.Contain("K95.mdb compacted, check: ok").And.Contain("DailyLog.mdb compacted, check: ok"))
        FileAssert.Exists(Path.Combine(mostRecK95BackPath, "K95.mdb.zip"))
    End Sub

End Class
