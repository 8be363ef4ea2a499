''' <summary>
''' Drives the main window's export features end to end: the export button and its close-at-once
''' variant, USB backup and export file, the USB tools chooser, the single-dog XML export, the list
''' import and the name import. The export tests seed rows, point slot 11 of strK9Settings at a
''' folder from NewFolder, click, then check the messages returned and the rows on both sides. Work
''' builds the step Click hands each dialog, and posts it so that it runs from the dialog's own
''' message loop.
''' </summary>
<TestFixture>
Public Class ExportTests
    Inherits MainWindowTest

    'Fills a form, presses its buttons, closes it: posted, so the driver answers their messages.
    Private Shared Function Work(Of T As Form)(ByVal fill As Action(Of T), ByVal ParamArray buttons() As String) As Action(Of Form)
        ' Only the posting happens inside the driver's callback; the captured fill and buttons run
        ' later, when the form pumps its queue.
        Return Sub(f) f.BeginInvoke(New MethodInvoker(
            Sub()
                If fill IsNot Nothing Then fill(CType(f, T))
                For Each b In buttons
                    DialogDriver.Click(f, b)
                Next
                ' Closing ends the modal form so the click that opened it can return, even if the
                ' last button left it open.
                f.Close()
            End Sub))
    End Function

    Private Shared ReadOnly ExportNow As Action(Of Form) = Work(Of ExportManager)(Nothing, "Export")

    Private Shared Function NewFolder(ByVal ParamArray databases() As String) As String
        ' k95DbPath is concatenated, not combined, so the folder is a GUID-suffixed sibling of the
        ' database path, new on every call.
        Dim folder As String = Directory.CreateDirectory(k95DbPath & Guid.NewGuid().ToString("N")).FullName
        For Each db In databases
            ' Each name becomes name.mdb built from name.sql; with no names the folder stays
            ' empty.
            CreateIfMissing(Path.Combine(folder, db & ".mdb"), db & ".sql")
        Next
        Return folder
    End Function

    Private Shared Sub SeedRecords()
        ' Training 7, usage 7, the medical row and log row a belong to user 1 and make the four
        ' copies expected below; training 8 and log b belong to user 2 and stay behind.
        Run("INSERT INTO Training (Tng_ID, User_ID, K9_ID) VALUES (7, 1, 1), (8, 2, 1); INSERT INTO Usage (Use_ID, User_ID, K9_ID) VALUES (7, 1, 1); INSERT INTO Medical (User_ID, K9_ID) VALUES (1, 1)")
        ' The activity and suspect rows hang off training 7 and usage 7, so the target join checks
        ' that children travel with their parents.
        Run("INSERT INTO Activity (Rec_Type, Rec_ID) VALUES ('T', 7); INSERT INTO Suspect (Use_ID, Sus_Arrested) VALUES (7, 'YES')")
        Using conn = ConnectDailyLog()
            Execute(conn, "INSERT INTO Log (Log_ID, User_Id, Log_Exported) VALUES ('a', '1', 0), ('b', '2', 0)")
        End Using
    End Sub

    <Test>
    Public Sub ExportCopiesNewRecordsOnceAndMarksThem()
        SeedRecords()
        strK9Settings(11) = NewFolder("K95", "DailyLog")
        Dim target As String = Path.Combine(strK9Settings(11), "K95.mdb")
        Assert.That(Click(main.btnExport, ExportNow), Has.Member("Export complete: 4 record(s) copied."))
        Assert.That(Col("SELECT Training.User_ID FROM Training JOIN Activity ON Rec_ID = Tng_ID, Usage JOIN Suspect USING (Use_ID)", target), Iz.EqualTo("1"))
        Assert.That(Col("SELECT Log_ID FROM Log", Path.Combine(strK9Settings(11), "DailyLog.mdb")), Iz.EqualTo("a"))
        ' 00 for the copied row, flag cleared and date set; 11 for user 2's row, still new and
        ' undated.
        Assert.That(Col("SELECT Tng_IsNew || (Tng_ExportDate IS NULL) FROM Training"), Iz.EqualTo("00,11"))
        ' Run again, nothing is copied and the target keeps one training row.
        Assert.That(Click(main.btnExport, ExportNow), Has.Member("Export complete: 0 record(s) copied."))
        Assert.That(Col("SELECT COUNT(*) FROM Training", target), Iz.EqualTo("1"))
    End Sub

    <Test>
    Public Sub ExportAndCloseExportsAtOnceAndCloses()
        SeedRecords()
        strK9Settings(11) = NewFolder("K95", "DailyLog")
        Assert.That(Click(main.btnExportAndClose, Sub(f) Return), Has.Member("Export complete: 4 record(s) copied."))
        Assert.That(autoExport, Iz.False)
    End Sub

    <Test>
    Public Sub ExportRefusesEmptyPathBadTargetAndTheTrialGate()
        SeedRecords()
        strK9Settings(11) = ""
        Assert.That(Click(main.btnExport, ExportNow)(0), Does.StartWith("The export path is not set"))
        strK9Settings(11) = NewFolder()
        For Each db In {"K95.mdb", "DailyLog.mdb"}
            File.WriteAllText(Path.Combine(strK9Settings(11), db), "not a database")
        Next
        Assert.That(Click(main.btnExport, ExportNow)(0), Does.Contain("can't be opened"))
        ' A failed open marks nothing: both training rows keep Tng_IsNew = 1.
        Assert.That(Col("SELECT COUNT(*) FROM Training WHERE Tng_IsNew = 1"), Iz.EqualTo("2"))
        ' With slot 28 set to 51, each of the four entry points gives exactly one registration
        ' message.
        strK9Settings(28) = "51"
        For Each item As Object In {main.btnExport, main.CreateUSBExportFileToolStripMenuItem, main.BackupToUSBDriveToolStripMenuItem, main.USBToolsToolStripMenuItem}
            Assert.That(Click(item).Single(), Does.StartWith("Please register"))
        Next
    End Sub

    <Test>
    Public Sub UsbBackupAndExportFileGoIntoThePickedFolder()
        Dim folder As String = NewFolder()
        Click(main.BackupToUSBDriveToolStripMenuItem, Work(Of USBexportFile)(Sub(f) f.txtFolder.Text = folder, "Start"))
        Dim backup As String = Directory.GetDirectories(folder, "K95 Backup *").Single()
        Assert.That(Directory.GetFiles(backup).Select(AddressOf Path.GetFileName), Iz.EquivalentTo({"K95.mdb.zip", "DailyLog.mdb.zip"}))
        strK9Settings(11) = folder
        Click(main.CreateUSBExportFileToolStripMenuItem, Work(Of USBexportFile)(Sub(f) f.txtFolder.Text = folder, "Start"))
        ' GetFiles does not descend into the backup subfolder, so only the two plain copies are
        ' matched.
        Assert.That(Directory.GetFiles(folder).Select(AddressOf Path.GetFileName), Iz.EquivalentTo({"K95.mdb", "DailyLog.mdb"}))
    End Sub

    <Test>
    Public Sub UsbToolsLeavesTheKindToPickAndRefusesNoFolder()
        Dim folder As String = NewFolder()
        Dim picked As Boolean = True
        ' The fill refuses a missing folder first, then the existing folder with no kind picked;
        ' Work's own Start then runs with Export file chosen.
        Dim messages = Click(main.USBToolsToolStripMenuItem, Work(Of USBexportFile)(
            Sub(f)
                picked = f.rdoBackup.Checked OrElse f.rdoExportFile.Checked
                f.txtFolder.Text = Path.Combine(folder, "missing")
                DialogDriver.Click(f, "Start")
                f.txtFolder.Text = folder
                DialogDriver.Click(f, "Start")
                f.rdoExportFile.Checked = True
            End Sub, "Start"))
        Assert.That(picked, Iz.False)
        Assert.That(messages.Take(2), Iz.EqualTo({"Choose an existing target folder first.", "Choose Backup or Export file first."}))
        Assert.That(File.Exists(Path.Combine(folder, "K95.mdb")), Iz.True)
    End Sub

    <Test>
    Public Sub DogExportWritesThatDogsRecordsAsXml()
        SeedRecords()
        Run("INSERT INTO K9 (K9_ID, User_ID, K9_Name) VALUES (1, 1, 'Rex'), (2, 1, 'Ace')")
        ' Dog 2's training row must stay out of dog 1's XML, leaving Training two rows, not three.
        Run("INSERT INTO Training (User_ID, K9_ID) VALUES (1, 2)")
        Dim file As String = k95DbPath & ".xml"
        Click(main.K9VendorDogExportToolStripMenuItem, Work(Of dogExport)(
            Sub(f)
                f.cboK9.SelectedValue = 1L
                f.txtFile.Text = file
            End Sub, "Export"))
        Dim data As New DataSet()
        data.ReadXml(file)
        Assert.That(data.Tables("K9").Rows(0)("K9_Name"), Iz.EqualTo("Rex"))
        Assert.That({"K9", "Training", "Usage", "Medical", "Activity", "Suspect"}.Select(Function(t) data.Tables(t).Rows.Count), Iz.EqualTo({1, 2, 1, 1, 1, 1}))
    End Sub

    <Test>
    Public Sub ListImportReplacesListsAndABadFileLeavesThem()
        Run("INSERT INTO Lists (List_Name, List_Item) VALUES ('Colors', 'Red')")
        Dim other As String = Path.Combine(NewFolder("K95"), "K95.mdb")
        Using conn = Connect(other)
            Execute(conn, "INSERT INTO Lists (List_Name, List_Item) VALUES ('Breed', 'GSD'), ('Breed', 'Mal')")
        End Using
        Dim bad As String = Path.Combine(NewFolder(), "bad.mdb")
        File.WriteAllText(bad, "not a database")
        ' The bad file goes first, so the untouched item is checked before the good file replaces
        ' it.
        For Each pick In {bad, other}
            Dim fileStep As Action(Of Form) = Sub(f) 'the open file dialog: file name, then Open
                ' The file name box is the first combo box with an editable drop-down.
                f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pick
                DialogDriver.Click(f, "Open")
            End Sub
            Dim messages = Click(main.DownloadNowToolStripMenuItem1, Yes, Sub(f) DialogDriver.Click(f, "OK"), fileStep, Yes)
            If pick = bad Then
                Assert.That(messages, Has.Some.Contains("left as they were"))
                Assert.That(Col("SELECT List_Item FROM Lists"), Iz.EqualTo("Red"))
            End If
        Next
        Assert.That(Col("SELECT List_Item FROM Lists ORDER BY List_Item"), Iz.EqualTo("GSD,Mal"))
    End Sub

    <Test>
    Public Sub NameImportSkipsLinesWithoutALastName()
        Dim csv As String = k95DbPath & ".csv"
        File.WriteAllLines(csv, {"Smith,John,1980-02-03", " ,NoLast,1990-01-01", """Doe"",Jane,"})
        Dim messages = Click(main.SleuthSoftwareNameImportToolStripMenuItem, Work(Of conversionUtil)(Sub(f) f.txtFile.Text = csv, "Import"))
        Assert.That(messages, Has.Member("2 name(s) imported, 1 line(s) skipped (no last name)."))
        ' Quotes are stripped, a missing date shows as a dash through COALESCE, and the blank-name
        ' line is absent.
        Assert.That(Col("SELECT Name_Last || Name_First || COALESCE(strftime('%Y', Name_DOB), '-') FROM Names"), Iz.EqualTo("SmithJohn1980,DoeJane-"))
    End Sub

End Class
