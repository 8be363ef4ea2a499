<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportManager
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cbxCloseOnComplete As System.Windows.Forms.CheckBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cbxCloseOnComplete = New System.Windows.Forms.CheckBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblPath.Location = New System.Drawing.Point(12, 12)
        Me.lblPath.Size = New System.Drawing.Size(420, 40)
        Me.lblStatus.Location = New System.Drawing.Point(12, 56)
        Me.lblStatus.Size = New System.Drawing.Size(420, 60)
        Me.lblStatus.Text = "Click Export to copy your new records to the export databases."
        Me.cbxCloseOnComplete.Location = New System.Drawing.Point(12, 124)
        Me.cbxCloseOnComplete.AutoSize = True
        Me.cbxCloseOnComplete.Text = "Close when the export is complete"
        Me.btnExport.Location = New System.Drawing.Point(256, 156)
        Me.btnExport.Size = New System.Drawing.Size(85, 27)
        Me.btnExport.Text = "Export"
        Me.btnClose.Location = New System.Drawing.Point(347, 156)
        Me.btnClose.Size = New System.Drawing.Size(85, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 195)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPath, Me.lblStatus, Me.cbxCloseOnComplete, Me.btnExport, Me.btnClose})
        Me.CancelButton = Me.btnClose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExportManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
