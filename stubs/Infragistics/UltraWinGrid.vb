' Stands in for the grid (Infragistics.Win.UltraWinGrid) of the commercial Infragistics UI suite,
' which can't be had here. UltraGrid hosts a plain DataGridView in virtual mode that reads each
' cell from its data source's items when drawn; only what DalvoRix uses is written.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

#Region " Enums "

  ''' <summary>
  ''' Whether the user may drag columns to new places; the unnamed 0 means allowed.
  ''' </summary>
  Public Enum AllowColMoving
    NotAllowed = 1
  End Enum

  ''' <summary>
  ''' How columns are sized to fill the grid's width; the unnamed 0 means not at all.
  ''' </summary>
  Public Enum AutoFitStyle
    ResizeAllColumns = 1
    ExtendLastColumn = 2
  End Enum

  ''' <summary>
  ''' What a click on a cell does.
  ''' </summary>
  Public Enum CellClickAction
    EditAndSelectText
    RowSelect
  End Enum

  ''' <summary>
  ''' What a click on a column header does; Default does not sort.
  ''' </summary>
  Public Enum HeaderClickAction
    [Default]
    SortSingle
    SortMulti
  End Enum

  ''' <summary>
  ''' How rows may be filtered.
  ''' </summary>
  Public Enum RowFilterMode
    [Default]
  End Enum

  ''' <summary>
  ''' How row heights are set; AutoFixed means the user can't change them.
  ''' </summary>
  Public Enum RowSizing
    AutoFixed = 1
  End Enum

  ''' <summary>
  ''' How far the grid scrolls.
  ''' </summary>
  Public Enum ScrollBounds
    ScrollToFill
  End Enum

  ''' <summary>
  ''' How the grid scrolls.
  ''' </summary>
  Public Enum ScrollStyle
    Immediate
  End Enum

  ''' <summary>
  ''' How many rows may be selected; the unnamed 0 means several.
  ''' </summary>
  Public Enum SelectType
    [Single] = 1
  End Enum

#End Region

#Region " Event arguments "

  ''' <summary>
  ''' Data of InitializeLayout, raised each time a data source is bound.
  ''' </summary>
  Public Class InitializeLayoutEventArgs
    Inherits EventArgs

    Private _layout As UltraGridLayout

    Public Sub New(ByVal layout As UltraGridLayout)
      _layout = layout
    End Sub

    ''' <summary>
    ''' The grid's layout, to be set up by the handler.
    ''' </summary>
    Public ReadOnly Property Layout() As UltraGridLayout
      Get
        Return _layout
      End Get
    End Property

  End Class

  ''' <summary>
  ''' Data of AfterSelectChange, raised after the selected rows changed.
  ''' </summary>
  Public Class AfterSelectChangeEventArgs
    Inherits EventArgs
  End Class

  ''' <summary>
  ''' Data of BeforeCellActivate, raised when the user clicks a cell.
  ''' </summary>
  Public Class CancelableCellEventArgs
    Inherits CancelEventArgs

    Private _cell As UltraGridCell

    Public Sub New(ByVal cell As UltraGridCell)
      _cell = cell
    End Sub

    ''' <summary>
    ''' The cell about to become active.
    ''' </summary>
    Public ReadOnly Property Cell() As UltraGridCell
      Get
        Return _cell
      End Get
    End Property

  End Class

