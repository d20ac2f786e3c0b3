Namespace Wizard
''' <summary>
''' The data a wizard's pages share and fill in. Callers inherit it to carry their own values.
''' </summary>
<Serializable()> _
Public Class WizardVisitor
End Class
End Namespace
