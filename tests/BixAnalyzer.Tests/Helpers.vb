Imports System.IO
Imports Lanmerel.BixAnalyzer

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Builds the BIX-pp files and factor series the tests read.
''' </summary>
Public Module Helpers

    Public Const BixNamespace As String = "http://schema.example/BIX-pp/XMLSchema"

    ''' <summary>
    ''' A BIX-pp 3.0 file with one data item a column of values, one record a day; NaN leaves
    ''' the item out of that day's record. Extra goes inside Farm.
    ''' </summary>
    Public Function WriteBix(ByVal names As String(), ByVal columns As Double()(), Optional ByVal extra As String = "") As String
        Dim xml As New Text.StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?>")
        xml.Append("<BIX-pp xmlns=""" & BixNamespace & """><Version>3</Version><Farm><Name>F</Name>" & extra & "</Farm><RecordingDefinition>")
        For i As Integer = 0 To names.Length - 1
            xml.AppendFormat("<DataItem><Index>{0}</Index><Name>{1}</Name><Unit>u{0}</Unit></DataItem>", i + 1, names(i))
        Next
        xml.Append("</RecordingDefinition><RecordSet>")
        For d As Integer = 0 To columns(0).Length - 1
            xml.AppendFormat("<Record><Days>{0}</Days>", d)
            For i As Integer = 0 To columns.Length - 1
                If Not Double.IsNaN(columns(i)(d)) Then
                    xml.AppendFormat(Globalization.CultureInfo.InvariantCulture, "<Item><Index>{0}</Index><Value>{1}</Value></Item>", i + 1, columns(i)(d))
                End If
            Next
            xml.Append("</Record>")
        Next
        xml.Append("</RecordSet></BIX-pp>")
        Return WriteTemp(xml.ToString())
    End Function

    Public Function WriteTemp(ByVal text As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllText(path, text)
        Return path
    End Function

    Public Function NewFactor(ByVal index As Integer, ByVal values As Double()) As Factor
        Dim result As New Factor()
        result.Index = index
        result.Name = "F" & index
        result.Record = New Lanmerel.Collections.DataArray(values)
        Return result
    End Function

    ''' <summary>
    ''' target(i) = mean of driver(i - lag - term + 1 .. i - lag) times sign, plus a little noise.
    ''' </summary>
    Public Function Driven(ByVal driver As Double(), ByVal lag As Integer, ByVal term As Integer, ByVal sign As Double, ByVal random As Random) As Double()
        Dim target(driver.Length - 1) As Double
        For i As Integer = 0 To driver.Length - 1
            If i < lag + term - 1 Then
                target(i) = Double.NaN
            Else
                Dim sum As Double = 0
                For k As Integer = i - lag - term + 1 To i - lag
                    sum += driver(k)
                Next
                target(i) = sign * sum / term + 0.01 * random.NextDouble()
            End If
        Next
        Return target
    End Function

    Public Function Noise(ByVal count As Integer, ByVal random As Random) As Double()
        Dim values(count - 1) As Double
        For i As Integer = 0 To count - 1
            values(i) = random.NextDouble() * 10
        Next
        Return values
    End Function

    ''' <summary>
    ''' Runs an executor the way the main form does and waits for the result it hands back.
    ''' </summary>
    Public Function Run(ByVal executor As AnalyzeExecutor) As AnalyzedData
        Dim result As AnalyzedData = Nothing
        Dim finished As New Threading.ManualResetEvent(False)
        AddHandler executor.AnalyzeFinished, Sub(sender, e)
                                                 result = e.AnalyzedData
                                                 finished.Set()
                                             End Sub
        executor.Execute()
        Assert.True(finished.WaitOne(30000), "the analysis did not finish")
        Return result
    End Function

    ''' <summary>
    ''' The result of an EOD search and stepwise selection, as the main form gets it, on three
    ''' factors: F1 follows minus the 4-day mean of F3 from 3 days before; F2 is noise.
    ''' </summary>
    Public Function Searched() As AnalyzedData
        Dim random As New Random(2)
        Dim heat As Double() = Noise(150, random)
        Dim data As New AnalyzedData()
        data.AllFactor = New FactorCollection(New Factor() { _
            NewFactor(1, Driven(heat, 3, 4, -1, random)), NewFactor(2, Noise(150, random)), NewFactor(3, heat)})
        data.TargetFactor = data.AllFactor(0)
        data.MaxReturnDays = 8
        data.MaxAverageTerm = 6
        data = Run(New Lanmerel.BixAnalyzer.EODWizard.EODExecutor(data))
        Return Run(New Lanmerel.BixAnalyzer.StepwizeWizard.StepwizeExecutor(data))
    End Function

    ''' <summary>
    ''' The first control of the given type inside a panel, searched depth first.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each child As Control In parent.Controls
            Dim found As T = If(TypeOf child Is T, CType(child, T), Find(Of T)(child))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

End Module
