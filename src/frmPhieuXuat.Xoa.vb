Imports System.Data.SqlClient
Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two modes keyed on txtSoPhieu. If it is empty, nothing is deleted: a message is
    ''' shown, the remembered grid row (or row 0) is loaded into the form, and a second click is
    ''' needed to delete. If a receipt is loaded, the click checks truno, permissions and a
    ''' confirmation. It then writes a journal entry, deletes the detail lines and the header,
    ''' reverses debt when nos = 1, removes the grid row and loads the neighbouring row.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' An empty receipt number means no receipt is loaded yet, so this branch only fills the
        ' form and never touches the database.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu xuất cần xóa")
            If GridView1.RowCount > 0 Then
                ' indext is the grid row last selected. A negative value means none was picked, so
                ' the Else branch falls back to the first row.
                If indext >= 0 Then
                    ' Values are fetched by grid column caption, so renaming a grid column
                    ' silently breaks these lookups.
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ' nos is 1 only for the "Công nợ" payment form, and only then does the delete
                    ' path subtract the amount from the customer's debt tables.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    ' These shared fields snapshot the loaded receipt. The delete path later uses
                    ' ngays, makhs, tiennos, ts and ns for the debt reversal and manv for the
                    ' permission check, so every row load must set all of them.
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    ' CInt throws if the "Trừ nợ" or "Huỷ" cell is empty or not numeric. A truno
                    ' of 1 later blocks deletion.
                    truno = CInt(GridView1.GetRowCellValue(indext, "Trừ nợ"))
                    xuathuy = CInt(GridView1.GetRowCellValue(indext, "Huỷ"))
                    ' The same button-state pattern follows every row load in this method.
                    MoButtonP(True, False, False, True, True, True, False)
                    ' Loads the detail lines of this receipt into GridView2. The delete path reads
                    ' those rows to build the journal text, so this must run before a delete.
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' Focuses and loads row 0 with the same assignments as the branch above, so
                    ' both paths leave the shared state identical.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    truno = CInt(GridView1.GetRowCellValue(indext, "Trừ nợ"))
                    xuathuy = CInt(GridView1.GetRowCellValue(indext, "Huỷ"))
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            ' truno comes from the row at load time, not from a fresh database read. A receipt
            ' already deducted from debt is never deleted.
            If truno = 1 Then
                MsgBox("Phiếu xuất đã được trừ nợ, không được xóa")
            Else
                Dim ten As String
                Dim ds As SqlDataReader
                Dim mamh, dvt, masl As String
                Dim dongia, sl, thanhtien As Double
                Dim iddv, idkm, IDchitiet As Integer
                Dim ngayxuat As String
                Dim thangt, ngayt As String
                Dim du As New ClsDuLieu
                ' The checks run only when ts_dangnhap is 1 and the account is not ADMIN; StrConv
                ' makes the comparison case-insensitive. With ts_duyetphieu = 1, duyetxoa of 0 (no
                ' request sent) or 2 (awaiting approval) stops the delete, and any other value
                ' passes. The user must also be the receipt's seller.
                If ts_dangnhap = 1 Then
                    If StrConv(taikhoan, vbUpperCase) <> "ADMIN" Then
                        If ts_duyetphieu = 1 Then
                            Dim duyet As String
                            ' Val turns non-numeric ID text into 0, which matches no row and
                            ' reaches the "not found" message.
                            duyet = "select duyetxoa from tbl_phieuxuat where id=" & Val(txtID.Text)
                            ds = du.ExeCuteReader(duyet)
                            ' The reader is closed on every branch before the method exits or
                            ' continues, because du runs further commands afterwards.
                            If ds.Read() = True Then
                                If ds.GetValue(0) = 0 Then
                                    ds.Close()
                                    MsgBox("Phiếu xuất chưa gửi yêu cầu xóa")
                                    Exit Sub
                                ElseIf ds.GetValue(0) = 2 Then
                                    ds.Close()
                                    MsgBox("Phiếu xuất đang chờ duyệt xóa")
                                    Exit Sub
                                Else
                                    ds.Close()
                                End If
                            Else
                                ds.Close()
                                MsgBox("Không tìm thấy xuất nhập có ID [" & txtID.Text & "], số phiếu [" & txtSoPhieu.Text & "]")
                                Exit Sub
                            End If
                        End If
                        ' manv holds the row's "Mã NV Sell" value, so only the seller recorded on
                        ' the receipt passes; manvdn is compared as-is.
                        If manv <> manvdn Then
                            MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                            Exit Sub
                        End If
                    End If
                End If
                ' No database change happens before the user answers Yes.
                If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu xuất này không?", MsgBoxStyle.YesNo) Then
                    ' Builds the "before" snapshot for the journal: header fields first, then each
                    ' detail line appended inside brackets. The total comes from the summary value
                    ' of GridView2 column 7, and commas are replaced by dots so the amounts are
                    ' written with dot decimals.
                    strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Người mua: " & txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Nhân viên lập: " & du.Laytendangnhap(manvlap) & "; Tổng tiền: " & Replace(CDbl(GridView2.Columns(7).SummaryItem.SummaryValue), ",", ".") & "; Xuất huỷ: " & chkHuy.CheckState & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & "; VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có vat: " & Replace(txtTongtien.EditValue, ",", ".") & "; Nhân viên sell: " & du.Laytendangnhap(txtMaNV.Text) & " ["
                    strcapnhatmoi = ""
                    ' Adds one segment per detail row. With no rows, the text ends in an empty "
                    ' []".
                    For i As Integer = 0 To GridView2.RowCount - 1
                        mamh = GridView2.GetRowCellValue(i, "Mã MH")
                        dvt = GridView2.GetRowCellValue(i, "ĐVT")
                        masl = GridView2.GetRowCellValue(i, "Serial")
                        dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                        sl = GridView2.GetRowCellValue(i, "SL")
                        thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                        IDchitiet = Val(GridView2.GetRowCellValue(i, "ID"))
                        iddv = Val(GridView2.GetRowCellValue(i, "DV"))
                        idkm = Val(GridView2.GetRowCellValue(i, "KM"))
                        strcapnhatcu = strcapnhatcu & " -Mã hàng: " & mamh & " Serial: " & masl & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & iddv & "; KM: " & idkm & "; ID: " & IDchitiet
                    Next
                    strcapnhatcu = strcapnhatcu & "]"
                    ' Zero-pads day and month into MM/dd/yyyy, the text SQL Server's CONVERT style
                    ' 101 produces. For example, 5 March 2024 becomes "03/05/2024", so the debt
                    ' update below can match ngayps by day.
                    If ngays.Date.Day < 10 Then
                        ngayt = "0" & ngays.Date.Day
                    Else
                        ngayt = ngays.Date.Day
                    End If
                    If ngays.Date.Month < 10 Then
                        thangt = "0" & ngays.Date.Month
                    Else
                        thangt = ngays.Date.Month
                    End If
                    ngayxuat = thangt & "/" & ngayt & "/" & ngays.Date.Year
                    strcapnhatmoi = ""
                    ' The journal row is written before any deletion. Values are positional, so
                    ' the column order of tbl_nhatky matters. Single quotes are doubled inside the
                    ' N'' literals, and the "after" text is empty because nothing remains after a
                    ' delete.
                    ten = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "'," & "N'Xoá phiếu xuất'," & "N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                    du.ExeCuteNonquery(ten)
                    ' Detail lines are removed first, then the header row with the same ID.
                    XoaChiTiet(Val(txtID.Text))
                    ten = "delete tbl_phieuxuat where id=" & Val(txtID.Text)
                    du.ExeCuteNonquery(ten)
                    ' Reverses the debt recorded for a "Công nợ" receipt using the amount captured
                    ' at load. For example, with tiennos 1500000 and psno 2000000 on that day's
                    ' row, psno becomes 500000. The monthly row for ts/ns loses the same amount
                    ' from both psno and cuoiky.
                    If nos = 1 Then
                        ' Replace forces a dot decimal in tiennos when the locale writes it with a
                        ' comma.
                        ten = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayxuat & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                        du.ExeCuteNonquery(ten)
                        ten = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where thang=" & ts & " and nam=" & ns & " and makh=N'" & Replace(makhs, "'", "''") & "'"
                        du.ExeCuteNonquery(ten)
                        ' These clean-ups remove every all-zero row in the two tables, not only
                        ' the rows of this customer.
                        ten = "delete tbl_ctcnban where psno=0 and psco=0"
                        du.ExeCuteNonquery(ten)
                        ten = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                        du.ExeCuteNonquery(ten)
                    End If
                    ' Resets buttons and editors before the grid row is removed and the next row
                    ' is loaded.
                    MoButtonP(True, False, False, False, False, False, False)
                    MoButtonCT(False, False, False)
                    XoaTextP()
                    XoaTextCT()
                    GridView1.DeleteRow(indext)
                    GridView1.UpdateCurrentRow()
                    ' If the deleted row was the last one, the index steps back. For example, with
                    ' 5 rows, deleting index 4 leaves 4 rows, and indext becomes 3.
                    If GridView1.RowCount > 0 Then
                        If indext >= GridView1.RowCount Then
                            indext = indext - 1
                        End If
                        ' Repeats the load assignments so the shared state matches the row now
                        ' shown.
                        txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                        txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                        dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                        txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                        cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                        txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                        chkHuy.Checked = GridView1.GetRowCellValue(indext, "Huỷ")
                        txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                        cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                        txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                        txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                        If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                            nos = 1
                        Else
                            nos = 0
                        End If
                        idsua = txtID.Text
                        socts = txtSoPhieu.Text
                        ngays = dNgayLap.EditValue
                        makhs = txtMaKH.Text
                        tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
                        ts = GridView1.GetRowCellValue(indext, "Tháng")
                        ns = GridView1.GetRowCellValue(indext, "Năm")
                        manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                        manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                        truno = CInt(GridView1.GetRowCellValue(indext, "Trừ nợ"))
                        xuathuy = CInt(GridView1.GetRowCellValue(indext, "Huỷ"))
                        MoButtonP(True, False, False, True, True, True, False)
                        LoadCTP(Val(txtID.Text))
                        ' Rebuilds strcapnhatcu for the receipt now shown, in the same
                        ' header-then-bracketed-lines layout, with dot decimals for the VAT
                        ' amounts.
                        strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Nhân viên lập: " & du.Laytendangnhap(manvdn) & "; Tổng tiền: " & Replace(thanhtien, ",", ".") & "; Xuất huỷ: " & chkHuy.CheckState & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & "; VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có vat: " & Replace(txtTongtien.EditValue, ",", ".") & "; Nhân viên sell: " & du.Laytendangnhap(txtMaNV.Text) & " ["
                        For i As Integer = 0 To GridView2.RowCount - 1
                            mamh = GridView2.GetRowCellValue(i, "Mã MH")
                            dvt = GridView2.GetRowCellValue(i, "ĐVT")
                            masl = GridView2.GetRowCellValue(i, "Serial")
                            dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                            sl = GridView2.GetRowCellValue(i, "SL")
                            thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                            IDchitiet = Val(GridView2.GetRowCellValue(i, "ID"))
                            iddv = Val(GridView2.GetRowCellValue(i, "DV"))
                            idkm = Val(GridView2.GetRowCellValue(i, "KM"))
                            strcapnhatcu = strcapnhatcu & " -Mã MH: " & mamh & " Serial: " & masl & "; SL: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & iddv & "; KM: " & idkm & "; ID: " & IDchitiet
                        Next
                        strcapnhatcu = strcapnhatcu & "]"
                    Else
                        ' With no rows left, details are loaded for ID 0 instead of a real
                        ' receipt.
                        LoadCTP(0)
                    End If
                    cmdMoi.Focus()
                End If
            End If
        End If
    End Sub
End Class
