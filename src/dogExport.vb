''' <summary>
''' Writes one of the user's K9s, with all its records, to an XML file (a DataSet's WriteXml).
''' </summary>
Public Class dogExport

    Private Sub dogExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using conn = ConnectK95()
            cboK9.DisplayMember = "K9_Name"
            cboK9.ValueMember = "K9_ID"
            ' Only the signed-in user's K9s (strUser(14)) are listed; DisplayMember and
            ' ValueMember are set before DataSource, so the list shows names while SelectedValue
            ' gives the K9_ID.
            cboK9.DataSource = GetTable(conn, "SELECT K9_ID, K9_Name FROM K9 WHERE User_ID = @p0 ORDER BY K9_Name", strUser(14))
        End Using
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The suggested file name is the chosen K9's name followed by .xml.
        SaveFileDialog1.FileName = cboK9.Text & ".xml"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then txtFile.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' SelectedValue is Nothing when the user has no K9s, so the export also stops there.
            If cboK9.SelectedValue Is Nothing OrElse txtFile.Text.Trim() = "" Then
                MessageBox.Show("Choose a K9 and a file first.", "K9 vendor dog export")
                Exit Sub
            End If
            Dim id As Object = cboK9.SelectedValue
            Dim data As New DataSet("DogExport")
            Using conn = ConnectK95()
                For Each table As String In {"K9", "Training", "Usage", "Cert", "Medical", "Expense"}
                    ' The table names come from the fixed list and only the K9 ID is a parameter;
                    ' each DataTable is renamed so that its rows are written under the table's own
                    ' name.
                    Dim rows As DataTable = GetTable(conn, "SELECT * FROM " & table & " WHERE K9_ID = @p0", id)
                    rows.TableName = table
                    data.Tables.Add(rows)
                Next
                ' Activity rows are tied to a K9 only through Rec_Type and Rec_ID: 'T' rows
                ' through its Training IDs, 'U' rows through its Usage IDs; both subqueries use
                ' the same @p0.
                Dim activities As DataTable = GetTable(conn, "SELECT * FROM Activity WHERE (Rec_Type = 'T' AND Rec_ID IN (SELECT Tng_ID FROM Training WHERE K9_ID = @p0)) OR (Rec_Type = 'U' AND Rec_ID IN (SELECT Use_ID FROM Usage WHERE K9_ID = @p0))", id)
                activities.TableName = "Activity"
                data.Tables.Add(activities)
                ' Suspect rows reach the K9 only through its Usage rows.
                Dim suspects As DataTable = GetTable(conn, "SELECT * FROM Suspect WHERE Use_ID IN (SELECT Use_ID FROM Usage WHERE K9_ID = @p0)", id)
                suspects.TableName = "Suspect"
                data.Tables.Add(suspects)
            End Using
            ' WriteSchema puts the tables' schema in the file ahead of the data, so
            ' DataSet.ReadXml can rebuild the columns with their types.
            data.WriteXml(txtFile.Text.Trim(), XmlWriteMode.WriteSchema)
            MessageBox.Show(cboK9.Text & " was exported to " & txtFile.Text.Trim(), "K9 vendor dog export")
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The dog export has encountered an error! " & ex.Message, "K9 vendor dog export", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
