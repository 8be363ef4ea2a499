<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listMaint
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvItems As System.Windows.Forms.DataGridView
    Friend WithEvents lblListName As System.Windows.Forms.Label
    Friend WithEvents cboListName As System.Windows.Forms.ComboBox
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnSave As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvItems = New System.Windows.Forms.DataGridView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnAdd = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnSave = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.dgvItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItems.AllowUserToAddRows = False
        Me.dgvItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Controls.Add(Me.dgvItems)

        'The list picked (or a new name typed) above its items
        Me.lblListName = New System.Windows.Forms.Label()
        Me.cboListName = New System.Windows.Forms.ComboBox()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.lblListName.Text = "List"
        Me.lblListName.Location = New System.Drawing.Point(8, 9)
        Me.lblListName.Width = 40
        Me.cboListName.Location = New System.Drawing.Point(50, 6)
        Me.cboListName.Width = 260
        Me.cboListName.Sorted = True
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Height = 32
        Me.TopPanel.Controls.Add(Me.lblListName)
        Me.TopPanel.Controls.Add(Me.cboListName)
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
        Me.ClientSize = New System.Drawing.Size(420, 380)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selection lists"
    End Sub

End Class
