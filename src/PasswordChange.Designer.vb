<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordChange
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents txtCurrent As System.Windows.Forms.TextBox
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents txtNew As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirm As System.Windows.Forms.Label
    Friend WithEvents txtConfirm As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnCancel As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.txtCurrent = New System.Windows.Forms.TextBox()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.txtNew = New System.Windows.Forms.TextBox()
        Me.lblConfirm = New System.Windows.Forms.Label()
        Me.txtConfirm = New System.Windows.Forms.TextBox()
        Me.btnOK = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnCancel = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.lblCurrent.Text = "Current password"
        Me.lblNew.Text = "New password"
        Me.lblConfirm.Text = "New password again"
        Dim labels() As System.Windows.Forms.Label = {Me.lblCurrent, Me.lblNew, Me.lblConfirm}
        Dim boxes() As System.Windows.Forms.TextBox = {Me.txtCurrent, Me.txtNew, Me.txtConfirm}
        For i As Integer = 0 To 2
            labels(i).Location = New System.Drawing.Point(12, 15 + i * 30)
            labels(i).Size = New System.Drawing.Size(130, 20)
            boxes(i).Location = New System.Drawing.Point(145, 12 + i * 30)
            boxes(i).Width = 160
            boxes(i).UseSystemPasswordChar = True
        Next
        Me.btnOK.Text = "OK"
        Me.btnOK.Location = New System.Drawing.Point(145, 105)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(230, 105)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Controls.AddRange(labels)
        Me.Controls.AddRange(boxes)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 140)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change my password"
    End Sub

End Class
