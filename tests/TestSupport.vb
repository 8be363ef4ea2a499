Imports System.Reflection

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' Shared test ground: a fresh pair of databases made from the shipped schema scripts, signed in
''' as the seeded administrator.
''' </summary>
Public Module TestSupport

    Public Function FreshDatabase() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "k95test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        k95DbPath = Path.Combine(folder, "K95.mdb")
        CreateIfMissing(k95DbPath, "K95.sql")
        CreateIfMissing(DailyLogDbPath(), "DailyLog.sql")
        Array.Clear(strK9Settings, 0, strK9Settings.Length)
        Array.Clear(blnK9Settings, 0, blnK9Settings.Length)
        Array.Clear(dteK9Settings, 0, dteK9Settings.Length)
        Array.Clear(strUser, 0, strUser.Length)
        Array.Clear(blnUser, 0, blnUser.Length)
        loadSettings(1)
        strUser(0) = "admin"
        strUser(14) = "1"
        Return folder
    End Function

End Module

''' <summary>
''' Answers the modal windows (message boxes and dialogs) that the code under test opens: each new
''' modal window is handed to the next step given, or, when none is left, closed with OK (or
''' Close). The text of every message box seen is kept in Messages.
''' </summary>
Public Class DialogDriver
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 100}

    Public Sub New(ByVal ParamArray handlers() As Action(Of Form))
        For Each handler In handlers
            steps.Enqueue(handler)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                Dim text As String = MessageText(f)
                If text IsNot Nothing Then Messages.Add(text)
                If steps.Count > 0 Then
                    steps.Dequeue()(f)
                ElseIf Not Click(f, "OK") Then
                    f.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>The text of a message box, or Nothing for any other window.</summary>
    Public Shared Function MessageText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field Is Nothing Then Return Nothing
        Return CStr(field.GetValue(f))
    End Function

    ''' <summary>Clicks the button of the window whose text (without the &amp;) is given.</summary>
    Public Shared Function Click(ByVal f As Control, ByVal buttonText As String) As Boolean
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = buttonText Then
                CType(c, Button).PerformClick()
                Return True
            End If
            If Click(c, buttonText) Then Return True
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
