' Stand-in for DevExpress WinForms (XtraGrid drawing): the DataGridView (virtual mode) inside a
' GridControl that shows the main GridView's rows, and the footer strip with the column totals.

Namespace DevExpress.XtraGrid

    Friend Class GridTable
        Inherits DataGridView

        Private ReadOnly _grid As GridControl
        Private _keyRaised As Keys = Keys.None
        Private _filterBox As TextBox

        Public Sub New(grid As GridControl)
            _grid = grid
            Dock = DockStyle.Fill
            VirtualMode = True
            DoubleBuffered = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            ' Columns cannot be dragged to a new order here. The DevExpress grid lets the user
            ' move columns by default.
            AllowUserToOrderColumns = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            BackgroundColor = SystemColors.Window
            BorderStyle = BorderStyle.None
            RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            EnableHeadersVisualStyles = False
            StandardTab = False
        End Sub

        Private ReadOnly Property View As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return _grid.GridView
            End Get
        End Property

        Private Function Busy() As Boolean
            Return View Is Nothing OrElse View.InSync
        End Function

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            If View IsNot Nothing Then e.Value = View.CellValue(e.RowIndex, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            If View IsNot Nothing Then View.PushCellValue(e.RowIndex, e.ColumnIndex, e.Value)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If View IsNot Nothing AndAlso e.RowIndex >= 0 Then View.FormatCell(e.RowIndex, e.ColumnIndex, e)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If View Is Nothing OrElse Not View.CanEdit(e.RowIndex, e.ColumnIndex) Then e.Cancel = True
        End Sub

        ' The filter row filters while the user types.
        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            DetachFilterBox()
            Dim d As DevExpress.XtraGrid.Views.Grid.GridView.DispRow = View?.DispAt(CurrentCell.RowIndex)
            If d IsNot Nothing AndAlso d.Kind = DevExpress.XtraGrid.Views.Grid.GridView.RowKind.Filter AndAlso TypeOf e.Control Is TextBox Then
                _filterBox = CType(e.Control, TextBox)
                AddHandler _filterBox.TextChanged, AddressOf FilterTextChanged
            End If
        End Sub

        Private Sub DetachFilterBox()
            If _filterBox IsNot Nothing Then RemoveHandler _filterBox.TextChanged, AddressOf FilterTextChanged
            _filterBox = Nothing
        End Sub

        Private Sub FilterTextChanged(sender As Object, e As EventArgs)
            If CurrentCell Is Nothing OrElse View Is Nothing Then Return
            View.PushCellValue(CurrentCell.RowIndex, CurrentCell.ColumnIndex, _filterBox.Text)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            DetachFilterBox()
            MyBase.OnCellEndEdit(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Busy() OrElse CurrentCell Is Nothing Then Return
            If Not ContainsFocus AndAlso Not _mouseDown Then
                ' the table moved its current cell by itself (made visible, rows added): put the view's focus back
                If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() View?.SyncRows()))
                Return
            End If
            View.TableFocusMoved(CurrentCell.RowIndex, CurrentCell.ColumnIndex, _mouseDown)
        End Sub

        Private _mouseDown As Boolean

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            If View IsNot Nothing AndAlso e.RowIndex >= 0 Then
                _mouseDown = True
                View.OnTableMouseDownCell(e.RowIndex, e.ColumnIndex, e)
            End If
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If View Is Nothing Then Return
            If e.RowIndex < 0 Then
                If e.Button = MouseButtons.Left AndAlso e.ColumnIndex >= 0 Then View.HeaderClicked(e.ColumnIndex)
                Return
            End If
            Dim p As Point = PointToGrid(e.ColumnIndex, e.RowIndex, e.Location)
            View.OnTableCellClick(e.RowIndex, e.ColumnIndex, New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta))
        End Sub

        Private Function PointToGrid(col As Integer, row As Integer, p As Point) As Point
            Dim r As Rectangle = GetCellDisplayRectangle(col, row, False)
            Return New Point(r.X + p.X + Left, r.Y + p.Y + Top)
        End Function

        Private Function ToGrid(e As MouseEventArgs) As MouseEventArgs
            Return New MouseEventArgs(e.Button, e.Clicks, e.X + Left, e.Y + Top, e.Delta)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _mouseDown = False
            Dim g As MouseEventArgs = ToGrid(e)
            _grid.RaiseMouseDown(g)
            View?.RaiseViewMouseDown(g)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _mouseDown = False
            MyBase.OnMouseUp(e)
            Dim g As MouseEventArgs = ToGrid(e)
            _grid.RaiseMouseUp(g)
            View?.RaiseViewMouseUp(g)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            _grid.RaiseMouseClick(ToGrid(e))
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            _grid.RaiseMouseDoubleClick(ToGrid(e))
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            _grid.RaiseClick(e)
            View?.RaiseViewClick(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            _grid.RaiseDoubleClick(e)
            View?.RaiseViewDoubleClick(e)
        End Sub

        ' ---- keys: ProcessGridKey first, then KeyDown of the control and the view ----

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim k As Keys = keyData And Keys.KeyCode
            If k = Keys.Enter OrElse k = Keys.Tab OrElse k = Keys.Escape Then
                Dim e As New KeyEventArgs(keyData)
                _keyRaised = keyData
                If _grid.RaiseProcessGridKey(e) Then Return True
                If Not IsCurrentCellInEditMode Then
                    _grid.RaiseKeyDown(e)
                    View?.RaiseViewKeyDown(e)
                    If e.Handled Then Return True
                End If
                If k = Keys.Enter Then
                    If IsCurrentCellInEditMode Then
                        EndEdit()
                    ElseIf CurrentCell IsNot Nothing AndAlso View IsNot Nothing AndAlso View.CanEdit(CurrentCell.RowIndex, CurrentCell.ColumnIndex) Then
                        BeginEdit(True)
                    End If
                    Return True
                End If
                If k = Keys.Escape AndAlso IsCurrentCellInEditMode Then
                    CancelEdit()
                    EndEdit()
                    Return True
                End If
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If _keyRaised <> e.KeyData Then
                _keyRaised = e.KeyData
                If _grid.RaiseProcessGridKey(e) Then Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If _keyRaised <> e.KeyData Then
                _keyRaised = e.KeyData
                If _grid.RaiseProcessGridKey(e) Then Return
            End If
            _grid.RaiseKeyDown(e)
            View?.RaiseViewKeyDown(e)
            If e.Handled Then Return
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            _keyRaised = Keys.None
            MyBase.OnKeyUp(e)
            _grid.RaiseKeyUp(e)
            View?.RaiseViewKeyUp(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
        End Sub

        ' ---- drawing: indicator numbers and group rows ----

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If View Is Nothing OrElse e.Handled Then Return
            If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 AndAlso Columns(0).Name = "__chon" Then
                Dim d As DevExpress.XtraGrid.Views.Grid.GridView.DispRow = View.DispAt(e.RowIndex)
                If d IsNot Nothing AndAlso d.Kind <> DevExpress.XtraGrid.Views.Grid.GridView.RowKind.Data Then
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                End If
                Return
            End If
            If e.ColumnIndex = -1 AndAlso e.RowIndex >= 0 Then
                e.PaintBackground(e.CellBounds, False)
                Dim text As String = View.RaiseIndicator(e.RowIndex, e.Graphics, e.CellBounds)
                If text <> "" Then
                    TextRenderer.DrawText(e.Graphics, text, If(e.CellStyle.Font, Font), e.CellBounds, ForeColor,
                        TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
                End If
                If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = e.RowIndex Then
                    Dim r As Rectangle = e.CellBounds
                    Using b As New SolidBrush(SystemColors.Highlight)
                        e.Graphics.FillPolygon(b, {New Point(r.Left + 3, r.Top + r.Height \ 2 - 4), New Point(r.Left + 3, r.Top + r.Height \ 2 + 4), New Point(r.Left + 7, r.Top + r.Height \ 2)})
                    End Using
                End If
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnRowPrePaint(e As DataGridViewRowPrePaintEventArgs)
            MyBase.OnRowPrePaint(e)
            Dim d As DevExpress.XtraGrid.Views.Grid.GridView.DispRow = View?.DispAt(e.RowIndex)
            If d Is Nothing OrElse d.Kind <> DevExpress.XtraGrid.Views.Grid.GridView.RowKind.Group Then Return
            Dim v As DevExpress.XtraGrid.Views.Grid.GridView = View
            Dim r As Rectangle = e.RowBounds
            Dim back As Color = If(v.Appearance.GroupRow.BackColor.IsEmpty, Color.FromArgb(228, 233, 242), v.Appearance.GroupRow.BackColor)
            Dim fore As Color = If(v.Appearance.GroupRow.ForeColor.IsEmpty, Color.Black, v.Appearance.GroupRow.ForeColor)
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, r)
            End Using
            Dim x As Integer = r.Left + If(RowHeadersVisible, RowHeadersWidth, 0) + 4 + d.Group.Level * 16
            Dim box As New Rectangle(x, r.Top + (r.Height - 9) \ 2, 9, 9)
            e.Graphics.DrawRectangle(Pens.Gray, box)
            e.Graphics.DrawLine(Pens.Black, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
            Dim expanded As Boolean = e.RowIndex + 1 < v.Disp.Count AndAlso v.Disp(e.RowIndex + 1).Kind <> DevExpress.XtraGrid.Views.Grid.GridView.RowKind.Group
            If Not expanded Then e.Graphics.DrawLine(Pens.Black, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
            Dim f As Font = If(v.Appearance.GroupRow.Font, Font)
            Dim tr As New Rectangle(box.Right + 6, r.Top, Math.Max(r.Right - box.Right - 6, 1), r.Height)
            TextRenderer.DrawText(e.Graphics, v.GroupRowText(d.Group), f, tr, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            e.Graphics.DrawLine(Pens.Silver, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1)
            e.Handled = True
        End Sub

        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            _grid.FooterPanel.Invalidate()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            _grid.FooterPanel.Invalidate()
            If View Is Nothing OrElse View.InSync Then Return
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = TryCast(e.Column.Tag, DevExpress.XtraGrid.Columns.GridColumn)
            If c IsNot Nothing AndAlso AutoSizeColumnsMode <> DataGridViewAutoSizeColumnsMode.Fill Then
                View.InSync = True
                Try
                    c.Width = e.Column.Width
                Finally
                    View.InSync = False
                End Try
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            _grid.FooterPanel.Invalidate()
        End Sub

        ''' <summary>
        ''' A value that cannot be converted is dropped without a word: the edit is cancelled and no
        ''' exception or message appears. The DevExpress grid reports an invalid value to the user
        ''' by default and keeps the editor open.
        ''' </summary>
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            e.Cancel = True
        End Sub
    End Class

    ' Footer strip: each column's SummaryItem text under the column.
    Friend Class GridFooterPanel
        Inherits Control

        Private ReadOnly _grid As GridControl

        Public Sub New(grid As GridControl)
            _grid = grid
            Dock = DockStyle.Bottom
            Height = 24
            Visible = False
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim v As DevExpress.XtraGrid.Views.Grid.GridView = _grid.GridView
            Dim back As Color = SystemColors.Control
            If v IsNot Nothing AndAlso Not v.Appearance.FooterPanel.BackColor.IsEmpty Then back = v.Appearance.FooterPanel.BackColor
            e.Graphics.Clear(back)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            If v Is Nothing Then Return
            Dim t As GridTable = _grid.Table
            Dim fore As Color = If(v.Appearance.FooterPanel.ForeColor.IsEmpty, ForeColor, v.Appearance.FooterPanel.ForeColor)
            For i As Integer = 0 To t.Columns.Count - 1
                Dim c As DevExpress.XtraGrid.Columns.GridColumn = TryCast(t.Columns(i).Tag, DevExpress.XtraGrid.Columns.GridColumn)
                If c Is Nothing OrElse c.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None Then Continue For
                Dim r As Rectangle = t.GetColumnDisplayRectangle(i, False)
                If r.Width <= 0 Then Continue For
                Dim cell As New Rectangle(r.Left + 2, 3, r.Width - 4, Height - 6)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, cell)
                TextRenderer.DrawText(e.Graphics, c.SummaryItem.SummaryText, Font, cell, fore,
                    TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            Next
        End Sub
    End Class

End Namespace
