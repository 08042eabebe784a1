Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the receipt in one of two modes set elsewhere: moi inserts a new tbl_phieunhap row,
    ''' and sua updates the row idsua loaded by LoadPhieu. Both write one tbl_ctpNhap row per
    ''' detail-grid row and, when enabled, post each line into tbl_tonkho. Both also write an audit
    ''' row to tbl_nhatky, recalculate supplier debt for credit receipts, and reload the list so the
    ''' snapshot fields match the saved row.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Dim sstr As String
        Dim ssmh As String
        Dim sdvt As String
        Dim slo As String
        Dim stempngayhd As String
        Dim stempngay As String
        Dim dsoluong As Double
        Dim ddongia As Double
        Dim dthanhtien As Double
        Dim tg As SqlClient.SqlDataReader
        Dim tgp As SqlClient.SqlDataReader
        Dim i As Integer
        Dim inkm As Integer
        Dim doanhso As Double
        Dim stempngay1 As String

        ' Validation runs first so a rejected receipt touches no table.
        If TextRongP() = True Then Exit Sub
        ' A receipt without detail lines is refused.
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If

        Dim mang As New ClsDuLieu
        Dim incno As Integer
        ' incno marks the newly chosen payment method as credit. It picks the variant of the
        ' header insert or update and decides whether CapNhatCongNo runs afterwards.
        If cobHTTT.Text = "Công nợ" Then
            incno = 1
        Else
            incno = 0
        End If
        Dim stengay As String
        Dim sthang As String
        'neu ngay < 10(vd: 8/10/12) thi nhan them so 0 phia truoc (080/10/12)
        If dNgayLap.DateTime.Day < 10 Then
            stengay = "0" & dNgayLap.DateTime.Day
        Else
            stengay = dNgayLap.DateTime.Day
        End If
        'neu thang < 10 thi them 0 phia truoc
        If dNgayLap.DateTime.Month < 10 Then
            sthang = "0" & dNgayLap.DateTime.Month
        Else
            sthang = dNgayLap.DateTime.Month
        End If
        ' stempngay is the chosen receipt date as MM/dd/yyyy followed by the current clock time,
        ' each part zero-padded. For example, day 5 of month 3 saved at 9:05:07 gives "03/05/"
        ' plus the year plus " 09:05:07". So ngaylap keeps the user's date but the time of the
        ' save.
        stempngay = sthang & "/" & stengay & "/" & dNgayLap.DateTime.Year

        'neu gio < 10 thi nhap them so 0 phia truoc
        Dim hienTai As Date = Date.Now
        If hienTai.Hour < 10 Then
            stempngay = stempngay & " 0" & hienTai.Hour
        Else
            stempngay = stempngay & " " & hienTai.Hour
        End If
        're kiem tra phut > 10 ko thi nhap phut vao
        If hienTai.Minute < 10 Then
            stempngay = stempngay & ":0" & hienTai.Minute
        Else
            stempngay = stempngay & ":" & hienTai.Minute
        End If
        're kiem tra giay > 10 ko thi nhap giay vao
        If hienTai.Second < 10 Then
            stempngay = stempngay & ":0" & hienTai.Second
        Else
            stempngay = stempngay & ":" & hienTai.Second
        End If
        If moi = True Then
            'kiển tra xem id bị trùng ko
            sstr = "select id from tbl_phieunhap where id=" & Val(txtID.Text)
            tg = mang.ExeCuteReader(sstr)
            ' A taken ID is replaced with the next free one and the save stops, so the user must
            ' press save again. The reader is closed on both branches before the next query.
            If tg.Read = True Then
                MsgBox("ID phiếu nhập bị trùng")
                txtID.Text = mang.NextIdNum("tbl_phieunhap", "id")
                tg.Close()
                Exit Sub
            Else
                tg.Close()
            End If


            ' The same check for Số phiếu, compared as Unicode text with single quotes doubled so
            ' the value stays inside the literal.
            sstr = "select sophieu from tbl_phieunhap where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
            tg = mang.ExeCuteReader(sstr)
            If tg.Read = True Then
                MsgBox("Số phiếu nhập bị trùng")
                txtSoPhieu.Text = mang.NextId("tbl_phieunhap", "sophieu", 7)
                tg.Close()
                Exit Sub
            Else
                tg.Close()
            End If

            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' doanhso starts as the footer sum of detail Thành tiền, the pre-VAT amount, and
            ' becomes the header tongtien. Later, inside the stock loop, it is reused for the
            ' average unit cost.
            doanhso = CDbl(GridView2.Columns(7).SummaryItem.SummaryValue)
            ' Positional insert, so values must follow tbl_phieunhap's column order. Numbers pass
            ' through Replace(",", ".") because converting a Double to text uses the current
            ' culture; for example, 1234,5 becomes 1234.5 for SQL. The two variants differ only in
            ' which trailing numeric slot before ghichu receives the VAT-inclusive total. The edit
            ' branch makes the same split, putting the total in conno for credit and in datra
            ' otherwise.
            If incno = 1 Then
                sstr = "insert into tbl_phieunhap values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & stempngay & "',N'" & Replace(txtNguoiBan.Text, "'", "''") & "',N'" & Replace(txtMaNCC.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & Replace(doanhso, ",", ".") & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "',0,0,0,0," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",N'" & Replace(txtGhichu.Text, "'", "''") & "'," & Val(cobVat.Text) & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",N'" & Replace(txtMaNV.Text, "'", "''") & "')"
            Else
                sstr = "insert into tbl_phieunhap values(" & Val(txtID.Text) & ",N'" & Replace(txtSoPhieu.Text, "'", "''") & "','" & stempngay & "',N'" & Replace(txtNguoiBan.Text, "'", "''") & "',N'" & Replace(txtMaNCC.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & Replace(doanhso, ",", ".") & "," & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "',0,0,0," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",0,N'" & Replace(txtGhichu.Text, "'", "''") & "'," & Val(cobVat.Text) & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ",N'" & Replace(txtMaNV.Text, "'", "''") & "')"
            End If
            mang.ExeCuteNonquery(sstr)
            ' Audit text for the new state. It opens a bracket that each detail line appends to
            ' and that is closed after the loop.
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Nhân viên lập: " & mang.Laytendangnhap(manvdn) & "; Người bán: " & txtNguoiBan.Text & "; Nhà CC: " & txtTenNCC.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & Replace(doanhso, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & ": VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có VAT: " & Replace(txtTongtien.EditValue, ",", ".") & "; Nhân viên Sell: " & mang.Laytendangnhap(txtMaNV.Text) & " ["

            'insert chi tiet
            For i = 0 To GridView2.RowCount - 1
                ssmh = GridView2.GetRowCellValue(i, "Mã MH")
                sdvt = GridView2.GetRowCellValue(i, "ĐVT")
                slo = GridView2.GetRowCellValue(i, "Số lô")
                stempngayhd = GridView2.GetRowCellValue(i, "Hạn dùng")
                ddongia = GridView2.GetRowCellValue(i, "Đơn giá")
                dsoluong = GridView2.GetRowCellValue(i, "SL")
                dthanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                inkm = Val(GridView2.GetRowCellValue(i, "KM"))
                ' stt is i + 1, so LoadCTP's ORDER BY ct.stt brings the lines back in grid order.
                sstr = "insert into tbl_ctpNhap values(" & Val(txtID.Text) & ",N'" & Replace(ssmh, "'", "''") & "',N'" & Replace(sdvt, "'", "''") & "',N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "'," & Replace(dsoluong, ",", ".") & "," & Replace(ddongia, ",", ".") & "," & Replace(dthanhtien, ",", ".") & "," & inkm & "," & i + 1 & ")"
                mang.ExeCuteNonquery(sstr)
                strcapnhatmoi = strcapnhatmoi & " -Mã hàng: " & ssmh & "; Số lô: " & slo & "; Hạn dùng: " & stempngayhd & "; Số lương: " & dsoluong & "; Đơn giá: " & ddongia & "; Thành tiền: " & dthanhtien & "; KM: " & inkm
                ' Stock posting happens only when ts_trukhohang is 1. The line's unit price and
                ' amount are first raised by the VAT percent, so stock is valued VAT-inclusive;
                ' for example, 100000 at VAT 10 becomes 110000.
                If ts_trukhohang = 1 Then
                    ddongia = ddongia + ddongia * Val(cobVat.EditValue) / 100
                    dthanhtien = dthanhtien + dthanhtien * Val(cobVat.EditValue) / 100
                    ' Average-cost mode keeps one stock row per item, lot, expiry, month and year,
                    ' whatever the price.
                    If ts_tinhgiabinhquan = 1 Then
                        sstr = "select id, toncuoi, dongia, tientoncuoi from tbl_tonkho where mamh=N'" & Replace(ssmh, "'", "''") & "' and solo=N'" & Replace(slo, "'", "''") & "' and handung=N'" & Replace(stempngayhd, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                        tgp = mang.ExeCuteReader(sstr)
                        If tgp.Read = True Then
                            ' With existing stock value, the new unit cost is (line amount +
                            ' tientoncuoi) / (quantity + toncuoi). For example, 5 units worth
                            ' 550000 added to 10 units worth 1000000 gives 1550000 / 15 ≈
                            ' 103333.33. With no stock value, the cost is simply line amount /
                            ' quantity.
                            If tgp.GetValue(3) > 0 Then
                                doanhso = (dthanhtien + tgp.GetValue(3)) / (dsoluong + tgp.GetValue(1))
                            Else
                                doanhso = dthanhtien / dsoluong
                            End If
                            ' The row id goes into the SQL text before the reader closes. The
                            ' update sets dongia and giatoncuoi to the new average, adds quantity
                            ' to nhap and toncuoi, adds the line amount to tiennhap, and adds
                            ' average × quantity to tientoncuoi.
                            sstr = "update tbl_tonkho set dongia=" & Replace(doanhso, ",", ".") & ", giatoncuoi=" & Replace(doanhso, ",", ".") & ", nhap=nhap+" & Replace(dsoluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(dthanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(dsoluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(doanhso * dsoluong, ",", ".") & " where id=" & tgp.GetValue(0)
                            tgp.Close()
                            mang.ExeCuteNonquery(sstr)
                        Else
                            tgp.Close()
                            ' With no stock row yet for this key and month, a new one is inserted.
                            ' Its cost is the VAT-inclusive unit price, and the line counts as
                            ' both its receipt and its closing balance.
                            doanhso = ddongia
                            sstr = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(ssmh, "'", "''") & "'," & Replace(doanhso, ",", ".") & ",N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "',0,0,0," & Replace(dsoluong, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0," & Replace(dsoluong, ",", ".") & "," & Replace(doanhso, ",", ".") & "," & Replace(doanhso * dsoluong, ",", ".") & ",0,0,0)"
                            mang.ExeCuteNonquery(sstr)
                        End If
                    Else
                        ' Without averaging, dongia is part of the match, so the same lot bought
                        ' at a different price gets its own stock row. A match just adds the
                        ' quantity and amount.
                        sstr = "select id from tbl_tonkho where mamh=N'" & Replace(ssmh, "'", "''") & "' and  dongia=" & Replace(ddongia, ",", ".") & " and solo=N'" & Replace(slo, "'", "''") & "' and handung=N'" & Replace(stempngayhd, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                        tgp = mang.ExeCuteReader(sstr)
                        If tgp.Read = True Then
                            sstr = "update tbl_tonkho set nhap=nhap+" & Replace(dsoluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(dthanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(dsoluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dthanhtien, ",", ".") & " where id=" & tgp.GetValue(0)
                            tgp.Close()
                            mang.ExeCuteNonquery(sstr)
                        Else
                            tgp.Close()
                            sstr = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(ssmh, "'", "''") & "'," & Replace(ddongia, ",", ".") & ",N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "',0,0,0," & Replace(dsoluong, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0," & Replace(dsoluong, ",", ".") & "," & Replace(ddongia, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0,0)"
                            mang.ExeCuteNonquery(sstr)
                        End If
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' A new receipt has no previous state, so the "before" text of the log row is empty.
            strcapnhatcu = ""
            ' Audit row holding the operation time, login name, action label and before/after
            ' text.
            sstr = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Thêm mới phiếu nhập',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            mang.ExeCuteNonquery(sstr)
            ' Credit receipts trigger a debt recalculation for the supplier and the receipt's
            ' month and year, after the header row exists.
            If incno = 1 Then
                CapNhatCongNo(txtMaNCC.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
            End If
            frmFlash.Close()
            Application.DoEvents()

            ' indext tells LoadPhieu which row to select. With descending order, the new receipt
            ' is row 0. Otherwise the old row count points one past the old last row; for example,
            ' 5 rows before saving makes indext 5, the last of 6 rows after reload. If the
            ' reloaded list is not one row longer, LoadPhieu's range check falls back to row 0.
            If ts_kieusort = "Giảm dần" Then
                indext = 0
            Else
                indext = GridView1.RowCount
            End If
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True)
            MoButtonCT(False, False, False)
            ' Reloading refreshes nos and the snapshot fields for the row now selected, which a
            ' later edit save relies on.
            LoadPhieu()
            MsgBox("Lưu thành công")
            moi = False
            cmdMoi.Focus()
        End If

        If sua = True Then
            'neu ngay < 10(vd: 8/10/12) thi nhan them so 0 phia truoc (080/10/12)
            If ngays.Date.Day < 10 Then
                stengay = "0" & ngays.Date.Day
            Else
                stengay = ngays.Date.Day
            End If
            'neu thang < 10 thi them 0 phia truoc
            If ngays.Date.Month < 10 Then
                sthang = "0" & ngays.Date.Month
            Else
                sthang = ngays.Date.Month
            End If
            stempngay1 = sthang & "/" & stengay & "/" & ngays.Date.Year

            ' Month and year must stay those of the stored receipt, ts and ns. Otherwise Undo
            ' restores the date editor and the save stops before any write.
            If ts <> dNgayLap.DateTime.Month Then
                MsgBox("Tháng lập phiếu nhập không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại")
                dNgayLap.Undo()
                dNgayLap.Refresh()
                Exit Sub
            ElseIf ns <> dNgayLap.DateTime.Year Then
                MsgBox("Năm lập phiếu nhập không được đổi sang năm khác khi mặt hàng trong hóa đơn đang tồn tại")
                dNgayLap.Undo()
                dNgayLap.Refresh()
                Exit Sub
            End If


            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()

            'xu ly kho hang
            If ts_trukhohang = 1 Then
                ' XoaChiTiet receives the stored month and year rather than the edited date. It
                ' runs only with stock posting on, and before the lines are written again below.
                XoaChiTiet(Val(txtID.Text), ts, ns)
            End If

            doanhso = CDbl(GridView2.Columns(7).SummaryItem.SummaryValue)
            If incno = 1 Then
                ' The header row idsua is updated in place with duyetsua reset to 0. The
                ' VAT-inclusive total goes into conno for credit or datra otherwise, and the other
                ' is set to 0.
                sstr = "update tbl_phieunhap set duyetsua=0, ngaylap='" & stempngay & "',tennguoiban=N'" & Replace(txtNguoiBan.Text, "'", "''") & "',mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',tongtien=" & Replace(doanhso, ",", ".") & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', datra=0, conno=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", vat=" & Val(cobVat.Text) & ", tienvat=" & Replace(CDbl(txtTienVat.EditValue), ",", ".") & ", tiencovat=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", manvsell=N'" & Replace(txtMaNV.Text, "'", "''") & "', thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & " where id=" & idsua
            Else
                sstr = "update tbl_phieunhap set duyetsua=0, ngaylap='" & stempngay & "',tennguoiban=N'" & Replace(txtNguoiBan.Text, "'", "''") & "',mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',tongtien=" & Replace(doanhso, ",", ".") & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', datra=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", conno=0, vat=" & Val(cobVat.Text) & ", tienvat=" & Replace(CDbl(txtTienVat.EditValue), ",", ".") & ", tiencovat=" & Replace(CDbl(txtTongtien.EditValue), ",", ".") & ", manvsell=N'" & Replace(txtMaNV.Text, "'", "''") & "', thang=" & dNgayLap.DateTime.Month & ",nam=" & dNgayLap.DateTime.Year & " where id=" & idsua
            End If
            mang.ExeCuteNonquery(sstr)
            ' The creator name in the log comes from the manvlap snapshot, not from the current
            ' login.
            strcapnhatmoi = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Nhân viên lập: " & mang.Laytendangnhap(manvlap) & "; Người bán: " & txtNguoiBan.Text & "; Nhà CC: " & txtTenNCC.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & Replace(doanhso, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & ": VAT: " & Val(cobVat.Text) & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có VAT: " & Replace(txtTongtien.EditValue, ",", ".") & "; Mã nhân viên Sell: " & txtMaNV.Text & " ["

            ' Lines are inserted and posted to stock exactly as for a new receipt. The month and
            ' year are unchanged, as checked above.
            For i = 0 To GridView2.RowCount - 1
                ssmh = GridView2.GetRowCellValue(i, "Mã MH")
                sdvt = GridView2.GetRowCellValue(i, "ĐVT")
                slo = GridView2.GetRowCellValue(i, "Số lô")
                stempngayhd = GridView2.GetRowCellValue(i, "Hạn dùng")
                ddongia = GridView2.GetRowCellValue(i, "Đơn giá")
                dsoluong = GridView2.GetRowCellValue(i, "SL")
                dthanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                inkm = Val(GridView2.GetRowCellValue(i, "KM"))
                sstr = "insert into tbl_ctpNhap values(" & Val(txtID.Text) & ",N'" & Replace(ssmh, "'", "''") & "',N'" & Replace(sdvt, "'", "''") & "',N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "'," & Replace(dsoluong, ",", ".") & "," & Replace(ddongia, ",", ".") & "," & Replace(dthanhtien, ",", ".") & "," & inkm & "," & i + 1 & ")"
                mang.ExeCuteNonquery(sstr)
                strcapnhatmoi = strcapnhatmoi & " -Mã hàng: " & ssmh & "; Số lô: " & slo & "; Hạn dùng: " & stempngayhd & "; Số lương: " & dsoluong & "; Đơn giá: " & ddongia & "; Thành tiền: " & dthanhtien & "; KM: " & inkm
                If ts_trukhohang = 1 Then
                    ddongia = ddongia + ddongia * Val(cobVat.EditValue) / 100
                    dthanhtien = dthanhtien + dthanhtien * Val(cobVat.EditValue) / 100
                    If ts_tinhgiabinhquan = 1 Then
                        sstr = "select id, toncuoi, dongia, tientoncuoi from tbl_tonkho where mamh=N'" & Replace(ssmh, "'", "''") & "' and solo=N'" & Replace(slo, "'", "''") & "' and handung=N'" & Replace(stempngayhd, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                        Dim tgpp As SqlClient.SqlDataReader = mang.ExeCuteReader(sstr)
                        If (tgpp.Read = True) Then
                            If tgpp.GetValue(3) > 0 Then
                                doanhso = (dthanhtien + tgpp.GetValue(3)) / (dsoluong + tgpp.GetValue(1))
                            Else
                                doanhso = dthanhtien / dsoluong
                            End If
                            sstr = "update tbl_tonkho set dongia=" & Replace(doanhso, ",", ".") & ", giatoncuoi=" & Replace(doanhso, ",", ".") & ", nhap=nhap+" & Replace(dsoluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(dthanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(dsoluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(doanhso * dsoluong, ",", ".") & " where id=" & tgpp.GetValue(0)
                            tgpp.Close()
                            mang.ExeCuteNonquery(sstr)
                        Else
                            tgpp.Close()
                            doanhso = ddongia
                            sstr = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(ssmh, "'", "''") & "'," & Replace(doanhso, ",", ".") & ",N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "',0,0,0," & Replace(dsoluong, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0," & Replace(dsoluong, ",", ".") & "," & Replace(doanhso, ",", ".") & "," & Replace(doanhso * dsoluong, ",", ".") & ",0,0,0)"
                            mang.ExeCuteNonquery(sstr)
                        End If
                    Else
                        sstr = "select id from tbl_tonkho where mamh=N'" & Replace(ssmh, "'", "''") & "' and  dongia=" & Replace(ddongia, ",", ".") & " and solo=N'" & Replace(slo, "'", "''") & "' and handung=N'" & Replace(stempngayhd, "'", "''") & "' and thang=" & dNgayLap.DateTime.Month & " and nam=" & dNgayLap.DateTime.Year
                        Dim tgpp As SqlClient.SqlDataReader = mang.ExeCuteReader(sstr)
                        If (tgpp.Read = True) Then
                            sstr = "update tbl_tonkho set nhap=nhap+" & Replace(dsoluong, ",", ".") & ",tiennhap=tiennhap+" & Replace(dthanhtien, ",", ".") & ",toncuoi=toncuoi+" & Replace(dsoluong, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dthanhtien, ",", ".") & " where id=" & tgpp.GetValue(0)
                            tgpp.Close()
                            mang.ExeCuteNonquery(sstr)
                        Else
                            tgpp.Close()
                            sstr = "insert into tbl_tonkho values(" & dNgayLap.DateTime.Month & "," & dNgayLap.DateTime.Year & ",N'" & Replace(ssmh, "'", "''") & "'," & Replace(ddongia, ",", ".") & ",N'" & Replace(slo, "'", "''") & "',N'" & Replace(stempngayhd, "'", "''") & "',0,0,0," & Replace(dsoluong, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0," & Replace(dsoluong, ",", ".") & "," & Replace(ddongia, ",", ".") & "," & Replace(dthanhtien, ",", ".") & ",0,0,0)"
                            mang.ExeCuteNonquery(sstr)
                        End If
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"

            ' strcapnhatcu supplies the "before" text. After logging, the new text replaces it, so
            ' a later update from this form logs it as the previous state.
            sstr = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật phiếu nhập',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            mang.ExeCuteNonquery(sstr)
            strcapnhatcu = strcapnhatmoi

            ' If the receipt was on credit when loaded, its old VAT-inclusive total tiennos is
            ' taken off two rows: the debt detail row for the old date and supplier, and the
            ' supplier's monthly row for ts and ns. The old supplier mnccs is used, so changing
            ' the supplier moves the debt away from it.
            If nos = 1 Then
                sstr = "update tbl_ctcnmua set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & stempngay1 & "' and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                mang.ExeCuteNonquery(sstr)
                sstr = "update tbl_congnomua set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where mancc=N'" & Replace(mnccs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                mang.ExeCuteNonquery(sstr)
                'xu ly xoa cac cong no = 0
                sstr = "delete tbl_ctcnmua where psno=0 and psco=0"
                ' These deletes are not limited to this supplier: any row whose counters are all
                ' zero is removed.
                mang.ExeCuteNonquery(sstr)
                sstr = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                mang.ExeCuteNonquery(sstr)
            End If
            ' The recalculation for the current supplier runs after the old amount was reversed.
            If incno = 1 Then
                CapNhatCongNo(txtMaNCC.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
            End If
            frmFlash.Close()
            Application.DoEvents()
            ' Leaves edit mode; suact is cleared along with sua.
            sua = False
            suact = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True)
            MoButtonCT(False, False, False)
            LoadPhieu()
            MsgBox("Sửa thành công")
            cmdMoi.Focus()
        End If

    End Sub
End Class
