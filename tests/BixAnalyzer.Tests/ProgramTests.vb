Imports System.Xml.Serialization
Imports Lanmerel.BixAnalyzer
Imports Lanmerel.Collections
Imports Lanmerel.Melnevik

Public Class ProgramTests

    <Fact>
    Public Sub EODWizardMakesAFactorOfEachDataItemInTheOpenedFile()
        Dim data As New AnalyzedData()
        ' The opened file has two data items, and yield's middle value is NaN, so the
        ' missing-value path is covered along with a complete series.
        data.BIX_pp = New MelnevikOpener().Open(WriteBix({"yield", "heat"}, {New Double() {1, Double.NaN, 3}, New Double() {7, 8, 9}}))
        Using wizard As New Lanmerel.BixAnalyzer.EODWizard.EODWizard(data)
            wizard.Show()
            ' Target, periods, current day: check heat there and leave, then uncheck it and leave.
            Dim buttons As Control.ControlCollection = Find(Of Button)(Find(Of Gui.Wizard.Wizard)(wizard)).Parent.Controls
            Dim backButton As Button = CType(buttons(0), Button), nextButton As Button = CType(buttons(1), Button)
            Dim currentDay As CheckedListBox = Find(Of CheckedListBox)(wizard)
            ' Two Next clicks move from the target page, past the periods page, onto the
            ' current-day page.
            nextButton.PerformClick() : nextButton.PerformClick()
            ' Item 0 of the list corresponds to AllFactor(1), heat, as the assertion after Back
            ' shows; the check reaches the factor only once the page is left.
            currentDay.SetItemChecked(0, True)
            backButton.PerformClick()
            Assert.True(data.AllFactor(1).UseCurrentDay)
            nextButton.PerformClick()
            ' Unchecking on a second visit must also reach the factor, so a page that only ever
            ' set the flag would fail here.
            currentDay.SetItemChecked(0, False)
            backButton.PerformClick()
            Assert.False(data.AllFactor(1).UseCurrentDay)
        End Using

        ' These checks run after the wizard is disposed, so the factors stay on AnalyzedData
        ' itself, one per data item, in file order.
        Assert.Equal(2, data.AllFactor.Count)
        Dim yield As Factor = data.AllFactor(0)
        Assert.Equal("yield", yield.Name)
        Assert.Equal("u1", yield.Unit)
        Assert.Equal(3, yield.Record.Count)
        ' The NaN read from the file becomes a missing slot, and the record keeps all three slots.
        Assert.False(yield.Record.DataExisted(1))
        Assert.Equal(3.0, yield.Record(2))
        Assert.Equal(9.0, data.AllFactor(1).Record(2))

        ' A record of a later day before the last one still gets its slot.
        Dim unordered As String = WriteBix({"a"}, {New Double() {5, 6, 7}})
        ' Rewriting the day from 0 to 3 puts the single value at index 3, so the record grows to
        ' four slots and slots 0 to 2 are empty.
        IO.File.WriteAllText(unordered, IO.File.ReadAllText(unordered).Replace("<Days>0</Days>", "<Days>3</Days>"))
        Dim bix As Lanmerel.Melnevik.Schema30.BIX_pp = New MelnevikOpener().Open(unordered)
        ' The Factor is built straight from the opened file and its first data item, without going
        ' through the wizard.
        Dim record As DataArray = New Factor(bix, bix.RecordingDefinition.DataItemCollection(0)).Record
        Assert.Equal(4, record.Count)
        Assert.Equal(5.0, record(3))
        Assert.False(record.DataExisted(0))
    End Sub

    <Fact>
    Public Sub EODSearchFindsTheLagPeriodAndSignThatDriveTheTarget()
        Dim random As New Random(1)
        ' A fixed seed makes the noise, and so the winning cell, the same on every run.
        Dim heat As Double() = Noise(120, random)
        Dim data As New AnalyzedData()
        Dim constant(119) As Double
        ' F1, the target, is driven by heat with arguments 3, 4 and -1, which the assertions below
        ' expect back as lag, term and sign; F3 is 120 zeros.
        data.AllFactor = New FactorCollection(New Factor() {NewFactor(1, Driven(heat, 3, 4, -1, random)), NewFactor(2, heat), NewFactor(3, constant)})
        data.TargetFactor = data.AllFactor(0)
        data.MaxReturnDays = 8
        data.MaxAverageTerm = 8

        data = Run(New Lanmerel.BixAnalyzer.EODWizard.EODExecutor(data))

        Dim found As Factor = data.AllFactor(1)
        Assert.Equal(3, found.ReturnDays)
        Assert.Equal(4, found.AverageTerm)
        Assert.False(found.IsPositiveCorrelation)
        Assert.True(found.MaxR2 > 0.99)
        ' Nine rows match MaxReturnDays 8 and eight columns match MaxAverageTerm 8.
        Assert.Equal(9, found.RMatrix.GetLength(0))
        Assert.Equal(8, found.RMatrix.GetLength(1))
        ' The target factor keeps lag 0 and term 1 rather than taking a searched cell.
        Assert.Equal(0, data.AllFactor(0).ReturnDays)
        Assert.Equal(1, data.AllFactor(0).AverageTerm)
        ' A constant factor correlates nowhere, so no cell wins for it.
        Assert.Equal(0.0, data.AllFactor(2).MaxR2)
        Assert.Equal(1, data.AllFactor(2).AverageTerm)
    End Sub

    <Fact>
    Public Sub StepwiseSelectsTheFactorThatDrivesTheTargetAndNotTheNoise()
        ' Indices are the 1-based factor numbers, so {3} means F3.
        Assert.Equal(New Integer() {3}, Searched().SelectedFactorIndices)

        ' y = F3 + F4: F2, a noisy copy of that sum, enters first and leaves once both are in.
        Dim random As New Random(3)
        Dim columns(3)() As Double
        For f As Integer = 0 To 3
            columns(f) = Noise(80, random)
        Next
        For i As Integer = 0 To 79
            ' F2 is the F3 + F4 sum plus a quarter of its own noise, while the target carries only
            ' a fiftieth, so F2 fits well at first but less well than F3 and F4 together.
            columns(1)(i) = columns(2)(i) + columns(3)(i) + columns(1)(i) / 4
            columns(0)(i) = columns(2)(i) + columns(3)(i) + columns(0)(i) / 50
        Next
        Dim data As New AnalyzedData()
        data.AllFactor = New FactorCollection()
        For f As Integer = 0 To 3
            data.AllFactor.Add(NewFactor(f + 1, columns(f)))
            ' MaxR2Average is filled with the raw column because no EOD search runs before this
            ' stepwise run.
            data.AllFactor(f).MaxR2Average = New DataArray(columns(f))
        Next
        data.TargetFactor = data.AllFactor(0)
        ' The expected list holds F4 and then F3, and no longer holds F2.
        Assert.Equal(New Integer() {4, 3}, Run(New Lanmerel.BixAnalyzer.StepwizeWizard.StepwizeExecutor(data)).SelectedFactorIndices)
    End Sub

    <Fact>
    Public Sub DataArrayChartPanelPutsEachValueAtItsPoint()
        Using panel As New DataArrayChartPanel()
            panel.DataArray = New DataArray(New Double() {2.5, Double.NaN, 7})
            panel.VerticalAxisTitle = "kg"

            ' The chart is the panel's first control.
            Dim chart As AxOlectraChart2D.AxChart2D = CType(panel.Controls(0), AxOlectraChart2D.AxChart2D)
            Dim points As OlectraChart2D.Chart2DData = chart.ChartGroups.Item(1).Data
            Assert.Equal(3, points.get_NumPoints(1))
            ' The x values are the zero-based positions 0, 1 and 2, while the chart's group and
            ' point arguments start at 1.
            Assert.Equal(New Double() {0, 1, 2}, New Double() {points.get_x(1, 1), points.get_x(1, 2), points.get_x(1, 3)})
            Assert.Equal(2.5, points.get_y(1, 1))
            ' The NaN is passed to the chart unchanged, not dropped or zeroed.
            Assert.True(Double.IsNaN(points.get_y(1, 2)))
            Assert.Equal(7.0, points.get_y(1, 3))
            ' The title set on the panel lands on the chart's second axis.
            Assert.Equal("kg", chart.ChartArea.Axes.Item(2).Title.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnalysisSavedAndReopenedKeepsTargetResultsAndSelection()
        Dim data As New AnalyzedData()
        data.AllFactor = New FactorCollection(New Factor() {NewFactor(1, New Double() {1, 2, Double.NaN}), NewFactor(2, New Double() {4, 5, 6})})
        ' A NaN and a negative cell check that the two-dimensional matrix survives XML
        ' serialization.
        data.AllFactor(1).RMatrix = New Double(,) {{0.5, Double.NaN}, {-0.25, 1}}
        data.TargetFactor = data.AllFactor(0)
        ' The selection holds the same object as AllFactor(1), so only its Index is compared after
        ' reopening.
        data.SelectedFactor = New FactorCollection(New Factor() {data.AllFactor(1)})
        Dim serializer As New XmlSerializer(GetType(AnalyzedData))
        Dim saved As New IO.StringWriter()
        serializer.Serialize(saved, data)

        Dim reopened As AnalyzedData = CType(serializer.Deserialize(New IO.StringReader(saved.ToString())), AnalyzedData)

        Assert.Equal("F1", reopened.TargetFactor.Name)
        Assert.Equal(1, reopened.SelectedFactor.Count)
        Assert.Equal(2, reopened.SelectedFactor(0).Index)
        Dim matrix As Double(,) = reopened.AllFactor(1).RMatrix
        Assert.Equal(0.5, matrix(0, 0))
        Assert.True(Double.IsNaN(matrix(0, 1)))
        Assert.Equal(-0.25, matrix(1, 0))
        ' The NaN value in F1's record must still read as missing after the round trip.
        Assert.False(reopened.AllFactor(0).Record.DataExisted(2))
    End Sub

    <Fact>
    Public Sub FilesOfTheWrongKindAreRefusedTheWayTheProgramCatches()
        Dim analysis As String = WriteTemp("<?xml version=""1.0""?><AnalyzedData><MaxReturnDays>5</MaxReturnDays></AnalyzedData>")
        ' An analysis file given to the BIX opener fails with InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Function() New MelnevikOpener().Open(analysis))

        Dim bix As String = WriteBix({"a"}, {New Double() {1}})
        Using stream As IO.Stream = IO.File.OpenRead(bix)
            ' A BIX file given to the analysis serializer fails with the same exception type.
            Assert.Throws(Of InvalidOperationException)(Function() New XmlSerializer(GetType(AnalyzedData)).Deserialize(stream))
        End Using
    End Sub

End Class
