' Handles the delivery-note list form: deleting a whole delivery note, loading the focused note
' into the header fields, filtering by month range, looking up trucks, and Enter/Left-arrow
' navigation between inputs. GridView1 lists the notes and GridView2 holds the detail rows of
' whichever note LoadCTP last loaded. The row position shared by the handlers is kept in indext,
' set by GridView1 clicks and key presses and read by the delete handler. Deleting first writes a
' log row to tbl_nhatky, then deletes detail and header rows, then moves the selection to a
' neighbouring row and reloads its details. The truck-code box coordinates its Enter, KeyDown,
' Leave and TextChanged handlers through maxecu and cochon.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Numbers the row indicator from 1: row handle 0 shows "1". Negative handles such as group or
    ''' special rows keep their default text.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim i As Integer
        i = e.RowHandle
        If i >= 0 Then
            i += 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub
    'Xoa 1 phieu giao hang
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' With no note loaded, the handler only warns and then loads a row into the fields. The
        ' user must press delete again to actually delete.
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn hoá đơn cần xóa")
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row has been picked yet, so the else branch focuses
                ' row 0 and loads that one instead.
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                End If
            End If
        Else
            ' Declining the confirmation clears the header fields through XoaTextP, and nothing is
            ' deleted.
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu giao hàng này không?", MsgBoxStyle.YesNo, Nothing) Then
                Dim cls As New ClsDuLieu

                ' Builds the log text from the header fields and the column 6 and 7 footer
                ' summaries. Commas in the summaries become dots, so a summary text of "1,250" is
                ' logged as "1.250".
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & dNgayLap.Text & "; Mã xe: " & txtMaXe.Text & "; Tài xế: " & txtTaixe.Text & _
                ";" & " Nhân viên 1: " & txtNhanVien1.Text & "; Nhân viên 2: " & txtNhanVien2.Text & "; Tổng tiền: " & _
                Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", ".") & "; TL: " & _
                Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", ".") & " ["
                Dim i As Integer
                Dim ngaylap As String
                ' Appends one bracketed segment per GridView2 detail row, so the log keeps every
                ' detail line of the note being removed.
                For i = 0 To GridView2.RowCount - 1
                    ' Rebuilds a date string from two sources. Characters 3 to 6 and the first two
                    ' characters of the Ngày lập text come first, followed by the last four
                    ' characters of the ID phiếu. For example, "0503" with an ID ending in "2024"
                    ' gives "03/05/2024".
                    ngaylap = Mid(GridView2.GetRowCellValue(i, "Ngày lập"), 3, 4) & "/" & Strings.Left(GridView2.GetRowCellValue(i, "Ngày lập"), 2) _
                    & "/" & Strings.Right(GridView2.GetRowCellValue(i, "ID phiếu"), 4)
                    strcapnhatcu = strcapnhatcu & " ID phiếu: " & GridView2.GetRowCellValue(i, "ID phiếu") & "; Số phiếu: " & GridView2.GetRowCellValue(i, "Số phiếu") _
                    & "; Ngày lập: " & ngaylap & "; Khách hàng: " & GridView2.GetRowCellValue(i, "Khách hàng") & "; Địa chỉ: " & GridView2.GetRowCellValue(i, "Địa chỉ") _
                    & "; Điện thoại: " & GridView2.GetRowCellValue(i, "Điện thoại") _
                    & "; Tổng tiền: " & GridView2.GetRowCellValue(i, "Tổng tiền") & "; TL: " & GridView2.GetRowCellValue(i, "TL")
                Next
                strcapnhatcu = strcapnhatcu & "]"
                strcapnhatmoi = ""
                Dim sql As String
                ' The log row is written before any delete. It stores the timestamp in month-first
                ' order, the account in taikhoan, an action label, and the old and new text.
                ' Single quotes are doubled so the text stays inside the SQL string literal.
                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & taikhoan & "',N'Xoá phiếu giao hàng',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cls.ExeCuteNonquery(sql)

                ' Detail rows, keyed by sophieugiaohang, are removed before the header row, keyed
                ' by sophieu, using the same note number. The three statements run as separate
                ' calls with no shared transaction.
                sql = "delete tbl_ctpgiaohang where sophieugiaohang=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                cls.ExeCuteNonquery(sql)
                sql = "delete tbl_phieugiaohang where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
                cls.ExeCuteNonquery(sql)
                MoButtonP(True, False, False, False, False, False)
                XoaTextP()
                ' Removes the deleted note from the list locally, so the database is not queried
                ' again to refresh GridView1.
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                If GridView1.RowCount > 0 Then
                    ' If the last row was deleted, the index drops by one. For example, with three
                    ' rows and index 2 deleted, two rows remain and indext becomes 1. Otherwise
                    ' the next row slides into the same index.
                    If indext >= GridView1.RowCount Then indext = indext - 1
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                    ' Rebuilds strcapnhatcu for the newly shown note in the same format as the log
                    ' entry above. The variable therefore describes the note now on screen rather
                    ' than the deleted one.
                    strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; ngày lập: " & dNgayLap.Text & "; Mã xe: " & txtMaXe.Text & "; Tài xế: " & txtTaixe.Text & _
                    ";" & " Nhân viên 1: " & txtNhanVien1.Text & "; Nhân viên 2: " & txtNhanVien2.Text & "; Tổng tiền: " & _
                    Replace(GridView2.Columns(6).SummaryItem.SummaryValue, ",", ".") & "; TL: " & _
                    Replace(GridView2.Columns(7).SummaryItem.SummaryValue, ",", ".") & " ["
                    For i = 0 To GridView2.RowCount - 1
                        ngaylap = Mid(GridView2.GetRowCellValue(i, "Ngày lập"), 3, 4) & "/" & Strings.Left(GridView2.GetRowCellValue(i, "Ngày lập"), 2) _
                    & "/" & Strings.Right(GridView2.GetRowCellValue(i, "ID phiếu"), 4)
                        strcapnhatcu = strcapnhatcu & " ID phiếu: " & GridView2.GetRowCellValue(i, "ID phiếu") & "; Số phiếu: " & GridView2.GetRowCellValue(i, "Số phiếu") _
                        & "; Ngày lập: " & ngaylap & "; Khách hàng: " & GridView2.GetRowCellValue(i, "Khách hàng") & "; Địa chỉ: " & GridView2.GetRowCellValue(i, "Địa chỉ") _
                        & "; Điện thoại: " & GridView2.GetRowCellValue(i, "Điện thoại") _
                        & "; Tổng tiền: " & GridView2.GetRowCellValue(i, "Tổng tiền") & "; TL: " & GridView2.GetRowCellValue(i, "TL")
                    Next
                    strcapnhatcu = strcapnhatcu & "]"
                Else
                    ' With the list empty, LoadCTP is given an empty note number to clear
                    ' GridView2.
                    LoadCTP("")
                End If
                ' Moves focus to cmdMoi whether or not rows remain in the list.
                cmdMoi.Focus()
            Else
                XoaTextP()
            End If


        End If
    End Sub

    Private Sub GridView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Fires on any key release, so arrow-key navigation loads the newly focused note. Negative
        ' handles such as group rows are ignored. The cmdMoi.Enabled check keeps navigation from
        ' overwriting the fields while a note is being added or edited.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
            txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
            txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(txtSoPhieu.Text)
        End If
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' Same loading logic as the KeyUp handler, applied on a mouse click on a row.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
            txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
            txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(txtSoPhieu.Text)
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' Month validation applies only when chkThang is unchecked; when it is checked, LoadPhieu
        ' runs without any checks here.
        If chkThang.Checked = False Then
            ' Exactly one empty bound is rejected. Two empty bounds pass these two checks.
            If (dTuthang.Text = "" And (dDenthang.Text <> "")) Then
                MsgBox("Thời gian tháng đầu không thể rổng")
                dTuthang.Focus()
                Exit Sub
            End If
            If (dTuthang.Text <> "" And dDenthang.Text = "") Then
                MsgBox("Thời gian tháng sau không thể rổng")
                dDenthang.Focus()
                Exit Sub
            End If
            ' The range is compared by year and then by month; day values are ignored. Month 11 of
            ' one year to month 2 of the next passes, while month 5 to month 3 of the same year is
            ' rejected.
            If dTuthang.DateTime.Year > dDenthang.DateTime.Year Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
            If dTuthang.DateTime.Year = dDenthang.DateTime.Year And dTuthang.DateTime.Month > dDenthang.DateTime.Month Then
                MsgBox("Thời gian không hợp lệ")
                dDenthang.Focus()
                Exit Sub
            End If
        End If

        LoadPhieu()
    End Sub

    Private Sub chkThang_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkThang.CheckedChanged
        ' Checking chkThang disables both month pickers, which matches the cmdXem_Click path that
        ' skips their validation.
        If chkThang.Checked = True Then
            dTuthang.Enabled = False
            dDenthang.Enabled = False
        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' ts_chopepnhapngay = 1 makes the date field part of the Enter chain. Any other value
            ' skips straight to the truck code.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaXe.Focus()
            End If
        End If
    End Sub

    Private Sub dNgayLap_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaXe.Focus()
        Else
            ' Left arrow jumps back only when the caret is at the start of the text, so ordinary
            ' left movement inside the text still works. The jump happens only if the note-number
            ' box is enabled.
            If e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 And txtSoPhieu.Enabled = True Then
                txtSoPhieu.Focus()
            End If
        End If
    End Sub

    Private Sub txtMaXe_Enter(sender As Object, e As System.EventArgs) Handles txtMaXe.Enter
        ' Clears cochon and records the code on entry in maxecu. txtMaXe_Leave uses this to tell
        ' whether the user changed the code.
        cochon = False
        maxecu = txtMaXe.Text
        ToolTip.Show("Nhấn phím Enter để chọn xe tải", txtMaXe)
    End Sub

    Private Sub txtMaXe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMaXe.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code opens frmXeTai as a modal dialog. It first sets bienchonloai
            ' to "phieugiaohang" and afterwards copies the picked values from maloaichon,
            ' tenloaichon and ts_tlxe. A non-empty code just moves on, so txtMaXe_Leave does the
            ' lookup.
            If txtMaXe.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "phieugiaohang"
                Dim frm As New frmXeTai
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                txtMaXe.Text = maloaichon
                txtTenXe.Text = tenloaichon
                txtTLXe.Text = ts_tlxe
                frm.Dispose()
            End If
            txtTaixe.Focus()
        Else
            If e.KeyCode = Keys.Left And txtMaXe.SelectionStart <= 0 Then
                ' Left arrow at the start goes back to the date field when it is in the chain.
                ' Otherwise it goes to the note number, but only if that box is enabled.
                If ts_chopepnhapngay = 1 Then
                    dNgayLap.Focus()
                Else
                    If txtSoPhieu.Enabled = True Then txtSoPhieu.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtMaXe_Leave(sender As Object, e As System.EventArgs) Handles txtMaXe.Leave
        ToolTip.RemoveAll()
        ' Looks up tbl_xetai only when a code is present, cochon is False, and either the code
        ' changed since entry or the truck name is still blank. An unchanged, already resolved
        ' code causes no query.
        If txtMaXe.Text <> "" Then
            If txtMaXe.Text <> maxecu Then
                If Not cochon Then
                    Dim cls As New ClsDuLieu
                    Dim sql As String
                    sql = "select maxe, tenxe, taitrong from tbl_xetai where maxe=N'" & Replace(txtMaXe.Text, "'", "''") & "'"
                    Dim tb As SqlClient.SqlDataReader = cls.ExeCuteReader(sql)
                    ' A hit rewrites the code with the stored value and fills the name and load
                    ' capacity. A miss warns and clears the code, which raises TextChanged and
                    ' blanks the name and capacity as well. The reader is closed on both paths.
                    If tb.Read Then
                        txtMaXe.Text = tb.GetString(0)
                        txtTenXe.Text = tb.GetString(1)
                        txtTLXe.Text = tb.GetValue(2)
                        tb.Close()
                    Else
                        tb.Close()
                        MsgBox("Không tìm thấy xe tải có mã số: " & txtMaXe.Text)
                        txtMaXe.Text = ""
                    End If
                End If
            Else
                If txtTenXe.Text = "" Then
                    If Not cochon Then
                        Dim cls As New ClsDuLieu
                        Dim sql As String
                        sql = "select maxe, tenxe, taitrong from tbl_xetai where maxe=N'" & Replace(txtMaXe.Text, "'", "''") & "'"
                        Dim tb As SqlClient.SqlDataReader = cls.ExeCuteReader(sql)
                        If tb.Read Then
                            txtMaXe.Text = tb.GetString(0)
                            txtTenXe.Text = tb.GetString(1)
                            txtTLXe.Text = tb.GetValue(2)
                            tb.Close()
                        Else
                            tb.Close()
                            MsgBox("Không tìm thấy xe tải có mã số: " & txtMaXe.Text)
                            txtMaXe.Text = ""
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMaXe_TextChanged(sender As Object, e As System.EventArgs) Handles txtMaXe.TextChanged
        ' An empty code always blanks the truck name and capacity.
        If txtMaXe.Text = "" Then
            txtTenXe.Text = ""
            txtTLXe.Text = ""
        Else
            ' The lookup here runs only while cmdLuu is disabled, meaning the fields are being
            ' filled from a selected list row rather than typed during entry. During entry,
            ' txtMaXe_Leave handles the lookup instead. On a miss this handler leaves the name and
            ' capacity unchanged.
            If cmdLuu.Enabled = False Then
                Dim cls As New ClsDuLieu
                Dim sql As String
                sql = "select maxe, tenxe, taitrong from tbl_xetai where maxe=N'" & Replace(txtMaXe.Text, "'", "''") & "'"
                Dim tb As SqlClient.SqlDataReader = cls.ExeCuteReader(sql)
                If tb.Read Then
                    txtMaXe.Text = tb.GetString(0)
                    txtTenXe.Text = tb.GetString(1)
                    txtTLXe.Text = tb.GetValue(2)
                    tb.Close()
                Else
                    tb.Close()
                End If
            End If
        End If
    End Sub


    Private Sub txtTaixe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTaixe.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNhanVien1.Focus()
        Else
            ' Left arrow with the caret at position 0 steps back one field. The same pattern
            ' repeats for the two staff fields below.
            If e.KeyCode = Keys.Left And txtTaixe.SelectionStart <= 0 Then
                txtMaXe.Focus()
            End If
        End If
    End Sub

    Private Sub txtNhanVien1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNhanVien1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNhanVien2.Focus()
        Else
            If e.KeyCode = Keys.Left And txtNhanVien1.SelectionStart <= 0 Then
                txtTaixe.Focus()
            End If
        End If
    End Sub

    Private Sub txtNhanVien2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNhanVien2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the second staff field ends the header chain on cmdChonPhieu.
            cmdChonPhieu.Focus()
        Else
            If e.KeyCode = Keys.Left And txtNhanVien2.SelectionStart <= 0 Then
                txtNhanVien1.Focus()
            End If
        End If
    End Sub

    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Dim i As Integer
        ' Delete acts only while moi or sua is True. After confirmation it removes the focused row
        ' from GridView2 alone; this handler runs no SQL.
        If e.KeyCode = Keys.Delete And (moi = True Or sua = True) Then
            i = GridView2.FocusedRowHandle
            If MsgBoxResult.Yes = MsgBox("Bạn muốn xoá phiếu xuất này không? (Y/N)", MsgBoxStyle.YesNo, "Cảnh báo") Then
                GridView2.DeleteRow(i)
                GridView2.UpdateCurrentRow()
            End If
        End If
    End Sub

    Private Sub cmdDong_Click(sender As System.Object, e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub dTuthang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenthang.Focus()
        End If
    End Sub

    Private Sub dDenthang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the end month reuses cmdXem_Click, so the same range checks run before
            ' LoadPhieu.
            cmdXem_Click(sender, e)
        End If
    End Sub
End Class
