Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
''' <summary>
''' Sound holds up to three child parts, Link, HexHeader and Base64Header. Each is written as a
''' nested element only while its field is not Nothing.
''' </summary>
<System.Serializable(), _
 XmlRoot(ElementName:="Sound", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Sound

    <XmlElement(Type:=GetType(Link), ElementName:="Link", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Link As Link

    <XmlElement(Type:=GetType(HexHeader), ElementName:="HexHeader", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __HexHeader As HexHeader

    <XmlElement(Type:=GetType(Base64Header), ElementName:="Base64Header", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Base64Header As Base64Header

    <XmlIgnore()> _
    Public Property Link() As Link
        Get
            ' Reading any of the three properties creates the part if it is missing, so the read
            ' alone adds that element to the output.
            If __Link Is Nothing Then
                __Link = New Link()
            End If
            Return __Link
        End Get
        Set(ByVal value As Link)
            ' Assigning Nothing drops the element again until the property is next read.
            __Link = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HexHeader() As HexHeader
        Get
            If __HexHeader Is Nothing Then
                __HexHeader = New HexHeader()
            End If
            Return __HexHeader
        End Get
        Set(ByVal value As HexHeader)
            __HexHeader = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Base64Header() As Base64Header
        Get
            If __Base64Header Is Nothing Then
                __Base64Header = New Base64Header()
            End If
            Return __Base64Header
        End Get
        Set(ByVal value As Base64Header)
            __Base64Header = value
        End Set
    End Property

    ''' <summary>
    ''' All three fields start as Nothing, so a new Sound serializes as an empty Sound element until
    ''' a part is read or assigned.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' This goes through the properties, so all three parts are created if missing and will all be
    ''' written. On a Sound that only has a Link, it adds empty HexHeader and Base64Header elements.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
        ' The calls follow the field order Link, HexHeader, Base64Header. Link's own
        ' MakeSchemaCompliant is empty, so this call only makes sure the Link exists.
        Me.Link.MakeSchemaCompliant()
        Me.HexHeader.MakeSchemaCompliant()
        Me.Base64Header.MakeSchemaCompliant()
    End Sub

    ''' <summary>
    ''' The event is Shared, so one handler sees every Sound, and the sender tells the instances
    ''' apart.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' Unlike MakeSchemaCompliant, the traversal reads the fields and skips parts that are absent.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        ' This node fires first. Then each child that is present is visited with this Sound as its
        ' parent and the same context.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        If __Link IsNot Nothing Then
            __Link.DepthFirstTraversal(Me, context)
        End If
        If __HexHeader IsNot Nothing Then
            __HexHeader.DepthFirstTraversal(Me, context)
        End If
        If __Base64Header IsNot Nothing Then
            __Base64Header.DepthFirstTraversal(Me, context)
        End If
    End Sub
End Class
End Namespace
