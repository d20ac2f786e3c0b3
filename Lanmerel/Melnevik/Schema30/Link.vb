' Describes a named link element with a URI, serialized through its public fields. Like the other
' nodes, it takes part in the shared-event tree traversal as a leaf.
Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
<System.Serializable(), _
 XmlRoot(ElementName:="Link", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Link

    <XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Name As String

    <XmlElement(ElementName:="URI", IsNullable:=False, DataType:="anyURI"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __URI As String

    <XmlIgnore()> _
    Public Property Name() As String
        Get
            Return __Name
        End Get
        Set(ByVal value As String)
            __Name = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property URI() As String
        Get
            Return __URI
        End Get
        Set(ByVal value As String)
            __URI = value
        End Set
    End Property

    Public Sub New()
        ' An empty string makes XmlSerializer write an empty URI element even when no URI is set.
        ' Name stays Nothing and is omitted.
        URI = String.Empty
    End Sub

    ''' <summary>
    ''' Link has no required children, so this does nothing.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
    End Sub

    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' Link is a leaf, so only its own event is raised.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
    End Sub
End Class
End Namespace
