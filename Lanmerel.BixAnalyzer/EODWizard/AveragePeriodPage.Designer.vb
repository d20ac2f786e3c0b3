Namespace EODWizard
Partial Class AveragePeriodPage
    Inherits Lanmerel.Wizard.WizardPage

#Region "Component Designer generated code "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents maxTermUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents maxReturnUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents minReturnUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.maxReturnUpDown = New System.Windows.Forms.NumericUpDown
            Me.maxTermUpDown = New System.Windows.Forms.NumericUpDown
            Me.minReturnUpDown = New System.Windows.Forms.NumericUpDown
            Me.Label1 = New System.Windows.Forms.Label
            Me.Label2 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            CType(Me.maxReturnUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.maxTermUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.minReturnUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'maxReturnUpDown
            '
            Me.maxReturnUpDown.Location = New System.Drawing.Point(136, 8)
            Me.maxReturnUpDown.Name = "maxReturnUpDown"
            Me.maxReturnUpDown.Size = New System.Drawing.Size(112, 19)
            Me.maxReturnUpDown.TabIndex = 0
            Me.maxReturnUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.maxReturnUpDown.Value = New Decimal(New Integer() {50, 0, 0, 0})
            '
            'maxTermUpDown
            '
            Me.maxTermUpDown.Location = New System.Drawing.Point(136, 48)
            Me.maxTermUpDown.Name = "maxTermUpDown"
            Me.maxTermUpDown.Size = New System.Drawing.Size(112, 19)
            Me.maxTermUpDown.TabIndex = 1
            Me.maxTermUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.maxTermUpDown.Value = New Decimal(New Integer() {50, 0, 0, 0})
            '
            'minReturnUpDown
            '
            Me.minReturnUpDown.Location = New System.Drawing.Point(136, 88)
            Me.minReturnUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.minReturnUpDown.Name = "minReturnUpDown"
            Me.minReturnUpDown.Size = New System.Drawing.Size(112, 19)
            Me.minReturnUpDown.TabIndex = 2
            Me.minReturnUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.minReturnUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
            '
            'Label1
            '
            Me.Label1.Location = New System.Drawing.Point(16, 8)
            Me.Label1.Name = "Label1"
            Me.Label1.TabIndex = 3
            Me.Label1.Text = "最大戻り日数 : "
            Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'Label2
            '
            Me.Label2.Location = New System.Drawing.Point(16, 48)
            Me.Label2.Name = "Label2"
            Me.Label2.TabIndex = 4
            Me.Label2.Text = "最大平均期間 : "
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'Label3
            '
            Me.Label3.Location = New System.Drawing.Point(16, 88)
            Me.Label3.Name = "Label3"
            Me.Label3.TabIndex = 5
            Me.Label3.Text = "最小戻り日数 : "
            Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'AveragePeriodPage
            '
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.minReturnUpDown)
            Me.Controls.Add(Me.maxTermUpDown)
            Me.Controls.Add(Me.maxReturnUpDown)
            Me.Name = "AveragePeriodPage"
            Me.Size = New System.Drawing.Size(544, 448)
            CType(Me.maxReturnUpDown, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.maxTermUpDown, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.minReturnUpDown, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    'UserControl1 はコンポーネント コンストラクタをオーバーライドして、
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
End Namespace
