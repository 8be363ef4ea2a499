Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' The one shared way to reach K95.mdb and DailyLog.mdb (SQLite files here). Values always go
''' in as parameters @p0, @p1, ... in the order given.
''' </summary>
Public Module Db

    ''' <summary>
    ''' DailyLog.mdb always sits in the same folder as K95.mdb. GetFullPath first resolves a
    ''' relative k95DbPath against the current directory, so "data\K95.mdb" gives "&lt;current
    ''' dir&gt;\data\DailyLog.mdb".
    ''' </summary>
    Public Function DailyLogDbPath() As String
        Return Path.Combine(Path.GetDirectoryName(Path.GetFullPath(k95DbPath)), "DailyLog.mdb")
    End Function

    ''' <summary>
    ''' The connection is returned already open and belongs to the caller, who must dispose it.
    ''' Every caller shown does so with Using.
    ''' </summary>
    Public Function Connect(ByVal dbPath As String) As SqliteConnection
        Dim conn As New SqliteConnection("Data Source=" & dbPath & ";Version=3;")
        conn.Open()
        Return conn
    End Function

    Public Function ConnectK95() As SqliteConnection
        Return Connect(k95DbPath)
    End Function

    Public Function ConnectDailyLog() As SqliteConnection
        Return Connect(DailyLogDbPath())
    End Function

    ''' <summary>
    ''' Creates the database file from the schema script shipped beside the program when the file
    ''' is missing.
    ''' </summary>
    Public Sub CreateIfMissing(ByVal dbPath As String, ByVal scriptName As String)
        ' An existing file is left as it is, so the script only runs on first creation. The check
        ' must come before Connect, because SQLite creates an empty file when it opens a missing
        ' path.
        If File.Exists(dbPath) Then Exit Sub
        Dim script As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, scriptName))
        Using conn As SqliteConnection = Connect(dbPath)
            Using cmd As New SqliteCommand(script, conn)
                ' The whole schema script, with all its statements, is sent as one command.
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function NewCommand(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, conn)
        For i As Integer = 0 To values.Length - 1
            ' Values are named by position, so the third value binds to @p2, and a name may appear
            ' more than once in the SQL. Nothing becomes DBNull so that it binds as SQL NULL.
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function Execute(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        ' The result is the number of rows affected, and callers add it up as counts.
        Using cmd As SqliteCommand = NewCommand(conn, sql, values)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cmd As SqliteCommand = NewCommand(conn, sql, values)
            ' The result is the first column of the first row, or Nothing when no row comes back.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function GetTable(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable()
        ' Fill builds the table's columns even when no row matches, which lets a LIMIT 0 query
        ' read column names.
        Using adapter As New SqliteDataAdapter(NewCommand(conn, sql, values))
            adapter.Fill(table)
        End Using
        Return table
    End Function

End Module
