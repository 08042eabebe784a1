' Data-entry handlers for the payment voucher form. Clicking or keying in either grid copies the
' focused row of GridView1 into the edit controls and into form-level fields, then calls
' LoadPhieuNhap and MoButtonP. The supplier code box looks up tbl_nhacungcap on leave and on text
' change, filling in the name and address or clearing all three boxes. Enter moves focus along a
' fixed chain of fields that ends in cmdLuu_Click, and Left with the caret at position 0 steps
' back. The txtSoCTGoc KeyDown and KeyPress handlers share the number flag to drop characters that
' are not digits.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp, GridView2.KeyUp
        ' Runs only for a data row (handle 0 or more) while cmdMoi is enabled. Both operands of
        ' And are evaluated. The values are always read from GridView1, even when GridView2 raised
        ' the event.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            ' spsua, ngays, mnccs and tiennos are copied into form fields apart from the controls,
            ' so they keep the loaded row's values after the user edits the boxes.
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            ' Val takes only the leading numeric part of the cell text, so "1500abc" becomes 1500.
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ' Val also normalises the original document number, so a cell holding "007" shows as
            ' "7" in the box.
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            ' The check boxes are set from text columns. Only the exact literal text ticks a box;
            ' any other value unticks it. nos and tienguis mirror the Trừ nợ and Tiền gửi boxes as
            ' 1 or 0.
            If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                chkChiKhac.Checked = True
            Else
                chkChiKhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTiengui.Checked = True
                tienguis = 1
            Else
                chkTiengui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            ' These two calls run only after every control and field has been filled from the row.
            Call LoadPhieuNhap()
            Call MoButtonP(True, False, False, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' This is the same body as GridView1_KeyUp, so any change must be made in both handlers.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick, GridView2.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            spsua = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            mnccs = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtNoiDung.Text = GridView1.GetRowCellValue(indext, "Nội dung")
            txtSoTien.EditValue = Val(GridView1.GetRowCellValue(indext, "Tổng tiền"))
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            txtSoCTGoc.Text = Val(GridView1.GetRowCellValue(indext, "Số CT Gốc"))
            txtSophieuTN.Text = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            strphieutruno = GridView1.GetRowCellValue(indext, "Số phiếu trừ nợ")
            txtTientungPhieu.Text = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            strtientruno = GridView1.GetRowCellValue(indext, "Tiền từng phiếu")
            If GridView1.GetRowCellValue(indext, "Chi khác") = "Chi khác" Then
                chkChiKhac.Checked = True
            Else
                chkChiKhac.Checked = False
            End If
            If GridView1.GetRowCellValue(indext, "Trừ nợ") = "Trừ nợ" Then
                chkTruNo.Checked = True
                nos = 1
            Else
                chkTruNo.Checked = False
                nos = 0
            End If
            If GridView1.GetRowCellValue(indext, "Loại tiền") = "Tiền gửi" Then
                chkTiengui.Checked = True
                tienguis = 1
            Else
                chkTiengui.Checked = False
                tienguis = 0
            End If
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            Call LoadPhieuNhap()
            Call MoButtonP(True, False, False, True, True, True)
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The date range is checked only when chkThang is unticked. Equal dates pass, but a range
        ' from day 10 back to day 5 is rejected and focus goes to the end date.
        If chkThang.Checked = False Then
            If dTuThang.DateTime.Date > dDenThang.DateTime.Date Then
                MsgBox("Thời gian không hợp lệ")
                dDenThang.Focus()
                Return
            End If
        End If
        Call LoadPhieu()
    End Sub

    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        ' Ticking chkThang disables and blanks both date editors. Unticking it resets them to a
        ' default range.
        If chkThang.Checked = True Then
            dTuThang.Enabled = False
            dDenThang.Enabled = False
            dTuThang.Text = ""
            dDenThang.Text = ""
        Else
            dTuThang.Enabled = True
            dDenThang.Enabled = True
            Dim ngaythang As Date
            Dim homNay As Date = Now
            ' Subtracting Day−1 days gives day 1 of the current month. Subtracting Month−1 months
            ' then gives January 1. For day 15 of month 6: first day 1 of month 6, then day 1 of
            ' month 1. The default range runs from there to today.
            ngaythang = DateAdd("d", -homNay.Day + 1, homNay.Date)
            ngaythang = DateAdd("m", -ngaythang.Date.Month + 1, ngaythang.Date)
            dTuThang.EditValue = ngaythang
            dDenThang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub txtMaNCC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Enter
        ' Stores the code as it was on entry and clears cochon, so the Leave handler can tell
        ' whether the code changed.
        cochon = False
        mancccu = txtMaNCC.Text
        ToolTip.Show("Nhấn phím Enter để chọn người nhận", txtMaNCC)
    End Sub

    Private Sub txtMaNCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens frmNhaCungCap modally with bienchonloai set to
            ' "phieuchi". In both cases the simulated Tab then moves focus on, which raises Leave.
            If txtMaNCC.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "phieuchi"
                Dim frm As New frmNhaCungCap()
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                frm.Dispose()
            End If
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Left And txtMaNCC.SelectionStart <= 0 Then
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub txtMaNCC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Leave
        ToolTip.RemoveAll()
        ' An empty code skips everything, including LoadPhieuNhap. A changed code is looked up
        ' only while cochon is False.
        If txtMaNCC.Text <> "" Then
            If txtMaNCC.Text <> mancccu Then
                If cochon = False Then
                    Dim SQL_Command As String
                    Dim Dta As New ClsDuLieu
                    Dim Dta_Result As SqlClient.SqlDataReader
                    ' Doubling single quotes keeps the code inside the literal, so A'B is sent as
                    ' A''B. The N prefix makes it a Unicode literal.
                    SQL_Command = "SELECT mancc, tenncc, diachi FROM dbo.tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"

                    Dta_Result = Dta.ExeCuteReader(SQL_Command)
                    ' GetString needs non-null values in all three columns. The reader is closed
                    ' on both branches, before any message box appears.
                    If Dta_Result.Read Then
                        txtMaNCC.Text = Dta_Result.GetString(0)
                        txtTenNCC.Text = Dta_Result.GetString(1)
                        txtDiaChi.Text = Dta_Result.GetString(2)
                        Dta_Result.Close()
                    Else
                        Dta_Result.Close()
                        MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                        txtMaNCC.Text = ""
                        txtTenNCC.Text = ""
                        txtDiaChi.Text = ""
                    End If
                End If
            Else
                ' An unchanged code is looked up again only when the name box is still empty.
                If txtTenNCC.Text = "" Then
                    If cochon = False Then
                        Dim SQL_Command As String
                        Dim Dta As New ClsDuLieu
                        Dim Dta_Result As SqlClient.SqlDataReader
                        SQL_Command = "SELECT mancc, tenncc, diachi FROM dbo.tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"

                        Dta_Result = Dta.ExeCuteReader(SQL_Command)
                        If Dta_Result.Read Then
                            txtMaNCC.Text = Dta_Result.GetString(0)
                            txtTenNCC.Text = Dta_Result.GetString(1)
                            txtDiaChi.Text = Dta_Result.GetString(2)
                            Dta_Result.Close()
                        Else
                            Dta_Result.Close()
                            MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                            txtMaNCC.Text = ""
                            txtTenNCC.Text = ""
                            txtDiaChi.Text = ""
                        End If
                    End If
                End If

            End If

            ' Runs whenever the code was non-empty on leave, even after a failed lookup has
            ' cleared it.
            Call LoadPhieuNhap()
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        ' The Enter chain is txtSoPhieu, dNgayLap, txtMaNCC, txtNoiDung, txtSoTien, txtSoCTGoc,
        ' chkTruNo, then save. Left at position 0 walks the chain backwards.
        If e.KeyCode = Keys.Enter Then
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub dNgayLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaNCC.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub

    Private Sub txtNoiDung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoiDung.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTien.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNoiDung.SelectionStart <= 0 Then
            txtMaNCC.Focus()
        End If
    End Sub

    Private Sub txtSoTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTien.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoCTGoc.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoTien.SelectionStart <= 0 Then
            txtNoiDung.Focus()
        End If
    End Sub

    Private Sub txtSoCTGoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoCTGoc.KeyDown
        ' The flag is cleared first, so a flag left by an earlier key never carries over.
        number = False
        If e.KeyCode = Keys.Enter Then
            chkTruNo.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoCTGoc.SelectionStart <= 0 Then
            txtSoTien.Focus()
        ElseIf e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete Then
            ' KeyDown flags every key outside the top-row digits D0 to D9 and the keypad digits
            ' NumPad0 to NumPad9, and any key held with Shift. The KeyPress handler then swallows
            ' that character. Enter, Left, Back and Delete are never flagged, so navigation and
            ' deleting still work.
            If e.KeyCode < Keys.D0 Or e.Shift Then
                ' Examples: top-row 5 is not flagged, Shift+5 is flagged, and the letter A is
                ' flagged because its code lies between D9 and NumPad0.
                number = True
            ElseIf e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0 Then
                number = True
            ElseIf e.KeyCode > Keys.NumPad9 Then
                number = True
            End If
        End If

    End Sub

    Private Sub chkChiKhac_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChiKhac.CheckedChanged
        ' Chi khác and Trừ nợ exclude each other. Checking one sets the other to False, so the
        ' other handler does not tick it back.
        If chkChiKhac.Checked = True Then
            chkTruNo.Checked = False
        End If
    End Sub

    Private Sub chkTruNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTruNo.CheckedChanged
        ' This handler also runs when chkChiKhac unticks this box.
        If chkTruNo.Checked = True Then
            chkChiKhac.Checked = False
        End If
        ' Only in new or edit mode, the debt grid gv2 is enabled only while Trừ nợ is ticked, and
        ' every toggle clears the selection in GridView2.
        If moi = True Or sua = True Then
            If chkTruNo.Checked = True Then
                gv2.Enabled = True
            Else
                gv2.Enabled = False
            End If
            For i As Integer = 0 To GridView2.RowCount - 1 Step 1
                GridView2.UnselectRow(i)
            Next
        End If

    End Sub

    Private Sub chkTruNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTruNo.KeyDown
        ' Enter on this box saves by calling cmdLuu_Click directly, passing the key arguments as
        ' its EventArgs.
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        End If

    End Sub

    Private Sub chkTienGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTiengui.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu_Click(sender, e)
        End If
    End Sub

    Private Sub txtMaNCC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaNCC.TextChanged
        ' An empty code always clears the name and address.
        If txtMaNCC.Text = "" Then
            txtTenNCC.Text = ""
            txtDiaChi.Text = ""
        ElseIf moi = False And sua = False Then
            Dim SQL_Command As String
            Dim Dta As New ClsDuLieu
            Dim Dta_Result As SqlClient.SqlDataReader
            SQL_Command = "SELECT mancc, tenncc, diachi FROM dbo.tbl_nhacungcap where mancc=N'" & txtMaNCC.Text.Replace("'", "''") & "'"
            Dta_Result = Dta.ExeCuteReader(SQL_Command)

            If Dta_Result.Read Then
                txtMaNCC.Text = Dta_Result.GetString(0)
                txtTenNCC.Text = Dta_Result.GetString(1)
                txtDiaChi.Text = Dta_Result.GetString(2)
            Else
                txtMaNCC.Text = ""
                txtTenNCC.Text = ""
                txtDiaChi.Text = ""
            End If
            ' One Close here covers both branches.
            Dta_Result.Close()
        End If
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub txtNoiDung_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoiDung.KeyUp
        ' The case style from ts_dinhdangvb is reapplied on every key release. Any other value
        ' leaves the text as typed. vbProperCase turns "ab cd" into "Ab Cd".
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                ' Assigning Text moves the caret, so its position is saved and restored around the
                ' change.
                Dim iCursorPos As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, vbUpperCase)
                txtNoiDung.SelectionStart = iCursorPos
            Case "Chữ thường"
                Dim iCursorPos As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, vbLowerCase)
                txtNoiDung.SelectionStart = iCursorPos
            Case "Hoa đầu từ"
                Dim iCursorPos As Integer = txtNoiDung.SelectionStart
                txtNoiDung.Text = StrConv(txtNoiDung.Text, vbProperCase)
                txtNoiDung.SelectionStart = iCursorPos
        End Select
    End Sub

    Private Sub dTuThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenThang.Focus()
        End If
    End Sub

    Private Sub dDenThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the end date runs cmdXem_Click, so the same range check applies.
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub txtSoCTGoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoCTGoc.KeyPress
        ' Consumes the flag set in KeyDown. Handled drops the typed character, and the flag is
        ' reset for the next key.
        If number = True Then
            e.Handled = True
            number = False
        End If
    End Sub

End Class
