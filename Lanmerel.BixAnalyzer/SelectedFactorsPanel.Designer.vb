Partial Class SelectedFactorsPanel
    Inherits ResultPanel

#Region " Windows フォーム デザイナで生成されたコード "

    'コンポーネント初期化で、Windows フォーム デザイナに必要なプロシージャです。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Private WithEvents Grid As SourceGrid2.Grid
    Private components As System.ComponentModel.IContainer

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Grid = New SourceGrid2.Grid
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AutoSizeMinHeight = 10
        Me.Grid.AutoSizeMinWidth = 10
        Me.Grid.AutoStretchColumnsToFitWidth = True
        Me.Grid.AutoStretchRowsToFitHeight = False
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ContextMenuStyle = SourceGrid2.ContextMenuStyle.None
        Me.Grid.CustomSort = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.GridToolTipActive = True
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(456, 368)
        Me.Grid.SpecialKeys = SourceGrid2.GridSpecialKeys.Default
        Me.Grid.TabIndex = 2
        '
        'SelectedFactorsPanel
        '
        Me.Controls.Add(Me.Grid)
        Me.DockPadding.All = 4
        Me.Name = "SelectedFactorsPanel"
        Me.Size = New System.Drawing.Size(464, 376)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
