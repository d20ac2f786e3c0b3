''' <summary>
''' Computes a lagged moving average: for each i from returnDays + averageTerm - 1 upward, result(i)
''' is the mean of the values that exist in datas from i - returnDays - averageTerm + 1 through i -
''' returnDays. Earlier positions keep their initial value. Entries that do not exist are skipped,
''' and a window with none gives NaN. E.g. returnDays 2, averageTerm 3: result(4) averages datas(0)
''' to datas(2).
''' </summary>
Public MustInherit Class AverageCalculator
    Public Shared Function CalcurateAverage(ByVal datas As Lanmerel.Collections.DataArray, ByVal returnDays As Integer, ByVal averageTerm As Integer) As Lanmerel.Collections.DataArray
        Dim result As New Lanmerel.Collections.DataArray(datas.Count)
        For i As Integer = returnDays + averageTerm - 1 To result.Count - 1
            result(i) = GetAverage(datas, i - returnDays - averageTerm + 1, averageTerm)
        Next

        Return result
    End Function

    '1変量向け
    Private Shared Function GetAverage(ByVal b As Lanmerel.Collections.DataArray, ByVal S As Integer, ByVal L As Integer) As Double
        Dim n As Integer
        Dim result As Double
        Dim sum As Double = 0
        Dim k As Integer = 0
        Dim E As Integer
        E = S + (L - 1)
        If S < 0 Then
            Return Double.NaN
        End If

        For n = S To E
            If b.DataExisted(n) = True Then
                k = k + 1

                sum = (sum + b(n))

            End If
        Next

        If k <> 0 Then
            result = sum / k
        Else
            result = Double.NaN
        End If

        Return result
    End Function


End Class
