' Provides the schema namespace constant, a family of strongly typed list classes built on
' ArrayList, and two XML-serializable record types. Each list adds typed Add, Insert and Remove
' methods and a shadowing indexer that cast to and from the element type. The parameterless Add
' creates a default element, appends it and returns it, so the caller can fill it in place.
' SetCollection stores Double arrays but also accepts and returns them as space-separated text,
' converting on every add and indexed access. The record types follow the same pattern as Producer
' and EventItem: serialized public fields, XmlIgnore'd accessor properties, specified flags for
' value-type elements, and a shared event raised during a pre-order walk.
Option Explicit On

Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace Melnevik.Schema30
Public Module Declarations
    ''' <summary>
    ''' Matches the namespace literal in every XmlRoot attribute shown. The attributes repeat the
    ''' literal rather than use this constant, so changing one does not change the others.
    ''' </summary>
    Public Const SchemaVersion As String = "http://schema.example/BIX-pp/XMLSchema"
End Module

    ''' <summary>
    ''' A typed wrapper only at the surface. Through an ArrayList reference any Object can still be
    ''' stored, and the indexer's CType then throws InvalidCastException when it reads a non-Item
    ''' element.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class ItemCollection

        Inherits System.Collections.ArrayList

        ''' <summary>
        ''' Returns its argument so calls can be chained. Nothing is accepted and stored like any
        ''' other element.
        ''' </summary>
        Public Function Add(ByVal obj As Item) As Item

            MyBase.Add(obj)
            Return obj

        End Function

        ''' <summary>
        ''' Lets a caller append and fill in one step, for example coll.Add().Index = 3, which also
        ''' marks Index as specified.
        ''' </summary>
        Public Function Add() As Item

            Return Add(New Item())

        End Function

        ''' <summary>
        ''' Index may range from 0 to Count inclusive; outside that range ArrayList throws
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal obj As Item)

            MyBase.Insert(index, obj)

        End Sub

        ''' <summary>
        ''' Removes only the first element for which Equals is true, and does nothing if there is no
        ''' match.
        ''' </summary>
        Public Sub Remove(ByVal obj As Item)

            MyBase.Remove(obj)

        End Sub

        ''' <summary>
        ''' Shadows hides the base Object indexer only for callers typed as ItemCollection; callers
        ''' holding an ArrayList reference still get the untyped indexer.
        ''' </summary>
        Default Public Shadows Property Item(ByVal index As Integer) As Item
            Get
                Return CType(MyBase.Item(index), Item)
            End Get
            Set(ByVal Value As Item)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for Record elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class RecordCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As Record) As Record

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As Record

            Return Add(New Record())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As Record)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As Record)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As Record
            Get
                Return CType(MyBase.Item(index), Record)
            End Get
            Set(ByVal Value As Record)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for VectorItem elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class VectorItemCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As VectorItem) As VectorItem

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As VectorItem

            Return Add(New VectorItem())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As VectorItem)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As VectorItem)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As VectorItem
            Get
                Return CType(MyBase.Item(index), VectorItem)
            End Get
            Set(ByVal Value As VectorItem)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for DataItem elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class DataItemCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As DataItem) As DataItem

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As DataItem

            Return Add(New DataItem())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As DataItem)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As DataItem)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As DataItem
            Get
                Return CType(MyBase.Item(index), DataItem)
            End Get
            Set(ByVal Value As DataItem)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for Cultivation elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class CultivationCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As Cultivation) As Cultivation

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As Cultivation

            Return Add(New Cultivation())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As Cultivation)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As Cultivation)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As Cultivation
            Get
                Return CType(MyBase.Item(index), Cultivation)
            End Get
            Set(ByVal Value As Cultivation)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for DimensionalDescription elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class DimensionalDescriptionCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As DimensionalDescription) As DimensionalDescription

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As DimensionalDescription

            Return Add(New DimensionalDescription())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As DimensionalDescription)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As DimensionalDescription)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As DimensionalDescription
            Get
                Return CType(MyBase.Item(index), DimensionalDescription)
            End Get
            Set(ByVal Value As DimensionalDescription)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for ImageItem elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class ImageItemCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As ImageItem) As ImageItem

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As ImageItem

            Return Add(New ImageItem())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As ImageItem)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As ImageItem)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As ImageItem
            Get
                Return CType(MyBase.Item(index), ImageItem)
            End Get
            Set(ByVal Value As ImageItem)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same typed ArrayList pattern as ItemCollection, for EventItem elements.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class EventItemCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As EventItem) As EventItem

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As EventItem

            Return Add(New EventItem())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As EventItem)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As EventItem)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As EventItem
            Get
                Return CType(MyBase.Item(index), EventItem)
            End Get
            Set(ByVal Value As EventItem)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Every element is stored as a Double array. The String overload of Add and the default
    ''' indexer translate to and from space-separated text, and Value gives the raw array.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class SetCollection

        Inherits System.Collections.ArrayList

        ''' <summary>
        ''' The array is stored by reference, so later changes the caller makes to it show up in the
        ''' collection.
        ''' </summary>
        Public Function Add(ByVal obj As Double()) As Double()

            MyBase.Add(obj)
            Return obj

        End Function

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function Add(ByVal obj As String) As String

            ' Splits on single spaces, so "1.5 2 3" becomes three tokens. Two adjacent spaces, a
            ' leading or trailing space, or empty input each yield an empty token, which
            ' Double.Parse rejects with FormatException, and then nothing is added.
            Dim tstr As String() = Split(obj, " ")
            Dim tmp(tstr.Length() - 1) As Double
            For i As Integer = 0 To tstr.Length - 1
                ' Double.Parse uses the current culture, so the decimal separator expected here
                ' follows the thread's culture settings.
                tmp(i) = Double.Parse(tstr(i))
            Next
            MyBase.Add(tmp)
            ' Returns the original text, not the parsed array; the collection keeps only the
            ' array.
            Return obj

        End Function

        Public Function Add() As Double()

            ' The VB bound 0 makes a one-element array holding 0.0, which the indexer reads back
            ' as "0".
            Dim tmp(0) As Double
            Return Add(tmp)

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As Double())

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As Double())

            MyBase.Remove(obj)

        End Sub

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
            Default Public Shadows Property Item(ByVal index As Integer) As String
            Get

                ' This file does not turn Option Strict on, so tmp is typed Object and tmp.Length
                ' is resolved by late binding at run time. A non-array element makes the CType
                ' throw InvalidCastException.
                Dim tmp As Object = CType(MyBase.Item(index), Double())
                Dim tmp2(tmp.Length - 1) As Object
                ' Copies into an Object array because Join needs Object elements; each Double is
                ' boxed on the way.
                Array.Copy(tmp, tmp2, tmp.Length)
                ' Join turns each number into text with the current culture, so {1.5, 2, 3} reads
                ' back as "1.5 2 3". The string is new on every read, so editing it does not touch
                ' the stored array.
                Return Join(tmp2, " ")

            End Get
            Set(ByVal Value As String)

                ' Parses the same way as Add(String) and fails on the same empty tokens; on
                ' failure the existing element is left unchanged.
                Dim tstr As String() = Split(Value, " ")
                Dim tmp(tstr.Length() - 1) As Double
                For i As Integer = 0 To tstr.Length - 1
                    tmp(i) = Double.Parse(tstr(i))
                Next
                MyBase.Item(index) = tmp

            End Set
        End Property

        ''' <summary>
        ''' Returns the stored array itself, so element writes through it change the collection
        ''' without any parsing.
        ''' </summary>
        Public Property Value(ByVal index As Integer) As Double()
            Get
                Return CType(MyBase.Item(index), Double())
            End Get
            Set(ByVal Value As Double())
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A plain string list with no parsing, unlike SetCollection; the text is stored exactly as
    ''' given.
    ''' </summary>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class SetCollection2

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As String) As String

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As String

            Return Add(New String(""))

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As String)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As String)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As String
            Get
                Return CType(MyBase.Item(index), String)
            End Get
            Set(ByVal Value As String)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), System.Serializable()> Public Class SoundItemCollection

        Inherits System.Collections.ArrayList

        Public Function Add(ByVal obj As SoundItem) As SoundItem

            MyBase.Add(obj)
            Return obj

        End Function

        Public Function Add() As SoundItem

            Return Add(New SoundItem())

        End Function

        Public Sub Insert(ByVal index As Integer, ByVal obj As SoundItem)

            MyBase.Insert(index, obj)

        End Sub

        Public Sub Remove(ByVal obj As SoundItem)

            MyBase.Remove(obj)

        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As SoundItem
            Get
                Return CType(MyBase.Item(index), SoundItem)
            End Get
            Set(ByVal Value As SoundItem)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Carries a numeric index, a value and optional Vector, Image and Sound children, serialized
    ''' through the public fields below.
    ''' </summary>
    <System.Serializable(), XmlRoot("Item", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> Public Class Item

        Public Sub New()

            MyBase.New()

        End Sub

        Public Sub MakeSchemaCompliant()

        End Sub

#Region "Metadata Access"

        <XmlIgnore()> Public Property Index() As Long
          Get
                Return __Index
          End Get
          Set(ByVal Value As Long)
                __Index = value
                ' Setting Index marks it as specified, so it is always written after an
                ' assignment.
                __IndexSpecified = True
          End Set
        End Property

        ''' <summary>
        ''' Named Value2 in code but serialized as the element Value, as the XmlElement attribute on
        ''' __Value2 shows.
        ''' </summary>
        <XmlIgnore()> Public Property Value2() As Double
          Get
                Return __Value2
          End Get
          Set(ByVal Value As Double)
                __Value2 = value
                ' Assigning is the only way in code to turn on output of Value, since
                ' __Value2Specified starts False.
                __Value2Specified = True
          End Set
        End Property

        <XmlIgnore()> Public Property Vector() As Vector
          Get
                ' Reading the property creates and keeps an empty Vector, so a read alone adds a
                ' Vector element to output and to the traversal.
                If __Vector Is Nothing Then
                    __Vector = New Vector()
                End If
                Return __Vector
          End Get
          Set(ByVal Value As Vector)
                __Vector = Value
          End Set
        End Property

        <XmlIgnore()> Public Property Image() As Image
          Get
                ' Same lazy creation as Vector, for Image.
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
                ' Same lazy creation as Vector, for Sound.
                If __Sound Is Nothing Then
                    __Sound = New Sound()
                End If
                Return __Sound
          End Get
          Set(ByVal Value As Sound)
                __Sound = Value
          End Set
        End Property

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Index", IsNullable:=False, DataType:="long")> Public __Index As Long

        ''' <summary>
        ''' Starts True, so Index is written as 0 even when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __IndexSpecified As Boolean = True

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Value", IsNullable:=False, DataType:="double")> Public __Value2 As Double

        ''' <summary>
        ''' Starts False, so Value is omitted from the XML until Value2 is assigned or the element
        ''' is read back by the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute(), EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> Public __Value2Specified As Boolean

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Vector", IsNullable:=False, Type:=GetType(Vector))> Public __Vector As Vector

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Image", IsNullable:=False, Type:=GetType(Image))> Public __Image As Image

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Sound", IsNullable:=False, Type:=GetType(Sound))> Public __Sound As Sound

