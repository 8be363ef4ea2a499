' Event handlers for the main form's menus, tray icon, status bar and weather panel. Most of them
' either open a modal dialog and dispose it when it closes, or ask for confirmation and then call
' a routine defined elsewhere in the class. Many switch to the wait cursor and restore the default
' cursor in a Finally block, so an exception cannot leave the cursor busy. The online backup runs
' in a set order: show the overlay, clear mostRecK95BackPath, run a full local backup, then upload
' two zip files read from that path. Shared arrays such as strUser, blnUser, strK9Settings and
' blnK9Settings hold the per-user and settings state these handlers read and write.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Resources
Imports Klik.Windows.Forms.v1.NavigationLib
Imports Klik.Windows.Forms.v1.EntryLib
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Public Class MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the form from the system tray. The tray icon is hidden before the window is shown,
    ''' so the two are never visible together after a click.
    ''' </summary>
    Private Sub NotifyIcon2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon2.Click
        Try

            NotifyIcon2.Visible = False 'Hide System tray icon 

            Me.Show()

            'Make  window visible

        Catch eX As Exception

            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the weather panel. All shared W* fields are reset to placeholders before the fetch,
    ''' so a failed or partial fetch cannot show values left over from an earlier location.
    ''' WcurrentTemp still equal to "N/A" after the fetch is the signal that nothing was found.
    ''' </summary>
    Private Sub refreshWeather()
        Try

            Wcity = "No city information located"
            Wregion = ""
            Wcountry = ""
            Wtext = ""
            WcurrentTemp = "N/A"
            ' Only indexes 0 and 1 of each forecast array are cleared.
            Wforecastday(0) = ""

            Wforecastday(1) = ""
            WforecastText(0) = ""

            WforecastText(1) = ""
            WforecastHigh(0) = ""

            WforecastHigh(1) = ""
            WforecastLow(0) = ""
            WforecastLow(1) = ""
            WwindDir = ""
            WwindSpeed = ""
            WwindChill = ""
            WHumidity = ""
            WSunrise = ""
            Wsunset = ""

            ' With the code or city empty, the panel text is left as it was, and the Finally block
            ' still restores the cursor.
            If txtWeatherCode.Text = "" Or txtWeatherCity.Text = "" Then Exit Sub

            ' getWeatherForNow fills the shared W* fields as well as temp_f, temp_c and
            ' feelslike_string; the display code below reads them without further checks.
            getWeatherForNow(txtWeatherCode.Text, txtWeatherCity.Text)

            ' The fetch changes WcurrentTemp from "N/A" only when it found the location. Otherwise
            ' the else branch shows instructions instead of data.
            If WcurrentTemp <> "N/A" Then

                Dim strTemp As String = ""
                ' Only the exact value "f" selects Fahrenheit. Any other value, including an empty
                ' string, falls through to Celsius.
                If FarCels = "f" Then
                    strTemp = temp_f
                Else
                    strTemp = temp_c
                End If

                ' A temp_f of "72" becomes "72°". The large 38-point font suits a short number;
                ' the other branches shrink it when text replaces the number.
                txtWeatherTemp.Text = strTemp & ("°")
                txtWeatherTemp.TextStyle.Font = New Font("Arial", 38, FontStyle.Bold)
                ' The rich label takes simple HTML-style tags (strong, b, br, A). City and code
                ' come from the text boxes, while country, time, description, temperature, wind
                ' and humidity come from the fields the fetch filled.
                ElRichLabel1.Text = "<strong>" & "Weather conditions for " & txtWeatherCity.Text & " " & txtWeatherCode.Text & ", " & Wcountry & " <br>" & Wtime & "</strong>" & _
                "<br><br>" & _
                "<b>" & "Current Conditions:" & "</b><br>" & Wdescription & ", " & WcurrentTemp & "°" & "." & "<b><br>" & "<br></b>" & _
                "<b>Wind:</b> " & WwindDir & " " & WwindSpeed & "<br>" & _
                "<b>Feels Like:</b> " & feelslike_string & "<br>" & _
                "<b>Humidity:</b> " & WHumidity & "<br>" & "<br>" & "(provided by <A href=http://www.weather.com> The Weather Channel</A>)"" "

                ' The timestamp uses a month/day/two-digit-year date and a 24-hour time, both
                ' taken from the local clock at the moment of display.
                ElLabel12.Text = "<br>" & "Loaded " & Format(Date.Now, "MM/dd/yy") & " " + Format(Date.Now, "HH:mm")

            Else

                ElRichLabel1.Text = _
                "<font fontsize='13' forecolor='Red'>" & "<b>" & _
                "The given Location ID was not located." & " This weather panel now uses a weather location code to get the weather for each individual area." & "</b></font>" & _
                "<br><br>" & _
                "<font fontsize='11' forecolor='Black'>" & "To get the location code for your area, go to" & " <A href=http://weather.yahoo.com/> " & "<u>www.weather.yahoo.com</u></A> and type in your zip code or city and state to view your local weather. " & _
                "<br><br>After locating your local weather, note that there will be a number at the end of the URL in the web address bar at the top of the page. This number must be placed in the 'Location Code' field in the weather section at the top of this page. Once entered, click the 'Update Weather' button. " & _
                "</font>" & "<br><br>"

                ' The font drops to 16 points because "N/A" replaces the number that the 38-point
                ' font was sized for.
                txtWeatherTemp.Text = "N/A"
                txtWeatherTemp.TextStyle.Font = New Font("Arial", 16, FontStyle.Bold)

            End If


        Catch ex As Exception
            ' The panel first gets the raw exception message. Both branches below then overwrite
            ' it, depending on whether Wtitle holds the feed's not-found title.
            txtWeatherTemp.Text = "N/A"
            ElRichLabel1.Text = "<br><br>" & ex.Message

            'Note: The XML weather feed returns a response that contains an error title if the locationID is not found
            If Wtitle = "City not found" Then
                ElRichLabel1.Text = _
                "Weather for " & txtWeatherCity.Text & "," & txtWeatherCode.Text & " was not located. This either indicates that Weather.com does not provide weather for the given area or that there was an error in the City and State provided."
            Else
                txtWeatherTemp.Text = "N/A"
                ElRichLabel1.Text = "<strong>Unable to update</strong>" & "<font fontsize='13' forecolor='Red'><br><br>Please check to make sure that you have an internet connection and then click the 'Refresh Weather' button to try again. Or, you can close this window altogether by un-checking the 'Weather info' check box at the top of the screen.</font><br><br>"

                ' After a connection failure the "N/A" text is shown at 42 points, and the
                ' exception message is appended below the instructions.
                txtWeatherTemp.TextStyle.Font = New Font("Arial", 42, FontStyle.Bold)
                ElRichLabel1.Text += "<br><br>" & ex.Message
            End If

        Finally
            ' Runs on every path, including the early Exit Sub. refreshWeather never sets the wait
            ' cursor itself, so this undoes one set by a caller.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Toggles between "Night Screen" and "Day Screen", swapping the bulb icon to match. Any other
    ''' label text is left unchanged but is still stored.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click
        Try
            Select Case ToolStripStatusLabel2.Text

                Case "Night Screen"
                    ToolStripStatusLabel2.Text = "Day Screen"
                    ToolStripStatusLabel2.Image = My.Resources.lightbulb

                Case "Day Screen"
                    ToolStripStatusLabel2.Text = "Night Screen"
                    ToolStripStatusLabel2.Image = My.Resources.lightbulb_off

            End Select
            ' Stores the new mode in strUser(10) before dayNight runs, so dayNight sees the
            ' updated choice.
            strUser(10) = ToolStripStatusLabel2.Text
            dayNight() 'turn dark or light screen on and off
        Catch eX As Exception

            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the export dialog modally. A form shown with ShowDialog is not disposed when it
    ''' closes, so Dispose is called here.
    ''' </summary>
    Private Sub K9VendorDogExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K9VendorDogExportToolStripMenuItem.Click
        Try

            Me.Cursor = Cursors.WaitCursor

            Dim dogExportDialog As New dogExport()
            dogExportDialog.ShowDialog()
            dogExportDialog.Dispose()

        Catch eX As Exception
            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Opens the PDF from the Documents folder under the application's base directory, using the
    ''' shell's default handler for the file type.
    ''' </summary>
    Private Sub PrintableFieldRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintableFieldRecordToolStripMenuItem.Click

        Dim curDir As String = AppDomain.CurrentDomain.BaseDirectory
        curDir = curDir + "Documents\fieldrecord.pdf"
        Process.Start(curDir)

    End Sub

    ''' <summary>
    ''' blnUser(6) gates new training records. quickNew, RecType "T" and recsScreenIndex 1 are
    ''' shared values set before RecsForm opens.
    ''' </summary>
    Private Sub TrainingRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrainingRecordToolStripMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If blnUser(6) = False Then
                MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
            Else

                quickNew = True
                RecType = "T"

                Dim Recsform As New RecsForm
                recsScreenIndex = 1
                ' Opacity 0 makes the main form invisible while the dialog is open, without hiding
                ' it. Opacity 1 brings it back, and RefreshRecent then reloads the recent list so
                ' the new record shows.
                Me.Opacity = 0

                Recsform.BringToFront()
                Recsform.ShowDialog()
                Recsform.Dispose()
                Me.Opacity = 1

                RefreshRecent()

            End If

        Catch eX As Exception
            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the training handler, but with blnUser(7) as the permission, RecType "U" and
    ''' recsScreenIndex 0.
    ''' </summary>
    Private Sub DeploymentRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeploymentRecordToolStripMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If blnUser(7) = False Then
                MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
            Else

                quickNew = True
                RecType = "U"

                Dim Recsform As New RecsForm
                recsScreenIndex = 0

                Me.Opacity = 0

                Recsform.BringToFront()

                Recsform.ShowDialog()
                Recsform.Dispose()

                Me.Opacity = 1
                RefreshRecent()

            End If
        Catch eX As Exception
            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Closes the alert item that was clicked before opening the profiles dialog, so the alert does
    ''' not stay on screen behind the dialog.
    ''' </summary>
    Private Sub NlAlert1_ContentClick(ByVal sender As Object, ByVal e As Klik.Windows.Forms.v1.NavigationLib.NLAlertEventArgs) Handles NlAlert1.ContentClick
        NlAlert1.ActiveItem.Close()

        Dim profileMaint As New profiles
        profileMaint.ShowDialog()
        profileMaint.Dispose()

    End Sub

    ''' <summary>
    ''' Unregistered copies are blocked once strK9Settings(28) is above 50. Val returns 0 for
    ''' non-numeric text, so for example "51" blocks, while "50" or "abc" does not.
    ''' </summary>
    Private Sub BackupToUSBDriveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToUSBDriveToolStripMenuItem.Click

        If isRegistered = False AndAlso Val(strK9Settings(28)) > 50 Then

            MessageBox.Show("Please register your KANINE software to continue using this functionality.")
            Exit Sub
        End If

        ' clearMainScreenImage before the dialog and imageSetup after it form a pair.
        ' usbExportCreatorType "BAK" is set first so the shared USB dialog runs in backup mode.
        clearMainScreenImage()

        usbExportCreatorType = "BAK"
        Dim useThumbDrive As New USBexportFile
        useThumbDrive.ShowDialog()
        useThumbDrive.Dispose()

        imageSetup()
    End Sub

    ''' <summary>
    ''' The cursor reset and the confirmation message run only after renumberRecords returns.
    ''' </summary>
    Private Sub ReNumberTrainingDeploymentAndCertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReNumberTrainingDeploymentAndCertToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        renumberRecords()
        Me.Cursor = Cursors.Default
        MessageBox.Show("Action complete!")


    End Sub

    ''' <summary>
    ''' Disposes the alert and hides the form, then calls the updater. The second argument is True
    ''' only when the updater executable exists in the Updater folder under the application
    ''' directory.
    ''' </summary>
    Private Sub lblUpdateStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUpdateStatus.Click

        Try

            NlAlert1.Dispose()

            Me.Hide()

            If Not File.Exists(My.Application.Info.DirectoryPath & "\Updater\SYVITIXUpdaterModule.exe") Then
                checkForUpdates(False, False) 'this is the updater
            Else
                checkForUpdates(False, True) 'this is the updater
            End If

        Catch eX As Exception
            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Runs updateBlanks directly, with no confirmation and no cursor change.
    ''' </summary>
    Private Sub SetBlankActWeightsTo0ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetBlankActWeightsTo0ToolStripMenuItem.Click
        updateBlanks()

    End Sub

    ''' <summary>
    ''' Only a Yes answer runs updateArrestCounts; any other answer reports cancellation. Per the
    ''' message, it resets and recounts the arrest field across all users' deployments.
    ''' </summary>
    Private Sub UpdateDeploymentArrestCountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateDeploymentArrestCountsToolStripMenuItem.Click

        Dim msgResults As Windows.Forms.DialogResult = MessageBox.Show("This action CLEARS the '# of Arrests' field in each deployment record in your database (for all users) and then updates the field with the number of arrests by counting each attached suspect record where 'Arrested' is set to 'YES'. If you typcially manually enter the number of arrests in Deployments, but do not enter suspect information in your deployments, you should NOT run this utility as it will clear your arrest counts in all deployments. If you enter suspect information for each record involving an arrest, this utility will correctly adjust the arrest counts for each deployment record in your database, for all users. If you wish to continue, click 'Yes' or click 'No' to cancel", "USER NOTICE", MessageBoxButtons.YesNo)
        If msgResults = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            updateArrestCounts()
            Me.Cursor = Cursors.Default
            MessageBox.Show("Action Complete!")
        Else
            MessageBox.Show("Action has been cancelled")
        End If

    End Sub

    ''' <summary>
    ''' onlineResMode returns a status code. 0 opens the code list, and 1 to 4 each show a reason it
    ''' is unavailable. Any other value does nothing.
    ''' </summary>
    Private Sub txtWeatherCode_ButtonClick(ByVal sender As Object, ByVal e As Klik.Windows.Forms.v1.EntryLib.ELEntryBoxButtonClickEventArgs) Handles txtWeatherCode.ButtonClick
        Try

            Dim res As Integer = onlineResMode()

            If res = 0 Then

                Me.Cursor = Cursors.WaitCursor

                Dim onlineListForm As New OnlinelistMaint
                onlineListForm.Cursor = Cursors.WaitCursor

                ' Hides four tab pages and retitles the heading, so the shared list maintenance
                ' form serves as a weather code picker.
                onlineListForm.ElTabPage1.Visible = False
                onlineListForm.ElTabPage2.Visible = False
                onlineListForm.ElTabPage3.Visible = False
                onlineListForm.ElTabPage4.Visible = False
                onlineListForm.ElLabel6.Text = "Your Agency's Weather Codes"

                onlineListForm.ShowDialog()
                onlineListForm.Dispose()

                ' A non-empty strUser(9) after the dialog closes is taken as the chosen code. The
                ' code is copied into the box, then the status bar and the weather panel are
                ' refreshed in that order.
                If strUser(9) <> "" Then

                    txtWeatherCode.Text = strUser(9)
                    updateStatusbarInfo()
                    refreshWeather()

                End If


            ElseIf res = 1 Then
                MessageBox.Show("Connectivity to KANINE's online resources failed. Please check your internet connection and restart KANINE.")
            ElseIf res = 2 Then
                MessageBox.Show("The Weather Code Selection List is currently only available to registered users. You can still paste a single weather code into the location code field, however.")
            ElseIf res = 3 Then
                MessageBox.Show("This functionality is disabled because: Allow connectivity to online resources is set to 'FALSE' in KANINE Settings.")
            ElseIf res = 4 Then
                MessageBox.Show("Online weather code list storage is pending for your account. You can still paste a single weather code into the location code field, however.")

            End If

            ' Exit Sub inside Try still runs the Finally block, so the cursor is restored.
            Exit Sub

        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only a Yes answer calls insertSubstantiationProf(True). The wait cursor is reset in Finally
    ''' whether the call succeeds or throws.
    ''' </summary>
    Private Sub InsertStandardProficiencyTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertStandardProficiencyTypesToolStripMenuItem.Click
        Try

            Dim msg As System.Windows.Forms.DialogResult
            msg = MessageBox.Show("This action will insert the standard detection proficiency list items (If not already present) that are used in determining a dog's reliability. This action will not make any changes to any users records. Do you want to proceed?", "User Notice:", MessageBoxButtons.YesNo)
            If msg = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                insertSubstantiationProf(True)

            Else
                MessageBox.Show("Actions cancelled")
            End If

        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' updateBlankActDates runs behind a wait cursor. The completion message appears only if it
    ''' returns without throwing.
    ''' </summary>
    Private Sub UpdateActivityDatesToRecordStartDatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateActivityDatesToRecordStartDatesToolStripMenuItem.Click
        Try

            Me.Cursor = Cursors.WaitCursor

            updateBlankActDates()
            MessageBox.Show("Action Complete!")

        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form and disposes the alert before the update check, as the status-label handler
    ''' does, but always passes True for both arguments.
    ''' </summary>
    Private Sub NetworkBasedUpdatesCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NetworkBasedUpdatesCheckToolStripMenuItem.Click
        Me.Hide()

        NlAlert1.Dispose()
        checkForUpdates(True, True)


    End Sub

    ''' <summary>
    ''' Shows or removes the full-form overlay panel. True docks it to fill the form, brings it to
    ''' the front and shows it. False hides it and resets its back color to transparent.
    ''' </summary>
    Private Sub transition(ByVal enableEffects As Boolean)

        Me.Cursor = Cursors.WaitCursor

        If enableEffects = False Then

            hidePanel.Visible = False
            hidePanel.BackColor = Color.Transparent

        Else
            If enableEffects = True Then

                hidePanel.BringToFront()
                hidePanel.Dock = DockStyle.Fill
                hidePanel.Visible = True

            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handles two menu items with the same routine. It starts only after a Yes answer to the
    ''' confirmation.
    ''' </summary>
    Private Sub BackupToKANINEWebServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToKANINEWebServerToolStripMenuItem.Click, BackupToCYDERIAWebServerToolStripMenuItem.Click

        Dim msgResults As Windows.Forms.DialogResult = MessageBox.Show("This feature sends a zipped copy of your data to our secure online web servers. This backup data is replaced each time you perform this process. If you ever need to use this backed up data for record recovery, please contact support and we will assist you. Do you want to continue?", "Online Data Backup", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgResults = Windows.Forms.DialogResult.Yes Then

            transition(True)

            Me.lblStatusLabel.Text = "STEP 1: BACKING UP YOU DATA TO YOUR LOCAL BACKUP FOLDER."
            Me.lblStatusLabel.Visible = True
            Me.lblStatusLabel.ForegroundImageStyle.Image = My.Resources.Refresh1
            ' DoEvents lets the overlay and status label paint before the full backup blocks the
            ' UI thread.
            Application.DoEvents()

            ' Cleared before fullBak(False). onlineBackup builds its file paths from this value,
            ' so the upload relies on fullBak filling it in.
            mostRecK95BackPath = ""
            'do fullBAK
            fullBak(False)


            onlineBackup()

        Else
            MessageBox.Show("action cancelled")
        End If


    End Sub

    ''' <summary>
    ''' Uploads the two zipped databases found in mostRecK95BackPath, main records first and then
    ''' the daily log. Each remote name is strUser(14), an underscore and the file name, so
    ''' strUser(14) "abc" gives abc_K95.mdb.zip. If the first upload throws, the second is skipped.
    ''' </summary>
    Private Sub onlineBackup()

        Try
            'backup K95.mdb
            lblStatusLabel.Text = "STEP 2: UPLOADING A BACKUP COPY OF YOUR PRIMARY RECORDS DATABASE TO OUR SECURE ONLINE SERVER. PLEASE STAND BY."
            Application.DoEvents()

            Dim tempK95backFl As String = mostRecK95BackPath & "\" & "K95.mdb.zip"
            Dim fi As New System.IO.FileInfo(tempK95backFl)
            FTPUpload(fi, ElProgress1, "ftp://" & ftpServerIP & "/" & strUser(14) & "_" & "K95.mdb.zip")

            lblStatusLabel.Text = "STEP 3: UPLOADING A BACKUP COPY OF YOUR DAILY LOG DATABASE TO OUR SECURE ONLINE SERVER. ALMOST FINISHED. PLEASE STAND BY."
            Application.DoEvents()

            tempK95backFl = mostRecK95BackPath & "\" & "DailyLog.mdb.zip"
            Dim fi2 As New System.IO.FileInfo(tempK95backFl)
            FTPUpload(fi2, ElProgress1, "ftp://" & ftpServerIP & "/" & strUser(14) & "_" & "DailyLog.mdb.zip")


        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Whether the uploads succeed or fail, this hides the progress bar and status label
            ' and removes the overlay shown by the calling handler.
            Me.ElProgress1.Visible = False
            Me.lblStatusLabel.Visible = False
            transition(False)
        End Try
    End Sub

    ''' <summary>
    ''' The forum opens only when online access is enabled in blnK9Settings(25), the online
    ''' connection has not failed, and an agency is assigned. Otherwise each failing condition shows
    ''' its own message, so up to three can appear in a row.
    ''' </summary>
    Private Sub btnUserForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserForum.Click
        If blnK9Settings(25) And onlineDbConnectFailed = False And AgencyId <> "UNASSIGNED" Then
            Dim dialog As New Forum
            Me.Opacity = 0
            dialog.ShowDialog()
            dialog.Dispose()
            Me.Opacity = 1
        Else
            If onlineDbConnectFailed = True Then
                MessageBox.Show("Online List Storage Unavailable. Connection failed. Verify that you have a good internet connection. If your internet connection appears to be sufficient, please e-mail us at support@tordelio.com for assistance.")
            End If
            If AgencyId = "UNASSIGNED" Then
                MessageBox.Show("Online related functions are pending approval for your account. Please check this function at a later time.")
            End If
            If blnK9Settings(25) = False Then
                MessageBox.Show("Allow connectivity to online resources set to 'FALSE' in KANINE Settings.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the reliability breakdown PDF from the Documents folder under the application's base
    ''' directory.
    ''' </summary>
    Private Sub ReliabilityBreakdownExplToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReliabilityBreakdownExplToolStripMenuItem.Click
        Dim curDir As String = AppDomain.CurrentDomain.BaseDirectory
        curDir = curDir + "Documents\Reliability_breakdown.pdf"
        Process.Start(curDir)
    End Sub

    Private Sub DownloadNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadNowToolStripMenuItem.Click
        Try
            ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter does not
            ' replace the lists.
            Dim msgResults As Windows.Forms.DialogResult = MessageBox.Show("Are you sure you want to replace your current list data with your agency's online list data?", "**DELETION WARNING**", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If msgResults = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                ' AgencyLabel is passed to the download routine. Finally sets it back to
                ' strK9Settings(1) whatever the outcome.
                DownloadOnlineListData(False, AgencyLabel)

            Else
                MessageBox.Show("List Download aborted!", "KANINE 5.0")
            End If
        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Logger.LogError(eX)
        Finally
            Me.Cursor = Cursors.Default
            AgencyLabel.Text = strK9Settings(1)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces list data from another database file. A local full backup runs first, then file
    ''' selection, then a second confirmation before ImportServerListData is called.
    ''' </summary>
    Private Sub DownloadNowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadNowToolStripMenuItem1.Click
        Try

            Dim msgResults As Windows.Forms.DialogResult = MessageBox.Show("This process allows you to browse to a seperate K95.mdb database and import the list information from the external database to this one. This process will completely replace the list data in this database with the list data contained in the external database and will allow you to manually push list changes to remote, disconnected computers. Do you want to continue?", "List Data Replacement", MessageBoxButtons.YesNo)

            If msgResults = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                'BACKUP DB FIRST BEFORE CHECKING INTEG
                fullBak(True)

                Application.DoEvents()

                With OpenFileDialog1
                    .Title = "Select an Import file"
                    .DefaultExt = "mdb"
                    .Filter = "Image files(*.mdb)|*.mdb;"
                    ' The file dialog opens on the first ready removable drive. If none is found,
                    ' an empty string is passed and the dialog picks its own start folder.
                    .InitialDirectory = GetRemovableDrives()

                    If .ShowDialog = DialogResult.OK Then

                        ' The file name parts are kept in shared fields. Only sFileName is passed
                        ' to the import here.
                        sFileName = .FileName
                        sFileNoPath = Path.GetFileName(sFileName)
                        sFileNoExt = Path.GetFileNameWithoutExtension(sFileNoPath)
                        sFileExt = Path.GetExtension(sFileNoPath)

                    Else
                        ' Cancelling the file dialog leaves through Exit Sub, which still runs
                        ' Finally and restores the cursor and agency label.
                        Exit Sub
                    End If
                End With

                Dim msg As Windows.Forms.DialogResult = MessageBox.Show("Are you sure you want to replace your current list data with imported list data?", "**LIST REPLACEMENT WARNING**", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

                If msg = Windows.Forms.DialogResult.Yes Then

                    'new copy routine
                    ImportServerListData(sFileName, AgencyLabel)
                    MessageBox.Show("Import process complete")

                Else
                    MessageBox.Show("List Import aborted!", "KANINE 5.0")
                End If

            Else
                Exit Sub
            End If

        Catch eX As Exception
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Logger.LogError(eX)
        Finally
            Me.Cursor = Cursors.Default
            AgencyLabel.Text = strK9Settings(1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the root name of the first removable drive that is ready, such as "E:\". It returns
    ''' "" when no such drive exists, or after an exception has been logged and reported.
    ''' </summary>
    Public Function GetRemovableDrives() As String

        Try
            For Each item In My.Computer.FileSystem.Drives
                If item.DriveType = IO.DriveType.Removable And item.IsReady Then
                    Return item.Name
                End If
            Next
            Return ""
        Catch eX As Exception
            Logger.LogError(eX)
            MessageBox.Show("KANINE 5.0 has encountered an error!" & eX.Message & "", "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function

End Class
