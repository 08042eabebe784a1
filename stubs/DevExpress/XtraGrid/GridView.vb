' Stand-in for DevExpress WinForms (XtraGrid views): BaseView and GridView with their options and
' appearances. The view keeps the rows of its DataView (filtered by the auto-filter row, sorted,
' grouped), answers the row-handle API and draws them in the GridControl's DataGridView.

Namespace DevExpress.XtraGrid.Views.Base

    Public MustInherit Class BaseView
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private _grid As DevExpress.XtraGrid.GridControl

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            OnEndInit()
        End Sub

        Protected Overridable Sub OnEndInit()
        End Sub

        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As DevExpress.XtraGrid.GridControl
            Get
                Return _grid
            End Get
            Set(value As DevExpress.XtraGrid.GridControl)
                If _grid Is value Then Return
                _grid = value
                OnGridControlChanged()
            End Set
        End Property

        Protected Overridable Sub OnGridControlChanged()
        End Sub

        Friend MustOverride Sub SetDataSource(source As Object)
    End Class

    Public Class ColumnView
        Inherits BaseView

        Friend Overrides Sub SetDataSource(source As Object)
        End Sub
    End Class

    Public MustInherit Class ViewBaseOptions
        Friend Owner As DevExpress.XtraGrid.Views.Grid.GridView
        Protected Sub Changed()
            Owner?.OptionsChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum GridMultiSelectMode
        RowSelect = 0
        ''' <summary>
        ''' CellSelect is only stored here. Selection in this stub always works on whole rows
        ''' through the set of selected DataRows, whereas DevExpress selects single cells in that
        ''' mode.
        ''' </summary>
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Public Class GridOptionsView
        Inherits DevExpress.XtraGrid.Views.Base.ViewBaseOptions
        Private _filterRow, _footer, _autoWidth, _rowAuto, _headerAuto As Boolean
        Private _groupPanel As Boolean = True
        Private _indicator As Boolean = True
        Public Sub New()
            _autoWidth = True
        End Sub
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return _filterRow
            End Get
            Set(value As Boolean)
                _filterRow = value : Changed()
            End Set
        End Property
        Public Property ShowFooter As Boolean
            Get
                Return _footer
            End Get
            Set(value As Boolean)
                _footer = value : Changed()
            End Set
        End Property
        Public Property ShowGroupPanel As Boolean
            Get
                Return _groupPanel
            End Get
            Set(value As Boolean)
                _groupPanel = value : Changed()
            End Set
        End Property
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _autoWidth
            End Get
            Set(value As Boolean)
                _autoWidth = value : Changed()
            End Set
        End Property
        Public Property RowAutoHeight As Boolean
            Get
                Return _rowAuto
            End Get
            Set(value As Boolean)
                _rowAuto = value : Changed()
            End Set
        End Property
        ''' <summary>
        ''' ColumnHeaderAutoHeight is stored only. SyncOptions takes the header height from
        ''' ColumnPanelRowHeight or from the header font, whereas DevExpress grows the headers to
        ''' fit their captions when this is True.
        ''' </summary>
        Public Property ColumnHeaderAutoHeight As DevExpress.Utils.DefaultBoolean
        Public Property ShowIndicator As Boolean
            Get
                Return _indicator
            End Get
            Set(value As Boolean)
                _indicator = value : Changed()
            End Set
        End Property
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        ''' <summary>
        ''' ShowGroupedColumns is never read in this stub, and VisibleColumns always drops a column
        ''' whose GroupIndex is 0 or more. DevExpress keeps grouped columns on screen when this is
        ''' True.
        ''' </summary>
        Public Property ShowGroupedColumns As Boolean
    End Class

    Public Class GridOptionsBehavior
        Inherits DevExpress.XtraGrid.Views.Base.ViewBaseOptions
        Private _editable As Boolean = True
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value : Changed()
            End Set
        End Property
        ''' <summary>
        ''' ReadOnly is stored but CanEdit checks only Editable and the column's own options, so
        ''' cells stay editable here. In DevExpress, True keeps users from changing cell values.
        ''' </summary>
        Public Property [ReadOnly] As Boolean
        Public Property KeepGroupExpandedOnSorting As Boolean = True
        ''' <summary>
        ''' AutoPopulateColumns is never read here. PopulateFromSource makes one column per field
        ''' whenever the view has no columns, whereas DevExpress skips that when this is False.
        ''' </summary>
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Inherits DevExpress.XtraGrid.Views.Base.ViewBaseOptions
        Private _multi As Boolean
        Private _mode As GridMultiSelectMode = GridMultiSelectMode.RowSelect
        Public Property MultiSelect As Boolean
            Get
                Return _multi
            End Get
            Set(value As Boolean)
                _multi = value : Changed()
            End Set
        End Property
        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return _mode
            End Get
            Set(value As GridMultiSelectMode)
                _mode = value : Changed()
            End Set
        End Property
        Public Property CheckBoxSelectorColumnWidth As Integer = 30
        Public Property ShowCheckBoxSelectorInColumnHeader As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
        ''' <summary>
        ''' FormatCell does not read EnableAppearanceFocusedRow or EnableAppearanceFocusedCell, so
        ''' the focused colours apply regardless. DevExpress leaves out that painting when they are
        ''' False.
        ''' </summary>
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    ''' <summary>
    ''' Nothing in this view reads OptionsMenu, and it has no Owner to notify. This stub shows no
    ''' column header menu, which DevExpress does when EnableColumnMenu is True.
    ''' </summary>
    Public Class GridOptionsMenu
        Public Property ShowGroupSortSummaryItems As Boolean = True
        Public Property EnableColumnMenu As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowSort As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property Row As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property OddRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property EvenRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FocusedRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FocusedCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property SelectedRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HideSelectionRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HeaderPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FooterPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupFooter As New DevExpress.Utils.AppearanceObject

        Friend Iterator Function All() As IEnumerable(Of DevExpress.Utils.AppearanceObject)
            Yield Row : Yield OddRow : Yield EvenRow : Yield FocusedRow : Yield FocusedCell : Yield SelectedRow
            Yield HideSelectionRow : Yield HeaderPanel : Yield FooterPanel : Yield GroupPanel : Yield GroupRow : Yield GroupFooter
        End Function
    End Class

        Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView

        Friend Enum RowKind
            Filter
            Group
            Data
            GroupFooter
            NewItem
        End Enum

        Friend Class GroupInfo
            Public Level As Integer
            Public Column As DevExpress.XtraGrid.Columns.GridColumn
            Public Value As Object
            Public Key As String
            Public Handle As Integer
            Public Rows As New List(Of DataRowView)
        End Class

        Friend Class DispRow
            Public Kind As RowKind
            Public Handle As Integer
            Public Group As GroupInfo
        End Class

        Private _source As DataView
        Private _table As DataTable
        Private _rows As New List(Of DataRowView)
        Private _groups As New List(Of GroupInfo)
        Friend Disp As New List(Of DispRow)
        Private ReadOnly _collapsed As New HashSet(Of String)
        Private ReadOnly _selected As New HashSet(Of DataRow)
        Private _pending As DataRow
        Private _focused As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private _focusedColumn As DevExpress.XtraGrid.Columns.GridColumn
        Private _autoColumns As Boolean
        Private _visSeq As Integer
        Private _sortSeq As Integer
        Private _suspend As Integer
        Friend InSync As Boolean

        Public ReadOnly Property Columns As DevExpress.XtraGrid.Columns.GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView With {.Owner = Me}
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior With {.Owner = Me}
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection With {.Owner = Me}
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property GroupSummary As New DevExpress.XtraGrid.GridGroupSummaryItemCollection With {.View = Me}
        ''' <summary>
        ''' No code in this view reads FormatRules, so rules added to it change no cell's look here.
        ''' DevExpress applies them when it draws cells.
        ''' </summary>
        Public ReadOnly Property FormatRules As New DevExpress.XtraGrid.GridFormatRuleCollection
        Public Property PaintStyleName As String = ""
        Private _groupPanelText As String = ""
        Private _indicatorWidth As Integer = -1
        Private _panelHeight As Integer = -1

        Public Event RowClick As RowClickEventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event FocusedRowChanged As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler
        Public Event CellValueChanged As DevExpress.XtraGrid.Views.Base.CellValueChangedEventHandler
        Public Event SelectionChanged As DevExpress.Data.SelectionChangedEventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler

        Public Sub New()
            Columns = New DevExpress.XtraGrid.Columns.GridColumnCollection(Me)
            For Each a As DevExpress.Utils.AppearanceObject In Appearance.All()
                AddHandler a.Changed, Sub(s, e) SyncOptions()
            Next
        End Sub

        Public Sub New(grid As DevExpress.XtraGrid.GridControl)
            Me.New()
            Me.GridControl = grid
        End Sub

        Protected Overrides Sub OnEndInit()
            OptionsChanged()
        End Sub

        Private ReadOnly Property Table As GridTable
            Get
                Return If(GridControl Is Nothing, Nothing, GridControl.Table)
            End Get
        End Property

        Protected Overrides Sub OnGridControlChanged()
            If GridControl Is Nothing Then Return
            GridControl.MainView = Me
            RebuildColumns()
            Rebuild()
        End Sub

        Public Property GroupPanelText As String
            Get
                Return _groupPanelText
            End Get
            Set(value As String)
                _groupPanelText = If(value, "") : SyncOptions()
            End Set
        End Property

        Public Property IndicatorWidth As Integer
            Get
                Return _indicatorWidth
            End Get
            Set(value As Integer)
                _indicatorWidth = value : SyncOptions()
            End Set
        End Property

        Public Property ColumnPanelRowHeight As Integer
            Get
                Return _panelHeight
            End Get
            Set(value As Integer)
                _panelHeight = value : SyncOptions()
            End Set
        End Property

        ' ================= data source =================

        Friend Overrides Sub SetDataSource(source As Object)
            If _source IsNot Nothing Then RemoveHandler _source.ListChanged, AddressOf SourceListChanged
            _pending = Nothing
            _selected.Clear()
            _source = Nothing
            _table = Nothing
            If TypeOf source Is DataView Then
                _source = CType(source, DataView)
            ElseIf TypeOf source Is DataTable Then
                _source = CType(source, DataTable).DefaultView
            ElseIf TypeOf source Is DataSet AndAlso CType(source, DataSet).Tables.Count > 0 Then
                _source = CType(source, DataSet).Tables(0).DefaultView
            End If
            If _source IsNot Nothing Then
                _table = _source.Table
                AddHandler _source.ListChanged, AddressOf SourceListChanged
            End If
            PopulateFromSource()
            Rebuild()
            If _rows.Count > 0 Then
                SetFocus(0, True)
            Else
                SetFocus(DevExpress.XtraGrid.GridControl.InvalidRowHandle, True)
            End If
        End Sub

        Private Sub PopulateFromSource()
            If _table Is Nothing Then Return
            Dim keep As Boolean = Columns.Count > 0
            If keep AndAlso _autoColumns Then
                ' columns made from an earlier source are made again when the fields differ
                Dim same As Boolean = Columns.Count = _table.Columns.Count
                If same Then
                    For i As Integer = 0 To Columns.Count - 1
                        If Columns(i).FieldName <> _table.Columns(i).ColumnName Then same = False : Exit For
                    Next
                End If
                keep = same
            End If
            If keep Then
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                    If _table.Columns.Contains(c.FieldName) Then c.DataType = _table.Columns(c.FieldName).DataType
                Next
                RebuildColumns()
                Return
            End If
            _suspend += 1
            Try
                Columns.Clear()
                _visSeq = 0
                For Each dc As DataColumn In _table.Columns
                    Dim c As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = dc.ColumnName, .Name = "col" & dc.ColumnName}
                    c.DataType = dc.DataType
                    Columns.Add(c)
                    c.VisibleIndex = NextVisibleIndex()
                Next
            Finally
                _suspend -= 1
            End Try
            _autoColumns = True
            RebuildColumns()
        End Sub

        Public Sub PopulateColumns()
            Columns.Clear()
            PopulateFromSource()
            Rebuild()
        End Sub

        Private Sub SourceListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
            If _suspend > 0 Then Return
            If e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorAdded OrElse
               e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorDeleted Then
                If _autoColumns AndAlso _table IsNot Nothing Then
                    ' a field added to or taken from the table adds or drops its column; the others keep their settings
                    _suspend += 1
                    Try
                        For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns.ToList()
                            If Not _table.Columns.Contains(c.FieldName) Then Columns.Remove(c)
                        Next
                        For Each dc As DataColumn In _table.Columns
                            If Columns.ColumnByFieldName(dc.ColumnName) Is Nothing Then
                                Dim c As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = dc.ColumnName, .Name = "col" & dc.ColumnName}
                                c.DataType = dc.DataType
                                Columns.Add(c)
                                c.VisibleIndex = NextVisibleIndex()
                            End If
                        Next
                    Finally
                        _suspend -= 1
                    End Try
                    RebuildColumns()
                End If
            End If
            Rebuild()
        End Sub

        ' ================= columns =================

        Friend Function NextVisibleIndex() As Integer
            Dim m As Integer = -1
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.Visible AndAlso c.VisibleIndex > m Then m = c.VisibleIndex
            Next
            Return m + 1
        End Function

        Friend Function NextSortSeq() As Integer
            _sortSeq += 1
            Return _sortSeq
        End Function

        Friend Sub ColumnsCollectionChanged()
            If _suspend > 0 Then Return
            _autoColumns = False
            RebuildColumns()
            Rebuild()
        End Sub

        Friend Sub ColumnChanged(c As DevExpress.XtraGrid.Columns.GridColumn, layout As Boolean)
            If _suspend > 0 Then Return
            If layout Then
                RebuildColumns()
            Else
                Table?.Invalidate()
            End If
        End Sub

        Friend Sub ColumnWidthSet(c As DevExpress.XtraGrid.Columns.GridColumn)
            If _suspend > 0 OrElse Table Is Nothing OrElse InSync Then Return
            For Each dc As DataGridViewColumn In Table.Columns
                If dc.Tag Is c Then
                    InSync = True
                    Try
                        dc.Width = Math.Max(c.Width, dc.MinimumWidth)
                        dc.FillWeight = Math.Max(c.Width, 1)
                    Finally
                        InSync = False
                    End Try
                End If
            Next
            GridControl.FooterPanel.Invalidate()
        End Sub

        Friend Sub GroupingChanged()
            If _suspend > 0 Then Return
            RebuildColumns()
            Rebuild()
        End Sub

        ' Columns in the order they show (grouped columns are hidden like the product does).
        Friend Function VisibleColumns() As List(Of DevExpress.XtraGrid.Columns.GridColumn)
            Dim l As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.Visible AndAlso c.GroupIndex < 0 Then l.Add(c)
            Next
            l.Sort(Function(a, b) If(a.VisibleIndex = b.VisibleIndex, Columns.IndexOf(a).CompareTo(Columns.IndexOf(b)), a.VisibleIndex.CompareTo(b.VisibleIndex)))
            Return l
        End Function

        Public ReadOnly Property VisibleColumnsList As List(Of DevExpress.XtraGrid.Columns.GridColumn)
            Get
                Return VisibleColumns()
            End Get
        End Property

        Friend ReadOnly Property HasCheckColumn As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            End Get
        End Property

        Friend Sub RebuildColumns()
            Dim t As GridTable = Table
            If t Is Nothing OrElse _suspend > 0 Then Return
            If t.IsCurrentCellInEditMode Then t.CancelEdit() : t.EndEdit()
            InSync = True
            Try
                t.Columns.Clear()
                If HasCheckColumn Then
                    Dim cc As New DataGridViewCheckBoxColumn With {.Name = "__chon", .HeaderText = "", .Width = Math.Max(OptionsSelection.CheckBoxSelectorColumnWidth, 20),
                        .ReadOnly = True, .Resizable = DataGridViewTriState.False, .SortMode = DataGridViewColumnSortMode.NotSortable, .FillWeight = 1,
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.None}
                    t.Columns.Add(cc)
                End If
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In VisibleColumns()
                    Dim dc As New DataGridViewTextBoxColumn With {.Name = "c" & t.Columns.Count, .HeaderText = c.Caption, .Tag = c,
                        .SortMode = DataGridViewColumnSortMode.Programmatic, .Width = c.Width, .MinimumWidth = Math.Max(c.MinWidth, 2),
                        .FillWeight = Math.Max(c.Width, 1)}
                    If c.IsNumeric Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If TypeOf c.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit Then dc.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    If TypeOf c.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit Then
                        dc.DefaultCellStyle.ForeColor = Color.Blue
                    End If
                    If c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending Then dc.HeaderCell.SortGlyphDirection = SortOrder.Ascending
                    If c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending Then dc.HeaderCell.SortGlyphDirection = SortOrder.Descending
                    t.Columns.Add(dc)
                Next
            Finally
                InSync = False
            End Try
            SyncOptions()
            SyncRows()
        End Sub

        Friend Function ColumnOf(dgvColumnIndex As Integer) As DevExpress.XtraGrid.Columns.GridColumn
            Dim t As GridTable = Table
            If t Is Nothing OrElse dgvColumnIndex < 0 OrElse dgvColumnIndex >= t.Columns.Count Then Return Nothing
            Return TryCast(t.Columns(dgvColumnIndex).Tag, DevExpress.XtraGrid.Columns.GridColumn)
        End Function

        Friend Function DgvIndexOf(c As DevExpress.XtraGrid.Columns.GridColumn) As Integer
            Dim t As GridTable = Table
            If t Is Nothing OrElse c Is Nothing Then Return -1
            For i As Integer = 0 To t.Columns.Count - 1
                If t.Columns(i).Tag Is c Then Return i
            Next
            Return -1
        End Function

        ' ================= rows: filter, sort, group =================

        Friend Sub Rebuild()
            If _suspend > 0 Then Return
            Dim filter As DevExpress.Data.Filtering.CriteriaOperator = Nothing
            Try
                filter = DevExpress.Data.Filtering.CriteriaOperator.Parse(ActiveFilterString)
            Catch ex As FormatException
                filter = Nothing
            End Try
            Dim rows As New List(Of DataRowView)
            If _source IsNot Nothing Then
                For i As Integer = 0 To _source.Count - 1
                    Dim drv As DataRowView = _source(i)
                    If drv.IsNew Then Continue For
                    If filter Is Nothing OrElse filter.Fit(drv.Row) Then rows.Add(drv)
                Next
            End If
            ' sort: group columns first (by GroupIndex), then sorted columns in the order they were sorted
            Dim keys As New List(Of KeyValuePair(Of DevExpress.XtraGrid.Columns.GridColumn, Integer))
            Dim groupCols As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.GroupIndex >= 0 AndAlso _table IsNot Nothing AndAlso _table.Columns.Contains(c.FieldName) Then groupCols.Add(c)
            Next
            groupCols.Sort(Function(a, b) a.GroupIndex.CompareTo(b.GroupIndex))
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In groupCols
                keys.Add(New KeyValuePair(Of DevExpress.XtraGrid.Columns.GridColumn, Integer)(c, If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, -1, 1)))
            Next
            Dim sorted As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.GroupIndex < 0 AndAlso c.SortOrder <> DevExpress.Data.ColumnSortOrder.None AndAlso _table IsNot Nothing AndAlso _table.Columns.Contains(c.FieldName) Then sorted.Add(c)
            Next
            sorted.Sort(Function(a, b) a.SortSeq.CompareTo(b.SortSeq))
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In sorted
                keys.Add(New KeyValuePair(Of DevExpress.XtraGrid.Columns.GridColumn, Integer)(c, If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, -1, 1)))
            Next
            If keys.Count > 0 Then
                Dim order As New Dictionary(Of DataRowView, Integer)
                For i As Integer = 0 To rows.Count - 1
                    order(rows(i)) = i
                Next
                rows.Sort(Function(a, b)
                              For Each k As KeyValuePair(Of DevExpress.XtraGrid.Columns.GridColumn, Integer) In keys
                                  Dim r As Integer = CompareCells(a(k.Key.FieldName), b(k.Key.FieldName)) * k.Value
                                  If r <> 0 Then Return r
                              Next
                              Return order(a).CompareTo(order(b))
                          End Function)
            End If
            _rows = rows

            ' display list
            Dim list As New List(Of DispRow)
            _groups = New List(Of GroupInfo)
            If OptionsView.ShowAutoFilterRow Then list.Add(New DispRow With {.Kind = RowKind.Filter, .Handle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle})
            If groupCols.Count > 0 Then
                AddGroups(list, groupCols, 0, 0, rows.Count, "")
            Else
                For i As Integer = 0 To rows.Count - 1
                    list.Add(New DispRow With {.Kind = RowKind.Data, .Handle = i})
                Next
            End If
            If _pending IsNot Nothing Then list.Add(New DispRow With {.Kind = RowKind.NewItem, .Handle = DevExpress.XtraGrid.GridControl.NewItemRowHandle})
            Disp = list
            ' drop selections of rows that are gone
            _selected.RemoveWhere(Function(r) r.RowState = DataRowState.Deleted OrElse r.RowState = DataRowState.Detached OrElse IndexOfRow(r) < 0)
            If _focused >= _rows.Count Then _focused = If(_rows.Count > 0, _rows.Count - 1, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
            SyncRows()
        End Sub

        Private Sub AddGroups(disp As List(Of DispRow), groupCols As List(Of DevExpress.XtraGrid.Columns.GridColumn), level As Integer, first As Integer, last As Integer, parentKey As String)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = groupCols(level)
            Dim i As Integer = first
            While i < last
                Dim v As Object = _rows(i)(c.FieldName)
                Dim j As Integer = i + 1
                While j < last AndAlso CompareCells(_rows(j)(c.FieldName), v) = 0
                    j += 1
                End While
                Dim g As New GroupInfo With {.Level = level, .Column = c, .Value = v, .Key = parentKey & "|" & Convert.ToString(v), .Handle = -(_groups.Count + 1)}
                For k As Integer = i To j - 1
                    g.Rows.Add(_rows(k))
                Next
                _groups.Add(g)
                disp.Add(New DispRow With {.Kind = RowKind.Group, .Handle = g.Handle, .Group = g})
                If Not _collapsed.Contains(g.Key) Then
                    If level + 1 < groupCols.Count Then
                        AddGroups(disp, groupCols, level + 1, i, j, g.Key)
                    Else
                        For k As Integer = i To j - 1
                            disp.Add(New DispRow With {.Kind = RowKind.Data, .Handle = k})
                        Next
                    End If
                    If GroupSummary.Any(Function(s) s.ShowInGroupColumnFooter IsNot Nothing) Then
                        disp.Add(New DispRow With {.Kind = RowKind.GroupFooter, .Handle = g.Handle, .Group = g})
                    End If
                End If
                i = j
            End While
        End Sub

        Friend Shared Function CompareCells(a As Object, b As Object) As Integer
            Dim an As Boolean = a Is Nothing OrElse TypeOf a Is DBNull
            Dim bn As Boolean = b Is Nothing OrElse TypeOf b Is DBNull
            If an AndAlso bn Then Return 0
            If an Then Return -1
            If bn Then Return 1
            If TypeOf a Is String AndAlso TypeOf b Is String Then Return String.Compare(CStr(a), CStr(b), StringComparison.CurrentCulture)
            If TypeOf a Is IComparable AndAlso a.GetType() Is b.GetType() Then Return CType(a, IComparable).CompareTo(b)
            Return DevExpress.Data.Filtering.CriteriaOperator.CompareValues(a, b)
        End Function

        Private Function IndexOfRow(r As DataRow) As Integer
            For i As Integer = 0 To _rows.Count - 1
                If _rows(i).Row Is r Then Return i
            Next
            Return -1
        End Function

        ' Tells the table how many rows to show and where the focus is.
        Friend Sub SyncRows()
            Dim t As GridTable = Table
            If t Is Nothing Then Return
            InSync = True
            Try
                If t.RowCount <> Disp.Count Then
                    If Disp.Count = 0 OrElse t.ColumnCount = 0 Then
                        If t.IsCurrentCellInEditMode Then t.CancelEdit()
                        t.Rows.Clear()
                    Else
                        t.RowCount = Disp.Count
                    End If
                End If
                PlaceCurrentCell()
            Catch ex As InvalidOperationException
            Catch ex As ArgumentOutOfRangeException
                ' Mono's DataGridView cannot take a current cell while it has no room yet (a grid on a tab page not shown).
            Finally
                InSync = False
            End Try
            t.Invalidate()
            GridControl.FooterPanel.Invalidate()
        End Sub

        Private Sub PlaceCurrentCell()
            Dim t As GridTable = Table
            If t Is Nothing OrElse t.Columns.Count = 0 OrElse Disp.Count = 0 Then Return
            Dim di As Integer = DispIndexOf(_focused)
            If di < 0 Then Return
            Dim ci As Integer = DgvIndexOf(_focusedColumn)
            If ci < 0 Then
                ci = If(t.CurrentCell IsNot Nothing, t.CurrentCell.ColumnIndex, -1)
                If ci < 0 OrElse ci >= t.Columns.Count Then ci = 0
                If HasCheckColumn AndAlso ci = 0 AndAlso t.Columns.Count > 1 Then ci = 1
            End If
            If t.CurrentCell IsNot Nothing AndAlso t.CurrentCell.RowIndex = di AndAlso t.CurrentCell.ColumnIndex = ci Then Return
            If t.IsCurrentCellInEditMode AndAlso t.CurrentCell IsNot Nothing AndAlso t.CurrentCell.RowIndex = di Then Return
            If Not t.Columns(ci).Visible Then Return
            t.CurrentCell = t(ci, di)
        End Sub

        Friend Function DispIndexOf(handle As Integer) As Integer
            For i As Integer = 0 To Disp.Count - 1
                If Disp(i).Handle = handle AndAlso Disp(i).Kind <> RowKind.GroupFooter Then Return i
            Next
            Return -1
        End Function

        Friend Function DispAt(index As Integer) As DispRow
            If index < 0 OrElse index >= Disp.Count Then Return Nothing
            Return Disp(index)
        End Function

        ' ================= handles and cells =================

        Public ReadOnly Property RowCount As Integer
            Get
                If _groups.Count = 0 Then Return _rows.Count
                Return Disp.Where(Function(d) d.Kind = RowKind.Data OrElse d.Kind = RowKind.Group).Count()
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        Public ReadOnly Property DataSource As Object
            Get
                Return _source
            End Get
        End Property

        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return (rowHandle >= 0 AndAlso rowHandle < _rows.Count) OrElse GetGroup(rowHandle) IsNot Nothing OrElse
                (rowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle AndAlso _pending IsNot Nothing)
        End Function

        Public Function IsNewItemRow(rowHandle As Integer) As Boolean
            Return rowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
        End Function

        Public Function IsGroupRow(rowHandle As Integer) As Boolean
            Return GetGroup(rowHandle) IsNot Nothing
        End Function

        Private Function GetGroup(handle As Integer) As GroupInfo
            If handle >= 0 OrElse handle < -_groups.Count Then Return Nothing
            Return _groups(-handle - 1)
        End Function

        ' The DataRow behind a handle (the pending new row for the new-item handle).
        Public Function GetDataRow(rowHandle As Integer) As DataRow
            If rowHandle >= 0 AndAlso rowHandle < _rows.Count Then Return _rows(rowHandle).Row
            If rowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then Return _pending
            Return Nothing
        End Function

        Public Function GetRow(rowHandle As Integer) As Object
            If rowHandle >= 0 AndAlso rowHandle < _rows.Count Then Return _rows(rowHandle)
            Return GetDataRow(rowHandle)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        ' Handle of the row at a position of the data source list.
        Public Function GetRowHandle(dataSourceIndex As Integer) As Integer
            If _pending IsNot Nothing AndAlso _source IsNot Nothing AndAlso (dataSourceIndex >= _source.Count OrElse dataSourceIndex = _rows.Count) Then
                Return DevExpress.XtraGrid.GridControl.NewItemRowHandle
            End If
            If _source Is Nothing OrElse dataSourceIndex < 0 OrElse dataSourceIndex >= _source.Count Then Return DevExpress.XtraGrid.GridControl.InvalidRowHandle
            Dim r As DataRow = _source(dataSourceIndex).Row
            Dim i As Integer = IndexOfRow(r)
            Return If(i >= 0, i, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
        End Function

        ' Handle of the data or group row shown at a position of the view (0 is the top row).
        Public Function GetVisibleRowHandle(visibleIndex As Integer) As Integer
            If _groups.Count = 0 Then Return If(visibleIndex >= 0 AndAlso visibleIndex < _rows.Count, visibleIndex, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
            Dim shown = Disp.Where(Function(d) d.Kind = RowKind.Data OrElse d.Kind = RowKind.Group).ToList()
            Return If(visibleIndex >= 0 AndAlso visibleIndex < shown.Count, shown(visibleIndex).Handle, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
        End Function

        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            Dim r As DataRow = GetDataRow(rowHandle)
            If r Is Nothing OrElse _source Is Nothing Then Return -1
            For i As Integer = 0 To _source.Count - 1
                If _source(i).Row Is r Then Return i
            Next
            Return -1
        End Function

        Private Function FieldOf(column As Object) As String
            If TypeOf column Is DevExpress.XtraGrid.Columns.GridColumn Then Return CType(column, DevExpress.XtraGrid.Columns.GridColumn).FieldName
            Return Convert.ToString(column)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
            Dim field As String = FieldOf(column)
            If rowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                Dim c As DevExpress.XtraGrid.Columns.GridColumn = Columns.ColumnByFieldName(field)
                Return If(c Is Nothing OrElse c.FilterText = "", Nothing, c.FilterText)
            End If
            Dim g As GroupInfo = GetGroup(rowHandle)
            If g IsNot Nothing Then
                If String.Equals(g.Column.FieldName, field, StringComparison.OrdinalIgnoreCase) Then Return g.Value
                Return Nothing
            End If
            Dim r As DataRow = GetDataRow(rowHandle)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(field) Then Return Nothing
            Return r(field)
        End Function

        Public Function GetFocusedRowCellValue(column As Object) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As Object) As String
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = If(TypeOf column Is DevExpress.XtraGrid.Columns.GridColumn, CType(column, DevExpress.XtraGrid.Columns.GridColumn), Columns.ColumnByFieldName(Convert.ToString(column)))
            Dim v As Object = GetRowCellValue(rowHandle, column)
            If c Is Nothing Then Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString())
            Return c.GetDisplayText(v)
        End Function

        Public Function GetFocusedRowCellDisplayText(column As Object) As String
            Return GetRowCellDisplayText(FocusedRowHandle, column)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As Object, value As Object)
            Dim field As String = FieldOf(column)
            Dim r As DataRow = GetDataRow(rowHandle)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(field) Then Return
            Dim v As Object = If(value Is Nothing, DBNull.Value, value)
            Dim dc As DataColumn = r.Table.Columns(field)
            If TypeOf v Is String AndAlso dc.DataType IsNot GetType(String) Then
                If CStr(v).Trim() = "" Then
                    v = DBNull.Value
                ElseIf dc.DataType Is GetType(DateTime) Then
                    Dim d As DateTime
                    If DateTime.TryParse(CStr(v), d) Then v = d
                End If
            End If
            If TypeOf v Is CheckState Then v = CInt(v)
            If TypeOf v Is Boolean AndAlso dc.DataType IsNot GetType(Boolean) AndAlso dc.DataType IsNot GetType(String) AndAlso dc.DataType IsNot GetType(Object) Then v = If(CBool(v), 1, 0)
            _suspend += 1
            Try
                r(field) = v
            Finally
                _suspend -= 1
            End Try
            If rowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle AndAlso r.RowState <> DataRowState.Detached Then
                Rebuild()
            Else
                Table?.Invalidate()
            End If
            RaiseEvent CellValueChanged(Me, New DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs(rowHandle, Columns.ColumnByFieldName(field), v))
        End Sub

        Public Sub SetFocusedRowCellValue(column As Object, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        ' ================= new row, delete, update =================

        ' Starts a new row at the bottom; its handle is GridControl.NewItemRowHandle until UpdateCurrentRow.
        Public Sub AddNewRow()
            CommitPending()
            If _table Is Nothing Then Return
            _pending = _table.NewRow()
            Rebuild()
            SetFocus(DevExpress.XtraGrid.GridControl.NewItemRowHandle, True)
        End Sub

        Private Function CommitPending() As Boolean
            If _pending Is Nothing Then Return False
            Dim r As DataRow = _pending
            _pending = Nothing
            _suspend += 1
            Try
                r.Table.Rows.Add(r)
            Finally
                _suspend -= 1
            End Try
            Rebuild()
            Dim i As Integer = IndexOfRow(r)
            If _focused = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                _focused = If(i >= 0, i, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
                SyncRows()
            End If
            Return True
        End Function

        Public Function UpdateCurrentRow() As Boolean
            Table?.EndEdit()
            CommitPending()
            ' Always True in this stub. DevExpress returns False when the row cannot be posted,
            ' for example when it fails validation.
            Return True
        End Function

        Public Function PostEditor() As Boolean
            Table?.EndEdit()
            ' Always True here, whereas DevExpress returns False when the editor's value is not
            ' valid and so is not posted.
            Return True
        End Function

        Public Sub CloseEditor()
            Table?.EndEdit()
        End Sub

        Public Sub HideEditor()
            Table?.CancelEdit()
            Table?.EndEdit()
        End Sub

        Public Sub CancelUpdateCurrentRow()
            If _pending IsNot Nothing Then
                _pending = Nothing
                Rebuild()
            End If
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                CancelUpdateCurrentRow()
                Return
            End If
            If rowHandle < 0 OrElse rowHandle >= _rows.Count Then Return
            Dim r As DataRow = _rows(rowHandle).Row
            _selected.Remove(r)
            _suspend += 1
            Try
                r.Delete()
            Finally
                _suspend -= 1
            End Try
            Rebuild()
        End Sub

        Public Sub DeleteSelectedRows()
            Dim rows As List(Of DataRow) = GetSelectedRows().Where(Function(h) h >= 0).Select(Function(h) _rows(h).Row).ToList()
            _suspend += 1
            Try
                For Each r As DataRow In rows
                    _selected.Remove(r)
                    r.Delete()
                Next
            Finally
                _suspend -= 1
            End Try
            Rebuild()
        End Sub

        Public Sub RefreshData()
            Rebuild()
        End Sub

        ''' <summary>
        ''' rowHandle is ignored and the whole table is repainted, whereas DevExpress refreshes only
        ''' that row.
        ''' </summary>
        Public Sub RefreshRow(rowHandle As Integer)
            Table?.Invalidate()
        End Sub

        Public Sub LayoutChanged()
            RebuildColumns()
            Rebuild()
        End Sub

        ''' <summary>
        ''' The body is empty here. DevExpress locks repainting and updates until EndUpdate, while
        ''' this stub goes on reacting to each change, and EndUpdate only rebuilds the rows once
        ''' more.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            Rebuild()
        End Sub

        ' ================= focus =================

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                SetFocus(value, False)
            End Set
        End Property

        Friend Sub SetFocus(handle As Integer, quiet As Boolean)
            If handle = _focused Then
                SyncRows()
                Return
            End If
            If _focused = DevExpress.XtraGrid.GridControl.NewItemRowHandle AndAlso handle <> _focused AndAlso _pending IsNot Nothing Then
                _focused = DevExpress.XtraGrid.GridControl.InvalidRowHandle
                CommitPending()
            End If
            Dim valid As Boolean = IsValidRowHandle(handle) OrElse (handle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle AndAlso OptionsView.ShowAutoFilterRow)
            If Not valid Then
                If handle >= _rows.Count AndAlso _rows.Count > 0 Then
                    handle = _rows.Count - 1
                ElseIf handle >= 0 AndAlso _rows.Count = 0 Then
                    handle = DevExpress.XtraGrid.GridControl.InvalidRowHandle
                ElseIf handle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                    Return
                End If
            End If
            Dim prev As Integer = _focused
            _focused = handle
            SyncRows()
            If prev <> handle Then
                If Not OptionsSelection.MultiSelect AndAlso handle >= 0 Then SelectOnly(handle, True)
                RaiseEvent FocusedRowChanged(Me, New DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs(prev, handle))
            End If
        End Sub

        ' Called by the table when the user moves the current cell.
        Friend Sub TableFocusMoved(dispIndex As Integer, columnIndex As Integer, byMouse As Boolean)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            If c IsNot Nothing Then _focusedColumn = c
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing OrElse d.Kind = RowKind.GroupFooter Then Return
            If d.Handle = _focused Then Return
            If _focused = DevExpress.XtraGrid.GridControl.NewItemRowHandle AndAlso _pending IsNot Nothing Then
                Dim target As Object = If(d.Handle >= 0, CObj(_rows(d.Handle).Row), Nothing)
                _focused = DevExpress.XtraGrid.GridControl.InvalidRowHandle
                CommitPending()
                If target IsNot Nothing Then
                    Dim i As Integer = IndexOfRow(CType(target, DataRow))
                    SetFocus(i, False)
                    Return
                End If
            End If
            Dim prev As Integer = _focused
            _focused = d.Handle
            If d.Handle >= 0 AndAlso (Not OptionsSelection.MultiSelect OrElse (Not byMouse AndAlso Control.ModifierKeys = Keys.None)) Then SelectOnly(d.Handle, True)
            RaiseEvent FocusedRowChanged(Me, New DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs(prev, d.Handle))
            GridControl.FooterPanel.Invalidate()
        End Sub

        Public Property FocusedColumn As DevExpress.XtraGrid.Columns.GridColumn
            Get
                Return _focusedColumn
            End Get
            Set(value As DevExpress.XtraGrid.Columns.GridColumn)
                _focusedColumn = value
                Dim t As GridTable = Table
                Dim ci As Integer = DgvIndexOf(value)
                If t IsNot Nothing AndAlso ci >= 0 AndAlso t.CurrentCell IsNot Nothing Then
                    InSync = True
                    Try
                        t.CurrentCell = t(ci, t.CurrentCell.RowIndex)
                    Catch ex As InvalidOperationException
                    Finally
                        InSync = False
                    End Try
                End If
            End Set
        End Property

        Public Sub Focus()
            GridControl?.Table.Focus()
        End Sub

        Public ReadOnly Property IsFocusedView As Boolean
            Get
                Return GridControl IsNot Nothing AndAlso GridControl.ContainsFocus
            End Get
        End Property

        ' Opens the in-cell editor on the focused cell.
        Public Sub ShowEditor()
            Dim t As GridTable = Table
            If t Is Nothing Then Return
            PlaceCurrentCell()
            If t.CurrentCell Is Nothing Then Return
            If Not t.Focused Then t.Focus()
            t.BeginEdit(True)
        End Sub

        Public Sub MoveNext()
            If _focused >= 0 AndAlso _focused < _rows.Count - 1 Then FocusedRowHandle = _focused + 1
        End Sub

        Public Sub MovePrev()
            If _focused > 0 Then FocusedRowHandle = _focused - 1
        End Sub

        Public Sub MoveFirst()
            If _rows.Count > 0 Then FocusedRowHandle = 0
        End Sub

        Public Sub MoveLast()
            If _rows.Count > 0 Then FocusedRowHandle = _rows.Count - 1
        End Sub

        ' ================= selection =================

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Function GetSelectedRows() As Integer()
            Dim l As New List(Of Integer)
            If Not OptionsSelection.MultiSelect Then
                If _focused >= 0 AndAlso _focused < _rows.Count Then l.Add(_focused)
                Return l.ToArray()
            End If
            For i As Integer = 0 To _rows.Count - 1
                If _selected.Contains(_rows(i).Row) Then l.Add(i)
            Next
            Return l.ToArray()
        End Function

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not OptionsSelection.MultiSelect Then Return rowHandle = _focused AndAlso rowHandle >= 0
            Return rowHandle >= 0 AndAlso rowHandle < _rows.Count AndAlso _selected.Contains(_rows(rowHandle).Row)
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= _rows.Count Then Return
            If Not OptionsSelection.MultiSelect Then
                FocusedRowHandle = rowHandle
                Return
            End If
            If _selected.Add(_rows(rowHandle).Row) Then
                Table?.Invalidate()
                RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Add, rowHandle))
            End If
        End Sub

        Public Sub UnselectRow(rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= _rows.Count Then Return
            If _selected.Remove(_rows(rowHandle).Row) Then
                Table?.Invalidate()
                RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Remove, rowHandle))
            End If
        End Sub

        Public Sub ClearSelection()
            If _selected.Count = 0 Then Return
            _selected.Clear()
            Table?.Invalidate()
            RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Refresh, DevExpress.XtraGrid.GridControl.InvalidRowHandle))
        End Sub

        Public Sub SelectAll()
            For i As Integer = 0 To _rows.Count - 1
                _selected.Add(_rows(i).Row)
            Next
            Table?.Invalidate()
            RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Refresh, DevExpress.XtraGrid.GridControl.InvalidRowHandle))
        End Sub

        Friend Sub SelectOnly(rowHandle As Integer, raise As Boolean)
            If rowHandle < 0 OrElse rowHandle >= _rows.Count Then Return
            Dim r As DataRow = _rows(rowHandle).Row
            If _selected.Count = 1 AndAlso _selected.Contains(r) Then Return
            _selected.Clear()
            _selected.Add(r)
            Table?.Invalidate()
            If raise Then RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Refresh, rowHandle))
        End Sub

        ' Mouse selection in a multi-select view: plain click selects one row, Ctrl or the check box toggles, Shift selects a range.
        Friend Sub MouseSelect(rowHandle As Integer, onCheckBox As Boolean)
            If rowHandle < 0 OrElse rowHandle >= _rows.Count OrElse Not OptionsSelection.MultiSelect Then Return
            Dim r As DataRow = _rows(rowHandle).Row
            Dim mods As Keys = Control.ModifierKeys
            If onCheckBox OrElse (mods And Keys.Control) = Keys.Control Then
                If _selected.Contains(r) Then UnselectRow(rowHandle) Else SelectRow(rowHandle)
            ElseIf (mods And Keys.Shift) = Keys.Shift AndAlso _focused >= 0 AndAlso _focused < _rows.Count Then
                _selected.Clear()
                For i As Integer = Math.Min(_focused, rowHandle) To Math.Max(_focused, rowHandle)
                    _selected.Add(_rows(i).Row)
                Next
                Table?.Invalidate()
                RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction.Refresh, rowHandle))
            Else
                SelectOnly(rowHandle, True)
            End If
        End Sub

        Friend Sub ToggleSelectAll()
            If _rows.Count > 0 AndAlso _selected.Count >= _rows.Count Then ClearSelection() Else SelectAll()
        End Sub

        ' ================= filter =================

        ' The filter the auto-filter row builds, in criteria syntax, e.g. Contains([Tên], 'abc') And [Mã] = 'x'.
        Public Property ActiveFilterString As String
            Get
                Dim parts As New List(Of String)
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                    Dim p As String = ColumnCriteria(c)
                    If p <> "" Then parts.Add(p)
                Next
                Return String.Join(" And ", parts)
            End Get
            Set(value As String)
                ' a filter set in code is taken apart into column conditions where it has that shape
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                    c.FilterText = ""
                Next
                ' Only an And of field-against-value terms maps onto column filter texts. Any
                ' other shape, such as an Or, leaves every column unfiltered, and a comparison
                ' other than =, Contains or StartsWith keeps the column's current condition.
                ' DevExpress instead keeps any criteria whole as the view's filter.
                Dim crit As DevExpress.Data.Filtering.CriteriaOperator = DevExpress.Data.Filtering.CriteriaOperator.Parse(value)
                If crit IsNot Nothing Then
                    Dim items As New List(Of DevExpress.Data.Filtering.CriteriaOperator)
                    If crit.Kind = "and" Then items.AddRange(crit.Operands) Else items.Add(crit)
                    For Each it As DevExpress.Data.Filtering.CriteriaOperator In items
                        If it.Operands.Count = 2 AndAlso it.Operands(0).Kind = "field" AndAlso it.Operands(1).Kind = "value" Then
                            Dim c As DevExpress.XtraGrid.Columns.GridColumn = Columns.ColumnByFieldName(it.Operands(0).Name)
                            If c IsNot Nothing Then
                                If it.Kind = "func" AndAlso it.Op = "contains" Then c.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                                If it.Kind = "cmp" AndAlso it.Op = "=" Then c.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals
                                If it.Kind = "func" AndAlso it.Op = "startswith" Then c.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.BeginsWith
                                c.FilterText = Convert.ToString(it.Operands(1).Value)
                            End If
                        End If
                    Next
                End If
                ApplyAutoFilter()
            End Set
        End Property

        Public ReadOnly Property ActiveFilterCriteria As DevExpress.Data.Filtering.CriteriaOperator
            Get
                Return DevExpress.Data.Filtering.CriteriaOperator.Parse(ActiveFilterString)
            End Get
        End Property

        Public ReadOnly Property FilterPanelText As String
            Get
                Return ActiveFilterString
            End Get
        End Property

        Public ReadOnly Property ActiveFilterEnabled As Boolean
            Get
                Return ActiveFilterString <> ""
            End Get
        End Property

        Private Function ColumnCriteria(c As DevExpress.XtraGrid.Columns.GridColumn) As String
            Dim text As String = c.FilterText
            If text Is Nothing OrElse text = "" Then Return ""
            Dim f As DevExpress.Data.Filtering.CriteriaOperator = DevExpress.Data.Filtering.CriteriaOperator.Field(c.FieldName)
            Dim v As DevExpress.Data.Filtering.CriteriaOperator = DevExpress.Data.Filtering.CriteriaOperator.Constant(text)
            Dim r As DevExpress.Data.Filtering.CriteriaOperator
            Select Case c.OptionsFilter.AutoFilterCondition
                Case DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
                    r = DevExpress.Data.Filtering.CriteriaOperator.Func("Contains", f, v)
                Case DevExpress.XtraGrid.Columns.AutoFilterCondition.EndsWith
                    r = DevExpress.Data.Filtering.CriteriaOperator.Func("EndsWith", f, v)
                Case DevExpress.XtraGrid.Columns.AutoFilterCondition.DoesNotContain
                    r = New DevExpress.Data.Filtering.CriteriaOperator With {.Kind = "not"}
                    r.Operands.Add(DevExpress.Data.Filtering.CriteriaOperator.Func("Contains", f, v))
                Case DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals, DevExpress.XtraGrid.Columns.AutoFilterCondition.DoesNotEqual
                    r = DevExpress.Data.Filtering.CriteriaOperator.Compare(If(c.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals, "=", "<>"), f, TypedConstant(c, text))
                Case Else
                    If c.IsNumeric OrElse c.DataType Is GetType(DateTime) OrElse c.DataType Is GetType(Boolean) Then
                        r = DevExpress.Data.Filtering.CriteriaOperator.Compare("=", f, TypedConstant(c, text))
                    Else
                        r = DevExpress.Data.Filtering.CriteriaOperator.Func("StartsWith", f, v)
                    End If
            End Select
            Return r.ToString()
        End Function

        Private Shared Function TypedConstant(c As DevExpress.XtraGrid.Columns.GridColumn, text As String) As DevExpress.Data.Filtering.CriteriaOperator
            Dim d As Decimal
            If c.IsNumeric AndAlso Decimal.TryParse(text, d) Then Return DevExpress.Data.Filtering.CriteriaOperator.Constant(d)
            Dim dt As DateTime
            If c.DataType Is GetType(DateTime) AndAlso DateTime.TryParse(text, dt) Then Return DevExpress.Data.Filtering.CriteriaOperator.Constant(dt)
            Return DevExpress.Data.Filtering.CriteriaOperator.Constant(text)
        End Function

        Friend Sub ApplyAutoFilter()
            Rebuild()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub ClearColumnsFilter()
            Dim any As Boolean = False
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.FilterText <> "" Then any = True
                c.FilterText = ""
            Next
            Dim t As GridTable = Table
            If t IsNot Nothing AndAlso t.IsCurrentCellInEditMode Then
                Dim d As DispRow = DispAt(t.CurrentCell.RowIndex)
                If d IsNot Nothing AndAlso d.Kind = RowKind.Filter Then t.CancelEdit() : t.EndEdit()
            End If
            If any Then ApplyAutoFilter() Else Table?.Invalidate()
        End Sub

        Public Sub ClearSorting()
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                c.SortOrder = DevExpress.Data.ColumnSortOrder.None
            Next
        End Sub

        ' ================= groups =================

        Public Sub ExpandAllGroups()
            _collapsed.Clear()
            Rebuild()
        End Sub

        Public Sub CollapseAllGroups()
            For Each g As GroupInfo In _groups
                _collapsed.Add(g.Key)
            Next
            Rebuild()
        End Sub

        Friend Sub ToggleGroup(g As GroupInfo)
            If Not _collapsed.Remove(g.Key) Then _collapsed.Add(g.Key)
            Rebuild()
        End Sub

        Public ReadOnly Property GroupCount As Integer
            Get
                Return Columns.Where(Function(c) c.GroupIndex >= 0).Count()
            End Get
        End Property

        ' ================= summaries =================

        Public Sub UpdateSummary()
            If GridControl IsNot Nothing Then GridControl.FooterPanel.Invalidate()
        End Sub

        Public Sub UpdateTotalSummary()
            UpdateSummary()
        End Sub

        Public Sub UpdateGroupSummary()
            Table?.Invalidate()
        End Sub

        ' Sum/Count/Min/Max/Average of a field over the given rows (all filtered rows when rows is Nothing).
        Friend Function ComputeSummary(type As DevExpress.Data.SummaryItemType, field As String, rows As IEnumerable(Of DataRowView)) As Object
            If rows Is Nothing Then rows = _rows
            ' Custom gives Nothing in this stub. DevExpress raises CustomSummaryCalculate for
            ' custom summaries, an event this view does not declare.
            If type = DevExpress.Data.SummaryItemType.None OrElse type = DevExpress.Data.SummaryItemType.Custom Then Return Nothing
            If type = DevExpress.Data.SummaryItemType.Count Then Return rows.Count()
            If _table Is Nothing OrElse Not _table.Columns.Contains(field) Then Return Nothing
            Dim dtype As Type = _table.Columns(field).DataType
            Dim useDouble As Boolean = dtype Is GetType(Double) OrElse dtype Is GetType(Single)
            Dim vals As New List(Of Object)
            For Each r As DataRowView In rows
                Dim v As Object = r(field)
                If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then vals.Add(v)
            Next
            Select Case type
                Case DevExpress.Data.SummaryItemType.Sum, DevExpress.Data.SummaryItemType.Average
                    If useDouble Then
                        Dim s As Double = 0
                        For Each v As Object In vals
                            s += Convert.ToDouble(v)
                        Next
                        If type = DevExpress.Data.SummaryItemType.Average Then Return If(vals.Count = 0, CObj(Nothing), s / vals.Count)
                        Return s
                    End If
                    Dim sd As Decimal = 0
                    For Each v As Object In vals
                        Dim x As Decimal
                        If TypeOf v Is IConvertible AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is DateTime Then
                            x = Convert.ToDecimal(v)
                        ElseIf Not Decimal.TryParse(Convert.ToString(v), x) Then
                            x = 0
                        End If
                        sd += x
                    Next
                    If type = DevExpress.Data.SummaryItemType.Average Then Return If(vals.Count = 0, CObj(Nothing), sd / vals.Count)
                    Return sd
                Case DevExpress.Data.SummaryItemType.Min, DevExpress.Data.SummaryItemType.Max
                    If vals.Count = 0 Then Return Nothing
                    Dim m As Object = vals(0)
                    For Each v As Object In vals
                        Dim c As Integer = CompareCells(v, m)
                        If (type = DevExpress.Data.SummaryItemType.Min AndAlso c < 0) OrElse (type = DevExpress.Data.SummaryItemType.Max AndAlso c > 0) Then m = v
                    Next
                    Return m
            End Select
            Return Nothing
        End Function

        Friend Function GroupFooterText(g As GroupInfo, c As DevExpress.XtraGrid.Columns.GridColumn) As String
            Dim parts As New List(Of String)
            For Each s As DevExpress.XtraGrid.GridGroupSummaryItem In GroupSummary
                If s.ShowInGroupColumnFooter Is c Then
                    parts.Add(DevExpress.XtraGrid.GridColumnSummaryItem.FormatSummary(s.SummaryType, s.DisplayFormat, ComputeSummary(s.SummaryType, s.FieldName, g.Rows)))
                End If
            Next
            Return String.Join(" ", parts)
        End Function

        Friend Function GroupRowText(g As GroupInfo) As String
            Dim t As String = g.Column.Caption & ": " & g.Column.GetDisplayText(g.Value)
            Dim parts As New List(Of String)
            For Each s As DevExpress.XtraGrid.GridGroupSummaryItem In GroupSummary
                If s.ShowInGroupColumnFooter Is Nothing Then
                    parts.Add(DevExpress.XtraGrid.GridColumnSummaryItem.FormatSummary(s.SummaryType, s.DisplayFormat, ComputeSummary(s.SummaryType, s.FieldName, g.Rows)))
                End If
            Next
            If parts.Count > 0 Then t &= " (" & String.Join(", ", parts) & ")"
            Return t
        End Function

        ' ================= layout =================

        Public Sub BestFitColumns()
            Dim t As GridTable = Table
            If t Is Nothing Then Return
            Using g As Graphics = t.CreateGraphics()
                Dim f As Font = If(Appearance.Row.Font, t.Font)
                Dim hf As Font = If(Appearance.HeaderPanel.Font, t.Font)
                For i As Integer = 0 To t.Columns.Count - 1
                    Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(i)
                    If c Is Nothing Then Continue For
                    Dim w As Integer = CInt(g.MeasureString(c.Caption, hf).Width) + 24
                    ' Only the first 1000 rows are measured here. DevExpress sets the number of
                    ' measured rows with BestFitMaxRowCount, which by default covers all rows.
                    Dim n As Integer = Math.Min(_rows.Count, 1000)
                    For r As Integer = 0 To n - 1
                        w = Math.Max(w, CInt(g.MeasureString(c.GetDisplayText(_rows(r)(c.FieldName)), f).Width) + 12)
                    Next
                    If c.SummaryItem.SummaryType <> DevExpress.Data.SummaryItemType.None Then
                        w = Math.Max(w, CInt(g.MeasureString(c.SummaryItem.SummaryText, If(Appearance.FooterPanel.Font, t.Font)).Width) + 12)
                    End If
                    If TypeOf c.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit Then w = Math.Min(w, 400)
                    c.Width = w
                Next
            End Using
        End Sub

        Friend Sub OptionsChanged()
            If GridControl Is Nothing Then Return
            Dim t As GridTable = Table
            Dim hasCheck As Boolean = t.Columns.Count > 0 AndAlso t.Columns(0).Name = "__chon"
            If hasCheck <> HasCheckColumn Then RebuildColumns()
            Dim hasFilter As Boolean = Disp.Count > 0 AndAlso Disp(0).Kind = RowKind.Filter
            If hasFilter <> OptionsView.ShowAutoFilterRow Then Rebuild()
            SyncOptions()
        End Sub

        ' Carries the options and appearances over to the table.
        Friend Sub SyncOptions()
            If GridControl Is Nothing Then Return
            Dim t As GridTable = Table
            Dim gc As DevExpress.XtraGrid.GridControl = GridControl
            Dim gp As Boolean = OptionsView.ShowGroupPanel
            If gc.GroupPanel.Visible <> gp Then gc.GroupPanel.Visible = gp
            ' When GroupPanelText is empty, this stub shows a fixed caption. DevExpress takes the
            ' default caption from its localizer for the current culture.
            Dim gpt As String = If(_groupPanelText <> "", _groupPanelText, "Kéo tiêu đề cột vào đây để nhóm theo cột đó")
            If gc.GroupPanel.Text <> gpt Then gc.GroupPanel.Text = gpt
            If Appearance.GroupPanel.Font IsNot Nothing AndAlso gc.GroupPanel.Font IsNot Appearance.GroupPanel.Font Then gc.GroupPanel.Font = Appearance.GroupPanel.Font
            If gc.FooterPanel.Visible <> OptionsView.ShowFooter Then gc.FooterPanel.Visible = OptionsView.ShowFooter
            Dim ff As Font = If(Appearance.FooterPanel.Font, gc.Font)
            If gc.FooterPanel.Font IsNot ff Then gc.FooterPanel.Font = ff
            gc.FooterPanel.Height = ff.Height + 10
            Dim rf As Font = If(Appearance.Row.Font, gc.Font)
            If t.DefaultCellStyle.Font IsNot rf Then t.DefaultCellStyle.Font = rf
            t.RowTemplate.Height = rf.Height + 8
            Dim hf As Font = If(Appearance.HeaderPanel.Font, gc.Font)
            If t.ColumnHeadersDefaultCellStyle.Font IsNot hf Then t.ColumnHeadersDefaultCellStyle.Font = hf
            If t.RowHeadersVisible <> OptionsView.ShowIndicator Then t.RowHeadersVisible = OptionsView.ShowIndicator
            Dim iw As Integer = If(_indicatorWidth > 0, _indicatorWidth, 30)
            If iw >= 4 AndAlso t.RowHeadersWidth <> iw Then t.RowHeadersWidth = iw
            Dim hh As Integer = If(_panelHeight > 0, _panelHeight, hf.Height + 10)
            If t.ColumnHeadersHeight <> hh AndAlso hh >= 4 Then t.ColumnHeadersHeight = hh
            Dim mode As DataGridViewAutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            If t.AutoSizeColumnsMode <> mode Then t.AutoSizeColumnsMode = mode
            If HasCheckColumn AndAlso t.Columns.Count > 0 Then t.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Dim rows As DataGridViewAutoSizeRowsMode = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.DisplayedCells, DataGridViewAutoSizeRowsMode.None)
            If t.AutoSizeRowsMode <> rows Then t.AutoSizeRowsMode = rows
            Dim focusBack As Color = If(Appearance.FocusedRow.BackColor.IsEmpty, SystemColors.Highlight, Appearance.FocusedRow.BackColor)
            t.DefaultCellStyle.SelectionBackColor = focusBack
            t.DefaultCellStyle.SelectionForeColor = If(Appearance.FocusedRow.ForeColor.IsEmpty, SystemColors.HighlightText, Appearance.FocusedRow.ForeColor)
            t.Invalidate()
        End Sub

        ' ================= cell contents and styles for the table =================

        Friend Function CellValue(dispIndex As Integer, columnIndex As Integer) As Object
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing Then Return Nothing
            If columnIndex = 0 AndAlso HasCheckColumn Then
                If d.Kind = RowKind.Data Then Return IsRowSelected(d.Handle)
                Return False
            End If
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            If c Is Nothing Then Return Nothing
            Select Case d.Kind
                Case RowKind.Filter
                    Return c.FilterText
                Case RowKind.Data, RowKind.NewItem
                    Return GetRowCellValue(d.Handle, c)
                Case RowKind.GroupFooter
                    Return GroupFooterText(d.Group, c)
            End Select
            Return Nothing
        End Function

        Friend Sub PushCellValue(dispIndex As Integer, columnIndex As Integer, value As Object)
            Dim d As DispRow = DispAt(dispIndex)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            If d Is Nothing OrElse c Is Nothing Then Return
            Select Case d.Kind
                Case RowKind.Filter
                    Dim s As String = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
                    If s <> c.FilterText Then
                        c.FilterText = s
                        ApplyAutoFilter()
                    End If
                Case RowKind.Data, RowKind.NewItem
                    Try
                        SetRowCellValue(d.Handle, c, value)
                    Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                        MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
            End Select
        End Sub

        Friend Function CanEdit(dispIndex As Integer, columnIndex As Integer) As Boolean
            Dim d As DispRow = DispAt(dispIndex)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            If d Is Nothing OrElse c Is Nothing Then Return False
            If d.Kind = RowKind.Filter Then Return True
            If d.Kind <> RowKind.Data AndAlso d.Kind <> RowKind.NewItem Then Return False
            Return OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly
        End Function

        Friend Sub FormatCell(dispIndex As Integer, columnIndex As Integer, e As DataGridViewCellFormattingEventArgs)
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing Then Return
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            Dim st As DataGridViewCellStyle = e.CellStyle
            Select Case d.Kind
                Case RowKind.Filter
                    st.BackColor = Color.FromArgb(245, 248, 255)
                    st.SelectionBackColor = Color.FromArgb(220, 230, 250)
                    st.SelectionForeColor = Color.Black
                    Return
                Case RowKind.GroupFooter
                    st.BackColor = If(Appearance.GroupFooter.BackColor.IsEmpty, Color.FromArgb(235, 235, 235), Appearance.GroupFooter.BackColor)
                    st.SelectionBackColor = st.BackColor
                    st.SelectionForeColor = st.ForeColor
                    If Appearance.GroupFooter.Font IsNot Nothing Then st.Font = Appearance.GroupFooter.Font
                    st.Alignment = DataGridViewContentAlignment.MiddleRight
                    Return
                Case RowKind.Group
                    Return
            End Select
            If c IsNot Nothing Then
                e.Value = c.GetDisplayText(e.Value)
                e.FormattingApplied = True
            End If
            Dim ap As New DevExpress.Utils.AppearanceObject
            If OptionsView.EnableAppearanceOddRow AndAlso d.Handle Mod 2 = 1 AndAlso Not Appearance.OddRow.BackColor.IsEmpty Then ap.BackColor = Appearance.OddRow.BackColor
            If OptionsView.EnableAppearanceEvenRow AndAlso d.Handle Mod 2 = 0 AndAlso Not Appearance.EvenRow.BackColor.IsEmpty Then ap.BackColor = Appearance.EvenRow.BackColor
            If c IsNot Nothing Then
                If Not c.AppearanceCell.BackColor.IsEmpty Then ap.BackColor = c.AppearanceCell.BackColor
                If Not c.AppearanceCell.ForeColor.IsEmpty Then ap.ForeColor = c.AppearanceCell.ForeColor
                If c.AppearanceCell.Font IsNot Nothing Then ap.Font = c.AppearanceCell.Font
            End If
            RaiseEvent RowStyle(Me, New RowStyleEventArgs(d.Handle, ap))
            If c IsNot Nothing Then RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(d.Handle, c, ap))
            If Not ap.BackColor.IsEmpty Then st.BackColor = ap.BackColor
            If Not ap.ForeColor.IsEmpty Then st.ForeColor = ap.ForeColor
            If ap.Font IsNot Nothing Then st.Font = ap.Font
            Dim selected As Boolean = IsRowSelected(d.Handle)
            Dim focused As Boolean = d.Handle = _focused
            Dim selBack As Color = If(Appearance.SelectedRow.BackColor.IsEmpty, Color.FromArgb(190, 210, 240), Appearance.SelectedRow.BackColor)
            Dim focBack As Color = If(Appearance.FocusedRow.BackColor.IsEmpty, SystemColors.Highlight, Appearance.FocusedRow.BackColor)
            Dim focFore As Color = If(Appearance.FocusedRow.ForeColor.IsEmpty, SystemColors.HighlightText, Appearance.FocusedRow.ForeColor)
            If focused Then
                If OptionsSelection.MultiSelect AndAlso Not selected Then
                    st.SelectionBackColor = st.BackColor
                    st.SelectionForeColor = st.ForeColor
                Else
                    st.SelectionBackColor = focBack
                    st.SelectionForeColor = focFore
                End If
                If Not ap.BackColor.IsEmpty Then st.SelectionBackColor = ap.BackColor
            ElseIf selected AndAlso OptionsSelection.MultiSelect Then
                st.BackColor = selBack
                st.SelectionBackColor = selBack
            End If
        End Sub

        ' ================= input from the table =================

        Friend Sub OnTableCellClick(dispIndex As Integer, columnIndex As Integer, e As MouseEventArgs)
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing Then Return
            If d.Kind = RowKind.Group Then
                If e.Button = MouseButtons.Left Then ToggleGroup(d.Group)
            ElseIf d.Kind = RowKind.Filter Then
                If e.Button = MouseButtons.Left AndAlso columnIndex >= 0 Then Table.BeginEdit(True)
                Return
            ElseIf d.Kind = RowKind.GroupFooter Then
                Return
            End If
            RaiseEvent RowClick(Me, New RowClickEventArgs(e, d.Handle, ColumnOf(columnIndex)))
        End Sub

        Friend Sub OnTableMouseDownCell(dispIndex As Integer, columnIndex As Integer, e As MouseEventArgs)
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing OrElse d.Kind <> RowKind.Data OrElse e.Button <> MouseButtons.Left Then Return
            MouseSelect(d.Handle, HasCheckColumn AndAlso columnIndex = 0)
        End Sub

        Friend Sub RaiseViewKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub RaiseViewKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Friend Sub RaiseViewMouseDown(e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Friend Sub RaiseViewMouseUp(e As MouseEventArgs)
            RaiseEvent MouseUp(Me, e)
        End Sub

        Friend Sub RaiseViewClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend Sub RaiseViewDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Friend Function RaiseIndicator(dispIndex As Integer, g As Graphics, bounds As Rectangle) As String
            Dim d As DispRow = DispAt(dispIndex)
            If d Is Nothing Then Return ""
            Dim info As New DevExpress.XtraGrid.Drawing.IndicatorObjectInfoArgs With {.RowHandle = d.Handle, .Bounds = bounds}
            If d.Kind = RowKind.GroupFooter Then Return ""
            RaiseEvent CustomDrawRowIndicator(Me, New RowIndicatorCustomDrawEventArgs(d.Handle, g, bounds, info))
            Return info.DisplayText
        End Function

        ' Header click sorts by that column (again reverses, with Ctrl clears).
        Friend Sub HeaderClicked(columnIndex As Integer)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnOf(columnIndex)
            If c Is Nothing Then
                If HasCheckColumn AndAlso columnIndex = 0 Then ToggleSelectAll()
                Return
            End If
            If Not OptionsCustomization.AllowSort OrElse c.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False Then Return
            Dim next_ As DevExpress.Data.ColumnSortOrder = If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending)
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then next_ = DevExpress.Data.ColumnSortOrder.None
            _suspend += 1
            Try
                If (Control.ModifierKeys And Keys.Shift) <> Keys.Shift Then
                    For Each o As DevExpress.XtraGrid.Columns.GridColumn In Columns
                        If o IsNot c AndAlso o.GroupIndex < 0 Then o.SortOrder = DevExpress.Data.ColumnSortOrder.None
                    Next
                End If
                c.SortOrder = next_
                c.SortSeq = NextSortSeq()
            Finally
                _suspend -= 1
            End Try
            RebuildColumns()
            Rebuild()
        End Sub

        ' ================= export =================

        ' Writes the rows the view shows (with captions and footer totals) to an Excel 97-2003 file.
        Public Sub ExportToXls(filePath As String)
            DevExpress.XtraGrid.Export.GridXlsExporter.Export(Me, filePath)
        End Sub

        Public Sub ExportToXls(stream As System.IO.Stream)
            DevExpress.XtraGrid.Export.GridXlsExporter.Export(Me, stream)
        End Sub

        Friend ReadOnly Property ShownRows As List(Of DataRowView)
            Get
                Return _rows
            End Get
        End Property
    End Class

End Namespace
