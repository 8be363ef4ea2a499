' Small stand-in for the commercial Klik control library, written from how this project calls it.

Namespace Klik.Windows.Forms.v1.EntryLib

    Public Class ELButton
        Inherits Button
    End Class

    Public Class ELRadioButton
        Inherits RadioButton
    End Class

    Public Class ELGroupBox
        Inherits GroupBox
    End Class

    Public Class ELPanel
        Inherits Panel
    End Class

    Public Class ELRichPanel
        Inherits Panel
    End Class

    Public Class ELProgress
        Inherits ProgressBar
    End Class

End Namespace
