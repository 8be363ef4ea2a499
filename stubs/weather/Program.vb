' Stand-in for the weather feed: a small HTTP server on 127.0.0.1 that answers
' GET /weather?code=CODE with the current conditions for that location code, read from its data
' file (weather.xml beside the program, or the path given as the first argument), and with an error
' document titled "City not found" for a code the file doesn't hold.
' Start: mono stubs/weather/bin/Release/weather.exe [data file] [prefix, default http://127.0.0.1:8095/]
Imports System.IO
Imports System.Net
Imports System.Text

Module Program

    Sub Main(ByVal args() As String)
        Dim dataFile As String = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "weather.xml"))
        Dim prefix As String = If(args.Length > 1, args(1), "http://127.0.0.1:8095/")
        Dim data As XDocument = XDocument.Load(dataFile)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Weather feed stand-in on " & prefix & " from " & dataFile)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim code As String = If(context.Request.QueryString("code"), "")
            Dim found As XElement = data.Root.Elements("current_observation").FirstOrDefault(Function(x) CStr(x.Attribute("code")) = code)
            Dim answer As XElement = If(found, New XElement("error", New XElement("title", "City not found")))
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(answer.ToString())
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
