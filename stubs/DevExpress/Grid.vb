' Small stand-in for the DevExpress WinForms grid (XtraGrid), which can't be had here, built on
' plain System.Windows.Forms: only the types and members the forms use. A GridControl hosts a
' read-only, full-row-select DataGridView showing its DataSource (a DataTable) through its
' MainView, a GridView: the view's columns (from the designer, or built from the table when the
' view has none) are shown by FieldName with their Caption, Visible/VisibleIndex order, Width and
' DisplayFormat. The focused row, its values and FocusedRowObjectChanged follow the DataGridView's
' current row; a footer label shows Count summaries. Grouping, filter and find options are kept
' only. The view's layout (columns' visibility, order and width) is saved to and restored from
' XML.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace Global.DevExpress.XtraGrid

    ''' <summary>
    ''' Maps the DevExpress grid onto one DataGridView. Setting GridControl.DataSource calls the
    ''' main view's Bind, which may build GridColumns from the table. SyncColumns then gives each
    ''' GridColumn one DataGridViewTextBoxColumn tagged back to it and copies the field, caption,
    ''' visibility, order and width across. Later changes to a GridColumn go through ColumnChanged,
    ''' which renumbers the visible columns and syncs again, while the view's _batch flag keeps its
    ''' own edits of the inner grid from feeding back. A view attached inside BeginInit/EndInit
    ''' hooks the inner grid's events only when the last EndInit runs.
    ''' </summary>
    Public Class GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

    ''' <summary>
    ''' The grid: a DataGridView showing DataSource through MainView, with a footer label for the
    ''' view's summaries. DoubleClick and KeyDown (Enter included) come from the inner grid.
    ''' </summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Friend ReadOnly Grid As New InnerGrid()
        Friend ReadOnly Footer As New Label With {.Dock = DockStyle.Bottom, .Height = 20, .Visible = False,
                                                  .TextAlign = ContentAlignment.MiddleLeft, .BorderStyle = BorderStyle.FixedSingle}
        Private _mainView As BaseView
        Private _dataSource As Object

        Public Sub New()
            Grid.Owner = Me
            Grid.Dock = DockStyle.Fill
            Grid.AutoGenerateColumns = False
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Grid.AllowUserToResizeRows = False
            Grid.RowHeadersVisible = False
            Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Grid.MultiSelect = False
            Grid.ReadOnly = False
            Grid.BackgroundColor = SystemColors.Window
            Grid.BindingContext = New BindingContext()
            ' Fill first, so the footer docked at the bottom keeps its place.
            Controls.Add(Grid)
            Controls.Add(Footer)
            AddHandler Grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Grid.KeyDown, AddressOf GridKeyDown
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(400, 200)
            End Get
        End Property

        Public ReadOnly Property ViewCollection As New List(Of BaseView)

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If _mainView Is value Then Return
                If _mainView IsNot Nothing Then _mainView.Detach()
                _mainView = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

        ''' <summary>A DataTable (or another list) to show; anything else ("" or Nothing) clears the grid.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                If Not (TypeOf value Is IListSource OrElse TypeOf value Is IList) Then value = Nothing
                _dataSource = value
                If _mainView IsNot Nothing Then
                    _mainView.Bind()
                Else
                    Grid.DataSource = value
                End If
            End Set
        End Property

        ''' <summary>The DataTable behind DataSource, if any.</summary>
        Friend ReadOnly Property BoundTable As DataTable
            Get
                If TypeOf _dataSource Is DataTable Then Return CType(_dataSource, DataTable)
                If TypeOf _dataSource Is DataView Then Return CType(_dataSource, DataView).Table
                Return Nothing
            End Get
        End Property

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                Grid.EnterPressed(e)
            Else
                OnKeyDown(e)
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If Grid.CanFocus Then Grid.Focus()
        End Sub

        ''' <summary>
        ''' Both bodies are empty in this stub, so the GridControl defers nothing between the
        ''' designer's BeginInit and EndInit, unlike the DevExpress GridControl; only the view's own
        ''' Initializing counter delays its setup.
        ''' </summary>
        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The DataGridView inside a GridControl. Enter is handed to the GridControl's KeyDown (once
    ''' per press) instead of moving to the next row.
    ''' </summary>
    Friend Class InnerGrid
        Inherits DataGridView
        Friend Owner As GridControl
        Private _enterDown As Boolean

        Friend Sub EnterPressed(e As KeyEventArgs)
            If _enterDown Then Return
            _enterDown = True
            Owner.RaiseKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then _enterDown = False
            MyBase.OnKeyUp(e)
        End Sub

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then
                EnterPressed(New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then
                EnterPressed(e)
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

End Namespace

Namespace Global.DevExpress.XtraGrid.Columns

    ''' <summary>
    ''' A column of a view, shown for the field FieldName. As in DevExpress, hiding a column sets
    ''' VisibleIndex to -1, showing one puts it last, and a VisibleIndex of 0 or more shows it there.
    ''' </summary>
    Public Class GridColumn
        Inherits Component
        Private _caption As String = ""
        Private _fieldName As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Friend View As GridView
        Friend DgvColumn As DataGridViewColumn

        Public Sub New()
            DisplayFormat = New FormatInfo()
            AddHandler DisplayFormat.Changed, Sub(s, e) Changed()
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As FormatInfo
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                _visibleIndex = If(value, Integer.MaxValue, -1)
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = If(value < 0, -1, value)
                _visible = value >= 0
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(value, 10)
                Changed()
            End Set
        End Property

        ''' <summary>Sets the layout values without telling the view (layout restore, renumbering).</summary>
        Friend Sub SetLayout(visible As Boolean, visibleIndex As Integer, width As Integer)
            _visible = visible AndAlso visibleIndex >= 0
            _visibleIndex = If(_visible, visibleIndex, -1)
            If width > 0 Then _width = Math.Max(width, 10)
        End Sub

        Private Sub Changed()
            If View IsNot Nothing Then View.ColumnChanged(Me)
        End Sub
    End Class

    ''' <summary>A view's columns; Columns(fieldName) finds one by FieldName (any case), or Nothing.</summary>
    Public Class GridColumnCollection
        Inherits NotifyingCollection(Of GridColumn)

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                For Each c In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Base

    Public Class FocusedRowObjectChangedEventArgs
        Inherits EventArgs
        Public Sub New(focusedRowHandle As Integer, row As Object)
            Me.FocusedRowHandle = focusedRowHandle
            Me.Row = row
        End Sub
        Public ReadOnly Property FocusedRowHandle As Integer
        Public ReadOnly Property Row As Object
    End Class

    Public Delegate Sub FocusedRowObjectChangedEventHandler(sender As Object, e As FocusedRowObjectChangedEventArgs)

    ''' <summary>A view of a GridControl; the GridView does the work.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _gridControl As GridControl
        Protected Friend Attached As GridControl
        Protected Friend Initializing As Integer

        Public Property Name As String = ""

        ''' <summary>The GridControl showing this view (or the one the designer named).</summary>
        Public Property GridControl As GridControl
            Get
                Return If(Attached, _gridControl)
            End Get
            Set(value As GridControl)
                _gridControl = value
            End Set
        End Property

        Friend Sub Attach(grid As GridControl)
            Attached = grid
            _gridControl = grid
            OnAttached()
        End Sub

        Friend Sub Detach()
            Dim old = Attached
            Attached = Nothing
            If old IsNot Nothing Then OnDetached(old)
        End Sub

        Protected Friend MustOverride Sub OnAttached()
        Protected Friend MustOverride Sub OnDetached(grid As GridControl)
        Protected Friend MustOverride Sub Bind()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Initializing > 0 Then Initializing -= 1
            If Initializing = 0 Then OnAttached()
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Grid

    Public Class GridViewAppearances
        ''' <summary>
        ''' Neither appearance is ever read in this stub, so header and caption styling set on them
        ''' has no effect, whereas DevExpress applies it when painting.
        ''' </summary>
        Public ReadOnly Property HeaderPanel As New AppearanceObject()
        Public ReadOnly Property ViewCaption As New AppearanceObject()
    End Class

    Public Class GridOptionsBehavior
        Private ReadOnly View As GridView
        Private _editable As Boolean = True
        Friend Sub New(view As GridView)
            Me.View = view
        End Sub
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                View.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridOptionsFind
        Public Property AllowFindPanel As Boolean = True
        Public Property ClearFindOnClose As Boolean = True
        Public Property ShowClearButton As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowFindButton As Boolean = True
    End Class

    Public Class GridOptionsView
        Private ReadOnly View As GridView
        Private _columnAutoWidth As Boolean = True
        Private _showFooter As Boolean
        Friend Sub New(view As GridView)
            Me.View = view
        End Sub

        ''' <summary>
        ''' These view options are only stored. The inner grid's row headers stay hidden whatever
        ''' ShowIndicator says, and the auto filter row, cell merging, row and header auto height
        ''' and vertical line settings change nothing, unlike in DevExpress.
        ''' </summary>
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property RowAutoHeight As Boolean
        Public Property AllowCellMerge As Boolean

        ''' <summary>True: the columns share the grid's width (by Width); False: each keeps its Width.</summary>
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _columnAutoWidth
            End Get
            Set(value As Boolean)
                _columnAutoWidth = value
                View.SyncColumns()
            End Set
        End Property

        ''' <summary>Shows the footer line with the columns' summaries.</summary>
        Public Property ShowFooter As Boolean
            Get
                Return _showFooter
            End Get
            Set(value As Boolean)
                _showFooter = value
                View.UpdateFooter()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The grid view. Row handles are the indexes of the rows as shown; a negative handle is no row.
    ''' </summary>
    Public Class GridView
        Inherits BaseView
        Private Const InvalidRowHandle As Integer = Integer.MinValue
        Private _focusedRow As Integer = InvalidRowHandle
        Private _focusedObject As Object
        Private _autoColumns As Boolean
        Private _batch As Boolean

        Public Event FocusedRowObjectChanged As FocusedRowObjectChangedEventHandler

        Public Sub New()
            Columns = New GridColumnCollection()
            OptionsBehavior = New GridOptionsBehavior(Me)
            OptionsView = New GridOptionsView(Me)
            AddHandler Columns.ItemAdded, Sub(c)
                                              c.View = Me
                                              If Not _batch Then ColumnChanged(c)
                                          End Sub
            AddHandler Columns.ItemRemoved, Sub(c)
                                                c.View = Nothing
                                                If Not _batch Then SyncColumns()
                                            End Sub
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsBehavior As GridOptionsBehavior
        Public ReadOnly Property OptionsView As GridOptionsView
        Public ReadOnly Property OptionsFind As New GridOptionsFind()
        Public ReadOnly Property Appearance As New GridViewAppearances()
        Public Property ActiveFilterEnabled As Boolean = True
        ''' <summary>
        ''' ColumnPanelRowHeight, RowHeight, IndicatorWidth and ViewCaption are only stored and
        ''' never reach the inner grid, while DevExpress uses them to size the header row, data rows
        ''' and indicator and to title the view.
        ''' </summary>
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property RowHeight As Integer = -1
        Public Property IndicatorWidth As Integer = -1
        Public Property ViewCaption As String = ""

        Private ReadOnly Property Dgv As DataGridView
            Get
                Return If(Attached Is Nothing, Nothing, Attached.Grid)
            End Get
        End Property

        ' ---- rows ----

        Public ReadOnly Property RowCount As Integer
            Get
                If Dgv Is Nothing OrElse Attached.DataSource Is Nothing Then Return 0
                Return Dgv.Rows.Count
            End Get
        End Property

        ''' <summary>The shown index of the focused row; negative when there is none.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                If _focusedRow >= 0 AndAlso _focusedRow < RowCount Then Return _focusedRow
                Return InvalidRowHandle
            End Get
            Set(value As Integer)
                If Dgv Is Nothing OrElse value < 0 OrElse value >= RowCount Then Return
                Dim col = Dgv.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
                If col IsNot Nothing Then
                    Try
                        Dgv.CurrentCell = Dgv.Rows(value).Cells(col.Index)
                    Catch ex As Exception
                    End Try
                End If
                SetFocusedRow(value)
            End Set
        End Property

        Private Function RowObject(rowHandle As Integer) As Object
            If Dgv Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Dim item = Dgv.Rows(rowHandle).DataBoundItem
            If TypeOf item Is DataRowView Then Return CType(item, DataRowView).Row
            Return item
        End Function

        ''' <summary>
        ''' Private in this stub, whereas the DevExpress GridView exposes GetRowCellValue publicly;
        ''' here callers reach cell values only through GetFocusedRowCellValue and
        ''' GetRowCellDisplayText.
        ''' </summary>
        Private Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim row = RowObject(rowHandle)
            If row Is Nothing OrElse String.IsNullOrEmpty(fieldName) Then Return Nothing
            If TypeOf row Is DataRow Then
                Dim dr = CType(row, DataRow)
                If dr.RowState = DataRowState.Detached OrElse dr.RowState = DataRowState.Deleted Then Return Nothing
                Return If(dr.Table.Columns.Contains(fieldName), dr(fieldName), Nothing)
            End If
            Dim prop = TypeDescriptor.GetProperties(row).Find(fieldName, True)
            Return If(prop Is Nothing, Nothing, prop.GetValue(row))
        End Function

        ''' <summary>The focused row's value of the field (Nothing when no row or no such field).</summary>
        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        ''' <summary>The cell's text as the grid shows it (DisplayFormat applied).</summary>
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing Then Return ""
            Return column.DisplayFormat.Format(GetRowCellValue(rowHandle, column.FieldName))
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, Columns(fieldName))
        End Function

        ''' <summary>Moves the focus to the row, raising FocusedRowObjectChanged if its record changed.</summary>
        Private Sub SetFocusedRow(rowHandle As Integer)
            _focusedRow = If(rowHandle >= 0 AndAlso rowHandle < RowCount, rowHandle, InvalidRowHandle)
            Dim obj = RowObject(_focusedRow)
            If obj IsNot _focusedObject Then
                _focusedObject = obj
                RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs(FocusedRowHandle, obj))
            End If
        End Sub

        Private Sub GridCurrentCellChanged(sender As Object, e As EventArgs)
            If _batch Then Return
            If Dgv.CurrentCell IsNot Nothing Then SetFocusedRow(Dgv.CurrentCell.RowIndex)
        End Sub

        ' ---- binding ----

        Protected Friend Overrides Sub OnAttached()
            If Attached Is Nothing OrElse Initializing > 0 Then Return
            Dim g = Attached.Grid
            Unhook(g)
            AddHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
            AddHandler g.CellFormatting, AddressOf GridCellFormatting
            AddHandler g.DataBindingComplete, AddressOf GridBindingComplete
            AddHandler g.Sorted, AddressOf GridSorted
            AddHandler g.SizeChanged, AddressOf GridSizeChanged
            AddHandler g.ColumnWidthChanged, AddressOf GridColumnWidthChanged
            Renumber(Nothing)
            SyncColumns()
            ApplyOptions()
        End Sub

        Protected Friend Overrides Sub OnDetached(grid As GridControl)
            Unhook(grid.Grid)
            For i = grid.Grid.Columns.Count - 1 To 0 Step -1
                If TypeOf grid.Grid.Columns(i).Tag Is GridColumn AndAlso Columns.Contains(CType(grid.Grid.Columns(i).Tag, GridColumn)) Then grid.Grid.Columns.RemoveAt(i)
            Next
        End Sub

        Private Sub Unhook(g As DataGridView)
            RemoveHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
            RemoveHandler g.CellFormatting, AddressOf GridCellFormatting
            RemoveHandler g.DataBindingComplete, AddressOf GridBindingComplete
            RemoveHandler g.Sorted, AddressOf GridSorted
            RemoveHandler g.SizeChanged, AddressOf GridSizeChanged
            RemoveHandler g.ColumnWidthChanged, AddressOf GridColumnWidthChanged
        End Sub

        ''' <summary>
        ''' Shows the GridControl's DataSource: builds the columns from the table when the view has
        ''' none, binds, focuses the first row.
        ''' </summary>
        Protected Friend Overrides Sub Bind()
            If Attached Is Nothing Then Return
            Dim table = Attached.BoundTable
            _batch = True
            Try
                Dgv.DataSource = Nothing
                If table IsNot Nothing AndAlso (Columns.Count = 0 OrElse _autoColumns) AndAlso Not SameFields(table) Then
                    Columns.Clear()
                    Dim i As Integer = 0
                    For Each dc As DataColumn In table.Columns
                        Dim c As New GridColumn With {.FieldName = dc.ColumnName, .Caption = dc.ColumnName, .Name = "col" & dc.ColumnName}
                        c.SetLayout(True, i, 75)
                        Columns.Add(c)
                        i += 1
                    Next
                    _autoColumns = True
                End If
            Finally
                _batch = False
            End Try
            SyncColumns()
            _batch = True
            Try
                Dgv.DataSource = Attached.DataSource
            Finally
                _batch = False
            End Try
            FocusedRowHandle = 0
            If RowCount = 0 Then SetFocusedRow(InvalidRowHandle)
            UpdateFooter()
        End Sub

        ''' <summary>Whether auto-built columns already match the table's fields.</summary>
        Private Function SameFields(table As DataTable) As Boolean
            If Not _autoColumns OrElse Columns.Count <> table.Columns.Count Then Return False
            For i = 0 To Columns.Count - 1
                If Not String.Equals(Columns(i).FieldName, table.Columns(i).ColumnName, StringComparison.OrdinalIgnoreCase) Then Return False
            Next
            Return True
        End Function

        Private Sub GridBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
            UpdateFooter()
        End Sub

        Private Sub GridSorted(sender As Object, e As EventArgs)
            If Dgv.CurrentCell IsNot Nothing Then SetFocusedRow(Dgv.CurrentCell.RowIndex)
        End Sub

        Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex < 0 OrElse e.ColumnIndex >= Dgv.Columns.Count Then Return
            Dim c = TryCast(Dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing Then Return
            e.Value = c.DisplayFormat.Format(e.Value)
            e.FormattingApplied = True
        End Sub

        ' ---- columns ----

        Friend Sub ColumnChanged(c As GridColumn)
            If _batch OrElse Initializing > 0 Then Return
            Renumber(c)
            SyncColumns()
        End Sub

        ''' <summary>Numbers the visible columns 0, 1, ... in VisibleIndex order (the changed one first among equals).</summary>
        Private Sub Renumber(changed As GridColumn)
            Dim shown = Columns.Where(Function(c) c.Visible).
                OrderBy(Function(c) c.VisibleIndex).
                ThenBy(Function(c) If(c Is changed, 0, 1)).
                ThenBy(Function(c) Columns.IndexOf(c)).ToList()
            For i = 0 To shown.Count - 1
                shown(i).SetLayout(True, i, 0)
            Next
        End Sub

        ''' <summary>Makes the grid's columns match the view's (field, caption, visibility, order, width).</summary>
        Friend Sub SyncColumns()
            If Dgv Is Nothing OrElse Initializing > 0 OrElse _batch Then Return
            Dim g = Dgv
            Dim table = Attached.BoundTable
            Dim oldBatch = _batch
            _batch = True
            Try
                For i = g.Columns.Count - 1 To 0 Step -1
                    Dim c = TryCast(g.Columns(i).Tag, GridColumn)
                    If c Is Nothing OrElse Not Columns.Contains(c) Then g.Columns.RemoveAt(i)
                Next
                g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                For Each c In Columns
                    If c.DgvColumn Is Nothing OrElse c.DgvColumn.DataGridView IsNot g Then
                        c.DgvColumn = New DataGridViewTextBoxColumn With {.Tag = c, .SortMode = DataGridViewColumnSortMode.Automatic}
                        g.Columns.Add(c.DgvColumn)
                    End If
                    Dim gc = c.DgvColumn
                    Dim field As String = ""
                    If table IsNot Nothing AndAlso table.Columns.Contains(c.FieldName) Then field = table.Columns(c.FieldName).ColumnName
                    If gc.DataPropertyName <> field Then gc.DataPropertyName = field
                    gc.Name = If(c.Name <> "", c.Name, c.FieldName)
                    gc.HeaderText = If(c.Caption <> "", c.Caption, c.FieldName)
                    If Not OptionsView.ColumnAutoWidth Then gc.Width = c.Width
                    If gc.Visible <> c.Visible Then gc.Visible = c.Visible
                Next
                Dim order = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).
                    Concat(Columns.Where(Function(c) Not c.Visible)).ToList()
                For i = 0 To order.Count - 1
                    If order(i).DgvColumn.DisplayIndex <> i Then order(i).DgvColumn.DisplayIndex = i
                Next
            Finally
                _batch = oldBatch
            End Try
            FitColumns()
            UpdateFooter()
        End Sub

        ''' <summary>With ColumnAutoWidth the visible columns share the grid's width in proportion to Width.</summary>
        Private Sub FitColumns()
            If Dgv Is Nothing OrElse Not OptionsView.ColumnAutoWidth Then Return
            Dim shown = Columns.Where(Function(c) c.Visible AndAlso c.DgvColumn IsNot Nothing).ToList()
            If shown.Count = 0 Then Return
            Dim available = Dgv.ClientSize.Width - 2
            Dim bar = Dgv.Controls.OfType(Of VScrollBar)().FirstOrDefault()
            If bar IsNot Nothing AndAlso bar.Visible Then available -= bar.Width
            If available < shown.Count * 20 Then Return
            Dim total = shown.Sum(Function(c) c.Width)
            Dim oldBatch = _batch
            _batch = True
            Try
                For Each c In shown
                    c.DgvColumn.Width = Math.Max(20, available * c.Width \ total)
                Next
            Finally
                _batch = oldBatch
            End Try
        End Sub

        Private Sub GridSizeChanged(sender As Object, e As EventArgs)
            FitColumns()
        End Sub

        ''' <summary>A column the user resizes keeps its new Width (and so it is saved with the layout).</summary>
        Private Sub GridColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _batch OrElse OptionsView.ColumnAutoWidth Then Return
            Dim c = TryCast(e.Column.Tag, GridColumn)
            If c IsNot Nothing Then c.SetLayout(c.Visible, c.VisibleIndex, e.Column.Width)
        End Sub

        Friend Sub ApplyOptions()
            If Dgv Is Nothing Then Return
            Dgv.ReadOnly = Not OptionsBehavior.Editable
        End Sub

        ''' <summary>Shows the Count summaries of the visible columns under the grid.</summary>
        Friend Sub UpdateFooter()
            If Attached Is Nothing Then Return
            Dim parts As New List(Of String)
            If OptionsView.ShowFooter Then
                For Each c In Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex)
                    For Each s In c.Summary
                        ' Only Count is computed here, always as the number of shown rows.
                        ' DevExpress also computes Sum, Min, Max and Average and draws each
                        ' summary in the footer cell under its column rather than in one line of
                        ' text.
                        If s.SummaryType = SummaryItemType.Count Then
                            Dim fmt = If(String.IsNullOrEmpty(s.DisplayFormat), "{0}", s.DisplayFormat)
                            Dim text As String
                            Try
                                text = String.Format(fmt, RowCount)
                            Catch ex As FormatException
                                text = RowCount.ToString()
                            End Try
                            parts.Add(If(c.Caption <> "", c.Caption, c.FieldName) & ": " & text)
                        End If
                    Next
                Next
            End If
            Attached.Footer.Text = String.Join("    ", parts)
            Attached.Footer.Visible = parts.Count > 0
        End Sub

        ' ---- layout ----

        ''' <summary>Writes each column's FieldName, Visible, VisibleIndex and Width to the XML file.</summary>
        Public Sub SaveLayoutToXml(path As String)
            ' The file holds only this stub's GridLayout and Column elements, not the DevExpress
            ' layout format, which also stores sorting, grouping and filter state, so layout files
            ' written by one are not read by the other.
            Dim doc As New XmlDocument()
            Dim root = doc.CreateElement("GridLayout")
            root.SetAttribute("View", Name)
            doc.AppendChild(root)
            For Each c In Columns
                Dim el = doc.CreateElement("Column")
                el.SetAttribute("FieldName", c.FieldName)
                el.SetAttribute("Visible", If(c.Visible, "true", "false"))
                el.SetAttribute("VisibleIndex", c.VisibleIndex.ToString())
                el.SetAttribute("Width", c.Width.ToString())
                root.AppendChild(el)
            Next
            doc.Save(path)
        End Sub

        ''' <summary>Puts the saved visibility, order and width back on the columns there are; others are ignored.</summary>
        Public Sub RestoreLayoutFromXml(path As String)
            Dim doc As New XmlDocument()
            doc.Load(path)
            For Each el As XmlElement In doc.GetElementsByTagName("Column")
                Dim c = Columns(el.GetAttribute("FieldName"))
                If c Is Nothing Then Continue For
                Dim visibleIndex, width As Integer
                Integer.TryParse(el.GetAttribute("VisibleIndex"), visibleIndex)
                If Not Integer.TryParse(el.GetAttribute("Width"), width) Then width = 0
                c.SetLayout(String.Equals(el.GetAttribute("Visible"), "true", StringComparison.OrdinalIgnoreCase), visibleIndex, width)
            Next
            If Initializing = 0 Then
                Renumber(Nothing)
                SyncColumns()
            End If
        End Sub
    End Class

End Namespace
