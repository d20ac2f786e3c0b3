Namespace Melnevik
    ''' <summary>
    ''' Event type of every schema class's DepthFirstTraversalEvent. A node raises it for itself
    ''' before its children, with the node that visited it and the caller's context.
    ''' </summary>
    Public Delegate Sub DepthFirstTraversalDelegate(ByVal node As Object, ByVal parent As Object, ByVal context As Object)
End Namespace
