<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dogExport
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblK9 As System.Windows.Forms.Label
    Friend WithEvents cboK9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblK9 = New System.Windows.Forms.Label()
        Me.cboK9 = New System.Windows.Forms.ComboBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        Me.lblK9.Location = New System.Drawing.Point(12, 15)
        Me.lblK9.AutoSize = True
        Me.lblK9.Text = "K9:"
        Me.cboK9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboK9.Location = New System.Drawing.Point(60, 12)
        Me.cboK9.Size = New System.Drawing.Size(282, 21)
        Me.lblFile.Location = New System.Drawing.Point(12, 49)
        Me.lblFile.AutoSize = True
        Me.lblFile.Text = "XML file:"
        Me.txtFile.Location = New System.Drawing.Point(60, 46)
        Me.txtFile.Size = New System.Drawing.Size(282, 20)
        Me.btnBrowse.Location = New System.Drawing.Point(347, 44)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 24)
        Me.btnBrowse.Text = "Browse..."
        Me.SaveFileDialog1.DefaultExt = "xml"
        Me.SaveFileDialog1.Filter = "XML files (*.xml)|*.xml"
        Me.btnExport.Location = New System.Drawing.Point(256, 84)
        Me.btnExport.Size = New System.Drawing.Size(85, 27)
        Me.btnExport.Text = "Export"
        Me.btnClose.Location = New System.Drawing.Point(347, 84)
        Me.btnClose.Size = New System.Drawing.Size(85, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 123)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblK9, Me.cboK9, Me.lblFile, Me.txtFile, Me.btnBrowse, Me.btnExport, Me.btnClose})
        Me.CancelButton = Me.btnClose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dogExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "K9 vendor dog export"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
