' Defines XML-serializable classes for a tree of measurement data: a RecordSet holds Records, each
' Record holds Items, and an Item may carry a Vector, an Image and a Sound. VectorItem,
' DimensionalDescription, GISinformation, HexHeader and SoundItem describe further nodes. Each
' class keeps its XML content in public double-underscore fields, which XmlSerializer reads and
' writes directly. The matching public properties are marked XmlIgnore and only wrap those fields,
' creating child objects on first read and raising the paired Specified flags on write.
' MakeSchemaCompliant fills in a minimal child where a collection would otherwise be empty.
' DepthFirstTraversal visits a node before its children, raising that class's shared
' DepthFirstTraversalEvent with the node, its parent and a context supplied by the caller.
Option Strict Off
Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace Melnevik.Schema20


    ''' <summary>
    ''' One value entry inside a Record, written as an Item element; the XmlRoot attribute also lets
    ''' an Item be serialized on its own as a document root.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="Item", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Item

        ''' <summary>
        ''' XmlSerializer reads and writes this field directly, so code that assigns it without
        ''' going through the Index property leaves __IndexSpecified unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Index", IsNullable:=False, DataType:="double"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Index As Double

        ''' <summary>
        ''' XmlSerializer treats a public Boolean named after a member plus Specified as that
        ''' member's presence flag: Index is written only while this is True. It starts True, so
        ''' Index is written as 0 even when never set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __IndexSpecified As Boolean = True

        <System.Xml.Serialization.XmlElement(ElementName:="Value", IsNullable:=False, DataType:="double"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Value2 As Double

        ''' <summary>
        ''' Starts False, unlike __IndexSpecified, so the Value element is left out of the output
        ''' until the Value2 setter runs or a document containing Value is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Value2Specified As Boolean

        ''' <summary>
        ''' Vector, Image and Sound stay Nothing until assigned or until their property getters run,
        ''' and while Nothing their elements are omitted from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(GetType(Vector), ElementName:="Vector", IsNullable:=False), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Vector As Vector

        <System.Xml.Serialization.XmlElement(GetType(Image), ElementName:="Image", IsNullable:=False), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Image As Image

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(GetType(Sound), ElementName:="Sound", IsNullable:=False)> _
        Public __Sound As Sound

        ''' <summary>
        ''' Information installed to the Item within the RecordSet
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Index() As Double
            Get
                Return __Index
            End Get
            Set(ByVal Value As Double)
                __Index = Value
                ' Assigning through the property always marks Index as present, even when the
                ' value equals the default 0.
                __IndexSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Item values
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Value2() As Double
            Get
                Return __Value2
            End Get
            Set(ByVal Value As Double)
                __Value2 = Value
                ' The setter is what turns on output of the Value element; writing __Value2
                ' directly leaves it off.
                __Value2Specified = True
            End Set
        End Property

        ''' <summary>
        ''' Information installed to the Item within the RecordSet 
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Vector() As Vector
            Get
                ' The first read creates an empty Vector, so merely reading this property makes a
                ' Vector element appear when serialized. Test __Vector against Nothing to check
                ' for presence without that side effect.
                If (__Vector Is Nothing) Then
                    __Vector = New Vector
                End If
                Return __Vector
            End Get
            Set(ByVal Value As Vector)
                __Vector = Value
            End Set
        End Property

        ''' <summary>
        ''' Information installed to the Item within the RecordSet 
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Image() As Image
            Get
                ' Same lazy creation as Vector: a read alone makes an Image element appear in the
                ' output.
                If (__Image Is Nothing) Then
                    __Image = New Image
                End If
                Return __Image
            End Get
            Set(ByVal Value As Image)
                __Image = Value
            End Set
        End Property

        ''' <summary>
        ''' Installing audio information in Item
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Sound() As Sound
            Get
                ' Same lazy creation as Vector: a read alone makes a Sound element appear in the
                ' output.
                If (__Sound Is Nothing) Then
                    __Sound = New Sound
                End If
                Return __Sound
            End Get
            Set(ByVal Value As Sound)
                __Sound = Value
            End Set
        End Property

        ''' <summary>
        ''' Does nothing, because Item adds no required children, unlike RecordSet and VectorItem.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        ''' <summary>
        ''' Shared event: one handler receives the traversal callbacks of every Item instance in
        ''' every tree, and it stays attached until removed with RemoveHandler.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Pre-order walk: the event is raised for this Item first, then Vector, Image and Sound
        ''' are visited in that order, each getting this Item as its parent and the same context
        ''' unchanged.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Reads the fields rather than the properties, so the traversal never creates missing
            ' children and never changes what will be serialized.
            If Not __Vector Is Nothing Then
                __Vector.DepthFirstTraversal(Me, context)
            End If

            If Not __Image Is Nothing Then
                __Image.DepthFirstTraversal(Me, context)
            End If

            If Not __Sound Is Nothing Then
                __Sound.DepthFirstTraversal(Me, context)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Name and Unit pair for one dimension of a VectorItem, held in that VectorItem's
    ''' DimensionalDescriptionCollection.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="DimensionalDescription", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class DimensionalDescription

        <System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Name As String

        <System.Xml.Serialization.XmlElement(ElementName:="Unit", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Unit As String

        ''' <summary>
        ''' Vector parameter name are described
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Units are described
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Unit() As String
            Get
                Return __Unit
            End Get
            Set(ByVal Value As String)
                __Unit = Value
            End Set
        End Property

        ''' <summary>
        ''' Starting both strings at String.Empty rather than Nothing makes a new instance write
        ''' Name and Unit as empty elements instead of omitting them.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Name = String.Empty
            Me.Unit = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Leaf node: it raises the event and has no children to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class

    ''' <summary>
    ''' Top-level container that wraps RecordCollection and forwards the list operations to it.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="RecordSet", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class RecordSet

        ''' <summary>
        ''' Applying XmlElement with the Record type to the collection field writes each Record as a
        ''' sibling Record element directly under RecordSet, with no wrapper element around the
        ''' list.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(GetType(Record), ElementName:="Record", IsNullable:=False)> _
        Public __RecordCollection As RecordCollection

        ''' <summary>
        ''' DispId -4 is the COM enumerator id, so COM clients can enumerate the Records. In VB,
        ''' this method also lets For Each run directly over a RecordSet.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(-4)> _
        Public Function GetEnumerator() As System.Collections.IEnumerator
            ' Goes through the property, so enumerating a RecordSet whose collection is Nothing
            ' first creates an empty collection.
            Return RecordCollection.GetEnumerator
        End Function

        ''' <summary>
        ''' Append Record to Record Collection
        ''' </summary>
        ''' <param name="obj">Record object to be added</param>
        Public Function Add(ByVal obj As Record) As Record
            Return RecordCollection.Add(obj)
        End Function

        ''' <summary>
        ''' Retrieve the Record of specified position
        ''' </summary>
        ''' <param name="index">Retrieve Index position</param>
        ''' <returns>Retrieved Record object</returns>
        <System.Xml.Serialization.XmlIgnore()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As Record
            Get
                ' As the Default property, this lets callers write recordSet(i). The index goes
                ' straight to the collection, which decides what happens when it is out of range.
                Return RecordCollection.Item(index)
            End Get
        End Property

        ''' <summary>
        ''' Number of Record objects contained in Record Collection
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property Count() As Integer
            Get
                Return RecordCollection.Count
            End Get
        End Property


        ''' <summary>
        ''' Clear contained in the Record Collection
        ''' </summary>
        Public Sub Clear()
            RecordCollection.Clear()
        End Sub


        ''' <summary>
        '''  Remove a Record from the collection at a specified index
        ''' </summary>
        ''' <param name="index">Remove Index position</param>
        ''' <returns>The Record object that was removed</returns>
        Public Function Remove(ByVal index As Integer) As Record
            ' The Record is fetched before removal because removal goes by object, and the fetched
            ' reference is what the caller receives.
            Dim oldItem As Record = RecordCollection.Item(index)
            RecordCollection.Remove(oldItem)
            Return oldItem
        End Function


        ''' <summary>
        ''' Remove a Record item from the collection 
        ''' </summary>
        ''' <param name="obj">Record object to be removed</param>
        Public Sub Remove(ByVal obj As Object)
            ' CType throws InvalidCastException when obj is not a Record. Nothing passes through
            ' the cast unchanged and is handed on to the collection.
            RecordCollection.Remove(CType(obj, Record))
        End Sub

        ''' <summary>
        ''' Observation data values are recorded
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property RecordCollection() As RecordCollection
            Get
                ' Lazy creation means the list properties and methods never see a Nothing
                ' collection.
                If (__RecordCollection Is Nothing) Then
                    __RecordCollection = New RecordCollection
                End If
                Return __RecordCollection
            End Get
            Set(ByVal Value As RecordCollection)
                __RecordCollection = Value
            End Set
        End Property

        ''' <summary>
        ''' Guarantees at least one Record element: an empty collection gets one Record from the
        ''' parameterless Add, and that Record's own MakeSchemaCompliant is then called. A
        ''' collection that already has Records is left alone, and its Records are not visited.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            If RecordCollection.Count = 0 Then
                Dim item2 As Record = RecordCollection.Add()
                item2.MakeSchemaCompliant()
            End If
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises the event for the RecordSet, then walks each Record in collection order, and each
        ''' Record in turn walks its Items.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Reads the field, so a RecordSet without a collection is walked without creating one.
            If __RecordCollection IsNot Nothing Then
                For Each current As Record In __RecordCollection
                    current.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Describes a vector parameter: its index, its name, its dimension count, and a name and unit
    ''' for each dimension.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="VectorItem", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class VectorItem

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Index", IsNullable:=False, DataType:="double")> _
        Public __Index As Double

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __IndexSpecified As Boolean = True

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String

        ''' <summary>
        ''' The xsd integer type is held as a String, so the text is written as given. It is not
        ''' checked to be a number or compared with the count of DimensionalDescription entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="NumberOfDimension", IsNullable:=False, DataType:="integer"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __NumberOfDimension As String

        ''' <summary>
        ''' As in RecordSet, each DimensionalDescription is written as a repeated sibling element
        ''' with no wrapper.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(GetType(DimensionalDescription), ElementName:="DimensionalDescription", IsNullable:=False)> _
        Public __DimensionalDescriptionCollection As DimensionalDescriptionCollection

        ''' <summary>
        ''' Comment has no initial value, so it is omitted from the XML until set, unlike Name and
        ''' NumberOfDimension.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
        Public __Comment As String

        ''' <summary>
        ''' Information of the vector parameter type
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Index() As Double
            Get
                Return __Index
            End Get
            Set(ByVal Value As Double)
                __Index = Value
                __IndexSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Vector parameter name
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Number of dimensions vector parameter
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property NumberOfDimension() As String
            Get
                Return __NumberOfDimension
            End Get
            Set(ByVal Value As String)
                __NumberOfDimension = Value
            End Set
        End Property

        ''' <summary>
        ''' Information about dimensional vector parameters 
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property DimensionalDescriptionCollection() As DimensionalDescriptionCollection
            Get
                If (__DimensionalDescriptionCollection Is Nothing) Then
                    __DimensionalDescriptionCollection = New DimensionalDescriptionCollection
                End If
                Return __DimensionalDescriptionCollection
            End Get
            Set(ByVal Value As DimensionalDescriptionCollection)
                __DimensionalDescriptionCollection = Value
            End Set
        End Property

        ''' <summary>
        ''' Information about changing information
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property

        ''' <summary>
        ''' Name and NumberOfDimension start as empty strings, so a new VectorItem still writes both
        ''' elements.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Name = String.Empty
            Me.NumberOfDimension = String.Empty
        End Sub

        ''' <summary>
        ''' Adds one DimensionalDescription when none exist, so at least one such element is
        ''' written, and then calls that entry's MakeSchemaCompliant, which does nothing.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            If Me.DimensionalDescriptionCollection.Count = 0 Then
                Dim item As DimensionalDescription = Me.DimensionalDescriptionCollection.Add()
                item.MakeSchemaCompliant()

            End If
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises this node's event, then each DimensionalDescription's event in collection order,
        ''' with this VectorItem as their parent.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            If Not __DimensionalDescriptionCollection Is Nothing Then
                For Each current As DimensionalDescription In __DimensionalDescriptionCollection
                    current.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Measurement location held as three doubles.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="GISinformation", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class GISinformation

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Latitude", IsNullable:=False, DataType:="double")> _
        Public __Latitude As Double

        ''' <summary>
        ''' The Latitude, Longitude and Altitude flags all start True, so all three are always
        ''' written, as 0 when never set. Setting a flag to False is the only way to leave one out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __LatitudeSpecified As Boolean = True

        <System.Xml.Serialization.XmlElement(ElementName:="Longitude", IsNullable:=False, DataType:="double"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Longitude As Double

        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __LongitudeSpecified As Boolean = True

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Altitude", IsNullable:=False, DataType:="double")> _
        Public __Altitude As Double

        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __AltitudeSpecified As Boolean = True

        ''' <summary>
        ''' Latitude of measurement location
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Latitude() As Double
            Get
                Return __Latitude
            End Get
            Set(ByVal Value As Double)
                __Latitude = Value
                __LatitudeSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Longitude of measurement location
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Longitude() As Double
            Get
                Return __Longitude
            End Get
            Set(ByVal Value As Double)
                __Longitude = Value
                __LongitudeSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Altitude of measurement location
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Altitude() As Double
            Get
                Return __Altitude
            End Get
            Set(ByVal Value As Double)
                __Altitude = Value
                __AltitudeSpecified = True
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' No-op: GISinformation has no children to fill in.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Leaf node: it raises the event and has no children to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class

    ''' <summary>
    ''' One observation row: a Days value plus the Items recorded with it.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="Record", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Record

        <System.Xml.Serialization.XmlElement(ElementName:="Days", IsNullable:=False, DataType:="double"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Days As Double

        ''' <summary>
        ''' Declared without an initial value, but the constructor sets it True, so Days is written
        ''' on every new Record.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore(), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __DaysSpecified As Boolean

        ''' <summary>
        ''' Each Item is written as a repeated sibling Item element inside the Record.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(GetType(Item), ElementName:="Item", IsNullable:=False)> _
        Public __ItemCollection As ItemCollection

        ''' <summary>
        ''' PICO observation from establishing 
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Days() As Double
            Get
                Return __Days
            End Get
            Set(ByVal Value As Double)
                __Days = Value
                __DaysSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Actual value contained are recorded
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property ItemCollection() As ItemCollection
            Get
                ' Lazy creation as in RecordSet: a first read replaces Nothing with an empty
                ' ItemCollection.
                If (__ItemCollection Is Nothing) Then
                    __ItemCollection = New ItemCollection
                End If
                Return __ItemCollection
            End Get
            Set(ByVal Value As ItemCollection)
                __ItemCollection = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            ' Setting the field rather than the Days property marks Days as present while leaving
            ' its value at 0.
            Me.__DaysSpecified = True
        End Sub

        ''' <summary>
        ''' No-op, so the Record that RecordSet.MakeSchemaCompliant adds gets no Items from it.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises the event for the Record, then walks each Item, which walks its own children. A
        ''' handler attached to every class therefore sees the RecordSet, then the first Record,
        ''' then its first Item and that Item's Vector, Image and Sound, before the second Item.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            If __ItemCollection IsNot Nothing Then
                For Each current As Item In __ItemCollection
                    current.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Named block of raw bytes, with a text field for the record format.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="HexHeader", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class HexHeader

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="RecordFormat", IsNullable:=False, DataType:="string")> _
        Public __RecordFormat As String

        ''' <summary>
        ''' DataType hexBinary makes XmlSerializer write the bytes as hexadecimal text, two
        ''' characters per byte, and decode that text back into a Byte array on read. For example,
        ''' bytes 0x0A and 0xFF become 0AFF.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Hex", IsNullable:=False, DataType:="hexBinary"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Hex As Byte()

        ''' <summary>
        ''' Header name
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Notation format
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property RecordFormat() As String
            Get
                Return __RecordFormat
            End Get
            Set(ByVal Value As String)
                __RecordFormat = Value
            End Set
        End Property

        ''' <summary>
        ''' Hex data
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Hex() As Byte()
            Get
                ' Returns the stored array reference, so a caller that changes the array's
                ' contents changes this header's data.
                Return __Hex
            End Get
            Set(ByVal Value As Byte())
                __Hex = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            ' Only RecordFormat gets an empty default, so Name and Hex stay Nothing and are
            ' omitted until set.
            Me.RecordFormat = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            ' Leaf node: it raises the event and has no children to visit.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class

    ''' <summary>
    ''' Entry with an index, a name and a comment, and with no children.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRoot(ElementName:="SoundItem", Namespace:="http://schema.bix.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class SoundItem

        <System.Xml.Serialization.XmlElement(ElementName:="Index", IsNullable:=False, DataType:="double"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Index As Double

        ''' <summary>
        ''' Declared False, but the constructor sets it True, which gives the same result as the
        ''' True initializers in Item and VectorItem.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __IndexSpecified As Boolean

        <System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string"), _
         EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public __Name As String

        <EditorBrowsable(EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
        Public __Comment As String

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Index() As Double
            Get
                Return __Index
            End Get
            Set(ByVal Value As Double)
                __Index = Value
                __IndexSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Data type name
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Current Information 
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            Me.__IndexSpecified = True
            ' Name starts empty so it is always written, while Comment stays Nothing and is
            ' omitted until set.
            Me.Name = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            ' Leaf node: it raises the event and has no children to visit.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class

End Namespace
