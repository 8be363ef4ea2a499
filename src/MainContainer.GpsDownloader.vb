' Handles a menu click by launching an external downloader program from a fixed install path,
' showing a wait cursor meanwhile and an error dialog if the launch throws.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class MainContainer

    Private Sub ClearYellowNavinGPSUnitNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearYellowNavinGPSUnitNewToolStripMenuItem.Click
        Try

            Me.Cursor = Cursors.WaitCursor

            ' If the executable is absent, nothing runs and no message appears; only exceptions
            ' from the check or from Process.Start reach the dialog.
            If File.Exists("C:\Program Files (x86)\TordeLio\KANINE GPS Downloader\KANINE GPS Downloader.exe") Then
                System.Diagnostics.Process.Start("C:\Program Files (x86)\TordeLio\KANINE GPS Downloader\KANINE GPS Downloader.exe")
            End If

        Catch ex As Exception
            MessageBox.Show("Problem opening KANINE GPS Downloader. Are you sure you have installed the new KANINE GPS Downloader Program? If not, send us an e-mail including your agencies name and we'll send you the information that you need to download the software." & ex.Message, "KANINE 5.0", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            ' This runs after success and after the Exit Sub in the Catch block, so the cursor is
            ' always reset.
            Me.Cursor = Cursors.Default

        End Try

    End Sub


End Class
