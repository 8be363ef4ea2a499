' Stand-in for the maker's updater module, which the program starts from the Updater folder
' beside it with two arguments, its current version and the kind of check ("internet" or
' "network"), and then ends. This stand-in checks nothing: it appends the time and what it was
' asked to updater.log beside itself.
Module Updater

    Sub Main(ByVal args() As String)
        Dim logPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "updater.log")
        File.AppendAllText(logPath, Date.Now.ToString("s") & " " & String.Join(" ", args) & vbLf)
        Console.WriteLine("Update check asked: " & String.Join(" ", args))
    End Sub

End Module
