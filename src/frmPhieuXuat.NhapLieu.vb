' Handles data entry for the export slip: it loads a slip chosen in the header grid into the edit
' fields, filters the slip list by date range, moves focus between fields on Enter and Left, and
' looks up customers and items by code. Selecting a row in GridView1 copies its cells into the
' editors and into form-level fields such as idsua, ts, ns and truno, then calls LoadCTP to fill
' the detail grid; dNgayLap_LostFocus later checks the date against ts and ns. The code boxes
' follow one pattern: Enter saves the old code and clears cochon, KeyDown opens a picker dialog
' when the box is empty, and Leave queries the database only while cochon is False. The pickers
' are driven through shared fields (bienchonloai, maloaichon, tenloaichon for customers; bienchon,
' thangchon, namchon for items).
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPhieuXuat
    Inherits Form

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp

        ' A negative FocusedRowHandle means no data row, such as a group row, so nothing loads. An
        ' enabled cmdMoi marks browse mode, and the fields are only overwritten in that mode.
        If (Me.GridView1.FocusedRowHandle >= 0) And (cmdMoi.Enabled = True) Then
            indext = Me.GridView1.FocusedRowHandle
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
            ' nos is 1 only when the payment method cell equals "Công nợ" exactly. Any other text
            ' gives 0.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If
            ' These form-level fields keep the selected row's values as loaded. ts and ns are the
            ' month and year that dNgayLap_LostFocus compares against.
            idsua = CInt(txtID.Text)
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            makhs = txtMaKH.Text
            ' CDbl and CInt throw on a DBNull cell, so a row missing Tổng tiền, Tháng or Năm stops
            ' here after the editors are already filled.
            tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            ts = CInt(GridView1.GetRowCellValue(indext, "Tháng"))
            ns = CInt(GridView1.GetRowCellValue(indext, "Năm"))
            manv = CStr(GridView1.GetRowCellValue(indext, "Mã NV Sell"))
            manvlap = CStr(GridView1.GetRowCellValue(indext, "Mã NV"))
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
            ' MoButtonP is called only from this keyboard handler. GridView1_RowClick loads the
            ' same data but leaves the button states alone.
            MoButtonP(True, False, False, True, True, True, False)
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Does the same copy as GridView1_KeyUp, except for the MoButtonP call, so a mouse click
    ''' refreshes the fields and the detail grid without changing the buttons.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If (Me.GridView1.FocusedRowHandle >= 0) And (cmdMoi.Enabled = True) Then
            indext = Me.GridView1.FocusedRowHandle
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
            tiennos = CDbl(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            ts = CInt(GridView1.GetRowCellValue(indext, "Tháng"))
            ns = CInt(GridView1.GetRowCellValue(indext, "Năm"))
            manv = CStr(GridView1.GetRowCellValue(indext, "Mã NV Sell"))
            manvlap = CStr(GridView1.GetRowCellValue(indext, "Mã NV"))
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            xuathuy = GridView1.GetRowCellValue(indext, "Huỷ")
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The date range is checked only when chkThang is unchecked. When both boxes are empty,
        ' the two emptiness checks pass and control reaches the range comparison.
        If chkThang.Checked = False Then
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Ngày bắt đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            End If
            If dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Ngày sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            End If
            ' Equal dates are allowed, so a one-day range such as 5th to 5th is valid.
            If dTuthang.EditValue > dDenthang.EditValue Then
                MsgBox("Thời gian không hợp lệ (ngày đầu phải <= ngày sau)")
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub


    ''' <summary>
    ''' Checking chkThang turns off the date range and empties it. Unchecking it sets the range from
    ''' the first day of the current month to today.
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
            ' The date goes back Day-1 days. On the 17th that is DateAdd of -16 days, which lands
            ' on the 1st.
            Dim d1 As Date = DateAdd("d", -homNay.Day + 1, homNay.Date)
            dTuthang.EditValue = d1
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to the date field only when ts_chopepnhapngay is 1. Otherwise the date is
            ' skipped and focus moves to the payment method.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                cobHTTT.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the month and year on entry, replacing the values set when the grid row was loaded, so
    ''' LostFocus can tell whether this edit changed them.
    ''' </summary>
    Private Sub dNgayLap_Enter(sender As Object, e As EventArgs) Handles dNgayLap.Enter
        ts = dNgayLap.DateTime.Month
        ns = dNgayLap.DateTime.Year
    End Sub
    Private Sub dNgayLap_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobVat.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Applies only while editing (sua True) and only when the slip already has detail rows. A new
    ''' month or year is undone with a message.
    ''' </summary>
    Private Sub dNgayLap_LostFocus(sender As Object, e As EventArgs) Handles dNgayLap.LostFocus
        If GridView2.RowCount > 0 Then
            If sua = True Then
                ' The month is checked first. If month 3 becomes April 2025, only the month
                ' message shows. The year message appears only when the month is unchanged but the
                ' year differs.
                If ts <> dNgayLap.DateTime.Month Then

                    MsgBox("Tháng lập phiếu xuất không được đổi sang tháng khác khi mặt hàng trong phiếu xuất đang tồn tại")
                    dNgayLap.Undo()
                    dNgayLap.Refresh()
                ElseIf ns <> dNgayLap.DateTime.Year Then

                    MsgBox("Năm lập phiếu xuất không được đổi sang năm khác khi mặt hàng trong phiếu xuất đang tồn tại")
                    dNgayLap.Undo()
                    dNgayLap.Refresh()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' vats keeps the VAT value from before the edit, so cobVat_Leave recalculates only when the
    ''' value really changed.
    ''' </summary>
    Private Sub cobVat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobVat.Enter
        vats = Val(cobVat.EditValue)
    End Sub
    ''' <summary>
    ''' Decides during KeyDown which keys cobVat_KeyPress must swallow, because only KeyPress can
    ''' block the character. number is reset first so an earlier key cannot leak into this one.
    ''' </summary>
    Private Sub cobVat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobVat.KeyDown
        number = False
        If e.KeyCode = Keys.Enter Then
            cobHTTT.Focus()
        ElseIf e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete Then

            If e.KeyCode = Keys.Left Then
                If cobVat.SelectionStart <= 0 Then
                    If ts_chopepnhapngay = 1 Then
                        dNgayLap.Focus()
                    Else
                        txtSoPhieu.Focus()
                    End If
                End If
            ElseIf e.KeyCode < Keys.D0 Then
                number = True
            ElseIf (e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0) Then
                number = True
            ElseIf e.KeyCode > Keys.NumPad9 Then
                number = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyPress comes after KeyDown for character keys. Handled=True drops the character, and
    ''' number is cleared so the next key starts fresh.
    ''' </summary>
    Private Sub cobVat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cobVat.KeyPress
        If number = True Then
            e.Handled = True
            number = False
        End If

    End Sub
    Private Sub cobVat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobVat.Leave
        If vats <> Val(cobVat.EditValue) Then
            ' The VAT base is the summary value of the detail grid's column index 7. With VAT 10
            ' and a sum of 1,250,005, tax is 125,000.5, which rounds away from zero to 125,001,
            ' giving a total of 1,375,006.
            txtTienVat.EditValue = Math.Round(Val(cobVat.EditValue) / 100 * GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(7).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        End If
    End Sub
    Private Sub cobHTTT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobHTTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNguoiMua.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            cobVat.Focus()
        End If
    End Sub
    Private Sub txtNguoiMua_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiMua.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaKH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNguoiMua.SelectionStart <= 0 Then
            cobHTTT.Focus()
        End If
    End Sub
    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        ' cochon is cleared and the current code saved, so txtMaKH_Leave can tell a typed change
        ' from an unchanged one.
        cochon = False
        makhcu = txtMaKH.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị mua hàng", Me.txtMaKH)
    End Sub
    Private Sub txtMaKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code opens frmKhachHang as a modal dialog with bienchonloai set to
            ' "phieuxuat". After it closes, the code and name are read from maloaichon and
            ' tenloaichon. A non-empty code just moves on and is checked in txtMaKH_Leave.
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "phieuxuat"
                Dim f As New frmKhachHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                txtMaKH.Text = maloaichon
                txtTenKH.Text = tenloaichon
                f.Dispose()
            End If
            ' The next stop depends on whether the salesperson field is enabled.
            If txtMaNV.Enabled = True Then
                txtMaNV.Focus()
            Else
                txtGhichu.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtMaKH.SelectionStart <= 0 Then
            txtNguoiMua.Focus()
        End If

    End Sub
    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        ' A lookup runs when the code differs from the one saved on Enter, or when the code is
        ' unchanged but the name is still blank. Either way it runs only if cochon is False.
        If txtMaKH.Text <> "" Then
            If txtMaKH.Text <> makhcu Then
                If cochon = False Then
                    Dim tv As New ClsDuLieu
                    Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    Dim rs As SqlDataReader = tv.ExeCuteReader(sql)
                    If rs.Read Then
                        ' On a match, the code box is overwritten with the code as stored in the
                        ' database and the name is filled in.
                        txtMaKH.Text = rs.GetString(0)
                        txtTenKH.Text = rs.GetString(1)
                        rs.Close()
                    Else
                        rs.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                        txtTenKH.Text = ""
                    End If
                End If

            Else
                If txtTenKH.Text = "" Then
                    If cochon = False Then
                        Dim tv As New ClsDuLieu
                        Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                        Dim rs As SqlDataReader = tv.ExeCuteReader(sql)
                        If rs.Read Then
                            txtMaKH.Text = rs.GetString(0)
                            txtTenKH.Text = rs.GetString(1)
                            rs.Close()
                        Else
                            rs.Close()
                            MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                            txtMaKH.Text = ""
                            txtTenKH.Text = ""
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        ' Clearing the code always clears the name.
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        Else
            ' The name lookup here runs only while cmdLuu is disabled. It is silent: an unknown
            ' code clears both boxes with no message.
            If cmdLuu.Enabled = False Then
                Dim tv As New ClsDuLieu
                Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                Dim rs As SqlDataReader = tv.ExeCuteReader(sql)
                If rs.Read Then
                    txtMaKH.Text = rs.GetString(0)
                    txtTenKH.Text = rs.GetString(1)
                    rs.Close()
                Else
                    rs.Close()
                    txtMaKH.Text = ""
                    txtTenKH.Text = ""
                End If
            End If
        End If
    End Sub
    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", Me.txtMaMH)
    End Sub
    ''' <summary>
    ''' Enter on an empty item code opens frmMatHang, passing the slip's month and year through
    ''' thangchon and namchon. Focus then moves to the serial box whether or not a code was entered.
    ''' </summary>
    Private Sub txtMaMH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "phieuxuat"
                thangchon = dNgayLap.DateTime.Month
                namchon = dNgayLap.DateTime.Year
                Dim f As New frmMatHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If
            txtSeriAll.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaMH.SelectionStart <= 0 Then
            txtGhichu.Focus()
        End If
    End Sub
    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        ' Unlike the customer box, the code is not compared with mamhcu, so every exit with a
        ' non-empty code runs the lookup while cochon is False.
        If txtMaMH.Text <> "" Then
            If cochon = False Then
                Dim tv As New ClsDuLieu
                ' The join with tbl_loaihang on maloai brings in the dichvu flag, which is read
                ' into ts_loaidv.
                Dim sql As String = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], bh as [BH], mh.giabanra AS [Giá bán], l.dichvu as [DV] " & _
                "FROM dbo.tbl_mathang AS mh, tbl_loaihang as l where mh.maloai=l.maloai and mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
                Dim rs As SqlDataReader = tv.ExeCuteReader(sql)
                If rs.Read Then
                    txtMaMH.Text = rs.GetString(0)
                    txtTenMH.Text = rs.GetString(1)
                    txtDVT.EditValue = rs.GetString(2)
                    txtBH.EditValue = rs.GetValue(3)
                    txtDonGia.EditValue = rs.GetValue(4)
                    ts_loaidv = rs.GetValue(5)
                    ' A stock row is looked for only when ts_loaidv is 0 and ts_trukhohang is 1.
                    ' In every other case idchon is set to 0 with no stock check.
                    If ts_loaidv = 0 Then
                        If ts_trukhohang = 1 Then
                            idchon = Layid(txtMaMH.Text, dNgayLap.DateTime.Month, dNgayLap.DateTime.Year)
                            ' Layid returns 0 when the slip's month has no stock row with a
                            ' positive balance. The code is then cleared and focus returns so
                            ' another item can be chosen.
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

                    rs.Close()
                Else
                    rs.Close()
                    MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                    txtMaMH.Text = ""
                    txtMaMH.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the id of the tbl_tonkho row with the lowest id for item ms in month t and year n
    ''' whose toncuoi+xuattam-choxuat is above 0, or 0 if there is none. Only the first column is
    ''' read.
    ''' </summary>
    Public Function Layid(ByVal ms As String, ByVal t As Integer, ByVal n As Integer) As Integer
        Dim tv As New ClsDuLieu
        ' The balance must be strictly positive. For example, toncuoi 5, xuattam 0 and choxuat 5
        ' gives 0, so that row is skipped.
        Dim sql As String = "select top 1 id,toncuoi+xuattam-choxuat,mamh,dongia,choxuat from tbl_tonkho " & _
        "where (toncuoi+xuattam-choxuat)>0 and mamh=N'" & Replace(ms, "'", "''") & "' and thang=" & t & " and nam=" & n & " order by id"
        Dim rs As SqlDataReader = tv.ExeCuteReader(sql)
        If rs.Read Then
            Layid = rs.GetValue(0)
        Else
            Layid = 0
        End If
        rs.Close()
    End Function
    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
        ' Clearing the item code resets every field of the detail line under edit, including the
        ' promotion checkbox, so no values remain from the previous item.
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtBH.Text = ""
            txtSeriAll.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
            chkKM.Checked = False
        End If
    End Sub
    Private Sub txtSerial_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeriAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSeriAll.SelectionStart <= 0 Then
            ' Left goes back to the item code only if that box is enabled; otherwise focus stays
            ' put.
            If txtMaMH.Enabled = True Then
                txtMaMH.Focus()
            End If
        End If
    End Sub
    Private Sub txtSL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_nhapgia is 1, Enter leads to the unit price. Otherwise it runs cmdAdd_Click
            ' if that button is enabled, and cmdDelete_Click only if adding is disabled, passing
            ' the key event on as the click arguments.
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
            txtSeriAll.Focus()
        End If
    End Sub
End Class
