''' <summary>
''' Base class for result tabs: setting AnalyzedData stores the object and, unless it is Nothing,
''' calls the overridable Initialize so a derived panel can rebuild its display.
''' </summary>
Public Class ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加
    End Sub

    Public Property AnalyzedData() As AnalyzedData
        Get
            Return Me._analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            Me._analyzedData = Value
            If Not IsNothing(Me._analyzedData) Then
                Me.Initialize()
            End If
        End Set
    End Property
    'データソース
    Private _analyzedData As AnalyzedData

    Protected Overridable Sub Initialize()
    End Sub
End Class
