' Shows one selected factor's correlation matrix as a 3D surface over return days and averaging
' term, next to a small read-only grid with the factor's best return days, term, R² and
' correlation sign. Initialize fills the factor list and sizes the chart's elevation grid from
' AnalyzedData. Picking a factor stores it in selectedFactor and calls UpdateChart, which draws an
' R², R or ±1 sign surface according to _chartType. The combo box sets _chartType and redraws, and
' UpdateChart returns early until a factor with a matrix is selected. Toolbar and menu handlers
' switch the chart's mouse action maps and save or copy the chart.
Option Explicit On 
Partial Public Class R2ChartPanel
    Inherits ResultPanel

   
#Region "Member"

    ''' <summary>
    ''' Until the combo box handler runs, this holds the enum default, POSITIVE_NEGATIVE, because it
    ''' is the first member; Load sets the combo box to index 0, which switches it to R2.
    ''' </summary>
    Private _chartType As ChartType
    Private _mouseType As MouseType

    ''' <summary>
    ''' The member order does not have to match the combo box, since
    ''' ChartTypeComboBox_SelectedIndexChanged maps each index to a member explicitly.
    ''' </summary>
    Private Enum ChartType
        POSITIVE_NEGATIVE
        R
        R2
    End Enum

    Private Enum MouseType
        ROTATE
        MOVE
        ZOOM
        INFORMATION
    End Enum

    ''' <summary>
    ''' When True, the R² and R charts let the Z axis pick its own maximum; when False, they fix it
    ''' at 1. Nothing shown here changes it from True.
    ''' </summary>
    Private maxValueChangeable As Boolean = True

    ''' <summary>
    ''' Nothing until a list item is chosen, and UpdateChart does nothing while it is Nothing.
    ''' </summary>
    Private selectedFactor As Factor

    ''' <summary>
    ''' Standard Windows message IDs and mouse key-state flags, passed as the message and modifier
    ''' arguments of the ActionMaps.Add calls in the toolbar handler.
    ''' </summary>
    Private Const WM_MOUSEFIRST As Integer = &H200
    Private Const WM_MOUSEMOVE As Integer = &H200
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const WM_LBUTTONUP As Integer = &H202
    Private Const WM_LBUTTONDBLCLK As Integer = &H203
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const WM_RBUTTONUP As Integer = &H205
    Private Const WM_RBUTTONDBLCLK As Integer = &H206
    Private Const WM_MBUTTONDOWN As Integer = &H207
    Private Const WM_MBUTTONUP As Integer = &H208
    Private Const WM_MBUTTONDBLCLK As Integer = &H209
    Private Const WM_MOUSELAST As Integer = &H209
    Private Const MK_LBUTTON As Integer = &H1
    Private Const MK_MBUTTON As Integer = &H10
    Private Const MK_RBUTTON As Integer = &H2
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101
    Private Const MK_ALT As Integer = &H20
    Private Const MK_CONTROL As Integer = &H8
    Private Const MK_SHIFT As Integer = &H4
    Private Const VK_ESCAPE As Integer = &H1B

#End Region

    ''' <summary>
    ''' Builds the 8x1 info grid: even rows hold captions (return days, average term, squared
    ''' correlation coefficient, sign of correlation) and the odd row below each holds its value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Dim sourcegridDataModel As SourceGrid2.DataModels.DataModelBase
        Dim sourcegridVisualModel As SourceGrid2.VisualModels.Common
        Dim sourcegridVisualModelRight As SourceGrid2.VisualModels.IVisualModel
        Dim sourcegridVisualModelCenter As SourceGrid2.VisualModels.Common

        ' Eight rows, one column: four caption/value pairs stacked vertically.
        Grid.Redim(8, 1)
        'Grid（表）のデータのセットアップ
        'Grid the setup of the cell

        sourcegridDataModel = New SourceGrid2.DataModels.DataModelBase(GetType(System.String))
        ' The one data model is shared by every cell, so turning editing off here makes the whole
        ' grid read-only.
        sourcegridDataModel.EnableEdit = False

        sourcegridVisualModel = New SourceGrid2.VisualModels.Common()
        sourcegridVisualModel.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleLeft
        sourcegridVisualModel.BackColor = Color.FromName("Control")

        sourcegridVisualModelRight = New SourceGrid2.VisualModels.Common()
        sourcegridVisualModelRight.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleRight

        sourcegridVisualModelCenter = New SourceGrid2.VisualModels.Common()
        sourcegridVisualModelCenter.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter

        ' Captions use the left-aligned model with the control background colour, which sets them
        ' apart from the value cells.
        Grid(0, 0) = New SourceGrid2.Cells.Real.Cell("戻り日数", sourcegridDataModel, sourcegridVisualModel)

        Grid(2, 0) = New SourceGrid2.Cells.Real.Cell("平均期間", sourcegridDataModel, sourcegridVisualModel)

        Grid(4, 0) = New SourceGrid2.Cells.Real.Cell("相関係数二乗値", sourcegridDataModel, sourcegridVisualModel)

        Grid(6, 0) = New SourceGrid2.Cells.Real.Cell("相関の正負", sourcegridDataModel, sourcegridVisualModel)

        ' Value cells start as a single space so AutoSize gives each row a height before a factor
        ' is chosen.
        Grid(1, 0) = New SourceGrid2.Cells.Real.Cell(" ", sourcegridDataModel, sourcegridVisualModelRight)
        Grid(3, 0) = New SourceGrid2.Cells.Real.Cell(" ", sourcegridDataModel, sourcegridVisualModelRight)
        ' The R² row starts as a Double 0.0, the same type as the MaxR2 value written to it later.
        Grid(5, 0) = New SourceGrid2.Cells.Real.Cell(0.0, sourcegridDataModel, sourcegridVisualModelRight)
        Grid(7, 0) = New SourceGrid2.Cells.Real.Cell(" ", sourcegridDataModel, sourcegridVisualModelRight)

        Grid.AutoSize()
    End Sub

   
    ''' <summary>
    ''' Removing every action map means mouse drags do nothing on the chart until a toolbar mode
    ''' button is pressed.
    ''' </summary>
    Private Sub R2ChartPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '' Actionsの初期化(最初から定義されていたものはすべて削除)
        Chart3D.ActionMaps.RemoveAll()

        ' Setting index 0 raises SelectedIndexChanged, making R² the starting chart type;
        ' UpdateChart returns at once because no factor is selected yet.
        ChartTypeComboBox.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Lists every factor and sizes the chart's elevation data to fit the matrices the draw methods
    ''' will copy in.
    ''' </summary>
    Protected Overrides Sub Initialize()

        dataItemListBox.BeginUpdate()
        dataItemListBox.Items.Clear()
        Dim element As Factor
        ' The Factor objects themselves are added, so SelectedItem can be cast straight back to
        ' Factor in the selection handler.
        For Each element In MyBase.AnalyzedData.AllFactor
            dataItemListBox.Items.Add(element)
        Next

        dataItemListBox.EndUpdate()

        'X軸、Y軸を平均期間軸、戻り日数軸にして、Z軸で相関係数を表す。
        Chart3D.IsBatched = True

        ' X軸、Y軸はそれぞれ、ChartGroups.Item(1)の整数の行、列インデックス
        ' Z軸は要素の数値

        Chart3D.ChartGroups.Item(1).ElevationData.RowCount = MyBase.AnalyzedData.MaxReturnDays + 1

        ' Rows cover return days 0 to MaxReturnDays, hence the +1; columns cover averaging terms 1
        ' to MaxAverageTerm, stored at term - 1. For example MaxReturnDays = 5 and MaxAverageTerm
        ' = 20 give a 6 x 20 surface.
        Chart3D.ChartGroups.Item(1).ElevationData.ColumnCount = MyBase.AnalyzedData.MaxAverageTerm

        ' The size changes were made while IsBatched was True and are applied together when it is
        ' set back to False.
        Chart3D.IsBatched = False

    End Sub


    ''' <summary>
    ''' Redraws the chart first and then writes the info grid. Any exception is only written to the
    ''' console, so the grid can be left partly updated.
    ''' </summary>
    Private Sub dataItemListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataItemListBox.SelectedIndexChanged
        Try
            ' With no selection this gives Nothing; the chart and grid then keep showing the
            ' previous factor.
            Me.selectedFactor = CType(dataItemListBox.SelectedItem, Factor)
            Me.UpdateChart()

            If Not Me.selectedFactor Is Nothing Then
                Dim plusMinusFlag As Double

                ' The unit text is appended to the number, so these cells hold strings while row 5
                ' holds a Double.
                Grid(1, 0).Value = selectedFactor.ReturnDays.ToString() & "日"
                Grid(3, 0).Value = selectedFactor.AverageTerm.ToString() & "日間"
                Grid(5, 0).Value = selectedFactor.MaxR2

                ' The sign is read at the factor's best cell, using the same [return days, term -
                ' 1] layout as the chart. A correlation of exactly 0 shows as "+", and a missing
                ' matrix leaves the sign empty.
                If selectedFactor.RMatrix Is Nothing Then
                    Grid(7, 0).Value = ""
                    Return
                End If
                plusMinusFlag = selectedFactor.RMatrix(selectedFactor.ReturnDays, selectedFactor.AverageTerm - 1)
                If plusMinusFlag < 0 Then
                    Grid(7, 0).Value = "-"
                Else
                    Grid(7, 0).Value = "+"
                End If

            End If

        Catch ex As Exception
            ' Errors such as an out-of-range matrix index end the handler without a message to the
            ' user.
            Console.WriteLine(ex)
        End Try
    End Sub

    Private Sub chart3D_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Chooses the draw method for the current chart type. It returns without touching the chart
    ''' when no factor is selected or the factor has no matrix.
    ''' </summary>
    Private Sub UpdateChart()
        If IsNothing(Me.selectedFactor) Then
            Return
        End If

        Dim rMatrix As Double(,) = Me.selectedFactor.RMatrix
        If IsNothing(rMatrix) Then
            Return
        End If
        Select Case Me._chartType
            Case ChartType.R2
                DrawR2Chart(rMatrix)

                Exit Select
            Case ChartType.R

                DrawRChart(rMatrix)

                Exit Select
            ' POSITIVE_NEGATIVE, and any other value, falls here.
            Case Else

                DrawPositiveOrNegativeChart(rMatrix)

                Exit Select
        End Select

    End Sub


    ''' <summary>
    ''' Ｚ軸＝相関係数
    ''' </summary>
    Private Sub DrawR2Chart(ByVal rMatrix As Double(,))
        ' Squares each matrix entry and writes it into the surface, batching the updates.
        Me.Chart3D.IsBatched = True

        '' グラフの最大値設定
        If Me.maxValueChangeable Then
            ' The sign chart sets fixed limits of ±2, so both the R² and R charts reset the Z axis
            ' here before drawing. Otherwise those limits would carry over after switching chart
            ' type.
            Chart3D.ChartArea.Axes.Item(3).Max.IsDefault = True
        Else
            Chart3D.ChartArea.Axes.Item(3).Max.Value = 1
        End If
        Chart3D.ChartArea.Axes.Item(3).Min.IsDefault = True
        Dim returnDays As Integer
        ' rMatrix must be at least (MaxReturnDays + 1) x MaxAverageTerm, the same size Initialize
        ' gave the elevation grid.
        For returnDays = 0 To MyBase.AnalyzedData.MaxReturnDays
            Dim termIndex As Integer

            For termIndex = 0 To MyBase.AnalyzedData.MaxAverageTerm - 1
                ' Elevation data is addressed from 1, so matrix cell (r, t) goes to (r + 1, t +
                ' 1). For example rMatrix(2, 4) = -0.5 is stored at (3, 5) as 0.25.
                Me.Chart3D.ChartGroups.Item(1).ElevationData.set_Value(returnDays + 1, termIndex + 1, _
                   rMatrix(returnDays, termIndex) * rMatrix(returnDays, termIndex))
                   
            Next
        Next

        Chart3D.ChartArea.Axes.Item(3).Title.Text = "correlation(R2)"

        Chart3D.IsBatched = False
    End Sub

    ''' <summary>
    ''' Ｚ軸＝相関
    ''' </summary>
    Private Sub DrawRChart(ByVal rMatrix As Double(,))
        ' Same loop as DrawR2Chart, but with the raw signed correlation, so Z values can be
        ' negative.
        Me.Chart3D.IsBatched = True

        '' グラフの最大値設定
        If Me.maxValueChangeable Then
            Chart3D.ChartArea.Axes.Item(3).Max.IsDefault = True
        Else
            Chart3D.ChartArea.Axes.Item(3).Max.Value = 1
        End If
        Chart3D.ChartArea.Axes.Item(3).Min.IsDefault = True

        Dim returnDays As Integer

        For returnDays = 0 To MyBase.AnalyzedData.MaxReturnDays
            Dim termIndex As Integer

            For termIndex = 0 To MyBase.AnalyzedData.MaxAverageTerm - 1
                ' rMatrix(2, 4) = -0.5 is written unchanged at (3, 5).
                Me.Chart3D.ChartGroups.Item(1).ElevationData.set_Value(returnDays + 1, termIndex + 1, _
                   rMatrix(returnDays, termIndex))
            Next

        Next
        Chart3D.ChartArea.Axes.Item(3).Title.Text = "correlation(R)"
        Chart3D.IsBatched = False
    End Sub

    ''' <summary>
    ''' Ｚ軸の正負
    ''' </summary>
    Private Sub DrawPositiveOrNegativeChart(ByVal rMatrix As Double(,))
        Chart3D.IsBatched = True
        ' Fixed limits of ±2 keep the ±1 surface well inside the axis. The R² and R draw methods
        ' restore the default limits.
        Chart3D.ChartArea.Axes.Item(3).Max.Value = 2
        Chart3D.ChartArea.Axes.Item(3).Min.Value = -2

        For returnDays As Integer = 0 To MyBase.AnalyzedData.MaxReturnDays
            For termIndex As Integer = 0 To MyBase.AnalyzedData.MaxAverageTerm - 1
                ' Only strictly negative values become -1; zero and positive values become +1,
                ' which matches the "+" shown in the grid for exactly 0.
                If rMatrix(returnDays, termIndex) < 0 Then
                    Me.Chart3D.ChartGroups.Item(1).ElevationData.set_Value(returnDays + 1, termIndex + 1, _
                      -1)
                Else
                    Me.Chart3D.ChartGroups.Item(1).ElevationData.set_Value(returnDays + 1, termIndex + 1, _
                      1)
                End If
            Next

        Next
        Chart3D.ChartArea.Axes.Item(3).Title.Text = "positive and negative"
        Chart3D.IsBatched = False
    End Sub


    ''' <summary>
    ''' Redraws with whatever chart type and factor are current, so it has no effect until a factor
    ''' is selected.
    ''' </summary>
    Private Sub maxValueUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateChart()
    End Sub

#Region "Control"
    'OLE操作

    Private Sub Chart3D_MouseMoveEvent(ByVal sender As Object, ByVal e As AxOlectraChart3D._DChart3DEvents_MouseMoveEvent) Handles Chart3D.MouseMoveEvent

    End Sub

    Private Sub ChartControlToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ChartControlToolBar.ButtonClick
        ' Buttons are identified by their Tag string. The four mode buttons act as a radio group:
        ' each clears the action maps, adds its own, presses itself and releases the other three.
        Select Case e.Button.Tag
            Case "ChartSave"
                If Me.ChartSaveBmpDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Chart3D.DrawToFile(Me.ChartSaveBmpDialog.FileName, OlectraChart3D.FormatConstants.oc3dFormatBitmap)
                End If

            Case "ChartCopy"

                Chart3D.CopyToClipboard(OlectraChart3D.FormatConstants.oc3dFormatBitmap)

            Case "ChartRotate"
                Me._mouseType = MouseType.ROTATE
                Chart3D.ActionMaps.RemoveAll()
                ' Each mapping ties a mouse message plus key-state flag to a chart action number.
                ' The right-button-up mapping is added the same way in rotate, move and zoom mode.
                Chart3D.ActionMaps.Add(WM_LBUTTONDOWN, 0, 0, 102) ' left down
                Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, 4) ' mouse move
                Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, 11) ' right up
                e.Button.Pushed = True
                Me.ChartMoveButton.Pushed = False
                Me.ChartZoomButton.Pushed = False
                Me.ChartInformationButton.Pushed = False

            Case "ChartMove"
                Me._mouseType = MouseType.MOVE
                Chart3D.ActionMaps.RemoveAll()

                Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, 6) ' mouse move
                Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, 11) ' right up
                e.Button.Pushed = True
                Me.ChartRotateButton.Pushed = False
                Me.ChartZoomButton.Pushed = False
                Me.ChartInformationButton.Pushed = False

            Case "ChartZoom"
                Me._mouseType = MouseType.ZOOM
                Chart3D.ActionMaps.RemoveAll()
                Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, 5) ' mouse move

                Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, 11) ' right up
                e.Button.Pushed = True
                Me.ChartMoveButton.Pushed = False
                Me.ChartRotateButton.Pushed = False
                Me.ChartInformationButton.Pushed = False
            ' Information mode adds no action maps, so dragging on the chart maps to no chart
            ' action.
            Case "ChartInformation"
                Me._mouseType = MouseType.INFORMATION
                Chart3D.ActionMaps.RemoveAll()
                e.Button.Pushed = True
                Me.ChartZoomButton.Pushed = False
                Me.ChartMoveButton.Pushed = False
                Me.ChartRotateButton.Pushed = False
        End Select
    End Sub

    ''' <summary>
    ''' Same bitmap save as the toolbar's ChartSave button, reached from the menu.
    ''' </summary>
    Private Sub ChartSaveBmpItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSaveBmpItem.Click
        If Me.ChartSaveBmpDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Chart3D.DrawToFile(Me.ChartSaveBmpDialog.FileName, OlectraChart3D.FormatConstants.oc3dFormatBitmap)
        End If
    End Sub
    ''' <summary>
    ''' Saves as an enhanced metafile through its own dialog, so its file name and filter stay apart
    ''' from the bitmap dialog.
    ''' </summary>
    Private Sub ChartSaveEmfItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSaveEmfItem.Click

        If Me.ChartSaveEmfDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Chart3D.DrawToFile(Me.ChartSaveEmfDialog.FileName, OlectraChart3D.FormatConstants.oc3dFormatEnhMetafile)
        End If
    End Sub



    ''' <summary>
    ''' Same bitmap copy as the toolbar's ChartCopy button.
    ''' </summary>
    Private Sub ChartCopyBmpItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartCopyBmpItem.Click

        Chart3D.CopyToClipboard(OlectraChart3D.FormatConstants.oc3dFormatBitmap)

    End Sub

    Private Sub ChartCopyEmfItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartCopyEmfItem.Click

        Chart3D.CopyToClipboard(OlectraChart3D.FormatConstants.oc3dFormatEnhMetafile)

    End Sub


    ''' <summary>
    ''' Passes the press position to the chart as action 1, in addition to any action maps set by
    ''' the current mode.
    ''' </summary>
    Private Sub Chart3D_MouseDownEvent(ByVal sender As Object, ByVal e As AxOlectraChart3D._DChart3DEvents_MouseDownEvent) Handles Chart3D.MouseDownEvent
        Chart3D.CallAction(CType(1, OlectraChart3D.ActionConstants), e.x, e.y)
    End Sub

    Private Sub Chart3D_MouseUpEvent(ByVal sender As Object, ByVal e As AxOlectraChart3D._DChart3DEvents_MouseUpEvent) Handles Chart3D.MouseUpEvent
        ' On release, action 9 runs before action 2 at the same point; the order is kept as
        ' written.
        Chart3D.CallAction(CType(9, OlectraChart3D.ActionConstants), e.x, e.y)
        Chart3D.CallAction(CType(2, OlectraChart3D.ActionConstants), e.x, e.y)
    End Sub


    ''' <summary>
    ''' Maps the combo box position to a chart type and redraws the current factor with it.
    ''' </summary>
    Private Sub ChartTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartTypeComboBox.SelectedIndexChanged
        Select Case Me.ChartTypeComboBox.SelectedIndex
            Case 0
                _chartType = ChartType.R2
                Exit Select
            Case 1
                _chartType = ChartType.R
                Exit Select
            ' Index 2 and any other value, including -1 when nothing is selected, show the sign
            ' chart.
            Case Else
                _chartType = ChartType.POSITIVE_NEGATIVE
                Exit Select
        End Select


        ' Redraws at once so the surface follows the new type without reselecting the factor.
        Me.UpdateChart()



    End Sub


#End Region


    
End Class
