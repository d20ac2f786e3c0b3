' Runs an analysis setup wizard that records the user's choices into the shared AnalyzedData
' object. On load it builds the factor list if none exists yet. The first page picks the target
' factor, and the Next button stays disabled until a factor is selected. The period page keeps
' three day counts and redraws two chart ranges whenever one of them changes. The last page sets
' the current-day flag on every factor except the target, so it relies on the target having been
' stored when the first page closed.
Imports Lanmerel.BixAnalyzer.PresenterController
Imports Lanmerel.Melnevik
Imports Lanmerel.Melnevik.Schema30
Imports OlectraChart2D
Imports OlectraChart2D.ChartElement

Namespace EODWizard
Public Class EODWizard
    Inherits AnalyzeWizardForm

    Public Sub New()
        MyBase.New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Wizard_Load reads AnalyzedData straight away, so it must be assigned before the form loads;
    ''' this constructor does that.
    ''' </summary>
    Public Sub New(ByVal data As AnalyzedData)
        Me.New()
        Me.AnalyzedData = data
    End Sub

#Region "ファクタの初期化"
    Private Sub Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wizard.Load
        ' The factor list is built only once per AnalyzedData, so reopening the wizard on the same
        ' data keeps earlier factors and their UseCurrentDay flags.
        If AnalyzedData.AllFactor Is Nothing Then
            Dim bix As BIX_pp = AnalyzedData.BIX_pp
            Dim diColl As DataItemCollection = bix.RecordingDefinition.DataItemCollection
            Dim factors As New FactorCollection()
            For Each di As DataItem In diColl
                factors.Add(New Factor(bix, di))
            Next
            AnalyzedData.AllFactor = factors
        End If

        FactorComboBox.BeginUpdate()
        FactorComboBox.DataSource = AnalyzedData.AllFactor
        If AnalyzedData.TargetFactor IsNot Nothing Then
            ' The match is made by Index so that the combo box selects the instance held in
            ' AllFactor.
            FactorComboBox.SelectedItem = AnalyzedData.AllFactor.GetFactorByIndex(AnalyzedData.TargetFactor.Index)
        End If
        FactorComboBox.EndUpdate()

        minReturnUpDown.Value = AnalyzedData.MinReturnDays
        maxTermUpDown.Value = AnalyzedData.MaxAverageTerm
        maxReturnUpDown.Value = AnalyzedData.MaxReturnDays
        ' Day limits come from the first factor's record count, so AllFactor needs at least one
        ' item; for example, 250 records give a maximum of 249.
        maxReturnUpDown.Maximum = AnalyzedData.AllFactor(0).Record.Count - 1
        maxTermUpDown.Maximum = AnalyzedData.AllFactor(0).Record.Count - 1
    End Sub
#End Region


#Region "目的変数決定ページ"
    Private Sub FactorComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FactorComboBox.SelectedValueChanged
        Try
            Dim factor As Factor = DirectCast(FactorComboBox.SelectedItem, Factor)
            ' Next is disabled while nothing is selected, which keeps TargetFactor from being
            ' stored as Nothing.
            If factor Is Nothing Then
                FactorChartPanel.Visible = False
                Wizard.NextEnabled = False
                errorProvider.SetError(FactorComboBox, "目的変数を選択してください。")
            Else
                FactorChartPanel.Visible = True
                FactorChartPanel.DataArray = factor.Record
                FactorChartPanel.VerticalAxisTitle = factor.Unit
                Wizard.NextEnabled = True
                errorProvider.SetError(FactorComboBox, "")
            End If
        Catch ex As System.Exception
            Console.WriteLine(ex)
            ' If the selection fails, Next is disabled so the wizard cannot move on with an
            ' unusable target.
            Wizard.NextEnabled = False
            errorProvider.SetError(FactorComboBox, "")
        End Try
    End Sub
#Region "TargetFactorPage.CloseFromNext ハンドラ"
    Private Sub TargetFactorPage_CloseFromNext(ByVal sender As Object, ByVal e As Gui.Wizard.PageEventArgs) Handles TargetFactorPage.CloseFromNext
        AnalyzedData.TargetFactor = DirectCast(FactorComboBox.SelectedItem, Factor)
    End Sub
#End Region

#End Region

#Region "平均期間決定ページ"
#Region "グラフの更新"
    Private Sub PeriodUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maxReturnUpDown.ValueChanged, minReturnUpDown.ValueChanged, maxTermUpDown.ValueChanged
        UpdateAverageChart()
    End Sub
