Imports System.Data.SqlClient

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"
#End Region

    ''' <summary>
    ''' Deletes the receipt shown in the form only when the click comes while txtSoPhieu holds a
    ''' number. When it is empty, the click just loads a grid row into the form, so a second click
    ''' is needed to delete it.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' With no receipt shown, the handler reports it and, if the grid has rows, loads the row
        ' at indext, or row 0 when indext is negative. Nothing is deleted on this pass.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu nhập cần xóa")
            If (GridView1.RowCount > 0) Then
                If indext >= 0 Then
                    ' nos is 1 only for the "Công nợ" payment method. The delete branch uses it to
                    ' decide whether the supplier debt tables are reduced.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    ' Val turns a blank or non-numeric ID into 0, so txtID always holds a number.
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    ' These shared fields hold the state the delete branch reads later. idsua, ts
                    ' and ns go to the stock check; ngays, mnccs and tiennos drive the debt
                    ' reversal; manv is compared with manvdn. They must come from the same row as
                    ' the text boxes.
                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    mnccs = txtMaNCC.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    vats = GridView1.GetRowCellValue(indext, "VAT")

                    MoButtonP(True, False, False, True, True, True)
                    ' The delete branch builds its log text from the rows in GridView2, so the
                    ' details for this ID are loaded together with the header.
                    Call LoadCTP(Val(txtID.EditValue))
                Else
                    ' A negative indext means no row has been chosen yet, so focus moves to the
                    ' first row and indext is reset to 0 before that row is loaded.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                    txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                    cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

                    idsua = txtID.Text
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    mnccs = txtMaNCC.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    vats = GridView1.GetRowCellValue(indext, "VAT")

                    MoButtonP(True, False, False, True, True, True)
                    Call LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            Dim thongbaoloi As String
            Dim thanhtien As Double
            Dim mamh, dvt, solo, hansudung As String
            Dim soluong As Double
            Dim dongia As Double
            Dim i, km As Integer

            Dim clsdulieu As New ClsDuLieu()

            Dim sql As String
            ' A returned row means this receipt has truno set to 1, and such a receipt is refused
            ' before any other check runs.
            sql = "select sophieu from tbl_phieunhap where truno=1 and id=" & Val(txtID.Text)
            Dim readerktra As SqlDataReader = clsdulieu.ExeCuteReader(sql)
            If readerktra.Read = True Then
                MsgBox("Phiếu nhập đã được trừ nợ, không được xoá")
                readerktra.Close()
                Exit Sub
            End If
            readerktra.Close()

            ' The approval and owner checks apply only when ts_dangnhap is 1 and the account is
            ' not ADMIN. The name is compared in upper case, so "admin" also skips them.
            If ts_dangnhap = 1 Then
                If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
                    If ts_duyetphieu = 1 Then
                        ' When ts_duyetphieu is 1, duyetxoa decides. The values 0 and 2 block
                        ' deletion, any other value lets it continue, and a missing row stops with
                        ' a message naming the ID and number.
                        sql = "select duyetxoa from tbl_phieunhap where id=" & Val(txtID.Text)
                        Dim readerdyxoa As SqlDataReader = clsdulieu.ExeCuteReader(sql)
                        If readerdyxoa.Read Then
                            If readerdyxoa.GetValue(0) = 0 Then
                                readerdyxoa.Close()
                                MsgBox("Phiếu nhập chưa gửi yêu cầu xóa")
                                Exit Sub
                            ElseIf readerdyxoa.GetValue(0) = 2 Then
                                readerdyxoa.Close()
                                MsgBox("Phiếu nhập đang chờ duyệt xóa")
                                Exit Sub
                            End If
                            readerdyxoa.Close()
                        Else
                            readerdyxoa.Close()
                            MsgBox("Không tìm thấy phiếu nhập có ID [" + txtID.Text + "], số phiếu [" + txtSoPhieu.Text + "]")
                            Exit Sub
                        End If
                    End If
                    ' manv comes from the "Mã NV" column of the loaded row, so a non-admin can
                    ' delete only rows whose staff code equals manvdn.
                    If manv <> manvdn Then
                        MsgBox("Không được sửa phiếu xuất của nhân viên khác")
                        Exit Sub
                    End If
                End If
            End If

            ' Any non-empty message from KiemTraAmKho for this ID, month and year is shown and
            ' stops the delete before the confirmation prompt.
            thongbaoloi = KiemTraAmKho(idsua, ts, ns)
            If thongbaoloi <> "" Then
                MsgBox(thongbaoloi)
            Else
                If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu xuất này không?", MsgBoxStyle.YesNo) Then
                    ' strcapnhatcu records the header as it was before deletion. The total comes
                    ' from the summary of GridView2 column 7, with commas turned into dots.
                    strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Nhân viên lập: " & clsdulieu.Laytendangnhap(manvlap) & "; Người bán: " & txtNguoiBan.Text & "; Nhà CC: " & txtTenNCC.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & Replace(CDbl(GridView2.Columns(7).SummaryItem.SummaryValue), ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
                    ' Each detail row appends its own segment. The bracket added after the loop
                    ' closes the list opened at the end of the header text.
                    For i = 0 To GridView2.RowCount - 1
                        mamh = GridView2.GetRowCellValue(i, "Mã MH")
                        dvt = GridView2.GetRowCellValue(i, "ĐVT")
                        solo = GridView2.GetRowCellValue(i, "Số lô")
                        hansudung = GridView2.GetRowCellValue(i, "Hạn dùng")
                        dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                        soluong = GridView2.GetRowCellValue(i, "SL")
                        thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                        km = Val(GridView2.GetRowCellValue(i, "KM"))

                        strcapnhatcu = strcapnhatcu & " -Mã hàng: " & mamh & "; Số lô: " & solo & "; Hạn dùng: " & hansudung & "; Số lương: " & soluong & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; KM: " & km
                    Next
                    strcapnhatcu = strcapnhatcu & "]"

                    Dim ngaylaps, thangs As String
                    ' ngays is rewritten as a zero-padded month/day/year string to match CONVERT
                    ' style 101 in the debt update. Day 5 of month 3 gives "03/05/" followed by
                    ' the four-digit year.
                    If ngays.Date.Day < 10 Then
                        ngaylaps = "0" & ngays.Date.Day
                    Else
                        ngaylaps = ngays.Date.Day
                    End If
                    If ngays.Date.Month < 10 Then
                        thangs = "0" & ngays.Date.Month
                    Else
                        thangs = ngays.Date.Month
                    End If
                    Dim ngays1 As String = thangs & "/" & ngaylaps & "/" & ngays.Date.Year

                    ' A deletion has no new state, so the new-value column of the log row is left
                    ' empty.
                    strcapnhatmoi = ""

                    ' The log row is inserted before any delete statement runs.
                    sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá phiếu nhập',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & strcapnhatmoi & "')"
                    clsdulieu.ExeCuteNonquery(sql)

                    ' Stock records are reversed and the detail rows in tbl_ctpNhap removed only
                    ' when ts_trukhohang is 1. Otherwise this handler touches neither.
                    If ts_trukhohang = 1 Then
                        XoaChiTiet(Val(txtID.Text), ts, ns)
                    End If

                    ' The header row is deleted only after XoaChiTiet has run. That method joins
                    ' this row to read vat, and with the header gone first its query would return
                    ' no lines, so no stock would be reversed.
                    sql = "delete tbl_phieunhap where id=" & Val(txtID.Text)
                    clsdulieu.ExeCuteNonquery(sql)

                    ' Clears every stock record whose counters are all zero, including tonthucte,
                    ' across all items and months.
                    sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
                    clsdulieu.ExeCuteNonquery(sql)

                    ' For debt receipts, the total is taken back from the supplier's day entry
                    ' matching ngays1 and from the summary for month ts and year ns, where both
                    ' psno and cuoiky fall. A total of 1500,5 is written as 1500.5. Rows left at
                    ' zero are then removed.
                    If nos = 1 Then
                        sql = "update tbl_ctcnmua set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngays1 & "' and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                        clsdulieu.ExeCuteNonquery(sql)
                        sql = "update tbl_congnomua set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where thang=" & ts & " and nam=" & ns & " and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                        clsdulieu.ExeCuteNonquery(sql)
                        sql = "delete tbl_ctcnmua where psno=0 and psco=0"
                        clsdulieu.ExeCuteNonquery(sql)
                        sql = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                        clsdulieu.ExeCuteNonquery(sql)
                    End If

                    MoButtonP(True, False, False, False, False, False)
                    MoButtonCT(False, False, False)
                    Call XoaTextP()
                    Call XoaTextCT()

                    ' The grid row is removed only after the database rows, and indext still
                    ' points at its old position.
                    GridView1.DeleteRow(indext)
                    GridView1.UpdateCurrentRow()

                    If GridView1.RowCount > 0 Then
                        ' If the last row was the one deleted, indext is pulled back by one. With
                        ' 3 rows and indext 2, the count drops to 2 and indext becomes 1.
                        If indext >= GridView1.RowCount Then
                            indext = indext - 1
                        End If

                        If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                            nos = 1
                        Else
                            nos = 0
                        End If

                        txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                        txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                        dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                        txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
                        txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
                        cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                        txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                        txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
                        cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
                        txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                        txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

                        idsua = txtID.Text
                        socts = txtSoPhieu.Text
                        ngays = dNgayLap.EditValue
                        mnccs = txtMaNCC.Text
                        tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                        ts = GridView1.GetRowCellValue(indext, "Tháng")
                        ns = GridView1.GetRowCellValue(indext, "Năm")
                        manv = GridView1.GetRowCellValue(indext, "Mã NV")
                        manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
                        truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                        vats = GridView1.GetRowCellValue(indext, "VAT")

                        MoButtonP(True, False, False, True, True, True)
                        LoadCTP(Val(txtID.Text))
                    Else
                        ' With no rows left, LoadCTP gets 0 instead of an ID.
                        LoadCTP(0)
                    End If

                    cmdMoi.Focus()
                End If
            End If
        End If
    End Sub


    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' A row is loaded only when the focused handle is non-negative and cmdMoi is enabled. The
        ' focused row becomes indext, so a later delete acts on the row the keyboard moved to.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtNguoiBan.Text = GridView1.GetRowCellValue(indext, "Người bán")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            txtMaNV.Text = GridView1.GetRowCellValue(indext, "Mã NV")
            cobVat.Text = GridView1.GetRowCellValue(indext, "VAT")
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongtien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")

            idsua = txtID.Text
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            mnccs = txtMaNCC.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            vats = GridView1.GetRowCellValue(indext, "VAT")

            MoButtonP(True, False, False, True, True, True)
            Call LoadCTP(Val(txtID.Text))
        End If
    End Sub

End Class