#End Region

  ''' <summary>
  ''' Grid showing the items of an IList data source as rows and their public properties as columns.
  ''' The DataGridView inside fills it; its mouse and drag events are raised as the grid's own, at the
  ''' same client coordinates.
  ''' </summary>
  Public Class UltraGrid
    Inherits Control
    Implements ISupportInitialize

    Private WithEvents _view As New DataGridView
    Private _dataSource As Object
    Private _layout As UltraGridLayout
    Private _rows As New List(Of UltraGridRow)
    Private _selected As Selected
    Private _sortColumn As DataGridViewColumn
    ''' <summary>
    ''' Above 0 while the grid changes the selection itself, so SelectionChanged is not passed on.
    ''' </summary>
    Private _quiet As Integer

    ''' <summary>
    ''' Raised after a data source is bound, for the handler to set up the layout.
    ''' </summary>
    Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
    ''' <summary>
    ''' Raised after the selected rows changed, by the user or by code.
    ''' </summary>
    Public Event AfterSelectChange As EventHandler(Of AfterSelectChangeEventArgs)
    ''' <summary>
    ''' Raised when the user clicks a cell with the left button.
    ''' </summary>
    Public Event BeforeCellActivate As EventHandler(Of CancelableCellEventArgs)

    Public Sub New()
      _layout = New UltraGridLayout(Me)
      _selected = New Selected(Me)
      _view.Dock = DockStyle.Fill
      _view.VirtualMode = True
      _view.AllowUserToAddRows = False
      _view.AllowUserToResizeRows = False
      _view.MultiSelect = False
      _view.BackgroundColor = SystemColors.Window
      Controls.Add(_view)
    End Sub

    ''' <summary>
    ''' The IList whose items are shown. Setting it rebuilds columns and rows, clears the selection
    ''' and raises InitializeLayout.
    ''' </summary>
    Public Property DataSource() As Object
      Get
        Return _dataSource
      End Get
      Set(ByVal value As Object)
        _dataSource = value
        Bind()
      End Set
    End Property

    ''' <summary>
    ''' Layout settings: band, columns, behaviour flags and hit-testing.
    ''' </summary>
    Public ReadOnly Property DisplayLayout() As UltraGridLayout
      Get
        Return _layout
      End Get
    End Property

    ''' <summary>
    ''' The rows in display order.
    ''' </summary>
    Public ReadOnly Property Rows() As RowsCollection
      Get
        Return New RowsCollection(_rows)
      End Get
    End Property

    ''' <summary>
    ''' The selected rows.
    ''' </summary>
    Public ReadOnly Property Selected() As Selected
      Get
        Return _selected
      End Get
    End Property

    ''' <summary>
    ''' The row holding the current cell, or Nothing. Setting it leaves the selection as it was.
    ''' </summary>
    Public Property ActiveRow() As UltraGridRow
      Get
        If _view.CurrentCell Is Nothing Then Return Nothing
        Return _rows(_view.CurrentCell.RowIndex)
      End Get
      Set(ByVal value As UltraGridRow)
        Dim column As DataGridViewColumn = EdgeColumn(False)
        If value Is Nothing OrElse column Is Nothing Then Exit Property
        Dim before As Integer = SelectedIndex()
        _quiet += 1
        _view.CurrentCell = _view(column.Index, value.Index)
        _view.ClearSelection()
        If before >= 0 Then _view.Rows(before).Selected = True
        _quiet -= 1
        _view.Invalidate()
      End Set
    End Property

    ''' <summary>
    ''' Reads the data source again: rows follow its count, and every cell is redrawn from its item.
    ''' </summary>
    Public Overrides Sub Refresh()
      If _dataSource IsNot Nothing AndAlso DirectCast(_dataSource, IList).Count <> _rows.Count Then
        LoadRows()
      End If
      _view.Invalidate()
      MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' Starts the designer's batch of settings.
    ''' </summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      DirectCast(_view, ISupportInitialize).BeginInit()
    End Sub

    ''' <summary>
    ''' Ends the designer's batch of settings.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
      DirectCast(_view, ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' The DataGridView the grid draws with.
    ''' </summary>
    Friend ReadOnly Property View() As DataGridView
      Get
        Return _view
      End Get
    End Property

    ''' <summary>
    ''' The row shown at the given display position.
    ''' </summary>
    Friend Function RowAt(ByVal index As Integer) As UltraGridRow
      Return _rows(index)
    End Function

    ''' <summary>
    ''' Display position of the row.
    ''' </summary>
    Friend Function IndexOfRow(ByVal row As UltraGridRow) As Integer
      Return _rows.IndexOf(row)
    End Function

    ''' <summary>
    ''' The item of the data source at the given list position.
    ''' </summary>
    Friend Function ListObject(ByVal listIndex As Integer) As Object
      Return DirectCast(_dataSource, IList)(listIndex)
    End Function

    ''' <summary>
    ''' Selects or unselects a row; with single selection, selecting a row unselects the others.
    ''' AfterSelectChange is raised once if the selection changed.
    ''' </summary>
    Friend Sub SelectRow(ByVal row As UltraGridRow, ByVal value As Boolean)
      Dim before As Integer = SelectedIndex()
      _quiet += 1
      If value = True AndAlso _view.MultiSelect = False Then _view.ClearSelection()
      _view.Rows(row.Index).Selected = value
      _quiet -= 1
      If SelectedIndex() <> before Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs)
    End Sub

    ''' <summary>
    ''' Unselects all rows, raising AfterSelectChange if any was selected.
    ''' </summary>
    Friend Sub ClearSelection()
      Dim before As Integer = _view.SelectedRows.Count
      _quiet += 1
      _view.ClearSelection()
      _quiet -= 1
      If before > 0 Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs)
    End Sub

    ''' <summary>
    ''' Puts the Override, band and layout settings onto the DataGridView.
    ''' </summary>
    Friend Sub ApplyLayout()
      Dim settings As UltraGridOverride = _layout.Override
      _view.MultiSelect = (settings.SelectTypeRow <> SelectType.Single)
      _view.SelectionMode = If(settings.CellClickAction = CellClickAction.RowSelect, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
      _view.ReadOnly = (settings.AllowUpdate = DefaultableBoolean.False)
      _view.AllowUserToDeleteRows = (settings.AllowDelete <> DefaultableBoolean.False)
      _view.AllowUserToOrderColumns = (settings.AllowColMoving <> AllowColMoving.NotAllowed)
      _view.RowHeadersVisible = (settings.RowSelectors <> DefaultableBoolean.False)
      _view.DefaultCellStyle.WrapMode = If(settings.CellMultiLine = DefaultableBoolean.True, DataGridViewTriState.True, DataGridViewTriState.False)
      _view.AlternatingRowsDefaultCellStyle.BackColor = settings.RowAlternateAppearance.BackColor
      _view.ColumnHeadersVisible = _layout.Bands(0).ColHeadersVisible
      Dim last As DataGridViewColumn = EdgeColumn(True)
      For Each column As DataGridViewColumn In _view.Columns
        column.SortMode = If(settings.HeaderClickAction = HeaderClickAction.Default, DataGridViewColumnSortMode.NotSortable, DataGridViewColumnSortMode.Programmatic)
        Dim fill As Boolean = (_layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns) OrElse (_layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn AndAlso column Is last)
        column.AutoSizeMode = If(fill, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
      Next
      ' Mono shares the width out again only on layout, and would otherwise still count hidden columns.
      _view.PerformLayout()
    End Sub

    ''' <summary>
    ''' The leftmost or, when last is True, the rightmost visible column, or Nothing.
    ''' </summary>
    Private Function EdgeColumn(ByVal last As Boolean) As DataGridViewColumn
      Dim found As DataGridViewColumn = Nothing
      For Each column As DataGridViewColumn In _view.Columns
        If column.Visible = True AndAlso (found Is Nothing OrElse (column.DisplayIndex > found.DisplayIndex) = last) Then found = column
      Next
      Return found
    End Function

    ''' <summary>
    ''' Display position of the first selected row, or -1.
    ''' </summary>
    Private Function SelectedIndex() As Integer
      If _view.SelectedRows.Count = 0 Then Return -1
      Return _view.SelectedRows(0).Index
    End Function

    ''' <summary>
    ''' Builds one column per browsable public property of the list's item type, then the rows.
    ''' </summary>
    Private Sub Bind()
      Dim hadSelection As Boolean = _view.SelectedRows.Count > 0
      _quiet += 1
      _view.RowCount = 0
      _view.Columns.Clear()
      _sortColumn = Nothing
      Dim columns As New List(Of UltraGridColumn)
      If _dataSource IsNot Nothing Then
        For Each descriptor As PropertyDescriptor In ListBindingHelper.GetListItemProperties(_dataSource)
          Dim column As DataGridViewColumn
          If descriptor.PropertyType Is GetType(Boolean) Then
            column = New DataGridViewCheckBoxColumn
          Else
            column = New DataGridViewTextBoxColumn
          End If
          column.Name = descriptor.Name
          column.HeaderText = descriptor.DisplayName
          _view.Columns.Add(column)
          columns.Add(New UltraGridColumn(column, descriptor))
        Next
      End If
      _layout.Bands(0).Columns = New ColumnsCollection(columns)
      LoadRows()
      _quiet -= 1
      If hadSelection = True Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs)
      If _dataSource IsNot Nothing Then RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(_layout))
      ApplyLayout()
    End Sub

    ''' <summary>
    ''' Makes one row per item of the data source, in list order.
    ''' </summary>
    Private Sub LoadRows()
      _quiet += 1
      _rows.Clear()
      Dim count As Integer = 0
      If _dataSource IsNot Nothing Then count = DirectCast(_dataSource, IList).Count
      For i As Integer = 0 To count - 1
        _rows.Add(New UltraGridRow(Me, i))
      Next
      _view.RowCount = count
      _view.ClearSelection()
      _quiet -= 1
    End Sub

    Private Sub View_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles _view.CellValueNeeded
      If e.RowIndex < _rows.Count Then e.Value = _rows(e.RowIndex).Cells(_view.Columns(e.ColumnIndex).Name).Value
    End Sub

    Private Sub View_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles _view.CellMouseDown
      If e.Button = MouseButtons.Left AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
        RaiseEvent BeforeCellActivate(Me, New CancelableCellEventArgs(_rows(e.RowIndex).Cells(_view.Columns(e.ColumnIndex).Name)))
      End If
    End Sub

    ''' <summary>
    ''' Sorts the rows by the clicked column when the header click action sorts; a second click on
    ''' the same column reverses the order. The selected row stays selected.
    ''' </summary>
    Private Sub View_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles _view.ColumnHeaderMouseClick
      Dim column As DataGridViewColumn = _view.Columns(e.ColumnIndex)
      If column.SortMode <> DataGridViewColumnSortMode.Programmatic Then Exit Sub
      Dim descending As Boolean = (column Is _sortColumn AndAlso column.HeaderCell.SortGlyphDirection = SortOrder.Ascending)
      Dim selectedRow As UltraGridRow = Nothing
      If _view.SelectedRows.Count > 0 Then selectedRow = _rows(_view.SelectedRows(0).Index)
      _rows.Sort(Function(a As UltraGridRow, b As UltraGridRow) If(descending, -1, 1) * Comparer.Default.Compare(a.Cells(column.Name).Value, b.Cells(column.Name).Value))
      If _sortColumn IsNot Nothing Then _sortColumn.HeaderCell.SortGlyphDirection = SortOrder.None
      _sortColumn = column
      column.HeaderCell.SortGlyphDirection = If(descending, SortOrder.Descending, SortOrder.Ascending)
      _quiet += 1
      _view.ClearSelection()
      If selectedRow IsNot Nothing Then _view.Rows(selectedRow.Index).Selected = True
      _quiet -= 1
      _view.Invalidate()
    End Sub

    ''' <summary>
    ''' A user's change of the selection; the rows cleared while the grid is torn down are none.
    ''' </summary>
    Private Sub View_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _view.SelectionChanged
      If _quiet = 0 AndAlso Disposing = False AndAlso IsDisposed = False Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs)
    End Sub

    ''' <summary>
    ''' Raises the grid's MouseDown, then redraws, since the handler may have changed the items.
    ''' </summary>
    Private Sub View_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _view.MouseDown
      OnMouseDown(e)
      _view.Invalidate()
    End Sub

    Private Sub View_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles _view.DragEnter
      OnDragEnter(e)
    End Sub

    Private Sub View_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles _view.DragDrop
      OnDragDrop(e)
    End Sub

    ''' <summary>
    ''' Whether files and data can be dropped on the grid; the DataGridView takes the drops.
    ''' </summary>
    Public Overrides Property AllowDrop() As Boolean
      Get
        Return _view.AllowDrop
      End Get
      Set(ByVal value As Boolean)
        _view.AllowDrop = value
      End Set
    End Property

  End Class

