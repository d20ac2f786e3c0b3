' Lets the user choose the target factor from the data items of the file loaded on an earlier
' page, and previews its record in a chart. Each time the page is flipped to, it takes the shared
' AnalyzedData, builds the factor list once, binds it to the combo box and reselects any earlier
' target. Choosing an item writes it to TargetFactor and completes the page.
Imports Lanmerel.Wizard
Imports Lanmerel.Melnevik.Schema30

Namespace EODWizard

    Public Class TargetFactorPage
        Inherits Lanmerel.Wizard.WizardPage

        Private parameter As AnalyzedData

        Private Sub TargetFactorPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Description = "探索の対象となる目的変数を決定"
        End Sub

        Private Sub dataItemComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.SelectedIndexChanged
            Try
                Me.DataArrayChartPanel1.Visible = True
                ' If nothing is selected or the page was never flipped to, the next lines throw,
                ' and the catch below leaves the page incomplete.
                Dim selectedFactor As Factor = Me.dataItemComboBox.SelectedItem
                Me.parameter.TargetFactor = selectedFactor
                Me.DataArrayChartPanel1.DataArray = selectedFactor.Record
                Me.DataArrayChartPanel1.VerticalAxisTitle = selectedFactor.Unit
                Me.SetPageComplete(True)
            Catch ex As Exception
                Console.WriteLine(ex)
                Me.SetPageComplete(False)
            End Try
        End Sub

        ''' <summary>
        ''' The hint shows only while the combo box has focus.
        ''' </summary>
        Private Sub dataItemComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.GotFocus
            Me.SetMessage("探索の対象となる目的変数を選択します", MessageType.TYPE_INFORMATION)
        End Sub

        Private Sub dataItemComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.LostFocus
            Me.SetMessage(Nothing)
        End Sub

        Private Sub TargetFactorPage_NextFlipped(ByVal sender As Object, ByVal e As Lanmerel.Wizard.FlipEventArgs) Handles MyBase.NextFlipped

            ' Parameter is set before binding, so selection events raised by the binding already
            ' find it.
            Me.parameter = e.WizardVisitor

            ' The list is built only once per AnalyzedData. Later flips reuse the same Factor
            ' objects.
            If parameter.AllFactor Is Nothing Then
                Dim melnevikData As BIX_pp = parameter.BIX_pp
                Dim dataItems As DataItemCollection = melnevikData.RecordingDefinition.DataItemCollection
                Dim allFactor As FactorCollection = New FactorCollection()
                For Each item As DataItem In dataItems
                    ' This makes one Factor per DataItem, in collection order.
                    allFactor.Add(New Factor(melnevikData, item))
                Next
                parameter.AllFactor = allFactor
            End If

            ' Redrawing is held off until EndUpdate, while the list is rebound and reselected.
            Me.dataItemComboBox.BeginUpdate()

            Dim items As ComboBox.ObjectCollection = Me.dataItemComboBox.Items
            ' A bound list keeps its items, and binding the same factors again changes nothing.
            If Me.dataItemComboBox.DataSource Is Nothing Then items.Clear()
            Me.dataItemComboBox.DataSource = parameter.AllFactor

            ' The earlier target is matched by Index, so it is found even if it is not the same
            ' object as the list entry.
            If Not parameter.TargetFactor Is Nothing Then
                For Each candidate As Factor In parameter.AllFactor
                    If candidate.Index = parameter.TargetFactor.Index Then
                        Me.dataItemComboBox.SelectedItem = candidate
                        Exit For
                    End If
                Next
            End If

            Me.dataItemComboBox.EndUpdate()

        End Sub

    End Class

End Namespace
