Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.ServiceModel

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving takes one of two separate branches: moi inserts a new invoice, and sua rewrites the
    ''' one loaded from the list. Each branch writes the header, writes every grid line, optionally
    ''' deducts stock, logs the change and then updates customer debt. When TextRongP returns True,
    ''' or when the grid has no lines, nothing is written.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRongP() = True Then Exit Sub
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim duLieu As New ClsDuLieu
        Dim s, mahang, donvitinh As String
        Dim dongia, soluong, thanhtien As Double
        Dim dv, km, ma As Integer
        Dim ngay, thang As String
        Dim tienchuav As Double
        Dim ngayhd As String
        Dim ngaysuangay As String
        Dim thangsua As String
        Dim congno As Integer
        ' congno is 1 only when the payment text is exactly "Công nợ". It decides whether
        ' CapNhatCongNo runs after the save, and it becomes nos for the next edit.
        If cobHTTT.Text = "Công nợ" Then congno = 1 Else congno = 0

        ' Day and month are zero-padded so that ngayhd reads month/day/year. For example, day 5 of
        ' month 3 gives "03/05/" followed by the year, and that text goes straight into the SQL
        ' date literal.
        If DateAndTime.Day(dNgayHD.DateTime) < 10 Then
            ngay = "0" & DateAndTime.Day(dNgayHD.DateTime)
        Else
            ngay = DateAndTime.Day(dNgayHD.DateTime)
        End If

        If Month(dNgayHD.DateTime) < 10 Then
            thang = "0" & Month(dNgayHD.DateTime)
        Else
            thang = Month(dNgayHD.DateTime)
        End If

        ngayhd = thang & "/" & ngay & "/" & Year(dNgayHD.DateTime)
        If moi = True Then
            ' A taken ID is not overwritten. txtID gets the next free id from NextIdNum and the
            ' method exits, so the user has to press Save again.
            Dim str As String = "select id from tbl_hoadonxuat where id=" & Val(txtID.Text)
            Dim dt As SqlDataReader = duLieu.ExeCuteReader(str)
            If dt.Read = True Then
                MsgBox("ID hoá đơn xuất bị trùng", MsgBoxStyle.OkOnly)
                txtID.Text = duLieu.NextIdNum("tbl_hoadonxuat", "id")
                dt.Close()
                Exit Sub
            End If
            dt.Close()

            ' The pair of invoice number and symbol must be unique. Quotes are doubled so the text
            ' stays inside its N'...' literal.
            str = "select id from tbl_hoadonxuat where sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "' and khhd=N'" & Replace(txtKHHD.Text, "'", "''") & "'"
            Dim dt1 As SqlDataReader = duLieu.ExeCuteReader(str)
            If dt1.Read = True Then
                MsgBox("Hoá đơn trùng số và ký hiệu", MsgBoxStyle.OkOnly)
                txtKHHD.Focus()
                dt1.Close()
                Exit Sub
            End If
            dt1.Close()
            ' frmFlash shows nhanflash, and DoEvents lets it paint before the blocking database
            ' calls. It is closed again at 96.
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' The pre-VAT total is the footer summary of grid column index 5, not a text box. This
            ' branch does not round it, while the edit branch at 148 does.
            tienchuav = GridView2.Columns(5).SummaryItem.SummaryValue
            ' The values are listed in tbl_hoadonxuat column order with no column list, so their
            ' order must match the table. Replace turns a decimal comma into a point for SQL; for
            ' example, 1234,5 becomes 1234.5.
            s = "insert into tbl_hoadonxuat values(" & Val(txtID.Text) & ",N'" & Replace(txtSoHD.Text, "'", "''") & "',N'" & Replace(txtKHHD.Text, "'", "''") & "','" & ngayhd & "',N'" & Replace(txtNguoiMua.Text, "'", "''") & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & Val(txtVat.EditValue) & "," & Replace(tienchuav, ",", ".") & "," & Replace(txtTienVat.EditValue, ",", ".") & "," & Replace(txtTongTien.EditValue, ",", ".") & "," & Month(dNgayHD.DateTime) & "," & Year(dNgayHD.DateTime) & ",N'" & manvdn & "',0,N'" & Replace(txtGhichu.Text, "'", "''") & "')"
            duLieu.ExeCuteNonquery(s)
            ' strcapnhatmoi collects the after-state for tbl_nhatky. Apostrophes are doubled here
            ' because the text is later embedded in the quoted insert at 93.
            strcapnhatmoi = "Số HĐ: " & Replace(txtSoHD.Text, "'", "''") & "; Ngày HĐ: " & Replace(dNgayHD.Text, "'", "''") & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & Replace(txtTenKH.Text, "'", "''") & "; HTTT: " & Replace(cobHTTT.Text, "'", "''") & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(tienchuav, ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Tháng: " & Month(dNgayHD.DateTime) & "; Năm: " & Year(dNgayHD.DateTime) & "; Ghi chú: " & Replace(txtGhichu.Text, "'", "''") & " ["
            For i As Integer = 0 To GridView2.RowCount - 1
                mahang = GridView2.GetRowCellValue(i, "Mã MH")
                donvitinh = GridView2.GetRowCellValue(i, "ĐVT")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                soluong = GridView2.GetRowCellValue(i, "SL")
                thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                ma = Val(GridView2.GetRowCellValue(i, "ID"))
                dv = Val(GridView2.GetRowCellValue(i, "DV"))
                km = Val(GridView2.GetRowCellValue(i, "KM"))
                ' Each grid row becomes one tbl_cthdXuat row under the invoice id. The last value,
                ' i + 1, is a 1-based line order, and ma is the tbl_tonkhohd row id held in the
                ' grid's ID column.
                s = "insert into tbl_cthdXuat values(" & Val(txtID.Text) & ",N'" & Replace(mahang, "'", "''") & "',N'" & Replace(donvitinh, "'", "''") & "'," & Replace(soluong, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & dv & "," & km & "," & ma & "," & i + 1 & ")"
                duLieu.ExeCuteNonquery(s)
                strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & Replace(mahang, "'", "''") & "; SL: " & soluong & "; ĐƠn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & dv & "; KM: " & km & "; ID: " & ma
                ' Stock moves only when ts_trukhohd is 1 and the line's DV is 0. The row id=ma
                ' loses the quantity from choxuat and toncuoi and gains it in xuat. tientoncuoi
                ' falls by giatoncuoi times the quantity.
                If ts_trukhohd = 1 Then
                    If dv = 0 Then
                        ' tienxuat receives the amount including VAT; for example, 100 at VAT 10
                        ' becomes 110. thanhtien is changed only after it was inserted and logged,
                        ' so the detail row keeps the pre-VAT amount.
                        thanhtien = thanhtien + (thanhtien * (Val(txtVat.EditValue) / 100))
                        s = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(soluong, ",", ".") & ", xuat=xuat+" & Replace(soluong, ",", ".") & ", tienxuat=tienxuat+" & Replace(thanhtien, ",", ".") & ", toncuoi=toncuoi-" & Replace(soluong, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(soluong, ",", ".") & ") where id=" & ma
                        duLieu.ExeCuteNonquery(s)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' A new invoice has no before-state, so the log row's old-value column is empty.
            strcapnhatcu = ""
            s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Lập mới hoá đơn xuất',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
            duLieu.ExeCuteNonquery(s)
            If congno = 1 Then CapNhatCongNo(txtMaKH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
            frmFlash.Close()
            Application.DoEvents()
            ' These shared variables now describe the invoice just saved, the same set
            ' GridView1_RowClick loads. A following edit or delete reverses debt from them.
            ts = dNgayHD.DateTime.Month
            ns = dNgayHD.DateTime.Year
            nos = congno
            ' tiennos is the rounded pre-VAT summary. The edit branch subtracts exactly this
            ' amount from debt at 178 and 180.
            tiennos = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
            makhs = txtMaKH.Text
            ngays = dNgayHD.EditValue
            idsua = txtID.Text
            socts = txtSoHD.Text
            manv = manvdn
            indext = 0
            LoadPhieu()
            MsgBox("Lưu thành công", MsgBoxStyle.OkOnly)
            ' Leaving new mode locks the fields and resets the buttons, so the next click starts
            ' from cmdMoi.
            moi = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True, False)
            MoButtonCT(False, False, False)
            cmdMoi.Focus()
        End If

        If sua = True Then
            ' ngays is the invoice date from before the edit. It is padded to mm/dd/yyyy so that
            ' it matches CONVERT(VARCHAR(10), ngayps, 101) at 178.
            If ngays.Date.Day < 10 Then
                ngaysuangay = "0" & ngays.Date.Day
            Else
                ngaysuangay = ngays.Date.Day
            End If

            If ngays.Date.Month < 10 Then
                thangsua = "0" & ngays.Date.Month
            Else
                thangsua = ngays.Date.Month
            End If

            Dim ngaysualai As String = thangsua & "/" & ngaysuangay & "/" & ngays.Date.Year
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()
            ' A clash counts only against a pair different from the original socts/kyhieus. For
            ' example, if the invoice keeps number 12 and symbol AA, the parenthesised test is
            ' false and the invoice does not find itself.
            Dim strtd As String = "select id from tbl_hoadonxuat where sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "' and khhd=N'" & Replace(txtKHHD.Text, "'", "''") & "' and (sohd<>N'" & Replace(socts, "'", "''") & "' or khhd<>N'" & Replace(kyhieus, "'", "''") & "')"
            Dim dtkt As SqlDataReader = duLieu.ExeCuteReader(strtd)
            If dtkt.Read = True Then
                MsgBox("Hoá đơn trùng số và ký hiệu", MsgBoxStyle.OkOnly)
                txtKHHD.Focus()
                dtkt.Close()
                ' frmFlash was already shown before this check, so the early exit must close it.
                frmFlash.Close()
                Exit Sub
            End If
            dtkt.Close()
            ' Both calls run before the header update and before every grid line is inserted again
            ' under the same id below.
            If ts_trukhohd = 1 Then XoaXuatTam(Val(txtID.Text))
            XoaChiTiet(Val(txtID.Text))
            tienchuav = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
            ' The row is found by idsua, set when the invoice was picked in the list, rather than
            ' by txtID.
            s = "update tbl_hoadonxuat set sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "', khhd=N'" & Replace(txtKHHD.Text, "'", "''") & "', ngayhd='" & ngayhd & "',tennguoimua=N'" & Replace(txtNguoiMua.Text, "'", "''") & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',vat=" & Val(txtVat.EditValue) & ",tienchuav=" & Replace(tienchuav, ",", ".") & ",tienv=" & Replace(txtTienVat.EditValue, ",", ".") & ",tiencov=" & Replace(txtTongTien.EditValue, ",", ".") & ", thang=" & Month(dNgayHD.DateTime) & ",nam=" & Year(dNgayHD.DateTime) & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "' where id=" & Val(idsua)
            duLieu.ExeCuteNonquery(s)
            strcapnhatmoi = "Số HĐ: " & Replace(txtSoHD.Text, "'", "''") & "; Ngày HĐ: " & Replace(dNgayHD.Text, "'", "''") & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & Replace(txtTenKH.Text, "'", "''") & "; HTTT: " & Replace(cobHTTT.Text, "'", "''") & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(tienchuav, ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Tháng: " & Month(dNgayHD.DateTime) & "; Năm: " & Year(dNgayHD.DateTime) & "; Ghi chú: " & Replace(txtGhichu.Text, "'", "''") & " ["
            For i As Integer = 0 To GridView2.RowCount - 1
                mahang = GridView2.GetRowCellValue(i, "Mã MH")
                donvitinh = GridView2.GetRowCellValue(i, "ĐVT")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                soluong = GridView2.GetRowCellValue(i, "SL")
                thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
                ma = Val(GridView2.GetRowCellValue(i, "ID"))
                dv = Val(GridView2.GetRowCellValue(i, "DV"))
                km = Val(GridView2.GetRowCellValue(i, "KM"))
                s = "insert into tbl_cthdXuat values(" & Val(txtID.Text) & ",N'" & Replace(mahang, "'", "''") & "',N'" & Replace(donvitinh, "'", "''") & "'," & Replace(soluong, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(thanhtien, ",", ".") & "," & dv & "," & km & "," & ma & "," & i + 1 & ")"
                duLieu.ExeCuteNonquery(s)
                strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & Replace(mahang, "'", "''") & "; SL: " & soluong & "; ĐƠn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & dv & "; KM: " & km & "; ID: " & ma
                If ts_trukhohd = 1 Then
                    If dv = 0 Then
                        thanhtien = thanhtien + (thanhtien * (Val(txtVat.EditValue) / 100))
                        s = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(soluong, ",", ".") & ", xuat=xuat+" & Replace(soluong, ",", ".") & ", tienxuat=tienxuat+" & Replace(thanhtien, ",", ".") & ", toncuoi=toncuoi-" & Replace(soluong, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(soluong, ",", ".") & ") where id=" & ma
                        duLieu.ExeCuteNonquery(s)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            ' strcapnhatcu holds the previous state. Copying the new text into it afterwards makes
            ' a second edit log this one as its before-state.
            s = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Cập nhật hoá đơn xuất',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
            duLieu.ExeCuteNonquery(s)
            strcapnhatcu = strcapnhatmoi

            ' Old debt is removed with the values from before the edit: the daily tbl_ctcnban row
            ' for the old date and customer, and the monthly tbl_congnoban row for ts/ns. For
            ' example, an old 500 is subtracted first, then CapNhatCongNo runs at 187 for the new
            ' figures.
            If nos = 1 Then
                s = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngaysualai & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                duLieu.ExeCuteNonquery(s)
                s = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                duLieu.ExeCuteNonquery(s)
                ' These two deletes drop every all-zero debt row, for any customer, not just this
                ' invoice's customer.
                s = "delete tbl_ctcnban where psno=0 and psco=0"
                duLieu.ExeCuteNonquery(s)
                s = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                duLieu.ExeCuteNonquery(s)
            End If
            If congno = 1 Then CapNhatCongNo(txtMaKH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
            frmFlash.Close()
            Application.DoEvents()
            ' The snapshot is refreshed, so editing again reverses the amounts just saved, not the
            ' original ones.
            ts = dNgayHD.DateTime.Month
            ns = dNgayHD.DateTime.Year
            nos = congno
            tiennos = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
            makhs = txtMaKH.Text
            ngays = dNgayHD.EditValue
            idsua = txtID.Text
            socts = txtSoHD.Text
            manv = manvdn
            LoadPhieu()
            MsgBox("Sửa thành công", MsgBoxStyle.OkOnly)
            sua = False
            ' suact is cleared together with sua, so no edit mode survives a successful save.
            suact = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True, False)
            MoButtonCT(False, False, False)
            cmdMoi.Focus()
        End If
    End Sub
End Class
