Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deleting takes two clicks when no invoice is loaded. The first click shows a message, fills
    ''' the header from row indext (or from row 0 when indext is negative), and loads its lines. The
    ''' next click checks ownership and stock, asks for confirmation, and writes a log row. It then
    ''' reverses stock if that is enabled, deletes the header, and clears empty stock rows. Finally
    ''' it removes the grid row and loads the neighbouring invoice into the form.
    ''' </summary>
    Private Sub cmdXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdXoa.Click
        Dim ngay, thang As String, thanhtiend As Double
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hóa đơn cần xóa")
            If Me.GridView1.RowCount > 0 Then
                ' indext holds the row last chosen through RowClick or KeyUp, so a negative value
                ' means nothing has been picked yet. In that case row 0 is focused and used
                ' instead.
                If indext >= 0 Then
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = txtSoHD.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
                    ngays = dNgayHD.EditValue
                    ngaynhaps = dNgayNhap.EditValue
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = txtMaNCC.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ' ts and ns come from the grid's Tháng and Năm columns, not from dNgayNhap.
                    ' They later choose which month's stock rows KiemTraSLAmKho and XoaChiTiet
                    ' read and change.
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")

                    MoButtonP(True, False, False, True, True, True, False)
                    ' Val turns the ID text into a number, giving 0 when the text does not start
                    ' with digits.
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = txtSoHD.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
                    ngays = dNgayHD.EditValue
                    ngaynhaps = dNgayNhap.EditValue
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    mnccs = txtMaNCC.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")

                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                End If

            End If
        Else
            ' The ownership rule applies only when ts_dangnhap is 1; with any other value, any
            ' user reaches the stock check. Uppercasing the account name makes "admin" and "Admin"
            ' count as ADMIN.
            If ModuleBien.ts_dangnhap = 1 Then
                If StrConv(ModuleBien.taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
                    If manv <> ModuleBien.manvdn Then
                        MsgBox("Không được phép xóa hoá đơn của tài khoản khác được")
                        Exit Sub
                    End If
                End If
            End If
            Dim kt As String
            ' A non-empty result only warns that an item of this receipt has already been issued.
            ' Answering Yes carries on with the delete.
            kt = KiemTraSLAmKho(txtID.EditValue, ts, ns)
            If kt <> "" Then
                If MsgBoxResult.No = MsgBox(kt & vbCr & "Bạn muốn tiếp tục không (Y/N)?", MsgBoxStyle.YesNo) Then Exit Sub
            End If


            ' This confirmation comes before any write, so answering No leaves the database and
            ' grid unchanged.
            If MsgBoxResult.No = MsgBox("Bạn có chắc xóa hóa đơn này không?", MsgBoxStyle.YesNo) Then Exit Sub
            Dim data As New ClsDuLieu
            ' The pre-VAT amount is derived from the header rather than the line grid. For
            ' example, Tổng tiền 1100 with Tiền vat 100 gives 1000.
            thanhtiend = CDbl(txtTongTienP.EditValue) - CDbl(txtTienVat.EditValue)
            ' Single quotes are doubled because this text is placed inside an N'...' literal in
            ' the log insert below. Commas in amounts become dots so the logged numbers do not
            ' depend on the culture's decimal separator. The opening " [" is closed after the line
            ' details.
            strcapnhatcu = "Số HĐ: " & Replace(txtSoHD.Text, "'", "''") & "; KHHĐ: " & Replace(txtKyHieuHD.Text, "'", "''") & "; Ngày hoá đơn: " & Replace(dNgayHD.Text, "'", "''") & "; Ngày nhập: " & Replace(dNgayNhap.Text, "'", "''") & "; Người bán: " & Replace(txtNguoiBan.Text, "'", "''") & "; Nhà CC: " & Replace(txtTenNCC.Text, "'", "''") & "; HTTT: " & Replace(cobHTTT.Text, "'", "''") & "; VAT: " & Val(txtVat.EditValue) & "; Thành tiền: " & Replace(thanhtiend, ",", ".") & "; Tiền Vat: " & Replace(Replace(txtTienVat.EditValue, ",", "."), "'", "''") & "; Tổng tiền: " & Replace(Replace(txtTongTienP.EditValue, ",", "."), "'", "''") & "; Tháng: " & dNgayNhap.DateTime.Month & "; Năm: " & dNgayNhap.DateTime.Year & " ["
            Dim makho As String, manh As String, dvt As String, thanhtienct As Double, dongia As Double, sl As Double, km As Integer
            For js As Integer = 0 To GridView2.RowCount - 1
                manh = GridView2.GetRowCellValue(js, "Mã MH")
                dvt = GridView2.GetRowCellValue(js, "ĐVT")
                dongia = GridView2.GetRowCellValue(js, "Đơn giá")
                sl = GridView2.GetRowCellValue(js, "SL")
                thanhtienct = GridView2.GetRowCellValue(js, "Thành tiền")
                km = Val(GridView2.GetRowCellValue(js, "KM"))
                ' Each line adds its item code, quantity, price, amount and KM flag, so the log
                ' keeps enough to rebuild the deleted lines.
                strcapnhatcu = strcapnhatcu & " -Mã MH: " & Replace(manh, "'", "''") & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtienct & "; KM: " & km
            Next
            strcapnhatcu = strcapnhatcu & "]"
            Dim ngay1, thang1, capnhat As String
            If ngays.Date.Day < 10 Then ngay = "0" & ngays.Date.Day Else ngay = ngays.Date.Day
            If ngays.Date.Month < 10 Then thang = "0" & ngays.Date.Month Else thang = ngays.Date.Month
            thang1 = thang & "/" & ngay & "/" & ngays.Date.Year
            ' A deletion has no after-state, so the new-value column of the log row is left empty.
            strcapnhatmoi = ""
            ' The log row lists, in order, the time from ngaythaotac, the account, the action
            ' name, the before text and the empty after text. It is written before any delete
            ' statement runs.
            capnhat = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Xoá hoá đơn nhập',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
            data.ExeCuteNonquery(capnhat)
            ' Stock is reversed only when ts_trukhohd is 1. XoaChiTiet must run before the header
            ' delete, because its query joins tbl_hoadonnhap to get the VAT rate. Without the
            ' header row, the inner join returns nothing and no stock would be subtracted.
            If ModuleBien.ts_trukhohd = 1 Then
                XoaChiTiet(Val(txtID.Text), ts, ns)
            End If
            ' Val makes the id a plain number, so only digits are placed into the SQL text.
            capnhat = "delete tbl_hoadonnhap where id=" & Val(txtID.Text)
            data.ExeCuteNonquery(capnhat)
            ' This runs whether or not stock was reversed. It removes every all-zero row in
            ' tbl_tonkhohd, not only rows for this invoice.
            capnhat = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
            data.ExeCuteNonquery(capnhat)

            ' Buttons and fields are reset first, so the form is blank when the grid ends up
            ' empty.
            MoButtonP(True, False, False, False, False, False, False)
            MoButtonCT(False, False, False)
            XoaTextP()
            XoaTextCT()
            ' The database rows are already gone at this point, so this only removes the row from
            ' the grid. UpdateCurrentRow then commits that change in the view.
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            If GridView1.RowCount > 0 Then
                ' Deleting the last row leaves indext equal to RowCount, so it steps back one. For
                ' example, with 5 rows, deleting index 4 leaves 4 rows and indext becomes 3.
                ' Deleting index 2 keeps indext at 2, which now shows the row that used to follow.
                If indext >= GridView1.RowCount Then
                    indext = indext - 1
                End If
                txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                socts = txtSoHD.Text
                txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                idsua = txtID.Text
                txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
                ngays = dNgayHD.EditValue
                ngaynhaps = dNgayNhap.EditValue
                txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                mnccs = txtMaNCC.Text
                cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                vats = txtVat.EditValue
                txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                tiennos = txtTongTienP.EditValue
                ts = GridView1.GetRowCellValue(indext, "Tháng")
                ns = GridView1.GetRowCellValue(indext, "Năm")
                manv = GridView1.GetRowCellValue(indext, "Mã NV")

                MoButtonP(True, False, False, True, True, True, False)
                LoadCTP(Val(txtID.Text))
            Else
                ' No invoice remains, so 0 is passed as the id for the line grid.
                LoadCTP(0)
            End If
            ' Focus moves to cmdMoi, ready to start a new invoice.
            cmdMoi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moving through GridView1 with the keyboard reloads the header and lines from the newly
    ''' focused row. It only does so while cmdMoi is enabled, so the fields are not overwritten
    ''' while that button is disabled.
    ''' </summary>
    Private Sub GridView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Negative handles belong to group or special rows and are skipped. Both conditions are
        ' always evaluated, because And does not short-circuit.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = txtSoHD.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
            ngays = dNgayHD.EditValue
            ngaynhaps = dNgayNhap.EditValue
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = txtMaNCC.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = txtVat.EditValue
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
            tiennos = txtTongTienP.EditValue
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")

            MoButtonP(True, False, False, True, True, True, False)
            ' The button states set here match those set when an invoice is loaded in
            ' cmdXoa_Click.
            LoadCTP(Val(txtID.Text))
        End If
    End Sub
    ''' <summary>
    ''' A mouse click loads the focused row the same way as KeyUp, with the same cmdMoi guard. It
    ''' leaves socts and the button states unchanged.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            txtKyHieuHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            dNgayNhap.EditValue = GridView1.GetRowCellValue(indext, "Ngày nhập")
            ngays = dNgayHD.EditValue
            ngaynhaps = dNgayNhap.EditValue
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = txtMaNCC.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = txtVat.EditValue
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
            tiennos = txtTongTienP.EditValue
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")

            ' The lines are reloaded from the database for the clicked invoice's ID.
            LoadCTP(Val(txtID.Text))
        End If
    End Sub
End Class
