' Stand-in for DevExpress WinForms (XtraGrid columns): GridColumn, its collection, options,
' footer summary item and the auto-filter condition.

Namespace DevExpress.XtraGrid.Columns

    Public Enum AutoFilterCondition
        [Default] = 0
        [Like] = 1
        Equals = 2
        Contains = 3
        BeginsWith = 4
        EndsWith = 5
        DoesNotContain = 6
        DoesNotEqual = 7
    End Enum

    Public Class OptionsColumn
        Friend Owner As GridColumn
        Private _allowEdit As Boolean = True
        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                If Owner IsNot Nothing Then Owner.Changed(False)
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
        Public Property AllowSort As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
    End Class

    Public Class OptionsColumnFilter
        Friend Owner As GridColumn
        Private _cond As AutoFilterCondition = AutoFilterCondition.Default
        Public Property AutoFilterCondition As AutoFilterCondition
            Get
                Return _cond
            End Get
            Set(value As AutoFilterCondition)
                _cond = value
                If Owner IsNot Nothing AndAlso Owner.FilterText <> "" Then Owner.View?.ApplyAutoFilter()
            End Set
        End Property
    End Class

    Public Class GridColumn
        Inherits System.ComponentModel.Component

        Friend View As DevExpress.XtraGrid.Views.Grid.GridView
        Friend FilterText As String = ""
        Friend DataType As Type = GetType(Object)
        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _visible As Boolean = True
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _groupIndex As Integer = -1
        Private _sortOrder As DevExpress.Data.ColumnSortOrder = DevExpress.Data.ColumnSortOrder.None
        Private _edit As DevExpress.XtraEditors.Repository.RepositoryItem

        Public Property Name As String = ""
        Public Property MinWidth As Integer = 20
        Public Property Tag As Object
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceHeader As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn With {.Owner = Me}
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter With {.Owner = Me}
        Public ReadOnly Property SummaryItem As New DevExpress.XtraGrid.GridColumnSummaryItem With {.Column = Me}
        Friend SortSeq As Integer

        Public Sub New()
        End Sub

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
            End Set
        End Property

        Public Property Caption As String
            Get
                If _caption = "" Then Return _fieldName
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed(False)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                If value AndAlso _visibleIndex < 0 AndAlso View IsNot Nothing Then _visibleIndex = View.NextVisibleIndex()
                If Not value Then _visibleIndex = -1
                Changed(True)
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                Changed(True)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(value, 1)
                If View IsNot Nothing Then View.ColumnWidthSet(Me)
            End Set
        End Property

        Public Property GroupIndex As Integer
            Get
                Return _groupIndex
            End Get
            Set(value As Integer)
                _groupIndex = value
                If View IsNot Nothing Then View.GroupingChanged()
            End Set
        End Property

        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
            Get
                Return _sortOrder
            End Get
            Set(value As DevExpress.Data.ColumnSortOrder)
                _sortOrder = value
                If View IsNot Nothing Then
                    SortSeq = View.NextSortSeq()
                    View.GroupingChanged()
                End If
            End Set
        End Property

        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As DevExpress.XtraEditors.Repository.RepositoryItem)
                _edit = value
                Changed(True)
            End Set
        End Property

        ''' <summary>
        ''' Setting AbsoluteIndex does nothing in this stub. In DevExpress, setting it moves the
        ''' column to that position in the view's Columns collection.
        ''' </summary>
        Public Property AbsoluteIndex As Integer
            Get
                If View Is Nothing Then Return -1
                Return View.Columns.IndexOf(Me)
            End Get
            Set(value As Integer)
            End Set
        End Property

        ' The text a cell of this column shows for a value.
        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If DisplayFormat.FormatString <> "" Then
                Try
                    Return DisplayFormat.GetDisplayText(value)
                Catch ex As FormatException
                    Return value.ToString()
                End Try
            End If
            If TypeOf value Is DateTime Then
                Dim d As DateTime = CDate(value)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToShortDateString()
                Return d.ToString()
            End If
            Return value.ToString()
        End Function

        Friend Sub Changed(layout As Boolean)
            If View IsNot Nothing Then View.ColumnChanged(Me, layout)
        End Sub

        Friend ReadOnly Property IsNumeric As Boolean
            Get
                Return DataType Is GetType(Decimal) OrElse DataType Is GetType(Double) OrElse DataType Is GetType(Single) OrElse
                    DataType Is GetType(Integer) OrElse DataType Is GetType(Long) OrElse DataType Is GetType(Short) OrElse
                    DataType Is GetType(Byte)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        Private ReadOnly _view As DevExpress.XtraGrid.Views.Grid.GridView

        Friend Sub New(view As DevExpress.XtraGrid.Views.Grid.GridView)
            _view = view
        End Sub

        Public ReadOnly Property View As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return _view
            End Get
        End Property

        ' Looks a column up by FieldName (then Name, then caption); Nothing when absent.
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        ''' <summary>
        ''' When no FieldName matches, this stub also accepts a column whose Name matches, ignoring
        ''' case. DevExpress's ColumnByFieldName matches on FieldName only and offers ColumnByName
        ''' for lookups by name.
        ''' </summary>
        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            For Each c As GridColumn In Me
                If c.Name <> "" AndAlso String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' AddField here gives the new column the next visible index, so it shows at once. In
        ''' DevExpress, AddField adds a hidden column and AddVisible is the call that shows it.
        ''' </summary>
        Public Function AddField(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName}
            Add(c)
            c.VisibleIndex = _view.NextVisibleIndex()
            Return c
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c As GridColumn In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
            _view.ColumnsCollectionChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            _view.ColumnsCollectionChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c As GridColumn In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            _view.ColumnsCollectionChanged()
        End Sub
    End Class

End Namespace
