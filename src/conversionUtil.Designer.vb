<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conversionUtil
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ElTab1 As Klik.Windows.Forms.v1.EntryLib.ELTab
    Friend WithEvents ElTabPage1 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage2 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage3 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage4 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ElTab1 = New Klik.Windows.Forms.v1.EntryLib.ELTab()
        Me.ElTabPage1 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Conversion 1")
        Me.ElTabPage2 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Conversion 2")
        Me.ElTabPage3 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Conversion 3")
        Me.ElTabPage4 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Name import (CSV)")
        Me.lblFile = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        Me.lblFile.Location = New System.Drawing.Point(10, 12)
        Me.lblFile.Size = New System.Drawing.Size(400, 30)
        Me.lblFile.Text = "CSV file, one name a line: last name, first name, date of birth"
        Me.txtFile.Location = New System.Drawing.Point(10, 44)
        Me.txtFile.Size = New System.Drawing.Size(310, 20)
        Me.btnBrowse.Location = New System.Drawing.Point(326, 42)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 24)
        Me.btnBrowse.Text = "Browse..."
        Me.btnImport.Location = New System.Drawing.Point(326, 76)
        Me.btnImport.Size = New System.Drawing.Size(85, 27)
        Me.btnImport.Text = "Import"
        Me.btnClose.Location = New System.Drawing.Point(326, 112)
        Me.btnClose.Size = New System.Drawing.Size(85, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.lblResult.Location = New System.Drawing.Point(10, 112)
        Me.lblResult.Size = New System.Drawing.Size(310, 40)
        Me.OpenFileDialog1.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        Me.ElTabPage4.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFile, Me.txtFile, Me.btnBrowse, Me.btnImport, Me.btnClose, Me.lblResult})
        Me.ElTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElTab1.Controls.Add(Me.ElTabPage1)
        Me.ElTab1.Controls.Add(Me.ElTabPage2)
        Me.ElTab1.Controls.Add(Me.ElTabPage3)
        Me.ElTab1.Controls.Add(Me.ElTabPage4)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 200)
        Me.Controls.Add(Me.ElTab1)
        Me.CancelButton = Me.btnClose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "conversionUtil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
