''' <summary>
''' The sign-in dialog of the start: user name and password, checked against Users.
''' </summary>
Public Class SignIn

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The User_ID whose name and password were typed, or 0 when none matches.</summary>
    Friend Function userId() As Integer
        Using conn = ConnectK95()
            Return CInt(If(Scalar(conn, "SELECT User_ID FROM Users WHERE User_Name = @p0 AND User_Password = @p1", txtUserName.Text, txtPassword.Text), 0))
        End Using
    End Function

End Class
