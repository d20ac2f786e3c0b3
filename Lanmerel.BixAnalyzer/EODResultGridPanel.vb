' Lists the analyzed factors in a read-only grid, one row per factor under a fixed header row,
' with each factor's name, return days, averaging term, maximum R-squared and correlation sign.
' The constructor builds the five header cells, and the Initialize override from ResultPanel fills
' the data rows from AnalyzedData.AllFactor.
Option Explicit On 
Option Strict On

Imports SourceGrid2

Public Class EODResultGridPanel
    Inherits ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Me.Grid.ColumnsCount = 5
        Me.Grid.FixedRows = 1
        Me.Grid.Rows.Insert(0)
        Me.Grid(0, 0) = New SourceGrid2.Cells.Real.ColumnHeader("変数名")
        Me.Grid(0, 1) = New SourceGrid2.Cells.Real.ColumnHeader("戻り日数")
        Me.Grid(0, 2) = New SourceGrid2.Cells.Real.ColumnHeader("平均期間")
        Me.Grid(0, 3) = New SourceGrid2.Cells.Real.ColumnHeader("相関係数二乗値")
        Me.Grid(0, 4) = New SourceGrid2.Cells.Real.ColumnHeader("相関")
    End Sub

    Protected Overrides Sub Initialize()
        Dim Factors As FactorCollection = Me.AnalyzedData.AllFactor
        If Factors Is Nothing Then
            ' With no factors the grid shrinks to the header row alone.
            Me.Grid.RowsCount = 1
            Return
        End If
        ' One shared string model with editing disabled makes every data cell read-only.
        Dim model As New SourceGrid2.DataModels.DataModelBase(GetType(String))
        model.EnableEdit = False
        Dim alignNumber As New SourceGrid2.VisualModels.Common
        alignNumber.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleRight
        Dim alignText As New SourceGrid2.VisualModels.Common
        alignText.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter
        ' Factor r goes to row r + 1 below the header, so three factors give rows 1 to 3 and a
        ' RowsCount of 4.
        Me.Grid.RowsCount = Factors.Count + 1
        For r As Integer = 0 To Factors.Count - 1
            Me.Grid(r + 1, 0) = New SourceGrid2.Cells.Real.Cell(Factors(r).Name, model)
            Me.Grid(r + 1, 1) = New SourceGrid2.Cells.Real.Cell(Factors(r).ReturnDays, model, alignNumber)
            Me.Grid(r + 1, 2) = New SourceGrid2.Cells.Real.Cell(Factors(r).AverageTerm, model, alignNumber)
            Me.Grid(r + 1, 3) = New SourceGrid2.Cells.Real.Cell(Factors(r).MaxR2, model, alignNumber)
            If Factors(r).IsPositiveCorrelation Then
                Me.Grid(r + 1, 4) = New SourceGrid2.Cells.Real.Cell("+", model, alignText)
            Else
                Me.Grid(r + 1, 4) = New SourceGrid2.Cells.Real.Cell("-", model, alignText)
            End If
        Next
    End Sub
End Class
