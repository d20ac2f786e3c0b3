Imports Lanmerel.BixAnalyzer.Wizard

Namespace StepwizeWizard
Partial Class StepwizeWizard
	Inherits AnalyzeWizardForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    Friend WithEvents Wizard1 As Gui.Wizard.Wizard
    Private WithEvents FinOutPage As Gui.Wizard.WizardPage
    Friend WithEvents fOutUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents fInUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents FInOutHeader As Gui.Wizard.Header
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(StepwizeWizard))
        Me.Wizard1 = New Gui.Wizard.Wizard
        Me.FinOutPage = New Gui.Wizard.WizardPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fOutUpDown = New System.Windows.Forms.NumericUpDown
        Me.fInUpDown = New System.Windows.Forms.NumericUpDown
        Me.FInOutHeader = New Gui.Wizard.Header
        Me.Wizard1.SuspendLayout()
        Me.FinOutPage.SuspendLayout()
        CType(Me.fOutUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fInUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Wizard1
        '
        Me.Wizard1.Controls.Add(Me.FinOutPage)
        Me.Wizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard1.Location = New System.Drawing.Point(0, 0)
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.Pages.AddRange(New Gui.Wizard.WizardPage() {Me.FinOutPage})
        Me.Wizard1.Size = New System.Drawing.Size(472, 326)
        Me.Wizard1.TabIndex = 0
        '
        'FinOutPage
        '
        Me.FinOutPage.Controls.Add(Me.Label2)
        Me.FinOutPage.Controls.Add(Me.Label1)
        Me.FinOutPage.Controls.Add(Me.fOutUpDown)
        Me.FinOutPage.Controls.Add(Me.fInUpDown)
        Me.FinOutPage.Controls.Add(Me.FInOutHeader)
        Me.FinOutPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FinOutPage.IsFinishPage = True
        Me.FinOutPage.Location = New System.Drawing.Point(0, 0)
        Me.FinOutPage.Name = "FinOutPage"
        Me.FinOutPage.Size = New System.Drawing.Size(472, 278)
        Me.FinOutPage.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Fout値:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Fin値:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fOutUpDown
        '
        Me.fOutUpDown.DecimalPlaces = 1
        Me.fOutUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.fOutUpDown.Location = New System.Drawing.Point(40, 160)
        Me.fOutUpDown.Name = "fOutUpDown"
        Me.fOutUpDown.TabIndex = 3
        Me.fOutUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.fOutUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'fInUpDown
        '
        Me.fInUpDown.DecimalPlaces = 1
        Me.fInUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.fInUpDown.Location = New System.Drawing.Point(40, 104)
        Me.fInUpDown.Name = "fInUpDown"
        Me.fInUpDown.TabIndex = 2
        Me.fInUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.fInUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'FInOutHeader
        '
        Me.FInOutHeader.BackColor = System.Drawing.SystemColors.Control
        Me.FInOutHeader.CausesValidation = False
        Me.FInOutHeader.Description = ""
        Me.FInOutHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.FInOutHeader.Image = CType(resources.GetObject("FInOutHeader.Image"), System.Drawing.Image)
        Me.FInOutHeader.Location = New System.Drawing.Point(0, 0)
        Me.FInOutHeader.Name = "FInOutHeader"
        Me.FInOutHeader.Size = New System.Drawing.Size(472, 64)
        Me.FInOutHeader.TabIndex = 0
        Me.FInOutHeader.Title = "F値の決定"
        '
        'StepwizeWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(472, 326)
        Me.Controls.Add(Me.Wizard1)
        Me.Name = "StepwizeWizard"
        Me.Text = "変数選択重回帰分析ウィザード"
        Me.Wizard1.ResumeLayout(False)
        Me.FinOutPage.ResumeLayout(False)
        CType(Me.fOutUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fInUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
