' Handlers for a goods-receipt entry form that fill the header and line editors, check code
' lookups against the database, and move focus between fields with the keyboard. A click on a
' receipt row copies its cells into the editors and into module-level fields, then loads that
' receipt's lines through LoadCTP. Supplier and item codes are checked on Leave: the Enter handler
' first records the old code and resets cochon, so the Leave handler queries only when the code
' has changed or its name is blank. VAT changes are checked by comparing against the rate captured
' on Enter. The line amount is recomputed whenever quantity or price text changes.
Imports System.Windows.Forms.ToolTip
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' A row is loaded only when the focused handle is a real data row (DevExpress uses
        ' negative handles for group and special rows) and cmdMoi is enabled. Otherwise a click
        ' leaves the editors and fields as they are.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            ' nos becomes 1 only when the payment-type cell equals the text "Công nợ" exactly. Any
            ' other value, including a different spelling, gives 0.
            If GridView1.GetRowCellValue(indext, "Hình thức TT") = "Công nợ" Then
                nos = 1
            Else
                nos = 0
            End If

            ' Val turns the ID cell into a number before it is shown as text, so leading digits
            ' are kept and any trailing non-numeric text is dropped.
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

            ''''' gán dữ liệu
            idsua = txtID.Text
            ' These copies keep the row's values as loaded, separate from the editors that the
            ' user may change afterwards.
            socts = txtSoPhieu.Text
            ngays = dNgayLap.EditValue
            mnccs = txtMaNCC.Text

            ' tiennos comes straight from the grid cell, not from txtTongtien, so a later VAT edit
            ' does not change it.
            tiennos = GridView1.GetRowCellValue(indext, "Tổng tiền")
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            manv = GridView1.GetRowCellValue(indext, "Mã NV")
            manvlap = GridView1.GetRowCellValue(indext, "Mã NV lập")
            truno = GridView1.GetRowCellValue(indext, "Trừ nợ")
            vats = GridView1.GetRowCellValue(indext, "VAT")
            ' LoadCTP gets Val of the ID text, so an ID text that does not start with digits
            ' passes 0.
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The date checks apply only when chkThang is unchecked. When it is checked, LoadPhieu
        ' runs with both date boxes cleared.
        If chkThang.Checked = False Then
            ' Filling only one of the two dates is rejected, and focus goes to the empty box.
            ' Leaving both empty passes these two checks.
            If dTuthang.Text = "" And dDenthang.Text <> "" Then
                MsgBox("Ngày bắt đầu không thể rổng", vbOKOnly)
                dTuthang.Focus()
                Exit Sub
            End If

            If dTuthang.Text <> "" And dDenthang.Text = "" Then
                MsgBox("Ngày sau không thể rổng", vbOKOnly)
                dDenthang.Focus()
                Exit Sub
            End If

            ' The start must not be later than the end. Equal dates are accepted.
            If dTuthang.EditValue > dDenthang.EditValue Then
                MsgBox("Thời gian không hợp lệ (ngày đầu phải <= ngày sau)", vbOKOnly)
                dDenthang.Focus()
                Exit Sub
            End If
        End If
        LoadPhieu()
    End Sub

    Private Sub chkThang_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        ' Checking the box clears and locks both dates. Unchecking it restores a range from the
        ' first day of the current year to today.
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True

            Dim dateThang As Date
            Dim homNay As Date = Now
            ' For example, on 15 March, subtracting 14 days gives 1 March, and the next line
            ' subtracts 2 months to give 1 January. The time part is dropped because homNay.Date
            ' is used.
            dateThang = DateAdd("d", (-(homNay.Day) + 1), homNay.Date)
            dateThang = DateAdd("m", (-(dateThang.Date.Month) + 1), dateThang.Date)

            dTuthang.EditValue = dateThang
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    ''' <summary>
    ''' Enter moves forward through the header fields. When ts_chopepnhapngay is not 1, the date and
    ''' VAT fields are skipped and focus goes straight to the payment type.
    ''' </summary>
    Private Sub txtSoPhieu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                cobHTTT.Focus()
            End If
        End If
    End Sub

    Private Sub dNgayLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            cobVat.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub

    Private Sub cobVat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobVat.Enter
        ' The rate is captured on entry so that cobVat_Leave recomputes the totals only if the
        ' rate actually changed.
        vats = Val(cobVat.EditValue)
    End Sub

    Private Sub cobVat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobVat.KeyDown
        ' The flag is reset on every key so that a rejected key cannot block the next character.
        number = False
        If e.KeyCode = Keys.Enter Then
            cobHTTT.Focus()
        Else
            ' Back and Delete always pass. Of the other keys, only the top-row digits D0–D9 and
            ' the keypad digits NumPad0–NumPad9 leave the flag False.
            If e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete Then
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
                ElseIf e.KeyCode > Keys.D9 And e.KeyCode < Keys.NumPad0 Then
                    number = True
                ElseIf e.KeyCode > Keys.NumPad9 Then
                    number = True
                End If
            End If
        End If
    End Sub


    Private Sub cobVat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cobVat.KeyPress
        ' KeyPress follows KeyDown for character keys, and Handled = True drops the character. The
        ' flag is then cleared for the next key.
        If number Then
            e.Handled = True
            number = False
        End If
    End Sub

    Private Sub cobVat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobVat.Leave
        If vats <> Val(cobVat.EditValue) Then
            ' Tax is the rate percent of the summary value of column index 7 in GridView2, rounded
            ' to a whole number with halves going away from zero. For example, a rate of 10 on a
            ' sum of 12345 gives 1234.5, which becomes 1235.
            txtTienVat.EditValue = Math.Round(Val(cobVat.EditValue) / 100 * (GridView2.Columns(7).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
            ' The total adds the rounded tax read back from txtTienVat to the same summary. In the
            ' example above, 12345 + 1235 gives 13580.
            txtTongtien.EditValue = Math.Round(Val(txtTienVat.EditValue) + (GridView2.Columns(7).SummaryItem.SummaryValue), 0, MidpointRounding.AwayFromZero)
        End If
    End Sub

    Private Sub cobHTTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobHTTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaNCC.Focus()
        ElseIf e.KeyCode = Keys.Left And cobHTTT.SelectionStart <= 0 Then
            cobVat.Focus()
        End If
    End Sub


    Private Sub txtNguoiBan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiBan.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGhichu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNguoiBan.SelectionStart <= 0 Then
            txtMaNCC.Focus()
        End If
    End Sub

    Private Sub txtMaNCC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Enter
        cochon = False
        ' mncccu holds the code as it was on entry, and txtMaNCC_Leave compares against it.
        mncccu = txtMaNCC.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị cung cấp", txtMaNCC)
    End Sub

    Private Sub txtMaNCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNCC.KeyDown
        ' Enter with an empty code opens the supplier picker. A non-empty code only moves focus,
        ' and it is checked later on Leave.
        If e.KeyCode = Keys.Enter Then
            If txtMaNCC.Text = "" Then
                ToolTip.RemoveAll()
                ' bienchonloai is set before the dialog opens, and maloaichon and tenloaichon are
                ' read only after ShowDialog returns.
                bienchonloai = "phieunhap"
                Dim f = New frmNhaCungCap
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                txtMaNCC.Text = maloaichon
                txtTenNCC.Text = tenloaichon
                f.Dispose()
            End If
            txtNguoiBan.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaNCC.SelectionStart <= 0 Then
            cobHTTT.Focus()
        End If
    End Sub

    Private Sub txtGhichu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGhichu.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaNV.Focus()
        ElseIf e.KeyCode = Keys.Left And txtGhichu.SelectionStart <= 0 Then
            txtNguoiBan.Focus()
        End If
    End Sub

    Private Sub txtMaNV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNV.Enter
        cochon = False
        ToolTip.Show("Nhấn phím Enter để chọn nhân viên", txtMaNV)
    End Sub

    Private Sub txtMaNV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaNV.Text = "" Then
                ToolTip.RemoveAll()
                ' Unlike the supplier picker, this handler copies no result into txtMaNV after the
                ' dialog closes.
                bienchon = "phieunhap"
                Dim f = New frmNhanVien
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If
            txtMaMH.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaNV.SelectionStart <= 0 Then
            txtGhichu.Focus()
        End If
    End Sub

    Private Sub txtMaNCC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.Leave
        ToolTip.RemoveAll()
        Dim sql As String
        Dim dt As SqlDataReader
        ' A lookup runs when the code is non-empty and either differs from the code on entry or
        ' has no name shown yet. Both cases run the same query, and nothing happens while cochon
        ' is True.
        If txtMaNCC.Text <> "" Then
            If txtMaNCC.Text <> mncccu Then
                If cochon = False Then
                    Dim gen As New ClsDuLieu
                    ' Single quotes are doubled before the code is embedded in the N'...' Unicode
                    ' literal.
                    sql = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"

                    dt = gen.ExeCuteReader(sql)
                    If dt.Read Then
                        ' The code is replaced by the stored value from the database, not by what
                        ' was typed.
                        txtMaNCC.Text = dt.GetString(0)
                        txtTenNCC.Text = dt.GetString(1)
                        dt.Close()
                    Else
                        dt.Close()
                        MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                        ' Clearing the code also clears the supplier name through
                        ' txtMaNCC_TextChanged.
                        txtMaNCC.Text = ""
                    End If
                End If
            ElseIf txtTenNCC.Text = "" Then
                If cochon = False Then
                    Dim gen As New ClsDuLieu
                    sql = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"

                    dt = gen.ExeCuteReader(sql)
                    If dt.Read Then
                        txtMaNCC.Text = dt.GetString(0)
                        txtTenNCC.Text = dt.GetString(1)
                        dt.Close()
                    Else
                        dt.Close()
                        MsgBox("Không tìm thấy nhà cung cấp có mã số: " & txtMaNCC.Text)
                        txtMaNCC.Text = ""
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMaNCC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNCC.TextChanged
        ' An empty code always clears the name. A non-empty code is looked up on every keystroke
        ' only while cmdLuu is disabled, and a miss leaves the name unchanged with no message.
        If txtMaNCC.Text = "" Then
            txtTenNCC.Text = ""
        ElseIf cmdLuu.Enabled = False Then
            Dim sql As String
            Dim dt As SqlDataReader
            Dim gen As New ClsDuLieu
            sql = "select mancc, tenncc from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"

            dt = gen.ExeCuteReader(sql)
            If dt.Read Then
                txtMaNCC.Text = dt.GetString(0)
                txtTenNCC.Text = dt.GetString(1)
                dt.Close()
            Else
                dt.Close()
            End If
        End If
    End Sub

    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        cochon = False
        ' mamhcu holds the item code as it was on entry, and txtMaMH_Leave compares against it.
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", txtMaMH)
    End Sub

    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                bienchon = "phieunhap"
                Dim f = New frmMatHang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                f.Dispose()
            End If
            ' The item picker is opened only for an empty code. In every case focus then moves to
            ' quantity.
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMaMH.SelectionStart <= 0 Then
            txtMaNV.Focus()
        End If
    End Sub

    Private Sub txtMaMH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        ToolTip.RemoveAll()
        Dim sql As String
        Dim dt As SqlDataReader
        If txtMaMH.Text <> "" Then
            ' This uses the same two-case rule as the supplier lookup. When a match is found, the
            ' name, unit and purchase price are filled in and focus goes to quantity.
            If txtMaMH.Text <> mamhcu Then
                If cochon = False Then
                    Dim gen As New ClsDuLieu
                    sql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá nhập] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"

                    dt = gen.ExeCuteReader(sql)
                    If dt.Read Then
                        txtMaMH.Text = dt.GetString(0)
                        txtTenMH.Text = dt.GetString(1)
                        txtDVT.Text = dt.GetString(2)
                        ' GetValue keeps the price column's own type for EditValue. Setting it
                        ' raises txtDonGia_TextChanged, which recomputes the line amount.
                        txtDonGia.EditValue = dt.GetValue(3)
                        dt.Close()
                        txtSL.Focus()
                    Else
                        dt.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        ' Clearing the code resets the rest of the line through
                        ' txtMaMH_TextChanged, and focus stays on the code.
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            ElseIf txtTenMH.Text = "" Then
                If cochon = False Then
                    Dim gen As New ClsDuLieu
                    sql = "SELECT mh.mamh AS [Mã MH], mh.tenmh AS [Tên mặt hàng], mh.dvt AS [ĐVT], mh.giamuavao AS [Giá nhập] FROM dbo.tbl_mathang AS mh where mh.mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"

                    dt = gen.ExeCuteReader(sql)
                    If dt.Read Then
                        txtMaMH.Text = dt.GetString(0)
                        txtTenMH.Text = dt.GetString(1)
                        txtDVT.Text = dt.GetString(2)
                        txtDonGia.EditValue = dt.GetValue(3)
                        dt.Close()
                        txtSL.Focus()
                    Else
                        dt.Close()
                        MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                        txtMaMH.Text = ""
                        txtMaMH.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMaMH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.TextChanged
        ' An empty item code clears every line field and unchecks chkKM, so a new item starts from
        ' a blank line.
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtSoLo.Text = ""
            dHanDung.Text = ""
            txtDonGia.Text = ""
            txtSL.Text = ""
            txtTT.Text = ""
            chkKM.Checked = False
        End If
    End Sub

    Private Sub txtSoLo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoLo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Settings decide the order of fields: expiry only if ts_bbnhaphandung is 1. Otherwise
            ' Enter goes to quantity, and price follows quantity when ts_nhapgia is 1.
            If ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            Else
                txtSL.Focus()
            End If

        ElseIf e.KeyCode = Keys.Left And txtSoLo.SelectionStart <= 0 Then
            ' Going back from the lot number always returns to the item code.
            txtMaMH.Focus()
        End If
    End Sub

    Private Sub dHanDung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dHanDung.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the expiry date always moves on to quantity.
            txtSL.Focus()
        ElseIf e.KeyCode = Keys.Left And dHanDung.SelectionStart <= 0 Then
            txtSoLo.Focus()
        End If
    End Sub

    Private Sub txtDonGia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDonGia.KeyDown
        ' Enter on the price commits the line through cmdAdd if it is enabled, or else through
        ' cmdDelete if that is enabled. If neither is enabled, nothing happens.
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

    Private Sub txtDonGia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDonGia.TextChanged
        ' The line amount is quantity times price, and Val treats empty text as 0. For example, 3
        ' × 12500 gives 37500, and an empty price gives 0.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

    Private Sub txtSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_nhapgia is 1, the price is typed after the quantity. Otherwise Enter on
            ' quantity commits the line in the same way as Enter on the price.
            If ts_nhapgia = 1 Then
                txtDonGia.Focus()
            ElseIf cmdAdd.Enabled = True Then
                cmdAdd_Click(sender, e)
            ElseIf cmdDelete.Enabled = True Then
                cmdDelete_Click(sender, e)
            End If

        ElseIf e.KeyCode = Keys.Left And txtSL.SelectionStart <= 0 Then
            ' Left goes back to the nearest earlier field that is in use: the expiry date if it is
            ' required, else the lot number if it is required, else the item code.
            If ts_bbnhaphandung = 1 Then
                dHanDung.Focus()
            ElseIf ts_bbnhapsolo = 1 Then
                txtSoLo.Focus()
            Else
                txtMaMH.Focus()
            End If
        End If
    End Sub

    Private Sub txtSL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged
        ' This is the same formula as in txtDonGia_TextChanged, so editing either quantity or
        ' price refreshes the line amount.
        txtTT.EditValue = Val(txtSL.EditValue) * Val(txtDonGia.EditValue)
    End Sub

End Class
