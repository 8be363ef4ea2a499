' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    ' Tab control whose pages can be hidden (ELTabPage.Visible = False) and shown again at
    ' their original place. TabPages lists all pages in the order added, hidden or not.
    Public Class ELTab
        Inherits TabControl

        Private ReadOnly _pages As New List(Of ELTabPage)

        Public Shadows ReadOnly Property TabPages As List(Of ELTabPage)
            Get
                Return _pages
            End Get
        End Property

        ' Index (in TabPages) of the selected page, -1 when none.
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _pages.IndexOf(TryCast(SelectedTab, ELTabPage))
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _pages.Count AndAlso MyBase.TabPages.Contains(_pages(value)) Then
                    SelectedTab = _pages(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page = TryCast(e.Control, ELTabPage)
            If page IsNot Nothing AndAlso Not _pages.Contains(page) Then
                page.Owner = Me
                _pages.Add(page)
            End If
        End Sub

        Friend Sub SetPageShown(page As ELTabPage, show As Boolean)
            If Not show Then
                MyBase.TabPages.Remove(page)
            ElseIf Not MyBase.TabPages.Contains(page) Then
                Dim before As Integer = _pages.IndexOf(page)
                MyBase.TabPages.Insert(_pages.FindAll(Function(p) _pages.IndexOf(p) < before AndAlso MyBase.TabPages.Contains(p)).Count, page)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' Hidden pages are not among the controls, so they are disposed here.
            If disposing Then _pages.FindAll(Function(p) Not MyBase.TabPages.Contains(p)).ForEach(Sub(p) p.Dispose())
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public Class ELTabPage
        Inherits TabPage

        Private _shown As Boolean = True

        Friend Property Owner As ELTab

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            MyBase.New(text)
        End Sub

        ' False removes the tab from its ELTab; True puts it back at its original place.
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows Property Visible As Boolean
            Get
                Return _shown
            End Get
            Set(value As Boolean)
                _shown = value
                If Owner IsNot Nothing Then Owner.SetPageShown(Me, value)
            End Set
        End Property

    End Class

End Namespace
