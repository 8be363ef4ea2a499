' Stand-in for the GPS datalogger on a serial port. It plays the unit on one end of a pty pair made
' by socat (the program opens the other end, named in the GpsPortName app setting):
'   socat pty,raw,echo=0,link=/tmp/k95gps pty,raw,echo=0,link=/tmp/k95gps-unit &
'   mono stubs/gps/bin/Release/gps.exe /tmp/k95gps-unit [points file]
' It sends a $GPRMC sentence about once a second, answers $PK95,DUMP with one $PK95,PT,time,lat,lon
' sentence per logged point and then $PK95,END,count, and answers $PK95,ERASE by emptying its points
' and sending $PK95,ACK,ERASE. The points come from points.csv (time,lat,lon), copied at start to a
' temporary working file, so an erase leaves the shipped file as it is.
Imports System.IO
Imports System.Threading

Module Program

    Private reader As StreamReader
    Private writer As StreamWriter
    Private workFile As String

    Sub Main(ByVal args() As String)
        Dim dataFile As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "points.csv"))
        workFile = Path.GetTempFileName()
        File.Copy(dataFile, workFile, True)
        ' The pty end is read and written as two plain files (socat keeps it raw, without echo).
        reader = New StreamReader(New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
        writer = New StreamWriter(New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)) With {.NewLine = vbCrLf, .AutoFlush = True}
        Console.WriteLine("GPS unit stand-in on " & args(0) & " from " & dataFile)
        Dim beat As New Thread(AddressOf SendPosition) With {.IsBackground = True}
        beat.Start()
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Thread.Sleep(200) : Continue Do
            If line.StartsWith("$PK95,DUMP") Then
                Dim points() As String = File.ReadAllLines(workFile).Where(Function(p) p.Trim() <> "").ToArray()
                For Each p In points
                    Send("PK95,PT," & p.Trim())
                Next
                Send("PK95,END," & points.Length)
            ElseIf line.StartsWith("$PK95,ERASE") Then
                File.WriteAllText(workFile, "")
                Send("PK95,ACK,ERASE")
            End If
        Loop
    End Sub

    Private Sub SendPosition()
        Do
            Send("GPRMC," & Date.UtcNow.ToString("HHmmss") & ".00,A,4152.6860,N,08737.7880,W,0.0,0.0," & Date.UtcNow.ToString("ddMMyy") & ",,,A")
            Thread.Sleep(1000)
        Loop
    End Sub

    ' Writes one NMEA sentence: $body*checksum, the checksum the XOR of the body's characters.
    Private Sub Send(ByVal body As String)
        Dim sum As Integer = 0
        For Each c As Char In body
            sum = sum Xor AscW(c)
        Next
        SyncLock writer
            writer.WriteLine("$" & body & "*" & sum.ToString("X2"))
        End SyncLock
    End Sub

End Module
