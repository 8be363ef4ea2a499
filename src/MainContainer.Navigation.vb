' Handles the main window's commands: menu items, buttons and list clicks that mostly open a modal
' form, each gated by one entry of the blnUser permission array. Shared module-level values
' (RecType, recsScreenIndex, bypassFilter, bypassValue1, viewerFilter, sleuthImport, GpsFromMain,
' autoExport, usbExportCreatorType) are assigned before ShowDialog, so the order of assignment and
' showing matters. While many child forms are open, the main window's Opacity is set to 0, then
' back to 1 after ShowDialog returns, and some handlers call RefreshRecent afterwards. The image
' handlers copy a chosen file into a Config folder beside the database file and write
' strK9Settings and blnK9Settings before calling imageSetup. GPS and export commands also check
' isRegistered.
Imports Klik.Windows.Forms.v1.EntryLib
Imports System.Data.OleDb
Imports System.IO

Partial Public Class MainContainer

    ''' <summary>
    ''' The wait cursor is set, LinksManager is shown modally, and linksListbox is refilled through
    ''' listFiller.fillLinksData only after the dialog has closed.
    ''' </summary>
    Private Sub btnManageLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageLinks.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim LinksForm As New LinksManager

            ' ShowDialog blocks until the dialog closes, so Dispose and the list refill run only
            ' after the user is done.
            LinksForm.ShowDialog()
            LinksForm.Dispose()
            listFiller.fillLinksData(linksListbox)

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here too, because an exception skips the reset at the end of the
            ' Try block.
            Me.Cursor = Cursors.Default
            MessageBox.Show("CYDERIA 5.0 has encountered an error!-  " & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both the button and the menu item. RecordStarter opens with no preset
    ''' record type, and RefreshRecent is not called afterwards.
    ''' </summary>
    Private Sub btnMarkEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkEvent.Click, MarkEventToolStripMenuItem.Click
        Dim recstart As New RecordStarter
        recstart.ShowDialog()
        recstart.Dispose()
    End Sub

    ''' <summary>
    ''' The dialog's combo text is preset, so it opens on "Deployment Record", and RefreshRecent is
    ''' called once the dialog closes.
    ''' </summary>
    Private Sub MarkDeploymentRecordToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarkDeploymentRecordToolStripMenuItem.Click

        Dim recstart As New RecordStarter
        ' This must be set before ShowDialog, because code after ShowDialog only runs once the
        ' modal dialog has closed.
        recstart.cboRecordType.Text = "Deployment Record"
        recstart.ShowDialog()
        recstart.Dispose()
        RefreshRecent()
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the deployment item, with the combo preset to "Training
    ''' Record" and RefreshRecent called afterwards.
    ''' </summary>
    Private Sub MarkTrainingRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkTrainingRecordToolStripMenuItem.Click

        Dim recstart As New RecordStarter
        recstart.cboRecordType.Text = "Training Record"
        recstart.ShowDialog()
        recstart.Dispose()
        RefreshRecent()
    End Sub

    ''' <summary>
    ''' The combo is preset to "Certification Record". Unlike the deployment and training items,
    ''' this handler makes no RefreshRecent call after closing.
    ''' </summary>
    Private Sub MarkCertificationRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkCertificationRecordToolStripMenuItem.Click

        Dim recstart As New RecordStarter
        recstart.cboRecordType.Text = "Certification Record"
        recstart.ShowDialog()
        recstart.Dispose()

    End Sub

    ''' <summary>
    ''' The combo is preset to "Traffic Stop", and RefreshRecent is not called after closing.
    ''' </summary>
    Private Sub MarkTrafficStopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkTrafficStopToolStripMenuItem.Click

        Dim recstart As New RecordStarter
        recstart.cboRecordType.Text = "Traffic Stop"
        recstart.ShowDialog()
        recstart.Dispose()

    End Sub

    ''' <summary>
    ''' Dispatches on the selected item's key. Each case checks one blnUser index, sets RecType and
    ''' recsScreenIndex, hides the main window, shows the form modally and then restores the window.
    ''' For example, "CERT" needs blnUser(28) and sets RecType "C" and recsScreenIndex 2, while
    ''' "LOG" needs blnUser(12) and sets "L" and 3.
    ''' </summary>
    Private Sub ElListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElListBox1.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If resetting the selection at the end raises this event again, this guard makes that
            ' second call do nothing.
            If ElListBox1.SelectedIndex <> -1 Then
                Dim caseSwitch As String = ElListBox1.SelectedKey.ToString
                Select Case caseSwitch
                    ' Of the record keys, only TRAINING skips RefreshRecent after its form closes.
                    Case "TRAINING"
                        If blnUser(6) Then
                            RecType = "T"
                            Dim Recsform As New RecsForm
                            recsScreenIndex = 1
                            ' Opacity 0 makes the main window invisible while the modal form is
                            ' open, and Opacity 1 brings it back once ShowDialog returns.
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    ' USAGE is index 0 of recsScreenIndex and is gated by blnUser(7).
                    Case "USAGE"
                        If blnUser(7) Then
                            RecType = "U"
                            Dim RecsForm As New RecsForm
                            recsScreenIndex = 0
                            Me.Opacity = 0
                            RecsForm.ShowDialog()
                            RecsForm.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "CERT"
                        If blnUser(28) Then
                            RecType = "C"
                            Dim Recsform As New RecsForm
                            recsScreenIndex = 2
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    ' MEDICAL uses blnUser(9) and recsScreenIndex 4, and EXPENSE below uses
                    ' blnUser(8) and 5.
                    Case "MEDICAL"
                        If blnUser(9) Then
                            RecType = "M"
                            Dim recsForm As New RecsForm
                            recsScreenIndex = 4
                            Me.Opacity = 0
                            recsForm.ShowDialog()
                            recsForm.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "LOG"
                        If blnUser(12) Then
                            RecType = "L"
                            Dim Recsform As New RecsForm()
                            recsScreenIndex = 3
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "EXPENSE"
                        If blnUser(8) Then
                            RecType = "E"
                            Dim Recsform As New RecsForm
                            recsScreenIndex = 5
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    ' K9INFO and USERINFO share the blnUser(4) check and differ only in the tab
                    ' preselected before showing: index 2 here and index 0 for USERINFO.
                    Case "K9INFO"
                        If blnUser(4) Then
                            Dim profilesForm As New profiles
                            profilesForm.ElTab1.SelectedTabPageIndex = 2
                            Me.Opacity = 0
                            profilesForm.ShowDialog()
                            profilesForm.Dispose()
                            Me.Opacity = 1
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "USERINFO"
                        If blnUser(4) Then
                            Dim profilesForm As New profiles
                            profilesForm.ElTab1.SelectedTabPageIndex = 0
                            Me.Opacity = 0
                            profilesForm.BringToFront()
                            profilesForm.ShowDialog()
                            profilesForm.Dispose()
                            Me.Opacity = 1
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "FILES"
                        If blnUser(22) Then
                            Dim viewerForm As New Viewer
                            ' viewerFilter is shared state and is set to "all" before the Viewer
                            ' is shown.
                            viewerFilter = "all"
                            Me.Opacity = 0
                            viewerForm.BringToFront()
                            viewerForm.ShowDialog()
                            viewerForm.Dispose()
                            Me.Opacity = 1
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    ' K9EXP has no permission check, unlike every other key in this Select.
                    Case "K9EXP"
                        Dim K9ExpForm As New K9Exp
                        Me.Opacity = 0
                        K9ExpForm.BringToFront()
                        K9ExpForm.ShowDialog()
                        K9ExpForm.Dispose()
                        Me.Opacity = 1
                End Select
                ' Clearing the selection lets the user click the same entry again, because
                ' selecting an item that is already selected would not change the index.
                ElListBox1.SelectedIndex = -1
            End If

        Catch ex As Exception
            MessageBox.Show("CYDERIA 5.0 has encountered an error!-  " & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally restores the cursor on every path, including permission denials and caught
            ' errors.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the list maintenance form only when blnUser(23) is set. Errors are passed to
    ''' Logger.LogError before the message box is shown.
    ''' </summary>
    Private Sub SelectionListMaintenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectionListMaintenanceToolStripMenuItem.Click
        Try
            If blnUser(23) Then
                Dim masterListForm As New listMaint
                Me.Opacity = 0
                masterListForm.ShowDialog()
                masterListForm.Dispose()
                Me.Opacity = 1
            Else
                MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hides tabs 0 to 2 and leaves only tab 3 of conversionForm visible. It then sets the shared
    ''' sleuthImport flag before the dialog opens. No permission check is made here.
    ''' </summary>
    Private Sub SleuthSoftwareNameImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SleuthSoftwareNameImportToolStripMenuItem.Click
        Dim conversionForm As New conversionUtil
        conversionForm.ElTab1.TabPages(0).Visible = False
        conversionForm.ElTab1.TabPages(1).Visible = False
        conversionForm.ElTab1.TabPages(2).Visible = False
        conversionForm.ElTab1.TabPages(3).Visible = True
        sleuthImport = True
        conversionForm.ShowDialog()
        conversionForm.Dispose()
    End Sub

    ''' <summary>
    ''' The image settings panel lives inside this form. It is brought to the front at a fixed
    ''' 369x215 size at (325,25), gated by blnUser(1), and btnCancel sends it to the back again.
    ''' </summary>
    Private Sub CustomImageSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomImageSettingsToolStripMenuItem.Click

        If blnUser(1) Then
            ElContainer2.BringToFront()
            ElContainer2.Size = New System.Drawing.Size(369, 215)

            ElContainer2.Location = New System.Drawing.Point(325, 25)
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnK9Settings(24) = cbxUseCustomImage.Checked
        strK9Settings(35) = txtImageHeight.Text
        strK9Settings(36) = txtImageWidth.Text
        strK9Settings(34) = txtTransparency.Text
        ' imageSetup runs with the values just written, so the main image reflects them before the
        ' panel is hidden.
        imageSetup()
        ' This applies the panel's values just as btnApply does, then hides the panel behind the
        ' other controls again.
        ElContainer2.SendToBack()
    End Sub

    ''' <summary>
    ''' Writes the same four panel inputs as btnCancel and calls imageSetup, but leaves the panel in
    ''' front so the user can keep adjusting.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Index mapping shared with btnCancel: blnK9Settings(24) is the custom-image flag, and
        ' strK9Settings 35, 36 and 34 receive height, width and transparency. The three text
        ' values are stored exactly as typed.
        blnK9Settings(24) = cbxUseCustomImage.Checked
        strK9Settings(35) = txtImageHeight.Text
        strK9Settings(36) = txtImageWidth.Text
        strK9Settings(34) = txtTransparency.Text
        imageSetup()
    End Sub

    ''' <summary>
    ''' Opens the same Viewer as the FILES list entry under the same blnUser(22) check, but keeps
    ''' the main window visible.
    ''' </summary>
    Private Sub ImageViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageViewerToolStripMenuItem.Click
        If blnUser(22) Then
            Dim imgViewer As New Viewer
            viewerFilter = "all"
            imgViewer.ShowDialog()
            imgViewer.Dispose()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    ''' <summary>
    ''' RecType "MN" and GpsFromMain True are set before NameBase opens. Neither is reset here after
    ''' the dialog closes.
    ''' </summary>
    Private Sub MasterNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterNamesToolStripMenuItem.Click
        If blnUser(20) Then
            RecType = "MN"
            GpsFromMain = True
            Dim nameForm As New NameBase
            nameForm.ShowDialog()
            nameForm.Dispose()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen image to Config\MainPic plus the source file's extension, stores the
    ''' source path in strK9Settings(33), ticks the custom-image box and redraws through imageSetup.
    ''' For example, picking dog.jpg writes Config\MainPic.jpg.
    ''' </summary>
    Private Sub btnBrowseImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseImage.Click
        Dim FileInf As System.IO.FileInfo
        Dim installationPath As String
        ' The Config folder sits beside the database file. If k95DbPath is D:\Data\k9.mdb,
        ' installationPath becomes D:\Data\Config.
        FileInf = My.Computer.FileSystem.GetFileInfo(k95DbPath)
        installationPath = FileInf.DirectoryName & "\Config"
        Try
            ' The current background image is disposed before the Config copy is replaced.
            ' imageSetup at the end loads the new one, or the old one again on cancel or error.
            If Not ElContainer3.BackgroundImageStyle.Image Is Nothing Then
                ElContainer3.BackgroundImageStyle.Image.Dispose()
            End If
            ' The folder is created first so that File.Copy has a target directory.
            If Not Directory.Exists(installationPath) Then
                Directory.CreateDirectory(installationPath)
            End If

            With OpenFileDialog1
                .Title = "Select an Image file"
                .DefaultExt = "png"
                .Filter = "Image files(*.png;*.jpg;*.gif;*.bmp)|*.png;*.jpg;*.gif;*.bmp;*.tif;"
                .InitialDirectory = "C:\SYVITIX Data\Pictures"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    sFileName = .FileName
                    sFileNoPath = System.IO.Path.GetFileName(sFileName)
                    sFileNoExt = System.IO.Path.GetFileNameWithoutExtension(sFileNoPath)
                    ' GetExtension keeps the leading dot, for example ".png", so it can be
                    ' appended directly to "MainPic".
                    sFileExt = System.IO.Path.GetExtension(sFileNoPath)

                    If File.Exists(installationPath & "\MainPic" & sFileExt) Then
                        Dim fs As New FileStream(installationPath & "\MainPic" & sFileExt, FileMode.Open, FileAccess.Read)
                        fs.Dispose()
                        fs = Nothing
                    End If

                    ' With overwrite True, an earlier MainPic with the same extension is replaced.
                    ' Copies saved under other extensions stay in the folder.
                    File.Copy(sFileName, installationPath & "\MainPic" & sFileExt, True)
                    strK9Settings(33) = .FileName
                    ' Ticking the box before imageSetup means the newly copied image is treated as
                    ' enabled without a separate Apply.
                    cbxUseCustomImage.Checked = True
                    imageSetup()
                Else : imageSetup() : Exit Sub
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
            imageSetup()
        Finally
            OpenFileDialog1.Dispose()
            FileInf = Nothing
            installationPath = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Requires both isRegistered and blnUser(21). The confirmation defaults to Button2 (No), so
    ''' pressing Enter does not erase anything. On Yes, the handler connects at 115200 baud,
    ''' disconnects, shows the wait box and calls clearGPSdata with GPSPort's port name.
    ''' </summary>
    Private Sub ClearGPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearGPSToolStripMenuItem.Click
        Dim response As DialogResult

        Try
            If isRegistered = True And blnUser(21) = True Then
                ' Any answer other than Yes exits without touching the device.
                response = MessageBox.Show("Are you sure you want to erase all data on the GPS datalogger?", "**CLEAR DATA LOGGER WARNING**", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                If response = Windows.Forms.DialogResult.Yes Then
                    If GPSstartConnection(AgencyLabel, 115200, "") Then
                        ' The connection is closed before clearGPSdata runs. Only the port name is
                        ' passed on, so clearGPSdata receives a name, not the open connection.
                        disconnectFromGPS(AgencyLabel, "GPSactions unit on standby")
                        ElLabel3.Text = "Erasing GPS data"
                        ElModalBox1.Show(Me, waitContainer)
                        ' DoEvents lets the wait box and label paint before clearGPSdata runs on
                        ' this thread.
                        Application.DoEvents()
                        clearGPSdata(GPSPort.PortName.ToString())
                    Else
                        MessageBox.Show("GPS device connection failed")
                    End If
                    ' Puts strK9Settings(1) back into AgencyLabel after the connection helpers,
                    ' which receive this label along with status text, have used it.
                    AgencyLabel.Text = strK9Settings(1)
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show("The GPS functionality for CYDERIA 5 cannot be used until it is properly registered and you have proper user rights assigned to your account. Please contact CYDERIA Software support for further assistance.")
                Exit Sub
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally also runs on the Exit Sub paths, so the disconnect and the modal box close
            ' happen even when the user answers No or lacks rights.
            disconnectFromGPS(AgencyLabel, "GPS Unit on standby")
            ElModalBox1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opening the GPS manager needs only blnUser(21). Unlike clearing the logger, it makes no
    ''' isRegistered check.
    ''' </summary>
    Private Sub OpenGPSManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenGPSManagerToolStripMenuItem.Click
        If blnUser(21) Then
            Dim gpsForm As New GPS

            Me.Opacity = 0
            gpsForm.ShowDialog()
            gpsForm.Dispose()
            Me.Opacity = 1
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    ''' <summary>
    ''' The settings form is gated by blnUser(0) and leaves the main window visible.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click
        If blnUser(0) Then
            Dim setForm As New Settings
            setForm.ShowDialog()
            setForm.Dispose()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    ''' <summary>
    ''' Opens profiles on its default tab, whereas the list entries preselect tab 0 or 2 and hide
    ''' the main window.
    ''' </summary>
    Private Sub btnProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProfiles.Click
        If blnUser(4) Then
            Dim profilesForm As New profiles
            profilesForm.ShowDialog()
            profilesForm.Dispose()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    Private Sub btnLogOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogOff.Click
        ' Application.Exit closes every open form and ends the program, not just this window.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' ElLabel1 is shown only when the container is wider than 250 pixels. At exactly 250 it is
    ''' hidden.
    ''' </summary>
    Private Sub ElContainer4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElContainer4.Resize
        If ElContainer4.Width > 250 Then
            ElLabel1.Visible = True
        Else
            ElLabel1.Visible = False
        End If
    End Sub

    Private Sub btnRefreshRecent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRecent.Click
        RefreshRecent()
    End Sub

    ''' <summary>
    ''' The first character of the recent-list key picks the record type, and the text from the
    ''' third character onward goes to bypassValue1 with bypassFilter "recId". For a key such as
    ''' "T:42", this gives type "T" and value "42".
    ''' </summary>
    Private Sub ElListBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElListBox6.Click
        Try
            If ElListBox6.SelectedIndex <> -1 Then
                ElModalBox1.Show(Me, waitContainer)
                Application.DoEvents()
                ' These are assigned before the record type is checked; the Finally clears the
                ' filter when permission is denied or the type matches no case below.
                bypassFilter = "recId"
                ' Mid is 1-based, so a start of 3 skips the first two characters of the key.
                bypassValue1 = Mid(ElListBox6.SelectedKey.ToString, 3)
                ' Only T, U and C are handled. Any other first character opens nothing, and the
                ' Finally still clears the filter and closes the wait box.
                Dim caseSwitch As String = Strings.Left(ElListBox6.SelectedKey.ToString, 1)
                Select Case caseSwitch
                    Case "T"
                        If blnUser(6) Then
                            RecType = "T"
                            Dim Recsform As New RecsForm
                            recsScreenIndex = 1
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()


                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "U"
                        If blnUser(7) Then
                            RecType = "U"
                            Dim RecsForm As New RecsForm
                            recsScreenIndex = 0
                            Me.Opacity = 0
                            RecsForm.ShowDialog()
                            RecsForm.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()


                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                    Case "C"
                        If blnUser(28) Then
                            RecType = "C"
                            Dim Recsform As New RecsForm
                            recsScreenIndex = 2
                            Me.Opacity = 0
                            Recsform.ShowDialog()
                            Recsform.Dispose()
                            Me.Opacity = 1
                            RefreshRecent()
                        Else
                            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
                        End If
                End Select
            End If

        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            bypassFilter = ""
            ElModalBox1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same copy pattern as btnBrowseImage, but the target is Config\ReportPic plus the
    ''' source extension. No settings are written and imageSetup is not called. Cancelling exits
    ''' without copying.
    ''' </summary>
    Private Sub btnSetReportPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetReportPic.Click
        Dim FileInf As System.IO.FileInfo
        Dim installationPath As String
        FileInf = My.Computer.FileSystem.GetFileInfo(k95DbPath)
        installationPath = FileInf.DirectoryName & "\Config"
        Try
            If Not Directory.Exists(installationPath) Then
                Directory.CreateDirectory(installationPath)
            End If

            With OpenFileDialog1
                .Title = "Select a small, report sized image"
                .DefaultExt = "jpg"
                .Filter = "Image files(*.png;*.jpg;*.gif;*.bmp;*.tif)|*.png;*.jpg;*.gif;*.bmp;*.tif;"
                .InitialDirectory = "C:\"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    sFileName = .FileName
                    sFileNoPath = System.IO.Path.GetFileName(sFileName)
                    sFileNoExt = System.IO.Path.GetFileNameWithoutExtension(sFileNoPath)
                    sFileExt = System.IO.Path.GetExtension(sFileNoPath)

                    If File.Exists(installationPath & "\ReportPic" & sFileExt) Then
                        Dim fs As New FileStream(installationPath & "\ReportPic" & sFileExt, FileMode.Open, FileAccess.Read)
                        fs.Dispose()
                        fs = Nothing
                    End If

                    ' Overwrite True replaces an earlier ReportPic with the same extension.
                    File.Copy(sFileName, installationPath & "\ReportPic" & sFileExt, True)

                Else : Exit Sub
                End If
            End With
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the link's HRef to Process.Start, which hands it to the shell's default handler, such
    ''' as the browser for an http address.
    ''' </summary>
    Private Sub ElRichLabel1_LinkClick(ByVal sender As Object, ByVal e As Klik.Windows.Forms.v1.EntryLib.RichLabel.LinkClickEventArgs) Handles ElRichLabel1.LinkClick
        Try
            Me.Cursor = Cursors.WaitCursor
            System.Diagnostics.Process.Start(e.HRef.ToString)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' The selected item's key string is passed unchanged to Process.Start, so it must be something
    ''' the shell can open. Finally restores the cursor whether or not the start succeeded.
    ''' </summary>
    Private Sub ElListBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElListBox8.Click
        Try
            If ElListBox8.SelectedIndex <> -1 Then
                Me.Cursor = Cursors.WaitCursor
                System.Diagnostics.Process.Start(ElListBox8.SelectedKey.ToString)
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The update menu item's visibility follows blnK9Settings(16) and is recomputed every time the
    ''' context menu opens, so a changed setting takes effect on the next opening.
    ''' </summary>
    Private Sub ContextHelp_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextHelp.Opening
        If blnK9Settings(16) Then
            CheckForUpdatesToolStripMenuItem1.Visible = True
        Else
            CheckForUpdatesToolStripMenuItem1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The colour is saved to My.Settings right away so it persists across runs, then applied
    ''' through setMainScreenColors. The change is gated by blnUser(1).
    ''' </summary>
    Private Sub AutumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutumnToolStripMenuItem.Click
        If blnUser(1) Then
            defColor = Color.FromArgb(-2710999)
            My.Settings.DefColor = defColor
            My.Settings.Save()
            setMainScreenColors()

        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Export is blocked only when the program is unregistered and the numeric value of
        ' strK9Settings(28) is above 50. For example, "51" blocks and "50" passes. Val returns 0
        ' for text with no leading number, so an empty setting passes.
        If isRegistered = False AndAlso Val(strK9Settings(28)) > 50 Then
            MessageBox.Show("Please register your CYDERIA software to continue using this functionality.")
        Else
            If blnUser(26) Then
                ' The main-screen image is cleared before the export form opens and reloaded by
                ' imageSetup after it closes.
                clearMainScreenImage()
                Dim exportForm As New ExportManager
                exportForm.cbxCloseOnComplete.Checked = False
                Me.Opacity = 0
                exportForm.ShowDialog()
                exportForm.Dispose()
                Me.Opacity = 1
                imageSetup()
            Else
                MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Divides ElContainer3 evenly among the visible split panes. For a width of 900,
    ''' SplitContainer7 gets 300 and SplitContainer5 gets 600. CType rounds the Double result, so
    ''' 1000 / 3 gives 333 and the doubled 666.67 gives 667.
    ''' </summary>
    Private Sub distributeWindows()
        Dim cntWidth As Integer = ElContainer3.Width
        Dim cntHeight As Integer = ElContainer3.Height

        Try
            If SplitContainer5.Visible = True Then
                If SplitContainer7.Visible = True AndAlso (SplitContainer7.Panel1Collapsed = False And SplitContainer7.Panel2Collapsed = False And SplitContainer5.Panel2Collapsed = False) Then
                    SplitContainer7.SplitterDistance = CType(cntWidth / 3, Integer)
                    SplitContainer5.SplitterDistance = CType(((cntWidth / 3) * 2), Integer)
                End If

                ' With all four vertical panels open, the height is split into thirds: a height of
                ' 600 puts SplitContainer10 at 200 and SplitContainer9 at 400. If
                ' SplitContainer9's first panel is collapsed, SplitContainer10 is split in half
                ' instead.
                If SplitContainer9.Panel1Collapsed = False And SplitContainer9.Panel2Collapsed = False And SplitContainer10.Panel1Collapsed = False And SplitContainer10.Panel2Collapsed = False Then
                    SplitContainer10.SplitterDistance = CType(cntHeight / 3, Integer)
                    SplitContainer9.SplitterDistance = CType(((cntHeight / 3) * 2), Integer)

                ElseIf SplitContainer9.Panel1Collapsed = True And SplitContainer9.Panel2Collapsed = False And SplitContainer10.Panel1Collapsed = False And SplitContainer10.Panel2Collapsed = False Then
                    SplitContainer10.SplitterDistance = CType((cntHeight / 2), Integer)
                End If

                ' When either panel of SplitContainer10 is collapsed and SplitContainer9 has both
                ' panels open, SplitContainer9 is split at half the height.
                If SplitContainer9.Panel1Collapsed = False And SplitContainer9.Panel2Collapsed = False And SplitContainer10.Panel1Collapsed = False And SplitContainer10.Panel2Collapsed = True Then
                    SplitContainer9.SplitterDistance = CType(cntHeight / 2, Integer)
                ElseIf SplitContainer9.Panel1Collapsed = False And SplitContainer9.Panel2Collapsed = False And SplitContainer10.Panel1Collapsed = True And SplitContainer10.Panel2Collapsed = False Then
                    SplitContainer9.SplitterDistance = CType(cntHeight / 2, Integer)
                End If

            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so showHideDashboard runs on every
    ''' change of rdoShow.
    ''' </summary>
    Private Sub rdoShow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoShow.CheckedChanged
        showHideDashboard()
    End Sub

    ''' <summary>
    ''' Sets autoExport and ticks close-on-complete before showing the export form. Once the form
    ''' closes, Application.Exit ends the program whatever the export outcome. Unlike btnExport,
    ''' this makes no registration check.
    ''' </summary>
    Private Sub btnExportAndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportAndClose.Click
        If blnUser(26) Then
            clearMainScreenImage()
            Dim exportForm As New ExportManager
            exportForm.cbxCloseOnComplete.Checked = True
            autoExport = True
            Me.Opacity = 0
            exportForm.ShowDialog()
            exportForm.Dispose()
            Application.Exit()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If

    End Sub

    ''' <summary>
    ''' Hides the main window and shows the tray icon with a balloon tip displayed for 3000
    ''' milliseconds.
    ''' </summary>
    Private Sub ShrinkToTaskbarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShrinkToTaskbarToolStripMenuItem1.Click
        Try
            Me.Hide()
            NotifyIcon2.Visible = True
            NotifyIcon2.Text = "CYDERIA 5.0 (Professional Police K-9 Software)"
            NotifyIcon2.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
            NotifyIcon2.BalloonTipTitle = "CYDERIA 5.0"
            NotifyIcon2.BalloonTipText = "CYDERIA 5.0 has been sent to your Taskbar. Click this icon to restore CYDERIA 5.0 to your screen."
            NotifyIcon2.ShowBalloonTip(3000)
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("CYDERIA 5.0 has encountered an error!" & ex.Message, "CYDERIA 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same registration gate as btnExport and sets usbExportCreatorType "EXP" before the
    ''' form opens. If strK9Settings(11) is empty, a warning is shown, and Cancel exits before
    ''' clearMainScreenImage, so the main image is left untouched.
    ''' </summary>
    Private Sub CreateUSBExportFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateUSBExportFileToolStripMenuItem.Click
        If isRegistered = False AndAlso Val(strK9Settings(28)) > 50 Then
            MessageBox.Show("Please register your CYDERIA software to continue using this functionality.")
        Else
            usbExportCreatorType = "EXP"
            Dim exportForm As New USBexportFile
            If strK9Settings(11) = "" Then
                Dim response As DialogResult = MessageBox.Show("Be advised that the Export Path Setting has not been set in the database that you are currently logged in to. If you continue with the 'Export File Creator', you will need to set the Export Path prior to actually exporting the data on the secondary computer. Click 'Ok' to continue or 'Cancel' to cancel the export file creation process.", "Export Path Setting Notice", MessageBoxButtons.OKCancel)

                If response = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            clearMainScreenImage()
            exportForm.ShowDialog()
            exportForm.Dispose()
            ' Reloads the main-screen image cleared before the export file creator was shown.
            imageSetup()
        End If
    End Sub
End Class
