<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class profiles
    Inherits System.Windows.Forms.Form

    Friend WithEvents ElTab1 As Klik.Windows.Forms.v1.EntryLib.ELTab
    Friend WithEvents ElTabPage1 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage2 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage3 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents dgvUsers As System.Windows.Forms.DataGridView
    Friend WithEvents lblRightsUser As Klik.Windows.Forms.v1.EntryLib.ELLabel
    Friend WithEvents clbRights As System.Windows.Forms.CheckedListBox
    Friend WithEvents dgvK9 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnSave As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ElTab1 = New Klik.Windows.Forms.v1.EntryLib.ELTab()
        Me.ElTabPage1 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Users")
        Me.ElTabPage2 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Rights")
        Me.ElTabPage3 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("My K9s")
        Me.dgvUsers = New System.Windows.Forms.DataGridView()
        Me.lblRightsUser = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.clbRights = New System.Windows.Forms.CheckedListBox()
        Me.dgvK9 = New System.Windows.Forms.DataGridView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnAdd = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnSave = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        'Users: names only; a user is not removed here
        Me.dgvUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUsers.AllowUserToAddRows = False
        Me.dgvUsers.AllowUserToDeleteRows = False
        Me.dgvUsers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ElTabPage1.Controls.Add(Me.dgvUsers)

        'Rights of the user picked on the Users page
        Me.clbRights.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbRights.CheckOnClick = True
        Me.lblRightsUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRightsUser.Height = 24
        Me.ElTabPage2.Controls.Add(Me.clbRights)
        Me.ElTabPage2.Controls.Add(Me.lblRightsUser)

        'The signed-in user's K9s
        Me.dgvK9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvK9.AllowUserToAddRows = False
        Me.dgvK9.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ElTabPage3.Controls.Add(Me.dgvK9)

        Me.ElTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElTab1.Controls.Add(Me.ElTabPage1)
        Me.ElTab1.Controls.Add(Me.ElTabPage2)
        Me.ElTab1.Controls.Add(Me.ElTabPage3)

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

        Me.Controls.Add(Me.ElTab1)
        Me.Controls.Add(Me.ButtonPanel)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Profiles"
    End Sub

End Class
