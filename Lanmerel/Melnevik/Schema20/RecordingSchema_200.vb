' An XML-serializable object model for a BIX-pp document. BIX_pp is the root, and it holds version
' and timestamp values, a producer, a farm, cultivations, a recording definition and a record set.
' Each serialized value lives in a public double-underscore field that carries the XmlElement
' attribute, and an XmlIgnore property wraps it, so the XmlSerializer reads and writes only the
' fields. The wrapper properties for object-typed members create the object on first read. Each
' class's DepthFirstTraversal raises its shared event for the node itself, then recurses into the
' children that are not Nothing, passing itself as the parent. MakeSchemaCompliant on BIX_pp fills
' in the children it needs before export.
Namespace Melnevik.Schema20
    ''' <summary>
    ''' Groups the five kinds of recording items, and each kind is kept in its own collection field.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False, ElementName:="RecordingDefinition")> _
     Public Class RecordingDefinition
        ''' <summary>
        ''' With XmlElement on a collection field, each DataItem is written as a repeated DataItem
        ''' element directly under RecordingDefinition, with no wrapper element. A field left as
        ''' Nothing writes no elements at all.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(DataItem), ElementName:="DataItem", IsNullable:=False)> _
        Public __DataItemCollection As DataItemCollection
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(VectorItem), ElementName:="VectorItem", IsNullable:=False)> _
        Public __VectorItemCollection As VectorItemCollection
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(ImageItem), ElementName:="ImageItem", IsNullable:=False)> _
        Public __ImageItemCollection As ImageItemCollection
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(SoundItem), ElementName:="SoundItem", IsNullable:=False)> _
        Public __SoundItemCollection As SoundItemCollection
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(EventItem), ElementName:="EventItem", IsNullable:=False)> _
        Public __EventItemCollection As EventItemCollection

        ''' <summary>
        ''' Reading this property creates an empty collection when the field is Nothing. Code that
        ''' only wants to test for presence should read the field, because the getter's side effect
        ''' changes what later traversals visit. Setting it to Nothing is allowed, and the next read
        ''' then creates a fresh empty collection.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property DataItemCollection As DataItemCollection
            Get
                If __DataItemCollection Is Nothing Then
                    __DataItemCollection = New DataItemCollection()
                End If
                Return __DataItemCollection
            End Get
            Set(ByVal value As DataItemCollection)
                __DataItemCollection = value
            End Set
        End Property
        ''' <summary>
        ''' Creates its collection on first read, like DataItemCollection, so the next traversal
        ''' visits it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property VectorItemCollection As VectorItemCollection
            Get
                If __VectorItemCollection Is Nothing Then
                    __VectorItemCollection = New VectorItemCollection()
                End If
                Return __VectorItemCollection
            End Get
            Set(ByVal value As VectorItemCollection)
                __VectorItemCollection = value
            End Set
        End Property
        ''' <summary>
        ''' The same lazy creation applies to the image item collection.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property ImageItemCollection As ImageItemCollection
            Get
                If __ImageItemCollection Is Nothing Then
                    __ImageItemCollection = New ImageItemCollection()
                End If
                Return __ImageItemCollection
            End Get
            Set(ByVal value As ImageItemCollection)
                __ImageItemCollection = value
            End Set
        End Property
        ''' <summary>
        ''' The same lazy creation applies to the sound item collection.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property SoundItemCollection As SoundItemCollection
            Get
                If __SoundItemCollection Is Nothing Then
                    __SoundItemCollection = New SoundItemCollection()
                End If
                Return __SoundItemCollection
            End Get
            Set(ByVal value As SoundItemCollection)
                __SoundItemCollection = value
            End Set
        End Property
        ''' <summary>
        ''' The same lazy creation applies to the event item collection.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property EventItemCollection As EventItemCollection
            Get
                If __EventItemCollection Is Nothing Then
                    __EventItemCollection = New EventItemCollection()
                End If
                Return __EventItemCollection
            End Get
            Set(ByVal value As EventItemCollection)
                __EventItemCollection = value
            End Set
        End Property
        ''' <summary>
        ''' Leaves every collection field as Nothing, so a new instance serializes with no child
        ''' elements until a getter or setter is used.
        ''' </summary>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Has nothing to fill in here, so calling it has no effect on this object.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#Region "XML export"
        ''' <summary>
        ''' The event is Shared, so one set of handlers receives the calls from every
        ''' RecordingDefinition instance, in whichever tree it appears. With no handler attached,
        ''' RaiseEvent does nothing.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


        ''' <summary>
        ''' Visits the tree in pre-order: the event fires for this node first, and then the data,
        ''' vector, image, sound and event items are visited in that order. Each child receives Me
        ''' as its parent, and the same context object is handed down unchanged.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            ' Tests the field and not the property, so the traversal never creates empty
            ' collections as a side effect.
            If Not (__DataItemCollection Is Nothing) Then
                For Each v As DataItem In __DataItemCollection
                    v.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not (__VectorItemCollection Is Nothing) Then
                For Each v As VectorItem In __VectorItemCollection
                    v.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not (__ImageItemCollection Is Nothing) Then
                For Each v As ImageItem In __ImageItemCollection
                    v.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not (__SoundItemCollection Is Nothing) Then
                For Each v As SoundItem In __SoundItemCollection
                    v.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not (__EventItemCollection Is Nothing) Then
                For Each v As EventItem In __EventItemCollection
                    v.DepthFirstTraversal(Me, context)
                Next
            End If
        End Sub
