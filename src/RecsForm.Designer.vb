Partial Class RecsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdRecords As System.Windows.Forms.DataGridView
    Friend WithEvents grpDetail1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpDetail2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdDetail1 As System.Windows.Forms.DataGridView
    Friend WithEvents grdDetail2 As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnAddDetail1 As System.Windows.Forms.Button
    Friend WithEvents btnAddDetail2 As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDetail1 As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDetail2 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents recBinding As System.Windows.Forms.BindingSource
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'The records grid on top; below it the rows of the selected record (activities, suspects or
    'citations) in one or two grids.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.recBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.grdRecords = New System.Windows.Forms.DataGridView()
        Me.grpDetail1 = New System.Windows.Forms.GroupBox()
        Me.grpDetail2 = New System.Windows.Forms.GroupBox()
        Me.grdDetail1 = New System.Windows.Forms.DataGridView()
        Me.grdDetail2 = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnAddDetail1 = New System.Windows.Forms.Button()
        Me.btnAddDetail2 = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnDeleteDetail1 = New System.Windows.Forms.Button()
        Me.btnDeleteDetail2 = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()

        Me.grdRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDetail1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDetail2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDetail1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDetail2.Dock = System.Windows.Forms.DockStyle.Fill
        'Rows are added and deleted by the buttons (each button's Tag is its grid).
        For Each grid As System.Windows.Forms.DataGridView In New System.Windows.Forms.DataGridView() {Me.grdRecords, Me.grdDetail1, Me.grdDetail2}
            grid.AllowUserToAddRows = False
        Next
        Me.btnNew.Text = "New"
        Me.btnNew.Tag = Me.grdRecords
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Tag = Me.grdRecords
        Me.btnAddDetail1.Text = "Add"
        Me.btnAddDetail1.Tag = Me.grdDetail1
        Me.btnDeleteDetail1.Text = "Delete"
        Me.btnDeleteDetail1.Tag = Me.grdDetail1
        Me.btnAddDetail2.Text = "Add"
        Me.btnAddDetail2.Tag = Me.grdDetail2
        Me.btnDeleteDetail2.Text = "Delete"
        Me.btnDeleteDetail2.Tag = Me.grdDetail2
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddDetail1, Me.btnDeleteDetail1})
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddDetail2, Me.btnDeleteDetail2})
        Me.grpDetail1.Controls.Add(Me.grdDetail1)
        Me.grpDetail1.Controls.Add(Me.FlowLayoutPanel2)
        Me.grpDetail2.Controls.Add(Me.grdDetail2)
        Me.grpDetail2.Controls.Add(Me.FlowLayoutPanel3)

        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpDetail1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grpDetail2)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdRecords)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)

        Me.btnClose.Text = "Close"
        Me.btnSave.Text = "Save"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnSave, Me.btnDelete, Me.btnNew})

        'RecsForm
        Me.SuspendLayout()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.CancelButton = Me.btnClose
        Me.Name = "RecsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Records"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
