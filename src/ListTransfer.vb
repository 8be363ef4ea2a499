Imports System.IO
Imports Klik.Windows.Forms.v1.EntryLib
Imports Mono.Data.Sqlite

''' <summary>
''' The external (non-internet) list import: this database's Lists replaced by another K95.mdb's.
''' </summary>
Public Module ListTransfer

    ''' <summary>
    ''' Replaces Lists with the Lists of the K95.mdb given, showing the steps on statusLabel; a
    ''' file that is not such a database leaves the lists as they were and says so.
    ''' </summary>
    Public Sub ImportServerListData(ByVal fileName As String, ByVal statusLabel As ELLabel)
        statusLabel.Text = "Reading the lists of " & fileName & "..."
        Application.DoEvents()
        Try
            If Not File.Exists(fileName) Then Throw New FileNotFoundException("The file was not found.", fileName)
            Using conn = ConnectK95()
                Execute(conn, "ATTACH DATABASE @p0 AS ext", fileName)
                Dim count As Object = Scalar(conn, "SELECT COUNT(*) FROM ext.Lists")
                statusLabel.Text = "Replacing your lists with " & count.ToString() & " list items..."
                Application.DoEvents()
                Using tx = conn.BeginTransaction()
                    Execute(conn, "DELETE FROM main.Lists")
                    Execute(conn, "INSERT INTO main.Lists (List_Name, List_Item) SELECT List_Name, List_Item FROM ext.Lists")
                    tx.Commit()
                End Using
                statusLabel.Text = count.ToString() & " list items imported."
            End Using
        Catch ex As Exception When TypeOf ex Is SqliteException OrElse TypeOf ex Is FileNotFoundException
            Logger.LogError(ex)
            statusLabel.Text = "List import failed; your lists were left as they were."
            MessageBox.Show(fileName & " is not a K95 database with lists (" & ex.Message & "). Your lists were left as they were.", "List import")
        End Try
    End Sub

End Module
