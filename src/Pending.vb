'Bare declarations of what later issues fill; each issue removes its own part.
Imports Klik.Windows.Forms.v1.EntryLib

'Issue 6: the maintenance screens.
Public Class profiles
    Inherits Form
    Friend ElTab1 As New ELTab
End Class
Public Class Settings
    Inherits Form
End Class
Public Class listMaint
    Inherits Form
End Class
Public Class LinksManager
    Inherits Form
End Class
Public Class NameBase
    Inherits Form
End Class
Public Class Viewer
    Inherits Form
End Class
Public Class K9Exp
    Inherits Form
End Class
