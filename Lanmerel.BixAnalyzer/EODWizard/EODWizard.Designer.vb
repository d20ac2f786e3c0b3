Imports Lanmerel.BixAnalyzer.PresenterController

Namespace EODWizard
Partial Class EODWizard

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents TargetFactorPage As Gui.Wizard.WizardPage
    Private WithEvents AveragePeriodPage As Gui.Wizard.WizardPage
    Private WithEvents CurrentDayPage As Gui.Wizard.WizardPage
    Private WithEvents Header1 As Gui.Wizard.Header
    Private WithEvents Header2 As Gui.Wizard.Header
    Private WithEvents Header3 As Gui.Wizard.Header
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents FactorComboBox As System.Windows.Forms.ComboBox
    Private WithEvents FactorChartPanel As DataArrayChartPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents minReturnUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents maxTermUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents maxReturnUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents currentDayListBox As System.Windows.Forms.CheckedListBox
    Private WithEvents errorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents Wizard As Gui.Wizard.Wizard
    Private WithEvents Chart2D As AxOlectraChart2D.AxChart2D

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EODWizard))
        Me.TargetFactorPage = New Gui.Wizard.WizardPage
        Me.FactorChartPanel = New DataArrayChartPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.FactorComboBox = New System.Windows.Forms.ComboBox
        Me.Header1 = New Gui.Wizard.Header
        Me.AveragePeriodPage = New Gui.Wizard.WizardPage
        Me.Chart2D = New AxOlectraChart2D.AxChart2D
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.minReturnUpDown = New System.Windows.Forms.NumericUpDown
        Me.maxTermUpDown = New System.Windows.Forms.NumericUpDown
        Me.maxReturnUpDown = New System.Windows.Forms.NumericUpDown
        Me.Header2 = New Gui.Wizard.Header
        Me.CurrentDayPage = New Gui.Wizard.WizardPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.currentDayListBox = New System.Windows.Forms.CheckedListBox
        Me.Header3 = New Gui.Wizard.Header
        Me.errorProvider = New System.Windows.Forms.ErrorProvider
        Me.Wizard = New Gui.Wizard.Wizard
        Me.TargetFactorPage.SuspendLayout()
        Me.AveragePeriodPage.SuspendLayout()
        CType(Me.Chart2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minReturnUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxTermUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxReturnUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CurrentDayPage.SuspendLayout()
        Me.Wizard.SuspendLayout()
        Me.SuspendLayout()
        '
        'TargetFactorPage
        '
        Me.TargetFactorPage.Controls.Add(Me.FactorChartPanel)
        Me.TargetFactorPage.Controls.Add(Me.Label1)
        Me.TargetFactorPage.Controls.Add(Me.FactorComboBox)
        Me.TargetFactorPage.Controls.Add(Me.Header1)
        Me.TargetFactorPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TargetFactorPage.IsFinishPage = False
        Me.TargetFactorPage.Location = New System.Drawing.Point(0, 0)
        Me.TargetFactorPage.Name = "TargetFactorPage"
        Me.TargetFactorPage.Size = New System.Drawing.Size(512, 308)
        Me.TargetFactorPage.TabIndex = 1
        '
        'FactorChartPanel
        '
        Me.FactorChartPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FactorChartPanel.DataArray = Nothing
        Me.FactorChartPanel.HorizontalAxisTitle = "生産開始からの経過日数"
        Me.FactorChartPanel.Location = New System.Drawing.Point(48, 136)
        Me.FactorChartPanel.Name = "FactorChartPanel"
        Me.FactorChartPanel.Size = New System.Drawing.Size(416, 158)
        Me.FactorChartPanel.TabIndex = 3
        Me.FactorChartPanel.VerticalAxisTitle = ""
        Me.FactorChartPanel.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "目的変数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FactorComboBox
        '
        Me.FactorComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FactorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.errorProvider.SetIconAlignment(Me.FactorComboBox, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.FactorComboBox.Location = New System.Drawing.Point(48, 96)
        Me.FactorComboBox.MaxDropDownItems = 16
        Me.FactorComboBox.Name = "FactorComboBox"
        Me.FactorComboBox.Size = New System.Drawing.Size(416, 21)
        Me.FactorComboBox.TabIndex = 1
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.SystemColors.Control
        Me.Header1.CausesValidation = False
        Me.Header1.Description = "BIX-ppファイルに記録されている数値データの中から、探索の対象となる目的変数を選択します。"
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Image = CType(resources.GetObject("Header1.Image"), System.Drawing.Image)
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(512, 64)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "目的変数の決定"
        '
        'AveragePeriodPage
        '
        Me.AveragePeriodPage.Controls.Add(Me.Chart2D)
        Me.AveragePeriodPage.Controls.Add(Me.Label7)
        Me.AveragePeriodPage.Controls.Add(Me.Label6)
        Me.AveragePeriodPage.Controls.Add(Me.Label5)
        Me.AveragePeriodPage.Controls.Add(Me.Label3)
        Me.AveragePeriodPage.Controls.Add(Me.Label2)
        Me.AveragePeriodPage.Controls.Add(Me.Label4)
        Me.AveragePeriodPage.Controls.Add(Me.minReturnUpDown)
        Me.AveragePeriodPage.Controls.Add(Me.maxTermUpDown)
        Me.AveragePeriodPage.Controls.Add(Me.maxReturnUpDown)
        Me.AveragePeriodPage.Controls.Add(Me.Header2)
        Me.AveragePeriodPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AveragePeriodPage.IsFinishPage = False
        Me.AveragePeriodPage.Location = New System.Drawing.Point(0, 0)
        Me.AveragePeriodPage.Name = "AveragePeriodPage"
        Me.AveragePeriodPage.Size = New System.Drawing.Size(512, 308)
        Me.AveragePeriodPage.TabIndex = 2
        '
        'Chart2D
        '
        Me.Chart2D.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Chart2D.ContainingControl = Me
        Me.Chart2D.Enabled = True
        Me.Chart2D.Location = New System.Drawing.Point(48, 136)
        Me.Chart2D.Name = "Chart2D"
        Me.Chart2D.OcxState = CType(resources.GetObject("Chart2D.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart2D.Size = New System.Drawing.Size(416, 160)
        Me.Chart2D.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(464, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 23)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.Location = New System.Drawing.Point(112, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 23)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "日間"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(280, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 23)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(384, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "最小戻り日数 : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.Location = New System.Drawing.Point(32, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "最大平均期間 : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "最大戻り日数 : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'minReturnUpDown
        '
        Me.minReturnUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minReturnUpDown.Location = New System.Drawing.Point(400, 96)
        Me.minReturnUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.minReturnUpDown.Name = "minReturnUpDown"
        Me.minReturnUpDown.Size = New System.Drawing.Size(64, 21)
        Me.minReturnUpDown.TabIndex = 8
        Me.minReturnUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.minReturnUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'maxTermUpDown
        '
        Me.maxTermUpDown.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.maxTermUpDown.Location = New System.Drawing.Point(48, 96)
        Me.maxTermUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.maxTermUpDown.Name = "maxTermUpDown"
        Me.maxTermUpDown.Size = New System.Drawing.Size(64, 21)
        Me.maxTermUpDown.TabIndex = 7
        Me.maxTermUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.maxTermUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'maxReturnUpDown
        '
        Me.maxReturnUpDown.Location = New System.Drawing.Point(216, 96)
        Me.maxReturnUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.maxReturnUpDown.Name = "maxReturnUpDown"
        Me.maxReturnUpDown.Size = New System.Drawing.Size(64, 21)
        Me.maxReturnUpDown.TabIndex = 6
        Me.maxReturnUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.maxReturnUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Header2
        '
        Me.Header2.BackColor = System.Drawing.SystemColors.Control
        Me.Header2.CausesValidation = False
        Me.Header2.Description = "目的変数に対する関係を総当たり的に調べる時の、平均期間の幅を決定します。"
        Me.Header2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header2.Image = CType(resources.GetObject("Header2.Image"), System.Drawing.Image)
        Me.Header2.Location = New System.Drawing.Point(0, 0)
        Me.Header2.Name = "Header2"
        Me.Header2.Size = New System.Drawing.Size(512, 64)
        Me.Header2.TabIndex = 0
        Me.Header2.Title = "平均期間の決定"
        '
        'CurrentDayPage
        '
        Me.CurrentDayPage.Controls.Add(Me.Label8)
        Me.CurrentDayPage.Controls.Add(Me.currentDayListBox)
        Me.CurrentDayPage.Controls.Add(Me.Header3)
        Me.CurrentDayPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentDayPage.IsFinishPage = False
        Me.CurrentDayPage.Location = New System.Drawing.Point(0, 0)
        Me.CurrentDayPage.Name = "CurrentDayPage"
        Me.CurrentDayPage.Size = New System.Drawing.Size(512, 308)
        Me.CurrentDayPage.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(32, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 23)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "当日のデータを使用する要素:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'currentDayListBox
        '
        Me.currentDayListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.currentDayListBox.CheckOnClick = True
        Me.currentDayListBox.HorizontalScrollbar = True
        Me.currentDayListBox.Location = New System.Drawing.Point(48, 96)
        Me.currentDayListBox.Name = "currentDayListBox"
        Me.currentDayListBox.Size = New System.Drawing.Size(416, 196)
        Me.currentDayListBox.TabIndex = 3
        Me.currentDayListBox.ThreeDCheckBoxes = True
        '
        'Header3
        '
        Me.Header3.BackColor = System.Drawing.SystemColors.Control
        Me.Header3.CausesValidation = False
        Me.Header3.Description = "目的変数との関係を調べる際、当日のデータを使用する要素(労働時間など)を選択します。"
        Me.Header3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header3.Image = CType(resources.GetObject("Header3.Image"), System.Drawing.Image)
        Me.Header3.Location = New System.Drawing.Point(0, 0)
        Me.Header3.Name = "Header3"
        Me.Header3.Size = New System.Drawing.Size(512, 64)
        Me.Header3.TabIndex = 0
        Me.Header3.Title = "当日のデータを使用する要素の決定"
        '
        'errorProvider
        '
        Me.errorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errorProvider.ContainerControl = Me
        Me.errorProvider.Icon = CType(resources.GetObject("errorProvider.Icon"), System.Drawing.Icon)
        '
        'Wizard
        '
        Me.Wizard.Controls.Add(Me.AveragePeriodPage)
        Me.Wizard.Controls.Add(Me.TargetFactorPage)
        Me.Wizard.Controls.Add(Me.CurrentDayPage)
        Me.Wizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard.Location = New System.Drawing.Point(0, 0)
        Me.Wizard.Name = "Wizard"
        Me.Wizard.Pages.AddRange(New Gui.Wizard.WizardPage() {Me.TargetFactorPage, Me.AveragePeriodPage, Me.CurrentDayPage})
        Me.Wizard.Size = New System.Drawing.Size(512, 356)
        Me.Wizard.TabIndex = 0
        '
        'EODWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(512, 356)
        Me.Controls.Add(Me.Wizard)
        Me.Name = "EODWizard"
        Me.Text = "探索処理ウィザード"
        Me.TargetFactorPage.ResumeLayout(False)
        Me.AveragePeriodPage.ResumeLayout(False)
        CType(Me.Chart2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minReturnUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxTermUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxReturnUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CurrentDayPage.ResumeLayout(False)
        Me.Wizard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
