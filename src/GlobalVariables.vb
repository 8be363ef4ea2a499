''' <summary>
''' The program's shared state: the settings arrays loaded at start and written back by
''' updateSettingsInDb, and the values that one screen sets for another.
''' </summary>
Public Module GlobalVariables
    'Settings slots (see the shared design): agency-wide and of the signed-in user.
    Public strK9Settings(99) As String
    Public blnK9Settings(99) As Boolean
    Public dteK9Settings(99) As Date
    Public strUser(99) As String
    Public blnUser(99) As Boolean

    Public k95DbPath As String = ""
    Public isRegistered As Boolean = False
    Public defColor As Color = Color.SteelBlue

    'Set before a record screen opens.
    Public RecType As String = ""
    Public recsScreenIndex As Integer
    Public quickNew As Boolean
    Public bypassFilter As String = ""
    Public bypassValue1 As String = ""
    Public viewerFilter As String = ""
    Public usbExportCreatorType As String = ""
    Public autoExport As Boolean
    Public sleuthImport As Boolean
    Public GpsFromMain As Boolean

    'The file last picked in an open dialog.
    Public sFileName As String = ""
    Public sFileNoPath As String = ""
    Public sFileNoExt As String = ""
    Public sFileExt As String = ""

    'Online resources.
    Public AgencyId As String = "UNASSIGNED"
    Public onlineDbConnectFailed As Boolean
    Public ftpServerIP As String = ""
    Public mostRecK95BackPath As String = ""

    'Splitter distances kept with the user's slots.
    Public SplitContainer1Dist As Integer
    Public SplitContainer5Dist As Integer
    Public SplitContainer7Dist As Integer
    Public SplitContainer8Dist As Integer
    Public SplitContainer9Dist As Integer
    Public SplitContainer10Dist As Integer
    Public SplitContainer11Dist As Integer

    'Weather panel values, filled by getWeatherForNow.
    Public FarCels As String = "f"
    Public Wcity As String = ""
    Public Wregion As String = ""
    Public Wcountry As String = ""
    Public Wtext As String = ""
    Public Wtitle As String = ""
    Public Wtime As String = ""
    Public Wdescription As String = ""
    Public WcurrentTemp As String = ""
    Public Wforecastday(1) As String
    Public WforecastText(1) As String
    Public WforecastHigh(1) As String
    Public WforecastLow(1) As String
    Public WwindDir As String = ""
    Public WwindSpeed As String = ""
    Public WwindChill As String = ""
    Public WHumidity As String = ""
    Public WSunrise As String = ""
    Public Wsunset As String = ""
    Public temp_f As String = ""
    Public temp_c As String = ""
    Public feelslike_string As String = ""

    'The GPS datalogger's serial port.
    Public GPSPort As New IO.Ports.SerialPort()
End Module
