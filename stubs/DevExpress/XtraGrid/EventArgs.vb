' Stand-in for DevExpress WinForms (XtraGrid event arguments and delegates the forms handle).

Namespace DevExpress.Data
    ''' <summary>
    ''' These classes only hold the values passed to their constructors. The one exception is
    ''' RowCellStyleEventArgs.CellValue, which asks the column's view for the cell value each time
    ''' it is read. The delegates give the matching handler signatures.
    ''' </summary>
    Public Class SelectionChangedEventArgs
        Inherits System.EventArgs
        Public Sub New(action As System.ComponentModel.CollectionChangeAction, controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub
        Public ReadOnly Property Action As System.ComponentModel.CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class
    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class FocusedRowChangedEventArgs
        Inherits System.EventArgs
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits System.EventArgs
        Public Sub New(rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public ReadOnly Property Value As Object
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    ' Base of the custom-draw arguments that carry a row handle.
    Public Class RowObjectCustomDrawEventArgs
        Inherits System.EventArgs
        Public Sub New(rowHandle As Integer, graphics As Graphics, bounds As Rectangle)
            Me.RowHandle = rowHandle
            Me.Graphics = graphics
            Me.Bounds = bounds
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public Property Handled As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Drawing
    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String = ""
        Public Property RowHandle As Integer
        Public Property Bounds As Rectangle
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class RowIndicatorCustomDrawEventArgs
        Inherits DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs
        Public Sub New(rowHandle As Integer, graphics As Graphics, bounds As Rectangle, info As DevExpress.XtraGrid.Drawing.IndicatorObjectInfoArgs)
            MyBase.New(rowHandle, graphics, bounds)
            Me.Info = info
        End Sub
        Public ReadOnly Property Info As DevExpress.XtraGrid.Drawing.IndicatorObjectInfoArgs
    End Class
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    Public Class RowClickEventArgs
        Inherits System.Windows.Forms.MouseEventArgs
        Public Sub New(e As System.Windows.Forms.MouseEventArgs, rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public Property Handled As Boolean
    End Class
    Public Delegate Sub RowClickEventHandler(sender As Object, e As RowClickEventArgs)

    Public Class RowCellStyleEventArgs
        Inherits System.EventArgs
        Public Sub New(rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn, appearance As DevExpress.Utils.AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property CellValue As Object
            Get
                Return Column?.View?.GetRowCellValue(RowHandle, Column)
            End Get
        End Property
    End Class
    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Class RowStyleEventArgs
        Inherits System.EventArgs
        Public Sub New(rowHandle As Integer, appearance As DevExpress.Utils.AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public Property HighPriority As Boolean
    End Class
    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)
End Namespace
