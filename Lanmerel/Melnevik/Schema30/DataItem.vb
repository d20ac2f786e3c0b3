' Maps one DataItem element with an Index, Name, Unit and Comment, using public attributed fields
' for XML and XmlIgnore properties for code. It has no child elements, so MakeSchemaCompliant does
' nothing and DepthFirstTraversal only raises its event.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    <Serializable()> _
    <XmlRoot("DataItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class DataItem

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Index", IsNullable:=False, DataType:="long")> _
        Public __Index As Long
        <XmlIgnore()> _
        Public Property Index() As Long
            Get
                Return __Index
            End Get
            Set(ByVal Value As Long)
                Me.__Index = Value
                ' Any write marks Index as specified, though the flag already starts True.
                __IndexSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Follows the XmlSerializer convention of field name plus Specified for __Index: while
        ''' True, Index is written even if never assigned, as 0, and setting it False omits the
        ''' element.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlIgnore()> _
        Public __IndexSpecified As Boolean = True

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
        <XmlElement("Unit", IsNullable:=False, DataType:="string")> _
        Public __Unit As String
        <XmlIgnore()> _
        Public Property Unit() As String
            Get
                Return __Unit
            End Get
            Set(ByVal Value As String)
                Me.__Unit = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Comment", IsNullable:=False, DataType:="string")> _
        Public __Comment As String
        <XmlIgnore()> _
        Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                Me.__Comment = Value
            End Set
        End Property

        ''' <summary>
        ''' Name and Unit start empty so they are written as empty elements; a Comment left as
        ''' Nothing is omitted.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
            Me.Unit = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        ''' <summary>
        ''' The event is Shared across all DataItem instances; handlers receive each item together
        ''' with the parent and context passed in.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub

#End Region

    End Class

End Namespace
