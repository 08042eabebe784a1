' Stand-in for DevExpress WinForms (XtraGrid): the GridControl that hosts a view, its collections,
' summary items and format rules. The control shows its MainView's rows in a DataGridView.

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = -2147483647
        Public Const AutoFilterRowHandle As Integer = -2147483646

        Friend ReadOnly Table As GridTable
        Friend ReadOnly FooterPanel As GridFooterPanel
        Friend ReadOnly GroupPanel As Label
        Private _mainView As DevExpress.XtraGrid.Views.Base.BaseView
        Private _dataSource As Object

        Public ReadOnly Property ViewCollection As New DevExpress.XtraGrid.Repository.ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property EmbeddedNavigator As New GridEmbeddedNavigator

        ' Raised for a key pressed in the grid before the grid acts on it; Handled stops the grid's own action.
        Public Event ProcessGridKey As KeyEventHandler

        Public Sub New()
            Table = New GridTable(Me)
            FooterPanel = New GridFooterPanel(Me)
            GroupPanel = New Label With {.Dock = DockStyle.Top, .Height = 26, .TextAlign = ContentAlignment.MiddleLeft,
                .BackColor = SystemColors.ControlDark, .ForeColor = Color.White, .Visible = False}
            Controls.Add(Table)
            Controls.Add(GroupPanel)
            Controls.Add(FooterPanel)
        End Sub

        Public Property MainView As DevExpress.XtraGrid.Views.Base.BaseView
            Get
                Return _mainView
            End Get
            Set(value As DevExpress.XtraGrid.Views.Base.BaseView)
                If _mainView Is value Then Return
                _mainView = value
                If value IsNot Nothing Then
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                    value.GridControl = Me
                    If _dataSource IsNot Nothing Then value.SetDataSource(_dataSource)
                End If
            End Set
        End Property

        Public ReadOnly Property DefaultView As DevExpress.XtraGrid.Views.Base.BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public ReadOnly Property FocusedView As DevExpress.XtraGrid.Views.Base.BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                If _mainView IsNot Nothing Then _mainView.SetDataSource(value)
            End Set
        End Property

        Public Property DataMember As String = ""

        Public Sub RefreshDataSource()
            If _mainView IsNot Nothing Then _mainView.SetDataSource(_dataSource)
        End Sub

        ''' <summary>
        ''' ForceInitialize has an empty body in this stub. In DevExpress it makes the grid finish
        ''' initialising at once, binding its data and creating its columns before the form is
        ''' shown.
        ''' </summary>
        Public Sub ForceInitialize()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            GridView?.SyncOptions()
        End Sub

        ''' <summary>
        ''' BeginUpdate and EndUpdate do nothing in this stub, and every change still repaints at
        ''' once. In DevExpress they lock repainting until the matching EndUpdate, which then
        ''' redraws a single time.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
        End Sub

        Friend ReadOnly Property GridView As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return TryCast(_mainView, DevExpress.XtraGrid.Views.Grid.GridView)
            End Get
        End Property

        Friend Function RaiseProcessGridKey(e As KeyEventArgs) As Boolean
            RaiseEvent ProcessGridKey(Me, e)
            Return e.Handled
        End Function

        ' The inner table's input reaches the forms as this control's events.
        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Friend Sub RaiseKeyUp(e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Friend Sub RaiseMouseDown(e As MouseEventArgs)
            OnMouseDown(e)
        End Sub

        Friend Sub RaiseMouseUp(e As MouseEventArgs)
            OnMouseUp(e)
        End Sub

        Friend Sub RaiseMouseClick(e As MouseEventArgs)
            OnMouseClick(e)
        End Sub

        Friend Sub RaiseMouseDoubleClick(e As MouseEventArgs)
            OnMouseDoubleClick(e)
        End Sub

        Friend Sub RaiseClick(e As EventArgs)
            OnClick(e)
        End Sub

        Friend Sub RaiseDoubleClick(e As EventArgs)
            OnDoubleClick(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Table.Focus()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            GridView?.SyncOptions()
        End Sub
    End Class

    Public Class GridEmbeddedNavigator
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property Margin As Padding
    End Class

    ' Footer summary of one column, computed from the rows that pass the filter.
    Public Class GridColumnSummaryItem
        Friend Column As DevExpress.XtraGrid.Columns.GridColumn
        Private _type As DevExpress.Data.SummaryItemType = DevExpress.Data.SummaryItemType.None
        Private _format As String = ""

        Public Property SummaryType As DevExpress.Data.SummaryItemType
            Get
                Return _type
            End Get
            Set(value As DevExpress.Data.SummaryItemType)
                _type = value
                Column?.View?.UpdateSummary()
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, "")
                Column?.View?.UpdateSummary()
            End Set
        End Property

        ''' <summary>
        ''' The setter ignores its value, so a footer summary always works over its own column's
        ''' field. In DevExpress, a summary item's FieldName can name a different field from the
        ''' column that shows it.
        ''' </summary>
        Public Property FieldName As String
            Get
                Return If(Column Is Nothing, "", Column.FieldName)
            End Get
            Set(value As String)
            End Set
        End Property

        Public Property Tag As Object

        Public ReadOnly Property SummaryValue As Object
            Get
                If Column Is Nothing OrElse Column.View Is Nothing Then Return Nothing
                Return Column.View.ComputeSummary(_type, Column.FieldName, Nothing)
            End Get
        End Property

        Public ReadOnly Property SummaryText As String
            Get
                Return FormatSummary(_type, _format, SummaryValue)
            End Get
        End Property

        Friend Shared Function FormatSummary(type As DevExpress.Data.SummaryItemType, format As String, value As Object) As String
            If type = DevExpress.Data.SummaryItemType.None Then Return ""
            Dim f As String = format
            If f = "" Then f = "{0}"
            If Not f.Contains("{") Then f = "{0:" & f & "}"
            Try
                Return String.Format(f, value)
            Catch ex As FormatException
                Return Convert.ToString(value)
            End Try
        End Function
    End Class

    ' A group summary: shown in the group row, or under ShowInGroupColumnFooter in the group footer.
    Public Class GridGroupSummaryItem
        Public Property FieldName As String = ""
        Public Property SummaryType As DevExpress.Data.SummaryItemType = DevExpress.Data.SummaryItemType.None
        Public Property DisplayFormat As String = ""
        Public Property ShowInGroupColumnFooter As DevExpress.XtraGrid.Columns.GridColumn
        Public Property Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, showInColumn As DevExpress.XtraGrid.Columns.GridColumn, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.ShowInGroupColumnFooter = showInColumn
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridGroupSummaryItem)
        Friend View As DevExpress.XtraGrid.Views.Grid.GridView

        Protected Overrides Sub InsertItem(index As Integer, item As GridGroupSummaryItem)
            MyBase.InsertItem(index, item)
            View?.GroupingChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            View?.GroupingChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            View?.GroupingChanged()
        End Sub
    End Class

    ' A conditional-format rule kept on the view (the designer's colour-scale rule has no column set).
    Public Class GridFormatRule
        Public Property Name As String = ""
        Public Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public Property ColumnApplyTo As DevExpress.XtraGrid.Columns.GridColumn
        Public Property ApplyToRow As Boolean
        Public Property Rule As Object
        Public Property Enabled As Boolean = True
    End Class

    Public Class GridFormatRuleCollection
        Inherits List(Of GridFormatRule)
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Repository

    Public Class ViewRepositoryCollection
        Inherits List(Of DevExpress.XtraGrid.Views.Base.BaseView)
    End Class

End Namespace
