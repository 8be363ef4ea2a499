Imports System.IO

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The start: opens (or creates) the databases, signs the user in and loads the settings
        ''' arrays before MainContainer is shown.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            k95DbPath = If(My.Settings.DbPath = "", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "K95.mdb"), My.Settings.DbPath)
            CreateIfMissing(k95DbPath, "K95.sql")
            CreateIfMissing(DailyLogDbPath(), "DailyLog.sql")
            strUser(14) = "1"
            loadSettings(1)
            strUser(0) = "admin"
            defColor = My.Settings.DefColor
            connectOnlineStore()
        End Sub

    End Class

End Namespace
