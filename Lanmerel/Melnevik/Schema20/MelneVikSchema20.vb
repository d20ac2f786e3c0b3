' Defines XML-serializable classes for a farm record and the cultivation, media, header and
' measurement items that hang off it. Each class keeps its data in public double-underscore fields
' that carry the XmlSerializer element attributes. The same-named public properties are marked
' XmlIgnore and only wrap those fields, so the XML shape comes from the fields alone. Getters for
' child objects create an empty child on first read, and each double field has a companion
' Specified flag that its setter raises. DepthFirstTraversal raises a per-class shared event for
' the node, then recurses into each non-null child field, passing itself on as the parent.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace Melnevik.Schema20
    
    ''' <summary>
    ''' Farm serializes as the root or child element named Farm in the schema namespace.
    ''' Serializable lets runtime formatters copy every field, including the Specified flags that
    ''' XmlSerializer leaves out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Farm", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Farm
        
        ''' <summary>
        ''' The constructor gives ID no default, so a new Farm writes no ID element until one is
        ''' assigned. IsNullable false means a Nothing value is omitted rather than written as a nil
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="ID", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __ID As String
        
        ''' <summary>
        ''' The constructor sets Name to an empty string, so it is written as an empty Name element
        ''' even when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Name As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="PostAddress", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __PostAddress As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Phone", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Phone As String
        
        ''' <summary>
        ''' A Double always holds a value, so whether the Area element is written is decided by
        ''' __AreaSpecified, not by the number itself.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Area", IsNullable:=false, DataType:="double"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Area As Double
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with __Area by the member-name-plus-Specified convention.
        ''' When it is False the Area element is skipped on write, and on read it is set True when
        ''' an Area element is present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __AreaSpecified As Boolean
        
        ''' <summary>
        ''' FAX has no constructor default and stays Nothing, so no FAX element is written until it
        ''' is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="FAX", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __FAX As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="EmailAddress", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __EmailAddress As String
        
        ''' <summary>
        ''' A Nothing here means no Link element is written. Reading the Link property fills this
        ''' field as a side effect, so presence checks should look at the field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(GetType(Link), ElementName:="Link", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Link As Link
        
        ''' <summary>
        ''' Follows the same rule as __Link: it is written only when non-null, and reading the
        ''' GISinformation property creates it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(GetType(GISinformation), ElementName:="GISinformation", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __GISinformation As GISinformation
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Image), ElementName:="Image", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Image As Image
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Comment As String
        
        ''' <summary>
        ''' Properties like this are XmlIgnore so that each value is serialized once, through its
        ''' attributed field, and not a second time under the property.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.__ID
            End Get
            Set
                Me.__ID = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.__Name
            End Get
            Set
                Me.__Name = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PostAddress() As String
            Get
                Return Me.__PostAddress
            End Get
            Set
                Me.__PostAddress = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Phone() As String
            Get
                Return Me.__Phone
            End Get
            Set
                Me.__Phone = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting Area is the normal way to get the Area element written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Area() As Double
            Get
                Return Me.__Area
            End Get
            Set
                Me.__Area = value
                ' Raising the flag in the setter means assigning 0 still emits an Area element
                ' with 0. Removing the element requires setting __AreaSpecified to False directly,
                ' because no property clears it.
                Me.__AreaSpecified = True
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FAX() As String
            Get
                Return Me.__FAX
            End Get
            Set
                Me.__FAX = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.__EmailAddress
            End Get
            Set
                Me.__EmailAddress = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading this property never returns Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Link() As Link
            Get
                ' This lazy creation has a serialization effect. Merely reading Farm.Link on a
                ' fresh Farm stores an empty Link, which is then written as a Link element. Code
                ' that only wants to test for a link should check __Link.
                If (Me.__Link Is Nothing) Then
                    Me.__Link = New Link
                End If
                Return Me.__Link
            End Get
            Set
                Me.__Link = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GISinformation() As GISinformation
            Get
                ' The same lazy creation applies here. A read makes GISinformation non-null, so
                ' the element appears in later output and DepthFirstTraversal will visit it.
                If (Me.__GISinformation Is Nothing) Then
                    Me.__GISinformation = New GISinformation
                End If
                Return Me.__GISinformation
            End Get
            Set
                Me.__GISinformation = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Image() As Image
            Get
                ' Reading Image on a Farm without one attaches a new empty Image.
                If (Me.__Image Is Nothing) Then
                    Me.__Image = New Image
                End If
                Return Me.__Image
            End Get
            Set
                Me.__Image = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Comment() As String
            Get
                Return Me.__Comment
            End Get
            Set
                Me.__Comment = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example: serializing New Farm() writes empty Name, PostAddress and Phone elements
        ''' and an Area element of 0. It omits ID, FAX, EmailAddress, Comment, Link, GISinformation
        ''' and Image, because those stay Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Name = System.String.Empty
            Me.PostAddress = System.String.Empty
            Me.Phone = System.String.Empty
            ' The flag is set directly rather than through the Area setter, so Area stays 0 but is
            ' still marked for output from construction on.
            Me.__AreaSpecified = true
        End Sub
        
        ''' <summary>
        ''' The body is empty, so calling this on a Farm changes nothing and does not reach its
        ''' Link, GISinformation or Image children.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
        
        ''' <summary>
        ''' The event is Shared, so one handler list serves every Farm instance. A handler attached
        ''' once is called for each Farm visited by any traversal, and it stays attached until
        ''' removed with RemoveHandler.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' Pre-order walk: the event for this Farm fires before any child is visited, and the
        ''' children follow in the order Link, GISinformation, Image. The context object is handed
        ''' down unchanged, so handlers can accumulate state in it across the whole tree.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            ' With no handlers attached, RaiseEvent does nothing and the walk still continues into
            ' the children.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            ' The walk reads backing fields, not properties, so absent children are skipped rather
            ' than created. A traversal therefore never changes what will be serialized.
            If (Not (Me.__Link) Is Nothing) Then
                Me.__Link.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__GISinformation) Is Nothing) Then
                Me.__GISinformation.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__Image) Is Nothing) Then
                Me.__Image.DepthFirstTraversal(Me, context)
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Sound has the same three optional children as Image: a link, a hex header and a Base64
    ''' header.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Sound", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Sound
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Link), ElementName:="Link", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Link As Link
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(HexHeader), ElementName:="HexHeader", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __HexHeader As HexHeader
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Base64Header), ElementName:="Base64Header", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Base64Header As Base64Header
        
        ''' <summary>
        ''' Reading Link, HexHeader or Base64Header on a Sound creates that child, so it will then
        ''' be serialized and traversed.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Link() As Link
            Get
                If (Me.__Link Is Nothing) Then
                    Me.__Link = New Link
                End If
                Return Me.__Link
            End Get
            Set
                Me.__Link = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HexHeader() As HexHeader
            Get
                If (Me.__HexHeader Is Nothing) Then
                    Me.__HexHeader = New HexHeader
                End If
                Return Me.__HexHeader
            End Get
            Set
                Me.__HexHeader = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Base64Header() As Base64Header
            Get
                If (Me.__Base64Header Is Nothing) Then
                    Me.__Base64Header = New Base64Header
                End If
                Return Me.__Base64Header
            End Get
            Set
                Me.__Base64Header = value
            End Set
        End Property
        
        ''' <summary>
        ''' No defaults are set, so a new Sound serializes as an empty Sound element with no
        ''' children.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each call goes through a property getter, so any missing child is created before its own
        ''' MakeSchemaCompliant runs. After this call all three fields are non-null and all three
        ''' child elements will be written, even if they were absent before.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Me.Link.MakeSchemaCompliant
            Me.HexHeader.MakeSchemaCompliant
            Me.Base64Header.MakeSchemaCompliant
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' Visits the node first, then Link, HexHeader and Base64Header, skipping any whose field
        ''' is Nothing.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If (Not (Me.__Link) Is Nothing) Then
                Me.__Link.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__HexHeader) Is Nothing) Then
                Me.__HexHeader.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__Base64Header) Is Nothing) Then
                Me.__Base64Header.DepthFirstTraversal(Me, context)
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Vector carries an item count and a set collection.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Vector", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Vector
        
        ''' <summary>
        ''' XmlSerializer maps the xsd integer type to a String member, so the number is kept and
        ''' written as text and is never parsed into a numeric type here. The constructor's empty
        ''' string is written as an empty NumberOfItem element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="NumberOfItem", IsNullable:=false, DataType:="integer"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __NumberOfItem As String
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(String), ElementName:="Set", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __SetCollection As SetCollection
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfItem() As String
            Get
                Return Me.__NumberOfItem
            End Get
            Set
                Me.__NumberOfItem = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading SetCollection on a new Vector creates an empty collection instead of returning
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SetCollection() As SetCollection
            Get
                If (Me.__SetCollection Is Nothing) Then
                    Me.__SetCollection = New SetCollection
                End If
                Return Me.__SetCollection
            End Get
            Set
                Me.__SetCollection = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only NumberOfItem is defaulted; __SetCollection stays Nothing until it is assigned or
        ''' read through its property.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.NumberOfItem = System.String.Empty
        End Sub
        
        Public Sub MakeSchemaCompliant()
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' The walk stops at the Vector node and does not descend into the SetCollection contents.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
    
    ''' <summary>
    ''' ImageItem pairs an index with a name and a comment.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="ImageItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class ImageItem
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Index", IsNullable:=false, DataType:="double"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Index As Double
        
        ''' <summary>
        ''' The Index element is written only while this flag is True. The constructor already sets
        ''' it, so Index 0 is emitted by default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __IndexSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Name As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Comment As String
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Index() As Double
            Get
                Return Me.__Index
            End Get
            Set
                ' Any assignment, including 0, keeps the Index element in the output.
                Me.__Index = value
                Me.__IndexSpecified = True
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.__Name
            End Get
            Set
                Me.__Name = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Comment() As String
            Get
                Return Me.__Comment
            End Get
            Set
                Me.__Comment = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example: New ImageItem() serializes with Index 0 and an empty Name element, and
        ''' no Comment element.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.__IndexSpecified = true
            Me.Name = System.String.Empty
        End Sub
        
        Public Sub MakeSchemaCompliant()
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' ImageItem has no child objects, so the traversal only raises its own event.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
    
    ''' <summary>
    ''' Base64Header holds a name, a record format string and raw bytes carried as Base64 text.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Base64Header", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Base64Header
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Name As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="RecordFormat", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __RecordFormat As String
        
        ''' <summary>
        ''' With DataType base64Binary, XmlSerializer encodes the byte array as Base64 text on write
        ''' and decodes it back on read. A Nothing array leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Base64", IsNullable:=false, DataType:="base64Binary"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Base64() As Byte
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.__Name
            End Get
            Set
                Me.__Name = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RecordFormat() As String
            Get
                Return Me.__RecordFormat
            End Get
            Set
                Me.__RecordFormat = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands out the stored array itself, so changing its elements through the
        ''' returned reference changes the data that will be serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Base64() As Byte()
            Get
                Return Me.__Base64
            End Get
            Set
                Me.__Base64 = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only RecordFormat is defaulted, so Name and Base64 elements are omitted until set.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.RecordFormat = System.String.Empty
        End Sub
        
        Public Sub MakeSchemaCompliant()
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' This is a leaf in the walk: it raises the event with the given parent and has no
        ''' children to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
    
    ''' <summary>
    ''' Cultivation describes a planting: plant, plant count, planting type, plus optional link,
    ''' image and comment.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Cultivation", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Cultivation
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="ID", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __ID As String
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Plant), ElementName:="Plant", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Plant As Plant
        
        ''' <summary>
        ''' Whether the NumberOfPlant element is written depends on __NumberOfPlantSpecified; a
        ''' Double has no Nothing state to signal absence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="NumberOfPlant", IsNullable:=false, DataType:="double"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __NumberOfPlant As Double
        
        <System.Xml.Serialization.XmlIgnoreAttribute(),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __NumberOfPlantSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="PlantingType", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __PlantingType As String
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Link), ElementName:="Link", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Link As Link
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Image), ElementName:="Image", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Image As Image
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Comment As String
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.__ID
            End Get
            Set
                Me.__ID = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Plant() As Plant
            Get
                ' Reading Plant creates an empty Plant that will then be serialized; check __Plant
                ' to test for presence without that side effect.
                If (Me.__Plant Is Nothing) Then
                    Me.__Plant = New Plant
                End If
                Return Me.__Plant
            End Get
            Set
                Me.__Plant = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfPlant() As Double
            Get
                Return Me.__NumberOfPlant
            End Get
            Set
                ' Any assignment marks the count for output, so a count of 0 is still written.
                Me.__NumberOfPlant = value
                Me.__NumberOfPlantSpecified = True
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlantingType() As String
            Get
                Return Me.__PlantingType
            End Get
            Set
                Me.__PlantingType = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Link() As Link
            Get
                If (Me.__Link Is Nothing) Then
                    Me.__Link = New Link
                End If
                Return Me.__Link
            End Get
            Set
                Me.__Link = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Image() As Image
            Get
                If (Me.__Image Is Nothing) Then
                    Me.__Image = New Image
                End If
                Return Me.__Image
            End Get
            Set
                Me.__Image = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Comment() As String
            Get
                Return Me.__Comment
            End Get
            Set
                Me.__Comment = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example: New Cultivation() writes NumberOfPlant 0 and an empty PlantingType
        ''' element. ID, Plant, Link, Image and Comment are omitted.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.__NumberOfPlantSpecified = true
            Me.PlantingType = System.String.Empty
        End Sub
        
        ''' <summary>
        ''' Only Plant is reached, and through its getter, so a missing Plant is created here. Link
        ''' and Image are left as they are, even if Nothing.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Me.Plant.MakeSchemaCompliant
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' Visits this node, then Plant, Link and Image in that order, each only if its field is
        ''' non-null.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If (Not (Me.__Plant) Is Nothing) Then
                Me.__Plant.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__Link) Is Nothing) Then
                Me.__Link.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__Image) Is Nothing) Then
                Me.__Image.DepthFirstTraversal(Me, context)
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Image is the same shape as Sound and is the child type used by Farm and Cultivation. Its
    ''' shared event fires for every Image reached under either parent, with that Farm or
    ''' Cultivation passed as the parent.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="Image", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class Image
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Link), ElementName:="Link", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Link As Link
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(HexHeader), ElementName:="HexHeader", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __HexHeader As HexHeader
        
        <System.Xml.Serialization.XmlElementAttribute(GetType(Base64Header), ElementName:="Base64Header", IsNullable:=false),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Base64Header As Base64Header
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Link() As Link
            Get
                If (Me.__Link Is Nothing) Then
                    Me.__Link = New Link
                End If
                Return Me.__Link
            End Get
            Set
                Me.__Link = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HexHeader() As HexHeader
            Get
                ' A read creates the HexHeader, which then appears in the output and is visited by
                ' DepthFirstTraversal.
                If (Me.__HexHeader Is Nothing) Then
                    Me.__HexHeader = New HexHeader
                End If
                Return Me.__HexHeader
            End Get
            Set
                Me.__HexHeader = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Base64Header() As Base64Header
            Get
                If (Me.__Base64Header Is Nothing) Then
                    Me.__Base64Header = New Base64Header
                End If
                Return Me.__Base64Header
            End Get
            Set
                Me.__Base64Header = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Image starts with no children, so it serializes as an empty Image element until a
        ''' child is assigned or read.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Creates all three children through the getters before calling into each. Farm and
        ''' Cultivation do not call this method, so a nested Image keeps its missing children unless
        ''' this is called on it directly.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Me.Link.MakeSchemaCompliant
            Me.HexHeader.MakeSchemaCompliant
            Me.Base64Header.MakeSchemaCompliant
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' The order is Link, HexHeader, Base64Header, each passed this Image as parent.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If (Not (Me.__Link) Is Nothing) Then
                Me.__Link.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__HexHeader) Is Nothing) Then
                Me.__HexHeader.DepthFirstTraversal(Me, context)
            End If
            If (Not (Me.__Base64Header) Is Nothing) Then
                Me.__Base64Header.DepthFirstTraversal(Me, context)
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' DataItem is a measurement descriptor with an index, name, unit and comment.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute(ElementName:="DataItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false),  _
     System.SerializableAttribute()>  _
    Public Class DataItem
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Index", IsNullable:=false, DataType:="double"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Index As Double
        
        ''' <summary>
        ''' Set True by the constructor and by the Index setter, so Index is written unless this
        ''' field is cleared directly.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __IndexSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Name As String
        
        ''' <summary>
        ''' The constructor defaults Unit to empty, so an empty Unit element is written when no unit
        ''' is given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Unit", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Unit As String
        
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Comment", IsNullable:=false, DataType:="string"),  _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public __Comment As String
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Index() As Double
            Get
                Return Me.__Index
            End Get
            Set
                Me.__Index = value
                Me.__IndexSpecified = True
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.__Name
            End Get
            Set
                Me.__Name = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Unit() As String
            Get
                Return Me.__Unit
            End Get
            Set
                Me.__Unit = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Comment() As String
            Get
                Return Me.__Comment
            End Get
            Set
                Me.__Comment = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example: New DataItem() serializes Index 0 plus empty Name and Unit elements, and
        ''' omits Comment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.__IndexSpecified = true
            Me.Name = System.String.Empty
            Me.Unit = System.String.Empty
        End Sub
        
        Public Sub MakeSchemaCompliant()
        End Sub
        
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        
        ''' <summary>
        ''' DataItem has no child objects, so the traversal ends at this node after raising its
        ''' event.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
    
End Namespace
