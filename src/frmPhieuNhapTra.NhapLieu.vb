' Handles the entry panel of a line-item grid. Codes typed into txtMaKH and txtMaMH are looked up
' in tbl_khachhang and tbl_mathang to fill the name, unit, price and ts_chiphi. Enter and Left
' move focus between the fields, and the flags ts_bbnhapsolo, ts_bbnhaphandung and ts_nhapgia
' decide whether txtSoLo, dHanDung and txtDonGia are visited. Editing needs calls in order:
' GridView2_RowClick loads a row and keeps its handle in indextct, cmdUpdate_Click switches to
' edit mode, and cmdDelete_Click then saves to or deletes row indextct, depending on its caption.
Imports System.Data.SqlClient

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaKH.TextChanged
        ' An emptied code also empties the name, so the two fields never disagree.
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        Else
            ' The lookup runs only while cmdLuu is disabled; otherwise a typed code is left as is
            ' and txtTenKH is not refreshed.
            If cmdLuu.Enabled = False Then
                Dim dl As New ClsDuLieu
                ' Doubling each apostrophe keeps a code such as A'1 inside the N'...' Unicode
                ' literal instead of ending it early.
                Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & txtMaKH.Text.Replace("'", "''") & "'"
                Dim dr As SqlDataReader = dl.ExeCuteReader(sql)
                Dim trave As Boolean
                ' Only the first matching row is read; when nothing matches, the reader is closed
                ' and txtTenKH keeps whatever it held before.
                trave = dr.Read
                If trave Then
                    ' If the stored code differs from the typed text, this assignment raises
                    ' TextChanged again and the lookup repeats with the stored code.
                    txtMaKH.Text = dr.GetString(0)
                    txtTenKH.Text = dr.GetString(1)
                    dr.Close()
                Else
                    dr.Close()
                End If
            End If
        End If
    End Sub

    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaMH.Enter
        ' Leave compares against mamhcu and tests cochon, so these must be reset here each time
        ' the field gains focus.
        idchon = 0
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", txtMaMH)
    End Sub

    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtMaMH.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter on an empty code opens frmMatHang modally, with bienchon set first; a code
            ' already present skips the dialog.
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "phieunhaptra"
                Dim f As New frmMatHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If

            ' Focus goes to the first enabled field in the order txtSoLo, dHanDung, txtDonGia,
            ' txtSL; leaving txtMaMH then runs the lookup in txtMaMH_Leave.
            If (ts_bbnhapsolo = 1) Then
                txtSoLo.Focus()
                Exit Sub
            Else
                If (ts_bbnhaphandung = 1) Then
                    dHanDung.Focus()
                    Exit Sub
                Else
                    If ts_nhapgia = 1 Then
                        txtDonGia.Focus()
                        Exit Sub
                    Else
                        txtSL.Focus()
                        Exit Sub
                    End If
                End If
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtMaMH.SelectionStart <= 0) Then
            ' Left with the caret at position 0 steps back to the previous field instead of moving
            ' the caret.
            txtMaKH.Focus()
        End If
    End Sub

    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If (txtMaMH.Text) = "" Then
            Exit Sub
        Else
            ' A lookup runs in two cases: the code changed since Enter, or it is unchanged but no
            ' name is loaded yet. Either way it is skipped while cochon is True.
            If (txtMaMH.Text <> mamhcu) Then
                If cochon = False Then
                    Dim dl1 As New ClsDuLieu
                    ' This branch takes the price from the giamuavao column.
                    Dim sql1 As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá nhập], mh.chiphi as [Chi phí] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & txtMaMH.Text.Replace("'", "''") & "'"
                    Dim dr As SqlDataReader = dl1.ExeCuteReader(sql1)
                    Dim tra As Boolean
                    tra = dr.Read
                    If tra Then
                        txtMaMH.Text = dr.GetString(0)
                        txtTenMH.Text = dr.GetString(1)
                        txtDVT.Text = dr.GetString(2)
                        ' Setting the price raises txtDonGia_TextChanged, which recomputes txtTT.
                        ' ts_chiphi is kept for column 5 when the row is added.
                        txtDonGia.EditValue = dr.GetValue(3)
                        ts_chiphi = dr.GetValue(4)
                        dr.Close()
                        ' From here focus goes straight to txtDonGia or txtSL; txtSoLo and
                        ' dHanDung are not visited on this path.
                        If ts_nhapgia = 1 Then
                            txtDonGia.Focus()
                            Exit Sub
                        Else
                            txtSL.Focus()
                            Exit Sub
                        End If
                    Else
                        dr.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        ' Clearing the code runs txtMaMH_TextChanged, which empties every
                        ' dependent field before focus returns for a new code.
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                        ts_chiphi = 0
                    End If
                End If
            Else
                ' Covers a code that matches mamhcu but whose details were never filled, for
                ' example text set without going through a lookup.
                If (txtTenMH.Text) = "" Then
                    If cochon = False Then
                        Dim dl11 As New ClsDuLieu
                        ' Unlike the branch above, this query reads the price from the gianhap
                        ' column.
                        Dim sql11 As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.gianhap AS [Giá nhập], mh.chiphi as [Chi phí] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & txtMaMH.Text.Replace("'", "''") & "'"
                        Dim dr As SqlDataReader = dl11.ExeCuteReader(sql11)
                        Dim tra As Boolean
                        tra = dr.Read
                        If tra Then
                            txtMaMH.Text = dr.GetString(0)
                            txtTenMH.Text = dr.GetString(1)
                            txtDVT.Text = dr.GetString(2)
                            txtDonGia.EditValue = dr.GetValue(3)
                            ts_chiphi = dr.GetValue(4)
                            dr.Close()
                            If ts_nhapgia = 1 Then
                                txtDonGia.Focus()
                                Exit Sub
                            Else
                                txtSL.Focus()
                                Exit Sub
                            End If
                        Else
                            dr.Close()
                            MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                            txtMaMH.Text = ""
                            txtMaMH.Focus()
                            ts_chiphi = 0
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaMH.TextChanged
        ' Only an empty code triggers the reset; cmdAdd_Click, cmdDelete_Click and the not-found
        ' paths clear txtMaMH to empty the whole entry panel in one step.
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtSoLo.Text = ""
            dHanDung.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
        End If
    End Sub

    Private Sub txtSoLo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSoLo.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' The same forward chain as txtMaMH_KeyDown, starting one field later.
            If (ts_bbnhaphandung = 1) Then
                dHanDung.Focus()
                Exit Sub
            Else
                If (ts_nhapgia = 1) Then
                    txtDonGia.Focus()
                    Exit Sub
                Else
                    txtSL.Focus()
                    Exit Sub
                End If
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtSoLo.SelectionStart <= 0) Then
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub dHanDung_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dHanDung.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If (ts_nhapgia = 1) Then
                txtDonGia.Focus()
                Exit Sub
            Else
                txtSL.Focus()
                Exit Sub
            End If
        ElseIf (e.KeyCode = Keys.Left) And (dHanDung.SelectionStart <= 0) Then
            ' Left from dHanDung goes to txtDVT, not txtSoLo.
            txtDVT.Focus()
        End If
    End Sub

    Private Sub txtDonGia_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDonGia.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txtSL.Focus()
        ElseIf (e.KeyCode = Keys.Left) And (txtDonGia.SelectionStart <= 0) Then
            ' Back-navigation skips txtSoLo: it goes to dHanDung when that field is required,
            ' otherwise to txtMaMH.
            If ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            Else
                txtMaMH.Focus()
            End If
        End If
    End Sub

    Private Sub txtDonGia_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDonGia.TextChanged
        ' Val turns each EditValue into a Double. For example, quantity 3 and price 12000 give
        ' 36000, and any text Val cannot parse counts as 0. txtSL_TextChanged does the same, so
        ' txtTT follows whichever field changes.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSL.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' cmdUpdate_Click disables cmdAdd in edit mode, so Enter then falls through to
            ' cmdDelete_Click, which is in save mode at that point.
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
                Exit Sub
            End If
            If cmdDelete.Enabled Then
                cmdDelete_Click(sender, e)
                Exit Sub
            End If
        ElseIf (e.KeyCode = Keys.Left) And (txtSL.SelectionStart <= 0) Then
            ' The backward chain mirrors the forward one: txtDonGia, then dHanDung, otherwise
            ' txtDVT.
            If (ts_nhapgia = 1) Then
                txtDonGia.Focus()
                Exit Sub
            Else
                If (ts_bbnhaphandung = 1) Then
                    dHanDung.Focus()
                    Exit Sub
                Else
                    txtDVT.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub txtSL_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSL.TextChanged
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub


    ''' <summary>
    ''' A row counts as a duplicate only when both the code and the price match. With row A at
    ''' 10000, adding A at 10000 returns True, while A at 12000 returns False and is allowed. An
    ''' empty grid returns False.
    ''' </summary>
    Private Function FindTextGV2(ByVal [text] As String, ByVal dg As Double) As Boolean
        If GridView2.RowCount > 0 Then
            Dim i As Integer
            For i = 0 To GridView2.RowCount - 1
                If GridView2.GetRowCellValue(i, "Mã MH") = [text] And Val(GridView2.GetRowCellValue(i, "Đơn giá")) = dg Then
                    Return True
                End If
            Next i
        End If
        Return False
    End Function

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        ' The checks run in order and stop at the first failure, focusing the field to fix. The
        ' lot and expiry fields are required only when their flag is 1.
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
            Exit Sub
        ElseIf txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Exit Sub
        Else
            If (ts_bbnhapsolo = 1) Then
                If (txtSoLo.Text = "") Then
                    MsgBox("Chưa có số lô")
                    txtSoLo.Focus()
                    Exit Sub
                End If
            End If
            If ts_bbnhaphandung = 1 Then
                If dHanDung.Text = "" Then
                    MsgBox("Chưa có hạn dùng")
                    dHanDung.Focus()
                    Exit Sub
                End If
            End If
            ' Quantity and price must both be above zero, so a blank field, which Val reads as 0,
            ' is rejected.
            If Val(txtSL.EditValue) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
            ElseIf Val(txtDonGia.EditValue) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
            Else
                If FindTextGV2(txtMaMH.Text, txtDonGia.EditValue) = True Then
                    MsgBox("Mặt hàng: " & txtTenMH.Text & " có giá " & txtDonGia.Text & " đã có nhập trong phiếu rồi không thêm được")
                Else
                    GridView2.AddNewRow()
                    ' Cells are written by column position 0–8. GridView2_RowClick reads them back
                    ' by caption, so the column order must stay in step with those captions.
                    Dim i As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
                    GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(3), txtSoLo.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(4), dHanDung.Text)
                    GridView2.SetRowCellValue(i, GridView2.Columns(5), ts_chiphi)
                    GridView2.SetRowCellValue(i, GridView2.Columns(6), Val(txtDonGia.EditValue))
                    GridView2.SetRowCellValue(i, GridView2.Columns(7), Val(txtSL.EditValue))
                    GridView2.SetRowCellValue(i, GridView2.Columns(8), Val(txtTT.EditValue))
                    ' UpdateCurrentRow commits the new row before UpdateSummary recalculates the
                    ' footer totals.
                    GridView2.UpdateCurrentRow()
                    GridView2.UpdateSummary()
                    txtMaMH.Text = ""
                    txtMaMH.Focus()
                    GridView2.BestFitColumns()
                    ' After an add no row is selected, so edit and delete stay off until the next
                    ' row click.
                    cmdDelete.Enabled = False
                    cmdUpdate.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        ' The button caption is the mode switch: cmdUpdate_Click sets it for save mode, and the
        ' other caption means delete.
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            ElseIf txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            Else
                If (ts_bbnhapsolo = 1) Then
                    If (txtSoLo.Text = "") Then
                        MsgBox("Chưa có số lô")
                        txtSoLo.Focus()
                        Exit Sub
                    End If
                End If
                If (ts_bbnhaphandung = 1) Then
                    If dHanDung.Text = "" Then
                        MsgBox("Chưa có hạn dùng")
                        dHanDung.Focus()
                        Exit Sub
                    End If
                End If
                If Val(txtSL.EditValue) <= 0 Then
                    MsgBox("Số lượng không hợp lệ")
                    txtSL.Focus()
                    Exit Sub
                End If
                If Val(txtDonGia.EditValue) <= 0 Then
                    MsgBox("Đơn giá không hợp lệ")
                    txtDonGia.Focus()
                    Exit Sub
                End If
                ' The row at indextct is overwritten in place without FindTextGV2, so an edit can
                ' create a code-and-price duplicate.
                GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(3), txtSoLo.Text)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(4), dHanDung.Text)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(5), ts_chiphi)
                GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
                GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtSL.EditValue))
                GridView2.SetRowCellValue(indextct, GridView2.Columns(8), Val(txtTT.EditValue))
                GridView2.BestFitColumns()
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                ' Restores the captions, buttons and suact that cmdUpdate_Click changed, ending
                ' edit mode.
                cmdAdd.Enabled = True
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
                cmdDelete.Text = "Xóa"
                cmdUpdate.Text = "Sửa"
                suact = False
                txtMaMH.Text = ""
                txtMaMH.Focus()
            End If
        Else
            ' Deleting needs a selected row and a non-empty txtSoPhieu.
            If indextct < 0 Or txtSoPhieu.Text = "" Then
                MsgBox("Chưa chọn phiếu nhập để xóa")
                Exit Sub
            Else
                If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
                    GridView2.DeleteRow(indextct)
                    GridView2.UpdateCurrentRow()
                    GridView2.UpdateSummary()
                    cmdDelete.Enabled = False
                    cmdUpdate.Enabled = False
                    txtMaMH.Text = ""
                    ' Resetting indextct makes the next delete fail the check above until another
                    ' row is clicked.
                    indextct = -1
                    txtMaMH.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' A row is loaded only for a data row handle (0 or above), outside edit mode and while
        ' cmdLuu is enabled.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = txtMaMH.Text
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtSoLo.Text = GridView2.GetRowCellValue(indextct, "Số lô")
            dHanDung.Text = GridView2.GetRowCellValue(indextct, "Hạn dùng")
            ' sls keeps the quantity shown before this row's value replaces it.
            sls = Val(txtSL.EditValue)
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            ts_chiphi = GridView2.GetRowCellValue(indextct, "Chi phí")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            ' Setting SL and price has already recomputed txtTT; the stored Thành tiền is written
            ' last and replaces that result.
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")
            ' Edit and delete become available only when not in edit mode.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            ' With no item loaded, focus goes to gv1 so a row can be picked first.
            gv1.Select()
            Exit Sub
        Else
            ' The first click enters edit mode with the fields loaded by RowClick. The second
            ' click cancels without restoring the grid row, which was never changed.
            If cmdUpdate.Text = "Sửa" Then
                cmdDelete.Text = "Lưu"
                cmdUpdate.Text = "Hủy"
                cmdAdd.Enabled = False
                txtSL.Focus()
                suact = True
            Else
                cmdDelete.Text = "Xóa"
                cmdUpdate.Text = "Sửa"
                cmdAdd.Enabled = True
                suact = False
                txtMaMH.Focus()
            End If
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub dTuthang_KeyDown(sender As Object, e As KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves from the start month to the end month, and Enter there runs cmdXem_Click
            ' directly.
            dDenthang.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub dDenthang_KeyDown(sender As Object, e As KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem_Click(sender, e)
            Exit Sub
        End If
    End Sub
End Class
