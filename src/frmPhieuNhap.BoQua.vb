Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels the pending add or edit and puts the form back to browsing. After an add, it reloads
    ''' the grid row at indext, or row 0 if no row was chosen, or clears the form if the grid is
    ''' empty. After an edit, it reloads the row at indext. The row's values are also copied into
    ''' idsua, socts, ngays, mnccs, tiennos, ts, ns, manv, manvlap, truno and vats. Every path ends
    ''' by locking the inputs below.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        If moi = True Then
            moi = False
            MoButtonP(True, False, False, True, True, True)
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    ' nos becomes 1 only when the payment-method cell reads exactly "Công nợ". Any
                    ' other text, including an empty cell, gives 0.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    ' Val keeps only the leading number of the ID cell. The later LoadCTP call
                    ' reads this value back through txtID.EditValue.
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
                    ' This loads the detail lines of the restored receipt, keyed by the numeric ID
                    ' just written to txtID.
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' A negative indext means no row was chosen, so the first row is focused and
                    ' used. indext is set to 0 so later actions read the same row.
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
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else
                ' With no rows there is nothing to restore. The header fields are cleared, only
                ' the first button stays enabled, and LoadCTP(0) is called with ID 0.
                XoaTextP()
                MoButtonP(True, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else ' sua
            ' The edit branch reloads the row at indext, so fields changed during the edit go back
            ' to their stored values.
            sua = False
            MoButtonP(True, False, False, True, True, True)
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
            LoadCTP(Val(txtID.EditValue))

            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If

        ' This runs after both branches. The header and detail inputs are made read-only, the
        ' detail fields are emptied and the detail buttons are disabled.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub

    ''' <summary>
    ''' Adds the receipt total in txtTongtien to the supplier's row for the month in tbl_congnomua,
    ''' and to the supplier's row for the receipt date in tbl_ctcnmua. Missing rows are created
    ''' first. A new detail row carries the stt of its monthly row.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal mncc As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim clsDuLieu As New ClsDuLieu
        mncc = Replace(mncc, "'", "''")
        Dim ngay As String
        ' The day and month are padded to two digits. Day 5 gives "05" and day 12 stays "12", so
        ' the text matches CONVERT style 101 (mm/dd/yyyy) used in the queries below.
        If dNgayLap.DateTime.Day < 10 Then
            ngay = "0" & dNgayLap.DateTime.Day
        Else
            ngay = dNgayLap.DateTime.Day
        End If
        Dim thangg As String
        If dNgayLap.DateTime.Month < 10 Then
            thangg = "0" & dNgayLap.DateTime.Month
        Else
            thangg = dNgayLap.DateTime.Month
        End If
        ' This local ngays hides the form-level ngays, so the field set when a row is loaded is
        ' not changed here.
        Dim ngays As String = thangg & "/" & ngay & "/" & dNgayLap.DateTime.Year
        Dim sql As String
        Dim stt As Integer
        Dim tiens As Double = txtTongtien.EditValue
        sql = "select stt from tbl_congnomua where thang=" & thang & " and nam=" & nam & " and mancc=N'" & mncc & "'"
        Dim dta As SqlClient.SqlDataReader = clsDuLieu.ExeCuteReader(sql)
        If dta.Read = True Then
            stt = dta.GetValue(0)
            dta.Close()
            ' When the Double is joined into the SQL text, it follows the current culture. In a
            ' culture with a decimal comma, 1234,5 would become 1234.5 here, so the SQL reads it
            ' as a number.
            sql = "update tbl_congnomua set psno=psno+" & Replace(tiens, ",", ".") & ", cuoiky=cuoiky+" & Replace(tiens, ",", ".") & " where mancc=N'" & mncc & "' and thang=" & thang & " and nam=" & nam
            clsDuLieu.ExeCuteNonquery(sql)

            ' Only the date part of ngayps is compared, as mm/dd/yyyy, so any time of day stored
            ' in ngayps is ignored.
            sql = "select psno from tbl_ctcnmua where CONVERT (VARCHAR(10), ngayps, 101)='" & ngays & "' and mancc=N'" & mncc & "'"
            Dim dts As SqlClient.SqlDataReader = clsDuLieu.ExeCuteReader(sql)
            If dts.Read = True Then
                sql = "update tbl_ctcnmua set psno=psno+" & Replace(tiens, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngays & "'  and mancc=N'" & mncc & "'"
                dts.Close()
                clsDuLieu.ExeCuteNonquery(sql)
            Else
                dts.Close()
                ' The new detail row takes the stt read from the existing monthly row, which ties
                ' it to that row.
                sql = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngays & "'," & Replace(tiens, ",", ".") & ",0,N'" & mncc & "'," & stt & ")"
                clsDuLieu.ExeCuteNonquery(sql)
            End If
            ' These deletes filter on the zero columns only, with no supplier or month filter, so
            ' they remove every all-zero row in both tables. They run only when a monthly row
            ' already existed.
            sql = "delete tbl_ctcnmua where psno=0 and psco=0"
            clsDuLieu.ExeCuteNonquery(sql)
            sql = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            clsDuLieu.ExeCuteNonquery(sql)
        Else
            dta.Close()
            ' No monthly row exists yet, so a new stt is taken from MaxStt. The new monthly row
            ' starts with 0 in the first amount column and tiens in the second and fourth. The
            ' detail row reuses the same stts, so the two new rows stay linked.
            Dim stts As Integer = clsDuLieu.MaxStt("tbl_congnomua")
            sql = "insert into tbl_congnomua values(" & thang & "," & nam & ",N'" & mncc & "',0," & Replace(tiens, ",", ".") & ",0," & Replace(tiens, ",", ".") & "," & stts & ")"
            clsDuLieu.ExeCuteNonquery(sql)
            sql = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngays & "'," & Replace(tiens, ",", ".") & ",0,N'" & mncc & "'," & stts & ")"
            clsDuLieu.ExeCuteNonquery(sql)
        End If
    End Sub

    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" with a 24-hour clock and every part
    ''' padded to two digits. For example, 9:05:07 in the evening becomes "21:05:07".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim chuoi As String
        Dim ngay, thang As String
        Dim hienTai As Date = Date.Now
        If hienTai.Day < 10 Then
            ngay = "0" & hienTai.Day
        Else
            ngay = hienTai.Day
        End If

        If hienTai.Month < 10 Then
            thang = "0" & hienTai.Month
        Else
            thang = hienTai.Month
        End If
        chuoi = thang & "/" & ngay & "/" & hienTai.Year
        ' Hour runs from 0 to 23, so midnight is written as "00".
        If hienTai.Hour < 10 Then
            chuoi = chuoi & " 0" & hienTai.Hour
        Else
            chuoi = chuoi & " " & hienTai.Hour
        End If
        If hienTai.Minute < 10 Then
            chuoi = chuoi & ":0" & hienTai.Minute
        Else
            chuoi = chuoi & ":" & hienTai.Minute
        End If
        If hienTai.Second < 10 Then
            chuoi = chuoi & ":0" & hienTai.Second
        Else
            chuoi = chuoi & ":" & hienTai.Second
        End If
        Return chuoi
    End Function

End Class
