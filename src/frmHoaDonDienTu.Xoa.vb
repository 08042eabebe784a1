Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports SignTokenCore
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Net.Mail
Imports System.Drawing.Imaging

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two clicks are needed to delete. With no invoice number shown, this only loads a grid row
    ''' into the form, as editing does. Once a number is shown, the invoice is deleted. An issued
    ''' invoice is first cancelled at the remote services, and it is deleted locally only if every
    ''' remote step succeeds. Both paths then write a log row, remove the detail lines and reverse
    ''' any customer debt.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        Dim idct, dienvu, km As Integer
        Dim Dvt, mamh, strngay, strthang, tp As String
        Dim thanhtien, dongia, soluong As Double
        ' An empty grid gets only the message, and nothing is loaded.
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần xóa")
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row was remembered, so the first grid row is focused
                ' and loaded instead.
                If indext >= 0 Then
                    Me.txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    Me.txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    Me.txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    Me.dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = dNgayHD.EditValue
                    Me.txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    Me.txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    Me.txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    Me.cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    Me.txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    ' nos decides whether the debt tables are reversed when this invoice is later
                    ' deleted.
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    Me.txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    Me.txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    Me.txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ' tiennos is the amount subtracted from the customer's debt, and ts and ns
                    ' below pick the monthly debt row it is taken from.
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    ' For an invoice already marked deleted (xoabo = 1), the lines after this call
                    ' switch Delete and Edit off again, so it cannot be deleted twice.
                    MoButtonP(True, False, False, True, True, True)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    ' LoadCTP fills GridView2, and the delete reads GridView2's lines into the log
                    ' text.
                    LoadCTP(CInt(Val(txtID.EditValue)))
                Else
                    Me.GridView1.Focus()
                    Me.GridView1.FocusedRowHandle = 0
                    indext = 0
                    Me.txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = CInt(txtID.Text)
                    Me.txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
                    socts = GridView1.GetRowCellValue(indext, "Số HĐ")
                    Me.txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
                    kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
                    Me.dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
                    ngays = dNgayHD.EditValue
                    Me.txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
                    thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
                    phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
                    xoabo = GridView1.GetRowCellValue(indext, "Xoá")
                    Me.txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
                    Me.txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    Me.cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
                    Me.txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                        nos = 1
                    Else
                        nos = 0
                    End If
                    Me.txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
                    vats = txtVat.EditValue
                    Me.txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
                    Me.txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    manv = GridView1.GetRowCellValue(indext, "Mã NV")
                    MoButtonP(True, False, False, True, True, True)
                    If xoabo = 1 Then
                        cmdXoa.Enabled = False
                        cmdSua.Enabled = False
                    End If
                    Me.LoadCTP(CInt(Val(txtID.EditValue)))
                End If
            End If
        Else
            ' Unlike editing, there is no exemption for an admin account here. Only the employee
            ' recorded on the invoice may delete it.
            If manv <> manvdn Then
                MsgBox("Không được phép xóa hoá đơn của tài khoản khác được", MsgBoxStyle.OkOnly)
            Else
                ' Answering No leaves everything untouched. The splash screen is shown only after
                ' a Yes.
                If MsgBoxResult.Yes = MsgBox("Bạn muốn xoá hoá đơn này không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then
                    nhanflash = "Đang thực hiện..."
                    frmFlash.Show()
                    Application.DoEvents()
                    ' clsdl is used both to decrypt the stored passwords and to run every SQL
                    ' statement below.
                    Dim clsdl = New ClsDuLieu()
                    If phathanh = 1 Then
                        ' A second confirmation is required for issued invoices. If it is refused,
                        ' the splash closes and nothing has been sent to any service.
                        If MsgBoxResult.Yes = MsgBox("Hoá đơn đã phát hành, nếu xoá hoá đơn bạn cần huỷ phát hành trước, bạn muốn thực hiện không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then
                            ' A paid invoice has its payment unconfirmed at the business service
                            ' before the cancel. The reply must be exactly "OK:", and any other
                            ' text stops the delete with nothing changed locally.
                            If thanhtoan = 1 Then
                                Dim serviecbusiness = New business.BusinessService
                                serviecbusiness.Url = ts_servicebusiness
                                ' The invoice is identified as "template;series;number", in the
                                ' same form the print call uses.
                                If serviecbusiness.unConfirmPayment(ts_mauhd & ";" & ts_khhd & ";" & txtSoHD.Text, ts_taikhoanph, clsdl.Decrypt(ts_matkhauph)) <> "OK:" Then
                                    MsgBox("Huỷ thanh toán không thành công, vui lòng kiểm tra lại đường truyền, chữ ký số và thông tin tài khoản")
                                    frmFlash.Close()
                                    Application.DoEvents()
                                    Exit Sub
                                End If
                            End If
                            Dim strhd As String
                            ' The cancel request lists one invoice by series and number. The
                            ' series is wrapped in CDATA so its characters are not read as XML
                            ' markup.
                            strhd = "<Invoices><Inv><Serial><![CDATA[" & ts_khhd & "]]></Serial><InvNo>" & txtSoHD.Text & "</InvNo></Inv></Invoices>"
                            ' The cancel must return exactly "OK". On any other reply the payment
                            ' may already be unconfirmed remotely, so DanhDauChuaThanhToan mirrors
                            ' that locally before the method exits without deleting.
                            If VNPTEInvoiceSignToken.CancelInvoiceWithToken(ts_taikhoanhd, clsdl.Decrypt(ts_matkhauhd), strhd, ts_taikhoanph, clsdl.Decrypt(ts_matkhauph), ts_mauhd, ts_servicepublish) <> "OK" Then
                                MsgBox("Huỷ phát hành không thành công, vui lòng kiểm tra lại đường truyền, chữ ký số và thông tin tài khoản")
                                DanhDauChuaThanhToan()
                                frmFlash.Close()
                                Application.DoEvents()
                                Exit Sub
                            End If
                        Else
                            frmFlash.Close()
                            Application.DoEvents()
                            Exit Sub
                        End If
                        ' An issued invoice keeps its row, marked deleted with both flags cleared,
                        ' so its number stays on record.
                        Dim strsql As String = "update tbl_hoadondientu set phathanh=0,thanhtoan=0, xoa=1 where id=" & idsua
                        clsdl.ExeCuteNonquery(strsql)
                        ' The log captures the invoice as it was before deletion. Single quotes in
                        ' the whole text, buyer name included, are doubled once, when the log row
                        ' is inserted below.
                        strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Me.txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(Val(txtTongTien.EditValue) - Val(txtTienVat.EditValue), ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Thanh toán: " & thanhtoan & "; Phát hành: 1; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
                        For j As Integer = 0 To GridView2.RowCount - 1
                            mamh = GridView2.GetRowCellValue(j, "Mã MH")
                            Dvt = GridView2.GetRowCellValue(j, "ĐVT")
                            dongia = GridView2.GetRowCellValue(j, "Đơn giá")
                            soluong = GridView2.GetRowCellValue(j, "SL")
                            thanhtien = GridView2.GetRowCellValue(j, "Thành tiền")
                            dienvu = CInt(Val(GridView2.GetRowCellValue(j, "DV")))
                            km = CInt(Val(GridView2.GetRowCellValue(j, "KM")))
                            idct = CInt(Val(GridView2.GetRowCellValue(j, "ID")))
                            strcapnhatcu += " -Mã MH: " & mamh & "; Số lượng: " & soluong & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & dienvu & "; MK: " & km & "; ID: " & idct
                        Next
                        strcapnhatcu &= "]"
                        ' Day and month are zero-padded to build MM/DD/YYYY, the format CONVERT
                        ' style 101 produces in the debt query. For example, day 5 of month 3
                        ' gives "03/05/" followed by the year.
                        If ngays.Date.Day < 10 Then
                            strngay = "0" & ngays.Date.Day
                        Else
                            strngay = ngays.Date.Day
                        End If
                        If ngays.Date.Month < 10 Then
                            strthang = "0" & ngays.Date.Month
                        Else
                            strthang = ngays.Date.Month
                        End If
                        tp = strthang & "/" & strngay & "/" & ngays.Date.Year
                        ' Nothing remains after deletion, so the "after" part of the log is empty.
                        strcapnhatmoi = ""
                        ' The insert lists no columns, so the values must follow the table's
                        ' column order: time, account, action, before, after.
                        strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Xoá hoá đơn điện tử đã phát hành',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                        clsdl.ExeCuteNonquery(strsql)
                        ' The detail lines are removed by invoice ID, and the ID is read from the
                        ' form field.
                        XoaChiTiet(Val(txtID.Text))
                        ' For a credit sale, the invoice total is taken off the customer's daily
                        ' debt entry for the invoice date and off the monthly summary for ts/ns,
                        ' both movement and closing balance. For example, a total of 1,5 is sent
                        ' as 1.5, and both psno and cuoiky drop by that amount.
                        If nos = 1 Then
                            strsql = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & tp & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                            clsdl.ExeCuteNonquery(strsql)
                            strsql = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where thang=" & ts & " and nam=" & ns & " and makh=N'" & Replace(makhs, "'", "''") & "'"
                            clsdl.ExeCuteNonquery(strsql)
                            ' These clean-ups are not limited to this customer. Any daily row with
                            ' no movements and any monthly row that is zero throughout is removed.
                            strsql = "delete tbl_ctcnban where psno=0 and psco=0"
                            clsdl.ExeCuteNonquery(strsql)
                            strsql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                            clsdl.ExeCuteNonquery(strsql)
                        End If
                        ' The form goes back to its idle state: only the New button is enabled,
                        ' the fields are cleared and the invoice list is reloaded.
                        MoButtonP(True, False, False, False, False, False)
                        MoButtonCT(False, False, False)
                        XoaTextP()
                        XoaTextCT()
                        frmFlash.Close()
                        Application.DoEvents()
                        LoadPhieu()
                        cmdMoi.Focus()
                    Else
                        ' An unissued invoice needs no service calls. It is marked deleted
                        ' straight away.
                        Dim strsql As String = "update tbl_hoadondientu set phathanh=0,thanhtoan=0, xoa=1 where id=" & idsua
                        clsdl.ExeCuteNonquery(strsql)
                        ' Unlike the issued path, the log here records the invoice's actual issued
                        ' flag.
                        strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Ngày PH: " & txtNgayPH.Text & "; Người mua: " & Me.txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & Val(txtVat.EditValue) & "; Tiền chưa Vat: " & Replace(Val(txtTongTien.EditValue) - Val(txtTienVat.EditValue), ",", ".") & "; Tiền vat: " & Replace(txtTienVat.EditValue, ",", ".") & "; Tiền có Vat: " & Replace(txtTongTien.EditValue, ",", ".") & "; Thanh toán: " & thanhtoan & "; Phát hành: " & phathanh & "; Xoá: 0; Tháng: " & dNgayHD.DateTime.Month & "; Năm: " & dNgayHD.DateTime.Year & "; Ghi chú: " & txtGhichu.Text & " ["
                        For j As Integer = 0 To GridView2.RowCount - 1
                            mamh = GridView2.GetRowCellValue(j, "Mã MH")
                            Dvt = GridView2.GetRowCellValue(j, "ĐVT")
                            dongia = GridView2.GetRowCellValue(j, "Đơn giá")
                            soluong = GridView2.GetRowCellValue(j, "SL")
                            thanhtien = GridView2.GetRowCellValue(j, "Thành tiền")
                            dienvu = CInt(Val(GridView2.GetRowCellValue(j, "DV")))
                            km = CInt(Val(GridView2.GetRowCellValue(j, "KM")))
                            idct = CInt(Val(GridView2.GetRowCellValue(j, "ID")))
                            strcapnhatcu += " -Mã MH: " & mamh & "; Số lượng: " & soluong & "; Đơn giá: " & dongia & "; Thành tiền: " & thanhtien & "; DV: " & dienvu & "; MK: " & km & "; ID: " & idct
                        Next
                        strcapnhatcu &= "]"
                        If ngays.Date.Day < 10 Then
                            strngay = "0" & ngays.Date.Day
                        Else
                            strngay = ngays.Date.Day
                        End If
                        If ngays.Date.Month < 10 Then
                            strthang = "0" & ngays.Date.Month
                        Else
                            strthang = ngays.Date.Month
                        End If
                        tp = strthang & "/" & strngay & "/" & ngays.Date.Year
                        strcapnhatmoi = ""
                        strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(ModuleBien.taikhoan, "'", "''") & "',N'Xoá hoá đơn điện tử chưa phát hành',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                        clsdl.ExeCuteNonquery(strsql)
                        'xoa hoa don cu
                        XoaChiTiet(Val(txtID.Text))
                        ' The row is removed completely only when the invoice number reads as 0,
                        ' which includes an empty or non-numeric number because Val returns 0 for
                        ' those. For example, "0000012" gives 12, so that row stays, marked
                        ' deleted.
                        If Val(socts) = 0 Then
                            strsql = "delete tbl_hoadondientu where id=" & idsua
                            clsdl.ExeCuteNonquery(strsql)
                        End If
                        ' The same debt reversal as for issued invoices, using the total, date,
                        ' month and year loaded with the invoice.
                        If nos = 1 Then
                            strsql = "update tbl_ctcnban set psno=psno-" & Replace(tiennos, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & tp & "' and makh=N'" & Replace(makhs, "'", "''") & "'"
                            clsdl.ExeCuteNonquery(strsql)
                            strsql = "update tbl_congnoban set psno=psno-" & Replace(tiennos, ",", ".") & ",cuoiky=cuoiky-" & Replace(tiennos, ",", ".") & " where thang=" & ts & " and nam=" & ns & " and makh=N'" & Replace(makhs, "'", "''") & "'"
                            clsdl.ExeCuteNonquery(strsql)
                            strsql = "delete tbl_ctcnban where psno=0 and psco=0"
                            clsdl.ExeCuteNonquery(strsql)
                            strsql = "delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0"
                            clsdl.ExeCuteNonquery(strsql)
                        End If
                        MoButtonP(True, False, False, False, False, False)
                        MoButtonCT(False, False, False)
                        XoaTextP()
                        XoaTextCT()
                        ' In this branch the list is reloaded before the splash closes, while the
                        ' issued branch closes the splash first.
                        LoadPhieu()
                        cmdMoi.Focus()
                        frmFlash.Close()
                        Application.DoEvents()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a cancel that the service refused, the payment already unconfirmed there is marked
    ''' on the local row too, so the two stay in step.
    ''' </summary>
    Private Sub DanhDauChuaThanhToan()
        ' An invoice not marked paid locally has nothing to bring into step, so no database call
        ' is made.
        If thanhtoan <> 1 Then Exit Sub
        ' The id is passed as a parameter. Using disposes the command and closes the connection
        ' even if the update throws.
        Using cn As New SqlConnection(connectstring), cm As New SqlCommand("update tbl_hoadondientu set thanhtoan=0 where id=@id", cn)
            cm.Parameters.AddWithValue("@id", idsua)
            cn.Open()
            cm.ExecuteNonQuery()
        End Using
        ' The field is reset too, so code that later reads thanhtoan sees the invoice as unpaid,
        ' matching the database.
        thanhtoan = 0
    End Sub
End Class
