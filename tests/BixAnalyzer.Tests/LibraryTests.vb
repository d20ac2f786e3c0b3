Imports Lanmerel.Collections
Imports Lanmerel.Melnevik
Imports Lanmerel.Melnevik.Schema30
Imports Lanmerel.Wizard

Public Class LibraryTests

    <Fact>
    Public Sub OpenReadsDataItemsAndRecordsAndRaisesMelnevikOpen()
        ' Two data items over three days; the yield column has NaN on the last day, so that day's
        ' record holds only the heat item.
        Dim path As String = WriteBix({"yield", "heat"}, {New Double() {1.5, 2, Double.NaN}, New Double() {7, 8, 9}})
        Dim opener As New MelnevikOpener()
        Dim opened As MelnevikOpenEventArgs = Nothing
        AddHandler opener.MelnevikOpen, Sub(sender, e) opened = e

        Dim bix As BIX_pp = opener.Open(path)

        Assert.Equal(2, bix.RecordingDefinition.DataItemCollection.Count)
        Assert.Equal("heat", bix.RecordingDefinition.DataItemCollection(1).Name)
        ' Index 2 is the third day, the one where yield was left out, so its single item must be
        ' heat's 9.
        Assert.Equal(3, bix.RecordSet.Count)
        Assert.Equal(1, bix.RecordSet(2).ItemCollection.Count)
        Assert.Equal(9.0, bix.RecordSet(2).ItemCollection(0).Value2)
        Assert.Same(bix, opened.BIX_pp)
        ' The event's Uri is built from the same path string that was passed to Open.
        Assert.Equal(New Uri(path), opened.Uri)
        ' The file is closed again, so it can be opened for writing alone.
        IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
    End Sub

    <Fact>
    Public Sub OpenRejectsAFileThatBreaksTheSchema()
        ' The extra text lands inside Farm after its Name, and Open is expected to refuse the
        ' whole file with an InvalidOperationException.
        Dim path As String = WriteBix({"yield"}, {New Double() {1}}, "<Acreage>3</Acreage>")
        Assert.Throws(Of InvalidOperationException)(Function() New MelnevikOpener().Open(path))
    End Sub

    <Fact>
    Public Sub DataArrayKeepsMissingValuesApartAndWritesThemAsStars()
        ' NaN marks a missing value; it is reported by DataExisted, still reads back as NaN and is
        ' written as a star between space-separated numbers.
        Dim values As New DataArray(New Double() {1.5, Double.NaN, 3})
        Assert.False(values.DataExisted(1))
        Assert.True(Double.IsNaN(values(1)))
        Assert.Equal("1.5 * 3", values.SerializedString)

        ' After MissingDataValue is set to 0, parsing "* 4" gives two entries, and the starred one
        ' reads back as 0 rather than NaN.
        values.MissingDataValue = 0
        values.SerializedString = "* 4"
        Assert.Equal(2, values.Count)
        Assert.False(values.DataExisted(0))
        Assert.Equal(0.0, values(0))
        Assert.Equal(4.0, values(1))

        ' An empty array serialized and read back leaves no entries, so the two entries from
        ' before are dropped.
        values.SerializedString = New DataArray(0).SerializedString
        Assert.Equal(0, values.Count)
    End Sub

    <Fact>
    Public Sub InterpolationFillsTheGapsOfASeries()
        Dim partition As New PartitionAlgorithm()
        partition.InterpolationCollection = SeriesWithGaps()
        partition.Interpolate()
        Assert.Equal(New Double() {4, 5, 5, 5, 7, 3, 3}, Values(partition.InterpolationCollection))

        Dim twoPoint As New TwoPointInteroplationAlgorithm()
        twoPoint.InterpolationCollection = SeriesWithGaps()
        twoPoint.Interpolate()
        ' Two-point filling runs straight lines between the known neighbours: from 4 to 10 over
        ' three steps adds 2 each, giving 6 and 8; from 7 to 3 over two steps gives 5.
        Assert.Equal(New Double() {4, 6, 8, 10, 7, 5, 3}, Values(twoPoint.InterpolationCollection))

        ' Search and removal go by the current values.
        Dim series As InterpolationCollection = twoPoint.InterpolationCollection
        Assert.True(series.Contains(10))
        ' Searching for 3 from index 2 finds it only at the last place, index 6.
        Assert.Equal(6, series.IndexOf(3, 2))
        ' Remove takes a value, not an index; 7 sits at index 4, so the six values after it close
        ' up.
        series.Remove(7)
        Assert.Equal(New Double() {4, 6, 8, 10, 5, 3}, Values(series))
    End Sub

    ' 4, gap, gap, 10, 7, gap, 3
    Private Shared Function SeriesWithGaps() As InterpolationCollection
        Dim series As New InterpolationCollection()
        ' Add without an argument appends a gap for the interpolators to fill.
        series.Add(4) : series.Add() : series.Add() : series.Add(10) : series.Add(7) : series.Add() : series.Add(3)
        Return series
    End Function

    Private Shared Function Values(ByVal series As InterpolationCollection) As Double()
        Dim result(series.Count - 1) As Double
        For i As Integer = 0 To series.Count - 1
            result(i) = series(i)
        Next
        Return result
    End Function

    <Fact>
    Public Sub DepthFirstTraversalRaisesEachNodeBeforeItsChildren()
        ' The second record leaves out item b, so the traversal should meet two items in the first
        ' record and one in the second.
        Dim bix As BIX_pp = New MelnevikOpener().Open(WriteBix({"a", "b"}, {New Double() {1, 2}, New Double() {3, Double.NaN}}))
        Dim visits As New List(Of String)
        Dim handler As DepthFirstTraversalDelegate = _
            Sub(node, parent, context) visits.Add(node.GetType().Name & "<" & If(parent Is Nothing, CStr(context), parent.GetType().Name))
        ' The traversal events are shared by each type, not per instance, so every handler is
        ' removed in Finally; otherwise it would keep logging in later tests, which this assembly
        ' runs one at a time.
        AddHandler BIX_pp.DepthFirstTraversalEvent, handler
        AddHandler Farm.DepthFirstTraversalEvent, handler
        AddHandler RecordingDefinition.DepthFirstTraversalEvent, handler
        AddHandler DataItem.DepthFirstTraversalEvent, handler
        AddHandler RecordSet.DepthFirstTraversalEvent, handler
        AddHandler Record.DepthFirstTraversalEvent, handler
        AddHandler Item.DepthFirstTraversalEvent, handler
        Try
            bix.DepthFirstTraversal(Nothing, "top")
        Finally
            RemoveHandler BIX_pp.DepthFirstTraversalEvent, handler
            RemoveHandler Farm.DepthFirstTraversalEvent, handler
            RemoveHandler RecordingDefinition.DepthFirstTraversalEvent, handler
            RemoveHandler DataItem.DepthFirstTraversalEvent, handler
            RemoveHandler RecordSet.DepthFirstTraversalEvent, handler
            RemoveHandler Record.DepthFirstTraversalEvent, handler
            RemoveHandler Item.DepthFirstTraversalEvent, handler
        End Try

        ' Each node comes before its children, and the data items are finished before RecordSet
        ' starts.
        Assert.Equal(New String() {"BIX_pp<top", "Farm<BIX_pp", "RecordingDefinition<BIX_pp", "DataItem<RecordingDefinition", _
            "DataItem<RecordingDefinition", "RecordSet<BIX_pp", "Record<RecordSet", "Item<Record", "Item<Record", _
            "Record<RecordSet", "Item<Record"}, visits)
    End Sub

    Private Class TwoPageWizard
        Inherits Lanmerel.Wizard.Wizard

        ''' <summary>
        ''' Second is a writable field, unlike First, so a test can put another page there before
        ''' the dialog calls AddPages.
        ''' </summary>
        Public ReadOnly First As New WizardPage
        Public Second As New WizardPage
        ''' <summary>
        ''' Counts PerformFinish calls, so a test can tell Finish from Cancel.
        ''' </summary>
        Public Finished As Integer

        Public Overrides Sub AddPages()
            First.Title = "first"
            AddPage(First)
            AddPage(Second)
        End Sub

        Public Overrides Function PerformFinish() As Boolean
            Finished += 1
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Searches the dialog's whole control tree by name and takes the first match; no match makes
    ''' the index on the empty result throw.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal dialog As WizardDialog, ByVal name As String) As T
        Return CType(dialog.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub WizardDialogWalksItsPagesToFinishOrCancel()
        Dim wizard As New TwoPageWizard()
        wizard.WizardVisitor = New WizardVisitor()
        Dim flips As New List(Of String)
        ' Logs whether the flip event hands over the same visitor that was set on the wizard.
        AddHandler wizard.First.NextFlipped, Sub(sender, e) flips.Add("next " & (e.WizardVisitor Is wizard.WizardVisitor))
        AddHandler wizard.First.PreviousFlipped, Sub(sender, e) flips.Add("back")
        Using dialog As New WizardDialog(wizard)
            dialog.Show()
            Dim backButton = Find(Of Button)(dialog, "backButton"), nextButton = Find(Of Button)(dialog, "nextButton")
            Dim finishButton = Find(Of Button)(dialog, "finishButton")
            Assert.Equal("first", Find(Of Label)(dialog, "titleLabel").Text)
            ' Next stays off until the page reports itself complete.
            Assert.False(nextButton.Enabled)

            wizard.First.ErrorMessage = "no file"
            ' Only the start of the label is checked, so the message label may show more than the
            ' error text.
            Assert.StartsWith("no file", Find(Of Label)(dialog, "messageLabel").Text)
            wizard.First.ErrorMessage = Nothing
            wizard.First.SetPageComplete(True)
            Assert.True(nextButton.Enabled)
            Assert.False(finishButton.Enabled)

            nextButton.PerformClick()
            ' And evaluates both sides, so both pages' Visible values are read on every check.
            Assert.True(wizard.Second.Visible And Not wizard.First.Visible)
            backButton.PerformClick()
            Assert.True(wizard.First.Visible And Not wizard.Second.Visible)
            nextButton.PerformClick()
            wizard.Second.SetPageComplete(True)
            finishButton.PerformClick()

            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal(1, wizard.Finished)
            ' Next is clicked twice from the first page, yet the test expects just these two
            ' entries from the first page's events.
            Assert.Equal(New String() {"next True", "back"}, flips)
        End Using

        Dim cancelled As New TwoPageWizard()
        Using dialog As New WizardDialog(cancelled)
            dialog.Show()
            ' The dialog's cancel button goes by the name cancelButton2.
            Find(Of Button)(dialog, "cancelButton2").PerformClick()
            Assert.Equal(DialogResult.Cancel, dialog.DialogResult)
            Assert.Equal(0, cancelled.Finished)
        End Using

        ' A modal dialog stays open while the wizard refuses to cancel.
        Dim vetoing As New VetoingWizard()
        ' ShowDialog blocks in its own message loop, so a 50 ms form timer clicks Cancel from
        ' inside that loop; the first click is refused and the second closes the dialog, which
        ' gives the count of 2.
        Using dialog As New WizardDialog(vetoing), timer As New Timer()
            timer.Interval = 50
            AddHandler timer.Tick, Sub(sender, e) Find(Of Button)(dialog, "cancelButton2").PerformClick()
            timer.Start()
            Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
            Assert.Equal(2, vetoing.Cancels)
        End Using
    End Sub

    ''' <summary>
    ''' Refuses the first cancel and allows the next.
    ''' </summary>
    Private Class VetoingWizard
        Inherits TwoPageWizard
        Implements IWizard

        Public Cancels As Integer

        ''' <summary>
        ''' This method takes over IWizard.PerformCancel under another name; the first call returns
        ''' False because 1 is not above 1, and every later call returns True.
        ''' </summary>
        Public Function RefuseOnce() As Boolean Implements IWizard.PerformCancel
            Cancels += 1
            Return Cancels > 1
        End Function
    End Class

    <Fact>
    Public Sub TargetPageKeepsItsFactorsAndChoiceWhenTurnedToAgain()
        Dim wizard As New TwoPageWizard()
        Dim data As New Lanmerel.BixAnalyzer.AnalyzedData()
        data.BIX_pp = New MelnevikOpener().Open(WriteBix({"yield", "heat"}, {New Double() {1, 2}, New Double() {3, 4}}))
        wizard.WizardVisitor = data
        ' The page is swapped in before the dialog exists, so AddPages adds the target page as the
        ' second page.
        wizard.Second = New Lanmerel.BixAnalyzer.EODWizard.TargetFactorPage()
        Using dialog As New WizardDialog(wizard)
            dialog.Show()
            wizard.First.SetPageComplete(True)
            Find(Of Button)(dialog, "nextButton").PerformClick()
            Dim factors As ComboBox = Find(Of ComboBox)(dialog, "dataItemComboBox")
            ' Index 1 is the second data item, heat.
            factors.SelectedIndex = 1
            Find(Of Button)(dialog, "backButton").PerformClick()
            Find(Of Button)(dialog, "nextButton").PerformClick()

            ' After turning back and forward again the list still has two entries, so the items
            ' are not added a second time, and the choice stays both in the combo box and as the
            ' data's TargetFactor.
            Assert.Equal(2, factors.Items.Count)
            Assert.Same(data.AllFactor(1), factors.SelectedItem)
            Assert.Same(data.AllFactor(1), data.TargetFactor)
        End Using
    End Sub

End Class
