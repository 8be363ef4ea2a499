''' <summary>
''' The weather panel's own handlers: Update Weather, the °F/°C choice (a click on the temperature)
''' and the refresh when the window is first shown.
''' </summary>
Partial Public Class MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the user's unit back from strUser(16); once every Shown handler has put the saved code
    ''' and city back into their fields, the panel is refreshed when it is shown.
    ''' </summary>
    Private Sub weatherPanel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If strUser(16) = "f" Or strUser(16) = "c" Then FarCels = strUser(16)
        ToolTip1.SetToolTip(txtWeatherTemp, "Click to switch between °F and °C")
        If blnUser(42) Then BeginInvoke(New MethodInvoker(AddressOf refreshWeather))
    End Sub

    ''' <summary>Keeps the code and the city in the user's slots and refreshes the panel.</summary>
    Private Sub btnUpdateWeather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateWeather.Click
        strUser(9) = txtWeatherCode.Text
        strUser(15) = txtWeatherCity.Text
        Me.Cursor = Cursors.WaitCursor
        refreshWeather()
    End Sub

    ''' <summary>A click on the temperature switches between °F and °C, keeps the choice and refreshes.</summary>
    Private Sub txtWeatherTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeatherTemp.Click
        FarCels = If(FarCels = "f", "c", "f")
        strUser(16) = FarCels
        Me.Cursor = Cursors.WaitCursor
        refreshWeather()
    End Sub

End Class
