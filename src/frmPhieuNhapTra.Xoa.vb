' Deletes a returned-goods receipt ("phiếu nhập trả") and handles the form events around choosing
' and editing one. Clicking a row in GridView1, or moving to one with the keys, copies that row
' into the header text boxes and into shared fields (indext, socts, idsua, ngays, makhs, tiennos,
' ts, ns, manv). The delete handler later reads those same fields. A delete writes an audit row to
' tbl_nhatky, removes the detail lines and the header row, and then shows the next remaining
' receipt. The remaining handlers check the month filter, move focus on Enter and Left, keep the
' receipt date from leaving its month and year while detail lines exist, and look up the customer
' code.
Imports System.Data.SqlClient

Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A first click with no receipt number does not delete anything. It shows a message and loads
    ''' a row, either the one at indext or row 0. A second click then goes down the delete branch.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu nhập cần xóa")
            If GridView1.RowCount > 0 Then
                ' indext is negative when no row has been picked yet. In that case the else branch
                ' focuses and loads the first row.
                If (indext >= 0) Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            ' The ownership check runs only when ts_dangnhap is 1. The account name is upper-cased
            ' first, so "admin" in any case skips the check. Any other account can only delete
            ' receipts whose manv equals manvdn.
            If ts_dangnhap = 1 Then
                If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
                    If manv <> manvdn Then
                        MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                        Exit Sub
                    End If
                End If
            End If
            ' ts and ns still hold the month and year taken from the selected row. They are passed
            ' to KiemTraSLTonDaXuat, and a True result cancels the delete with no further prompt.
            If KiemTraSLTonDaXuat(ts, ns) = True Then Exit Sub
            If (MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu nhập trả này không?", MsgBoxStyle.YesNo)) Then
                ' Every step below runs only after the user answers Yes. Declining takes the else
                ' branch, which just clears the header fields.
                Dim data As New ClsDuLieu
                Dim thanhtien As Double
                Dim tiencp, dongia, soluong As Double
                Dim mamh, dvt As String
                Dim solo, sql As String
                Dim relationid As Integer

                'Xác định giá trị cho biến strcapnhatcu
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & dNgayLap.Text & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tiennos, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["

                ' Each detail line in GridView2 is appended to strcapnhatcu as code, lot, expiry,
                ' quantity and cost. The closing "]" below finishes the snapshot that is written
                ' to the log.
                Dim handung As String
                Dim ngay, ngayphieu, thang As String
                For i = 0 To GridView2.RowCount - 1
                    mamh = GridView2.GetRowCellValue(i, "Mã MH")
                    dvt = GridView2.GetRowCellValue(i, "ĐVT")
                    solo = GridView2.GetRowCellValue(i, "Số lô")
                    handung = GridView2.GetRowCellValue(i, "Hạn dùng")
                    tiencp = GridView2.GetRowCellValue(i, "Chi phí")
                    dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    soluong = GridView2.GetRowCellValue(i, "SL")
                    thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                    relationid = Val(GridView2.GetRowCellValue(i, "ID"))
                    strcapnhatcu = strcapnhatcu & " Mã MH: " & mamh & "; Số lô: " & solo & "; HD: " & handung & "; SL: " & soluong & "; CP: " & tiencp & "; "
                Next
                strcapnhatcu = strcapnhatcu & "]"

                ' Day and month are padded to two digits, so day 5 in month 3 becomes "03/05/"
                ' followed by the year.
                If ngays.Date.Day < 10 Then
                    ngay = "0" & ngays.Date.Day
                Else
                    ngay = ngays.Date.Day
                End If
                If ngays.Date.Month < 10 Then
                    thang = "0" & ngays.Date.Month
                Else
                    thang = ngays.Date.Month
                End If

                ngayphieu = thang & "/" & ngay & "/" & ngays.Date.Year

                strcapnhatmoi = ""
                ' The log row is written before any delete runs. Single quotes in the account name
                ' and in the snapshot are doubled so the SQL literals stay closed. The timestamp
                ' uses the MM/dd/yyyy HH:mm:ss pattern, and strcapnhatmoi is empty because nothing
                ' replaces the deleted receipt.
                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá phiếu nhập trả',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                data.ExeCuteNonquery(sql)

                'xóa chi tiết phiếu nhập trả
                XoaChiTiet(Val(txtID.Text), ts, ns)
                ' The header row is removed only after XoaChiTiet has handled the detail lines for
                ' the same id and period.
                sql = "delete tbl_phieunhaptra where id=" & Val(txtID.Text)
                data.ExeCuteNonquery(sql)

                'xóa bảng tồn kho nếu có dữ liệu rỗng
                sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
                ' This cleanup is not limited to this receipt. It removes every tbl_tonkho row in
                ' which all five quantity columns are zero.
                data.ExeCuteNonquery(sql)

                MoButtonP(True, False, False, False, False, False)
                MoButtonCT(False, False, False)
                XoaTextP()
                XoaTextCT()
                ' Only the grid row is removed here; the grid is not reloaded from the database.
                ' indext still points at the position of the deleted row.
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                If GridView1.RowCount > 0 Then
                    ' If the deleted row was the last one, indext steps back one. For example,
                    ' with 3 rows and indext 2, 2 rows remain and indext becomes 1. Otherwise the
                    ' row that slid up into indext is shown.
                    If indext >= GridView1.RowCount Then
                        indext = indext - 1
                    End If
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = dNgayLap.EditValue
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    ' The snapshot below reads GridView2 right after LoadCTP, so it relies on that
                    ' call having reloaded the detail grid for the new id.
                    LoadCTP(Val(txtID.Text))

                    'Xác định giá trị cho biến strcapnhatcu
                    strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & dNgayLap.Text & "; Mã KH: " & txtMaKH.Text _
                        & "; Thành tiền: " & Math.Round(GridView2.Columns(8).SummaryItem.SummaryValue, 0) & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["
                    ' strcapnhatcu is rebuilt for the receipt now on screen. The total comes from
                    ' the footer summary of GridView2 column 8, rounded to whole units, and the
                    ' per-line text leaves out the cost.
                    For i = 0 To GridView2.RowCount - 1
                        mamh = GridView2.GetRowCellValue(i, "Mã MH")
                        dvt = GridView2.GetRowCellValue(i, "ĐVT")
                        solo = GridView2.GetRowCellValue(i, "Số lô")
                        handung = GridView2.GetRowCellValue(i, "Hạn dùng")
                        dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                        soluong = GridView2.GetRowCellValue(i, "SL")
                        thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                        relationid = Val(GridView2.GetRowCellValue(i, "ID"))
                        strcapnhatcu = strcapnhatcu & " Mã MH: " & mamh & "; Số lô: " & solo & "; HD: " & handung & "; SL: " & soluong & " ;"
                    Next
                    strcapnhatcu = strcapnhatcu & "]"
                Else
                    ' With no receipts left, LoadCTP is called with id 0.
                    LoadCTP(0)
                End If
                cmdMoi.Focus()
            Else
                XoaTextP()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyboard navigation loads the focused row only while cmdMoi is enabled and the handle is 0
    ''' or more. Negative handles are not data rows in the DevExpress grid. The row is loaded the
    ''' same way as a row click, and MoButtonP is called as well.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = txtMaKH.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' The same load as the KeyUp handler, except that the button states are left as they are.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If (GridView1.FocusedRowHandle >= 0) And (cmdMoi.Enabled = True) Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = dNgayLap.EditValue
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = txtMaKH.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' When chkThang is checked the range is not checked. Otherwise both month boxes must be filled
    ''' or both left empty. The start must not come after the end, compared by year and then by
    ''' month, so 5/2023 to 3/2023 is rejected while 11/2022 to 2/2023 passes.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        If Not chkThang.Checked Then
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            ElseIf dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Year > dDenthang.DateTime.Year Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Year = dDenthang.DateTime.Year And dTuthang.DateTime.Month > dDenthang.DateTime.Month Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Checking chkThang disables both month pickers; unchecking enables them again.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_chopepnhapngay is 1, Enter moves to the date field. Otherwise it skips the
            ' date and goes to the customer code.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaKH.Focus()
            End If
        End If
    End Sub

    Private Sub dNgayLap_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayLap.Enter
        ' The date's month and year are saved in ts and ns on entry, so the LostFocus handler has
        ' values to compare against.
        ts = dNgayLap.DateTime.Month
        ns = dNgayLap.DateTime.Year
    End Sub

    Private Sub dNgayLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaKH.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub

    Private Sub dNgayLap_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayLap.LostFocus
        ' While GridView2 has detail lines, the date may change only within the same month and
        ' year. A change of month is caught first; a change of year within the same month number
        ' is caught next. Either one reverts the editor with Undo.
        If GridView2.RowCount > 0 Then
            If ts <> dNgayLap.DateTime.Month Then
                MsgBox("Tháng lập phiếu nhập không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại")
                dNgayLap.Undo()
                dNgayLap.Refresh()
            Else
                If ns <> dNgayLap.DateTime.Year Then
                    MsgBox("Năm lập phiếu nhập không được đổi sang năm khác khi mặt hàng trong hóa đơn đang tồn tại")
                    dNgayLap.Undo()
                    dNgayLap.Refresh()
                End If
            End If
        End If
    End Sub

    Private Sub txtMaKH_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        ' makhcu keeps the code shown on entry, so Leave looks the customer up only when the code
        ' changed or the name is blank.
        cochon = False
        makhcu = txtMaKH.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị cung cấp", txtMaKH)
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmKhachHang as a modal dialog, with bienchonloai set to
    ''' "phieunhaptra". The values it leaves in maloaichon and tenloaichon are copied into the code
    ''' and name boxes. Enter with a code already typed just moves on to txtMaMH.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "phieunhaptra"
                Dim frmKH As New frmKhachHang
                frmKH.StartPosition = FormStartPosition.CenterScreen
                frmKH.ShowDialog()
                txtMaKH.Text = maloaichon
                txtTenKH.Text = tenloaichon
                frmKH.Dispose()
            End If
            txtMaMH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaKH.SelectionStart <= 0 Then
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtSoPhieu.Focus()
            End If
        End If
    End Sub

    Private Sub txtMaKH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        ' No lookup is done for an empty code, or when cochon is True. There are two cases: the
        ' code differs from the one saved on Enter, or it is unchanged but the name is blank.
        If txtMaKH.Text <> "" Then
            If txtMaKH.Text <> makhcu Then
                If Not cochon Then
                    Dim sql As String
                    Dim data As New ClsDuLieu
                    Dim reader As SqlDataReader
                    sql = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    reader = data.ExeCuteReader(sql)
                    If reader.Read() Then
                        ' The code and name are taken from the matching row, so the box shows the
                        ' code exactly as it is stored in tbl_khachhang. If nothing matches, the
                        ' code is cleared after a message.
                        txtMaKH.Text = reader.GetString(0)
                        txtTenKH.Text = reader.GetString(1)
                        reader.Close()
                    Else
                        reader.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                    End If
                End If
            ElseIf txtTenKH.Text = "" Then
                If Not cochon Then
                    Dim sql As String
                    Dim data As New ClsDuLieu
                    Dim reader As SqlDataReader
                    ' Unchanged code with a blank name: the same lookup as above, so a name that
                    ' was cleared out is filled in again.
                    sql = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    reader = data.ExeCuteReader(sql)
                    If reader.Read() Then
                        txtMaKH.Text = reader.GetString(0)
                        txtTenKH.Text = reader.GetString(1)
                        reader.Close()
                    Else
                        reader.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                    End If
                End If
            End If
        End If
    End Sub

End Class
