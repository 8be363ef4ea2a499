' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' Shows a control centred on top of a form until Close is called.
    Public Class ELModalBox
        Inherits Component

        Private _shown As Control

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub Show(owner As Form, container As Control)
            If Not owner.Controls.Contains(container) Then owner.Controls.Add(container)
            container.Location = New Point(Math.Max(0, (owner.ClientSize.Width - container.Width) \ 2),
                                           Math.Max(0, (owner.ClientSize.Height - container.Height) \ 2))
            container.Visible = True
            container.BringToFront()
            container.Refresh()
            _shown = container
        End Sub

        Public Sub Close()
            If _shown Is Nothing Then Return
            _shown.Visible = False
            _shown = Nothing
        End Sub

    End Class

End Namespace
