Imports System.Data.SqlClient

Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loại dòng hàng lưu ở cột DV: 0 là hàng hoá, dòng duy nhất giữ chỗ trong tbl_tonkhohd.
    ''' </summary>
    Private Enum loai
        ''' <summary>
        ''' ts_loaidv is compared with dvgoc at 559. Only value 0 takes the stock-reservation path.
        ''' </summary>
        dvgoc = 0
    End Enum

    ''' <summary>
    ''' Runs a select whose values are passed as @p0, @p1, ... The reader closes its own
    ''' connection when it is closed.
    ''' </summary>
    Private Function DocSql(ByVal sql As String, ByVal ParamArray giatri() As Object) As SqlDataReader
        ' There is one SqlParameter per value, named @p0, @p1 and so on in argument order. With no
        ' values the array is empty, since Dim x(-1) has length 0.
        Dim thamso(giatri.Length - 1) As SqlParameter
        For i As Integer = 0 To giatri.Length - 1
            thamso(i) = New SqlParameter("@p" & i, giatri(i))
        Next
        Return New ClsDuLieu().ExeCuteReader(sql, thamso)
    End Function

    ''' <summary>
    ''' This is for statements that return no rows. The statement runs when the reader is opened,
    ''' and closing the reader at once releases the connection.
    ''' </summary>
    Private Sub ChaySql(ByVal sql As String, ByVal ParamArray giatri() As Object)
        DocSql(sql, giatri).Close()
    End Sub

    ''' <summary>
    ''' A click or a key release on the invoice list loads the focused invoice, as LoadPhieu does.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.RowClick, GridView1.KeyUp
        ' A row loads only when the focused handle is a real data row (0 or above) and cmdMoi is
        ' enabled. Because KeyUp is also handled, moving with the arrow keys loads rows too.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            ' idsua, socts, kyhieus, ngays, makhs, nos, tiennos, ts, ns and manv keep the invoice
            ' as loaded. cmdLuu's edit branch and cmdXoa use them to exclude it from the duplicate
            ' check and to reverse its debt.
            idsua = CInt(txtID.Text)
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
            ' nos follows the same rule as congno in cmdLuu: 1 only for the exact text "Công nợ".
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
            ' A cancelled invoice (Xoá = 1) can only be deleted for good, never edited.
            If xoabo = 1 Then
                cmdXoa.Enabled = True
                cmdSua.Enabled = False
            End If
            ' The lines grid is refilled for this id, so GridView2 matches the header shown.
            LoadCTP(Val(txtID.EditValue))
        End If
    End Sub

    ''' <summary>
    ''' The first delete cancels the invoice: stock and customer debt are reversed and it is kept
    ''' with xoa=1 (listed under "Hoá đơn xoá"). Deleting a cancelled invoice removes it for good.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' An empty number means nothing is selected. The handler focuses the list at indext (at
        ' least 0), loads that row and exits, so the user must confirm the delete again.
        If txtSoHD.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần xóa")
            If GridView1.RowCount > 0 Then
                If indext < 0 Then indext = 0
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
                GridView1_RowClick(sender, e)
            End If
            Exit Sub
        End If
        ' The check ignores case for ADMIN. Any other account may delete only invoices whose manv
        ' equals its own manvdn.
        If StrConv(taikhoan, VbStrConv.Uppercase) <> "ADMIN" And manv <> manvdn Then
            MsgBox("Không được phép xóa hoá đơn của tài khoản khác được")
            Exit Sub
        End If
        If MsgBoxResult.Yes <> MsgBox("Bạn muốn xoá hoá đơn này không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then Exit Sub
        nhanflash = "Đang thực hiện..."
        frmFlash.Show()
        Application.DoEvents()
        ' The before-state is built from the form and the lines grid. strcapnhatmoi is emptied
        ' because nothing remains afterwards.
        strcapnhatcu = "Số HĐ: " & txtSoHD.Text & "; KHHĐ: " & txtKHHD.Text & "; Ngày HĐ: " & dNgayHD.Text & "; Người mua: " & txtNguoiMua.Text & "; Khách hàng: " & txtTenKH.Text & "; HTTT: " & cobHTTT.Text & "; Vat: " & Val(txtVat.EditValue) & "; Tiền vat: " & txtTienVat.Text & "; Tiền có Vat: " & txtTongTien.Text & "; Xoá: " & xoabo & "; Tháng: " & ts & "; Năm: " & ns & "; Ghi chú: " & txtGhichu.Text & " ["
        For j As Integer = 0 To GridView2.RowCount - 1
            strcapnhatcu &= " -Mã MH: " & GridView2.GetRowCellValue(j, "Mã MH") & "; SL: " & GridView2.GetRowCellValue(j, "SL") & "; Đơn giá: " & GridView2.GetRowCellValue(j, "Đơn giá") & "; Thành tiền: " & GridView2.GetRowCellValue(j, "Thành tiền") & "; DV: " & GridView2.GetRowCellValue(j, "DV") & "; KM: " & GridView2.GetRowCellValue(j, "KM") & "; ID: " & GridView2.GetRowCellValue(j, "ID")
        Next
        strcapnhatcu &= "]"
        strcapnhatmoi = ""
        ' The log row is written before any change. If(taikhoan, "") stores an empty user name
        ' when taikhoan is Nothing.
        ChaySql("insert into tbl_nhatky values(@p0,@p1,@p2,@p3,@p4)", Now, If(taikhoan, ""), "Xoá hoá đơn xuất", strcapnhatcu, strcapnhatmoi)
        ' ChiXoaChiTiet trả tồn kho của hoá đơn, hoặc xoá phần đầu khi hoá đơn đã xoá (xoabo = 1)
        ChiXoaChiTiet(idsua)
        ' A second delete also removes the line rows. A first delete only marks the header with
        ' xoa=1 and reverses the debt the same way cmdLuu's edit branch does.
        If xoabo = 1 Then
            ChaySql("delete tbl_cthdxuat where id=@p0", idsua)
        Else
            ChaySql("update tbl_hoadonxuat set xoa=1 where id=@p0", idsua)
            If nos = 1 Then
                ' The invariant MM/dd/yyyy format gives the same text as CONVERT style 101,
                ' whatever the machine culture is.
                ChaySql("update tbl_ctcnban set psno=psno-@p0 where CONVERT (VARCHAR(10), ngayps, 101)=@p1 and makh=@p2", tiennos, ngays.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), makhs)
                ' @p0 appears twice but is one parameter, so psno and cuoiky fall by the same
                ' tiennos.
                ChaySql("update tbl_congnoban set psno=psno-@p0,cuoiky=cuoiky-@p0 where thang=@p1 and nam=@p2 and makh=@p3", tiennos, ts, ns, makhs)
                ChaySql("delete tbl_ctcnban where psno=0 and psco=0")
                ChaySql("delete tbl_congnoban where psno=0 and psco=0 and dauky=0 and cuoiky=0")
            End If
        End If
        ' The form is cleared and the list reloaded, so the deleted or cancelled invoice is no
        ' longer the loaded one.
        MoButtonP(True, False, False, False, False, False, False)
        MoButtonCT(False, False, False)
        XoaTextP()
        XoaTextCT()
        frmFlash.Close()
        Application.DoEvents()
        LoadPhieu()
        cmdMoi.Focus()
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The range is checked only when the month box is unchecked. Two empty fields pass, one
        ' empty field is refused, and a start after the end, such as the 10th to the 5th, is
        ' refused.
        If chkThang.Checked = False Then
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            ElseIf dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            ElseIf dTuthang.DateTime.Date > dDenthang.DateTime.Date Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Checked lists today's invoices (see LoadPhieu); unchecked opens the date range, from the
    ''' first of this month to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        ' Checking the box empties and disables both range fields.
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim homNay As Date = Now
            ' Subtracting Day − 1 days lands on the 1st; for example, on the 17th the start moves
            ' back 16 days.
            dTuthang.EditValue = DateAdd("d", -homNay.Day + 1, homNay.Date)
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub txtSoHD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKHHD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter skips the date field unless ts_chopepnhapngay is 1. Left moves back only when the
    ''' caret is already at the start of the text.
    ''' </summary>
    Private Sub txtKHHD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKHHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ts_chopepnhapngay = 1 Then
                dNgayHD.Focus()
            Else
                txtVat.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtKHHD.SelectionStart <= 0 Then
            txtSoHD.Focus()
        End If
    End Sub

    Private Sub dNgayHD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayHD.Enter
        ' Giữ tháng, năm lúc vào để dNgayHD_LostFocus biết có đổi không
        ts = dNgayHD.DateTime.Month
        ns = dNgayHD.DateTime.Year
    End Sub

    Private Sub dNgayHD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtVat.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayHD.SelectionStart <= 0 Then
            txtKHHD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Once the invoice has lines its month and year are locked, as their stock rows belong to
    ''' that month.
    ''' </summary>
    Private Sub dNgayHD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayHD.LostFocus
        ' ts and ns come from dNgayHD_Enter. While lines exist, any change of month or year is
        ' undone, while a new day in the same month is kept.
        If GridView2.RowCount > 0 Then
            If ts <> dNgayHD.DateTime.Month Or ns <> dNgayHD.DateTime.Year Then
                MsgBox("Tháng, năm lập hoá đơn xuất không được đổi khi mặt hàng trong hoá đơn xuất đang tồn tại")
                dNgayHD.Undo()
                dNgayHD.Refresh()
            End If
        End If
    End Sub

    Private Sub txtVat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVat.Enter
        ' vats giữ VAT cũ cho txtVat_Leave
        vats = Val(txtVat.EditValue)
    End Sub

    ''' <summary>
    ''' Left goes back along the same path Enter came by: to the date only when dates may be
    ''' entered.
    ''' </summary>
    Private Sub txtVat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVat.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobHTTT.Focus()
        ElseIf e.KeyCode = Keys.Left And txtVat.SelectionStart <= 0 Then
            If ts_chopepnhapngay = 1 Then
                dNgayHD.Focus()
            Else
                txtKHHD.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the text fields, Left here moves back without checking the caret position.
    ''' </summary>
    Private Sub cobHTTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobHTTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNguoiMua.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            txtVat.Focus()
        End If
    End Sub

    Private Sub txtNguoiMua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiMua.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaKH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNguoiMua.SelectionStart <= 0 Then
            cobHTTT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' cochon is reset, and makhcu remembers the entry code so txtMaKH_Leave can tell whether it
    ''' changed.
    ''' </summary>
    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        cochon = False
        makhcu = txtMaKH.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị mua hàng", Me.txtMaKH)
    End Sub

    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        ' Enter on an empty code opens frmKhachHang as a dialog tagged "hoadonxuat" and copies
        ' maloaichon and tenloaichon back afterwards. A typed code is left for txtMaKH_Leave to
        ' check.
        If e.KeyCode = Keys.Enter Then
            ' Mã trống: mở danh sách khách hàng để chọn
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "hoadonxuat"
                Dim frm As New frmKhachHang
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                txtMaKH.Text = maloaichon
                txtTenKH.Text = tenloaichon
                frm.Dispose()
            End If
            txtGhichu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaKH.SelectionStart <= 0 Then
            txtNguoiMua.Focus()
        End If
    End Sub

    Private Sub txtGhichu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGhichu.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaMH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtGhichu.SelectionStart <= 0 Then
            txtMaKH.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A typed code (changed, or still without a name) is looked up unless it was picked from the
    ''' list; an unknown code is cleared.
    ''' </summary>
    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        ' The lookup is skipped when cochon is True, or when the code is unchanged and already has
        ' a name. For example, re-entering the same filled code does not query again.
        If txtMaKH.Text <> "" And (txtMaKH.Text <> makhcu Or txtTenKH.Text = "") And cochon = False Then
            Dim dr As SqlDataReader = DocSql("select makh, tenkh from tbl_khachhang where makh=@p0", txtMaKH.Text)
            If dr.Read Then
                ' The code is rewritten with the stored value. An unknown code is cleared, and the
                ' TextChanged handler then clears the name.
                txtMaKH.Text = dr.GetString(0)
                txtTenKH.Text = dr.GetString(1)
                dr.Close()
            Else
                dr.Close()
                MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                txtMaKH.Text = ""
            End If
        End If
    End Sub

    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        ' Clearing the code clears the name. While cmdLuu is disabled, a code set from the list
        ' also fills the customer name.
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        ElseIf cmdLuu.Enabled = False Then
            Dim dr As SqlDataReader = DocSql("select makh, tenkh from tbl_khachhang where makh=@p0", txtMaKH.Text)
            If dr.Read Then
                txtMaKH.Text = dr.GetString(0)
                txtTenKH.Text = dr.GetString(1)
            End If
            dr.Close()
        End If
    End Sub

    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", Me.txtMaMH)
    End Sub

    ''' <summary>
    ''' The product dialog is given the invoice month and year through thangchon and namchon.
    ''' </summary>
    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "hoadonxuat"
                thangchon = dNgayHD.DateTime.Month
                namchon = dNgayHD.DateTime.Year
                Dim frm As New frmMatHang
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                frm.Dispose()
            End If
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaMH.SelectionStart <= 0 Then
            txtGhichu.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A typed goods code fills name, unit and selling price. With ts_trukhohd = 1 goods (DV = 0)
    ''' need a tbl_tonkhohd row for the invoice month; idchon is the row cmdAdd reserves.
    ''' </summary>
    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If txtMaMH.Text <> "" And cochon = False Then
            ' Joining on maloai brings the category's dichvu flag, which becomes ts_loaidv.
            Dim dr As SqlDataReader = DocSql("SELECT mh.mamh, mh.tenmh, mh.dvt, mh.giabanra, l.dichvu FROM dbo.tbl_mathang AS mh, tbl_loaihang as l where mh.maloai=l.maloai and mh.mamh=@p0", txtMaMH.Text)
            If dr.Read Then
                txtMaMH.Text = dr.GetString(0)
                txtTenMH.Text = dr.GetString(1)
                txtDVT.EditValue = dr.GetValue(2)
                txtDonGia.EditValue = dr.GetValue(3)
                ts_loaidv = CInt(dr.GetValue(4))
                dr.Close()
                ' idchon is reset on every lookup, so services keep 0. Goods under stock deduction
                ' get the tbl_tonkhohd row for the invoice month; if there is none, the code is
                ' cleared and focus returns to it.
                idchon = 0
                If ts_loaidv = loai.dvgoc And ts_trukhohd = 1 Then
                    idchon = Layid(txtMaMH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                    If idchon = 0 Then
                        MsgBox("Mặt hàng có mã số: " & txtMaMH.Text & " không có tồn kho")
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            Else
                dr.Close()
                MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                txtMaMH.Text = ""
                txtMaMH.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the id of the first tbl_tonkhohd row of the goods for month t and year n, or 0 when
    ''' there is none.
    ''' </summary>
    Public Function Layid(ByVal ms As String, ByVal t As Integer, ByVal n As Integer) As Integer
        ' With several rows for the same goods and month, ordering by id returns the lowest one.
        Dim dr As SqlDataReader = DocSql("select top 1 id from tbl_tonkhohd where mamh=@p0 and thang=@p1 and nam=@p2 order by id", ms, t, n)
        If dr.Read Then
            Layid = dr.GetValue(0)
        Else
            Layid = 0
        End If
        dr.Close()
    End Function

    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
        ' Clearing the goods code clears every dependent line field, including the KM box.
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
            chkKM.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Enter prefers adding a line when cmdAdd is enabled; otherwise it falls back to
    ''' cmdDelete_Click.
    ''' </summary>
    Private Sub txtDonGia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDonGia.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtDonGia.SelectionStart <= 0 Then
            txtSL.Focus()
        End If
    End Sub

    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Chỉ vào ô giá khi được nhập giá; nếu không Enter thêm (hoặc lưu) dòng luôn
            If ts_nhapgia = 1 Then
                txtDonGia.Focus()
            ElseIf cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.Left And txtSL.SelectionStart <= 0 Then
            ' Left returns to the goods code only when that field is enabled.
            If txtMaMH.Enabled = True Then txtMaMH.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Thành tiền = số lượng × đơn giá, whichever of the two changes.
    ''' </summary>
    Private Sub txtSL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged, txtDonGia.TextChanged
        ' Val turns an empty or non-numeric value into 0; for example, quantity 3 at price 25000
        ' gives 75000, and an empty price gives 0.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub
End Class
