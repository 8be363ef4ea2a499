Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' Fills the main window's lists: the main list, the signed-in user's software usage and the
''' links.
''' </summary>
Public Module ListFiller

    ''' <summary>
    ''' The keys are the ones ElListBox1_SelectedIndexChanged selects on.
    ''' </summary>
    Public Sub fillMainList(ByVal list As ELListBox)
        ' Items are cleared first, so dayNight's repeated calls rebuild the list instead of adding
        ' duplicates.
        list.Items.Clear()
        list.Items.Add(New ELListBoxItem("TRAINING", "Training records", "Training sessions and their activities"))
        list.Items.Add(New ELListBoxItem("USAGE", "Deployment records", "Deployments, suspects and arrests"))
        list.Items.Add(New ELListBoxItem("CERT", "Certification records", "Certifications of your K9"))
        list.Items.Add(New ELListBoxItem("MEDICAL", "Medical records", "Veterinary visits and treatments"))
        list.Items.Add(New ELListBoxItem("LOG", "Daily log", "Your shift log and traffic stops"))
        list.Items.Add(New ELListBoxItem("EXPENSE", "Expense records", "Food, equipment and other costs"))
        list.Items.Add(New ELListBoxItem("K9INFO", "K9 profiles", "The dogs on file"))
        list.Items.Add(New ELListBoxItem("USERINFO", "User profiles", "Handlers and their rights"))
        list.Items.Add(New ELListBoxItem("FILES", "Files and images", "Pictures and documents attached to records"))
        list.Items.Add(New ELListBoxItem("K9EXP", "K9 experience", "Training and deployment totals of each K9"))
    End Sub

    ''' <summary>
    ''' The signed-in user's count of records of each kind, as rich-label markup.
    ''' </summary>
    Public Sub fillSoftwareUsageList(ByVal label As ELRichLabel)
        ' Val returns 0 for blank or non-numeric text, so a missing id counts user 0's records
        ' instead of throwing as CInt alone would.
        Dim userId As Integer = CInt(Val(strUser(14)))
        Dim text As String = "<b>Records on file for " & strUser(0) & "</b><br>"
        ' The five counts share one K95 connection, and the daily log count below opens its own
        ' through ConnectDailyLog.
        Using conn = ConnectK95()
            text &= "Training: " & Scalar(conn, "SELECT COUNT(*) FROM Training WHERE User_ID = @p0", userId).ToString() & "<br>"
            text &= "Deployments: " & Scalar(conn, "SELECT COUNT(*) FROM Usage WHERE User_ID = @p0", userId).ToString() & "<br>"
            text &= "Certifications: " & Scalar(conn, "SELECT COUNT(*) FROM Cert WHERE User_ID = @p0", userId).ToString() & "<br>"
            text &= "Medical: " & Scalar(conn, "SELECT COUNT(*) FROM Medical WHERE User_ID = @p0", userId).ToString() & "<br>"
            text &= "Expenses: " & Scalar(conn, "SELECT COUNT(*) FROM Expense WHERE User_ID = @p0", userId).ToString() & "<br>"
        End Using
        Using conn = ConnectDailyLog()
            text &= "Daily log entries: " & Scalar(conn, "SELECT COUNT(*) FROM Log WHERE User_Id = @p0", userId.ToString()).ToString()
        End Using
        ' The label is set once, after both connections close, so an exception in any count leaves
        ' the label's previous text in place.
        label.Text = text
    End Sub

    ''' <summary>
    ''' The Links rows, keyed by their address.
    ''' </summary>
    Public Sub fillLinksData(ByVal list As ELListBox)
        list.Items.Clear()
        Using conn = ConnectK95()
            ' Each row's address is both the item key and its description; linksListbox_Click
            ' passes the selected key to Process.Start, which opens it.
            For Each row As DataRow In GetTable(conn, "SELECT Link_Name, Link_URL FROM Links ORDER BY Link_Name").Rows
                list.Items.Add(New ELListBoxItem(row("Link_URL").ToString(), row("Link_Name").ToString(), row("Link_URL").ToString()))
            Next
        End Using
    End Sub

End Module
