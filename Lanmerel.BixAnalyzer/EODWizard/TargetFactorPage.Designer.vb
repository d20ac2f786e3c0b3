Namespace EODWizard
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TargetFactorPage
    Inherits Lanmerel.Wizard.WizardPage

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Private WithEvents dataItemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents DataArrayChartPanel1 As Lanmerel.BixAnalyzer.DataArrayChartPanel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dataItemComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataArrayChartPanel1 = New Lanmerel.BixAnalyzer.DataArrayChartPanel
        Me.SuspendLayout()
        '
        'dataItemComboBox
        '
        Me.dataItemComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataItemComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dataItemComboBox.DropDownWidth = 200
        Me.dataItemComboBox.Items.AddRange(New Object() {"a"})
        Me.dataItemComboBox.Location = New System.Drawing.Point(160, 16)
        Me.dataItemComboBox.MaxDropDownItems = 16
        Me.dataItemComboBox.Name = "dataItemComboBox"
        Me.dataItemComboBox.Size = New System.Drawing.Size(248, 20)
        Me.dataItemComboBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "探索の対象となる目的変数 :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataArrayChartPanel1
        '
        Me.DataArrayChartPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataArrayChartPanel1.DataArray = Nothing
        Me.DataArrayChartPanel1.HorizontalAxisTitle = "経過日数"
        Me.DataArrayChartPanel1.Location = New System.Drawing.Point(8, 48)
        Me.DataArrayChartPanel1.Name = "DataArrayChartPanel1"
        Me.DataArrayChartPanel1.Size = New System.Drawing.Size(400, 368)
        Me.DataArrayChartPanel1.TabIndex = 3
        Me.DataArrayChartPanel1.VerticalAxisTitle = ""
        Me.DataArrayChartPanel1.Visible = False
        '
        'TargetFactorPage
        '
        Me.Controls.Add(Me.DataArrayChartPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dataItemComboBox)
        Me.Name = "TargetFactorPage"
        Me.Size = New System.Drawing.Size(416, 424)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
