Partial Class ResultPanel
    Inherits System.Windows.Forms.UserControl

#Region "Component Designer generated code "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'ResultPanel
        '
        Me.Name = "ResultPanel"
        Me.Size = New System.Drawing.Size(240, 256)

    End Sub

    'UserControl はコンポーネント コンストラクタをオーバーライドして、
    'コンポーネント一覧をクリーンアップするために dispose を上書きします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
