' Base dialog that initializes its designer components and offers empty overridable hooks for
' button presses and cancel.
Namespace Dialog
Partial Public Class Dialog

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overridable Sub ButtonPressed(ByVal buttonType As IDialogConstants.ButtonType)
    End Sub

    Protected Overridable Sub CancelPressed()
    End Sub
End Class
End Namespace
