' Shows the target factor's name in a text box when the result panel initializes.
Imports Lanmerel.Melnevik.Schema30

Public Class InformationPanel
    Inherits ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化を InitializeComponent() 呼び出しの後で追加します。
    End Sub

    Protected Overrides Sub Initialize()
        Me.targetFactorTextBox.Text = Me.AnalyzedData.TargetFactor.Name
    End Sub
End Class
