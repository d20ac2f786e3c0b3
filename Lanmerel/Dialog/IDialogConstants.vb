Namespace Dialog
''' <summary>
''' Constants shared by the dialogs. ButtonType tags each dialog button with what it does.
''' </summary>
Public Interface IDialogConstants

    Enum ButtonType
        TYPE_BACK
        TYPE_NEXT
        TYPE_FINISH
        TYPE_CANCEL
    End Enum

End Interface
End Namespace
