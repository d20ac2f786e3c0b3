' Maps one Cultivation element: string and double fields carry the XML attributes, and XmlIgnore
' properties wrap them. The Plant, Link and Image properties create an empty child on first read,
' so just reading one makes it part of the serialized output. DepthFirstTraversal raises this
' class's event and then descends into each child that already exists. It reads the fields
' directly, so traversal never creates children.
Option Strict On
Imports System.ComponentModel 'for EditorBrowsableAttribute
Imports System.Xml.Serialization

Namespace Melnevik.Schema30

    <Serializable()> _
    <XmlRoot("Cultivation", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Cultivation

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
        <XmlElement("Plant", Type:=GetType(Plant), IsNullable:=False)> _
        Public __Plant As Plant
        <XmlIgnore()> _
        Public Property Plant() As Plant
            Get
                ' Lazy creation: after this read __Plant is non-Nothing, so it will be serialized
                ' and traversed.
                If __Plant Is Nothing Then
                    __Plant = New Plant
                End If
                Return __Plant
            End Get
            Set(ByVal Value As Plant)
                __Plant = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("NumberOfPlant", IsNullable:=False, DataType:="double")> _
        Public __NumberOfPlant As Double
        <XmlIgnore()> _
        Public Property NumberOfPlant() As Double
            Get
                Return __NumberOfPlant
            End Get
            Set(ByVal Value As Double)
                Me.__NumberOfPlant = Value
                ' Any write, including 0, marks the value to be written.
                __NumberOfPlantSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' XmlSerializer treats a member named as __NumberOfPlant plus Specified as the switch for
        ''' writing that element. It starts True, so the number is written even when never set, and
        ''' setting it False omits it.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlIgnore()> _
        Public __NumberOfPlantSpecified As Boolean = True

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("PlantingType", IsNullable:=False, DataType:="string")> _
        Public __PlantingType As String
        <XmlIgnore()> _
        Public Property PlantingType() As String
            Get
                Return __PlantingType
            End Get
            Set(ByVal Value As String)
                Me.__PlantingType = Value
            End Set
        End Property

        <EditorBrowsable(EditorBrowsableState.Advanced)> _
        <XmlElement("Link", Type:=GetType(Link), IsNullable:=False)> _
        Public __Link As Link
        <XmlIgnore()> _
        Public Property Link() As Link
            Get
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
        <XmlElement("Image", Type:=GetType(Image), IsNullable:=False)> _
        Public __Image As Image
        <XmlIgnore()> _
        Public Property Image() As Image
            Get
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
        ''' PlantingType starts empty so it appears as an empty element by default; ID and Comment
        ''' start as Nothing and are omitted.
        ''' </summary>
        Public Sub New()
            Me.PlantingType = String.Empty
        End Sub

        ''' <summary>
        ''' Goes through the Plant property, so a Cultivation without a plant gains an empty one
        ''' here; Link and Image are left untouched.
        ''' </summary>
        Public Sub MakeSchemaCompliant()
            Me.Plant.MakeSchemaCompliant()
        End Sub

#Region "DepthFirstTraversal"

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            ' The node is reported before its children, and this Cultivation is passed as the
            ' parent of each child, in the order Plant, Link, Image.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
            If __Plant IsNot Nothing Then __Plant.DepthFirstTraversal(Me, context)
            If __Link IsNot Nothing Then __Link.DepthFirstTraversal(Me, context)
            If __Image IsNot Nothing Then __Image.DepthFirstTraversal(Me, context)
        End Sub

#End Region

    End Class

End Namespace
