Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
''' <summary>
''' Farm details, using the same field and property split as the other parts. Child parts are
''' created on first read through the properties.
''' </summary>
<System.Serializable(), _
 XmlRoot(ElementName:="Farm", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Farm

    ''' <summary>
    ''' ID starts as Nothing, and XmlSerializer leaves out a Nothing string field, so no ID element
    ''' is written until ID is assigned.
    ''' </summary>
    <XmlElement(ElementName:="ID", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __ID As String

    <XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Name As String

    <XmlElement(ElementName:="PostAddress", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __PostAddress As String

    <XmlElement(ElementName:="Phone", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Phone As String

    ''' <summary>
    ''' A Double cannot be Nothing, so __AreaSpecified decides whether Area is written, not the
    ''' value. With the flag on, an Area of 0 is still written as an element holding 0.
    ''' </summary>
    <XmlElement(ElementName:="Area", IsNullable:=False, DataType:="double"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Area As Double

    ''' <summary>
    ''' Paired with __Area for XmlSerializer. The Area setter and the constructor turn it on.
    ''' </summary>
    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __AreaSpecified As Boolean

    ''' <summary>
    ''' The constructor does not set FAX, EmailAddress or Comment, so each one is left out of the
    ''' XML until its property gets a value other than Nothing.
    ''' </summary>
    <XmlElement(ElementName:="FAX", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __FAX As String

    <XmlElement(ElementName:="EmailAddress", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __EmailAddress As String

    ''' <summary>
    ''' The child part is written as a nested Link element. It is left out while this field is
    ''' Nothing, and the Link property below fills it on first read.
    ''' </summary>
    <XmlElement(Type:=GetType(Link), ElementName:="Link", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Link As Link

    <XmlElement(Type:=GetType(GISinformation), ElementName:="GISinformation", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __GISinformation As GISinformation

    <XmlElement(Type:=GetType(Image), ElementName:="Image", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Image As Image

    <XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Comment As String

    ''' <summary>
    ''' The properties carry XmlIgnore and read and write the fields directly. Setting ID here and
    ''' setting __ID have the same effect on the output.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ID() As String
        Get
            Return __ID
        End Get
        Set(ByVal value As String)
            __ID = value
        End Set
    End Property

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
    Public Property PostAddress() As String
        Get
            Return __PostAddress
        End Get
        Set(ByVal value As String)
            __PostAddress = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Phone() As String
        Get
            Return __Phone
        End Get
        Set(ByVal value As String)
            __Phone = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Area() As Double
        Get
            Return __Area
        End Get
        Set(ByVal value As Double)
            ' __AreaSpecified is already on after construction, so this line only matters if the
            ' flag was turned off through the public field.
            __Area = value
            __AreaSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FAX() As String
        Get
            Return __FAX
        End Get
        Set(ByVal value As String)
            __FAX = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EmailAddress() As String
        Get
            Return __EmailAddress
        End Get
        Set(ByVal value As String)
            __EmailAddress = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Link() As Link
        Get
            ' Reading Link, GISinformation or Image creates an empty part, which is then saved.
            If __Link Is Nothing Then
                ' On a new Farm, reading Link.Name returns Nothing but leaves behind a Link whose
                ' URI is an empty string. The output then gains a Link element with an empty URI
                ' child.
                __Link = New Link()
            End If
            Return __Link
        End Get
        Set(ByVal value As Link)
            ' Assigning Nothing takes the part out of the output, but the next read through the
            ' getter creates a new empty one.
            __Link = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property GISinformation() As GISinformation
        Get
            If __GISinformation Is Nothing Then
                __GISinformation = New GISinformation()
            End If
            Return __GISinformation
        End Get
        Set(ByVal value As GISinformation)
            __GISinformation = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Image() As Image
        Get
            If __Image Is Nothing Then
                __Image = New Image()
            End If
            Return __Image
        End Get
        Set(ByVal value As Image)
            __Image = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Comment() As String
        Get
            Return __Comment
        End Get
        Set(ByVal value As String)
            __Comment = value
        End Set
    End Property

    ''' <summary>
    ''' Name, PostAddress and Phone start empty, so those elements are always written.
    ''' __AreaSpecified is set without a value, so a new Farm writes Area as 0 until Area is
    ''' assigned.
    ''' </summary>
    Public Sub New()
        Name = String.Empty
        PostAddress = String.Empty
        Phone = String.Empty
        ' The field is set directly instead of through the Area setter, so __Area keeps its
        ' default of 0.
        __AreaSpecified = True
    End Sub

    ''' <summary>
    ''' This is empty. Unlike Sound's version, it does not read Link, GISinformation or Image, so
    ''' calling it adds no child parts.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
    End Sub

    ''' <summary>
    ''' The event is Shared, so one handler receives every Farm node from every tree. The sender
    ''' argument identifies the instance.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' Visits Link, then GISinformation, then Image, and skips any that were never assigned or
    ''' read. Reading them through the properties before the traversal makes them show up here as
    ''' empty nodes.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        ' This node's event fires before any child is visited, and the caller's parent and context
        ' are passed through unchanged.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        If __Link IsNot Nothing Then
            ' Each child receives this Farm as its parent and the same context object, so a
            ' handler can rebuild the tree path from sender and parent.
            __Link.DepthFirstTraversal(Me, context)
        End If
        If __GISinformation IsNot Nothing Then
            __GISinformation.DepthFirstTraversal(Me, context)
        End If
        If __Image IsNot Nothing Then
            __Image.DepthFirstTraversal(Me, context)
        End If
    End Sub
End Class
End Namespace
