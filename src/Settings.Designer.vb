<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAgencyName As System.Windows.Forms.Label
    Friend WithEvents txtAgencyName As System.Windows.Forms.TextBox
    Friend WithEvents lblExportPath As System.Windows.Forms.Label
    Friend WithEvents txtExportPath As System.Windows.Forms.TextBox
    Friend WithEvents lblImagePath As System.Windows.Forms.Label
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents lblTransparency As System.Windows.Forms.Label
    Friend WithEvents txtTransparency As System.Windows.Forms.TextBox
    Friend WithEvents lblImageHeight As System.Windows.Forms.Label
    Friend WithEvents txtImageHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblImageWidth As System.Windows.Forms.Label
    Friend WithEvents txtImageWidth As System.Windows.Forms.TextBox
    Friend WithEvents cbxUpdateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents cbxCustomImage As System.Windows.Forms.CheckBox
    Friend WithEvents cbxOnlineResources As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAgencyName = New System.Windows.Forms.Label()
        Me.txtAgencyName = New System.Windows.Forms.TextBox()
        Me.lblExportPath = New System.Windows.Forms.Label()
        Me.txtExportPath = New System.Windows.Forms.TextBox()
        Me.lblImagePath = New System.Windows.Forms.Label()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.lblTransparency = New System.Windows.Forms.Label()
        Me.txtTransparency = New System.Windows.Forms.TextBox()
        Me.lblImageHeight = New System.Windows.Forms.Label()
        Me.txtImageHeight = New System.Windows.Forms.TextBox()
        Me.lblImageWidth = New System.Windows.Forms.Label()
        Me.txtImageWidth = New System.Windows.Forms.TextBox()
        Me.cbxUpdateCheck = New System.Windows.Forms.CheckBox()
        Me.cbxCustomImage = New System.Windows.Forms.CheckBox()
        Me.cbxOnlineResources = New System.Windows.Forms.CheckBox()
        Me.btnSave = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()

        Me.lblAgencyName.Text = "Agency name"
        Me.lblExportPath.Text = "Export folder (holding the export's K95.mdb and DailyLog.mdb)"
        Me.lblImagePath.Text = "Custom image file"
        Me.lblTransparency.Text = "Custom image transparency (0-255)"
        Me.lblImageHeight.Text = "Custom image height"
        Me.lblImageWidth.Text = "Custom image width"
        Dim labels() As System.Windows.Forms.Label = {Me.lblAgencyName, Me.lblExportPath, Me.lblImagePath, Me.lblTransparency, Me.lblImageHeight, Me.lblImageWidth}
        Dim boxes() As System.Windows.Forms.TextBox = {Me.txtAgencyName, Me.txtExportPath, Me.txtImagePath, Me.txtTransparency, Me.txtImageHeight, Me.txtImageWidth}
        For i As Integer = 0 To labels.Length - 1
            labels(i).Location = New System.Drawing.Point(12, 15 + i * 30)
            labels(i).Size = New System.Drawing.Size(220, 20)
            boxes(i).Location = New System.Drawing.Point(235, 12 + i * 30)
            boxes(i).Width = 260
        Next
        Me.lblExportPath.Height = 30
        Me.cbxUpdateCheck.Text = "Show the update check in the Help menu"
        Me.cbxCustomImage.Text = "Use the custom image on the main screen"
        Me.cbxOnlineResources.Text = "Allow connectivity to online resources"
        Dim checks() As System.Windows.Forms.CheckBox = {Me.cbxUpdateCheck, Me.cbxCustomImage, Me.cbxOnlineResources}
        For i As Integer = 0 To checks.Length - 1
            checks(i).Location = New System.Drawing.Point(12, 195 + i * 26)
            checks(i).Width = 400
        Next
        Me.btnSave.Text = "Save"
        Me.btnSave.Location = New System.Drawing.Point(335, 280)
        Me.btnClose.Text = "Close"
        Me.btnClose.Location = New System.Drawing.Point(420, 280)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Controls.AddRange(labels)
        Me.Controls.AddRange(boxes)
        Me.Controls.AddRange(checks)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(510, 315)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
    End Sub

End Class
