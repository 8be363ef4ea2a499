' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' Panel that paints a centred, semi-transparent background image.
    Public Class ELContainer
        Inherits Panel

        Private ReadOnly _style As ImageStyle

        Public Sub New()
            _style = New ImageStyle(Me)
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property BackgroundImageStyle As ImageStyle
            Get
                Return _style
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim img As Image = _style.Image
            If img Is Nothing OrElse _style.Alpha <= 0 Then Return
            Try
                Dim sz As Size = If(_style.ImageSize.IsEmpty, img.Size, _style.ImageSize)
                Dim r As New Rectangle((ClientSize.Width - sz.Width) \ 2, (ClientSize.Height - sz.Height) \ 2, sz.Width, sz.Height)
                Dim cm As New ColorMatrix()
                cm.Matrix33 = _style.Alpha / 255.0F
                Using attrs As New ImageAttributes()
                    attrs.SetColorMatrix(cm)
                    e.Graphics.DrawImage(img, r, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attrs)
                End Using
            Catch ex As ArgumentException
                ' The image was disposed by its owner; nothing to draw.
            End Try
        End Sub

    End Class

    Public Class ImageStyle

        Private ReadOnly _owner As Control
        Private _image As Image
        Private _imageSize As Size
        Private _alpha As Integer = 255
        Private _filterColor As Color = Color.Empty

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property ImageSize As Size
            Get
                Return _imageSize
            End Get
            Set(value As Size)
                _imageSize = value
                _owner.Invalidate()
            End Set
        End Property

        ' 0 = invisible, 255 = opaque.
        Public Property Alpha As Integer
            Get
                Return _alpha
            End Get
            Set(value As Integer)
                _alpha = Math.Max(0, Math.Min(255, value))
                _owner.Invalidate()
            End Set
        End Property

        Public Property FilterColor As Color
            Get
                Return _filterColor
            End Get
            Set(value As Color)
                _filterColor = value
                _owner.Invalidate()
            End Set
        End Property

    End Class

End Namespace
