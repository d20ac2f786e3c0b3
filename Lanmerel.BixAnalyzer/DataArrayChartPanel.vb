' Plots a DataArray as one line of points on a designer-built chart and exposes the titles of its
' first two axes. Setting DataArray rewrites the first series of the chart's first group in one
' batch.
Option Explicit On 
Option Strict On

Public Class DataArrayChartPanel
    Inherits System.Windows.Forms.UserControl

    Private _dataArray As Collections.DataArray

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

    Public Property DataArray() As Collections.DataArray
        Get
            Return _dataArray
        End Get
        Set(ByVal Value As Collections.DataArray)
            _dataArray = Value
            ' Setting Nothing only clears the field; the chart keeps the points it already shows.
            If Value Is Nothing Then Return
            chart2D.IsBatched = True
            ' Chart groups, series and points are 1-based. A 3-item array fills points 1 to 3 with
            ' x values 0, 1 and 2, and y values Item(0) to Item(2).
            chart2D.ChartGroups.Item(1).Data.set_NumPoints(1, Value.Count)
            For r As Integer = 1 To Value.Count
                chart2D.ChartGroups.Item(1).Data.set_x(1, r, r - 1)
                chart2D.ChartGroups.Item(1).Data.set_y(1, r, Value.Item(r - 1))
            Next
            chart2D.IsBatched = False
        End Set
    End Property

    Public Property HorizontalAxisTitle() As String
        Get
            Return Me.chart2D.ChartArea.Axes.Item(1).Title.Text
        End Get
        Set(ByVal Value As String)
            Me.chart2D.ChartArea.Axes.Item(1).Title.Text = Value
        End Set
    End Property

    Public Property VerticalAxisTitle() As String
        Get
            Return Me.chart2D.ChartArea.Axes.Item(2).Title.Text
        End Get
        Set(ByVal Value As String)
            Me.chart2D.ChartArea.Axes.Item(2).Title.Text = Value
        End Set
    End Property
End Class