#End Region

#Region "Depth-first traversal machinery"

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Pre-order walk: this node's event fires first, then Vector, Image and Sound, taken from
        ''' the fields so no empty child is created.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            If Not __Vector Is Nothing Then __Vector.DepthFirstTraversal(Me, context)
            If Not __Image Is Nothing Then __Image.DepthFirstTraversal(Me, context)
            If Not __Sound Is Nothing Then __Sound.DepthFirstTraversal(Me, context)

        End Sub

#End Region

    End Class


    ''' <summary>
    ''' A name and unit pair with no children.
    ''' </summary>
    <System.Serializable(), XmlRoot("DimensionalDescription", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> Public Class DimensionalDescription

        Public Sub New()

            MyBase.New()
            ' Both strings start empty, so Name and Unit elements are always written, even when
            ' never assigned.
            Name = String.Empty
            Unit = String.Empty

        End Sub

        Public Sub MakeSchemaCompliant()

        End Sub

#Region "Metadata Access"

        <XmlIgnore()> Public Property Name() As String
          Get
                Return __Name
          End Get
          Set(ByVal Value As String)
                __Name = value
          End Set
        End Property

        <XmlIgnore()> Public Property Unit() As String
          Get
                Return __Unit
          End Get
          Set(ByVal Value As String)
                __Unit = value
          End Set
        End Property

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Name", IsNullable:=False, DataType:="string")> Public __Name As String

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElementAttribute(ElementName:="Unit", IsNullable:=False, DataType:="string")> Public __Unit As String

#End Region

#Region "Depth-first traversal machinery"

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Raises only this node's event, since DimensionalDescription has no children to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        End Sub

#End Region

    End Class

End Namespace
