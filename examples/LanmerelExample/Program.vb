Imports Lanmerel.Melnevik
Imports Lanmerel.Melnevik.Schema30
Imports Lanmerel.Wizard
Imports Lanmerel.BixAnalyzer

''' <summary>
''' Shows what the Lanmerel library offers a host: a BIX-pp file opened and walked depth first, the
''' gaps of its first data item interpolated, and a wizard of the program's EOD pages.
''' Usage: LanmerelExample.exe file.xml
''' </summary>
Module Program

    ''' <summary>
    ''' Windows Forms dialogs need a single-threaded apartment, and Main ends by showing one.
    ''' </summary>
    <STAThread()> _
    Sub Main(ByVal args As String())
        Dim opener As New MelnevikOpener()
        AddHandler opener.MelnevikOpen, Sub(sender, e) Console.WriteLine("MelnevikOpen: " & e.Uri.ToString())
        ' The file path comes from the first argument, so running without one fails here with an
        ' index error.
        Dim bix As BIX_pp = opener.Open(IO.Path.GetFullPath(args(0)))

        ' Every schema class raises its own shared event for each of its nodes.
        Dim counts As New SortedDictionary(Of String, Integer)
        ' A kind seen for the first time starts from 0, so a class with three visited nodes ends
        ' with a count of 3.
        Dim count As DepthFirstTraversalDelegate = Sub(node, parent, context)
                                                       Dim kind As String = node.GetType().Name
                                                       counts(kind) = If(counts.ContainsKey(kind), counts(kind), 0) + 1
                                                   End Sub
        For Each schemaClass As Type In GetType(BIX_pp).Assembly.GetTypes()
            Dim traversal As Reflection.EventInfo = schemaClass.GetEvent("DepthFirstTraversalEvent")
            ' The events are Shared, so the handler is attached with a Nothing target. The
            ' namespace check keeps other classes that declare an event of the same name out of
            ' the count.
            If schemaClass.Namespace = GetType(BIX_pp).Namespace AndAlso traversal IsNot Nothing Then traversal.AddEventHandler(Nothing, count)
        Next
        ' The root is passed Nothing as its parent, and each child then receives the node that
        ' visited it.
        bix.DepthFirstTraversal(Nothing, Nothing)
        For Each kind As KeyValuePair(Of String, Integer) In counts
            Console.WriteLine("{0}: {1}", kind.Key, kind.Value)
        Next

        Dim item As DataItem = bix.RecordingDefinition.DataItemCollection(0)
        ' Each algorithm gets a fresh Factor and its own series, so the second result does not
        ' start from values the first one filled in.
        Console.WriteLine("{0} by {1}: {2}", item.Name, "partition", Interpolated(New Factor(bix, item).Record, New PartitionAlgorithm()))
        Console.WriteLine("{0} by {1}: {2}", item.Name, "two points", Interpolated(New Factor(bix, item).Record, New TwoPointInteroplationAlgorithm()))

        Application.EnableVisualStyles()
        Dim wizard As New ExampleWizard()
        wizard.WindowTitle = "Lanmerel wizard"
        wizard.WizardVisitor = New AnalyzedData()
        Using dialog As New WizardDialog(wizard)
            dialog.ShowDialog()
        End Using
    End Sub

    ' Days without a value go in as gaps.
    Private Function Interpolated(ByVal days As Lanmerel.Collections.DataArray, ByVal algorithm As InterpolationAlgorithm) As String
        Dim series As New InterpolationCollection()
        For day As Integer = 0 To days.Count - 1
            If days.DataExisted(day) Then series.Add(days(day)) Else series.Add()
        Next
        algorithm.InterpolationCollection = series
        ' The result is read back from series itself, so the algorithm must fill the gaps in the
        ' collection it was given.
        algorithm.Interpolate()
        Dim values(series.Count - 1) As String
        For day As Integer = 0 To series.Count - 1
            ' With "0.##", 2.345 prints as "2.35" and 3 prints as "3".
            values(day) = series(day).ToString("0.##")
        Next
        Return String.Join(" ", values)
    End Function

    Private Class ExampleWizard
        Inherits Wizard

        ''' <summary>
        ''' The pages are added in this order, which is the order the wizard steps through them.
        ''' </summary>
        Public Overrides Sub AddPages()
            AddPage(New EODWizard.OpenMelnevikPage())
            AddPage(New EODWizard.TargetFactorPage())
            AddPage(New EODWizard.AveragePeriodPage())
        End Sub

        Public Overrides Function PerformFinish() As Boolean
            ' The cast relies on Main having set WizardVisitor to an AnalyzedData. Any other
            ' visitor type throws here.
            Dim data As AnalyzedData = CType(WizardVisitor, AnalyzedData)
            Console.WriteLine("target: {0}, return days {1} to {2}, averaging up to {3} days", _
                data.TargetFactor.Name, data.MinReturnDays, data.MaxReturnDays, data.MaxAverageTerm)
            Return True
        End Function
    End Class

End Module
