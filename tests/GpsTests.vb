''' <summary>
''' The GPS manager and the datalogger calls. OneTimeSetUp starts two socat pty pairs of its own:
''' one with the unit's stand-in (stubs/gps, built by .ci/run) on its far end, fresh from
''' points.csv, and one with nothing on its far end (a unit that never answers).
''' </summary>
<TestFixture>
Public Class GpsTests

    ''' <summary>
    ''' Each pair has two links: this bare name for the code under test and the same name with -unit
    ''' for the far end.
    ''' </summary>
    Private Const UnitPort As String = "/tmp/k95gps-test"
    Private Const QuietPort As String = "/tmp/k95gps-quiet"
    Private ReadOnly started As New List(Of Process)
    Private main As MainContainer

    ''' <summary>
    ''' Blocks until waitFor exists or five seconds pass; a file still missing at the deadline is
    ''' not reported.
    ''' </summary>
    Private Sub Start(ByVal program As String, ByVal arguments As String, ByVal waitFor As String)
        started.Add(Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False}))
        Dim deadline As Date = Date.Now.AddSeconds(5)
        ' With an empty waitFor File.Exists is False, so the loop runs the full five seconds.
        Do Until File.Exists(waitFor) OrElse Date.Now > deadline
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    <OneTimeSetUp>
    Public Sub StartUnits()
        Start("socat", "pty,raw,echo=0,link=" & UnitPort & " pty,raw,echo=0,link=" & UnitPort & "-unit", UnitPort & "-unit")
        Start("socat", "pty,raw,echo=0,link=" & QuietPort & " pty,raw,echo=0,link=" & QuietPort & "-unit", QuietPort & "-unit")
        ' Nothing is waited on here, so Start takes its five seconds before the further 1.5 s
        ' pause.
        Start("mono", Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../stubs/gps/bin/Release/gps.exe") & " " & UnitPort & "-unit", "")
        Threading.Thread.Sleep(1500)
    End Sub

    <OneTimeTearDown>
    Public Sub StopUnits()
        For Each p In started
            p.Kill()
        Next
    End Sub

    <SetUp>
    Public Sub OpenMainWindow()
        FreshDatabase()
        ' Every test starts on the answering pair; Reload in CloseMainWindow drops this and any
        ' change a test makes.
        K95.My.MySettings.Default("GpsPortName") = UnitPort
        main = New MainContainer()
        main.Show()
    End Sub

    <TearDown>
    Public Sub CloseMainWindow()
        main.Dispose()
        K95.My.MySettings.Default.Reload()
    End Sub

    ''' <summary>
    ''' Opens the GPS manager and returns the points it lists once its download is done; the steps
    ''' given run in it afterwards (a message box they open is answered Yes).
    ''' </summary>
    Private Function ManagerList(ByVal ParamArray inManager() As Action(Of GPS)) As List(Of String)
        Dim listed As New List(Of String)
        Using d As New DialogDriver(Sub(f)
                                        Dim g As GPS = CType(f, GPS)
                                        Dim deadline As Date = Date.Now.AddSeconds(8)
                                        ' Waits up to eight seconds, pumping messages so the
                                        ' download can update the form; on timeout whatever is
                                        ' listed is taken.
                                        Do Until g.lblStatus.Text.Contains("points logged") OrElse Date.Now > deadline
                                            Application.DoEvents()
                                        Loop
                                        For Each item As ListViewItem In g.lstPoints.Items
                                            listed.Add(item.Text & " " & item.SubItems(1).Text & " " & item.SubItems(2).Text)
                                        Next
                                        ' Posted so the steps run after this handler returns, from
                                        ' the manager's own loop, where the message handler can
                                        ' answer their prompt.
                                        g.BeginInvoke(New MethodInvoker(Sub()
                                                                            For Each act In inManager
                                                                                act(g)
                                                                            Next
                                                                            g.Close()
                                                                        End Sub))
                                    End Sub, Sub(m) DialogDriver.Click(m, "Yes"))
            main.OpenGPSManagerToolStripMenuItem.PerformClick()
        End Using
        Return listed
    End Function

    ''' <summary>
    ''' Order(1) runs this before the fixture's other tests, while the unit still holds its four
    ''' starting points.
    ''' </summary>
    <Test, Order(1)>
    Public Sub GpsManagerListsThePointsAndClearsThemAfterYes()
        Dim cleared As Integer = -1
        Dim listed = ManagerList(Sub(g)
                                     g.btnClear.PerformClick()
                                     cleared = g.lstPoints.Items.Count
                                 End Sub)
        Assert.That(listed.Count, Iz.EqualTo(4))
        Assert.That(listed(0), Iz.EqualTo("2026-12-14 08:15:02 41.878100 -87.629800"))
        Assert.That(cleared, Iz.EqualTo(0))
        ' A second opening lists nothing, so the clear reached the unit, not only the list view.
        Assert.That(ManagerList(), Iz.Empty)
    End Sub

    <Test>
    Public Sub GpsManagerSaysSoWithNoUnit()
        K95.My.MySettings.Default("GpsPortName") = "/tmp/k95gps-none"
        Dim messages As List(Of String)
        Using d As New DialogDriver(Sub(f) Return, Sub(m)
                                                     DialogDriver.Click(m, "OK")
                                                     ' The manager stays open behind the failure message,
                                                     ' so the handler closes it for the click to return.
                                                     Application.OpenForms.OfType(Of GPS)().First().Close()
                                                 End Sub)
            main.OpenGPSManagerToolStripMenuItem.PerformClick()
            messages = d.Messages
        End Using
        Assert.That(messages, Has.Member("GPS device connection failed"))
    End Sub

    <Test>
    Public Sub GpsManagerIsRefusedWithoutRight21()
        ' With right 21 withdrawn, the click gives only the denial and opens no GPS form.
        blnUser(21) = False
        Using d As New DialogDriver()
            main.OpenGPSManagerToolStripMenuItem.PerformClick()
            Assert.That(d.Messages, Has.Member("Permission Denied. Please check with your system administrator for further information."))
        End Using
        Assert.That(Application.OpenForms.OfType(Of GPS)(), Iz.Empty)
    End Sub

    <Test>
    Public Sub ClearGpsDataShowsTheRegistrationMessage()
        Using d As New DialogDriver()
            main.ClearGPSToolStripMenuItem.PerformClick()
            Assert.That(d.Messages.Single(), Does.Contain("cannot be used until it is properly registered"))
        End Using
    End Sub

    <Test>
    Public Sub ConnectionNeedsASentenceAndEraseAnAcknowledgement()
        ' The calls as ClearGPS makes them behind its registration check.
        Assert.That(GPSstartConnection(main.AgencyLabel, 115200, ""), Iz.True)
        ' After connecting with an empty port name, clearGPSdata on the released port must not
        ' throw and must leave it closed.
        disconnectFromGPS(main.AgencyLabel, "GPSactions unit on standby")
        Assert.DoesNotThrow(Sub() clearGPSdata(GPSPort.PortName))
        Assert.That(GPSPort.IsOpen, Iz.False)

        ' One sentence written into the quiet pair's far end waits unread, with no unit behind it.
        Using unit As New FileStream(QuietPort & "-unit", FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            Dim oldSentence() As Byte = Text.Encoding.ASCII.GetBytes("$GPRMC,080000.00,V,,,,,,,141226,,,N*7A" & vbCrLf)
            unit.Write(oldSentence, 0, oldSentence.Length)
        End Using
        ' The pause lets the bytes cross the pair before the port is opened.
        Threading.Thread.Sleep(300)
        ' A sentence already waiting is not taken as an answer, so the connection fails and the
        ' port is left closed.
        Assert.That(GPSstartConnection(main.AgencyLabel, 115200, QuietPort), Iz.False, "an old sentence is no answer")
        Assert.That(GPSPort.IsOpen, Iz.False)
        Assert.That(main.AgencyLabel.Text, Does.StartWith("No answer"))
        ' With nothing on the far end the erase's acknowledgement never comes, ending in a
        ' TimeoutException with the port still closed.
        Assert.Throws(Of TimeoutException)(Sub() clearGPSdata(QuietPort))
        Assert.That(GPSPort.IsOpen, Iz.False)
    End Sub

End Class
