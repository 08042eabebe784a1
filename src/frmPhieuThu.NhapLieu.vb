' Enters, browses and prints receipt vouchers on this form. Clicking a row in GridView1 copies
' that voucher into the editors and into class-level variables, then calls LoadPhieuXuat and
' MoButtonP. The customer-code box works with the makhcu and cochon fields: Enter records the
' starting code, the Enter key opens frmKhachHang when the box is empty, and Leave looks the code
' up in tbl_khachhang. Other key handlers move focus forward with Enter and back with Left at the
' start of the text. txtSoCTGoc_KeyDown and txtSoCTGoc_KeyPress share the number flag to reject
' non-digit keys. The print item fills an rpPhieuThuThuong report and shows it in an frmIn window.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI


Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the customer code as it was when txtMaKH gained focus; txtMaKH_Leave compares the
    ''' current text with it to decide which lookup rule applies.
    ''' </summary>
    Public makhcu As String
    ''' <summary>
    ''' Set by txtSoCTGoc_KeyDown and read once by txtSoCTGoc_KeyPress, which drops that character
    ''' and clears the flag.
    ''' </summary>
    Public number As Boolean

#Region "Xử lý dữ liệu"
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As RowClickEventArgs) Handles GridView1.RowClick
        ' Acts only on a real data row (a handle of 0 or more, since XtraGrid uses negative
        ' handles for group and new-item rows), and only while cmdMoi is enabled.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            ' Each value goes to both the editor and a class-level copy such as spsua, so the copy
            ' keeps the loaded value after the user edits the box.
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "makh")
            makhs = GridView1.GetRowCellValue(indext, "makh")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")

            ' Val reads the leading number of the cell text, so "250000" becomes 250000 in the
            ' amount editor.
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))

            txtSoPhieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTienTungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            ' The grid stores these flags as text, and only an exact match checks the box. Order
            ' matters: checking chkThukhac clears chkTruNo through its CheckedChanged handler, and
            ' checking chkTruNo clears chkThukhac. If both columns match, chkTruNo, set second,
            ' ends up checked.
            If GridView1.GetRowCellValue(indext, "Thu khác") = "Thu khác" Then
                chkThukhac.Checked = True
            Else
                chkThukhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                ' nos and tienguis repeat the check-box states as 1 or 0.
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTienGui.Checked = True
                tienguis = 1
            Else
                chkTienGui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            ' manv is read later by the print handler to look up the creator's login name.
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' Called only after txtMaKH and the other fields hold the selected voucher, so it sees
            ' that voucher's values.
            LoadPhieuXuat()
            MoButtonP(True, False, False, True, True, True)
        End If

    End Sub
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click

        ' The range is checked only when chkThang is unchecked. When it is checked, both date
        ' editors are disabled. Only the date parts are compared, so a range from the 5th to the
        ' 5th passes.
        If chkThang.Checked = False Then
            If dTuThang.DateTime.Date > dDenThang.DateTime.Date Then
                MsgBox("Thời gian không hợp lệ")
                dDenThang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub

    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        ' Keeps the two date editors enabled exactly when chkThang is unchecked.
        If chkThang.Checked = True Then
            dTuThang.Enabled = False
            dDenThang.Enabled = False
        Else
            dTuThang.Enabled = True
            dDenThang.Enabled = True
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub dNgayLap_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaKH.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub
    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        ' Recording the code and clearing cochon on each entry lets Leave tell whether the code
        ' changed during this visit.
        makhcu = txtMaKH.Text
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn khách hàng", txtMaKH)
    End Sub
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only an empty code opens the modal picker, with bienchonloai set to "phieuthu". A
            ' typed code is resolved later by Leave. The form is disposed explicitly because a
            ' form shown with ShowDialog is not disposed when it closes.
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "phieuthu"
                Dim f As New frmKhachHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If

            ' The Tab moves focus on, which raises txtMaKH_Leave and its lookup.
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Left And txtMaKH.SelectionStart <= 0 Then
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub txtMaKH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        ' An empty code does nothing here, and LoadPhieuXuat is not called.
        If txtMaKH.Text = "" Then
        Else
            ' If the code changed since Enter, it is looked up unless cochon is True. If it is
            ' unchanged, it is looked up only when the name box is still empty, so leaving a
            ' filled box without editing runs no query.
            If txtMaKH.Text <> makhcu Then
                If cochon = False Then
                    Dim clsdulieu As New ClsDuLieu
                    ' Replace doubles every single quote, so a code O'K is sent as N'O''K' and
                    ' stays inside the string literal.
                    Dim sqlString As String = "SELECT makh, tenkh, diachi FROM dbo.tbl_khachhang where makh=" & "N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    Dim sqlDataReader As System.Data.SqlClient.SqlDataReader
                    sqlDataReader = clsdulieu.ExeCuteReader(sqlString)
                    ' Only the first returned row is used, and its three columns fill the code,
                    ' name and address boxes.
                    If sqlDataReader.Read() Then
                        txtMaKH.Text = sqlDataReader.GetString(0)
                        txtTenKH.Text = sqlDataReader.GetString(1)
                        txtDiaChi.Text = sqlDataReader.GetString(2)
                        sqlDataReader.Close()
                    Else
                        sqlDataReader.Close()
                        ' An unknown code shows a message and clears all three boxes.
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                        txtTenKH.Text = ""
                        txtDiaChi.Text = ""
                    End If
                End If
            Else
                If txtTenKH.Text = "" Then
                    If cochon = False Then
                        Dim clsdulieu As New ClsDuLieu
                        Dim sqlString As String = "SELECT makh, tenkh, diachi FROM dbo.tbl_khachhang where makh=" & "N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                        Dim sqlDataReader As System.Data.SqlClient.SqlDataReader
                        sqlDataReader = clsdulieu.ExeCuteReader(sqlString)
                        If sqlDataReader.Read() Then
                            txtMaKH.Text = sqlDataReader.GetString(0)
                            txtTenKH.Text = sqlDataReader.GetString(1)
                            txtDiaChi.Text = sqlDataReader.GetString(2)
                            sqlDataReader.Close()
                        Else
                            sqlDataReader.Close()
                            MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                            txtMaKH.Text = ""
                            txtTenKH.Text = ""
                            txtDiaChi.Text = ""
                        End If

                    End If

                End If

            End If
            ' Runs for every non-empty code on entry, even when the lookup above has just cleared
            ' the box.
            LoadPhieuXuat()
        End If

    End Sub

    Private Sub txtMaKH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
            txtDiaChi.Text = ""
        Else
            ' Queries on every text change only while both moi and sua are False. During new or
            ' edit entry, lookups wait for Leave.
            If moi = False And sua = False Then
                Dim clsdulieu As New ClsDuLieu
                Dim sqlString As String = "SELECT makh, tenkh, diachi FROM dbo.tbl_khachhang where makh=" & "N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                Dim sqlDataReader As System.Data.SqlClient.SqlDataReader
                sqlDataReader = clsdulieu.ExeCuteReader(sqlString)
                If sqlDataReader.Read() Then
                    txtMaKH.Text = sqlDataReader.GetString(0)
                    txtTenKH.Text = sqlDataReader.GetString(1)
                    txtDiaChi.Text = sqlDataReader.GetString(2)
                Else
                    ' Clearing txtMaKH raises TextChanged again, and that call takes the empty
                    ' branch above.
                    txtMaKH.Text = ""
                    txtTenKH.Text = ""
                    txtDiaChi.Text = ""
                End If
                sqlDataReader.Close()
            End If

        End If

    End Sub

    Private Sub txtNoiDung_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoiDung.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTien.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNoiDung.SelectionStart <= 0 Then
            txtMaKH.Focus()
        End If
    End Sub

    Private Sub txtSoTien_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTien.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoCTGoc.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoTien.SelectionStart <= 0 Then
            txtNoiDung.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs before KeyPress for the same key and resets number every time. Enter, Left at the
    ''' start, Backspace and Delete leave it False. Any other key outside D0–D9 and NumPad0–NumPad9,
    ''' such as a letter or space, or any key held with Shift, sets it so KeyPress can drop that
    ''' character.
    ''' </summary>
    Private Sub txtSoCTGoc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoCTGoc.KeyDown
        number = False
        If e.KeyCode = Keys.Enter Then
            chkTruNo.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoCTGoc.SelectionStart <= 0 Then
            txtSoTien.Focus()
        ElseIf (e.KeyCode <> Keys.Back) And (e.KeyCode <> Keys.Delete) Then
            ' In the Keys enum, D0–D9 are 48–57 and NumPad0–NumPad9 are 96–105. Space (32) falls
            ' below D0, a letter such as A (65) lies in the gap, and Keys.Decimal (110) is above
            ' NumPad9, so all three are flagged.
            If e.KeyCode < Keys.D0 Or e.Shift Then
                number = True
            ElseIf e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0 Then
                number = True
            ElseIf e.KeyCode > Keys.NumPad9 Then
                number = True
            End If
        End If
    End Sub

    Private Sub chkThukhac_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThukhac.CheckedChanged
        If chkThukhac.Checked = True Then
            ' chkThukhac and chkTruNo exclude each other: checking either one unchecks the other.
            chkTruNo.Checked = False
        End If
    End Sub

    Private Sub chkTruNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTruNo.CheckedChanged
        If chkTruNo.Checked = True Then
            chkThukhac.Checked = False
        End If
        ' gv2 is enabled to follow chkTruNo only in new or edit mode. Every GridView2 row is
        ' unselected on each toggle, so an earlier selection does not carry over.
        If moi = True Or sua = True Then
            If chkTruNo.Checked = True Then
                gv2.Enabled = True
            Else
                gv2.Enabled = False
            End If
            For t As Integer = 0 To GridView2.RowCount - 1
                GridView2.UnselectRow(t)
            Next
        End If
    End Sub

    Private Sub chkTruNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTruNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on this check box saves through cmdLuu_Click, with the KeyEventArgs passed as
            ' the EventArgs.
            cmdLuu_Click(sender, e)
        End If
    End Sub

    Private Sub chkTienGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTienGui.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