#Region " Layout "

  ''' <summary>
  ''' Layout of a grid: its single band, behaviour flags, fitting of columns and hit-testing. The
  ''' remaining properties are kept for the designer.
  ''' </summary>
  Public Class UltraGridLayout

    Private _grid As UltraGrid
    Private _override As UltraGridOverride
    Private _bands As BandsCollection
    Private _groupByBox As New GroupByBox
    Private _autoFitStyle As AutoFitStyle
    Private _appearance As Appearance
    Private _borderStyle As UIElementBorderStyle
    Private _captionVisible As DefaultableBoolean
    Private _maxColScrollRegions As Integer
    Private _maxRowScrollRegions As Integer
    Private _scrollBounds As ScrollBounds
    Private _scrollStyle As ScrollStyle

    Friend Sub New(ByVal grid As UltraGrid)
      _grid = grid
      _override = New UltraGridOverride(grid)
      _bands = New BandsCollection(New UltraGridBand(Me, grid))
    End Sub

    ''' <summary>
    ''' Behaviour flags for all rows and cells.
    ''' </summary>
    Public ReadOnly Property Override() As UltraGridOverride
      Get
        Return _override
      End Get
    End Property

    ''' <summary>
    ''' The bands; a flat list has one.
    ''' </summary>
    Public ReadOnly Property Bands() As BandsCollection
      Get
        Return _bands
      End Get
    End Property

    ''' <summary>
    ''' How columns fill the grid's width: ResizeAllColumns shares it out, ExtendLastColumn widens
    ''' the last visible column.
    ''' </summary>
    Public Property AutoFitStyle() As AutoFitStyle
      Get
        Return _autoFitStyle
      End Get
      Set(ByVal value As AutoFitStyle)
        _autoFitStyle = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' The grid's root element, for finding the cell under a point.
    ''' </summary>
    Public ReadOnly Property UIElement() As UIElement
      Get
        Return New GridUIElement(_grid, Nothing)
      End Get
    End Property

    ''' <summary>
    ''' The group-by box above the rows (never shown).
    ''' </summary>
    Public ReadOnly Property GroupByBox() As GroupByBox
      Get
        Return _groupByBox
      End Get
    End Property

    ''' <summary>
    ''' Colours of the grid as a whole.
    ''' </summary>
    Public Property Appearance() As Appearance
      Get
        Return _appearance
      End Get
      Set(ByVal value As Appearance)
        _appearance = value
      End Set
    End Property

    ''' <summary>
    ''' Border of the grid.
    ''' </summary>
    Public Property BorderStyle() As UIElementBorderStyle
      Get
        Return _borderStyle
      End Get
      Set(ByVal value As UIElementBorderStyle)
        _borderStyle = value
      End Set
    End Property

    ''' <summary>
    ''' Whether a caption is drawn above the grid (never).
    ''' </summary>
    Public Property CaptionVisible() As DefaultableBoolean
      Get
        Return _captionVisible
      End Get
      Set(ByVal value As DefaultableBoolean)
        _captionVisible = value
      End Set
    End Property

    ''' <summary>
    ''' Limit of column scroll regions.
    ''' </summary>
    Public Property MaxColScrollRegions() As Integer
      Get
        Return _maxColScrollRegions
      End Get
      Set(ByVal value As Integer)
        _maxColScrollRegions = value
      End Set
    End Property

    ''' <summary>
    ''' Limit of row scroll regions.
    ''' </summary>
    Public Property MaxRowScrollRegions() As Integer
      Get
        Return _maxRowScrollRegions
      End Get
      Set(ByVal value As Integer)
        _maxRowScrollRegions = value
      End Set
    End Property

    ''' <summary>
    ''' How far the grid scrolls.
    ''' </summary>
    Public Property ScrollBounds() As ScrollBounds
      Get
        Return _scrollBounds
      End Get
      Set(ByVal value As ScrollBounds)
        _scrollBounds = value
      End Set
    End Property

    ''' <summary>
    ''' How the grid scrolls.
    ''' </summary>
    Public Property ScrollStyle() As ScrollStyle
      Get
        Return _scrollStyle
      End Get
      Set(ByVal value As ScrollStyle)
        _scrollStyle = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Hit-testing element of a grid: the root one, or the one found under a point with its cell.
  ''' </summary>
  Friend Class GridUIElement
    Inherits UIElement

    Private _grid As UltraGrid
    Private _cell As UltraGridCell

    Public Sub New(ByVal grid As UltraGrid, ByVal cell As UltraGridCell)
      _grid = grid
      _cell = cell
    End Sub

    Public Overrides Function ElementFromPoint(ByVal point As Point) As UIElement
      If _grid.ClientRectangle.Contains(point) = False Then Return Nothing
      Dim hit As DataGridView.HitTestInfo = _grid.View.HitTest(point.X, point.Y)
      Dim cell As UltraGridCell = Nothing
      If hit.Type = DataGridViewHitTestType.Cell Then cell = _grid.RowAt(hit.RowIndex).Cells(_grid.View.Columns(hit.ColumnIndex).Name)
      Return New GridUIElement(_grid, cell)
    End Function

    Public Overrides Function GetContext(ByVal type As Type) As Object
      If _cell IsNot Nothing AndAlso type.IsInstanceOfType(_cell) Then Return _cell
      Return Nothing
    End Function

  End Class

  ''' <summary>
  ''' The group-by box of a grid; its settings are kept for the designer and it is never shown.
  ''' </summary>
  Public Class GroupByBox

    Private _appearance As Appearance
    Private _bandLabelAppearance As Appearance
    Private _promptAppearance As Appearance
    Private _borderStyle As UIElementBorderStyle
    Private _hidden As Boolean

    ''' <summary>
    ''' Colours of the box.
    ''' </summary>
    Public Property Appearance() As Appearance
      Get
        Return _appearance
      End Get
      Set(ByVal value As Appearance)
        _appearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of band labels.
    ''' </summary>
    Public Property BandLabelAppearance() As Appearance
      Get
        Return _bandLabelAppearance
      End Get
      Set(ByVal value As Appearance)
        _bandLabelAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of the prompt text.
    ''' </summary>
    Public Property PromptAppearance() As Appearance
      Get
        Return _promptAppearance
      End Get
      Set(ByVal value As Appearance)
        _promptAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Border of the box.
    ''' </summary>
    Public Property BorderStyle() As UIElementBorderStyle
      Get
        Return _borderStyle
      End Get
      Set(ByVal value As UIElementBorderStyle)
        _borderStyle = value
      End Set
    End Property

    ''' <summary>
    ''' Whether the box is hidden.
    ''' </summary>
    Public Property Hidden() As Boolean
      Get
        Return _hidden
      End Get
      Set(ByVal value As Boolean)
        _hidden = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Behaviour flags and colours of rows, cells and headers. The behaviour flags and the alternate
  ''' row colour are put onto the grid when set; the other appearances are kept for the designer.
  ''' </summary>
  Public Class UltraGridOverride

    Private _grid As UltraGrid
    Private _selectTypeRow As SelectType
    Private _cellClickAction As CellClickAction
    Private _headerClickAction As HeaderClickAction
    Private _allowUpdate As DefaultableBoolean
    Private _allowDelete As DefaultableBoolean
    Private _allowColMoving As AllowColMoving
    Private _rowFilterMode As RowFilterMode
    Private _rowSelectors As DefaultableBoolean
    Private _rowSizing As RowSizing
    Private _cellMultiLine As DefaultableBoolean
    Private _rowAlternateAppearance As New Appearance
    Private _activeCellAppearance As Appearance
    Private _activeRowAppearance As Appearance
    Private _cardAreaAppearance As Appearance
    Private _cellAppearance As Appearance
    Private _groupByRowAppearance As Appearance
    Private _headerAppearance As Appearance
    Private _rowAppearance As Appearance
    Private _templateAddRowAppearance As Appearance
    Private _borderStyleCell As UIElementBorderStyle
    Private _borderStyleRow As UIElementBorderStyle
    Private _cellPadding As Integer
    Private _headerStyle As HeaderStyle

    Friend Sub New(ByVal grid As UltraGrid)
      _grid = grid
    End Sub

    ''' <summary>
    ''' How many rows may be selected.
    ''' </summary>
    Public Property SelectTypeRow() As SelectType
      Get
        Return _selectTypeRow
      End Get
      Set(ByVal value As SelectType)
        _selectTypeRow = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' What a click on a cell does; RowSelect selects the whole row.
    ''' </summary>
    Public Property CellClickAction() As CellClickAction
      Get
        Return _cellClickAction
      End Get
      Set(ByVal value As CellClickAction)
        _cellClickAction = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' What a click on a column header does.
    ''' </summary>
    Public Property HeaderClickAction() As HeaderClickAction
      Get
        Return _headerClickAction
      End Get
      Set(ByVal value As HeaderClickAction)
        _headerClickAction = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' Whether cells can be edited.
    ''' </summary>
    Public Property AllowUpdate() As DefaultableBoolean
      Get
        Return _allowUpdate
      End Get
      Set(ByVal value As DefaultableBoolean)
        _allowUpdate = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' Whether the user can delete rows.
    ''' </summary>
    Public Property AllowDelete() As DefaultableBoolean
      Get
        Return _allowDelete
      End Get
      Set(ByVal value As DefaultableBoolean)
        _allowDelete = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' Whether the user can move columns.
    ''' </summary>
    Public Property AllowColMoving() As AllowColMoving
      Get
        Return _allowColMoving
      End Get
      Set(ByVal value As AllowColMoving)
        _allowColMoving = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' How rows may be filtered (the grid has no filtering).
    ''' </summary>
    Public Property RowFilterMode() As RowFilterMode
      Get
        Return _rowFilterMode
      End Get
      Set(ByVal value As RowFilterMode)
        _rowFilterMode = value
      End Set
    End Property

    ''' <summary>
    ''' Whether the selector column left of the rows is shown.
    ''' </summary>
    Public Property RowSelectors() As DefaultableBoolean
      Get
        Return _rowSelectors
      End Get
      Set(ByVal value As DefaultableBoolean)
        _rowSelectors = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' How row heights are set; the user never resizes rows here.
    ''' </summary>
    Public Property RowSizing() As RowSizing
      Get
        Return _rowSizing
      End Get
      Set(ByVal value As RowSizing)
        _rowSizing = value
      End Set
    End Property

    ''' <summary>
    ''' Whether cell text wraps onto several lines.
    ''' </summary>
    Public Property CellMultiLine() As DefaultableBoolean
      Get
        Return _cellMultiLine
      End Get
      Set(ByVal value As DefaultableBoolean)
        _cellMultiLine = value
        _grid.ApplyLayout()
      End Set
    End Property

    ''' <summary>
    ''' Colours of every second row; its BackColor is drawn.
    ''' </summary>
    Public Property RowAlternateAppearance() As Appearance
      Get
        Return _rowAlternateAppearance
      End Get
      Set(ByVal value As Appearance)
        _rowAlternateAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of the active cell.
    ''' </summary>
    Public Property ActiveCellAppearance() As Appearance
      Get
        Return _activeCellAppearance
      End Get
      Set(ByVal value As Appearance)
        _activeCellAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of the active row.
    ''' </summary>
    Public Property ActiveRowAppearance() As Appearance
      Get
        Return _activeRowAppearance
      End Get
      Set(ByVal value As Appearance)
        _activeRowAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of the card area.
    ''' </summary>
    Public Property CardAreaAppearance() As Appearance
      Get
        Return _cardAreaAppearance
      End Get
      Set(ByVal value As Appearance)
        _cardAreaAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of cells.
    ''' </summary>
    Public Property CellAppearance() As Appearance
      Get
        Return _cellAppearance
      End Get
      Set(ByVal value As Appearance)
        _cellAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of group-by rows.
    ''' </summary>
    Public Property GroupByRowAppearance() As Appearance
      Get
        Return _groupByRowAppearance
      End Get
      Set(ByVal value As Appearance)
        _groupByRowAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of headers.
    ''' </summary>
    Public Property HeaderAppearance() As Appearance
      Get
        Return _headerAppearance
      End Get
      Set(ByVal value As Appearance)
        _headerAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of rows.
    ''' </summary>
    Public Property RowAppearance() As Appearance
      Get
        Return _rowAppearance
      End Get
      Set(ByVal value As Appearance)
        _rowAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Colours of the add-row template.
    ''' </summary>
    Public Property TemplateAddRowAppearance() As Appearance
      Get
        Return _templateAddRowAppearance
      End Get
      Set(ByVal value As Appearance)
        _templateAddRowAppearance = value
      End Set
    End Property

    ''' <summary>
    ''' Border of cells.
    ''' </summary>
    Public Property BorderStyleCell() As UIElementBorderStyle
      Get
        Return _borderStyleCell
      End Get
      Set(ByVal value As UIElementBorderStyle)
        _borderStyleCell = value
      End Set
    End Property

    ''' <summary>
    ''' Border of rows.
    ''' </summary>
    Public Property BorderStyleRow() As UIElementBorderStyle
      Get
        Return _borderStyleRow
      End Get
      Set(ByVal value As UIElementBorderStyle)
        _borderStyleRow = value
      End Set
    End Property

    ''' <summary>
    ''' Space inside cells.
    ''' </summary>
    Public Property CellPadding() As Integer
      Get
        Return _cellPadding
      End Get
      Set(ByVal value As Integer)
        _cellPadding = value
      End Set
    End Property

    ''' <summary>
    ''' Look of headers.
    ''' </summary>
    Public Property HeaderStyle() As HeaderStyle
      Get
        Return _headerStyle
      End Get
      Set(ByVal value As HeaderStyle)
        _headerStyle = value
      End Set
    End Property

  End Class

#End Region

#Region " Bands, columns, rows and cells "

  ''' <summary>
  ''' The bands of a grid.
  ''' </summary>
  Public Class BandsCollection

    Private _band As UltraGridBand

    Friend Sub New(ByVal band As UltraGridBand)
      _band = band
    End Sub

    ''' <summary>
    ''' The band at the index; a flat list has only band 0.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
      Get
        If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
        Return _band
      End Get
    End Property

  End Class

  ''' <summary>
  ''' One level of rows with its columns.
  ''' </summary>
  Public Class UltraGridBand

    Private _layout As UltraGridLayout
    Private _grid As UltraGrid
    Private _columns As New ColumnsCollection(New List(Of UltraGridColumn))
    Private _colHeadersVisible As Boolean = True

    Friend Sub New(ByVal layout As UltraGridLayout, ByVal grid As UltraGrid)
      _layout = layout
      _grid = grid
    End Sub

    ''' <summary>
    ''' The columns of the bound item type; replaced on each bind.
    ''' </summary>
    Public Property Columns() As ColumnsCollection
      Get
        Return _columns
      End Get
      Friend Set(ByVal value As ColumnsCollection)
        _columns = value
      End Set
    End Property

    ''' <summary>
    ''' The layout the band belongs to.
    ''' </summary>
    Public ReadOnly Property Layout() As UltraGridLayout
      Get
        Return _layout
      End Get
    End Property

    ''' <summary>
    ''' Whether the column headers are shown.
    ''' </summary>
    Public Property ColHeadersVisible() As Boolean
      Get
        Return _colHeadersVisible
      End Get
      Set(ByVal value As Boolean)
        _colHeadersVisible = value
        _grid.ApplyLayout()
      End Set
    End Property

  End Class

  ''' <summary>
  ''' The columns of a band, by key.
  ''' </summary>
  Public Class ColumnsCollection

    Private _columns As New Dictionary(Of String, UltraGridColumn)

    Friend Sub New(ByVal columns As IEnumerable(Of UltraGridColumn))
      For Each column As UltraGridColumn In columns
        _columns.Add(column.Key, column)
      Next
    End Sub

    ''' <summary>
    ''' The column with the key (the property name); throws KeyNotFoundException for an unknown key.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
      Get
        Return _columns(key)
      End Get
    End Property

  End Class

  ''' <summary>
  ''' A column, showing one property of the items.
  ''' </summary>
  Public Class UltraGridColumn

    Private _column As DataGridViewColumn
    Private _descriptor As PropertyDescriptor
    Private _header As ColumnHeader

    Friend Sub New(ByVal column As DataGridViewColumn, ByVal descriptor As PropertyDescriptor)
      _column = column
      _descriptor = descriptor
      _header = New ColumnHeader(column)
    End Sub

    ''' <summary>
    ''' The name of the property shown.
    ''' </summary>
    Public ReadOnly Property Key() As String
      Get
        Return _column.Name
      End Get
    End Property

    ''' <summary>
    ''' The column's header.
    ''' </summary>
    Public ReadOnly Property Header() As ColumnHeader
      Get
        Return _header
      End Get
    End Property

    ''' <summary>
    ''' Whether the column is hidden.
    ''' </summary>
    Public Property Hidden() As Boolean
      Get
        Return _column.Visible = False
      End Get
      Set(ByVal value As Boolean)
        _column.Visible = Not value
      End Set
    End Property

    ''' <summary>
    ''' Width in pixels.
    ''' </summary>
    Public Property Width() As Integer
      Get
        Return _column.Width
      End Get
      Set(ByVal value As Integer)
        _column.Width = value
      End Set
    End Property

    ''' <summary>
    ''' The property's value on an item.
    ''' </summary>
    Friend Function ValueOf(ByVal item As Object) As Object
      Return _descriptor.GetValue(item)
    End Function

  End Class

  ''' <summary>
  ''' The header of a column.
  ''' </summary>
  Public Class ColumnHeader

    Private _column As DataGridViewColumn

    Friend Sub New(ByVal column As DataGridViewColumn)
      _column = column
    End Sub

    ''' <summary>
    ''' Text of the header.
    ''' </summary>
    Public Property Caption() As String
      Get
        Return _column.HeaderText
      End Get
      Set(ByVal value As String)
        _column.HeaderText = value
      End Set
    End Property

    ''' <summary>
    ''' Position of the column from the left, hidden columns included.
    ''' </summary>
    Public Property VisiblePosition() As Integer
      Get
        Return _column.DisplayIndex
      End Get
      Set(ByVal value As Integer)
        _column.DisplayIndex = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' The rows of a grid in display order.
  ''' </summary>
  Public Class RowsCollection

    Private _rows As List(Of UltraGridRow)

    Friend Sub New(ByVal rows As List(Of UltraGridRow))
      _rows = rows
    End Sub

    ''' <summary>
    ''' The row at the display position.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
      Get
        Return _rows(index)
      End Get
    End Property

  End Class

  ''' <summary>
  ''' What is selected in a grid.
  ''' </summary>
  Public Class Selected

    Private _rows As SelectedRowsCollection

    Friend Sub New(ByVal grid As UltraGrid)
      _rows = New SelectedRowsCollection(grid)
    End Sub

    ''' <summary>
    ''' The selected rows.
    ''' </summary>
    Public ReadOnly Property Rows() As SelectedRowsCollection
      Get
        Return _rows
      End Get
    End Property

  End Class

  ''' <summary>
  ''' The selected rows of a grid, read from and written to the grid's selection.
  ''' </summary>
  Public Class SelectedRowsCollection

    Private _grid As UltraGrid

    Friend Sub New(ByVal grid As UltraGrid)
      _grid = grid
    End Sub

    ''' <summary>
    ''' Number of selected rows.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return _grid.View.SelectedRows.Count
      End Get
    End Property

    ''' <summary>
    ''' The selected row at the index.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
      Get
        Return _grid.RowAt(_grid.View.SelectedRows(index).Index)
      End Get
    End Property

    ''' <summary>
    ''' Selects the row and returns its place among the selected rows.
    ''' </summary>
    Public Function Add(ByVal row As UltraGridRow) As Integer
      row.Selected = True
      Return Count - 1
    End Function

    ''' <summary>
    ''' Unselects all rows.
    ''' </summary>
    Public Sub Clear()
      _grid.ClearSelection()
    End Sub

  End Class

  ''' <summary>
  ''' A row, showing one item of the data source.
  ''' </summary>
  Public Class UltraGridRow

    Private _grid As UltraGrid
    Private _listIndex As Integer

    Friend Sub New(ByVal grid As UltraGrid, ByVal listIndex As Integer)
      _grid = grid
      _listIndex = listIndex
    End Sub

    ''' <summary>
    ''' Position of the row in the display, which header sorting changes.
    ''' </summary>
    Public ReadOnly Property Index() As Integer
      Get
        Return _grid.IndexOfRow(Me)
      End Get
    End Property

    ''' <summary>
    ''' Position of the row's item in the data source.
    ''' </summary>
    Public ReadOnly Property ListIndex() As Integer
      Get
        Return _listIndex
      End Get
    End Property

    ''' <summary>
    ''' The row's cells, by column key.
    ''' </summary>
    Public ReadOnly Property Cells() As CellsCollection
      Get
        Return New CellsCollection(Me, _grid.DisplayLayout.Bands(0).Columns)
      End Get
    End Property

    ''' <summary>
    ''' Whether the row is selected.
    ''' </summary>
    Public Property Selected() As Boolean
      Get
        Return _grid.View.Rows(Index).Selected
      End Get
      Set(ByVal value As Boolean)
        _grid.SelectRow(Me, value)
      End Set
    End Property

    ''' <summary>
    ''' The item the row shows.
    ''' </summary>
    Friend ReadOnly Property ListObject() As Object
      Get
        Return _grid.ListObject(_listIndex)
      End Get
    End Property

  End Class

  ''' <summary>
  ''' The cells of a row, by column key.
  ''' </summary>
  Public Class CellsCollection

    Private _row As UltraGridRow
    Private _columns As ColumnsCollection

    Friend Sub New(ByVal row As UltraGridRow, ByVal columns As ColumnsCollection)
      _row = row
      _columns = columns
    End Sub

    ''' <summary>
    ''' The cell in the column with the key.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
      Get
        Return New UltraGridCell(_row, _columns(key))
      End Get
    End Property

  End Class

  ''' <summary>
  ''' The meeting of a row and a column.
  ''' </summary>
  Public Class UltraGridCell

    Private _row As UltraGridRow
    Private _column As UltraGridColumn

    Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
      _row = row
      _column = column
    End Sub

    ''' <summary>
    ''' The cell's row.
    ''' </summary>
    Public ReadOnly Property Row() As UltraGridRow
      Get
        Return _row
      End Get
    End Property

    ''' <summary>
    ''' The cell's column.
    ''' </summary>
    Public ReadOnly Property Column() As UltraGridColumn
      Get
        Return _column
      End Get
    End Property

    ''' <summary>
    ''' The column's property read from the row's item now.
    ''' </summary>
    Public ReadOnly Property Value() As Object
      Get
        Return _column.ValueOf(_row.ListObject)
      End Get
    End Property

  End Class

#End Region

End Namespace
