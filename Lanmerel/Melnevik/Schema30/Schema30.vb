' Defines XML-serializable classes for one schema namespace, each pairing public double-underscore
' fields with wrapper properties. XmlSerializer reads and writes only the fields, because every
' wrapper property is marked XmlIgnore. Collection properties create their backing collection on
' first read, so callers never receive Nothing from them. MakeSchemaCompliant adds a default child
' only in RecordSet and VectorItem, and only when the collection is empty; in every other class
' shown it does nothing. DepthFirstTraversal raises a class-wide Shared event for the current node
' first, then recurses into each non-null child collection, passing Me as the parent and the same
' context downward.
Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace Melnevik.Schema30



    ''' <summary>
    ''' Root type whose only serialized content is a flat run of Record elements; the methods below
    ''' all forward to the lazily created RecordCollection.
    ''' </summary>
    <System.Serializable(),  _
     XmlRoot(ElementName:="RecordSet", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class RecordSet
        ''' <summary>
        ''' Because XmlElement is applied to a collection field, the serializer writes each entry as
        ''' a sibling Record element directly under RecordSet, with no wrapping element. A null
        ''' field produces no Record elements.
        ''' </summary>
        <XmlElement(Type:=GetType(Record), ElementName:="Record", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __RecordCollection As RecordCollection


        ''' <summary>
        ''' DispId -4 is the COM identifier for a collection enumerator, so COM clients can iterate
        ''' this object as well as .NET For Each.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(-4)> _
        Public Function GetEnumerator() As IEnumerator
            ' Goes through the property rather than the field, so enumerating a fresh RecordSet
            ' allocates an empty collection instead of failing on Nothing.
            Return Me.RecordCollection.GetEnumerator
        End Function

        ''' <summary>
        ''' Returns whatever the collection's Add returns, so callers can chain on the added record.
        ''' </summary>
        Public Function Add(ByVal obj As Record) As Record
            Return Me.RecordCollection.Add(obj)
        End Function



        ''' <summary>
        ''' Marked XmlIgnore so the serializer does not treat the indexer as data; only the backing
        ''' field is written.
        ''' </summary>
        <XmlIgnore()> Default Public ReadOnly Property Item(ByVal index As Integer) As Record
            Get
                Return Me.RecordCollection(index)
            End Get
        End Property

        <XmlIgnore()> Public ReadOnly Property Count() As Integer
            Get
                Return Me.RecordCollection.Count
            End Get
        End Property

        Public Sub Clear()
            Me.RecordCollection.Clear()
        End Sub


        ''' <summary>
        ''' Reads the record at the index before removing it, so the removed instance can be
        ''' returned. Removal then goes by object, not by position.
        ''' </summary>
        Public Function Remove(ByVal index As Integer) As Record
            Dim ret As Record = Me.RecordCollection(index)
            Me.RecordCollection.Remove(ret)
            Return ret
        End Function

        Public Sub Remove(ByVal obj As Object)
            ' CType throws InvalidCastException if obj is neither a Record nor Nothing; a Nothing
            ' argument is passed through as Nothing.
            Me.RecordCollection.Remove(CType(obj, Record))
        End Sub

        ''' <summary>
        ''' Getter allocates the collection on first access, so Count, Item, Add and Clear work on a
        ''' new instance. The setter accepts Nothing, and the next read replaces it with a new empty
        ''' collection.
        ''' </summary>
        <XmlIgnore()> Public Property RecordCollection() As RecordCollection
            Get
                If __RecordCollection Is Nothing Then
                    __RecordCollection = New RecordCollection
                End If
                Return __RecordCollection
            End Get
            Set(ByVal Value As RecordCollection)
                __RecordCollection = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Ensures at least one Record exists. With zero records, one default Record is added and
        ''' made compliant. With three records, nothing changes.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            If Me.RecordCollection.Count = 0 Then
                ' The parameterless Add overload creates the new Record and returns it, so it can
                ' be prepared in place.
                Dim tmpRecord As Record = Me.RecordCollection.Add
                tmpRecord.MakeSchemaCompliant()
            End If
        End Sub

        ''' <summary>
        ''' Shared, so a handler attached once receives nodes from every RecordSet instance until it
        ''' is removed.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        ''' <summary>
        ''' Pre-order walk: the event for this set fires before any record. For two records, the
        ''' order is the set, then the first record and its items, then the second record and its
        ''' items.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            ' Reads the field rather than the property, so a traversal never allocates an empty
            ' collection as a side effect.
            If Not __RecordCollection Is Nothing Then

                For Each tmpRecord As Record In __RecordCollection
                    tmpRecord.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class


    <System.Serializable(),  _
     XmlRoot(ElementName:="VectorItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class VectorItem
        ''' <summary>
        ''' Serialized as xs:long. The companion __IndexSpecified flag decides whether the element
        ''' is written at all.
        ''' </summary>
        <XmlElement(ElementName:="Index", IsNullable:=false, DataType:="long"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Index As Long
        ''' <summary>
        ''' XmlSerializer recognizes a member named after a field plus Specified. It starts True, so
        ''' Index is written unless something clears the flag.
        ''' </summary>
        <XmlIgnore(), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __IndexSpecified As Boolean = True
        <XmlElement(ElementName:="Name", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Name As String
        ''' <summary>
        ''' Typed as String because XmlSerializer maps the xs:integer data type to a string. The
        ''' value is not checked as numeric here.
        ''' </summary>
        <XmlElement(ElementName:="NumberOfDimension", IsNullable:=false, DataType:="integer"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __NumberOfDimension As String
        ''' <summary>
        ''' Flattened into repeated DimensionalDescription elements with no wrapper element, like
        ''' the record list in RecordSet.
        ''' </summary>
        <XmlElement(Type:=GetType(DimensionalDescription), ElementName:="DimensionalDescription", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __DimensionalDescriptionCollection As DimensionalDescriptionCollection
        ''' <summary>
        ''' Stays Nothing unless assigned. With IsNullable false, a Nothing string omits the Comment
        ''' element entirely.
        ''' </summary>
        <XmlElement(ElementName:="Comment", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Comment As String

        <XmlIgnore()> Public Property Index() As Long
            Get
                Return __Index
            End Get
            Set(ByVal Value As Long)
                __Index = Value
                __IndexSpecified = True
            End Set
        End Property

        <XmlIgnore()> Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        <XmlIgnore()> Public Property NumberOfDimension() As String
            Get
                Return __NumberOfDimension
            End Get
            Set(ByVal Value As String)
                __NumberOfDimension = Value
            End Set
        End Property

        ''' <summary>
        ''' Lazily created like the other collection properties, so MakeSchemaCompliant can read
        ''' Count without a null check.
        ''' </summary>
        <XmlIgnore()> Public Property DimensionalDescriptionCollection() As DimensionalDescriptionCollection
            Get
                If __DimensionalDescriptionCollection Is Nothing Then
                    __DimensionalDescriptionCollection = New DimensionalDescriptionCollection
                End If
                Return __DimensionalDescriptionCollection
            End Get
            Set(ByVal Value As DimensionalDescriptionCollection)
                __DimensionalDescriptionCollection = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property

        ''' <summary>
        ''' Starting Name and NumberOfDimension as empty strings means both elements are always
        ''' written, possibly empty. Nothing would omit them, because IsNullable is false.
        ''' </summary>
        Public Sub New()
            Name = String.Empty
            NumberOfDimension = String.Empty
        End Sub

        ''' <summary>
        ''' Guarantees at least one DimensionalDescription. An existing list of any length is left
        ''' untouched.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            If Me.DimensionalDescriptionCollection.Count = 0 Then
                Dim tmpDimensionalDescription As DimensionalDescription = Me.DimensionalDescriptionCollection.Add
                tmpDimensionalDescription.MakeSchemaCompliant()
            End If
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        ''' <summary>
        ''' Raises this item's event, then visits each dimensional description with this item as the
        ''' parent.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If Not __DimensionalDescriptionCollection Is Nothing Then

                For Each tmpDimensionalDescription As DimensionalDescription In __DimensionalDescriptionCollection
                    tmpDimensionalDescription.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class


    ''' <summary>
    ''' Leaf type holding three coordinates; it has no child collections, so traversal only raises
    ''' its own event.
    ''' </summary>
    <System.Serializable(),  _
     XmlRoot(ElementName:="GISinformation", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class GISinformation
        <XmlElement(ElementName:="Latitude", IsNullable:=false, DataType:="double"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Latitude As Double
        ''' <summary>
        ''' Starts True, so Latitude is serialized even at its default of 0 unless the flag is
        ''' cleared.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), XmlIgnore()>   Public __LatitudeSpecified As Boolean = True
        <XmlElement(ElementName:="Longitude", IsNullable:=false, DataType:="double"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Longitude As Double
        <EditorBrowsable(EditorBrowsableState.Advanced), XmlIgnore()>   Public __LongitudeSpecified As Boolean = True
        <XmlElement(ElementName:="Altitude", IsNullable:=false, DataType:="double"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Altitude As Double
        <EditorBrowsable(EditorBrowsableState.Advanced), XmlIgnore()>   Public __AltitudeSpecified As Boolean = True

        <XmlIgnore()> Public Property Latitude() As Double
            Get
                Return __Latitude
            End Get
            Set(ByVal Value As Double)
                __Latitude = Value
                __LatitudeSpecified = True
            End Set
        End Property

        <XmlIgnore()> Public Property Longitude() As Double
            Get
                Return __Longitude
            End Get
            Set(ByVal Value As Double)
                __Longitude = Value
                __LongitudeSpecified = True
            End Set
        End Property

        <XmlIgnore()> Public Property Altitude() As Double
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
        ''' Deliberately adds nothing, since this type has no child collection to populate.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class


    ''' <summary>
    ''' Element inside RecordSet that holds one Days value and a flat list of Item elements.
    ''' </summary>
    <System.Serializable(),  _
     XmlRoot(ElementName:="Record", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class Record
        <XmlElement(ElementName:="Days", IsNullable:=false, DataType:="double"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Days As Double
        ''' <summary>
        ''' Controls whether Days is written. It starts True, so a new Record emits Days as 0 until
        ''' a value is assigned.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced), XmlIgnore()>   Public __DaysSpecified As Boolean = True
        <XmlElement(Type:=GetType(Item), ElementName:="Item", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __ItemCollection As ItemCollection

        <XmlIgnore()> Public Property Days() As Double
            Get
                Return __Days
            End Get
            Set(ByVal Value As Double)
                __Days = Value
                __DaysSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Lazily created on read. The traversal below checks the field instead, so an untouched
        ''' Record walks no items.
        ''' </summary>
        <XmlIgnore()> Public Property ItemCollection() As ItemCollection
            Get
                If __ItemCollection Is Nothing Then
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
        End Sub

        ''' <summary>
        ''' Empty, so RecordSet.MakeSchemaCompliant leaves its default Record with no items and Days
        ''' at 0.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        ''' <summary>
        ''' Raises the Record event before visiting items, so handlers see a record before its
        ''' contents.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If Not __ItemCollection Is Nothing Then

                For Each tmpItem As Item In __ItemCollection
                    tmpItem.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class


    ''' <summary>
    ''' Header carrying a name, a format string and raw bytes written as xs:hexBinary.
    ''' </summary>
    <System.Serializable(),  _
     XmlRoot(ElementName:="HexHeader", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class HexHeader
        <XmlElement(ElementName:="Name", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Name As String
        <XmlElement(ElementName:="RecordFormat", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __RecordFormat As String
        ''' <summary>
        ''' The serializer encodes the array as hex digits on write and decodes it back into a new
        ''' byte array on read.
        ''' </summary>
        <XmlElement(ElementName:="Hex", IsNullable:=false, DataType:="hexBinary"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Hex As Byte()

        <XmlIgnore()> Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        <XmlIgnore()> Public Property RecordFormat() As String
            Get
                Return __RecordFormat
            End Get
            Set(ByVal Value As String)
                __RecordFormat = Value
            End Set
        End Property

        ''' <summary>
        ''' Getter and setter hand over the array reference itself, so changes to the returned array
        ''' change this header.
        ''' </summary>
        <XmlIgnore()> Public Property Hex() As Byte()
            Get
                Return __Hex
            End Get
            Set(ByVal Value As Byte())
                __Hex = Value
            End Set
        End Property

        ''' <summary>
        ''' Only RecordFormat is set to an empty string. Name and Hex stay Nothing, and their
        ''' elements are omitted until assigned.
        ''' </summary>
        Public Sub New()
            RecordFormat = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class


    <System.Serializable(),  _
     XmlRoot(ElementName:="SoundItem", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class SoundItem
        ''' <summary>
        ''' Same Specified pattern as VectorItem: Index is written unless __IndexSpecified is
        ''' cleared.
        ''' </summary>
        <XmlElement(ElementName:="Index", IsNullable:=false, DataType:="long"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Index As Long
        <EditorBrowsable(EditorBrowsableState.Advanced), XmlIgnore()>   Public __IndexSpecified As Boolean = True
        <XmlElement(ElementName:="Name", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Name As String
        <XmlElement(ElementName:="Comment", IsNullable:=false, DataType:="string"), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __Comment As String

        <XmlIgnore()> Public Property Index() As Long
            Get
                Return __Index
            End Get
            Set(ByVal Value As Long)
                __Index = Value
                __IndexSpecified = True
            End Set
        End Property

        <XmlIgnore()> Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property

        ''' <summary>
        ''' Name starts empty so its element is always present. Comment starts as Nothing and is
        ''' omitted until set.
        ''' </summary>
        Public Sub New()
            Name = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        ''' <summary>
        ''' Leaf node: only this item's event fires, with the given parent and context.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class


    ''' <summary>
    ''' Container grouping five independent flat lists of item elements, one per item kind.
    ''' </summary>
    <System.Serializable(),  _
     XmlRoot(ElementName:="RecordingDefinition", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class RecordingDefinition
        ''' <summary>
        ''' Each of the five collection fields below is flattened into repeated elements named after
        ''' its item type.
        ''' </summary>
        <XmlElement(Type:=GetType(DataItem), ElementName:="DataItem", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __DataItemCollection As DataItemCollection
        <XmlElement(Type:=GetType(VectorItem), ElementName:="VectorItem", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __VectorItemCollection As VectorItemCollection
        <XmlElement(Type:=GetType(ImageItem), ElementName:="ImageItem", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __ImageItemCollection As ImageItemCollection
        <XmlElement(Type:=GetType(SoundItem), ElementName:="SoundItem", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __SoundItemCollection As SoundItemCollection
        <XmlElement(Type:=GetType(EventItem), ElementName:="EventItem", IsNullable:=false), EditorBrowsable(EditorBrowsableState.Advanced)>   Public __EventItemCollection As EventItemCollection

        ''' <summary>
        ''' All five collection getters follow the same lazy-creation rule, so reading any of them
        ''' on a new instance gives an empty collection.
        ''' </summary>
        <XmlIgnore()> Public Property DataItemCollection() As DataItemCollection
            Get
                If __DataItemCollection Is Nothing Then
                    __DataItemCollection = New DataItemCollection
                End If
                Return __DataItemCollection
            End Get
            Set(ByVal Value As DataItemCollection)
                __DataItemCollection = Value
            End Set
        End Property

        <XmlIgnore()> Public Property VectorItemCollection() As VectorItemCollection
            Get
                If __VectorItemCollection Is Nothing Then
                    __VectorItemCollection = New VectorItemCollection
                End If
                Return __VectorItemCollection
            End Get
            Set(ByVal Value As VectorItemCollection)
                __VectorItemCollection = Value
            End Set
        End Property

        <XmlIgnore()> Public Property ImageItemCollection() As ImageItemCollection
            Get
                If __ImageItemCollection Is Nothing Then
                    __ImageItemCollection = New ImageItemCollection
                End If
                Return __ImageItemCollection
            End Get
            Set(ByVal Value As ImageItemCollection)
                __ImageItemCollection = Value
            End Set
        End Property

        <XmlIgnore()> Public Property SoundItemCollection() As SoundItemCollection
            Get
                If __SoundItemCollection Is Nothing Then
                    __SoundItemCollection = New SoundItemCollection
                End If
                Return __SoundItemCollection
            End Get
            Set(ByVal Value As SoundItemCollection)
                __SoundItemCollection = Value
            End Set
        End Property

        <XmlIgnore()> Public Property EventItemCollection() As EventItemCollection
            Get
                If __EventItemCollection Is Nothing Then
                    __EventItemCollection = New EventItemCollection
                End If
                Return __EventItemCollection
            End Get
            Set(ByVal Value As EventItemCollection)
                __EventItemCollection = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Empty: unlike VectorItem, this type does not add default items to any of its five lists.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
        ''' <summary>
        ''' Visits the lists by kind, in a fixed order: all data items, then vector, image, sound
        ''' and event items. This order does not follow their position in the source XML.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            ' Each list is skipped when its field is Nothing, so unread collections are neither
            ' created nor walked.
            If Not __DataItemCollection Is Nothing Then

                For Each tmpDataItem As DataItem In __DataItemCollection
                    tmpDataItem.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not __VectorItemCollection Is Nothing Then

                For Each tmpVectorItem As VectorItem In __VectorItemCollection
                    tmpVectorItem.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not __ImageItemCollection Is Nothing Then

                For Each tmpImageItem As ImageItem In __ImageItemCollection
                    tmpImageItem.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not __SoundItemCollection Is Nothing Then

                For Each tmpSoundItem As SoundItem In __SoundItemCollection
                    tmpSoundItem.DepthFirstTraversal(Me, context)
                Next
            End If
            ' Event items are visited last, after every other kind has finished its own subtree.
            If Not __EventItemCollection Is Nothing Then

                For Each tmpEventItem As EventItem In __EventItemCollection
                    tmpEventItem.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
    End Class
End Namespace
