' Data-entry event handlers for the electronic invoice form. Selecting a row in GridView1 copies
' that invoice's header into the editors and into form-level fields (idsua, socts, kyhieus, ngays,
' makhs, vats, tiennos, ts, ns and others), sets the buttons, then calls LoadCTP with the invoice
' ID. Enter moves focus forward along a fixed chain of fields, and Left with the caret at position
' 0 moves back. Customer and item codes are checked against the database when the field is left,
' and Enter on an empty code opens a modal picker instead. Quantity and price changes recompute
' the line amount, and the date editor's Enter/LostFocus pair stops the invoice month or year from
' changing while GridView2 has rows.
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraReports.UI
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the focused invoice when a key is released in the grid, so arrow-key moves do what a
    ''' click does. It runs only for a data row (handle 0 or above) and only while cmdMoi is
    ''' enabled. Each column goes into its editor, and several also go into a parallel field that
    ''' keeps the loaded value for later use.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            ' The ID passes through Val into the text box and is then read back with CInt, so a
            ' cell value of 125 ends up as "125" in txtID and 125 in idsua.
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = CDate(dNgayHD.EditValue)
            txtNgayPH.Text = GridView1.GetRowCellValue(indext, "Ngày PH")
            thanhtoan = GridView1.GetRowCellValue(indext, "Thanh toán")
            phathanh = GridView1.GetRowCellValue(indext, "Phát hành")
            xoabo = GridView1.GetRowCellValue(indext, "Xoá")
            txtNguoiMua.Text = GridView1.GetRowCellValue(indext, "Người mua")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức TT")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            ' nos is set from the grid cell, not from cobHTTT.Text: 1 when the payment method is
            ' exactly "Công nợ", otherwise 0.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If
            txtVat.EditValue = GridView1.GetRowCellValue(indext, "Vat")
            vats = CInt(txtVat.EditValue)
            txtTienVat.EditValue = GridView1.GetRowCellValue(indext, "Tiền vat")
            txtTongTien.EditValue = GridView1.GetRowCellValue(indext, "Tổng tiền")
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ' ts and ns take the row's stored month and year. dNgayHD_Enter later overwrites them
            ' with the editor's date before dNgayHD_LostFocus compares against them.
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' Button states are set first so the Xoá check below can override cmdXoa and cmdSua.
            ' Reversing the order would re-enable them for rows flagged as deleted.
            MoButtonP(True, False, False, True, True, True)
            ' A row whose Xoá column is 1 can still be viewed, but cannot be deleted or edited.
            If xoabo = 1 Then
                cmdXoa.Enabled = False
                cmdSua.Enabled = False
            End If
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Same body as GridView1_KeyUp, repeated line for line. A column added or renamed must be
    ''' changed in both handlers, or click and keyboard selection will load different values.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = CInt(txtID.Text)
            txtSoHD.Text = GridView1.GetRowCellValue(indext, "Số HĐ")
            socts = GridView1.GetRowCellValue(indext, "Số HĐ")
            txtKHHD.Text = GridView1.GetRowCellValue(indext, "KHHĐ")
            kyhieus = GridView1.GetRowCellValue(indext, "KHHĐ")
            dNgayHD.EditValue = GridView1.GetRowCellValue(indext, "Ngày HĐ")
            ngays = CDate(dNgayHD.EditValue)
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
            vats = CInt(txtVat.EditValue)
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
            LoadCTP(Val(txtID.Text))
        End If
    End Sub


    ''' <summary>
    ''' The range checks run only when chkThang is unchecked. If exactly one bound is blank, it
    ''' shows a message and focuses that bound. When both are blank, the first two checks do not
    ''' fire. LoadPhieu is reached only if every check passes.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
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
    ''' When checked, the range editors are cleared and disabled, which also skips the range checks
    ''' in cmdXem_Click. When unchecked, the range is reset to run from the first day of the current
    ''' month to today.
    ''' </summary>
    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim homNay As Date = Now
            ' Going back Day-1 days reaches day 1. On the 17th, -17+1 = -16 days, which gives the
            ' 1st of the same month.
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
    ''' Enter goes to the date editor only when ts_chopepnhapngay is 1. Otherwise the date is
    ''' skipped and focus goes straight to the payment method.
    ''' </summary>
    Private Sub txtKHHD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKHHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ts_chopepnhapngay = 1 Then
                dNgayHD.Focus()
            Else
                cobHTTT.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtKHHD.SelectionStart <= 0 Then
            txtSoHD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Records the editor's current month and year when focus arrives, so LostFocus can tell
    ''' whether the user moved the date into another period.
    ''' </summary>
    Private Sub dNgayHD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayHD.Enter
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
    ''' While GridView2 has rows, a date moved into another month or year is rolled back with Undo.
    ''' The month is checked first, and the year only if the month is unchanged. For example, going
    ''' from month 3 to month 4 shows the month message and reverts the date.
    ''' </summary>
    Private Sub dNgayHD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayHD.LostFocus
        If GridView2.RowCount > 0 Then
            If ts <> dNgayHD.DateTime.Month Then
                MsgBox("Tháng lập hoá đơn xuất không được đổi sang tháng khác khi mặt hàng trong hoá đơn xuất đang tồn tại")
                dNgayHD.Undo()
                dNgayHD.Refresh()
            ElseIf ns <> dNgayHD.DateTime.Year Then
                MsgBox("Năm lập hoad đơn xuất không được đổi sang năm khác khi mặt hàng trong hoá đơn xuất đang tồn tại")
                dNgayHD.Undo()
                dNgayHD.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' vats is refreshed from the editor on entry. Val turns a non-numeric value into 0.
    ''' </summary>
    Private Sub txtVat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVat.Enter
        vats = Val(txtVat.EditValue)
    End Sub

    Private Sub txtVat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVat.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobHTTT.Focus()
        ElseIf e.KeyCode = Keys.Left And txtVat.SelectionStart <= 0 Then
            ' Left goes back to the date only when that field is part of the chain. This mirrors
            ' the forward rule in txtKHHD_KeyDown.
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
    ''' Clears cochon and saves the code as it was on entry, so txtMaKH_Leave can tell whether the
    ''' user changed it.
    ''' </summary>
    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        cochon = False
        makhcu = txtMaKH.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị mua hàng", Me.txtMaKH)
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmKhachHang modally with bienchonloai set to "hoadondientu".
    ''' After it closes, the chosen code and name are read from maloaichon and tenloaichon. Focus
    ''' moves on to txtGhichu in both the empty and non-empty cases.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "hoadondientu"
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
    ''' Looks up the customer only when cochon is False and the code is non-empty and either differs
    ''' from makhcu or has no name shown yet. The quotes in the code are doubled before it goes into
    ''' the query. A match replaces the code with the stored one and fills the name. No match shows
    ''' a message and clears the code, and txtMaKH_TextChanged then clears the name too.
    ''' </summary>
    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        If txtMaKH.Text <> "" Then
            If txtMaKH.Text <> makhcu Then
                If cochon = False Then
                    Dim cls As New ClsDuLieu
                    Dim str As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    Dim dr As SqlClient.SqlDataReader = cls.ExeCuteReader(str)
                    If dr.Read Then
                        txtMaKH.Text = dr.GetString(0)
                        txtTenKH.Text = dr.GetString(1)
                        dr.Close()
                    Else
                        dr.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                    End If
                End If
            ElseIf txtTenKH.Text = "" Then
                If cochon = False Then
                    Dim cls As New ClsDuLieu
                    Dim str As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    Dim dr As SqlClient.SqlDataReader = cls.ExeCuteReader(str)
                    If dr.Read Then
                        txtMaKH.Text = dr.GetString(0)
                        txtTenKH.Text = dr.GetString(1)
                        dr.Close()
                    Else
                        dr.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty code always clears the name. Otherwise the name is looked up on each text change,
    ''' but only while cmdLuu is disabled. A failed lookup here leaves both fields as they are and
    ''' shows no message.
    ''' </summary>
    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        ElseIf cmdLuu.Enabled = False Then
            Dim cls As New ClsDuLieu
            Dim str As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
            Dim dr As SqlClient.SqlDataReader = cls.ExeCuteReader(str)
            If dr.Read Then
                txtMaKH.Text = dr.GetString(0)
                txtTenKH.Text = dr.GetString(1)
                dr.Close()
            Else
                dr.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same entry bookkeeping as txtMaKH_Enter, but for the item code. mamhcu holds the code as it
    ''' was on entry.
    ''' </summary>
    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", Me.txtMaMH)
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens frmMatHang modally. Before it opens, bienchon is set to
    ''' "hoadondientu", and thangchon/namchon are set to the invoice date's month and year. Nothing
    ''' is read back from the form here. Focus then moves to quantity.
    ''' </summary>
    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "hoadondientu"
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
    ''' Looks up the item only when the code is non-empty and cochon is False. The join through
    ''' maloai brings the type's dichvu flag along with the name, unit and selling price.
    ''' </summary>
    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        If txtMaMH.Text <> "" Then
            If cochon = False Then
                Dim cls As New ClsDuLieu
                Dim str As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giabanra AS [Giá bán], l.dichvu as [DV] FROM dbo.tbl_mathang AS mh, tbl_loaihang as l where mh.maloai=l.maloai and mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                Dim dr As SqlClient.SqlDataReader = cls.ExeCuteReader(str)
                If dr.Read Then
                    txtMaMH.Text = dr.GetString(0)
                    txtTenMH.Text = dr.GetString(1)
                    txtDVT.EditValue = dr.GetValue(2)
                    txtDonGia.EditValue = dr.GetValue(3)
                    ts_loaidv = CInt(dr.GetValue(4))
                    ' A stock row is required only when the DV flag is 0 and ts_trukhohd is 1. In
                    ' every other case idchon is 0.
                    If ts_loaidv = 0 Then
                        If ts_trukhohd = 1 Then
                            idchon = Layid(txtMaMH.Text, dNgayHD.DateTime.Month, dNgayHD.DateTime.Year)
                            ' Layid returns 0 when there is no stock row for the invoice month and
                            ' year. The item is then rejected: clearing the code makes
                            ' txtMaMH_TextChanged wipe the name, unit and price just filled above,
                            ' and focus returns to the code.
                            If idchon = 0 Then
                                MsgBox("Mặt hàng có mã số: " & txtMaMH.Text & " không có tồn kho")
                                txtMaMH.Text = ""
                                txtMaMH.Focus()
                            End If
                        Else
                            idchon = 0
                        End If
                    Else
                        idchon = 0
                    End If
                    dr.Close()
                Else
                    dr.Close()
                    MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                    txtMaMH.Text = ""
                    txtMaMH.Focus()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the id of the first matching tbl_tonkhohd row, by ascending id, for the given code,
    ''' month and year, or 0 when none exists. Of the selected columns, only the id is read.
    ''' </summary>
    Public Function Layid(ByVal ms As String, ByVal t As Integer, ByVal n As Integer) As Integer
        Dim cls As New ClsDuLieu
        Dim stre As String = "select top 1 id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkhohd where mamh=N'" & Replace(ms, "'", "''") & "' and thang=" & t & " and nam=" & n & " order by id"
        Dim dr As SqlClient.SqlDataReader = cls.ExeCuteReader(stre)
        If dr.Read Then
            Layid = dr.GetValue(0)
        Else
            Layid = 0
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Clearing the item code resets every dependent line field, including quantity, amount and the
    ''' chkKM box, so a stale line cannot be added.
    ''' </summary>
    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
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
    ''' Enter adds the line if cmdAdd is enabled, otherwise it deletes if cmdDelete is enabled. The
    ''' click handlers are called directly with this key event's arguments.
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

    ''' <summary>
    ''' Line amount = Val(quantity) × Val(price). For example, 3 × 15000 gives 45000. The same
    ''' formula runs in txtSL_TextChanged, so editing either field keeps the amount current.
    ''' </summary>
    Private Sub txtDonGia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDonGia.TextChanged
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    ''' <summary>
    ''' Enter goes to the price field only when ts_nhapgia is 1. Otherwise the line is added or
    ''' deleted straight from the quantity, using the same rule as in txtDonGia_KeyDown.
    ''' </summary>
    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ts_nhapgia = 1 Then
                txtDonGia.Focus()
            Else
                If cmdAdd.Enabled = True Then
                    cmdAdd_Click(sender, e)
                ElseIf cmdDelete.Enabled = True Then
                    cmdDelete_Click(sender, e)
                End If
            End If
        ElseIf e.KeyCode = Keys.Left And txtSL.SelectionStart <= 0 Then
            ' Left returns to the item code only if that editor is enabled, so focus never lands
            ' on a disabled field.
            If txtMaMH.Enabled = True Then
                txtMaMH.Focus()
            End If
        End If
    End Sub
    Private Sub txtSL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub
End Class
