' Describes a plant element with descriptive strings plus an optional Link and Image child,
' serialized by XmlSerializer through its public fields. The Link and Image properties create
' their children on first read. DepthFirstTraversal visits the plant and then whichever of those
' children already exist.
Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
<System.Serializable(), _
 XmlRoot(ElementName:="Plant", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Plant

    ''' <summary>
    ''' A string field is written only when it is not Nothing, so unset members produce no element.
    ''' </summary>
    <XmlElement(ElementName:="ID", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __ID As String

    <XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Name As String

    <XmlElement(ElementName:="Family", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Family As String

    <XmlElement(ElementName:="AcademicName", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __AcademicName As String

    <XmlElement(ElementName:="Cultivar", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Cultivar As String

    <XmlElement(ElementName:="Origin", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Origin As String

    ''' <summary>
    ''' Serialized as a nested Link element when the field is non-null.
    ''' </summary>
    <XmlElement(Type:=GetType(Link), ElementName:="Link", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Link As Link

    <XmlElement(Type:=GetType(Image), ElementName:="Image", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Image As Image

    <XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Comment As String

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
    Public Property Family() As String
        Get
            Return __Family
        End Get
        Set(ByVal value As String)
            __Family = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AcademicName() As String
        Get
            Return __AcademicName
        End Get
        Set(ByVal value As String)
            __AcademicName = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Cultivar() As String
        Get
            Return __Cultivar
        End Get
        Set(ByVal value As String)
            __Cultivar = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Origin() As String
        Get
            Return __Origin
        End Get
        Set(ByVal value As String)
            __Origin = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Link() As Link
        Get
            ' Lazy creation: after one read, an empty Link element is serialized even if nothing
            ' was assigned to it.
            If __Link Is Nothing Then
                __Link = New Link()
            End If
            Return __Link
        End Get
        Set(ByVal value As Link)
            __Link = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Image() As Image
        Get
            ' Same lazy pattern as Link. Reading the property is enough to make an Image element
            ' appear in the output.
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

    Public Sub New()
        ' Name starts as an empty string, so a Name element is written even before a real name is
        ' set.
        Name = String.Empty
    End Sub

    ''' <summary>
    ''' Does nothing, so it neither creates Link or Image nor touches the string members.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
    End Sub

    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' Raises this node's event first, then visits Link and then Image, each with this plant as the
    ''' parent. The traversal reads the fields, so missing children are skipped rather than created.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        If __Link IsNot Nothing Then
            __Link.DepthFirstTraversal(Me, context)
        End If
        If __Image IsNot Nothing Then
            __Image.DepthFirstTraversal(Me, context)
        End If
    End Sub
End Class
End Namespace
