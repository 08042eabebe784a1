' Handles editing and removing detail lines of an outgoing-goods slip shown in GridView2, and
' keeps the pending-issue quantity (choxuat) in tbl_tonkho in step with those edits.
' GridView2_RowClick copies the clicked row into the editors and into shared fields (indextct,
' mamhs, sls, loaidvsua, idsuact). cmdUpdate_Click then switches cmdDelete into a save button, so
' cmdDelete_Click either saves the edited row or deletes it, depending on its caption. Both paths
' recompute VAT and the grand total from the column 7 grid summary. The rest adjusts the case of
' the buyer name as it is typed and moves between the month filters with Enter.
Imports System.Data.SqlClient

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does two jobs depending on the caption cmdUpdate_Click set. When it reads "Lưu", it
    ''' validates and saves the row at indextct. Otherwise it deletes that row after confirmation.
    ''' Both rely on indextct, sls, idsuact and loaidvsua having been filled by GridView2_RowClick.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu") : txtMaMH.Focus() : Exit Sub
            End If

            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính") : txtDVT.Focus() : Exit Sub
            End If

            ' OrElse stops the numeric comparison from running when the text is empty.
            If txtSL.Text = "" OrElse txtSL.Text <= 0 Then
                MsgBox("Số lượng không hợp lệ") : txtSL.Focus() : Exit Sub
            End If
            ' When chkHuy is checked, the price is not checked at all. When chkKM is checked, the
            ' price is forced to zero instead of being validated.
            If chkHuy.Checked = False Then
                If chkKM.Checked = False Then
                    If txtDonGia.Text = "" OrElse txtDonGia.Text <= 0 Then
                        MsgBox("Đơn giá không hợp lệ") : txtDonGia.Focus() : Exit Sub
                    End If
                Else
                    txtDonGia.EditValue = 0
                    txtDonGia.Text = 0
                End If

            End If
            Dim tim As New ClsDuLieu
            Dim sqlnhap, sqlxuat As String
            Dim sl As Integer
            Dim reader As SqlDataReader
            Dim idadd As System.Int32
            Dim a, b As DateTime
            ' Val gives 0 for text that is not numeric, and CInt then rounds the result to a whole
            ' quantity.
            sl = CInt(Val(txtSL.EditValue))
            ' Stock is adjusted only when inventory deduction is on and the row's DV value is 0.
            ' Every other case just logs the edit and rewrites the quantity and price cells.
            If ts_trukhohang = 1 Then
                If loaidvsua = 0 Then
                    ' Column 1 is the quantity still free to issue (toncuoi+xuattam-choxuat) for
                    ' the slip date's month and year. The query is limited to the row's own stock
                    ' id, so no match means the item has no stock record for that month.
                    sqlxuat = "select id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkho where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year & " and id=" & idsuact
                    reader = tim.ExeCuteReader(sqlxuat)
                    If reader.Read = True Then
                        ' The row's earlier quantity sls is already counted in choxuat, so it is
                        ' added back before the comparison. For example, 5 free plus 3 already
                        ' held covers a new quantity of 7 but not 9.
                        If reader.GetValue(1) + sls < sl Then
                            MsgBox("Số lượng mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year & " chỉ còn " & reader.GetValue(1) + sls & Chr(13) & "Không đủ xuất với số lượng " & sl)
                            reader.Close()
                            txtSL.Focus()
                            Exit Sub
                        Else

                            ' Releases the old amount and then reserves the new one on the same
                            ' record, so choxuat changes by sl-sls (3 to 7 adds 4). idadd is read
                            ' from the reader before it is closed.
                            sqlnhap = "update tbl_tonkho set choxuat=choxuat-" & sls & " where id=" & idsuact
                            tim.ExeCuteNonquery(sqlnhap)
                            idadd = reader.GetValue(0)
                            reader.Close()
                            sqlxuat = "update tbl_tonkho set choxuat=choxuat+" & sl & " where id=" & idadd
                            tim.ExeCuteNonquery(sqlxuat)

                            ' The timestamp is written as MM/dd/yyyy HH:mm:ss, and single quotes
                            ' in the text values are doubled so they can sit inside the SQL
                            ' literals.
                            sqlnhap = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật phiếu xuất, sửa chi tiết hàng đổi thành hàng khác" & "',N' -Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N' -Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idadd & "')"
                            tim.ExeCuteNonquery(sqlnhap)
                            ' Writes the edited values back into the grid row by column position.
                            ' Column 10 receives the stock id just used.
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), txtSeriAll.Text)

                            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtSL.EditValue))
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtTT.EditValue))
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(9), chkKM.CheckState)
                            GridView2.SetRowCellValue(indextct, GridView2.Columns(10), idadd)

                        End If
                        ' Records the new quantity as the row's held amount, so a later edit or
                        ' delete releases the right quantity.
                        sls = sl
                    Else
                        MsgBox("Không tìm thấy mặt hàng: " & txtTenMH.Text & "[" & txtMaMH.Text & "]" & " trong kho tháng " & dNgayLap.DateTime.Month & "/" & dNgayLap.DateTime.Year)
                        reader.Close()
                        txtSL.Focus() : Exit Sub
                    End If
                Else
                    ' Here idadd was never assigned, so the log records its default value of 0 as
                    ' the new id.
                    sqlnhap = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật phiếu xuất, sửa chi tiết hàng đổi thành hàng khác" & "',N'Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N'Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idadd & "')"
                    tim.ExeCuteNonquery(sqlnhap)

                    GridView2.SetRowCellValue(indextct, GridView2.Columns(4), txtSeriAll.Text)

                    GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtSL.EditValue))
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtTT.EditValue))
                    GridView2.SetRowCellValue(indextct, GridView2.Columns(9), chkKM.CheckState)
                End If

            Else
                idadd = 0
                sqlnhap = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật phiếu xuất, sửa chi tiết hàng đổi thành hàng khác" & "',N'Mã hàng sửa: " & Replace(mamhs, "'", "''") & "; Số lượng sửa: " & sls & "; ID sửa: " & idsuact & "',N'Mã hàng mới: " & Replace(txtMaMH.Text, "'", "''") & "; Số lượng mới: " & Replace(txtSL.Text, "'", "''") & "; ID mới: " & idadd & "')"
                tim.ExeCuteNonquery(sqlnhap)

                GridView2.SetRowCellValue(indextct, GridView2.Columns(4), txtSeriAll.Text)

                GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtSL.EditValue))
                GridView2.SetRowCellValue(indextct, GridView2.Columns(6), Val(txtDonGia.EditValue))
                GridView2.SetRowCellValue(indextct, GridView2.Columns(7), Val(txtTT.EditValue))
                GridView2.SetRowCellValue(indextct, GridView2.Columns(9), chkKM.CheckState)

            End If
            ' The summary must be refreshed before its value is read. VAT is the VAT percent of
            ' the column 7 total, rounded away from zero. For example, 10% of 12345 gives 1234.5,
            ' which rounds to 1235, and the grand total becomes 13580.
            GridView2.BestFitColumns()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            txtTienVat.EditValue = Math.Round(Val(cobVat.EditValue) / 100 * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            ' Restores the normal Add/Delete/Edit state, the same way cancelling in
            ' cmdUpdate_Click does.
            cmdAdd.Enabled = True : cmdDelete.Enabled = False : cmdUpdate.Enabled = False : cmdDelete.Text = "Xóa" : cmdUpdate.Text = "Sửa" : txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()

        Else
            ' Needs a selected row (indextct is -1 after a delete) and a slip number before
            ' anything is removed.
            If indextct < 0 Or txtSoPhieu.Text = "" Then MsgBox("Chưa chọn phiếu xuất để xóa") : Exit Sub
            Dim xoa As New ClsDuLieu
            Dim sql As String


            If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", vbYesNo) Then
                If ts_trukhohang = 1 Then
                    If loaidvsua = 0 Then
                        ' Releases the quantity this row held in choxuat, mirroring the
                        ' reservation made when the row was saved. Rows with a nonzero DV value
                        ' hold nothing and are skipped.
                        sql = "update tbl_tonkho set choxuat=choxuat-" & sls & " where id=" & idsuact

                        xoa.ExeCuteNonquery(sql)
                    End If
                End If

                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                txtTienVat.EditValue = Math.Round(Val(cobVat.EditValue) / 100 * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                cmdDelete.Enabled = False : cmdUpdate.Enabled = False
                txtMaMH.Text = ""
                ' Clears the selection so a second click cannot delete another row without picking
                ' one first.
                indextct = -1
                txtMaMH.Focus()


            End If
        End If

    End Sub

    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' Loads a row only when a real data row is focused, the form is not in edit mode (caption
        ' "Xóa"), and cmdLuu is enabled.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            ' mamhs and sls keep the original item code and quantity, which the save path uses for
            ' the log and for releasing the old reservation.
            mamhs = GridView2.GetRowCellValue(indextct, "Mã MH")
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtBH.Text = GridView2.GetRowCellValue(indextct, "BH")
            txtSeriAll.Text = GridView2.GetRowCellValue(indextct, "Serial")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            sls = GridView2.GetRowCellValue(indextct, "SL")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")
            ' The DV value decides whether saving or deleting touches tbl_tonkho. The ID value
            ' becomes the stock record id used in those updates.
            loaidvsua = GridView2.GetRowCellValue(indextct, "DV")
            idsuact = GridView2.GetRowCellValue(indextct, "ID")
            idchon = GridView2.GetRowCellValue(indextct, "ID")
            chkKM.Checked = GridView2.GetRowCellValue(indextct, "KM")
            ' While an edit is in progress, clicking a row refreshes the editors but leaves the
            ' button states alone.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles edit mode: "Sửa" starts editing the loaded row and "Hủy" cancels it. The item code
    ''' is locked during editing, so only quantity, price and the other fields change.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then MsgBox("Chưa chọn mặt hàng cần sửa") : gv1.Select() : Exit Sub
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu" : cmdUpdate.Text = "Hủy" : cmdAdd.Enabled = False : txtMaMH.Enabled = False
            txtSL.Focus()
            ' suact tells GridView2_RowClick not to re-enable the buttons while editing.
            suact = True
        Else
            cmdDelete.Text = "Xóa" : cmdUpdate.Text = "Sửa" : cmdAdd.Enabled = True : cmdDelete.Enabled = False : cmdUpdate.Enabled = False : txtMaMH.Enabled = True
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reapplies the case style chosen in ts_dinhdangvb after letters, space or backspace. The
    ''' caret position is saved first and restored afterwards, because replacing Text moves the
    ''' caret.
    ''' </summary>
    Private Sub txtNguoiMua_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNguoiMua.KeyUp
        Dim pos As Integer
        pos = txtNguoiMua.SelectionStart
        Select Case ts_dinhdangvb
            Case "Hoa đầu từ"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, vbProperCase)

                End If

            Case "Chữ thường"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, vbLowerCase)

                End If
            Case "Chữ hoa"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then
                    txtNguoiMua.Text = StrConv(txtNguoiMua.Text, vbUpperCase)

                End If

        End Select
        txtNguoiMua.SelectionStart = pos
    End Sub

    Private Sub dTuthang_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then dDenthang.Focus()
    End Sub

    Private Sub dDenthang_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dDenthang.KeyDown
        ' Pressing Enter in the end-month box runs the same view action as the cmdXem button.
        If e.KeyCode = Keys.Enter Then cmdXem_Click(sender, e)
    End Sub


End Class
