' Stand-in for Telerik's WinForms controls (not the vendor's code): the grid view, on a plain
' DataGridView. Binding fills one row per list item with a column per public property (named
' after the property). The only edit the program lets users make is ticking a check box: a click
' on an editable check box cell flips the item's property at once.

Namespace Telerik.WinControls.UI

    Public Enum GridViewSelectionMode
        FullRowSelect
        CellSelect
    End Enum

    Public Enum GridViewAutoSizeColumnsMode
        None
        Fill
    End Enum

    Public Enum ScrollState
        AutoHide
        AlwaysShow
        AlwaysHide
    End Enum

    ''' <summary>Something the pointer can be over when a context menu opens.</summary>
    Public Interface IContextMenuProvider
    End Interface

    ''' <summary>A data cell of the grid, given as the menu provider when a data cell is right-clicked.</summary>
    Public Class GridDataCellElement
        Implements IContextMenuProvider

        Friend Sub New()
        End Sub
    End Class

    ''' <summary>Raised before the grid shows a context menu; set ContextMenu to show one, Cancel to show none.</summary>
    Public Class ContextMenuOpeningEventArgs
        Inherits CancelEventArgs

        Public Sub New(provider As IContextMenuProvider)
            ContextMenuProvider = provider
        End Sub

        Public ReadOnly Property ContextMenuProvider As IContextMenuProvider
        Public Property ContextMenu As RadDropDownMenu
    End Class

    Public Delegate Sub ContextMenuOpeningEventHandler(sender As Object, e As ContextMenuOpeningEventArgs)

    ''' <summary>
    ''' A grid bound to a list. Setting DataSource rebuilds the columns and rows; the rows keep
    ''' their items, so they stay right when the user sorts them.
    ''' </summary>
    Public Class RadGridView
        Inherits UserControl
        Implements ISupportInitialize

        ''' <summary>
        ''' Keeps its size when the form scales to its font (only its place moves), as the program's
        ''' Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay expects: it then sizes it once.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        End Sub

        Private ReadOnly _grid As New DataGridView()
        Private _dataSource As Object
        Private _properties As PropertyDescriptorCollection

        Public Event SelectionChanged As EventHandler
        Public Event ContextMenuOpening As ContextMenuOpeningEventHandler

        Public Sub New()
            With _grid
                .Dock = DockStyle.Fill
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = SystemColors.Window
                .ReadOnly = True
            End With
            Controls.Add(_grid)
            MasterTemplate = New GridViewTemplate(_grid, Me)
            Columns = New GridViewColumnCollection(Me)
            Rows = New GridViewRowCollection(_grid)
            SelectedRows = New GridViewSelectedRowsCollection(_grid)
            TableElement = New GridTableElement(Me)
            RootElement = New RootRadElement(Me)
            AddHandler _grid.SelectionChanged, Sub(s, e) RaiseEvent SelectionChanged(Me, e)
            AddHandler _grid.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler _grid.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler _grid.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler _grid.MouseDown, AddressOf GridMouseDown
            AddHandler _grid.CellMouseDown, AddressOf GridCellMouseDown
            AddHandler _grid.Resize, Sub(s, e) FillColumns()
        End Sub

        Public ReadOnly Property MasterTemplate As GridViewTemplate
        Public ReadOnly Property Columns As GridViewColumnCollection
        Public ReadOnly Property Rows As GridViewRowCollection
        Public ReadOnly Property SelectedRows As GridViewSelectedRowsCollection
        Public ReadOnly Property TableElement As GridTableElement
        Public ReadOnly Property RootElement As RootRadElement

        ''' <summary>No grouping panel is shown.</summary>
        Public Property ShowGroupPanel As Boolean

        Public Property SelectionMode As GridViewSelectionMode
            Get
                Return If(_grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect, GridViewSelectionMode.FullRowSelect, GridViewSelectionMode.CellSelect)
            End Get
            Set(value As GridViewSelectionMode)
                _grid.SelectionMode = If(value = GridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Overrides Property AllowDrop As Boolean
            Get
                Return _grid.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value
                _grid.AllowDrop = value
            End Set
        End Property

        ''' <summary>The row holding the current cell; setting it moves the current cell into that row.</summary>
        Public Property CurrentRow As GridViewRowInfo
            Get
                Return If(_grid.CurrentRow Is Nothing, Nothing, New GridViewRowInfo(_grid.CurrentRow))
            End Get
            Set(value As GridViewRowInfo)
                If value Is Nothing Then
                    _grid.CurrentCell = Nothing
                Else
                    _grid.CurrentCell = FirstVisibleCell(value.Row)
                End If
            End Set
        End Property

        ''' <summary>The bound list (an IList or IListSource); Nothing empties the grid.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Rebind()
            End Set
        End Property

        Private Sub Rebind()
            _grid.Rows.Clear()
            _grid.Columns.Clear()
            Columns.Clear()
            _properties = Nothing
            Dim list = TryCast(ListBindingHelper.GetList(_dataSource), IList)
            If list Is Nothing Then Return

            _properties = ListBindingHelper.GetListItemProperties(list)
            If _properties.Count = 0 Then Return
            For Each prop As PropertyDescriptor In _properties
                Dim column As DataGridViewColumn
                If prop.PropertyType Is GetType(Boolean) Then
                    column = New DataGridViewCheckBoxColumn()
                Else
                    column = New DataGridViewTextBoxColumn()
                End If
                column.Name = prop.Name
                column.HeaderText = prop.DisplayName
                column.ValueType = prop.PropertyType
                column.SortMode = If(MasterTemplate.EnableSorting, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                _grid.Columns.Add(column)
                Columns.Add(New GridViewDataColumn(column, Columns) With {.ReadOnly = prop.IsReadOnly})
            Next

            For Each item In list
                Dim values(_properties.Count - 1) As Object
                For i = 0 To _properties.Count - 1
                    values(i) = _properties(i).GetValue(item)
                Next
                _grid.Rows(_grid.Rows.Add(values)).Tag = item
            Next
            If _grid.Rows.Count > 0 Then _grid.CurrentCell = FirstVisibleCell(_grid.Rows(0))
            FillColumns()
        End Sub

        ''' <summary>The cell of the row in the first visible column (other than except), or Nothing.</summary>
        Friend Shared Function FirstVisibleCell(row As DataGridViewRow, Optional except As DataGridViewColumn = Nothing) As DataGridViewCell
            Dim column = row.DataGridView.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible AndAlso c IsNot except).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
            Return If(column Is Nothing, Nothing, row.Cells(column.Index))
        End Function

        ''' <summary>With Fill on, the visible columns without a fixed width share the width the others leave.</summary>
        Friend Sub FillColumns()
            If MasterTemplate.AutoSizeColumnsMode <> GridViewAutoSizeColumnsMode.Fill Then Return
            Dim width = _grid.ClientSize.Width - 2 - If(_grid.RowHeadersVisible, _grid.RowHeadersWidth, 0)
            Dim height = _grid.Rows.Cast(Of DataGridViewRow)().Sum(Function(r) r.Height) + MasterTemplate.HeaderHeight
            If height > _grid.ClientSize.Height Then width -= SystemInformation.VerticalScrollBarWidth
            Dim visible = Columns.All.Where(Function(c) c.IsVisible).ToList()
            Dim flexible = visible.Where(Function(c) c.MaxWidth = 0).ToList()
            Dim room = width - visible.Where(Function(c) c.MaxWidth > 0).Sum(Function(c) c.Width)
            For i = 0 To flexible.Count - 1
                Dim share = room \ (flexible.Count - i)
                flexible(i).Column.Width = Math.Max(flexible(i).Column.MinimumWidth, share)
                room -= share
            Next
        End Sub

        ' A right click first selects the row under the pointer and asks the handlers for a menu
        ' (only a data cell gives a GridDataCellElement), then passes the MouseDown on, then shows
        ' the menu a handler set, unless one cancelled.
        Private Sub GridMouseDown(sender As Object, e As MouseEventArgs)
            Dim menu As RadDropDownMenu = Nothing
            If e.Button = MouseButtons.Right Then
                Dim hit = _grid.HitTest(e.X, e.Y)
                Dim provider As IContextMenuProvider = Nothing
                If hit.Type = DataGridViewHitTestType.Cell AndAlso hit.RowIndex >= 0 AndAlso hit.ColumnIndex >= 0 Then
                    _grid.CurrentCell = _grid(hit.ColumnIndex, hit.RowIndex)
                    provider = New GridDataCellElement()
                End If
                Dim args As New ContextMenuOpeningEventArgs(provider)
                RaiseEvent ContextMenuOpening(Me, args)
                If Not args.Cancel Then menu = args.ContextMenu
            End If
            OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, e.X + _grid.Left, e.Y + _grid.Top, e.Delta))
            If menu IsNot Nothing Then menu.Show(_grid, e.Location)
        End Sub

        ' A left click on the check box of an editable column flips the item's value.
        Private Sub GridCellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not MasterTemplate.AllowEditRow Then Return
            Dim column = Columns(_grid.Columns(e.ColumnIndex).Name)
            Dim row = _grid.Rows(e.RowIndex)
            Dim prop = _properties(column.Name)
            If TypeOf column.Column Is DataGridViewCheckBoxColumn AndAlso Not column.ReadOnly AndAlso Not prop.IsReadOnly AndAlso row.Tag IsNot Nothing Then
                prop.SetValue(row.Tag, Not CBool(prop.GetValue(row.Tag)))
                row.Cells(e.ColumnIndex).Value = prop.GetValue(row.Tag)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The grid-wide settings: editing, sorting, headers, scrolling and column sizing.</summary>
    Public Class GridViewTemplate
        Private ReadOnly _grid As DataGridView
        Private ReadOnly _owner As RadGridView
        Private _enableSorting As Boolean = True
        Private _horizontalScrollState As ScrollState = ScrollState.AutoHide
        Private _autoSizeColumnsMode As GridViewAutoSizeColumnsMode = GridViewAutoSizeColumnsMode.None

        Friend Sub New(grid As DataGridView, owner As RadGridView)
            _grid = grid
            _owner = owner
        End Sub

        Friend ReadOnly Property HeaderHeight As Integer
            Get
                Return If(_grid.ColumnHeadersVisible, _grid.ColumnHeadersHeight, 0)
            End Get
        End Property

        Public Property EnableFiltering As Boolean

        Public Property AllowAddNewRow As Boolean
            Get
                Return _grid.AllowUserToAddRows
            End Get
            Set(value As Boolean)
                _grid.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowDeleteRow As Boolean
            Get
                Return _grid.AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                _grid.AllowUserToDeleteRows = value
            End Set
        End Property

        ''' <summary>Whether check boxes can be ticked (nothing else is edited in place).</summary>
        Public Property AllowEditRow As Boolean = True

        Public Property AllowColumnReorder As Boolean
            Get
                Return _grid.AllowUserToOrderColumns
            End Get
            Set(value As Boolean)
                _grid.AllowUserToOrderColumns = value
            End Set
        End Property

        ''' <summary>Whether a click on a column header sorts the rows by that column.</summary>
        Public Property EnableSorting As Boolean
            Get
                Return _enableSorting
            End Get
            Set(value As Boolean)
                _enableSorting = value
                For Each column As DataGridViewColumn In _grid.Columns
                    column.SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                Next
            End Set
        End Property

        Public Property ShowRowHeaderColumn As Boolean
            Get
                Return _grid.RowHeadersVisible
            End Get
            Set(value As Boolean)
                _grid.RowHeadersVisible = value
            End Set
        End Property

        Public Property ShowColumnHeaders As Boolean
            Get
                Return _grid.ColumnHeadersVisible
            End Get
            Set(value As Boolean)
                _grid.ColumnHeadersVisible = value
            End Set
        End Property

        Public Property HorizontalScrollState As ScrollState
            Get
                Return _horizontalScrollState
            End Get
            Set(value As ScrollState)
                _horizontalScrollState = value
                _grid.ScrollBars = If(value = ScrollState.AlwaysHide, ScrollBars.Vertical, ScrollBars.Both)
            End Set
        End Property

        ''' <summary>Fill shares the width among the columns that have no fixed width.</summary>
        Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return _autoSizeColumnsMode
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                _autoSizeColumnsMode = value
                _owner.FillColumns()
            End Set
        End Property
    End Class

    ''' <summary>The table part of the grid.</summary>
    Public Class GridTableElement
        Private ReadOnly _owner As RadGridView

        Friend Sub New(owner As RadGridView)
            _owner = owner
        End Sub

        ''' <summary>Height of the column header row, 0 when the headers are hidden.</summary>
        Public ReadOnly Property TableHeaderHeight As Integer
            Get
                Return _owner.MasterTemplate.HeaderHeight
            End Get
        End Property
    End Class

    ''' <summary>A column of the grid.</summary>
    Public MustInherit Class GridViewColumn
        Private ReadOnly _owner As GridViewColumnCollection
        Private _maxWidth As Integer

        Friend Sub New(column As DataGridViewColumn, owner As GridViewColumnCollection)
            Me.Column = column
            _owner = owner
        End Sub

        Friend ReadOnly Property Column As DataGridViewColumn

        Friend ReadOnly Property Name As String
            Get
                Return Column.Name
            End Get
        End Property

        ''' <summary>Position of the column in the grid's column order.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return _owner.IndexOf(Me)
            End Get
        End Property

        Public Property HeaderText As String
            Get
                Return Column.HeaderText
            End Get
            Set(value As String)
                Column.HeaderText = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean

        ''' <summary>Hiding the column that holds the current cell moves the current cell to another column first.</summary>
        Public Property IsVisible As Boolean
            Get
                Return Column.Visible
            End Get
            Set(value As Boolean)
                Dim grid = Column.DataGridView
                If Not value AndAlso grid IsNot Nothing AndAlso grid.CurrentCell IsNot Nothing AndAlso grid.CurrentCell.ColumnIndex = Column.Index Then
                    grid.CurrentCell = RadGridView.FirstVisibleCell(grid.CurrentCell.OwningRow, Column)
                End If
                Column.Visible = value
                _owner.Owner.FillColumns()
            End Set
        End Property

        Public Property MinWidth As Integer
            Get
                Return Column.MinimumWidth
            End Get
            Set(value As Integer)
                Column.MinimumWidth = Math.Max(2, value)
            End Set
        End Property

        ''' <summary>A column with a maximum width keeps its width: it is left out of Fill and cannot be resized.</summary>
        Public Property MaxWidth As Integer
            Get
                Return _maxWidth
            End Get
            Set(value As Integer)
                _maxWidth = value
                If value > 0 Then
                    Column.Resizable = DataGridViewTriState.False
                    If Column.Width > value Then Column.Width = value
                End If
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Column.Width
            End Get
            Set(value As Integer)
                Column.Width = If(_maxWidth > 0, Math.Min(value, _maxWidth), value)
                _owner.Owner.FillColumns()
            End Set
        End Property
    End Class

    ''' <summary>A column showing one property of the bound items.</summary>
    Public Class GridViewDataColumn
        Inherits GridViewColumn

        Friend Sub New(column As DataGridViewColumn, owner As GridViewColumnCollection)
            MyBase.New(column, owner)
        End Sub
    End Class

    ''' <summary>The grid's columns in display order, found by name.</summary>
    Public Class GridViewColumnCollection
        Private ReadOnly _columns As New List(Of GridViewDataColumn)

        Friend Sub New(owner As RadGridView)
            Me.Owner = owner
        End Sub

        Friend ReadOnly Property Owner As RadGridView

        Friend ReadOnly Property All As List(Of GridViewDataColumn)
            Get
                Return _columns
            End Get
        End Property

        ''' <summary>The column named after that property, or Nothing.</summary>
        Default Public ReadOnly Property Item(name As String) As GridViewDataColumn
            Get
                Return _columns.Find(Function(c) c.Name = name)
            End Get
        End Property

        ''' <summary>Moves the column at oldIndex to newIndex, shifting those in between.</summary>
        Public Sub Move(oldIndex As Integer, newIndex As Integer)
            Dim column = _columns(oldIndex)
            _columns.RemoveAt(oldIndex)
            _columns.Insert(newIndex, column)
            For i = 0 To _columns.Count - 1
                _columns(i).Column.DisplayIndex = i
            Next
        End Sub

        Friend Function IndexOf(column As GridViewColumn) As Integer
            Return _columns.IndexOf(TryCast(column, GridViewDataColumn))
        End Function

        Friend Sub Add(column As GridViewDataColumn)
            _columns.Add(column)
        End Sub

        Friend Sub Clear()
            _columns.Clear()
        End Sub
    End Class

    ''' <summary>A row of the grid and the item it shows.</summary>
    Public Class GridViewRowInfo
        Friend Sub New(row As DataGridViewRow)
            Me.Row = row
        End Sub

        Friend ReadOnly Property Row As DataGridViewRow

        Public ReadOnly Property DataBoundItem As Object
            Get
                Return Row.Tag
            End Get
        End Property

        ''' <summary>Position of the row as shown (after sorting).</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return Row.Index
            End Get
        End Property

        ''' <summary>Selecting a row in a single-selection grid unselects the others.</summary>
        Public Property IsSelected As Boolean
            Get
                Return Row.Selected
            End Get
            Set(value As Boolean)
                If value AndAlso Not Row.DataGridView.MultiSelect Then Row.DataGridView.ClearSelection()
                Row.Selected = value
            End Set
        End Property

        Public ReadOnly Property ViewInfo As GridViewInfo
            Get
                Return New GridViewInfo(Row.DataGridView)
            End Get
        End Property

        ''' <summary>Takes the row out of the grid (the bound list is left as it is).</summary>
        Public Sub Delete()
            Row.DataGridView.Rows.Remove(Row)
        End Sub
    End Class

    ''' <summary>The rows as the grid shows them.</summary>
    Public Class GridViewInfo
        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            _grid = grid
        End Sub

        ''' <summary>Index of the current row among the rows shown, -1 when there is none.</summary>
        Public ReadOnly Property CurrentIndex As Integer
            Get
                Return If(_grid.CurrentRow Is Nothing, -1, _grid.CurrentRow.Index)
            End Get
        End Property
    End Class

    ''' <summary>The rows in the order shown.</summary>
    Public Class GridViewRowCollection
        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridViewRowInfo
            Get
                Return New GridViewRowInfo(_grid.Rows(index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _grid.Rows.Count
            End Get
        End Property
    End Class

    ''' <summary>The selected rows.</summary>
    Public Class GridViewSelectedRowsCollection
        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridViewRowInfo
            Get
                Return New GridViewRowInfo(_grid.SelectedRows(index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _grid.SelectedRows.Count
            End Get
        End Property
    End Class

End Namespace
