' Describes a vector element holding an item count and a list of string values, serialized by
' XmlSerializer through its public fields. DepthFirstTraversal reports only the vector itself.
Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
<System.Serializable(), _
 XmlRoot(ElementName:="Vector", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Vector

    ''' <summary>
    ''' XmlSerializer maps xs:integer to String. No numeric check is made here, so any text is
    ''' stored and written as is.
    ''' </summary>
    <XmlElement(ElementName:="NumberOfItem", IsNullable:=False, DataType:="integer"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __NumberOfItem As String

    ''' <summary>
    ''' Each string in the collection is written as its own Set element, with no wrapper.
    ''' </summary>
    <XmlElement(Type:=GetType(String), ElementName:="Set", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __SetCollection As SetCollection

    <XmlIgnore()> _
    Public Property NumberOfItem() As String
        Get
            Return __NumberOfItem
        End Get
        Set(ByVal value As String)
            __NumberOfItem = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SetCollection() As SetCollection
        Get
            If __SetCollection Is Nothing Then
                __SetCollection = New SetCollection()
            End If
            Return __SetCollection
        End Get
        Set(ByVal value As SetCollection)
            __SetCollection = value
        End Set
    End Property

    Public Sub New()
        ' The empty string makes a NumberOfItem element always present, though it is empty until a
        ' count is assigned.
        NumberOfItem = String.Empty
    End Sub

    Public Sub MakeSchemaCompliant()
    End Sub

    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        ' The Set strings are not visited, so handlers see only the vector node.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
    End Sub
End Class
End Namespace
