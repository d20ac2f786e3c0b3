' Finds, for each factor, the lag and moving-average window whose trailing average correlates best
' with the target factor's series, then writes those settings back onto each factor. Execute
' drives the loop and reports progress. Relation builds one factor's lag-by-window grid of signed
' Pearson r, using AveV for the trailing average and Correlation for r. Execute squares each r to
' rank the cells and keeps the signed grids in a three-dimensional array. After the loop it copies
' each factor's slice, lag, window, best r squared and sign onto the Factor, then raises
' OnAnalyzeFinished.
Imports MWA.Progress
Imports Lanmerel.BixAnalyzer.EODWizard

Namespace EODWizard
Public Class EODExecutor
    Inherits AnalyzeExecutor

    Private parameter As AnalyzedData
    Private output As Factor
    Private factors As FactorCollection

    Public Sub New(ByVal parameter As AnalyzedData)
        MyBase.New(parameter, "探索処理")
    End Sub

    Protected Overrides Sub Execute(ByVal progress As IProgressCallback)
        If IsNothing(Me.AnalyzedData) Then Exit Sub
        Dim factorlength As Integer
        Dim n As Short
        Dim maxi As Integer, maxj As Integer
        Dim factorNum As Integer

        Dim AllFactorCount As Integer
        Dim maxReturnDays, maxAverageTerm As Integer

        Dim dayi(), termi() As Integer
        Dim RMatrix(,,), max() As Double
        Dim r As String()
        Dim tRMatrix As Double(,,) '相関行列
        Dim dataCount As Integer

        AllFactorCount = Me.AnalyzedData.AllFactor.Count
        dataCount = Me.AnalyzedData.AllFactor(0).Record.Count

        ReDim dayi(AllFactorCount)
        ReDim termi(AllFactorCount)
        ReDim r(AllFactorCount)

        output = Me.AnalyzedData.TargetFactor
        factors = Me.AnalyzedData.AllFactor

        factorlength = dataCount

        maxReturnDays = Me.AnalyzedData.MaxReturnDays
        maxAverageTerm = Me.AnalyzedData.MaxAverageTerm

        ' Grids are indexed by lag 0..maxReturnDays and by window length minus one, so
        ' maxReturnDays 5 with maxAverageTerm 3 gives each factor a 6-by-3 grid.
        Dim r2Matrix(maxReturnDays, maxAverageTerm - 1) As Double
        ReDim tRMatrix(AllFactorCount, maxReturnDays, maxAverageTerm - 1)
        ReDim RMatrix(AllFactorCount, maxReturnDays, maxAverageTerm - 1)
        ReDim max(AllFactorCount)
        factorNum = 0
        Try
            progress.Begin(0, Me.AnalyzedData.AllFactor.Count - 1)
            For n = 0 To AllFactorCount - 1
                progress.SetText("処理中: " + factors.Item(n).Name)
                progress.Increment(1)
                ' Aborting leaves through Finally, so progress is still ended, but nothing is
                ' written back and OnAnalyzeFinished is not raised.
                If progress.IsAborting Then Exit Sub

                ' Relation returns a new grid for each factor, replacing the previous contents of
                ' r2Matrix.
                r2Matrix = Relation(output.Record, factors.Item(n).Record, factorlength, _
                    maxReturnDays, maxAverageTerm)

                For maxi = 0 To maxReturnDays
                    For maxj = 0 To maxAverageTerm - 1
                        ' tRMatrix keeps the signed r for the sign check, while r2Matrix is
                        ' squared in place for ranking.
                        If Not (Double.IsNaN(r2Matrix(maxi, maxj))) Then
                            tRMatrix(factorNum, maxi, maxj) = r2Matrix(maxi, maxj)
                            r2Matrix(maxi, maxj) = r2Matrix(maxi, maxj) * r2Matrix(maxi, maxj)
                        Else
                            tRMatrix(factorNum, maxi, maxj) = Double.NaN
                        End If

                        ' max starts at 0, and any comparison with NaN is false, so NaN cells and
                        ' an r squared of 0 never win. Because the test is strict, a tie keeps the
                        ' cell reached first, which is the smaller lag and then the smaller
                        ' window.
                        If max(n) < r2Matrix(maxi, maxj) Then
                            If Me.AnalyzedData.AllFactor(n).UseCurrentDay Then
                                dayi(n) = maxi
                                termi(n) = maxj + 1
                                max(n) = r2Matrix(maxi, maxj)
                            Else
                                ' A factor not tied to the current day can only win at lags of at
                                ' least MinReturnDays. For example, with MinReturnDays 2, cells at
                                ' lags 0 and 1 are still stored but cannot be chosen.
                                If maxi >= Me.AnalyzedData.MinReturnDays Then
                                    dayi(n) = maxi
                                    termi(n) = maxj + 1
                                    max(n) = r2Matrix(maxi, maxj)
                                End If
                            End If
                        End If
                    Next
                Next

                ' termi stays 0 when no cell wins, and such a factor counts as positive.
                If termi(n) > 0 AndAlso tRMatrix(factorNum, dayi(n), termi(n) - 1) < 0 Then
                    ' The sign comes from the signed r kept in tRMatrix at the winning cell.
                    r(n) = "負"
                Else
                    r(n) = "正"
                End If
                factorNum += 1
                If progress.IsAborting Then Exit Sub
            Next
        Catch ex As Exception
            ' On any exception the error is shown and the method leaves before the write-back
            ' loop; Finally still ends the progress display.
            Console.WriteLine(ex)
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If Not (progress Is Nothing) Then
                progress.End()
            End If
        End Try

        Dim i As Integer
        Dim factor As Factor
        Dim factorRMatrix(,) As Double
        For i = 0 To AllFactorCount - 1
            factor = factors.Item(i)
            ' Target and current-day factors, and a factor where no cell won, are fixed at lag 0
            ' and window 1.
            If factor.Index = Me.AnalyzedData.TargetFactor.Index Then
                factor.ReturnDays = 0
                factor.AverageTerm = 1
            ElseIf factor.UseCurrentDay Or termi(i) = 0 Then
                factor.ReturnDays = 0
                factor.AverageTerm = 1
            Else
                factor.ReturnDays = dayi(i)
                factor.AverageTerm = termi(i)
            End If

            ' A new array is allocated for each factor, so no two factors are given the same
            ' array.
            ReDim factorRMatrix(maxReturnDays, maxAverageTerm - 1)

            For maxi = 0 To maxReturnDays
                For maxj = 0 To maxAverageTerm - 1
                    factorRMatrix(maxi, maxj) = tRMatrix(i, maxi, maxj)
                Next
            Next

            ' MaxR2 is the best r squared found even when lag and window were forced to 0 and 1
            ' above.
            factor.MaxR2 = max(i)
            factor.RMatrix = factorRMatrix
            factor.IsPositiveCorrelation = (r(i) Like "正")
            ' The average is computed with the ReturnDays and AverageTerm just assigned.
            factor.MaxR2Average = Lanmerel.BixAnalyzer.AverageCalculator.CalcurateAverage( _
                factor.Record, factor.ReturnDays, factor.AverageTerm)
        Next

        ' Reached only when every factor was processed without an abort or an exception.
        OnAnalyzeFinished(New AnalyzeFinishedEventArgs(Me.AnalyzedData))
    End Sub

    ''' <summary>
    ''' For each window t from 1 to MaxAverageTerm and each lag k2 from 0 to MaxBefore, pairs a(i)
    ''' with the t-point average of b over b(i-k2-t+1..i-k2). Indexes where a has no data, or where
    ''' the average is NaN, are skipped. For example, t 3, k2 2 and i 10 average b(6..8). Cells with
    ''' E &lt; k2+t cannot hold a full window and get NaN.
    ''' </summary>
    Private Function Relation(ByRef a As Lanmerel.Collections.DataArray, ByRef b As Lanmerel.Collections.DataArray, _
        ByVal E As Integer, ByVal MaxBefore As Integer, ByVal MaxAverageTerm As Integer) As Double(,)

        Dim t As Integer, k2 As Integer, m As Integer
        Dim resultMatrix As Double(,)
        Dim tmpVecA As Double()
        Dim tmpVecB As Double()
        Dim tmpavb As Double
        ReDim resultMatrix(MaxBefore, MaxAverageTerm - 1)
        ReDim tmpVecA(E), tmpVecB(E)

        For t = 1 To MaxAverageTerm
            For k2 = 0 To MaxBefore
                If E >= k2 + t Then
                    m = 0
                    ' Starts at the first i whose averaging window begins at index 0.
                    For i As Integer = k2 + t - 1 To E - 1
                        tmpavb = AveV(b, i - k2 - t + 1, t)
                        If Not (Double.IsNaN(tmpavb)) And a.DataExisted(i) Then
                            tmpVecA(m) = a.Item(i)
                            tmpVecB(m) = tmpavb
                            m = m + 1
                        End If
                    Next
                    ' Correlation takes the last index, not the count. Entries past m are stale and
                    ' are not read.
                    resultMatrix(k2, t - 1) = Correlation(tmpVecA, tmpVecB, m - 1)
                Else
                    resultMatrix(k2, t - 1) = Double.NaN
                End If
            Next
        Next
        Relation = resultMatrix
    End Function

    ''' <summary>
    ''' Returns the signed Pearson r over indexes 0..E using population deviations; the caller
    ''' squares it. a = {1,2,3} with b = {2,4,6} gives 1. Fewer than two pairs give NaN.
    ''' </summary>
    Private Function Correlation(ByVal a() As Double, ByVal b() As Double, ByVal E As Integer) As Double
        If E < 1 Then Correlation = Double.NaN : Exit Function
        Dim i As Integer
        Dim temp As Double, xe As Double, ye As Double, re As Double
        temp = 0 : Dim x2 As Double = 0

        For i = 0 To E
            temp += a(i) : x2 += a(i) * a(i)
        Next
        xe = temp / (E + 1)
        ' Population standard deviation, computed as the mean of squares minus the squared mean.
        Dim sxx As Double = Math.Sqrt(x2 / (E + 1) - xe * xe)

        temp = 0 : Dim y2 As Double = 0
        For i = 0 To E
            temp += b(i) : y2 += b(i) * b(i)
        Next
        ye = temp / (E + 1)
        Dim syy As Double = Math.Sqrt(y2 / (E + 1) - ye * ye)

        temp = 0
        For i = 0 To E
            temp = (a(i) - xe) * (b(i) - ye) + temp
        Next
        re = temp / (E + 1)

        ' A constant series has zero deviation and yields NaN instead of a division by zero.
        If sxx = 0 Or syy = 0 Then
            Correlation = Double.NaN
        Else
            Correlation = re / (sxx * syy)
        End If
    End Function

    ''' <summary>
    ''' Returns the mean of b over S..S+L-1, counting only points that exist. For S 4 and L 3 with
    ''' data only at 4 and 6, it averages those two. A negative S, or a window with no data, gives
    ''' NaN.
    ''' </summary>
    Private Function AveV(ByVal b As Lanmerel.Collections.DataArray, ByVal S As Integer, ByVal L As Integer) As Double
        Dim j As Integer
        Dim E As Integer
        Dim avb As Double
        Dim n As Integer = 0
        E = S + (L - 1)
        If S < 0 Then Return Double.NaN

        For j = S To E
            If b.DataExisted(j) Then
                n = n + 1
                avb += b.Item(j)
            End If
        Next
        If n = 0 Then Return Double.NaN
        Return (avb / n)
    End Function

    #Region "Owner"
    Private _owner As System.Windows.Forms.Form
    #End Region
End Class
End Namespace
