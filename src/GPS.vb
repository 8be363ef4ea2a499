''' <summary>
''' The GPS manager: connects to the datalogger, lists the points logged in it (time, latitude,
''' longitude) and clears it after a warning.
''' </summary>
Public Class GPS

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shown fires once the form is visible. Going through PerformClick downloads at once and uses
    ''' the button's own error handling.
    ''' </summary>
    Private Sub GPS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btnConnect.PerformClick()
    End Sub

    ''' <summary>Connects, downloads the logged points into the list and disconnects again.</summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            lstPoints.Items.Clear()
            ' An empty port name makes GPSstartConnection use the GpsPortName setting.
            If GPSstartConnection(lblStatus, 115200, "") Then
                ' Every sentence before $PK95,END is returned. Other sentences such as $GPRMC are
                ' skipped by the check below.
                For Each line As String In sendGPScommand("PK95,DUMP", "$PK95,END")
                    If line.StartsWith("$PK95,PT,") Then
                        ' Cutting at '*' drops the checksum, so "$PK95,PT,t,lat,lon*hh" gives
                        ' time, latitude and longitude in fields 2, 3 and 4.
                        Dim fields() As String = line.Split("*"c)(0).Split(","c)
                        lstPoints.Items.Add(New ListViewItem(New String() {fields(2), fields(3), fields(4)}))
                    End If
                Next
                disconnectFromGPS(lblStatus, lstPoints.Items.Count & " points logged in the GPS unit")
            Else
                MessageBox.Show("GPS device connection failed")
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            ' This closes the port if the failure left it open.
            disconnectFromGPS(lblStatus, "GPS download failed")
            MessageBox.Show("The GPS download has failed! " & ex.Message, "GPS manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>After a Yes to the warning, erases every point in the datalogger.</summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ' No is the default button, so pressing Enter does not erase.
            If MessageBox.Show("Are you sure you want to erase all data on the GPS datalogger?", "**CLEAR DATA LOGGER WARNING**", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If GPSstartConnection(lblStatus, 115200, "") Then
                ' The port opened above is reused. clearGPSdata closes it in its Finally, so
                ' disconnectFromGPS below only updates the label.
                clearGPSdata(GPSPort.PortName)
                ' The list is emptied only after the unit acknowledged the erase.
                lstPoints.Items.Clear()
                disconnectFromGPS(lblStatus, "The GPS datalogger was cleared")
            Else
                MessageBox.Show("GPS device connection failed")
            End If
        Catch ex As Exception
            Logger.LogError(ex)
            disconnectFromGPS(lblStatus, "Clearing the GPS datalogger failed")
            MessageBox.Show("Clearing the GPS datalogger has failed! " & ex.Message, "GPS manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
