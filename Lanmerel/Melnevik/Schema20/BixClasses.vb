' Declares XML serialization classes for the schema 2.0 form of the BIX-pp format: its namespace
' URI and a typed list for each repeated element. Each list derives from ArrayList and adds
' overloads of Add, Insert, Remove and the default Item that take and return its element type,
' while the untyped ArrayList members stay callable. XmlSerializer takes a collection's element
' type from its integer indexer, so SetCollection is read and written as strings. Internally it
' keeps Double arrays, parsing text on write and joining numbers on read. SetCollection2 is a
' plain list of strings.
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic

Namespace Melnevik.Schema20
    ''' <summary>
    ''' Namespace URI of the format. MelnevikOpener passes the same literal when adding the embedded
    ''' schema, so the two have to stay identical.
    ''' </summary>
    Public Module Declarations
        ' schema version
        Public Const SchemaVersion As String = "http://melnevik.example/BIX-pp/XMLSchema"

    End Module
    ' data
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class ItemCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='Item']
        Overloads Function Add(ByVal obj As Item) As Item
            ' Hands back the same instance it stored, so a caller can add an element and then fill
            ' it; ArrayList's index result is dropped.
            MyBase.Add(obj)
            Return obj
        End Function
        'Item
        Overloads Function Add() As Item
            ' Creates an Item, appends it and returns it, so its members can be set after it is
            ' already in the list.
            Return Add(New Item)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As Item)
            ' index may equal Count to append; beyond that, ArrayList throws
            ' ArgumentOutOfRangeException.
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As Item)
            ' ArrayList.Remove drops the first element that Equals obj and does nothing when there
            ' is none.
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As Item
            Get
                ' The untyped ArrayList.Add still accepts any object, and a slot holding another
                ' type fails this cast with InvalidCastException.
                Return CType(MyBase.Item(index), Item)
            End Get
            Set(ByVal Value As Item)
                MyBase.Item(index) = Value
            End Set
        End Property ' end Item
    End Class
    ''' <summary>
    ''' Same typed wrapper shape as ItemCollection, for Record elements.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class RecordCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='Record']
        Overloads Function Add(ByVal obj As Record) As Record
            MyBase.Add(obj)
            Return obj
        End Function
        'Record
        Overloads Function Add() As Record
            ' The new Record is already stored when it is returned.
            Return Add(New Record)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As Record)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As Record)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As Record
            Get
                ' Throws InvalidCastException if something other than a Record was added through
                ' the untyped members.
                Return CType(MyBase.Item(index), Record)
            End Get
            Set(ByVal Value As Record)
                MyBase.Item(index) = Value
            End Set
        End Property ' end Record
    End Class
    ''' <summary>
    ''' Typed list of VectorItem elements with the same Add, Insert, Remove and indexer rules.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class VectorItemCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='VectorItem']
        Overloads Function Add(ByVal obj As VectorItem) As VectorItem
            MyBase.Add(obj)
            Return obj
        End Function
        'VectorItem
        Overloads Function Add() As VectorItem
            ' Appends a fresh VectorItem and returns that same instance.
            Return Add(New VectorItem)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As VectorItem)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As VectorItem)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As VectorItem
            Get
                ' The cast fails for a slot filled through ArrayList's untyped members with
                ' another type.
                Return CType(MyBase.Item(index), VectorItem)
            End Get
            Set(ByVal Value As VectorItem)
                MyBase.Item(index) = Value
            End Set
        End Property ' end VectorItem
    End Class
    ''' <summary>
    ''' Typed list of DataItem elements.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class DataItemCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='DataItem']
        Overloads Function Add(ByVal obj As DataItem) As DataItem
            MyBase.Add(obj)
            Return obj
        End Function
        'DataItem
        Overloads Function Add() As DataItem
            ' Appends a fresh DataItem and returns it for filling.
            Return Add(New DataItem)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As DataItem)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As DataItem)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As DataItem
            Get
                ' A slot holding anything but a DataItem throws InvalidCastException here.
                Return CType(MyBase.Item(index), DataItem)
            End Get
            Set(ByVal Value As DataItem)
                MyBase.Item(index) = Value
            End Set
        End Property ' end DataItem
    End Class
    ''' <summary>
    ''' Typed list of Cultivation elements.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class CultivationCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='Cultivation']
        Overloads Function Add(ByVal obj As Cultivation) As Cultivation
            MyBase.Add(obj)
            Return obj
        End Function
        'Cultivation
        Overloads Function Add() As Cultivation
            ' Appends a fresh Cultivation and returns that same instance.
            Return Add(New Cultivation)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As Cultivation)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As Cultivation)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As Cultivation
            Get
                ' Throws InvalidCastException for a slot holding another type.
                Return CType(MyBase.Item(index), Cultivation)
            End Get
            Set(ByVal Value As Cultivation)
                MyBase.Item(index) = Value
            End Set
        End Property ' end Cultivation
    End Class
    ''' <summary>
    ''' Typed list of DimensionalDescription elements.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class DimensionalDescriptionCollection
        Inherits System.Collections.ArrayList
        ' /sequence[@maxOccurs='unbounded']/element[@type='DimensionalDescription']
        Overloads Function Add(ByVal obj As DimensionalDescription) As DimensionalDescription
            MyBase.Add(obj)
            Return obj
        End Function
        'DimensionalDescription
        Overloads Function Add() As DimensionalDescription
            ' Appends a fresh DimensionalDescription and returns it.
            Return Add(New DimensionalDescription)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As DimensionalDescription)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As DimensionalDescription)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As DimensionalDescription
            Get
                ' Throws InvalidCastException for a slot holding another type.
                Return CType(MyBase.Item(index), DimensionalDescription)
            End Get
            Set(ByVal Value As DimensionalDescription)
                MyBase.Item(index) = Value
            End Set
        End Property ' end DimensionalDescription
    End Class
    ' Image
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class ImageItemCollection
        Inherits System.Collections.ArrayList

        ' /sequence[@maxOccurs='unbounded']/element[@type='ImageItem']
        Overloads Function Add(ByVal obj As ImageItem) As ImageItem
            MyBase.Add(obj)
            Return obj
        End Function
        'ImageItem
        Overloads Function Add() As ImageItem
            ' Appends a fresh ImageItem and returns that same instance.
            Return Add(New ImageItem)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As ImageItem)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As ImageItem)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As ImageItem
            Get
                ' The cast fails for anything other than an ImageItem in the slot.
                Return CType(MyBase.Item(index), ImageItem)
            End Get
            Set(ByVal Value As ImageItem)
                MyBase.Item(index) = Value
            End Set
        End Property ' end ImageItem
    End Class
    ' event
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class EventItemCollection
        Inherits System.Collections.ArrayList

        ' /sequence[@maxOccurs='unbounded']/element[@type='EventItem']
        Overloads Function Add(ByVal obj As EventItem) As EventItem
            MyBase.Add(obj)
            Return obj
        End Function
        'EventItem
        Overloads Function Add() As EventItem
            ' Appends a fresh EventItem and returns it for filling.
            Return Add(New EventItem)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As EventItem)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As EventItem)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As EventItem
            Get
                ' The cast fails for anything other than an EventItem in the slot.
                Return CType(MyBase.Item(index), EventItem)
            End Get
            Set(ByVal Value As EventItem)
                MyBase.Item(index) = Value
            End Set
        End Property ' end EventItem
    End Class
    ''' <summary>
    ''' Each slot holds a Double array; the String members convert to and from space-separated text.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class SetCollection
        Inherits System.Collections.ArrayList
        Overloads Function Add(ByVal obj As Double()) As Double()
            ' Stores the array itself, not a copy, so later changes to that array show up in the
            ' collection.
            MyBase.Add(obj)
            Return obj
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> Overloads Function Add(ByVal obj As String) As String
            ' Splits on single spaces and parses each token with Double.Parse under the current
            ' culture, so "1.5 2 3" becomes {1.5, 2, 3}. Two spaces in a row, or a leading or
            ' trailing space, leave an empty token that Double.Parse rejects with FormatException.
            ' A bad token stops the add before anything is stored.
            Dim ary As String() = Split(obj, " ")
            Dim myAry(ary.Length - 1) As Double
            Dim index As Integer
            For index = 0 To ary.Length - 1
                myAry(index) = Double.Parse(ary(index))
            Next
            MyBase.Add(myAry)
            ' Returns the text it was given, not the parsed array.
            Return obj
        End Function
        Overloads Function Add() As Double()
            ' New Double(0) {} has one element, so this adds {0.0} rather than an empty array.
            Return Add(New Double(0) {})
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As Double())
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As Double())
            ' Arrays compare by reference, so only the very array instance that was stored is
            ' removed; an array with equal contents is not.
            MyBase.Remove(obj)
        End Sub
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> Default Overloads Property Item(ByVal index As Integer) As String
            Get
                ' Shows the stored array as text, so {1.5, 2} reads back as "1.5 2". Copying into
                ' an Object array gives Join the element type it accepts.
                Dim myArray As Object = CType(MyBase.Item(index), Double())
                Dim myStringArray(myArray.Length - 1) As Object
                System.Array.Copy(myArray, myStringArray, myArray.Length)
                Return Join(myStringArray, " ")
            End Get
            Set(ByVal Value As String)
                ' Parses the text the same way as Add(String) and replaces the slot with a new
                ' array, so an array taken earlier from Value(index) is no longer the stored one.
                Dim ary As String() = Split(Value, " ")
                Dim myAry(ary.Length - 1) As Double
                Dim index1 As Integer
                For index1 = 0 To ary.Length - 1
                    myAry(index1) = Double.Parse(ary(index1))
                Next
                MyBase.Item(index) = myAry
            End Set
        End Property
        Public Property Value(ByVal index As Integer) As Double()
            Get
                ' Hands back the stored array itself, so writes to its elements change the
                ' collection without going through the String indexer.
                Return CType(MyBase.Item(index), Double())
            End Get
            Set(ByVal Value As Double())
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Stores strings exactly as given, with no splitting or parsing.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class SetCollection2
        Inherits System.Collections.ArrayList
        Overloads Function Add(ByVal obj As String) As String
            MyBase.Add(obj)
            Return obj
        End Function
        Overloads Function Add() As String
            Return Add(New String(""))
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As String)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As String)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As String
            Get
                ' Throws InvalidCastException if a non-String was added through the untyped
                ' members.
                Return CType(MyBase.Item(index), String)
            End Get
            Set(ByVal Value As String)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
    ' sound
    <System.Serializable(), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> Public Class SoundItemCollection
        Inherits System.Collections.ArrayList

        ' /sequence[@maxOccurs='unbounded']/element[@type='SoundItem']
        Overloads Function Add(ByVal obj As SoundItem) As SoundItem
            ' Adds the SoundItem and returns the same instance.
            MyBase.Add(obj)
            Return obj
        End Function
        'SoundItem
        Overloads Function Add() As SoundItem
            ' Appends a fresh SoundItem and returns it for filling.
            Return Add(New SoundItem)
        End Function
        Overloads Sub Insert(ByVal index As Integer, ByVal obj As SoundItem)
            MyBase.Insert(index, obj)
        End Sub
        Overloads Sub Remove(ByVal obj As SoundItem)
            MyBase.Remove(obj)
        End Sub
        Default Overloads Property Item(ByVal index As Integer) As SoundItem
            Get
                ' Throws InvalidCastException for a slot holding another type.
                Return CType(MyBase.Item(index), SoundItem)
            End Get
            Set(ByVal Value As SoundItem)
                MyBase.Item(index) = Value
            End Set
        End Property ' end SoundItem
    End Class
End Namespace
