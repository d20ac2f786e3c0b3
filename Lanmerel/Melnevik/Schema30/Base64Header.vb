' Maps one Base64Header element to public fields that carry the XML attributes, with XmlIgnore
' properties wrapping those fields for use in code. Name and RecordFormat are written as strings
' and Base64 as base64-encoded bytes. DepthFirstTraversal reports only this node, since the class
' has no child elements.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    <Serializable()> _
    <XmlRoot("Base64Header", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Base64Header

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String
        <XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                Me.__Name = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("RecordFormat", IsNullable:=False, DataType:="string")> _
        Public __RecordFormat As String
        <XmlIgnore()> _
        Public Property RecordFormat() As String
            Get
                Return __RecordFormat
            End Get
            Set(ByVal Value As String)
                Me.__RecordFormat = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Base64", IsNullable:=False, DataType:="base64Binary")> _
        Public __Base64 As Byte()
        <XmlIgnore()> _
        Public Property Base64() As Byte()
            Get
                Return __Base64
            End Get
            Set(ByVal Value As Byte())
                Me.__Base64 = Value
            End Set
        End Property

        ''' <summary>
        ''' An empty RecordFormat is still written as an element, while a string field left as
        ''' Nothing with IsNullable False is omitted.
        ''' </summary>
        Public Sub New()
            Me.RecordFormat = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        ''' <summary>
        ''' The event is Shared, so a handler added here receives every Base64Header instance
        ''' visited by any traversal.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Passes this node, the parent supplied by the caller and the context unchanged to the
        ''' handlers.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub

#End Region

    End Class

End Namespace
