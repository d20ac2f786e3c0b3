' Fills gaps in an InterpolationCollection in place, where a gap is a slot whose DataExisted is
' False. A caller assigns InterpolationCollection and then calls Interpolate, and both subclasses
' return at once while it is Nothing. PartitionAlgorithm divides the supplied value that closes
' each gap across that gap. TwoPointInteroplationAlgorithm instead draws a straight line between
' the supplied values on either side. Both write through the collection's Item, which changes only
' the current value, so filled slots keep DataExisted False.
Namespace Melnevik
    Public MustInherit Class InterpolationAlgorithm

        ''' <summary>
        ''' Implementations overwrite values of InterpolationCollection directly and return nothing.
        ''' </summary>
        MustOverride Sub Interpolate()

        Public Sub New()
        End Sub

        Private _interpolationCollection As InterpolationCollection
        Public Property InterpolationCollection() As InterpolationCollection
            Get
                Return _interpolationCollection
            End Get
            Set(ByVal Value As InterpolationCollection)
                _interpolationCollection = Value
            End Set
        End Property
    End Class

    Public Class PartitionAlgorithm : Inherits InterpolationAlgorithm
        Public Overrides Sub Interpolate()
            If InterpolationCollection Is Nothing Then
                Return
            End If
            Dim partitionStart As Integer = 0
            Dim partitionRange As Integer = 0
            Dim index As Integer
            With InterpolationCollection
                ' Each pass finds the next gap at or after index. Setting index to the supplied
                ' slot that closes the gap makes Next resume just past it.
                For index = 0 To .Count - 1
                    partitionStart = GetPartitionStart(index)
                    partitionRange = GetPartitionRange(partitionStart)
                    ' A zero from either helper ends the scan: either no gap is left, or the gap
                    ' has no supplied slot after it. A gap that begins at slot 0 also yields 0 and
                    ' ends the scan there.
                    If partitionStart = 0 Or partitionRange = 0 Then
                        Exit For
                    End If
                    Partition(partitionStart + partitionRange, partitionStart, partitionRange)
                    index = partitionStart + partitionRange
                Next
                Dim myData As InterpolationData
                ' Every slot, supplied or not, is flagged Interpolated, even when no gap was
                ' filled.
                For Each myData In InterpolationCollection
                    myData.Interpolated = True
                Next
            End With
        End Sub
        ''' <summary>
        ''' Returns the first gap at or after index, or 0 when none is left.
        ''' </summary>
        Private Function GetPartitionStart(ByVal index As Integer) As Integer
            Dim pointer As Integer
            With InterpolationCollection

                For pointer = index To .Count - 1

                    If .DataExisted(pointer) = False Then
                        Return pointer
                    End If
                Next
                Return 0
            End With
        End Function
        ''' <summary>
        ''' Counts the gap slots from index up to the next supplied one; for example, False, False,
        ''' True from index gives 2. Returns 0 when no supplied slot follows.
        ''' </summary>
        Private Function GetPartitionRange(ByVal index As Integer) As Integer
            Dim pointer As Integer
            With InterpolationCollection
                For pointer = index To .Count - 1

                    If .DataExisted(pointer) = True Then
                        Return pointer - index
                    End If
                Next
                Return 0
            End With
        End Function

#Region "Interpolation algorithm"
        ''' <summary>
        ''' Example: slots 10, gap, gap, 9 give startIndex 1, range 2, partitionIndex 3 and share 9
        ''' / 2 = 4.5. The loop runs to startIndex + range inclusive, so slots 1, 2 and 3 all become
        ''' 4.5. DataExisted is not changed, so a second call finds the same gap and divides again.
        ''' </summary>
        Private Sub Partition(ByVal partitionIndex As Integer, ByVal startIndex As Integer, ByVal range As Integer)
            With InterpolationCollection
                Dim share As Double = .Item(partitionIndex)
                share = share / range
                Dim index As Integer
                For index = startIndex To startIndex + range
                    .Item(index) = share
                Next
            End With
        End Sub
#End Region
    End Class

    Public Class TwoPointInteroplationAlgorithm : Inherits InterpolationAlgorithm
        ''' <summary>
        ''' A run must start right after a supplied slot, so a leading gap is never filled. A
        ''' trailing gap gives range 0 and ends the scan. Interpolated flags are not set by this
        ''' algorithm.
        ''' </summary>
        Public Overrides Sub Interpolate()
            If InterpolationCollection Is Nothing Then
                Return
            End If
            Dim partitionStart As Integer = 0
            Dim partitionRange As Integer = 0
            Dim index As Integer
            With InterpolationCollection
                For index = 0 To .Count - 1
                    If index > 0 Then
                        If .DataExisted(index) = False And .DataExisted(index - 1) = True Then
                            partitionStart = index
                            partitionRange = GetPartitionRange(partitionStart)
                            If partitionRange = 0 Then
                                Exit For
                            End If
                            TwoPointInterpolate(partitionStart, partitionRange)
                            index = partitionStart + partitionRange
                        End If
                    End If
                Next
            End With
        End Sub
        Private Function GetPartitionStart(ByVal index As Integer) As Integer
            Dim pointer As Integer
            With InterpolationCollection

                For pointer = index To .Count - 1

                    If .DataExisted(pointer) = False Then
                        Return pointer
                    End If
                Next
                Return 0
            End With
        End Function
        Private Function GetPartitionRange(ByVal index As Integer) As Integer
            Dim pointer As Integer
            With InterpolationCollection
                For pointer = index To .Count - 1

                    If .DataExisted(pointer) = True Then
                        Return pointer - index
                    End If
                Next
                Return 0
            End With
        End Function

#Region "Interpolation algorithm"
        ''' <summary>
        ''' Example: slots 2, gap, gap, 8 give startIndex 1 and range 2; inc is (8 - 2) / 3 = 2, so
        ''' slots 1 and 2 become 4 and 6. Dividing by range + 1 counts the steps between the two
        ''' supplied ends rather than the gap slots.
        ''' </summary>
        Private Sub TwoPointInterpolate(ByVal startIndex As Integer, ByVal range As Integer)
            With InterpolationCollection
                Dim begin As Double = .Item(startIndex - 1)
                Dim last As Double = .Item(startIndex + range)
                Dim inc As Double
                inc = (last - begin) / (range + 1)
                Dim index As Integer
                For index = 1 To range
                    .Item(index + startIndex - 1) = inc * index + begin
                Next
                ' The step size is written to the console once per filled gap.
                Console.WriteLine(inc)
            End With
        End Sub
#End Region
    End Class
End Namespace
