Imports System.Data.SqlClient

Partial Public Class frmPhieuXuat
    Inherits Form

    ''' <summary>
    ''' Saves the slip shown on the form, either as a new slip when moi is True or as an edit of the
    ''' loaded slip when sua is True. Both flags are tested in separate If blocks rather than
    ''' ElseIf. The new path clears moi only at its very end.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As Object, e As EventArgs) Handles cmdLuu.Click
        Dim sql, sqlp, sqlct As String
        Dim i As Integer
        Dim dongia As Double
        Dim mm, dd, mmddyy As String
        Dim mapn, dvt, serial As String, sl_nhap, dg_nhap, ttien_nhap As Double
        Dim dv As Integer, km As Integer, id As Integer
        Dim doctaidata, docghidata As SqlDataReader
        Dim thang, ngay1, thang1 As String
        Dim tien As Double
        Dim loi As Boolean
        ' A True result from TextRongP stops the save before any query runs.
        loi = TextRongP()
        If loi = True Then Exit Sub
        ' A slip with no detail rows in GridView2 is never written, in either mode.
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If
        Dim tt As Integer
        Dim dulieu As New ClsDuLieu
        ' tt is 1 only when the payment text is exactly "Công nợ". It chooses which money slot
        ' receives the total and whether CapNhatCongNo runs after the save.
        If cobHTTT.Text = "Công nợ" Then
            tt = 1
        Else
            tt = 0
        End If
        If chkHuy.Checked = True Then
            xuathuy = 1
        Else
            xuathuy = 0
        End If
        ' Builds mmddyy as month/day/year with a two-digit day and month. The clock time is
        ' appended from Now, not from the picker. Example: a slip dated 5 March 2024 saved at
        ' 9:07:03 gives "03/05/2024 09:07:03".
        If dNgayLap.DateTime.Day < 10 Then
            dd = "0" & dNgayLap.DateTime.Day
        Else
            dd = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            mm = "0" & dNgayLap.DateTime.Month
        Else
            mm = dNgayLap.DateTime.Month
        End If
        Dim dmy As String() = {mm, "/", dd, "/", dNgayLap.DateTime.Year}
        mmddyy = String.Concat(dmy)
        Dim hientai As Date = Now
        If hientai.Hour < 10 Then
            mmddyy = mmddyy & " 0" & hientai.Hour
        Else
            mmddyy = mmddyy & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            mmddyy = mmddyy & ":0" & hientai.Minute
        Else
            mmddyy = mmddyy & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            mmddyy = mmddyy & ":0" & hientai.Second
        Else
            mmddyy = mmddyy & ":" & hientai.Second
        End If

        ' Before inserting, the ID and then the slip number are checked for duplicates. On a
        ' match, the box is refilled from NextIdNum or NextId and the save stops. Nothing is
        ' written until Save is pressed again.
        If moi = True Then
            sql = "select id from tbl_phieuxuat where id=" & Val(txtID.Text)
            doctaidata = dulieu.ExeCuteReader(sql)
            If doctaidata.Read = True Then
                MsgBox("ID phiếu xuất bị trùng")
                txtID.Text = dulieu.NextIdNum("tbl_phieuxuat", "id")
                doctaidata.Close()
                Exit Sub
            End If
            doctaidata.Close()
            sql = "select sophieu from tbl_phieuxuat where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            docghidata = dulieu.ExeCuteReader(sql)
            If docghidata.Read = True Then
                MsgBox("Số phiếu xuất bị trùng")
                txtSoPhieu.Text = dulieu.NextId("tbl_phieuxuat", "sophieu", 5)
                docghidata.Close()
                Exit Sub
            End If
            docghidata.Close()
            ' The flash form is shown, and DoEvents lets it paint before the long run of
            ' statements that follows.
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()

            ' The header total is the summary of GridView2 column index 7, taken by position.
            ' Reordering that grid's columns changes what is stored.
            tien = Me.GridView2.Columns.Item(7).SummaryItem.SummaryValue
            ' The two inserts differ only in where the total lands. For "Công nợ" it fills the
            ' 16th value after four zeros. Otherwise it fills the 15th, followed by a 0. Replace
            ' turns a decimal comma into a point, so 1234,5 is written as 1234.5.
            If tt = 1 Then
                sqlp = "insert into tbl_phieuxuat values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & mmddyy & "',N'" & Replace(txtNguoiMua.Text, "'", "''") & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & Replace(tien, ",", ".") & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "'," & chkHuy.CheckState & ",0,0,0,0," & Replace(tien, ",", ".") & ",N'" & Replace(txtGhichu.Text, "'", "''") & "'," & Val(cobVat.Text) & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",N'" & Replace(txtMaNV.Text, "'", "''") & "')"
            Else
                sqlp = "insert into tbl_phieuxuat values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & mmddyy & "',N'" & Replace(txtNguoiMua.Text, "'", "''") & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & Replace(tien, ",", ".") & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "'," & chkHuy.CheckState & ",0,0,0," & Replace(tien, ",", ".") & ",0,N'" & Replace(txtGhichu.Text, "'", "''") & "'," & Val(cobVat.Text) & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",N'" & Replace(txtMaNV.Text, "'", "''") & "')"
            End If
            dulieu.ExeCuteNonquery(sqlp)
            ' The log text opens a bracket here. Each detail line is appended inside the loop, and
            ' the bracket is closed after the loop.
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & mmddyy & "; Người mua: " & txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Nhân viên lập: " & dulieu.Laytendangnhap(manvdn) & "; Tổng tiền: " & Replace(tien, ",", ".") & "; Xuất huỷ: " & chkHuy.CheckState & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & "; VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có vat: " & Replace(txtTongtien.EditValue, ",", ".") & "; Nhân viên sell: " & dulieu.Laytendangnhap(txtMaNV.Text) & " ["


            For i = 0 To GridView2.RowCount - 1
                mapn = GridView2.GetRowCellValue(i, "Mã MH")
                dvt = GridView2.GetRowCellValue(i, "ĐVT")
                serial = GridView2.GetRowCellValue(i, "Serial")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                sl_nhap = GridView2.GetRowCellValue(i, "SL")
                tien = GridView2.GetRowCellValue(i, "Thành tiền")
                dg_nhap = dongia
                ttien_nhap = tien
                id = Val(GridView2.GetRowCellValue(i, "ID"))
                dv = Val(GridView2.GetRowCellValue(i, "DV"))
                km = Val(GridView2.GetRowCellValue(i, "KM"))
                ' A row with KM equal to 1 keeps its unit price but stores an amount of 0.
                ' Example: 2 units at 100000 are saved with an amount of 0.
                If GridView2.GetRowCellValue(i, "KM") = 1 Then
                    ttien_nhap = 0
                End If

                'Chi tiết phiếu xuất
                sqlct = "insert into tbl_ctpXuat values(" & Val(txtID.Text) & ",N'" & Replace(mapn, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(serial, "'", "''") & "'," & Replace(sl_nhap, ",", ".") & "," & Replace(dg_nhap, ",", ".") & "," & Replace(ttien_nhap, ",", ".") & "," & dv & "," & km & "," & id & "," & i + 1 & ")"
                dulieu.ExeCuteNonquery(sqlct)
                strcapnhatmoi = strcapnhatmoi & " -Mã hàng: " & mapn & " Serial: " & serial & "; Số lượng: " & sl_nhap & "; Đơn giá: " & dg_nhap & "; Thành tiền: " & ttien_nhap & "; DV: " & dv & "; KM: " & km & "; ID: " & id
                ' Stock changes only when ts_trukhohang is 1 and the row's DV is 0. The amount is
                ' first raised by the VAT rate, after it has already gone into the log. Example:
                ' 200000 at rate 10 adds 220000 to tienxuat.
                If ts_trukhohang = 1 Then
                    dg_nhap = dg_nhap + dg_nhap * Val(cobVat.EditValue) / 100
                    ttien_nhap = ttien_nhap + ttien_nhap * Val(cobVat.EditValue) / 100
                    If dv = 0 Then
                        ' For the stock row whose id came from the grid, quantity moves out of
                        ' choxuat and toncuoi and into xuat. tientoncuoi drops by giatoncuoi times
                        ' the quantity. Example: 3 units at 50000 take 150000 off.
                        sql = "update tbl_tonkho set choxuat=choxuat-" & Replace(sl_nhap, ",", ".") & ", xuat=xuat+" & Replace(sl_nhap, ",", ".") & ", tienxuat=tienxuat+" & Replace(ttien_nhap, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl_nhap, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(sl_nhap, ",", ".") & ") where id=" & id
                        dulieu.ExeCuteNonquery(sql)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' A new slip has no previous state, so the log's old-value column is written empty.
            strcapnhatcu = ""
            sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Lập mới phiếu xuất',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            dulieu.ExeCuteNonquery(sql)
            ' Customer debt is recalculated only for credit slips, after the header, details and
            ' log are written.
            If tt = 1 Then
                CapNhatCongNo(txtMaKH.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
            End If
            frmFlash.Close()
            Application.DoEvents()
            ' indext is set before LoadPhieu refreshes the list: 0 when the sort is "Giảm dần",
            ' otherwise the list's row count before reloading.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            ' Leaving new mode locks the inputs, clears the detail entry boxes and resets both
            ' button groups before the list is reloaded.
            moi = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True, False)
            MoButtonCT(False, False, False)
            LoadPhieu()
            MsgBox("Lưu thành công")
            cmdMoi.Focus()
        End If
        If sua = True Then
            ' thang is the slip's date as loaded (ngays), formatted as mm/dd/yyyy to match CONVERT
            ' style 101 in the debt query below. Example: 5 March 2024 becomes "03/05/2024".
            If ngays.Date.Day < 10 Then
                ngay1 = "0" & ngays.Date.Day
            Else
                ngay1 = ngays.Date.Day
            End If
            If ngays.Date.Month < 10 Then
                thang1 = "0" & ngays.Date.Month
            Else
                thang1 = ngays.Date.Month
            End If
            Dim tx As String() = {thang1, "/", ngay1, "/", ngays.Date.Year}
            thang = String.Concat(tx)
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' The old details are removed, after the pending stock quantities when ts_trukhohang
            ' is 1. Every grid row is then inserted again, so the grid fully replaces the stored
            ' lines.
            If ts_trukhohang = 1 Then
                XoaXuatTam(Val(txtID.Text))
            End If
            XoaChiTiet(Val(txtID.Text))
            tien = Me.GridView2.Columns.Item(7).SummaryItem.SummaryValue
            If tt = 1 Then
                ' The header is found by idsua, the ID as loaded. The slip number is not changed.
                ' Credit sets datra to 0 and conno to the total; any other method sets datra to
                ' the total and conno to 0.
                sqlp = "update tbl_phieuxuat set ngaylap='" & mmddyy & "',tennguoimua=N'" & Replace(txtNguoiMua.Text, "'", "''") & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',xuathuy=" & chkHuy.CheckState & ",tongtien=" & Replace(tien, ",", ".") & ", datra=0, conno=" & Replace(tien, ",", ".") & ", thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', vat=" & Val(cobVat.Text) & ", tienvat=" & Replace(CDbl(txtTienVat.EditValue), ",", ".") & ", tiencovat=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", manvsell=N'" & Replace(txtMaNV.Text, "'", "''") & "' where id=" & idsua
            Else
                sqlp = "update tbl_phieuxuat set ngaylap='" & mmddyy & "',tennguoimua=N'" & Replace(txtNguoiMua.Text, "'", "''") & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',xuathuy=" & chkHuy.CheckState & ",tongtien=" & Replace(tien, ",", ".") & ", datra=" & Replace(tien, ",", ".") & ", conno=0, thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', vat=" & Val(cobVat.Text) & ", tienvat=" & Replace(CDbl(txtTienVat.EditValue), ",", ".") & ", tiencovat=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", manvsell=N'" & Replace(txtMaNV.Text, "'", "''") & "' where id=" & idsua
            End If
            dulieu.ExeCuteNonquery(sqlp)
            ' The log names manvlap, the slip's creator as loaded, rather than the current login.
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & mmddyy & "; Người mua: " & txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Nhân viên lập: " & dulieu.Laytendangnhap(manvlap) & "; Tổng tiền: " & Replace(tien, ",", ".") & "; Xuất huỷ: " & chkHuy.CheckState & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & "; VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có vat: " & Replace(txtTongtien.EditValue, ",", ".") & "; Nhân viên sell: " & dulieu.Laytendangnhap(txtMaNV.Text) & " ["
            For i = 0 To GridView2.RowCount - 1
                mapn = GridView2.GetRowCellValue(i, "Mã MH")
                dvt = GridView2.GetRowCellValue(i, "ĐVT")
                serial = GridView2.GetRowCellValue(i, "Serial")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                sl_nhap = GridView2.GetRowCellValue(i, "SL")
                tien = GridView2.GetRowCellValue(i, "Thành tiền")
                dg_nhap = dongia
                ttien_nhap = tien
                id = Val(GridView2.GetRowCellValue(i, "ID"))
                dv = Val(GridView2.GetRowCellValue(i, "DV"))
                km = Val(GridView2.GetRowCellValue(i, "KM"))
                If GridView2.GetRowCellValue(i, "KM") = 1 Then
                    ttien_nhap = 0
                End If
                'Chi tiết phiếu xuất
                sqlct = "insert into tbl_ctpXuat values(" & Val(txtID.Text) & ",N'" & Replace(mapn, "'", "''") & "',N'" & Replace(dvt, "'", "''") & "',N'" & Replace(serial, "'", "''") & "'," & Replace(sl_nhap, ",", ".") & "," & Replace(dg_nhap, ",", ".") & "," & Replace(ttien_nhap, ",", ".") & "," & dv & "," & km & "," & id & "," & i + 1 & ")"
                dulieu.ExeCuteNonquery(sqlct)
                strcapnhatmoi = strcapnhatmoi & " -Mã hàng: " & mapn & " Serial: " & serial & "; Số lượng: " & sl_nhap & "; Đơn giá: " & dg_nhap & "; Thành tiền: " & ttien_nhap & "; DV: " & dv & "; KM: " & km & "; ID: " & id
                If ts_trukhohang = 1 Then
                    dg_nhap = dg_nhap + dg_nhap * Val(cobVat.EditValue) / 100
                    ttien_nhap = ttien_nhap + ttien_nhap * Val(cobVat.EditValue) / 100
                    If dv = 0 Then
                        sql = "update tbl_tonkho set choxuat=choxuat-" & Replace(sl_nhap, ",", ".") & ", xuat=xuat+" & Replace(sl_nhap, ",", ".") & ", tienxuat=tienxuat+" & Replace(ttien_nhap, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl_nhap, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(sl_nhap, ",", ".") & ") where id=" & id
                        dulieu.ExeCuteNonquery(sql)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' The old-value column takes strcapnhatcu as it stands. strcapnhatcu is then set to
            ' the new text, so a later save of this slip logs this one as its previous state.
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật phiếu xuất',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            dulieu.ExeCuteNonquery(sql)
            strcapnhatcu = strcapnhatmoi

            ' When the slip was on credit as loaded (nos is 1), its loaded total tiennos is taken
            ' off the customer's detail debt row for the loaded date, and off the monthly summary
            ' for ts and ns.
            If nos = 1 Then
                sql = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & thang & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                dulieu.ExeCuteNonquery(sql)
                ' ts and ns hold the row's stored month and year, or the month and year shown when
                ' the date box last got focus. Example: with tiennos at 500000, psno and cuoiky
                ' each fall by 500000.
                sql = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                dulieu.ExeCuteNonquery(sql)
                ' These two deletes have no customer filter. They remove every row in these tables
                ' whose listed amounts are all 0.
                sql = "delete tbl_ctcnban where psno=0 and psco=0"
                dulieu.ExeCuteNonquery(sql)
                sql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                dulieu.ExeCuteNonquery(sql)
            End If

            ' The debt is recalculated from the new data only after the old amount has been
            ' subtracted above.
            If tt = 1 Then
                CapNhatCongNo(txtMaKH.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
            End If
            frmFlash.Close()
            Application.DoEvents()
            ' Both edit flags are cleared, so a following Save click runs neither path until a
            ' mode is set again.
            sua = False
            suact = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True, False)
            MoButtonCT(False, False, False)
            LoadPhieu()
            MsgBox("Sửa thành công")
            cmdMoi.Focus()
        End If
    End Sub
End Class
