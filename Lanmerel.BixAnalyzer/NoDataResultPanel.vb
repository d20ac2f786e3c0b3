Option Explicit On 
Option Strict On

''' <summary>
''' Result panel with no controls and no Initialize override of its own.
''' </summary>
Public Class NoDataResultPanel
    Inherits ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub
End Class
