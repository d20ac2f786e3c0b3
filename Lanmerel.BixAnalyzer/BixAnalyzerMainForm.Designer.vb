Partial Class BixAnalyzerMainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Private WithEvents ToolBar As System.Windows.Forms.ToolBar
    Private WithEvents OpenMelnevikButton As System.Windows.Forms.ToolBarButton
    Private WithEvents OpenAnalyzedDataButton As System.Windows.Forms.ToolBarButton
    Private WithEvents OpenMelnevikDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents OpenAnalyzedDataDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents SaveAnalyzedDataDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents SaveAnalyzedDataButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ToolBarImageList As System.Windows.Forms.ImageList
    Private WithEvents _tabControl As System.Windows.Forms.TabControl
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents EODButton As System.Windows.Forms.ToolBarButton
    Private WithEvents SelectedFactorsButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Private WithEvents FileMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents OpenMelnevikMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents OpenAnalyzedDataMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents SaveAnalyzedDataMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Private WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Private WithEvents SaveAsAnalyzedDataMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Private WithEvents ExitMenuItem As System.Windows.Forms.MenuItem
    Private WithEvents R2ChartPanel1 As Lanmerel.BixAnalyzer.R2ChartPanel
    Private WithEvents InformationPanel1 As Lanmerel.BixAnalyzer.InformationPanel
    Private WithEvents TabPage4 As System.Windows.Forms.TabPage
    Private WithEvents EodResultGridPanel1 As Lanmerel.BixAnalyzer.EODResultGridPanel
    Private WithEvents SelectedFactorsPanel1 As Lanmerel.BixAnalyzer.SelectedFactorsPanel
    Private WithEvents ContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使って変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BixAnalyzerMainForm))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.FileMenuItem = New System.Windows.Forms.MenuItem()
        Me.OpenMelnevikMenuItem = New System.Windows.Forms.MenuItem()
        Me.OpenAnalyzedDataMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.SaveAnalyzedDataMenuItem = New System.Windows.Forms.MenuItem()
        Me.SaveAsAnalyzedDataMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.MenuItem()
        Me.ToolBar = New System.Windows.Forms.ToolBar()
        Me.OpenMelnevikButton = New System.Windows.Forms.ToolBarButton()
        Me.OpenAnalyzedDataButton = New System.Windows.Forms.ToolBarButton()
        Me.SaveAnalyzedDataButton = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.EODButton = New System.Windows.Forms.ToolBarButton()
        Me.SelectedFactorsButton = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenMelnevikDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenAnalyzedDataDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveAnalyzedDataDialog = New System.Windows.Forms.SaveFileDialog()
        Me._tabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.InformationPanel1 = New Lanmerel.BixAnalyzer.InformationPanel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.R2ChartPanel1 = New Lanmerel.BixAnalyzer.R2ChartPanel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.EodResultGridPanel1 = New Lanmerel.BixAnalyzer.EODResultGridPanel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SelectedFactorsPanel1 = New Lanmerel.BixAnalyzer.SelectedFactorsPanel()
        Me.ContextMenu = New System.Windows.Forms.ContextMenu()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me._tabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuItem})
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Index = 0
        Me.FileMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.OpenMelnevikMenuItem, Me.OpenAnalyzedDataMenuItem, Me.MenuItem6, Me.SaveAnalyzedDataMenuItem, Me.SaveAsAnalyzedDataMenuItem, Me.MenuItem7, Me.ExitMenuItem})
        Me.FileMenuItem.Text = "ファイル(&F)"
        '
        'OpenMelnevikMenuItem
        '
        Me.OpenMelnevikMenuItem.Index = 0
        Me.OpenMelnevikMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftO
        Me.OpenMelnevikMenuItem.Text = "BIX-ppファイルを開く"
        '
        'OpenAnalyzedDataMenuItem
        '
        Me.OpenAnalyzedDataMenuItem.Index = 1
        Me.OpenAnalyzedDataMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.OpenAnalyzedDataMenuItem.Text = "解析データを開く(&O)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'SaveAnalyzedDataMenuItem
        '
        Me.SaveAnalyzedDataMenuItem.Index = 3
        Me.SaveAnalyzedDataMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.SaveAnalyzedDataMenuItem.Text = "解析データを保存(&S)"
        '
        'SaveAsAnalyzedDataMenuItem
        '
        Me.SaveAsAnalyzedDataMenuItem.Index = 4
        Me.SaveAsAnalyzedDataMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
        Me.SaveAsAnalyzedDataMenuItem.Text = "解析データを別の名前で保存"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 5
        Me.MenuItem7.Text = "-"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Index = 6
        Me.ExitMenuItem.Text = "終了(&X)"
        '
        'ToolBar
        '
        Me.ToolBar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.OpenMelnevikButton, Me.OpenAnalyzedDataButton, Me.SaveAnalyzedDataButton, Me.ToolBarButton1, Me.EODButton, Me.SelectedFactorsButton})
        Me.ToolBar.DropDownArrows = True
        Me.ToolBar.ImageList = Me.ToolBarImageList
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.ShowToolTips = True
        Me.ToolBar.Size = New System.Drawing.Size(652, 44)
        Me.ToolBar.TabIndex = 3
        '
        'OpenMelnevikButton
        '
        Me.OpenMelnevikButton.ImageIndex = 0
        Me.OpenMelnevikButton.Name = "OpenMelnevikButton"
        Me.OpenMelnevikButton.Tag = "OpenMelnevik"
        Me.OpenMelnevikButton.ToolTipText = "BIX-ppファイルを読み込む"
        '
        'OpenAnalyzedDataButton
        '
        Me.OpenAnalyzedDataButton.ImageIndex = 1
        Me.OpenAnalyzedDataButton.Name = "OpenAnalyzedDataButton"
        Me.OpenAnalyzedDataButton.Tag = "OpenAnalyzedData"
        Me.OpenAnalyzedDataButton.ToolTipText = "解析データを読み込む"
        '
        'SaveAnalyzedDataButton
        '
        Me.SaveAnalyzedDataButton.Enabled = False
        Me.SaveAnalyzedDataButton.ImageIndex = 2
        Me.SaveAnalyzedDataButton.Name = "SaveAnalyzedDataButton"
        Me.SaveAnalyzedDataButton.Tag = "SaveAnalyzedData"
        Me.SaveAnalyzedDataButton.ToolTipText = "解析データを保存する"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'EODButton
        '
        Me.EODButton.Enabled = False
        Me.EODButton.ImageIndex = 3
        Me.EODButton.Name = "EODButton"
        Me.EODButton.Tag = "EOD"
        Me.EODButton.ToolTipText = "影響期間を探索する"
        '
        'SelectedFactorsButton
        '
        Me.SelectedFactorsButton.Enabled = False
        Me.SelectedFactorsButton.ImageIndex = 4
        Me.SelectedFactorsButton.Name = "SelectedFactorsButton"
        Me.SelectedFactorsButton.Tag = "SelectedFactor"
        Me.SelectedFactorsButton.ToolTipText = "関係の高い要素を選択する"
        '
        'ToolBarImageList
        '
        Me.ToolBarImageList.ImageStream = CType(resources.GetObject("ToolBarImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ToolBarImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ToolBarImageList.Images.SetKeyName(0, "")
        Me.ToolBarImageList.Images.SetKeyName(1, "")
        Me.ToolBarImageList.Images.SetKeyName(2, "")
        Me.ToolBarImageList.Images.SetKeyName(3, "")
        Me.ToolBarImageList.Images.SetKeyName(4, "")
        '
        'OpenMelnevikDialog
        '
        Me.OpenMelnevikDialog.Filter = "BIX-ppファイル(*.xml)|*.xml|全てのファイル(*.*)|*.*"
        Me.OpenMelnevikDialog.Title = "BIX-ppファイルを開く"
        '
        'SaveAnalyzedDataDialog
        '
        Me.SaveAnalyzedDataDialog.DefaultExt = "xml"
        '
        '_tabControl
        '
        Me._tabControl.Controls.Add(Me.TabPage1)
        Me._tabControl.Controls.Add(Me.TabPage2)
        Me._tabControl.Controls.Add(Me.TabPage4)
        Me._tabControl.Controls.Add(Me.TabPage3)
        Me._tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me._tabControl.Location = New System.Drawing.Point(0, 0)
        Me._tabControl.Name = "_tabControl"
        Me._tabControl.SelectedIndex = 0
        Me._tabControl.Size = New System.Drawing.Size(648, 497)
        Me._tabControl.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.InformationPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(640, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "情報"
        '
        'InformationPanel1
        '
        Me.InformationPanel1.AnalyzedData = Nothing
        Me.InformationPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InformationPanel1.Enabled = False
        Me.InformationPanel1.Location = New System.Drawing.Point(0, 0)
        Me.InformationPanel1.Name = "InformationPanel1"
        Me.InformationPanel1.Size = New System.Drawing.Size(640, 472)
        Me.InformationPanel1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.R2ChartPanel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(640, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "3Dグラフ"
        '
        'R2ChartPanel1
        '
        Me.R2ChartPanel1.AnalyzedData = Nothing
        Me.R2ChartPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.R2ChartPanel1.Enabled = False
        Me.R2ChartPanel1.Location = New System.Drawing.Point(0, 0)
        Me.R2ChartPanel1.Name = "R2ChartPanel1"
        Me.R2ChartPanel1.Size = New System.Drawing.Size(640, 472)
        Me.R2ChartPanel1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.EodResultGridPanel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(640, 472)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "探索結果"
        '
        'EodResultGridPanel1
        '
        Me.EodResultGridPanel1.AnalyzedData = Nothing
        Me.EodResultGridPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EodResultGridPanel1.Location = New System.Drawing.Point(0, 0)
        Me.EodResultGridPanel1.Name = "EodResultGridPanel1"
        Me.EodResultGridPanel1.Padding = New System.Windows.Forms.Padding(4)
        Me.EodResultGridPanel1.Size = New System.Drawing.Size(640, 472)
        Me.EodResultGridPanel1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SelectedFactorsPanel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(640, 472)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "選択された変数"
        '
        'SelectedFactorsPanel1
        '
        Me.SelectedFactorsPanel1.AnalyzedData = Nothing
        Me.SelectedFactorsPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectedFactorsPanel1.Enabled = False
        Me.SelectedFactorsPanel1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.SelectedFactorsPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SelectedFactorsPanel1.Name = "SelectedFactorsPanel1"
        Me.SelectedFactorsPanel1.Padding = New System.Windows.Forms.Padding(4)
        Me.SelectedFactorsPanel1.Size = New System.Drawing.Size(640, 472)
        Me.SelectedFactorsPanel1.TabIndex = 0
        '
        'ContextMenu
        '
        Me.ContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10})
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "ううう"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11})
        Me.MenuItem10.Text = "あああ"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "えええ"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me._tabControl)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(652, 501)
        Me.Panel1.TabIndex = 5
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'BixAnalyzerMainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(652, 550)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "BixAnalyzerMainForm"
        Me.Text = "BixAnalyzer"
        Me._tabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
