''' <summary>
''' A list box next to a chart panel, laid out by the designer.
''' </summary>
Public Class AveragePanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

End Class
