Partial Class RecordStarter
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblRecordType As System.Windows.Forms.Label
    Friend WithEvents cboRecordType As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    'The record type list with OK and Cancel below it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRecordType = New System.Windows.Forms.Label()
        Me.cboRecordType = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()

        Me.lblRecordType.Text = "Record type"
        Me.lblRecordType.Location = New System.Drawing.Point(12, 15)
        Me.lblRecordType.AutoSize = True
        Me.cboRecordType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRecordType.Items.AddRange(New Object() {"Deployment Record", "Training Record", "Certification Record", "Traffic Stop"})
        Me.cboRecordType.Location = New System.Drawing.Point(100, 12)
        Me.cboRecordType.Size = New System.Drawing.Size(190, 21)
        Me.btnOK.Text = "OK"
        Me.btnOK.Location = New System.Drawing.Point(134, 50)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(215, 50)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel

        'RecordStarter
        Me.SuspendLayout()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 85)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRecordType, Me.cboRecordType, Me.btnOK, Me.btnCancel})
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordStarter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mark event"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
