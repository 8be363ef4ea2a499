''' <summary>
''' The weather panel against the feed stand-in that .ci/run starts (stubs/weather, at the WeatherUrl
''' setting's address, answering from stubs/weather/weather.xml).
''' </summary>
<TestFixture>
Public Class WeatherTests

    Private main As MainContainer

    <SetUp>
    Public Sub OpenMainWindow()
        FreshDatabase()
        ' Every test starts in Fahrenheit, whatever an earlier test left in FarCels.
        FarCels = "f"
        main = New MainContainer()
        main.Show()
        ' Processes pending window messages before the test acts.
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub CloseMainWindow()
        main.Dispose()
        ' Discards the WeatherUrl change made by StoppedFeedShowsUnableToUpdate, so later tests
        ' reach the feed again.
        K95.My.MySettings.Default.Reload()
    End Sub

    Private Sub UpdateWeather(ByVal code As String, ByVal city As String)
        main.txtWeatherCode.Text = code
        main.txtWeatherCity.Text = city
        main.btnUpdateWeather.PerformClick()
    End Sub

    Private Sub ClickTemperature()
        ' A text box has no PerformClick, so the protected Control.OnClick is invoked by
        ' reflection to raise its Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.txtWeatherTemp, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub UpdateWeatherShowsTheConditionsOfEachCode()
        UpdateWeather("2379574", "Chicago")
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("28°"))
        Assert.That(main.ElRichLabel1.Text, Does.Contain("Chicago 2379574, US").And.Contain("Light Snow, 28°").And.Contain("NW 14 mph").And.Contain("81%"))
        UpdateWeather("2442047", "Los Angeles")
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("64°"))
        Assert.That(main.ElRichLabel1.Text, Does.Contain("Clear, 64°").And.Not.Contain("Snow"))
        ' The last code and city shown are kept in the user settings.
        Assert.That(strUser(9), Iz.EqualTo("2442047"))
        Assert.That(strUser(15), Iz.EqualTo("Los Angeles"))
    End Sub

    <Test>
    Public Sub UnknownCodeShowsItWasNotLocated()
        UpdateWeather("1", "Atlantis")
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("N/A"))
        Assert.That(main.ElRichLabel1.Text, Does.StartWith("Weather for Atlantis,1 was not located."))
    End Sub

    <Test>
    Public Sub EmptyCodeOrCityLeavesThePanel()
        UpdateWeather("2379574", "Chicago")
        Dim shown As String = main.ElRichLabel1.Text
        ' An empty code or city skips the update, so the panel and the temperature still show the
        ' first result.
        UpdateWeather("2442047", "")
        UpdateWeather("", "Los Angeles")
        Assert.That(main.ElRichLabel1.Text, Iz.EqualTo(shown))
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("28°"))
    End Sub

    <Test>
    Public Sub StoppedFeedShowsUnableToUpdate()
        UpdateWeather("1", "Atlantis")
        ' Nothing listens on port 1 of the loopback address, so the next request fails and the
        ' panel reports it.
        K95.My.MySettings.Default("WeatherUrl") = "http://127.0.0.1:1/weather?code={0}"
        UpdateWeather("2379574", "Chicago")
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("N/A"))
        Assert.That(main.ElRichLabel1.Text, Does.StartWith("<strong>Unable to update</strong>"))
    End Sub

    <Test>
    Public Sub UnitIsTheUsersChoiceKeptAndBackAtStart()
        UpdateWeather("2379574", "Chicago")
        ClickTemperature()
        Assert.That(strUser(16), Iz.EqualTo("c"))
        ' 28 °F is (28 − 32) × 5 / 9 ≈ −2.2 °C, shown as -2°, and 14 mph is about 22.5 km/h, shown
        ' as 23.
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("-2°"))
        Assert.That(main.ElRichLabel1.Text, Does.Contain("Light Snow, -2°").And.Contain("NW 23 km/h"))
        ClickTemperature()
        Assert.That(main.txtWeatherTemp.Text, Iz.EqualTo("28°"))

        ' The unit stored for the user overrides FarCels when a new window is shown.
        strUser(16) = "c"
        FarCels = "f"
        Using again As New MainContainer()
            again.Show()
            Application.DoEvents()
            Assert.That(FarCels, Iz.EqualTo("c"))
        End Using
    End Sub

    <Test>
    Public Sub CityNotFoundSetsTheTitleAndThrows()
        ' An unknown code both throws and leaves City not found in Wtitle; the next good call
        ' clears it.
        Assert.Throws(Of Exception)(Sub() getWeatherForNow("1", "Atlantis"))
        Assert.That(Wtitle, Iz.EqualTo("City not found"))
        getWeatherForNow("2357536", "Austin")
        Assert.That(Wtitle, Iz.Empty)
        ' 55 °F converts to (55 − 32) × 5 / 9 ≈ 12.8 °C, which appears as 13.
        Assert.That({temp_f, temp_c, feelslike_string}, Iz.EqualTo({"55", "13", "55 F (13 C)"}))
    End Sub

End Class