#End Region
#Region "AveragePeriodPage.CloseFromPreviousハンドラ"
    ''' <summary>
    ''' Values are saved when leaving in either direction, so going back and returning keeps what
    ''' the user entered.
    ''' </summary>
    Private Sub AveragePeriodPage_Close(ByVal sender As Object, ByVal e As Gui.Wizard.PageEventArgs) Handles AveragePeriodPage.CloseFromBack, AveragePeriodPage.CloseFromNext
        AnalyzedData.MaxReturnDays = CType(maxReturnUpDown.Value, Integer)
        AnalyzedData.MinReturnDays = CType(minReturnUpDown.Value, Integer)
        AnalyzedData.MaxAverageTerm = CType(maxTermUpDown.Value, Integer)
    End Sub
#End Region

    Private Sub AveragePeriodPage_Show(ByVal sender As Object, ByVal e As System.EventArgs) Handles AveragePeriodPage.ShowFromBack, AveragePeriodPage.ShowFromNext
        UpdateAverageChart()
    End Sub

    Private Sub UpdateAverageChart()
        ' Capping the minimum at the current maximum keeps the minimum no larger than the maximum;
        ' lowering Maximum below the current value also pulls that value down.
        minReturnUpDown.Maximum = maxReturnUpDown.Value
        Try
            ' Day counts are negated so the ranges are drawn to the left of day zero; for example,
            ' min 5, max 20 and term 10 give series 2 from -5 to -20 and series 1 from -5 to -30.
            Chart2D.ChartGroups.Item(1).Data.set_x(2, 1, CDbl(-minReturnUpDown.Value))
            Chart2D.ChartGroups.Item(1).Data.set_x(2, 2, CDbl(-maxReturnUpDown.Value))
            Chart2D.ChartGroups.Item(1).Data.set_x(1, 1, CDbl(-minReturnUpDown.Value))
            ' Series 1 ends at -(max + term) only when the target has more records than that sum;
            ' otherwise its end is taken from the record count.
            If AnalyzedData.TargetFactor.Record.Count > maxReturnUpDown.Value + maxTermUpDown.Value Then
                Chart2D.ChartGroups.Item(1).Data.set_x(1, 2, CInt(-(maxReturnUpDown.Value + maxTermUpDown.Value)))
            Else
                Chart2D.ChartGroups.Item(1).Data.set_x(1, 2, -AnalyzedData.TargetFactor.Record.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "当日データを使用する要素の設定"
    Private Sub CurrentDayPage_Show(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrentDayPage.ShowFromBack, CurrentDayPage.ShowFromNext
        currentDayListBox.BeginUpdate()
        currentDayListBox.Items.Clear()
        Dim index As Integer
        Dim targetIndex As Object = AnalyzedData.TargetFactor.Index
        For Each factor As Factor In AnalyzedData.AllFactor
            ' The target factor is left out of the list so it cannot be flagged to use current-day
            ' data.
            If targetIndex <> factor.Index Then
                index = currentDayListBox.Items.Add(factor)
                currentDayListBox.SetItemChecked(index, factor.UseCurrentDay)
            End If
        Next
        currentDayListBox.EndUpdate()
        ' This page shows adjacent ranges: series 1 runs from -min to -max and series 2 from -max
        ' to -(max + term); for example, 5, 20 and 10 give -5 to -20 and -20 to -30.
        Chart2D.ChartGroups.Item(1).Data.set_x(1, 2, CType(-maxReturnUpDown.Value, Double))
        Chart2D.ChartGroups.Item(1).Data.set_x(2, 1, CType(-maxReturnUpDown.Value, Double))
        Chart2D.ChartGroups.Item(1).Data.set_x(2, 2, CDbl(-(maxReturnUpDown.Value + maxTermUpDown.Value)))
        Chart2D.ChartGroups.Item(1).Data.set_x(1, 1, CDbl(-minReturnUpDown.Value))
    End Sub

    ''' <summary>
    ''' The flags are written on both Back and Next, so the checked state survives moving between
    ''' pages.
    ''' </summary>
    Private Sub CurrentDayPage_Close(ByVal sender As Object, ByVal e As Gui.Wizard.PageEventArgs) Handles CurrentDayPage.CloseFromBack, CurrentDayPage.CloseFromNext
        ' Every listed factor is reset first, so an unchecked one stops using current-day data.
        For Each factor As Factor In currentDayListBox.Items
            factor.UseCurrentDay = False
        Next
        For Each factor As Factor In currentDayListBox.CheckedItems
            factor.UseCurrentDay = True
        Next
    End Sub
#End Region
End Class
End Namespace
