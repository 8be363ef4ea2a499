''' <summary>
''' The main window's data set component. The screens fill their own tables, so it holds none.
''' </summary>
Public Class K95DataSet
    Inherits DataSet
End Class
