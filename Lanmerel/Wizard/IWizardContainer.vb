Namespace Wizard
''' <summary>
''' What shows a wizard's pages. Pages call the Update members when what they show changes.
''' </summary>
Public Interface IWizardContainer
    Function GetCurrentPage() As Object
    Sub ShowPage(ByVal page As IWizardPage)
    Sub UpdateButtons()
    Sub UpdateMessage()
    Sub UpdateTitleBar()
    Sub UpdateWindowTitle()
End Interface
End Namespace
