Namespace Wizard
''' <summary>
''' A wizard: an ordered set of pages shown by an IWizardContainer, with the shared visitor the
''' pages fill in.
''' </summary>
Public Interface IWizard
    Sub AddPage(ByVal page As IWizardPage)
    Sub AddPages()
    ReadOnly Property CanFinish() As Boolean
    Sub CreatePageControls()
    Function GetNextPage(ByVal page As IWizardPage) As IWizardPage
    Function GetPage(ByVal pageName As String) As IWizardPage
    Function GetPages() As IWizardPage()
    Function GetPreviousPage(ByVal page As IWizardPage) As IWizardPage
    Function GetStartingPage() As IWizardPage
    ReadOnly Property NeedsPreviousAndNextButtons() As Object
    ReadOnly Property NeedsProgressMonitor() As Boolean
    ReadOnly Property PageCount() As Integer
    Function PerformFinish() As Boolean
    Function PerformCancel() As Boolean
    Property WindowTitle() As String
    Property DefaultPageImage() As Image
    Property Control() As Control
    Property Container() As IWizardContainer
    Property WizardVisitor() As WizardVisitor
End Interface
End Namespace
