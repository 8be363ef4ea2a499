<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPS
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.buttonPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnConnect = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClear = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.lstPoints = New System.Windows.Forms.ListView()
        Me.lblStatus = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.buttonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonPanel
        '
        Me.buttonPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnConnect, Me.btnClear, Me.btnClose})
        Me.buttonPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.buttonPanel.Height = 36
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.Width = 110
        Me.btnClear.Text = "Clear logger"
        Me.btnClear.Width = 110
        Me.btnClose.Text = "Close"
        Me.btnClose.Width = 110
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'lstPoints
        '
        Me.lstPoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPoints.View = System.Windows.Forms.View.Details
        Me.lstPoints.FullRowSelect = True
        Me.lstPoints.Columns.Add("Time", 180)
        Me.lstPoints.Columns.Add("Latitude", 140)
        Me.lstPoints.Columns.Add("Longitude", 140)
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Height = 28
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GPS
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(500, 380)
        Me.Controls.Add(Me.lstPoints)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.buttonPanel)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GPS manager"
        Me.buttonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents buttonPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnConnect As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClear As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnClose As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents lstPoints As System.Windows.Forms.ListView
    Friend WithEvents lblStatus As Klik.Windows.Forms.v1.EntryLib.ELLabel
End Class
