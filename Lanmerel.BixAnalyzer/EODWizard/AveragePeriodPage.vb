' Lets the wizard user set the lag and averaging-window limits for the search. When the page is
' shown, it takes the shared AnalyzedData from the flip event, caps the three spinners at one less
' than the first factor's record count, and loads the stored values. Each spinner change then
' writes straight back into that same object.
Imports Lanmerel.Wizard

Namespace EODWizard
Public Class AveragePeriodPage

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加
    End Sub

    Private parameter As AnalyzedData

    ''' <summary>
    ''' Runs each time the page is flipped to. The Maximum values are set before the Values, so a
    ''' stored value is checked against the new cap; with 100 records every spinner tops out at 99.
    ''' </summary>
    Private Sub AveragePeriodPage_NextFlipped(ByVal sender As Object, ByVal e As Wizard.FlipEventArgs) Handles Me.NextFlipped
        Me.parameter = DirectCast(e.WizardVisitor, AnalyzedData)
        Dim limit As Integer = Me.parameter.AllFactor(0).Record.Count()
        Me.maxReturnUpDown.Maximum = limit - 1
        Me.maxTermUpDown.Maximum = limit - 1
        Me.minReturnUpDown.Maximum = limit - 1
        Me.maxReturnUpDown.Value = Me.parameter.MaxReturnDays
        Me.maxTermUpDown.Value = Me.parameter.MaxAverageTerm
        Me.minReturnUpDown.Value = Me.parameter.MinReturnDays
        Me.UpdateStatus(Nothing)
    End Sub

    Private Sub maxReturnUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maxReturnUpDown.ValueChanged
        ' Ignores ValueChanged events raised before NextFlipped has supplied the data object.
        If IsNothing(Me.parameter) Then Return
        Me.parameter.MaxReturnDays = Int(Me.maxReturnUpDown.Value)
    End Sub

    Private Sub maxTermUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maxTermUpDown.ValueChanged
        If IsNothing(Me.parameter) Then Return
        Me.parameter.MaxAverageTerm = Int(Me.maxTermUpDown.Value)
    End Sub

    Private Sub minReturnUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles minReturnUpDown.ValueChanged
        If IsNothing(Me.parameter) Then Return
        Me.parameter.MinReturnDays = Int(Me.minReturnUpDown.Value)
    End Sub

    ''' <summary>
    ''' Passing Nothing clears the error and marks the page complete; any message keeps the page
    ''' incomplete.
    ''' </summary>
    Private Sub UpdateStatus(ByVal message As String)
        Me.ErrorMessage = message
        Me.SetPageComplete(message Is Nothing)
    End Sub
End Class
End Namespace
