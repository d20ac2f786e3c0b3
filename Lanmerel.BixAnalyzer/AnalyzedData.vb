' Holds the settings of one analysis and is XML-serialized with factors stored only as their Index
' numbers: the target factor, the selected factors, day limits, an averaging term, and Fin/Fout.
' On save, TargetFactorIndex and SelectedFactorIndices turn the held Factor objects into indices;
' on load they keep just the indices. TargetFactor and SelectedFactor later resolve those indices
' lazily against AllFactor and cache the result, so AllFactor has to be assigned before they are
' read. IntegerCollection and FactorCollection add typed members over ArrayList.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports Bix = Lanmerel.Melnevik.Schema30

''' <summary>
''' 解析種別とターゲットの要素、要素を解析する期間
''' </summary>
Public Class AnalyzedData
    Inherits Lanmerel.Wizard.WizardVisitor
    ''' <summary>
    ''' Schema object kept in memory only; its BIX_pp property is marked XmlIgnore, so it is not
    ''' written out.
    ''' </summary>
    Private melnevik As Lanmerel.Melnevik.Schema30.BIX_pp
    
    ''' <summary>
    ''' Filled by the TargetFactor setter or by deserialization, and used to look the Factor up
    ''' while _targetFactor is still Nothing.
    ''' </summary>
    Private _targetFactorIndex As Integer
    Private _targetFactor As Lanmerel.BixAnalyzer.Factor
    Private _maxReturn As Integer = 50
    Private _maxTerm As Integer = 50
    Private _minReturn As Integer = 1
    Private _currentDayIndices() As Integer
    Private _selectedFactorIndices() As Integer
    Private _fin As Double = 2
    Private _fout As Double = 2
    Private _allFactor As Lanmerel.BixAnalyzer.FactorCollection
    Private _currentDayFactor As Lanmerel.BixAnalyzer.FactorCollection
    Private _selectedFactor As Lanmerel.BixAnalyzer.FactorCollection
    Private _maxDays As Integer

    <XmlIgnore()> _
    Public Property BIX_pp() As Bix.BIX_pp
        Get
            Return melnevik
        End Get
        Set(ByVal Value As Bix.BIX_pp)
            melnevik = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so XmlSerializer skips it; it needs AllFactor set and non-empty, and takes the
    ''' record count of the first factor.
    ''' </summary>
    Public ReadOnly Property MaxDays() As Integer
        Get
            Return Me.AllFactor(0).Record.Count
        End Get
    End Property

    Public Property MaxReturnDays() As Integer
        Get
            Return _maxReturn
        End Get
        Set(ByVal Value As Integer)
            _maxReturn = Value
        End Set
    End Property

    Public Property MaxAverageTerm() As Integer
        Get
            Return _maxTerm
        End Get
        Set(ByVal Value As Integer)
            _maxTerm = Value
        End Set
    End Property

    Public Property MinReturnDays() As Integer
        Get
            Return _minReturn
        End Get
        Set(ByVal Value As Integer)
            _minReturn = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TargetFactor() As Lanmerel.BixAnalyzer.Factor
        Get
            ' Before AllFactor is set this returns Nothing without touching the stored index, so
            ' the lookup can still happen later.
            If Me._allFactor Is Nothing Then Return Nothing
            ' A found Factor is cached and is not refreshed if AllFactor changes later; an index
            ' with no match leaves it Nothing, so the lookup repeats on each read.
            If Me._targetFactor Is Nothing Then
                Me._targetFactor = Me._allFactor.GetFactorByIndex(Me._targetFactorIndex)
            End If
            Return Me._targetFactor
        End Get
        Set(ByVal Value As Lanmerel.BixAnalyzer.Factor)
            ' Nothing is ignored, so this setter cannot clear the target.
            If Value Is Nothing Then Return
            Me._targetFactor = Value
            Me._targetFactorIndex = Value.Index
        End Set
    End Property

    Public Property AllFactor() As Lanmerel.BixAnalyzer.FactorCollection
        Get
            Return Me._allFactor
        End Get
        Set(ByVal Value As Lanmerel.BixAnalyzer.FactorCollection)
            Me._allFactor = Value
        End Set
    End Property

    Public Property Fin() As Double
        Get
            Return Me._fin
        End Get
        Set(ByVal Value As Double)
            Me._fin = Value
        End Set
    End Property

    Public Property Fout() As Double
        Get
            Return Me._fout
        End Get
        Set(ByVal Value As Double)
            Me._fout = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SelectedFactor() As Lanmerel.BixAnalyzer.FactorCollection
        Get
            ' Built once from the stored indices in their order, silently dropping indices
            ' AllFactor lacks; e.g. indices {3, 7} with only factor 3 present give one item.
            ' AllFactor must be set whenever indices exist.
            If Me._selectedFactor Is Nothing Then
                If Me._selectedFactorIndices Is Nothing Then Return Nothing
                Me._selectedFactor = New FactorCollection()
                For Each factorIndex As Integer In Me._selectedFactorIndices
                    Dim factor As Factor = Me._allFactor.GetFactorByIndex(factorIndex)
                    If factor IsNot Nothing Then
                        Me._selectedFactor.Add(factor)
                    End If
                Next
            End If
            Return Me._selectedFactor
        End Get
        Set(ByVal Value As Lanmerel.BixAnalyzer.FactorCollection)
            ' Only the cache is replaced; the stored indices stay, so assigning Nothing makes the
            ' next read rebuild from them.
            Me._selectedFactor = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(ElementName:="TargetFactor")> _
    <EditorBrowsableAttribute(EditorBrowsableState.Never)> _
    Public Property TargetFactorIndex() As TargetFactor
        Get
            ' Writes only when a Factor object is held, so an index that was loaded but never
            ' resolved through TargetFactor yields Nothing here.
            If Me._targetFactor Is Nothing Then Return Nothing
            Dim temp As New TargetFactor()
            temp.Index = Me._targetFactor.Index
            Return temp
        End Get
        Set(ByVal Value As TargetFactor)
            ' Stores only the index; an already cached _targetFactor is kept and still wins in
            ' TargetFactor.
            Me._targetFactorIndex = Value.Index
        End Set
    End Property

    <System.Xml.Serialization.XmlArray(ElementName:="SelectedFactor")> _
    <System.Xml.Serialization.XmlArrayItem(GetType(Integer), ElementName:="Index")> _
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced)> _
    Public Property SelectedFactorIndices() As Integer()
        Get
            If Me._selectedFactor Is Nothing Then
                Return Nothing
            End If
            ' Derived from the current collection, not the loaded indices; e.g. factors with Index
            ' 4, 9, 2 save as {4, 9, 2}, and an empty collection gives a zero-length array.
            Dim factorIndices(Me._selectedFactor.Count - 1) As Integer
            For i As Integer = 0 To factorIndices.Length - 1
                factorIndices(i) = Me._selectedFactor(i).Index
            Next

            Return factorIndices
        End Get
        Set(ByVal Value As Integer())
            Me._selectedFactorIndices = Value
        End Set
    End Property

End Class

<EditorBrowsableAttribute(EditorBrowsableState.Never)> _
Public NotInheritable Class TargetFactor
    Public Index As Integer

End Class

Public NotInheritable Class CurrentDayFactor
    Public Index As Integer
End Class

''' <summary>
''' Integers are stored boxed, and the untyped ArrayList members stay reachable beside these typed
''' overloads.
''' </summary>
<Serializable(), EditorBrowsable(EditorBrowsableState.Always)> _
Public Class IntegerCollection
    Inherits ArrayList

    ''' <summary>
    ''' Returns the value added, not its position as ArrayList.Add does.
    ''' </summary>
    Public Overloads Function Add(ByVal obj As Integer) As Integer
        MyBase.Add(obj)
        Return obj
    End Function

    Overloads Function Add() As Integer
        Return Add(0)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal obj As Integer)
        MyBase.Insert(index, obj)
    End Sub

    Public Overloads Sub Remove(ByVal obj As Integer)
        MyBase.Remove(obj)
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As Integer
        Get
            ' DirectCast throws InvalidCastException if a non-Integer was stored through the base
            ' ArrayList members.
            Return DirectCast(MyBase.Item(index), Integer)
        End Get
        Set(ByVal Value As Integer)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

<Serializable(), EditorBrowsable(EditorBrowsableState.Always)> _
Public Class FactorCollection
    Inherits ArrayList

    ''' <summary>
    ''' Copies the element references of the given collection; they must be Factor objects for Item
    ''' and GetFactorByIndex to work.
    ''' </summary>
    Public Sub New(ByVal factors As System.Collections.ICollection)
        Me.New()
        Me.AddRange(factors)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overloads Function Add(ByVal obj As Factor) As Factor
        MyBase.Add(obj)
        Return obj
    End Function

    Overloads Function Add() As Factor
        Return Add(New Factor())
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal obj As Factor)
        MyBase.Insert(index, obj)
    End Sub

    Public Overloads Sub Remove(ByVal obj As Factor)
        MyBase.Remove(obj)
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As Factor
        Get
            Return CType(MyBase.Item(index), Factor)
        End Get
        Set(ByVal Value As Factor)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Function GetFactorByIndex(ByVal index As Integer) As Factor
        ' Linear search: the first Factor with a matching Index wins, and Nothing means no match.
        For Each factor As Factor In Me
            If factor.Index = index Then
                Return factor
            End If
        Next
        Return Nothing
    End Function


End Class
