Option Explicit On 
Option Strict On

''' <summary>
''' Adds no controls or behaviour beyond NoDataResultPanel.
''' </summary>
Public Class NoDataSelectedFactorsPanel
    Inherits NoDataResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub
End Class
