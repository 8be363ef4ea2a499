'Bare declarations of what later issues fill; each issue removes its own part.
Imports Klik.Windows.Forms.v1.EntryLib

'Issue 5: the record screens.
Public Class RecsForm
    Inherits Form
End Class
Public Class RecordStarter
    Inherits Form
    Friend cboRecordType As New ComboBox
End Class

'Issue 6: the maintenance screens.
Public Class profiles
    Inherits Form
    Friend ElTab1 As New ELTab
End Class
Public Class Settings
    Inherits Form
End Class
Public Class listMaint
    Inherits Form
End Class
Public Class LinksManager
    Inherits Form
End Class
Public Class NameBase
    Inherits Form
End Class
Public Class Viewer
    Inherits Form
End Class
Public Class K9Exp
    Inherits Form
End Class

'Issue 9: online resources.
Public Module OnlineResources
    Public Function onlineResMode() As Integer
        Return 3
    End Function
    Public Sub DownloadOnlineListData(ByVal quiet As Boolean, ByVal statusLabel As ELLabel)
    End Sub
    Public Sub checkForUpdates(ByVal networkCheck As Boolean, ByVal updaterFound As Boolean)
    End Sub
    Public Sub FTPUpload(ByVal file As IO.FileInfo, ByVal progress As ELProgress, ByVal url As String)
    End Sub
End Module
Public Class OnlinelistMaint
    Inherits Form
    Friend ElTabPage1 As New ELTabPage, ElTabPage2 As New ELTabPage, ElTabPage3 As New ELTabPage, ElTabPage4 As New ELTabPage
    Friend ElLabel6 As New ELLabel
End Class
Public Class Forum
    Inherits Form
End Class
