' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' Renders simple markup with word wrap: <b>, <strong>, <u>, <br>,
    ' <font forecolor= fontsize=> and <a href=...> links. Other tags are ignored.
    <DefaultEvent("LinkClick")>
    Public Class ELRichLabel
        Inherits Control

        ' A run of text in one style; Bounds is set when laid out.
        Private Class Box
            Public Text, Href As String
            Public Font As Font
            Public Color As Color
            Public Bounds As Rectangle
        End Class

        Private Shared ReadOnly TagRegex As New Regex("<(/?)(\w+)([^>]*)>|<|[^<]+")
        Private Shared ReadOnly AttrRegex As New Regex("(\w+)\s*=\s*(?:'([^']*)'|""([^""]*)""|([^\s>]+))")
        Private Shared ReadOnly WordRegex As New Regex("\S+\s*|\s+")
        Private Const Flags As TextFormatFlags = TextFormatFlags.NoPadding Or TextFormatFlags.NoPrefix

        Private ReadOnly _runs As New List(Of Box)    ' a run with Text Nothing is a line break
        Private ReadOnly _fonts As New List(Of Font)   ' fonts made for tags
        Private _boxes As New List(Of Box)            ' laid out by the last paint

        Public Event LinkClick(sender As Object, e As RichLabel.LinkClickEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Parse()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            Parse()
            MyBase.OnFontChanged(e)
        End Sub

        Private Sub Parse()
            _runs.Clear()
            _fonts.ForEach(Sub(f) f.Dispose())
            _fonts.Clear()
            Dim stack As New Stack(Of Box)
            stack.Push(New Box With {.Font = Font})
            For Each m As Match In TagRegex.Matches(If(Text, ""))
                Dim name As String = m.Groups(2).Value.ToLowerInvariant()
                Dim top As Box = stack.Peek()
                Dim s As New Box With {.Font = top.Font, .Color = top.Color, .Href = top.Href}
                If Not m.Groups(2).Success Then
                    s.Text = m.Value.Replace(vbCr, "").Replace(vbLf, " ")
                    _runs.Add(s)
                ElseIf name = "br" Then
                    _runs.Add(New Box())
                ElseIf Array.IndexOf({"b", "strong", "u", "font", "a"}, name) < 0 Then
                    Continue For
                ElseIf m.Groups(1).Value = "/" Then
                    If stack.Count > 1 Then stack.Pop()
                Else
                    Dim attrs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    For Each a As Match In AttrRegex.Matches(m.Groups(3).Value)
                        attrs(a.Groups(1).Value) = a.Groups(2).Value & a.Groups(3).Value & a.Groups(4).Value
                    Next
                    Dim v As String = Nothing, size As Single = top.Font.Size, style As FontStyle = top.Font.Style
                    If name = "b" OrElse name = "strong" Then style = style Or FontStyle.Bold
                    If name = "u" Then style = style Or FontStyle.Underline
                    If name = "a" Then
                        attrs.TryGetValue("href", v)
                        s.Href = If(v, "")
                        s.Color = Color.Blue
                        style = style Or FontStyle.Underline
                    End If
                    If name = "font" AndAlso attrs.TryGetValue("forecolor", v) AndAlso Color.FromName(v).IsKnownColor Then
                        s.Color = Color.FromName(v)
                    End If
                    Dim n As Single
                    If name = "font" AndAlso attrs.TryGetValue("fontsize", v) AndAlso
                       Single.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) AndAlso n > 0 Then size = n
                    If size <> top.Font.Size OrElse style <> top.Font.Style Then
                        s.Font = New Font(Font.FontFamily, size, style)
                        _fonts.Add(s.Font)
                    End If
                    stack.Push(s)
                End If
            Next
            Invalidate()
        End Sub

        ' Places the runs word by word, wrapping at the control's width.
        Private Function PlaceWords(g As Graphics) As List(Of Box)
            Dim result As New List(Of Box), line As New List(Of Box)
            Dim x As Integer = 0, y As Integer = 0, lineHeight As Integer = Font.Height
            Dim flush = Sub()
                            For Each b In line
                                b.Bounds.Y = y + lineHeight - b.Bounds.Height
                            Next
                            result.AddRange(line)
                            line.Clear()
                            y += lineHeight
                            x = 0
                            lineHeight = Font.Height
                        End Sub
            For Each run In _runs
                If run.Text Is Nothing Then flush()
                If run.Text Is Nothing Then Continue For
                ' Trailing spaces are measured apart, as some renderers ignore them.
                Dim space As Integer = TextRenderer.MeasureText(g, "x x", run.Font, Size.Empty, Flags).Width -
                                       TextRenderer.MeasureText(g, "xx", run.Font, Size.Empty, Flags).Width
                For Each w As Match In WordRegex.Matches(run.Text)
                    Dim word As String = w.Value.TrimEnd()
                    If word = "" AndAlso x = 0 Then Continue For
                    Dim sz As Size = TextRenderer.MeasureText(g, If(word = "", " ", word), run.Font, Size.Empty, Flags)
                    If word = "" Then sz.Width = 0
                    If word <> "" AndAlso x > 0 AndAlso x + sz.Width > ClientSize.Width Then flush()
                    sz.Width += space * (w.Value.Length - word.Length)
                    line.Add(New Box With {.Text = word, .Font = run.Font, .Color = If(run.Color.IsEmpty, ForeColor, run.Color),
                                           .Href = run.Href, .Bounds = New Rectangle(x, 0, sz.Width, sz.Height)})
                    x += sz.Width
                    lineHeight = Math.Max(lineHeight, sz.Height)
                Next
            Next
            flush()
            Return result
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            _boxes = PlaceWords(e.Graphics)
            For Each b In _boxes
                TextRenderer.DrawText(e.Graphics, b.Text, b.Font, b.Bounds.Location, b.Color, Flags)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            Dim link As Box = _boxes.Find(Function(b) b.Href IsNot Nothing AndAlso b.Bounds.Contains(e.Location))
            If link IsNot Nothing Then RaiseEvent LinkClick(Me, New RichLabel.LinkClickEventArgs(link.Href))
            MyBase.OnMouseClick(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _fonts.ForEach(Sub(f) f.Dispose())
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

Namespace Klik.Windows.Forms.v1.EntryLib.RichLabel

    Public Class LinkClickEventArgs
        Inherits EventArgs

        Public Sub New(href As String)
            Me.HRef = href
        End Sub

        Public ReadOnly Property HRef As String

    End Class

End Namespace
