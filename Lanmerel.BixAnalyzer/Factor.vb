' Holds one analysis variable: its identity taken from a DataItem, its daily values pulled out of
' a BIX_pp record set, and the results an analysis stores on it (return days, averaging term,
' correlation sign, maximum R-squared, R matrix). The class is XML-serializable under a DataItem
' root. The R matrix is skipped as a two-dimensional array and is written instead through R2Rows,
' as one space-separated text line per row. The parameterless constructor serves deserialization,
' while the two-argument constructor builds the daily record.
Option Explicit On 
Option Strict On

Imports System.Xml.Serialization
Imports Lanmerel.Melnevik.Schema30

<XmlRoot(ElementName:="DataItem")> _
Public Class Factor

    Private melnevik As BIX_pp
    Private _dataItem As DataItem
    Private _record As Collections.DataArray
    Private _maxR2Average As Collections.DataArray
    Private _returnDays As Integer
    Private _averageTerm As Integer
    Private _isPositiveCorrelation As Boolean
    Private _maxR2 As Double
    Private _rMatrix As Double(,)
    Private _useCurrentDay As Boolean = False

    Private _index As Integer
    Private _name As String
    Private _unit As String
    Private _comment As String

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor; objects built this way have no
    ''' source data, and Record stays Nothing.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal melnevik As BIX_pp, ByVal dataItem As DataItem)
        Me.New()
        Me.melnevik = melnevik
        Me._dataItem = dataItem
        ' If either argument is Nothing, only the references are kept, and the name, index and
        ' record stay unset.
        If IsNothing(melnevik) Or IsNothing(dataItem) Then
            Return
        End If

        Me.Index = CInt(dataItem.Index)
        Me.Name = dataItem.Name
        Me.Unit = dataItem.Unit
        Me.Comment = dataItem.Comment

        ' The length starts at the last record's whole day plus one and is raised to the
        ' largest whole day seen plus one. Days 0 to 9 in any order give a length of 10.
        Dim length As Integer = CInt(Int(melnevik.RecordSet(melnevik.RecordSet.Count - 1).Days + 1))
        Dim day As Integer
        For Each r As Record In melnevik.RecordSet
            day = CInt(Int(r.Days))
            If day >= length Then
                length = day + 1
            End If
        Next
        ' Each slot is one whole day; days with no record keep whatever value a new
        ' DataArray(length) starts with.
        Me._record = New Collections.DataArray(length)
        Dim days As Integer
        For row As Integer = 0 To melnevik.RecordSet.Count - 1
            days = CInt(Int(melnevik.RecordSet(row).Days))
            For col As Integer = 0 To melnevik.RecordSet(row).ItemCollection.Count - 1
                ' Only the first item whose Index matches this factor is taken from each record,
                ' and a later record that falls on the same whole day overwrites the earlier
                ' value.
                If melnevik.RecordSet(row).ItemCollection(col).Index = Me.Index Then
                    Me._record.Item(days) = melnevik.RecordSet(row).ItemCollection(col).Value2
                    Exit For
                End If
            Next
        Next
    End Sub

    Public Property Index() As Integer
        Get
            Return _index
        End Get
        Set(ByVal Value As Integer)
            _index = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal Value As String)
            Me._name = Value
        End Set
    End Property
    Public Property Unit() As String
        Get
            Return Me._unit
        End Get
        Set(ByVal Value As String)
            Me._unit = Value
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return Me._comment
        End Get
        Set(ByVal Value As String)
            Me._comment = Value
        End Set
    End Property

    Public Property Record() As Collections.DataArray
        Get
            Return Me._record
        End Get
        Set(ByVal Value As Collections.DataArray)
            Me._record = Value
        End Set
    End Property

    Public Overrides Function ToString() As String
        ' Returns the name, so a factor with no name yields Nothing.
        Return Me.Name
    End Function

    Public Property ReturnDays() As Integer
        Get
            Return _returnDays
        End Get
        Set(ByVal Value As Integer)
            _returnDays = Value
        End Set
    End Property

    Public Property AverageTerm() As Integer
        Get
            Return _averageTerm
        End Get
        Set(ByVal Value As Integer)
            _averageTerm = Value
        End Set
    End Property

    Public Property IsPositiveCorrelation() As Boolean
        Get
            Return _isPositiveCorrelation
        End Get
        Set(ByVal Value As Boolean)
            _isPositiveCorrelation = Value
        End Set
    End Property

    Public Property MaxR2() As Double
        Get
            Return _maxR2
        End Get
        Set(ByVal Value As Double)
            _maxR2 = Value
        End Set
    End Property

    <XmlIgnore()> Public Property RMatrix() As Double(,)
        Get
            Return _rMatrix
        End Get
        Set(ByVal value As Double(,))
            _rMatrix = value
        End Set
    End Property

    Public Property MaxR2Average() As Collections.DataArray
        Get
            Return _maxR2Average
        End Get
        Set(ByVal value As Collections.DataArray)
            _maxR2Average = value
        End Set
    End Property

    Public Property UseCurrentDay() As Boolean
        Get
            Return _useCurrentDay
        End Get
        Set(ByVal value As Boolean)
            _useCurrentDay = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from IntelliSense because it exists only as the XML form of RMatrix, with one R
    ''' element per matrix row.
    ''' </summary>
    <XmlArray(ElementName:="RMatrix"), _
     XmlArrayItem(GetType(String), ElementName:="R"), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Property R2Rows() As String()
        Get
            Try
                If IsNothing(_rMatrix) Then Return Nothing
                Dim rowTexts(_rMatrix.GetLength(0) - 1) As String
                ' One cell buffer is reused for every row; Join copies its contents into the row
                ' text before the next row overwrites it.
                Dim cellTexts(_rMatrix.GetLength(1) - 1) As String
                For row As Integer = 0 To _rMatrix.GetLength(0) - 1
                    For col As Integer = 0 To _rMatrix.GetLength(1) - 1
                        ' NaN cells are written as "*", so the row {0.5, NaN, 1} becomes "0.5 *
                        ' 1". Other values go through CStr, which uses the current culture, as
                        ' Double.Parse does on reading.
                        If Double.IsNaN(_rMatrix(row, col)) Then
                            cellTexts(col) = "*"
                        Else
                            cellTexts(col) = CStr(_rMatrix(row, col))
                        End If
                    Next
                    rowTexts(row) = Join(cellTexts, " ")
                Next
                Return rowTexts
            Catch ex As Exception
                ' Any failure yields Nothing, which leaves the RMatrix element out of the XML.
                Return Nothing
            End Try
        End Get
        Set(ByVal value As String())
            Try
                ' An empty row list leaves the current matrix untouched. A Nothing list throws and
                ' is caught below, which clears the matrix.
                If value.Length = 0 Then Return
                Dim r As String() = Split(value(0), " ")
                Dim rows As Integer = value.Length
                ' The first row fixes the column count, and later rows with extra fields are cut
                ' to it. A shorter row or an unparsable number throws and clears the whole matrix.
                Dim cols As Integer = r.Length
                Me._rMatrix = New Double(rows - 1, cols - 1) {}
                For rr As Integer = 0 To rows - 1
                    r = Split(value(rr), " ")
                    For cc As Integer = 0 To cols - 1
                        If r(cc).Equals("*") Then
                            Me._rMatrix(rr, cc) = Double.NaN
                        Else
                            Me._rMatrix(rr, cc) = Double.Parse(r(cc))
                        End If
                    Next
                Next
            Catch ex As Exception
                Me._rMatrix = Nothing
            End Try
        End Set
    End Property
End Class
