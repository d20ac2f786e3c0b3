' Event data carrying a single WizardVisitor, fixed at construction and exposed read-only for
' handlers.
Namespace Wizard
Public Class FlipEventArgs
    Inherits System.EventArgs

    Private _wizardVisitor As WizardVisitor

    Public Sub New(ByVal visitor As WizardVisitor)
        MyBase.New()
        _wizardVisitor = visitor
    End Sub

    Public ReadOnly Property WizardVisitor() As WizardVisitor
        Get
            Return _wizardVisitor
        End Get
    End Property

End Class
End Namespace
