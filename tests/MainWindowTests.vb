''' <summary>
''' Checks by reflection that every ToolStripMenuItem field of the main window is created, has text
''' and is owned by a menu, and that two buttons carry their context menus; requiring more than
''' fifty fields keeps an empty field search from passing.
''' </summary>
<TestFixture>
Public Class MainWindowTests

    <Test>
    Public Sub MainWindowHoldsEveryMenuItemInAMenu()
        FreshDatabase()
        Using main As New MainContainer()
            Dim items = main.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).
                Where(Function(f) f.FieldType Is GetType(ToolStripMenuItem)).ToList()
            Assert.That(items.Count, Iz.GreaterThan(50))
            For Each field In items
                Dim item As ToolStripMenuItem = CType(field.GetValue(main), ToolStripMenuItem)
                Assert.That(item, Iz.Not.Null, field.Name)
                Assert.That(item.Owner, Iz.Not.Null, field.Name & " sits in no menu")
                Assert.That(item.Text, Iz.Not.Empty, field.Name)
            Next
            Assert.That(main.btnFile.ContextMenuStrip, Iz.SameAs(main.ContextFile))
            Assert.That(main.btnGps.ContextMenuStrip, Iz.SameAs(main.GPSMenuStrip1))
        End Using
    End Sub

End Class
