' Replacement for the SourceGrid2 grid library (and the SourceLibrary.Drawing alignment it uses),
' which no registry here serves: a read-only grid control that lays out and paints its cells in
' rows and columns, with fixed header rows and vertical scrolling.
Imports SourceGrid2.Cells.Real
Imports SourceGrid2.VisualModels

Namespace SourceLibrary.Drawing

    Public Enum ContentAlignment
        MiddleLeft = 16
        MiddleCenter = 32
        MiddleRight = 64
    End Enum

End Namespace

Namespace SourceGrid2

    Public Enum ContextMenuStyle
        None = 0
    End Enum

    Public Enum GridSpecialKeys
        [Default] = 2047
    End Enum

    Namespace DataModels

        ''' <summary>
        ''' How a cell's value is edited. Cells here are shown only, so they stay read-only.
        ''' </summary>
        Public Class DataModelBase
            Private _enableEdit As Boolean = True

            Public Sub New(ByVal valueType As Type)
            End Sub

            ''' <summary>
            ''' Nothing in this stub reads EnableEdit, so setting it changes nothing, unlike
            ''' SourceGrid2, where it decides whether the cell's editor may start.
            ''' </summary>
            Public Property EnableEdit() As Boolean
                Get
                    Return _enableEdit
                End Get
                Set(ByVal Value As Boolean)
                    _enableEdit = Value
                End Set
            End Property
        End Class

    End Namespace

    Namespace VisualModels

        Public Interface IVisualModel
            Property TextAlignment() As SourceLibrary.Drawing.ContentAlignment
            Property BackColor() As Color
        End Interface

        ''' <summary>
        ''' How a cell looks: its text alignment, and its back colour (Empty leaves the grid's).
        ''' </summary>
        Public Class Common
            Implements IVisualModel

            Private _textAlignment As SourceLibrary.Drawing.ContentAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleLeft
            Private _backColor As Color = Color.Empty

            Public Property TextAlignment() As SourceLibrary.Drawing.ContentAlignment Implements IVisualModel.TextAlignment
                Get
                    Return _textAlignment
                End Get
                Set(ByVal Value As SourceLibrary.Drawing.ContentAlignment)
                    _textAlignment = Value
                End Set
            End Property

            Public Property BackColor() As Color Implements IVisualModel.BackColor
                Get
                    Return _backColor
                End Get
                Set(ByVal Value As Color)
                    _backColor = Value
                End Set
            End Property
        End Class

    End Namespace

    Namespace Cells.Real

        Public Class Cell
            Private _value As Object
            Friend Grid As Grid
            Friend ReadOnly VisualModel As IVisualModel

            Public Sub New(ByVal value As Object)
                Me.New(value, Nothing, New Common)
            End Sub

            Public Sub New(ByVal value As Object, ByVal model As DataModels.DataModelBase)
                Me.New(value, model, New Common)
            End Sub

            ''' <summary>
            ''' The data model argument is ignored in this stub, while SourceGrid2 keeps it on the
            ''' cell as its editor, so no cell here can be edited whatever EnableEdit holds.
            ''' </summary>
            Public Sub New(ByVal value As Object, ByVal model As DataModels.DataModelBase, ByVal visualModel As IVisualModel)
                _value = value
                Me.VisualModel = visualModel
            End Sub

            Public Property Value() As Object
                Get
                    Return _value
                End Get
                Set(ByVal Value As Object)
                    _value = Value
                    If Grid IsNot Nothing Then Grid.Invalidate()
                End Set
            End Property

            Friend Overridable ReadOnly Property IsHeader() As Boolean
                Get
                    Return False
                End Get
            End Property
        End Class

        Public Class ColumnHeader
            Inherits Cell

            Public Sub New(ByVal text As String)
                MyBase.New(text)
                VisualModel.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter
            End Sub

            Friend Overrides ReadOnly Property IsHeader() As Boolean
                Get
                    Return True
                End Get
            End Property
        End Class

    End Namespace

    Public Class RowCollection
        Private ReadOnly _grid As Grid

        Friend Sub New(ByVal grid As Grid)
            _grid = grid
        End Sub

        Public Sub Insert(ByVal index As Integer)
            _grid.InsertRow(index)
        End Sub
    End Class

    ''' <summary>
    ''' Rows below FixedRows scroll; the fixed rows stay on top. Columns are stretched to the width
    ''' when AutoStretchColumnsToFitWidth is set, and AutoSize fits them to their text.
    ''' </summary>
    Public Class Grid
        Inherits UserControl

        Private ReadOnly _cells As New List(Of Cell())
        Private ReadOnly _widths As New List(Of Integer)
        Private _rowHeight As Integer
        Private _fixedRows As Integer
        Private ReadOnly _rows As RowCollection
        Private WithEvents scrollBar As New VScrollBar

        Public AutoSizeMinHeight As Integer
        Public AutoSizeMinWidth As Integer
        Public AutoStretchColumnsToFitWidth As Boolean
        Public AutoStretchRowsToFitHeight As Boolean
        Public ContextMenuStyle As ContextMenuStyle
        Public CustomSort As Boolean
        Public GridToolTipActive As Boolean
        Public SpecialKeys As GridSpecialKeys

        Public Sub New()
            _rows = New RowCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.White
            scrollBar.Dock = DockStyle.Right
            scrollBar.Visible = False
            Controls.Add(scrollBar)
        End Sub

        Public ReadOnly Property Rows() As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public Property ColumnsCount() As Integer
            Get
                Return _widths.Count
            End Get
            Set(ByVal Value As Integer)
                Me.Redim(RowsCount, Value)
            End Set
        End Property

        Public Property RowsCount() As Integer
            Get
                Return _cells.Count
            End Get
            Set(ByVal Value As Integer)
                Me.Redim(Value, ColumnsCount)
            End Set
        End Property

        Public Property FixedRows() As Integer
            Get
                Return _fixedRows
            End Get
            Set(ByVal Value As Integer)
                _fixedRows = Value
                UpdateView()
            End Set
        End Property

        Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return _cells(row)(column)
            End Get
            Set(ByVal Value As Cell)
                _cells(row)(column) = Value
                If Value IsNot Nothing Then Value.Grid = Me
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Rows and columns are added or dropped at the end; the cells that remain keep their place.
        ''' </summary>
        Public Sub [Redim](ByVal rows As Integer, ByVal columns As Integer)
            Do While _widths.Count < columns
                _widths.Add(80)
            Loop
            If _widths.Count > columns Then _widths.RemoveRange(columns, _widths.Count - columns)
            For r As Integer = 0 To _cells.Count - 1
                Dim row As Cell() = _cells(r)
                ReDim Preserve row(columns - 1)
                _cells(r) = row
            Next
            Do While _cells.Count < rows
                _cells.Add(New Cell(columns - 1) {})
            Loop
            If _cells.Count > rows Then _cells.RemoveRange(rows, _cells.Count - rows)
            UpdateView()
        End Sub

        Friend Sub InsertRow(ByVal index As Integer)
            _cells.Insert(index, New Cell(ColumnsCount - 1) {})
            UpdateView()
        End Sub

        ''' <summary>
        ''' Fits each column to its widest text and the rows to the font, not below the minimums.
        ''' </summary>
        Public Shadows Sub AutoSize()
            For c As Integer = 0 To ColumnsCount - 1
                Dim width As Integer = AutoSizeMinWidth
                For Each row As Cell() In _cells
                    If row(c) IsNot Nothing Then width = Math.Max(width, TextRenderer.MeasureText(CellText(row(c)), Font).Width + 8)
                Next
                _widths(c) = width
            Next
            _rowHeight = Math.Max(AutoSizeMinHeight, Font.Height + 6)
            UpdateView()
        End Sub

        Private ReadOnly Property RowHeight() As Integer
            Get
                Return Math.Max(_rowHeight, Font.Height + 6)
            End Get
        End Property

        Private Sub UpdateView()
            Dim scrolling As Integer = RowsCount - _fixedRows
            Dim visible As Integer = Math.Max(1, (ClientSize.Height - _fixedRows * RowHeight) \ RowHeight)
            scrollBar.Visible = scrolling > visible
            scrollBar.Maximum = Math.Max(0, scrolling - 1)
            scrollBar.LargeChange = visible
            If scrollBar.Value > Math.Max(0, scrolling - visible) Then scrollBar.Value = Math.Max(0, scrolling - visible)
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateView()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateView()
        End Sub

        Private Sub scrollBar_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles scrollBar.ValueChanged
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If scrollBar.Visible Then
                scrollBar.Value = Math.Max(0, Math.Min(scrollBar.Value - Math.Sign(e.Delta) * 3, scrollBar.Maximum - scrollBar.LargeChange + 1))
            End If
        End Sub

        Private Function ColumnWidths() As Integer()
            Dim widths As Integer() = _widths.ToArray()
            Dim total As Integer = 0
            For Each w As Integer In widths
                total += w
            Next
            Dim room As Integer = ClientSize.Width - If(scrollBar.Visible, scrollBar.Width, 0)
            If AutoStretchColumnsToFitWidth AndAlso total > 0 AndAlso total < room Then
                Dim used As Integer = 0
                For c As Integer = 0 To widths.Length - 1
                    widths(c) = If(c = widths.Length - 1, room - used, widths(c) * room \ total)
                    used += widths(c)
                Next
            End If
            Return widths
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim widths As Integer() = ColumnWidths()
            Dim y As Integer = 0
            For r As Integer = 0 To RowsCount - 1
                If r >= _fixedRows AndAlso r < _fixedRows + scrollBar.Value Then Continue For
                Dim x As Integer = 0
                For c As Integer = 0 To widths.Length - 1
                    DrawCell(e.Graphics, _cells(r)(c), New Rectangle(x, y, widths(c), RowHeight), r < _fixedRows)
                    x += widths(c)
                Next
                y += RowHeight
                If y > ClientSize.Height Then Exit For
            Next
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal cell As Cell, ByVal bounds As Rectangle, ByVal isFixed As Boolean)
            Dim header As Boolean = cell IsNot Nothing AndAlso cell.IsHeader
            If header Then
                g.FillRectangle(SystemBrushes.Control, bounds)
                ControlPaint.DrawBorder3D(g, bounds, Border3DStyle.RaisedInner)
            Else
                If cell IsNot Nothing AndAlso Not cell.VisualModel.BackColor.IsEmpty Then
                    Using brush As New SolidBrush(cell.VisualModel.BackColor)
                        g.FillRectangle(brush, bounds)
                    End Using
                End If
                g.DrawRectangle(Pens.LightGray, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
            End If
            If cell Is Nothing Then Return
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Select Case cell.VisualModel.TextAlignment
                Case SourceLibrary.Drawing.ContentAlignment.MiddleCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case SourceLibrary.Drawing.ContentAlignment.MiddleRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            bounds.Inflate(-3, 0)
            TextRenderer.DrawText(g, CellText(cell), Font, bounds, ForeColor, flags)
        End Sub

        Private Shared Function CellText(ByVal cell As Cell) As String
            If cell.Value Is Nothing Then Return ""
            Return cell.Value.ToString()
        End Function

    End Class

End Namespace
