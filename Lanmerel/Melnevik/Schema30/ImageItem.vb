' Maps one ImageItem element with Index, Name and Comment through attributed public fields and
' XmlIgnore wrapper properties. It has no child elements, so it raises a single traversal event
' and needs nothing for schema compliance.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    <Serializable()> _
    <XmlRoot("ImageItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class ImageItem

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
                __IndexSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Starts True, so XmlSerializer writes Index, as 0 when it is unset; the Index setter
        ''' keeps the flag True.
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
        ''' Name starts empty so its element is always present; Comment is omitted while it is
        ''' Nothing.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        ''' <summary>
        ''' The event is Shared across instances, so handlers tell which ImageItem is being visited
        ''' only from the first argument.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub

#End Region

    End Class

End Namespace
