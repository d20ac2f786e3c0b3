Imports Lanmerel.BixAnalyzer

''' <summary>
''' The result tabs, each fed the way UpdatePanels feeds it: by setting AnalyzedData to the result
''' of a real EOD search and stepwise selection.
''' </summary>
Public Class ResultPanelTests

    <Fact>
    Public Sub R2ChartPanelDrawsTheSelectedFactorsR2RAndSignAtItsLagAndPeriod()
        Dim data As AnalyzedData = Searched()
        Dim heat As Factor = data.AllFactor(2)
        ' The panel is placed on a shown form before it receives AnalyzedData.
        Using form As New Form(), panel As New R2ChartPanel()
            form.Controls.Add(panel)
            form.Show()
            panel.AnalyzedData = data
            ' Choosing heat in the list is what fills the chart and the table below.
            Find(Of ListBox)(panel).SelectedItem = heat

            Dim grid As OlectraChart3D.Chart3DData = Find(Of AxOlectraChart3D.AxChart3D)(panel).ChartGroups.Item(1).ElevationData
            ' The grid is sized like heat's RMatrix, 9 by 6, but its indexes start at 1.
            Assert.Equal(9, grid.RowCount)
            Assert.Equal(6, grid.ColumnCount)
            ' RMatrix(3, 3) is the lag-3, term-4 cell, which is grid cell (4, 4).
            Dim best As Double = heat.RMatrix(3, 3)
            Assert.Equal(heat.MaxR2, grid.get_Value(4, 4), 12)
            ' The default chart type plots r squared.
            Assert.Equal(best * best, grid.get_Value(4, 4))

            Dim chartType As ComboBox = Find(Of ComboBox)(panel)
            ' Index 1 plots r itself, and index 2 plots only the sign as -1 or 1 for every cell.
            chartType.SelectedIndex = 1
            Assert.Equal(best, grid.get_Value(4, 4))
            chartType.SelectedIndex = 2
            For row As Integer = 0 To 8
                For column As Integer = 0 To 5
                    Assert.Equal(If(heat.RMatrix(row, column) < 0, -1.0, 1.0), grid.get_Value(row + 1, column + 1))
                Next
            Next

            Dim table As SourceGrid2.Grid = Find(Of SourceGrid2.Grid)(panel)
            ' Rows 1, 3, 5 and 7 of the first column hold lag, term, MaxR2 and sign.
            Assert.Equal("3日", table(1, 0).Value)
            Assert.Equal("4日間", table(3, 0).Value)
            Assert.Equal(heat.MaxR2, table(5, 0).Value)
            Assert.Equal("-", table(7, 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub GridAndInformationTabsShowEachFactorsResultSelectionAndTarget()
        Dim data As AnalyzedData = Searched()

        Using panel As New EODResultGridPanel()
            panel.AnalyzedData = data
            Dim grid As SourceGrid2.Grid = Find(Of SourceGrid2.Grid)(panel)
            ' One header row plus one row per factor gives four rows.
            Assert.Equal(4, grid.RowsCount)
            For r As Integer = 0 To 2
                Dim factor As Factor = data.AllFactor(r)
                Assert.Equal(New Object() {factor.Name, factor.ReturnDays, factor.AverageTerm, factor.MaxR2, If(factor.IsPositiveCorrelation, "+", "-")}, _
                    New Object() {grid(r + 1, 0).Value, grid(r + 1, 1).Value, grid(r + 1, 2).Value, grid(r + 1, 3).Value, grid(r + 1, 4).Value})
            Next
            ' F1, the target, shows "+" and F3, heat, shows "-".
            Assert.Equal("+", grid(1, 4).Value)
            Assert.Equal("-", grid(3, 4).Value)
        End Using

        Using panel As New SelectedFactorsPanel()
            panel.AnalyzedData = data
            Dim grid As SourceGrid2.Grid = Find(Of SourceGrid2.Grid)(panel)
            ' A header plus the single selected factor, F3.
            Assert.Equal(2, grid.RowsCount)
            Assert.Equal(New Object() {"F3", 3, 4, data.AllFactor(2).MaxR2, "-"}, _
                New Object() {grid(1, 0).Value, grid(1, 1).Value, grid(1, 2).Value, grid(1, 3).Value, grid(1, 4).Value})
            ' Reassigning data whose selection is Nothing must clear the old rows, leaving only
            ' the header.
            data.SelectedFactor = Nothing
            panel.AnalyzedData = data
            Assert.Equal(1, grid.RowsCount)
        End Using

        ' The result form's tab drops the earlier selection too.
        Using form As New ResultForm(Searched())
            form.AnalyzedData = data
            Assert.Equal(1, Find(Of SourceGrid2.Grid)(Find(Of SelectedFactorsPanel)(form)).RowsCount)
        End Using

        Using panel As New InformationPanel()
            panel.AnalyzedData = data
            ' The text box shows the target factor's name.
            Assert.Equal("F1", Find(Of TextBox)(panel).Text)
        End Using
    End Sub

End Class
