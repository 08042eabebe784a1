' Cancelling an edit on the export-voucher form reloads the voucher fields from the grid row at
' indext. CapNhatCongNo adds the voucher total to a customer's monthly receivable summary in
' tbl_congnoban and to a per-day detail row in tbl_ctcnban. ngaythaotac formats the current time
' as a month-first text timestamp. The cancel handler writes the form-level snapshot fields
' (idsua, socts, ngays, makhs, tiennos, ts, ns, manv, manvlap, truno, xuathuy) and reads the moi
' and sua flags, which other handlers set.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves add or edit mode. A new voucher being abandoned reloads the row at indext. If indext
    ''' is negative it falls back to row 0. If the grid is empty it clears the form. An abandoned
    ''' edit reloads the same row. Every path then locks the header and detail editors.
    ''' </summary>
    Private Sub cmdBoQua_Click(sender As Object, e As EventArgs) Handles cmdBoQua.Click
        cmdAdd.Enabled = False
        cmdDelete.Enabled = False
        cmdUpdate.Enabled = False
        cmdAdd.Text = "Thêm"
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        ' Runs before any field is reloaded, so txtID still holds the voucher being abandoned.
        If ts_trukhohang = 1 Then
            XoaSLChoXuat()
        End If

        MoButtonP(True, False, False, False, False, False, False)
        ' moi is cleared here, so a second cancel takes the edit branch below.
        If moi = True Then
            moi = False
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    ' Cells are read by column caption, so renaming a grid column breaks every
                    ' read in this method.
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

                    ' nos becomes 1 only for an exact match on this payment-method text; any other
                    ' value, including an empty one, gives 0.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If

                    ' These fields keep the values as loaded from the grid. They differ from the
                    ' editors, which the user may change later. Val turns a blank ID into 0, so
                    ' CInt always receives a number.
                    idsua = CInt(txtID.Text)
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
                    ' The button set after a successful reload differs from the empty-grid case in
                    ' the fourth to sixth arguments.
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' With no selection, row 0 is focused and indext set to 0, so grid focus and
                    ' indext point at the same row again.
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

                    idsua = CInt(txtID.Text)
                    socts = txtSoPhieu.Text
                    ngays = dNgayLap.EditValue
                    makhs = txtMaKH.Text
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
                    manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
                    truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
                    xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
                    MoButtonP(True, False, False, True, True, True, False)
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                ' An empty grid leaves nothing to reload. LoadCTP(0) shows no detail lines.
                XoaTextP()
                MoButtonP(True, False, False, False, False, False, False)
                LoadCTP(0)
            End If

        Else
            If ts_trukhohang = 1 Then
                XoaXuatTam(CInt(txtID.Text))
            End If
            sua = False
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


            idsua = CInt(txtID.Text)
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            makhs = txtMaKH.Text
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV Sell")
            manvlap = GridView1.GetRowCellValue(indext, "Mã NV")
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")

            MoButtonP(True, False, False, True, True, True, False)
            LoadCTP(Val(txtID.EditValue))
            ' The button captions are reset again after the reload, only on the edit path.
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' This tail runs for every branch: detail editing ends and the detail inputs are cleared
        ' and locked.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub

    ''' <summary>
    ''' The amount comes from txtTongtien and the posting day from dNgayLap. The month and year come
    ''' from the thang and nam arguments. The locals ngays and tiennos shadow the form fields of the
    ''' same names, so those fields are left unchanged here.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal makh As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim cnn As New ClsDuLieu
        Dim sql As String
        Dim rs As SqlDataReader
        Dim ngaypsct As String
        Dim idcnb As Integer
        Dim ngays As String
        Dim thangs As String
        Dim tiennos As Double

        'Đối với ERP thì Ngày phát sinh nợ là ngày bán
        If dNgayLap.DateTime.Day < 10 Then
            ngays = "0" & dNgayLap.DateTime.Day
        Else
            ngays = dNgayLap.DateTime.Day
        End If

        If dNgayLap.DateTime.Month < 10 Then
            thangs = "0" & dNgayLap.DateTime.Month
        Else
            thangs = dNgayLap.DateTime.Month
        End If
        ' Builds a zero-padded month/day/year string to match CONVERT style 101 in the detail
        ' query. Day 5 of month 3 gives "03/05/" followed by the four-digit year.
        ngaypsct = thangs & "/" & ngays & "/" & dNgayLap.DateTime.Year

        ' Each Replace(tiennos, ",", ".") below turns the number's text into a SQL decimal literal
        ' under a comma-decimal culture. For example, 1234,5 becomes 1234.5.
        tiennos = txtTongtien.EditValue

        ' Doubled single quotes let the code sit inside the N'...' literals below.
        makh = Replace(makh, "'", "''")

        sql = "select stt from tbl_congnoban where thang=" & thang & _
              " and nam=" & nam & " and makh=N'" & makh & "'"

        ' Finds the summary row for this customer, month and year. Its stt links the detail rows.
        rs = cnn.ExeCuteReader(sql)
        If rs.Read = True Then
            idcnb = rs.GetValue(0)
            rs.Close()
            'Cập nhật công nợ tại điểm tổng
            sql = "update tbl_congnoban set psno=psno+" & Replace(tiennos, ",", ".") & _
                  ", cuoiky=cuoiky+" & Replace(tiennos, ",", ".") & _
                  " where makh=N'" & makh & "' and thang=" & thang & _
                  " and nam=" & nam
            ' The summary update adds the amount to both psno and cuoiky.
            cnn.ExeCuteNonquery(sql)
            'Kiểm tra tồn tại mã khách hàng để cập nhật
            sql = "select psno from tbl_ctcnban where CONVERT (VARCHAR(10), ngayps, 101)='" & _
                   ngaypsct & "' and makh=N'" & makh & "'"

            ' The day string carries the year, so this matches one calendar day for the customer.
            rs = cnn.ExeCuteReader(sql)
            If rs.Read = True Then
                ' The reader is closed before the command runs, so the connection is free for the
                ' next statement.
                sql = "update tbl_ctcnban set psno=psno+" & Replace(tiennos, ",", ".") & _
                " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngaypsct & _
                "'  and makh=N'" & makh & "'"
                rs.Close()
                cnn.ExeCuteNonquery(sql)
            Else
                'Đóng lại
                rs.Close()
                'Thêm chi tiết công nợ

                sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ", '" & _
                ngaypsct & "'," & Replace(tiennos, ",", ".") & ",0,N'" & _
                makh & "'," & idcnb & ")"
                ' Values are positional: month, year, day, amount as psno, 0 as psco, customer,
                ' summary stt. The table's column order must match.
                cnn.ExeCuteNonquery(sql)

            End If
            'Xóa đi các dòng bằng 0
            sql = "delete tbl_ctcnban where psno=0 and psco=0"
            ' These deletes cover every customer's rows in both tables, not only the one just
            ' posted.
            cnn.ExeCuteNonquery(sql)
            sql = "delete tbl_congnoban where psno=0 and psco=0 " & _
                  "and dauky=0 and cuoiky=0"
            cnn.ExeCuteNonquery(sql)
        Else
            ' No summary row exists yet. The value from cnn.MaxStt is used as the new row's stt
            ' and as the detail row's link.
            rs.Close()
            'Cập nhật công nợ tới điểm tổng

            idcnb = cnn.MaxStt("tbl_congnoban")
            ' Also positional. The amount goes in the fifth and seventh places and zeros in the
            ' fourth and sixth.
            sql = "insert into tbl_congnoban values(" & thang & "," & nam & ",N'" & _
                  makh & "',0," & Replace(tiennos, ",", ".") & ",0," & Replace(tiennos, ",", ".") & "," & idcnb & ")"
            cnn.ExeCuteNonquery(sql)

            'Thêm dữ liệu chi tiết

            sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ",'" & _
            ngaypsct & "'," & Replace(tiennos, ",", ".") & ",0,N'" & _
            makh & "'," & idcnb & ")"
            cnn.ExeCuteNonquery(sql)
        End If

    End Sub

    ''' <summary>
    ''' Returns local time as month/day/year plus a 24-hour time, every part zero-padded. For
    ''' example, 9 h 5 min 3 s appends " 09:05:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        ' Now is read once, so every part comes from the same instant even if a second boundary
        ' passes during formatting.
        Dim hientai As Date = Now
        Dim nt As String
        Dim ngay As String
        Dim thang As String
        If hientai.Day < 10 Then
            ngay = "0" & hientai.Day
        Else
            ngay = hientai.Day
        End If

        If hientai.Month < 10 Then
            thang = "0" & hientai.Month
        Else
            thang = hientai.Month
        End If
        nt = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            nt = nt & " 0" & hientai.Hour
        Else
            nt = nt & " " & hientai.Hour
        End If

        If hientai.Minute < 10 Then
            nt = nt & ":0" & hientai.Minute
        Else
            nt = nt & ":" & hientai.Minute
        End If

        If hientai.Second < 10 Then
            nt = nt & ":0" & hientai.Second
        Else
            nt = nt & ":" & hientai.Second
        End If

        Return nt
    End Function
End Class