#End Region
    End Class

    ''' <summary>
    ''' Describes a plant with text fields, plus an optional link and an optional image.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False, ElementName:="Plant")> _
     Public Class Plant
        ''' <summary>
        ''' String fields left as Nothing are left out of the output, because IsNullable is False
        ''' and no nil element is written. An empty string still produces an empty element.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="ID", IsNullable:=False, DataType:="string")> _
        Public __ID As String
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Family", IsNullable:=False, DataType:="string")> _
        Public __Family As String
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="AcademicName", IsNullable:=False, DataType:="string")> _
        Public __AcademicName As String
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Cultivar", IsNullable:=False, DataType:="string")> _
        Public __Cultivar As String
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Origin", IsNullable:=False, DataType:="string")> _
        Public __Origin As String
        ''' <summary>
        ''' Link and Image are nested child elements, and each one is skipped on output while its
        ''' field is Nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(Link), ElementName:="Link", IsNullable:=False)> _
        Public __Link As Link
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(Image), ElementName:="Image", IsNullable:=False)> _
        Public __Image As Image
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
        Public __Comment As String

        <System.Xml.Serialization.XmlIgnore()> Public Property ID As String
            Get
                Return __ID
            End Get
            Set(ByVal value As String)
                __ID = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Name As String
            Get
                Return __Name
            End Get
            Set(ByVal value As String)
                __Name = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Family As String
            Get
                Return __Family
            End Get
            Set(ByVal value As String)
                __Family = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property AcademicName As String
            Get
                Return __AcademicName
            End Get
            Set(ByVal value As String)
                __AcademicName = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Cultivar As String
            Get
                Return __Cultivar
            End Get
            Set(ByVal value As String)
                __Cultivar = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Origin As String
            Get
                Return __Origin
            End Get
            Set(ByVal value As String)
                __Origin = value
            End Set
        End Property
        ''' <summary>
        ''' Reading this property when the field is Nothing creates a new Link whose URI is the
        ''' empty string. That Link is then serialized and traversed even if nothing else was set on
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Link As Link
            Get
                If __Link Is Nothing Then
                    __Link = New Link()
                End If
                Return __Link
            End Get
            Set(ByVal value As Link)
                __Link = value
            End Set
        End Property
        ''' <summary>
        ''' The same lazy creation applies here: a read creates an empty Image, which is then
        ''' written and traversed.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Image As Image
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
        <System.Xml.Serialization.XmlIgnore()> Public Property Comment As String
            Get
                Return __Comment
            End Get
            Set(ByVal value As String)
                __Comment = value
            End Set
        End Property
        ''' <summary>
        ''' Setting Name to the empty string means a new Plant always writes a Name element, unless
        ''' Name is later set to Nothing.
        ''' </summary>
        Public Sub New()
            Name = String.Empty
        End Sub
        ''' <summary>
        ''' Has nothing to fill in here, so calling it has no effect on this object.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#Region "XML export"
        ''' <summary>
        ''' Shared across all Plant instances, as in the other classes, so one handler sees every
        ''' Plant that is traversed.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises the event for this plant, then visits Link and then Image when they exist. The
        ''' string fields are not visited because they are not nodes.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If Not (__Link Is Nothing) Then
                __Link.DepthFirstTraversal(Me, context)
            End If
            If Not (__Image Is Nothing) Then
                __Image.DepthFirstTraversal(Me, context)
            End If
        End Sub
