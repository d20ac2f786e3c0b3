Namespace Wizard
''' <summary>
''' One page of an IWizard, as the wizard and its container see it.
''' </summary>
Public Interface IWizardPage
    Property Wizard() As IWizard
    Property Visible() As Boolean
    ReadOnly Property Name() As String
    ReadOnly Property IsPageComplete() As Boolean
    ReadOnly Property CanFlipToNextPage() As Boolean
    Property PreviousPage() As IWizardPage
    ReadOnly Property NextPage() As IWizardPage
    ReadOnly Property Title() As String
    ReadOnly Property Image() As Image
    ReadOnly Property Description() As String
    ReadOnly Property Message() As String
    ReadOnly Property ErrorMessage() As String
    Sub FlipNext()
    Sub FlipPrevious()
End Interface
End Namespace
