' Replacement for the CommandBarManager library, which no registry here serves: the bar control
' that hosts command bars. The program docks it, empty, above its chart.
Namespace System.Windows.Forms

    Public Class CommandBarManager
        Inherits Control

    End Class

End Namespace
