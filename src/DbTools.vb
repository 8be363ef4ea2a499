Imports System.IO
Imports System.IO.Compression
Imports Mono.Data.Sqlite

''' <summary>
''' The Tools menu's database tools and the local backup.
''' </summary>
Public Module DbTools

    ''' <summary>
    ''' Numbers each user's training, deployment and certification records 1, 2, 3... in date
    ''' order.
    ''' </summary>
    Public Sub renumberRecords()
        Using conn = ConnectK95()
            Using tx = conn.BeginTransaction()
                renumberTable(conn, "Training", "Tng_ID", "Tng_Number", "Tng_Start")
                renumberTable(conn, "Usage", "Use_ID", "Use_Number", "Use_Start")
                renumberTable(conn, "Cert", "Cert_ID", "Cert_Number", "Cert_Date")
                tx.Commit()
            End Using
        End Using
    End Sub

    Private Sub renumberTable(ByVal conn As SqliteConnection, ByVal table As String, ByVal idCol As String, ByVal numberCol As String, ByVal dateCol As String)
        Dim lastUser As Object = Nothing
        Dim number As Integer
        For Each row As DataRow In GetTable(conn, "SELECT " & idCol & ", User_ID FROM " & table & " ORDER BY User_ID, " & dateCol & ", " & idCol).Rows
            If Not row("User_ID").Equals(lastUser) Then number = 0
            lastUser = row("User_ID")
            number += 1
            Execute(conn, "UPDATE " & table & " SET " & numberCol & " = @p0 WHERE " & idCol & " = @p1", number, row(idCol))
        Next
    End Sub

    ''' <summary>Every Activity whose weight is blank gets 0.</summary>
    Public Sub updateBlanks()
        Using conn = ConnectK95()
            Execute(conn, "UPDATE Activity SET Act_Weight = 0 WHERE Act_Weight IS NULL OR Act_Weight = ''")
        End Using
    End Sub

    ''' <summary>Every Activity whose date is blank gets the start date of its record.</summary>
    Public Sub updateBlankActDates()
        Using conn = ConnectK95()
            Execute(conn, "UPDATE Activity SET Act_Date = (SELECT Tng_Start FROM Training WHERE Tng_ID = Activity.Rec_ID) WHERE Rec_Type = 'T' AND (Act_Date IS NULL OR Act_Date = '')")
            Execute(conn, "UPDATE Activity SET Act_Date = (SELECT Use_Start FROM Usage WHERE Use_ID = Activity.Rec_ID) WHERE Rec_Type = 'U' AND (Act_Date IS NULL OR Act_Date = '')")
        End Using
    End Sub

    ''' <summary>
    ''' Sets every deployment's arrest count (all users) to the number of its suspects whose
    ''' Arrested is "YES".
    ''' </summary>
    Public Sub updateArrestCounts()
        Using conn = ConnectK95()
            Execute(conn, "UPDATE Usage SET Use_Arrests = (SELECT COUNT(*) FROM Suspect WHERE Suspect.Use_ID = Usage.Use_ID AND UPPER(Sus_Arrested) = 'YES')")
        End Using
    End Sub

    ''' <summary>
    ''' Adds the detection proficiency items that a reliability count needs, each only when it is
    ''' not in the list yet; showMessage tells the user how many were added.
    ''' </summary>
    Public Sub insertSubstantiationProf(ByVal showMessage As Boolean)
        Dim added As Integer = 0
        Using conn = ConnectK95()
            For Each item As String In {"Confirmed Alert", "Unconfirmed Alert", "False Alert", "Missed Find"}
                added += Execute(conn, "INSERT INTO Lists (List_Name, List_Item) SELECT @p0, @p1 WHERE NOT EXISTS (SELECT 1 FROM Lists WHERE List_Name = @p0 AND List_Item = @p1)", "Proficiency Type", item)
            Next
        End Using
        If showMessage Then MessageBox.Show(added & " standard proficiency types added to the 'Proficiency Type' list.", "Database tools")
    End Sub

    ''' <summary>
    ''' Zips both databases into a new dated folder under Backup beside the database, keeps that
    ''' folder in mostRecK95BackPath and records the time as the last backup; showMessage tells
    ''' the user where the backup went.
    ''' </summary>
    Public Sub fullBak(ByVal showMessage As Boolean)
        mostRecK95BackPath = zipDatabasesTo(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(k95DbPath)), "Backup"))
        dteK9Settings(1) = Now
        updateSettingsInDb()
        If showMessage Then MessageBox.Show("Your databases were backed up to " & mostRecK95BackPath, "Backup complete")
    End Sub

    ''' <summary>
    ''' Writes K95.mdb.zip and DailyLog.mdb.zip into a new folder named by the time under the
    ''' given folder and returns that new folder.
    ''' </summary>
    Public Function zipDatabasesTo(ByVal parentFolder As String) As String
        Dim folder As String = Path.Combine(parentFolder, "K95 Backup " & Now.ToString("yyyy-MM-dd HH-mm-ss"))
        Directory.CreateDirectory(folder)
        For Each dbFile As String In {Path.GetFullPath(k95DbPath), DailyLogDbPath()}
            Dim zipPath As String = Path.Combine(folder, Path.GetFileName(dbFile) & ".zip")
            File.Delete(zipPath)
            Using zip As ZipArchive = ZipFile.Open(zipPath, ZipArchiveMode.Create)
                zip.CreateEntryFromFile(dbFile, Path.GetFileName(dbFile))
            End Using
        Next
        Return folder
    End Function

End Module
