<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class K9Exp
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvExp As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvExp = New System.Windows.Forms.DataGridView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.dgvExp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExp.ReadOnly = True
        Me.dgvExp.AllowUserToAddRows = False
        Me.dgvExp.AllowUserToDeleteRows = False
        Me.dgvExp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Controls.Add(Me.dgvExp)

        Me.btnClose.Text = "Close"
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Height = 30
        Me.ButtonPanel.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ButtonPanel)

        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(620, 300)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "K9 experience"
    End Sub

End Class
