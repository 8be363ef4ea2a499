<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Forum
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstPosts As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents txtNewPost As System.Windows.Forms.TextBox
    Friend WithEvents btnPost As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents ElLabel1 As Klik.Windows.Forms.v1.EntryLib.ELLabel
    Friend WithEvents ButtonPanel As System.Windows.Forms.FlowLayoutPanel

    'The posts fill the window; the new post box and the buttons sit below them.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstPosts = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.txtNewPost = New System.Windows.Forms.TextBox()
        Me.btnPost = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.ElLabel1 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ButtonPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()

        Me.ElLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElLabel1.Height = 28
        Me.ElLabel1.Text = "Your agency's forum (newest first)"
        Me.ElLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ElLabel1.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
        Me.lstPosts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNewPost.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtNewPost.Multiline = True
        Me.txtNewPost.Height = 70
        Me.btnPost.Text = "Post"
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Height = 36
        Me.ButtonPanel.Controls.Add(Me.btnClose)
        Me.ButtonPanel.Controls.Add(Me.btnPost)

        'Forum
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(520, 460)
        Me.Controls.Add(Me.lstPosts)
        Me.Controls.Add(Me.ElLabel1)
        Me.Controls.Add(Me.txtNewPost)
        Me.Controls.Add(Me.ButtonPanel)
        Me.MinimizeBox = False
        Me.Name = "Forum"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Forum"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
