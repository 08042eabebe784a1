' Handles the cancel button of the e-invoice form and adds an invoice total to a customer's
' sales-debt records. Cancel clears the add/edit state, then refills the header editors and
' form-level fields from the focused grid row, or clears them if the grid is empty, and locks the
' editors. When the ts_trukhohd setting is 1, it also calls the stock-related cleanup helpers.
' CapNhatCongNo updates tbl_congnoban and tbl_ctcnban together, and the two tables are linked by
' the stt value. ngaythaotac formats the current time as text.
Imports System.Data.SqlClient
Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three action buttons are turned off and their captions reset before either branch runs,
    ''' so both the add path and the edit path end with the same toolbar.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        cmdAdd.Enabled = False
        cmdDelete.Enabled = False
        cmdUpdate.Enabled = False
        cmdAdd.Text = "Thêm"
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        If ts_trukhohd = 1 Then
            XoaSLChoXuat()
        End If
        ' The moi flag chooses the add path, and it is cleared here. Otherwise the form was
        ' editing an existing record and is restored from the grid.
        If moi Then
            moi = False
            ' With no rows there is nothing to show, so the header is cleared and LoadCTP is given
            ' 0 instead of a row's ID.
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row was remembered. The else branch focuses row 0 and
                ' then loads it, so the form always shows a real row.
                If indext >= 0 Then
                    ' Each grid value goes into an editor and also into a form-level field such as
                    ' socts, kyhieus, ngays, makhs, vats or tiennos, so both hold the restored
                    ' row.
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = dNgayHD.EditValue
                    txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    ' nos is 1 only when the payment method text is exactly "Công nợ", and 0 for
                    ' any other value.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    ' This comes after MoButtonP, so for a row whose Xoá value is 1 these two
                    ' disabled states are the last ones applied.
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = dNgayHD.EditValue
                    txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                XoaTextP()
                MoButtonP(True, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else
            ' XoaXuatTam is passed txtID before txtID is reloaded from the grid below. It
            ' therefore gets the ID of the record being edited, not the row's stored ID.
            If ts_trukhohd = 1 Then
                XoaXuatTam(txtID.Text)
            End If
            sua = False
            ' This branch reads row indext without checking the row count or a negative index,
            ' unlike the add branch.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = dNgayHD.EditValue
            txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
            thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
            phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
            xoabo = GridView1.GetRowCellValue(indext, "Xoá")
            txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = txtVat.EditValue
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            MoButtonP(True, False, False, True, True, True)
            If xoabo = 1 Then
                cmdXoa.Enabled = False
                cmdSua.Enabled = False
            End If
            LoadCTP(Val(txtID.EditValue))
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' After either branch, the header and detail editors are locked and the detail inputs are
        ' cleared, so the form returns to read-only viewing.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub
    ''' <summary>
    ''' Adds the invoice total from txtTongTien to the customer's debt summary for the given month
    ''' and year, and to that customer's daily detail row. The day used for the detail row comes
    ''' from dNgayHD, not from the thang and nam parameters.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal makh As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim d As New ClsDuLieu
        Dim sql As String, stt As Integer, tiens As Double, c, tmp As SqlDataReader
        Dim ngayn, ngayt As String
        ' Single quotes in the customer code are doubled so the value can sit inside the N'...'
        ' literals below.
        Dim makhsql As String = Replace(makh, "'", "''")
        ' Day and month are zero-padded to match SQL Server CONVERT style 101 (mm/dd/yyyy). For
        ' example, day 5 of month 3 gives "03/05/" followed by the year.
        If dNgayHD.DateTime.Day < 10 Then
            ngayn = "0" & dNgayHD.DateTime.Day
        Else
            ngayn = dNgayHD.DateTime.Day
        End If
        If dNgayHD.DateTime.Month < 10 Then
            ngayt = "0" & dNgayHD.DateTime.Month
        Else
            ngayt = dNgayHD.DateTime.Month
        End If
        ngayn = ngayt & "/" & ngayn & "/" & dNgayHD.DateTime.Year
        ' Val gives 0 for empty or non-numeric text, so in that case the updates below add
        ' nothing.
        tiens = Val(txtTongTien.EditValue)
        sql = "select stt from tbl_congnoban where thang=" & thang & " and nam=" & nam & " and makh=N'" & makhsql & "'"
        tmp = d.ExeCuteReader(sql)
        ' If a summary row already exists for this customer and period, its stt is kept, and the
        ' detail insert reuses it to link the two rows.
        If tmp.Read Then
            stt = tmp.GetValue(0)
            tmp.Close()
            ' Replace swaps a comma decimal separator for a dot, so a total that formats as 1234,5
            ' goes into the SQL as 1234.5. The same amount is added to psno and to cuoiky.
            sql = "update tbl_congnoban set psno=psno+" & Replace(tiens, ",", ".") & ", cuoiky=cuoiky+" & Replace(tiens, ",", ".") & " where makh=N'" & makhsql & "' and thang=" & thang & " and nam=" & nam
            d.ExeCuteNonquery(sql)
            ' Detail rows are matched by formatting ngayps with style 101 and comparing the text
            ' with ngayn. Only the date is compared, and the month and year columns play no part.
            sql = "select psno from tbl_ctcnban where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayn & "' and makh=N'" & makhsql & "'"
            c = d.ExeCuteReader(sql)
            If c.Read Then
                sql = "update tbl_ctcnban set psno=psno+" & Replace(tiens, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayn & "'  and makh=N'" & makhsql & "'"
                ' The reader is closed before the next command runs on the same ClsDuLieu object.
                c.Close()
                d.ExeCuteNonquery(sql)
            Else
                c.Close()
                ' The positional values rely on the table's column order: month, year, date,
                ' amount, 0, customer, and the summary row's stt.
                sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ", '" & ngayn & "'," & Replace(tiens, ",", ".") & ",0,N'" & makhsql & "'," & stt & ")"
                d.ExeCuteNonquery(sql)
            End If
            ' These deletes have no customer or period filter. They remove every row whose totals
            ' are all zero, not only the rows touched above.
            sql = "delete tbl_ctcnban where psno=0 and psco=0"
            d.ExeCuteNonquery(sql)
            sql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            d.ExeCuteNonquery(sql)
        Else
            tmp.Close()
            ' With no summary row for the period, a new one is created using the stt that MaxStt
            ' returns, and the detail row gets the same stt.
            stt = d.MaxStt("tbl_congnoban")
            ' The amount is written twice, once among the opening zeros and once as the closing
            ' value, matching the column order the table expects.
            sql = "insert into tbl_congnoban values(" & thang & "," & nam & ",N'" & makhsql & "',0," & Replace(tiens, ",", ".") & ",0," & Replace(tiens, ",", ".") & "," & stt & ")"
            d.ExeCuteNonquery(sql)
            sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ",'" & ngayn & "'," & Replace(tiens, ",", ".") & ",0,N'" & makhsql & "'," & stt & ")"
            d.ExeCuteNonquery(sql)
        End If


    End Sub
#Region "Lấy ngày tháng năm hiện tại"
    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" on a 24-hour clock, with every part
    ''' except the year padded to two digits. For example, month 1, day 7, 9:05:03 gives "01/07/"
    ''' followed by the year and " 09:05:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim chuoingay, ngays, thangs As String
        Dim hientai As Date = Date.Now
        ' The padding is done by hand because concatenating an Integer gives no leading zero.
        If hientai.Day < 10 Then
            ngays = "0" & hientai.Day
        Else
            ngays = hientai.Day
        End If
        If hientai.Month < 10 Then
            thangs = "0" & hientai.Month
        Else
            thangs = hientai.Month
        End If
        chuoingay = thangs & "/" & ngays & "/" & hientai.Year
        ' Date.Hour runs from 0 to 23, so afternoon hours need no padding and no AM/PM marker is
        ' added.
        If hientai.Hour < 10 Then
            chuoingay = chuoingay & " 0" & hientai.Hour
        Else
            chuoingay = chuoingay & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            chuoingay = chuoingay & ":0" & hientai.Minute
        Else
            chuoingay = chuoingay & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            chuoingay = chuoingay & ":0" & hientai.Second
        Else
            chuoingay = chuoingay & ":" & hientai.Second
        End If
        Return chuoingay
    End Function
#End Region
End Class
