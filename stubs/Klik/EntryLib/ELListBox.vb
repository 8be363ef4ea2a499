' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' List box whose items show a bold text line and an optional smaller description line.
    Public Class ELListBox
        Inherits ListBox


        Public Sub New()
            DrawMode = DrawMode.OwnerDrawVariable
        End Sub

        Public Property ItemForeColor As Color = SystemColors.ControlText

        Public Property DescriptionForeColor As Color = Color.Gray

        ' Key of the selected ELListBoxItem, Nothing when none is selected.
        <Browsable(False)>
        Public ReadOnly Property SelectedKey As Object
            Get
                Return TryCast(SelectedItem, ELListBoxItem)?.Key
            End Get
        End Property

        Private Function Description(index As Integer) As String
            Return If(TryCast(Items(index), ELListBoxItem)?.Description, "")
        End Function

        Private Function SmallFont() As Font
            Return New Font(Font.FontFamily, Font.Size * 0.85F)
        End Function

        Protected Overrides Sub OnMeasureItem(e As MeasureItemEventArgs)
            e.ItemHeight = Font.Height + 2
            If Description(e.Index) <> "" Then
                Using f = SmallFont()
                    e.ItemHeight += f.Height
                End Using
            End If
            MyBase.OnMeasureItem(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim selected As Boolean = (e.State And DrawItemState.Selected) <> 0
                Dim flags = TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
                Dim r As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 1, e.Bounds.Width - 4, Font.Height)
                Using bold As New Font(Font, FontStyle.Bold), small = SmallFont()
                    TextRenderer.DrawText(e.Graphics, Convert.ToString(Items(e.Index)), bold, r,
                                          If(selected, SystemColors.HighlightText, ItemForeColor), flags)
                    r = New Rectangle(r.X, r.Bottom, r.Width, small.Height)
                    TextRenderer.DrawText(e.Graphics, Description(e.Index), small, r,
                                          If(selected, SystemColors.HighlightText, DescriptionForeColor), flags)
                End Using
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

    End Class

    Public Class ELListBoxItem

        Public Sub New()
        End Sub

        Public Sub New(key As Object, text As String, description As String)
            Me.Key = key
            Me.Text = text
            Me.Description = description
        End Sub

        Public Property Key As Object
        Public Property Text As String
        Public Property Description As String

        Public Overrides Function ToString() As String
            Return Text
        End Function

    End Class

End Namespace
