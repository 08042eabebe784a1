' Handles editing of purchase invoices. The first click of the edit button with no invoice number
' only loads the selected or first GridView1 row into the fields and shared variables. The next
' click checks ownership and stock, then saves a text snapshot of the invoice header and its
' GridView2 lines in strcapnhatcu before unlocking the editor. The stock check compares each
' item's quantity on the invoice with ending stock in tbl_tonkhohd for the same month and year.
' Removing an invoice's lines reverses their stock before deleting them, matching stock rows by
' item alone or also by VAT-inclusive price, depending on ts_tinhgiabinhquan.
Imports System.Data.SqlClient

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' With no invoice number, the message is shown and a row is still loaded, but the sub
        ' exits, so entering edit mode always needs a second click.
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hóa đơn cần sửa")
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row is selected, so the Else branch falls back to the
                ' first row.
                If indext >= 0 Then
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    ' socts, idsua, ngays, ngaynhaps, mnccs, vats and tiennos keep the row's
                    ' values as loaded, apart from the text boxes the user may change later.
                    socts = txtSoHD.Text
                    ' Val turns an empty or non-numeric ID into 0, so the CInt on the next line
                    ' gets "0" instead of failing.
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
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
                    vats = CInt(txtVat.EditValue)
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    Call MoButtonP(True, False, False, True, True, True, False)
                    Call LoadCTP(Val(txtID.EditValue))
                Else
                    ' The grid's focus is moved to row 0 and indext is set to match, so the
                    ' highlighted row is the one being loaded.
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = txtSoHD.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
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
                    vats = CInt(txtVat.EditValue)
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTienP.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    txtGhichu.EditValue = GridView1.GetRowCellValue(indext, "Ghi chú")
                    tiennos = txtTongTienP.EditValue
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    Call MoButtonP(True, False, False, True, True, True, False)
                    Call LoadCTP(Val(txtID.EditValue))
                End If
            End If
            Exit Sub
        End If
        ' Only an account named ADMIN, in any letter case, skips this check. Any other user can
        ' edit only invoices whose manv equals manvdn.
        If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" Then
            If manv <> manvdn Then
                MsgBox("Không được sửa hóa đơn của nhân viên khác")
                Exit Sub
            End If
        End If
        ' A non-empty result names an item already issued from stock. The user may still choose
        ' Yes and go on.
        Dim KT = KiemTraSLAmKho(txtID.EditValue, ts, ns)
        If KT <> "" Then
            If MsgBoxResult.No = MsgBox(KT + vbCr + "Bạn muốn tiếp tục không (Y/N)?", vbYesNo) Then
                Exit Sub
            End If
        End If
        ' Takes the summary of GridView2's sixth column, rounded to whole units, e.g. 1234.6
        ' becomes 1235.
        Dim ttr As Double = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
        ' Commas are turned into dots so that numbers the current culture writes as 1234,5 appear
        ' as 1234.5. Apostrophes in the seller name are doubled as in a SQL string literal. Month
        ' and year come from dNgayNhap, not from ts and ns.
        strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; KHHĐ: " & txtKyHieuHD.Text & "; Ngày hoá đơn: " & dNgayHD.Text & "; Ngày nhập: " & dNgayNhap.Text & "; Người bán: " & Replace(txtNguoiBan.Text, "'", "''") & "; Nhà CC: " & txtTenNCC.Text & "; HTTT: " & cobHTTT.Text & "; VAT: " & Val(txtVat.EditValue) & "; Thành tiền: " & Replace(ttr, ",", ".") & "; Tiền Vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tổng tiền: " & Replace(txtTongTienP.EditValue, ",", ".") & "; Tháng: " & dNgayNhap.DateTime.Month & "; Năm: " & dNgayNhap.DateTime.Year & "; Ghi chú: " & txtGhichu.EditValue & " ["
        Dim ma As String
        Dim dvt As String
        Dim dg As Double
        Dim soluong As Double
        Dim thanhtien As Double
        Dim km As Integer

        ' Each detail line is appended inside the bracket. With no rows, the snapshot ends in "
        ' []".
        For i = 0 To GridView2.RowCount - 1

            ma = GridView2.GetRowCellValue(i, "Mã MH")
            dvt = GridView2.GetRowCellValue(i, "ĐVT")
            dg = GridView2.GetRowCellValue(i, "Đơn giá")
            soluong = GridView2.GetRowCellValue(i, "SL")
            thanhtien = GridView2.GetRowCellValue(i, "Thành tiền")
            ' Val makes an empty KM cell 0.
            km = Val(GridView2.GetRowCellValue(i, "KM"))
            strcapnhatcu = strcapnhatcu & " -Mã MH: " & ma & "; Số lượng: " & soluong & "; Đơn giá: " & dg & "; Thành tiền: " & thanhtien & "; KM: " & km
        Next

        strcapnhatcu = strcapnhatcu & "]"
        Call MoTextP(True)
        Call MoTextCT(True)
        Call MoButtonP(False, True, True, False, False, False, True)
        Call MoButtonCT(True, False, False)
        ' Clearing the detail grid's filters shows every line while the invoice is being edited.
        GridView2.Columns.View.ClearColumnsFilter()
        txtSoHD.Focus()
        ' moi False with sua True puts the form in edit mode rather than new-invoice mode.
        moi = False
        sua = True
    End Sub

    ''' <summary>
    ''' Returns an empty string when every item has enough stock. Otherwise it returns a message for
    ''' the first item found short and stops checking.
    ''' </summary>
    Private Function KiemTraSLAmKho(ByVal idp As Integer, ByVal thang As Integer, ByVal nam As Integer) As String
        KiemTraSLAmKho = ""
        Dim i As Integer
        Dim sql As String
        Dim KetNoi As New ClsDuLieu
        ' In mode 1 stock is compared per item only. Otherwise it is compared per item and
        ' VAT-inclusive unit price.
        If ts_tinhgiabinhquan = 1 Then
            ' The HAVING clause keeps only this invoice's lines and only if the invoice's own
            ' month and year equal the ones passed in. A mismatch yields no rows and an empty
            ' result.
            sql = "SELECT ct.mamh, SUM(ct.sl) AS SL, ct.id, hd.thang, hd.nam FROM dbo.tbl_cthdnhap ct INNER JOIN dbo.tbl_hoadonnhap hd ON ct.id = hd.id GROUP BY ct.mamh, ct.id, hd.thang, hd.nam HAVING (ct.id = " & idp & ") AND (hd.thang = " & thang & ") AND (hd.nam = " & nam & ")"
            Dim da As New SqlDataAdapter(sql, connectstring)
            Dim dt As New DataTable("tbl_chitietphieunhap")
            da.Fill(dt)
            Dim dv As DataView
            dv = New DataView(dt)
            Dim conn As SqlConnection
            conn = KetNoi.GetConnect
            Try
            conn.Open()
            For i = 0 To dt.Rows.Count - 1
                ' Only the item code goes in as a parameter. Month and year are joined into the
                ' text as integers.
                sql = "SELECT id, mamh, SUM(toncuoi) AS SL, thang, nam FROM dbo.tbl_tonkhohd GROUP BY id, mamh, thang, nam HAVING (mamh = @mamh) AND (thang = " & thang & ") AND (nam = " & nam & ")"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@mamh", dt.Rows(i).Item(0))
                Dim rd As SqlDataReader
                rd = cmd.ExecuteReader
                ' An item with no stock row for that month passes the check.
                If rd.Read Then
                    ' Example: ending stock 3 and invoice quantity 5 give 3 - 5 = -2. Taking this
                    ' invoice out would leave negative stock, so the message is set.
                    If rd.GetValue(2) - dt.Rows(i).Item(1) < 0 Then
                        KiemTraSLAmKho = "Mặt hàng có mã số: " & rd.GetString(1) & " đã được xuất, không cho phép xoá/sửa"
                        cmd.Dispose()
                        rd.Close()
                        Exit For
                    End If
                    cmd.Dispose()
                    rd.Close()
                Else
                    cmd.Dispose()
                    rd.Close()
                End If
            Next
            Finally
            ' Disposing in Finally closes the connection even when a query throws.
            conn.Dispose()
            End Try
        Else
            sql = "SELECT ct.mamh, SUM(ct.sl) AS SL, ct.dg, hd.vat, ct.id, hd.thang, hd.nam FROM dbo.tbl_cthdnhap ct INNER JOIN dbo.tbl_hoadonnhap hd ON ct.id = hd.id GROUP BY ct.mamh, ct.id, hd.thang, hd.nam, ct.dg, hd.vat HAVING (ct.id = " & idp & ") AND (hd.thang = " & thang & ") AND (hd.nam = " & nam & ")"
            Dim da As New SqlDataAdapter(sql, connectstring)
            Dim dt As New DataTable("tbl_chitietphieunhap")
            da.Fill(dt)
            Dim dv As DataView
            dv = New DataView(dt)
            Dim conn As SqlConnection
            conn = KetNoi.GetConnect
            Try
            conn.Open()
            For i = 0 To dt.Rows.Count - 1
                ' The price matched is the unit price plus VAT, e.g. dg 100 with vat 10 gives 100
                ' + 100 * (10 / 100) = 110, written with a dot decimal.
                sql = "SELECT id, mamh, SUM(toncuoi) AS SL, thang, nam FROM dbo.tbl_tonkhohd GROUP BY id, mamh, thang, nam, dongia HAVING (dongia = " & Replace(dt.Rows(i).Item(2) + dt.Rows(i).Item(2) * (dt.Rows(i).Item(3) / 100), ",", ".") & ") AND (mamh = @mamh) AND (thang = " & thang & ") AND (nam = " & nam & ")"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@mamh", dt.Rows(i).Item(0))
                Dim rd As SqlDataReader
                rd = cmd.ExecuteReader
                If rd.Read Then
                    If rd.GetValue(2) - dt.Rows(i).Item(1) < 0 Then
                        KiemTraSLAmKho = "Mặt hàng có mã số: " & rd.GetString(1) & " đã được xuất, không cho phép xoá/sửa"
                        cmd.Dispose()
                        rd.Close()
                        Exit For
                    End If
                    cmd.Dispose()
                    rd.Close()
                Else
                    cmd.Dispose()
                    rd.Close()
                End If
            Next
            Finally
            conn.Dispose()
            End Try
        End If
    End Function

    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Negative row handles belong to non-data rows and keep their default text. Data row
        ' handle 0 shows as 1.
        Dim Index As Integer = e.RowHandle
        If Index < 0 Then Return
        Index += 1
        e.Info.DisplayText = Index.ToString
    End Sub

    ''' <summary>
    ''' Same numbering for the detail grid: row handle 0 shows as 1.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim Index As Integer = e.RowHandle
        If Index < 0 Then Return
        Index += 1
        e.Info.DisplayText = Index.ToString
    End Sub

    ''' <summary>
    ''' The stock reversal reads the detail rows, so it must run before they are deleted.
    ''' </summary>
    Private Sub XoaChiTiet(ByVal id As Integer, thang As Integer, nam As Integer)
        Dim sql As String
        Dim KetNoi As New ClsDuLieu
        Dim rd As SqlDataReader
        sql = "SELECT ct.mamh,ct.dg,ct.sl,ct.tt,hd.vat FROM dbo.tbl_cthdNhap AS ct INNER JOIN dbo.tbl_hoadonnhap AS hd ON ct.id = hd.id WHERE (ct.id = " & id & ")"
        rd = KetNoi.ExeCuteReader(sql)

        Try
        While rd.Read
            Dim ma As String = rd.GetString(0)
            Dim dg As Double = rd.GetValue(1)
            Dim sl As Double = rd.GetValue(2)
            Dim tt As Double = rd.GetValue(3)
            ' VAT is added to both price and amount, e.g. dg 100, tt 500, vat 10 give 110 and 550.
            ' These are the VAT-inclusive values the stock rows hold.
            dg += dg * (rd.GetValue(4) / 100)
            tt += tt * rd.GetValue(4) / 100
            ' In mode 1 every stock row for the item in that month is reduced. Otherwise only the
            ' row with the same VAT-inclusive price is reduced.
            If ts_tinhgiabinhquan = 1 Then
                ' The quantity is taken from both nhap and toncuoi, and the amount from both
                ' tiennhap and tientoncuoi, so received and ending totals stay consistent.
                sql = "update tbl_tonkhohd set nhap=nhap-" & Replace(sl, ",", ".") & ",tiennhap=tiennhap-" & Replace(tt, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi-" & Replace(tt, ",", ".") & " where mamh=N'" & Replace(ma, "'", "''") & "' and thang=" & thang & " and nam=" & nam & ""
                KetNoi.ExeCuteNonquery(sql)
            Else
                sql = "update tbl_tonkhohd set nhap=nhap-" & Replace(sl, ",", ".") & ",tiennhap=tiennhap-" & Replace(tt, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl, ",", ".") & ", tientoncuoi=tientoncuoi-" & Replace(tt, ",", ".") & " where mamh=N'" & Replace(ma, "'", "''") & "' and dongia=" & Replace(dg, ",", ".") & " and thang=" & thang & " and nam=" & nam & ""
                KetNoi.ExeCuteNonquery(sql)
            End If
        End While
        Finally
        ' Closing the reader in Finally frees it even if an update throws partway through the
        ' loop.
        rd.Close()
        End Try
        sql = "delete from tbl_cthdNhap where id=" & id
        KetNoi.ExeCuteNonquery(sql)
        ' This purge runs over the whole table, for every month. It checks only the quantity
        ' columns, not the money columns.
        sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0" ' xoa hang co so luong = không
        KetNoi.ExeCuteNonquery(sql)
    End Sub

End Class
