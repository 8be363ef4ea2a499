Partial Public Class MainContainer

    ''' <summary>
    ''' The File, Tools, View, GPS and Help buttons open the menu that InitializeComponent gives
    ''' each of them, just below the button.
    ''' </summary>
    Private Sub menuButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFile.Click, btnTools.Click, btnView.Click, btnGps.Click, btnHelp.Click
        Dim menuButton As Control = CType(sender, Control)
        menuButton.ContextMenuStrip.Show(menuButton, New Point(0, menuButton.Height))
    End Sub

End Class
