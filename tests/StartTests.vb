Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

<TestFixture>
Public Class StartTests

    ''' <summary>Runs the program's start (MyApplication_Startup) on the database at k95DbPath, with
    ''' the dialogs answered; True when the start was cancelled.</summary>
    Private Function Start(ByVal ParamArray steps() As Action(Of Form)) As Boolean
        ' The command line passed to the startup is empty, and Cancel on these same arguments is
        ' what the function returns once the startup is done.
        Dim e As New StartupEventArgs(New ReadOnlyCollection(Of String)(New String() {}))
        ' The startup takes the database location from this setting, so it is pointed at the
        ' test's file first and blanked in Finally, even when the startup throws, so no later test
        ' inherits it.
        Global.K95.My.MySettings.Default.DbPath = k95DbPath
        Try
            ' The driver's timer answers each modal window the startup opens with the next given
            ' step, then with OK; it must run before the call, because the call blocks inside
            ' those windows.
            Using d As New DialogDriver(steps)
                ' MyApplication_Startup is a private instance handler, so it is found by
                ' reflection and invoked on a new application object with no sender.
                GetType(Global.K95.My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(New Global.K95.My.MyApplication(), New Object() {Nothing, e})
            End Using
        Finally
            Global.K95.My.MySettings.Default.DbPath = ""
        End Try
        Return e.Cancel
    End Function

    Private Function SignInAs(ByVal name As String, ByVal password As String) As Action(Of Form)
        ' The step assumes the window it meets is the SignIn form; any other window first in line
        ' makes the cast throw.
        Return Sub(f)
                   CType(f, SignIn).txtUserName.Text = name
                   CType(f, SignIn).txtPassword.Text = password
                   DialogDriver.Click(f, "OK")
               End Sub
    End Function

    ''' <summary>
    ''' Reads the setting row at index 28 as text; TrialCountGoesUpByOneOnEachStart expects it to
    ''' rise by one with each start.
    ''' </summary>
    Private Function TrialCount() As String
        Using conn = ConnectK95()
            Return CStr(Scalar(conn, "SELECT Set_Str FROM K9Settings WHERE Set_Index = 28"))
        End Using
    End Function

    <Test>
    Public Sub FreshStartCreatesTheDatabasesAndSignsInTheAdministrator()
        ' A new empty folder holds no databases, so the start must create both files itself.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "k95start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        k95DbPath = Path.Combine(folder, "K95.mdb")
        ' False means the start went through, with the only step signing in as admin with an empty
        ' password.
        Assert.That(Start(SignInAs("admin", "")), Iz.False)
        Assert.That(File.Exists(Path.Combine(folder, "K95.mdb")) AndAlso File.Exists(Path.Combine(folder, "DailyLog.mdb")))
        Assert.That(strUser(0), Iz.EqualTo("admin"))
        Assert.That(strUser(14), Iz.EqualTo("1"))
        Assert.That(blnUser(0), Iz.True)
        Assert.That(strK9Settings(1), Iz.EqualTo("My Agency"))
    End Sub

    <Test>
    Public Sub WrongPasswordIsRefusedThenTheRightOneAcceptedAndCancelEnds()
        FreshDatabase()
        Dim messages As New List(Of String)
        ' Steps are used in the order the windows open: the wrong sign-in, then the refusal
        ' message, whose text is kept before OK closes it, then the right sign-in; Single proves
        ' the refusal was the only message.
        Assert.That(Start(SignInAs("admin", "wrong"), Sub(f)
                                                          messages.Add(DialogDriver.MessageText(f))
                                                          DialogDriver.Click(f, "OK")
                                                      End Sub, SignInAs("admin", "")), Iz.False)
        Assert.That(messages.Single(), Does.Contain("Wrong user name or password"))
        Assert.That(strUser(0), Iz.EqualTo("admin"))
        ' Clicking Cancel on the sign-in makes the start report itself cancelled by returning
        ' True.
        Assert.That(Start(Sub(f) DialogDriver.Click(f, "Cancel")), Iz.True)
    End Sub

    <Test>
    Public Sub TrialCountGoesUpByOneOnEachStart()
        FreshDatabase()
        ' Two starts on one fresh database give 1 then 2, so the count is kept in the database
        ' across starts.
        Start(SignInAs("admin", ""))
        Assert.That(TrialCount(), Iz.EqualTo("1"))
        Start(SignInAs("admin", ""))
        Assert.That(TrialCount(), Iz.EqualTo("2"))
        Assert.That(isRegistered, Iz.False)
    End Sub

    <Test>
    Public Sub StatusBarShowsAgencyUserDatabaseAndLastBackup()
        FreshDatabase()
        ' The last backup time is set before the window is made, since the status bar takes it
        ' when the window is shown.
        dteK9Settings(1) = New Date(2026, 1, 2)
        Using main As New MainContainer()
            main.Show()
            Assert.That(main.AgencyLabel.Text, Iz.EqualTo("My Agency"))
            Assert.That(main.TsUserName.Text, Iz.EqualTo("User: admin"))
            Assert.That(main.TsDbLocations.Text, Iz.EqualTo("DB Location: " & k95DbPath))
            Assert.That(main.TsLastBackup.Text, Iz.EqualTo("Last Backup: " & New Date(2026, 1, 2).ToString()))
        End Using
    End Sub

    <Test>
    Public Sub SettingsSplittersAndDayNightSurviveCloseAndLoad()
        FreshDatabase()
        Dim main As New MainContainer()
        main.Show()
        main.Size = New Size(900, 650)
        main.SplitContainer1.SplitterDistance = 123
        ' Clicking this label switches the screen mode, which the close is expected to save as
        ' Night Screen in the user settings.
        main.ToolStripStatusLabel2.PerformClick()
        main.Close()
        ' Lets the close, and any quit it posts, be processed before the saved values are read
        ' back.
        Application.DoEvents()
        Dim recorded = {SplitContainer1Dist, SplitContainer5Dist, SplitContainer7Dist, SplitContainer8Dist, SplitContainer9Dist, SplitContainer10Dist, SplitContainer11Dist}
        ' The user strings and every splitter distance are blanked so that loadSettings must bring
        ' them back from the database rather than leave the old values in place.
        Array.Clear(strUser, 0, strUser.Length)
        SplitContainer1Dist = 0 : SplitContainer5Dist = 0 : SplitContainer7Dist = 0 : SplitContainer8Dist = 0 : SplitContainer9Dist = 0 : SplitContainer10Dist = 0 : SplitContainer11Dist = 0
        loadSettings(1)
        Assert.That(strUser(10), Iz.EqualTo("Night Screen"))
        Assert.That(SplitContainer1Dist, Iz.EqualTo(123))
        Assert.That({SplitContainer1Dist, SplitContainer5Dist, SplitContainer7Dist, SplitContainer8Dist, SplitContainer9Dist, SplitContainer10Dist, SplitContainer11Dist}, Iz.EqualTo(recorded))
        ' Reload rereads the settings from disk, so the size checked is the one the close saved,
        ' not only a value held in memory.
        Global.K95.My.MySettings.Default.Reload()
        Assert.That(Global.K95.My.MySettings.Default.AppWindowSize, Iz.EqualTo(New Size(900, 650)))
    End Sub

    <Test>
    Public Sub ErrorIsWrittenToTheLogBesideTheDatabase()
        Dim folder As String = FreshDatabase()
        Try
            Throw New InvalidOperationException("disk on fire")
        Catch ex As Exception
            LogError(ex)
        End Try
        Dim text As String = File.ReadAllText(Path.Combine(folder, "ErrorLog.txt"))
        Assert.That(text, Does.Contain("disk on fire"))
        ' The test's name can only arrive through the exception's stack trace, so this passes only
        ' if LogError writes the trace as well as the message.
        Assert.That(text, Does.Contain("ErrorIsWrittenToTheLogBesideTheDatabase"))
    End Sub

    <Test>
    Public Sub AboutShowsTitleVersionAndRegistration()
        FreshDatabase()
        Using main As New MainContainer()
            ' With no steps given, the driver closes the About box with OK and keeps its text in
            ' Messages.
            Using d As New DialogDriver()
                main.AboutToolStripMenuItem1.PerformClick()
                Assert.That(d.Messages.Single(), Does.Contain("K95").And.Contain("5.0.0").And.Contain("not registered"))
            End Using
        End Using
    End Sub

    ''' <summary>A user's close ends with Application.Exit, whose quit message DoEvents takes up here
    ''' so that the next modal window of the run is not ended by it.</summary>
    <Test>
    Public Sub ExitFromMenuAndButtonClosesTheWindow()
        FreshDatabase()
        ' Each way out gets its own window, since the close disposes the previous one.
        For Each exitItem In {"menu", "button"}
            Dim main As New MainContainer()
            main.Show()
            If exitItem = "menu" Then main.ExitToolStripMenuItem1.PerformClick() Else main.btnExitApp.PerformClick()
            Application.DoEvents()
            Assert.That(main.Visible, Iz.False, exitItem)
            Assert.That(main.IsDisposed, Iz.True, exitItem)
        Next
    End Sub

    <Test>
    Public Sub BackupIconTurnsToErrorAfter15Days()
        FreshDatabase()
        For Each days In {15, 16}
            dteK9Settings(1) = Now.AddDays(-days)
            Using main As New MainContainer()
                main.Show()
                ' At 15 days the icon stays the database picture; one day more turns it into the
                ' error picture.
                Dim expected As Bitmap = If(days = 15, Global.K95.My.Resources.server_database, Global.K95.My.Resources.server_error)
                ' One pixel is compared rather than the Bitmap objects, so equal pictures held as
                ' separate instances still match.
                Assert.That(CType(main.TsLastBackup.Image, Bitmap).GetPixel(8, 8), Iz.EqualTo(expected.GetPixel(8, 8)), days & " days")
            End Using
        Next
    End Sub

End Class
