Partial Class AveragePanel
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DataArrayChartPanel1 As Lanmerel.BixAnalyzer.DataArrayChartPanel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.DataArrayChartPanel1 = New Lanmerel.BixAnalyzer.DataArrayChartPanel
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(8, 8)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(160, 424)
        Me.ListBox1.TabIndex = 0
        '
        'DataArrayChartPanel1
        '
        Me.DataArrayChartPanel1.DataArray = Nothing
        Me.DataArrayChartPanel1.HorizontalAxisTitle = ""
        Me.DataArrayChartPanel1.Location = New System.Drawing.Point(176, 8)
        Me.DataArrayChartPanel1.Name = "DataArrayChartPanel1"
        Me.DataArrayChartPanel1.Size = New System.Drawing.Size(288, 424)
        Me.DataArrayChartPanel1.TabIndex = 1
        Me.DataArrayChartPanel1.VerticalAxisTitle = ""
        '
        'AveragePanel
        '
        Me.Controls.Add(Me.DataArrayChartPanel1)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "AveragePanel"
        Me.Size = New System.Drawing.Size(472, 440)
        Me.ResumeLayout(False)

    End Sub
End Class
