' Stand-in for DevExpress XtraGrid (GridControl, GridView, GridColumn...): a working replacement on a WinForms DataGridView, written from this program's calls.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>Hosts the view's DataGridView, with a caption label and an auto-filter row above it.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Friend ReadOnly Grid As New EditGrid
        Friend ReadOnly FilterRow As New Panel
        Friend ReadOnly CaptionLabel As New Label
        Private _source As Object, _view As BaseView

        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property EmbeddedNavigator As New GridControlNavigator
        Public Property MenuManager As Object

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = Color.White
            End With
            FilterRow.Dock = DockStyle.Top
            FilterRow.Height = New TextBox().PreferredHeight
            FilterRow.Visible = False
            CaptionLabel.Dock = DockStyle.Top
            CaptionLabel.TextAlign = ContentAlignment.MiddleCenter
            CaptionLabel.Visible = False
            Controls.Add(Grid)
            Controls.Add(FilterRow)
            Controls.Add(CaptionLabel)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.CellClick, AddressOf Grid_CellClick
            ' The filter boxes follow the grid's columns as it scrolls, resizes and repaints.
            AddHandler Grid.Paint, Sub(s, e) LayoutFilterRow()
            AddHandler Grid.Scroll, Sub(s, e) LayoutFilterRow()
            AddHandler Grid.ColumnWidthChanged, AddressOf Grid_ColumnWidthChanged
            ' Showing, rebinding or sorting makes the grid select its current row by itself; only the user's picks stay selected.
            AddHandler Grid.DataBindingComplete, Sub(s, e) If e.ListChangedType = ListChangedType.Reset Then ClearSelectionLater()
            AddHandler Grid.HandleCreated, Sub(s, e) ClearSelectionLater()
            AddHandler Grid.Sorted, Sub(s, e) ClearSelectionLater()
        End Sub

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                View?.Bind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                _view = value
                If value Is Nothing Then Return
                value.GridControl = Me
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                View.Bind()
            End Set
        End Property

        Public ReadOnly Property FocusedView As BaseView
            Get
                Return _view
            End Get
        End Property

        Friend ReadOnly Property View As ColumnView
            Get
                Return TryCast(_view, ColumnView)
            End Get
        End Property

        Public Sub ForceInitialize()
            If View IsNot Nothing AndAlso View.DV Is Nothing Then View.Bind()
        End Sub

        Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs)
            ' One click opens the editor (and a combo's list), as the grid's editors do.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse ModifierKeys <> Keys.None Then Return
            If Grid.Columns(e.ColumnIndex).ReadOnly OrElse Grid.ReadOnly Then Return
            Grid.BeginEdit(True)
            Dim cb = TryCast(Grid.EditingControl, ComboBox)
            If cb IsNot Nothing Then cb.DroppedDown = True
        End Sub

        Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            TryCast(e.Column.Tag, GridColumn)?.SetWidthField(e.Column.Width)
            LayoutFilterRow()
        End Sub

        ''' <summary>The auto-filter row's text box for a column: typing narrows the rows at once.</summary>
        Friend Function MakeFilterBox(c As GridColumn) As TextBox
            Dim tb As New TextBox With {.Text = c.FilterText, .Visible = False}
            AddHandler tb.TextChanged, Sub(s, e)
                                           If c.FilterText = tb.Text Then Return
                                           c.FilterText = tb.Text
                                           View?.ApplyFilter()
                                       End Sub
            Return tb
        End Function

        ''' <summary>Puts the columns in the given order (Mono ignores DisplayIndex, so the order is physical) and shows only the visible ones.</summary>
        Friend Sub Arrange(cols As IList(Of GridColumn), visible As ICollection(Of GridColumn))
            For i = 0 To cols.Count - 1
                Dim cell = cols(i).Cell
                If cell Is Nothing Then Continue For
                If cell.DataGridView IsNot Grid OrElse cell.Index <> i Then
                    If cell.DataGridView Is Grid Then Grid.Columns.Remove(cell)
                    Grid.Columns.Insert(Math.Min(i, Grid.Columns.Count), cell)
                End If
                cell.Visible = visible.Contains(cols(i))
            Next
            LayoutFilterRow()
        End Sub

        Friend Sub LayoutFilterRow()
            If Not FilterRow.Visible Then Return
            For Each dc As DataGridViewColumn In Grid.Columns
                Dim tb = TryCast(dc.Tag, GridColumn)?.FilterBox
                If tb Is Nothing Then Continue For
                If tb.Parent IsNot FilterRow Then FilterRow.Controls.Add(tb)
                Dim r = If(dc.Visible AndAlso Grid.IsHandleCreated, Grid.GetColumnDisplayRectangle(dc.Index, False), Rectangle.Empty)
                tb.Visible = r.Width > 0
                If r.Width > 0 AndAlso (tb.Left <> r.X OrElse tb.Width <> r.Width) Then tb.SetBounds(r.X, 0, r.Width, FilterRow.Height)
            Next
        End Sub

        Friend Sub ClearSelectionLater()
            Grid.ClearSelection()
            If Grid.IsHandleCreated Then Grid.BeginInvoke(New MethodInvoker(AddressOf ClearAutoSelection))
        End Sub

        Private Sub ClearAutoSelection()
            ' Only the row the grid selected by itself (its current row) goes; rows selected since stay.
            If Grid.SelectedRows.Count = 1 AndAlso Grid.SelectedRows(0) Is Grid.CurrentRow Then Grid.ClearSelection()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GridControlNavigator
        Public Property Margin As Padding
    End Class

    ''' <summary>The DataGridView: before the current cell moves on, the edited row is committed and takes its sorted and filtered place.</summary>
    Friend Class EditGrid
        Inherits DataGridView

        ' An edited value waits in its row's edit, so the view does not re-sort or re-filter the row while the grid commits the cell.
        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            TryCast(Rows(e.RowIndex).DataBoundItem, DataRowView)?.BeginEdit()
        End Sub

        Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            Dim edited = TryCast(CurrentRow?.DataBoundItem, DataRowView)
            If edited IsNot Nothing AndAlso edited.IsEdit AndAlso rowIndex >= 0 Then
                ' The cell moved to is found again by its record once the edited row has moved.
                Dim target = TryCast(Rows(rowIndex).DataBoundItem, DataRowView)?.Row
                If Not EndEdit() Then Return False
                edited.EndEdit()
                rowIndex = If(Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) TryCast(r.DataBoundItem, DataRowView)?.Row Is target)?.Index, -1)
                If rowIndex < 0 Then Return False
                ' The caller selects the row by its old place; the selection goes to the current row instead.
                BeginInvoke(New MethodInvoker(Sub() If CurrentRow IsNot Nothing Then ClearSelection() : CurrentRow.Selected = True))
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Friend View As ColumnView
        Friend Cell As DataGridViewColumn, FilterBox As TextBox
        Friend FilterText As String = ""
        Private _caption As String = "", _width As Integer = 75, _edit As RepositoryItem, _sort As DevExpress.Data.ColumnSortOrder

        Public Sub New()
            OptionsColumn = New OptionsColumn(Me)
        End Sub

        Friend FieldName As String = ""
        Public ReadOnly Property OptionsColumn As OptionsColumn
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceHeader As New DevExpress.Utils.AppearanceObject
        Private _buttons As ShowButtonModeEnum

        ''' <summary>ShowAlways draws a combo column's drop-down button in every row; otherwise it shows while editing.</summary>
        Public Property ShowButtonMode As ShowButtonModeEnum
            Get
                Return _buttons
            End Get
            Set(value As ShowButtonModeEnum)
                _buttons = value
                Dim cc = TryCast(Cell, DataGridViewComboBoxColumn)
                If cc IsNot Nothing Then cc.DisplayStyle = If(value = ShowButtonModeEnum.ShowAlways, DataGridViewComboBoxDisplayStyle.DropDownButton, DataGridViewComboBoxDisplayStyle.Nothing)
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                If Cell IsNot Nothing Then Cell.HeaderText = DisplayCaption
            End Set
        End Property

        Friend ReadOnly Property DisplayCaption As String
            Get
                Return If(_caption = "", FieldName, _caption)
            End Get
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(value, 2)
                If Cell IsNot Nothing Then Cell.Width = _width
            End Set
        End Property

        Friend Sub SetWidthField(w As Integer)
            _width = w
        End Sub

        Public Property VisibleIndex As Integer
            Get
                Return If(View Is Nothing, -1, View.VisibleColumns.IndexOf(Me))
            End Get
            Set(value As Integer)
                View?.SetVisibleIndex(Me, value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return VisibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                View?.SetVisibleIndex(Me, If(value, Integer.MaxValue, -1))
            End Set
        End Property

        ''' <summary>A combo editor makes the column a drop-down of its Items.</summary>
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value
                View?.SyncColumns()
            End Set
        End Property

        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
            Get
                Return _sort
            End Get
            Set(value As DevExpress.Data.ColumnSortOrder)
                _sort = value
                View?.ApplySort(Me)
            End Set
        End Property
    End Class

    Public Class OptionsColumn
        Private ReadOnly _col As GridColumn
        Private _allowEdit As Boolean = True

        Friend Sub New(col As GridColumn)
            _col = col
        End Sub

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                If _col.Cell IsNot Nothing Then _col.Cell.ReadOnly = Not value
            End Set
        End Property
    End Class

    ''' <summary>The view's columns, by position or by field name.</summary>
    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView)
            _view = view
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = _view
            _view.VisibleColumns.Add(item)
            _view.SyncColumns()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.View = Nothing
                c.Cell = Nothing
                c.FilterBox?.Dispose()
                c.FilterBox = Nothing
            Next
            _view.VisibleColumns.Clear()
            MyBase.ClearItems()
            _view.SyncColumns()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedCell
        ShowForFocusedRow
        ShowOnlyInEditor
    End Enum

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _caption As String = ""
        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Public Property ViewCaption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                If GridControl IsNot Nothing Then GridControl.CaptionLabel.Text = _caption
            End Set
        End Property

        Public MustOverride Sub Assign(v As BaseView, copyEvents As Boolean)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A view of rows and columns: row handles are positions in the bound DataView (filtered and sorted).</summary>
    Public Class ColumnView
        Inherits BaseView

        Friend DV As DataView
        Friend ReadOnly VisibleColumns As New List(Of GridColumn)
        Private _lock As Integer

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            For Each o As ViewOptionsBase In {OptionsView, OptionsSelection, OptionsCustomization, OptionsFilter, OptionsPrint}
                o.View = Me
            Next
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint

        ''' <summary>The DataView the rows come from (a DataView over the bound table).</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return DV
            End Get
        End Property

        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.Grid
            End Get
        End Property

        Friend Sub Bind()
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            Dim src = GridControl.DataSource
            DV = If(TryCast(src, DataView), If(TypeOf src Is DataTable, New DataView(CType(src, DataTable)), Nothing))
            If DV IsNot Nothing Then DV.AllowNew = False
            Grid.DataSource = Nothing
            If DV IsNot Nothing AndAlso Columns.Count = 0 Then PopulateColumns()
            Grid.DataSource = DV
            SyncColumns()
            ApplyFilter()
            Grid.ClearSelection()
        End Sub

        Public Sub PopulateColumns()
            _lock += 1
            Try
                Columns.Clear()
                If DV IsNot Nothing Then
                    For Each dc As DataColumn In DV.Table.Columns
                        Columns.Add(New GridColumn With {.FieldName = dc.ColumnName})
                    Next
                End If
            Finally
                _lock -= 1
            End Try
            SyncColumns()
        End Sub

        ''' <summary>Rebuilds the DataGridView's columns from Columns.</summary>
        Friend Sub SyncColumns()
            If _lock > 0 OrElse Grid Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            Grid.Columns.Clear()
            For Each c In Columns
                c.Cell = MakeCell(c)
                If c.FilterBox Is Nothing Then c.FilterBox = GridControl.MakeFilterBox(c)
            Next
            ApplyOrder()
            ApplyOptions()
        End Sub

        Private Function MakeCell(c As GridColumn) As DataGridViewColumn
            Dim dc As DataGridViewColumn
            Dim field = If(DV IsNot Nothing AndAlso DV.Table.Columns.Contains(c.FieldName), DV.Table.Columns(c.FieldName), Nothing)
            Dim combo = TryCast(c.ColumnEdit, RepositoryItemComboBox)
            If combo IsNot Nothing Then
                Dim cc As New DataGridViewComboBoxColumn With {.FlatStyle = FlatStyle.Flat,
                    .DisplayStyle = If(c.ShowButtonMode = ShowButtonModeEnum.ShowAlways, DataGridViewComboBoxDisplayStyle.DropDownButton, DataGridViewComboBoxDisplayStyle.Nothing)}
                Dim items As New List(Of Object)
                For Each it In combo.Items
                    If it IsNot Nothing AndAlso Not items.Contains(it) Then items.Add(it)
                Next
                ' Values already stored but missing from the list still show.
                If field IsNot Nothing Then
                    For Each r As DataRow In DV.Table.Rows
                        If r.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(r(field)) AndAlso Not items.Contains(r(field)) Then items.Add(r(field))
                    Next
                End If
                cc.Items.AddRange(items.ToArray())
                dc = cc
            ElseIf field IsNot Nothing AndAlso field.DataType Is GetType(Boolean) Then
                dc = New DataGridViewCheckBoxColumn
            Else
                dc = New DataGridViewTextBoxColumn
            End If
            dc.Name = c.FieldName
            dc.DataPropertyName = c.FieldName
            dc.HeaderText = c.DisplayCaption
            dc.Width = c.Width
            dc.ReadOnly = Not c.OptionsColumn.AllowEdit
            dc.Tag = c
            Return dc
        End Function

        Friend Sub SetVisibleIndex(c As GridColumn, index As Integer)
            VisibleColumns.Remove(c)
            If index >= 0 Then VisibleColumns.Insert(Math.Min(index, VisibleColumns.Count), c)
            ApplyOrder()
        End Sub

        Private Sub ApplyOrder()
            If _lock > 0 OrElse Grid Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            GridControl.Arrange(VisibleColumns.Concat(Columns.Where(Function(x) Not VisibleColumns.Contains(x))).ToList(), VisibleColumns)
        End Sub

        ''' <summary>Puts the option values on the DataGridView.</summary>
        Friend Sub ApplyOptions()
            If Grid Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            Grid.MultiSelect = OptionsSelection.MultiSelect
            Grid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            Grid.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
            Grid.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
            Grid.AlternatingRowsDefaultCellStyle.BackColor = If(OptionsView.EnableAppearanceEvenRow, Color.FromArgb(240, 244, 250), Color.Empty)
            For Each dc As DataGridViewColumn In Grid.Columns
                dc.SortMode = If(OptionsCustomization.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            Next
            GridControl.FilterRow.Visible = OptionsView.ShowAutoFilterRow
            GridControl.FilterRow.Enabled = OptionsCustomization.AllowFilter
            GridControl.LayoutFilterRow()
            GridControl.CaptionLabel.Visible = OptionsView.ShowViewCaption
            GridControl.CaptionLabel.Text = ViewCaption
        End Sub

        Friend Sub ApplySort(c As GridColumn)
            If DV Is Nothing Then Return
            Dim key = "[" & c.FieldName.Replace("]", "\]") & "]"
            Select Case c.SortOrder
                Case DevExpress.Data.ColumnSortOrder.Ascending : DV.Sort = key & " ASC"
                Case DevExpress.Data.ColumnSortOrder.Descending : DV.Sort = key & " DESC"
                Case Else : If DV.Sort.StartsWith(key) Then DV.Sort = ""
            End Select
        End Sub

        ''' <summary>The auto-filter row: each typed text keeps the rows whose value begins with it.</summary>
        Friend Sub ApplyFilter()
            If DV Is Nothing Then Return
            Dim parts As New List(Of String)
            For Each c In Columns
                If c.FilterText = "" OrElse Not DV.Table.Columns.Contains(c.FieldName) Then Continue For
                Dim key = "[" & c.FieldName.Replace("]", "\]") & "]"
                If DV.Table.Columns(c.FieldName).DataType IsNot GetType(String) Then key = "CONVERT(" & key & ", 'System.String')"
                Dim pattern As New System.Text.StringBuilder
                For Each ch In c.FilterText
                    pattern.Append(If("[]*%".Contains(ch), "[" & ch & "]", If(ch = "'"c, "''", ch.ToString())))
                Next
                parts.Add(key & " LIKE '" & pattern.ToString() & "%'")
            Next
            Dim filter = String.Join(" AND ", parts)
            If DV.RowFilter = filter Then Return
            DV.RowFilter = filter
            ' The grid reselects its current row after a reset; filtering leaves nothing selected.
            GridControl?.ClearSelectionLater()
        End Sub

        Public Function GetSelectedRows() As Integer()
            If Grid Is Nothing OrElse Grid.DataSource IsNot DV Then Return New Integer() {}
            Return Grid.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).Where(Function(i) i >= 0).OrderBy(Function(i) i).ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub ClearSelection()
            Grid?.ClearSelection()
        End Sub

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            If DV Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= DV.Count Then Return Nothing
            Return DV(rowHandle).Row
        End Function

        ''' <summary>Commits the open cell editor's value into its row.</summary>
        Public Function PostEditor() As Boolean
            If Grid Is Nothing OrElse Not Grid.IsCurrentCellInEditMode Then Return True
            Return Grid.EndEdit()
        End Function

        ''' <summary>Ends the rows' pending edits, so the DataTable (and an adapter's Update) sees them.</summary>
        Public Function UpdateCurrentRow() As Boolean
            If DV Is Nothing Then Return True
            If Grid IsNot Nothing AndAlso Grid.BindingContext IsNot Nothing Then CType(Grid.BindingContext(DV), CurrencyManager).EndCurrentEdit()
            For Each r As DataRowView In DV
                If r.IsEdit Then r.EndEdit()
            Next
            Return True
        End Function

        ''' <summary>Sizes each visible column to its header and values.</summary>
        Public Sub BestFitColumns()
            Dim font = If(GridControl?.Font, Control.DefaultFont)
            For Each c In VisibleColumns
                Dim w = TextRenderer.MeasureText(c.DisplayCaption, font).Width + 20
                If DV IsNot Nothing AndAlso DV.Table.Columns.Contains(c.FieldName) Then
                    For i = 0 To Math.Min(DV.Count, 500) - 1
                        w = Math.Max(w, TextRenderer.MeasureText(CellText(DV(i)(c.FieldName)), font).Width + If(TypeOf c.ColumnEdit Is RepositoryItemComboBox, 30, 12))
                    Next
                End If
                c.Width = Math.Min(w, 400)
            Next
        End Sub

        Private Shared Function CellText(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", Convert.ToString(v))
        End Function

        ''' <summary>Copies the other view's columns (layout and editors) and options, without its data.</summary>
        Public Overrides Sub Assign(v As BaseView, copyEvents As Boolean)
            Dim src = TryCast(v, ColumnView)
            If src Is Nothing Then Return
            ViewCaption = src.ViewCaption
            OptionsView.CopyFrom(src.OptionsView)
            OptionsSelection.CopyFrom(src.OptionsSelection)
            OptionsCustomization.CopyFrom(src.OptionsCustomization)
            OptionsFilter.CopyFrom(src.OptionsFilter)
            OptionsPrint.CopyFrom(src.OptionsPrint)
            _lock += 1
            Try
                Columns.Clear()
                For Each c In src.Columns
                    Dim n As New GridColumn With {.FieldName = c.FieldName, .Caption = c.Caption, .Width = c.Width, .ShowButtonMode = c.ShowButtonMode}
                    n.ColumnEdit = c.ColumnEdit
                    n.OptionsColumn.AllowEdit = c.OptionsColumn.AllowEdit
                    Columns.Add(n)
                Next
                VisibleColumns.Clear()
                VisibleColumns.AddRange(src.VisibleColumns.Select(Function(c) Columns(src.Columns.IndexOf(c))))
            Finally
                _lock -= 1
            End Try
            SyncColumns()
        End Sub
    End Class

    ''' <summary>Option values by name; a change is put on the grid at once.</summary>
    Public MustInherit Class ViewOptionsBase
        Friend View As ColumnView
        Private ReadOnly _values As New Dictionary(Of String, Boolean)

        Protected Function GetValue(defaultValue As Boolean, <CallerMemberName> Optional name As String = "") As Boolean
            Dim v As Boolean
            Return If(_values.TryGetValue(name, v), v, defaultValue)
        End Function

        Protected Sub SetValue(value As Boolean, <CallerMemberName> Optional name As String = "")
            _values(name) = value
            View?.ApplyOptions()
        End Sub

        Friend Sub CopyFrom(o As ViewOptionsBase)
            For Each kv In o._values
                _values(kv.Key) = kv.Value
            Next
            View?.ApplyOptions()
        End Sub
    End Class

    Public Class GridOptionsSelection
        Inherits ViewOptionsBase
        Public Property MultiSelect As Boolean
            Get
                Return GetValue(False)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

    Public Class GridOptionsFilter
        Inherits ViewOptionsBase
        Public Property AllowFilterEditor As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

    Public Class GridOptionsPrint
        Inherits ViewOptionsBase
        ''' <summary>The print link sizes the printed columns itself; the value is held.</summary>
        Public Property AutoWidth As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        Inherits ViewOptionsBase
        Public Property AllowColumnMoving As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property AllowColumnResizing As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property AllowSort As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property AllowFilter As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Inherits ViewOptionsBase
        Public Property ShowViewCaption As Boolean
            Get
                Return GetValue(False)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property ColumnAutoWidth As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        ''' <summary>No group panel is drawn; the value is held.</summary>
        Public Property ShowGroupPanel As Boolean
            Get
                Return GetValue(True)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property EnableAppearanceEvenRow As Boolean
            Get
                Return GetValue(False)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return GetValue(False)
            End Get
            Set(value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits ColumnView

        Public Sub New()
        End Sub

        Public Sub New(grid As GridControl)
            GridControl = grid
        End Sub

        ''' <summary>Detail views are not shown; the value is held.</summary>
        Public Property DetailHeight As Integer = 350
    End Class

End Namespace
