Imports System.IO

''' <summary>
''' The error log: ErrorLog.txt beside K95.mdb, one entry (time, message, stack) per error.
''' </summary>
Public Module Logger

    Public Sub LogError(ByVal ex As Exception)
        Dim logPath As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(k95DbPath)), "ErrorLog.txt")
        File.AppendAllText(logPath, DateTime.Now.ToString() & "  " & ex.Message & vbLf & ex.StackTrace & vbLf & vbLf)
    End Sub

End Module
