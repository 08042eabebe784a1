' Saves the invoice on this form when the save button is pressed. It calls phathanhhoadon, and its
' reply decides whether anything is written. On success it writes the invoice header, its detail
' lines, optional stock movements, an audit log entry and the customer credit entries to SQL
' Server. The handler branches on the form flags moi (new) and sua (edit). An edit of an invoice
' whose phathanh is 1 first unconfirms payment and cancels it at the provider, voids the local row
' and reverses the old credit, then reissues the invoice as a new one. After every successful save
' it copies the month, year, credit flag, rounded total, customer, date, ID and number into form
' fields, which the next edit uses to undo the credit it recorded.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Math
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Xml
Imports System.ServiceModel

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two checks run before anything else: a True from TextRongP stops the save, and an empty grid
    ''' is refused. Neither touches the database or the invoice service.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        If TextRongP() = True Then Exit Sub
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu để lưu")
            Exit Sub
        End If
        Dim cm As New ClsDuLieu
        Dim strsql As String
        Dim i As Integer
        ' ttcongno is 1 only when the payment method text is exactly "Công nợ". It decides whether
        ' credit is posted through CapNhatCongNo, and it is kept in nos so the next edit knows
        ' whether to reverse it.
        Dim ttcongno As Integer
        Dim thang_c As String
        If cobHTTT.Text = "Công nợ" Then
            ttcongno = 1
        Else
            ttcongno = 0
        End If

        Dim ngays_c, ngaypss_c As String
        Dim ngayps_c As String
        Dim MH_c As String
        Dim DVT_c As String
        Dim Dgia_c As Double
        Dim DVc As Integer
        Dim sl_c As Double
        Dim id_c, MK_c As Integer

        ' ngayps_c is the invoice date in month-first MM/dd/yyyy form with zero padding. For
        ' example, 7 February gives "02/07/" plus the year. It is written as a quoted literal into
        ' the ngayhd column of both the insert and the update.
        If dNgayHD.DateTime.Day < 10 Then
            ngaypss_c = "0" & dNgayHD.DateTime.Day
        Else
            ngaypss_c = dNgayHD.DateTime.Day
        End If
        If dNgayHD.DateTime.Month < 10 Then
            thang_c = "0" & dNgayHD.DateTime.Month
        Else
            thang_c = dNgayHD.DateTime.Month
        End If
        ngayps_c = thang_c & "/" & ngaypss_c & "/" & dNgayHD.DateTime.Year

        Dim homNay As Date = Now
        ' ngays_c is today's date in the same MM/dd/yyyy form: day 5, month 3 gives "03/05/"
        ' plus the year. The thang_c and ngaypss_c temporaries are reused from the block
        ' above.
        If homNay.Day < 10 Then
            ngaypss_c = "0" & homNay.Day
        Else
            ngaypss_c = homNay.Day
        End If
        If homNay.Month < 10 Then
            thang_c = "0" & homNay.Month
        Else
            thang_c = homNay.Month
        End If
        ngays_c = thang_c & "/" & ngaypss_c & "/" & homNay.Year

        ' This is the new-invoice path. It also serves as the reissue target after an edit of a
        ' published invoice, because that edit sets moi to True partway through.
        If moi = True Then
            ' If the ID typed on the form already exists, the form gets the next free ID from
            ' NextIdNum and the handler exits. Nothing has been published yet, so the user simply
            ' saves again.
            strsql = "select id from tbl_hoadondientu where id=" & VB.Val(txtID.Text)
            Dim dt As SqlDataReader = cm.ExeCuteReader(strsql)
            If dt.Read() = True Then
                MsgBox("ID hoá đơn bị trùng")
                txtID.Text = cm.NextIdNum("tbl_hoadondientu", "id")
                dt.Close()
                Exit Sub
            End If
            dt.Close()
            ' The flash form is shown and DoEvents lets it paint before the service call blocks
            ' the UI thread. Every exit from here on closes it the same way.
            nhanflash = "Đang thực hiện..."
            frmFlash.Show()
            Application.DoEvents()

            ' The reply is either an "ERR:" code or "OK:" text whose part after the last "_" is the
            ' invoice number.
            Dim sign = phathanhhoadon()
            ' Each known error code shows its own message and exits before any database write, so
            ' a failed publish leaves no local trace.
            If sign = "ERR:1" Then
                MsgBox("Lỗi phát hành hoá đơn: Tài khoản đăng nhập sai hoặc không có quyền thêm khách hàng")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If sign = "ERR:3" Then
                MsgBox("Lỗi phát hành hoá đơn: Dữ liệu xml đầu vào không đúng quy định")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If sign = "ERR:5" Then
                MsgBox("Lỗi phát hành hoá đơn: Không phát hành được hóa đơn")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If sign = "ERR:7" Then
                MsgBox("Lỗi phát hành hoá đơn: User name không phù hợp, không tìm thấy company tương ứng cho user")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If sign = "ERR:10" Then
                MsgBox("Lỗi phát hành hoá đơn: Lô có số hóa đơn vượt quá max cho phép")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If sign = "ERR:20" Then
                MsgBox("Lỗi phát hành hoá đơn: Mẫu hoá đơn và ký hiệu không phù hợp, hoặc không tồn tại hóa đơn đã đăng kí có sử dụng Mẫu và ký hiệu truyền vào")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            ' SignTokenCore returns "ERR:-3 " followed by the exception text for any failure of the
            ' token or the call. Any other reply that does not start with "OK:" is an error the list
            ' does not name, and it stops the save too.
            If sign.StartsWith("ERR:-3") Then
                MsgBox("Lỗi phát hành hoá đơn: Hoá đơn chưa được ký điện tử bởi USB Token")
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If
            If Not sign.StartsWith("OK:") Then
                MsgBox("Lỗi phát hành hoá đơn: " & sign)
                frmFlash.Close()
                Application.DoEvents()
                Exit Sub
            End If

            ' The number is the text after the last underscore. For a 7-character reply whose last
            ' "_" is at index 4, Right takes 7-4-1 = 2 characters. Val turns that text into a
            ' number and Ghepsohoadon formats it for txtSoHD.
            Dim M As Integer = sign.LastIndexOf("_")
            Dim A As Integer = Len(sign)
            txtSoHD.Text = Ghepsohoadon(Val(VB.Right(sign, A - M - 1)))

            ' The summary of grid column 5 is the value stored as tienchuav (the pre-VAT total),
            ' as the update in the unpublished-edit branch shows.
            Dim tienv As Double = GridView2.Columns(5).SummaryItem.SummaryValue

            ' The insert lists no column names, so its values must follow the table's column
            ' order. Quotes in text are doubled, and decimal commas produced by the current
            ' culture are turned into dots, so 1234,5 becomes 1234.5. The trailing 1,1,0 stand
            ' where the log text records Thanh toán 1, Phát hành 1 and Xoá 0.
            strsql = "insert into tbl_hoadondientu values(" & VB.Val(txtID.Text) & ",N'" & Replace(txtSoHD.Text, "'", "''") & "',N'" & Replace(txtKHHD.Text, "'", "''") & "','" & ngayps_c & "','" & ngays_c & "',N'" & Replace(txtNguoiMua.Text, "'", "''") & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & VB.Val(txtVat.EditValue) & "," & Replace(tienv, ",", ".") & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongTien.EditValue), ",", ".") & "," & dNgayHD.DateTime.Month & "," & dNgayHD.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "',1,1,0,N'" & Replace(txtGhichu.Text, "'", "''") & "')"

            cm.ExeCuteNonquery(strsql)
            ' The log text holds the header fields and then, inside square brackets, one " -Mã MH:
            ' …" entry per grid row. The bracket is closed after the loop.
            strcapnhatmoi = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & VB.Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(tienv, ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Thanh toán: 1; Phát hành: 1; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
            ' Each grid row becomes one tbl_cthddientu row under the same invoice ID. Its line
            ' number is i + 1, so lines count from 1 in grid order.
            For i = 0 To GridView2.RowCount - 1
                MH_c = GridView2.GetRowCellValue(i, "Mã MH")
                DVT_c = GridView2.GetRowCellValue(i, "ĐVT")
                Dgia_c = GridView2.GetRowCellValue(i, "Đơn giá")
                sl_c = GridView2.GetRowCellValue(i, "SL")
                tienv = GridView2.GetRowCellValue(i, "Thành tiền")
                DVc = VB.Val(GridView2.GetRowCellValue(i, "DV"))
                MK_c = VB.Val(GridView2.GetRowCellValue(i, "KM"))
                id_c = VB.Val(GridView2.GetRowCellValue(i, "ID"))

                strsql = "insert into tbl_cthddientu values(" & VB.Val(txtID.Text) & ",N'" & Replace(MH_c, "'", "''") & "',N'" & Replace(DVT_c, "'", "''") & "'," & Replace(sl_c, ",", ".") & "," & Replace(Dgia_c, ",", ".") & "," & Replace(tienv, ",", ".") & "," & DVc & "," & MK_c & "," & id_c & "," & i + 1 & ")"
                cm.ExeCuteNonquery(strsql)
                strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & MH_c & "; Số lượng: " & sl_c & "; Đơn giá: " & Dgia_c & "; Thành tiền: " & tienv & "; DV: " & DVc & "; MK: " & MK_c & "; ID: " & id_c
                ' Stock is moved only when the ts_trukhohd setting is 1 and the row's DV value is
                ' 0. tienv is reassigned here to the row amount plus VAT: for example, 200000 at
                ' VAT 10 becomes 200000 + 20000 = 220000. After the loop tienv no longer holds the
                ' invoice total, and the code below does not read it again.
                If ts_trukhohd = 1 Then
                    If DVc = 0 Then
                        tienv = tienv + (tienv * (VB.Val(txtVat.EditValue) / 100))
                        ' The row's quantity leaves choxuat and toncuoi and is added to xuat. The
                        ' VAT-inclusive amount is added to tienxuat. tientoncuoi drops by the
                        ' row's giatoncuoi times the quantity. The row is matched by the grid
                        ' row's ID column.
                        strsql = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sl_c, ",", ".") & ", xuat=xuat+" & Replace(sl_c, ",", ".") & ", tienxuat=tienxuat+" & Replace(tienv, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl_c, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(sl_c, ",", ".") & ") where id=" & id_c
                        cm.ExeCuteNonquery(strsql)
                    End If
                End If
            Next
            strcapnhatmoi = strcapnhatmoi & "]"
            strcapnhatcu = ""
            ' For a new invoice the old-value field is empty, so the log records only the new
            ' text.
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Lập mới hoá đơn',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            cm.ExeCuteNonquery(strsql)
            ' strcapnhatcu keeps the text just logged, so the next edit writes it as the before
            ' value next to its own after value.
            strcapnhatcu = strcapnhatmoi

            ' Credit is posted only for the "Công nợ" payment method, using the invoice's
            ' customer, month and year.
            If ttcongno = 1 Then
                CapNhatCongNo(txtMaKH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
            End If
            frmFlash.Close()
            Application.DoEvents()

            ' These form fields remember what this save recorded. The edit branch reads them to
            ' find and subtract the old credit (nos, tiennos, makhs, ngays, ts, ns) and to locate
            ' the row (idsua). The total is rounded to a whole number here.
            ts = dNgayHD.DateTime.Month
            ns = dNgayHD.DateTime.Year
            nos = ttcongno
            tiennos = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
            makhs = txtMaKH.Text
            ngays = dNgayHD.EditValue
            idsua = txtID.Text
            socts = txtSoHD.Text
            manv = manvdn
            indext = 0
            LoadPhieu()
            MsgBox("Lưu thành công")
            ' A successful save leaves view mode: both flags are cleared by the end, the inputs
            ' are locked and the detail inputs are emptied.
            moi = False
            MoTextP(False)
            MoTextCT(False)
            XoaTextCT()
            MoButtonP(True, False, False, True, True, True)
            MoButtonCT(False, False, False)
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdMoi.Focus()
        End If
        ' This is the edit path. Which branch it takes depends on phathanh, the published flag of
        ' the loaded invoice.
        If sua = True Then
            Dim ngays_s, thang_s As String
            Dim ngayps_s As String   'cu
            ' ngayps_s is the previously saved invoice date (ngays) in MM/dd/yyyy form. That is
            ' the same text SQL Server's CONVERT style 101 produces, so the string comparison in
            ' the credit-detail update can match zero-padded dates.
            If ngays.Date.Day < 10 Then
                ngays_s = "0" & ngays.Date.Day
            Else
                ngays_s = ngays.Date.Day
            End If
            If ngays.Date.Month < 10 Then
                thang_s = "0" & ngays.Date.Month
            Else
                thang_s = ngays.Date.Month
            End If
            ngayps_s = thang_s & "/" & ngays_s & "/" & ngays.Date.Year
            If phathanh = 1 Then
                ' Declining this prompt exits with nothing changed. Accepting it starts a sequence
                ' of steps that each exit on failure without undoing the earlier ones.
                If MsgBoxResult.Yes = MsgBox("Trước khi điều chỉnh hoá đơn, bạn cần huỷ phát hành, bạn có muốn thực hiện không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then
                    nhanflash = "Đang thực hiện..."
                    frmFlash.Show()
                    Application.DoEvents()

                    ' Payment is unconfirmed only when the loaded invoice has thanhtoan 1. The key
                    ' is template, serial and invoice number joined by semicolons, and any reply
                    ' other than exactly "OK:" stops the edit.
                    If thanhtoan = 1 Then
                        Dim _BusinessService As business.BusinessService = New business.BusinessService
                        _BusinessService.Url = ts_servicebusiness
                        If ("OK:" <> _BusinessService.unConfirmPayment(ts_mauhd & ";" & ts_khhd & ";" & txtSoHD.Text, ts_taikhoanph, cm.Decrypt(ts_matkhauph))) Then
                            MsgBox("Huỷ thanh toán không thành công, vui lòng kiểm tra lại đường truyền, chữ ký số và thông tin tài khoản")
                            frmFlash.Close()
                            Application.DoEvents()
                            Exit Sub
                        End If
                    End If

                    ' The cancel request names the invoice by the serial setting, wrapped in
                    ' CDATA, and by the invoice number currently in txtSoHD.
                    Dim xmlHuy As String = "<Invoices><Inv><Serial><![CDATA[" & ts_khhd & "]]></Serial><InvNo>" & txtSoHD.Text & "</InvNo></Inv></Invoices>"
                    ' Here success is the exact reply "OK". On failure DanhDauChuaThanhToan runs
                    ' before exiting, since the payment may already have been unconfirmed by the
                    ' step above.
                    If "OK" <> SignTokenCore.VNPTEInvoiceSignToken.CancelInvoiceWithToken(ts_taikhoanhd, cm.Decrypt(ts_matkhauhd), xmlHuy, ts_taikhoanph, cm.Decrypt(ts_matkhauph), ts_mauhd, ts_servicepublish) Then
                        MsgBox("Huỷ phát hành không thành công, vui lòng kiểm tra lại đường truyền, chữ ký số và thông tin tài khoản")
                        DanhDauChuaThanhToan()
                        frmFlash.Close()
                        Application.DoEvents()
                        Exit Sub
                    End If

                    ' The stock movements of the old invoice are handed to XoaXuatTam only when
                    ' stock deduction is on, mirroring the condition under which they were
                    ' written.
                    If ts_trukhohd = 1 Then
                        XoaXuatTam(Val(txtID.Text))
                    End If

                    XoaChiTiet(Val(txtID.Text))

                    ' The old row is voided by idsua, the ID remembered from the last save or
                    ' load, not by txtID. The row is kept with xoa=1 rather than deleted.
                    strsql = "update tbl_hoadondientu set phathanh=0,thanhtoan=0, xoa=1 where id=" & VB.Val(idsua)
                    cm.ExeCuteNonquery(strsql)
                    ' The previous credit amount is taken out of the detail row for the old date
                    ' and customer and out of that month's summary, as when an issued invoice is
                    ' deleted. This uses the values remembered at the last save, so it must run
                    ' before those values are overwritten below.
                    If nos = 1 Then
                        strsql = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayps_s & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                        cm.ExeCuteNonquery(strsql)
                        strsql = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                        cm.ExeCuteNonquery(strsql)
                        strsql = "delete tbl_ctcnban where psno=0 and psco=0"
                        cm.ExeCuteNonquery(strsql)
                        strsql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                        cm.ExeCuteNonquery(strsql)
                    End If

                    ' From here on the edit is a new invoice: if the publish below fails, saving
                    ' again issues it through the new-invoice path.
                    moi = True
                    sua = False
                    txtID.Text = cm.NextIdNum("tbl_hoadondientu", "id")

                    ' By this point the old invoice is already cancelled both at the provider and
                    ' locally. An error reply exits and leaves it that way, with the edit on the form
                    ' as a new invoice, to be saved again or dropped.
                    Dim sign = phathanhhoadon()
                    If sign = "ERR:1" Then
                        MsgBox("Lỗi phát hành hoá đơn: Tài khoản đăng nhập sai hoặc không có quyền thêm khách hàng")
                        Exit Sub
                    End If
                    If sign = "ERR:3" Then
                        MsgBox("Lỗi phát hành hoá đơn: Dữ liệu xml đầu vào không đúng quy định")
                        Exit Sub
                    End If
                    If sign = "ERR:5" Then
                        MsgBox("Lỗi phát hành hoá đơn: Không phát hành được hóa đơn")
                        Exit Sub
                    End If
                    If sign = "ERR:7" Then
                        MsgBox("Lỗi phát hành hoá đơn: User name không phù hợp, không tìm thấy company tương ứng cho user")
                        Exit Sub
                    End If
                    If sign = "ERR:10" Then
                        MsgBox("Lỗi phát hành hoá đơn: Lô có số hóa đơn vượt quá max cho phép")
                        Exit Sub
                    End If
                    If sign = "ERR:20" Then
                        MsgBox("Lỗi phát hành hoá đơn: Mẫu hoá đơn và ký hiệu không phù hợp, hoặc không tồn tại hóa đơn đã đăng kí có sử dụng Mẫu và ký hiệu truyền vào")
                        Exit Sub
                    End If
                    If sign.StartsWith("ERR:-3") Then
                        MsgBox("Lỗi phát hành hoá đơn: Hoá đơn chưa được ký điện tử bởi USB Token")
                        frmFlash.Close()
                        Application.DoEvents()
                        Exit Sub
                    End If
                    If Not sign.StartsWith("OK:") Then
                        MsgBox("Lỗi phát hành hoá đơn: " & sign)
                        frmFlash.Close()
                        Application.DoEvents()
                        Exit Sub
                    End If

                    ' The new number is read from the reply exactly as in the new-invoice path.
                    Dim M As Integer = sign.LastIndexOf("_")
                    Dim A As Integer = Len(sign)
                    txtSoHD.Text = Ghepsohoadon(Val(VB.Right(sign, A - M - 1)))
                    Dim tienv As Double = GridView2.Columns(5).SummaryItem.SummaryValue
                    ' The reissued invoice is inserted under the fresh ID with the new number,
                    ' today's date as ngayph and the same positional column order as the
                    ' new-invoice insert.
                    strsql = "insert into tbl_hoadondientu values(" & VB.Val(txtID.Text) & ",N'" & Replace(txtSoHD.Text, "'", "''") & "',N'" & Replace(txtKHHD.Text, "'", "''") & "','" & ngayps_c & "','" & ngays_c & "',N'" & Replace(txtNguoiMua.Text, "'", "''") & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & VB.Val(txtVat.EditValue) & "," & Replace(tienv, ",", ".") & "," & Replace(CDbl(txtTienVat.EditValue), ",", ".") & "," & Replace(CDbl(txtTongTien.EditValue), ",", ".") & "," & dNgayHD.DateTime.Month & "," & dNgayHD.DateTime.Year & ",N'" & Replace(manvdn, "'", "''") & "',1,1,0,N'" & Replace(txtGhichu.Text, "'", "''") & "')"
                    cm.ExeCuteNonquery(strsql)
                    strcapnhatmoi = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & VB.Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(tienv, ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Thanh toán: 1; Phát hành: 1; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
                    ' Detail rows and stock movements are written again for every grid row. The
                    ' old ones were removed by XoaChiTiet and, when stock deduction is on, by
                    ' XoaXuatTam above.
                    For i = 0 To GridView2.RowCount - 1
                        MH_c = GridView2.GetRowCellValue(i, "Mã MH")
                        DVT_c = GridView2.GetRowCellValue(i, "ĐVT")
                        Dgia_c = GridView2.GetRowCellValue(i, "Đơn giá")
                        sl_c = GridView2.GetRowCellValue(i, "SL")
                        tienv = GridView2.GetRowCellValue(i, "Thành tiền")
                        DVc = VB.Val(GridView2.GetRowCellValue(i, "DV"))
                        MK_c = VB.Val(GridView2.GetRowCellValue(i, "KM"))
                        id_c = VB.Val(GridView2.GetRowCellValue(i, "ID"))
                        strsql = "insert into tbl_cthddientu values(" & VB.Val(txtID.Text) & ",N'" & Replace(MH_c, "'", "''") & "',N'" & Replace(DVT_c, "'", "''") & "'," & Replace(sl_c, ",", ".") & "," & Replace(Dgia_c, ",", ".") & "," & Replace(tienv, ",", ".") & "," & DVc & "," & MK_c & "," & id_c & "," & i + 1 & ")"
                        cm.ExeCuteNonquery(strsql)
                        strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & MH_c & "; SL: " & sl_c & "; ĐƠn giá: " & Dgia_c & "; Thành tiền: " & tienv & "; DV: " & DVc & "; KM: " & MK_c & "; ID: " & id_c
                        If ts_trukhohd = 1 Then
                            If DVc = 0 Then
                                tienv = tienv + (tienv * (VB.Val(txtVat.EditValue) / 100))
                                strsql = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(sl_c, ",", ".") & ", xuat=xuat+" & Replace(sl_c, ",", ".") & ", tienxuat=tienxuat+" & Replace(tienv, ",", ".") & ", toncuoi=toncuoi-" & Replace(sl_c, ",", ".") & ", tientoncuoi=tientoncuoi-(giatoncuoi*" & Replace(sl_c, ",", ".") & ") where id=" & id_c
                                cm.ExeCuteNonquery(strsql)
                            End If
                        End If
                    Next
                    strcapnhatmoi = strcapnhatmoi & "]"
                    ' This log entry stamps the time directly as MM/dd/yyyy HH:mm:ss. It pairs the
                    ' text from the previous save (strcapnhatcu) with the new text, giving a
                    ' before and after record.
                    strsql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn điện tử đã phát hành',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                    cm.ExeCuteNonquery(strsql)
                    strcapnhatcu = strcapnhatmoi

                    ' The new credit is posted after the old amount was subtracted above, so an
                    ' unchanged credit invoice ends with its amount counted once.
                    If ttcongno = 1 Then
                        CapNhatCongNo(txtMaKH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                    End If

                    frmFlash.Close()
                    Application.DoEvents()

                    ' The remembered values are refreshed only after the reversal above has used
                    ' the old ones.
                    ts = dNgayHD.DateTime.Month
                    ns = dNgayHD.DateTime.Year
                    nos = ttcongno
                    tiennos = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
                    makhs = txtMaKH.Text
                    ngays = dNgayHD.EditValue
                    idsua = txtID.Text
                    socts = txtSoHD.Text
                    manv = manvdn
                    LoadPhieu()

                    MsgBox("Sửa thành công")
                    ' All three flags are cleared here because moi was set to True during the
                    ' reissue.
                    moi = False
                    sua = False
                    suact = False
                    MoTextP(False)
                    MoTextCT(False)
                    XoaTextCT()
                    MoButtonP(True, False, False, True, True, True)
                    MoButtonCT(False, False, False)
                    cmdDelete.Text = "Xóa"
                    cmdUpdate.Text = "Sửa"
                    cmdMoi.Focus()
                Else
                    Exit Sub
                End If
            Else
                ' An unpublished invoice can be edited only when its month number equals the
                ' current month number. The year is not compared.
                If DateTime.Now.Month <> dNgayHD.DateTime.Month Then
                    MsgBox("Không chỉnh được hoá đơn chưa phát hành khác tháng hiện tại")
                    Exit Sub
                End If

                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                ' Any error reply exits before the database is touched, so the row keeps phathanh
                ' 0.
                Dim sign = phathanhhoadon()
                If sign = "ERR:1" Then
                    MsgBox("Lỗi phát hành hoá đơn: Tài khoản đăng nhập sai hoặc không có quyền thêm khách hàng")
                    Exit Sub
                End If
                If sign = "ERR:3" Then
                    MsgBox("Lỗi phát hành hoá đơn: Dữ liệu xml đầu vào không đúng quy định")
                    Exit Sub
                End If
                If sign = "ERR:5" Then
                    MsgBox("Lỗi phát hành hoá đơn: Không phát hành được hóa đơn")
                    Exit Sub
                End If
                If sign = "ERR:7" Then
                    MsgBox("Lỗi phát hành hoá đơn: User name không phù hợp, không tìm thấy company tương ứng cho user")
                    Exit Sub
                End If
                If sign = "ERR:10" Then
                    MsgBox("Lỗi phát hành hoá đơn: Lô có số hóa đơn vượt quá max cho phép")
                    Exit Sub
                End If
                If sign = "ERR:20" Then
                    MsgBox("Lỗi phát hành hoá đơn: Mẫu hoá đơn và ký hiệu không phù hợp, hoặc không tồn tại hóa đơn đã đăng kí có sử dụng Mẫu và ký hiệu truyền vào")
                    Exit Sub
                End If
                If sign.StartsWith("ERR:-3") Then
                    MsgBox("Lỗi phát hành hoá đơn: Hoá đơn chưa được ký điện tử bởi USB Token")
                    frmFlash.Close()
                    Application.DoEvents()
                    Exit Sub
                End If
                If Not sign.StartsWith("OK:") Then
                    MsgBox("Lỗi phát hành hoá đơn: " & sign)
                    frmFlash.Close()
                    Application.DoEvents()
                    Exit Sub
                End If

                Dim M As Integer = sign.LastIndexOf("_")
                Dim A As Integer = Len(sign)
                txtSoHD.Text = Ghepsohoadon(Val(VB.Right(sign, A - M - 1)))
                Dim tienv As Double = GridView2.Columns(5).SummaryItem.SummaryValue
                ' The existing row is updated in place by idsua. It is marked published and paid
                ' with the new number, the dates and the totals. The ID does not change.
                strsql = "update tbl_hoadondientu set ghichu=N'" & Replace(txtGhichu.Text, "'", "''") & "', phathanh=1, thanhtoan=1, ngayhd=N'" & ngayps_c & "', ngayph=N'" & ngays_c & "', sohd=N'" & Replace(txtSoHD.Text, "'", "''") & "',tennguoimua=N'" & Replace(txtNguoiMua.Text, "'", "''") & "',makh=N'" & Replace(txtMaKH.Text, "'", "''") & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',vat=" & VB.Val(txtVat.EditValue) & ",tienchuav=" & Replace(tienv, ",", ".") & ",tienv=" & Replace(CDbl(txtTienVat.EditValue), ",", ".") & ",tiencov=" & Replace(CDbl(txtTongTien.EditValue), ",", ".") & ", thang=" & dNgayHD.DateTime.Month & ",nam=" & dNgayHD.DateTime.Year & " where id=" & VB.Val(idsua)
                cm.ExeCuteNonquery(strsql)
                strcapnhatmoi = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Replace(txtNguoiMua.Text, "'", "''") & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & VB.Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(tienv, ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Thanh toán: 1; Phát hành: 1; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
                ' This loop only builds the log text. In this branch no detail rows are inserted
                ' and no stock is moved.
                For i = 0 To GridView2.RowCount - 1
                    MH_c = GridView2.GetRowCellValue(i, "Mã MH")
                    DVT_c = GridView2.GetRowCellValue(i, "ĐVT")
                    Dgia_c = GridView2.GetRowCellValue(i, "Đơn giá")
                    sl_c = GridView2.GetRowCellValue(i, "SL")
                    tienv = GridView2.GetRowCellValue(i, "Thành tiền")
                    DVc = VB.Val(GridView2.GetRowCellValue(i, "DV"))
                    MK_c = VB.Val(GridView2.GetRowCellValue(i, "KM"))
                    id_c = VB.Val(GridView2.GetRowCellValue(i, "ID"))
                    strcapnhatmoi = strcapnhatmoi & " -Mã MH: " & MH_c & "; SL: " & sl_c & "; ĐƠn giá: " & Dgia_c & "; Thành tiền: " & tienv & "; DV: " & DVc & "; KM: " & MK_c & "; ID: " & id_c
                Next
                strcapnhatmoi = strcapnhatmoi & "]"
                strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Cập nhật hoá đơn điện tử chưa phát hành',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cm.ExeCuteNonquery(strsql)
                strcapnhatcu = strcapnhatmoi

                ' The old credit amount is subtracted using the values remembered at the last
                ' save. This must happen before the new amount is posted and before those values
                ' are overwritten. For example, a remembered tiennos of 1500000 is taken off both
                ' the dated detail row and that month's psno and cuoiky.
                If nos = 1 Then
                    strsql = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayps_s & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                    cm.ExeCuteNonquery(strsql)
                    strsql = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where makh=N'" & Replace(makhs, "'", "''") & "' and thang=" & ts & " and nam=" & ns
                    cm.ExeCuteNonquery(strsql)
                    ' These cleanup deletes are not limited to this customer. They remove every
                    ' row of each table whose amounts are all zero, including rows that only just
                    ' reached zero through the subtraction above.
                    strsql = "delete tbl_ctcnban where psno=0 and psco=0"
                    cm.ExeCuteNonquery(strsql)
                    strsql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                    cm.ExeCuteNonquery(strsql)
                End If

                If ttcongno = 1 Then
                    CapNhatCongNo(txtMaKH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                End If

                frmFlash.Close()
                Application.DoEvents()

                ' The remembered values are refreshed for the next edit, now that the reversal has
                ' used the old ones.
                ts = dNgayHD.DateTime.Month
                ns = dNgayHD.DateTime.Year
                nos = ttcongno
                tiennos = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0)
                makhs = txtMaKH.Text
                ngays = dNgayHD.EditValue
                idsua = txtID.Text
                socts = txtSoHD.Text
                manv = manvdn
                LoadPhieu()

                MsgBox("Sửa thành công")
                ' moi is already False in this branch, so only the edit flags are cleared.
                sua = False
                suact = False
                MoTextP(False)
                MoTextCT(False)
                XoaTextCT()
                MoButtonP(True, False, False, True, True, True)
                MoButtonCT(False, False, False)
                cmdDelete.Text = "Xóa"
                cmdUpdate.Text = "Sửa"
                cmdMoi.Focus()
            End If
        End If
    End Sub

End Class
