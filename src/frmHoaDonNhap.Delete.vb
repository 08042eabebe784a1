' Handles line-item editing, deletion, totals and printing for a purchase invoice form, plus
' Enter/Left-arrow navigation between its fields. A row clicked in GridView2 is copied into the
' editor controls and its handle is kept in indextct. cmdUpdate enters edit mode by renaming
' cmdDelete to "Lưu"; cmdDelete then either writes the editors back into that row or, under its
' "Xóa" caption, deletes the row. The suact flag marks edit mode so that row clicks don't
' re-enable the buttons. Saving or deleting a line, or leaving txtVat or txtTienVat, recomputes
' txtTienVat and txtTongTienP from the sum of grid column 5, and cmdIn builds an rpHoaDonNhap
' report and shows it in an frmIn window.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' cmdDelete has two roles, chosen by its caption. As "Lưu" (set by cmdUpdate) it validates the
    ''' editors and saves them into row indextct. Under any other caption it deletes row indextct
    ''' after confirmation.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            End If
            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            End If
            If Val(txtSL.EditValue) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
                Exit Sub
            End If
            ' When chkKM is checked, the unit price is forced to 0 and the positive-price check is
            ' skipped, so such a line can be saved with a zero price.
            If chkKM.Checked = False Then
                If Val(txtDonGia.EditValue) <= 0 Then
                    MsgBox("Đơn giá không hợp lệ")
                    txtDonGia.Focus()
                    Exit Sub
                End If
            Else
                txtDonGia.Text = 0
                txtDonGia.EditValue = 0
            End If
            ' The write goes into the row whose handle was stored by GridView2_RowClick. Columns
            ' are addressed by position, so their order must stay code, name, unit, quantity,
            ' price, amount, KM.
            GridView2.SetRowCellValue(indextct, GridView2.Columns(0), txtMaMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(1), txtTenMH.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(2), txtDVT.Text)
            GridView2.SetRowCellValue(indextct, GridView2.Columns(3), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), Val(txtDonGia.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtTT.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(6), chkKM.CheckState)
            GridView2.BestFitColumns()
            ' The current row is committed before the summary is refreshed, so SummaryValue
            ' includes the edited amount when VAT is recomputed below.
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            ' VAT is the percentage of the column-5 sum, rounded half away from zero. For example,
            ' 10% of 1,234,565 is 123,456.5, which becomes 123,457, so the total becomes
            ' 1,358,022.
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTienP.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            ' This leaves edit mode: captions and suact are restored, and Edit/Delete stay
            ' disabled until another row is clicked.
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            suact = False
            txtMaMH.Text = ""
            txtMaMH.Focus()
        Else
            ' A deletion needs both a clicked row (indextct is -1 after a delete) and an invoice
            ' number.
            If indextct < 0 Or txtSoHD.Text = "" Then
                MsgBox("Chưa chọn hóa đơn để xóa")
                Exit Sub
            End If
            If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                txtTongTienP.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
                txtMaMH.Text = ""
                ' Resetting indextct makes a further delete be refused until a row is clicked
                ' again.
                indextct = -1
                txtMaMH.Focus()
            End If
        End If
    End Sub

    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As RowClickEventArgs) Handles GridView2.RowClick
        ' Rows are loaded only outside edit mode (caption "Xóa") and while cmdLuu is enabled.
        ' Negative handles, such as group or new-item rows, are ignored.
        If GridView2.FocusedRowHandle >= 0 And cmdDelete.Text = "Xóa" And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            mamhs = txtMaMH.Text
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên mặt hàng")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            ' sls takes the quantity still in the editor before it is overwritten by the clicked
            ' row, and mamhs keeps the clicked item code.
            sls = Val(txtSL.EditValue)
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            txtDonGia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            txtTT.EditValue = GridView2.GetRowCellValue(indextct, "Thành tiền")
            chkKM.Checked = GridView2.GetRowCellValue(indextct, "KM")
            ' During edit mode a click still reloads the editors, but the button states are left
            ' as cmdUpdate set them.
            If suact = False Then
                cmdUpdate.Enabled = True
                cmdDelete.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdUpdate_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdate.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng cần sửa")
            gv1.Select()
            Exit Sub
        End If
        ' This toggles between entering edit mode ("Sửa" to "Hủy") and cancelling it. Cancelling
        ' restores captions and suact but leaves the grid row unchanged.
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            txtSL.Focus()
            suact = True
        Else
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            suact = False
            txtMaMH.Focus()
        End If
    End Sub


    Private Sub cmdDong_Click(sender As System.Object, e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub cobHTTT_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cobHTTT.KeyDown
        ' Enter moves forward through the header fields and Left moves back.
        If e.KeyCode = Keys.Enter Then txtNguoiBan.Focus() Else If e.KeyCode = Keys.Left Then txtVat.Focus()
    End Sub

    Private Sub txtNguoiBan_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiBan.KeyDown
        ' Left moves back only when the caret is already at the start, so normal in-text cursor
        ' movement still works.
        If e.KeyCode = Keys.Enter Then txtMaNCC.Focus() Else If e.KeyCode = Keys.Left And txtNguoiBan.SelectionStart <= 0 Then cobHTTT.Focus()
    End Sub

    Public Sub cmdIn_Click(sender As System.Object, e As System.EventArgs) Handles cmdIn.Click

        If txtSoHD.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        ' DoEvents lets the splash form paint before the slower report build. The splash is closed
        ' at the end of the method.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rptInHoaDonNhap As New rpHoaDonNhap
        Dim duLieu As New ClsDuLieu()
        rptInHoaDonNhap.lblNgaylap.Text = "Ngày hoá đơn: " & dNgayHD.Text
        rptInHoaDonNhap.lblNgayNhap.Text = "Ngày nhập: " & dNgayNhap.Text
        rptInHoaDonNhap.lblKyHieu.Text = "Ký hiệu: " & txtKyHieuHD.Text
        rptInHoaDonNhap.lblSoHD.Text = "Số hóa đơn: " & txtSoHD.Text
        rptInHoaDonNhap.lblTuaDe.Text = "HOÁ ĐƠN MUA HÀNG"
        ' The creating account comes from manv, while "Người lập" below comes from
        ' ModuleBien.manvdn.
        rptInHoaDonNhap.lblTaikhoanTao.Text = "Tài khoản tạo: " & duLieu.Laytendangnhap(manv)
        Dim sql As String = "select tenncc, diachi, dienthoai from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"
        Dim da As SqlDataReader = duLieu.ExeCuteReader(sql)
        rptInHoaDonNhap.lblHoTenMua.Text = "Họ tên người bán hàng: " & txtNguoiBan.Text
        ' Only the first matching supplier row is used. With no match, the labels keep their
        ' captions with empty values.
        If da.Read Then
            rptInHoaDonNhap.lblDonViBan.Text = "Đơn vị bán hàng: " & da.GetString(0)
            rptInHoaDonNhap.lblDiaChiBan.Text = "Địa chỉ: " & da(1).ToString()
            rptInHoaDonNhap.lblDT.Text = "Điện thoại: " & da(2).ToString()
        Else
            rptInHoaDonNhap.lblDonViBan.Text = "Đơn vị bán hàng:"
            rptInHoaDonNhap.lblDiaChiBan.Text = "Địa chỉ:"
            rptInHoaDonNhap.lblDT.Text = "Điện thoại:"
        End If
        ' The reader is closed before the next duLieu call.
        da.Close()
        rptInHoaDonNhap.lblHTTT.Text = "Hình thức thanh toán: " & cobHTTT.Text
        rptInHoaDonNhap.lblTaikhoan.Text = "Người lập: " & duLieu.Laytendangnhap(ModuleBien.manvdn)
        rptInHoaDonNhap.lblDonVi.Text = ts_tendonvi
        rptInHoaDonNhap.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
        rptInHoaDonNhap.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv

        ' A VAT rate of 0 or less prints "X" and a no-VAT note instead of the amount.
        If Val(txtVat.Text) > 0 Then
            rptInHoaDonNhap.txtVat.Text = txtVat.Text & "%"
            rptInHoaDonNhap.txtTienVat.Text = txtTienVat.Text
        Else
            rptInHoaDonNhap.txtVat.Text = "X"
            rptInHoaDonNhap.txtTienVat.Text = "Không chịu VAT"
        End If
        ' The format string takes its decimal count from ts_sole. For example, 2 gives "{0:n2}".
        rptInHoaDonNhap.txtSL.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Đơn giá", "{0:n" & ts_sole & "}")})
        rptInHoaDonNhap.txtTongTien.Text = txtTongTienP.Text
        ' The total is rounded to whole units and passed as a string to vndABC for the
        ' amount-in-words line.
        Dim tien As String = (Math.Round(txtTongTienP.EditValue, 0))
        rptInHoaDonNhap.lblBangChu.Text = "Số tiền bằng chữ: " & DoiDonVi.vndABC(tien)
        Dim ngayIn As Date = Now
        rptInHoaDonNhap.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

        ' The detail rows come from vHoaDonNhap filtered by the numeric value of txtID, through a
        ' query named "CustomSqlQuery". That name must match DataMember and the binding path
        ' above.
        Dim dataSource As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New SqlDataSource(dataSource)
        Dim customSqlQuery As New CustomSqlQuery()
        customSqlQuery.Name = "CustomSqlQuery"
        customSqlQuery.Sql = "SELECT * FROM vHoaDonNhap where ID=" & Val(txtID.Text) & " order by id"
        sqlDataSource1.Queries.Add(customSqlQuery)
        rptInHoaDonNhap.DataSource = sqlDataSource1
        rptInHoaDonNhap.DataMember = "CustomSqlQuery"

        ' The document is generated before it is handed to the viewer, which is opened as an MDI
        ' child of frmMain with its configuration button disabled.
        rptInHoaDonNhap.CreateDocument()
        Dim frm As frmIn = New frmIn
        frm.Text = "In hóa đơn nhập"
        frm.DocumentViewer1.DocumentSource = rptInHoaDonNhap
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub txtTienVat_Leave(sender As System.Object, e As System.EventArgs) Handles txtTienVat.Leave
        ' Recomputes the total from a hand-edited VAT amount. Commas are turned into periods
        ' because Val reads only a period as the decimal separator, so "1,5" would otherwise give
        ' 1 instead of 1.5. An empty grid gives a total of 0.
        If GridView2.RowCount > 0 Then
            txtTongTienP.EditValue = Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue + Val(Replace(txtTienVat.EditValue, ",", ".")), 0, MidpointRounding.AwayFromZero)
        Else
            txtTongTienP.EditValue = 0
        End If
    End Sub

    Private Sub txtVat_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtVat.KeyPress
        ' The number flag suppresses exactly one keystroke and is then cleared.
        If number = True Then
            e.Handled = True
            number = False
        End If
    End Sub

    Private Sub txtVat_Leave(sender As System.Object, e As System.EventArgs) Handles txtVat.Leave
        ' Totals are recomputed only when the rate differs from vats, using the same rounding as
        ' the save and delete paths.
        If vats <> Val(txtVat.EditValue) Then
            txtTienVat.EditValue = Math.Round(Val(txtVat.EditValue) / 100 * GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
            txtTongTienP.EditValue = Math.Round(Val(txtTienVat.EditValue) + GridView2.Columns(5).SummaryItem.SummaryValue, 0, MidpointRounding.AwayFromZero)
        End If
    End Sub

    Private Sub txtNguoiBan_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiBan.KeyUp
        ' Reassigning Text moves the caret, so its position is saved and restored.
        Dim vitri As Integer = txtNguoiBan.SelectionStart
        ' The case rule comes from ts_dinhdangvb and is applied to the whole text, but only after
        ' letter, space or backspace keys. Navigation keys leave the text untouched.
        Select Case ts_dinhdangvb
            Case "Hoa đầu từ"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.ProperCase)
            Case "Chữ thường"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.Lowercase)
            Case "Chữ hoa"
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back Then txtNguoiBan.Text = StrConv(txtNguoiBan.Text, VbStrConv.Uppercase)
        End Select
        txtNguoiBan.SelectionStart = vitri
    End Sub

    Private Sub dTuthang_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dTuthang.KeyDown
        If e.KeyCode = Keys.Enter Then dDenthang.Focus()
    End Sub

    Private Sub dDenthang_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dDenthang.KeyDown
        ' Enter in the end-date field runs the same action as the cmdXem button.
        If e.KeyCode = Keys.Enter Then cmdXem_Click(sender, e)
    End Sub

    Private Sub chkKM_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles chkKM.KeyDown
        ' Any key, not only Enter, triggers Add when it is enabled. Otherwise it runs cmdDelete,
        ' which saves in "Lưu" mode or asks to delete in "Xóa" mode.
        If cmdAdd.Enabled = True Then cmdAdd_Click(sender, e) Else If cmdDelete.Enabled = True Then cmdDelete_Click(sender, e)
    End Sub

    Private Sub cmdImportPhieu_Click(sender As System.Object, e As System.EventArgs) Handles cmdImportPhieu.Click
        ' chkKM is cleared before the import dialog opens modally.
        chkKM.Checked = False
        frmImportPhieuNhap.ShowDialog()
    End Sub

    Private Sub txtTT_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtTT.LostFocus
        ' The unit price is derived from the line amount: 150,000 for 3 units gives 50,000. A zero
        ' or negative quantity sets the price to 0 instead of dividing.
        If Val(txtSL.EditValue) > 0 Then
            txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
        Else
            txtDonGia.EditValue = 0
        End If
    End Sub
End Class
