' Lists the selected factors in a read-only five-column grid of name, lag, averaging window, best
' r squared and correlation sign. The constructor builds the fixed header row once. Initialize,
' called by the base class whenever data is set, resizes the grid to one row per factor below the
' header and refills every cell.
Imports SourceGrid2.VisualModels
Imports SourceGrid2.DataModels
Imports SourceLibrary.Drawing
Imports SourceGrid2.Cells.Real
Imports SourceGrid2.Cells

Public Class SelectedFactorsPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加
        Grid.ColumnsCount = 5
        Grid.FixedRows = 1
        Grid.Rows.Insert(0)
        Grid(0, 0) = New SourceGrid2.Cells.Real.ColumnHeader("変数名")
        Grid(0, 1) = New SourceGrid2.Cells.Real.ColumnHeader("戻り日数")
        Grid(0, 2) = New SourceGrid2.Cells.Real.ColumnHeader("平均期間")
        Grid(0, 3) = New SourceGrid2.Cells.Real.ColumnHeader("相関係数二乗値")
        Grid(0, 4) = New SourceGrid2.Cells.Real.ColumnHeader("相関")
    End Sub

    Protected Overrides Sub Initialize()
        Dim factors As FactorCollection = Me.AnalyzedData.SelectedFactor
        If factors Is Nothing Then
            ' With no selection, only the header row is kept and earlier rows are dropped.
            Me.Grid.RowsCount = 1
            Return
        End If
        ' Every cell shares this one non-editable model, which keeps the whole grid read-only.
        Dim dataModel As DataModelBase = New DataModelBase(GetType(String))
        dataModel.EnableEdit = False

        Dim columnRight As New Common()
        columnRight.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleRight
        Dim columnCenter As New Common()
        columnCenter.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter

        ' Row 0 holds the header, so factor i goes in row i+1.
        Grid.RowsCount = factors.Count() + 1
        For i As Integer = 0 To factors.Count() - 1
            grid(i + 1, 0) = New Cell(factors.Item(i).Name, dataModel)
            grid(i + 1, 1) = New Cell(factors.Item(i).ReturnDays, dataModel, columnRight)
            grid(i + 1, 2) = New Cell(factors.Item(i).AverageTerm, dataModel, columnRight)
            grid(i + 1, 3) = New Cell(factors.Item(i).MaxR2, dataModel, columnRight)
            ' The sign column shows "+" for a positive correlation and "-" otherwise.
            If factors.Item(i).IsPositiveCorrelation Then
                grid(i + 1, 4) = New Cell("+", dataModel, columnCenter)
            Else
                grid(i + 1, 4) = New Cell("-", dataModel, columnCenter)
            End If
        Next
    End Sub
End Class
