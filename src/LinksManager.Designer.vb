<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinksManager
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvLinks As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnSave As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvLinks = New System.Windows.Forms.DataGridView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnAdd = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnSave = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.dgvLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLinks.AllowUserToAddRows = False
        Me.dgvLinks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Controls.Add(Me.dgvLinks)

        Me.btnAdd.Text = "Add"
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSave.Text = "Save"
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Text = "Close"
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Height = 30
        Me.ButtonPanel.Controls.Add(Me.btnAdd)
        Me.ButtonPanel.Controls.Add(Me.btnSave)
        Me.ButtonPanel.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ButtonPanel)

        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(560, 380)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Links"
    End Sub

End Class
