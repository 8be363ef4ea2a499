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
            ' A wrong name or password says so and asks again; Cancel ends the program.
            Dim userId As Integer = 0
            Dim userName As String = ""
            Do While userId = 0
                Using dlg As New SignIn()
                    If dlg.ShowDialog() <> DialogResult.OK Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    userId = dlg.userId()
                    userName = dlg.txtUserName.Text
                End Using
                If userId = 0 Then MessageBox.Show("Wrong user name or password. Please try again.", "Sign In", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Loop
            loadSettings(userId)
            strUser(0) = userName
            strUser(14) = CStr(userId)
            ' Each start of an unregistered copy counts towards the trial limit.
            If Not isRegistered Then
                strK9Settings(28) = CStr(Val(strK9Settings(28)) + 1)
                updateSettingsInDb()
            End If
            ' Mono saves a colour never chosen as empty; SteelBlue (the global's start value) stays then.
            If Not My.Settings.DefColor.IsEmpty Then defColor = My.Settings.DefColor
            connectOnlineStore()
        End Sub

    End Class

End Namespace
