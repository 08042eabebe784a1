' Edits the item lines of the form's phiếu nhập grid (GridView2) and handles a few form-level
' keyboard helpers. cmdAdd_Click validates the entry fields and appends a row, GridView2_RowClick
' copies a clicked row back into the fields and stores its handle in indextct, and cmdUpdate_Click
' switches cmdDelete between deleting that row and saving the fields over it. The button captions
' "Xóa"/"Lưu" and "Sửa"/"Hủy", together with the suact flag, act as the shared mode state these
' handlers check. Every change to the grid ends by recomputing txtTienVat and txtTongtien from the
' column 7 summary.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

#Region "Xử lý mặt hàng"
    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure with a message and focus; lot
    ''' number and expiry are required only when ts_bbnhapsolo or ts_bbnhaphandung equals 1.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần thêm")
            txtMaMH.Focus()
            Exit Sub
        End If
        If txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Exit Sub
        End If
        If ts_bbnhapsolo = 1 Then
            If txtSoLo.Text = "" Then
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
        ' Val yields 0 for blank or non-numeric text, so those inputs also fail this check.
        If Val(txtSL.EditValue) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        ' A checked chkKM skips the price check and forces the price to 0, so a zero-priced line
        ' is accepted only in that case.
        If chkKM.Checked = False Then
            If Val(txtDonGia.EditValue) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDonGia.Focus()
                Exit Sub
            End If
        Else
            txtDonGia.EditValue = 0
            txtDonGia.Text = 0
        End If
        GridView2.AddNewRow()
        Dim i As Integer = GridView2.GetRowHandle(GridView2.DataRowCount)
        ' Cells are written by column position 0 to 8, while GridView2_RowClick reads them back by
        ' field name, so the column order must match those names.
        GridView2.SetRowCellValue(i, GridView2.Columns(0), txtMaMH.Text)
        GridView2.SetRowCellValue(i, GridView2.Columns(1), txtTenMH.Text)
        GridView2.SetRowCellValue(i, GridView2.Columns(2), txtDVT.Text)
        GridView2.SetRowCellValue(i, GridView2.Columns(3), txtSoLo.Text)
        GridView2.SetRowCellValue(i, GridView2.Columns(4), dHanDung.Text)
        GridView2.SetRowCellValue(i, GridView2.Columns(5), Val(txtSL.EditValue))
        GridView2.SetRowCellValue(i, GridView2.Columns(6), Val(txtDonGia.EditValue))
        ' The line total comes from txtTT as entered; it is not recomputed here from quantity
        ' times price.
        GridView2.SetRowCellValue(i, GridView2.Columns(7), Val(txtTT.EditValue))
        GridView2.SetRowCellValue(i, GridView2.Columns(8), chkKM.CheckState)
        GridView2.UpdateCurrentRow()
        GridView2.UpdateSummary()
        txtMaMH.Text = ""
        txtMaMH.Focus()
        ' VAT is the cobVat percentage of the column 7 sum, rounded to a whole number with halves
        ' away from zero; for example, 10 and a sum of 123455 give 12345.5, which rounds to 12346,
        ' and the total becomes 135801.
        txtTienVat.EditValue = Math.Round((Val(cobVat.EditValue) / 100) * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        ' No row is selected after an add, so Update and Delete stay off until the next row click.
        cmdDelete.Enabled = False
        cmdUpdate.Enabled = False
    End Sub
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' The "Lưu" caption is set by cmdUpdate_Click in edit mode; in that mode this button saves
        ' the fields over row indextct instead of deleting it.
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            End If
            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            End If
            If ts_bbnhapsolo = 1 Then
                If txtSoLo.Text = "" Then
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
            If Val(txtSL.EditValue) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
                Exit Sub
            End If
            If chkKM.Checked = False Then
                If Val(txtDonGia.EditValue) <= 0 Then
                    MsgBox("Đơn giá không hợp lệ")
                    txtDonGia.Focus()
                    Exit Sub
                End If
            Else
                txtDonGia.Text = 0
                txtDonGia.EditValue = 0
            End If
            ' Overwrites the row captured by the last row click, so indextct must still hold that
            ' handle.
            GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(3), txtSoLo.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), dHanDung.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtTT.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(8), chkKM.CheckState)
            GridView2.BestFitColumns()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            txtTienVat.EditValue = Math.Round((Val(cobVat.EditValue) / 100) * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            ' Returns to normal mode: captions and suact are reset and Add is re-enabled, so the
            ' next row click can enable Update and Delete again.
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
            Exit Sub
        End If
        ' Deleting needs both a selected row and a non-empty txtSoPhieu.
        If indextct < 0 Or txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu nhập để xóa")
            Exit Sub
        End If
        If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
            GridView2.DeleteRow(indextct)
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()

            txtTienVat.EditValue = Math.Round((Val(cobVat.EditValue) / 100) * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Text = ""
            ' Resetting to -1 makes a second Delete click without a new selection fail the check
            ' above.
            indextct = -1
            txtMaMH.Focus()
        End If
    End Sub
    Private Sub GridView2_RowClick(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' Loads only a data row (handle >= 0), only outside edit mode (caption "Xóa"), and only
        ' while cmdLuu is enabled.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = txtMaMH.Text
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtSoLo.Text = GridView2.GetRowCellValue(indextct, "Số lô")
            dHanDung.Text = GridView2.GetRowCellValue(indextct, "Hạn dùng")
            ' sls takes the quantity field's value before it is replaced by this row's SL, so it
            ' holds the previous field contents, not the clicked row's quantity.
            sls = Val(txtSL.EditValue)
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")
            chkKM.Checked = GridView2.GetRowCellValue(indextct, "KM")
            ' Update and Delete are enabled only when no edit is in progress.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles edit mode, which needs an item code already loaded by a row click.
    ''' </summary>
    Private Sub cmdUpdate_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            gv1.Select()
            Exit Sub
        End If
        ' Entering edit mode turns cmdDelete into the save button and cmdUpdate into cancel, and
        ' disables Add so no row can be appended mid-edit.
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
    End Sub
#End Region
    Private Sub cmdDong_Click(sender As System.Object, e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a letter, space or backspace key, rewrites the whole text in the casing named by
    ''' ts_dinhdangvb. Assigning Text moves the caret, so its position is saved first.
    ''' </summary>
    Private Sub txtNguoiBan_KeyUp(sender As Object, e As KeyEventArgs) Handles txtNguoiBan.KeyUp
        Dim st As Integer = txtNguoiBan.SelectionStart
        Select Case ts_dinhdangvb
            Case "Hoa đầu từ"
                ' Keys.A to Keys.Z are the letter keys. Backspace and Space also trigger
                ' recasing, while digits and punctuation leave the text untouched.
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.ProperCase)
                End If
            Case "Chữ thường"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.Lowercase)
                End If
            Case "Chữ hoa"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.Uppercase)
                End If
        End Select
        ' Restored after every key, including keys that left the text unchanged.
        txtNguoiBan.SelectionStart = st
    End Sub

    Private Sub dTuthang_KeyDown(sender As Object, e As KeyEventArgs) Handles dTuthang.KeyDown
        ' Enter moves focus from dTuthang to dDenthang.
        If e.KeyCode = Keys.Enter Then
            dDenthang.Focus()
        End If
    End Sub

    Private Sub dDenthang_KeyDown(sender As Object, e As KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in dDenthang runs cmdXem_Click directly, passing on this key event as its
            ' arguments.
            Call cmdXem_Click(sender, e)
        End If
    End Sub

End Class
