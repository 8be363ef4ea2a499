Imports System.IO.Ports
Imports System.Reflection
Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' The GPS datalogger on the serial port GPSPort: the unit sends NMEA sentences ($GPRMC about once
''' a second) and takes commands as $PK95 sentences: DUMP (answered by one $PK95,PT,time,lat,lon
''' sentence per logged point and $PK95,END) and ERASE (answered by $PK95,ACK,ERASE).
''' </summary>
Public Module GpsUnit

    ''' <summary>
    ''' Opens the port given (an empty name means the GpsPortName app setting) at the rate given and
    ''' waits a short time for an NMEA sentence from the unit, showing each step on the label. True
    ''' when the unit answered (the port stays open); False otherwise (the port is closed again).
    ''' </summary>
    Public Function GPSstartConnection(ByVal statusLabel As ELLabel, ByVal baudRate As Integer, ByVal portName As String) As Boolean
        Try
            If GPSPort.IsOpen Then GPSPort.Close()
            GPSPort.PortName = If(portName = "", My.Settings.GpsPortName, portName)
            GPSPort.BaudRate = baudRate
            showStatus(statusLabel, "Opening GPS port " & GPSPort.PortName)
            openGPSPort()
            ' Sentences left waiting in the port from before don't count as an answer.
            GPSPort.DiscardInBuffer()
            showStatus(statusLabel, "Waiting for the GPS unit")
            readUntil("$GP", 3)
            showStatus(statusLabel, "GPS unit connected")
            Return True
        Catch ex As Exception
            disconnectFromGPS(statusLabel, "No answer from a GPS unit on " & GPSPort.PortName)
            Return False
        End Try
    End Function

    Public Sub disconnectFromGPS(ByVal statusLabel As ELLabel, ByVal text As String)
        If GPSPort.IsOpen Then GPSPort.Close()
        showStatus(statusLabel, text)
    End Sub

    ''' <summary>
    ''' Opens the port given, sends the erase command and waits for the unit's acknowledgement; none
    ''' in time throws a TimeoutException.
    ''' </summary>
    Public Sub clearGPSdata(ByVal portName As String)
        Try
            If Not GPSPort.IsOpen Then
                GPSPort.PortName = portName
                openGPSPort()
            End If
            sendGPScommand("PK95,ERASE", "$PK95,ACK,ERASE")
        Finally
            If GPSPort.IsOpen Then GPSPort.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sends a command sentence on the open port and returns the sentences read before the answer
    ''' that starts with answerStart; none within five seconds throws a TimeoutException.
    ''' </summary>
    Public Function sendGPScommand(ByVal body As String, ByVal answerStart As String) As List(Of String)
        Dim sum As Integer = 0
        For Each c As Char In body
            sum = sum Xor AscW(c)
        Next
        GPSPort.DiscardInBuffer()
        GPSPort.Write("$" & body & "*" & sum.ToString("X2") & vbCrLf)
        Return readUntil(answerStart, 5)
    End Function

    Private Function readUntil(ByVal answerStart As String, ByVal seconds As Integer) As List(Of String)
        Dim lines As New List(Of String)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        GPSPort.ReadTimeout = seconds * 1000
        Do While Date.Now < deadline
            Dim line As String = GPSPort.ReadLine().Trim()
            If line.StartsWith(answerStart) Then Return lines
            lines.Add(line)
        Loop
        Throw New TimeoutException("The GPS unit did not answer in time.")
    End Function

    ''' <summary>
    ''' Mono's SerialPort.Open also sets the DTR and RTS lines through an ioctl that a pty (such as the
    ''' socat pair the unit's stand-in sits behind) refuses, so under Mono the port is opened as Open
    ''' does it, without that step.
    ''' </summary>
    Private Sub openGPSPort()
        If Type.GetType("Mono.Runtime") Is Nothing Then
            GPSPort.Open()
            Return
        End If
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Dim streamType As Type = GetType(SerialPort).Assembly.GetType("System.IO.Ports.SerialPortStream")
        Dim fd As Integer = streamType.GetMethod("open_serial", flags).Invoke(Nothing, New Object() {GPSPort.PortName})
        If fd = -1 Then Throw New IO.IOException("Cannot open the port " & GPSPort.PortName)
        If Not streamType.GetMethod("set_attributes", flags).Invoke(Nothing, New Object() {fd, GPSPort.BaudRate, GPSPort.Parity, GPSPort.DataBits, GPSPort.StopBits, GPSPort.Handshake}) Then
            streamType.GetMethod("close_serial", flags).Invoke(Nothing, New Object() {fd})
            Throw New IO.IOException(GPSPort.PortName & " is not a serial port")
        End If
        Dim stream As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(streamType)
        streamType.GetField("fd", flags).SetValue(stream, fd)
        streamType.GetField("read_timeout", flags).SetValue(stream, GPSPort.ReadTimeout)
        streamType.GetField("write_timeout", flags).SetValue(stream, GPSPort.WriteTimeout)
        GetType(SerialPort).GetField("stream", flags).SetValue(GPSPort, stream)
        GetType(SerialPort).GetField("is_open", flags).SetValue(GPSPort, True)
    End Sub

    Private Sub showStatus(ByVal statusLabel As ELLabel, ByVal text As String)
        statusLabel.Text = text
        statusLabel.Refresh()
    End Sub

End Module
