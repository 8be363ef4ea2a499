<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class USBexportFile
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents rdoBackup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoExportFile As System.Windows.Forms.RadioButton
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.rdoBackup = New System.Windows.Forms.RadioButton()
        Me.rdoExportFile = New System.Windows.Forms.RadioButton()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        Me.lblFolder.Location = New System.Drawing.Point(12, 12)
        Me.lblFolder.AutoSize = True
        Me.lblFolder.Text = "Target folder (USB drive or any folder):"
        Me.txtFolder.Location = New System.Drawing.Point(12, 32)
        Me.txtFolder.Size = New System.Drawing.Size(330, 20)
        Me.btnBrowse.Location = New System.Drawing.Point(347, 30)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 24)
        Me.btnBrowse.Text = "Browse..."
        Me.rdoBackup.Location = New System.Drawing.Point(12, 66)
        Me.rdoBackup.AutoSize = True
        Me.rdoBackup.Text = "Backup: zip both databases into a dated folder"
        Me.rdoExportFile.Location = New System.Drawing.Point(12, 90)
        Me.rdoExportFile.AutoSize = True
        Me.rdoExportFile.Text = "Export file: copy both databases for a secondary computer"
        Me.btnStart.Location = New System.Drawing.Point(256, 126)
        Me.btnStart.Size = New System.Drawing.Size(85, 27)
        Me.btnStart.Text = "Start"
        Me.btnClose.Location = New System.Drawing.Point(347, 126)
        Me.btnClose.Size = New System.Drawing.Size(85, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 165)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFolder, Me.txtFolder, Me.btnBrowse, Me.rdoBackup, Me.rdoExportFile, Me.btnStart, Me.btnClose})
        Me.CancelButton = Me.btnClose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "USBexportFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "USB tools"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