#End Region

    Private Sub txtNoiDung_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoiDung.KeyUp
        ' Runs after every key release and rewrites the whole text in the case chosen by
        ' ts_dinhdangvb, restoring the caret because setting Text moves it. ProperCase turns "thu
        ' tiền hàng" into "Thu Tiền Hàng". Any other setting leaves the text as typed.
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim iPos1 As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, VbStrConv.Uppercase)
                txtNoiDung.SelectionStart = iPos1
            Case "Chữ thường"
                Dim iPos1 As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, VbStrConv.Lowercase)
                txtNoiDung.SelectionStart = iPos1
            Case "Hoa đầu từ"
                Dim iPos1 As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, VbStrConv.ProperCase)
                txtNoiDung.SelectionStart = iPos1
        End Select

    End Sub

    Private Sub dTuThang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenThang.Focus()
        End If
    End Sub

    Private Sub dDenThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the end date runs the same check and load as the Xem button.
            cmdXem_Click(sender, e)
        End If
    End Sub
    Private Sub txtSoCTGoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoCTGoc.KeyPress
        If number = True Then
            ' KeyPress follows KeyDown for the same key. Setting Handled drops the character, and
            ' the flag is cleared so the next key is judged fresh.
            e.Handled = True
            number = False
        End If
    End Sub
    Private Sub cmdInMauThuong_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInMauThuong.ItemClick
        ' A voucher number is required, which normally comes from a grid row click.
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the flash form paint before the report is built.
        Application.DoEvents()


        Dim rp As New rpPhieuThuThuong
        Dim clsdulieu As New ClsDuLieu
        Dim ngay, thang As String
        Dim ngayIn As Date = Now
        ' The print date's day and month are zero-padded, so 7 March prints as "07" and "03". The
        ' voucher date on the next lines is not padded.
        If ngayIn.Day < 10 Then
            ngay = "0" & ngayIn.Day
        Else
            ngay = ngayIn.Day
        End If

        If ngayIn.Month < 10 Then
            thang = "0" & ngayIn.Month
        Else
            thang = ngayIn.Month
        End If
        rp.lblTuaDe.Text = "PHIẾU THU"
        rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & clsdulieu.Laytendangnhap(manv)
        rp.lblNgayLap.Text = "Ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
        rp.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rp.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
        rp.lblTenNguoiNop.Text = "Họ tên người nộp: " & txtTenKH.Text
        rp.lblDiaChiNop.Text = "Địa chỉ: " & txtDiaChi.Text

        ' A second query reads the address, phone, account and bank. The database address replaces
        ' the one from the text box. With no matching row, the labels show only their captions.
        ' ToString on a DBNull column gives an empty string.
        Dim sqlstring As String = "select diachi, dienthoai,stk,nganhang from tbl_khachhang where makh=" & "N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim sqlDataReader As System.Data.SqlClient.SqlDataReader
        sqlDataReader = clsdulieu.ExeCuteReader(sqlstring)

        If sqlDataReader.Read() Then
            rp.lblDiaChiNop.Text = "Địa chỉ: " & sqlDataReader(0).ToString()
            rp.lblDT.Text = "Điện thoại: " & sqlDataReader(1).ToString()
            rp.lblTK.Text = "Tài khoản: " & sqlDataReader(2).ToString()
            rp.lblNganhang.Text = "Ngân hàng: " & sqlDataReader(3).ToString()
        Else
            rp.lblDiaChiNop.Text = "Địa chỉ:"
            rp.lblDT.Text = "Điện thoại:"
            rp.lblTK.Text = "Tài khoản:"
            rp.lblNganhang.Text = "Ngân hàng:"
        End If
        sqlDataReader.Close()
        rp.lblLyDo.Text = "Lý do: " & txtNoiDung.Text

        ' For a negative amount, the text "Âm " is written and vndABC gets the absolute rounded
        ' value. For example, -150000 is formatted as -150,000, CDbl turns it back into -150000,
        ' and multiplying by -1 gives 150000.
        If txtSoTien.EditValue < 0 Then
            rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: " & ("Âm ") & (DoiDonVi.vndABC(-1 * CDbl(FormatNumber(txtSoTien.EditValue, 0)))) & ")"
        Else
            rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: " & (DoiDonVi.vndABC(CDbl(FormatNumber(txtSoTien.EditValue, 0)))) & ")"
        End If

        rp.lblCTGoc.Text = "Kèm theo: " & txtSoCTGoc.Text & " chứng từ gốc"
        rp.lblTaikhoan.Text = "Người lập: " & clsdulieu.Laytendangnhap(manv)

        If chkTienGui.Checked = True Then
            rp.chkTienGui.Checked = True
        Else
            rp.chkTienGui.Checked = False
        End If
        ' CreateDocument builds the pages before the report is handed to the viewer.
        rp.CreateDocument()

        Dim f As New frmIn
        f.Text = "In phiếu thu"
        f.DocumentViewer1.DocumentSource = rp
        f.cmdCauHinh.Enabled = False
        ' The preview opens as an MDI child of frmMain with cmdCauHinh disabled, and the flash
        ' form closes only after it is shown.
        f.MdiParent = frmMain
        f.Show()
        f.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

End Class
