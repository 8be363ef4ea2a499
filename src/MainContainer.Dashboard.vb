Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' The dashboard of the main window: the end of the start, the lists, the panels and the theme
''' colour.
''' </summary>
Partial Public Class MainContainer

    ''' <summary>
    ''' Finishes the start that Load begins: the saved choices go back into the controls, the
    ''' lists are filled, the layout and image are applied and the wait box closes.
    ''' </summary>
    Private Sub MainContainer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.Cursor = Cursors.WaitCursor
            If blnUser(31) Then rdoShow.Checked = True Else rdoHide.Checked = True
            cbxRecentActivity.Checked = blnUser(37)
            cbxMessages.Checked = blnUser(38)
            cbxLinks.Checked = blnUser(39)
            cbxSoftwareUsage.Checked = blnUser(40)
            cbxReminders.Checked = blnUser(41)
            cbxWeather.Checked = blnUser(42)
            cbxOnlineHelp.Checked = blnUser(43)
            cbxUseCustomImage.Checked = blnK9Settings(24)
            txtTransparency.Text = strK9Settings(34)
            txtImageHeight.Text = strK9Settings(35)
            txtImageWidth.Text = strK9Settings(36)
            txtWeatherCode.Text = strUser(9)
            txtWeatherCity.Text = strUser(15)

            dayNight()
            fillLinksData(linksListbox)
            RefreshRecent()
            Dim docs As String = AppDomain.CurrentDomain.BaseDirectory & "Documents\"
            ElListBox8.Items.Clear()
            ElListBox8.Items.Add(New ELListBoxItem(docs & "fieldrecord.pdf", "Printable field record", "A blank field record to print"))
            ElListBox8.Items.Add(New ELListBoxItem(docs & "Reliability_breakdown.pdf", "Reliability breakdown", "How a dog's reliability is worked out"))

            showHideDashboard()
            setWindowSizes()

            Using conn = ConnectK95()
                If CInt(Scalar(conn, "SELECT COUNT(*) FROM K9 WHERE User_ID = @p0", CInt(Val(strUser(14))))) = 0 Then
                    NlAlert1.Show("Complete your profile", "No K9 is on file for you yet. Click here to add your K9 to your profile.")
                End If
            End Using
            formLoaded = True
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The dashboard has encountered an error! " & ex.Message, "Dashboard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ElModalBox1.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The user's ten most recent training, deployment and certification records, keyed as
    ''' ElListBox6_Click reads them: "T-", "U-" or "C-" and the record id.
    ''' </summary>
    Private Sub RefreshRecent()
        Try
            ElListBox6.Items.Clear()
            Using conn = ConnectK95()
                For Each row As DataRow In GetTable(conn, "SELECT 'T-' || Tng_ID AS RecKey, 'Training' AS RecKind, Tng_Number AS RecNumber, Tng_Start AS RecDate, Tng_Location AS RecPlace FROM Training WHERE User_ID = @p0 " &
                        "UNION ALL SELECT 'U-' || Use_ID, 'Deployment', Use_Number, Use_Start, Use_Location FROM Usage WHERE User_ID = @p0 " &
                        "UNION ALL SELECT 'C-' || Cert_ID, 'Certification', Cert_Number, Cert_Date, Cert_Type FROM Cert WHERE User_ID = @p0 " &
                        "ORDER BY RecDate DESC LIMIT 10", CInt(Val(strUser(14)))).Rows
                    Dim recDate As String = If(IsDate(row("RecDate")), Format(CDate(row("RecDate")), "MM/dd/yy HH:mm"), "")
                    ElListBox6.Items.Add(New ELListBoxItem(row("RecKey").ToString(), row("RecKind").ToString() & " #" & row("RecNumber").ToString(), recDate & " " & row("RecPlace").ToString()))
                Next
            End Using
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The dashboard has encountered an error! " & ex.Message, "Dashboard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The theme colour on the tool bar, the panel headings and the status lines; once the window
    ''' is up, dayNight recolours the lists and text boxes too.
    ''' </summary>
    Private Sub setMainScreenColors()
        For Each c As Control In New Control() {ElContainer1, ElContainer4, ElLabel2, ElLabel4, ElLabel5, ElLabel6, ElLabel7, ElLabel8, ElLabel13, ElPanel1}
            c.BackColor = defColor
        Next
        StatusStrip1.BackColor = defColor
        StatusStrip1.Invalidate()
        If formLoaded Then dayNight()
    End Sub

    ''' <summary>
    ''' Shows the dashboard when rdoShow is checked, else the background image. Each panel whose
    ''' box is unchecked is collapsed; where both sides of a split go, the parent's side goes.
    ''' </summary>
    Private Sub showHideDashboard()
        Dim column1 As Boolean = showPanels(SplitContainer8, cbxRecentActivity.Checked, cbxMessages.Checked)
        Dim column2 As Boolean = showPanels(SplitContainer11, cbxWeather.Checked, cbxReminders.Checked)
        Dim column3 As Boolean = showPanels(SplitContainer9, showPanels(SplitContainer10, cbxLinks.Checked, cbxSoftwareUsage.Checked), cbxOnlineHelp.Checked)
        Dim anyShown As Boolean = showPanels(SplitContainer5, showPanels(SplitContainer7, column1, column2), column3)
        SplitContainer5.Visible = rdoShow.Checked And anyShown
        imageSetup()
    End Sub

    ''' <summary>
    ''' Collapses the one side of the split that is not to show; returns False when neither is.
    ''' </summary>
    Private Function showPanels(ByVal split As SplitContainer, ByVal show1 As Boolean, ByVal show2 As Boolean) As Boolean
        split.Panel1Collapsed = show2 And Not show1
        split.Panel2Collapsed = show1 And Not show2
        Return show1 Or show2
    End Function

    ''' <summary>
    ''' Releases the background image file; imageSetup sets the image again.
    ''' </summary>
    Private Sub clearMainScreenImage()
        Dim img As Image = ElContainer3.BackgroundImageStyle.Image
        ElContainer3.BackgroundImageStyle.Image = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub

    Private Sub panelBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRecentActivity.CheckedChanged, cbxMessages.CheckedChanged, cbxLinks.CheckedChanged, cbxSoftwareUsage.CheckedChanged, cbxReminders.CheckedChanged, cbxWeather.CheckedChanged, cbxOnlineHelp.CheckedChanged
        ' Shown sets the boxes before it lays the panels out once.
        If formLoaded Then
            showHideDashboard()
            distributeWindows()
        End If
    End Sub

    Private Sub linksListbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles linksListbox.Click
        Try
            If linksListbox.SelectedIndex <> -1 Then
                Me.Cursor = Cursors.WaitCursor
                System.Diagnostics.Process.Start(linksListbox.SelectedKey.ToString)
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The dashboard has encountered an error! " & ex.Message, "Dashboard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Theme colour"

    ''' <summary>
    ''' As Autumn does: right 1, the colour kept in My.Settings, the window recoloured.
    ''' </summary>
    Private Sub setThemeColor(ByVal color As Color)
        If blnUser(1) Then
            defColor = color
            My.Settings.DefColor = defColor
            My.Settings.Save()
            setMainScreenColors()
        Else
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        End If
    End Sub

    Private Sub GoldToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoldToolStripMenuItem.Click
        setThemeColor(Color.Gold)
    End Sub

    Private Sub MoccasinToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoccasinToolStripMenuItem.Click
        setThemeColor(Color.Moccasin)
    End Sub

    Private Sub DarkSeaGreenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DarkSeaGreenToolStripMenuItem.Click
        setThemeColor(Color.DarkSeaGreen)
    End Sub

    Private Sub LightSteelBlueToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LightSteelBlueToolStripMenuItem.Click
        setThemeColor(Color.LightSteelBlue)
    End Sub

    Private Sub SteelBlueToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SteelBlueToolStripMenuItem.Click
        setThemeColor(Color.SteelBlue)
    End Sub

    Private Sub OrangeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrangeToolStripMenuItem.Click
        setThemeColor(Color.Orange)
    End Sub

    Private Sub CustomColorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomColorToolStripMenuItem.Click
        If Not blnUser(1) Then
            MessageBox.Show("Permission Denied. Please check with your system administrator for further information.")
        ElseIf ColorDialog1.ShowDialog() = DialogResult.OK Then
            setThemeColor(ColorDialog1.Color)
        End If
    End Sub

#End Region

End Class
