Namespace Wizard
''' <summary>
''' A page whose message carries a type, which decides the icon shown beside it.
''' </summary>
Public Interface IMessageProvider
    ReadOnly Property MessageType() As MessageType
End Interface

Public Enum MessageType
    TYPE_NONE
    TYPE_INFORMATION
    TYPE_WARNING
    TYPE_ERROR
End Enum
End Namespace
