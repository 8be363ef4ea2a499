''' <summary>
''' Loads the settings arrays from K9Settings and UserSettings (one row per array slot) and
''' writes them back. The seven splitter distances are kept in the user's slots 20..26.
''' </summary>
Public Module SettingsStore

    Public Sub loadSettings(ByVal userId As Integer)
        Using conn = ConnectK95()
            For Each row As DataRow In GetTable(conn, "SELECT Set_Index, Set_Str, Set_Bln, Set_Dte FROM K9Settings").Rows
                Dim i As Integer = CInt(row("Set_Index"))
                strK9Settings(i) = row("Set_Str").ToString()
                blnK9Settings(i) = Not IsDBNull(row("Set_Bln")) AndAlso CBool(row("Set_Bln"))
                If Not IsDBNull(row("Set_Dte")) Then dteK9Settings(i) = CDate(row("Set_Dte"))
            Next
            For Each row As DataRow In GetTable(conn, "SELECT Set_Index, Set_Str, Set_Bln FROM UserSettings WHERE User_ID = @p0", userId).Rows
                Dim i As Integer = CInt(row("Set_Index"))
                strUser(i) = row("Set_Str").ToString()
                blnUser(i) = Not IsDBNull(row("Set_Bln")) AndAlso CBool(row("Set_Bln"))
            Next
        End Using
        SplitContainer1Dist = Val(strUser(20))
        SplitContainer5Dist = Val(strUser(21))
        SplitContainer7Dist = Val(strUser(22))
        SplitContainer8Dist = Val(strUser(23))
        SplitContainer9Dist = Val(strUser(24))
        SplitContainer10Dist = Val(strUser(25))
        SplitContainer11Dist = Val(strUser(26))
    End Sub

    Public Sub updateSettingsInDb()
        strUser(20) = CStr(SplitContainer1Dist)
        strUser(21) = CStr(SplitContainer5Dist)
        strUser(22) = CStr(SplitContainer7Dist)
        strUser(23) = CStr(SplitContainer8Dist)
        strUser(24) = CStr(SplitContainer9Dist)
        strUser(25) = CStr(SplitContainer10Dist)
        strUser(26) = CStr(SplitContainer11Dist)
        Using conn = ConnectK95()
            Using tx = conn.BeginTransaction()
                For i As Integer = 0 To strK9Settings.Length - 1
                    Execute(conn, "INSERT OR REPLACE INTO K9Settings (Set_Index, Set_Str, Set_Bln, Set_Dte) VALUES (@p0, @p1, @p2, @p3)", i, strK9Settings(i), blnK9Settings(i), If(dteK9Settings(i) = Date.MinValue, Nothing, CType(dteK9Settings(i), Object)))
                    'A right slot keeps the value in the database: rights are saved by profiles only
                    'and read at the next start, so an edit of the signed-in user's own stays.
                    Execute(conn, "INSERT INTO UserSettings (User_ID, Set_Index, Set_Str, Set_Bln) VALUES (@p0, @p1, @p2, @p3) ON CONFLICT (User_ID, Set_Index) DO UPDATE SET Set_Str = excluded.Set_Str, Set_Bln = CASE WHEN @p4 THEN Set_Bln ELSE excluded.Set_Bln END", CInt(strUser(14)), i, strUser(i), blnUser(i), Array.IndexOf(profiles.RightSlots, i) >= 0)
                Next
                tx.Commit()
            End Using
        End Using
    End Sub

End Module
