Partial Class MainContainer

    'Creates and lays out every control and component that the MainContainer files declare.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContextFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.contextTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GPSMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMarker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ElModalBox1 = New Klik.Windows.Forms.v1.EntryLib.ELModalBox(Me.components)
        Me.NlAlert1 = New Klik.Windows.Forms.v1.NavigationLib.NLAlert(Me.components)
        Me.KFormManager1 = New Klik.Windows.Forms.v1.Common.KFormManager(Me.components)
        Me.K95DataSet = New K95.K95DataSet()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()

        'File menu
        Me.ShrinkToTaskbarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Shrink to taskbar (Alt+S)")
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("New record")
        Me.TrainingRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Training record (Ctrl+Alt+T)")
        Me.DeploymentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Deployment record (Ctrl+Alt+D)")
        Me.MarkEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Mark event (Alt+M)")
        Me.ChangeMyPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Change my password (Alt+P)")
        Me.USBToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("USB tools")
        Me.CreateUSBExportFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Create USB export file")
        Me.BackupToUSBDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Backup to USB drive")
        Me.K9VendorDogExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("K9 vendor dog export")
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Exit")
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrainingRecordToolStripMenuItem, Me.DeploymentRecordToolStripMenuItem})
        Me.ContextFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.MarkEventToolStripMenuItem, Me.ChangeMyPasswordToolStripMenuItem, Me.USBToolsToolStripMenuItem, Me.CreateUSBExportFileToolStripMenuItem, Me.BackupToUSBDriveToolStripMenuItem, Me.K9VendorDogExportToolStripMenuItem, Me.ShrinkToTaskbarToolStripMenuItem1, Me.ExitToolStripMenuItem1})

        'Tools menu
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Settings")
        Me.ThemeColorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Theme color")
        Me.AutumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Autumn")
        Me.GoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Gold")
        Me.MoccasinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Moccasin")
        Me.DarkSeaGreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Dark sea green")
        Me.LightSteelBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Light steel blue")
        Me.SteelBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Steel blue")
        Me.OrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Orange")
        Me.CustomColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Custom color...")
        Me.CustomImageSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Custom image settings")
        Me.SelectionListMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Selection list maintenance (Alt+L)")
        Me.DatabaseToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Database tools")
        Me.ReNumberTrainingDeploymentAndCertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Renumber training, deployment and certification records")
        Me.SetBlankActWeightsTo0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Set blank activity weights to 0")
        Me.UpdateDeploymentArrestCountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Update deployment arrest counts")
        Me.InsertStandardProficiencyTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Insert standard proficiency types")
        Me.UpdateActivityDatesToRecordStartDatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Update blank activity dates to record start dates")
        Me.PerformToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Perform backup now")
        Me.PerformDatabaseMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Perform database maintenance")
        Me.BackupToKANINEWebServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Backup to web server")
        Me.BackupToCYDERIAWebServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Backup to web server (second entry)")
        Me.OnlineListDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Online list data")
        Me.DownloadNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Download now")
        Me.ExternalNonInternetListDataImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("External non-internet list data import")
        Me.DownloadNowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Import from a K95.mdb file")
        Me.SleuthSoftwareNameImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Name import (CSV)")
        Me.ThemeColorToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutumnToolStripMenuItem, Me.GoldToolStripMenuItem, Me.MoccasinToolStripMenuItem, Me.DarkSeaGreenToolStripMenuItem, Me.LightSteelBlueToolStripMenuItem, Me.SteelBlueToolStripMenuItem, Me.OrangeToolStripMenuItem, Me.CustomColorToolStripMenuItem})
        Me.DatabaseToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReNumberTrainingDeploymentAndCertToolStripMenuItem, Me.SetBlankActWeightsTo0ToolStripMenuItem, Me.UpdateDeploymentArrestCountsToolStripMenuItem, Me.InsertStandardProficiencyTypesToolStripMenuItem, Me.UpdateActivityDatesToRecordStartDatesToolStripMenuItem, Me.PerformToolStripMenuItem, Me.PerformDatabaseMaintenanceToolStripMenuItem, Me.BackupToKANINEWebServerToolStripMenuItem, Me.BackupToCYDERIAWebServerToolStripMenuItem})
        Me.OnlineListDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadNowToolStripMenuItem})
        Me.ExternalNonInternetListDataImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadNowToolStripMenuItem1})
        Me.contextTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1, Me.ThemeColorToolStripMenuItem1, Me.CustomImageSettingsToolStripMenuItem, Me.SelectionListMaintenanceToolStripMenuItem, Me.DatabaseToolsToolStripMenuItem, Me.OnlineListDataToolStripMenuItem, Me.ExternalNonInternetListDataImportToolStripMenuItem, Me.SleuthSoftwareNameImportToolStripMenuItem})

        'View menu
        Me.ImageViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Image viewer")
        Me.MasterNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Master names")
        Me.ContextView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageViewerToolStripMenuItem, Me.MasterNamesToolStripMenuItem})

        'GPS menu
        Me.OpenGPSManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Open GPS manager")
        Me.ClearGPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Clear GPS data")
        Me.ClearYellowNavinGPSUnitNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Clear navigation GPS unit (GPS downloader program)")
        Me.GPSMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenGPSManagerToolStripMenuItem, Me.ClearGPSToolStripMenuItem, Me.ClearYellowNavinGPSUnitNewToolStripMenuItem})

        'Help menu
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("About")
        Me.CheckForUpdatesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem("Check for updates")
        Me.NetworkBasedUpdatesCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Network based updates check")
        Me.RegisterProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Register product")
        Me.DocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Documents")
        Me.PrintableFieldRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Printable field record")
        Me.ReliabilityBreakdownExplToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Reliability breakdown explanation")
        Me.DocumentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintableFieldRecordToolStripMenuItem, Me.ReliabilityBreakdownExplToolStripMenuItem})
        Me.ContextHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem1, Me.CheckForUpdatesToolStripMenuItem1, Me.NetworkBasedUpdatesCheckToolStripMenuItem, Me.RegisterProductToolStripMenuItem, Me.DocumentToolStripMenuItem})

        'Mark event menu (the Mark event button's right-click menu)
        Me.MarkDeploymentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Mark deployment record")
        Me.MarkTrainingRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Mark training record")
        Me.MarkCertificationRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Mark certification record")
        Me.MarkTrafficStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Mark traffic stop")
        Me.ContextMarker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkDeploymentRecordToolStripMenuItem, Me.MarkTrainingRecordToolStripMenuItem, Me.MarkCertificationRecordToolStripMenuItem, Me.MarkTrafficStopToolStripMenuItem})

        'Tool bar
        Me.ElContainer1 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.AgencyLabel = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.btnFile = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnTools = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnView = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnGps = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnHelp = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnProfiles = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnMarkEvent = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnExport = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnExportAndClose = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnUserForum = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnLogOff = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnExitApp = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnFile.Text = "File"
        Me.btnTools.Text = "Tools"
        Me.btnView.Text = "View"
        Me.btnGps.Text = "GPS"
        Me.btnHelp.Text = "Help"
        Me.btnProfiles.Text = "Profiles"
        Me.btnMarkEvent.Text = "Mark event"
        Me.btnExport.Text = "Export"
        Me.btnExportAndClose.Text = "Export and close"
        Me.btnUserForum.Text = "User forum"
        Me.btnLogOff.Text = "Log off"
        Me.btnExitApp.Text = "Exit"
        Me.btnFile.ContextMenuStrip = Me.ContextFile
        Me.btnTools.ContextMenuStrip = Me.contextTools
        Me.btnView.ContextMenuStrip = Me.ContextView
        Me.btnGps.ContextMenuStrip = Me.GPSMenuStrip1
        Me.btnHelp.ContextMenuStrip = Me.ContextHelp
        Me.btnMarkEvent.ContextMenuStrip = Me.ContextMarker
        Me.ToolTip1.SetToolTip(Me.btnMarkEvent, "Click to mark an event; right-click for the record types")
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.ColumnCount = 12
        Me.TableLayoutPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFile, Me.btnTools, Me.btnView, Me.btnGps, Me.btnHelp, Me.btnProfiles, Me.btnMarkEvent, Me.btnExport, Me.btnExportAndClose, Me.btnUserForum, Me.btnLogOff, Me.btnExitApp})
        For Each toolButton As System.Windows.Forms.Control In Me.TableLayoutPanel1.Controls
            toolButton.AutoSize = True
        Next
        Me.AgencyLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AgencyLabel.Height = 24
        Me.AgencyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AgencyLabel.Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
        Me.ElContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElContainer1.Height = 62
        Me.ElContainer1.Controls.Add(Me.TableLayoutPanel1)
        Me.ElContainer1.Controls.Add(Me.AgencyLabel)

        'Main list and options (left column)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ElListBox1 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.OptionsPanel1 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.OptionsPanel2 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.ElGroupBox1 = New Klik.Windows.Forms.v1.EntryLib.ELGroupBox()
        Me.rdoShow = New Klik.Windows.Forms.v1.EntryLib.ELRadioButton()
        Me.rdoHide = New Klik.Windows.Forms.v1.EntryLib.ELRadioButton()
        Me.cbxRecentActivity = New System.Windows.Forms.CheckBox()
        Me.cbxMessages = New System.Windows.Forms.CheckBox()
        Me.cbxLinks = New System.Windows.Forms.CheckBox()
        Me.cbxSoftwareUsage = New System.Windows.Forms.CheckBox()
        Me.cbxReminders = New System.Windows.Forms.CheckBox()
        Me.cbxWeather = New System.Windows.Forms.CheckBox()
        Me.cbxOnlineHelp = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 600)
        Me.SplitContainer1.SplitterDistance = 230
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Size = New System.Drawing.Size(230, 600)
        Me.SplitContainer2.SplitterDistance = 330
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer3.Size = New System.Drawing.Size(230, 266)
        Me.SplitContainer3.SplitterDistance = 70
        Me.ElListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Panel1.Controls.Add(Me.ElListBox1)
        Me.rdoShow.Text = "Show dashboard"
        Me.rdoShow.Location = New System.Drawing.Point(8, 18)
        Me.rdoShow.AutoSize = True
        Me.rdoHide.Text = "Hide dashboard (show image)"
        Me.rdoHide.Location = New System.Drawing.Point(8, 40)
        Me.rdoHide.AutoSize = True
        Me.ElGroupBox1.Text = "Dashboard"
        Me.ElGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElGroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoShow, Me.rdoHide})
        Me.OptionsPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsPanel2.Controls.Add(Me.ElGroupBox1)
        Me.cbxRecentActivity.Text = "Recent activity"
        Me.cbxMessages.Text = "Messages"
        Me.cbxLinks.Text = "Links"
        Me.cbxSoftwareUsage.Text = "Software usage"
        Me.cbxReminders.Text = "Reminders"
        Me.cbxWeather.Text = "Weather info"
        Me.cbxOnlineHelp.Text = "Online help"
        Dim panelBoxes() As System.Windows.Forms.CheckBox = {Me.cbxRecentActivity, Me.cbxMessages, Me.cbxLinks, Me.cbxSoftwareUsage, Me.cbxReminders, Me.cbxWeather, Me.cbxOnlineHelp}
        For i As Integer = 0 To panelBoxes.Length - 1
            panelBoxes(i).Location = New System.Drawing.Point(10, 6 + i * 24)
            panelBoxes(i).AutoSize = True
            panelBoxes(i).Checked = True
        Next
        Me.OptionsPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsPanel1.AutoScroll = True
        Me.OptionsPanel1.Controls.AddRange(panelBoxes)
        Me.SplitContainer3.Panel1.Controls.Add(Me.OptionsPanel2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.OptionsPanel1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)

        'Dashboard: three columns; the first two split in two rows, the third in three
        Me.ElContainer3 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer11 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.ElContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Size = New System.Drawing.Size(766, 600)
        Me.SplitContainer5.SplitterDistance = 510
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Size = New System.Drawing.Size(510, 600)
        Me.SplitContainer7.SplitterDistance = 255
        For Each rows As System.Windows.Forms.SplitContainer In New System.Windows.Forms.SplitContainer() {Me.SplitContainer8, Me.SplitContainer11, Me.SplitContainer9, Me.SplitContainer10}
            rows.Dock = System.Windows.Forms.DockStyle.Fill
            rows.Orientation = System.Windows.Forms.Orientation.Horizontal
            rows.Size = New System.Drawing.Size(255, 600)
            rows.SplitterDistance = 300
        Next
        Me.SplitContainer9.SplitterDistance = 400
        Me.SplitContainer10.Size = New System.Drawing.Size(255, 400)
        Me.SplitContainer10.SplitterDistance = 200

        'Recent activity
        Me.ElContainer4 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.ElLabel1 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.btnRefreshRecent = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.ElListBox6 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel1.Text = "Recent activity"
        Me.ElLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefreshRecent.Text = "Refresh"
        Me.btnRefreshRecent.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnRefreshRecent.Width = 70
        Me.ElContainer4.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElContainer4.Height = 26
        Me.ElContainer4.Controls.Add(Me.ElLabel1)
        Me.ElContainer4.Controls.Add(Me.btnRefreshRecent)
        Me.ElListBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.Panel1.Controls.Add(Me.ElListBox6)
        Me.SplitContainer8.Panel1.Controls.Add(Me.ElContainer4)

        'Messages
        Me.ElLabel6 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElListBox7 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel6.Text = "Messages"
        Me.ElLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElListBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.Panel2.Controls.Add(Me.ElListBox7)
        Me.SplitContainer8.Panel2.Controls.Add(Me.ElLabel6)

        'Weather
        Me.ElLabel5 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElRichPanel1 = New Klik.Windows.Forms.v1.EntryLib.ELRichPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtWeatherCode = New Klik.Windows.Forms.v1.EntryLib.ELEntryBox()
        Me.txtWeatherCity = New Klik.Windows.Forms.v1.EntryLib.ELEntryBox()
        Me.btnUpdateWeather = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.txtWeatherTemp = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElRichLabel1 = New Klik.Windows.Forms.v1.EntryLib.ELRichLabel()
        Me.ElLabel12 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElLabel5.Text = "Weather info"
        Me.ElLabel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolTip1.SetToolTip(Me.txtWeatherCode, "Location code (the button lists your agency's codes)")
        Me.ToolTip1.SetToolTip(Me.txtWeatherCity, "City")
        Me.btnUpdateWeather.Text = "Update weather"
        Me.btnUpdateWeather.AutoSize = True
        Me.txtWeatherCode.Width = 90
        Me.txtWeatherCity.Width = 100
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Height = 32
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWeatherCode, Me.txtWeatherCity, Me.btnUpdateWeather})
        Me.txtWeatherTemp.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtWeatherTemp.Height = 60
        Me.txtWeatherTemp.Text = "N/A"
        Me.ElRichLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElLabel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ElLabel12.Height = 32
        Me.ElRichPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElRichPanel1.Controls.Add(Me.ElRichLabel1)
        Me.ElRichPanel1.Controls.Add(Me.ElLabel12)
        Me.ElRichPanel1.Controls.Add(Me.txtWeatherTemp)
        Me.ElRichPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer11.Panel1.Controls.Add(Me.ElRichPanel1)
        Me.SplitContainer11.Panel1.Controls.Add(Me.ElLabel5)

        'Reminders
        Me.ElLabel8 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElListBox9 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel8.Text = "Reminders"
        Me.ElLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElListBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer11.Panel2.Controls.Add(Me.ElListBox9)
        Me.SplitContainer11.Panel2.Controls.Add(Me.ElLabel8)

        'Links
        Me.ElLabel7 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.btnManageLinks = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.linksListbox = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel7.Text = "Links"
        Me.ElLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnManageLinks.Text = "Manage links"
        Me.btnManageLinks.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.linksListbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer10.Panel1.Controls.Add(Me.linksListbox)
        Me.SplitContainer10.Panel1.Controls.Add(Me.btnManageLinks)
        Me.SplitContainer10.Panel1.Controls.Add(Me.ElLabel7)

        'Software usage
        Me.ElLabel4 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.usageReportRichLabel = New Klik.Windows.Forms.v1.EntryLib.ELRichLabel()
        Me.ElLabel4.Text = "Software usage"
        Me.ElLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.usageReportRichLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer10.Panel2.Controls.Add(Me.usageReportRichLabel)
        Me.SplitContainer10.Panel2.Controls.Add(Me.ElLabel4)

        'Online help
        Me.ElLabel2 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElListBox8 = New Klik.Windows.Forms.v1.EntryLib.ELListBox()
        Me.ElLabel2.Text = "Online help"
        Me.ElLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ElListBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer9.Panel2.Controls.Add(Me.ElListBox8)
        Me.SplitContainer9.Panel2.Controls.Add(Me.ElLabel2)

        Me.SplitContainer7.Panel1.Controls.Add(Me.SplitContainer8)
        Me.SplitContainer7.Panel2.Controls.Add(Me.SplitContainer11)
        Me.SplitContainer9.Panel1.Controls.Add(Me.SplitContainer10)
        Me.SplitContainer5.Panel1.Controls.Add(Me.SplitContainer7)
        Me.SplitContainer5.Panel2.Controls.Add(Me.SplitContainer9)
        Me.ElContainer3.Controls.Add(Me.SplitContainer5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ElContainer3)

        'Custom image settings panel (brought to the front by its menu item)
        Me.ElContainer2 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.ElLabel13 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElGroupBox2 = New Klik.Windows.Forms.v1.EntryLib.ELGroupBox()
        Me.ElGroupBox3 = New Klik.Windows.Forms.v1.EntryLib.ELGroupBox()
        Me.cbxUseCustomImage = New System.Windows.Forms.CheckBox()
        Me.btnBrowseImage = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnSetReportPic = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.ElLabel9 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElLabel10 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElLabel11 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.txtImageWidth = New System.Windows.Forms.TextBox()
        Me.txtImageHeight = New System.Windows.Forms.TextBox()
        Me.txtTransparency = New System.Windows.Forms.TextBox()
        Me.btnApply = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.btnCancel = New Klik.Windows.Forms.v1.EntryLib.ELButton()
        Me.ElLabel13.Text = "Custom image settings"
        Me.ElLabel13.SetBounds(8, 4, 350, 20)
        Me.cbxUseCustomImage.Text = "Use custom image"
        Me.cbxUseCustomImage.SetBounds(10, 20, 150, 22)
        Me.btnBrowseImage.Text = "Browse..."
        Me.btnBrowseImage.SetBounds(10, 46, 150, 26)
        Me.btnSetReportPic.Text = "Set report picture..."
        Me.btnSetReportPic.SetBounds(10, 76, 150, 26)
        Me.ElGroupBox2.Text = "Image"
        Me.ElGroupBox2.SetBounds(8, 26, 170, 110)
        Me.ElGroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbxUseCustomImage, Me.btnBrowseImage, Me.btnSetReportPic})
        Me.ElLabel9.Text = "Width"
        Me.ElLabel9.SetBounds(10, 22, 85, 20)
        Me.txtImageWidth.SetBounds(100, 20, 60, 22)
        Me.ElLabel10.Text = "Height"
        Me.ElLabel10.SetBounds(10, 50, 85, 20)
        Me.txtImageHeight.SetBounds(100, 48, 60, 22)
        Me.ElLabel11.Text = "Transparency"
        Me.ElLabel11.SetBounds(10, 78, 85, 20)
        Me.txtTransparency.SetBounds(100, 76, 60, 22)
        Me.ElGroupBox3.Text = "Size and transparency (0-255)"
        Me.ElGroupBox3.SetBounds(186, 26, 175, 110)
        Me.ElGroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ElLabel9, Me.txtImageWidth, Me.ElLabel10, Me.txtImageHeight, Me.ElLabel11, Me.txtTransparency})
        Me.btnApply.Text = "Apply"
        Me.btnApply.SetBounds(186, 150, 80, 28)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.SetBounds(276, 150, 80, 28)
        Me.ElContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElContainer2.SetBounds(325, 25, 369, 215)
        Me.ElContainer2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ElLabel13, Me.ElGroupBox2, Me.ElGroupBox3, Me.btnApply, Me.btnCancel})

        'Wait box (shown over the window by ElModalBox1)
        Me.waitContainer = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.lblWaitNotice = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElLabel3 = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.lblWaitNotice.Text = "Please wait..."
        Me.lblWaitNotice.Font = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
        Me.lblWaitNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWaitNotice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ElLabel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.waitContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.waitContainer.BackColor = System.Drawing.Color.White
        Me.waitContainer.Size = New System.Drawing.Size(320, 110)
        Me.waitContainer.Controls.Add(Me.lblWaitNotice)
        Me.waitContainer.Controls.Add(Me.ElLabel3)

        'Status line above the status strip: online backup steps, progress, update notice
        Me.ElPanel1 = New Klik.Windows.Forms.v1.EntryLib.ELPanel()
        Me.lblStatusLabel = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.ElProgress1 = New Klik.Windows.Forms.v1.EntryLib.ELProgress()
        Me.ElContainer5 = New Klik.Windows.Forms.v1.EntryLib.ELContainer()
        Me.lblUpdateStatus = New Klik.Windows.Forms.v1.EntryLib.ELLabel()
        Me.lblStatusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatusLabel.Visible = False
        Me.ElProgress1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ElProgress1.Width = 200
        Me.ElProgress1.Visible = False
        Me.lblUpdateStatus.Text = "Check for updates"
        Me.lblUpdateStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblUpdateStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdateStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElContainer5.Dock = System.Windows.Forms.DockStyle.Right
        Me.ElContainer5.Width = 130
        Me.ElContainer5.Controls.Add(Me.lblUpdateStatus)
        Me.ElPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ElPanel1.Height = 24
        Me.ElPanel1.Controls.Add(Me.lblStatusLabel)
        Me.ElPanel1.Controls.Add(Me.ElProgress1)
        Me.ElPanel1.Controls.Add(Me.ElContainer5)

        'Status strip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TsUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsDbLocations = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsLastBackup = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel2.Text = "Day Screen"
        Me.ToolStripStatusLabel2.Image = My.Resources.lightbulb
        Me.ToolStripStatusLabel2.IsLink = True
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsUserName, Me.TsDbLocations, Me.TsLastBackup, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})

        'Cover panel used during long operations
        Me.hidePanel = New System.Windows.Forms.Panel()
        Me.hidePanel.Visible = False

        Me.NotifyIcon2.Icon = System.Drawing.SystemIcons.Application
        Me.KFormManager1.MainContainer = Me

        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)

        'MainContainer
        Me.SuspendLayout()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ElContainer1)
        Me.Controls.Add(Me.ElPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.hidePanel)
        Me.Controls.Add(Me.ElContainer2)
        Me.ElContainer2.SendToBack()
        Me.Name = "MainContainer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Screen"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
