Imports System.IO

''' <summary>
''' Backup ("BAK": both databases zipped into a dated folder) or export file ("EXP": both
''' databases copied for a secondary computer) into a folder the user picks; usbExportCreatorType
''' chooses the kind, or leaves it to the user when empty.
''' </summary>
Public Class USBexportFile

    ''' <summary>
    ''' Preselects the kind from usbExportCreatorType: "BAK" checks Backup, "EXP" checks Export
    ''' file, and any other value, empty included, leaves both unchecked so that btnStart asks the
    ''' user to choose. The folder is prefilled from the open MainContainer's GetRemovableDrives,
    ''' and keeps its designer text when no MainContainer is open.
    ''' </summary>
    Private Sub USBexportFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rdoBackup.Checked = (usbExportCreatorType = "BAK")
        rdoExportFile.Checked = (usbExportCreatorType = "EXP")
        Dim main As MainContainer = Application.OpenForms.OfType(Of MainContainer)().FirstOrDefault()
        If main IsNot Nothing Then txtFolder.Text = main.GetRemovableDrives()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The dialog opens at the folder already typed or suggested on load; a cancelled dialog
        ' leaves the text as it was.
        FolderBrowserDialog1.SelectedPath = txtFolder.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtFolder.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            Dim folder As String = txtFolder.Text.Trim()
            ' An empty or missing folder stops here, before either kind writes anything.
            If folder = "" OrElse Not Directory.Exists(folder) Then
                MessageBox.Show("Choose an existing target folder first.", "USB tools")
            ElseIf rdoBackup.Checked Then
                ' zipDatabasesTo does the backup and returns the location that is shown to the
                ' user.
                MessageBox.Show("Your databases were backed up to " & zipDatabasesTo(folder), "USB tools")
            ElseIf rdoExportFile.Checked Then
                ' Overwrite is True, so an export repeated into the same folder replaces the
                ' earlier K95.mdb and DailyLog.mdb instead of throwing.
                File.Copy(k95DbPath, Path.Combine(folder, "K95.mdb"), True)
                File.Copy(DailyLogDbPath(), Path.Combine(folder, "DailyLog.mdb"), True)
                MessageBox.Show("The export file (K95.mdb and DailyLog.mdb) was written to " & folder, "USB tools")
            Else
                MessageBox.Show("Choose Backup or Export file first.", "USB tools")
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("USB tools has encountered an error! " & ex.Message, "USB tools", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