#End Region
    End Class
    ''' <summary>
    ''' The root element of the document, which ties together the producer, the farm, the
    ''' cultivations, the recording definition and the record set.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False, ElementName:="BIX-pp")> _
     Public Class BIX_pp
        ''' <summary>
        ''' Written as an xs:float element only while __VersionSpecified is True.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Version", IsNullable:=False, DataType:="float")> _
        Public __Version As Single
        ''' <summary>
        ''' The XmlSerializer pairs a member with a member of the same name plus Specified. When
        ''' this flag is False the element is left out of the output, and on reading the flag is set
        ''' to True when the element is present.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __VersionSpecified As Boolean
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Create", IsNullable:=False, DataType:="dateTime")> _
        Public __Create As Date
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __CreateSpecified As Boolean
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Update", IsNullable:=False, DataType:="dateTime")> _
        Public __Update As Date
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __UpdateSpecified As Boolean
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Complete", IsNullable:=False, DataType:="dateTime")> _
        Public __Complete As Date
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __CompleteSpecified As Boolean
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(Producer), ElementName:="Producer", IsNullable:=False)> _
        Public __Producer As Producer
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(Farm), ElementName:="Farm", IsNullable:=False)> _
        Public __Farm As Farm
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(Cultivation), ElementName:="Cultivation", IsNullable:=False)> _
        Public __CultivationCollection As CultivationCollection
        ''' <summary>
        ''' Start uses the xs:date type, so only the date part is written and the time of day is
        ''' lost when the document is read back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Start", IsNullable:=False, DataType:="date")> _
        Public __Start As Date
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlIgnore()> _
        Public __StartSpecified As Boolean
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(RecordingDefinition), ElementName:="RecordingDefinition", IsNullable:=False)> _
        Public __RecordingDefinition As RecordingDefinition
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(Type:=GetType(RecordSet), ElementName:="RecordSet", IsNullable:=False)> _
        Public __RecordSet As RecordSet

        ''' <summary>
        ''' The setter also raises __VersionSpecified, so any assigned value, including zero, is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Version As Single
            Get
                Return __Version
            End Get
            Set(ByVal value As Single)
                __Version = value
                __VersionSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Writes the local value as given and marks it for output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Create As Date
            Get
                Return __Create
            End Get
            Set(ByVal value As Date)
                __Create = value
                __CreateSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Gives the UTC view of the value stored in __Create, which stays local. For example, at
        ''' UTC+2 a stored 12:00 reads back here as 10:00.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property CreateUtc As Date
            Get
                Return __Create.ToUniversalTime()
            End Get
            Set(ByVal value As Date)
                ' Converts the value to local time before storing it. At UTC+2, setting 10:00 UTC
                ' stores 12:00, and the getter returns 10:00 again.
                __Create = value.ToLocalTime()
                __CreateSpecified = True
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Update As Date
            Get
                Return __Update
            End Get
            Set(ByVal value As Date)
                __Update = value
                __UpdateSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Behaves like CreateUtc, converting between UTC and the local time stored in __Update.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property UpdateUtc As Date
            Get
                Return __Update.ToUniversalTime()
            End Get
            Set(ByVal value As Date)
                __Update = value.ToLocalTime()
                __UpdateSpecified = True
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Complete As Date
            Get
                Return __Complete
            End Get
            Set(ByVal value As Date)
                __Complete = value
                __CompleteSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Behaves like CreateUtc for __Complete, and setting it also makes Complete appear in the
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property CompleteUtc As Date
            Get
                Return __Complete.ToUniversalTime()
            End Get
            Set(ByVal value As Date)
                __Complete = value.ToLocalTime()
                __CompleteSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Creates the Producer on first read, so MakeSchemaCompliant and any caller that reads
        ''' this property cause a Producer element to be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Producer As Producer
            Get
                If __Producer Is Nothing Then
                    __Producer = New Producer()
                End If
                Return __Producer
            End Get
            Set(ByVal value As Producer)
                __Producer = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property Farm As Farm
            Get
                If __Farm Is Nothing Then
                    __Farm = New Farm()
                End If
                Return __Farm
            End Get
            Set(ByVal value As Farm)
                __Farm = value
            End Set
        End Property
        ''' <summary>
        ''' Creates an empty collection on first read. Cultivations are written as repeated
        ''' Cultivation elements directly under the root.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property CultivationCollection As CultivationCollection
            Get
                If __CultivationCollection Is Nothing Then
                    __CultivationCollection = New CultivationCollection()
                End If
                Return __CultivationCollection
            End Get
            Set(ByVal value As CultivationCollection)
                __CultivationCollection = value
            End Set
        End Property
        ''' <summary>
        ''' Any time part of the assigned value is dropped on output, because of the xs:date type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property Start As Date
            Get
                Return __Start
            End Get
            Set(ByVal value As Date)
                __Start = value
                __StartSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Because Start keeps only a date, a value read back is local midnight. At UTC+2 that is
        ''' 22:00 UTC on the previous day. In the other direction, setting 22:00 UTC on day D stores
        ''' 00:00 local on day D+1.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property StartUtc As Date
            Get
                Return __Start.ToUniversalTime()
            End Get
            Set(ByVal value As Date)
                __Start = value.ToLocalTime()
                __StartSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Creates the RecordingDefinition on first read. MakeSchemaCompliant does not touch it, so
        ''' it stays absent unless it is read or set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property RecordingDefinition As RecordingDefinition
            Get
                If __RecordingDefinition Is Nothing Then
                    __RecordingDefinition = New RecordingDefinition()
                End If
                Return __RecordingDefinition
            End Get
            Set(ByVal value As RecordingDefinition)
                __RecordingDefinition = value
            End Set
        End Property
        ''' <summary>
        ''' Creates the RecordSet on first read, like RecordingDefinition. MakeSchemaCompliant does
        ''' not create it either.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property RecordSet As RecordSet
            Get
                If __RecordSet Is Nothing Then
                    __RecordSet = New RecordSet()
                End If
                Return __RecordSet
            End Get
            Set(ByVal value As RecordSet)
                __RecordSet = value
            End Set
        End Property
        ''' <summary>
        ''' Sets the defaults for a new document. Each Date.Now call is separate, so the timestamps
        ''' can differ by a small amount.
        ''' </summary>
        Public Sub New()
            ' Assigning the field directly leaves __CompleteSpecified False, so Complete holds the
            ' current time but is not written until a property sets it.
            __Complete = Date.Now
            ' Marks Version for output while __Version is still zero, so a new document writes
            ' Version as 0 unless it is assigned.
            __VersionSpecified = True
            ' Going through the properties raises the Specified flags, so Create, Update and Start
            ' are always written for a newly constructed document.
            Create = Date.Now
            Update = Date.Now
            Start = Date.Now
        End Sub
        ''' <summary>
        ''' Creates Producer and Farm if they are missing, through their lazy getters, and asks each
        ''' of them to complete itself. It does not touch RecordingDefinition or RecordSet.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Producer.MakeSchemaCompliant()
            Farm.MakeSchemaCompliant()
            ' Adds a single cultivation only when none exist. Existing cultivations are left alone
            ' and are not asked to complete themselves.
            If CultivationCollection.Count = 0 Then
                Dim cltv As Cultivation = CultivationCollection.Add
                cltv.MakeSchemaCompliant()
            End If
        End Sub
