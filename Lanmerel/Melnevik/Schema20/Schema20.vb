' Defines two XML-serializable record types. The public double-underscore fields carry the
' serialized data, and the XmlIgnore'd properties give code-facing access to the same fields.
' Producer holds contact strings and four child objects, which its property getters create on
' first read; EventItem holds an index, a name and a comment. During a walk each class raises its
' own shared DepthFirstTraversalEvent for itself; Producer then visits its non-null children in a
' fixed order, passing itself as their parent, so subscribers see a pre-order visit of the tree.
Option Explicit On 
Option Strict On

Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace Melnevik.Schema20

    ''' <summary>
    ''' XmlRoot applies only when a Producer is the document root. When nested, the element name
    ''' comes from the XmlElement attribute on the field that holds it.
    ''' </summary>
    <System.Serializable(), XmlRoot("Producer", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> Public Class Producer

        Public Sub New()

            MyBase.New()

            ' Name, PostAddress and Phone start as empty strings, so they are always written as
            ' elements, possibly empty. ID, FAX, EmailAddress and Comment stay Nothing, and with
            ' IsNullable False they are left out of the XML until set.
            Name = String.Empty
            PostAddress = String.Empty
            Phone = String.Empty

        End Sub

        Public Sub MakeSchemaCompliant()

        End Sub

#Region "Metadata Access"

        <XmlIgnore()> Public Property ID() As String
          Get
                Return __ID
          End Get
          Set(ByVal Value As String)
                __ID = value
          End Set
        End Property

        <XmlIgnore()> Public Property Name() As String
          Get
                Return __Name
          End Get
          Set(ByVal Value As String)
                __Name = value
          End Set
        End Property

        <XmlIgnore()> Public Property PostAddress() As String
          Get
                Return __PostAddress
          End Get
          Set(ByVal Value As String)
                __PostAddress = value
          End Set
        End Property

        <XmlIgnore()> Public Property Phone() As String
          Get
                Return __Phone
          End Get
          Set(ByVal Value As String)
                __Phone = value
          End Set
        End Property

        <XmlIgnore()> Public Property FAX() As String
          Get
                Return __FAX
          End Get
          Set(ByVal Value As String)
                __FAX = value
          End Set
        End Property

        <XmlIgnore()> Public Property EmailAddress() As String
          Get
                Return __EmailAddress
          End Get
          Set(ByVal Value As String)
                __EmailAddress = value
          End Set
        End Property

        <XmlIgnore()> Public Property Link() As Link
          Get
                ' Reading the property creates and keeps an empty Link, so even a read-only access
                ' makes a Link element appear in later output and adds it to the traversal. Test
                ' __Link directly to check whether one exists.
                If __Link Is Nothing Then
                    __Link = New Link()
                End If
                Return __Link
          End Get
          Set(ByVal Value As Link)
                ' Setting Nothing removes the element from output, but the next read through the
                ' getter puts a fresh empty Link back.
                __Link = Value
          End Set
        End Property

        <XmlIgnore()> Public Property GISinformation() As GISinformation
          Get
                ' Same lazy creation as Link: a read alone adds an empty GISinformation element.
                If __GISinformation Is Nothing Then
                    __GISinformation = New GISinformation()
                End If
                Return __GISinformation
          End Get
          Set(ByVal Value As GISinformation)
                __GISinformation = Value
          End Set
        End Property

        <XmlIgnore()> Public Property Image() As Image
          Get
                ' Same lazy creation as Link: a read alone adds an empty Image element.
                If __Image Is Nothing Then
                    __Image = New Image()
                End If
                Return __Image
          End Get
          Set(ByVal Value As Image)
                __Image = Value
          End Set
        End Property

        <XmlIgnore()> Public Property Sound() As Sound
          Get
                ' Same lazy creation as Link: a read alone adds an empty Sound element.
                If __Sound Is Nothing Then
                    __Sound = New Sound()
                End If
                Return __Sound
          End Get
          Set(ByVal Value As Sound)
                __Sound = Value
          End Set
        End Property

        <XmlIgnore()> Public Property Comment() As String
          Get
                Return __Comment
          End Get
          Set(ByVal Value As String)
                __Comment = value
          End Set
        End Property

        ''' <summary>
        ''' XmlSerializer reads and writes these public fields, not the properties above, so
        ''' renaming a field's ElementName changes the XML format. EditorBrowsable Advanced only
        ''' hides the fields from default IntelliSense listings.
        ''' </summary>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="ID", IsNullable:=False, DataType:="string")> Public __ID As String

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __Name As String

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="PostAddress", IsNullable:=False, DataType:="string")> Public __PostAddress As String

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Phone", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __Phone As String

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="FAX", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __FAX As String

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="EmailAddress", IsNullable:=False, DataType:="string")> Public __EmailAddress As String

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Link", IsNullable:=False, Type:=GetType(Link))> Public __Link As Link

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="GISinformation", IsNullable:=False, Type:=GetType(GISinformation)), _
         EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __GISinformation As GISinformation

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Image", IsNullable:=False, Type:=GetType(Image))> Public __Image As Image

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Sound", IsNullable:=False, Type:=GetType(Sound))> Public __Sound As Sound

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=False, DataType:="string"), _
        EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __Comment As String

#End Region

#Region "Depth-first traversal machinery"

        ''' <summary>
        ''' Shared, so there is one handler list for the whole class. A subscriber sees every
        ''' Producer visited in any walk and must use the sender, parent and context arguments to
        ''' tell walks apart.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Pre-order: this node's event fires before any child is visited. Children are reached
        ''' through the fields rather than the properties, so a walk never creates empty children.
        ''' The parent argument is whatever the caller supplies.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Children are visited in the order Link, GISinformation, Image, Sound, and each
            ' receives this Producer as its parent; reordering these lines changes the order
            ' handlers see.
            If Not __Link Is Nothing Then __Link.DepthFirstTraversal(Me, context)
            If Not __GISinformation Is Nothing Then __GISinformation.DepthFirstTraversal(Me, context)
            If Not __Image Is Nothing Then __Image.DepthFirstTraversal(Me, context)
            If Not __Sound Is Nothing Then __Sound.DepthFirstTraversal(Me, context)

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' A flat record with no child objects, so its traversal only raises its own event.
    ''' </summary>
    <System.Serializable(), XmlRoot("EventItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> Public Class EventItem

        Public Sub New()

            MyBase.New()
            ' Only Name is preset to an empty string; Comment stays Nothing and is omitted from
            ' the XML until assigned.
            Name = String.Empty

        End Sub

        Public Sub MakeSchemaCompliant()

        End Sub

#Region "Metadata Access"

        <XmlIgnore()> Public Property Index() As Double
          Get
                Return __Index
          End Get
          Set(ByVal Value As Double)
                __Index = value
                ' Assigning through the property also marks the value as specified, so it is
                ' written even if __IndexSpecified had been cleared.
                __IndexSpecified = True
          End Set
        End Property

        <XmlIgnore()> Public Property Name() As String
          Get
                Return __Name
          End Get
          Set(ByVal Value As String)
                __Name = value
          End Set
        End Property

        <XmlIgnore()> Public Property Comment() As String
          Get
                Return __Comment
          End Get
          Set(ByVal Value As String)
                __Comment = value
          End Set
        End Property

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Index", IsNullable:=False, DataType:="double")> Public __Index As Double

        ''' <summary>
        ''' XmlSerializer treats a Boolean member named after __Index plus Specified as the switch
        ''' that decides whether __Index is written. It starts True, so Index is written even when
        ''' never set, as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __IndexSpecified As Boolean = True

        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __Name As String

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=False, DataType:="string")> Public __Comment As String

#End Region

#Region "Depth-first traversal machinery"

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises only this node's event; EventItem owns no children to descend into.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        End Sub

#End Region

    End Class
End Namespace
