''' <summary>
''' Shows analysis results as tabs, creating each result panel and its tab the first time data
''' arrives. Setting AnalyzedData passes the same object to the information, 3D chart and
''' selected-factor panels, in that order. Setting Nothing leaves the existing tabs and panels
''' unchanged. The selected-factor tab is added only once the data carries a selected-factor
''' collection.
''' </summary>
Public Class ResultForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor, so InitializeComponent has run before the setter
    ''' adds tab pages.
    ''' </summary>
    Public Sub New(ByVal parameter As AnalyzedData)
        Me.New()
        Me.AnalyzedData = parameter
    End Sub

    Public Property AnalyzedData() As AnalyzedData
        Get
            Return Me._analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            Me._analyzedData = Value
            If IsNothing(_analyzedData) Then Exit Property
            Me.UpdateInformationPanel()
            Me.UpdateR2ChartPanel()
            Me.UpdateSelectedFactorsPanel()
        End Set
    End Property
    'データソース
    Private _analyzedData As AnalyzedData

    Private Sub UpdateR2ChartPanel()
        If _r2ChartPanel Is Nothing Then
            _r2ChartPanel = New R2ChartPanel
            AddTabPage(_r2ChartPanel, "3Dグラフ")
        End If
        _r2ChartPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    Private Sub UpdateInformationPanel()
        If _informationPanel Is Nothing Then
            _informationPanel = New InformationPanel
            AddTabPage(_informationPanel, "情報")
        End If
        _informationPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    Private Sub UpdateSelectedFactorsPanel()
        ' Without selected factors no tab is added, and an existing tab gets the new data, which
        ' clears its earlier selection.
        If _analyzedData.SelectedFactor Is Nothing And _selectedFactorsPanel Is Nothing Then
            Exit Sub
        End If
        If _selectedFactorsPanel Is Nothing Then
            _selectedFactorsPanel = New SelectedFactorsPanel
            AddTabPage(_selectedFactorsPanel, "選択された要素")
        End If
        _selectedFactorsPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    ''' <summary>
    ''' Pages are appended in creation order, so the information tab comes before the chart tab.
    ''' </summary>
    Private Sub AddTabPage(ByVal panel As ResultPanel, ByVal title As String)
        Dim page As New TabPage(title)
        panel.Dock = DockStyle.Fill
        page.Controls.Add(panel)
        _tabControl.Controls.Add(page)
    End Sub

    'Data
    Private _informationPanel As ResultPanel
    Private _r2ChartPanel As ResultPanel
    Private _selectedFactorsPanel As ResultPanel
End Class
