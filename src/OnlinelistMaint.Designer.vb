<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnlinelistMaint
    Inherits System.Windows.Forms.Form

    Friend WithEvents ElTab1 As Klik.Windows.Forms.v1.EntryLib.ELTab
    Friend WithEvents ElTabPage1 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage2 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage3 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage4 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElTabPage5 As Klik.Windows.Forms.v1.EntryLib.ELTabPage
    Friend WithEvents ElListBox1 As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents ElListBox2 As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents ElListBox3 As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents ElListBox4 As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents ElLabel6 As Klik.Windows.Forms.v1.EntryLib.ELLabel
    Friend WithEvents lstWeatherCodes As Klik.Windows.Forms.v1.EntryLib.ELListBox
    Friend WithEvents btnOK As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents btnCancel As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents ButtonPanel As System.Windows.Forms.FlowLayoutPanel

    'Four pages for the agency's online lists, a fifth for its weather codes, OK and Cancel below.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ElTab1 = New Klik.Windows.Forms.v1.EntryLib.ELTab()
        Me.ElTabPage1 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("List 1")
        Me.ElTabPage2 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("List 2")
        Me.ElTabPage3 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("List 3")
        Me.ElTabPage4 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("List 4")
        Me.ElTabPage5 = New Klik.Windows.Forms.v1.EntryLib.ELTabPage("Weather codes")
        Me.ElListBox1 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElListBox2 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElListBox3 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElListBox4 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel6 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.lstWeatherCodes = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.btnOK = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnCancel = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.ButtonPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()

        'List pages
        Me.ElListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElListBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElListBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElListBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElTabPage1.Controls.Add(Me.ElListBox1)
        Me.ElTabPage2.Controls.Add(Me.ElListBox2)
        Me.ElTabPage3.Controls.Add(Me.ElListBox3)
        Me.ElTabPage4.Controls.Add(Me.ElListBox4)

        'Weather code page
        Me.ElLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElLabel6.Height = 28
        Me.ElLabel6.Text = "Weather Codes"
        Me.ElLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ElLabel6.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
        Me.lstWeatherCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElTabPage5.Controls.Add(Me.lstWeatherCodes)
        Me.ElTabPage5.Controls.Add(Me.ElLabel6)

        Me.ElTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElTab1.Controls.Add(Me.ElTabPage1)
        Me.ElTab1.Controls.Add(Me.ElTabPage2)
        Me.ElTab1.Controls.Add(Me.ElTabPage3)
        Me.ElTab1.Controls.Add(Me.ElTabPage4)
        Me.ElTab1.Controls.Add(Me.ElTabPage5)

        'Buttons
        Me.btnOK.Text = "OK"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Height = 36
        Me.ButtonPanel.Controls.Add(Me.btnCancel)
        Me.ButtonPanel.Controls.Add(Me.btnOK)

        'OnlinelistMaint
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 380)
        Me.Controls.Add(Me.ElTab1)
        Me.Controls.Add(Me.ButtonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OnlinelistMaint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Online Lists"
        Me.ResumeLayout(False)
    End Sub
End Class
