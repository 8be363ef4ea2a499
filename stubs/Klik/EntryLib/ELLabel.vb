' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    Public Class ELLabel
        Inherits Label

        Private ReadOnly _textStyle As LabelTextStyle
        Private ReadOnly _imageStyle As LabelImageStyle

        Public Sub New()
            AutoSize = False
            _textStyle = New LabelTextStyle(Me)
            _imageStyle = New LabelImageStyle(Me)
        End Sub

        ' <br> in the text is a line break; no other markup is read.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = If(value, "").Replace("<br>", vbCrLf)
            End Set
        End Property

        Public ReadOnly Property TextStyle As LabelTextStyle
            Get
                Return _textStyle
            End Get
        End Property

        Public ReadOnly Property ForegroundImageStyle As LabelImageStyle
            Get
                Return _imageStyle
            End Get
        End Property

    End Class

    Public Class LabelTextStyle

        Private ReadOnly _owner As Label

        Friend Sub New(owner As Label)
            _owner = owner
        End Sub

        Public Property Font As Font
            Get
                Return _owner.Font
            End Get
            Set(value As Font)
                _owner.Font = value
            End Set
        End Property

    End Class

    Public Class LabelImageStyle

        Private ReadOnly _owner As Label

        Friend Sub New(owner As Label)
            _owner = owner
        End Sub

        ' The image sits on the left, the text on the right.
        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
                _owner.ImageAlign = ContentAlignment.MiddleLeft
                If value IsNot Nothing Then _owner.TextAlign = ContentAlignment.MiddleRight
            End Set
        End Property

    End Class

End Namespace
