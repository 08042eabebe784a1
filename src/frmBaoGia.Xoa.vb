' Deletes quotations and keeps the form's editors and shared fields in step with the quotation
' grid, and also handles the date filter, keyboard movement between fields and customer and item
' code entry. Picking a row in GridView1 copies its header into the editors and into socts, idsua,
' ngays, makhs, ts and ns, then LoadCTP fills GridView2 with that quotation's detail lines.
' Deleting reads those detail lines to build an audit text, writes it to tbl_nhatky, deletes the
' detail and header rows by ID, then selects a neighbouring row. Customer codes are checked
' against tbl_khachhang when the field is left or changed outside editing, or chosen from a dialog
' when Enter is pressed on an empty field. TongTienCT sums GridView2's amounts for the logged
' total.
Imports System.Data.SqlClient

Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two modes. With no quotation number shown, nothing is deleted: it warns and loads a
    ''' row (indext, or the first row) so a second click can delete it. With a number shown, it asks
    ''' for confirmation, logs the quotation and then deletes it.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa chọn phiếu báo giá cần xóa")
            If GridView1.RowCount > 0 Then
                ' indext is the row last chosen through KeyUp, RowClick or an earlier delete. A
                ' negative value means no row was chosen, so the else branch falls back to row 0.
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = CDate(dNgayLap.EditValue)
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    MoButtonP(True, False, False, True, True, True)
                    ' txtID was just set from Val of the grid's ID cell, so LoadCTP gets that same
                    ' number, e.g. an ID cell of "12" gives 12.
                    LoadCTP(Val(txtID.EditValue))
                Else
                    GridView1.Focus()
                    ' Setting the grid focus and indext together keeps the highlighted row and
                    ' later deletes or reloads on the same row.
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
                    socts = txtSoPhieu.Text

                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = CDate(dNgayLap.EditValue)
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.EditValue))
                End If
            End If
        Else
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu báo giá này không?", MsgBoxStyle.YesNo) Then
                ' The total is taken from GridView2 before anything is deleted, so the log records
                ' the amount of the lines about to be removed.
                Dim tientra As Double = TongTienCT()

                Dim cd As New ClsDuLieu
                Dim strsql, ngs As String
                Dim s_dvt As String, i_sl_ban As Double
                Dim s_ngay, s_thang, mas As String
                Dim st As Double
                ' strcapnhatcu is the "before" text of the audit entry: header fields, then a
                ' bracketed list of detail lines. Commas in the total are replaced by dots, so the
                ' logged decimal separator is a dot even when the culture uses a comma.
                strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tientra, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["
                ' Appends each detail line's item code, serial, quantity, unit price and amount.
                ' With an empty detail grid the brackets stay empty.
                For i = 0 To GridView2.RowCount - 1
                    mas = GridView2.GetRowCellValue(i, "Mã MH")
                    s_dvt = GridView2.GetRowCellValue(i, "ĐVT")
                    Dim serial1 As String = GridView2.GetRowCellValue(i, "Serial")
                    st = GridView2.GetRowCellValue(i, "Đơn giá")
                    i_sl_ban = GridView2.GetRowCellValue(i, "SL")
                    tientra = GridView2.GetRowCellValue(i, "Thành tiền")
                    Dim id As System.Int32 = Val(GridView2.GetRowCellValue(i, "ID"))
                    strcapnhatcu = strcapnhatcu & " Mã MH: " & mas & " Serial: " & serial1 & "; Số lượng: " & i_sl_ban & "; Đơn giá: " & st & "; Thành tiền: " & tientra
                Next

                strcapnhatcu = strcapnhatcu & "]"

                ' Pads day and month to two digits and builds ngs as month/day/year, e.g. day 5
                ' and month 3 give "03/05/" followed by the year.
                If ngays.Day < 10 Then
                    s_ngay = "0" & ngays.Day
                Else
                    s_ngay = ngays.Day
                End If
                If ngays.Month < 10 Then
                    s_thang = "0" & ngays.Month
                Else
                    s_thang = ngays.Month
                End If
                ngs = s_thang & "/" & s_ngay & "/" & ngays.Date.Year

                ' A deletion has no "after" state, so the new-value column of the log entry is
                ' empty.
                strcapnhatmoi = ""


                ' The log row is written before the deletes, with values in table column order:
                ' operation time from ngaythaotac, account, action label, before text and after
                ' text. Single quotes are doubled so the text stays inside its literal, and the N
                ' prefix keeps Vietnamese characters as Unicode.
                strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "','" & Replace(taikhoan, "'", "''") & "',N'Xoá phiếu báo giá',N'" & Replace(strcapnhatcu, "'", "''") & "',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cd.ExeCuteNonquery(strsql)


                ' Detail rows go before the header row, and both use the same ID value. Val
                ' reduces the text to a number, so non-numeric text becomes 0.
                strsql = "delete tbl_ctbaogia where id=" & Val(txtID.Text)
                cd.ExeCuteNonquery(strsql)
                strsql = "delete tbl_baogia where id=" & Val(txtID.Text)

                cd.ExeCuteNonquery(strsql)

                ' Buttons are reset and editors cleared, then DeleteRow removes the row from the
                ' grid only, since the database rows are already gone.
                MoButtonP(True, False, False, False, False, False)
                MoButtonCT(False, False, False)
                XoaTextP()
                XoaTextCT()
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()

                If GridView1.RowCount > 0 Then
                    ' If the deleted row was the last one, indext now equals RowCount and steps
                    ' back one. For example, with 3 rows and row 2 deleted, RowCount becomes 2 and
                    ' indext becomes 1.
                    If indext >= GridView1.RowCount Then indext = indext - 1
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    socts = txtSoPhieu.Text
                    txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
                    idsua = txtID.Text
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    ngays = CDate(dNgayLap.EditValue)
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    makhs = txtMaKH.Text
                    ts = GridView1.GetRowCellValue(indext, "Tháng")
                    ns = GridView1.GetRowCellValue(indext, "Năm")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(Val(txtID.Text))
                    tientra = TongTienCT()
                    ' Rebuilds the before text for the newly shown quotation in the same format as
                    ' above, so the next edit or delete finds it ready.
                    strcapnhatcu = "Số phiếu: " & txtSoPhieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Mã KH: " & txtMaKH.Text & "; Tổng tiền: " & Replace(tientra, ",", ".") & "; Tháng: " & dNgayLap.DateTime.Month & "; Năm: " & dNgayLap.DateTime.Year & " ["
                    For i = 0 To GridView2.RowCount - 1
                        mas = GridView2.GetRowCellValue(i, "Mã MH")
                        s_dvt = GridView2.GetRowCellValue(i, "ĐVT")
                        Dim serial1 As String = GridView2.GetRowCellValue(i, "Serial")
                        st = GridView2.GetRowCellValue(i, "Đơn giá")
                        i_sl_ban = GridView2.GetRowCellValue(i, "SL")
                        tientra = GridView2.GetRowCellValue(i, "Thành tiền")
                        Dim id As System.Int32 = Val(GridView2.GetRowCellValue(i, "ID"))
                        strcapnhatcu = strcapnhatcu & " Mã MH: " & mas & " Serial: " & serial1 & "; Số lượng: " & i_sl_ban & "; Đơn giá: " & st & "; Thành tiền: " & tientra
                    Next

                    strcapnhatcu = strcapnhatcu & "]"
                Else
                    ' With no rows left, the detail grid is reloaded with ID 0 instead of a real
                    ' quotation ID.
                    LoadCTP(0)
                End If
                cmdMoi.Focus()
            Else
                ' Answering No clears the header editors, but the quotation stays in the grid and
                ' in the database.
                XoaTextP()
            End If
        End If
    End Sub

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Acts only on a data row (handle of 0 or more) and only while cmdMoi is enabled, so
        ' moving through the grid with the keyboard does not overwrite the editors while that
        ' button is disabled.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text

            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = CDate(dNgayLap.EditValue)
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Same loading as KeyUp, but it does not call MoButtonP, so a mouse click leaves the button
    ''' states as they were.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
            socts = txtSoPhieu.Text
            txtID.Text = Val(GridView1.GetRowCellValue(indext, "ID"))
            idsua = txtID.Text

            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ngays = CDate(dNgayLap.EditValue)
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            makhs = txtMaKH.Text
            ts = GridView1.GetRowCellValue(indext, "Tháng")
            ns = GridView1.GetRowCellValue(indext, "Năm")
            LoadCTP(Val(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' The month range is checked only when chkThang is unchecked. Both bounds must be filled or
    ''' both empty, and the start must not be later than the end. When chkThang is checked,
    ''' LoadPhieu runs with no checks.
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

            Else
                ' The EditValue objects are compared under late binding. A start later than the
                ' end stops the load and sends focus to the end field.
                If dTuthang.EditValue > dDenthang.EditValue Then
                    MsgBox("Thời gian không hợp lệ")
                    dDenthang.Focus()
                    Exit Sub
                End If

            End If
        End If
        LoadPhieu()
    End Sub

    Private Sub chkThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThang.CheckedChanged
        If chkThang.Checked = True Then
            ' Checking chkThang disables and clears both bounds. Unchecking it restores a default
            ' range from the first day of the current month to today.
            dTuthang.Enabled = False
            dDenthang.Enabled = False
            dTuthang.Text = ""
            dDenthang.Text = ""

        Else
            dTuthang.Enabled = True
            dDenthang.Enabled = True
            Dim homNay As Date = Now
            ' Subtracting Day-1 days from today gives the first of the month, e.g. day 17 minus 16
            ' days gives day 1.
            Dim d1 As Date = DateAdd("d", -homNay.Day + 1, homNay.Date)
            dTuthang.EditValue = d1
            dDenthang.EditValue = homNay.Date
        End If
    End Sub

    Private Sub txtSoPhieu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoPhieu.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When ts_chopepnhapngay is 1, the date can be edited and Enter goes to it. Otherwise
            ' Enter skips the date and goes to the customer code.
            If ts_chopepnhapngay = 1 Then
                dNgayLap.Focus()
            Else
                txtMaKH.Focus()
            End If

        End If
    End Sub

    Private Sub dNgayLap_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayLap.Enter
        ' Month and year are captured as the date editor gains focus, so ts and ns hold the date
        ' as it was before the user changes it.
        Me.ts = Me.dNgayLap.DateTime.Month
        Me.ns = Me.dNgayLap.DateTime.Year
    End Sub

    Private Sub dNgayLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaKH.Focus()
        ElseIf e.KeyCode = Keys.Left And Me.dNgayLap.SelectionStart <= 0 Then
            txtSoPhieu.Focus()
        End If
    End Sub

    Private Sub txtMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        ' Clearing cochon and saving makhcu lets the Leave handler tell whether the code was
        ' changed by typing.
        cochon = False
        makhcu = txtMaKH.Text
        ToolTip.Show("Nhấn phím Enter để chọn đơn vị mua hàng", txtMaKH)
    End Sub

    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code opens frmKhachHang modally with bienchonloai set to "baogia", then
            ' takes the choice from the shared maloaichon and tenloaichon. A typed code is left
            ' for the Leave handler to look up.
            If txtMaKH.Text = "" Then
                ToolTip.RemoveAll()
                bienchonloai = "baogia"
                Dim frmloai As New frmKhachHang
                frmloai.StartPosition = FormStartPosition.CenterScreen
                frmloai.ShowDialog()
                txtMaKH.Text = maloaichon
                txtTenKH.Text = tenloaichon
                frmloai.Dispose()
            End If
            txtMaMH.Focus()

        ElseIf e.KeyCode = Keys.Left And txtMaKH.SelectionStart <= 0 Then
            dNgayLap.Focus()
        End If

    End Sub

    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ToolTip.RemoveAll()
        ' A lookup runs only when the code is non-empty, cochon is false, and either the code
        ' changed since Enter or the name is blank. A match puts the stored code and name in the
        ' fields. No match shows a message and clears both fields.
        If txtMaKH.Text <> "" Then
            If txtMaKH.Text <> makhcu Then
                If Not cochon Then
                    Dim cd As New ClsDuLieu
                    Dim sqlr1 As SqlDataReader
                    Dim strsql1 As String
                    ' Quotes are doubled and the N literal keeps Unicode codes. The reader is
                    ' closed in both branches before any message is shown.
                    strsql1 = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    sqlr1 = cd.ExeCuteReader(strsql1)
                    If sqlr1.Read Then
                        txtMaKH.Text = sqlr1.GetString(0)
                        txtTenKH.Text = sqlr1.GetString(1)
                        sqlr1.Close()
                    Else
                        sqlr1.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                        txtTenKH.Text = ""
                    End If
                End If
            ElseIf txtTenKH.Text = "" Then
                If Not cochon Then
                    Dim cd As New ClsDuLieu
                    Dim sqlr1 As SqlDataReader
                    Dim strsql1 As String
                    strsql1 = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                    sqlr1 = cd.ExeCuteReader(strsql1)
                    If sqlr1.Read Then
                        txtMaKH.Text = sqlr1.GetString(0)
                        txtTenKH.Text = sqlr1.GetString(1)
                        sqlr1.Close()
                    Else
                        sqlr1.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                        txtMaKH.Text = ""
                        txtTenKH.Text = ""
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        ElseIf cmdLuu.Enabled = False Then
            Dim cd As New ClsDuLieu
            Dim sqlr1 As SqlDataReader
            Dim strsql1 As String
            strsql1 = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
            sqlr1 = cd.ExeCuteReader(strsql1)
            If sqlr1.Read Then
                txtMaKH.Text = sqlr1.GetString(0)
                txtTenKH.Text = sqlr1.GetString(1)
                sqlr1.Close()
            Else
                sqlr1.Close()
                txtMaKH.Text = ""
                txtTenKH.Text = ""
            End If

        End If

    End Sub

    Private Sub txtMaMH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaMH.Enter
        cochon = False
        mamhcu = txtMaMH.Text
        ToolTip.Show("Nhấn phím Enter để chọn mặt hàng mới", txtMaMH)
    End Sub

    Private Sub txtMaMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaMH.Text = "" Then
                ToolTip.RemoveAll()
                ' bienchon and the quotation's month and year are passed through shared fields
                ' before frmMatHang opens. Nothing is read back here after the dialog closes.
                bienchon = "baogia"
                thangchon = dNgayLap.DateTime.Month
                namchon = dNgayLap.DateTime.Year
                Dim frmloai As New frmMatHang
                frmloai.StartPosition = FormStartPosition.CenterScreen
                frmloai.ShowDialog()
                frmloai.Dispose()

            End If

            ' Enter always moves on to txtSeriAll, whether or not the picker was opened.
            txtSeriAll.Focus()

        ElseIf e.KeyCode = Keys.Left And txtMaMH.SelectionStart <= 0 Then
            txtMaKH.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sums the "Thành tiền" column over every GridView2 row and returns 0 for an empty grid. Each
    ''' cell goes through CDbl, so a cell that cannot convert raises an exception instead of
    ''' counting as zero.
    ''' </summary>
    Private Function TongTienCT() As Double
        Dim tong As Double = 0
        For i = 0 To GridView2.RowCount - 1
            tong = tong + CDbl(GridView2.GetRowCellValue(i, "Thành tiền"))
        Next
        Return tong
    End Function

End Class
