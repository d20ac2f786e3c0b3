''' <summary>
''' Wizard form carrying an AnalyzedData; the data constructor chains to the parameterless one so
''' InitializeComponent runs before the data is stored.
''' </summary>
Public Class AnalyzeWizardForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Public Sub New(ByVal data As AnalyzedData)
        Me.New()
        Me._analyzedData = data
    End Sub

    Private _analyzedData As AnalyzedData
    Public Property AnalyzedData() As AnalyzedData
        Get
            Return _analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            _analyzedData = Value
        End Set
    End Property

End Class
