Namespace Wizard
''' <summary>
''' A page of a Wizard shown in a WizardDialog. It keeps its title, image, description, messages
''' and completion, and when it is the current page it tells the container to show a change.
''' A page starts incomplete.
''' </summary>
Public Class WizardPage
    Inherits UserControl
    Implements IWizardPage, IMessageProvider

    ''' <summary>
    ''' Holds the wizard passed in by Wizard's setter; while it is Nothing, NextPage, Visitor and
    ''' IsCurrentPage all give their empty answers and no change reaches a container.
    ''' </summary>
    Private _wizard As IWizard
    Private _previousPage As IWizardPage
    ''' <summary>
    ''' Because this starts False, CanFlipToNextPage is also False until SetPageComplete(True) is
    ''' called.
    ''' </summary>
    Private _isPageComplete As Boolean = False
    Private _title As String
    Private _image As Image
    Private _description As String
    Private _message As String
    Private _messageType As MessageType = MessageType.TYPE_NONE
    Private _errorMessage As String

    ''' <summary>
    ''' Raised when the container shows this page moving forward, and for the starting page.
    ''' </summary>
    Public Event NextFlipped(ByVal sender As Object, ByVal e As FlipEventArgs)
    ''' <summary>
    ''' Raised when the container shows this page moving back.
    ''' </summary>
    Public Event PreviousFlipped(ByVal sender As Object, ByVal e As FlipEventArgs)

    Public Property Wizard() As IWizard Implements IWizardPage.Wizard
        Get
            Return _wizard
        End Get
        Set(ByVal Value As IWizard)
            _wizard = Value
        End Set
    End Property

    ''' <summary>
    ''' The interface's Visible is routed straight to the control's own Visible, so a wizard that
    ''' hides a page through IWizardPage hides the actual control.
    ''' </summary>
    Private Property PageVisible() As Boolean Implements IWizardPage.Visible
        Get
            Return Me.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' The name the wizard sees is the control's Name, so two pages with the same control name
    ''' cannot be told apart through IWizardPage.Name.
    ''' </summary>
    Private ReadOnly Property PageName() As String Implements IWizardPage.Name
        Get
            Return Me.Name
        End Get
    End Property

    Public ReadOnly Property IsPageComplete() As Boolean Implements IWizardPage.IsPageComplete
        Get
            Return _isPageComplete
        End Get
    End Property

    ''' <summary>
    ''' The flag is always stored, but only the page now shown asks the container to refresh its
    ''' buttons.
    ''' </summary>
    Public Sub SetPageComplete(ByVal complete As Boolean)
        _isPageComplete = complete
        If IsCurrentPage() Then _wizard.Container.UpdateButtons()
    End Sub

    Public ReadOnly Property CanFlipToNextPage() As Boolean Implements IWizardPage.CanFlipToNextPage
        Get
            ' Both checks must pass, so the last page, whose NextPage is Nothing, gives False even
            ' when it is complete. NextPage asks the wizard again on each read.
            Return IsPageComplete AndAlso NextPage IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' The page this one was reached from, else the one before it in the wizard.
    ''' </summary>
    Public Property PreviousPage() As IWizardPage Implements IWizardPage.PreviousPage
        Get
            ' A stored page wins. With no stored page and no wizard this returns Nothing.
            ' Otherwise the wizard's own order decides.
            If _previousPage IsNot Nothing Or _wizard Is Nothing Then Return _previousPage
            Return _wizard.GetPreviousPage(Me)
        End Get
        Set(ByVal Value As IWizardPage)
            _previousPage = Value
        End Set
    End Property

    Public ReadOnly Property NextPage() As IWizardPage Implements IWizardPage.NextPage
        Get
            ' Without a wizard there is no next page, which also makes CanFlipToNextPage False.
            If _wizard Is Nothing Then Return Nothing
            Return _wizard.GetNextPage(Me)
        End Get
    End Property

    Public Property Title() As String Implements IWizardPage.Title
        Get
            Return _title
        End Get
        Set(ByVal Value As String)
            _title = Value
            ' Title, Image and Description all refresh the same title bar, and only for the page
            ' being shown.
            If IsCurrentPage() Then _wizard.Container.UpdateTitleBar()
        End Set
    End Property

    Public Property Image() As Image Implements IWizardPage.Image
        Get
            Return _image
        End Get
        Set(ByVal Value As Image)
            _image = Value
            If IsCurrentPage() Then _wizard.Container.UpdateTitleBar()
        End Set
    End Property

    Public Property Description() As String Implements IWizardPage.Description
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
            If IsCurrentPage() Then _wizard.Container.UpdateTitleBar()
        End Set
    End Property

    Public ReadOnly Property Message() As String Implements IWizardPage.Message
        Get
            Return _message
        End Get
    End Property

    Public ReadOnly Property MessageType() As MessageType Implements IMessageProvider.MessageType
        Get
            Return _messageType
        End Get
    End Property

    Public Sub SetMessage(ByVal newMessage As String)
        ' This overload resets the type to TYPE_NONE. A page that earlier set a warning loses that
        ' type when it sets plain text this way.
        SetMessage(newMessage, MessageType.TYPE_NONE)
    End Sub

    Public Sub SetMessage(ByVal newMessage As String, ByVal newType As MessageType)
        _message = newMessage
        _messageType = newType
        ' Text and type are stored before the single UpdateMessage call, so the container reads
        ' both new values together.
        If IsCurrentPage() Then _wizard.Container.UpdateMessage()
    End Sub

    ''' <summary>
    ''' Nothing clears the error. While set, the container shows it in place of the message.
    ''' </summary>
    Public Property ErrorMessage() As String Implements IWizardPage.ErrorMessage
        Get
            Return _errorMessage
        End Get
        Set(ByVal Value As String)
            _errorMessage = Value
            If IsCurrentPage() Then _wizard.Container.UpdateMessage()
        End Set
    End Property

    Public Sub FlipNext() Implements IWizardPage.FlipNext
        ' The event carries the wizard's shared visitor, so handlers can read or fill in the data
        ' gathered by earlier pages. It is Nothing when the page has no wizard.
        RaiseEvent NextFlipped(Me, New FlipEventArgs(Visitor()))
    End Sub

    Public Sub FlipPrevious() Implements IWizardPage.FlipPrevious
        RaiseEvent PreviousFlipped(Me, New FlipEventArgs(Visitor()))
    End Sub

    Private Function Visitor() As WizardVisitor
        If _wizard Is Nothing Then Return Nothing
        Return _wizard.WizardVisitor
    End Function

    ''' <summary>
    ''' This compares by reference against the container's current page. It gives False until the
    ''' page belongs to a wizard that has a container, so setters used earlier only store their
    ''' values.
    ''' </summary>
    Private Function IsCurrentPage() As Boolean
        Return _wizard IsNot Nothing AndAlso _wizard.Container IsNot Nothing AndAlso _
            _wizard.Container.GetCurrentPage() Is Me
    End Function

End Class
End Namespace
