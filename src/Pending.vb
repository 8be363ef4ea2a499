'Bare declarations of what later issues fill; each issue removes its own part.
Imports Klik.Windows.Forms.v1.EntryLib

'Issue 3: the start.
Public Module Logger
    Public Sub LogError(ByVal ex As Exception)
    End Sub
End Module

'Issue 4: the dashboard.
Public Module ListFiller
    Public Sub fillMainList(ByVal list As ELListBox)
    End Sub
    Public Sub fillSoftwareUsageList(ByVal label As ELRichLabel)
    End Sub
    Public Sub fillLinksData(ByVal list As ELListBox)
    End Sub
End Module
Public Module formFunctions
    Public Sub SetTextBoxStyles(ByVal form As Control, ByVal color As Color)
    End Sub
    Public Sub setListBoxColors(ByVal form As Control, ByVal color As Color)
    End Sub
    Public Sub setRichLabelColors(ByVal form As Control, ByVal color As Color)
    End Sub
End Module
Partial Public Class MainContainer
    Private Sub RefreshRecent()
    End Sub
    Private Sub setMainScreenColors()
    End Sub
    Private Sub showHideDashboard()
    End Sub
    Private Sub clearMainScreenImage()
    End Sub
End Class

'Issue 5: the record screens.
Public Class RecsForm
    Inherits Form
End Class
Public Class RecordStarter
    Inherits Form
    Friend cboRecordType As New ComboBox
End Class

'Issue 7: database tools and local backup.
Public Module DbTools
    Public Sub renumberRecords()
    End Sub
    Public Sub updateBlanks()
    End Sub
    Public Sub updateArrestCounts()
    End Sub
    Public Sub insertSubstantiationProf(ByVal showMessage As Boolean)
    End Sub
    Public Sub updateBlankActDates()
    End Sub
    Public Sub fullBak(ByVal quiet As Boolean)
    End Sub
End Module

'Issue 8: export and transfer.
Public Class ExportManager
    Inherits Form
    Friend cbxCloseOnComplete As New CheckBox
End Class
Public Class USBexportFile
    Inherits Form
End Class
Public Class dogExport
    Inherits Form
End Class
Public Class conversionUtil
    Inherits Form
    Friend ElTab1 As New ELTab
End Class
Public Module ListTransfer
    Public Sub ImportServerListData(ByVal fileName As String, ByVal statusLabel As ELLabel)
    End Sub
End Module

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

'Issue 10: weather.
Public Module WeatherFeed
    Public Sub getWeatherForNow(ByVal locationCode As String, ByVal city As String)
    End Sub
End Module

'Issue 11: GPS.
Public Module GpsUnit
    Public Function GPSstartConnection(ByVal statusLabel As ELLabel, ByVal baudRate As Integer, ByVal portName As String) As Boolean
        Return False
    End Function
    Public Sub disconnectFromGPS(ByVal statusLabel As ELLabel, ByVal text As String)
    End Sub
    Public Sub clearGPSdata(ByVal portName As String)
    End Sub
End Module
Public Class GPS
    Inherits Form
End Class
