Option Explicit On 
Option Strict On

Partial Class EODResultGridPanel
    Inherits ResultPanel

    'UserControl はコンポーネント一覧をクリーンアップするために Dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必要な部分
    Private components As System.ComponentModel.IContainer

    Private WithEvents Grid As SourceGrid2.Grid

    'メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.Grid.ContextMenuStyle = CType(16, SourceGrid2.ContextMenuStyle)
        Me.Grid.CustomSort = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.GridToolTipActive = True
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(376, 384)
        Me.Grid.SpecialKeys = CType(2047, SourceGrid2.GridSpecialKeys)
        Me.Grid.TabIndex = 0
        '
        'EODResultGridPanel
        '
        Me.Controls.Add(Me.Grid)
        Me.DockPadding.All = 4
        Me.Name = "EODResultGridPanel"
        Me.Size = New System.Drawing.Size(384, 392)
        Me.ResumeLayout(False)

    End Sub

End Class
