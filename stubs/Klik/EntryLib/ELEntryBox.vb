' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' A text box with a small "..." button on its right.
    <DefaultEvent("ButtonClick")>
    Public Class ELEntryBox
        Inherits UserControl

        Private ReadOnly _box As New TextBox()
        Private ReadOnly _button As New Button()

        Public Event ButtonClick(sender As Object, e As ELEntryBoxButtonClickEventArgs)

        Public Sub New()
            _box.Dock = DockStyle.Fill
            _button.Text = "..."
            _button.Dock = DockStyle.Right
            _button.Width = 24
            Controls.Add(_box)
            Controls.Add(_button)
            Height = _box.PreferredHeight
            AddHandler _box.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler _button.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ELEntryBoxButtonClickEventArgs())
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always),
         DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property

        <Browsable(False)>
        Public ReadOnly Property TextBox As TextBox
            Get
                Return _box
            End Get
        End Property

    End Class

    Public Class ELEntryBoxButtonClickEventArgs
        Inherits EventArgs
    End Class

End Namespace
