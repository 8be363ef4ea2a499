Imports Mono.Data.Sqlite

''' <summary>
''' The record screens: the signed-in user's records of the kind that recsScreenIndex picks, with
''' the rows that belong to the selected record (activities, suspects, citations) below them.
''' The globals are read in Load, because the callers set recsScreenIndex after New.
''' </summary>
Partial Public Class RecsForm

    'Per screen index: title, table, id column, number column, date column, record type, and the
    'columns read. The daily log (3) is filled through DailyLogDataSet.
    Friend Shared ReadOnly Screens As String()() = {
        New String() {"Deployment records", "Usage", "Use_ID", "Use_Number", "Use_Start", "U", "Use_ID, User_ID, K9_ID, Use_Number, Use_Start, Use_End, Use_Location, Use_Arrests, Use_Notes"},
        New String() {"Training records", "Training", "Tng_ID", "Tng_Number", "Tng_Start", "T", "Tng_ID, User_ID, K9_ID, Tng_Number, Tng_Start, Tng_End, Tng_Location, Tng_Notes"},
        New String() {"Certification records", "Cert", "Cert_ID", "Cert_Number", "Cert_Date", "C", "Cert_ID, User_ID, K9_ID, Cert_Number, Cert_Date, Cert_Type, Cert_Notes"},
        New String() {"Daily log", "Log", "Log_ID", "", "Log_Start", "L", "*"},
        New String() {"Medical records", "Medical", "Med_ID", "", "Med_Date", "M", "Med_ID, User_ID, K9_ID, Med_Date, Med_Type, Med_Notes"},
        New String() {"Expense records", "Expense", "Exp_ID", "", "Exp_Date", "E", "Exp_ID, User_ID, K9_ID, Exp_Date, Exp_Item, Exp_Amount"}}

    Private screen As String()
    Private conn As SqliteConnection
    Private data As DataSet
    'Columns picked from a list of values.
    Private ReadOnly combos As New Dictionary(Of String, String())

    ''' <summary>
    ''' The next record number of the signed-in user: one above the highest saved, and above the
    ''' unsaved rows given.
    ''' </summary>
    Friend Shared Function NextNumber(ByVal conn As SqliteConnection, ByVal screenIndex As Integer, Optional ByVal unsaved As DataTable = Nothing) As Long
        Dim s As String() = Screens(screenIndex)
        Dim n As Long = CLng(Scalar(conn, "SELECT IFNULL(MAX(" & s(3) & "), 0) FROM " & s(1) & " WHERE User_ID = @p0", strUser(14)))
        If unsaved IsNot Nothing AndAlso unsaved.Rows.Count > 0 Then
            Dim m As Object = unsaved.Compute("MAX(" & s(3) & ")", "")
            If Not IsDBNull(m) Then n = Math.Max(n, CLng(m))
        End If
        Return n + 1
    End Function

    Private Sub RecsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            screen = Screens(recsScreenIndex)
            Me.Text = screen(0)
            'The recId filter is used once: the next opening lists every record again.
            Dim recId As String = If(bypassFilter = "recId", bypassValue1, "")
            bypassFilter = ""
            bypassValue1 = ""
            Dim values As Object() = {strUser(14), recId, screen(5)}
            Dim where As String = " WHERE User_ID = @p0 AND (@p1 = '' OR " & screen(2) & " = @p1)"
            Dim ids As String = "(SELECT " & screen(2) & " FROM " & screen(1) & where & ")"

            Dim main As DataTable
            If recsScreenIndex = 3 Then
                conn = ConnectDailyLog()
                data = New DailyLogDataSet()
                main = Fill("Log", "SELECT * FROM Log" & where, values)
                Fill("Cite", "SELECT * FROM Cite WHERE Log_ID IN " & ids, values)
                Using adapter As New SqliteDataAdapter(NewCommand(conn, "SELECT * FROM LogType ORDER BY LogType_Type"))
                    adapter.Fill(data, "LogType")
                End Using
                combos("Log_EntryType") = data.Tables("LogType").Rows.Cast(Of DataRow)().Select(Function(r) r("LogType_Type").ToString()).ToArray()
            Else
                conn = ConnectK95()
                data = New DataSet()
                main = Fill(screen(1), "SELECT " & screen(6) & " FROM " & screen(1) & where, values)
                If recsScreenIndex <= 1 Then
                    data.Relations.Add("Activities", main.Columns(0), Fill("Activity", "SELECT Act_ID, Rec_Type, Rec_ID, Act_Date, Act_Type, Act_Weight FROM Activity WHERE Rec_Type = @p2 AND Rec_ID IN " & ids, values).Columns("Rec_ID"))
                End If
                If recsScreenIndex = 0 Then
                    data.Relations.Add("Suspects", main.Columns(0), Fill("Suspect", "SELECT Sus_ID, Use_ID, Sus_Name, Sus_Arrested FROM Suspect WHERE Use_ID IN " & ids, values).Columns("Use_ID"))
                    combos("Sus_Arrested") = New String() {"YES", "NO"}
                End If
            End If

            recBinding.DataSource = data
            recBinding.DataMember = main.TableName
            ShowColumns(grdRecords, main)
            grdRecords.DataSource = recBinding
            Dim grids As DataGridView() = {grdDetail1, grdDetail2}
            Dim groups As GroupBox() = {grpDetail1, grpDetail2}
            Dim n As Integer = 0
            For Each relation As DataRelation In data.Relations
                groups(n).Text = relation.RelationName.Replace("{9529804F-6FE9-41AD-A664-438D20F53D3C}", "Citations")
                ShowColumns(grids(n), relation.ChildTable)
                grids(n).Tag = relation
                grids(n).DataSource = New BindingSource(relation.ChildTable, "")
                n += 1
            Next
            ShowDetails()
            SplitContainer1.Panel2Collapsed = (n = 0)
            SplitContainer2.Panel2Collapsed = (n < 2)

            If quickNew Then
                quickNew = False
                AddRow(grdRecords)
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred! " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a table of the data set; its adapter (commands made by a command builder) is kept
    ''' with the table for Save.
    ''' </summary>
    Private Function Fill(ByVal table As String, ByVal sql As String, ByVal values As Object()) As DataTable
        Dim adapter As New SqliteDataAdapter(NewCommand(conn, sql, values))
        Dim builder As New SqliteCommandBuilder(adapter)
        AddHandler adapter.RowUpdated, AddressOf adapter_RowUpdated
        adapter.Fill(data, table)
        'New rows of the K95 tables get negative ids until saved; RowUpdated puts the stored id in.
        With data.Tables(table).Columns(0)
            If .DataType Is GetType(Long) Then
                .AutoIncrement = True
                .AutoIncrementSeed = -1
                .AutoIncrementStep = -1
            End If
        End With
        data.Tables(table).ExtendedProperties("adapter") = adapter
        AddHandler data.Tables(table).TableNewRow, AddressOf table_NewRow
        Return data.Tables(table)
    End Function

    'An inserted row takes the id the database gave it; the relations carry it to its child rows.
    Private Sub adapter_RowUpdated(ByVal sender As Object, ByVal e As System.Data.Common.RowUpdatedEventArgs)
        If e.StatementType = StatementType.Insert AndAlso e.Row.Table.Columns(0).AutoIncrement Then
            e.Row(0) = Scalar(conn, "SELECT last_insert_rowid()")
        End If
    End Sub

    'A new row belongs to the signed-in user and starts now; a record gets the next number.
    Private Sub table_NewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        Dim row As DataRow = e.Row
        Select Case row.Table.TableName
            Case "Log"
                row("Log_ID") = Guid.NewGuid().ToString()
                row("Log_User") = strUser(0)
                row("Log_Stamp") = Now
            Case "Cite"
                row("Cite_ID") = Guid.NewGuid().ToString()
                row("Cite_Stamp") = Now
            Case "Activity"
                row("Rec_Type") = screen(5)
                row("Act_Date") = Now
            Case "Suspect"
                row("Sus_Arrested") = "NO"
        End Select
        If row.Table.TableName = screen(1) Then
            row("User_ID") = strUser(14)
            row(screen(4)) = Now
            If screen(3) <> "" Then row(screen(3)) = NextNumber(conn, recsScreenIndex, row.Table)
        End If
    End Sub

    'A new row goes in at the end of a grid and becomes the current one; a row of a detail grid
    'goes under the selected record through the data set's relation.
    Private Sub AddRow(ByVal grid As DataGridView)
        Dim row As DataRow
        If grid.Tag Is Nothing Then
            row = data.Tables(recBinding.DataMember).NewRow()
        Else
            If recBinding.Current Is Nothing Then Exit Sub
            row = CType(grid.Tag, DataRelation).ChildTable.NewRow()
            row.SetParentRow(CType(recBinding.Current, DataRowView).Row, CType(grid.Tag, DataRelation))
        End If
        row.Table.Rows.Add(row)
        Dim rows As BindingSource = CType(grid.DataSource, BindingSource)
        rows.Position = rows.Count - 1
        If grid.Tag Is Nothing Then ShowDetails()
    End Sub

    'The detail grids list the child rows of the selected record through the relations.
    Private Sub ShowDetails() Handles recBinding.CurrentChanged
        For Each grid As DataGridView In New DataGridView() {grdDetail1, grdDetail2}
            If grid.Tag Is Nothing Then Continue For
            Dim current As DataRowView = TryCast(recBinding.Current, DataRowView)
            If current IsNot Nothing Then CType(grid.DataSource, BindingSource).DataSource = current.CreateChildView(CType(grid.Tag, DataRelation))
        Next
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, btnAddDetail1.Click, btnAddDetail2.Click
        Try
            AddRow(CType(CType(sender, Button).Tag, DataGridView))
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred! " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, btnDeleteDetail1.Click, btnDeleteDetail2.Click
        Dim rows As BindingSource = CType(CType(CType(sender, Button).Tag, DataGridView).DataSource, BindingSource)
        If rows.Current Is Nothing Then Exit Sub
        'A record's rows below it (the daily log's citations too) go with it.
        Dim row As DataRow = CType(rows.Current, DataRowView).Row
        For Each relation As DataRelation In row.Table.ChildRelations
            For Each child As DataRow In row.GetChildRows(relation)
                child.Delete()
            Next
        Next
        rows.RemoveCurrent()
    End Sub

    'Ids (but the K9 number of a record) and export flags stay hidden; the columns in combos are
    'picked from their list.
    Private Sub ShowColumns(ByVal grid As DataGridView, ByVal table As DataTable)
        grid.AutoGenerateColumns = False
        For Each column As DataColumn In table.Columns
            Dim name As String = column.ColumnName
            Dim gridColumn As DataGridViewColumn
            If combos.ContainsKey(name) Then
                gridColumn = New DataGridViewComboBoxColumn()
                CType(gridColumn, DataGridViewComboBoxColumn).Items.AddRange(combos(name))
            ElseIf (name.ToUpper().EndsWith("_ID") AndAlso name <> "K9_ID") OrElse name = "Rec_Type" OrElse name.Contains("IsNew") OrElse name.Contains("Export") Then
                Continue For
            ElseIf column.DataType Is GetType(Boolean) Then
                gridColumn = New DataGridViewCheckBoxColumn()
            Else
                gridColumn = New DataGridViewTextBoxColumn()
            End If
            gridColumn.Name = name
            gridColumn.DataPropertyName = name
            gridColumn.HeaderText = If(name = "K9_ID", "K9", name.Substring(name.IndexOf("_") + 1))
            grid.Columns.Add(gridColumn)
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            For Each grid As DataGridView In New DataGridView() {grdRecords, grdDetail1, grdDetail2}
                grid.EndEdit()
                If grid.DataSource IsNot Nothing Then CType(grid.DataSource, BindingSource).EndEdit()
            Next
            'The records go first, so that new child rows carry their record's stored id.
            For Each table As DataTable In data.Tables
                If table.ExtendedProperties.Contains("adapter") Then CType(table.ExtendedProperties("adapter"), SqliteDataAdapter).Update(table)
            Next
            ShowDetails()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred! " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RecsForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If conn IsNot Nothing Then conn.Dispose()
    End Sub

End Class
