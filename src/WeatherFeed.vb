Imports System.Net
Imports System.Xml

''' <summary>
''' The weather feed: an XML document of the current conditions for a location code, fetched from
''' the address in the WeatherUrl app setting ({0} stands for the code).
''' </summary>
Public Module WeatherFeed

    ''' <summary>
    ''' Fills the W* values, temp_f, temp_c and feelslike_string that refreshWeather shows, the
    ''' temperature and wind in the unit FarCels chooses. The code alone selects the location; the
    ''' city is only shown beside it. An error document titled "City not found" sets Wtitle so and
    ''' throws; any other failure throws as well.
    ''' </summary>
    Public Sub getWeatherForNow(ByVal locationCode As String, ByVal city As String)
        Wtitle = ""
        Dim doc As New XmlDocument()
        Using client As New WebClient()
            Using feed = client.OpenRead(String.Format(My.Settings.WeatherUrl, Uri.EscapeDataString(locationCode)))
                doc.Load(feed)
            End Using
        End Using

        Dim title As XmlNode = doc.SelectSingleNode("/error/title")
        If title IsNot Nothing Then
            Wtitle = title.InnerText
            Throw New Exception("The weather feed answered: " & Wtitle)
        End If

        Dim current As XmlNode = doc.SelectSingleNode("/current_observation")
        Wcountry = current("country").InnerText
        Wtime = current("observation_time").InnerText
        Wdescription = current("weather").InnerText
        temp_f = current("temp_f").InnerText
        temp_c = current("temp_c").InnerText
        WcurrentTemp = If(FarCels = "f", temp_f, temp_c)
        WwindDir = current("wind_dir").InnerText
        WwindSpeed = If(FarCels = "f", current("wind_mph").InnerText & " mph", current("wind_kph").InnerText & " km/h")
        feelslike_string = current("feelslike_string").InnerText
        WHumidity = current("relative_humidity").InnerText
    End Sub

End Module
