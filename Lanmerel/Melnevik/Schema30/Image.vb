' Maps one Image element that groups a Link, a HexHeader and a Base64Header child, and each child
' property creates an empty instance on first read. MakeSchemaCompliant reads all three through
' those properties, so it fills in any missing child before asking each one to comply.
' DepthFirstTraversal reads the fields instead and visits only the children already present, in
' the order Link, HexHeader, Base64Header, passing this Image as their parent.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    <Serializable()> _
    <XmlRoot("Image", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Image

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Link", Type:=GetType(Link), IsNullable:=False)> _
        Public __Link As Link
        <XmlIgnore()> _
        Public Property Link() As Link
            Get
                ' Reading Link on a new Image adds an empty Link that will then be serialized.
                If __Link Is Nothing Then
                    __Link = New Link
                End If
                Return __Link
            End Get
            Set(ByVal Value As Link)
                __Link = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("HexHeader", Type:=GetType(HexHeader), IsNullable:=False)> _
        Public __HexHeader As HexHeader
        <XmlIgnore()> _
        Public Property HexHeader() As HexHeader
            Get
                If __HexHeader Is Nothing Then
                    __HexHeader = New HexHeader
                End If
                Return __HexHeader
            End Get
            Set(ByVal Value As HexHeader)
                __HexHeader = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Base64Header", Type:=GetType(Base64Header), IsNullable:=False)> _
        Public __Base64Header As Base64Header
        <XmlIgnore()> _
        Public Property Base64Header() As Base64Header
            Get
                If __Base64Header Is Nothing Then
                    __Base64Header = New Base64Header
                End If
                Return __Base64Header
            End Get
            Set(ByVal Value As Base64Header)
                __Base64Header = Value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' After this call all three child elements exist; on a new Image it adds three empty
        ''' children.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Me.Link.MakeSchemaCompliant()
            Me.HexHeader.MakeSchemaCompliant()
            Me.Base64Header.MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            ' The event is raised before the children are visited, so handlers see each parent
            ' before its children.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If __Link IsNot Nothing Then __Link.DepthFirstTraversal(Me, context)
            If __HexHeader IsNot Nothing Then __HexHeader.DepthFirstTraversal(Me, context)
            If __Base64Header IsNot Nothing Then __Base64Header.DepthFirstTraversal(Me, context)
        End Sub

#End Region

    End Class

End Namespace
