Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' The agency's forum posts in the online store, newest first; Post stores the text typed with
''' the user's name and the time.
''' </summary>
Public Class Forum

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' On failure the form still opens, with an empty list.
    ''' </summary>
    Private Sub Forum_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            fillPosts()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("The forum could not be loaded. " & ex.Message)
        End Try
    End Sub

    Private Sub fillPosts()
        lstPosts.Items.Clear()
        Using conn = ConnectOnline()
            ' Only posts of the current AgencyId are read, newest first.
            For Each row As DataRow In GetTable(conn, "SELECT User_Name, Post_Date, Post_Text FROM ForumPosts WHERE Agency_ID = @p0 ORDER BY Post_Date DESC", AgencyId).Rows
                ' "g" formats the time as a short date and short time in the current culture.
                lstPosts.Items.Add(New ELListBoxItem(Nothing, row("Post_Text").ToString(), row("User_Name").ToString() & ", " & CDate(row("Post_Date")).ToString("g")))
            Next
        End Using
    End Sub

    Private Sub btnPost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Try
            ' A message that is blank or only spaces is refused.
            If txtNewPost.Text.Trim() = "" Then
                MessageBox.Show("Please type a message before posting.")
                Exit Sub
            End If
            Using conn = ConnectOnline()
                ' strUser(0) is the name typed at sign-in. The stored text is trimmed and the time
                ' is local.
                Execute(conn, "INSERT INTO ForumPosts (Agency_ID, User_Name, Post_Date, Post_Text) VALUES (@p0, @p1, @p2, @p3)", AgencyId, strUser(0), Date.Now, txtNewPost.Text.Trim())
            End Using
            ' The box is cleared and the list reloaded only after the insert succeeds, so a failed
            ' post keeps the typed text.
            txtNewPost.Text = ""
            fillPosts()
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("Your post could not be stored. " & ex.Message)
        End Try
    End Sub

End Class
