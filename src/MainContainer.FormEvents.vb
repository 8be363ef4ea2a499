' Handles the main window's lifecycle, shortcuts and layout. On load it applies screen colors,
' shows a wait box and fills the status bar. When closing, it saves the window size, copies
' checkbox states and splitter positions into shared arrays and fields, and then calls
' updateSettingsInDb. Keyboard shortcuts are mapped to menu items by clicking them in code.
' Helpers restore the splitter positions, choose the background image and recolor lists according
' to the day or night label. FormClosing fires before FormClosed, so the window size is saved
' before FormClosed reloads the settings.
Imports Klik.Windows.Forms.v1.EntryLib
Imports Klik.Windows.Forms.v1.NavigationLib
Imports Klik.Windows.Forms.v1.Common
Imports K95.ListFiller
Imports K95.formFunctions
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class MainContainer
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackupToKANINEWebServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Keys not listed here go to the base processing. For a listed key, returning False leaves it
    ''' unhandled, so after a menu click the focused control still receives the keystroke.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim result As Boolean = False
        Select Case keyData
            Case Keys.Alt Or Keys.P
                ChangeMyPasswordToolStripMenuItem.PerformClick()
            Case Keys.Alt Or Keys.M
                MarkEventToolStripMenuItem.PerformClick()
            Case Keys.Alt Or Keys.L
                SelectionListMaintenanceToolStripMenuItem.PerformClick()
            Case Keys.Alt Or Keys.S
                ShrinkToTaskbarToolStripMenuItem1.PerformClick()
            ' These two shortcuts need Control and Alt together, so Ctrl+T or Alt+T alone falls
            ' through to the base processing.
            Case Keys.Control Or Keys.T Or Keys.Alt
                TrainingRecordToolStripMenuItem.PerformClick()
            Case Keys.Control Or Keys.D Or Keys.Alt
                DeploymentRecordToolStripMenuItem.PerformClick()
            Case Else
                result = MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return result
    End Function

#Region "Form/Control Events"

    Private Sub MainContainer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            ' The control states are captured into the shared arrays and fields before
            ' updateSettingsInDb runs, so it sees the values the form had when it closed.
            recordFinalSettings()
            updateSettingsInDb()

            ' Reload discards any unsaved in-memory changes to My.Settings and reverts to the
            ' values last saved, such as the window size written in FormClosing.
            My.Settings.Reload()

            ' Only a user-initiated close ends the whole application; closes with any other reason
            ' leave that to their caller.
            If e.CloseReason = CloseReason.UserClosing Then Application.Exit()

            If Not NlAlert1 Is Nothing Then
                NlAlert1.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & ex.Message, "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogError(ex)
        Finally
            ' This runs even when saving failed, so the tray icon is hidden and released and is
            ' not left behind after the form closes.
            NotifyIcon2.Icon = Nothing
            NotifyIcon2.Visible = False
            If Not NotifyIcon2 Is Nothing Then
                NotifyIcon2.Dispose()
            End If
        End Try
    End Sub
    Private Sub MainContainer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the size the window has at close; MainContainer_Load assigns it back on the next
        ' start.
        My.Settings.AppWindowSize = Me.Size
        My.Settings.Save()
        My.Settings.Reload()

    End Sub

    Private Sub recordFinalSettings()
        ' Index numbers are fixed slots in the shared settings arrays; the same slots must be read
        ' when the form restores these controls.
        blnUser(31) = rdoShow.Checked
        blnUser(37) = cbxRecentActivity.Checked
        blnUser(38) = cbxMessages.Checked
        blnUser(39) = cbxLinks.Checked
        blnUser(40) = cbxSoftwareUsage.Checked
        blnUser(41) = cbxReminders.Checked
        blnUser(42) = cbxWeather.Checked
        blnUser(43) = cbxOnlineHelp.Checked
        blnK9Settings(24) = cbxUseCustomImage.Checked


        ' A splitter distance of zero is never saved as a real position, because setWindowSizes
        ' treats zero as meaning not recorded.
        SplitContainer1Dist = SplitContainer1.SplitterDistance
        SplitContainer5Dist = SplitContainer5.SplitterDistance
        SplitContainer7Dist = SplitContainer7.SplitterDistance
        SplitContainer8Dist = SplitContainer8.SplitterDistance
        SplitContainer11Dist = SplitContainer11.SplitterDistance
        SplitContainer9Dist = SplitContainer9.SplitterDistance
        SplitContainer10Dist = SplitContainer10.SplitterDistance

    End Sub

    Private Sub imageSetup()
        Try
            Me.Cursor = Cursors.WaitCursor

            ' When rdoShow is checked, Alpha 0 makes the background image fully transparent, and
            ' the image is left unchanged.
            If rdoShow.Checked = True Then
                ElContainer3.BackgroundImageStyle.Alpha = 0
            Else
                ElContainer3.BackgroundImageStyle.Alpha = 65
                If cbxUseCustomImage.Checked = True Then
                    ' The custom image is used only when its path is non-empty and the file
                    ' exists; otherwise the bundled logo at 400x300 is used.
                    If strK9Settings(33) <> "" And IO.File.Exists(strK9Settings(33)) = True Then
                        ElContainer3.BackgroundImageStyle.Image = Image.FromFile(strK9Settings(33))
                        ' Width comes from slot 36 and height from slot 35; for example, "800" and
                        ' "600" give an 800x600 image.
                        ElContainer3.BackgroundImageStyle.ImageSize = New System.Drawing.Size(CInt(strK9Settings(36)), CInt(strK9Settings(35)))
                        ElContainer3.BackgroundImageStyle.Alpha = CInt(txtTransparency.Text)
                    Else
                        ElContainer3.BackgroundImageStyle.Image = My.Resources.K9LogoGryWhiSm
                        ElContainer3.BackgroundImageStyle.ImageSize = New System.Drawing.Size(400, 300)
                        ElContainer3.BackgroundImageStyle.FilterColor = Color.Empty
                    End If
                Else
                    ElContainer3.BackgroundImageStyle.Image = My.Resources.K9LogoGryWhiSm
                    ElContainer3.BackgroundImageStyle.ImageSize = New System.Drawing.Size(400, 300)
                    ElContainer3.BackgroundImageStyle.FilterColor = Color.Empty
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as non-numeric size or transparency text or an unreadable image
            ' file, falls back to the bundled logo.
            ElContainer3.BackgroundImageStyle.Image = My.Resources.K9LogoGryWhiSm
            ElContainer3.BackgroundImageStyle.ImageSize = New System.Drawing.Size(400, 300)
            ElContainer3.BackgroundImageStyle.FilterColor = Color.Empty
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MainContainer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.Opacity = 1
    End Sub

    Private Sub MainContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SplitContainer5.Dock = DockStyle.Fill
            setMainScreenColors()
            ' The modal wait box is shown over waitContainer, and DoEvents lets it paint before
            ' the status bar work below continues.
            ElModalBox1.Show(Me, waitContainer)
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            ' dayNight later reads this label to pick the day or night list colors.
            ToolStripStatusLabel2.Text = strUser(10)
            updateStatusbarInfo()

            ' With a default of 0,0 the window comes up at its minimum size.
            Me.Size = My.Settings.AppWindowSize
        Catch ex As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & ex.Message, "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogError(ex)
        End Try
    End Sub

    Private Sub updateStatusbarInfo()
        Try
            AgencyLabel.Text = strK9Settings(1)
            TsUserName.Text = "User: " & strUser(0)
            TsDbLocations.Text = "DB Location: " & k95DbPath
            TsLastBackup.Text = "Last Backup: " & dteK9Settings(1).ToString
            ' A backup more than 15 days old shows the error icon. For example, 20 days gives 20 >
            ' 15, so server_error is shown; exactly 15 days keeps server_database.
            If DateDiff(DateInterval.Day, dteK9Settings(1), System.DateTime.Now) > 15 Then
                TsLastBackup.Image = My.Resources.server_error
            Else
                TsLastBackup.Image = My.Resources.server_database
            End If
            Me.Text = " KANINE (Version: " & My.Application.Info.Version.ToString() & ") Main Screen "
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub setWindowSizes()

        Try
            ' If any one saved distance is zero, all splitters are redistributed, so a partly
            ' saved layout is never mixed with defaults.
            If SplitContainer1Dist = 0 OrElse SplitContainer7Dist = 0 OrElse SplitContainer8Dist = 0 OrElse SplitContainer11Dist = 0 OrElse SplitContainer9Dist = 0 OrElse SplitContainer10Dist = 0 OrElse SplitContainer5Dist = 0 Then
                distributeWindows()
            Else
                ' A saved distance that the current layout cannot accept raises an error; the
                ' message is shown and the remaining assignments are skipped.
                SplitContainer1.SplitterDistance = SplitContainer1Dist
                SplitContainer7.SplitterDistance = SplitContainer7Dist
                SplitContainer8.SplitterDistance = SplitContainer8Dist
                SplitContainer11.SplitterDistance = SplitContainer11Dist
                SplitContainer9.SplitterDistance = SplitContainer9Dist
                SplitContainer10.SplitterDistance = SplitContainer10Dist
                SplitContainer5.SplitterDistance = SplitContainer5Dist
            End If

        Catch ex As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!-  " & ex.Message, "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Private Sub dayNight()
        Dim style As String
        Try
            ' The lists are refilled before the Select below, so the fore colors it sets apply to
            ' the new items.
            SetTextBoxStyles(Me, defColor)
            setListBoxColors(Me, defColor)
            setRichLabelColors(Me, defColor)
            listFiller.fillSoftwareUsageList(usageReportRichLabel)
            listFiller.fillMainList(ElListBox1)

            style = ToolStripStatusLabel2.Text
            ' Any label text other than "Day Screen" or "Night Screen" leaves these list colors as
            ' they were.
            Select Case style
                Case "Day Screen"
                    linksListbox.ItemForeColor = defColor
                    linksListbox.DescriptionForeColor = Color.LightGray
                    ElListBox8.ItemForeColor = defColor
                    ElListBox8.DescriptionForeColor = Color.LightGray
                    ElListBox6.ItemForeColor = defColor
                    ElListBox6.DescriptionForeColor = Color.LightGray
                Case "Night Screen"
                    linksListbox.ItemForeColor = Color.Blue
                    linksListbox.DescriptionForeColor = Color.Black
                    ElListBox8.ItemForeColor = Color.Blue
                    ElListBox8.DescriptionForeColor = Color.Black
                    ' In night mode ElListBox6 takes black items and blue descriptions, the
                    ' reverse of the other two lists.
                    ElListBox6.ItemForeColor = Color.Black
                    ElListBox6.DescriptionForeColor = Color.Blue

            End Select

        Catch ex As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!-  " & ex.Message, "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
#End Region

End Class
