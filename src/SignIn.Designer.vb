<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SignIn
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblUserName.Text = "User name:"
        Me.lblUserName.Location = New System.Drawing.Point(12, 15)
        Me.lblUserName.Size = New System.Drawing.Size(80, 20)
        Me.txtUserName.Location = New System.Drawing.Point(95, 12)
        Me.txtUserName.Size = New System.Drawing.Size(170, 20)
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.Location = New System.Drawing.Point(12, 45)
        Me.lblPassword.Size = New System.Drawing.Size(80, 20)
        Me.txtPassword.Location = New System.Drawing.Point(95, 42)
        Me.txtPassword.Size = New System.Drawing.Size(170, 20)
        Me.txtPassword.UseSystemPasswordChar = True
        Me.btnOK.Text = "OK"
        Me.btnOK.Location = New System.Drawing.Point(109, 78)
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(190, 78)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(280, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserName, Me.txtUserName, Me.lblPassword, Me.txtPassword, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sign In"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
