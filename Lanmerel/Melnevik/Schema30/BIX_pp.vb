' Defines the root element of a BIX-pp XML document for XmlSerializer, which reads and writes the
' public double-underscore fields. Each field has an XmlIgnore property wrapper. For the Single
' and DateTime members, a companion Specified flag decides whether the element is written, and the
' property setters turn that flag on. Child objects are created lazily on first read through their
' properties. MakeSchemaCompliant fills in the required children. DepthFirstTraversal walks the
' existing tree in pre-order through a shared event, and it never creates missing children.
Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Melnevik.Schema30
<System.Serializable(), _
 XmlRoot(ElementName:="BIX-pp", [Namespace]:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class BIX_pp

    ''' <summary>
    ''' XmlSerializer writes this public field, not the Version property. Its element appears only
    ''' when __VersionSpecified is True.
    ''' </summary>
    <XmlElement(ElementName:="Version", IsNullable:=False, DataType:="float"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Version As Single

    ''' <summary>
    ''' XmlSerializer follows a convention where a Boolean named after a member plus "Specified"
    ''' controls whether that member is written. Single and DateTime cannot be Nothing, so these
    ''' flags are the only way to leave those elements out.
    ''' </summary>
    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __VersionSpecified As Boolean

    <XmlElement(ElementName:="Create", IsNullable:=False, DataType:="dateTime"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Create As DateTime

    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __CreateSpecified As Boolean

    <XmlElement(ElementName:="Update", IsNullable:=False, DataType:="dateTime"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Update As DateTime

    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __UpdateSpecified As Boolean

    <XmlElement(ElementName:="Complete", IsNullable:=False, DataType:="dateTime"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Complete As DateTime

    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __CompleteSpecified As Boolean

    <XmlElement(Type:=GetType(Producer), ElementName:="Producer", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Producer As Producer

    <XmlElement(Type:=GetType(Farm), ElementName:="Farm", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Farm As Farm

    ''' <summary>
    ''' Because XmlElement is placed on a collection, each item is written as a separate Cultivation
    ''' element directly under the root, with no wrapper element.
    ''' </summary>
    <XmlElement(Type:=GetType(Cultivation), ElementName:="Cultivation", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __CultivationCollection As CultivationCollection

    <XmlElement(ElementName:="Start", IsNullable:=False, DataType:="dateTime"), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __Start As DateTime

    <XmlIgnore(), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __StartSpecified As Boolean

    <XmlElement(Type:=GetType(RecordingDefinition), ElementName:="RecordingDefinition", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __RecordingDefinition As RecordingDefinition

    <XmlElement(Type:=GetType(RecordSet), ElementName:="RecordSet", IsNullable:=False), _
     EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public __RecordSet As RecordSet

    <XmlIgnore()> _
    Public Property Version() As Single
        Get
            Return __Version
        End Get
        Set(ByVal value As Single)
            __Version = value
            ' Any value assigned through the property is written, even 0. Assigning __Version
            ' directly leaves the flag as it was.
            __VersionSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Create() As DateTime
        Get
            Return __Create
        End Get
        Set(ByVal value As DateTime)
            __Create = value
            __CreateSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreateUtc() As DateTime
        Get
            ' Converts the stored value on each read; the field itself is not changed.
            Return __Create.ToUniversalTime()
        End Get
        Set(ByVal value As DateTime)
            ' The field is stored as local time, the same form that Create uses. For example, a
            ' Utc-kind 12:00 on a machine at UTC+2 is stored as 14:00, and CreateUtc returns 12:00
            ' again.
            __Create = value.ToLocalTime()
            __CreateSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Update() As DateTime
        Get
            Return __Update
        End Get
        Set(ByVal value As DateTime)
            __Update = value
            __UpdateSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property UpdateUtc() As DateTime
        Get
            Return __Update.ToUniversalTime()
        End Get
        Set(ByVal value As DateTime)
            __Update = value.ToLocalTime()
            __UpdateSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Complete() As DateTime
        Get
            Return __Complete
        End Get
        Set(ByVal value As DateTime)
            __Complete = value
            __CompleteSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CompleteUtc() As DateTime
        Get
            Return __Complete.ToUniversalTime()
        End Get
        Set(ByVal value As DateTime)
            __Complete = value.ToLocalTime()
            __CompleteSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Producer() As Producer
        Get
            ' Reading the property makes the field non-null. From then on, a Producer element is
            ' serialized even if it was never filled in.
            If __Producer Is Nothing Then
                __Producer = New Producer()
            End If
            Return __Producer
        End Get
        Set(ByVal value As Producer)
            __Producer = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Farm() As Farm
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

    <XmlIgnore()> _
    Public Property CultivationCollection() As CultivationCollection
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

    <XmlIgnore()> _
    Public Property Start() As DateTime
        Get
            Return __Start
        End Get
        Set(ByVal value As DateTime)
            __Start = value
            __StartSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property StartUtc() As DateTime
        Get
            Return __Start.ToUniversalTime()
        End Get
        Set(ByVal value As DateTime)
            __Start = value.ToLocalTime()
            __StartSpecified = True
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecordingDefinition() As RecordingDefinition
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

    <XmlIgnore()> _
    Public Property RecordSet() As RecordSet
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

    Public Sub New()
        ' The field is assigned directly, so __CompleteSpecified stays False. Complete is not
        ' written until it is set through Complete or CompleteUtc.
        __Complete = DateTime.Now
        ' Version is flagged while it still holds its default of 0, so a Version element is always
        ' written.
        __VersionSpecified = True
        ' These three go through their property setters, so Create, Update and Start are flagged
        ' and written by default.
        Create = DateTime.Now
        Update = DateTime.Now
        Start = DateTime.Now
    End Sub

    ''' <summary>
    ''' Goes through the properties, so Producer, Farm and the collection are created if missing
    ''' before each fills its own required content. RecordingDefinition and RecordSet are left
    ''' untouched.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
        Me.Producer.MakeSchemaCompliant()
        Me.Farm.MakeSchemaCompliant()
        ' Only an empty collection gets a new Cultivation. Existing items are not made compliant
        ' here.
        If Me.CultivationCollection.Count = 0 Then
            Dim newCultivation As Cultivation = Me.CultivationCollection.Add()
            newCultivation.MakeSchemaCompliant()
        End If
    End Sub

    ''' <summary>
    ''' The event is Shared, so one subscription receives the calls from every BIX_pp instance. The
    ''' sender argument identifies which node raised it.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' Runs in pre-order: the handler sees this node first, then each existing child in element
    ''' order, with this object passed as the parent. Missing children are skipped, not created.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        If __Producer IsNot Nothing Then
            __Producer.DepthFirstTraversal(Me, context)
        End If
        If __Farm IsNot Nothing Then
            __Farm.DepthFirstTraversal(Me, context)
        End If
        If __CultivationCollection IsNot Nothing Then
            ' Each item is visited in collection order and receives the root as its parent.
            For Each cultivationItem As Cultivation In __CultivationCollection
                cultivationItem.DepthFirstTraversal(Me, context)
            Next
        End If
        If __RecordingDefinition IsNot Nothing Then
            __RecordingDefinition.DepthFirstTraversal(Me, context)
        End If
        If __RecordSet IsNot Nothing Then
            __RecordSet.DepthFirstTraversal(Me, context)
        End If
    End Sub
End Class
End Namespace