#Region "XML export"
        ''' <summary>
        ''' Shared by all BIX_pp instances. A handler attached here is called once for each root
        ''' that is traversed, before any of its children.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Visits the root first, then Producer, Farm, each Cultivation in collection order,
        ''' RecordingDefinition and RecordSet. Children whose fields are Nothing are skipped,
        ''' without being created.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If Not (__Producer Is Nothing) Then
                __Producer.DepthFirstTraversal(Me, context)
            End If
            If Not (__Farm Is Nothing) Then
                __Farm.DepthFirstTraversal(Me, context)
            End If
            If Not (__CultivationCollection Is Nothing) Then
                For Each __v As Cultivation In __CultivationCollection
                    __v.DepthFirstTraversal(Me, context)
                Next
            End If
            If Not (__RecordingDefinition Is Nothing) Then
                __RecordingDefinition.DepthFirstTraversal(Me, context)
            End If
            If Not (__RecordSet Is Nothing) Then
                __RecordSet.DepthFirstTraversal(Me, context)
            End If
        End Sub
#End Region
    End Class
    ''' <summary>
    ''' A named reference that holds a name and a URI.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False, ElementName:="Link")> _
     Public Class Link
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String
        ''' <summary>
        ''' Stored as a String, with no check that it is a valid URI. The xs:anyURI type only
        ''' changes how the schema describes the element.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="URI", IsNullable:=False, DataType:="anyURI")> _
        Public __URI As String

        <System.Xml.Serialization.XmlIgnore()> Public Property Name As String
            Get
                Return __Name
            End Get
            Set(ByVal value As String)
                __Name = value
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> Public Property URI As String
            Get
                Return __URI
            End Get
            Set(ByVal value As String)
                __URI = value
            End Set
        End Property
        ''' <summary>
        ''' Starting URI as the empty string means a new Link writes an empty URI element, while
        ''' Name stays Nothing and is left out.
        ''' </summary>
        Public Sub New()
            URI = String.Empty
        End Sub
        ''' <summary>
        ''' Has nothing to fill in here, so calling it has no effect on this object.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#Region "XML export"
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' A leaf node: it raises the event with its parent and the context, and has no children to
        ''' visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
#End Region
    End Class

End Namespace
