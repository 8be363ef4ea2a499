<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NameBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvNames As System.Windows.Forms.DataGridView
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnSave As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvNames = New System.Windows.Forms.DataGridView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnAdd = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnSave = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.dgvNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNames.AllowUserToAddRows = False
        Me.dgvNames.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Controls.Add(Me.dgvNames)

        'Search by the start of the last name
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.lblSearch.Text = "Last name"
        Me.lblSearch.Location = New System.Drawing.Point(8, 9)
        Me.lblSearch.Width = 70
        Me.txtSearch.Location = New System.Drawing.Point(80, 6)
        Me.txtSearch.Width = 200
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Height = 32
        Me.TopPanel.Controls.Add(Me.lblSearch)
        Me.TopPanel.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.TopPanel)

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
        Me.ClientSize = New System.Drawing.Size(520, 380)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Master names"
    End Sub

End Class
