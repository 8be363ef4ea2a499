' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.NavigationLib

    ' Shows a small topmost notice window at the bottom right of the screen.
    <DefaultEvent("ContentClick")>
    Public Class NLAlert
        Inherits Component

        Private _active As NLAlertWindow

        Public Event ContentClick(sender As Object, e As NLAlertEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ' The alert window currently shown, Nothing when none is.
        <Browsable(False)>
        Public ReadOnly Property ActiveItem As NLAlertWindow
            Get
                Return _active
            End Get
        End Property

        Public Sub Show(caption As String, text As String)
            If _active IsNot Nothing Then _active.Close()
            Dim w As New NLAlertWindow(caption, text)
            AddHandler w.ContentClicked, Sub() RaiseEvent ContentClick(Me, New NLAlertEventArgs())
            AddHandler w.FormClosed, Sub()
                                         If _active Is w Then _active = Nothing
                                     End Sub
            _active = w
            w.Show()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _active IsNot Nothing Then _active.Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public Class NLAlertWindow
        Inherits Form

        Friend Event ContentClicked As EventHandler

        Friend Sub New(caption As String, text As String)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.Manual
            BackColor = SystemColors.Info
            ForeColor = SystemColors.InfoText
            Padding = New Padding(8)
            Size = New Size(280, 110)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Location = New Point(area.Right - Width - 8, area.Bottom - Height - 8)

            Dim body As New Label With {.Text = text, .Dock = DockStyle.Fill, .Cursor = Cursors.Hand}
            Dim title As New Label With {.Text = caption, .Dock = DockStyle.Top, .Height = 22,
                                         .Font = New Font(Font, FontStyle.Bold)}
            Dim closeBox As New Label With {.Text = "x", .AutoSize = True, .Cursor = Cursors.Hand}
            closeBox.Location = New Point(Width - 20, 4)
            AddHandler body.Click, Sub() RaiseEvent ContentClicked(Me, EventArgs.Empty)
            AddHandler closeBox.Click, Sub() Close()
            Controls.Add(closeBox)
            Controls.Add(body)
            Controls.Add(title)
            closeBox.BringToFront()
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawRectangle(SystemPens.WindowFrame, 0, 0, Width - 1, Height - 1)
        End Sub

    End Class

    Public Class NLAlertEventArgs
        Inherits EventArgs
    End Class

End Namespace
