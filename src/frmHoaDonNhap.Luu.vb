Imports System.Data.SqlClient

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        Dim mhang As String
        Dim dvt As String
        Dim dongia As Double, tdg As Double
        Dim no As Integer, km As Integer
        Dim ngayhd As String
        Dim sl As Double
        Dim ngaynhap As String
        Dim sql As String
        Dim dt As Double, tdt As Double
        Dim rd As SqlDataReader, rd1 As SqlDataReader, rd44 As SqlDataReader
        Dim ngay As String, thang As String
        ' When TextRongP returns True, the handler does nothing more and nothing is written.
        If TextRongP() = True Then


        ElseIf GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu", vbOKOnly)
        Else
            Dim cn As New ClsDuLieu


            ' no is 1 only when the payment method text matches the debt option exactly. Later it
            ' decides whether CapNhatCongNo runs and is stored in nos for the next edit.
            If cobHTTT.Text = "Công nợ" Then
                no = 1
            Else
                no = 0
            End If

            ' Dates are built by hand as month/day/year with two-digit day and month. For example,
            ' day 5 of month 3 gives "03/05/" followed by the year. They go into the SQL as quoted
            ' literals in that order.
            If dNgayHD.DateTime.Day < 10 Then
                ngay = "0" & dNgayHD.DateTime.Day
            Else
                ngay = dNgayHD.DateTime.Day
            End If
            If dNgayHD.DateTime.Month < 10 Then
                thang = "0" & dNgayHD.DateTime.Month
            Else
                thang = dNgayHD.DateTime.Month
            End If
            ngayhd = thang & "/" & ngay & "/" & dNgayHD.DateTime.Year
            If dNgayNhap.DateTime.Day < 10 Then
                ngay = "0" & dNgayNhap.DateTime.Day
            Else
                ngay = dNgayNhap.DateTime.Day
            End If
            If dNgayNhap.DateTime.Month < 10 Then
                thang = "0" & dNgayNhap.DateTime.Month
            Else
                thang = dNgayNhap.DateTime.Month
            End If
            ngaynhap = thang & "/" & ngay & "/" & dNgayNhap.DateTime.Year
            ' New-invoice branch. It runs two duplicate checks and then writes the header, the
            ' detail lines, the stock rows, the log and the debt.
            If moi = True Then
                ' Val keeps only the leading number of txtID. On a clash, txtID gets the next free
                ' id from NextIdNum and the save stops, so the user must press Save again.
                sql = "select id from tbl_hoadonnhap where id=" & Val(txtID.Text)
                rd = cn.ExeCuteReader(sql)
                If rd.Read = True Then
                    MsgBox("ID hóa đơn bị trùng")
                    txtID.Text = cn.NextIdNum("tbl_hoadonnhap", "id")
                    rd.Close()
                    Exit Sub
                End If
                rd.Close()
                ' The invoice number and symbol must be unique as a pair. Single quotes are
                ' doubled so the typed text stays inside the N'' literal.
                sql = "select sohd,khhd from tbl_hoadonnhap where sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "' and khhd=N'" & Replace(txtKyHieuHD.Text, "'", "''") & "'"
                rd = cn.ExeCuteReader(sql)
                If rd.Read = True Then
                    MsgBox("Hóa đơn bị trùng số và ký hiệu")
                    rd.Close()
                    txtSoHD.Focus()
                    Exit Sub
                End If
                rd.Close()
                rd.Close()
                ' The progress form is shown and DoEvents lets it paint before the long run of
                ' statements starts.
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                ' Column 5 of the grid holds line amounts, so its summary is the invoice amount
                ' before VAT.
                tdt = GridView2.Columns(5).SummaryItem.SummaryValue
                ' The values are positional, so they must follow the table's column order.
                ' Replace(…, ",", ".") turns a comma decimal separator into a dot, so for example
                ' 1234,5 becomes the SQL number 1234.5.
                sql = "insert into tbl_hoadonnhap values(" & Val(txtID.Text) & ",N'" & Replace(txtSoHD.Text, "'", "''") & "',N'" & Replace(txtKyHieuHD.Text, "'", "''") & "','" & ngayhd & "','" & ngaynhap & "',N'" & Replace(txtNguoiBan.Text, "'", "''") & "',N'" & Replace(txtMaNCC.Text, "'", "''") & "',N'" & cobHTTT.Text & "'," & Val(txtVat.EditValue) & "," & Replace(tdt, ",", ".") & "," & Replace(txtTienVat.EditValue, ",", ".") & "," & Replace(txtTongTienP.EditValue, ",", ".") & "," & dNgayNhap.DateTime.Month & "," & dNgayNhap.DateTime.Year & ",N'" & manvdn & "',0,N'" & Replace(txtGhichu.Text, "'", "''") & "')"
                cn.ExeCuteNonquery(sql)
                ' The log text starts with the header fields. Each item is appended inside the
                ' loop, and the list is closed with "]" after the loop.
                strcapnhatmoi = "Số HĐ: " & Replace(txtSoHD.Text, "'", "''") & "; KHHĐ: " & Replace(txtKyHieuHD.Text, "'", "''") & "; Ngày hoá đơn: " & dNgayHD.Text & "; Ngày nhập: " & dNgayNhap.Text & "; Người bán: " & Replace(txtNguoiBan.Text, "'", "''") & "; Nhà CC: " & Replace(txtTenNCC.Text, "'", "''") & "; HTTT: " & cobHTTT.Text & "; VAT: " & Val(txtVat.EditValue) & "; Thành tiền: " & Replace(tdt, ",", ".") & "; Tiền Vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tổng tiền: " & Replace(txtTongTienP.EditValue, ",", ".") & "; Tháng: " & dNgayNhap.DateTime.Month & "; Năm: " & dNgayNhap.DateTime.Year & "; Ghi chú: " & Replace(txtGhichu.Text, "'", "''") & " ["

                ' Each grid row becomes one detail row, numbered from 1 by i + 1 in the last
                ' value.
                For i As Integer = 0 To GridView2.RowCount - 1
                    mhang = Replace(GridView2.GetRowCellValue(i, "Mã MH"), "'", "''")
                    dvt = Replace(GridView2.GetRowCellValue(i, "ĐVT"), "'", "''")
                    dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl = GridView2.GetRowCellValue(i, "SL")
                    tdg = GridView2.GetRowCellValue(i, "Thành tiền")
                    ' The KM cell holds the promo check state, so Val gives 1 for a ticked promo
                    ' line and 0 otherwise.
                    km = Val(GridView2.GetRowCellValue(i, "KM"))
                    sql = "insert into tbl_cthdNhap values(" & Val(txtID.Text) & ",N'" & mhang & "',N'" & dvt & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(tdg, ",", ".") & ", " & km & "," & i + 1 & ")"
                    cn.ExeCuteNonquery(sql)
                    ' The log records price and amount before the VAT markup applied just below.
                    strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & mhang & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & tdg & "; KM: " & km
                    ' Stock is updated only when ts_trukhohd is 1. Price and amount are marked up
                    ' by the VAT rate first. For example, a price of 100 at 10 percent becomes
                    ' 110, and an amount of 300 becomes 330.
                    If ts_trukhohd = 1 Then

                        dongia += dongia * Val(txtVat.EditValue) / 100
                        tdg += tdg * Val(txtVat.EditValue) / 100
                        ' In average-price mode there is one stock row per item per import month
                        ' and year, found without regard to price.
                        If ts_tinhgiabinhquan = 1 Then
                            sql = "select id, toncuoi, dongia, tientoncuoi from tbl_tonkhohd where mamh=N'" & mhang & "' and thang=" & dNgayNhap.DateTime.Month & " and nam=" & dNgayNhap.DateTime.Year
                            rd = cn.ExeCuteReader(sql)
                            If rd.Read = True Then
                                ' A negative closing quantity makes the new average come from this
                                ' import alone. Otherwise the average is (closing value + import
                                ' amount) / (closing quantity + import quantity). For example, 10
                                ' units worth 1,000 plus 5 units worth 600 gives 1,600 / 15 ≈
                                ' 106.67.
                                If rd.GetValue(1) < 0 Then
                                    dt = tdg / sl
                                Else
                                    dt = (tdg + rd.GetValue(3)) / (sl + rd.GetValue(1))
                                End If
                                ' Both price fields take the new average. The import amount is
                                ' added to tiennhap, but dt × sl is added to tientoncuoi. The
                                ' reader is closed before the update runs, since its values are
                                ' already copied into sql.
                                sql = "update tbl_tonkhohd set dongia=" & Replace(dt, ",", ".") & ", giatoncuoi=" & Replace(dt, ",", ".") & ", nhap=nhap+" & Replace(sl, ",", ".") & ",tiennhap=tiennhap+" & Replace(tdg, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dt * sl, ",", ".") & " where id=" & rd.GetValue(0)
                                rd.Close()
                                cn.ExeCuteNonquery(sql)
                            Else
                                rd.Close()
                                ' With no stock row for the month, the VAT-inclusive price becomes
                                ' the price. The imported quantity and amount fill both the import
                                ' slots and the closing slots of the new row.
                                dt = dongia
                                sql = "insert into tbl_tonkhohd values(" & dNgayNhap.DateTime.Month & "," & dNgayNhap.DateTime.Year & ",N'" & mhang & "'," & Replace(dt, ",", ".") & ",0,0,0," & Replace(sl, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0," & Replace(sl, ",", ".") & "," & Replace(dt, ",", ".") & "," & Replace(dt * sl, ",", ".") & ",0,0,0)"
                                cn.ExeCuteNonquery(sql)
                            End If
                        Else
                            ' In per-price mode, stock rows are matched on item, VAT-inclusive
                            ' price, month and year. One item can therefore have several rows in a
                            ' month, one for each price.
                            sql = "select id from tbl_tonkhohd where mamh=N'" & mhang & "' and dongia=" & Replace(dongia, ",", ".") & " and thang=" & dNgayNhap.DateTime.Month & " and nam=" & dNgayNhap.DateTime.Year
                            rd = cn.ExeCuteReader(sql)
                            If rd.Read = True Then

                                ' Only the quantity and value columns grow. The row's price stays
                                ' as matched.
                                sql = "update tbl_tonkhohd set nhap=nhap+" & Replace(sl, ",", ".") & ",tiennhap=tiennhap+" & Replace(tdg, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(tdg, ",", ".") & " where id=" & rd.GetValue(0)
                                rd.Close()
                                cn.ExeCuteNonquery(sql)
                            Else
                                rd.Close()
                                sql = "insert into tbl_tonkhohd values(" & dNgayNhap.DateTime.Month & "," & dNgayNhap.DateTime.Year & ",N'" & mhang & "'," & Replace(dongia, ",", ".") & ",0,0,0," & Replace(sl, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0,0)"
                                cn.ExeCuteNonquery(sql)
                            End If
                        End If
                    End If

                Next
                strcapnhatmoi = strcapnhatmoi & "]"
                ' For a new invoice, the old and new text written to the log are the same.
                strcapnhatcu = strcapnhatmoi
                sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Lập mới hoá đơn nhập',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
                cn.ExeCuteNonquery(sql)
                ' The debt is posted under the invoice date's month and year, while stock and the
                ' header use the import date.
                If no = 1 Then
                    CapNhatCongNo(txtMaNCC.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                End If
                frmFlash.Close()
                Application.DoEvents()

                ' The saved values are kept in these fields. The edit branch reads them to check
                ' the month, to find the header by idsua, and to reverse the previous debt amount.
                ts = dNgayNhap.DateTime.Month
                ns = dNgayNhap.DateTime.Year
                nos = no
                mnccs = txtMaNCC.Text
                ngays = dNgayHD.EditValue
                ngaynhaps = dNgayNhap.EditValue
                tiennos = txtTongTienP.EditValue
                idsua = txtID.Text
                socts = txtSoHD.Text
                vats = txtVat.Text
                ' indext is set from the sort-order setting before LoadPhieu is called: 0 for
                ' descending, otherwise the current row count of GridView1.
                If ts_kieusort = "Giảm dần" Then
                    indext = 0
                Else
                    indext = GridView1.RowCount
                End If
                LoadPhieu()
                MsgBox("Lưu thành công")
                ' Clearing moi and locking the inputs returns the form to view mode. The button
                ' pattern matches the one set after an edit.
                moi = False
                MoTextP(False)
                MoTextCT(False)
                XoaTextCT()
                MoButtonP(True, False, False, True, True, True, False)
                MoButtonCT(False, False, False)
                cmdDelete.Text = "Xóa"
                cmdUpdate.Text = "Sửa"
                cmdMoi.Focus()
            End If

            ' Edit branch. It is tested separately from moi, after the new-invoice branch has
            ' finished.
            If sua = True Then
                Dim nyhd As String, nyn As String
                ' The previous invoice date from ngays is formatted month/day/year, which matches
                ' CONVERT style 101 used in the debt-detail filter below.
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
                nyhd = thang & "/" & ngay & "/" & ngays.Date.Year
                If ngaynhaps.Date.Day < 10 Then
                    ngay = "0" & ngaynhaps.Date.Day
                Else
                    ngay = ngaynhaps.Date.Day
                End If
                If ngaynhaps.Date.Month < 10 Then
                    thang = "0" & ngaynhaps.Date.Month
                Else
                    thang = ngaynhaps.Date.Month
                End If
                nyn = thang & "/" & ngay & "/" & ngaynhaps.Date.Year
                ' The import month and year must equal the saved ts and ns, because stock rows are
                ' keyed by month and year. On a mismatch, the date editor is undone and nothing is
                ' written.
                If ts <> dNgayNhap.DateTime.Month Then
                    MsgBox("Tháng hóa đơn không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại")
                    dNgayNhap.Undo()
                    dNgayNhap.Refresh()
                    Exit Sub
                Else
                    If ns <> dNgayNhap.DateTime.Year Then
                        MsgBox("Năm hóa đơn không được đổi sang tháng khác khi mặt hàng trong hóa đơn đang tồn tại")
                        dNgayNhap.Undo()
                        dNgayNhap.Refresh()
                        Exit Sub
                    End If
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                ' XoaChiTiet is called only when stock tracking is on, with the id and the saved
                ' month and year, before the detail lines are written again below.
                If ts_trukhohd = 1 Then
                    XoaChiTiet(Val(txtID.Text), ts, ns)
                End If
                ' Unlike the new branch, the pre-VAT amount is rounded to whole units here before
                ' it is stored and logged.
                tdt = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
                ' The row is located by idsua from the snapshot, while the detail inserts below
                ' use Val(txtID.Text).
                sql = "update tbl_hoadonnhap set sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "', khhd=N'" & Replace(txtKyHieuHD.Text, "'", "''") & "',ngayhd='" & ngayhd & "',ngaynhap='" & ngaynhap & "',tennguoiban=N'" & Replace(txtNguoiBan.Text, "'", "''") & "',mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "',httt=N'" & cobHTTT.Text & "',vat=" & Val(txtVat.EditValue) & ",tienchuav=" & Replace(tdt, ",", ".") & ",tienv=" & Replace(txtTienVat.EditValue, ",", ".") & ",tiencov=" & Replace(txtTongTienP.EditValue, ",", ".") & ", ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', thang=" & dNgayNhap.DateTime.Month & ",nam=" & dNgayNhap.DateTime.Year & " where id=" & idsua
                cn.ExeCuteNonquery(sql)
                strcapnhatmoi = "Số HĐ: " & Replace(txtSoHD.Text, "'", "''") & "; KHHĐ: " & Replace(txtKyHieuHD.Text, "'", "''") & "; Ngày hoá đơn: " & dNgayHD.Text & "; Ngày nhập: " & dNgayNhap.Text & "; Người bán: " & Replace(txtNguoiBan.Text, "'", "''") & "; Nhà CC: " & Replace(txtTenNCC.Text, "'", "''") & "; HTTT: " & cobHTTT.Text & "; VAT: " & Val(txtVat.EditValue) & "; Thành tiền: " & Replace(tdt, ",", ".") & "; Tiền Vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tổng tiền: " & Replace(txtTongTienP.EditValue, ",", ".") & "; Tháng: " & dNgayNhap.DateTime.Month & "; Năm: " & dNgayNhap.DateTime.Year & "; Ghi chú: " & Replace(txtGhichu.Text, "'", "''") & " ["
                ' This loop writes detail and stock rows the same way as the new-invoice loop,
                ' using the readers rd1 and rd44 in place of rd.
                For i As Integer = 0 To GridView2.RowCount - 1
                    mhang = Replace(GridView2.GetRowCellValue(i, "Mã MH"), "'", "''")
                    dvt = Replace(GridView2.GetRowCellValue(i, "ĐVT"), "'", "''")
                    dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl = GridView2.GetRowCellValue(i, "SL")
                    tdg = GridView2.GetRowCellValue(i, "Thành tiền")
                    km = Val(GridView2.GetRowCellValue(i, "KM"))

                    sql = "insert into tbl_cthdNhap values(" & Val(txtID.Text) & ",N'" & mhang & "',N'" & dvt & "'," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(tdg, ",", ".") & "," & km & "," & i + 1 & ")"
                    cn.ExeCuteNonquery(sql)
                    strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & mhang & "; Số lượng: " & sl & "; Đơn giá: " & dongia & "; Thành tiền: " & tdg & "; KM: " & km
                    If ts_trukhohd = 1 Then

                        dongia += dongia * Val(txtVat.EditValue) / 100
                        tdg += tdg * Val(txtVat.EditValue) / 100
                        If ts_tinhgiabinhquan = 1 Then
                            sql = "select id, toncuoi, dongia, tientoncuoi from tbl_tonkhohd where mamh=N'" & mhang & "' and thang=" & dNgayNhap.DateTime.Month & " and nam=" & dNgayNhap.DateTime.Year
                            rd1 = cn.ExeCuteReader(sql)
                            If rd1.Read = True Then
                                ' Same average rule as the new branch. A negative closing quantity
                                ' restarts the average from this line's VAT-inclusive amount
                                ' divided by its quantity.
                                If rd1.GetValue(1) < 0 Then
                                    dt = tdg / sl
                                Else
                                    dt = (tdg + rd1.GetValue(3)) / (sl + rd1.GetValue(1))
                                End If
                                sql = "update tbl_tonkhohd set dongia=" & Replace(dt, ",", ".") & ", giatoncuoi=" & Replace(dt, ",", ".") & ", nhap=nhap+" & Replace(sl, ",", ".") & ",tiennhap=tiennhap+" & Replace(tdg, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(dt * sl, ",", ".") & " where id=" & rd1.GetValue(0)
                                rd1.Close()
                                cn.ExeCuteNonquery(sql)
                            Else
                                rd1.Close()
                                dt = dongia
                                sql = "insert into tbl_tonkhohd values(" & dNgayNhap.DateTime.Month & "," & dNgayNhap.DateTime.Year & ",N'" & mhang & "'," & Replace(dt, ",", ".") & ",0,0,0," & Replace(sl, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0," & Replace(sl, ",", ".") & "," & Replace(dt, ",", ".") & "," & Replace(dt * sl, ",", ".") & ",0,0,0)"
                                cn.ExeCuteNonquery(sql)
                            End If
                        Else
                            ' Per-price lookup on the VAT-inclusive unit price. If no row has that
                            ' exact price, a new stock row is inserted.
                            sql = "select id from tbl_tonkhohd where mamh=N'" & mhang & "' and dongia=" & Replace(dongia, ",", ".") & " and thang=" & dNgayNhap.DateTime.Month & " and nam=" & dNgayNhap.DateTime.Year
                            rd44 = cn.ExeCuteReader(sql)
                            If rd44.Read = True Then

                                sql = "update tbl_tonkhohd set nhap=nhap+" & Replace(sl, ",", ".") & ",tiennhap=tiennhap+" & Replace(tdg, ",", ".") & ",toncuoi=toncuoi+" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi+" & Replace(tdg, ",", ".") & " where id=" & rd44.GetValue(0)
                                rd44.Close()
                                cn.ExeCuteNonquery(sql)
                            Else
                                rd44.Close()
                                sql = "insert into tbl_tonkhohd values(" & dNgayNhap.DateTime.Month & "," & dNgayNhap.DateTime.Year & ",N'" & mhang & "'," & Replace(dongia, ",", ".") & ",0,0,0," & Replace(sl, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0," & Replace(sl, ",", ".") & "," & Replace(dongia, ",", ".") & "," & Replace(tdg, ",", ".") & ",0,0,0)"
                                cn.ExeCuteNonquery(sql)
                            End If
                        End If
                    End If
                Next
                strcapnhatmoi = strcapnhatmoi & "]"

                ' The log pairs the text saved after the last save, strcapnhatcu, with the new
                ' text. Only after that does strcapnhatcu take the new value.
                sql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & taikhoan & "',N'Cập nhật hoá đơn nhập',N'" & strcapnhatcu & "',N'" & strcapnhatmoi & "')"
                cn.ExeCuteNonquery(sql)
                strcapnhatcu = strcapnhatmoi

                ' If the previous version was on debt, its total (tiennos) is subtracted from the
                ' supplier's debt detail row for the old invoice date and from that month's
                ' summary. The current values are then posted again below.
                If nos = 1 Then
                    sql = "update tbl_ctcnmua set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & nyhd & "' and mancc=N'" & Replace(mnccs, "'", "''") & "'"
                    cn.ExeCuteNonquery(sql)
                    sql = "update tbl_congnomua set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where mancc=N'" & Replace(mnccs, "'", "''") & "' and thang=" & ngays.Date.Month & " and nam=" & ngays.Date.Year
                    cn.ExeCuteNonquery(sql)
                    ' These deletes have no supplier filter, so they remove every detail row with
                    ' both amounts zero and every summary row with all four amounts zero.
                    sql = "delete tbl_ctcnmua where psno=0 and psco=0"
                    cn.ExeCuteNonquery(sql)
                    sql = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                    cn.ExeCuteNonquery(sql)
                End If

                ' The debt is posted again from the edited form values only when the current
                ' payment method is the debt option.
                If no = 1 Then
                    CapNhatCongNo(txtMaNCC.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                End If
                frmFlash.Close()
                Application.DoEvents()

                ' The snapshot is refreshed so that a further edit reverses these values and not
                ' the older ones.
                ts = dNgayNhap.DateTime.Month
                ns = dNgayNhap.DateTime.Year
                nos = no
                mnccs = txtMaNCC.Text
                ngays = dNgayHD.EditValue
                ngaynhaps = dNgayNhap.EditValue
                tiennos = txtTongTienP.EditValue
                idsua = txtID.Text
                socts = txtSoHD.Text
                vats = txtVat.Text
                LoadPhieu()
                MsgBox("Sửa thành công")
                ' Both edit flags are cleared so that the next click on Save does not enter this
                ' branch again.
                sua = False
                suact = False
                MoTextP(False)
                MoTextCT(False)
                XoaTextCT()
                MoButtonP(True, False, False, True, True, True, False)
                MoButtonCT(False, False, False)
                cmdDelete.Text = "Xóa"
                cmdUpdate.Text = "Sửa"
                cmdMoi.Focus()
            End If
        End If
    End Sub


End Class
