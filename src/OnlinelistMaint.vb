Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' The agency's online lists (ElTabPage1..4, one list each) and its weather location codes. OK
''' puts the code picked into strUser(9) and its city into strUser(15); Cancel changes nothing.
''' </summary>
Public Class OnlinelistMaint

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OnlinelistMaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Pages and boxes pair by position: list number i names page i and fills box i.
            Dim pages() As ELTabPage = {ElTabPage1, ElTabPage2, ElTabPage3, ElTabPage4}
            Dim boxes() As ELListBox = {ElListBox1, ElListBox2, ElListBox3, ElListBox4}
            Using conn = ConnectOnline()
                Dim lists As DataTable = GetTable(conn, "SELECT List_Name, List_Item FROM OnlineLists WHERE Agency_ID = @p0 ORDER BY List_Name, List_ID", AgencyId)
                ' The query orders by List_Name, so the distinct names, and with them the tab
                ' pages, follow the list names in that order.
                Dim names As List(Of String) = lists.Rows.Cast(Of DataRow)().Select(Function(r) r("List_Name").ToString()).Distinct().ToList()
                ' Math.Min caps this at the four pages; a fifth list name or beyond gets no page.
                For i As Integer = 0 To Math.Min(names.Count, pages.Length) - 1
                    pages(i).Text = names(i)
                Next
                For Each row As DataRow In lists.Rows
                    Dim i As Integer = names.IndexOf(row("List_Name").ToString())
                    ' Items of a list past the fourth have an index of 4 or more and are dropped;
                    ' within a list, items keep their List_ID order.
                    If i < boxes.Length Then boxes(i).Items.Add(row("List_Item").ToString())
                Next
                For Each row As DataRow In GetTable(conn, "SELECT Code, City FROM WeatherCodes WHERE Agency_ID = @p0 ORDER BY City", AgencyId).Rows
                    ' Each weather item carries both the code and its city, so OK can store both
                    ' without another query.
                    lstWeatherCodes.Items.Add(New ELListBoxItem(row("Code").ToString(), row("Code").ToString(), row("City").ToString()))
                Next
            End Using
        Catch ex As Exception
            Logger.LogError(ex)
            ' A failure leaves whatever was filled so far in place, and the form stays open.
            MessageBox.Show("Online List Storage Unavailable. Connection failed. " & ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim picked As ELListBoxItem = TryCast(lstWeatherCodes.SelectedItem, ELListBoxItem)
        ' With no code picked, the user's code and city keep their old values, yet the dialog
        ' still returns OK.
        If picked IsNot Nothing Then
            strUser(9) = picked.Text
            strUser(15) = picked.Description
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
