<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Viewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvFiles As System.Windows.Forms.DataGridView
    Friend WithEvents picFile As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnRemove As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgvFiles = New System.Windows.Forms.DataGridView()
        Me.picFile = New System.Windows.Forms.PictureBox()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnAdd = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnRemove = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()

        'The files on the left, the selected picture on the right
        Me.dgvFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFiles.ReadOnly = True
        Me.dgvFiles.AllowUserToAddRows = False
        Me.dgvFiles.AllowUserToDeleteRows = False
        Me.dgvFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFiles.MultiSelect = False
        Me.picFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Size = New System.Drawing.Size(760, 450)
        Me.SplitContainer1.SplitterDistance = 380
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvFiles)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picFile)
        Me.Controls.Add(Me.SplitContainer1)

        Me.btnAdd.Text = "Add file..."
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnClose.Text = "Close"
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Height = 30
        Me.ButtonPanel.Controls.Add(Me.btnRemove)
        Me.ButtonPanel.Controls.Add(Me.btnAdd)
        Me.ButtonPanel.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ButtonPanel)
        Me.OpenFileDialog1.Title = "Add a file"

        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image viewer"
    End Sub

End Class
