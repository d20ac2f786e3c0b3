' Holds a fixed-length series of doubles in which any slot may be absent, keeping the values and a
' parallel array of presence flags of the same length. Reads of absent slots return
' MissingDataValue, and writes of NaN or of that value are ignored. The whole series goes to and
' from XML as one space-separated text, where an absent slot is written as an asterisk.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Collections

    Public Class DataArray
        Private _count As Integer
        Private values As Double()
        ''' <summary>
        ''' Runs parallel to values: a slot counts as present only while its flag is True, and every
        ''' Clear resets all flags to False.
        ''' </summary>
        Private dataExistences As Boolean()
        Private _missingDataValue As Double = Double.NaN

        ''' <summary>
        ''' _count starts at 0, so Clear leaves both arrays empty.
        ''' </summary>
        Public Sub New()
            Me.Clear()
        End Sub

        Public Sub New(ByVal count As Integer)
            Me.New()
            Me.Clear(count)
        End Sub

        ''' <summary>
        ''' Copies through the indexer, so NaN entries are left absent rather than stored.
        ''' </summary>
        Public Sub New(ByVal DoubleArray() As Double)
            Me.New(DoubleArray.Length)
            For i = 0 To Me.Count - 1
                Me(i) = DoubleArray(i)
            Next
        End Sub

        ''' <summary>
        ''' This value is not serialized, so a deserialized instance reads absent slots as NaN.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MissingDataValue() As Double
            Get
                Return _missingDataValue
            End Get
            Set(ByVal Value As Double)
                _missingDataValue = Value
            End Set
        End Property

        ''' <summary>
        ''' Drops all values and flags but keeps the current length.
        ''' </summary>
        Public Sub Clear()
            Me.Clear(_count)
        End Sub

        Public Sub Clear(ByVal count As Integer)
            _count = count
            ReDim values(_count - 1)
            ReDim dataExistences(_count - 1)
        End Sub

        Default Public Property Item(ByVal index As Integer) As Double
            Get
                ' A slot whose flag was set through DataExisted without any write returns the 0.0
                ' left by ReDim.
                If dataExistences(index) And Double.IsNaN(values(index)) = False Then
                    Return values(index)
                Else
                    Return _missingDataValue
                End If
            End Get
            Set(ByVal Value As Double)
                ' NaN needs its own test because NaN = NaN is False. With MissingDataValue at
                ' -999, assigning -999 leaves the slot and any earlier value unchanged; only
                ' DataExisted = False makes a slot absent.
                If Value = Me.MissingDataValue Or Double.IsNaN(Value) Then Exit Property
                values(index) = Value
                dataExistences(index) = True
            End Set
        End Property

        Public Property DataExisted(ByVal index As Integer) As Boolean
            Get
                Return dataExistences(index)
            End Get
            Set(ByVal Value As Boolean)
                dataExistences(index) = Value
            End Set
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return _count
            End Get
        End Property

        Public Function ToArray() As Double()
            Dim result(Me.Count - 1) As Double
            For index = 0 To Me.Count - 1
                ' Only the flag is checked here, because the indexer setter never stores NaN; the
                ' result therefore matches reading each slot through Item.
                If dataExistences(index) Then
                    result(index) = values(index)
                Else
                    result(index) = _missingDataValue
                End If
            Next
            Return result
        End Function

        <XmlElement("Value"), EditorBrowsable(EditorBrowsableState.Never)> _
        Public Property SerializedString() As String
            Get
                Dim arr(Me.Count - 1) As String
                For index = 0 To Me.Count - 1
                    If dataExistences(index) Then
                        ' The conversion uses the current culture, as Double.Parse does on read;
                        ' for example {1.5, absent, 3} gives "1.5 * 3".
                        arr(index) = values(index)
                    Else
                        arr(index) = "*"
                    End If
                Next
                Return Join(arr, " ")
            End Get
            Set(ByVal Value As String)
                ' The text splits on single spaces only. Doubled spaces give empty tokens, and
                ' Double.Parse rejects those with a FormatException. An empty string, as written
                ' for an empty array, gives no slots.
                Dim arr As String() = Split(Value, " ")
                If Value = "" Then arr = New String() {}
                ' Resets the length and every flag, so slots written as * stay absent.
                Me.Clear(arr.Length)
                For index = 0 To arr.Length - 1
                    If arr(index).Equals("*") = False Then _
                        Me(index) = Double.Parse(arr(index))
                Next
            End Set
        End Property

    End Class

End Namespace
