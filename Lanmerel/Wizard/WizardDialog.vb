Imports Lanmerel.Dialog

Namespace Wizard
''' <summary>
''' Wizard window that shows one page of the current wizard at a time and keeps a stack of nested
''' wizards so that Finish can complete all of them.
''' </summary>
Public Class WizardDialog
    Inherits Lanmerel.Dialog.Dialog
    Implements IWizardContainer

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します
    End Sub

    Private wizard As IWizard
    Private createdWizards As New ArrayList
    Private nestedWizards As New ArrayList
    Private currentPage As IWizardPage = Nothing
    Private activeRunningOperations As Long = 0
    Private pageMessage As String
    Private pageMessageType As MessageType
    Private pageDescription As String
    Private isMovingToPreviousPage As Boolean = False
    Private errorMessage As String
    Private message As String = ""
    Private messageImage As Image
    Private errorMessageImage As Image
    Private informationMessageImage As Bitmap
    Private warningMessageImage As Bitmap
    Private showingError As Boolean = False

    ''' <summary>
    ''' The load handler dereferences wizard, so with the parameterless constructor SetWizard must
    ''' be called before the form is shown.
    ''' </summary>
    Public Sub New(ByVal newWizard As IWizard)
        Me.New()
        SetWizard(newWizard)
    End Sub

    ''' <summary>
    ''' Pages must be added before the starting page is requested.
    ''' </summary>
    Private Sub WizardDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        backButton.Tag = IDialogConstants.ButtonType.TYPE_BACK
        nextButton.Tag = IDialogConstants.ButtonType.TYPE_NEXT
        finishButton.Tag = IDialogConstants.ButtonType.TYPE_FINISH
        cancelButton2.Tag = IDialogConstants.ButtonType.TYPE_CANCEL
        ' As the form's CancelButton this button would close a modal dialog on its own before
        ' CancelPressed can ask the wizard, so it only reports the press.
        cancelButton2.DialogResult = DialogResult.None
        wizard.AddPages()

        Dim stream As System.IO.Stream
        Dim asm As System.Reflection.Assembly
        asm = System.Reflection.Assembly.GetExecutingAssembly()

        stream = asm.GetManifestResourceStream("message_error.gif")
        errorMessageImage = New Bitmap(stream)

        stream = asm.GetManifestResourceStream("message_info.gif")
        informationMessageImage = New Bitmap(stream)

        stream = asm.GetManifestResourceStream("message_warning.gif")
        warningMessageImage = New Bitmap(stream)

        ' パネル追加のとき、ShowStartingPageが配置次第となる
        ' The icons are loaded first, so the starting page's message shows with its icon.
        ShowStartingPage()
    End Sub

    Public Overridable Sub SetWizard(ByVal newWizard As IWizard)
        wizard = newWizard
        wizard.Control = titledDialogArea  ' page will be created within this area
        wizard.Container = Me
        ' nestedWizards is a stack whose last entry is always the current wizard. A wizard seen
        ' for the first time is pushed. A known wizard that sits just below the top is treated as
        ' a return to the parent, and the top is popped. Otherwise the known wizard is pushed
        ' again. Example: [A, B] with SetWizard(A) gives [A]; then SetWizard(B) gives [A, B].
        If (Not (createdWizards.Contains(wizard))) Then
            createdWizards.Add(wizard)
            nestedWizards.Add(wizard)
        Else
            Dim h As Integer = nestedWizards.Count

            If h >= 2 AndAlso nestedWizards.Item(h - 2) Is wizard Then
                nestedWizards.RemoveAt(h - 1)
            Else
                nestedWizards.Add(wizard)
            End If
        End If
    End Sub

    Private Sub ShowStartingPage()
        currentPage = wizard.GetStartingPage()
        If (currentPage Is Nothing) Then
            Return
        End If
        currentPage.FlipNext()
        currentPage.Visible = True
        UpdateDialog()
    End Sub

    Public Function GetCurrentPage() As Object Implements IWizardContainer.GetCurrentPage
        Return currentPage
    End Function

    Public Sub ShowPage(ByVal page As IWizardPage) Implements IWizardContainer.ShowPage
        If (page Is Nothing Or page Is currentPage) Then
            Return
        End If

        ' isMovingToPreviousPage is one-shot. It is reset only once this point is reached, so it
        ' stays set if the guard above returns early.
        If (Not (isMovingToPreviousPage)) Then
            ' moving to next page
            page.PreviousPage = currentPage
            page.FlipNext()
        Else
            isMovingToPreviousPage = False

            ' moving to previous page
            page.FlipPrevious()
        End If
        updateForPage(page)
    End Sub

    Private Sub updateForPage(ByVal page As IWizardPage)
        ' The wizard is switched before currentPage changes, because UpdateDialog reads the window
        ' title, CanFinish and the default image from it.
        If (wizard IsNot page.Wizard) Then
            SetWizard(page.Wizard)
        End If

        ' remember the last page
        Dim lastPage As IWizardPage = currentPage
        currentPage = page

        ' make the new page visible
        currentPage.Visible = True

        ' Hide the old page after making the new page visible
        ' to prevent a "flash".
        If (Not IsNothing(lastPage)) Then
            lastPage.Visible = False
        End If

        ' update the dialog controls
        UpdateDialog()
    End Sub

    Protected Overridable Sub UpdateDialog()
        UpdateWindowTitle()
        UpdateTitleBar()
        UpdateButtons()
    End Sub

    Public Sub UpdateWindowTitle() Implements IWizardContainer.UpdateWindowTitle
        Dim title As String = wizard.WindowTitle
        If (title Is Nothing) Then
            title = ""
        End If

        ' Set the window (aka "shell") title
        Me.Text = title
    End Sub

    Public Sub UpdateTitleBar() Implements IWizardContainer.UpdateTitleBar
        Dim pageTitle As String

        ' Set the wizard dialogs title area
        If (Not (currentPage Is Nothing)) Then
            pageTitle = currentPage.Title
        End If

        If (pageTitle Is Nothing) Then
            pageTitle = ""
        End If
        SetTitle(pageTitle)
        If (Not (currentPage Is Nothing)) Then
            If (Not (currentPage.Image Is Nothing)) Then
                TitleImage = currentPage.Image
            Else
                ' When the page has no image of its own, the wizard's default page image is used.
                TitleImage = wizard.DefaultPageImage
            End If
        End If

        ' set the message to the wizard description
        ' if an error message is showing, replace the message with it
        UpdateDescriptionMessage()
        UpdateMessage()
    End Sub

    Public Sub UpdateButtons() Implements IWizardContainer.UpdateButtons
        Dim canFlipToNextPage As Boolean = False
        Dim canFinish As Boolean = wizard.CanFinish

        ' Set visibility and enabled state for the standard buttons
        If (backButton IsNot Nothing) Then
            ' This assumes currentPage is not Nothing. ShowStartingPage returns before
            ' UpdateDialog when there is no starting page.
            backButton.Enabled = (Not (currentPage.PreviousPage Is Nothing))

        End If
        If (Not (nextButton Is Nothing)) Then
            canFlipToNextPage = currentPage.CanFlipToNextPage
            nextButton.Enabled = canFlipToNextPage
        End If

        ' finish button is either next or finish
        finishButton.Enabled = canFinish

        ' Enter advances only when Next is possible and Finish is not. In every other case Enter
        ' goes to Finish.
        If (canFlipToNextPage And Not (canFinish)) Then
            Me.AcceptButton = nextButton
        Else
            Me.AcceptButton = finishButton
        End If
    End Sub

    Private Sub UpdateDescriptionMessage()
        ' update the description in case the page has changed
        pageDescription = currentPage.Description

        ' use the page description only if there is no page
        ' message and the dialog does not have an error message
        If (pageMessage Is Nothing) Then
            SetMessage(currentPage.Description)
        End If
    End Sub

    Public Sub UpdateMessage() Implements IWizardContainer.UpdateMessage
        If (currentPage Is Nothing) Then
            Return
        End If
        pageMessage = currentPage.Message
        If (Not (pageMessage Is Nothing) And TypeOf currentPage Is IMessageProvider) Then
            pageMessageType = CType(currentPage, IMessageProvider).MessageType
        Else
            pageMessageType = MessageType.TYPE_NONE
        End If

        ' Update the message based on the current page and the error.
        ' Do error first because we don't want to overwrite the
        ' messaged that is set when an error is cleared.

        ' the description is the default message

        ' if an explicit message is set, use it instead of
        ' the description.  Notice that we allow for a different
        ' message type
        If (pageMessage Is Nothing) Then
            SetMessage(pageDescription)
        Else
            SetMessage(pageMessage, pageMessageType)
        End If
        ' This runs after SetMessage, so an error message on the page overrides the normal message
        ' in the label.
        SetErrorMessage(currentPage.ErrorMessage)
    End Sub

    Public Overridable Sub SetErrorMessage(ByVal newErrorMessage As String)
        ' The unchanged check compares the text literally; two Nothings count as unchanged.
        If (String.Equals(errorMessage, newErrorMessage)) Then
            Return
        End If
        errorMessage = newErrorMessage
        If (errorMessage Is Nothing) Then
            ' we should be showing a message
            If (showingError) Then
                ' we were previously showing an error

                showingError = False
            End If

            ' show the message
            If (message Is Nothing) Then
                message = ""
            End If
            ' Clearing the error restores the message and icon last stored by ShowMessage,
            ' including any changes made while the error was showing.
            UpdateMessage(message)
            messageImageLabel.Image = messageImage
            messageImageLabel.Visible = Not (messageImage Is Nothing)
        Else
            ' error message, always set the message to the error message
            UpdateMessage(errorMessage)
            ' The error icon is set only on the switch into error mode. A new error text while
            ' already in error mode changes only the label text.
            If (Not (showingError)) Then
                ' we were previously not showing an error

                showingError = True

                messageImageLabel.Image = errorMessageImage
                messageImageLabel.Visible = True

            End If

        End If
    End Sub

    Public Overridable Sub SetMessage(ByVal newMessage As String)
        SetMessage(newMessage, MessageType.TYPE_NONE)
    End Sub

    Public Overridable Sub SetMessage(ByVal newMessage As String, ByVal newType As MessageType)
        Dim newImage As Image = Nothing
        ' A Nothing message never gets an icon, whatever its type.
        If (Not (newMessage Is Nothing)) Then
            Select Case (newType)
                Case MessageType.TYPE_NONE
                    Exit Select
                Case MessageType.TYPE_ERROR
                    newImage = errorMessageImage
                    Exit Select
                Case MessageType.TYPE_INFORMATION
                    newImage = informationMessageImage
                    Exit Select
                Case MessageType.TYPE_WARNING
                    newImage = warningMessageImage
                    Exit Select
            End Select
        End If
        ShowMessage(newMessage, newImage)
    End Sub

    Private Sub ShowMessage(ByVal newMessage As String, ByVal newImage As Image)

        ' If the message hasn't changed we're done.
        If (String.Equals(message, newMessage) And messageImage Is newImage) Then
            Return
        End If
        message = newMessage
        If (message Is Nothing) Then
            message = ""
        End If
        messageImage = newImage
        ' While an error is shown, the message and image are only stored. SetErrorMessage shows
        ' them once the error clears.
        If (Not (showingError)) Then
            ' we are not showing an error
            UpdateMessage(message)
            messageImageLabel.Image = messageImage
            messageImageLabel.Visible = Not (messageImage Is Nothing)
        Else
            ' an error message is showing.  Do nothing.
        End If
    End Sub

    Private Sub UpdateMessage(ByVal newMessage As String)
        ' All callers in this class pass a non-Nothing string. Example: "Enter name" becomes
        ' "Enter name" followed by NewLine, while text that already contains a NewLine is left
        ' unchanged.
        If Not (newMessage Is Nothing) And newMessage.IndexOf(System.Environment.NewLine) = -1 Then
            ' If the new message doesn't have any trailing line
            ' delimiters add one.  Otherwise the mesage label looks
            ' strange.
            newMessage = newMessage + System.Environment.NewLine
        End If
        messageLabel.Text = newMessage
    End Sub

    Public Overridable Property Title() As String
        Get
            Return titleLabel.Text
        End Get
        Set(ByVal newTitle As String)
            Dim formattedMessage As String = newTitle
            If formattedMessage Is Nothing Then formattedMessage = ""
            titleLabel.Text = formattedMessage
        End Set
    End Property

    Public Overridable Property TitleImage() As Image
        Get
            Return titleImageLabel.Image
        End Get
        Set(ByVal newTitleImage As Image)
            titleImageLabel.Image = newTitleImage
            titleImageLabel.Visible = Not (newTitleImage Is Nothing)
        End Set
    End Property

    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles backButton.Click, nextButton.Click, finishButton.Click, cancelButton2.Click
        ' The Tag values set in the load handler map each button to its ButtonType. A button with
        ' no Tag would fail this cast.
        ButtonPressed(CType(CType(sender, Button).Tag, IDialogConstants.ButtonType))
    End Sub

    Protected Overrides Sub ButtonPressed(ByVal buttonType As IDialogConstants.ButtonType)
        Select Case (buttonType)
            Case IDialogConstants.ButtonType.TYPE_BACK
                BackPressed()
            Case IDialogConstants.ButtonType.TYPE_NEXT
                NextPressed()
            Case IDialogConstants.ButtonType.TYPE_FINISH
                FinishPressed()
            Case IDialogConstants.ButtonType.TYPE_CANCEL
                CancelPressed()
        End Select
    End Sub

    Protected Overridable Sub BackPressed()
        If (currentPage Is Nothing) Then
            Return
        End If
        Dim backPage As IWizardPage = currentPage.PreviousPage
        If (backPage Is Nothing) Then
            Return
        End If

        ' remember we are moving to a previous page
        ' make sure it is set here and in page flipper
        ' because we can also flip pages when finish is
        ' pressed and we need to know if we are moving 
        ' forward or backward.
        isMovingToPreviousPage = True
        ' ShowPage reads and then clears the flag set above.
        ShowPage(backPage)
    End Sub

    Protected Overridable Sub NextPressed()
        If (currentPage Is Nothing) Then
            Return
        End If
        Dim nextPage As IWizardPage = currentPage.NextPage
        If (nextPage Is Nothing) Then
            Return
        End If
        ShowPage(nextPage)
    End Sub

    Protected Overrides Sub CancelPressed()
        ' The dialog closes, with DialogResult.Cancel, only when the wizard's PerformCancel returns
        ' True, or when there is no wizard. The result is set afterwards, because setting it
        ' closes a modal dialog at once.
        If CloseWizard() Then DialogResult = DialogResult.Cancel
    End Sub

    Protected Overridable Sub FinishPressed()
        If (wizard Is Nothing) Then
            Return
        End If

        ' Finish if we can
        If (wizard.PerformFinish()) Then
            Dim i As Integer
            ' The loop stops one short of the last entry, because the last entry is the current
            ' wizard, which already finished above. Example: [A, B, C] with C current finishes A,
            ' then B. If the current wizard's PerformFinish returns False, no wizard is finished
            ' and the dialog stays open.
            For i = 0 To nestedWizards.Count - 1 - 1
                CType(nestedWizards.Item(i), IWizard).PerformFinish()
            Next
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Public Overridable Function CloseWizard() As Boolean
        If (OkToClose()) Then
            Close()
            Return True
        End If
        Return False
    End Function

    Private Function OkToClose() As Boolean
        If wizard Is Nothing Then
            Return True
        Else
            Return wizard.PerformCancel()
        End If
    End Function

    Public Sub SetTitle(ByVal newTitle As String)
        If titleLabel Is Nothing Then
            Return
        End If
        Dim formattedMessage As String = newTitle
        If formattedMessage Is Nothing Then
            formattedMessage = ""
        End If
        titleLabel.Text = formattedMessage

    End Sub

End Class
End Namespace
