' Maps one Producer element: the strings ID, Name, PostAddress, Phone, FAX, EmailAddress and
' Comment, plus Link, GISinformation, Image and Sound children. The string members are plain
' wrappers over attributed public fields. Each child property creates an empty child on first
' read, and that child is then serialized. DepthFirstTraversal raises this class's event and then
' visits each child that already exists, reading fields so that no child is created.
' MakeSchemaCompliant does nothing here, so unlike Cultivation and Image it neither creates nor
' checks children.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    ''' <summary>
    ''' Producer情報
    ''' </summary>
    <Serializable()> _
    <XmlRoot("Producer", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Producer

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("ID", IsNullable:=False, DataType:="string")> _
        Public __ID As String
        <XmlIgnore()> _
        Public Property ID() As String
            Get
                Return __ID
            End Get
            Set(ByVal Value As String)
                Me.__ID = Value
            End Set
        End Property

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
        <XmlElement("PostAddress", IsNullable:=False, DataType:="string")> _
        Public __PostAddress As String
        <XmlIgnore()> _
        Public Property PostAddress() As String
            Get
                Return __PostAddress
            End Get
            Set(ByVal Value As String)
                Me.__PostAddress = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Phone", IsNullable:=False, DataType:="string")> _
        Public __Phone As String
        <XmlIgnore()> _
        Public Property Phone() As String
            Get
                Return __Phone
            End Get
            Set(ByVal Value As String)
                Me.__Phone = Value
            End Set
        End Property

        ''' <summary>
        ''' Like the other contact strings, a FAX left as Nothing is omitted from the XML because
        ''' IsNullable is False.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("FAX", IsNullable:=False, DataType:="string")> _
        Public __FAX As String
        <XmlIgnore()> _
        Public Property FAX() As String
            Get
                Return __FAX
            End Get
            Set(ByVal Value As String)
                Me.__FAX = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("EmailAddress", IsNullable:=False, DataType:="string")> _
        Public __EmailAddress As String
        <XmlIgnore()> _
        Public Property EmailAddress() As String
            Get
                Return __EmailAddress
            End Get
            Set(ByVal Value As String)
                Me.__EmailAddress = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Link", Type:=GetType(Link), IsNullable:=False)> _
        Public __Link As Link
        <XmlIgnore()> _
        Public Property Link() As Link
            Get
                ' Lazy creation: reading Link, for example to set a value on it, adds a Link
                ' element to the serialized Producer.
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
        <XmlElement("GISinformation", Type:=GetType(GISinformation), IsNullable:=False)> _
        Public __GISinformation As GISinformation
        <XmlIgnore()> _
        Public Property GISinformation() As GISinformation
            Get
                ' Uses the same lazy pattern, so a GISinformation read only to inspect it still
                ' becomes part of the output.
                If __GISinformation Is Nothing Then
                    __GISinformation = New GISinformation
                End If
                Return __GISinformation
            End Get
            Set(ByVal Value As GISinformation)
                __GISinformation = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Image", Type:=GetType(Image), IsNullable:=False)> _
        Public __Image As Image
        <XmlIgnore()> _
        Public Property Image() As Image
            Get
                ' This is the Schema30 Image class, whose own traversal in turn visits the Link,
                ' HexHeader and Base64Header it already holds.
                If __Image Is Nothing Then
                    __Image = New Image
                End If
                Return __Image
            End Get
            Set(ByVal Value As Image)
                __Image = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Sound", Type:=GetType(Sound), IsNullable:=False)> _
        Public __Sound As Sound
        <XmlIgnore()> _
        Public Property Sound() As Sound
            Get
                If __Sound Is Nothing Then
                    __Sound = New Sound
                End If
                Return __Sound
            End Get
            Set(ByVal Value As Sound)
                __Sound = Value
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
        ''' Name, PostAddress and Phone start empty so they are written as empty elements; ID, FAX,
        ''' EmailAddress and Comment start as Nothing and are left out until set.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
            Me.PostAddress = String.Empty
            Me.Phone = String.Empty
        End Sub

        ''' <summary>
        ''' Leaves the children alone, so a Producer's Link, GISinformation, Image and Sound stay
        ''' absent unless their properties have been read.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        ''' <summary>
        ''' The event is Shared, so the same handlers receive every Producer visited.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            ' The order is this Producer first, then Link, GISinformation, Image and Sound, each
            ' given this Producer as parent and the same context object.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If __Link IsNot Nothing Then __Link.DepthFirstTraversal(Me, context)
            If __GISinformation IsNot Nothing Then __GISinformation.DepthFirstTraversal(Me, context)
            If __Image IsNot Nothing Then __Image.DepthFirstTraversal(Me, context)
            If __Sound IsNot Nothing Then __Sound.DepthFirstTraversal(Me, context)
        End Sub

#End Region

    End Class

End Namespace
