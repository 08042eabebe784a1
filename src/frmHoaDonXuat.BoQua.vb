Imports System.Data.SqlClient

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the invoice header's new and cancel buttons and posts an invoice total to a
    ''' customer's sales receivables. New mode sets moi, clears the header and detail, loads an
    ''' empty detail list and fills in the next id and invoice number from tbl_hoadonxuat. Cancel
    ''' uses moi to tell an abandoned new invoice from an abandoned edit. When ts_trukhohd is 1 it
    ''' first releases stock reservations, then reloads the header from GridView1 row indext.
    ''' CapNhatCongNo adds txtTongTien to tbl_congnoban and tbl_ctcnban for one customer, month and
    ''' year. ngaythaotac formats the current time as text.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False
        MoTextP(True)
        XoaTextP()
        dNgayHD.EditValue = Now.Date
        MoButtonP(False, True, True, False, False, False, True)

        MoTextCT(True)
        MoButtonCT(True, False, False)
        XoaTextCT()
        LoadCTP(0)
        Dim clsdl As New ClsDuLieu()
        txtID.Text = clsdl.NextIdNum("tbl_hoadonxuat", "id")
        txtSoHD.Text = clsdl.NextId("tbl_hoadonxuat", "sohd", 7)
        txtKHHD.Text = ts_khhd
        LoadMacDinh()
        txtSoHD.Focus()
    End Sub

    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        cmdAdd.Enabled = False
        cmdDelete.Enabled = False
        cmdUpdate.Enabled = False
        cmdAdd.Text = "Thêm"
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        ' Stock cleanup runs before the header fields are reloaded below. The delete therefore
        ' uses the month and year of the date still on the form, which belongs to the invoice
        ' being abandoned.
        If ts_trukhohd = 1 Then
            XoaSLChoXuat()
            Dim clsdl As New ClsDuLieu()
            ' Deletes rows for that month and year where tondau, nhap, xuat, toncuoi and tonthucte
            ' are all 0, across every item.
            Dim sql As String = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang=" & dNgayHD.DateTime.Month & " and nam=" & dNgayHD.DateTime.Year
            clsdl.ExeCuteNonquery(sql)
        End If
        ' moi is True only after cmdMoi_Click, so this branch abandons a new invoice and shows a
        ' saved one again.
        If moi = True Then
            moi = False
            If GridView1.RowCount > 0 Then
                ' A valid indext reloads that saved row. Otherwise the else branch falls back to
                ' the first row.
                If indext >= 0 Then
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = dNgayHD.EditValue
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    ' nos is 1 only when the payment text is exactly "Công nợ". Any other text,
                    ' including an empty one, gives 0.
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
                    MoButtonP(True, False, False, True, True, True, False)
                    ' This runs after MoButtonP, so for a row whose Xoá value is 1 it overrides
                    ' those states: delete stays enabled and edit is disabled.
                    If xoabo = 1 Then
                        cmdXoa.Enabled = True
                        cmdSua.Enabled = False
                    End If
                    ' The detail grid is reloaded for the header id just placed in txtID.
                    LoadCTP(Val(txtID.EditValue))
                Else
                    ' With no selected row, row 0 is focused and indext is set to 0, so later
                    ' handlers read the same row that is shown.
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
                    MoButtonP(True, False, False, True, True, True, False)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = True
                        cmdSua.Enabled = False
                    End If
                    LoadCTP(Val(txtID.EditValue))
                End If
            Else 'rowcount=0
                ' An empty list leaves a blank header and an empty detail grid.
                XoaTextP()
                MoButtonP(True, False, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else 'moi=false
            ' XoaXuatTam receives txtID before the id is overwritten from the grid row below.
            ' Swapping these steps would pass the reloaded id instead.
            If ts_trukhohd = 1 Then
                XoaXuatTam(txtID.Text)
            End If
            sua = False
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = dNgayHD.EditValue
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
            MoButtonP(True, False, False, True, True, True, False)
            If xoabo = 1 Then
                cmdXoa.Enabled = True
                cmdSua.Enabled = False
            End If
            LoadCTP(Val(txtID.EditValue))
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' Both branches end here: suact is cleared, header and detail inputs are locked, and
        ' detail buttons are disabled.
        suact = False
        MoTextP(False)
        MoTextCT(False)
        XoaTextCT()
        MoButtonCT(False, False, False)
    End Sub

    Private Sub CapNhatCongNo(ByVal makh As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim clsdl As New ClsDuLieu()
        Dim ngayctcn As String
        ' Quotes in the customer code are doubled once here, so every query below uses the escaped
        ' value.
        makh = Replace(makh, "'", "''")

        Dim days As String
        ' Day and month are zero-padded into month/day/year. Day 5 of month 3 gives "03/05/"
        ' followed by the year. This matches the text produced by CONVERT style 101 in the lookups
        ' below.
        If dNgayHD.DateTime.Day < 10 Then
            days = "0" & dNgayHD.DateTime.Day
        Else
            days = dNgayHD.DateTime.Day
        End If
        Dim months As String
        If dNgayHD.DateTime.Month < 10 Then
            months = "0" & dNgayHD.DateTime.Month
        Else
            months = dNgayHD.DateTime.Month
        End If
        ngayctcn = months & "/" & days & "/" & dNgayHD.DateTime.Year

        Dim tongtien As Double = Val(txtTongTien.EditValue)
        Dim sql As String = "select stt from tbl_congnoban where thang=" & thang & " and nam=" & nam & " and makh=N'" & makh & "'"
        Dim dr As SqlDataReader = clsdl.ExeCuteReader(sql)
        ' Branch on whether a receivables row exists for this customer, month and year. Its stt is
        ' kept for the detail row.
        If dr.Read Then
            Dim stt As Integer = dr.GetValue(0)
            dr.Close()
            ' Replacing commas with dots lets a total shown with a comma decimal separator, such
            ' as 1234,5, reach SQL as 1234.5. The same amount raises both psno and cuoiky.
            sql = "update tbl_congnoban set psno=psno+" & Replace(tongtien, ",", ".") & ", cuoiky=cuoiky+" & Replace(tongtien, ",", ".") & " where makh=N'" & makh & "' and thang=" & thang & " and nam=" & nam
            clsdl.ExeCuteNonquery(sql)
            ' Comparing CONVERT(VARCHAR(10), ngayps, 101) with ngayctcn matches on the calendar
            ' day only, ignoring any time part.
            sql = "select psno from tbl_ctcnban where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayctcn & "' and makh=N'" & makh & "'"
            Dim dr1 As SqlDataReader = clsdl.ExeCuteReader(sql)
            ' An existing detail row for that day accumulates the amount. Otherwise a new detail
            ' row is inserted with psco 0 and the stt of the summary row.
            If dr1.Read Then
                sql = "update tbl_ctcnban set psno=psno+" & Replace(tongtien, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayctcn & "'  and makh=N'" & makh & "'"
                dr1.Close()
                clsdl.ExeCuteNonquery(sql)
            Else
                dr1.Close()
                sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ", '" & ngayctcn & "'," & Replace(tongtien, ",", ".") & ",0,N'" & makh & "'," & stt & ")"
                clsdl.ExeCuteNonquery(sql)
            End If
            ' These cleanups have no customer or month filter. They remove zero rows for every
            ' customer and period.
            sql = "delete tbl_ctcnban where psno=0 and psco=0"
            clsdl.ExeCuteNonquery(sql)
            sql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            clsdl.ExeCuteNonquery(sql)
        Else
            dr.Close()
            ' MaxStt supplies the stt used by both inserts below, which links the new summary row
            ' and its first detail row.
            Dim stt As Integer = clsdl.MaxStt("tbl_congnoban")
            ' The inserted values are positional, so their order must match the table's columns.
            ' The amount fills the fifth and seventh places and the other amounts are 0.
            sql = "insert into tbl_congnoban values(" & thang & "," & nam & ",N'" & makh & "',0," & Replace(tongtien, ",", ".") & ",0," & Replace(tongtien, ",", ".") & "," & stt & ")"
            clsdl.ExeCuteNonquery(sql)
            ' The detail row uses the thang and nam arguments, but its date comes from dNgayHD.
            sql = "insert into tbl_ctcnban values(" & thang & "," & nam & ",'" & ngayctcn & "'," & Replace(tongtien, ",", ".") & ",0,N'" & makh & "'," & stt & ")"
            clsdl.ExeCuteNonquery(sql)
        End If

    End Sub

    ''' <summary>
    ''' Builds the current time as month/day/year hour:minute:second by appending to the function's
    ''' own return variable. Each part except the year is padded to two digits, so 9 hours, 5
    ''' minutes and 7 seconds append " 09:05:07".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim bayGio As DateTime = DateTime.Now
        Dim days As String
        If bayGio.Day < 10 Then
            days = "0" & bayGio.Day
        Else
            days = bayGio.Day
        End If
        Dim months As String
        If bayGio.Month < 10 Then
            months = "0" & bayGio.Month
        Else
            months = bayGio.Month
        End If
        ngaythaotac = months & "/" & days & "/" & bayGio.Year
        If bayGio.Hour < 10 Then
            ngaythaotac = ngaythaotac & " 0" & bayGio.Hour
        Else
            ngaythaotac = ngaythaotac & " " & bayGio.Hour
        End If
        If bayGio.Minute < 10 Then
            ngaythaotac = ngaythaotac & ":0" & bayGio.Minute
        Else
            ngaythaotac = ngaythaotac & ":" & bayGio.Minute
        End If
        If bayGio.Second < 10 Then
            ngaythaotac = ngaythaotac & ":0" & bayGio.Second
        Else
            ngaythaotac = ngaythaotac & ":" & bayGio.Second
        End If
    End Function

End Class
