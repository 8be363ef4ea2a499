Imports System.IO.Compression

''' <summary>The Tools menu's database tools and local backup, clicked in the main window.</summary>
<TestFixture>
Public Class ToolsTests

    Private main As MainContainer
    Private Shared ReadOnly Yes As Action(Of Form) = Sub(f) DialogDriver.Click(f, "Yes")
    Private Shared ReadOnly No As Action(Of Form) = Sub(f) DialogDriver.Click(f, "No")

    <SetUp>
    Public Sub Open()
        FreshDatabase()
        main = New MainContainer()
        main.Show()
    End Sub

    <TearDown>
    Public Sub Close()
        main.Dispose()
    End Sub

    Friend Shared Sub Run(ByVal sql As String, ByVal ParamArray values() As Object)
        Using conn = ConnectK95()
            Execute(conn, sql, values)
        End Using
    End Sub

    'The first column of the rows, joined with commas.
    Friend Shared Function Col(ByVal sql As String) As String
        Using conn = ConnectK95()
            Return String.Join(",", GetTable(conn, sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        End Using
    End Function

    Friend Shared Function Click(ByVal item As ToolStripItem, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Using d As New DialogDriver(steps)
            item.PerformClick()
            Return d.Messages
        End Using
    End Function

    <Test>
    Public Sub RenumberNumbersEachUsersRecordsInDateOrder()
        For Each t In {"Training (User_ID, Tng_Number, Tng_Start)", "Usage (User_ID, Use_Number, Use_Start)", "Cert (User_ID, Cert_Number, Cert_Date)"}
            Run("INSERT INTO " & t & " VALUES (1, 9, @p0), (1, 5, @p1), (2, 7, @p2), (1, 3, @p2)", #3/1/2024#, #1/1/2024#, #2/1/2024#)
        Next
        Assert.That(Click(main.ReNumberTrainingDeploymentAndCertToolStripMenuItem), Has.Member("Action complete!"))
        Assert.That(Col("SELECT Tng_Number FROM Training ORDER BY Tng_ID"), Iz.EqualTo("3,1,1,2"))
        Assert.That(Col("SELECT Use_Number FROM Usage ORDER BY Use_ID"), Iz.EqualTo("3,1,1,2"))
        Assert.That(Col("SELECT Cert_Number FROM Cert ORDER BY Cert_ID"), Iz.EqualTo("3,1,1,2"))
    End Sub

    <Test>
    Public Sub BlankActivityWeightsBecomeZero()
        Run("INSERT INTO Activity (Rec_Type, Rec_ID, Act_Weight) VALUES ('T', 1, NULL), ('T', 1, 2.5), ('U', 1, '')")
        Click(main.SetBlankActWeightsTo0ToolStripMenuItem)
        Assert.That(Col("SELECT Act_Weight FROM Activity ORDER BY Act_ID"), Iz.EqualTo("0,2.5,0"))
    End Sub

    <Test>
    Public Sub BlankActivityDatesTakeTheirRecordsStartDate()
        Run("INSERT INTO Training (Tng_ID, User_ID, Tng_Start) VALUES (4, 1, @p0)", #1/5/2024 8:00:00 AM#)
        Run("INSERT INTO Usage (Use_ID, User_ID, Use_Start) VALUES (4, 1, @p0)", #2/6/2024 9:00:00 PM#)
        Run("INSERT INTO Activity (Rec_Type, Rec_ID, Act_Date) VALUES ('T', 4, NULL), ('U', 4, NULL), ('T', 4, @p0)", #3/3/2024#)
        Assert.That(Click(main.UpdateActivityDatesToRecordStartDatesToolStripMenuItem), Has.Member("Action Complete!"))
        Using conn = ConnectK95()
            Dim dates = GetTable(conn, "SELECT Act_Date FROM Activity ORDER BY Act_ID").Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0))).ToList()
            Assert.That(dates, Iz.EqualTo({#1/5/2024 8:00:00 AM#, #2/6/2024 9:00:00 PM#, #3/3/2024#}))
        End Using
    End Sub

    <Test>
    Public Sub ArrestCountsCountArrestedSuspectsForAllUsersAndNoChangesNothing()
        Run("INSERT INTO Usage (Use_ID, User_ID, Use_Arrests) VALUES (1, 1, 5), (2, 2, 0), (3, 1, 3)")
        Run("INSERT INTO Suspect (Use_ID, Sus_Arrested) VALUES (1, 'YES'), (1, 'NO'), (1, 'YES'), (2, 'YES'), (3, 'NO')")
        Assert.That(Click(main.UpdateDeploymentArrestCountsToolStripMenuItem, No), Has.Member("Action has been cancelled"))
        Assert.That(Col("SELECT Use_Arrests FROM Usage ORDER BY Use_ID"), Iz.EqualTo("5,0,3"))
        Click(main.UpdateDeploymentArrestCountsToolStripMenuItem, Yes)
        Assert.That(Col("SELECT Use_Arrests FROM Usage ORDER BY Use_ID"), Iz.EqualTo("2,1,0"))
    End Sub

    <Test>
    Public Sub ProficiencyTypesInsertedTwiceStandOnce()
        Click(main.InsertStandardProficiencyTypesToolStripMenuItem, No)
        Assert.That(Col("SELECT COUNT(*) FROM Lists"), Iz.EqualTo("0"))
        Assert.That(Click(main.InsertStandardProficiencyTypesToolStripMenuItem, Yes)(1), Does.StartWith("4 "))
        Assert.That(Click(main.InsertStandardProficiencyTypesToolStripMenuItem, Yes)(1), Does.StartWith("0 "))
        Assert.That(Col("SELECT List_Item FROM Lists WHERE List_Name = 'Proficiency Type' ORDER BY List_ID"), Iz.EqualTo("Confirmed Alert,Unconfirmed Alert,False Alert,Missed Find"))
    End Sub

    <Test>
    Public Sub PerformBackupZipsBothDatabasesIntoADatedFolderAndShowsLastBackup()
        Dim messages = Click(main.PerformToolStripMenuItem)
        Dim backup As String = Path.Combine(Path.GetDirectoryName(k95DbPath), "Backup")
        Assert.That(Path.GetDirectoryName(mostRecK95BackPath), Iz.EqualTo(backup))
        Assert.That(messages(0), Does.Contain(mostRecK95BackPath))
        For Each name In {"K95.mdb", "DailyLog.mdb"}
            Using zip = ZipFile.OpenRead(Path.Combine(mostRecK95BackPath, name & ".zip"))
                Assert.That(zip.Entries.Single().FullName, Iz.EqualTo(name))
            End Using
        Next
        Assert.That(dteK9Settings(1), Iz.EqualTo(Now).Within(1).Minutes)
        Assert.That(main.TsLastBackup.Text, Iz.EqualTo("Last Backup: " & dteK9Settings(1).ToString()))
        Assert.That(Col("SELECT Set_Dte FROM K9Settings WHERE Set_Index = 1"), Iz.Not.Empty)
    End Sub

    <Test>
    Public Sub DatabaseMaintenanceBacksUpThenReportsTheCheck()
        Dim report As String = Click(main.PerformDatabaseMaintenanceToolStripMenuItem).Single()
        Assert.That(report, Does.Contain("K95.mdb compacted, check: ok").And.Contain("DailyLog.mdb compacted, check: ok"))
        Assert.That(File.Exists(Path.Combine(mostRecK95BackPath, "K95.mdb.zip")), Iz.True)
    End Sub

End Class
