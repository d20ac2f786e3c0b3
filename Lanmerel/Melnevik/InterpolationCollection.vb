' Keeps an ordered list of numeric slots in which each slot records whether its value was supplied
' or is a gap to fill. DoubleCollection is a CollectionBase list of boxed Doubles.
' InterpolationCollection keeps the same Double-typed members but stores an InterpolationData per
' slot, so each member reads, writes or compares the slot's current Value. The algorithms test
' DataExisted and write Item, and such a write changes only Value. DataExisted and the value given
' at construction stay as they were, which is what lets InterpolationData.Clear undo a fill.
Imports System.Collections

Namespace Melnevik
    Public Class DoubleCollection : Inherits CollectionBase
        Public Overridable Default Property Item(ByVal index As Integer) As Double
            Get
                Return List(index)
            End Get
            Set(ByVal Value As Double)
                List(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the index of the new slot, as IList.Add does.
        ''' </summary>
        Public Overridable Function Add(ByVal value As Double) As Integer
            Return (List.Add(value))
        End Function

        Public Overridable Function IndexOf(ByVal value As Double) As Integer
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' Searches from startIndex to the end of the list; the three-argument form stops after
        ''' count slots. Both return -1 when nothing matches.
        ''' </summary>
        Public Overridable Function IndexOf(ByVal value As Double, _
                                            ByVal startIndex As Integer) As Integer
            Return InnerList.IndexOf(value, startIndex)
        End Function

        Public Overridable Function IndexOf(ByVal value As Double, _
                                            ByVal startIndex As Integer, _
                                            ByVal count As Integer) As Integer
            Return InnerList.IndexOf(value, startIndex, count)
        End Function

        Public Overridable Sub Insert(ByVal index As Integer, _
                                      ByVal value As Double)
            List.Insert(index, value)
        End Sub

        Public Overridable Sub Remove(ByVal value As Double)
            List.Remove(value)
        End Sub

        Public Overridable Function Contains(ByVal value As Double) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' The change hooks are empty, so inserts, removals and sets have no side effects;
        ''' OnValidate alone guards what enters the list.
        ''' </summary>
        Protected Overrides Sub OnInsert(ByVal index As Integer, _
                                         ByVal value As Object)
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Integer, _
                                         ByVal value As Object)
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Integer, _
                                      ByVal oldValue As Object, _
                                      ByVal newValue As Object)

        End Sub

        ''' <summary>
        ''' CollectionBase calls this before a value enters through List, so anything whose runtime
        ''' type is not exactly Double, such as a boxed Integer, throws ArgumentException instead of
        ''' being converted.
        ''' </summary>
        Protected Overrides Sub OnValidate(ByVal value As Object)
            If value.GetType() IsNot System.Type.GetType("System.Double") Then
                Throw New ArgumentException("value must be of type Double.", "value")
            End If
        End Sub

        ''' <summary>
        ''' Copies count values starting at index: index 2 with count 3 copies slots 2, 3 and 4, and
        ''' count 0 gives an empty collection. Each value is re-added through List, so it is
        ''' validated again.
        ''' </summary>
        Public Overridable Function GetRange(ByVal index As Integer, _
                                             ByVal count As Integer) As DoubleCollection
            Dim myCollection As DoubleCollection = New DoubleCollection()

            Dim i As Integer
            For i = index To index + count - 1
                myCollection.List.Add(List(i))
            Next i

            Return myCollection
        End Function

        Public Overridable ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds InterpolationData objects, and OnValidate below rejects raw Doubles. For that reason
    ''' Add(Double) and Insert are overridden here to wrap the value before it reaches List.
    ''' </summary>
    Public Class InterpolationCollection : Inherits DoubleCollection
        Private _interpolationAlgorithm As InterpolationAlgorithm

        Public Sub New()
        End Sub

        ''' <summary>
        ''' A value added here counts as supplied, with DataExisted True.
        ''' </summary>
        Public Overrides Function Add(ByVal value As Double) As Integer
            Return List.Add(New InterpolationData(value))
        End Function

        ''' <summary>
        ''' Adds a gap slot with DataExisted False and Value 0, ready for an algorithm to fill.
        ''' </summary>
        Public Overloads Function Add() As Integer
            Return List.Add(New InterpolationData())
        End Function

        ''' <summary>
        ''' Compares current Values, so a value written by interpolation can also match; returns the
        ''' first match or -1.
        ''' </summary>
        Public Overrides Function IndexOf(ByVal value As Double) As Integer
            Dim index As Integer
            For index = 0 To List.Count - 1
                If CType(List(index), InterpolationData).Value = value Then
                    Return index
                End If
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Double)
            List.Insert(index, New InterpolationData(value))
        End Sub

        ''' <summary>
        ''' Starts at startIndex and compares against the current Value, like IndexOf(value).
        ''' </summary>
        Public Overrides Function IndexOf(ByVal value As Double, ByVal startIndex As Integer) As Integer
            Return IndexOf(value, startIndex, List.Count - startIndex)
        End Function

        ''' <summary>
        ''' Scans startIndex through startIndex + count - 1, and a count of 0 returns -1 at once. An
        ''' index past the end throws from List.
        ''' </summary>
        Public Overrides Function IndexOf(ByVal value As Double, ByVal startIndex As Integer, ByVal count As Integer) As Integer
            Dim index As Integer
            For index = startIndex To startIndex + count - 1
                If CType(List(index), InterpolationData).Value = value Then
                    Return index
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Removes the first slot whose current Value equals value. A value that is not there
        ''' throws ArgumentOutOfRangeException.
        ''' </summary>
        Public Overrides Sub Remove(ByVal value As Double)
            List.RemoveAt(IndexOf(value))
        End Sub

        ''' <summary>
        ''' True when any slot's current Value equals value.
        ''' </summary>
        Public Overrides Function Contains(ByVal value As Double) As Boolean
            Return IndexOf(value) >= 0
        End Function

        ''' <summary>
        ''' Reads and writes only the slot's Value. Setting it leaves DataExisted unchanged, so a
        ''' slot written this way is still seen as a gap by the algorithms.
        ''' </summary>
        Default Overloads Overrides Property Item(ByVal index As Integer) As Double
            Get
                Return CType(List(index), InterpolationData).Value
            End Get
            Set(ByVal Value As Double)
                CType(List(index), InterpolationData).Value = Value
            End Set
        End Property
        ''' <summary>
        ''' Setting this to True makes the algorithms treat the slot as a supplied boundary instead
        ''' of a gap.
        ''' </summary>
        Public Property DataExisted(ByVal index As Integer) As Boolean
            Get
                Return CType(List(index), InterpolationData).DataExisted
            End Get
            Set(ByVal Value As Boolean)
                CType(List(index), InterpolationData).DataExisted = Value
            End Set
        End Property

        ''' <summary>
        ''' The comparison is against the type found under this name string, so the string must
        ''' follow the type's full name if the type moves.
        ''' </summary>
        Protected Overrides Sub OnValidate(ByVal value As Object)
            If value.GetType() IsNot System.Type.GetType("Lanmerel.Melnevik.InterpolationData") Then
                Throw New ArgumentException("value must be of type InterpolationData.", "value")
            End If
        End Sub

        Public Overrides Function GetRange(ByVal index As Integer, _
                                             ByVal count As Integer) As DoubleCollection
            Dim myCollection As DoubleCollection = New InterpolationCollection()
            Dim i As Integer
            For i = index To index + count - 1

            Next i
            Return myCollection
        End Function

    End Class

    ''' <summary>
    ''' One slot: _trueValue is fixed at construction, and Value is the working copy that algorithms
    ''' overwrite.
    ''' </summary>
    Public Class InterpolationData
        ''' <summary>
        ''' Builds a gap slot: both values are 0 and DataExisted is False.
        ''' </summary>
        Public Sub New()
            _interpolated = False
            _dataExisted = False
            _trueValue = 0.0
            _value = _trueValue
        End Sub
        ''' <summary>
        ''' Builds a supplied slot whose working value starts equal to the given value.
        ''' </summary>
        Public Sub New(ByVal value As Double)
            _interpolated = False
            _dataExisted = True
            _trueValue = value
            _value = _trueValue
        End Sub
        Private _interpolated As Boolean
        Public Property Interpolated() As Boolean
            Get
                Return _interpolated
            End Get
            Set(ByVal Value As Boolean)
                _interpolated = Value
            End Set
        End Property
        Private _dataExisted As Boolean
        Public Property DataExisted() As Boolean
            Get
                Return _dataExisted
            End Get
            Set(ByVal Value As Boolean)
                _dataExisted = Value
            End Set
        End Property
        Private _trueValue As Double
        Private _value As Double
        Public Property Value() As Double
            Get
                Return _value
            End Get
            Set(ByVal Value As Double)
                _value = Value
            End Set
        End Property
        ''' <summary>
        ''' Shows the current working value, not the value given at construction.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return _value.ToString
        End Function
        ''' <summary>
        ''' Restores the constructed value and clears Interpolated, leaving DataExisted as it is; a
        ''' gap slot therefore goes back to 0.
        ''' </summary>
        Sub Clear()
            _value = _trueValue
            _interpolated = False
        End Sub
    End Class
End Namespace
